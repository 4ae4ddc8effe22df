' Starts up and shuts down the main form's devices and routes barcode scans. On load, logging is
' set up first. Then the printer controller, a background RFID table fetch, the shift and tag
' managers, two field validators and the RFID reader are created, each with its handlers attached
' before it starts. Last, the scanner is connected and the run mode is set to wait for a shift. On
' closing, the scanner engine is killed and both device controllers go to ExitApplication with
' exit code 0.
Imports RenleTro.CabineTRACK.AWC
Imports RenleTro.Logger
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.Threading
Imports RenleTro.Windows.Forms
Imports RenleTro.Zebra.BarcodeEngine

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form Functions"

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)

        ' The scanner engine is shut down here, separately from the printer and RFID reader, which
        ' go to ExitApplication as ThreadManager instances. It is Nothing when the load stopped
        ' before the scanner was connected.
        If _barcodeEngine IsNot Nothing Then _barcodeEngine.Kill()

        ExitApplication(0, New ThreadManager() {_printerControl, _readerControl})

    End Sub


    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        lblVersion.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        ' Pumps pending messages so the version label paints before the rest of the load runs on
        ' the UI thread.
        Application.DoEvents()

        ' Live mode logs every level, and any other mode logs only the four levels listed.
        If App.Configuration.IsLiveMode Then
            App.Logger = New Logger(LogLevel.All)
        Else
            App.Logger = New Logger(LogLevel.Info Or LogLevel.Fatal Or LogLevel.Debug Or LogLevel.Error)
        End If

        App.Log(LogLevel.Info, "Starting ""{0}"" version [{1}]", System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString())

        ' When the app is not in live mode, it is reported as Tickler mode.
        Dim toAppend = If(Not App.Configuration.IsLiveMode, "- Tickler mode", "- not Tickler mode")
        App.Log(LogLevel.Info, "Running in [LOCAL] {0}", toAppend)

        ' These status updates run before any device object is created.
        UpdateReaderStatus()

        UpdatePrinterStatus()

        UpdateScannerStatus()

        Dim zebraConfig As ZebraConfig = ZebraConfig.Load(App.Configuration.ZebraConfigPath, True)
        _printerControl = PrinterControl.Create(zebraConfig)
        ' Handlers are attached before Start so that events raised while the printer connects are
        ' not missed.
        AddHandler _printerControl.ConnectionStatusChanged, AddressOf OnPrinterConnectionChanged
        AddHandler _printerControl.LabelPrinted, AddressOf OnLabelPrinted
        AddHandler _printerControl.PrintQueueEmpty, AddressOf OnPrintQueueEmpty
        AddHandler _printerControl.StatusChange, AddressOf OnPrinterStateChanged
        _printerControl.Start()

        ProgressBarControl1.Position = 0
        ProgressBarControl1.Properties.Maximum = 100
        lblPrintingLabels.Text = ""
        ' The progress bar is reset to 0 of 100 and its label cleared before the worker starts
        ' fetching the RFID table.
        bgwRetrieveRFIDTable.RunWorkerAsync()

        ' The last flag marks test use, which is the inverse of live mode.
        _shiftManager = ShiftManager.Create(App.Configuration.ShiftsYamlPath, Not App.Configuration.IsLiveMode, App.Configuration.DatabasePath)

        AddHandler _shiftManager.OnShiftChange, AddressOf OnShiftChanged
        ' Needs the shift manager, so it must be created after it.
        _tagManager = TagManager.Create(_shiftManager)

        UpdateShiftLabel()

        _formValidator = FormValidator.Create()

        AddHandler _formValidator.ControlValidated, AddressOf OnItemNumValidated
        _formValidator.Add(txtPrintItemNumber, Nothing, AddressOf ValidateItemNum, True)

        _formValidator.Add(txtSerialNumberManufacturer, 4, 13, 0, True, False)

        btnZebraCaptureDataConnection.Text = Nothing
        btnPrinterConnection.Text = Nothing
        btnM5eConnection.Text = ""
        lblScanning.Text = ""

        ' The counted-tag list exists before the reader starts raising tag events.
        _countedTags = New List(Of String)()

        _readerControl = M5eControl.Create()
        AddHandler _readerControl.ConnectionStatusChanged, AddressOf UpdateConnectionStatus
        AddHandler _readerControl.ReaderInformationChange, AddressOf OnReaderInformationChanged
        AddHandler _readerControl.StatusChange, AddressOf OnRfidStatusChanged
        AddHandler _readerControl.RFIDTagsRead, AddressOf OnRfidTagsRead
        _readerControl.ComPort = App.Configuration.ReaderPort
        _readerControl.Antenna = Antennas.IANT_1
        _readerControl.TxPower = App.Configuration.Reader
        _readerControl.Start()

        _scanValidator = FormValidator.Create()
        AddHandler _scanValidator.ControlValidated, AddressOf OnValidationItemNumValidated
        _scanValidator.Add(txtValidateItemNumber, Nothing, AddressOf ValidateValidationItemNum, True)

        txtPrintItemNumber.Focus()

        ' Any scanner failure is logged inside the call rather than thrown, so the load still
        ' reaches the run mode below.
        ConnectBarcodeScanner()

        _runMode = RunModes.WaitingToDetermineShift

    End Sub
#End Region


#Region "Zebra Counting System Code"

    Private Sub ConnectBarcodeScanner()
        Try
            ' The engine is assigned before Open, so _barcodeEngine can be set even when Open
            ' throws.
            _barcodeEngine = BarcodeEngine.Create()

            _barcodeEngine.Open()

            AddHandler _barcodeEngine.ScannerConnectionChanged, AddressOf OnScannerConnectionChanged
            AddHandler _barcodeEngine.BarcodeRead, AddressOf OnBarcodeRead

            ' When several scanners are found, _currentScanner ends up as the last one enumerated.
            If _barcodeEngine.ScannerCount > 0 Then
                For Each foundScanner As scanner In _barcodeEngine.Scanners
                    _currentScanner = foundScanner
                Next
                UpdateScannerStatus()
            End If

        Catch ex As Exception
            App.LogException(LogLevel.Error Or LogLevel.Fatal, "{0} Caught an unhandled exception: {1}", Me.Name, ex.ToString())
        End Try

    End Sub

    Private Sub ReattachBarcodeScanner()

        Try

            'Remove subscription (part of exit)
            RemoveHandler _barcodeEngine.ScannerConnectionChanged, AddressOf OnScannerConnectionChanged
            ' Both handlers are detached before Kill so the shutting-down engine raises no more
            ' events into the form.
            RemoveHandler _barcodeEngine.BarcodeRead, AddressOf OnBarcodeRead


            _barcodeEngine.Kill()

        Catch ex As Exception
            App.LogException(LogLevel.Error Or LogLevel.Fatal, "{0} Caught an unhandled exception: {1}", Me.Name, ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' perform validation on the barcode data read from the data capture scanner
    ''' </summary>
    Private Sub OnBarcodeRead(ByVal scanner As scanner, ByVal scanData As BarcodeScanData)

        ' Scans arrive off the UI thread. BeginInvoke queues the same handler on the form's thread
        ' without blocking the scanner.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New BarcodeEngine.BarcodeReadDelegate(AddressOf OnBarcodeRead), scanner, scanData)
            Exit Sub
        End If

        ' Surrounding whitespace is trimmed before the barcode is handled.
        HandleBarcodeRead(scanData.Barcode.Trim())

    End Sub


#End Region

End Class
