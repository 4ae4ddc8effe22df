Imports RenleTro.Logger
Imports RenleTro.Threading
Imports RenleTro.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Print is offered while the item field holds a printable item and no run is going on.
    ''' </summary>
    Private Sub OnItemNumValidated(ByVal sender As FormValidator, ByVal ctrl As Control, ByVal isValid As Boolean)
        If ctrl Is txtPrintItemNumber AndAlso _printingLevel = PrintingLevel.Done Then btnPrintStart.Enabled = isValid
    End Sub

    ''' <summary>
    ''' A valid validation item readies label mode, or reprint mode when a reprint range is given;
    ''' an invalid one gives the station back to scanning.
    ''' </summary>
    Private Sub OnValidationItemNumValidated(ByVal sender As FormValidator, ByVal ctrl As Control, ByVal isValid As Boolean)
        If isValid Then
            SetRunMode(If(String.IsNullOrEmpty(txtFromLabel.Text), RunModes.LabelSetup, RunModes.ReprintSetup))
        ElseIf _runMode = RunModes.LabelSetup OrElse _runMode = RunModes.ReprintSetup Then
            SetRunMode(RunModes.operational)
        End If
    End Sub

    ''' <summary>
    ''' Label mode reads tags continuously from the moment it is entered.
    ''' </summary>
    Private Sub ApplyRunMode()
        RefreshApplicationMenuState()
        If _runMode = RunModes.Pairing Then _readerControl.StartReadTag(System.Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Start is usable in a setup mode while the reader is connected.
    ''' </summary>
    Private Sub RefreshApplicationMenuState()
        btnValidateTagsStartStop.Enabled = IsReaderConnected AndAlso (_runMode = RunModes.LabelSetup OrElse _runMode = RunModes.ReprintSetup)
    End Sub

    Private Function GetItemDescription(ByVal item As ItemRecord) As String
        If String.IsNullOrEmpty(item.Dimensions) Then Return item.Description
        Return String.Format("{0} ({1})", item.Description, item.Dimensions)
    End Function

    Private Shared Function NonNull(ByVal value As String) As String
        Return If(value, String.Empty)
    End Function

    ''' <summary>
    ''' CreateDialogButtons keeps each shown button's result in its Tag.
    ''' </summary>
    Private Shared Function GetButtonDialogResult(ByVal button As DevExpress.XtraEditors.SimpleButton) As DialogResult
        Return CType(button.Tag, DialogResult)
    End Function

    ''' <summary>
    ''' Reloads the user's stored settings so that the options dialog edits what is stored, and
    ''' asks for the dialog (initialized False). Returns False when the stored settings cannot be
    ''' read, and the dialog then shows the defaults.
    ''' </summary>
    Private Function TrySetUserSettings(ByVal userSettings As My.MySettings, ByRef initialized As Boolean) As Boolean
        initialized = False
        Try
            userSettings.Reload()
            Return True
        Catch ex As System.Configuration.ConfigurationException
            LogException(LogLevel.Error, "The stored user settings cannot be read: {0}", ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stops each controller thread before the program ends with the given exit code.
    ''' </summary>
    Private Sub ExitApplication(ByVal exitCode As Integer, ByVal threads() As ThreadManager)
        For Each manager As ThreadManager In threads
            If manager IsNot Nothing Then manager.Stop()
        Next
        Environment.ExitCode = exitCode
    End Sub

End Class
