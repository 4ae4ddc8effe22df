Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public ReadOnly Property IsLiveMode() As Boolean
            Get
                Return CType(Me("IsLiveMode"),Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data/items.csv")>  _
        Public ReadOnly Property TagDataFilePath() As String
            Get
                Return CType(Me("TagDataFilePath"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data/shifts.yaml")>  _
        Public ReadOnly Property ShiftsYamlPath() As String
            Get
                Return CType(Me("ShiftsYamlPath"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data/zebra.config")>  _
        Public ReadOnly Property ZebraConfigPath() As String
            Get
                Return CType(Me("ZebraConfigPath"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data/labelprinter.db")>  _
        Public ReadOnly Property DatabasePath() As String
            Get
                Return CType(Me("DatabasePath"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("rfid-field.txt")>  _
        Public Property ReaderPort() As String
            Get
                Return CType(Me("ReaderPort"),String)
            End Get
            Set
                Me("ReaderPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("23")>  _
        Public Property Reader() As Double
            Get
                Return CType(Me("Reader"),Double)
            End Get
            Set
                Me("Reader") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("localhost:9100")>  _
        Public Property PrinterName() As String
            Get
                Return CType(Me("PrinterName"),String)
            End Get
            Set
                Me("PrinterName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PortType() As Byte
            Get
                Return CType(Me("PortType"),Byte)
            End Get
            Set
                Me("PortType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property BaudRate() As Byte
            Get
                Return CType(Me("BaudRate"),Byte)
            End Get
            Set
                Me("BaudRate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("23")>  _
        Public Property WritePower() As Byte
            Get
                Return CType(Me("WritePower"),Byte)
            End Get
            Set
                Me("WritePower") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("06:00:00")>  _
        Public Property StartTime() As Global.System.TimeSpan
            Get
                Return CType(Me("StartTime"),Global.System.TimeSpan)
            End Get
            Set
                Me("StartTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("22:00:00")>  _
        Public Property CloseTime() As Global.System.TimeSpan
            Get
                Return CType(Me("CloseTime"),Global.System.TimeSpan)
            End Get
            Set
                Me("CloseTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14:00:00")>  _
        Public Property LunchTime() As Global.System.TimeSpan
            Get
                Return CType(Me("LunchTime"),Global.System.TimeSpan)
            End Get
            Set
                Me("LunchTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UTC")>  _
        Public Property TimeZoneID() As String
            Get
                Return CType(Me("TimeZoneID"),String)
            End Get
            Set
                Me("TimeZoneID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AutoAdjustTimeZone() As Boolean
            Get
                Return CType(Me("AutoAdjustTimeZone"),Boolean)
            End Get
            Set
                Me("AutoAdjustTimeZone") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Online")>  _
        Public ReadOnly Property AppOnlineCaption() As String
            Get
                Return CType(Me("AppOnlineCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Offline")>  _
        Public ReadOnly Property AppOfflineCaption() As String
            Get
                Return CType(Me("AppOfflineCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Printer: {0}")>  _
        Public ReadOnly Property AppPrinterStatusCaption() As String
            Get
                Return CType(Me("AppPrinterStatusCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Scanner: {0}")>  _
        Public ReadOnly Property AppScannerStatusCaption() As String
            Get
                Return CType(Me("AppScannerStatusCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CS0")>  _
        Public ReadOnly Property BarcodeMatchCS0() As String
            Get
                Return CType(Me("BarcodeMatchCS0"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CS1")>  _
        Public ReadOnly Property BarcodeMatchCS1() As String
            Get
                Return CType(Me("BarcodeMatchCS1"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("P")>  _
        Public ReadOnly Property BarcodeMatchItem() As String
            Get
                Return CType(Me("BarcodeMatchItem"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WS")>  _
        Public ReadOnly Property CT_MAC_ComputerBarcode() As String
            Get
                Return CType(Me("CT_MAC_ComputerBarcode"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("This item is marked Do Not Use and cannot be printed.")>  _
        Public ReadOnly Property CT_MAC_ItemCode4_1Msg() As String
            Get
                Return CType(Me("CT_MAC_ItemCode4_1Msg"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Do Not Use")>  _
        Public ReadOnly Property CT_MAC_ItemCode4_2Msg() As String
            Get
                Return CType(Me("CT_MAC_ItemCode4_2Msg"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Printing {0} labels")>  _
        Public ReadOnly Property ConsoleLabelTextLabel() As String
            Get
                Return CType(Me("ConsoleLabelTextLabel"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Pause")>  _
        Public ReadOnly Property ConsoleToggleMiscCaption() As String
            Get
                Return CType(Me("ConsoleToggleMiscCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Resume")>  _
        Public ReadOnly Property ConsoleToggleCartonCaption() As String
            Get
                Return CType(Me("ConsoleToggleCartonCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Label Printer")>  _
        Public ReadOnly Property FailurePopupCaption() As String
            Get
                Return CType(Me("FailurePopupCaption"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[ITEM]")>  _
        Public ReadOnly Property PrintTemplate_Find1() As String
            Get
                Return CType(Me("PrintTemplate_Find1"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{0}")>  _
        Public ReadOnly Property PrintTemplate_Replace1() As String
            Get
                Return CType(Me("PrintTemplate_Replace1"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[OLF]")>  _
        Public ReadOnly Property PrintTemplate_Find2() As String
            Get
                Return CType(Me("PrintTemplate_Find2"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{1}")>  _
        Public ReadOnly Property PrintTemplate_Replace2() As String
            Get
                Return CType(Me("PrintTemplate_Replace2"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("^FX label template^FS")>  _
        Public ReadOnly Property PrintTemplate_Remove() As String
            Get
                Return CType(Me("PrintTemplate_Remove"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Label {0} of {1}")>  _
        Public ReadOnly Property StatusList_LabelsPrintedQt() As String
            Get
                Return CType(Me("StatusList_LabelsPrintedQt"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("All labels are printed and their tags verified.")>  _
        Public ReadOnly Property SyviTraLabelPrinter_PrintCommandComplete() As String
            Get
                Return CType(Me("SyviTraLabelPrinter_PrintCommandComplete"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("The printer did not confirm the label's RFID tag. The run is stopped.")>  _
        Public ReadOnly Property SyviTraLabelPrinter_PrintTagFailure() As String
            Get
                Return CType(Me("SyviTraLabelPrinter_PrintTagFailure"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("The print command failed. Check the printer.")>  _
        Public ReadOnly Property SyviTraLabelPrinter_PrintlCmdFailed() As String
            Get
                Return CType(Me("SyviTraLabelPrinter_PrintlCmdFailed"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("No item list is configured: the item file was not found.")>  _
        Public ReadOnly Property frmMain_NoItemsConfiguredHeaderMessage() As String
            Get
                Return CType(Me("frmMain_NoItemsConfiguredHeaderMessage"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("The item list holds no valid items.")>  _
        Public ReadOnly Property frmMain_NoItemsLoadedHeaderMessage() As String
            Get
                Return CType(Me("frmMain_NoItemsLoadedHeaderMessage"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("The item list could not be loaded.")>  _
        Public ReadOnly Property frmMain_ItemLoadExecutionFailureHeaderMessage() As String
            Get
                Return CType(Me("frmMain_ItemLoadExecutionFailureHeaderMessage"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Shift {0}: {1}")>  _
        Public ReadOnly Property ActiveShiftDisplay() As String
            Get
                Return CType(Me("ActiveShiftDisplay"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Disabled")>  _
        Public ReadOnly Property DisabledControlDisplayString() As String
            Get
                Return CType(Me("DisabledControlDisplayString"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Reader: {0}")>  _
        Public ReadOnly Property DisplayReaderStatus() As String
            Get
                Return CType(Me("DisplayReaderStatus"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data/label.zpl")>  _
        Public ReadOnly Property LabelTemplatePath() As String
            Get
                Return CType(Me("LabelTemplatePath"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.CabineTRACK.SyviTra.LabelPrinter.My.MySettings
            Get
                Return Global.CabineTRACK.SyviTra.LabelPrinter.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
