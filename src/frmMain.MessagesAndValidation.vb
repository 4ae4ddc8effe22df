' Handles the print-status dialog, reader run-mode setup, item-number checks and the reader status
' indicator for the main form. CreateDialogButtons turns message-box style settings into up to
' three visible buttons, each tagged with a DialogResult. HandleDialogButtonClick then uses that
' result together with _printingLevel to cancel printing or send a print job. When a reader is
' connected, HandleConnectedRunMode moves a LabelSetup or ReprintSetup run mode into Pairing or
' Reprinting. UpdateConnectionStatus marshals reader connection changes onto the UI thread before
' refreshing labels and menus.
Imports System.IO.Ports
Imports RenleTro
Imports RenleTro.RFID
Imports RenleTro.RFID.EPCglobal
Imports RenleTro.RFID.ThingMagic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In NoPrint and BacklogPrint, Cancel ends printing and Yes sends a job, while any other
    ''' result (No, OK and so on) does nothing. In PrintAndMoveToBacklog, every button ends
    ''' printing, but the control state is refreshed before the printing state is cleared, which is
    ''' the reverse of the other branches.
    ''' </summary>
    Private Sub HandleDialogButtonClick(sender As Object, e As EventArgs)

        Dim ResultType As DialogResult = GetButtonDialogResult(CType(sender, DevExpress.XtraEditors.SimpleButton))

        Select Case _printingLevel

            Case PrintingLevel.NoPrint

                Select Case ResultType

                    Case DialogResult.Cancel
                        ApplyPrintingState(False)
                        UpdateControlState()

                    Case DialogResult.Yes
                        ' The level is switched before the job is sent, so the next click on this
                        ' dialog falls into the PrintAndMoveToBacklog branch.
                        _printingLevel = PrintingLevel.PrintAndMoveToBacklog
                        SendPrintJob()
                        UpdateControlState()

                End Select

            Case PrintingLevel.BacklogPrint

                Select Case ResultType

                    Case DialogResult.Cancel
                        ApplyPrintingState(False)
                        UpdateControlState()

                    Case DialogResult.Yes
                        _printingLevel = PrintingLevel.PrintAndMoveToBacklog
                        SendPrintJob()
                        UpdateControlState()

                End Select

            Case PrintingLevel.PrintAndMoveToBacklog
                UpdateControlState()
                ApplyPrintingState(False)

        End Select

    End Sub

    Private Sub CreateDialogButtons(buttons As MessageBoxButtons, defaultbutton As MessageBoxDefaultButton)

        ' The array runs left to right, and its length is the three-slot capacity that the offset
        ' below depends on.
        Dim AllButtons() As DevExpress.XtraEditors.SimpleButton = {btnPrintStatusOK, btnPrintStatusCancel, btnPrintStatusResume}

        ' Every button is hidden first, so a button left over from an earlier, longer layout does
        ' not stay on screen.
        For Each b In AllButtons
            b.Visible = False
        Next

        ' The layout is read from the _messageButtons and _messageDefaultButton fields.
        Dim DRList As List(Of DialogResult) = GetDialogResults(_messageButtons)
        Dim DefaultIndex As Integer = GetDefaultButtonIndex(_messageDefaultButton)

        ' Buttons fill from the right. With OK only, the offset is 3 - 1 = 2, so btnPrintStatusResume
        ' shows the OK text. At most three results are ever returned, so the offset is never negative.
        Dim ButtonOffset As Integer = AllButtons.Length - DRList.Count

        For i As Integer = 0 To DRList.Count - 1

            ' Example: YesNo with Button2 as default gives offset 1, so Yes goes on
            ' btnPrintStatusCancel and No on btnPrintStatusResume, and i = 1 selects
            ' btnPrintStatusResume. A default index past the last result, such as Button3 with
            ' OKCancel, selects no button.
            Dim Button As DevExpress.XtraEditors.SimpleButton = AllButtons(ButtonOffset + i)

            Button.Text = GetDialogResultText(DRList(i))
            ' The DialogResult is stored on the button so a click can be mapped back to a result.
            Button.Tag = DRList(i)
            Button.Visible = True

            If i = DefaultIndex Then
                Button.Select()
            End If

        Next

    End Sub

    ''' <summary>
    ''' Because enum aliases share values, Asterisk maps like Information, Hand and Stop like Error,
    ''' and Warning like Exclamation. None and any unlisted icon give -1.
    ''' </summary>
    Private Shared Function MapMessageIcon(ByVal IconStyle As MessageBoxIcon) As Integer

        Select Case (IconStyle)
            Case MessageBoxIcon.Information
                Return 7
            Case MessageBoxIcon.Error
                Return 4
            Case MessageBoxIcon.Exclamation
                Return 6
            Case MessageBoxIcon.None
                Return -1
            Case MessageBoxIcon.Question
                Return 5
            Case Else
                Return -1

        End Select
    End Function


    ''' <summary>
    ''' Results are returned in left-to-right order, with never more than three. An unrecognised
    ''' value falls back to a single OK.
    ''' </summary>
    Private Shared Function GetDialogResults(Buttons As MessageBoxButtons) As List(Of DialogResult)

        Dim v As New List(Of DialogResult)

        Select Case Buttons
            Case MessageBoxButtons.AbortRetryIgnore
                v.Add(DialogResult.Abort)
                v.Add(DialogResult.Retry)
                v.Add(DialogResult.Ignore)

            Case MessageBoxButtons.OK
                v.Add(DialogResult.OK)

            Case MessageBoxButtons.OKCancel
                v.Add(DialogResult.OK)
                v.Add(DialogResult.Cancel)

            Case MessageBoxButtons.RetryCancel
                v.Add(DialogResult.Retry)
                v.Add(DialogResult.Cancel)

            Case MessageBoxButtons.YesNo
                v.Add(DialogResult.Yes)
                v.Add(DialogResult.No)

            Case MessageBoxButtons.YesNoCancel
                v.Add(DialogResult.Yes)
                v.Add(DialogResult.No)
                v.Add(DialogResult.Cancel)

            Case Else
                v.Add(DialogResult.OK)

        End Select

        Return v

    End Function

    ''' <summary>
    ''' The parameter is an Integer, so the enum values (Button1 = 0, Button2 = 256, Button3 = 512)
    ''' are compared numerically. Any other number defaults to the first button.
    ''' </summary>
    Private Shared Function GetDefaultButtonIndex(ByVal Button As Integer) As Integer

        Select Case (Button)
            Case MessageBoxDefaultButton.Button1
                Return 0
            Case MessageBoxDefaultButton.Button2
                Return 1
            Case MessageBoxDefaultButton.Button3
                Return 2
            Case Else
                Return 0

        End Select

    End Function

    ''' <summary>
    ''' Returns a key-like string rather than a display caption, and CreateDialogButtons puts it
    ''' straight into Button.Text. Unknown results share "txtNone" with DialogResult.None.
    ''' </summary>
    Private Shared Function GetDialogResultText(ByVal DR As System.Windows.Forms.DialogResult) As String
        Select DR
            Case DialogResult.Abort
                Return "txtAbort"
            Case DialogResult.Cancel
                Return "txtCancel"
            Case DialogResult.Ignore
                Return "txtIgnore"
            Case DialogResult.No
                Return "txtNo"
            Case DialogResult.None
                Return "txtNone"
            Case DialogResult.OK
                Return "txtOK"
            Case DialogResult.Retry
                Return "txtRetry"
            Case DialogResult.Yes
                Return "txtYes"
            Case Else
                Return "txtNone"
        End Select
    End Function

    Private Shared Function GetMessageAlignment(ByVal options As MessageBoxOptions) As System.Drawing.ContentAlignment
        ' Either flag is enough. RtlReading alone gives MiddleRight, while DefaultDesktopOnly
        ' alone gives MiddleLeft.
        If (options And (MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)) <> 0 Then
            Return ContentAlignment.MiddleRight
        End If
        Return ContentAlignment.MiddleLeft
    End Function

    Private Sub HandleConnectedRunMode(sender As Object, e As EventArgs)

        ' Without a connected reader, no setup mode is advanced. Run modes other than the two
        ' setup modes are left unchanged.
        If IsReaderConnected Then

            Select Case _runMode

                Case RunModes.LabelSetup
                    InitializeLabelMode()

                Case RunModes.ReprintSetup
                    InitializeReprintMode()

            End Select

        End If

    End Sub

    Private Sub InitializeLabelMode()

        ' The guard repeats the caller's check, so a direct call in another mode does nothing.
        If _runMode = RunModes.LabelSetup Then

            ' The entered item number is captured before the text box is disabled below.
            _validationItemNumber = txtValidateItemNumber.Text
            ' Both counts restart at 0 and the counted tags are emptied for each new item.
            _passCount = 0
            _failCount = 0
            _countedTags.Clear()

            lblValidatePassCount.Text = _passCount.ToString()
            lblValidateFailCount.Text = _failCount.ToString()

            SetRunMode(RunModes.Pairing)

            txtValidateItemNumber.Enabled = False
            btnValidateTagsStartStop.Visible = False

            _readerControl.TxPower = 3000

        End If

    End Sub

    Private Sub InitializeReprintMode()

        If _runMode = RunModes.ReprintSetup Then

            btnValidateTagsStartStop.Visible = False

            _readerControl.StartReadTag(System.Threading.Timeout.Infinite)

            lblReaderStatus.BackColor = Color.Green
            lblReaderStatus.ForeColor = Color.Black

            txtValidateItemNumber.Enabled = False
            txtFromLabel.Text = Nothing
            txtToLabel.Text = Nothing
            lblCurPalletCount.ForeColor = Color.White

            SetRunMode(RunModes.Reprinting)

        End If

    End Sub

    Protected Overloads Function ValidateValidationItemNum(ByVal Ctrl As System.Windows.Forms.Control) As Boolean

        ' The description is cleared first, so every False return leaves it blank.
        lblValidateItemDescription.Text = Nothing

        If String.IsNullOrEmpty(Ctrl.Text) Then

            Return False

        Else

            Dim itemID As String = NonNull(Ctrl.Text)

            ' Only text beginning with "P" reaches the lookup. "X100" returns False without a
            ' search, and "P100" returns True only if TryGetItem finds a record.
            If itemID Like "P*" Then

                Dim i As ItemRecord = Nothing

                If TryGetItem(itemID, i) Then

                    lblValidateItemDescription.Text = i.Description

                    Return True

                Else

                    Return False

                End If
            Else

                Return False

            End If
        End If

    End Function

    Private Sub HandleConnectionCheck(sender As Object, e As EventArgs)

        ' This toggles on each call, and any colour other than Red counts as the off state. The
        ' Green set by InitializeReprintMode therefore turns Red on the next call.
        If lblReaderStatus.BackColor = Color.Red Then

            lblReaderStatus.BackColor = Color.LimeGreen
            lblReaderStatus.ForeColor = Color.Black

        Else

            lblReaderStatus.BackColor = Color.Red
            lblReaderStatus.ForeColor = Color.White

        End If

    End Sub

    Private ReadOnly Property IsReaderConnected As Boolean
        Get
            ' This stays False until a reader control exists, so callers need no separate null
            ' check.
            If _readerControl Is Nothing Then
                Return False
            End If
            Return _readerControl.IsConnected
        End Get
    End Property

    Private Sub UpdateConnectionStatus(Connected As Boolean)

        Try

            ' A call from a reader thread reposts itself to the UI thread with the same argument
            ' and returns without waiting.
            If Me.InvokeRequired Then

                ' Thread-safe Invoke
                Dim D As New M5eControl.ConnectionStatusChangedDelegate(AddressOf UpdateConnectionStatus)
                Me.BeginInvoke(D, New Object() {Connected})

            Else

                ' update labels
                UpdateReaderStatus()
                RefreshApplicationMenuState()

            End If

        Catch ex As Exception
            ' Any failure here, including one from BeginInvoke, is logged and then shuts the whole
            ' application down.
            LogException(Logger.LogLevel.Error, "Error in ChangeConnect", New Object() {ex.ToString})
            Application.Exit()
        End Try

    End Sub
End Class
