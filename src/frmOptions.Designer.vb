<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDefaults = New System.Windows.Forms.Label()
        Me.lblReaderPort = New System.Windows.Forms.Label()
        Me.txtReaderPort = New System.Windows.Forms.TextBox()
        Me.lblReader = New System.Windows.Forms.Label()
        Me.txtReader = New System.Windows.Forms.TextBox()
        Me.lblWritePower = New System.Windows.Forms.Label()
        Me.txtWritePower = New System.Windows.Forms.TextBox()
        Me.lblPrinterName = New System.Windows.Forms.Label()
        Me.txtPrinterName = New System.Windows.Forms.TextBox()
        Me.lblPortType = New System.Windows.Forms.Label()
        Me.txtPortType = New System.Windows.Forms.TextBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.txtBaudRate = New System.Windows.Forms.TextBox()
        Me.lblStartTime = New System.Windows.Forms.Label()
        Me.txtStartTime = New System.Windows.Forms.TextBox()
        Me.lblLunchTime = New System.Windows.Forms.Label()
        Me.txtLunchTime = New System.Windows.Forms.TextBox()
        Me.lblCloseTime = New System.Windows.Forms.Label()
        Me.txtCloseTime = New System.Windows.Forms.TextBox()
        Me.lblTimeZoneID = New System.Windows.Forms.Label()
        Me.txtTimeZoneID = New System.Windows.Forms.TextBox()
        Me.chkAutoAdjustTimeZone = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblDefaults.AutoSize = True
        Me.lblDefaults.Location = New System.Drawing.Point(12, 9)
        Me.lblDefaults.Name = "lblDefaults"
        Me.lblDefaults.Text = "Your settings could not be read; the defaults are shown."
        Me.lblDefaults.Visible = False
        Me.lblReaderPort.AutoSize = True
        Me.lblReaderPort.Location = New System.Drawing.Point(12, 35)
        Me.lblReaderPort.Name = "lblReaderPort"
        Me.lblReaderPort.Text = "Reader port:"
        Me.txtReaderPort.Location = New System.Drawing.Point(150, 32)
        Me.txtReaderPort.Name = "txtReaderPort"
        Me.txtReaderPort.Size = New System.Drawing.Size(200, 20)
        Me.txtReaderPort.TabIndex = 0
        Me.lblReader.AutoSize = True
        Me.lblReader.Location = New System.Drawing.Point(12, 61)
        Me.lblReader.Name = "lblReader"
        Me.lblReader.Text = "Read power (dBm):"
        Me.txtReader.Location = New System.Drawing.Point(150, 58)
        Me.txtReader.Name = "txtReader"
        Me.txtReader.Size = New System.Drawing.Size(200, 20)
        Me.txtReader.TabIndex = 1
        Me.lblWritePower.AutoSize = True
        Me.lblWritePower.Location = New System.Drawing.Point(12, 87)
        Me.lblWritePower.Name = "lblWritePower"
        Me.lblWritePower.Text = "Write power:"
        Me.txtWritePower.Location = New System.Drawing.Point(150, 84)
        Me.txtWritePower.Name = "txtWritePower"
        Me.txtWritePower.Size = New System.Drawing.Size(200, 20)
        Me.txtWritePower.TabIndex = 2
        Me.lblPrinterName.AutoSize = True
        Me.lblPrinterName.Location = New System.Drawing.Point(12, 113)
        Me.lblPrinterName.Name = "lblPrinterName"
        Me.lblPrinterName.Text = "Printer (host:port):"
        Me.txtPrinterName.Location = New System.Drawing.Point(150, 110)
        Me.txtPrinterName.Name = "txtPrinterName"
        Me.txtPrinterName.Size = New System.Drawing.Size(200, 20)
        Me.txtPrinterName.TabIndex = 3
        Me.lblPortType.AutoSize = True
        Me.lblPortType.Location = New System.Drawing.Point(12, 139)
        Me.lblPortType.Name = "lblPortType"
        Me.lblPortType.Text = "Port type:"
        Me.txtPortType.Location = New System.Drawing.Point(150, 136)
        Me.txtPortType.Name = "txtPortType"
        Me.txtPortType.Size = New System.Drawing.Size(200, 20)
        Me.txtPortType.TabIndex = 4
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(12, 165)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Text = "Baud rate:"
        Me.txtBaudRate.Location = New System.Drawing.Point(150, 162)
        Me.txtBaudRate.Name = "txtBaudRate"
        Me.txtBaudRate.Size = New System.Drawing.Size(200, 20)
        Me.txtBaudRate.TabIndex = 5
        Me.lblStartTime.AutoSize = True
        Me.lblStartTime.Location = New System.Drawing.Point(12, 191)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Text = "Start time (hh:mm):"
        Me.txtStartTime.Location = New System.Drawing.Point(150, 188)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(200, 20)
        Me.txtStartTime.TabIndex = 6
        Me.lblLunchTime.AutoSize = True
        Me.lblLunchTime.Location = New System.Drawing.Point(12, 217)
        Me.lblLunchTime.Name = "lblLunchTime"
        Me.lblLunchTime.Text = "Lunch time (hh:mm):"
        Me.txtLunchTime.Location = New System.Drawing.Point(150, 214)
        Me.txtLunchTime.Name = "txtLunchTime"
        Me.txtLunchTime.Size = New System.Drawing.Size(200, 20)
        Me.txtLunchTime.TabIndex = 7
        Me.lblCloseTime.AutoSize = True
        Me.lblCloseTime.Location = New System.Drawing.Point(12, 243)
        Me.lblCloseTime.Name = "lblCloseTime"
        Me.lblCloseTime.Text = "Close time (hh:mm):"
        Me.txtCloseTime.Location = New System.Drawing.Point(150, 240)
        Me.txtCloseTime.Name = "txtCloseTime"
        Me.txtCloseTime.Size = New System.Drawing.Size(200, 20)
        Me.txtCloseTime.TabIndex = 8
        Me.lblTimeZoneID.AutoSize = True
        Me.lblTimeZoneID.Location = New System.Drawing.Point(12, 269)
        Me.lblTimeZoneID.Name = "lblTimeZoneID"
        Me.lblTimeZoneID.Text = "Time zone ID:"
        Me.txtTimeZoneID.Location = New System.Drawing.Point(150, 266)
        Me.txtTimeZoneID.Name = "txtTimeZoneID"
        Me.txtTimeZoneID.Size = New System.Drawing.Size(200, 20)
        Me.txtTimeZoneID.TabIndex = 9
        Me.chkAutoAdjustTimeZone.AutoSize = True
        Me.chkAutoAdjustTimeZone.Location = New System.Drawing.Point(150, 292)
        Me.chkAutoAdjustTimeZone.Name = "chkAutoAdjustTimeZone"
        Me.chkAutoAdjustTimeZone.TabIndex = 10
        Me.chkAutoAdjustTimeZone.Text = "Adjust the time zone automatically"
        Me.btnOK.Location = New System.Drawing.Point(194, 322)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(275, 322)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(362, 357)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDefaults, Me.lblReaderPort, Me.txtReaderPort, Me.lblReader, Me.txtReader, Me.lblWritePower, Me.txtWritePower, _
            Me.lblPrinterName, Me.txtPrinterName, Me.lblPortType, Me.txtPortType, Me.lblBaudRate, Me.txtBaudRate, Me.lblStartTime, _
            Me.txtStartTime, Me.lblLunchTime, Me.txtLunchTime, Me.lblCloseTime, Me.txtCloseTime, Me.lblTimeZoneID, Me.txtTimeZoneID, _
            Me.chkAutoAdjustTimeZone, Me.btnOK, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDefaults, lblReaderPort, lblReader, lblWritePower, lblPrinterName, lblPortType As System.Windows.Forms.Label
    Friend WithEvents lblBaudRate, lblStartTime, lblLunchTime, lblCloseTime, lblTimeZoneID As System.Windows.Forms.Label
    Friend WithEvents txtReaderPort, txtReader, txtWritePower, txtPrinterName, txtPortType As System.Windows.Forms.TextBox
    Friend WithEvents txtBaudRate, txtStartTime, txtLunchTime, txtCloseTime, txtTimeZoneID As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoAdjustTimeZone As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK, btnCancel As System.Windows.Forms.Button
End Class
