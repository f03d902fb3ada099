Partial Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInwardtransaction))
        Me.tlpmaintable = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlbgrid = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpItemGRid = New System.Windows.Forms.TableLayoutPanel()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.dgvCalculation = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVItem = New System.Windows.Forms.DataGridView()
        Me.dgvItemMaster = New System.Windows.Forms.DataGridView()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnHold = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.tlpDiscPer = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpNarration = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblNarration = New DCSCustomControls.LabelDCS()
        Me.txtNarration = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS11 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblDiscountPer = New DCSCustomControls.LabelDCS()
        Me.txtDiscper = New DCSCustomControls.TextBoxDCS()
        Me.tlpDiscAmount = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblDiscountAmount = New DCSCustomControls.LabelDCS()
        Me.txtDiscAmount = New DCSCustomControls.TextBoxDCS()
        Me.GrpLedger = New DCSCustomControls.TableLayoutPanelDCS()
        Me.CmbLedger = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS43 = New DCSCustomControls.LabelDCS()
        Me.tlpRoundOff = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblRoundOff = New DCSCustomControls.LabelDCS()
        Me.txtRoundOff = New DCSCustomControls.TextBoxDCS()
        Me.tlpOtherExpense = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblOtherexpense = New DCSCustomControls.LabelDCS()
        Me.txtOtherExpense = New DCSCustomControls.TextBoxDCS()
        Me.tlpCashDiscount = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtCashDiscount = New DCSCustomControls.TextBoxDCS()
        Me.lblcashDiscount = New DCSCustomControls.LabelDCS()
        Me.flpItem2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpItemSearch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblQoh = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS13 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbUnit = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.tlpBatch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cboBatch = New DCSCustomControls.ComboBoxDCS()
        Me.lblBatch = New DCSCustomControls.LabelDCS()
        Me.tlpExpiry = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dtpexpiry = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.tlpMRP = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtMRP = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.tlpPrate = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtrate = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.tlpQty = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtQty = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.tlpFree = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtFree = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.tlpRateDisc = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtRateDiscPer = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS26 = New DCSCustomControls.LabelDCS()
        Me.tlpItemDiscPer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtItemDiscPer = New DCSCustomControls.TextBoxDCS()
        Me.lblItemDiscPer = New DCSCustomControls.LabelDCS()
        Me.tlpItemDiscAmt = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtItemDiscAmount = New DCSCustomControls.TextBoxDCS()
        Me.lblItemDiscAmount = New DCSCustomControls.LabelDCS()
        Me.tlpSrate1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSrate1 = New DCSCustomControls.TextBoxDCS()
        Me.lblSRate1 = New DCSCustomControls.LabelDCS()
        Me.txtSrate1Per = New DCSCustomControls.TextBoxDCS()
        Me.tlpSrate2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSrate2 = New DCSCustomControls.TextBoxDCS()
        Me.lblSRate2 = New DCSCustomControls.LabelDCS()
        Me.txtSrate2Per = New DCSCustomControls.TextBoxDCS()
        Me.tlpSrate3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSrate3 = New DCSCustomControls.TextBoxDCS()
        Me.lblSRate3 = New DCSCustomControls.LabelDCS()
        Me.txtSrate3Per = New DCSCustomControls.TextBoxDCS()
        Me.tlpSrate4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSrate4 = New DCSCustomControls.TextBoxDCS()
        Me.lblSRate4 = New DCSCustomControls.LabelDCS()
        Me.txtSrate4Per = New DCSCustomControls.TextBoxDCS()
        Me.tlpSrate5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSrate5 = New DCSCustomControls.TextBoxDCS()
        Me.lblSRate5 = New DCSCustomControls.LabelDCS()
        Me.txtSrate5Per = New DCSCustomControls.TextBoxDCS()
        Me.tlpTaxPer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtTaxPer = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS27 = New DCSCustomControls.LabelDCS()
        Me.tlpTaxInclusive = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cboTaxInclusive = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS28 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS21 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS30 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.txtNetAmount = New DCSCustomControls.LabelDCS()
        Me.tlpBatchMode = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblbatchMode = New DCSCustomControls.LabelDCS()
        Me.tlpItemName = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtItemName = New DCSCustomControls.LabelDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.flpTopPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS44 = New DCSCustomControls.LabelDCS()
        Me.txtvchnoPrefix = New DCSCustomControls.TextBoxDCS()
        Me.tlpVchNoauto = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label9 = New DCSCustomControls.LabelDCS()
        Me.txtVchNo = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS10Inv = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label10 = New DCSCustomControls.LabelDCS()
        Me.dtpVchDate = New DCSCustomControls.DateTimePickerDCS()
        Me.TableLayoutPanelDCS12InvBs = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS40 = New DCSCustomControls.LabelDCS()
        Me.bsDatePicker1 = New BSDateLibrary.BsDatePicker()
        Me.tlpMOP = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbMOP = New DCSCustomControls.ComboBoxDCS()
        Me.Label14 = New DCSCustomControls.LabelDCS()
        Me.tlpRefNo = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtRefNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpCostCentre = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblCostcentre = New DCSCustomControls.LabelDCS()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.tlpEffectiveDate = New DCSCustomControls.TableLayoutPanelDCS()
        Me.DtpAccountsEffectiveDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEffectivedate = New DCSCustomControls.LabelDCS()
        Me.tlpEffectiveDateBs = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS41 = New DCSCustomControls.LabelDCS()
        Me.DtpAccountsEffectiveDateBS = New BSDateLibrary.BsDatePicker()
        Me.tlpStockEffectiveDate = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dtpStockEffectiveDate = New System.Windows.Forms.DateTimePicker()
        Me.lblStockEffectivedate = New DCSCustomControls.LabelDCS()
        Me.tlpStockEffectiveDateBs = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS42 = New DCSCustomControls.LabelDCS()
        Me.dtpStockEffectiveDateBS = New BSDateLibrary.BsDatePicker()
        Me.tlpTaxMode = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblTaxmode = New DCSCustomControls.LabelDCS()
        Me.cmbTaxMode = New DCSCustomControls.ComboBoxDCS()
        Me.tlpStaff = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label13 = New DCSCustomControls.LabelDCS()
        Me.cmbStaff = New DCSCustomControls.ComboBoxDCS()
        Me.tlpParty = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.btnExtra = New System.Windows.Forms.Button()
        Me.btnPartyEdit = New System.Windows.Forms.Button()
        Me.btnPartyNew = New System.Windows.Forms.Button()
        Me.txtpartySearch = New System.Windows.Forms.TextBox()
        Me.lblLedgerBalance = New DCSCustomControls.LabelDCS()
        Me.tlpMobileNo = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.tlpTaxRegnNo = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtGSTNo = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.tlpStateCode = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LBLsTATE = New DCSCustomControls.LabelDCS()
        Me.cmbStateCode = New DCSCustomControls.ComboBoxDCS()
        Me.tlpBillType = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBillType = New DCSCustomControls.LabelDCS()
        Me.cmbBillType = New DCSCustomControls.ComboBoxDCS()
        Me.chkInTransit = New System.Windows.Forms.CheckBox()
        Me.chkApplyFloodCess = New System.Windows.Forms.CheckBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btngrid = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.panelsearch = New System.Windows.Forms.Panel()
        Me.tlpitem = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.btnBatchCreate = New System.Windows.Forms.Button()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.BTNrEFRESHsUBWINDOW = New System.Windows.Forms.Button()
        Me.btnPrintbarCode = New System.Windows.Forms.Button()
        Me.lblVirtuaSearch = New System.Windows.Forms.Label()
        Me.dgvSubMenu = New System.Windows.Forms.DataGridView()
        Me.tlpQOH = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS39 = New DCSCustomControls.LabelDCS()
        Me.lblQty = New DCSCustomControls.LabelDCS()
        Me.lblSelected = New DCSCustomControls.LabelDCS()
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
        Me.txtSearchVchNo = New DCSCustomControls.TextBoxDCS()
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
        Me.tabRates = New System.Windows.Forms.TabControl()
        Me.Profit = New System.Windows.Forms.TabPage()
        Me.tlpItemProfit = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtItemCostValueWithTax = New DCSCustomControls.LabelDCS()
        Me.LabelDCS33 = New DCSCustomControls.LabelDCS()
        Me.txtprofitPercentage = New DCSCustomControls.LabelDCS()
        Me.txtprofitAmount = New DCSCustomControls.LabelDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.txtItemCostValue = New DCSCustomControls.LabelDCS()
        Me.txtItemSaleValue = New DCSCustomControls.LabelDCS()
        Me.LabelDCS35 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS37 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS36 = New DCSCustomControls.LabelDCS()
        Me.txtItemSaleValueWithTax = New DCSCustomControls.LabelDCS()
        Me.txtprofitAmountWithTax = New DCSCustomControls.LabelDCS()
        Me.txtprofitPercentageWithtax = New DCSCustomControls.LabelDCS()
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
        Me.lblItemratesCaption = New DCSCustomControls.LabelDCS()
        Me.btnCloseprofitPanel = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelExtraDetails = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtDespatchDetail = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.txtDeliveryDetail = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.txtTermsofDelivery = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.btnCloseExtraBillDetails = New System.Windows.Forms.Button()
        Me.windowFrame = New System.Windows.Forms.TableLayoutPanel()
        Me.panelFrame = New System.Windows.Forms.TableLayoutPanel()
        Me.headingPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnLandingCost = New System.Windows.Forms.Button()
        Me.btnPrintSettings = New System.Windows.Forms.Button()
        Me.btnJsonExport = New System.Windows.Forms.Button()
        Me.btnJsonImport = New System.Windows.Forms.Button()
        Me.mecaption = New System.Windows.Forms.Label()
        Me.WindowClose = New System.Windows.Forms.Button()
        Me.panelExtraCharges = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS29 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS30 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS31 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS32 = New DCSCustomControls.LabelDCS()
        Me.txtCostAllocation = New DCSCustomControls.TextBoxDCS()
        Me.lblEcCharges = New DCSCustomControls.LabelDCS()
        Me.dgvExtraCharges = New System.Windows.Forms.DataGridView()
        Me.txtECtaxable = New DCSCustomControls.LabelDCS()
        Me.txtECtax = New DCSCustomControls.LabelDCS()
        Me.txtECtotal = New DCSCustomControls.LabelDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PanelRateCalc = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS34 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS38 = New DCSCustomControls.LabelDCS()
        Me.txtPvalueOfbox = New DCSCustomControls.TextBoxDCS()
        Me.txtSaleableQty = New DCSCustomControls.TextBoxDCS()
        Me.txtMyRate = New DCSCustomControls.LabelDCS()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tlpmaintable.SuspendLayout()
        Me.tlbgrid.SuspendLayout()
        Me.tlpItemGRid.SuspendLayout()
        CType(Me.dgvCalculation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItemMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.tlpDiscPer.SuspendLayout()
        Me.tlpNarration.SuspendLayout()
        Me.TableLayoutPanelDCS11.SuspendLayout()
        Me.tlpDiscAmount.SuspendLayout()
        Me.GrpLedger.SuspendLayout()
        Me.tlpRoundOff.SuspendLayout()
        Me.tlpOtherExpense.SuspendLayout()
        Me.tlpCashDiscount.SuspendLayout()
        Me.flpItem2.SuspendLayout()
        Me.tlpItemSearch.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TableLayoutPanelDCS13.SuspendLayout()
        Me.tlpBatch.SuspendLayout()
        Me.tlpExpiry.SuspendLayout()
        Me.tlpMRP.SuspendLayout()
        Me.tlpPrate.SuspendLayout()
        Me.tlpQty.SuspendLayout()
        Me.tlpFree.SuspendLayout()
        Me.tlpRateDisc.SuspendLayout()
        Me.tlpItemDiscPer.SuspendLayout()
        Me.tlpItemDiscAmt.SuspendLayout()
        Me.tlpSrate1.SuspendLayout()
        Me.tlpSrate2.SuspendLayout()
        Me.tlpSrate3.SuspendLayout()
        Me.tlpSrate4.SuspendLayout()
        Me.tlpSrate5.SuspendLayout()
        Me.tlpTaxPer.SuspendLayout()
        Me.tlpTaxInclusive.SuspendLayout()
        Me.TableLayoutPanelDCS21.SuspendLayout()
        Me.TableLayoutPanelDCS30.SuspendLayout()
        Me.tlpBatchMode.SuspendLayout()
        Me.tlpItemName.SuspendLayout()
        Me.flpTopPanel.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.tlpVchNoauto.SuspendLayout()
        Me.TableLayoutPanelDCS10Inv.SuspendLayout()
        Me.TableLayoutPanelDCS12InvBs.SuspendLayout()
        Me.tlpMOP.SuspendLayout()
        Me.tlpRefNo.SuspendLayout()
        Me.tlpCostCentre.SuspendLayout()
        Me.tlpEffectiveDate.SuspendLayout()
        Me.tlpEffectiveDateBs.SuspendLayout()
        Me.tlpStockEffectiveDate.SuspendLayout()
        Me.tlpStockEffectiveDateBs.SuspendLayout()
        Me.tlpTaxMode.SuspendLayout()
        Me.tlpStaff.SuspendLayout()
        Me.tlpParty.SuspendLayout()
        Me.tlpMobileNo.SuspendLayout()
        Me.tlpTaxRegnNo.SuspendLayout()
        Me.tlpStateCode.SuspendLayout()
        Me.tlpBillType.SuspendLayout()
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
        Me.windowFrame.SuspendLayout()
        Me.panelFrame.SuspendLayout()
        Me.headingPanel.SuspendLayout()
        Me.panelExtraCharges.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        CType(Me.dgvExtraCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRateCalc.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpmaintable
        '
        Me.tlpmaintable.ColumnCount = 2
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 225.0!))
        Me.tlpmaintable.Controls.Add(Me.tlbgrid, 0, 1)
        Me.tlpmaintable.Controls.Add(Me.flpTopPanel, 0, 0)
        Me.tlpmaintable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpmaintable.Location = New System.Drawing.Point(5, cSGST)
        Me.tlpmaintable.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpmaintable.Name = "tlpmaintable"
        Me.tlpmaintable.RowCount = 3
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpmaintable.Size = New System.Drawing.Size(1020, 564)
        Me.tlpmaintable.TabIndex = 1
        '
        'tlbgrid
        '
        Me.tlbgrid.ColumnCount = 9
        Me.tlpmaintable.SetColumnSpan(Me.tlbgrid, 2)
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 220.0!))
        Me.tlbgrid.Controls.Add(Me.tlpItemGRid, 0, 1)
        Me.tlbgrid.Controls.Add(Me.FlowLayoutPanel1, 8, 2)
        Me.tlbgrid.Controls.Add(Me.tlpDiscPer, 0, 2)
        Me.tlbgrid.Controls.Add(Me.flpItem2, 0, 0)
        Me.tlbgrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlbgrid.Location = New System.Drawing.Point(3, 136)
        Me.tlbgrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlbgrid.Name = "tlbgrid"
        Me.tlbgrid.RowCount = 3
        Me.tlpmaintable.SetRowSpan(Me.tlbgrid, 2)
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.tlbgrid.Size = New System.Drawing.Size(1014, 424)
        Me.tlbgrid.TabIndex = 0
        '
        'tlpItemGRid
        '
        Me.tlpItemGRid.ColumnCount = 3
        Me.tlbgrid.SetColumnSpan(Me.tlpItemGRid, 9)
        Me.tlpItemGRid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemGRid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 163.0!))
        Me.tlpItemGRid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlpItemGRid.Controls.Add(Me.lblBalance, 2, 1)
        Me.tlpItemGRid.Controls.Add(Me.dgvCalculation, 2, 0)
        Me.tlpItemGRid.Controls.Add(Me.DGVItem, 0, 0)
        Me.tlpItemGRid.Controls.Add(Me.dgvItemMaster, 1, 0)
        Me.tlpItemGRid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpItemGRid.Location = New System.Drawing.Point(3, 113)
        Me.tlpItemGRid.Name = "tlpItemGRid"
        Me.tlpItemGRid.RowCount = 2
        Me.tlpItemGRid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemGRid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpItemGRid.Size = New System.Drawing.Size(1008, 255)
        Me.tlpItemGRid.TabIndex = 97
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Black
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(804, 221)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(198, cCGST)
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
        Me.dgvCalculation.Location = New System.Drawing.Point(804, 4)
        Me.dgvCalculation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvCalculation.MultiSelect = False
        Me.dgvCalculation.Name = "dgvCalculation"
        Me.dgvCalculation.ReadOnly = True
        Me.dgvCalculation.RowHeadersVisible = False
        Me.dgvCalculation.RowHeadersWidth = cBatchMode
        Me.dgvCalculation.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCalculation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCalculation.Size = New System.Drawing.Size(201, 213)
        Me.dgvCalculation.TabIndex = 77
        Me.dgvCalculation.TabStop = False
        '
        'Description
        '
        Me.Description.HeaderText = "Column1"
        Me.Description.MinimumWidth = 6
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 125
        '
        'value
        '
        Me.value.HeaderText = "Column1"
        Me.value.MinimumWidth = 6
        Me.value.Name = "value"
        Me.value.ReadOnly = True
        Me.value.Width = 125
        '
        'DGVItem
        '
        Me.DGVItem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVItem.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVItem.Location = New System.Drawing.Point(3, 4)
        Me.DGVItem.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DGVItem.Name = "DGVItem"
        Me.DGVItem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.DGVItem.RowHeadersWidth = cBatchMode
        Me.tlpItemGRid.SetRowSpan(Me.DGVItem, 2)
        Me.DGVItem.ShowEditingIcon = False
        Me.DGVItem.Size = New System.Drawing.Size(632, 247)
        Me.DGVItem.TabIndex = 52
        Me.DGVItem.TabStop = False
        '
        'dgvItemMaster
        '
        Me.dgvItemMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItemMaster.ColumnHeadersVisible = False
        Me.dgvItemMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemMaster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemMaster.Location = New System.Drawing.Point(641, 3)
        Me.dgvItemMaster.Name = "dgvItemMaster"
        Me.dgvItemMaster.RowHeadersVisible = False
        Me.dgvItemMaster.RowHeadersWidth = cBatchMode
        Me.tlpItemGRid.SetRowSpan(Me.dgvItemMaster, 2)
        Me.dgvItemMaster.Size = New System.Drawing.Size(157, 249)
        Me.dgvItemMaster.TabIndex = 53
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnHold)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPrint)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(797, 374)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(214, cAgentCommPer)
        Me.FlowLayoutPanel1.TabIndex = 112
        '
        'btnHold
        '
        Me.btnHold.FlatAppearance.BorderSize = 0
        Me.btnHold.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHold.Image = CType(resources.GetObject("btnHold.Image"), System.Drawing.Image)
        Me.btnHold.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHold.Location = New System.Drawing.Point(3, 4)
        Me.btnHold.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnHold.Name = "btnHold"
        Me.btnHold.Size = New System.Drawing.Size(104, cCGST)
        Me.btnHold.TabIndex = cNetAmount
        Me.btnHold.Text = "Hold"
        Me.btnHold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHold.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(113, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, cCGST)
        Me.btnSave.TabIndex = cCGST
        Me.btnSave.Text = "Save F5"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(3, cStockMRP)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, cCGST)
        Me.btnPrint.TabIndex = cCCessPer
        Me.btnPrint.Text = "Print F6"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'tlpDiscPer
        '
        Me.tlbgrid.SetColumnSpan(Me.tlpDiscPer, 8)
        Me.tlpDiscPer.Controls.Add(Me.tlpNarration)
        Me.tlpDiscPer.Controls.Add(Me.TableLayoutPanelDCS11)
        Me.tlpDiscPer.Controls.Add(Me.tlpDiscAmount)
        Me.tlpDiscPer.Controls.Add(Me.GrpLedger)
        Me.tlpDiscPer.Controls.Add(Me.tlpRoundOff)
        Me.tlpDiscPer.Controls.Add(Me.tlpOtherExpense)
        Me.tlpDiscPer.Controls.Add(Me.tlpCashDiscount)
        Me.tlpDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDiscPer.Location = New System.Drawing.Point(0, 371)
        Me.tlpDiscPer.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpDiscPer.Name = "tlpDiscPer"
        Me.tlpDiscPer.Size = New System.Drawing.Size(794, 53)
        Me.tlpDiscPer.TabIndex = 113
        '
        'tlpNarration
        '
        Me.tlpNarration.ColumnCount = 1
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNarration.Controls.Add(Me.lblNarration, 0, 0)
        Me.tlpNarration.Controls.Add(Me.txtNarration, 0, 1)
        Me.tlpNarration.Location = New System.Drawing.Point(1, 1)
        Me.tlpNarration.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpNarration.Name = "tlpNarration"
        Me.tlpNarration.RowCount = 2
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNarration.Size = New System.Drawing.Size(216, cBatchMode)
        Me.tlpNarration.TabIndex = 0
        '
        'lblNarration
        '
        Me.lblNarration.AutoSize = True
        Me.lblNarration.DisableRightButtonSwap = False
        Me.lblNarration.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNarration.Location = New System.Drawing.Point(3, 0)
        Me.lblNarration.Name = "lblNarration"
        Me.lblNarration.SecondaryText = Nothing
        Me.lblNarration.Size = New System.Drawing.Size(210, 20)
        Me.lblNarration.TabIndex = 0
        Me.lblNarration.Text = "Narration:"
        '
        'txtNarration
        '
        Me.txtNarration.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtNarration.DecimalPlaces = 0
        Me.txtNarration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNarration.FocusBackColor = System.Drawing.Color.White
        Me.txtNarration.FocusForeColor = System.Drawing.Color.Black
        Me.txtNarration.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtNarration.InlineText = "User Narration"
        Me.txtNarration.IsNegativeAllowed = False
        Me.txtNarration.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtNarration.MaxLength = 500
        Me.txtNarration.MaxLines = 0R
        Me.txtNarration.MaxValue = 0R
        Me.txtNarration.MinValue = 0R
        Me.txtNarration.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.ShowSearchButton = False
        Me.txtNarration.Size = New System.Drawing.Size(210, ctaxPer)
        Me.txtNarration.SuppressNavigation = False
        Me.txtNarration.TabIndex = ctax
        Me.txtNarration.Text = " "
        Me.txtNarration.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Left
        '
        'TableLayoutPanelDCS11
        '
        Me.TableLayoutPanelDCS11.ColumnCount = 1
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS11.Controls.Add(Me.lblDiscountPer, 0, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.txtDiscper, 0, 1)
        Me.TableLayoutPanelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS11.Location = New System.Drawing.Point(219, 1)
        Me.TableLayoutPanelDCS11.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanelDCS11.Name = "TableLayoutPanelDCS11"
        Me.TableLayoutPanelDCS11.RowCount = 3
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS11.Size = New System.Drawing.Size(58, cBatchMode)
        Me.TableLayoutPanelDCS11.TabIndex = 1
        '
        'lblDiscountPer
        '
        Me.lblDiscountPer.AutoSize = True
        Me.lblDiscountPer.DisableRightButtonSwap = False
        Me.lblDiscountPer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDiscountPer.Location = New System.Drawing.Point(3, 0)
        Me.lblDiscountPer.Name = "lblDiscountPer"
        Me.lblDiscountPer.SecondaryText = Nothing
        Me.lblDiscountPer.Size = New System.Drawing.Size(52, 20)
        Me.lblDiscountPer.TabIndex = cIGST
        Me.lblDiscountPer.Text = "Disc %"
        '
        'txtDiscper
        '
        Me.txtDiscper.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[Double]
        Me.txtDiscper.DecimalPlaces = 4
        Me.txtDiscper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscper.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscper.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscper.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscper.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscper.InlineText = "Inv Disc Percentage"
        Me.txtDiscper.IsNegativeAllowed = False
        Me.txtDiscper.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtDiscper.MaxLength = 15
        Me.txtDiscper.MaxLines = 0R
        Me.txtDiscper.MaxValue = 100R
        Me.txtDiscper.MinValue = 0R
        Me.txtDiscper.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscper.Name = "txtDiscper"
        Me.txtDiscper.ShowSearchButton = False
        Me.txtDiscper.Size = New System.Drawing.Size(52, ctaxPer)
        Me.txtDiscper.SuppressNavigation = False
        Me.txtDiscper.TabIndex = cSGST
        Me.txtDiscper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscper.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Left
        '
        'tlpDiscAmount
        '
        Me.tlpDiscAmount.ColumnCount = 1
        Me.tlpDiscAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDiscAmount.Controls.Add(Me.lblDiscountAmount, 0, 0)
        Me.tlpDiscAmount.Controls.Add(Me.txtDiscAmount, 0, 1)
        Me.tlpDiscAmount.Location = New System.Drawing.Point(279, 1)
        Me.tlpDiscAmount.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpDiscAmount.Name = "tlpDiscAmount"
        Me.tlpDiscAmount.RowCount = 3
        Me.tlpDiscAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscAmount.Size = New System.Drawing.Size(108, cStockMRP)
        Me.tlpDiscAmount.TabIndex = 2
        '
        'lblDiscountAmount
        '
        Me.lblDiscountAmount.AutoSize = True
        Me.lblDiscountAmount.DisableRightButtonSwap = False
        Me.lblDiscountAmount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDiscountAmount.Location = New System.Drawing.Point(3, 0)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.SecondaryText = Nothing
        Me.lblDiscountAmount.Size = New System.Drawing.Size(102, 20)
        Me.lblDiscountAmount.TabIndex = cCGST
        Me.lblDiscountAmount.Text = "Discount Amt"
        '
        'txtDiscAmount
        '
        Me.txtDiscAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[Double]
        Me.txtDiscAmount.DecimalPlaces = 4
        Me.txtDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscAmount.InlineText = "InvDiscAmount"
        Me.txtDiscAmount.IsNegativeAllowed = False
        Me.txtDiscAmount.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtDiscAmount.MaxLength = 15
        Me.txtDiscAmount.MaxLines = 0R
        Me.txtDiscAmount.MaxValue = 0R
        Me.txtDiscAmount.MinValue = 0R
        Me.txtDiscAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscAmount.Name = "txtDiscAmount"
        Me.txtDiscAmount.ShowSearchButton = False
        Me.txtDiscAmount.Size = New System.Drawing.Size(102, ctaxPer)
        Me.txtDiscAmount.SuppressNavigation = False
        Me.txtDiscAmount.TabIndex = cNetAmount
        Me.txtDiscAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Left
        '
        'GrpLedger
        '
        Me.GrpLedger.ColumnCount = 1
        Me.GrpLedger.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.GrpLedger.Controls.Add(Me.CmbLedger, 0, 1)
        Me.GrpLedger.Controls.Add(Me.LabelDCS43, 0, 0)
        Me.GrpLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpLedger.Location = New System.Drawing.Point(389, 1)
        Me.GrpLedger.Margin = New System.Windows.Forms.Padding(1)
        Me.GrpLedger.Name = "GrpLedger"
        Me.GrpLedger.RowCount = 2
        Me.GrpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.GrpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.GrpLedger.Size = New System.Drawing.Size(164, cBatchMode)
        Me.GrpLedger.TabIndex = cCCessPer
        Me.GrpLedger.Visible = False
        '
        'CmbLedger
        '
        Me.CmbLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLedger.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CmbLedger.FocusBackColor = System.Drawing.Color.White
        Me.CmbLedger.FocusForeColor = System.Drawing.Color.Black
        Me.CmbLedger.FormattingEnabled = True
        Me.CmbLedger.ItemHeight = cSRate2
        Me.CmbLedger.Location = New System.Drawing.Point(0, 20)
        Me.CmbLedger.Margin = New System.Windows.Forms.Padding(0)
        Me.CmbLedger.Name = "CmbLedger"
        Me.CmbLedger.Size = New System.Drawing.Size(164, ctaxable)
        Me.CmbLedger.StrictItemSelect = True
        Me.CmbLedger.SuppressNavigation = False
        Me.CmbLedger.TabIndex = cPrate
        Me.CmbLedger.Visible = False
        '
        'LabelDCS43
        '
        Me.LabelDCS43.AutoSize = True
        Me.LabelDCS43.DisableRightButtonSwap = False
        Me.LabelDCS43.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS43.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS43.Name = "LabelDCS43"
        Me.LabelDCS43.SecondaryText = Nothing
        Me.LabelDCS43.Size = New System.Drawing.Size(158, 20)
        Me.LabelDCS43.TabIndex = cCGST
        Me.LabelDCS43.Text = "Ledger"
        '
        'tlpRoundOff
        '
        Me.tlpRoundOff.ColumnCount = 1
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
