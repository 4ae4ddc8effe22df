' Connects the main form to the barcode scanner and the label printer and runs a print job from
' the Print tab. Scanner and printer callbacks may arrive off the UI thread, so each handler
' re-posts itself with BeginInvoke before it touches controls. Scanned codes have a prefix
' stripped and are routed into text boxes by the selected tab. A print run starts in OnPrintClick
' at Misc level, can be toggled between Misc and Carton, and ApplyPrintingState ends it at Done.
' Status labels show the printer as online while its control is open and the scanner while at
' least one is attached.
Imports RenleTro.Logger

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Scanner"

    Private Sub OnScannerConnectionChanged(ByVal Scanner As RenleTro.Zebra.BarcodeEngine.scanner,
                                           ByVal Connected As Boolean)
        ' BeginInvoke queues this same handler on the UI thread without blocking the caller, so
        ' the logging branch only ever runs on the UI thread.
        If InvokeRequired Then
            BeginInvoke(New RenleTro.Zebra.BarcodeEngine.BarcodeEngine.ScannerConnectionChangeDelegate(
                      AddressOf OnScannerConnectionChanged), Scanner, Connected)
        Else
            Log(LogLevel.INFO, "Scanner {0} with serial number ({1}) and model ({2}) {3}", Scanner.scannerID,
                Scanner.serialnumber, Scanner.modelnumber, IIf(Connected, "connected.", "disconnected."))
        End If
    End Sub

    ''' <summary>
    ''' Scans are ignored unless the form is operational; the two code-set prefixes are tried in
    ''' order and at most one is removed, so with a prefix of "P" the scan "PX12" becomes "X12".
    ''' </summary>
    Protected Sub HandleBarcodeRead(ByVal Barcode As String)
        If _runMode = RunModes.operational Then
            If Barcode.StartsWith(My.Settings.BarcodeMatchCS1) Then
                Barcode = Barcode.Substring(My.Settings.BarcodeMatchCS1.Length)
            ElseIf Barcode.StartsWith(My.Settings.BarcodeMatchCS0) Then
                Barcode = Barcode.Substring(My.Settings.BarcodeMatchCS0.Length)
            End If

            'First check if this is an item barcode
            If Barcode.StartsWith(My.Settings.BarcodeMatchItem) Then
                Select Case XtraTabControl1.SelectedTabPageIndex
                    Case 0
                        txtPrintItemNumber.Text = Barcode
                    Case 1
                        txtValidateItemNumber.Text = Barcode
                End Select
            End If

            'This is the workstation barcode
            If Barcode.StartsWith(My.Settings.CT_MAC_ComputerBarcode) Then
                Select Case XtraTabControl1.SelectedTabPageIndex
                    Case 0
                        txtComputerBarcode.Text = Barcode
                End Select
            End If
        End If
    End Sub

