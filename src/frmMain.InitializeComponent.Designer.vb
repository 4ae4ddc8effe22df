Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ilIcons = New System.Windows.Forms.ImageList(Me._components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCurrentShift = New System.Windows.Forms.Label()
        Me.btnZebraCaptureDataConnection = New System.Windows.Forms.Button()
        Me.lblBarcodeStatus = New System.Windows.Forms.Label()
        Me.btnM5eConnection = New System.Windows.Forms.Button()
        Me.lblReaderStatus = New System.Windows.Forms.Label()
        Me.btnPrinterConnection = New System.Windows.Forms.Button()
        Me.lblPrinterStatus = New System.Windows.Forms.Label()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tbpPrintLabels = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPrintItemNumber = New System.Windows.Forms.TextBox()
        Me.lblPrintItemDescription = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPrintQty = New System.Windows.Forms.TextBox()
        Me.lblComputerBarcode = New System.Windows.Forms.Label()
        Me.txtComputerBarcode = New System.Windows.Forms.TextBox()
        Me.lblSerialNumberManufacturer = New System.Windows.Forms.Label()
        Me.txtSerialNumberManufacturer = New System.Windows.Forms.TextBox()
        Me.btnPrintStart = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlPrintStatus = New System.Windows.Forms.Panel()
        Me.lblPrintingLabels = New System.Windows.Forms.Label()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnPrintPause = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.FullPrintAgainCheck = New System.Windows.Forms.CheckBox()
        Me.pnlPrintStatusNotification = New System.Windows.Forms.Panel()
        Me.lblIcon = New System.Windows.Forms.Label()
        Me.lblPrintStatus = New System.Windows.Forms.Label()
        Me.btnPrintStatusOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintStatusCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrintStatusResume = New DevExpress.XtraEditors.SimpleButton()
        Me.tbpValidationScan = New DevExpress.XtraTab.XtraTabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtValidateItemNumber = New System.Windows.Forms.TextBox()
        Me.lblValidateItemDescription = New System.Windows.Forms.Label()
        Me.lblFromLabel = New System.Windows.Forms.Label()
        Me.txtFromLabel = New System.Windows.Forms.TextBox()
        Me.lblToLabel = New System.Windows.Forms.Label()
        Me.txtToLabel = New System.Windows.Forms.TextBox()
        Me.btnValidateTagsStartStop = New System.Windows.Forms.Button()
        Me.lblScanning = New System.Windows.Forms.Label()
        Me.lblCurPalletCount = New System.Windows.Forms.Label()
        Me.pnlObsInfo = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblValidatePassCount = New System.Windows.Forms.Label()
        Me.lblValidateFailCount = New System.Windows.Forms.Label()
        Me.lblTagData = New System.Windows.Forms.Label()
        Me.lblValidateFullTagData = New System.Windows.Forms.Label()
        Me.ppLoading = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me._components)
        Me.bgwRetrieveRFIDTable = New System.ComponentModel.BackgroundWorker()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPrinting = New DevExpress.XtraTab.XtraTabPage()
        Me.grpLabel = New DevExpress.XtraEditors.GroupControl()
        Me.cmbLabel = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmsLabel = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLabel = New DevExpress.XtraEditors.LabelControl()
        Me.lblLabelWidth = New DevExpress.XtraEditors.LabelControl()
        Me.lblLabelHeight = New DevExpress.XtraEditors.LabelControl()
        Me.grpPrinter = New DevExpress.XtraEditors.GroupControl()
        Me.cmbPrinter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnRefreshPrinter = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrinterProperties = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPrinter = New DevExpress.XtraEditors.LabelControl()
        Me.tabAdvancedFields = New DevExpress.XtraTab.XtraTabPage()
        Me.scrFields = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.grpColor3 = New DevExpress.XtraEditors.GroupControl()
        Me.cmsColor3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbColor3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblColor3 = New DevExpress.XtraEditors.LabelControl()
        Me.chkHideColor3 = New DevExpress.XtraEditors.CheckButton()
        Me.grpColor1 = New DevExpress.XtraEditors.GroupControl()
        Me.cmsColor1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbColor1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblColor1 = New DevExpress.XtraEditors.LabelControl()
        Me.chkHideColor1 = New DevExpress.XtraEditors.CheckButton()
        Me.grpColor2 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbColor2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblColor2 = New DevExpress.XtraEditors.LabelControl()
        Me.chkHideColor2 = New DevExpress.XtraEditors.CheckButton()
        Me.grpAirway = New DevExpress.XtraEditors.GroupControl()
        Me.lblAirwayBillingDate = New DevExpress.XtraEditors.LabelControl()
        Me.dtAirwayBillingDate = New DevExpress.XtraEditors.DateEdit()
        Me.cmbAirwayPickupDayOfWeek = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmsAirwayPickupDayOfWeek = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbAirwayDisplayFieldDay = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmsAirwayDisplayFieldDay = New DevExpress.XtraEditors.SimpleButton()
        Me.cmsAirwayDisplayFieldDate = New DevExpress.XtraEditors.SimpleButton()
        Me.cmsAirwayDisplayFieldNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.cmsAirwayDisplayFieldHorizontal = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAirwayPickupDayOfWeek = New DevExpress.XtraEditors.LabelControl()
        Me.lblAirwayDisplayFieldNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblAirwayDisplayFieldDay = New DevExpress.XtraEditors.LabelControl()
        Me.lblAirwayDisplayFieldDate = New DevExpress.XtraEditors.LabelControl()
        Me.txtAirwayDisplayFieldDay = New DevExpress.XtraEditors.MemoEdit()
        Me.txtAirwayDisplayFieldHorizontal = New DevExpress.XtraEditors.MemoEdit()
        Me.txtAirwayDisplayFieldNumber = New DevExpress.XtraEditors.MemoEdit()
        Me.txtAirwayDisplayFieldDate = New DevExpress.XtraEditors.MemoEdit()
        Me.grpLineItem = New DevExpress.XtraEditors.GroupControl()
        Me.txtReviewer = New DevExpress.XtraEditors.MemoEdit()
        Me.lblReviewer = New DevExpress.XtraEditors.LabelControl()
        Me.cmsReviewer = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmsStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.txtAMU1Ch6 = New DevExpress.XtraEditors.MemoEdit()
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl()
        Me.txtAMU1Ch5 = New DevExpress.XtraEditors.MemoEdit()
        Me.lblAMU1Ch5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmsAMU1Ch6 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAMU1Ch6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmsAMU1Ch5 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAMU1Ch4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmsAMU1Ch4 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtAMU1Ch4 = New DevExpress.XtraEditors.MemoEdit()
        Me.grpCustomer = New DevExpress.XtraEditors.GroupControl()
        Me.pnlBackground = New DevExpress.XtraEditors.PanelControl()
        Me.grpMailer = New DevExpress.XtraEditors.GroupControl()
        Me.pnlMailer = New DevExpress.XtraEditors.PanelControl()
        Me.txtMailer = New DevExpress.XtraEditors.MemoEdit()
        Me.lblMailer = New DevExpress.XtraEditors.LabelControl()
        Me.txtLitlestar = New DevExpress.XtraEditors.MemoEdit()
        Me.cmsMailer = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLitlestar = New DevExpress.XtraEditors.LabelControl()
        Me.lblBackground = New DevExpress.XtraEditors.LabelControl()
        Me.txtCustomerName2 = New DevExpress.XtraEditors.MemoEdit()
        Me.cmsLitlestar = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCustomerName2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCustomerName1 = New DevExpress.XtraEditors.MemoEdit()
        Me.cmsBackground = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCustomerName1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.cmsCustomerName2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmsDescription = New DevExpress.XtraEditors.SimpleButton()
        Me.cmsCustomerName1 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDescription = New DevExpress.XtraEditors.LabelControl()
        Me.grpRecoveryCycle = New DevExpress.XtraEditors.GroupControl()
        Me.cmbRecoveryCycle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmsRecoveryCycle = New DevExpress.XtraEditors.SimpleButton()
        Me.lblRecoveryCycle = New DevExpress.XtraEditors.LabelControl()
        Me.grpBioClass = New DevExpress.XtraEditors.GroupControl()
        Me.pnlBioClass = New DevExpress.XtraEditors.PanelControl()
        Me.grpAMU = New DevExpress.XtraEditors.GroupControl()
        Me.pnlAMU = New DevExpress.XtraEditors.PanelControl()
        Me.grpPrintControls = New DevExpress.XtraEditors.GroupControl()
        Me.pnlPrinting = New DevExpress.XtraEditors.PanelControl()
        Me.vScrollBar = New DevExpress.XtraEditors.VScrollBar()
        Me.scrVerticalScrollbar = New System.Windows.Forms.Timer(Me._components)
        CType(Me.tabMain, ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabPrinting.SuspendLayout()
        CType(Me.grpLabel, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLabel.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPrinter, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPrinter.Properties, ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAdvancedFields.SuspendLayout()
        Me.scrFields.SuspendLayout()
        CType(Me.grpColor3, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbColor3.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpColor1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbColor1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpColor2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbColor2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAirway, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtAirwayBillingDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAirwayPickupDayOfWeek.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAirwayDisplayFieldDay.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAirwayDisplayFieldDay.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAirwayDisplayFieldHorizontal.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAirwayDisplayFieldNumber.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAirwayDisplayFieldDate.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLineItem, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReviewer.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStatus.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAMU1Ch6.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAMU1Ch5.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAMU1Ch4.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCustomer, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpMailer, ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMailer.SuspendLayout()
        CType(Me.txtMailer.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLitlestar.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRecoveryCycle, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRecoveryCycle.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBioClass, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlBioClass, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAMU, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAMU, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPrintControls, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPrinting, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vScrollBar, ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.cmsMenu.SuspendLayout()
        CType(Me.XtraTabControl1, ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tbpPrintLabels.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPrintStatus.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrintStatusNotification.SuspendLayout()
        Me.tbpValidationScan.SuspendLayout()
        Me.pnlObsInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 91)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabAdvancedFields
        Me.tabMain.SelectedTabPageIndex = 1
        Me.tabMain.Size = New System.Drawing.Size(1122, 565)
        Me.tabMain.TabIndex = 101
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPrinting, Me.tabAdvancedFields})
        '
        'tabPrinting
        '
        Me.tabPrinting.Controls.Add(Me.vScrollBar)
        Me.tabPrinting.Controls.Add(Me.grpPrintControls)
        Me.tabPrinting.Controls.Add(Me.grpAMU)
        Me.tabPrinting.Controls.Add(Me.grpBioClass)
        Me.tabPrinting.Controls.Add(Me.grpLabel)
        Me.tabPrinting.Controls.Add(Me.grpPrinter)
        Me.tabPrinting.Name = "tabPrinting"
        Me.tabPrinting.Size = New System.Drawing.Size(1116, 539)
        Me.tabPrinting.Text = "Printing"
        '
        'grpLabel
        '
        Me.grpLabel.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpLabel.Controls.Add(Me.cmbLabel)
        Me.grpLabel.Controls.Add(Me.cmsLabel)
        Me.grpLabel.Controls.Add(Me.lblLabel)
        Me.grpLabel.Controls.Add(Me.lblLabelWidth)
        Me.grpLabel.Controls.Add(Me.lblLabelHeight)
        Me.grpLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpLabel.Location = New System.Drawing.Point(0, 29)
        Me.grpLabel.Name = "grpLabel"
        Me.grpLabel.Padding = New System.Windows.Forms.Padding(10)
        Me.grpLabel.ShowCaption = False
        Me.grpLabel.Size = New System.Drawing.Size(1116, 102)
        Me.grpLabel.TabIndex = 129
        '
        'cmbLabel
        '
        Me.cmbLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbLabel.EditValue = ""
        Me.cmbLabel.Location = New System.Drawing.Point(109, 28)
        Me.cmbLabel.Name = "cmbLabel"
        Me.cmbLabel.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLabel.Properties.Appearance.Options.UseFont = True
        Me.cmbLabel.Properties.AutoHeight = False
        Me.cmbLabel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbLabel.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbLabel.Size = New System.Drawing.Size(925, 32)
        Me.cmbLabel.TabIndex = 192
        '
        'cmsLabel
        '
        Me.cmsLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsLabel.AutoSize = True
        Me.cmsLabel.Location = New System.Drawing.Point(1038, 29)
        Me.cmsLabel.Name = "cmsLabel"
        Me.cmsLabel.Size = New System.Drawing.Size(40, 31)
        Me.cmsLabel.TabIndex = 193
        '
        'lblLabel
        '
        Me.lblLabel.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabel.Appearance.Options.UseFont = True
        Me.lblLabel.Location = New System.Drawing.Point(11, 33)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(82, 23)
        Me.lblLabel.TabIndex = 194
        Me.lblLabel.Text = "Label Type:"
        '
        'lblLabelWidth
        '
        Me.lblLabelWidth.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.lblLabelWidth.Appearance.Options.UseFontStyleDelta = True
        Me.lblLabelWidth.Location = New System.Drawing.Point(109, 66)
        Me.lblLabelWidth.Name = "lblLabelWidth"
        Me.lblLabelWidth.Size = New System.Drawing.Size(197, 23)
        Me.lblLabelWidth.TabIndex = 200
        Me.lblLabelWidth.Text = "Label Width: [#] inches (example final text)"
        '
        'lblLabelHeight
        '
        Me.lblLabelHeight.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.lblLabelHeight.Appearance.Options.UseFontStyleDelta = True
        Me.lblLabelHeight.Location = New System.Drawing.Point(680, 66)
        Me.lblLabelHeight.Name = "lblLabelHeight"
        Me.lblLabelHeight.Size = New System.Drawing.Size(205, 23)
        Me.lblLabelHeight.TabIndex = 198
        Me.lblLabelHeight.Text = "Label Height: [#] inches (example final text)"
        '
        'grpPrinter
        '
        Me.grpPrinter.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpPrinter.Controls.Add(Me.cmbPrinter)
        Me.grpPrinter.Controls.Add(Me.btnRefreshPrinter)
        Me.grpPrinter.Controls.Add(Me.btnPrinterProperties)
        Me.grpPrinter.Controls.Add(Me.lblPrinter)
        Me.grpPrinter.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpPrinter.Location = New System.Drawing.Point(0, 0)
        Me.grpPrinter.Name = "grpPrinter"
        Me.grpPrinter.Padding = New System.Windows.Forms.Padding(10)
        Me.grpPrinter.ShowCaption = False
        Me.grpPrinter.Size = New System.Drawing.Size(1116, 29)
        Me.grpPrinter.TabIndex = 128
        '
        'cmbPrinter
        '
        Me.cmbPrinter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbPrinter.EditValue = ""
        Me.cmbPrinter.Location = New System.Drawing.Point(109, 4)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrinter.Properties.Appearance.Options.UseFont = True
        Me.cmbPrinter.Properties.AutoHeight = False
        Me.cmbPrinter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbPrinter.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbPrinter.Size = New System.Drawing.Size(874, 32)
        Me.cmbPrinter.TabIndex = 2
        '
        'btnRefreshPrinter
        '
        Me.btnRefreshPrinter.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRefreshPrinter.ImageOptions.Image = CType(resources.GetObject("btnRefreshPrinter.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRefreshPrinter.Location = New System.Drawing.Point(989, 3)
        Me.btnRefreshPrinter.Name = "btnRefreshPrinter"
        Me.btnRefreshPrinter.Size = New System.Drawing.Size(48, 32)
        Me.btnRefreshPrinter.TabIndex = 1
        '
        'btnPrinterProperties
        '
        Me.btnPrinterProperties.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnPrinterProperties.ImageOptions.Image = Global.CabineTRACK.SyviTra.LabelPrinter.My.Resources.Resources.Zebra_Technology_Corp
        Me.btnPrinterProperties.Location = New System.Drawing.Point(1037, 3)
        Me.btnPrinterProperties.Name = "btnPrinterProperties"
        Me.btnPrinterProperties.Size = New System.Drawing.Size(48, 32)
        Me.btnPrinterProperties.TabIndex = 1
        '
        'lblPrinter
        '
        Me.lblPrinter.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinter.Appearance.Options.UseFont = True
        Me.lblPrinter.Location = New System.Drawing.Point(11, 7)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(59, 23)
        Me.lblPrinter.TabIndex = 0
        Me.lblPrinter.Text = "Printer:"
        '
        'tabAdvancedFields
        '
        Me.tabAdvancedFields.Controls.Add(Me.scrFields)
        Me.tabAdvancedFields.Name = "tabAdvancedFields"
        Me.tabAdvancedFields.PageVisible = False
        Me.tabAdvancedFields.Size = New System.Drawing.Size(1116, 539)
        Me.tabAdvancedFields.Text = "XtraTabPage1"
        '
        'scrFields
        '
        Me.scrFields.Appearance.BackColor = System.Drawing.Color.White
        Me.scrFields.Appearance.Options.UseBackColor = True
        Me.scrFields.Controls.Add(Me.grpColor3)
        Me.scrFields.Controls.Add(Me.grpColor1)
        Me.scrFields.Controls.Add(Me.grpColor2)
        Me.scrFields.Controls.Add(Me.grpAirway)
        Me.scrFields.Controls.Add(Me.grpLineItem)
        Me.scrFields.Controls.Add(Me.grpCustomer)
        Me.scrFields.Controls.Add(Me.grpRecoveryCycle)
        Me.scrFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrFields.Location = New System.Drawing.Point(0, 0)
        Me.scrFields.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.scrFields.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
        Me.scrFields.Name = "scrFields"
        Me.scrFields.Size = New System.Drawing.Size(1116, 539)
        Me.scrFields.TabIndex = 3
        '
        'grpColor3
        '
        Me.grpColor3.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpColor3.Controls.Add(Me.cmsColor3)
        Me.grpColor3.Controls.Add(Me.cmbColor3)
        Me.grpColor3.Controls.Add(Me.lblColor3)
        Me.grpColor3.Controls.Add(Me.chkHideColor3)
        Me.grpColor3.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpColor3.Location = New System.Drawing.Point(0, 348)
        Me.grpColor3.Name = "grpColor3"
        Me.grpColor3.Padding = New System.Windows.Forms.Padding(10)
        Me.grpColor3.ShowCaption = False
        Me.grpColor3.Size = New System.Drawing.Size(1116, 29)
        Me.grpColor3.TabIndex = 137
        '
        'cmsColor3
        '
        Me.cmsColor3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsColor3.AutoSize = True
        Me.cmsColor3.Location = New System.Drawing.Point(1040, 3)
        Me.cmsColor3.Name = "cmsColor3"
        Me.cmsColor3.Size = New System.Drawing.Size(33, 24)
        Me.cmsColor3.TabIndex = 120
        '
        'cmbColor3
        '
        Me.cmbColor3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbColor3.EditValue = ""
        Me.cmbColor3.Location = New System.Drawing.Point(109, 4)
        Me.cmbColor3.Name = "cmbColor3"
        Me.cmbColor3.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor3.Properties.Appearance.Options.UseFont = True
        Me.cmbColor3.Properties.AutoHeight = False
        Me.cmbColor3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbColor3.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbColor3.Size = New System.Drawing.Size(873, 22)
        Me.cmbColor3.TabIndex = 2
        '
        'lblColor3
        '
        Me.lblColor3.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor3.Appearance.Options.UseFont = True
        Me.lblColor3.Location = New System.Drawing.Point(11, 6)
        Me.lblColor3.Name = "lblColor3"
        Me.lblColor3.Size = New System.Drawing.Size(79, 17)
        Me.lblColor3.TabIndex = 0
        Me.lblColor3.Text = "Third Color:"
        '
        'chkHideColor3
        '
        Me.chkHideColor3.AutoSize = True
        Me.chkHideColor3.Location = New System.Drawing.Point(992, 3)
        Me.chkHideColor3.Name = "chkHideColor3"
        Me.chkHideColor3.Size = New System.Drawing.Size(42, 23)
        Me.chkHideColor3.TabIndex = 19
        Me.chkHideColor3.Text = "Hide"
        '
        'grpColor1
        '
        Me.grpColor1.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpColor1.Controls.Add(Me.cmsColor1)
        Me.grpColor1.Controls.Add(Me.cmbColor1)
        Me.grpColor1.Controls.Add(Me.lblColor1)
        Me.grpColor1.Controls.Add(Me.chkHideColor1)
        Me.grpColor1.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpColor1.Location = New System.Drawing.Point(0, 290)
        Me.grpColor1.Name = "grpColor1"
        Me.grpColor1.Padding = New System.Windows.Forms.Padding(10)
        Me.grpColor1.ShowCaption = False
        Me.grpColor1.Size = New System.Drawing.Size(1116, 29)
        Me.grpColor1.TabIndex = 131
        '
        'cmsColor1
        '
        Me.cmsColor1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsColor1.AutoSize = True
        Me.cmsColor1.Location = New System.Drawing.Point(1040, 3)
        Me.cmsColor1.Name = "cmsColor1"
        Me.cmsColor1.Size = New System.Drawing.Size(33, 24)
        Me.cmsColor1.TabIndex = 120
        '
        'cmbColor1
        '
        Me.cmbColor1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbColor1.EditValue = ""
        Me.cmbColor1.Location = New System.Drawing.Point(109, 4)
        Me.cmbColor1.Name = "cmbColor1"
        Me.cmbColor1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor1.Properties.Appearance.Options.UseFont = True
        Me.cmbColor1.Properties.AutoHeight = False
        Me.cmbColor1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbColor1.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbColor1.Size = New System.Drawing.Size(876, 22)
        Me.cmbColor1.TabIndex = 2
        '
        'lblColor1
        '
        Me.lblColor1.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor1.Appearance.Options.UseFont = True
        Me.lblColor1.Location = New System.Drawing.Point(11, 6)
        Me.lblColor1.Name = "lblColor1"
        Me.lblColor1.Size = New System.Drawing.Size(78, 17)
        Me.lblColor1.TabIndex = 0
        Me.lblColor1.Text = "First Color:"
        '
        'chkHideColor1
        '
        Me.chkHideColor1.AutoSize = True
        Me.chkHideColor1.Location = New System.Drawing.Point(995, 3)
        Me.chkHideColor1.Name = "chkHideColor1"
        Me.chkHideColor1.Size = New System.Drawing.Size(39, 23)
        Me.chkHideColor1.TabIndex = 19
        Me.chkHideColor1.Text = "Hide"
        '
        'grpColor2
        '
        Me.grpColor2.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpColor2.Controls.Add(Me.cmbColor2)
        Me.grpColor2.Controls.Add(Me.lblColor2)
        Me.grpColor2.Controls.Add(Me.chkHideColor2)
        Me.grpColor2.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpColor2.Location = New System.Drawing.Point(0, 319)
        Me.grpColor2.Name = "grpColor2"
        Me.grpColor2.Padding = New System.Windows.Forms.Padding(10)
        Me.grpColor2.ShowCaption = False
        Me.grpColor2.Size = New System.Drawing.Size(1116, 29)
        Me.grpColor2.TabIndex = 134
        '
        'cmbColor2
        '
        Me.cmbColor2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbColor2.EditValue = ""
        Me.cmbColor2.Location = New System.Drawing.Point(109, 4)
        Me.cmbColor2.Name = "cmbColor2"
        Me.cmbColor2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColor2.Properties.Appearance.Options.UseFont = True
        Me.cmbColor2.Properties.AutoHeight = False
        Me.cmbColor2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbColor2.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbColor2.Size = New System.Drawing.Size(916, 22)
        Me.cmbColor2.TabIndex = 2
        '
        'lblColor2
        '
        Me.lblColor2.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor2.Appearance.Options.UseFont = True
        Me.lblColor2.Location = New System.Drawing.Point(11, 6)
        Me.lblColor2.Name = "lblColor2"
        Me.lblColor2.Size = New System.Drawing.Size(83, 17)
        Me.lblColor2.TabIndex = 0
        Me.lblColor2.Text = "Second Color:"
        '
        'chkHideColor2
        '
        Me.chkHideColor2.AutoSize = True
        Me.chkHideColor2.Location = New System.Drawing.Point(1035, 3)
        Me.chkHideColor2.Name = "chkHideColor2"
        Me.chkHideColor2.Size = New System.Drawing.Size(39, 23)
        Me.chkHideColor2.TabIndex = 19
        Me.chkHideColor2.Text = "Hide"
        '
        'grpAirway
        '
        Me.grpAirway.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpAirway.Controls.Add(Me.lblAirwayBillingDate)
        Me.grpAirway.Controls.Add(Me.dtAirwayBillingDate)
        Me.grpAirway.Controls.Add(Me.cmbAirwayPickupDayOfWeek)
        Me.grpAirway.Controls.Add(Me.cmsAirwayPickupDayOfWeek)
        Me.grpAirway.Controls.Add(Me.cmbAirwayDisplayFieldDay)
        Me.grpAirway.Controls.Add(Me.cmsAirwayDisplayFieldDay)
        Me.grpAirway.Controls.Add(Me.cmsAirwayDisplayFieldDate)
        Me.grpAirway.Controls.Add(Me.cmsAirwayDisplayFieldNumber)
        Me.grpAirway.Controls.Add(Me.cmsAirwayDisplayFieldHorizontal)
        Me.grpAirway.Controls.Add(Me.lblAirwayPickupDayOfWeek)
        Me.grpAirway.Controls.Add(Me.lblAirwayDisplayFieldNumber)
        Me.grpAirway.Controls.Add(Me.lblAirwayDisplayFieldDay)
        Me.grpAirway.Controls.Add(Me.lblAirwayDisplayFieldDate)
        Me.grpAirway.Controls.Add(Me.txtAirwayDisplayFieldDay)
        Me.grpAirway.Controls.Add(Me.txtAirwayDisplayFieldHorizontal)
        Me.grpAirway.Controls.Add(Me.txtAirwayDisplayFieldNumber)
        Me.grpAirway.Controls.Add(Me.txtAirwayDisplayFieldDate)
        Me.grpAirway.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAirway.Location = New System.Drawing.Point(0, 197)
        Me.grpAirway.Name = "grpAirway"
        Me.grpAirway.Padding = New System.Windows.Forms.Padding(10)
        Me.grpAirway.ShowCaption = False
        Me.grpAirway.Size = New System.Drawing.Size(1116, 93)
        Me.grpAirway.TabIndex = 129
        '
        'lblAirwayBillingDate
        '
        Me.lblAirwayBillingDate.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirwayBillingDate.Appearance.Options.UseFont = True
        Me.lblAirwayBillingDate.Location = New System.Drawing.Point(11, 6)
        Me.lblAirwayBillingDate.Name = "lblAirwayBillingDate"
        Me.lblAirwayBillingDate.Size = New System.Drawing.Size(98, 17)
        Me.lblAirwayBillingDate.TabIndex = 111
        Me.lblAirwayBillingDate.Text = "Air Billing Date:"
        '
        'dtAirwayBillingDate
        '
        Me.dtAirwayBillingDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.dtAirwayBillingDate.Location = New System.Drawing.Point(109, 4)
        Me.dtAirwayBillingDate.Name = "dtAirwayBillingDate"
        Me.dtAirwayBillingDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtAirwayBillingDate.Properties.Appearance.Options.UseFont = True
        Me.dtAirwayBillingDate.Properties.AutoHeight = False
        Me.dtAirwayBillingDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtAirwayBillingDate.Properties.DisplayFormat.FormatString = "MM/dd/yyyy"
        Me.dtAirwayBillingDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtAirwayBillingDate.Properties.EditFormat.FormatString = "MM/dd/yyyy"
        Me.dtAirwayBillingDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtAirwayBillingDate.Properties.EditMask = "d"
        Me.dtAirwayBillingDate.Size = New System.Drawing.Size(792, 22)
        Me.dtAirwayBillingDate.TabIndex = 110
        '
        'cmbAirwayPickupDayOfWeek
        '
        Me.cmbAirwayPickupDayOfWeek.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbAirwayPickupDayOfWeek.EditValue = ""
        Me.cmbAirwayPickupDayOfWeek.Location = New System.Drawing.Point(109, 26)
        Me.cmbAirwayPickupDayOfWeek.Name = "cmbAirwayPickupDayOfWeek"
        Me.cmbAirwayPickupDayOfWeek.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAirwayPickupDayOfWeek.Properties.Appearance.Options.UseFont = True
        Me.cmbAirwayPickupDayOfWeek.Properties.AutoHeight = False
        Me.cmbAirwayPickupDayOfWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbAirwayPickupDayOfWeek.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbAirwayPickupDayOfWeek.Size = New System.Drawing.Size(792, 22)
        Me.cmbAirwayPickupDayOfWeek.TabIndex = 112
        '
        'cmsAirwayPickupDayOfWeek
        '
        Me.cmsAirwayPickupDayOfWeek.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAirwayPickupDayOfWeek.AutoSize = True
        Me.cmsAirwayPickupDayOfWeek.Location = New System.Drawing.Point(1043, 27)
        Me.cmsAirwayPickupDayOfWeek.Name = "cmsAirwayPickupDayOfWeek"
        Me.cmsAirwayPickupDayOfWeek.Size = New System.Drawing.Size(30, 24)
        Me.cmsAirwayPickupDayOfWeek.TabIndex = 120
        '
        'cmbAirwayDisplayFieldDay
        '
        Me.cmbAirwayDisplayFieldDay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbAirwayDisplayFieldDay.EditValue = ""
        Me.cmbAirwayDisplayFieldDay.Location = New System.Drawing.Point(913, 48)
        Me.cmbAirwayDisplayFieldDay.Name = "cmbAirwayDisplayFieldDay"
        Me.cmbAirwayDisplayFieldDay.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAirwayDisplayFieldDay.Properties.Appearance.Options.UseFont = True
        Me.cmbAirwayDisplayFieldDay.Properties.AutoHeight = False
        Me.cmbAirwayDisplayFieldDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbAirwayDisplayFieldDay.Size = New System.Drawing.Size(166, 22)
        Me.cmbAirwayDisplayFieldDay.TabIndex = 126
        '
        'cmsAirwayDisplayFieldDay
        '
        Me.cmsAirwayDisplayFieldDay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAirwayDisplayFieldDay.AutoSize = True
        Me.cmsAirwayDisplayFieldDay.Location = New System.Drawing.Point(1083, 49)
        Me.cmsAirwayDisplayFieldDay.Name = "cmsAirwayDisplayFieldDay"
        Me.cmsAirwayDisplayFieldDay.Size = New System.Drawing.Size(33, 24)
        Me.cmsAirwayDisplayFieldDay.TabIndex = 125
        '
        'cmsAirwayDisplayFieldDate
        '
        Me.cmsAirwayDisplayFieldDate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAirwayDisplayFieldDate.AutoSize = True
        Me.cmsAirwayDisplayFieldDate.Location = New System.Drawing.Point(1040, 71)
        Me.cmsAirwayDisplayFieldDate.Name = "cmsAirwayDisplayFieldDate"
        Me.cmsAirwayDisplayFieldDate.Size = New System.Drawing.Size(33, 24)
        Me.cmsAirwayDisplayFieldDate.TabIndex = 117
        '
        'cmsAirwayDisplayFieldNumber
        '
        Me.cmsAirwayDisplayFieldNumber.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAirwayDisplayFieldNumber.AutoSize = True
        Me.cmsAirwayDisplayFieldNumber.Location = New System.Drawing.Point(1043, 49)
        Me.cmsAirwayDisplayFieldNumber.Name = "cmsAirwayDisplayFieldNumber"
        Me.cmsAirwayDisplayFieldNumber.Size = New System.Drawing.Size(30, 24)
        Me.cmsAirwayDisplayFieldNumber.TabIndex = 118
        '
        'cmsAirwayDisplayFieldHorizontal
        '
        Me.cmsAirwayDisplayFieldHorizontal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAirwayDisplayFieldHorizontal.AutoSize = True
        Me.cmsAirwayDisplayFieldHorizontal.Location = New System.Drawing.Point(1040, 49)
        Me.cmsAirwayDisplayFieldHorizontal.Name = "cmsAirwayDisplayFieldHorizontal"
        Me.cmsAirwayDisplayFieldHorizontal.Size = New System.Drawing.Size(33, 24)
        Me.cmsAirwayDisplayFieldHorizontal.TabIndex = 115
        '
        'lblAirwayPickupDayOfWeek
        '
        Me.lblAirwayPickupDayOfWeek.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirwayPickupDayOfWeek.Appearance.Options.UseFont = True
        Me.lblAirwayPickupDayOfWeek.Location = New System.Drawing.Point(11, 28)
        Me.lblAirwayPickupDayOfWeek.Name = "lblAirwayPickupDayOfWeek"
        Me.lblAirwayPickupDayOfWeek.Size = New System.Drawing.Size(54, 17)
        Me.lblAirwayPickupDayOfWeek.TabIndex = 113
        Me.lblAirwayPickupDayOfWeek.Text = "Day Of:"
        '
        'lblAirwayDisplayFieldNumber
        '
        Me.lblAirwayDisplayFieldNumber.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirwayDisplayFieldNumber.Appearance.Options.UseFont = True
        Me.lblAirwayDisplayFieldNumber.Location = New System.Drawing.Point(11, 56)
        Me.lblAirwayDisplayFieldNumber.Name = "lblAirwayDisplayFieldNumber"
        Me.lblAirwayDisplayFieldNumber.Size = New System.Drawing.Size(68, 17)
        Me.lblAirwayDisplayFieldNumber.TabIndex = 123
        Me.lblAirwayDisplayFieldNumber.Text = "Barcode #:"
        '
        'lblAirwayDisplayFieldDay
        '
        Me.lblAirwayDisplayFieldDay.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirwayDisplayFieldDay.Appearance.Options.UseFont = True
        Me.lblAirwayDisplayFieldDay.Location = New System.Drawing.Point(907, 28)
        Me.lblAirwayDisplayFieldDay.Name = "lblAirwayDisplayFieldDay"
        Me.lblAirwayDisplayFieldDay.Size = New System.Drawing.Size(141, 17)
        Me.lblAirwayDisplayFieldDay.TabIndex = 121
        Me.lblAirwayDisplayFieldDay.Text = "Day of Week / Day No:"
        '
        'lblAirwayDisplayFieldDate
        '
        Me.lblAirwayDisplayFieldDate.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirwayDisplayFieldDate.Appearance.Options.UseFont = True
        Me.lblAirwayDisplayFieldDate.Location = New System.Drawing.Point(11, 78)
        Me.lblAirwayDisplayFieldDate.Name = "lblAirwayDisplayFieldDate"
        Me.lblAirwayDisplayFieldDate.Size = New System.Drawing.Size(40, 17)
        Me.lblAirwayDisplayFieldDate.TabIndex = 119
        Me.lblAirwayDisplayFieldDate.Text = "Date:"
        '
        'txtAirwayDisplayFieldDay
        '
        Me.txtAirwayDisplayFieldDay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtAirwayDisplayFieldDay.EditValue = "[VE]"
        Me.txtAirwayDisplayFieldDay.Location = New System.Drawing.Point(1080, 48)
        Me.txtAirwayDisplayFieldDay.Name = "txtAirwayDisplayFieldDay"
        Me.txtAirwayDisplayFieldDay.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirwayDisplayFieldDay.Properties.Appearance.Options.UseFont = True
        Me.txtAirwayDisplayFieldDay.Properties.AutoHeight = False
        Me.txtAirwayDisplayFieldDay.Properties.NullText = "(VE)"
        Me.txtAirwayDisplayFieldDay.Size = New System.Drawing.Size(32, 22)
        Me.txtAirwayDisplayFieldDay.TabIndex = 116
        '
        'txtAirwayDisplayFieldHorizontal
        '
        Me.txtAirwayDisplayFieldHorizontal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtAirwayDisplayFieldHorizontal.EditValue = "011 625-625-6225- 1234"
        Me.txtAirwayDisplayFieldHorizontal.Location = New System.Drawing.Point(109, 48)
        Me.txtAirwayDisplayFieldHorizontal.Name = "txtAirwayDisplayFieldHorizontal"
        Me.txtAirwayDisplayFieldHorizontal.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirwayDisplayFieldHorizontal.Properties.Appearance.Options.UseFont = True
        Me.txtAirwayDisplayFieldHorizontal.Properties.AutoHeight = False
        Me.txtAirwayDisplayFieldHorizontal.Properties.NullText = "__ ___-___-____- ____"
        Me.txtAirwayDisplayFieldHorizontal.Size = New System.Drawing.Size(735, 22)
        Me.txtAirwayDisplayFieldHorizontal.TabIndex = 114
        '
        'txtAirwayDisplayFieldNumber
        '
        Me.txtAirwayDisplayFieldNumber.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtAirwayDisplayFieldNumber.EditValue = "123456789012345"
        Me.txtAirwayDisplayFieldNumber.Location = New System.Drawing.Point(109, 70)
        Me.txtAirwayDisplayFieldNumber.Name = "txtAirwayDisplayFieldNumber"
        Me.txtAirwayDisplayFieldNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirwayDisplayFieldNumber.Properties.Appearance.Options.UseFont = True
        Me.txtAirwayDisplayFieldNumber.Properties.AutoHeight = False
        Me.txtAirwayDisplayFieldNumber.Properties.MaxLength = 19
        Me.txtAirwayDisplayFieldNumber.Properties.NullText = "(____ ___- ____ ____ #### ####)"
        Me.txtAirwayDisplayFieldNumber.Size = New System.Drawing.Size(925, 22)
        Me.txtAirwayDisplayFieldNumber.TabIndex = 93
        '
        'txtAirwayDisplayFieldDate
        '
        Me.txtAirwayDisplayFieldDate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtAirwayDisplayFieldDate.EditValue = "01/01/0000"
        Me.txtAirwayDisplayFieldDate.Location = New System.Drawing.Point(109, 26)
        Me.txtAirwayDisplayFieldDate.Name = "txtAirwayDisplayFieldDate"
        Me.txtAirwayDisplayFieldDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirwayDisplayFieldDate.Properties.Appearance.Options.UseFont = True
        Me.txtAirwayDisplayFieldDate.Properties.AutoHeight = False
        Me.txtAirwayDisplayFieldDate.Properties.MaxLength = 10
        Me.txtAirwayDisplayFieldDate.Properties.NullText = "(mm/dd/yyyy)"
        Me.txtAirwayDisplayFieldDate.Size = New System.Drawing.Size(925, 22)
        Me.txtAirwayDisplayFieldDate.TabIndex = 101
        '
        'grpLineItem
        '
        Me.grpLineItem.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpLineItem.Controls.Add(Me.txtReviewer)
        Me.grpLineItem.Controls.Add(Me.lblReviewer)
        Me.grpLineItem.Controls.Add(Me.cmsReviewer)
        Me.grpLineItem.Controls.Add(Me.cmbStatus)
        Me.grpLineItem.Controls.Add(Me.cmsStatus)
        Me.grpLineItem.Controls.Add(Me.txtAMU1Ch6)
        Me.grpLineItem.Controls.Add(Me.lblStatus)
        Me.grpLineItem.Controls.Add(Me.txtAMU1Ch5)
        Me.grpLineItem.Controls.Add(Me.lblAMU1Ch5)
        Me.grpLineItem.Controls.Add(Me.cmsAMU1Ch6)
        Me.grpLineItem.Controls.Add(Me.lblAMU1Ch6)
        Me.grpLineItem.Controls.Add(Me.cmsAMU1Ch5)
        Me.grpLineItem.Controls.Add(Me.lblAMU1Ch4)
        Me.grpLineItem.Controls.Add(Me.cmsAMU1Ch4)
        Me.grpLineItem.Controls.Add(Me.txtAMU1Ch4)
        Me.grpLineItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpLineItem.Location = New System.Drawing.Point(0, 113)
        Me.grpLineItem.Name = "grpLineItem"
        Me.grpLineItem.Padding = New System.Windows.Forms.Padding(10)
        Me.grpLineItem.ShowCaption = False
        Me.grpLineItem.Size = New System.Drawing.Size(1116, 84)
        Me.grpLineItem.TabIndex = 128
        '
        'txtReviewer
        '
        Me.txtReviewer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtReviewer.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtReviewer.Location = New System.Drawing.Point(109, 56)
        Me.txtReviewer.Name = "txtReviewer"
        Me.txtReviewer.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReviewer.Properties.Appearance.Options.UseFont = True
        Me.txtReviewer.Size = New System.Drawing.Size(606, 22)
        Me.txtReviewer.TabIndex = 135
        '
        'lblReviewer
        '
        Me.lblReviewer.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReviewer.Appearance.Options.UseFont = True
        Me.lblReviewer.Location = New System.Drawing.Point(11, 58)
        Me.lblReviewer.Name = "lblReviewer"
        Me.lblReviewer.Size = New System.Drawing.Size(74, 17)
        Me.lblReviewer.TabIndex = 136
        Me.lblReviewer.Text = "Reviewer #:"
        '
        'cmsReviewer
        '
        Me.cmsReviewer.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsReviewer.AutoSize = True
        Me.cmsReviewer.Location = New System.Drawing.Point(722, 57)
        Me.cmsReviewer.Name = "cmsReviewer"
        Me.cmsReviewer.Size = New System.Drawing.Size(33, 24)
        Me.cmsReviewer.TabIndex = 137
        '
        'cmbStatus
        '
        Me.cmbStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbStatus.EditValue = ""
        Me.cmbStatus.Location = New System.Drawing.Point(109, 34)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.Properties.Appearance.Options.UseFont = True
        Me.cmbStatus.Properties.AutoHeight = False
        Me.cmbStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbStatus.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbStatus.Size = New System.Drawing.Size(872, 22)
        Me.cmbStatus.TabIndex = 122
        '
        'cmsStatus
        '
        Me.cmsStatus.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsStatus.AutoSize = True
        Me.cmsStatus.Location = New System.Drawing.Point(1037, 35)
        Me.cmsStatus.Name = "cmsStatus"
        Me.cmsStatus.Size = New System.Drawing.Size(36, 24)
        Me.cmsStatus.TabIndex = 129
        '
        'txtAMU1Ch6
        '
        Me.txtAMU1Ch6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtAMU1Ch6.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtAMU1Ch6.EditValue = "625-625-6225-XXXX"
        Me.txtAMU1Ch6.Location = New System.Drawing.Point(109, 12)
        Me.txtAMU1Ch6.Name = "txtAMU1Ch6"
        Me.txtAMU1Ch6.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAMU1Ch6.Properties.Appearance.Options.UseFont = True
        Me.txtAMU1Ch6.Properties.NullText = "(___-___-___-____)"
        Me.txtAMU1Ch6.Size = New System.Drawing.Size(606, 22)
        Me.txtAMU1Ch6.TabIndex = 126
        '
        'lblStatus
        '
        Me.lblStatus.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Appearance.Options.UseFont = True
        Me.lblStatus.Location = New System.Drawing.Point(11, 36)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(42, 17)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Status:"
        '
        'txtAMU1Ch5
        '
        Me.txtAMU1Ch5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtAMU1Ch5.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtAMU1Ch5.EditValue = "XXX-XXX-XXXX"
        Me.txtAMU1Ch5.Location = New System.Drawing.Point(844, 12)
        Me.txtAMU1Ch5.Name = "txtAMU1Ch5"
        Me.txtAMU1Ch5.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAMU1Ch5.Properties.Appearance.Options.UseFont = True
        Me.txtAMU1Ch5.Size = New System.Drawing.Size(186, 22)
        Me.txtAMU1Ch5.TabIndex = 129
        '
        'lblAMU1Ch5
        '
        Me.lblAMU1Ch5.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMU1Ch5.Appearance.Options.UseFont = True
        Me.lblAMU1Ch5.Location = New System.Drawing.Point(732, 14)
        Me.lblAMU1Ch5.Name = "lblAMU1Ch5"
        Me.lblAMU1Ch5.Size = New System.Drawing.Size(97, 17)
        Me.lblAMU1Ch5.TabIndex = 133
        Me.lblAMU1Ch5.Text = "Main Phone #:"
        '
        'cmsAMU1Ch6
        '
        Me.cmsAMU1Ch6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAMU1Ch6.AutoSize = True
        Me.cmsAMU1Ch6.Location = New System.Drawing.Point(722, 13)
        Me.cmsAMU1Ch6.Name = "cmsAMU1Ch6"
        Me.cmsAMU1Ch6.Size = New System.Drawing.Size(33, 24)
        Me.cmsAMU1Ch6.TabIndex = 128
        '
        'lblAMU1Ch6
        '
        Me.lblAMU1Ch6.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMU1Ch6.Appearance.Options.UseFont = True
        Me.lblAMU1Ch6.Location = New System.Drawing.Point(11, 14)
        Me.lblAMU1Ch6.Name = "lblAMU1Ch6"
        Me.lblAMU1Ch6.Size = New System.Drawing.Size(67, 17)
        Me.lblAMU1Ch6.TabIndex = 127
        Me.lblAMU1Ch6.Text = "Permit #s:"
        '
        'cmsAMU1Ch5
        '
        Me.cmsAMU1Ch5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAMU1Ch5.AutoSize = True
        Me.cmsAMU1Ch5.Location = New System.Drawing.Point(1036, 13)
        Me.cmsAMU1Ch5.Name = "cmsAMU1Ch5"
        Me.cmsAMU1Ch5.Size = New System.Drawing.Size(33, 24)
        Me.cmsAMU1Ch5.TabIndex = 132
        '
        'lblAMU1Ch4
        '
        Me.lblAMU1Ch4.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMU1Ch4.Appearance.Options.UseFont = True
        Me.lblAMU1Ch4.Location = New System.Drawing.Point(11, 15)
        Me.lblAMU1Ch4.Name = "lblAMU1Ch4"
        Me.lblAMU1Ch4.Size = New System.Drawing.Size(74, 17)
        Me.lblAMU1Ch4.TabIndex = 126
        Me.lblAMU1Ch4.Text = "Line Item #:"
        '
        'cmsAMU1Ch4
        '
        Me.cmsAMU1Ch4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsAMU1Ch4.AutoSize = True
        Me.cmsAMU1Ch4.Location = New System.Drawing.Point(722, 13)
        Me.cmsAMU1Ch4.Name = "cmsAMU1Ch4"
        Me.cmsAMU1Ch4.Size = New System.Drawing.Size(33, 24)
        Me.cmsAMU1Ch4.TabIndex = 120
        '
        'txtAMU1Ch4
        '
        Me.txtAMU1Ch4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtAMU1Ch4.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtAMU1Ch4.EditValue = "XXXX"
        Me.txtAMU1Ch4.Location = New System.Drawing.Point(109, 12)
        Me.txtAMU1Ch4.Name = "txtAMU1Ch4"
        Me.txtAMU1Ch4.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAMU1Ch4.Properties.Appearance.Options.UseFont = True
        Me.txtAMU1Ch4.Properties.MaxLength = 4
        Me.txtAMU1Ch4.Properties.NullText = "(____)"
        Me.txtAMU1Ch4.Size = New System.Drawing.Size(606, 22)
        Me.txtAMU1Ch4.TabIndex = 101
        '
        'grpCustomer
        '
        Me.grpCustomer.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpCustomer.Controls.Add(Me.pnlBackground)
        Me.grpCustomer.Controls.Add(Me.grpMailer)
        Me.grpCustomer.Controls.Add(Me.txtLitlestar)
        Me.grpCustomer.Controls.Add(Me.lblLitlestar)
        Me.grpCustomer.Controls.Add(Me.lblBackground)
        Me.grpCustomer.Controls.Add(Me.txtCustomerName2)
        Me.grpCustomer.Controls.Add(Me.cmsLitlestar)
        Me.grpCustomer.Controls.Add(Me.lblCustomerName2)
        Me.grpCustomer.Controls.Add(Me.txtCustomerName1)
        Me.grpCustomer.Controls.Add(Me.cmsBackground)
        Me.grpCustomer.Controls.Add(Me.lblCustomerName1)
        Me.grpCustomer.Controls.Add(Me.txtDescription)
        Me.grpCustomer.Controls.Add(Me.cmsCustomerName2)
        Me.grpCustomer.Controls.Add(Me.cmsDescription)
        Me.grpCustomer.Controls.Add(Me.cmsCustomerName1)
        Me.grpCustomer.Controls.Add(Me.lblDescription)
        Me.grpCustomer.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpCustomer.Location = New System.Drawing.Point(0, 29)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Padding = New System.Windows.Forms.Padding(10)
        Me.grpCustomer.ShowCaption = False
        Me.grpCustomer.Size = New System.Drawing.Size(1116, 84)
        Me.grpCustomer.TabIndex = 118
        '
        'pnlBackground
        '
        Me.pnlBackground.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pnlBackground.Location = New System.Drawing.Point(108, 78)
        Me.pnlBackground.Name = "pnlBackground"
        Me.pnlBackground.Size = New System.Drawing.Size(569, 20)
        Me.pnlBackground.TabIndex = 134
        '
        'grpMailer
        '
        Me.grpMailer.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpMailer.Controls.Add(Me.pnlMailer)
        Me.grpMailer.Controls.Add(Me.txtMailer)
        Me.grpMailer.Controls.Add(Me.lblMailer)
        Me.grpMailer.Location = New System.Drawing.Point(843, 12)
        Me.grpMailer.Name = "grpMailer"
        Me.grpMailer.Padding = New System.Windows.Forms.Padding(10)
        Me.grpMailer.ShowCaption = False
        Me.grpMailer.Size = New System.Drawing.Size(16, 26)
        Me.grpMailer.TabIndex = 10
        Me.grpMailer.Visible = False
        '
        'pnlMailer
        '
        Me.pnlMailer.Controls.Add(Me.txtMailer)
        Me.pnlMailer.Controls.Add(Me.lblMailer)
        Me.pnlMailer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMailer.Location = New System.Drawing.Point(10, 10)
        Me.pnlMailer.Name = "pnlMailer"
        Me.pnlMailer.Padding = New System.Windows.Forms.Padding(7)
        Me.pnlMailer.Size = New System.Drawing.Size(287, 59)
        Me.pnlMailer.TabIndex = 107
        '
        'txtMailer
        '
        Me.txtMailer.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtMailer.Location = New System.Drawing.Point(5001, 27)
        Me.txtMailer.Name = "txtMailer"
        Me.txtMailer.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailer.Properties.Appearance.Options.UseFont = True
        Me.txtMailer.Size = New System.Drawing.Size(606, 22)
        Me.txtMailer.TabIndex = 112
        Me.txtMailer.Visible = False
        '
        'lblMailer
        '
        Me.lblMailer.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailer.Appearance.Options.UseFont = True
        Me.lblMailer.Location = New System.Drawing.Point(17, 29)
        Me.lblMailer.Name = "lblMailer"
        Me.lblMailer.Size = New System.Drawing.Size(48, 17)
        Me.lblMailer.TabIndex = 111
        Me.lblMailer.Text = "Mailer: "
        Me.lblMailer.Visible = False
        '
        'txtLitlestar
        '
        Me.txtLitlestar.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtLitlestar.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtLitlestar.Location = New System.Drawing.Point(844, 57)
        Me.txtLitlestar.Name = "txtLitlestar"
        Me.txtLitlestar.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLitlestar.Properties.Appearance.Options.UseFont = True
        Me.txtLitlestar.Size = New System.Drawing.Size(186, 22)
        Me.txtLitlestar.TabIndex = 0
        '
        'cmsMailer
        '
        Me.cmsMailer.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsMailer.AutoSize = True
        Me.cmsMailer.Location = New System.Drawing.Point(876, 13)
        Me.cmsMailer.Name = "cmsMailer"
        Me.cmsMailer.Size = New System.Drawing.Size(33, 24)
        Me.cmsMailer.TabIndex = 114
        '
        'lblLitlestar
        '
        Me.lblLitlestar.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLitlestar.Appearance.Options.UseFont = True
        Me.lblLitlestar.Location = New System.Drawing.Point(756, 59)
        Me.lblLitlestar.Name = "lblLitlestar"
        Me.lblLitlestar.Size = New System.Drawing.Size(73, 17)
        Me.lblLitlestar.TabIndex = 5
        Me.lblLitlestar.Text = "LitleStar #: "
        '
        'lblBackground
        '
        Me.lblBackground.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.Appearance.Options.UseFont = True
        Me.lblBackground.Location = New System.Drawing.Point(11, 80)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(79, 17)
        Me.lblBackground.TabIndex = 135
        Me.lblBackground.Text = "Background: "
        '
        'txtCustomerName2
        '
        Me.txtCustomerName2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCustomerName2.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtCustomerName2.Location = New System.Drawing.Point(109, 35)
        Me.txtCustomerName2.Name = "txtCustomerName2"
        Me.txtCustomerName2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerName2.Properties.Appearance.Options.UseFont = True
        Me.txtCustomerName2.Size = New System.Drawing.Size(569, 22)
        Me.txtCustomerName2.TabIndex = 104
        '
        'cmsLitlestar
        '
        Me.cmsLitlestar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsLitlestar.AutoSize = True
        Me.cmsLitlestar.Location = New System.Drawing.Point(1036, 56)
        Me.cmsLitlestar.Name = "cmsLitlestar"
        Me.cmsLitlestar.Size = New System.Drawing.Size(33, 24)
        Me.cmsLitlestar.TabIndex = 6
        '
        'lblCustomerName2
        '
        Me.lblCustomerName2.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerName2.Appearance.Options.UseFont = True
        Me.lblCustomerName2.Location = New System.Drawing.Point(11, 38)
        Me.lblCustomerName2.Name = "lblCustomerName2"
        Me.lblCustomerName2.Size = New System.Drawing.Size(95, 17)
        Me.lblCustomerName2.TabIndex = 93
        Me.lblCustomerName2.Text = "Company Name:"
        '
        'txtCustomerName1
        '
        Me.txtCustomerName1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCustomerName1.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtCustomerName1.Location = New System.Drawing.Point(109, 13)
        Me.txtCustomerName1.Name = "txtCustomerName1"
        Me.txtCustomerName1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerName1.Properties.Appearance.Options.UseFont = True
        Me.txtCustomerName1.Size = New System.Drawing.Size(569, 22)
        Me.txtCustomerName1.TabIndex = 92
        '
        'cmsBackground
        '
        Me.cmsBackground.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsBackground.AutoSize = True
        Me.cmsBackground.Location = New System.Drawing.Point(683, 78)
        Me.cmsBackground.Name = "cmsBackground"
        Me.cmsBackground.Size = New System.Drawing.Size(33, 24)
        Me.cmsBackground.TabIndex = 138
        '
        'lblCustomerName1
        '
        Me.lblCustomerName1.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerName1.Appearance.Options.UseFont = True
        Me.lblCustomerName1.Location = New System.Drawing.Point(11, 16)
        Me.lblCustomerName1.Name = "lblCustomerName1"
        Me.lblCustomerName1.Size = New System.Drawing.Size(82, 17)
        Me.lblCustomerName1.TabIndex = 75
        Me.lblCustomerName1.Text = "Customer 1:"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtDescription.AutoSizeMode = DevExpress.XtraEditors.AutoSizeMode.Vertical
        Me.txtDescription.Location = New System.Drawing.Point(109, 57)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Properties.Appearance.Options.UseFont = True
        Me.txtDescription.Size = New System.Drawing.Size(569, 22)
        Me.txtDescription.TabIndex = 108
        '
        'cmsCustomerName2
        '
        Me.cmsCustomerName2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsCustomerName2.AutoSize = True
        Me.cmsCustomerName2.Location = New System.Drawing.Point(683, 33)
        Me.cmsCustomerName2.Name = "cmsCustomerName2"
        Me.cmsCustomerName2.Size = New System.Drawing.Size(33, 24)
        Me.cmsCustomerName2.TabIndex = 107
        '
        'cmsDescription
        '
        Me.cmsDescription.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsDescription.AutoSize = True
        Me.cmsDescription.Location = New System.Drawing.Point(683, 56)
        Me.cmsDescription.Name = "cmsDescription"
        Me.cmsDescription.Size = New System.Drawing.Size(33, 24)
        Me.cmsDescription.TabIndex = 113
        '
        'cmsCustomerName1
        '
        Me.cmsCustomerName1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsCustomerName1.AutoSize = True
        Me.cmsCustomerName1.Location = New System.Drawing.Point(683, 11)
        Me.cmsCustomerName1.Name = "cmsCustomerName1"
        Me.cmsCustomerName1.Size = New System.Drawing.Size(33, 24)
        Me.cmsCustomerName1.TabIndex = 85
        '
        'lblDescription
        '
        Me.lblDescription.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Appearance.Options.UseFont = True
        Me.lblDescription.Location = New System.Drawing.Point(11, 59)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(79, 17)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description:"
        '
        'grpRecoveryCycle
        '
        Me.grpRecoveryCycle.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpRecoveryCycle.Controls.Add(Me.cmbRecoveryCycle)
        Me.grpRecoveryCycle.Controls.Add(Me.cmsRecoveryCycle)
        Me.grpRecoveryCycle.Controls.Add(Me.lblRecoveryCycle)
        Me.grpRecoveryCycle.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRecoveryCycle.Location = New System.Drawing.Point(0, 0)
        Me.grpRecoveryCycle.Name = "grpRecoveryCycle"
        Me.grpRecoveryCycle.Padding = New System.Windows.Forms.Padding(10)
        Me.grpRecoveryCycle.ShowCaption = False
        Me.grpRecoveryCycle.Size = New System.Drawing.Size(1116, 29)
        Me.grpRecoveryCycle.TabIndex = 130
        '
        'cmbRecoveryCycle
        '
        Me.cmbRecoveryCycle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbRecoveryCycle.EditValue = ""
        Me.cmbRecoveryCycle.Location = New System.Drawing.Point(109, 4)
        Me.cmbRecoveryCycle.Name = "cmbRecoveryCycle"
        Me.cmbRecoveryCycle.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRecoveryCycle.Properties.Appearance.Options.UseFont = True
        Me.cmbRecoveryCycle.Properties.AutoHeight = False
        Me.cmbRecoveryCycle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cmbRecoveryCycle.Properties.PopupFormMinSize = New System.Drawing.Size(548, 0)
        Me.cmbRecoveryCycle.Size = New System.Drawing.Size(870, 22)
        Me.cmbRecoveryCycle.TabIndex = 132
        '
        'cmsRecoveryCycle
        '
        Me.cmsRecoveryCycle.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmsRecoveryCycle.AutoSize = True
        Me.cmsRecoveryCycle.Location = New System.Drawing.Point(1036, 4)
        Me.cmsRecoveryCycle.Name = "cmsRecoveryCycle"
        Me.cmsRecoveryCycle.Size = New System.Drawing.Size(37, 24)
        Me.cmsRecoveryCycle.TabIndex = 131
        '
        'lblRecoveryCycle
        '
        Me.lblRecoveryCycle.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecoveryCycle.Appearance.Options.UseFont = True
        Me.lblRecoveryCycle.Location = New System.Drawing.Point(11, 6)
        Me.lblRecoveryCycle.Name = "lblRecoveryCycle"
        Me.lblRecoveryCycle.Size = New System.Drawing.Size(75, 17)
        Me.lblRecoveryCycle.TabIndex = 130
        Me.lblRecoveryCycle.Text = "Order Type:"
        '
        'grpBioClass
        '
        Me.grpBioClass.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpBioClass.Controls.Add(Me.pnlBioClass)
        Me.grpBioClass.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpBioClass.Location = New System.Drawing.Point(0, 131)
        Me.grpBioClass.Name = "grpBioClass"
        Me.grpBioClass.Padding = New System.Windows.Forms.Padding(10)
        Me.grpBioClass.ShowCaption = False
        Me.grpBioClass.Size = New System.Drawing.Size(1116, 371)
        Me.grpBioClass.TabIndex = 130
        '
        'pnlBioClass
        '
        Me.pnlBioClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBioClass.Location = New System.Drawing.Point(10, 10)
        Me.pnlBioClass.Name = "pnlBioClass"
        Me.pnlBioClass.Size = New System.Drawing.Size(1096, 351)
        Me.pnlBioClass.TabIndex = 111
        '
        'grpAMU
        '
        Me.grpAMU.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpAMU.Controls.Add(Me.pnlAMU)
        Me.grpAMU.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAMU.Location = New System.Drawing.Point(0, 502)
        Me.grpAMU.Name = "grpAMU"
        Me.grpAMU.Padding = New System.Windows.Forms.Padding(10)
        Me.grpAMU.ShowCaption = False
        Me.grpAMU.Size = New System.Drawing.Size(1116, 102)
        Me.grpAMU.TabIndex = 133
        '
        'pnlAMU
        '
        Me.pnlAMU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAMU.Location = New System.Drawing.Point(10, 10)
        Me.pnlAMU.Name = "pnlAMU"
        Me.pnlAMU.Size = New System.Drawing.Size(1096, 82)
        Me.pnlAMU.TabIndex = 111
        '
        'grpPrintControls
        '
        Me.grpPrintControls.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpPrintControls.Controls.Add(Me.pnlPrinting)
        Me.grpPrintControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpPrintControls.Location = New System.Drawing.Point(0, 604)
        Me.grpPrintControls.Name = "grpPrintControls"
        Me.grpPrintControls.Padding = New System.Windows.Forms.Padding(10)
        Me.grpPrintControls.ShowCaption = False
        Me.grpPrintControls.Size = New System.Drawing.Size(1116, 39)
        Me.grpPrintControls.TabIndex = 131
        '
        'pnlPrinting
        '
        Me.pnlPrinting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPrinting.Location = New System.Drawing.Point(10, 10)
        Me.pnlPrinting.Name = "pnlPrinting"
        Me.pnlPrinting.Size = New System.Drawing.Size(1096, 19)
        Me.pnlPrinting.TabIndex = 111
        '
        'vScrollBar
        '
        Me.vScrollBar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.vScrollBar.Location = New System.Drawing.Point(1095, 0)
        Me.vScrollBar.Name = "vScrollBar"
        Me.vScrollBar.Size = New System.Drawing.Size(21, 539)
        Me.vScrollBar.TabIndex = 132
        '
        'scrVerticalScrollbar
        '
        '
        'ilIcons
        '
        Me.ilIcons.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilIcons.Images.AddRange(Enumerable.Repeat(Of System.Drawing.Image)(New System.Drawing.Bitmap(32, 32), 8).ToArray())
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblVersion, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCurrentShift, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnZebraCaptureDataConnection, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBarcodeStatus, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnM5eConnection, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblReaderStatus, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnPrinterConnection, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPrinterStatus, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMenu, 8, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1122, 36)
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Black
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Text = ""
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentShift
        '
        Me.lblCurrentShift.BackColor = System.Drawing.Color.Black
        Me.lblCurrentShift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrentShift.ForeColor = System.Drawing.Color.White
        Me.lblCurrentShift.Name = "lblCurrentShift"
        Me.lblCurrentShift.Text = ""
        Me.lblCurrentShift.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnZebraCaptureDataConnection
        '
        Me.btnZebraCaptureDataConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnZebraCaptureDataConnection.Name = "btnZebraCaptureDataConnection"
        '
        'lblBarcodeStatus
        '
        Me.lblBarcodeStatus.BackColor = System.Drawing.Color.Black
        Me.lblBarcodeStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBarcodeStatus.ForeColor = System.Drawing.Color.White
        Me.lblBarcodeStatus.Name = "lblBarcodeStatus"
        Me.lblBarcodeStatus.Text = ""
        Me.lblBarcodeStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnM5eConnection
        '
        Me.btnM5eConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnM5eConnection.Name = "btnM5eConnection"
        '
        'lblReaderStatus
        '
        Me.lblReaderStatus.BackColor = System.Drawing.Color.Black
        Me.lblReaderStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReaderStatus.ForeColor = System.Drawing.Color.White
        Me.lblReaderStatus.Name = "lblReaderStatus"
        Me.lblReaderStatus.Text = ""
        Me.lblReaderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrinterConnection
        '
        Me.btnPrinterConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrinterConnection.Name = "btnPrinterConnection"
        '
        'lblPrinterStatus
        '
        Me.lblPrinterStatus.BackColor = System.Drawing.Color.Black
        Me.lblPrinterStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPrinterStatus.ForeColor = System.Drawing.Color.White
        Me.lblPrinterStatus.Name = "lblPrinterStatus"
        Me.lblPrinterStatus.Text = ""
        Me.lblPrinterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMenu
        '
        Me.btnMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Text = "Menu"
        AddHandler Me.btnMenu.Click, AddressOf Me.ShowDropDownMenu
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuSep1, Me.mnuExit})
        Me.cmsMenu.Name = "cmsMenu"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "Options..."
        AddHandler Me.mnuOptions.Click, AddressOf Me.ApplySettings
        '
        'mnuSep1
        '
        Me.mnuSep1.Name = "mnuSep1"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        AddHandler Me.mnuExit.Click, AddressOf Me.OnToolItemClick
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(1122, 430)
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbpPrintLabels, Me.tbpValidationScan})
        '
        'tbpPrintLabels
        '
        Me.tbpPrintLabels.Controls.Add(Me.pnlPrintStatusNotification)
        Me.tbpPrintLabels.Controls.Add(Me.pnlPrintStatus)
        Me.tbpPrintLabels.Controls.Add(Me.Panel2)
        Me.tbpPrintLabels.Name = "tbpPrintLabels"
        Me.tbpPrintLabels.Text = "Print Labels"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtPrintItemNumber)
        Me.Panel2.Controls.Add(Me.lblPrintItemDescription)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtPrintQty)
        Me.Panel2.Controls.Add(Me.lblComputerBarcode)
        Me.Panel2.Controls.Add(Me.txtComputerBarcode)
        Me.Panel2.Controls.Add(Me.lblSerialNumberManufacturer)
        Me.Panel2.Controls.Add(Me.txtSerialNumberManufacturer)
        Me.Panel2.Controls.Add(Me.btnPrintStart)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1114, 125)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Item Number:"
        '
        'txtPrintItemNumber
        '
        Me.txtPrintItemNumber.Location = New System.Drawing.Point(130, 9)
        Me.txtPrintItemNumber.Name = "txtPrintItemNumber"
        Me.txtPrintItemNumber.Size = New System.Drawing.Size(220, 23)
        '
        'lblPrintItemDescription
        '
        Me.lblPrintItemDescription.Location = New System.Drawing.Point(360, 12)
        Me.lblPrintItemDescription.Name = "lblPrintItemDescription"
        Me.lblPrintItemDescription.AutoSize = False
        Me.lblPrintItemDescription.Size = New System.Drawing.Size(740, 23)
        Me.lblPrintItemDescription.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Quantity:"
        '
        'txtPrintQty
        '
        Me.txtPrintQty.Location = New System.Drawing.Point(130, 45)
        Me.txtPrintQty.Name = "txtPrintQty"
        Me.txtPrintQty.Size = New System.Drawing.Size(80, 23)
        Me.txtPrintQty.Text = "1"
        '
        'lblComputerBarcode
        '
        Me.lblComputerBarcode.AutoSize = True
        Me.lblComputerBarcode.Location = New System.Drawing.Point(230, 48)
        Me.lblComputerBarcode.Name = "lblComputerBarcode"
        Me.lblComputerBarcode.Text = "Workstation:"
        '
        'txtComputerBarcode
        '
        Me.txtComputerBarcode.Location = New System.Drawing.Point(330, 45)
        Me.txtComputerBarcode.Name = "txtComputerBarcode"
        Me.txtComputerBarcode.Size = New System.Drawing.Size(150, 23)
        '
        'lblSerialNumberManufacturer
        '
        Me.lblSerialNumberManufacturer.AutoSize = True
        Me.lblSerialNumberManufacturer.Location = New System.Drawing.Point(500, 48)
        Me.lblSerialNumberManufacturer.Name = "lblSerialNumberManufacturer"
        Me.lblSerialNumberManufacturer.Text = "Serial No.:"
        '
        'txtSerialNumberManufacturer
        '
        Me.txtSerialNumberManufacturer.Location = New System.Drawing.Point(590, 45)
        Me.txtSerialNumberManufacturer.Name = "txtSerialNumberManufacturer"
        Me.txtSerialNumberManufacturer.Size = New System.Drawing.Size(150, 23)
        '
        'btnPrintStart
        '
        Me.btnPrintStart.Location = New System.Drawing.Point(130, 82)
        Me.btnPrintStart.Name = "btnPrintStart"
        Me.btnPrintStart.Size = New System.Drawing.Size(120, 32)
        Me.btnPrintStart.Text = "Print"
        Me.btnPrintStart.Enabled = False
        AddHandler Me.btnPrintStart.Click, AddressOf Me.OnPrintClick
        '
        'pnlPrintStatus
        '
        Me.pnlPrintStatus.Controls.Add(Me.lblPrintingLabels)
        Me.pnlPrintStatus.Controls.Add(Me.ProgressBarControl1)
        Me.pnlPrintStatus.Controls.Add(Me.btnPrintPause)
        Me.pnlPrintStatus.Controls.Add(Me.btnPrintCancel)
        Me.pnlPrintStatus.Controls.Add(Me.FullPrintAgainCheck)
        Me.pnlPrintStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPrintStatus.Name = "pnlPrintStatus"
        Me.pnlPrintStatus.Size = New System.Drawing.Size(1114, 80)
        '
        'lblPrintingLabels
        '
        Me.lblPrintingLabels.Location = New System.Drawing.Point(10, 10)
        Me.lblPrintingLabels.Name = "lblPrintingLabels"
        Me.lblPrintingLabels.AutoSize = False
        Me.lblPrintingLabels.Size = New System.Drawing.Size(600, 23)
        Me.lblPrintingLabels.Text = ""
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(10, 40)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(600, 22)
        '
        'btnPrintPause
        '
        Me.btnPrintPause.Location = New System.Drawing.Point(630, 35)
        Me.btnPrintPause.Name = "btnPrintPause"
        Me.btnPrintPause.Size = New System.Drawing.Size(100, 30)
        Me.btnPrintPause.Text = "Pause"
        AddHandler Me.btnPrintPause.Click, AddressOf Me.OnToggleLevelClick
        '
        'btnPrintCancel
        '
        Me.btnPrintCancel.Location = New System.Drawing.Point(740, 35)
        Me.btnPrintCancel.Name = "btnPrintCancel"
        Me.btnPrintCancel.Size = New System.Drawing.Size(100, 30)
        Me.btnPrintCancel.Text = "Cancel"
        Me.btnPrintCancel.Enabled = False
        AddHandler Me.btnPrintCancel.Click, AddressOf Me.OnCheckedChanged
        '
        'FullPrintAgainCheck
        '
        Me.FullPrintAgainCheck.Location = New System.Drawing.Point(860, 40)
        Me.FullPrintAgainCheck.Name = "FullPrintAgainCheck"
        Me.FullPrintAgainCheck.AutoSize = True
        Me.FullPrintAgainCheck.Text = "Clear item for a new run"
        Me.FullPrintAgainCheck.Enabled = False
        AddHandler Me.FullPrintAgainCheck.CheckedChanged, AddressOf Me.OnCheckedChanged
        '
        'pnlPrintStatusNotification
        '
        Me.pnlPrintStatusNotification.BackColor = System.Drawing.Color.White
        Me.pnlPrintStatusNotification.Controls.Add(Me.lblIcon)
        Me.pnlPrintStatusNotification.Controls.Add(Me.lblPrintStatus)
        Me.pnlPrintStatusNotification.Controls.Add(Me.btnPrintStatusOK)
        Me.pnlPrintStatusNotification.Controls.Add(Me.btnPrintStatusCancel)
        Me.pnlPrintStatusNotification.Controls.Add(Me.btnPrintStatusResume)
        Me.pnlPrintStatusNotification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPrintStatusNotification.Name = "pnlPrintStatusNotification"
        Me.pnlPrintStatusNotification.Visible = False
        '
        'lblIcon
        '
        Me.lblIcon.Location = New System.Drawing.Point(10, 10)
        Me.lblIcon.Name = "lblIcon"
        Me.lblIcon.Size = New System.Drawing.Size(48, 48)
        Me.lblIcon.ImageList = Me.ilIcons
        '
        'lblPrintStatus
        '
        Me.lblPrintStatus.Location = New System.Drawing.Point(70, 10)
        Me.lblPrintStatus.Name = "lblPrintStatus"
        Me.lblPrintStatus.Size = New System.Drawing.Size(800, 60)
        Me.lblPrintStatus.Text = ""
        Me.lblPrintStatus.Font = New System.Drawing.Font("Tahoma", 12.0!)
        '
        'btnPrintStatusOK
        '
        Me.btnPrintStatusOK.Location = New System.Drawing.Point(560, 80)
        Me.btnPrintStatusOK.Name = "btnPrintStatusOK"
        Me.btnPrintStatusOK.Size = New System.Drawing.Size(100, 30)
        AddHandler Me.btnPrintStatusOK.Click, AddressOf Me.HandleDialogButtonClick
        '
        'btnPrintStatusCancel
        '
        Me.btnPrintStatusCancel.Location = New System.Drawing.Point(670, 80)
        Me.btnPrintStatusCancel.Name = "btnPrintStatusCancel"
        Me.btnPrintStatusCancel.Size = New System.Drawing.Size(100, 30)
        AddHandler Me.btnPrintStatusCancel.Click, AddressOf Me.HandleDialogButtonClick
        '
        'btnPrintStatusResume
        '
        Me.btnPrintStatusResume.Location = New System.Drawing.Point(780, 80)
        Me.btnPrintStatusResume.Name = "btnPrintStatusResume"
        Me.btnPrintStatusResume.Size = New System.Drawing.Size(100, 30)
        AddHandler Me.btnPrintStatusResume.Click, AddressOf Me.HandleDialogButtonClick
        '
        'tbpValidationScan
        '
        Me.tbpValidationScan.Controls.Add(Me.Label4)
        Me.tbpValidationScan.Controls.Add(Me.txtValidateItemNumber)
        Me.tbpValidationScan.Controls.Add(Me.lblValidateItemDescription)
        Me.tbpValidationScan.Controls.Add(Me.lblFromLabel)
        Me.tbpValidationScan.Controls.Add(Me.txtFromLabel)
        Me.tbpValidationScan.Controls.Add(Me.lblToLabel)
        Me.tbpValidationScan.Controls.Add(Me.txtToLabel)
        Me.tbpValidationScan.Controls.Add(Me.btnValidateTagsStartStop)
        Me.tbpValidationScan.Controls.Add(Me.lblScanning)
        Me.tbpValidationScan.Controls.Add(Me.lblCurPalletCount)
        Me.tbpValidationScan.Controls.Add(Me.pnlObsInfo)
        Me.tbpValidationScan.Name = "tbpValidationScan"
        Me.tbpValidationScan.Text = "Validate Tags"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Item Number:"
        '
        'txtValidateItemNumber
        '
        Me.txtValidateItemNumber.Location = New System.Drawing.Point(130, 9)
        Me.txtValidateItemNumber.Name = "txtValidateItemNumber"
        Me.txtValidateItemNumber.Size = New System.Drawing.Size(220, 23)
        '
        'lblValidateItemDescription
        '
        Me.lblValidateItemDescription.Location = New System.Drawing.Point(360, 12)
        Me.lblValidateItemDescription.Name = "lblValidateItemDescription"
        Me.lblValidateItemDescription.AutoSize = False
        Me.lblValidateItemDescription.Size = New System.Drawing.Size(740, 23)
        Me.lblValidateItemDescription.Text = ""
        '
        'lblFromLabel
        '
        Me.lblFromLabel.AutoSize = True
        Me.lblFromLabel.Location = New System.Drawing.Point(10, 48)
        Me.lblFromLabel.Name = "lblFromLabel"
        Me.lblFromLabel.Text = "Reprint from:"
        '
        'txtFromLabel
        '
        Me.txtFromLabel.Location = New System.Drawing.Point(130, 45)
        Me.txtFromLabel.Name = "txtFromLabel"
        Me.txtFromLabel.Size = New System.Drawing.Size(80, 23)
        '
        'lblToLabel
        '
        Me.lblToLabel.AutoSize = True
        Me.lblToLabel.Location = New System.Drawing.Point(220, 48)
        Me.lblToLabel.Name = "lblToLabel"
        Me.lblToLabel.Text = "to:"
        '
        'txtToLabel
        '
        Me.txtToLabel.Location = New System.Drawing.Point(250, 45)
        Me.txtToLabel.Name = "txtToLabel"
        Me.txtToLabel.Size = New System.Drawing.Size(80, 23)
        '
        'btnValidateTagsStartStop
        '
        Me.btnValidateTagsStartStop.Location = New System.Drawing.Point(130, 80)
        Me.btnValidateTagsStartStop.Name = "btnValidateTagsStartStop"
        Me.btnValidateTagsStartStop.Size = New System.Drawing.Size(120, 32)
        Me.btnValidateTagsStartStop.Text = "Start"
        Me.btnValidateTagsStartStop.Enabled = False
        AddHandler Me.btnValidateTagsStartStop.Click, AddressOf Me.HandleConnectedRunMode
        '
        'lblScanning
        '
        Me.lblScanning.Location = New System.Drawing.Point(270, 88)
        Me.lblScanning.Name = "lblScanning"
        Me.lblScanning.AutoSize = False
        Me.lblScanning.Size = New System.Drawing.Size(300, 23)
        Me.lblScanning.Text = ""
        '
        'lblCurPalletCount
        '
        Me.lblCurPalletCount.Location = New System.Drawing.Point(600, 88)
        Me.lblCurPalletCount.Name = "lblCurPalletCount"
        Me.lblCurPalletCount.AutoSize = False
        Me.lblCurPalletCount.Size = New System.Drawing.Size(200, 23)
        Me.lblCurPalletCount.Text = ""
        '
        'pnlObsInfo
        '
        Me.pnlObsInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlObsInfo.Controls.Add(Me.Label7)
        Me.pnlObsInfo.Controls.Add(Me.lblValidatePassCount)
        Me.pnlObsInfo.Controls.Add(Me.lblValidateFailCount)
        Me.pnlObsInfo.Controls.Add(Me.lblTagData)
        Me.pnlObsInfo.Controls.Add(Me.lblValidateFullTagData)
        Me.pnlObsInfo.Location = New System.Drawing.Point(10, 120)
        Me.pnlObsInfo.Name = "pnlObsInfo"
        Me.pnlObsInfo.Size = New System.Drawing.Size(1090, 250)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Pass / Fail:"
        '
        'lblValidatePassCount
        '
        Me.lblValidatePassCount.Location = New System.Drawing.Point(150, 10)
        Me.lblValidatePassCount.Name = "lblValidatePassCount"
        Me.lblValidatePassCount.AutoSize = False
        Me.lblValidatePassCount.Size = New System.Drawing.Size(120, 23)
        Me.lblValidatePassCount.Text = "0"
        Me.lblValidatePassCount.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.lblValidatePassCount.Height = 40
        '
        'lblValidateFailCount
        '
        Me.lblValidateFailCount.Location = New System.Drawing.Point(300, 10)
        Me.lblValidateFailCount.Name = "lblValidateFailCount"
        Me.lblValidateFailCount.AutoSize = False
        Me.lblValidateFailCount.Size = New System.Drawing.Size(120, 23)
        Me.lblValidateFailCount.Text = "0"
        Me.lblValidateFailCount.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.lblValidateFailCount.Height = 40
        '
        'lblTagData
        '
        Me.lblTagData.Location = New System.Drawing.Point(10, 70)
        Me.lblTagData.Name = "lblTagData"
        Me.lblTagData.AutoSize = False
        Me.lblTagData.Size = New System.Drawing.Size(1060, 23)
        Me.lblTagData.Text = ""
        Me.lblTagData.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lblTagData.Height = 60
        '
        'lblValidateFullTagData
        '
        Me.lblValidateFullTagData.Location = New System.Drawing.Point(10, 140)
        Me.lblValidateFullTagData.Name = "lblValidateFullTagData"
        Me.lblValidateFullTagData.AutoSize = False
        Me.lblValidateFullTagData.Size = New System.Drawing.Size(1060, 23)
        Me.lblValidateFullTagData.Text = ""
        '
        'ppLoading
        '
        Me.ppLoading.Caption = "Loading items"
        Me.ppLoading.Location = New System.Drawing.Point(410, 300)
        Me.ppLoading.Name = "ppLoading"
        Me.ppLoading.Size = New System.Drawing.Size(300, 80)
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        AddHandler Me.Timer1.Tick, AddressOf Me.HandleConnectionCheck
        '
        'bgwRetrieveRFIDTable
        '
        Me.bgwRetrieveRFIDTable.WorkerReportsProgress = True
        AddHandler Me.bgwRetrieveRFIDTable.DoWork, AddressOf Me.OnLoadItemsDoWork
        AddHandler Me.bgwRetrieveRFIDTable.ProgressChanged, AddressOf Me.OnLoadProgressChanged
        AddHandler Me.bgwRetrieveRFIDTable.RunWorkerCompleted, AddressOf Me.OnLoadItemsCompleted
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1122, 860)
        Me.Controls.Add(Me.ppLoading)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Label Printer"
        CType(Me.tabMain, ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabPrinting.ResumeLayout(False)
        CType(Me.grpLabel, ComponentModel.ISupportInitialize).EndInit()
        Me.grpLabel.ResumeLayout(False)
        CType(Me.cmbLabel.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPrinter, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPrinter.Properties, ComponentModel.ISupportInitialize).EndInit()
        Me.tabAdvancedFields.ResumeLayout(False)
        Me.scrFields.ResumeLayout(False)
        CType(Me.grpColor3, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbColor3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpColor1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbColor1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpColor2, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbColor2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAirway, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtAirwayBillingDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAirwayPickupDayOfWeek.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAirwayDisplayFieldDay.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAirwayDisplayFieldDay.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAirwayDisplayFieldHorizontal.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAirwayDisplayFieldNumber.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAirwayDisplayFieldDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLineItem, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReviewer.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStatus.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAMU1Ch6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAMU1Ch5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAMU1Ch4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCustomer, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpMailer, ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMailer.ResumeLayout(False)
        Me.pnlMailer.PerformLayout()
        CType(Me.txtMailer.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLitlestar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerName2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerName1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpRecoveryCycle, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRecoveryCycle.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBioClass, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlBioClass, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAMU, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAMU, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPrintControls, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPrinting, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vScrollBar, ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.XtraTabControl1, ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tbpPrintLabels.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlPrintStatus.ResumeLayout(False)
        Me.pnlPrintStatus.PerformLayout()
        CType(Me.ProgressBarControl1.Properties, ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrintStatusNotification.ResumeLayout(False)
        Me.tbpValidationScan.ResumeLayout(False)
        Me.tbpValidationScan.PerformLayout()
        Me.pnlObsInfo.ResumeLayout(False)
        Me.pnlObsInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Private WithEvents tabPrinting As DevExpress.XtraTab.XtraTabPage
    Private WithEvents tabAdvancedFields As DevExpress.XtraTab.XtraTabPage
    Private WithEvents scrFields As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents grpPrinter As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmbPrinter As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents btnRefreshPrinter As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnPrinterProperties As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblPrinter As DevExpress.XtraEditors.LabelControl
    Private WithEvents grpLabel As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmbLabel As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents cmsLabel As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents lblLabelWidth As DevExpress.XtraEditors.LabelControl
    Private WithEvents lblLabelHeight As DevExpress.XtraEditors.LabelControl
    Private WithEvents grpCustomer As DevExpress.XtraEditors.GroupControl
    Private WithEvents pnlBackground As DevExpress.XtraEditors.PanelControl
    Private WithEvents grpMailer As DevExpress.XtraEditors.GroupControl
    Private WithEvents pnlMailer As DevExpress.XtraEditors.PanelControl
    Private WithEvents txtMailer As DevExpress.XtraEditors.MemoEdit
    Private WithEvents lblMailer As DevExpress.XtraEditors.LabelControl
    Private WithEvents txtLitlestar As DevExpress.XtraEditors.MemoEdit
    Private WithEvents cmsMailer As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblLitlestar As DevExpress.XtraEditors.LabelControl
    Private WithEvents lblBackground As DevExpress.XtraEditors.LabelControl
    Private WithEvents txtCustomerName2 As DevExpress.XtraEditors.MemoEdit
    Private WithEvents cmsLitlestar As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblCustomerName2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents txtCustomerName1 As DevExpress.XtraEditors.MemoEdit
    Private WithEvents cmsBackground As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblCustomerName1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
    Private WithEvents cmsCustomerName2 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmsDescription As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmsCustomerName1 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblDescription As DevExpress.XtraEditors.LabelControl
    Private WithEvents grpRecoveryCycle As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmbRecoveryCycle As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents cmsRecoveryCycle As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblRecoveryCycle As DevExpress.XtraEditors.LabelControl
    Private WithEvents grpBioClass As DevExpress.XtraEditors.GroupControl
    Private WithEvents pnlBioClass As DevExpress.XtraEditors.PanelControl
    Private WithEvents grpAMU As DevExpress.XtraEditors.GroupControl
    Private WithEvents pnlAMU As DevExpress.XtraEditors.PanelControl
    Private WithEvents grpPrintControls As DevExpress.XtraEditors.GroupControl
    Private WithEvents pnlPrinting As DevExpress.XtraEditors.PanelControl
    Private WithEvents grpColor3 As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmsColor3 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmbColor3 As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents lblColor3 As DevExpress.XtraEditors.LabelControl
    Private WithEvents chkHideColor3 As DevExpress.XtraEditors.CheckButton
    Private WithEvents grpColor1 As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmsColor1 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmbColor1 As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents lblColor1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents chkHideColor1 As DevExpress.XtraEditors.CheckButton
    Private WithEvents grpColor2 As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmbColor2 As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents lblColor2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents chkHideColor2 As DevExpress.XtraEditors.CheckButton
    Private WithEvents grpAirway As DevExpress.XtraEditors.GroupControl
    Private WithEvents lblAirwayBillingDate As DevExpress.XtraEditors.LabelControl
    Private WithEvents dtAirwayBillingDate As DevExpress.XtraEditors.DateEdit
    Private WithEvents cmbAirwayPickupDayOfWeek As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents cmsAirwayPickupDayOfWeek As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmbAirwayDisplayFieldDay As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents cmsAirwayDisplayFieldDay As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmsAirwayDisplayFieldDate As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmsAirwayDisplayFieldNumber As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmsAirwayDisplayFieldHorizontal As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblAirwayPickupDayOfWeek As DevExpress.XtraEditors.LabelControl
    Private WithEvents lblAirwayDisplayFieldNumber As DevExpress.XtraEditors.LabelControl
    Private WithEvents lblAirwayDisplayFieldDay As DevExpress.XtraEditors.LabelControl
    Private WithEvents lblAirwayDisplayFieldDate As DevExpress.XtraEditors.LabelControl
    Private WithEvents txtAirwayDisplayFieldDay As DevExpress.XtraEditors.MemoEdit
    Private WithEvents txtAirwayDisplayFieldHorizontal As DevExpress.XtraEditors.MemoEdit
    Private WithEvents txtAirwayDisplayFieldNumber As DevExpress.XtraEditors.MemoEdit
    Private WithEvents txtAirwayDisplayFieldDate As DevExpress.XtraEditors.MemoEdit
    Private WithEvents grpLineItem As DevExpress.XtraEditors.GroupControl
    Private WithEvents txtReviewer As DevExpress.XtraEditors.MemoEdit
    Private WithEvents lblReviewer As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmsReviewer As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmbStatus As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents cmsStatus As DevExpress.XtraEditors.SimpleButton
    Private WithEvents txtAMU1Ch6 As DevExpress.XtraEditors.MemoEdit
    Private WithEvents lblStatus As DevExpress.XtraEditors.LabelControl
    Private WithEvents txtAMU1Ch5 As DevExpress.XtraEditors.MemoEdit
    Private WithEvents lblAMU1Ch5 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmsAMU1Ch6 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblAMU1Ch6 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmsAMU1Ch5 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblAMU1Ch4 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmsAMU1Ch4 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents txtAMU1Ch4 As DevExpress.XtraEditors.MemoEdit
    Private WithEvents vScrollBar As DevExpress.XtraEditors.VScrollBar
    Private WithEvents scrVerticalScrollbar As Timer
End Class
