Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpmaintable = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlbgrid = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.dgvCalculation = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tlpItemGRid = New System.Windows.Forms.TableLayoutPanel()
        Me.DGVItem = New System.Windows.Forms.DataGridView()
        Me.dgvItemMaster = New System.Windows.Forms.DataGridView()
        Me.flpItem1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpItemSearch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblQoh = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.txtQty = New DCSCustomControls.TextBoxDCS()
        Me.tlpItemrate = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.txtrate = New DCSCustomControls.TextBoxDCS()
        Me.tlpFRee = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtFree = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.tlprateDiscPer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtRateDiscPer = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.tlpItemDiscPer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblItemDiscPer = New DCSCustomControls.LabelDCS()
        Me.txtItemDiscPer = New DCSCustomControls.TextBoxDCS()
        Me.tlpItemDiscAmt = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblItemDiscAmount = New DCSCustomControls.LabelDCS()
        Me.txtItemDiscAmount = New DCSCustomControls.TextBoxDCS()
        Me.tlpNetAmt = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.txtNetAmount = New DCSCustomControls.LabelDCS()
        Me.flpItem2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpItemName = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtItemName = New DCSCustomControls.LabelDCS()
        Me.tlpTaxPer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS28 = New DCSCustomControls.LabelDCS()
        Me.txtTaxPer = New DCSCustomControls.TextBoxDCS()
        Me.tlpSerialNo = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblSerialNo = New DCSCustomControls.LabelDCS()
        Me.txtSerialNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpTaxInclusive = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cboTaxInclusive = New DCSCustomControls.ComboBoxDCS()
        Me.tlpBtnFill = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.txtSrate3 = New DCSCustomControls.TextBoxDCS()
        Me.txtSrate2 = New DCSCustomControls.TextBoxDCS()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Invoiceno = New DCSCustomControls.LabelDCS()
        Me.txtvchnoPrefix = New DCSCustomControls.TextBoxDCS()
        Me.txtVchNo = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelVSdate = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelDCS29 = New DCSCustomControls.LabelDCS()
        Me.dtpVchDate = New DCSCustomControls.DateTimePickerDCS()
        Me.TableLayoutPanelBSVdate = New System.Windows.Forms.TableLayoutPanel()
        Me.bsDatePicker1 = New BSDateLibrary.BsDatePicker()
        Me.Label10 = New DCSCustomControls.LabelDCS()
        Me.tlpEInvoiceIRN = New System.Windows.Forms.TableLayoutPanel()
        Me.txtEInvoiceIRN = New DCSCustomControls.TextBoxDCS()
        Me.lblEInvoiceIRN = New DCSCustomControls.LabelDCS()
        Me.tlpPaymentMode = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New DCSCustomControls.LabelDCS()
        Me.cmbMOP = New DCSCustomControls.ComboBoxDCS()
        Me.tlpTaxMode = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTaxmode = New DCSCustomControls.LabelDCS()
        Me.cmbTaxMode = New DCSCustomControls.ComboBoxDCS()
        Me.tlpPricelist = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPriceList = New DCSCustomControls.LabelDCS()
        Me.cmbPriceList = New DCSCustomControls.ComboBoxDCS()
        Me.tlpCostCentre = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCostcentre = New DCSCustomControls.LabelDCS()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.tlpAgent = New System.Windows.Forms.TableLayoutPanel()
        Me.lblagent = New DCSCustomControls.LabelDCS()
        Me.cmbagent = New DCSCustomControls.ComboBoxDCS()
        Me.tlpParty = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.txtpartySearch = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnPartyNew = New System.Windows.Forms.Button()
        Me.btnPartyEdit = New System.Windows.Forms.Button()
        Me.lblLedgerBalance = New DCSCustomControls.LabelDCS()
        Me.tlpMobileNo = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMobile = New DCSCustomControls.LabelDCS()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.tlptaxNo = New System.Windows.Forms.TableLayoutPanel()
        Me.lblGSTNo = New DCSCustomControls.LabelDCS()
        Me.txtGSTNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpBillTYpe = New System.Windows.Forms.TableLayoutPanel()
        Me.lblBillType = New DCSCustomControls.LabelDCS()
        Me.cmbBillType = New DCSCustomControls.ComboBoxDCS()
        Me.tlpStaff = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbStaff = New DCSCustomControls.ComboBoxDCS()
        Me.lblStaff = New DCSCustomControls.LabelDCS()
        Me.tlpEffectiveDate = New System.Windows.Forms.TableLayoutPanel()
        Me.lblEffectivedate = New DCSCustomControls.LabelDCS()
        Me.DtpEffectiveDate = New System.Windows.Forms.DateTimePicker()
        Me.tlpEffectiveDateBS = New System.Windows.Forms.TableLayoutPanel()
        Me.BsDatePicker2 = New BSDateLibrary.BsDatePicker()
        Me.LabelDCS30 = New DCSCustomControls.LabelDCS()
        Me.tlpRefNo = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtRefNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpTime = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New DCSCustomControls.LabelDCS()
        Me.dtpVchTime = New DCSCustomControls.DateTimePickerDCS()
        Me.tlpStateCode = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbStateCode = New DCSCustomControls.ComboBoxDCS()
        Me.LBLsTATE = New DCSCustomControls.LabelDCS()
        Me.tlpEmail = New System.Windows.Forms.TableLayoutPanel()
        Me.txtEmail = New DCSCustomControls.TextBoxDCS()
        Me.lblEmail = New DCSCustomControls.LabelDCS()
        Me.tlpDestCostCentre = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDestCostCentre = New DCSCustomControls.LabelDCS()
        Me.cboDestCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.tlpCustomerPoints = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCustomerPoints = New DCSCustomControls.LabelDCS()
        Me.tlpPartyname = New System.Windows.Forms.TableLayoutPanel()
        Me.txtpartyName = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.flpBottom = New System.Windows.Forms.FlowLayoutPanel()
        Me.GrpLedger = New System.Windows.Forms.GroupBox()
        Me.CmbLedger = New DCSCustomControls.ComboBoxDCS()
        Me.tlpNarration = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNarration = New DCSCustomControls.LabelDCS()
        Me.txtNarration = New DCSCustomControls.TextBoxDCS()
        Me.tlpDiscountPer = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDiscountPer = New DCSCustomControls.LabelDCS()
        Me.txtDiscper = New DCSCustomControls.TextBoxDCS()
        Me.tlpDiscAmt = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDiscountAmount = New DCSCustomControls.LabelDCS()
        Me.txtDiscAmount = New DCSCustomControls.TextBoxDCS()
        Me.tlpRoundOff = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRoundOff = New DCSCustomControls.LabelDCS()
        Me.txtRoundOff = New DCSCustomControls.TextBoxDCS()
        Me.tlpOtherExpense = New System.Windows.Forms.TableLayoutPanel()
        Me.txtOtherExpense = New DCSCustomControls.TextBoxDCS()
        Me.lblOtherexpense = New DCSCustomControls.LabelDCS()
        Me.tlpCashDiscount = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCashDiscount = New DCSCustomControls.TextBoxDCS()
        Me.lblcashDiscount = New DCSCustomControls.LabelDCS()
        Me.tlpGiftVoucher = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtGvDiscount = New DCSCustomControls.LabelDCS()
        Me.txtGiftVoucherNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpButtons = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnHold = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txtpartyAddress = New DCSCustomControls.TextBoxDCS()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnmyreport = New System.Windows.Forms.Button()
        Me.btnLandingCost = New System.Windows.Forms.Button()
        Me.btnExtra = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnPrintSettings = New System.Windows.Forms.Button()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnWhatsApp = New System.Windows.Forms.Button()
        Me.btngrid = New System.Windows.Forms.Button()
        Me.btnOffer = New System.Windows.Forms.Button()
        Me.panelsearch = New System.Windows.Forms.Panel()
        Me.tlpitem = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvSubMenu = New System.Windows.Forms.DataGridView()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.btnBatchCreate = New System.Windows.Forms.Button()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.lblSelected = New DCSCustomControls.LabelDCS()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.BTNrEFRESHsUBWINDOW = New System.Windows.Forms.Button()
        Me.btnPrintbarCode = New System.Windows.Forms.Button()
        Me.tlpQOH = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS27 = New DCSCustomControls.LabelDCS()
        Me.lblQty = New DCSCustomControls.LabelDCS()
        Me.lblVirtuaSearch = New System.Windows.Forms.Label()
        Me.panelPrintSettings = New System.Windows.Forms.Panel()
        Me.tlpPrint = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.cmbPrintScheme1 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.cmbPrintScheme2 = New DCSCustomControls.ComboBoxDCS()
        Me.btnTestPrint1 = New System.Windows.Forms.Button()
        Me.btnTestPrint2 = New System.Windows.Forms.Button()
        Me.lblPrintSettings = New DCSCustomControls.LabelDCS()
        Me.btnCloseprintSettings = New System.Windows.Forms.Button()
        Me.batchDisplay = New DCSCustomControls.TableLayoutPanelDCS()
        Me.DGVBatch = New System.Windows.Forms.DataGridView()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.lblclose = New System.Windows.Forms.Label()
        Me.panelHold = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblSearchVchtype = New DCSCustomControls.LabelDCS()
        Me.cmbVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.BtnAllShow = New System.Windows.Forms.RadioButton()
        Me.btnOKHold = New System.Windows.Forms.Button()
        Me.BtnCloseHold = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnNotesProcessing = New System.Windows.Forms.RadioButton()
        Me.btnOrder = New System.Windows.Forms.RadioButton()
        Me.btnQuotation = New System.Windows.Forms.RadioButton()
        Me.btntransform = New System.Windows.Forms.RadioButton()
        Me.btnCancelledShow = New System.Windows.Forms.RadioButton()
        Me.btnholdshow = New System.Windows.Forms.RadioButton()
        Me.txtSearchVchNo = New DCSCustomControls.ComboBoxDCS()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGVBillSearch = New System.Windows.Forms.DataGridView()
        Me.lblSelectedVChIDS = New DCSCustomControls.LabelDCS()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtptodate = New DCSCustomControls.DateTimePickerDCS()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtOrderDetails = New DCSCustomControls.TextBoxDCS()
        Me.txtDeliveryNoteDetails = New DCSCustomControls.TextBoxDCS()
        Me.dgvAccounts = New System.Windows.Forms.DataGridView()
        Me.DESC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DrLedger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrLedger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAccounts = New System.Windows.Forms.Button()
        Me.panelAccounts = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.panelProfit = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblItemratesCaption = New DCSCustomControls.LabelDCS()
        Me.tabRates = New System.Windows.Forms.TabControl()
        Me.Profit = New System.Windows.Forms.TabPage()
        Me.tlpItemProfit = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtprofitPercentage = New DCSCustomControls.LabelDCS()
        Me.txtprofitAmount = New DCSCustomControls.LabelDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.txtItemCostValue = New DCSCustomControls.LabelDCS()
        Me.txtItemSaleValue = New DCSCustomControls.LabelDCS()
        Me.Rates = New System.Windows.Forms.TabPage()
        Me.tplRates = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvPreviousRates = New System.Windows.Forms.DataGridView()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.BillProfit = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvBillProfit = New System.Windows.Forms.DataGridView()
        Me.Particulats = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Values = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelExtraDetails = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtDespatchDetail = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.txtDeliveryDetail = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.txtTermsofDelivery = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.btnCloseExtraBillDetails = New System.Windows.Forms.Button()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.panelExtraCharges = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS10 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.txtCostAllocation = New DCSCustomControls.TextBoxDCS()
        Me.lblEcCharges = New DCSCustomControls.LabelDCS()
        Me.dgvExtraCharges = New System.Windows.Forms.DataGridView()
        Me.txtECtaxable = New DCSCustomControls.LabelDCS()
        Me.txtECtax = New DCSCustomControls.LabelDCS()
        Me.txtECtotal = New DCSCustomControls.LabelDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Windowframe = New System.Windows.Forms.TableLayoutPanel()
        Me.panelFrame = New System.Windows.Forms.TableLayoutPanel()
        Me.headingPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.mecaption = New System.Windows.Forms.Label()
        Me.WindowClose = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.btnShrink = New System.Windows.Forms.Button()
        Me.btnOrderAssist = New System.Windows.Forms.Button()
        Me.PanelSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnImportSignedJSON = New System.Windows.Forms.Button()
        Me.btnEInvoiceJSON = New System.Windows.Forms.Button()
        Me.btnShrinkItem = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnVchtype = New System.Windows.Forms.Button()
        Me.LabelDCS26 = New DCSCustomControls.LabelDCS()
        Me.btnpanelSettingcClose = New System.Windows.Forms.Button()
        Me.btnGenEwayBill = New System.Windows.Forms.Button()
        Me.lblMRPValue = New DCSCustomControls.LabelDCS()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btneinvoice = New System.Windows.Forms.Button()
        Me.ChkEnabledAutoUploadEinvoice = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.tlpmaintable.SuspendLayout()
        Me.tlbgrid.SuspendLayout()
        CType(Me.dgvCalculation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpItemGRid.SuspendLayout()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItemMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpItem1.SuspendLayout()
        Me.tlpItemSearch.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.tlpItemrate.SuspendLayout()
        Me.tlpFRee.SuspendLayout()
        Me.tlprateDiscPer.SuspendLayout()
        Me.tlpItemDiscPer.SuspendLayout()
        Me.tlpItemDiscAmt.SuspendLayout()
        Me.tlpNetAmt.SuspendLayout()
        Me.flpItem2.SuspendLayout()
        Me.tlpItemName.SuspendLayout()
        Me.tlpTaxPer.SuspendLayout()
        Me.tlpSerialNo.SuspendLayout()
        Me.tlpTaxInclusive.SuspendLayout()
        Me.tlpBtnFill.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanelVSdate.SuspendLayout()
        Me.TableLayoutPanelBSVdate.SuspendLayout()
        Me.tlpEInvoiceIRN.SuspendLayout()
        Me.tlpPaymentMode.SuspendLayout()
        Me.tlpTaxMode.SuspendLayout()
        Me.tlpPricelist.SuspendLayout()
        Me.tlpCostCentre.SuspendLayout()
        Me.tlpAgent.SuspendLayout()
        Me.tlpParty.SuspendLayout()
        Me.tlpMobileNo.SuspendLayout()
        Me.tlptaxNo.SuspendLayout()
        Me.tlpBillTYpe.SuspendLayout()
        Me.tlpStaff.SuspendLayout()
        Me.tlpEffectiveDate.SuspendLayout()
        Me.tlpEffectiveDateBS.SuspendLayout()
        Me.tlpRefNo.SuspendLayout()
        Me.tlpTime.SuspendLayout()
        Me.tlpStateCode.SuspendLayout()
        Me.tlpEmail.SuspendLayout()
        Me.tlpDestCostCentre.SuspendLayout()
        Me.tlpCustomerPoints.SuspendLayout()
        Me.tlpPartyname.SuspendLayout()
        Me.flpBottom.SuspendLayout()
        Me.GrpLedger.SuspendLayout()
        Me.tlpNarration.SuspendLayout()
        Me.tlpDiscountPer.SuspendLayout()
        Me.tlpDiscAmt.SuspendLayout()
        Me.tlpRoundOff.SuspendLayout()
        Me.tlpOtherExpense.SuspendLayout()
        Me.tlpCashDiscount.SuspendLayout()
        Me.tlpGiftVoucher.SuspendLayout()
        Me.tlpButtons.SuspendLayout()
        Me.panelsearch.SuspendLayout()
        Me.tlpitem.SuspendLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpQOH.SuspendLayout()
        Me.panelPrintSettings.SuspendLayout()
        Me.tlpPrint.SuspendLayout()
        Me.batchDisplay.SuspendLayout()
        CType(Me.DGVBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHold.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        CType(Me.DGVBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelAccounts.SuspendLayout()
        Me.panelProfit.SuspendLayout()
        Me.TableLayoutPanelDCS9.SuspendLayout()
        Me.tabRates.SuspendLayout()
        Me.Profit.SuspendLayout()
        Me.tlpItemProfit.SuspendLayout()
        Me.Rates.SuspendLayout()
        Me.tplRates.SuspendLayout()
        CType(Me.dgvPreviousRates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BillProfit.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        CType(Me.dgvBillProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelExtraDetails.SuspendLayout()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        Me.panelExtraCharges.SuspendLayout()
        Me.TableLayoutPanelDCS10.SuspendLayout()
        CType(Me.dgvExtraCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Windowframe.SuspendLayout()
        Me.panelFrame.SuspendLayout()
        Me.headingPanel.SuspendLayout()
        Me.PanelSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpmaintable
        '
        Me.tlpmaintable.BackColor = System.Drawing.Color.White
        Me.tlpmaintable.ColumnCount = 2
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.39569!))
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.60431!))
        Me.tlpmaintable.Controls.Add(Me.tlbgrid, 0, 1)
        Me.tlpmaintable.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.tlpmaintable.Controls.Add(Me.flpBottom, 0, 2)
        Me.tlpmaintable.Controls.Add(Me.tlpButtons, 1, 2)
        Me.tlpmaintable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpmaintable.Location = New System.Drawing.Point(5, cFloodCessPer)
        Me.tlpmaintable.Name = "tlpmaintable"
        Me.tlpmaintable.RowCount = 3
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 162.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpmaintable.Size = New System.Drawing.Size(1021, 567)
        Me.tlpmaintable.TabIndex = 1
        '
        'tlbgrid
        '
        Me.tlbgrid.ColumnCount = 10
        Me.tlpmaintable.SetColumnSpan(Me.tlbgrid, 2)
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 71.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 227.0!))
        Me.tlbgrid.Controls.Add(Me.lblBalance, 9, 3)
        Me.tlbgrid.Controls.Add(Me.dgvCalculation, 9, 2)
        Me.tlbgrid.Controls.Add(Me.tlpItemGRid, 0, 2)
        Me.tlbgrid.Controls.Add(Me.flpItem1, 0, 0)
        Me.tlbgrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlbgrid.Location = New System.Drawing.Point(3, 165)
        Me.tlbgrid.Name = "tlbgrid"
        Me.tlbgrid.RowCount = 4
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.tlbgrid.Size = New System.Drawing.Size(1015, 351)
        Me.tlbgrid.TabIndex = 0
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Black
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(791, 310)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(221, CCategoryID)
        Me.lblBalance.TabIndex = 15
        Me.lblBalance.Text = "00.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvCalculation
        '
        Me.dgvCalculation.AllowUserToAddRows = False
        Me.dgvCalculation.AllowUserToDeleteRows = False
        Me.dgvCalculation.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvCalculation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCalculation.ColumnHeadersVisible = False
        Me.dgvCalculation.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.value})
        Me.dgvCalculation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCalculation.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCalculation.EnableHeadersVisualStyles = False
        Me.dgvCalculation.Location = New System.Drawing.Point(791, 108)
        Me.dgvCalculation.MultiSelect = False
        Me.dgvCalculation.Name = "dgvCalculation"
        Me.dgvCalculation.ReadOnly = True
        Me.dgvCalculation.RowHeadersVisible = False
        Me.dgvCalculation.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCalculation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCalculation.Size = New System.Drawing.Size(221, 199)
        Me.dgvCalculation.TabIndex = 77
        Me.dgvCalculation.TabStop = False
        '
        'Description
        '
        Me.Description.HeaderText = "Column1"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'value
        '
        Me.value.HeaderText = "Column1"
        Me.value.Name = "value"
        Me.value.ReadOnly = True
        '
        'tlpItemGRid
        '
        Me.tlpItemGRid.ColumnCount = 2
        Me.tlbgrid.SetColumnSpan(Me.tlpItemGRid, 9)
        Me.tlpItemGRid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemGRid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 225.0!))
        Me.tlpItemGRid.Controls.Add(Me.DGVItem, 0, 0)
        Me.tlpItemGRid.Controls.Add(Me.dgvItemMaster, 1, 0)
        Me.tlpItemGRid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpItemGRid.Location = New System.Drawing.Point(3, 107)
        Me.tlpItemGRid.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlpItemGRid.Name = "tlpItemGRid"
        Me.tlpItemGRid.RowCount = 1
        Me.tlbgrid.SetRowSpan(Me.tlpItemGRid, 2)
        Me.tlpItemGRid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemGRid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 242.0!))
        Me.tlpItemGRid.Size = New System.Drawing.Size(782, 242)
        Me.tlpItemGRid.TabIndex = 97
        '
        'DGVItem
        '
        Me.DGVItem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVItem.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVItem.Location = New System.Drawing.Point(3, 3)
        Me.DGVItem.Name = "DGVItem"
        Me.DGVItem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.DGVItem.ShowEditingIcon = False
        Me.DGVItem.Size = New System.Drawing.Size(551, 236)
        Me.DGVItem.TabIndex = 52
        Me.DGVItem.TabStop = False
        '
        'dgvItemMaster
        '
        Me.dgvItemMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItemMaster.ColumnHeadersVisible = False
        Me.dgvItemMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemMaster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemMaster.Location = New System.Drawing.Point(557, 0)
        Me.dgvItemMaster.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvItemMaster.Name = "dgvItemMaster"
        Me.dgvItemMaster.RowHeadersVisible = False
        Me.dgvItemMaster.Size = New System.Drawing.Size(225, 242)
        Me.dgvItemMaster.TabIndex = 53
        '
        'flpItem1
        '
        Me.flpItem1.BackColor = System.Drawing.Color.Transparent
        Me.tlbgrid.SetColumnSpan(Me.flpItem1, 10)
        Me.flpItem1.Controls.Add(Me.tlpItemSearch)
        Me.flpItem1.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.flpItem1.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.flpItem1.Controls.Add(Me.tlpItemrate)
        Me.flpItem1.Controls.Add(Me.tlpFRee)
        Me.flpItem1.Controls.Add(Me.tlprateDiscPer)
        Me.flpItem1.Controls.Add(Me.tlpItemDiscPer)
        Me.flpItem1.Controls.Add(Me.tlpItemDiscAmt)
        Me.flpItem1.Controls.Add(Me.tlpNetAmt)
        Me.flpItem1.Controls.Add(Me.flpItem2)
        Me.flpItem1.Controls.Add(Me.tlpTaxPer)
        Me.flpItem1.Controls.Add(Me.tlpSerialNo)
        Me.flpItem1.Controls.Add(Me.tlpTaxInclusive)
        Me.flpItem1.Controls.Add(Me.tlpBtnFill)
        Me.flpItem1.Controls.Add(Me.txtSrate3)
        Me.flpItem1.Controls.Add(Me.txtSrate2)
        Me.flpItem1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpItem1.Location = New System.Drawing.Point(3, 3)
        Me.flpItem1.Name = "flpItem1"
        Me.tlbgrid.SetRowSpan(Me.flpItem1, 2)
        Me.flpItem1.Size = New System.Drawing.Size(1009, 99)
        Me.flpItem1.TabIndex = 98
        '
        'tlpItemSearch
        '
        Me.tlpItemSearch.ColumnCount = 1
        Me.tlpItemSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemSearch.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.tlpItemSearch.Controls.Add(Me.txtSearch, 0, 1)
        Me.tlpItemSearch.Location = New System.Drawing.Point(0, 0)
        Me.tlpItemSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpItemSearch.Name = "tlpItemSearch"
        Me.tlpItemSearch.RowCount = 2
        Me.tlpItemSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemSearch.Size = New System.Drawing.Size(266, 50)
        Me.tlpItemSearch.TabIndex = 63
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(260, 20)
        Me.LabelDCS3.TabIndex = 64
        Me.LabelDCS3.Text = "Item Search [F9]"
        '
        'txtSearch
        '
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Location = New System.Drawing.Point(3, 22)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(260, cNonTaxable)
        Me.txtSearch.TabIndex = 65
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 1
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblQoh, 0, 1)
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(266, 0)
        Me.TableLayoutPanelDCS4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 2
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(79, 50)
        Me.TableLayoutPanelDCS4.TabIndex = 66
        '
        'lblQoh
        '
        Me.lblQoh.AutoSize = True
        Me.lblQoh.BackColor = System.Drawing.Color.Black
        Me.lblQoh.DisableRightButtonSwap = False
        Me.lblQoh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQoh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblQoh.Location = New System.Drawing.Point(4, cNetAmount)
        Me.lblQoh.Margin = New System.Windows.Forms.Padding(4)
        Me.lblQoh.Name = "lblQoh"
        Me.lblQoh.SecondaryText = Nothing
        Me.lblQoh.Size = New System.Drawing.Size(71, 22)
        Me.lblQoh.TabIndex = 67
        Me.lblQoh.Text = "0"
        Me.lblQoh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 1
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.txtQty, 0, 1)
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(345, 0)
        Me.TableLayoutPanelDCS5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 2
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(92, 50)
        Me.TableLayoutPanelDCS5.TabIndex = 68
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(86, 20)
        Me.LabelDCS1.TabIndex = 69
        Me.LabelDCS1.Text = "Quantity"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtQty
        '
        Me.txtQty.Datatype = CType(2, DCSCustomControls.TextBoxDCS.mDatatype)
        Me.txtQty.DecimalPlaces = 3
        Me.txtQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQty.FocusBackColor = System.Drawing.Color.White
        Me.txtQty.FocusForeColor = System.Drawing.Color.Black
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQty.ForeColor = System.Drawing.Color.Silver
        Me.txtQty.InlineText = "Qty"
        Me.txtQty.IsNegativeAllowed = True
        Me.txtQty.Location = New System.Drawing.Point(3, 22)
        Me.txtQty.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtQty.MaxLength = 15
        Me.txtQty.MaxLines = 0.0R
        Me.txtQty.MaxValue = 0.0R
        Me.txtQty.MinValue = 0.0R
        Me.txtQty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.ShowSearchButton = False
        Me.txtQty.Size = New System.Drawing.Size(86, cCCessPer)
        Me.txtQty.SuppressNavigation = False
        Me.txtQty.TabIndex = 70
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NumberFormat
        '
        'tlpItemrate
        '
        Me.tlpItemrate.ColumnCount = 1
        Me.tlpItemrate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemrate.Controls.Add(Me.LabelDCS2, 0, 0)
        Me.tlpItemrate.Controls.Add(Me.txtrate, 0, 1)
        Me.tlpItemrate.Location = New System.Drawing.Point(437, 0)
        Me.tlpItemrate.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpItemrate.Name = "tlpItemrate"
        Me.tlpItemrate.RowCount = 2
        Me.tlpItemrate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemrate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemrate.Size = New System.Drawing.Size(77, 50)
        Me.tlpItemrate.TabIndex = 71
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(71, 20)
        Me.LabelDCS2.TabIndex = 72
        Me.LabelDCS2.Text = "Rate"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtrate
        '
        Me.txtrate.Datatype = CType(1, DCSCustomControls.TextBoxDCS.mDatatype)
        Me.txtrate.DecimalPlaces = 0
        Me.txtrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtrate.FocusBackColor = System.Drawing.Color.White
        Me.txtrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtrate.ForeColor = System.Drawing.Color.Silver
        Me.txtrate.InlineText = Nothing
        Me.txtrate.IsNegativeAllowed = False
        Me.txtrate.Location = New System.Drawing.Point(3, 22)
        Me.txtrate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtrate.MaxLines = 0.0R
        Me.txtrate.MaxValue = 0.0R
        Me.txtrate.MinValue = 0.0R
        Me.txtrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtrate.Name = "txtrate"
        Me.txtrate.ShowSearchButton = False
        Me.txtrate.Size = New System.Drawing.Size(71, cCCessPer)
        Me.txtrate.SuppressNavigation = True
        Me.txtrate.TabIndex = 73
        Me.txtrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NumberFormat
        '
        'tlpFRee
        '
        Me.tlpFRee.ColumnCount = 1
        Me.tlpFRee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFRee.Controls.Add(Me.txtFree, 0, 1)
        Me.tlpFRee.Controls.Add(Me.LabelDCS24, 0, 0)
        Me.tlpFRee.Location = New System.Drawing.Point(514, 0)
        Me.tlpFRee.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpFRee.Name = "tlpFRee"
        Me.tlpFRee.RowCount = 2
        Me.tlpFRee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFRee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFRee.Size = New System.Drawing.Size(87, 50)
        Me.tlpFRee.TabIndex = 74
        '
        'txtFree
        '
        Me.txtFree.Datatype = CType(2, DCSCustomControls.TextBoxDCS.mDatatype)
        Me.txtFree.DecimalPlaces = 3
        Me.txtFree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFree.FocusBackColor = System.Drawing.Color.White
        Me.txtFree.FocusForeColor = System.Drawing.Color.Black
        Me.txtFree.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtFree.ForeColor = System.Drawing.Color.Silver
        Me.txtFree.InlineText = "Free Qty"
        Me.txtFree.IsNegativeAllowed = False
        Me.txtFree.Location = New System.Drawing.Point(3, 22)
        Me.txtFree.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFree.MaxLines = 0.0R
        Me.txtFree.MaxValue = 0.0R
        Me.txtFree.MinValue = 0.0R
        Me.txtFree.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFree.Name = "txtFree"
        Me.txtFree.ShowSearchButton = False
        Me.txtFree.Size = New System.Drawing.Size(81, cCCessPer)
        Me.txtFree.SuppressNavigation = False
        Me.txtFree.TabIndex = 76
        Me.txtFree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFree.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NumberFormat
        '
        'LabelDCS24
        '
        Me.LabelDCS24.AutoSize = True
        Me.LabelDCS24.DisableRightButtonSwap = False
        Me.LabelDCS24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS24.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS24.Name = "LabelDCS24"
        Me.LabelDCS24.SecondaryText = Nothing
        Me.LabelDCS24.Size = New System.Drawing.Size(81, 20)
        Me.LabelDCS24.TabIndex = 75
        Me.LabelDCS24.Text = "Free"
        '
        'tlprateDiscPer
        '
        Me.tlprateDiscPer.ColumnCount = 1
        Me.tlprateDiscPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlprateDiscPer.Controls.Add(Me.txtRateDiscPer, 0, 1)
        Me.tlprateDiscPer.Controls.Add(Me.LabelDCS25, 0, 0)
        Me.tlprateDiscPer.Location = New System.Drawing.Point(601, 0)
        Me.tlprateDiscPer.Margin = New System.Windows.Forms.Padding(0)
        Me.tlprateDiscPer.Name = "tlprateDiscPer"
        Me.tlprateDiscPer.RowCount = 2
        Me.tlprateDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlprateDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlprateDiscPer.Size = New System.Drawing.Size(87, 50)
        Me.tlprateDiscPer.TabIndex = 77
        '
        'txtRateDiscPer
        '
        Me.txtRateDiscPer.Datatype = CType(2, DCSCustomControls.TextBoxDCS.mDatatype)
        Me.txtRateDiscPer.DecimalPlaces = 3
        Me.txtRateDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRateDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtRateDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtRateDiscPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRateDiscPer.ForeColor = System.Drawing.Color.Silver
        Me.txtRateDiscPer.InlineText = "Rate Discount%"
        Me.txtRateDiscPer.IsNegativeAllowed = False
        Me.txtRateDiscPer.Location = New System.Drawing.Point(3, 22)
        Me.txtRateDiscPer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRateDiscPer.MaxLines = 0.0R
        Me.txtRateDiscPer.MaxValue = 100.0R
        Me.txtRateDiscPer.MinValue = 0.0R
        Me.txtRateDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRateDiscPer.Name = "txtRateDiscPer"
        Me.txtRateDiscPer.ShowSearchButton = False
        Me.txtRateDiscPer.Size = New System.Drawing.Size(81, cCCessPer)
        Me.txtRateDiscPer.SuppressNavigation = False
        Me.txtRateDiscPer.TabIndex = 79
        Me.txtRateDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRateDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NumberFormat
        '
        'LabelDCS25
        '
        Me.LabelDCS25.AutoSize = True
        Me.LabelDCS25.DisableRightButtonSwap = False
        Me.LabelDCS25.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS25.Name = "LabelDCS25"
        Me.LabelDCS25.SecondaryText = Nothing
        Me.LabelDCS25.Size = New System.Drawing.Size(75, 20)
        Me.LabelDCS25.TabIndex = 78
        Me.LabelDCS25.Text = "RateDisc%"
        '
        'tlpItemDiscPer
        '
        Me.tlpItemDiscPer.ColumnCount = 1
        Me.tlpItemDiscPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemDiscPer.Controls.Add(Me.lblItemDiscPer, 0, 0)
        Me.tlpItemDiscPer.Controls.Add(Me.txtItemDiscPer, 0, 1)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