#End Region

    Private Sub SetRunMode(ByVal Mode As RunModes)
        ' The mode is stored first because ApplyRunMode is called right after the change.
        _runMode = Mode
        ApplyRunMode()
    End Sub

    ''' <summary>
    ''' Returns True only when the trimmed text has the item prefix, a record is found and its
    ''' process code is not DoNotUse; on success the tag manager takes that process code.
    ''' </summary>
    Protected Function ValidateItemNum(ByVal Ctrl As Control) As Boolean
        ' Cleared first so any failure before the lookup leaves no stale description, while a
        ' DoNotUse item still shows its description beside the error.
        lblPrintItemDescription.Text = Nothing
        If String.IsNullOrEmpty(Ctrl.Text) Then Return False
        Dim strItemNum As String = Ctrl.Text.Trim()
        If strItemNum.StartsWith(My.Settings.BarcodeMatchItem) Then
            Dim item As ItemRecord = Nothing
            If (TryGetItem(strItemNum, item)) Then
                lblPrintItemDescription.Text = GetItemDescription(item)
                If item.ProcessCode = CabineTRACK.Constants.ProcessCodes.DoNotUse Then
                    MessageBox.Show(My.Settings.CT_MAC_ItemCode4_1Msg,
                                    My.Settings.CT_MAC_ItemCode4_2Msg, MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    Return False
                Else
                    _tagManager.ProcessCode = item.ProcessCode
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' False while no printer control exists, so callers need no null check.
    ''' </summary>
    Private ReadOnly Property PrinterIsOpen As Boolean

        Get
            If _printerControl Is Nothing Then Return False
            Return _printerControl.IsOpen
        End Get

    End Property

    Private Sub OnPrinterConnectionChanged(ByVal sender As PrinterControl, ByVal Connected As Boolean)
        If InvokeRequired Then
            BeginInvoke(New PrinterControl.ConnectionStatusChangedDelegate(AddressOf OnPrinterConnectionChanged), sender, Connected)
        Else
            UpdatePrinterStatus()
        End If
    End Sub

    ''' <summary>
    ''' The queue drains after every label; the printer status label then shows whether the
    ''' printer is still there.
    ''' </summary>
    Private Sub OnPrintQueueEmpty(ByVal sender As PrinterControl)
        If InvokeRequired Then
            BeginInvoke(New PrinterControl.PrintQueueEmptyDelegate(AddressOf OnPrintQueueEmpty), sender)
        Else
            UpdatePrinterStatus()
        End If
    End Sub

    Private Sub OnLabelPrinted(ByVal sender As PrinterControl, ByVal Success As Boolean, ByVal Information As String)
        If InvokeRequired Then
            BeginInvoke(New PrinterControl.LabelPrintedDelegate(AddressOf OnLabelPrinted), sender, Success, Information)
        Else
            ' Each label's success flag and text are handed on to PrintRfidTag on the UI thread.
            PrintRfidTag(Success, Information)
        End If
    End Sub

    Private Sub OnPrinterStateChanged(ByVal sender As PrinterControl, ByVal NewState As PrinterControl.CtrlState)
    End Sub

    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As ItemRecord = Nothing

        ' The item is looked up as ValidateItemNum found it, without surrounding spaces.
        If Not TryGetItem(txtPrintItemNumber.Text.Trim(), item) Then Return
        ' Val reads the leading number of the quantity text and CInt rounds it, so "12abc" gives
        ' 12 and text with no leading digits gives 0.
        _printRun = New PrintRun(item.ItemNumber, item.Description, item.Dimensions, item.OLFPartNumber,
        CInt(Val(txtPrintQty.Text)))
        UpdateControlState()

        _tagManager.ItemNumber = _printRun.ItemNumber
        btnPrintStart.Enabled = False
        btnPrintPause.Text = My.Settings.ConsoleToggleMiscCaption
        btnPrintCancel.Enabled = True
        ProgressBarControl1.Position = 0
        ' The bar's maximum equals the label count, so one step per label fills it exactly.
        ProgressBarControl1.Properties.Maximum = _printRun.PrintQuantity
        lblPrintingLabels.Text = String.Format(My.Settings.ConsoleLabelTextLabel, _printRun.PrintQuantity)

        ' The run begins at Misc level, matching the caption just put on the toggle button.
        _printingLevel = PrintingLevel.Misc
        SendPrintJob()
    End Sub

    ''' <summary>
    ''' Misc to Carton only changes the level and caption; Carton back to Misc also sends a job; at
    ''' Done the button does nothing.
    ''' </summary>
    Private Sub OnToggleLevelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case _printingLevel
            Case PrintingLevel.Misc
                _printingLevel = PrintingLevel.Carton
                btnPrintPause.Text = My.Settings.ConsoleToggleCartonCaption
            Case PrintingLevel.Carton
                _printingLevel = PrintingLevel.Misc
                SendPrintJob()
                btnPrintPause.Text = My.Settings.ConsoleToggleMiscCaption
        End Select
    End Sub

    Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The cancel button clears the item as a checked box does; an unchecked box revalidates it.
        ApplyPrintingState(sender IsNot FullPrintAgainCheck OrElse FullPrintAgainCheck.Checked)
    End Sub

    Private Sub ApplyPrintingState(ByVal clearItem As Boolean)
        ' Setting Done makes later toggle clicks inert until a new run starts.
        _printingLevel = PrintingLevel.Done
        btnPrintCancel.Enabled = False
        ' Clearing empties both scan boxes; otherwise the form validator decides whether Start is
        ' enabled again.
        If clearItem Then
            txtPrintItemNumber.Text = Nothing
            txtComputerBarcode.Text = Nothing
        Else
            btnPrintStart.Enabled = _formValidator.Validate()
        End If
        ' Focus returns to the item box so the next scan or entry lands there.
        txtPrintItemNumber.Focus()
    End Sub

    Private Sub UpdatePrinterStatus()
        Dim bOnline As Boolean = False
        ' Offline is shown both when no printer control exists and when it is not open.
        If Not _printerControl Is Nothing Then
            bOnline = _printerControl.IsOpen
        End If

        ' The status caption is a format string whose placeholder takes the online or offline
        ' caption.
        Dim message As String = String.Format(My.Settings.AppPrinterStatusCaption,
                                              If(bOnline, My.Settings.AppOnlineCaption,
                                                 My.Settings.AppOfflineCaption))
        lblPrinterStatus.Text = message
        lblPrinterStatus.BackColor = If(bOnline, _accentColor, _disconnectedColor)
    End Sub

    Private Sub UpdateScannerStatus()
        Dim bOnline As Boolean = False
        If Not _barcodeEngine Is Nothing Then
            ' Online means the engine reports at least one attached scanner.
            bOnline = _barcodeEngine.ScannerCount > 0
        End If

        Dim message As String = String.Format(My.Settings.AppScannerStatusCaption,
                                              If(bOnline, My.Settings.AppOnlineCaption,
                                                 My.Settings.AppOfflineCaption))
        lblBarcodeStatus.Text = message
        lblBarcodeStatus.BackColor = If(bOnline, _accentColor, _disconnectedColor)
    End Sub
End Class
