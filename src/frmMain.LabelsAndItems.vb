' Drives RFID label printing and loads the item catalogue for the main form. SendPrintJob fills
' the label template and sends it to the printer, and PrintRfidTag handles each printer answer: it
' checks the tag's print-log record, advances the run's count, and at the Misc level sends the
' next label. Items are read from the CSV tag-data file on a background worker and kept in
' _itemRecords, which TryGetItem looks up by item number. ShowMessage stores the message settings
' in shared fields that LoadPanel then reads to fill the notification panel.
Imports System.ComponentModel
Imports System.IO
Imports RenleTro.CabineTRACK.AWC

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Handles one printer answer. A usable answer with a record whose RFIDStatus is "True" counts
    ''' as a printed label, and any other answer puts the run into the Fault level with a warning.
    ''' </summary>
    Private Sub PrintRfidTag(success As Boolean, answer As String)
        If success And String.IsNullOrEmpty(answer) = False Then
            Dim record As RFIDPrintLogRecord
            record = RFIDPrintLogRecord.Fetch(answer)
            If (record Is Nothing) Then
                Log.AddLogEntry(TrackerIDLists.RfidPrintLogsLookupFailure.LogLevel, TrackerIDLists.RfidPrintLogsLookupFailure.LogText,
                                answer)
                ' A blank record stands in for one that cannot be found, so the verification log
                ' and the status check below still have an object to read.
                record = New RFIDPrintLogRecord
            End If
            Log.AddLogEntry(TrackerIDLists.VerifyPrintingLog.LogLevel,
                            TrackerIDLists.VerifyPrintingLog.LogText,
                            record.ToString())
            If (record IsNot Nothing And record.RFIDStatus = "True") Then
                _printRun.PrintedQty += 1
                ' The progress bar tracks the confirmed count, so its value rises by one per
                ' verified tag.
                ProgressBarControl1.Value = _printRun.PrintedQty
                lblPrintStatus.ForeColor = Color.Green
                If (_printRun.IsComplete) Then
                    _printingLevel = PrintingLevel.FullyPrinted
                    lblPrintStatus.ForeColor = Color.Green
                    Panel2.Enabled = True
                    FullPrintAgainCheck.Enabled = True
                    ShowMessage(My.Settings.SyviTraLabelPrinter_PrintCommandComplete, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0)
                    ' The early return skips the status text and the next job once the run is
                    ' complete.
                    Return
                End If
                ' The text shows the number of the label now being printed, one past the confirmed
                ' count. For example, after 2 of 5 tags are confirmed it reads 3 of 5.
                lblPrintingLabels.Text = String.Format(My.Settings.StatusList_LabelsPrintedQt, _printRun.PrintedQty + 1,
                                                     _printRun.PrintQuantity)
                ' At the Misc level each confirmed tag triggers the next label, so a
                ' label is only sent after the one before it is verified.
                If (_printingLevel = PrintingLevel.Misc) Then
                    SendPrintJob()
                End If
            Else
                'not confirmed! FAIL State!
                _printingLevel = PrintingLevel.Fault
                lblPrintStatus.ForeColor = Color.Red
                ShowMessage(My.Settings.SyviTraLabelPrinter_PrintTagFailure, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, 0)
            End If
        Else
            ' This branch covers a failed command or an empty answer. Unlike the tag-failure
            ' branch, it also re-enables Panel2 and FullPrintAgainCheck so the run can be
            ' restarted.
            _printingLevel = PrintingLevel.Fault
            lblPrintStatus.ForeColor = Color.Red
            Panel2.Enabled = True
            FullPrintAgainCheck.Enabled = True
            ShowMessage(My.Settings.SyviTraLabelPrinter_PrintlCmdFailed, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Builds one label command from the tag manager's template and the current run, then sends it
    ''' to the printer.
    ''' </summary>
    Private Sub SendPrintJob()
        Dim template As String = _tagManager.LabelTemplate.Text
        ' The find and replace steps run before String.Format, so any braces they add or remove
        ' change which placeholders get filled.
        template = template.Replace(My.Settings.PrintTemplate_Find1, My.Settings.PrintTemplate_Replace1)
        template = template.Replace(My.Settings.PrintTemplate_Find2, My.Settings.PrintTemplate_Replace2)
        template = template.Replace(My.Settings.PrintTemplate_Remove, "")
        Dim s As String
        ' Placeholder {0} takes the item number and {1} takes the OLF part number.
        s = String.Format(template, _printRun.ItemNumber, _printRun.OLFPartNumber)
        Log.AddLogEntry(TrackerIDLists.PrintCommand.LogLevel, TrackerIDLists.PrintCommand.LogText & template)
        Log.AddLogEntry(TrackerIDLists.ParallelPortOut.LogLevel, TrackerIDLists.ParallelPortOut.LogText & s)
        _printerControl.SendString(s)
    End Sub

    ''' <summary>
    ''' Rebuilds _itemRecords from the tag-data CSV. A row is kept only if it has at least five
    ''' fields and the fifth parses as an integer. For example, "A1,Desc,10x20,P9,3" is stored with
    ''' ProcessCode 3, while "A1,Desc,10x20" and "A1,Desc,10x20,P9,x" are dropped.
    ''' </summary>
    Private Sub LoadItemsFromCsv()
        _itemRecords.Clear()

        Dim TagdataFilePath As String

        TagdataFilePath = App.Configuration.TagDataFilePath
        Dim s() As String

        If (File.Exists(TagdataFilePath)) Then
            Dim ccFileParser As FileIO.TextFieldParser = New FileIO.TextFieldParser(TagdataFilePath)
            Try
                With ccFileParser
                    .SetDelimiters(",")
                    Do While .EndOfData = False
                        s = .ReadFields()
                        Dim Item As New ItemRecord
                        If s.Length >= 3 Then
                            Item.ItemNumber = s(0)
                            Item.Description = s(1)
                            Item.Dimensions = s(2)
                            If (s.Length >= 4) Then
                                Item.OLFPartNumber = s(3)
                            End If
                            If (s.Length >= 5 AndAlso Int32.TryParse(s(4), Item.ProcessCode)) Then
                                ' When an item number appears more than once, the first valid row
                                ' wins and later rows are ignored.
                                If (Not _itemRecords.ContainsKey(Item.ItemNumber)) Then
                                    _itemRecords.Add(Item.ItemNumber, Item)
                                End If
                            End If
                        End If
                    Loop
                End With
            Finally
                ' Disposing in Finally releases the file even if a row fails to parse.
                If (ccFileParser IsNot Nothing) Then ccFileParser.Dispose()
            End Try
            ' Both an empty file and a file with no valid rows end up here, because the check
            ' comes after filtering.
            If (_itemRecords.Count = 0) Then
                MessageBox.Show(My.Settings.frmMain_NoItemsLoadedHeaderMessage,
               My.Settings.FailurePopupCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show(My.Settings.frmMain_NoItemsConfiguredHeaderMessage,
                                                         My.Settings.FailurePopupCaption, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the key exists and its stored value is not Nothing, and CurrentItem
    ''' is cleared on a miss.
    ''' </summary>
    Private Function TryGetItem(ItemNumber As String, ByRef CurrentItem As ItemRecord) As Boolean
        If (_itemRecords.ContainsKey(ItemNumber)) Then
            CurrentItem = _itemRecords.Item(ItemNumber)
        Else
            CurrentItem = Nothing
        End If
        Return CurrentItem IsNot Nothing
    End Function

    Private Sub OnLoadItemsDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The result starts as the load-operation ID and is reset to 0 only after loading and
        ' logging finish, so a run that stops part way keeps the marker.
        e.Result = TrackerIDLists.ItemLoadOperation.TrackerID
        Dim ccTimer As Stopwatch = New Stopwatch
        ccTimer.Start()
        LoadItemsFromCsv()
        ccTimer.Stop()
        Log.AddLogEntry(TrackerIDLists.ItemLoadExecutedId.LogLevel,
                        TrackerIDLists.ItemLoadExecutedId.LogText,
                        _itemRecords.Count, ccTimer.ElapsedMilliseconds)
        e.Result = 0
    End Sub

    Private Sub OnLoadProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)

    End Sub

    Private Sub OnLoadItemsCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' The form is re-enabled and the loading indicator hidden whatever the outcome, including
        ' cancellation.
        Me.Enabled = True
        ppLoading.Visible = False
        If (Not e.Cancelled) Then
            If (e.Error IsNot Nothing) Then
                ' A worker exception is only logged. The warning box below is shown only when the
                ' result still holds the load-operation marker.
                Log.AddLogEntry(TrackerIDLists.ItemLoadExecutionFailure.LogLevel,
                TrackerIDLists.ItemLoadExecutionFailure.LogText,
                e.Error)
            ElseIf (CInt(e.Result) = TrackerIDLists.ItemLoadOperation.TrackerID) Then
                MessageBox.Show(My.Settings.frmMain_ItemLoadExecutionFailureHeaderMessage, My.Settings.FailurePopupCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The arguments are stored in fields before LoadPanel runs, because LoadPanel reads them from
    ''' there rather than taking parameters.
    ''' </summary>
    Private Sub ShowMessage(Message As String, Buttons As MessageBoxButtons, Icon As MessageBoxIcon,
                               defaultButton As MessageBoxDefaultButton, options As MessageBoxOptions)
        _messageText = Message
        _messageButtons = Buttons
        _messageIcon = Icon
        _messageDefaultButton = defaultButton
        _messageOptions = options

        LoadPanel()

        pnlPrintStatusNotification.BringToFront()
        pnlPrintStatusNotification.Visible = True
    End Sub

    Private Sub UpdateControlState()
        ' Hides the notification panel that ShowMessage brings to the front.
        pnlPrintStatusNotification.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the panel's icon, text, alignment and buttons from the fields set by ShowMessage, so
    ''' it shows whatever was stored last.
    ''' </summary>
    Protected Sub LoadPanel()
        lblIcon.ImageIndex = MapMessageIcon(_messageIcon)
        lblPrintStatus.Text = _messageText
        lblPrintStatus.TextAlign = GetMessageAlignment(_messageOptions)
        CreateDialogButtons(_messageButtons, _messageDefaultButton)
    End Sub

End Class
