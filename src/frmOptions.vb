''' <summary>
''' Shows the user settings for editing. OK stores the edited values in My.Settings and saves them;
''' Cancel leaves the settings as they were.
''' </summary>
Public Class frmOptions

    ''' <summary>settingsSet False means the stored settings could not be read, so defaults are shown.</summary>
    Public Sub New(ByVal settingsSet As Boolean)
        InitializeComponent()
        lblDefaults.Visible = Not settingsSet
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Settings
            txtReaderPort.Text = .ReaderPort
            txtReader.Text = .Reader.ToString()
            txtWritePower.Text = .WritePower.ToString()
            txtPrinterName.Text = .PrinterName
            txtPortType.Text = .PortType.ToString()
            txtBaudRate.Text = .BaudRate.ToString()
            txtStartTime.Text = .StartTime.ToString("hh\:mm")
            txtLunchTime.Text = .LunchTime.ToString("hh\:mm")
            txtCloseTime.Text = .CloseTime.ToString("hh\:mm")
            txtTimeZoneID.Text = .TimeZoneID
            chkAutoAdjustTimeZone.Checked = .AutoAdjustTimeZone
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Every value is parsed before any is stored, so a bad entry leaves all settings unchanged.
        Dim reader As Double, writePower, portType, baudRate As Byte, startTime, lunchTime, closeTime As TimeSpan
        If Not (Double.TryParse(txtReader.Text, reader) AndAlso Byte.TryParse(txtWritePower.Text, writePower) AndAlso
                Byte.TryParse(txtPortType.Text, portType) AndAlso Byte.TryParse(txtBaudRate.Text, baudRate) AndAlso
                TimeSpan.TryParse(txtStartTime.Text, startTime) AndAlso TimeSpan.TryParse(txtLunchTime.Text, lunchTime) AndAlso
                TimeSpan.TryParse(txtCloseTime.Text, closeTime)) Then
            MessageBox.Show("Enter a number for the read power, whole numbers from 0 to 255 for the write power, port type and baud rate, and times as hh:mm.",
                            Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        With My.Settings
            .ReaderPort = txtReaderPort.Text
            .Reader = reader
            .WritePower = writePower
            .PrinterName = txtPrinterName.Text
            .PortType = portType
            .BaudRate = baudRate
            .StartTime = startTime
            .LunchTime = lunchTime
            .CloseTime = closeTime
            .TimeZoneID = txtTimeZoneID.Text
            .AutoAdjustTimeZone = chkAutoAdjustTimeZone.Checked
            .Save()
        End With
        DialogResult = DialogResult.OK
    End Sub

End Class
