Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mainPanel = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlbgrid = New DCSCustomControls.TableLayoutPanelDCS()
        Me.SubPanel = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnF12 = New System.Windows.Forms.Button()
        Me.lblPartyDetails = New DCSCustomControls.LabelDCS()
        Me.txtpartySearch = New System.Windows.Forms.TextBox()
        Me.lblMobile = New DCSCustomControls.LabelDCS()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.btnPartyCreation = New System.Windows.Forms.Button()
        Me.btnCustomerProfile = New System.Windows.Forms.Button()
        Me.flpBottom = New System.Windows.Forms.FlowLayoutPanel()
        Me.GrpLedger = New System.Windows.Forms.GroupBox()
        Me.CmbLedger = New DCSCustomControls.ComboBoxDCS()
        Me.tlpNarration = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtNarration = New DCSCustomControls.TextBoxDCS()
        Me.lblNarration = New DCSCustomControls.LabelDCS()
        Me.tlpDiscPer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblDiscountPer = New DCSCustomControls.LabelDCS()
        Me.txtDiscper = New DCSCustomControls.TextBoxDCS()
        Me.tlpDiscAmt = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblDiscountAmount = New DCSCustomControls.LabelDCS()
        Me.txtDiscAmount = New DCSCustomControls.TextBoxDCS()
        Me.tlpOtherExp = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblOtherexpense = New DCSCustomControls.LabelDCS()
        Me.txtOtherExpense = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.txtTQTY = New DCSCustomControls.TextBoxDCS()
        Me.tlpCAshDiscount = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblcashDiscount = New DCSCustomControls.LabelDCS()
        Me.txtCashDiscount = New DCSCustomControls.TextBoxDCS()
        Me.tlpRoundOff = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblRoundOff = New DCSCustomControls.LabelDCS()
        Me.txtRoundOff = New DCSCustomControls.TextBoxDCS()
        Me.tlpGiftVoucher = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtGiftVoucherNo = New DCSCustomControls.TextBoxDCS()
        Me.txtGvDiscount = New DCSCustomControls.LabelDCS()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.tlpTopRight = New DCSCustomControls.TableLayoutPanelDCS()
        Me.mecaption = New DCSCustomControls.LabelDCS()
        Me.tlpMOP = New DCSCustomControls.TableLayoutPanelDCS()
        Me.WindowClose = New System.Windows.Forms.Button()
        Me.dtpVchDate = New DCSCustomControls.DateTimePickerDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.txtvchnoPrefix = New DCSCustomControls.TextBoxDCS()
        Me.txtVchNo = New DCSCustomControls.TextBoxDCS()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblQoh = New System.Windows.Forms.Label()
        Me.lbltax = New DCSCustomControls.LabelDCS()
        Me.lbltaxable = New DCSCustomControls.LabelDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.Label2 = New DCSCustomControls.LabelDCS()
        Me.Label4 = New DCSCustomControls.LabelDCS()
        Me.Label5 = New DCSCustomControls.LabelDCS()
        Me.lblGross = New DCSCustomControls.LabelDCS()
        Me.lblNet = New DCSCustomControls.LabelDCS()
        Me.lblOffer = New DCSCustomControls.LabelDCS()
        Me.lblActiveSearh = New DCSCustomControls.LabelDCS()
        Me.flpMOP = New System.Windows.Forms.FlowLayoutPanel()
        Me.optCounter = New System.Windows.Forms.RadioButton()
        Me.OptCredit = New System.Windows.Forms.RadioButton()
        Me.optMixed = New System.Windows.Forms.RadioButton()
        Me.optCard = New System.Windows.Forms.RadioButton()
        Me.optCash = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpNumericPad = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dot = New DCSCustomControls.LabelDCS()
        Me.Clear = New DCSCustomControls.LabelDCS()
        Me.Zero = New DCSCustomControls.LabelDCS()
        Me.Nine = New DCSCustomControls.LabelDCS()
        Me.Eight = New DCSCustomControls.LabelDCS()
        Me.btnOSK = New System.Windows.Forms.PictureBox()
        Me.Seven = New DCSCustomControls.LabelDCS()
        Me.Six = New DCSCustomControls.LabelDCS()
        Me.Five = New DCSCustomControls.LabelDCS()
        Me.Four = New DCSCustomControls.LabelDCS()
        Me.Three = New DCSCustomControls.LabelDCS()
        Me.two = New DCSCustomControls.LabelDCS()
        Me.One = New DCSCustomControls.LabelDCS()
        Me.btnEnter = New DCSCustomControls.LabelDCS()
        Me.flpButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnrate = New System.Windows.Forms.RadioButton()
        Me.btnOffer = New System.Windows.Forms.Button()
        Me.btnDiscount = New System.Windows.Forms.RadioButton()
        Me.btnParty = New System.Windows.Forms.RadioButton()
        Me.btnMobile = New System.Windows.Forms.RadioButton()
        Me.BackSpace = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnItemSearch = New System.Windows.Forms.Button()
        Me.btnBatchCode = New System.Windows.Forms.RadioButton()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.tbpInvoice = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblPaymentMode = New DCSCustomControls.LabelDCS()
        Me.cmbMOP = New DCSCustomControls.ComboBoxDCS()
        Me.btngrid = New System.Windows.Forms.Button()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.txtItemName = New DCSCustomControls.LabelDCS()
        Me.txtRate = New DCSCustomControls.TextBoxDCS()
        Me.txtItemDiscPer = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtRateDiscPer = New DCSCustomControls.TextBoxDCS()
        Me.txtFree = New DCSCustomControls.TextBoxDCS()
        Me.txtSerialNo = New DCSCustomControls.TextBoxDCS()
        Me.txtInwords = New DCSCustomControls.LabelDCS()
        Me.txtNetAmount = New DCSCustomControls.LabelDCS()
        Me.txtRefNo = New DCSCustomControls.TextBoxDCS()
        Me.lblRefNo = New DCSCustomControls.LabelDCS()
        Me.lblInvoiceTime = New DCSCustomControls.LabelDCS()
        Me.dtpVchTime = New DCSCustomControls.DateTimePickerDCS()
        Me.lblEffectiveDate = New DCSCustomControls.LabelDCS()
        Me.DtpEffectiveDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbTaxMode = New DCSCustomControls.ComboBoxDCS()
        Me.lblBillType = New DCSCustomControls.LabelDCS()
        Me.cmbBillType = New DCSCustomControls.ComboBoxDCS()
        Me.lblCostcentre = New DCSCustomControls.LabelDCS()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.lblAgent = New DCSCustomControls.LabelDCS()
        Me.cmbagent = New DCSCustomControls.ComboBoxDCS()
        Me.lblTaxmode = New DCSCustomControls.LabelDCS()
        Me.TXTqTY = New DCSCustomControls.TextBoxDCS()
        Me.txtItemDiscAmount = New DCSCustomControls.TextBoxDCS()
        Me.txttaxper = New DCSCustomControls.TextBoxDCS()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.tbpcalculation = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvCalculation = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvItemMaster = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBalanceAfterReturn = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.btnHold = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblPriceList = New DCSCustomControls.LabelDCS()
        Me.cmbPriceList = New DCSCustomControls.ComboBoxDCS()
        Me.cmbStaff = New DCSCustomControls.ComboBoxDCS()
        Me.lblStaff = New DCSCustomControls.LabelDCS()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnprintSettings = New System.Windows.Forms.Button()
        Me.btnMyreport = New System.Windows.Forms.Button()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.btnReturn = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.panelpartyprofile = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtpartyName = New DCSCustomControls.TextBoxDCS()
        Me.txtpartyAddress = New DCSCustomControls.TextBoxDCS()
        Me.cmbStateCode = New DCSCustomControls.ComboBoxDCS()
        Me.txtEmail = New DCSCustomControls.TextBoxDCS()
        Me.lblPartyName = New DCSCustomControls.LabelDCS()
        Me.lblPartyAddress = New DCSCustomControls.LabelDCS()
        Me.lblState = New DCSCustomControls.LabelDCS()
        Me.lblEmail = New DCSCustomControls.LabelDCS()
        Me.lblGstNO = New DCSCustomControls.LabelDCS()
        Me.txtGSTNo = New DCSCustomControls.TextBoxDCS()
        Me.btnCloseParty = New System.Windows.Forms.Button()
        Me.btnPartyEdit = New System.Windows.Forms.Button()
        Me.lblCustomerPoints = New DCSCustomControls.LabelDCS()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtpartyoutstanding = New System.Windows.Forms.TextBox()
        Me.lblPartyCaption = New DCSCustomControls.LabelDCS()
        Me.panelsearch = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnRefreshSubWindow = New System.Windows.Forms.Button()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.txtSearchItem = New DCSCustomControls.TextBoxDCS()
        Me.cboSearchType = New System.Windows.Forms.ComboBox()
        Me.lblSelected = New DCSCustomControls.LabelDCS()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnBatchCreate = New System.Windows.Forms.Button()
        Me.btnCloseSearchpanel = New System.Windows.Forms.Button()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.dgvSubMenu1 = New System.Windows.Forms.DataGridView()
        Me.dgvSubMenu = New System.Windows.Forms.DataGridView()
        Me.batchDisplay = New DCSCustomControls.TableLayoutPanelDCS()
        Me.DGVBatch = New System.Windows.Forms.DataGridView()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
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
        Me.panelHold = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtOrderDetails = New DCSCustomControls.TextBoxDCS()
        Me.txtDeliveryNoteDetails = New DCSCustomControls.TextBoxDCS()
        Me.lblSearchVchtype = New DCSCustomControls.LabelDCS()
        Me.cmbVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.BtnAllShow = New System.Windows.Forms.RadioButton()
        Me.btnOKHold = New System.Windows.Forms.Button()
        Me.BtnCloseHold = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnNotesProcessing = New System.Windows.Forms.RadioButton()
        Me.btnOrder = New System.Windows.Forms.RadioButton()
        Me.btnQuotation = New System.Windows.Forms.RadioButton()
        Me.btntransform = New System.Windows.Forms.RadioButton()
        Me.btnCancelledShow = New System.Windows.Forms.RadioButton()
        Me.btnholdshow = New System.Windows.Forms.RadioButton()
        Me.txtSearchVchNo = New DCSCustomControls.ComboBoxDCS()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSelectedVChIDS = New DCSCustomControls.LabelDCS()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtptodate = New DCSCustomControls.DateTimePickerDCS()
        Me.DGVBillSearch = New System.Windows.Forms.DataGridView()
        Me.panelAccounts = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnAccounts = New System.Windows.Forms.Button()
        Me.dgvAccounts = New System.Windows.Forms.DataGridView()
        Me.DESC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DrLedger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrLedger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelSearchReturn = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.lblReturnDetails = New DCSCustomControls.LabelDCS()
        Me.btnSearchreturn = New System.Windows.Forms.Button()
        Me.btnCloseReturn = New System.Windows.Forms.Button()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.lblReturnAmount = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.txtSearchReturn = New DCSCustomControls.TextBoxDCS()
        Me.lblReturnBillDetails = New DCSCustomControls.LabelDCS()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panelSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnWhatsApp = New System.Windows.Forms.Button()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.lblSettingsCaption = New DCSCustomControls.LabelDCS()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.windowFrame = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.mainPanel.SuspendLayout()
        Me.tlbgrid.SuspendLayout()
        Me.SubPanel.SuspendLayout()
        Me.flpBottom.SuspendLayout()
        Me.GrpLedger.SuspendLayout()
        Me.tlpNarration.SuspendLayout()
        Me.tlpDiscPer.SuspendLayout()
        Me.tlpDiscAmt.SuspendLayout()
        Me.tlpOtherExp.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.tlpCAshDiscount.SuspendLayout()
        Me.tlpRoundOff.SuspendLayout()
        Me.tlpGiftVoucher.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpTopRight.SuspendLayout()
        Me.tlpMOP.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.flpMOP.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.tlpNumericPad.SuspendLayout()
        CType(Me.btnOSK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpButtons.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.tbpInvoice.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.tbpcalculation.SuspendLayout()
        CType(Me.dgvCalculation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItemMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.panelpartyprofile.SuspendLayout()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.panelsearch.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        CType(Me.dgvSubMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.batchDisplay.SuspendLayout()
        CType(Me.DGVBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelPrintSettings.SuspendLayout()
        Me.tlpPrint.SuspendLayout()
        Me.panelHold.SuspendLayout()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        Me.TableLayoutPanelDCS9.SuspendLayout()
        CType(Me.DGVBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelAccounts.SuspendLayout()
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSearchReturn.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.panelSettings.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.windowFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainPanel
        '
        Me.mainPanel.ColumnCount = 2
        Me.mainPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.mainPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 291.0!))
        Me.mainPanel.Controls.Add(Me.tlbgrid, 0, 0)
        Me.mainPanel.Controls.Add(Me.tlpTopRight, 1, 0)
        Me.mainPanel.Controls.Add(Me.TableLayoutPanelDCS1, 1, 3)
        Me.mainPanel.Controls.Add(Me.flpMOP, 1, 2)
        Me.mainPanel.Controls.Add(Me.TabControl1, 1, 1)
        Me.mainPanel.Controls.Add(Me.lblBalanceAfterReturn, 1, 4)
        Me.mainPanel.Controls.Add(Me.TableLayoutPanel1, 1, 5)
        Me.mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainPanel.Location = New System.Drawing.Point(0, 0)
        Me.mainPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.mainPanel.Name = "mainPanel"
        Me.mainPanel.RowCount = 6
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.mainPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.mainPanel.Size = New System.Drawing.Size(1028, 628)
        Me.mainPanel.TabIndex = 0
        '
        'tlbgrid
        '
        Me.tlbgrid.ColumnCount = 4
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.6238!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.171!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlbgrid.Controls.Add(Me.SubPanel, 0, 0)
        Me.tlbgrid.Controls.Add(Me.flpBottom, 0, 3)
        Me.tlbgrid.Controls.Add(Me.dgvItem, 0, 1)
        Me.tlbgrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlbgrid.Location = New System.Drawing.Point(3, 4)
        Me.tlbgrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlbgrid.Name = "tlbgrid"
        Me.tlbgrid.RowCount = 5
        Me.mainPanel.SetRowSpan(Me.tlbgrid, 6)
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlbgrid.Size = New System.Drawing.Size(731, 620)
        Me.tlbgrid.TabIndex = 1
        '
        'SubPanel
        '
        Me.SubPanel.ColumnCount = 6
        Me.tlbgrid.SetColumnSpan(Me.SubPanel, 4)
        Me.SubPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.SubPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.SubPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 171.0!))
        Me.SubPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.SubPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.SubPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.SubPanel.Controls.Add(Me.btnF12, 1, 0)
        Me.SubPanel.Controls.Add(Me.lblPartyDetails, 0, 0)
        Me.SubPanel.Controls.Add(Me.txtpartySearch, 0, 1)
        Me.SubPanel.Controls.Add(Me.lblMobile, 2, 0)
        Me.SubPanel.Controls.Add(Me.txtMobileNo, 2, 1)
        Me.SubPanel.Controls.Add(Me.btnPartyCreation, 3, 0)
        Me.SubPanel.Controls.Add(Me.btnCustomerProfile, 4, 0)
        Me.SubPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SubPanel.Location = New System.Drawing.Point(3, 3)
        Me.SubPanel.Name = "SubPanel"
        Me.SubPanel.RowCount = 2
        Me.SubPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.38462!))
        Me.SubPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.61538!))
        Me.SubPanel.Size = New System.Drawing.Size(725, CCategoryID)
        Me.SubPanel.TabIndex = ctax
        '
        'btnF12
        '
        Me.btnF12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF12.BackColor = System.Drawing.Color.Transparent
        Me.btnF12.FlatAppearance.BorderSize = 0
        Me.btnF12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF12.Image = My.Resources.Resources.party21
        Me.btnF12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF12.Location = New System.Drawing.Point(195, 3)
        Me.btnF12.Name = "btnF12"
        Me.SubPanel.SetRowSpan(Me.btnF12, 2)
        Me.btnF12.Size = New System.Drawing.Size(61, cFloodCessAmt)
        Me.btnF12.TabIndex = 16
        Me.btnF12.Text = "F12"
        Me.btnF12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnF12.UseVisualStyleBackColor = False
        '
        'lblPartyDetails
        '
        Me.lblPartyDetails.AutoSize = True
        Me.lblPartyDetails.DisableRightButtonSwap = False
        Me.lblPartyDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPartyDetails.Location = New System.Drawing.Point(3, 0)
        Me.lblPartyDetails.Name = "lblPartyDetails"
        Me.lblPartyDetails.SecondaryText = Nothing
        Me.lblPartyDetails.Size = New System.Drawing.Size(186, 16)
        Me.lblPartyDetails.TabIndex = 0
        Me.lblPartyDetails.Text = "Customer Details [F12]"
        '
        'txtpartySearch
        '
        Me.txtpartySearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartySearch.Location = New System.Drawing.Point(3, ctax)
        Me.txtpartySearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtpartySearch.MaxLength = 120
        Me.txtpartySearch.Name = "txtpartySearch"
        Me.txtpartySearch.Size = New System.Drawing.Size(186, cGrossValueAfterRateDiscount)
        Me.txtpartySearch.TabIndex = 1
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.DisableRightButtonSwap = False
        Me.lblMobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMobile.Location = New System.Drawing.Point(262, 0)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.SecondaryText = Nothing
        Me.lblMobile.Size = New System.Drawing.Size(165, 16)
        Me.lblMobile.TabIndex = 14
        Me.lblMobile.Text = "Mobile No"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMobileNo.Location = New System.Drawing.Point(262, ctax)
        Me.txtMobileNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMobileNo.MaxLength = ctax
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(165, cGrossValueAfterRateDiscount)
        Me.txtMobileNo.TabIndex = 15
        '
        'btnPartyCreation
        '
        Me.btnPartyCreation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPartyCreation.BackColor = System.Drawing.Color.Transparent
        Me.btnPartyCreation.FlatAppearance.BorderSize = 0
        Me.btnPartyCreation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPartyCreation.Image = My.Resources.Resources.party21
        Me.btnPartyCreation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPartyCreation.Location = New System.Drawing.Point(433, 3)
        Me.btnPartyCreation.Name = "btnPartyCreation"
        Me.SubPanel.SetRowSpan(Me.btnPartyCreation, 2)
        Me.btnPartyCreation.Size = New System.Drawing.Size(134, cFloodCessAmt)
        Me.btnPartyCreation.TabIndex = 12
        Me.btnPartyCreation.Text = "New Customer"
        Me.btnPartyCreation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPartyCreation.UseVisualStyleBackColor = False
        '
        'btnCustomerProfile
        '
        Me.btnCustomerProfile.BackColor = System.Drawing.Color.Transparent
        Me.btnCustomerProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCustomerProfile.FlatAppearance.BorderSize = 0
        Me.btnCustomerProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomerProfile.Image = My.Resources.Resources.party21
        Me.btnCustomerProfile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustomerProfile.Location = New System.Drawing.Point(573, 3)
        Me.btnCustomerProfile.Name = "btnCustomerProfile"
        Me.SubPanel.SetRowSpan(Me.btnCustomerProfile, 2)
        Me.btnCustomerProfile.Size = New System.Drawing.Size(149, cFloodCessAmt)
        Me.btnCustomerProfile.TabIndex = 13
        Me.btnCustomerProfile.Text = "Customer Details"
        Me.btnCustomerProfile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCustomerProfile.UseVisualStyleBackColor = False
        '
        'flpBottom
        '
        Me.tlbgrid.SetColumnSpan(Me.flpBottom, 4)
        Me.flpBottom.Controls.Add(Me.GrpLedger)
        Me.flpBottom.Controls.Add(Me.tlpNarration)
        Me.flpBottom.Controls.Add(Me.tlpDiscPer)
        Me.flpBottom.Controls.Add(Me.tlpDiscAmt)
        Me.flpBottom.Controls.Add(Me.tlpOtherExp)
        Me.flpBottom.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.flpBottom.Controls.Add(Me.tlpCAshDiscount)
        Me.flpBottom.Controls.Add(Me.tlpRoundOff)
        Me.flpBottom.Controls.Add(Me.tlpGiftVoucher)
        Me.flpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBottom.Location = New System.Drawing.Point(3, 541)
        Me.flpBottom.Name = "flpBottom"
        Me.flpBottom.Size = New System.Drawing.Size(725, 56)
        Me.flpBottom.TabIndex = 81
        '
        'GrpLedger
        '
        Me.GrpLedger.Controls.Add(Me.CmbLedger)
        Me.GrpLedger.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpLedger.Location = New System.Drawing.Point(3, 3)
        Me.GrpLedger.Name = "GrpLedger"
        Me.GrpLedger.Size = New System.Drawing.Size(206, 52)
        Me.GrpLedger.TabIndex = 112
        Me.GrpLedger.TabStop = False
        Me.GrpLedger.Text = "Ledger"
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
        Me.CmbLedger.ItemHeight = cIGST
        Me.CmbLedger.Location = New System.Drawing.Point(3, cNetAmount)
        Me.CmbLedger.Margin = New System.Windows.Forms.Padding(0)
        Me.CmbLedger.Name = "CmbLedger"
        Me.CmbLedger.Size = New System.Drawing.Size(200, cGrossValueAfterRateDiscount)
        Me.CmbLedger.StrictItemSelect = True
        Me.CmbLedger.SuppressNavigation = False
        Me.CmbLedger.TabIndex = cStrOfferDetails
        Me.CmbLedger.Visible = False
        '
        'tlpNarration
        '
        Me.tlpNarration.ColumnCount = 1
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNarration.Controls.Add(Me.txtNarration, 0, 1)
        Me.tlpNarration.Controls.Add(Me.lblNarration, 0, 0)
        Me.tlpNarration.Location = New System.Drawing.Point(215, 3)
        Me.tlpNarration.Name = "tlpNarration"
        Me.tlpNarration.RowCount = 3
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNarration.Size = New System.Drawing.Size(113, 52)
        Me.tlpNarration.TabIndex = 55
        '
        'txtNarration
        '
        Me.txtNarration.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtNarration.DecimalPlaces = 4
        Me.txtNarration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNarration.FocusBackColor = System.Drawing.Color.White
        Me.txtNarration.FocusForeColor = System.Drawing.Color.Black
        Me.txtNarration.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtNarration.ForeColor = System.Drawing.Color.Silver
        Me.txtNarration.InlineText = ""
        Me.txtNarration.IsNegativeAllowed = False
        Me.txtNarration.Location = New System.Drawing.Point(3, cAPRate)
        Me.txtNarration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNarration.MaxLength = 500
        Me.txtNarration.MaxLines = 0.0R
        Me.txtNarration.MaxValue = 100.0R
        Me.txtNarration.MinValue = 0.0R
        Me.txtNarration.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.ShowSearchButton = False
        Me.txtNarration.Size = New System.Drawing.Size(107, cNonTaxable)
        Me.txtNarration.SuppressNavigation = False
        Me.txtNarration.TabIndex = 54
        Me.txtNarration.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'lblNarration
        '
        Me.lblNarration.AutoSize = True
        Me.lblNarration.DisableRightButtonSwap = False
        Me.lblNarration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNarration.Location = New System.Drawing.Point(3, 0)
        Me.lblNarration.Name = "lblNarration"
        Me.lblNarration.SecondaryText = Nothing
        Me.lblNarration.Size = New System.Drawing.Size(107, ctax)
        Me.lblNarration.TabIndex = 66
        Me.lblNarration.Text = "Narration"
        '
        'tlpDiscPer
        '
        Me.tlpDiscPer.ColumnCount = 1
        Me.tlpDiscPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDiscPer.Controls.Add(Me.lblDiscountPer, 0, 0)
        Me.tlpDiscPer.Controls.Add(Me.txtDiscper, 0, 1)
        Me.tlpDiscPer.Location = New System.Drawing.Point(334, 3)
        Me.tlpDiscPer.Name = "tlpDiscPer"
        Me.tlpDiscPer.RowCount = 3
        Me.tlpDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscPer.Size = New System.Drawing.Size(80, 52)
        Me.tlpDiscPer.TabIndex = 1
        '
        'lblDiscountPer
        '
        Me.lblDiscountPer.AutoSize = True
        Me.lblDiscountPer.DisableRightButtonSwap = False
        Me.lblDiscountPer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDiscountPer.Location = New System.Drawing.Point(3, 0)
        Me.lblDiscountPer.Name = "lblDiscountPer"
        Me.lblDiscountPer.SecondaryText = Nothing
        Me.lblDiscountPer.Size = New System.Drawing.Size(74, ctax)
        Me.lblDiscountPer.TabIndex = 53
        Me.lblDiscountPer.Text = "Discount %"
        '
        'txtDiscper
        '
        Me.txtDiscper.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtDiscper.DecimalPlaces = 4
        Me.txtDiscper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscper.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscper.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscper.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscper.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscper.InlineText = "Inv Disc Percentage"
        Me.txtDiscper.IsNegativeAllowed = False
        Me.txtDiscper.Location = New System.Drawing.Point(3, cAPRate)
        Me.txtDiscper.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDiscper.MaxLength = 15
        Me.txtDiscper.MaxLines = 0.0R
        Me.txtDiscper.MaxValue = 100.0R
        Me.txtDiscper.MinValue = 0.0R
        Me.txtDiscper.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscper.Name = "txtDiscper"
        Me.txtDiscper.ShowSearchButton = False
        Me.txtDiscper.Size = New System.Drawing.Size(74, cNonTaxable)
        Me.txtDiscper.SuppressNavigation = False
        Me.txtDiscper.TabIndex = 54
        Me.txtDiscper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscper.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'tlpDiscAmt
        '
        Me.tlpDiscAmt.ColumnCount = 1
        Me.tlpDiscAmt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDiscAmt.Controls.Add(Me.lblDiscountAmount, 0, 0)
        Me.tlpDiscAmt.Controls.Add(Me.txtDiscAmount, 0, 1)
        Me.tlpDiscAmt.Location = New System.Drawing.Point(420, 3)
        Me.tlpDiscAmt.Name = "tlpDiscAmt"
        Me.tlpDiscAmt.RowCount = 3
        Me.tlpDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDiscAmt.Size = New System.Drawing.Size(77, 52)
        Me.tlpDiscAmt.TabIndex = 2
        '
        'lblDiscountAmount
        '
        Me.lblDiscountAmount.AutoSize = True
        Me.lblDiscountAmount.DisableRightButtonSwap = False
        Me.lblDiscountAmount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDiscountAmount.Location = New System.Drawing.Point(3, 0)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.SecondaryText = Nothing
        Me.lblDiscountAmount.Size = New System.Drawing.Size(71, ctax)
        Me.lblDiscountAmount.TabIndex = 63
        Me.lblDiscountAmount.Text = "Discount"
        '
        'txtDiscAmount
        '
        Me.txtDiscAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtDiscAmount.DecimalPlaces = 4
        Me.txtDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscAmount.InlineText = "InvDiscAmount"
        Me.txtDiscAmount.IsNegativeAllowed = False
        Me.txtDiscAmount.Location = New System.Drawing.Point(3, cAPRate)
        Me.txtDiscAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDiscAmount.MaxLength = 15
        Me.txtDiscAmount.MaxLines = 0.0R
        Me.txtDiscAmount.MaxValue = 0.0R
        Me.txtDiscAmount.MinValue = 0.0R
        Me.txtDiscAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscAmount.Name = "txtDiscAmount"
        Me.txtDiscAmount.ShowSearchButton = False
        Me.txtDiscAmount.Size = New System.Drawing.Size(71, cNonTaxable)
        Me.txtDiscAmount.SuppressNavigation = False
        Me.txtDiscAmount.TabIndex = 56
        Me.txtDiscAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'tlpOtherExp
        '
        Me.tlpOtherExp.ColumnCount = 1
        Me.tlpOtherExp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOtherExp.Controls.Add(Me.lblOtherexpense, 0, 0)
        Me.tlpOtherExp.Controls.Add(Me.txtOtherExpense, 0, 1)
        Me.tlpOtherExp.Location = New System.Drawing.Point(503, 3)
        Me.tlpOtherExp.Name = "tlpOtherExp"
        Me.tlpOtherExp.RowCount = 2
        Me.tlpOtherExp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpOtherExp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpOtherExp.Size = New System.Drawing.Size(108, 52)
        Me.tlpOtherExp.TabIndex = 3
        '
        'lblOtherexpense
        '
        Me.lblOtherexpense.AutoSize = True
        Me.lblOtherexpense.DisableRightButtonSwap = False
        Me.lblOtherexpense.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblOtherexpense.Location = New System.Drawing.Point(3, 0)
        Me.lblOtherexpense.Name = "lblOtherexpense"
        Me.lblOtherexpense.SecondaryText = Nothing
        Me.lblOtherexpense.Size = New System.Drawing.Size(102, ctax)
        Me.lblOtherexpense.TabIndex = 59
        Me.lblOtherexpense.Text = "Other Expense"
        '
        'txtOtherExpense
        '
        Me.txtOtherExpense.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtOtherExpense.DecimalPlaces = 4
        Me.txtOtherExpense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOtherExpense.FocusBackColor = System.Drawing.Color.White
        Me.txtOtherExpense.FocusForeColor = System.Drawing.Color.Black
        Me.txtOtherExpense.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOtherExpense.ForeColor = System.Drawing.Color.Silver
        Me.txtOtherExpense.InlineText = "Other Expense"
        Me.txtOtherExpense.IsNegativeAllowed = False
        Me.txtOtherExpense.Location = New System.Drawing.Point(3, cAPRate)
        Me.txtOtherExpense.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOtherExpense.MaxLength = 15
        Me.txtOtherExpense.MaxLines = 0.0R
        Me.txtOtherExpense.MaxValue = 0.0R
        Me.txtOtherExpense.MinValue = 0.0R
        Me.txtOtherExpense.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOtherExpense.Name = "txtOtherExpense"
        Me.txtOtherExpense.ShowSearchButton = False
        Me.txtOtherExpense.Size = New System.Drawing.Size(102, cNonTaxable)
        Me.txtOtherExpense.SuppressNavigation = False
        Me.txtOtherExpense.TabIndex = 60
        Me.txtOtherExpense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOtherExpense.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 1
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS10, 0, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.txtTQTY, 0, 1)
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(617, 3)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 2
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(90, 52)
        Me.TableLayoutPanelDCS3.TabIndex = 114
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(84, ctax)
        Me.LabelDCS10.TabIndex = 59
        Me.LabelDCS10.Text = "Total QTY"
        '
        'txtTQTY
        '
        Me.txtTQTY.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtTQTY.DecimalPlaces = 4
        Me.txtTQTY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTQTY.Enabled = False
        Me.txtTQTY.FocusBackColor = System.Drawing.Color.White
        Me.txtTQTY.FocusForeColor = System.Drawing.Color.Black
        Me.txtTQTY.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTQTY.ForeColor = System.Drawing.Color.Silver
        Me.txtTQTY.InlineText = "Other Expense"
        Me.txtTQTY.IsNegativeAllowed = False
        Me.txtTQTY.Location = New System.Drawing.Point(3, cAPRate)
        Me.txtTQTY.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTQTY.MaxLength = 15
        Me.txtTQTY.MaxLines = 0.0R
        Me.txtTQTY.MaxValue = 0.0R
        Me.txtTQTY.MinValue = 0.0R
        Me.txtTQTY.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTQTY.Name = "txtTQTY"
        Me.txtTQTY.ShowSearchButton = False
        Me.txtTQTY.Size = New System.Drawing.Size(84, cNonTaxable)
        Me.txtTQTY.SuppressNavigation = False
        Me.txtTQTY.TabIndex = 60
        Me.txtTQTY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTQTY.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'tlpCAshDiscount
        '
        Me.tlpCAshDiscount.ColumnCount = 1
        Me.tlpCAshDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCAshDiscount.Controls.Add(Me.lblcashDiscount, 0, 0)
        Me.tlpCAshDiscount.Controls.Add(Me.txtCashDiscount, 0, 1)
        Me.tlpCAshDiscount.Location = New System.Drawing.Point(3, 61)
        Me.tlpCAshDiscount.Name = "tlpCAshDiscount"
        Me.tlpCAshDiscount.RowCount = 2
        Me.tlpCAshDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCAshDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCAshDiscount.Size = New System.Drawing.Size(103, 52)
        Me.tlpCAshDiscount.TabIndex = 4
        '
        'lblcashDiscount
        '
        Me.lblcashDiscount.AutoSize = True
        Me.lblcashDiscount.DisableRightButtonSwap = False
        Me.lblcashDiscount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblcashDiscount.Location = New System.Drawing.Point(3, 0)
        Me.lblcashDiscount.Name = "lblcashDiscount"
        Me.lblcashDiscount.SecondaryText = Nothing
        Me.lblcashDiscount.Size = New System.Drawing.Size(97, ctax)
        Me.lblcashDiscount.TabIndex = 61
        Me.lblcashDiscount.Text = "Cash Discount"
        '
        'txtCashDiscount
        '
        Me.txtCashDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtCashDiscount.DecimalPlaces = 4
        Me.txtCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
