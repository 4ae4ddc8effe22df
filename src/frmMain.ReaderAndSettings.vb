' Reacts to events from the RFID reader control and the shift manager, and applies settings
' changed in the options dialog. Reader and shift callbacks can arrive off the UI thread, so each
' one re-posts itself to the form's thread with BeginInvoke before it touches any control. In
' pairing mode, tag reads go to ProcessTags, which checks the tag on the first antenna against
' _validationItemNumber and keeps the pass and fail totals and the panel colour. ApplySettings
' takes a snapshot of the configuration and shows frmOptions. It then reconnects the printer and
' reader, rebuilds the shift manager or reloads items, but only for values that changed.
Imports System.IO.Ports
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization
Imports RenleTro
Imports RenleTro.CabineTRACK.AWC
Imports RenleTro.Extensions
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.RFID.ThingMagic
Imports RenleTro.RFID.ThingMagic.C1G2
Imports RenleTro.Zebra.BarcodeEngine

Partial Public Class frmMain
    Inherits Form


    ''' <summary>
    ''' Only moves the call onto the UI thread; once there it does nothing further, and any
    ''' exception is logged as Fatal.
    ''' </summary>
    Private Sub OnRfidStatusChanged(sender As M5eControl, state As M5eControl.CtrlState)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New M5eControl.StatusChangeDelegate(AddressOf OnRfidStatusChanged), sender, state)
                Exit Sub
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Fatal, "frmMain::reader_StatusChanged() threw exception. Ex={0}", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Marshals the same way as OnRfidStatusChanged; the reader information is not otherwise used
    ''' here.
    ''' </summary>
    Private Sub OnReaderInformationChanged(sender As M5eControl, information As ReaderInformation)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New M5eControl.ReaderInformationChangeDelegate(AddressOf OnReaderInformationChanged), sender, information)
                Exit Sub
            End If
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Fatal, "frmMain::reader_ReaderInformationChanged() threw exception. Ex={0}", ex)
        End Try

    End Sub


    Private Sub OnRfidTagsRead(sender As M5eControl, tags As List(Of RFIDTag))
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New M5eControl.RFIDTagsReadDelegate(AddressOf OnRfidTagsRead), sender, tags)
                Exit Sub
            End If

            ' Tags are evaluated only in pairing mode; reads in clearing mode or any other mode
            ' are dropped.
            Select Case _runMode
                Case RunModes.Pairing
                    ProcessTags(tags)

                Case RunModes.Clearing
            End Select
        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Fatal, "frmMain::reader_RFIDTagsRead() threw exception. Ex={0}", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread, since it writes labels and the panel colour. Each read is expected to
    ''' hold exactly two tags. More than two is reported in red without changing the totals. Zero or
    ''' one just clears the labels and leaves the panel black. In every case the pass and fail
    ''' labels are refreshed from the running totals.
    ''' </summary>
    Private Sub ProcessTags(ByVal tags As List(Of RFIDTag))
        Dim labelColor As Color = Color.Black
        Dim cnt As Integer = 1

        lblTagData.Text = Nothing
        lblValidateFullTagData.Text = Nothing

        If (tags.Count > 2) Then
            lblTagData.Text = String.Format("More than 2 tags detected ({0}). Only one log file and bag of boxes should be detected at a time.", tags.Count)
            labelColor = Color.Red
        ElseIf tags.Count = 2 Then
            ' The pair is identified by the tag seen on antenna port IANT_1, and that tag's string
            ' form is the key kept in _countedTags.
            Dim firstTag As RFIDTag = tags.GetTagByAntennaPort(Antennas.IANT_1)


            ' A pair whose first tag has not been seen before adds 2 to a counter; a pair whose
            ' first tag is already in _countedTags adds 1. So a new matching pair moves the
            ' matched total from 4 to 6, and the same pair read again moves it to 7.
            If Not _countedTags.Contains(firstTag.ToString()) Then
                _countedTags.Add(firstTag.ToString())
                cnt = 2
            End If

            ' A tag whose EPC data is not an IAWCTag counts as a failure, with the same weight as
            ' a wrong part number.
            Dim fTag As IAWCTag = TryCast(firstTag.EPCData, IAWCTag)

            If (fTag Is Nothing) Then
                lblTagData.Text = "Cannot read left tag - WRONG TAG TYPE"
                labelColor = Color.Red
                _failCount += cnt
            Else
                lblValidateFullTagData.Text = fTag.ToString
                lblTagData.Text = fTag.PartNumber

                ' Part numbers are compared case-insensitively, so a tag reading "ab12" passes
                ' when the validation item is "AB12".
                If String.Compare(fTag.PartNumber, _validationItemNumber, True) = 0 Then
                    _passCount += cnt
                    labelColor = Color.Green
                Else
                    _failCount += cnt
                    labelColor = Color.Red
                End If
            End If
        End If

        lblValidatePassCount.Text = _passCount.ToString()
        lblValidateFailCount.Text = _failCount.ToString()

        ' Green marks a matching pair, red an error or mismatch, and black a read where nothing
        ' was evaluated.
        pnlObsInfo.BackColor = labelColor

    End Sub


    ''' <summary>
    ''' Marshals to the UI thread, then refreshes the shift label; exceptions here are discarded
    ''' without logging.
    ''' </summary>
    Private Sub OnShiftChanged(sender As ShiftManager)
        Try
            If Me.InvokeRequired Then
                BeginInvoke(New ShiftManager.OnShiftChangeDelegate(AddressOf OnShiftChanged), sender)
                Exit Sub
            End If

            UpdateShiftLabel()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateShiftLabel()
        ' The ActiveShiftDisplay setting is used as a format string that receives the shift ID and
        ' name as arguments 0 and 1.
        lblCurrentShift.Text = String.Format(My.Settings.ActiveShiftDisplay, _shiftManager.ID, _shiftManager.Name)
        ' Scans are taken once a shift is known.
        If _runMode = RunModes.WaitingToDetermineShift AndAlso _shiftManager.ID <> 0 Then SetRunMode(RunModes.operational)
    End Sub


    ''' <summary>
    ''' With no reader control, the label shows the disabled display string and counts as
    ''' disconnected; otherwise it shows the control's COM port and its live connection state.
    ''' </summary>
    Private Sub UpdateReaderStatus()
        Dim isConnected As Boolean = False
        Dim connectionString As String = My.Settings.DisabledControlDisplayString

        If Not _readerControl Is Nothing Then
            isConnected = IsReaderConnected
            connectionString = _readerControl.ComPort
        End If

        lblReaderStatus.Text = String.Format(My.Settings.DisplayReaderStatus, connectionString)

        lblReaderStatus.BackColor = If(isConnected, _accentColor, _disconnectedColor)
        ' While disconnected, Timer1 makes the label blink.
        Timer1.Enabled = Not isConnected
    End Sub

    Private Sub ShowDropDownMenu(sender As Object, e As EventArgs)
        ' Point (0, Height) in button coordinates is the button's bottom-left corner, so the menu
        ' opens just below the button and extends to the left.
        cmsMenu.Show(btnMenu.PointToScreen(New Point(0, btnMenu.Height)), ToolStripDropDownDirection.BelowLeft)
    End Sub

    Private Sub OnToolItemClick(sender As Object, e As EventArgs)
        ' Any tool item wired to this handler closes the main form.
        Me.Close()
    End Sub

    Private Sub ApplySettings(sender As Object, e As EventArgs)

        Dim settingsSet As Boolean
        Dim initialized As Boolean = True

        ' initialized starts as True; if it is still True after TrySetUserSettings, the options
        ' dialog is skipped entirely.
        settingsSet = TrySetUserSettings(App.Configuration, initialized)

        If initialized Then
            Return
        End If

        Using frm As New frmOptions(settingsSet)

            ' These values are captured before ShowDialog and compared with App.Configuration
            ' afterwards, so each follow-up action runs only for settings that actually changed.
            Dim prevReader As Double = App.Configuration.Reader
            Dim prevPrinter As String = App.Configuration.PrinterName
            Dim prevPortType As Byte = App.Configuration.PortType
            Dim prevBaud As Byte = App.Configuration.BaudRate
            Dim prevWrite As Byte = App.Configuration.WritePower
            Dim prevBegin As TimeSpan = App.Configuration.StartTime
            Dim prevClose As TimeSpan = App.Configuration.CloseTime
            Dim prevLunch As TimeSpan = App.Configuration.LunchTime
            Dim prevTimeZone As String = App.Configuration.TimeZoneID
            Dim prevAutoAdjust As Boolean = App.Configuration.AutoAdjustTimeZone

            frm.ShowDialog()

            If (prevAutoAdjust <> App.Configuration.AutoAdjustTimeZone) Then

                ' Clearing the cached data makes TimeZoneInfo.Local re-read the system time zone,
                ' so the ID logged below is current.
                TimeZoneInfo.ClearCachedData()
                If App.Configuration.AutoAdjustTimeZone Then
                    ' Turning auto-adjust on raises logging detail to Trace; turning it off drops
                    ' it back to Debug.
                    Logger.SetLevel(Logger.GetLevelFilter(Logger.LogLevel.Trace))
                Else
                    Logger.SetLevel(Logger.GetLevelFilter(Logger.LogLevel.Debug))
                End If
                Logger.Log(Logger.LogLevel.Debug, "Current Time Zone based on system settings: {0}", If(App.Configuration.AutoAdjustTimeZone, TimeZoneInfo.Local.Id, "Disabled"))
            End If

            ' A different time zone ID, compared case-insensitively, reloads the items from the
            ' CSV.
            If String.Compare(App.Configuration.TimeZoneID, prevTimeZone, True) <> 0 Then LoadItemsFromCsv()

            If String.Compare(App.Configuration.PrinterName, prevPrinter, True) <> 0 Then
                ' The printer is switched by disconnecting it, pointing its ComPort at the new
                ' printer name, and connecting again.
                _printerControl.Disconnect(0)
                _printerControl.ComPort = App.Configuration.PrinterName
                _printerControl.Connect()
            End If

            If Not App.Configuration.StartTime.Equals(prevBegin) OrElse _
                Not App.Configuration.CloseTime.Equals(prevClose) OrElse _
                 Not App.Configuration.LunchTime.Equals(prevLunch) Then

                ' Changed shift times need a new ShiftManager. Its handler is attached and the
                ' label refreshed at once, so the run mode can move to operational if a shift is
                ' already known. The tag manager is then taken from the new instance.
                _shiftManager = New ShiftManager(App.Configuration.StartTime, App.Configuration.CloseTime, App.Configuration.LunchTime)
                AddHandler _shiftManager.OnShiftChange, AddressOf OnShiftChanged
                UpdateShiftLabel()
                _tagManager = _shiftManager.TagManager
            ElseIf Not App.Configuration.PortType = prevPortType OrElse _
                Not App.Configuration.BaudRate = prevBaud OrElse _
                Not App.Configuration.WritePower = prevWrite Then

                ' A change to port type, baud rate or write power only refetches the tag manager
                ' from the current shift manager. Because this is an ElseIf, a change that also
                ' alters shift times is handled by the branch above.
                _tagManager = _shiftManager.TagManager
            End If

            ' The reader is closed if it has lost its connection or its port no longer matches the
            ' setting. The next check then reopens it on the configured port, which also covers a
            ' reader that was never open. Without a reader control, as after a load that stopped
            ' before it was made, there is nothing more to apply.
            If _readerControl Is Nothing Then Return
            If _readerControl.IsOpen Then
                If Not IsReaderConnected OrElse String.Compare(_readerControl.ComPort, App.Configuration.ReaderPort, True) <> 0 Then
                    _readerControl.Disconnect(0)
                End If
            End If

            If Not _readerControl.IsOpen Then
                _readerControl.ComPort = App.Configuration.ReaderPort
                _readerControl.Connect()
            End If

            ' Transmit power is applied after the reader has been reconnected, and only when the
            ' configured Reader value differs from the one captured before the dialog.
            If Not prevReader = App.Configuration.Reader Then
                _readerControl.TxPower = App.Configuration.Reader
            End If

        End Using

    End Sub

End Class
