Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports Singletons

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const LetterPrefixPattern As String = "^[A-Z][0-9]{7,12}$"
    Private Const TwoDigitLetterPattern As String = "^[0-9]{2}[A-Z][0-9]{7,12}$"
    Private Const ThreeDigitLetterPattern As String = "^[0-9]{3}[A-Z][0-9]{7,12}$"
    Private Const WxtpPattern As String = "^[WXTP][0-9]{7,12}$"
    Private Const TwoDigitWxtpPattern As String = "^[0-9]{2}[WXTP][0-9]{7,12}$"
    Private Const ThreeDigitWxtpPattern As String = "^[0-9]{3}[WXTP][0-9]{7,12}$"
    Private Const AltLetterPrefixPattern As String = "^[A-Z][0-9]{7,12}$"
    Private Const AltTwoDigitLetterPattern As String = "^[0-9]{2}[A-Z][0-9]{7,12}$"
    Private Const AltThreeDigitLetterPattern As String = "^[0-9]{3}[A-Z][0-9]{7,12}$"
    Private Const DigitsOnlyPattern As String = "^[0-9]+$"

    Private _disconnectedColor As System.Drawing.Color = Color.FromArgb(EmbeddedData.ReadInt32(3428), EmbeddedData.ReadInt32(3432), EmbeddedData.ReadInt32(3436))
    Private _secondaryColor As System.Drawing.Color = Color.FromArgb(EmbeddedData.ReadInt32(3440), EmbeddedData.ReadInt32(3444), EmbeddedData.ReadInt32(3448))
    Private _accentColor As System.Drawing.Color = Color.FromArgb(EmbeddedData.ReadInt32(3452), EmbeddedData.ReadInt32(3456), EmbeddedData.ReadInt32(3460))
    Private _barcodeEngine As Global.RenleTro.Zebra.BarcodeEngine.BarcodeEngine
    Private _currentScanner As Global.RenleTro.Zebra.BarcodeEngine.scanner = Nothing
    Private _scanValidator As Global.RenleTro.Windows.Forms.FormValidator
    Private _readerControl As M5eControl
    Private _formValidator As Global.RenleTro.Windows.Forms.FormValidator
    Private _printerControl As PrinterControl
    Private _shiftManager As ShiftManager
    Private _tagManager As TagManager
    Private _printRun As PrintRun
    Private _printingLevel As PrintingLevel = CType(EmbeddedData.ReadInt32(3464), PrintingLevel)
    Private _itemRecords As SortedList(Of String, ItemRecord) = New SortedList(Of String, ItemRecord)()
    Private _runMode As RunModes
    Private _isBusy As Boolean
    Private _actionButton As System.Windows.Forms.Button
    Private _validationItemNumber As String
    Private _passCount As Integer
    Private _failCount As Integer
    Private _countedTags As List(Of String)
    Private _currentTag As Global.RenleTro.CabineTRACK.AWC.IAWCTag
    Private _scanCount As Integer

    Private Const StateUnknown As Integer = -1
    Private Const StateIdle As Integer = 0
    Private Const StateRunning As Integer = 1
    Private Const StatePaused As Integer = 2
    Private Const StateStopped As Integer = 3

    Private _messageText As String
    Private _messageButtons As System.Windows.Forms.MessageBoxButtons
    Private _messageIcon As System.Windows.Forms.MessageBoxIcon
    Private _messageDefaultButton As System.Windows.Forms.MessageBoxDefaultButton
    Private _messageOptions As System.Windows.Forms.MessageBoxOptions
    Private _dialogResult As System.Windows.Forms.DialogResult

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
    Friend WithEvents tbpValidationScan As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ppLoading As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents lblValidateItemDescription As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtValidateItemNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnValidateTagsStartStop As System.Windows.Forms.Button
    Friend WithEvents pnlObsInfo As System.Windows.Forms.Panel
    Friend WithEvents lblValidateFailCount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblValidatePassCount As System.Windows.Forms.Label
    Friend WithEvents lblCurPalletCount As System.Windows.Forms.Label
    Friend WithEvents tbpPrintLabels As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPrintItemDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrintItemNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintStart As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtPrintQty As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlPrintStatus As System.Windows.Forms.Panel
    Friend WithEvents btnPrintCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintPause As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPrintingLabels As System.Windows.Forms.Label
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents pnlPrintStatusNotification As System.Windows.Forms.Panel
    Friend WithEvents btnPrintStatusOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintStatusCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintStatusResume As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblIcon As System.Windows.Forms.Label
    Friend WithEvents lblPrintStatus As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents lblValidateFullTagData As System.Windows.Forms.Label
    Friend WithEvents lblTagData As System.Windows.Forms.Label
    Friend WithEvents lblScanning As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCurrentShift As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblBarcodeStatus As System.Windows.Forms.Label
    Friend WithEvents lblReaderStatus As System.Windows.Forms.Label
    Friend WithEvents lblPrinterStatus As System.Windows.Forms.Label
    Friend WithEvents btnMenu As System.Windows.Forms.Button
    Friend WithEvents tmrUpdateScanningIcon As Timer
    Friend WithEvents cmsMenu As ContextMenuStrip
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuSep1 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents bgwRetrieveRFIDTable As BackgroundWorker
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblComputerBarcode As System.Windows.Forms.Label
    Friend WithEvents txtComputerBarcode As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNumberManufacturer As System.Windows.Forms.Label
    Friend WithEvents txtSerialNumberManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents FullPrintAgainCheck As System.Windows.Forms.CheckBox
    Friend WithEvents lblFromLabel As System.Windows.Forms.Label
    Friend WithEvents txtFromLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblToLabel As System.Windows.Forms.Label
    Friend WithEvents txtToLabel As System.Windows.Forms.TextBox
    Friend WithEvents btnZebraCaptureDataConnection As System.Windows.Forms.Button
    Friend WithEvents btnM5eConnection As System.Windows.Forms.Button
    Friend WithEvents btnPrinterConnection As System.Windows.Forms.Button
End Class
