Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.CmbCCodeGlobal = New System.Windows.Forms.ComboBox()
        Me.btnSaveAppSettings = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSearchSettings = New DCSCustomControls.TextBoxDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.dgvSettings = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tabSettings = New System.Windows.Forms.TabControl()
        Me.tbGeneral = New System.Windows.Forms.TabPage()
        Me.ChkVSDate = New System.Windows.Forms.CheckBox()
        Me.ChkManTypeSettings = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblEmail = New DCSCustomControls.LabelDCS()
        Me.lblNobileNumbers = New DCSCustomControls.LabelDCS()
        Me.cmbState = New DCSCustomControls.ComboBoxDCS()
        Me.txtContactPersonUnicodeName = New DCSCustomControls.TextBoxDCS()
        Me.txtcontactPersonName = New DCSCustomControls.TextBoxDCS()
        Me.txtPostalCode = New DCSCustomControls.TextBoxDCS()
        Me.lblContactPersonUnicodeName = New DCSCustomControls.LabelDCS()
        Me.lblContactPersonName = New DCSCustomControls.LabelDCS()
        Me.lblpostalCode = New DCSCustomControls.LabelDCS()
        Me.lblCountry = New DCSCustomControls.LabelDCS()
        Me.lblState = New DCSCustomControls.LabelDCS()
        Me.lblCity = New DCSCustomControls.LabelDCS()
        Me.lblLandPhoneNumbers = New DCSCustomControls.LabelDCS()
        Me.lblRegistrationNumbers = New DCSCustomControls.LabelDCS()
        Me.txtFax = New DCSCustomControls.TextBoxDCS()
        Me.txtEmail = New DCSCustomControls.TextBoxDCS()
        Me.lblFax = New DCSCustomControls.LabelDCS()
        Me.txtCStNum = New DCSCustomControls.TextBoxDCS()
        Me.txtGStNumber = New DCSCustomControls.TextBoxDCS()
        Me.txtaddress = New DCSCustomControls.TextBoxDCS()
        Me.lblCSTNumber = New DCSCustomControls.LabelDCS()
        Me.lblTinGSTNumber = New DCSCustomControls.LabelDCS()
        Me.lblAddress = New DCSCustomControls.LabelDCS()
        Me.txtCompanyName = New DCSCustomControls.TextBoxDCS()
        Me.lblFyEnding = New DCSCustomControls.LabelDCS()
        Me.lblCompanyName = New DCSCustomControls.LabelDCS()
        Me.lblFyStarting = New DCSCustomControls.LabelDCS()
        Me.txtRegistrationNumbers = New DCSCustomControls.TextBoxDCS()
        Me.txtLandPhoneNumber = New DCSCustomControls.TextBoxDCS()
        Me.txtMobileNumbers = New DCSCustomControls.TextBoxDCS()
        Me.txtCity = New DCSCustomControls.TextBoxDCS()
        Me.dtpfyStart = New DCSCustomControls.DateTimePickerDCS()
        Me.dtpfyEnd = New DCSCustomControls.DateTimePickerDCS()
        Me.cmbCountry = New DCSCustomControls.ComboBoxDCS()
        Me.tbMasters = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tgsCustomerCardOffers = New JCS.ToggleSwitch()
        Me.tgsUnit = New JCS.ToggleSwitch()
        Me.tgsArea = New JCS.ToggleSwitch()
        Me.lblArea = New DCSCustomControls.LabelDCS()
        Me.tgsSMS = New JCS.ToggleSwitch()
        Me.lblSMS = New DCSCustomControls.LabelDCS()
        Me.lblCostCenter = New DCSCustomControls.LabelDCS()
        Me.tgsCostCentre = New JCS.ToggleSwitch()
        Me.lblUnitConversion = New DCSCustomControls.LabelDCS()
        Me.cmbTaxAndDuties = New System.Windows.Forms.ComboBox()
        Me.lblTaxAndDutiesSettings = New DCSCustomControls.LabelDCS()
        Me.lblCustomerCard = New DCSCustomControls.LabelDCS()
        Me.lblAgent = New DCSCustomControls.LabelDCS()
        Me.tgsAgent = New JCS.ToggleSwitch()
        Me.lblSerielNoTracking = New DCSCustomControls.LabelDCS()
        Me.tgsSerialNotracking = New JCS.ToggleSwitch()
        Me.lblPriceList = New DCSCustomControls.LabelDCS()
        Me.tgsPriceList = New JCS.ToggleSwitch()
        Me.dgvPricelist = New System.Windows.Forms.DataGridView()
        Me.tbLanguage = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel13 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblLanguage = New DCSCustomControls.LabelDCS()
        Me.txtLanguageTest = New DCSCustomControls.TextBoxDCS()
        Me.cmbLanguage = New DCSCustomControls.ComboBoxDCS()
        Me.lblLanguagetest = New DCSCustomControls.LabelDCS()
        Me.lblLanguageRightToleft = New DCSCustomControls.LabelDCS()
        Me.tgsLanguageRightToleft = New JCS.ToggleSwitch()
        Me.btCReateLanguage = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.cmbAlternateLanguage = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.cboFormatText = New DCSCustomControls.ComboBoxDCS()
        Me.tgsUnicodeAutoConvert = New JCS.ToggleSwitch()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.tbCurrency = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbCommaSeparated = New DCSCustomControls.ComboBoxDCS()
        Me.cmbQtyDecimalFormat = New DCSCustomControls.ComboBoxDCS()
        Me.lblDecimalSettings = New DCSCustomControls.LabelDCS()
        Me.lblQTYDecimalFormat = New DCSCustomControls.LabelDCS()
        Me.lblCommaSeperation = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel10 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbInWords = New DCSCustomControls.ComboBoxDCS()
        Me.lblCurrencySettings = New DCSCustomControls.LabelDCS()
        Me.lblCurrencyDecimals = New DCSCustomControls.LabelDCS()
        Me.cmbCurrencyDecimals = New DCSCustomControls.ComboBoxDCS()
        Me.lblInwords = New DCSCustomControls.LabelDCS()
        Me.lblMajorCurrency = New DCSCustomControls.LabelDCS()
        Me.lblMinorCurrency = New DCSCustomControls.LabelDCS()
        Me.txtMajorCurrency = New DCSCustomControls.TextBoxDCS()
        Me.txtMinorCurrency = New DCSCustomControls.TextBoxDCS()
        Me.tgsMultiCurrency = New JCS.ToggleSwitch()
        Me.tgsMiddleEastCurrency = New JCS.ToggleSwitch()
        Me.txtMajorCurrencySymbol = New DCSCustomControls.TextBoxDCS()
        Me.txtMinorCurrencySymbol = New DCSCustomControls.TextBoxDCS()
        Me.lblMajorCurrencySymbol = New DCSCustomControls.LabelDCS()
        Me.lblMinorCurrencySymbol = New DCSCustomControls.LabelDCS()
        Me.lblMultiCurrency = New DCSCustomControls.LabelDCS()
        Me.lblMiddleEastCurrency = New DCSCustomControls.LabelDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.txtDenominations = New DCSCustomControls.TextBoxDCS()
        Me.tbTaxRate = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvVouchertype = New System.Windows.Forms.DataGridView()
        Me.tplBatch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblbarcodeprefix = New DCSCustomControls.LabelDCS()
        Me.txtBarcodeprefix = New DCSCustomControls.TextBoxDCS()
        Me.lblExpiry = New DCSCustomControls.LabelDCS()
        Me.tgsExpiry = New JCS.ToggleSwitch()
        Me.tgsBarCode = New JCS.ToggleSwitch()
        Me.lblBarcodeEnable = New DCSCustomControls.LabelDCS()
        Me.lblVoucherType = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.CboEinvoiceType = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS43 = New DCSCustomControls.LabelDCS()
        Me.txtMelvovanAuthorizationToken = New DCSCustomControls.TextBoxDCS()
        Me.lblMelvoVanUserID = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.tgsOrderprocessingMode = New JCS.ToggleSwitch()
        Me.QuotationProcessingMode = New JCS.ToggleSwitch()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.txtMelvoVanUserID = New DCSCustomControls.TextBoxDCS()
        Me.chkBlockPreviousDateLogin = New System.Windows.Forms.CheckBox()
        Me.tbAccounts = New System.Windows.Forms.TabPage()
        Me.panelAccounts = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tgsVerticalStatements = New JCS.ToggleSwitch()
        Me.lblCustomerAccountGroup = New DCSCustomControls.LabelDCS()
        Me.lblDayBookPrefix = New DCSCustomControls.LabelDCS()
        Me.tgsDayBookPrefix = New JCS.ToggleSwitch()
        Me.lblVerticalstatements = New DCSCustomControls.LabelDCS()
        Me.lblSupplierAccountGroups = New DCSCustomControls.LabelDCS()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.chkLCustomerAccGrps = New DCSCustomControls.CheckedListBoxDCS()
        Me.chkLSupplierAccgrps = New DCSCustomControls.CheckedListBoxDCS()
        Me.tbReports = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel14 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbDefaultDatePeriodForSearch = New System.Windows.Forms.ComboBox()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.cmbDefaultDatePeriodForReport = New System.Windows.Forms.ComboBox()
        Me.lblDefaultDatePeriodForReport = New DCSCustomControls.LabelDCS()
        Me.tbAesthetics = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel15 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblFontName = New DCSCustomControls.LabelDCS()
        Me.lblwindowBlackColor = New DCSCustomControls.LabelDCS()
        Me.lblFontSize = New DCSCustomControls.LabelDCS()
        Me.txtFontSize = New DCSCustomControls.LabelDCS()
        Me.txtFontName = New DCSCustomControls.LabelDCS()
        Me.BtnFont = New System.Windows.Forms.Button()
        Me.lblWindowFontColor = New DCSCustomControls.LabelDCS()
        Me.lblContrastBackColor = New DCSCustomControls.LabelDCS()
        Me.lblContrastFontColor = New DCSCustomControls.LabelDCS()
        Me.lblTitleBarColor = New DCSCustomControls.LabelDCS()
        Me.lblFocusForeColor = New DCSCustomControls.LabelDCS()
        Me.lblfocusBackColor = New DCSCustomControls.LabelDCS()
        Me.lblButtonHover = New DCSCustomControls.LabelDCS()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.tbEMail = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel12 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblEmailIDPWD = New DCSCustomControls.LabelDCS()
        Me.lblEmailID = New DCSCustomControls.LabelDCS()
        Me.lblPassword = New DCSCustomControls.LabelDCS()
        Me.txtEmailIDToSentMaills = New DCSCustomControls.TextBoxDCS()
        Me.txtPasswordofEmail = New DCSCustomControls.TextBoxDCS()
        Me.lblSignature = New DCSCustomControls.LabelDCS()
        Me.lblBody = New DCSCustomControls.LabelDCS()
        Me.txtAPIClientID = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.txtSecretKey = New DCSCustomControls.TextBoxDCS()
        Me.linkYOutube = New System.Windows.Forms.LinkLabel()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.MobileApp = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.chkStock = New System.Windows.Forms.CheckBox()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.cmbRptContrycode = New System.Windows.Forms.ComboBox()
        Me.pbQrCodeImgRpt = New System.Windows.Forms.PictureBox()
        Me.tlpMobileApp = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS11 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtRpCCode = New System.Windows.Forms.TextBox()
        Me.LabelDCS36 = New DCSCustomControls.LabelDCS()
        Me.TxtPhnoRptApp = New System.Windows.Forms.TextBox()
        Me.BtnAddRptApp = New System.Windows.Forms.Button()
        Me.dgvDevices = New System.Windows.Forms.DataGridView()
        Me.lblStep2 = New DCSCustomControls.LabelDCS()
        Me.lblStep1 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.buttonCheckMObileRegistration = New System.Windows.Forms.Button()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.lblReportingMessage = New DCSCustomControls.LabelDCS()
        Me.tgsCloudSettings = New JCS.ToggleSwitch()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmbCCodeLocal = New System.Windows.Forms.ComboBox()
        Me.btnBillAppInstallService = New System.Windows.Forms.Button()
        Me.pbQrCodeImg = New System.Windows.Forms.PictureBox()
        Me.btnUninstallBillappService = New System.Windows.Forms.Button()
        Me.btnBillAppStartService = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtLanCCode = New System.Windows.Forms.TextBox()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.BtnAddLocal = New System.Windows.Forms.Button()
        Me.txtphnoLocal = New System.Windows.Forms.TextBox()
        Me.dgvDevicesApp = New System.Windows.Forms.DataGridView()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.buttonCheckAppRegistration = New System.Windows.Forms.Button()
        Me.LabelDCS27 = New DCSCustomControls.LabelDCS()
        Me.btnSaveBillAppSettings = New System.Windows.Forms.Button()
        Me.lblLocalAppMessage = New DCSCustomControls.LabelDCS()
        Me.tgsCloudSettingsApp = New JCS.ToggleSwitch()
        Me.BtnEnableIIS = New System.Windows.Forms.Button()
        Me.BtnIISSettings = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tgbGlobal = New JCS.ToggleSwitch()
        Me.pbQrCodeImgGlobal = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS10 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.txtWanCCode = New System.Windows.Forms.TextBox()
        Me.LabelDCS31 = New DCSCustomControls.LabelDCS()
        Me.BtnAddGlobal = New System.Windows.Forms.Button()
        Me.txtphnoGlobal = New System.Windows.Forms.TextBox()
        Me.dgvDevicesGlApp = New System.Windows.Forms.DataGridView()
        Me.LabelDCS29 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS30 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.buttonCheckGlbAppRegistration = New System.Windows.Forms.Button()
        Me.LabelDCS32 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS35 = New DCSCustomControls.LabelDCS()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblGlobalMessage = New DCSCustomControls.LabelDCS()
        Me.tbBackup = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkAutobackup = New System.Windows.Forms.CheckBox()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.cboBackupInterval = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.txtBackupPath1 = New DCSCustomControls.TextBoxDCS()
        Me.txtBackupPath2 = New DCSCustomControls.TextBoxDCS()
        Me.txtBackupPath3 = New DCSCustomControls.TextBoxDCS()
        Me.txtBackupPath4 = New DCSCustomControls.TextBoxDCS()
        Me.btnbrowsebackup1 = New System.Windows.Forms.Button()
        Me.btnbrowsebackup2 = New System.Windows.Forms.Button()
        Me.btnbrowsebackup3 = New System.Windows.Forms.Button()
        Me.btnbrowsebackup4 = New System.Windows.Forms.Button()
        Me.tbEinvoice = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS12 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.txtgspapppwd = New DCSCustomControls.TextBoxDCS()
        Me.txtgspappid = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS37 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS38 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS39 = New DCSCustomControls.LabelDCS()
        Me.txteinvoiceusername = New DCSCustomControls.TextBoxDCS()
        Me.txteinvoicecredentials = New DCSCustomControls.TextBoxDCS()
        Me.TxtEinvoiceUrl = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS40 = New DCSCustomControls.LabelDCS()
        Me.txteinvoicepassword = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS41 = New DCSCustomControls.LabelDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelDCS42 = New DCSCustomControls.LabelDCS()
        Me.lblApplicationSettings = New DCSCustomControls.LabelDCS()
        Me.btnUninstallService = New System.Windows.Forms.Button()
        Me.OPFMailAttachment = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.paOTP = New System.Windows.Forms.Panel()
        Me.btnResend = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtOTP = New System.Windows.Forms.TextBox()
        Me.CheckedListBoxDCS2 = New DCSCustomControls.CheckedListBoxDCS()
        Me.CheckedListBoxDCS1 = New DCSCustomControls.CheckedListBoxDCS()
        Me.ToolStripContainer2 = New System.Windows.Forms.ToolStripContainer()
        Me.LabelDCS99 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS98 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch18 = New JCS.ToggleSwitch()
        Me.LabelDCS97 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS96 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch17 = New JCS.ToggleSwitch()
        Me.TableLayoutPanelDCS20 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS22 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBoxDCS22 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS95 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch16 = New JCS.ToggleSwitch()
        Me.ToggleSwitch15 = New JCS.ToggleSwitch()
        Me.LabelDCS94 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS93 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS92 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS21 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS91 = New DCSCustomControls.LabelDCS()
        Me.ComboBoxDCS10 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS90 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS89 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch14 = New JCS.ToggleSwitch()
        Me.TableLayoutPanelDCS21 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ToggleSwitch13 = New JCS.ToggleSwitch()
        Me.LabelDCS88 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS20 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS87 = New DCSCustomControls.LabelDCS()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS18 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TextBoxDCS19 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS86 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS85 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS84 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS83 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS82 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS18 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS17 = New DCSCustomControls.TextBoxDCS()
        Me.ToggleSwitch12 = New JCS.ToggleSwitch()
        Me.ToggleSwitch11 = New JCS.ToggleSwitch()
        Me.TextBoxDCS16 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS15 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS81 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS80 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS79 = New DCSCustomControls.LabelDCS()
        Me.ComboBoxDCS9 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS78 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS77 = New DCSCustomControls.LabelDCS()
        Me.ComboBoxDCS8 = New DCSCustomControls.ComboBoxDCS()
        Me.TableLayoutPanelDCS17 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS76 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS75 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS74 = New DCSCustomControls.LabelDCS()
        Me.ComboBoxDCS7 = New DCSCustomControls.ComboBoxDCS()
        Me.ComboBoxDCS6 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS73 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch10 = New JCS.ToggleSwitch()
        Me.ComboBoxDCS5 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS72 = New DCSCustomControls.LabelDCS()
        Me.ComboBoxDCS4 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS71 = New DCSCustomControls.LabelDCS()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ToggleSwitch9 = New JCS.ToggleSwitch()
        Me.LabelDCS70 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS69 = New DCSCustomControls.LabelDCS()
        Me.ComboBoxDCS3 = New DCSCustomControls.ComboBoxDCS()
        Me.TextBoxDCS14 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS68 = New DCSCustomControls.LabelDCS()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToggleSwitch8 = New JCS.ToggleSwitch()
        Me.LabelDCS67 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch7 = New JCS.ToggleSwitch()
        Me.LabelDCS66 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch6 = New JCS.ToggleSwitch()
        Me.LabelDCS65 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS64 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS63 = New DCSCustomControls.LabelDCS()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.LabelDCS62 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch5 = New JCS.ToggleSwitch()
        Me.LabelDCS61 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS60 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch4 = New JCS.ToggleSwitch()
        Me.LabelDCS59 = New DCSCustomControls.LabelDCS()
        Me.ToggleSwitch3 = New JCS.ToggleSwitch()
        Me.ToggleSwitch2 = New JCS.ToggleSwitch()
        Me.ToggleSwitch1 = New JCS.ToggleSwitch()
        Me.ComboBoxDCS2 = New DCSCustomControls.ComboBoxDCS()
        Me.DateTimePickerDCS2 = New DCSCustomControls.DateTimePickerDCS()
        Me.DateTimePickerDCS1 = New DCSCustomControls.DateTimePickerDCS()
        Me.TextBoxDCS13 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS12 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS11 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS10 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS58 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS57 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS56 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS9 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS55 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS54 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS53 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS8 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS7 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS6 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS52 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS5 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS4 = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS51 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS50 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS49 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS48 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS47 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS46 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS45 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS44 = New DCSCustomControls.LabelDCS()
        Me.TextBoxDCS3 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS2 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS1 = New DCSCustomControls.TextBoxDCS()
        Me.ComboBoxDCS1 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS33 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dgvSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettings.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tbMasters.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.dgvPricelist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbLanguage.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.tbCurrency.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.tbTaxRate.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.dgvVouchertype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tplBatch.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.tbAccounts.SuspendLayout()
        Me.panelAccounts.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.tbReports.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.tbAesthetics.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.tbEMail.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.MobileApp.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.pbQrCodeImgRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpMobileApp.SuspendLayout()
        Me.TableLayoutPanelDCS11.SuspendLayout()
        CType(Me.dgvDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.pbQrCodeImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TableLayoutPanelDCS9.SuspendLayout()
        CType(Me.dgvDevicesApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.pbQrCodeImgGlobal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.TableLayoutPanelDCS10.SuspendLayout()
        CType(Me.dgvDevicesGlApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        Me.tbBackup.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.tbEinvoice.SuspendLayout()
        Me.TableLayoutPanelDCS12.SuspendLayout()
        Me.paOTP.SuspendLayout()
        Me.ToolStripContainer2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.84416!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.15585!))
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCCodeGlobal, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSaveAppSettings, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvSettings, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabSettings, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblApplicationSettings, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnUninstallService, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.566108!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.43389!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1371, 588)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'CmbCCodeGlobal
        '
        Me.CmbCCodeGlobal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCCodeGlobal.FormattingEnabled = True
        Me.CmbCCodeGlobal.Location = New System.Drawing.Point(357, 570)
        Me.CmbCCodeGlobal.Name = "CmbCCodeGlobal"
        Me.CmbCCodeGlobal.Size = New System.Drawing.Size(90, 29)
        Me.CmbCCodeGlobal.TabIndex = 38
        Me.CmbCCodeGlobal.Visible = False
        '
        'btnSaveAppSettings
        '
        Me.btnSaveAppSettings.Enabled = False
        Me.btnSaveAppSettings.Location = New System.Drawing.Point(3, 550)
        Me.btnSaveAppSettings.Name = "btnSaveAppSettings"
        Me.btnSaveAppSettings.Size = New System.Drawing.Size(102, 14)
        Me.btnSaveAppSettings.TabIndex = 29
        Me.btnSaveAppSettings.Text = "Add"
        Me.btnSaveAppSettings.UseVisualStyleBackColor = True
        Me.btnSaveAppSettings.Visible = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 79.0625!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.9375!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 497.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtSearchSettings, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnSave, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.CmdClose, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(357, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1011, 40)
        Me.TableLayoutPanel3.TabIndex = 7
        '
        'txtSearchSettings
        '
        Me.txtSearchSettings.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearchSettings.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.IntegerType
        Me.txtSearchSettings.DecimalPlaces = 0
        Me.txtSearchSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchSettings.FocusBackColor = System.Drawing.Color.White
        Me.txtSearchSettings.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearchSettings.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearchSettings.ForeColor = System.Drawing.Color.Silver
        Me.txtSearchSettings.InlineText = "Serach Settings Here"
        Me.txtSearchSettings.IsNegativeAllowed = False
        Me.txtSearchSettings.Location = New System.Drawing.Point(3, 3)
        Me.txtSearchSettings.MaxLines = 0R
        Me.txtSearchSettings.MaxValue = 0R
        Me.txtSearchSettings.MinValue = 0R
        Me.txtSearchSettings.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearchSettings.Name = "txtSearchSettings"
        Me.txtSearchSettings.ShowSearchButton = True
        Me.txtSearchSettings.Size = New System.Drawing.Size(400, 30)
        Me.txtSearchSettings.SuppressNavigation = False
        Me.txtSearchSettings.TabIndex = 26
        Me.txtSearchSettings.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalCase
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(516, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(492, 25)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "Save Settings"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'CmdClose
        '
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(409, 3)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(101, 25)
        Me.CmdClose.TabIndex = 27
        Me.CmdClose.Text = "Close"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'dgvSettings
        '
        Me.dgvSettings.AllowUserToOrderColumns = True
        Me.dgvSettings.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSettings.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSettings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.dgvSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSettings.Location = New System.Drawing.Point(3, 50)
        Me.dgvSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvSettings.MinimumSize = New System.Drawing.Size(12, 0)
        Me.dgvSettings.Name = "dgvSettings"
        Me.dgvSettings.ReadOnly = True
        Me.dgvSettings.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvSettings.RowHeadersVisible = False
        Me.dgvSettings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvSettings.Size = New System.Drawing.Size(348, 493)
        Me.dgvSettings.TabIndex = 5
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.MediumTurquoise
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column1.HeaderText = "Setttings"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.tbGeneral)
        Me.tabSettings.Controls.Add(Me.tbMasters)
        Me.tabSettings.Controls.Add(Me.tbLanguage)
        Me.tabSettings.Controls.Add(Me.tbCurrency)
        Me.tabSettings.Controls.Add(Me.tbTaxRate)
        Me.tabSettings.Controls.Add(Me.tbAccounts)
        Me.tabSettings.Controls.Add(Me.tbReports)
        Me.tabSettings.Controls.Add(Me.tbAesthetics)
        Me.tabSettings.Controls.Add(Me.tbEMail)
        Me.tabSettings.Controls.Add(Me.MobileApp)
        Me.tabSettings.Controls.Add(Me.tbBackup)
        Me.tabSettings.Controls.Add(Me.tbEinvoice)
        Me.tabSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSettings.HotTrack = True
        Me.tabSettings.Location = New System.Drawing.Point(357, 49)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SelectedIndex = 0
        Me.tabSettings.Size = New System.Drawing.Size(1011, 495)
        Me.tabSettings.TabIndex = 6
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbGeneral.Controls.Add(Me.ChkVSDate)
        Me.tbGeneral.Controls.Add(Me.ChkManTypeSettings)
        Me.tbGeneral.Controls.Add(Me.TableLayoutPanel2)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 30)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tbGeneral.Size = New System.Drawing.Size(1003, 461)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'ChkVSDate
        '
        Me.ChkVSDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkVSDate.AutoSize = True
        Me.ChkVSDate.Location = New System.Drawing.Point(123, 19)
        Me.ChkVSDate.Name = "ChkVSDate"
        Me.ChkVSDate.Size = New System.Drawing.Size(278, 27)
        Me.ChkVSDate.TabIndex = 8
        Me.ChkVSDate.Text = "Vikram Sampath Date For Nepal"
        Me.ChkVSDate.UseVisualStyleBackColor = True
        '
        'ChkManTypeSettings
        '
        Me.ChkManTypeSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkManTypeSettings.AutoSize = True
        Me.ChkManTypeSettings.Location = New System.Drawing.Point(119, 3)
        Me.ChkManTypeSettings.Name = "ChkManTypeSettings"
        Me.ChkManTypeSettings.Size = New System.Drawing.Size(158, 27)
        Me.ChkManTypeSettings.TabIndex = 7
        Me.ChkManTypeSettings.Text = "Manufature Unit"
        Me.ChkManTypeSettings.UseVisualStyleBackColor = True
        Me.ChkManTypeSettings.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.43796!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.56204!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 588.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblEmail, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNobileNumbers, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbState, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.txtContactPersonUnicodeName, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.txtcontactPersonName, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPostalCode, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblContactPersonUnicodeName, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblContactPersonName, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblpostalCode, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCountry, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblState, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCity, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblLandPhoneNumbers, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblRegistrationNumbers, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFax, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEmail, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFax, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCStNum, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtGStNumber, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtaddress, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCSTNumber, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTinGSTNumber, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblAddress, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCompanyName, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFyEnding, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCompanyName, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFyStarting, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtRegistrationNumbers, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtLandPhoneNumber, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMobileNumbers, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCity, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.dtpfyStart, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.dtpfyEnd, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbCountry, 1, 9)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 12
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.12641!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.12641!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.997743!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.706546!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(997, 455)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.DisableRightButtonSwap = False
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEmail.Location = New System.Drawing.Point(291, 167)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.SecondaryText = Nothing
        Me.lblEmail.Size = New System.Drawing.Size(114, 23)
        Me.lblEmail.TabIndex = 38
        Me.lblEmail.Text = "Email :"
        '
        'lblNobileNumbers
        '
        Me.lblNobileNumbers.AutoSize = True
        Me.lblNobileNumbers.DisableRightButtonSwap = False
        Me.lblNobileNumbers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNobileNumbers.Location = New System.Drawing.Point(411, 241)
        Me.lblNobileNumbers.Name = "lblNobileNumbers"
        Me.lblNobileNumbers.SecondaryText = Nothing
        Me.lblNobileNumbers.Size = New System.Drawing.Size(583, 23)
        Me.lblNobileNumbers.TabIndex = 37
        Me.lblNobileNumbers.Text = "Mobile Number:"
        '
        'cmbState
        '
        Me.cmbState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FocusBackColor = System.Drawing.Color.White
        Me.cmbState.FocusForeColor = System.Drawing.Color.Black
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(291, 343)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(114, 29)
        Me.cmbState.StrictItemSelect = False
        Me.cmbState.SuppressNavigation = False
        Me.cmbState.TabIndex = 34
        '
        'txtContactPersonUnicodeName
        '
        Me.txtContactPersonUnicodeName.BackColor = System.Drawing.SystemColors.Window
        Me.txtContactPersonUnicodeName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.IntegerType
        Me.txtContactPersonUnicodeName.DecimalPlaces = 0
        Me.txtContactPersonUnicodeName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtContactPersonUnicodeName.FocusBackColor = System.Drawing.Color.White
        Me.txtContactPersonUnicodeName.FocusForeColor = System.Drawing.Color.Black
        Me.txtContactPersonUnicodeName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtContactPersonUnicodeName.ForeColor = System.Drawing.Color.Silver
        Me.txtContactPersonUnicodeName.InlineText = "Enter regional Language"
        Me.txtContactPersonUnicodeName.IsNegativeAllowed = False
        Me.txtContactPersonUnicodeName.Location = New System.Drawing.Point(411, 418)
        Me.txtContactPersonUnicodeName.MaxLength = 50
        Me.txtContactPersonUnicodeName.MaxLines = 0R
        Me.txtContactPersonUnicodeName.MaxValue = 0R
        Me.txtContactPersonUnicodeName.MinValue = 0R
        Me.txtContactPersonUnicodeName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtContactPersonUnicodeName.Name = "txtContactPersonUnicodeName"
        Me.txtContactPersonUnicodeName.ShowSearchButton = False
        Me.txtContactPersonUnicodeName.Size = New System.Drawing.Size(583, 30)
        Me.txtContactPersonUnicodeName.SuppressNavigation = False
        Me.txtContactPersonUnicodeName.TabIndex = 17
        Me.txtContactPersonUnicodeName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalCase
        '
        'txtcontactPersonName
        '
        Me.txtcontactPersonName.BackColor = System.Drawing.SystemColors.Window
        Me.txtcontactPersonName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.IntegerType
        Me.txtcontactPersonName.DecimalPlaces = 0
        Me.txtcontactPersonName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtcontactPersonName.FocusBackColor = System.Drawing.Color.White
        Me.txtcontactPersonName.FocusForeColor = System.Drawing.Color.Black
        Me.txtcontactPersonName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtcontactPersonName.ForeColor = System.Drawing.Color.Silver
        Me.txtcontactPersonName.InlineText = "Regional Language"
        Me.txtcontactPersonName.IsNegativeAllowed = False
        Me.txtcontactPersonName.Location = New System.Drawing.Point(291, 418)
        Me.txtcontactPersonName.MaxLength = 50
        Me.txtcontactPersonName.MaxLines = 0R
        Me.txtcontactPersonName.MaxValue = 0R
        Me.txtcontactPersonName.MinValue = 0R
        Me.txtcontactPersonName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtcontactPersonName.Name = "txtcontactPersonName"
        Me.txtcontactPersonName.ShowSearchButton = False
        Me.txtcontactPersonName.Size = New System.Drawing.Size(114, 30)
        Me.txtcontactPersonName.SuppressNavigation = False
        Me.txtcontactPersonName.TabIndex = 16
        Me.txtcontactPersonName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalCase
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtPostalCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericText
        Me.txtPostalCode.DecimalPlaces = 0
        Me.txtPostalCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPostalCode.FocusBackColor = System.Drawing.Color.White
        Me.txtPostalCode.FocusForeColor = System.Drawing.Color.Black
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub
End Class
