Partial Class frmLedger
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLedger))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.General = New System.Windows.Forms.TabPage()
        Me.PANELOpeningBalance = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblopenning = New System.Windows.Forms.Label()
        Me.btnOkOpen = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.dgvOpening = New System.Windows.Forms.DataGridView()
        Me.CostCentre = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.VchDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Credit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpLedger = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtPinCode = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.CMBmESSAGINGtYPE = New DCSCustomControls.ComboBoxDCS()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTaxParameter = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.lblACgroupTree = New DCSCustomControls.LabelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.txtSGSTPer = New DCSCustomControls.TextBoxDCS()
        Me.txtCGSTPer = New DCSCustomControls.TextBoxDCS()
        Me.lblSGST = New System.Windows.Forms.Label()
        Me.txtIGSTPer = New DCSCustomControls.TextBoxDCS()
        Me.txtTransComn = New DCSCustomControls.TextBoxDCS()
        Me.lblCGST = New System.Windows.Forms.Label()
        Me.tgsblnCoupon = New JCS.ToggleSwitch()
        Me.lblTransCommsn = New DCSCustomControls.LabelDCS()
        Me.lblIGST = New System.Windows.Forms.Label()
        Me.tgsBlnWallet = New JCS.ToggleSwitch()
        Me.lblCouponLedger = New DCSCustomControls.LabelDCS()
        Me.tgsblnBank = New JCS.ToggleSwitch()
        Me.tgsblnBillWise = New JCS.ToggleSwitch()
        Me.TgsSmswelcom = New JCS.ToggleSwitch()
        Me.cboSMSSchID = New DCSCustomControls.ComboBoxDCS()
        Me.DTPDOB = New DCSCustomControls.DateTimePickerDCS()
        Me.lblBirthday = New DCSCustomControls.LabelDCS()
        Me.txtTDS = New DCSCustomControls.TextBoxDCS()
        Me.lblTDS = New DCSCustomControls.LabelDCS()
        Me.lblSendWelcomeSMS = New DCSCustomControls.LabelDCS()
        Me.lblSMSScheme = New DCSCustomControls.LabelDCS()
        Me.lblWalletLedger = New DCSCustomControls.LabelDCS()
        Me.txtBankNote = New DCSCustomControls.TextBoxDCS()
        Me.lblName = New DCSCustomControls.LabelDCS()
        Me.lblBankLedger = New DCSCustomControls.LabelDCS()
        Me.txtBankIFSCCode = New DCSCustomControls.TextBoxDCS()
        Me.lblBankNote = New DCSCustomControls.LabelDCS()
        Me.lblBillWiseDiscount = New DCSCustomControls.LabelDCS()
        Me.txtName = New DCSCustomControls.TextBoxDCS()
        Me.lblAliasName = New DCSCustomControls.LabelDCS()
        Me.txtAliasName = New DCSCustomControls.TextBoxDCS()
        Me.lblBankIFSC = New DCSCustomControls.LabelDCS()
        Me.lblUnicodename = New DCSCustomControls.LabelDCS()
        Me.txtLedgerNameUnicode = New DCSCustomControls.TextBoxDCS()
        Me.lblACgroup = New DCSCustomControls.LabelDCS()
        Me.cboPriceList = New DCSCustomControls.ComboBoxDCS()
        Me.lblPriceList = New DCSCustomControls.LabelDCS()
        Me.lblLandPhone = New DCSCustomControls.LabelDCS()
        Me.txtBankAccountNo = New DCSCustomControls.TextBoxDCS()
        Me.lblBankACNo = New DCSCustomControls.LabelDCS()
        Me.txtPhone = New DCSCustomControls.TextBoxDCS()
        Me.txtContactPerson = New DCSCustomControls.TextBoxDCS()
        Me.lblMobileNumber = New DCSCustomControls.LabelDCS()
        Me.lblContactPerson = New DCSCustomControls.LabelDCS()
        Me.txtDLNo = New DCSCustomControls.TextBoxDCS()
        Me.lblDlNo = New DCSCustomControls.LabelDCS()
        Me.trvAccountGroup = New System.Windows.Forms.TreeView()
        Me.txtmobile = New DCSCustomControls.TextBoxDCS()
        Me.txtCreditdays = New DCSCustomControls.TextBoxDCS()
        Me.lblCreditDays = New DCSCustomControls.LabelDCS()
        Me.cboAccountGroup = New DCSCustomControls.ComboBoxDCS()
        Me.lblunicodeAliasename = New DCSCustomControls.LabelDCS()
        Me.txtOpen = New DCSCustomControls.TextBoxDCS()
        Me.lblOpeningBalance = New DCSCustomControls.LabelDCS()
        Me.txtTaxNo = New DCSCustomControls.TextBoxDCS()
        Me.txtLedgerAliasNameUnicode = New DCSCustomControls.TextBoxDCS()
        Me.lblTaxRegnNumber = New DCSCustomControls.LabelDCS()
        Me.txtaddress = New DCSCustomControls.TextBoxDCS()
        Me.lblOpType = New DCSCustomControls.LabelDCS()
        Me.cmbState = New DCSCustomControls.ComboBoxDCS()
        Me.lblState = New DCSCustomControls.LabelDCS()
        Me.lblWhatsApp = New DCSCustomControls.LabelDCS()
        Me.txtWhatsAppNo = New DCSCustomControls.TextBoxDCS()
        Me.lblArea = New DCSCustomControls.LabelDCS()
        Me.lblEmail = New DCSCustomControls.LabelDCS()
        Me.CboArea = New DCSCustomControls.ComboBoxDCS()
        Me.txtEmail = New DCSCustomControls.TextBoxDCS()
        Me.lblDIscPerOnBill = New DCSCustomControls.LabelDCS()
        Me.lblCreditAmount = New DCSCustomControls.LabelDCS()
        Me.txtDiscountBill = New DCSCustomControls.TextBoxDCS()
        Me.txtCreditlimit = New DCSCustomControls.TextBoxDCS()
        Me.cboHNSCODE = New DCSCustomControls.ComboBoxDCS()
        Me.cboTaxParameterType = New DCSCustomControls.ComboBoxDCS()
        Me.lblHSNCODE = New DCSCustomControls.LabelDCS()
        Me.lblTaxParameter = New DCSCustomControls.LabelDCS()
        Me.lblDiffOpn = New DCSCustomControls.LabelDCS()
        Me.lblAdddress = New DCSCustomControls.LabelDCS()
        Me.lblCustomerCard = New DCSCustomControls.LabelDCS()
        Me.cboCustomerCard = New DCSCustomControls.ComboBoxDCS()
        Me.btnNewState = New System.Windows.Forms.Button()
        Me.btnNewArea = New System.Windows.Forms.Button()
        Me.cboDRCR = New DCSCustomControls.ComboBoxDCS()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.btnMasterSettings = New System.Windows.Forms.Button()
        Me.TGSActive = New JCS.ToggleSwitch()
        Me.Advanced = New System.Windows.Forms.TabPage()
        Me.btnResaveAll = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.General.SuspendLayout()
        Me.PANELOpeningBalance.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        CType(Me.dgvOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.tlpLedger.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Advanced.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "small right arrow.png")
        Me.ImageList1.Images.SetKeyName(1, "small down arrow.png")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.General)
        Me.TabControl1.Controls.Add(Me.Advanced)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(588, 547)
        Me.TabControl1.TabIndex = 1
        '
        'General
        '
        Me.General.Controls.Add(Me.PANELOpeningBalance)
        Me.General.Controls.Add(Me.TableLayoutPanelDCS6)
        Me.General.Location = New System.Drawing.Point(4, 30)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(580, 513)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        Me.General.UseVisualStyleBackColor = True
        '
        'PANELOpeningBalance
        '
        Me.PANELOpeningBalance.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.PANELOpeningBalance.Location = New System.Drawing.Point(200, 250)
        Me.PANELOpeningBalance.Name = "PANELOpeningBalance"
        Me.PANELOpeningBalance.Size = New System.Drawing.Size(310, 246)
        Me.PANELOpeningBalance.TabIndex = 22
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelDCS5.ColumnCount = 3
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.53425!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.57534!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.89041!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblopenning, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnOkOpen, 1, 3)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.BtnCancel, 2, 3)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblTotalAmount, 2, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblAmount, 1, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.dgvOpening, 0, 1)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS5.Margin = New System.Windows.Forms.Padding(3, 100, 3, 3)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 4
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(310, 246)
        Me.TableLayoutPanelDCS5.TabIndex = 0
        '
        'lblopenning
        '
        Me.lblopenning.AutoSize = True
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.lblopenning, 4)
        Me.lblopenning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblopenning.Location = New System.Drawing.Point(4, 1)
        Me.lblopenning.Name = "lblopenning"
        Me.lblopenning.Size = New System.Drawing.Size(302, 20)
        Me.lblopenning.TabIndex = 1
        Me.lblopenning.Text = "Opening Balance"
        Me.lblopenning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOkOpen
        '
        Me.btnOkOpen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOkOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOkOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOkOpen.Image = My.Resources.Resources.ok
        Me.btnOkOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOkOpen.Location = New System.Drawing.Point(181, 205)
        Me.btnOkOpen.Name = "btnOkOpen"
        Me.btnOkOpen.Size = New System.Drawing.Size(60, 37)
        Me.btnOkOpen.TabIndex = 30
        Me.btnOkOpen.Text = "OK"
        Me.btnOkOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOkOpen.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Image = My.Resources.Resources.close_NW
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(248, 205)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(58, 37)
        Me.BtnCancel.TabIndex = 33
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotalAmount.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(248, 171)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(58, 30)
        Me.lblTotalAmount.TabIndex = 32
        Me.lblTotalAmount.Text = "0"
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblAmount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(185, 171)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(56, 30)
        Me.lblAmount.TabIndex = 31
        Me.lblAmount.Text = "Amount "
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvOpening
        '
        Me.dgvOpening.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOpening.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CostCentre, Me.VchDate, Me.Credit, Me.Debit})
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.dgvOpening, 3)
        Me.dgvOpening.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOpening.Location = New System.Drawing.Point(4, 25)
        Me.dgvOpening.Name = "dgvOpening"
        Me.dgvOpening.Size = New System.Drawing.Size(302, 142)
        Me.dgvOpening.TabIndex = 34
        '
        'CostCentre
        '
        Me.CostCentre.HeaderText = "CostCenter"
        Me.CostCentre.Name = "CostCentre"
        '
        'VchDate
        '
        Me.VchDate.HeaderText = "VchDate"
        Me.VchDate.Name = "VchDate"
        Me.VchDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Credit
        '
        Me.Credit.HeaderText = "Credit"
        Me.Credit.Name = "Credit"
        Me.Credit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Debit
        '
        Me.Debit.HeaderText = "Debit"
        Me.Debit.Name = "Debit"
        Me.Debit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 1
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 82.35294!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.tlpLedger, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 2
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.83495!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.16505!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(574, 507)
        Me.TableLayoutPanelDCS6.TabIndex = 23
        '
        'tlpLedger
        '
        Me.tlpLedger.AutoScroll = True
        Me.tlpLedger.ColumnCount = 3
        Me.tlpLedger.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.tlpLedger.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLedger.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpLedger.Controls.Add(Me.txtPinCode, 1, 7)
        Me.tlpLedger.Controls.Add(Me.LabelDCS3, 0, 7)
        Me.tlpLedger.Controls.Add(Me.CMBmESSAGINGtYPE, 1, 43)
        Me.tlpLedger.Controls.Add(Me.Label1, 0, 43)
        Me.tlpLedger.Controls.Add(Me.cboTaxParameter, 1, 38)
        Me.tlpLedger.Controls.Add(Me.LabelDCS2, 0, 38)
        Me.tlpLedger.Controls.Add(Me.lblACgroupTree, 0, 5)
        Me.tlpLedger.Controls.Add(Me.LabelDCS1, 0, 8)
        Me.tlpLedger.Controls.Add(Me.txtSGSTPer, 1, 42)
        Me.tlpLedger.Controls.Add(Me.txtCGSTPer, 1, 41)
        Me.tlpLedger.Controls.Add(Me.lblSGST, 0, 42)
        Me.tlpLedger.Controls.Add(Me.txtIGSTPer, 1, 40)
        Me.tlpLedger.Controls.Add(Me.txtTransComn, 1, 32)
        Me.tlpLedger.Controls.Add(Me.lblCGST, 0, 41)
        Me.tlpLedger.Controls.Add(Me.tgsblnCoupon, 1, 31)
        Me.tlpLedger.Controls.Add(Me.lblTransCommsn, 0, 32)
        Me.tlpLedger.Controls.Add(Me.lblIGST, 0, 40)
        Me.tlpLedger.Controls.Add(Me.tgsBlnWallet, 1, 30)
        Me.tlpLedger.Controls.Add(Me.lblCouponLedger, 0, 31)
        Me.tlpLedger.Controls.Add(Me.tgsblnBank, 1, 29)
        Me.tlpLedger.Controls.Add(Me.tgsblnBillWise, 1, 28)
        Me.tlpLedger.Controls.Add(Me.TgsSmswelcom, 1, 34)
        Me.tlpLedger.Controls.Add(Me.cboSMSSchID, 1, 33)
        Me.tlpLedger.Controls.Add(Me.DTPDOB, 1, 36)
        Me.tlpLedger.Controls.Add(Me.lblBirthday, 0, 36)
        Me.tlpLedger.Controls.Add(Me.txtTDS, 1, 35)
        Me.tlpLedger.Controls.Add(Me.lblTDS, 0, 35)
        Me.tlpLedger.Controls.Add(Me.lblSendWelcomeSMS, 0, 34)
        Me.tlpLedger.Controls.Add(Me.lblSMSScheme, 0, 33)
        Me.tlpLedger.Controls.Add(Me.lblWalletLedger, 0, 30)
        Me.tlpLedger.Controls.Add(Me.txtBankNote, 1, 27)
        Me.tlpLedger.Controls.Add(Me.lblName, 0, 0)
        Me.tlpLedger.Controls.Add(Me.lblBankLedger, 0, 29)
        Me.tlpLedger.Controls.Add(Me.txtBankIFSCCode, 1, 26)
        Me.tlpLedger.Controls.Add(Me.lblBankNote, 0, 27)
        Me.tlpLedger.Controls.Add(Me.lblBillWiseDiscount, 0, 28)
        Me.tlpLedger.Controls.Add(Me.txtName, 1, 0)
        Me.tlpLedger.Controls.Add(Me.lblAliasName, 0, 1)
        Me.tlpLedger.Controls.Add(Me.txtAliasName, 1, 1)
        Me.tlpLedger.Controls.Add(Me.lblBankIFSC, 0, 26)
        Me.tlpLedger.Controls.Add(Me.lblUnicodename, 0, 2)
        Me.tlpLedger.Controls.Add(Me.txtLedgerNameUnicode, 1, 2)
        Me.tlpLedger.Controls.Add(Me.lblACgroup, 0, 4)
        Me.tlpLedger.Controls.Add(Me.cboPriceList, 1, 23)
        Me.tlpLedger.Controls.Add(Me.lblPriceList, 0, 23)
        Me.tlpLedger.Controls.Add(Me.lblLandPhone, 0, 13)
        Me.tlpLedger.Controls.Add(Me.txtBankAccountNo, 1, 25)
        Me.tlpLedger.Controls.Add(Me.lblBankACNo, 0, 25)
        Me.tlpLedger.Controls.Add(Me.txtPhone, 1, 13)
        Me.tlpLedger.Controls.Add(Me.txtContactPerson, 1, 14)
        Me.tlpLedger.Controls.Add(Me.lblMobileNumber, 0, 12)
        Me.tlpLedger.Controls.Add(Me.lblContactPerson, 0, 14)
        Me.tlpLedger.Controls.Add(Me.txtDLNo, 1, 21)
        Me.tlpLedger.Controls.Add(Me.lblDlNo, 0, 21)
        Me.tlpLedger.Controls.Add(Me.trvAccountGroup, 1, 5)
        Me.tlpLedger.Controls.Add(Me.txtmobile, 1, 12)
        Me.tlpLedger.Controls.Add(Me.txtCreditdays, 1, 19)
        Me.tlpLedger.Controls.Add(Me.lblCreditDays, 0, 19)
        Me.tlpLedger.Controls.Add(Me.cboAccountGroup, 1, 4)
        Me.tlpLedger.Controls.Add(Me.lblunicodeAliasename, 0, 3)
        Me.tlpLedger.Controls.Add(Me.txtOpen, 1, 9)
        Me.tlpLedger.Controls.Add(Me.lblOpeningBalance, 0, 9)
        Me.tlpLedger.Controls.Add(Me.txtTaxNo, 1, 11)
        Me.tlpLedger.Controls.Add(Me.txtLedgerAliasNameUnicode, 1, 3)
        Me.tlpLedger.Controls.Add(Me.lblTaxRegnNumber, 0, 11)
        Me.tlpLedger.Controls.Add(Me.txtaddress, 1, 6)
        Me.tlpLedger.Controls.Add(Me.lblOpType, 0, 10)
        Me.tlpLedger.Controls.Add(Me.cmbState, 1, 17)
        Me.tlpLedger.Controls.Add(Me.lblState, 0, 17)
        Me.tlpLedger.Controls.Add(Me.lblWhatsApp, 0, 15)
        Me.tlpLedger.Controls.Add(Me.txtWhatsAppNo, 1, 15)
        Me.tlpLedger.Controls.Add(Me.lblArea, 0, 18)
        Me.tlpLedger.Controls.Add(Me.lblEmail, 0, 16)
        Me.tlpLedger.Controls.Add(Me.CboArea, 1, 18)
        Me.tlpLedger.Controls.Add(Me.txtEmail, 1, 16)
        Me.tlpLedger.Controls.Add(Me.lblDIscPerOnBill, 0, 22)
        Me.tlpLedger.Controls.Add(Me.lblCreditAmount, 0, 20)
        Me.tlpLedger.Controls.Add(Me.txtDiscountBill, 1, 22)
        Me.tlpLedger.Controls.Add(Me.txtCreditlimit, 1, 20)
        Me.tlpLedger.Controls.Add(Me.cboHNSCODE, 1, 39)
        Me.tlpLedger.Controls.Add(Me.cboTaxParameterType, 1, 37)
        Me.tlpLedger.Controls.Add(Me.lblHSNCODE, 0, 39)
        Me.tlpLedger.Controls.Add(Me.lblTaxParameter, 0, 37)
        Me.tlpLedger.Controls.Add(Me.lblDiffOpn, 1, 8)
        Me.tlpLedger.Controls.Add(Me.lblAdddress, 0, 6)
        Me.tlpLedger.Controls.Add(Me.lblCustomerCard, 0, 24)
        Me.tlpLedger.Controls.Add(Me.cboCustomerCard, 1, 24)
        Me.tlpLedger.Controls.Add(Me.btnNewState, 2, 17)
        Me.tlpLedger.Controls.Add(Me.btnNewArea, 2, 18)
        Me.tlpLedger.Controls.Add(Me.cboDRCR, 1, 10)
        Me.tlpLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpLedger.Location = New System.Drawing.Point(3, 3)
        Me.tlpLedger.Name = "tlpLedger"
        Me.tlpLedger.RowCount = 44
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLedger.Size = New System.Drawing.Size(568, 444)
        Me.tlpLedger.TabIndex = 0
        '
        'txtPinCode
        '
        Me.txtPinCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtPinCode.DecimalPlaces = 2
        Me.txtPinCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPinCode.FocusBackColor = System.Drawing.Color.White
        Me.txtPinCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtPinCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPinCode.ForeColor = System.Drawing.Color.Silver
        Me.txtPinCode.InlineText = "Enter Pin Code"
        Me.txtPinCode.IsNegativeAllowed = False
        Me.txtPinCode.Location = New System.Drawing.Point(213, 303)
        Me.txtPinCode.MaxLength = 20
        Me.txtPinCode.MaxLines = 0R
        Me.txtPinCode.MaxValue = 0R
        Me.txtPinCode.MinValue = 0R
        Me.txtPinCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPinCode.Name = "txtPinCode"
        Me.txtPinCode.ShowSearchButton = True
        Me.txtPinCode.Size = New System.Drawing.Size(312, 30)
        Me.txtPinCode.SuppressNavigation = False
        Me.txtPinCode.TabIndex = 92
        Me.txtPinCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 300)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(204, 26)
        Me.LabelDCS3.TabIndex = 91
        Me.LabelDCS3.Text = "PinCode"
        '
        'CMBmESSAGINGtYPE
        '
        Me.CMBmESSAGINGtYPE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CMBmESSAGINGtYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBmESSAGINGtYPE.FocusBackColor = System.Drawing.Color.White
        Me.CMBmESSAGINGtYPE.FocusForeColor = System.Drawing.Color.Black
        Me.CMBmESSAGINGtYPE.FormattingEnabled = True
        Me.CMBmESSAGINGtYPE.Items.AddRange(New Object() {"SMS", "WHATSAPP"})
        Me.CMBmESSAGINGtYPE.Location = New System.Drawing.Point(213, 1373)
        Me.CMBmESSAGINGtYPE.Name = "CMBmESSAGINGtYPE"
        Me.CMBmESSAGINGtYPE.Size = New System.Drawing.Size(312, 29)
        Me.CMBmESSAGINGtYPE.StrictItemSelect = True
        Me.CMBmESSAGINGtYPE.SuppressNavigation = False
        Me.CMBmESSAGINGtYPE.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 1370)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 30)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Messaging Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTaxParameter
        '
        Me.cboTaxParameter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTaxParameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxParameter.FocusBackColor = System.Drawing.Color.White
        Me.cboTaxParameter.FocusForeColor = System.Drawing.Color.Black
        Me.cboTaxParameter.FormattingEnabled = True
        Me.cboTaxParameter.Items.AddRange(New Object() {"DEFAULT", "EXCEMPTED", "TAXABLE", "TAXIGST", "TAXCGST", "TAXSGST", "TAXFLOODCESS", "TAX"})
        Me.cboTaxParameter.Location = New System.Drawing.Point(213, 1223)
        Me.cboTaxParameter.Name = "cboTaxParameter"
        Me.cboTaxParameter.Size = New System.Drawing.Size(312, 29)
        Me.cboTaxParameter.StrictItemSelect = False
        Me.cboTaxParameter.SuppressNavigation = False
        Me.cboTaxParameter.TabIndex = 88
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 1220)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(204, 30)
        Me.LabelDCS2.TabIndex = 87
        Me.LabelDCS2.Text = "Tax Parameter"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblACgroupTree
        '
        Me.lblACgroupTree.AutoSize = True
        Me.lblACgroupTree.DisableRightButtonSwap = False
        Me.lblACgroupTree.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblACgroupTree.Location = New System.Drawing.Point(3, 150)
        Me.lblACgroupTree.Name = "lblACgroupTree"
        Me.lblACgroupTree.SecondaryText = Nothing
        Me.lblACgroupTree.Size = New System.Drawing.Size(204, 23)
        Me.lblACgroupTree.TabIndex = 6
        Me.lblACgroupTree.Text = "Account GroupTree"
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 326)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(204, 24)
        Me.LabelDCS1.TabIndex = 8
        Me.LabelDCS1.Text = "Difference in Opening Balance"
        '
        'txtSGSTPer
        '
        Me.txtSGSTPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtSGSTPer.DecimalPlaces = 2
        Me.txtSGSTPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSGSTPer.Enabled = False
        Me.txtSGSTPer.FocusBackColor = System.Drawing.Color.White
        Me.txtSGSTPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtSGSTPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSGSTPer.ForeColor = System.Drawing.Color.Silver
        Me.txtSGSTPer.InlineText = Nothing
        Me.txtSGSTPer.IsNegativeAllowed = False
        Me.txtSGSTPer.Location = New System.Drawing.Point(213, 1343)
        Me.txtSGSTPer.MaxLength = 10
        Me.txtSGSTPer.MaxLines = 0R
        Me.txtSGSTPer.MaxValue = 0R
        Me.txtSGSTPer.MinValue = 0R
        Me.txtSGSTPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSGSTPer.Name = "txtSGSTPer"
        Me.txtSGSTPer.ShowSearchButton = False
        Me.txtSGSTPer.Size = New System.Drawing.Size(312, 30)
        Me.txtSGSTPer.SuppressNavigation = False
        Me.txtSGSTPer.TabIndex = 31
        Me.txtSGSTPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'txtCGSTPer
        '
        Me.txtCGSTPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtCGSTPer.DecimalPlaces = 2
        Me.txtCGSTPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCGSTPer.Enabled = False
        Me.txtCGSTPer.FocusBackColor = System.Drawing.Color.White
        Me.txtCGSTPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtCGSTPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCGSTPer.ForeColor = System.Drawing.Color.Silver
        Me.txtCGSTPer.InlineText = Nothing
        Me.txtCGSTPer.IsNegativeAllowed = False
        Me.txtCGSTPer.Location = New System.Drawing.Point(213, 1313)
        Me.txtCGSTPer.MaxLength = 10
        Me.txtCGSTPer.MaxLines = 0R
        Me.txtCGSTPer.MaxValue = 0R
        Me.txtCGSTPer.MinValue = 0R
        Me.txtCGSTPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCGSTPer.Name = "txtCGSTPer"
        Me.txtCGSTPer.ShowSearchButton = False
        Me.txtCGSTPer.Size = New System.Drawing.Size(312, 30)
        Me.txtCGSTPer.SuppressNavigation = False
        Me.txtCGSTPer.TabIndex = 30
        Me.txtCGSTPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblSGST
        '
        Me.lblSGST.AutoSize = True
        Me.lblSGST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSGST.Location = New System.Drawing.Point(3, 1340)
        Me.lblSGST.Name = "lblSGST"
        Me.lblSGST.Size = New System.Drawing.Size(204, 30)
        Me.lblSGST.TabIndex = 30
        Me.lblSGST.Text = "SGST"
        Me.lblSGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIGSTPer
        '
        Me.txtIGSTPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtIGSTPer.DecimalPlaces = 2
        Me.txtIGSTPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIGSTPer.Enabled = False
        Me.txtIGSTPer.FocusBackColor = System.Drawing.Color.White
        Me.txtIGSTPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtIGSTPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtIGSTPer.ForeColor = System.Drawing.Color.Silver
        Me.txtIGSTPer.InlineText = Nothing
        Me.txtIGSTPer.IsNegativeAllowed = False
        Me.txtIGSTPer.Location = New System.Drawing.Point(213, 1283)
        Me.txtIGSTPer.MaxLength = 10
        Me.txtIGSTPer.MaxLines = 0R
        Me.txtIGSTPer.MaxValue = 0R
        Me.txtIGSTPer.MinValue = 0R
        Me.txtIGSTPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIGSTPer.Name = "txtIGSTPer"
        Me.txtIGSTPer.ShowSearchButton = False
        Me.txtIGSTPer.Size = New System.Drawing.Size(312, 30)
        Me.txtIGSTPer.SuppressNavigation = False
        Me.txtIGSTPer.TabIndex = 29
        Me.txtIGSTPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'txtTransComn
        '
        Me.txtTransComn.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtTransComn.DecimalPlaces = 2
        Me.txtTransComn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTransComn.FocusBackColor = System.Drawing.Color.White
        Me.txtTransComn.FocusForeColor = System.Drawing.Color.Black
        Me.txtTransComn.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTransComn.ForeColor = System.Drawing.Color.Silver
        Me.txtTransComn.InlineText = "Enter Transation Commision"
        Me.txtTransComn.IsNegativeAllowed = False
        Me.txtTransComn.Location = New System.Drawing.Point(213, 1043)
        Me.txtTransComn.MaxLength = 50
        Me.txtTransComn.MaxLines = 0R
        Me.txtTransComn.MaxValue = 0R
        Me.txtTransComn.MinValue = 0R
        Me.txtTransComn.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTransComn.Name = "txtTransComn"
        Me.txtTransComn.ShowSearchButton = False
        Me.txtTransComn.Size = New System.Drawing.Size(312, 30)
        Me.txtTransComn.SuppressNavigation = False
        Me.txtTransComn.TabIndex = 31
        Me.txtTransComn.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        Me.txtTransComn.Visible = False
        '
        'lblCGST
        '
        Me.lblCGST.AutoSize = True
        Me.lblCGST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCGST.Location = New System.Drawing.Point(3, 1310)
        Me.lblCGST.Name = "lblCGST"
        Me.lblCGST.Size = New System.Drawing.Size(204, 30)
        Me.lblCGST.TabIndex = 29
        Me.lblCGST.Text = "CGST"
        Me.lblCGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tgsblnCoupon
        '
        Me.tgsblnCoupon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsblnCoupon.Location = New System.Drawing.Point(213, 1013)
        Me.tgsblnCoupon.Name = "tgsblnCoupon"
        Me.tgsblnCoupon.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsblnCoupon.OffText = "Disable"
        Me.tgsblnCoupon.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsblnCoupon.OnText = "Enable"
        Me.tgsblnCoupon.Size = New System.Drawing.Size(312, 24)
        Me.tgsblnCoupon.TabIndex = 30
        '
        'lblTransCommsn
        '
        Me.lblTransCommsn.AutoSize = True
        Me.lblTransCommsn.DisableRightButtonSwap = False
        Me.lblTransCommsn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTransCommsn.Location = New System.Drawing.Point(3, 1040)
        Me.lblTransCommsn.Name = "lblTransCommsn"
        Me.lblTransCommsn.SecondaryText = Nothing
        Me.lblTransCommsn.Size = New System.Drawing.Size(204, 30)
        Me.lblTransCommsn.TabIndex = 16
        Me.lblTransCommsn.Text = "Commision"
        Me.lblTransCommsn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransCommsn.Visible = False
        '
        'lblIGST
        '
        Me.lblIGST.AutoSize = True
        Me.lblIGST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIGST.Location = New System.Drawing.Point(3, 1280)
        Me.lblIGST.Name = "lblIGST"
        Me.lblIGST.Size = New System.Drawing.Size(204, 30)
        Me.lblIGST.TabIndex = 28
        Me.lblIGST.Text = "IGST"
        Me.lblIGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tgsBlnWallet
        '
        Me.tgsBlnWallet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsBlnWallet.Location = New System.Drawing.Point(213, 983)
        Me.tgsBlnWallet.Name = "tgsBlnWallet"
        Me.tgsBlnWallet.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsBlnWallet.OffText = "Disable"
        Me.tgsBlnWallet.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsBlnWallet.OnText = "Enable"
        Me.tgsBlnWallet.Size = New System.Drawing.Size(312, 24)
        Me.tgsBlnWallet.TabIndex = 29
        '
        'lblCouponLedger
        '
        Me.lblCouponLedger.AutoSize = True
        Me.lblCouponLedger.DisableRightButtonSwap = False
        Me.lblCouponLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCouponLedger.Location = New System.Drawing.Point(3, 1010)
        Me.lblCouponLedger.Name = "lblCouponLedger"
        Me.lblCouponLedger.SecondaryText = Nothing
        Me.lblCouponLedger.Size = New System.Drawing.Size(204, 30)
        Me.lblCouponLedger.TabIndex = 14
        Me.lblCouponLedger.Text = "Coupon   Ledger"
        Me.lblCouponLedger.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tgsblnBank
        '
        Me.tgsblnBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsblnBank.Location = New System.Drawing.Point(213, 953)
        Me.tgsblnBank.Name = "tgsblnBank"
        Me.tgsblnBank.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsblnBank.OffText = "Disable"
        Me.tgsblnBank.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsblnBank.OnText = "Enable"
        Me.tgsblnBank.Size = New System.Drawing.Size(312, 24)
        Me.tgsblnBank.TabIndex = 29
        '
        'tgsblnBillWise
        '
        Me.tgsblnBillWise.BackColor = System.Drawing.Color.Transparent
        Me.tgsblnBillWise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsblnBillWise.Location = New System.Drawing.Point(213, 923)
        Me.tgsblnBillWise.Name = "tgsblnBillWise"
        Me.tgsblnBillWise.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsblnBillWise.OffText = "Disable"
        Me.tgsblnBillWise.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsblnBillWise.OnText = "Enable"
        Me.tgsblnBillWise.Size = New System.Drawing.Size(312, 24)
        Me.tgsblnBillWise.TabIndex = 28
        '
        'TgsSmswelcom
        '
        Me.TgsSmswelcom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsSmswelcom.Location = New System.Drawing.Point(213, 1103)
        Me.TgsSmswelcom.Name = "TgsSmswelcom"
        Me.TgsSmswelcom.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsSmswelcom.OffText = "No"
        Me.TgsSmswelcom.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsSmswelcom.OnText = "Yes"
        Me.TgsSmswelcom.Size = New System.Drawing.Size(312, 24)
        Me.TgsSmswelcom.TabIndex = 33
        Me.TgsSmswelcom.Visible = False
        '
        'cboSMSSchID
        '
        Me.cboSMSSchID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSMSSchID.FocusBackColor = System.Drawing.Color.White
        Me.cboSMSSchID.FocusForeColor = System.Drawing.Color.Black
        Me.cboSMSSchID.FormattingEnabled = True
        Me.cboSMSSchID.Location = New System.Drawing.Point(213, 1073)
        Me.cboSMSSchID.Name = "cboSMSSchID"
        Me.cboSMSSchID.Size = New System.Drawing.Size(312, 29)
        Me.cboSMSSchID.StrictItemSelect = False
        Me.cboSMSSchID.SuppressNavigation = False
        Me.cboSMSSchID.TabIndex = 32
        Me.cboSMSSchID.Visible = False
        '
        'DTPDOB
        '
        Me.DTPDOB.CustomFormat = "dd-MMM-yyyy"
        Me.DTPDOB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DTPDOB.FocusBackColor = System.Drawing.Color.White
        Me.DTPDOB.FocusForeColor = System.Drawing.Color.Black
        Me.DTPDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDOB.Location = New System.Drawing.Point(213, 1163)
        Me.DTPDOB.Name = "DTPDOB"
        Me.DTPDOB.Size = New System.Drawing.Size(312, 29)
        Me.DTPDOB.TabIndex = 35
        Me.DTPDOB.Value = New Date(2017, 2, 6, 0, 0, 0, 0)
        Me.DTPDOB.ValueFormatted = New Date(2017, 2, 6, 0, 0, 0, 0)
        '
        'lblBirthday
        '
        Me.lblBirthday.AutoSize = True
        Me.lblBirthday.DisableRightButtonSwap = False
        Me.lblBirthday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBirthday.Location = New System.Drawing.Point(3, 1160)
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.SecondaryText = Nothing
        Me.lblBirthday.Size = New System.Drawing.Size(204, 30)
        Me.lblBirthday.TabIndex = 47
        Me.lblBirthday.Text = "Birth Day"
        Me.lblBirthday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTDS
        '
        Me.txtTDS.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtTDS.DecimalPlaces = 0
        Me.txtTDS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTDS.FocusBackColor = System.Drawing.Color.White
        Me.txtTDS.FocusForeColor = System.Drawing.Color.Black
        Me.txtTDS.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTDS.ForeColor = System.Drawing.Color.Silver
        Me.txtTDS.InlineText = "Enter TDS"
        Me.txtTDS.IsNegativeAllowed = False
        Me.txtTDS.Location = New System.Drawing.Point(213, 1133)
        Me.txtTDS.MaxLength = 50
        Me.txtTDS.MaxLines = 0R
        Me.txtTDS.MaxValue = 0R
        Me.txtTDS.MinValue = 0R
        Me.txtTDS.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTDS.Name = "txtTDS"
        Me.txtTDS.ShowSearchButton = False
        Me.txtTDS.Size = New System.Drawing.Size(312, 30)
        Me.txtTDS.SuppressNavigation = False
        Me.txtTDS.TabIndex = 34
        Me.txtTDS.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblTDS
        '
        Me.lblTDS.AutoSize = True
        Me.lblTDS.DisableRightButtonSwap = False
        Me.lblTDS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTDS.Location = New System.Drawing.Point(3, 1130)
        Me.lblTDS.Name = "lblTDS"
        Me.lblTDS.SecondaryText = Nothing
        Me.lblTDS.Size = New System.Drawing.Size(204, 30)
        Me.lblTDS.TabIndex = 45
        Me.lblTDS.Text = "TDS Percentage"
        Me.lblTDS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSendWelcomeSMS
        '
        Me.lblSendWelcomeSMS.AutoSize = True
        Me.lblSendWelcomeSMS.DisableRightButtonSwap = False
        Me.lblSendWelcomeSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSendWelcomeSMS.Location = New System.Drawing.Point(3, 1100)
        Me.lblSendWelcomeSMS.Name = "lblSendWelcomeSMS"
        Me.lblSendWelcomeSMS.SecondaryText = Nothing
        Me.lblSendWelcomeSMS.Size = New System.Drawing.Size(204, 30)
        Me.lblSendWelcomeSMS.TabIndex = 39
        Me.lblSendWelcomeSMS.Text = "Send Welcome SMS"
        Me.lblSendWelcomeSMS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSendWelcomeSMS.Visible = False
        '
        'lblSMSScheme
        '
        Me.lblSMSScheme.AutoSize = True
        Me.lblSMSScheme.DisableRightButtonSwap = False
        Me.lblSMSScheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSMSScheme.Location = New System.Drawing.Point(3, 1070)
        Me.lblSMSScheme.Name = "lblSMSScheme"
        Me.lblSMSScheme.SecondaryText = Nothing
        Me.lblSMSScheme.Size = New System.Drawing.Size(204, 30)
        Me.lblSMSScheme.TabIndex = 37
        Me.lblSMSScheme.Text = "SMS Scheme"
        Me.lblSMSScheme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSMSScheme.Visible = False
        '
        'lblWalletLedger
        '
        Me.lblWalletLedger.AutoSize = True
        Me.lblWalletLedger.DisableRightButtonSwap = False
        Me.lblWalletLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWalletLedger.Location = New System.Drawing.Point(3, 980)
        Me.lblWalletLedger.Name = "lblWalletLedger"
        Me.lblWalletLedger.SecondaryText = Nothing
        Me.lblWalletLedger.Size = New System.Drawing.Size(204, 30)
        Me.lblWalletLedger.TabIndex = 12
        Me.lblWalletLedger.Text = "Wallet  Ledger"
        Me.lblWalletLedger.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBankNote
        '
        Me.txtBankNote.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtBankNote.DecimalPlaces = 0
        Me.txtBankNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBankNote.FocusBackColor = System.Drawing.Color.White
        Me.txtBankNote.FocusForeColor = System.Drawing.Color.Black
        Me.txtBankNote.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBankNote.ForeColor = System.Drawing.Color.Silver
        Me.txtBankNote.InlineText = "Enter Bank Note"
        Me.txtBankNote.IsNegativeAllowed = False
        Me.txtBankNote.Location = New System.Drawing.Point(213, 893)
        Me.txtBankNote.MaxLength = 100
        Me.txtBankNote.MaxLines = 0R
        Me.txtBankNote.MaxValue = 0R
        Me.txtBankNote.MinValue = 0R
        Me.txtBankNote.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBankNote.Name = "txtBankNote"
        Me.txtBankNote.ShowSearchButton = False
        Me.txtBankNote.Size = New System.Drawing.Size(312, 30)
        Me.txtBankNote.SuppressNavigation = False
        Me.txtBankNote.TabIndex = 27
        Me.txtBankNote.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DisableRightButtonSwap = False
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Location = New System.Drawing.Point(3, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.SecondaryText = Nothing
        Me.lblName.Size = New System.Drawing.Size(204, 30)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Ledger Name : "
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBankLedger
        '
        Me.lblBankLedger.AutoSize = True
        Me.lblBankLedger.DisableRightButtonSwap = False
        Me.lblBankLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBankLedger.Location = New System.Drawing.Point(3, 950)
        Me.lblBankLedger.Name = "lblBankLedger"
        Me.lblBankLedger.SecondaryText = Nothing
        Me.lblBankLedger.Size = New System.Drawing.Size(204, 30)
        Me.lblBankLedger.TabIndex = 10
        Me.lblBankLedger.Text = "Bank Ledger"
        Me.lblBankLedger.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBankIFSCCode
        '
        Me.txtBankIFSCCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtBankIFSCCode.DecimalPlaces = 0
        Me.txtBankIFSCCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBankIFSCCode.FocusBackColor = System.Drawing.Color.White
        Me.txtBankIFSCCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtBankIFSCCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBankIFSCCode.ForeColor = System.Drawing.Color.Silver
        Me.txtBankIFSCCode.InlineText = "Enter Bank IFSC Code"
        Me.txtBankIFSCCode.IsNegativeAllowed = False
        Me.txtBankIFSCCode.Location = New System.Drawing.Point(213, 863)
        Me.txtBankIFSCCode.MaxLength = 30
        Me.txtBankIFSCCode.MaxLines = 0R
        Me.txtBankIFSCCode.MaxValue = 0R
        Me.txtBankIFSCCode.MinValue = 0R
        Me.txtBankIFSCCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBankIFSCCode.Name = "txtBankIFSCCode"
        Me.txtBankIFSCCode.ShowSearchButton = False
        Me.txtBankIFSCCode.Size = New System.Drawing.Size(312, 30)
        Me.txtBankIFSCCode.SuppressNavigation = False
        Me.txtBankIFSCCode.TabIndex = 26
        Me.txtBankIFSCCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblBankNote
        '
        Me.lblBankNote.AutoSize = True
        Me.lblBankNote.DisableRightButtonSwap = False
        Me.lblBankNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBankNote.Location = New System.Drawing.Point(3, 890)
        Me.lblBankNote.Name = "lblBankNote"
        Me.lblBankNote.SecondaryText = Nothing
        Me.lblBankNote.Size = New System.Drawing.Size(204, 30)
        Me.lblBankNote.TabIndex = 36
        Me.lblBankNote.Text = "Bank Note"
        Me.lblBankNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBillWiseDiscount
        '
        Me.lblBillWiseDiscount.AutoSize = True
        Me.lblBillWiseDiscount.DisableRightButtonSwap = False
        Me.lblBillWiseDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBillWiseDiscount.Location = New System.Drawing.Point(3, 920)
        Me.lblBillWiseDiscount.Name = "lblBillWiseDiscount"
        Me.lblBillWiseDiscount.SecondaryText = Nothing
        Me.lblBillWiseDiscount.Size = New System.Drawing.Size(204, 30)
        Me.lblBillWiseDiscount.TabIndex = 8
        Me.lblBillWiseDiscount.Text = "BillWise Discount"
        Me.lblBillWiseDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtName.DecimalPlaces = 0
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.FocusBackColor = System.Drawing.Color.White
        Me.txtName.FocusForeColor = System.Drawing.Color.Black
        Me.txtName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtName.ForeColor = System.Drawing.Color.Silver
        Me.txtName.InlineText = "Enter Ledger Name"
        Me.txtName.IsNegativeAllowed = False
        Me.txtName.Location = New System.Drawing.Point(213, 3)
        Me.txtName.MaxLength = 150
        Me.txtName.MaxLines = 0R
        Me.txtName.MaxValue = 0R
        Me.txtName.MinValue = 0R
        Me.txtName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtName.Name = "txtName"
        Me.txtName.ShowSearchButton = False
        Me.txtName.Size = New System.Drawing.Size(312, 30)
        Me.txtName.SuppressNavigation = False
        Me.txtName.TabIndex = 1
        Me.txtName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblAliasName
        '
        Me.lblAliasName.AutoSize = True
        Me.lblAliasName.DisableRightButtonSwap = False
        Me.lblAliasName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAliasName.Location = New System.Drawing.Point(3, 30)
        Me.lblAliasName.Name = "lblAliasName"
        Me.lblAliasName.SecondaryText = Nothing
        Me.lblAliasName.Size = New System.Drawing.Size(204, 30)
        Me.lblAliasName.TabIndex = 2
        Me.lblAliasName.Text = "Alias Name : Unique"
        Me.lblAliasName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAliasName
        '
        Me.txtAliasName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtAliasName.DecimalPlaces = 0
        Me.txtAliasName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAliasName.FocusBackColor = System.Drawing.Color.White
        Me.txtAliasName.FocusForeColor = System.Drawing.Color.Black
        Me.txtAliasName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtAliasName.ForeColor = System.Drawing.Color.Silver
        Me.txtAliasName.InlineText = "Enter Alias Name"
        Me.txtAliasName.IsNegativeAllowed = False
        Me.txtAliasName.Location = New System.Drawing.Point(213, 33)
        Me.txtAliasName.MaxLength = 150
        Me.txtAliasName.MaxLines = 0R
        Me.txtAliasName.MaxValue = 0R
        Me.txtAliasName.MinValue = 0R
        Me.txtAliasName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAliasName.Name = "txtAliasName"
        Me.txtAliasName.ShowSearchButton = False
        Me.txtAliasName.Size = New System.Drawing.Size(312, 30)
        Me.txtAliasName.SuppressNavigation = False
        Me.txtAliasName.TabIndex = 2
        Me.txtAliasName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblBankIFSC
        '
        Me.lblBankIFSC.AutoSize = True
        Me.lblBankIFSC.DisableRightButtonSwap = False
        Me.lblBankIFSC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBankIFSC.Location = New System.Drawing.Point(3, 860)
        Me.lblBankIFSC.Name = "lblBankIFSC"
        Me.lblBankIFSC.SecondaryText = Nothing
        Me.lblBankIFSC.Size = New System.Drawing.Size(204, 30)
        Me.lblBankIFSC.TabIndex = 36
        Me.lblBankIFSC.Text = "Bank IFSC Code"
        Me.lblBankIFSC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnicodename
        '
        Me.lblUnicodename.AutoSize = True
        Me.lblUnicodename.DisableRightButtonSwap = False
        Me.lblUnicodename.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUnicodename.Location = New System.Drawing.Point(3, 60)
        Me.lblUnicodename.Name = "lblUnicodename"
        Me.lblUnicodename.SecondaryText = Nothing
        Me.lblUnicodename.Size = New System.Drawing.Size(204, 30)
        Me.lblUnicodename.TabIndex = 3
        Me.lblUnicodename.Text = "Ledger Name Unicode : "
        Me.lblUnicodename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLedgerNameUnicode
        '
        Me.txtLedgerNameUnicode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtLedgerNameUnicode.DecimalPlaces = 0
        Me.txtLedgerNameUnicode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLedgerNameUnicode.FocusBackColor = System.Drawing.Color.White
        Me.txtLedgerNameUnicode.FocusForeColor = System.Drawing.Color.Black
        Me.txtLedgerNameUnicode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtLedgerNameUnicode.ForeColor = System.Drawing.Color.Silver
        Me.txtLedgerNameUnicode.InlineText = "Enter Ledger Name Unicode"
        Me.txtLedgerNameUnicode.IsNegativeAllowed = False
        Me.txtLedgerNameUnicode.Location = New System.Drawing.Point(213, 63)
        Me.txtLedgerNameUnicode.MaxLength = 150
        Me.txtLedgerNameUnicode.MaxLines = 0R
        Me.txtLedgerNameUnicode.MaxValue = 0R
        Me.txtLedgerNameUnicode.MinValue = 0R
        Me.txtLedgerNameUnicode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLedgerNameUnicode.Name = "txtLedgerNameUnicode"
        Me.txtLedgerNameUnicode.ShowSearchButton = False
        Me.txtLedgerNameUnicode.Size = New System.Drawing.Size(312, 30)
        Me.txtLedgerNameUnicode.SuppressNavigation = False
        Me.txtLedgerNameUnicode.TabIndex = 3
        Me.txtLedgerNameUnicode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblACgroup
        '
        Me.lblACgroup.AutoSize = True
        Me.lblACgroup.DisableRightButtonSwap = False
        Me.lblACgroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblACgroup.Location = New System.Drawing.Point(3, 120)
        Me.lblACgroup.Name = "lblACgroup"
        Me.lblACgroup.SecondaryText = Nothing
        Me.lblACgroup.Size = New System.Drawing.Size(204, 30)
        Me.lblACgroup.TabIndex = 5
        Me.lblACgroup.Text = "ACCOUNTGROUP"
        Me.lblACgroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPriceList
        '
        Me.cboPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboPriceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriceList.FocusBackColor = System.Drawing.Color.White
        Me.cboPriceList.FocusForeColor = System.Drawing.Color.Black
        Me.cboPriceList.FormattingEnabled = True
        Me.cboPriceList.Location = New System.Drawing.Point(213, 773)
        Me.cboPriceList.Name = "cboPriceList"
        Me.cboPriceList.Size = New System.Drawing.Size(312, 29)
        Me.cboPriceList.StrictItemSelect = False
        Me.cboPriceList.SuppressNavigation = False
        Me.cboPriceList.TabIndex = 23
        '
        'lblPriceList
        '
        Me.lblPriceList.AutoSize = True
        Me.lblPriceList.DisableRightButtonSwap = False
        Me.lblPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPriceList.Location = New System.Drawing.Point(3, 770)
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.SecondaryText = Nothing
        Me.lblPriceList.Size = New System.Drawing.Size(204, 30)
        Me.lblPriceList.TabIndex = 24
        Me.lblPriceList.Text = "Pricelist"
        Me.lblPriceList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLandPhone
        '
        Me.lblLandPhone.AutoSize = True
        Me.lblLandPhone.DisableRightButtonSwap = False
        Me.lblLandPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLandPhone.Location = New System.Drawing.Point(3, 470)
        Me.lblLandPhone.Name = "lblLandPhone"
        Me.lblLandPhone.SecondaryText = Nothing
        Me.lblLandPhone.Size = New System.Drawing.Size(204, 30)
        Me.lblLandPhone.TabIndex = 13
        Me.lblLandPhone.Text = "Land Phone Number"
        Me.lblLandPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBankAccountNo
        '
        Me.txtBankAccountNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtBankAccountNo.DecimalPlaces = 0
        Me.txtBankAccountNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBankAccountNo.FocusBackColor = System.Drawing.Color.White
        Me.txtBankAccountNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtBankAccountNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBankAccountNo.ForeColor = System.Drawing.Color.Silver
        Me.txtBankAccountNo.InlineText = "Enter Bank Account Number"
        Me.txtBankAccountNo.IsNegativeAllowed = False
        Me.txtBankAccountNo.Location = New System.Drawing.Point(213, 833)
        Me.txtBankAccountNo.MaxLength = 30
        Me.txtBankAccountNo.MaxLines = 0R
        Me.txtBankAccountNo.MaxValue = 0R
        Me.txtBankAccountNo.MinValue = 0R
        Me.txtBankAccountNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBankAccountNo.Name = "txtBankAccountNo"
        Me.txtBankAccountNo.ShowSearchButton = False
        Me.txtBankAccountNo.Size = New System.Drawing.Size(312, 30)
        Me.txtBankAccountNo.SuppressNavigation = False
        Me.txtBankAccountNo.TabIndex = 25
        Me.txtBankAccountNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblBankACNo
        '
        Me.lblBankACNo.AutoSize = True
        Me.lblBankACNo.DisableRightButtonSwap = False
        Me.lblBankACNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBankACNo.Location = New System.Drawing.Point(3, 830)
        Me.lblBankACNo.Name = "lblBankACNo"
        Me.lblBankACNo.SecondaryText = Nothing
        Me.lblBankACNo.Size = New System.Drawing.Size(204, 30)
        Me.lblBankACNo.TabIndex = 35
        Me.lblBankACNo.Text = "Bank Account Number"
        Me.lblBankACNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPhone
        '
        Me.txtPhone.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtPhone.DecimalPlaces = 0
        Me.txtPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPhone.FocusBackColor = System.Drawing.Color.White
        Me.txtPhone.FocusForeColor = System.Drawing.Color.Black
        Me.txtPhone.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPhone.ForeColor = System.Drawing.Color.Silver
        Me.txtPhone.InlineText = "Enter Landphone Number"
        Me.txtPhone.IsNegativeAllowed = False
        Me.txtPhone.Location = New System.Drawing.Point(213, 473)
        Me.txtPhone.MaxLength = 15
        Me.txtPhone.MaxLines = 0R
        Me.txtPhone.MaxValue = 0R
        Me.txtPhone.MinValue = 0R
        Me.txtPhone.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ShowSearchButton = False
        Me.txtPhone.Size = New System.Drawing.Size(312, 30)
        Me.txtPhone.SuppressNavigation = False
        Me.txtPhone.TabIndex = 13
        Me.txtPhone.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'txtContactPerson
        '
        Me.txtContactPerson.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtContactPerson.DecimalPlaces = 0
        Me.txtContactPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtContactPerson.FocusBackColor = System.Drawing.Color.White
        Me.txtContactPerson.FocusForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Silver
        Me.txtContactPerson.InlineText = "Enter Contact Person "
        Me.txtContactPerson.IsNegativeAllowed = False
        Me.txtContactPerson.Location = New System.Drawing.Point(213, 503)
        Me.txtContactPerson.MaxLines = 0R
        Me.txtContactPerson.MaxValue = 0R
        Me.txtContactPerson.MinValue = 0R
        Me.txtContactPerson.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.ShowSearchButton = False
        Me.txtContactPerson.Size = New System.Drawing.Size(312, 30)
        Me.txtContactPerson.SuppressNavigation = False
        Me.txtContactPerson.TabIndex = 14
        Me.txtContactPerson.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblMobileNumber
        '
        Me.lblMobileNumber.AutoSize = True
        Me.lblMobileNumber.DisableRightButtonSwap = False
        Me.lblMobileNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMobileNumber.Location = New System.Drawing.Point(3, 440)
        Me.lblMobileNumber.Name = "lblMobileNumber"
        Me.lblMobileNumber.SecondaryText = Nothing
        Me.lblMobileNumber.Size = New System.Drawing.Size(204, 30)
        Me.lblMobileNumber.TabIndex = 12
        Me.lblMobileNumber.Text = "Mobile Number"
        Me.lblMobileNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.DisableRightButtonSwap = False
        Me.lblContactPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblContactPerson.Location = New System.Drawing.Point(3, 500)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.SecondaryText = Nothing
        Me.lblContactPerson.Size = New System.Drawing.Size(204, 30)
        Me.lblContactPerson.TabIndex = 14
        Me.lblContactPerson.Text = "Contact Person : "
        Me.lblContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDLNo
        '
        Me.txtDLNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtDLNo.DecimalPlaces = 0
        Me.txtDLNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDLNo.FocusBackColor = System.Drawing.Color.White
        Me.txtDLNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtDLNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDLNo.ForeColor = System.Drawing.Color.Silver
        Me.txtDLNo.InlineText = "Enter Drug Licence No"
        Me.txtDLNo.IsNegativeAllowed = False
        Me.txtDLNo.Location = New System.Drawing.Point(213, 713)
        Me.txtDLNo.MaxLength = 50
        Me.txtDLNo.MaxLines = 0R
        Me.txtDLNo.MaxValue = 0R
        Me.txtDLNo.MinValue = 0R
        Me.txtDLNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDLNo.Name = "txtDLNo"
        Me.txtDLNo.ShowSearchButton = False
        Me.txtDLNo.Size = New System.Drawing.Size(312, 30)
        Me.txtDLNo.SuppressNavigation = False
        Me.txtDLNo.TabIndex = 21
        Me.txtDLNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblDlNo
        '
        Me.lblDlNo.AutoSize = True
        Me.lblDlNo.DisableRightButtonSwap = False
        Me.lblDlNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDlNo.Location = New System.Drawing.Point(3, 710)
        Me.lblDlNo.Name = "lblDlNo"
        Me.lblDlNo.SecondaryText = Nothing
        Me.lblDlNo.Size = New System.Drawing.Size(204, 30)
        Me.lblDlNo.TabIndex = 21
        Me.lblDlNo.Text = "DL Number"
        Me.lblDlNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'trvAccountGroup
        '
        Me.trvAccountGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvAccountGroup.FullRowSelect = True
        Me.trvAccountGroup.HideSelection = False
        Me.trvAccountGroup.ImageIndex = 0
        Me.trvAccountGroup.ImageList = Me.ImageList1
        Me.trvAccountGroup.Location = New System.Drawing.Point(213, 153)
        Me.trvAccountGroup.Name = "trvAccountGroup"
        Me.trvAccountGroup.SelectedImageIndex = 0
        Me.trvAccountGroup.Size = New System.Drawing.Size(312, 84)
        Me.trvAccountGroup.TabIndex = 6
        '
        'txtmobile
        '
        Me.txtmobile.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtmobile.DecimalPlaces = 0
        Me.txtmobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtmobile.FocusBackColor = System.Drawing.Color.White
        Me.txtmobile.FocusForeColor = System.Drawing.Color.Black
        Me.txtmobile.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtmobile.ForeColor = System.Drawing.Color.Silver
        Me.txtmobile.InlineText = "Enter Mobile Number"
        Me.txtmobile.IsNegativeAllowed = False
        Me.txtmobile.Location = New System.Drawing.Point(213, 443)
        Me.txtmobile.MaxLength = 15
        Me.txtmobile.MaxLines = 0R
        Me.txtmobile.MaxValue = 0R
        Me.txtmobile.MinValue = 0R
        Me.txtmobile.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.ShowSearchButton = False
        Me.txtmobile.Size = New System.Drawing.Size(312, 30)
        Me.txtmobile.SuppressNavigation = False
        Me.txtmobile.TabIndex = 12
        Me.txtmobile.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'txtCreditdays
        '
        Me.txtCreditdays.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtCreditdays.DecimalPlaces = 0
        Me.txtCreditdays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCreditdays.FocusBackColor = System.Drawing.Color.White
        Me.txtCreditdays.FocusForeColor = System.Drawing.Color.Black
        Me.txtCreditdays.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCreditdays.ForeColor = System.Drawing.Color.Silver
        Me.txtCreditdays.InlineText = "Enter credit Limit"
        Me.txtCreditdays.IsNegativeAllowed = False
        Me.txtCreditdays.Location = New System.Drawing.Point(213, 653)
        Me.txtCreditdays.MaxLength = 5
        Me.txtCreditdays.MaxLines = 0R
        Me.txtCreditdays.MaxValue = 0R
        Me.txtCreditdays.MinValue = 0R
        Me.txtCreditdays.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCreditdays.Name = "txtCreditdays"
        Me.txtCreditdays.ShowSearchButton = False
        Me.txtCreditdays.Size = New System.Drawing.Size(312, 30)
        Me.txtCreditdays.SuppressNavigation = False
        Me.txtCreditdays.TabIndex = 19
        Me.txtCreditdays.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblCreditDays
        '
        Me.lblCreditDays.AutoSize = True
        Me.lblCreditDays.DisableRightButtonSwap = False
        Me.lblCreditDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCreditDays.Location = New System.Drawing.Point(3, 650)
        Me.lblCreditDays.Name = "lblCreditDays"
        Me.lblCreditDays.SecondaryText = Nothing
        Me.lblCreditDays.Size = New System.Drawing.Size(204, 30)
        Me.lblCreditDays.TabIndex = 19
        Me.lblCreditDays.Text = "Credit Days"
        Me.lblCreditDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboAccountGroup
        '
        Me.cboAccountGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboAccountGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountGroup.FocusBackColor = System.Drawing.Color.White
        Me.cboAccountGroup.FocusForeColor = System.Drawing.Color.Black
        Me.cboAccountGroup.FormattingEnabled = True
        Me.cboAccountGroup.Items.AddRange(New Object() {"Customer", "Supplier", "ledger"})
        Me.cboAccountGroup.Location = New System.Drawing.Point(213, 123)
        Me.cboAccountGroup.Name = "cboAccountGroup"
        Me.cboAccountGroup.Size = New System.Drawing.Size(312, 29)
        Me.cboAccountGroup.StrictItemSelect = True
        Me.cboAccountGroup.SuppressNavigation = False
        Me.cboAccountGroup.TabIndex = 5
        '
        'lblunicodeAliasename
        '
        Me.lblunicodeAliasename.AutoSize = True
        Me.lblunicodeAliasename.DisableRightButtonSwap = False
        Me.lblunicodeAliasename.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblunicodeAliasename.Location = New System.Drawing.Point(3, 90)
        Me.lblunicodeAliasename.Name = "lblunicodeAliasename"
        Me.lblunicodeAliasename.SecondaryText = Nothing
        Me.lblunicodeAliasename.Size = New System.Drawing.Size(204, 30)
        Me.lblunicodeAliasename.TabIndex = 4
        Me.lblunicodeAliasename.Text = "Ledger Alias Name Unicode :"
        Me.lblunicodeAliasename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOpen
        '
        Me.txtOpen.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtOpen.DecimalPlaces = 2
        Me.txtOpen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOpen.FocusBackColor = System.Drawing.Color.White
        Me.txtOpen.FocusForeColor = System.Drawing.Color.Black
        Me.txtOpen.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOpen.ForeColor = System.Drawing.Color.Silver
        Me.txtOpen.InlineText = "Enter OP Type"
        Me.txtOpen.IsNegativeAllowed = False
        Me.txtOpen.Location = New System.Drawing.Point(213, 353)
        Me.txtOpen.MaxLength = 20
        Me.txtOpen.MaxLines = 0R
        Me.txtOpen.MaxValue = 0R
        Me.txtOpen.MinValue = 0R
        Me.txtOpen.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOpen.Name = "txtOpen"
        Me.txtOpen.ShowSearchButton = True
        Me.txtOpen.Size = New System.Drawing.Size(312, 30)
        Me.txtOpen.SuppressNavigation = False
        Me.txtOpen.TabIndex = 9
        Me.txtOpen.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblOpeningBalance
        '
        Me.lblOpeningBalance.AutoSize = True
        Me.lblOpeningBalance.DisableRightButtonSwap = False
        Me.lblOpeningBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOpeningBalance.Location = New System.Drawing.Point(3, 350)
        Me.lblOpeningBalance.Name = "lblOpeningBalance"
        Me.lblOpeningBalance.SecondaryText = Nothing
        Me.lblOpeningBalance.Size = New System.Drawing.Size(204, 30)
        Me.lblOpeningBalance.TabIndex = 9
        Me.lblOpeningBalance.Text = "Opening Balance"
        Me.lblOpeningBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxNo
        '
        Me.txtTaxNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtTaxNo.DecimalPlaces = 0
        Me.txtTaxNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxNo.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxNo.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxNo.InlineText = "Enter Tax registration No"
        Me.txtTaxNo.IsNegativeAllowed = False
        Me.txtTaxNo.Location = New System.Drawing.Point(213, 413)
        Me.txtTaxNo.MaxLength = 30
        Me.txtTaxNo.MaxLines = 0R
        Me.txtTaxNo.MaxValue = 0R
        Me.txtTaxNo.MinValue = 0R
        Me.txtTaxNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxNo.Name = "txtTaxNo"
        Me.txtTaxNo.ShowSearchButton = False
        Me.txtTaxNo.Size = New System.Drawing.Size(312, 30)
        Me.txtTaxNo.SuppressNavigation = False
        Me.txtTaxNo.TabIndex = 11
        Me.txtTaxNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'txtLedgerAliasNameUnicode
        '
        Me.txtLedgerAliasNameUnicode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtLedgerAliasNameUnicode.DecimalPlaces = 0
        Me.txtLedgerAliasNameUnicode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLedgerAliasNameUnicode.FocusBackColor = System.Drawing.Color.White
        Me.txtLedgerAliasNameUnicode.FocusForeColor = System.Drawing.Color.Black
        Me.txtLedgerAliasNameUnicode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtLedgerAliasNameUnicode.ForeColor = System.Drawing.Color.Silver
        Me.txtLedgerAliasNameUnicode.InlineText = "Enter Ledger Alias Name Unicode"
        Me.txtLedgerAliasNameUnicode.IsNegativeAllowed = False
        Me.txtLedgerAliasNameUnicode.Location = New System.Drawing.Point(213, 93)
        Me.txtLedgerAliasNameUnicode.MaxLength = 150
        Me.txtLedgerAliasNameUnicode.MaxLines = 0R
        Me.txtLedgerAliasNameUnicode.MaxValue = 0R
        Me.txtLedgerAliasNameUnicode.MinValue = 0R
        Me.txtLedgerAliasNameUnicode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLedgerAliasNameUnicode.Name = "txtLedgerAliasNameUnicode"
        Me.txtLedgerAliasNameUnicode.ShowSearchButton = False
        Me.txtLedgerAliasNameUnicode.Size = New System.Drawing.Size(312, 30)
        Me.txtLedgerAliasNameUnicode.SuppressNavigation = False
        Me.txtLedgerAliasNameUnicode.TabIndex = 4
        Me.txtLedgerAliasNameUnicode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblTaxRegnNumber
        '
        Me.lblTaxRegnNumber.AutoSize = True
        Me.lblTaxRegnNumber.DisableRightButtonSwap = False
        Me.lblTaxRegnNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaxRegnNumber.Location = New System.Drawing.Point(3, 410)
        Me.lblTaxRegnNumber.Name = "lblTaxRegnNumber"
        Me.lblTaxRegnNumber.SecondaryText = Nothing
        Me.lblTaxRegnNumber.Size = New System.Drawing.Size(204, 30)
        Me.lblTaxRegnNumber.TabIndex = 11
        Me.lblTaxRegnNumber.Text = "Tax Registration Number : "
        Me.lblTaxRegnNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtaddress
        '
        Me.txtaddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtaddress.DecimalPlaces = 0
        Me.txtaddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtaddress.FocusBackColor = System.Drawing.Color.White
        Me.txtaddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtaddress.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtaddress.ForeColor = System.Drawing.Color.Silver
        Me.txtaddress.InlineText = "Enter Address"
        Me.txtaddress.IsNegativeAllowed = False
        Me.txtaddress.Location = New System.Drawing.Point(213, 243)
        Me.txtaddress.MaxLength = 500
        Me.txtaddress.MaxLines = 10R
        Me.txtaddress.MaxValue = 0R
        Me.txtaddress.MinValue = 0R
        Me.txtaddress.Multiline = True
        Me.txtaddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.ShowSearchButton = False
        Me.txtaddress.Size = New System.Drawing.Size(312, 54)
        Me.txtaddress.SuppressNavigation = False
        Me.txtaddress.TabIndex = 7
        Me.txtaddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblOpType
        '
        Me.lblOpType.AutoSize = True
        Me.lblOpType.DisableRightButtonSwap = False
        Me.lblOpType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOpType.Location = New System.Drawing.Point(3, 380)
        Me.lblOpType.Name = "lblOpType"
        Me.lblOpType.SecondaryText = Nothing
        Me.lblOpType.Size = New System.Drawing.Size(204, 30)
        Me.lblOpType.TabIndex = 10
        Me.lblOpType.Text = "Opening Type"
        Me.lblOpType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbState
        '
        Me.cmbState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FocusBackColor = System.Drawing.Color.White
        Me.cmbState.FocusForeColor = System.Drawing.Color.Black
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(213, 593)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(312, 29)
        Me.cmbState.StrictItemSelect = False
        Me.cmbState.SuppressNavigation = False
        Me.cmbState.TabIndex = 17
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.DisableRightButtonSwap = False
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblState.Location = New System.Drawing.Point(3, 590)
        Me.lblState.Name = "lblState"
        Me.lblState.SecondaryText = Nothing
        Me.lblState.Size = New System.Drawing.Size(204, 30)
        Me.lblState.TabIndex = 17
        Me.lblState.Text = "State(New F3,Edit F4)"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWhatsApp
        '
        Me.lblWhatsApp.AutoSize = True
        Me.lblWhatsApp.DisableRightButtonSwap = False
        Me.lblWhatsApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWhatsApp.Location = New System.Drawing.Point(3, 530)
        Me.lblWhatsApp.Name = "lblWhatsApp"
        Me.lblWhatsApp.SecondaryText = Nothing
        Me.lblWhatsApp.Size = New System.Drawing.Size(204, 30)
        Me.lblWhatsApp.TabIndex = 15
        Me.lblWhatsApp.Text = "WhatsApp Number"
        Me.lblWhatsApp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWhatsAppNo
        '
        Me.txtWhatsAppNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtWhatsAppNo.DecimalPlaces = 0
        Me.txtWhatsAppNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWhatsAppNo.FocusBackColor = System.Drawing.Color.White
        Me.txtWhatsAppNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtWhatsAppNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtWhatsAppNo.ForeColor = System.Drawing.Color.Silver
        Me.txtWhatsAppNo.InlineText = "Enter WhatApp Number"
        Me.txtWhatsAppNo.IsNegativeAllowed = False
        Me.txtWhatsAppNo.Location = New System.Drawing.Point(213, 533)
        Me.txtWhatsAppNo.MaxLength = 15
        Me.txtWhatsAppNo.MaxLines = 0R
        Me.txtWhatsAppNo.MaxValue = 0R
        Me.txtWhatsAppNo.MinValue = 0R
        Me.txtWhatsAppNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtWhatsAppNo.Name = "txtWhatsAppNo"
        Me.txtWhatsAppNo.ShowSearchButton = False
        Me.txtWhatsAppNo.Size = New System.Drawing.Size(312, 30)
        Me.txtWhatsAppNo.SuppressNavigation = False
        Me.txtWhatsAppNo.TabIndex = 15
        Me.txtWhatsAppNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.DisableRightButtonSwap = False
        Me.lblArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArea.Location = New System.Drawing.Point(3, 620)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.SecondaryText = Nothing
        Me.lblArea.Size = New System.Drawing.Size(204, 30)
        Me.lblArea.TabIndex = 18
        Me.lblArea.Text = "Area(New F3,Edit F4)"
        Me.lblArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.DisableRightButtonSwap = False
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmail.Location = New System.Drawing.Point(3, 560)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.SecondaryText = Nothing
        Me.lblEmail.Size = New System.Drawing.Size(204, 30)
        Me.lblEmail.TabIndex = 16
        Me.lblEmail.Text = "Email"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CboArea
        '
        Me.CboArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboArea.FocusBackColor = System.Drawing.Color.White
        Me.CboArea.FocusForeColor = System.Drawing.Color.Black
        Me.CboArea.FormattingEnabled = True
        Me.CboArea.Location = New System.Drawing.Point(213, 623)
        Me.CboArea.Name = "CboArea"
        Me.CboArea.Size = New System.Drawing.Size(312, 29)
        Me.CboArea.StrictItemSelect = False
        Me.CboArea.SuppressNavigation = False
        Me.CboArea.TabIndex = 18
        '
        'txtEmail
        '
        Me.txtEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtEmail.DecimalPlaces = 0
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEmail.ForeColor = System.Drawing.Color.Silver
        Me.txtEmail.InlineText = "Enter Email Address"
        Me.txtEmail.IsNegativeAllowed = False
        Me.txtEmail.Location = New System.Drawing.Point(213, 563)
        Me.txtEmail.MaxLength = 30
        Me.txtEmail.MaxLines = 0R
        Me.txtEmail.MaxValue = 0R
        Me.txtEmail.MinValue = 0R
        Me.txtEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ShowSearchButton = False
        Me.txtEmail.Size = New System.Drawing.Size(312, 30)
        Me.txtEmail.SuppressNavigation = False
        Me.txtEmail.TabIndex = 16
        Me.txtEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'lblDIscPerOnBill
        '
        Me.lblDIscPerOnBill.AutoSize = True
        Me.lblDIscPerOnBill.DisableRightButtonSwap = False
        Me.lblDIscPerOnBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDIscPerOnBill.Location = New System.Drawing.Point(3, 740)
        Me.lblDIscPerOnBill.Name = "lblDIscPerOnBill"
        Me.lblDIscPerOnBill.SecondaryText = Nothing
        Me.lblDIscPerOnBill.Size = New System.Drawing.Size(204, 30)
        Me.lblDIscPerOnBill.TabIndex = 22
        Me.lblDIscPerOnBill.Text = "Discount % On bill"
        Me.lblDIscPerOnBill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditAmount
        '
        Me.lblCreditAmount.AutoSize = True
        Me.lblCreditAmount.DisableRightButtonSwap = False
        Me.lblCreditAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCreditAmount.Location = New System.Drawing.Point(3, 680)
        Me.lblCreditAmount.Name = "lblCreditAmount"
        Me.lblCreditAmount.SecondaryText = Nothing
        Me.lblCreditAmount.Size = New System.Drawing.Size(204, 30)
        Me.lblCreditAmount.TabIndex = 20
        Me.lblCreditAmount.Text = "Credit Amount"
        Me.lblCreditAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiscountBill
        '
        Me.txtDiscountBill.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtDiscountBill.DecimalPlaces = 0
        Me.txtDiscountBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscountBill.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscountBill.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscountBill.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscountBill.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscountBill.InlineText = "Enter Discount Percentage on Bill"
        Me.txtDiscountBill.IsNegativeAllowed = False
        Me.txtDiscountBill.Location = New System.Drawing.Point(213, 743)
        Me.txtDiscountBill.MaxLength = 5
        Me.txtDiscountBill.MaxLines = 0R
        Me.txtDiscountBill.MaxValue = 0R
        Me.txtDiscountBill.MinValue = 0R
        Me.txtDiscountBill.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscountBill.Name = "txtDiscountBill"
        Me.txtDiscountBill.ShowSearchButton = False
        Me.txtDiscountBill.Size = New System.Drawing.Size(312, 30)
        Me.txtDiscountBill.SuppressNavigation = False
        Me.txtDiscountBill.TabIndex = 22
        Me.txtDiscountBill.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'txtCreditlimit
        '
        Me.txtCreditlimit.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtCreditlimit.DecimalPlaces = 2
        Me.txtCreditlimit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCreditlimit.FocusBackColor = System.Drawing.Color.White
        Me.txtCreditlimit.FocusForeColor = System.Drawing.Color.Black
        Me.txtCreditlimit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCreditlimit.ForeColor = System.Drawing.Color.Silver
        Me.txtCreditlimit.InlineText = "Enter Credit Amount"
        Me.txtCreditlimit.IsNegativeAllowed = False
        Me.txtCreditlimit.Location = New System.Drawing.Point(213, 683)
        Me.txtCreditlimit.MaxLength = 10
        Me.txtCreditlimit.MaxLines = 0R
        Me.txtCreditlimit.MaxValue = 0R
        Me.txtCreditlimit.MinValue = 0R
        Me.txtCreditlimit.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCreditlimit.Name = "txtCreditlimit"
        Me.txtCreditlimit.ShowSearchButton = False
        Me.txtCreditlimit.Size = New System.Drawing.Size(312, 30)
        Me.txtCreditlimit.SuppressNavigation = False
        Me.txtCreditlimit.TabIndex = 20
        Me.txtCreditlimit.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Custom
        '
        'cboHNSCODE
        '
        Me.cboHNSCODE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboHNSCODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHNSCODE.FocusBackColor = System.Drawing.Color.White
        Me.cboHNSCODE.FocusForeColor = System.Drawing.Color.Black
        Me.cboHNSCODE.FormattingEnabled = True
        Me.cboHNSCODE.ItemHeight = 21
        Me.cboHNSCODE.Location = New System.Drawing.Point(213, 1253)
        Me.cboHNSCODE.Name = "cboHNSCODE"
        Me.cboHNSCODE.Size = New System.Drawing.Size(312, 29)
        Me.cboHNSCODE.StrictItemSelect = False
        Me.cboHNSCODE.SuppressNavigation = False
        Me.cboHNSCODE.TabIndex = 37
        '
        'cboTaxParameterType
        '
        Me.cboTaxParameterType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTaxParameterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxParameterType.FocusBackColor = System.Drawing.Color.White
        Me.cboTaxParameterType.FocusForeColor = System.Drawing.Color.Black
        Me.cboTaxParameterType.FormattingEnabled = True
        Me.cboTaxParameterType.Items.AddRange(New Object() {"DEFAULT", "SALES", "PURCHASE", "SALESRETURN", "PURCHASERETURN"})
        Me.cboTaxParameterType.Location = New System.Drawing.Point(213, 1193)
        Me.cboTaxParameterType.Name = "cboTaxParameterType"
        Me.cboTaxParameterType.Size = New System.Drawing.Size(312, 29)
        Me.cboTaxParameterType.StrictItemSelect = False
        Me.cboTaxParameterType.SuppressNavigation = False
        Me.cboTaxParameterType.TabIndex = 36
        '
        'lblHSNCODE
        '
        Me.lblHSNCODE.AutoSize = True
        Me.lblHSNCODE.DisableRightButtonSwap = False
        Me.lblHSNCODE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHSNCODE.Location = New System.Drawing.Point(3, 1250)
        Me.lblHSNCODE.Name = "lblHSNCODE"
        Me.lblHSNCODE.SecondaryText = Nothing
        Me.lblHSNCODE.Size = New System.Drawing.Size(204, 30)
        Me.lblHSNCODE.TabIndex = 77
        Me.lblHSNCODE.Text = "HSN Code"
        Me.lblHSNCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTaxParameter
        '
        Me.lblTaxParameter.AutoSize = True
        Me.lblTaxParameter.DisableRightButtonSwap = False
        Me.lblTaxParameter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaxParameter.Location = New System.Drawing.Point(3, 1190)
        Me.lblTaxParameter.Name = "lblTaxParameter"
        Me.lblTaxParameter.SecondaryText = Nothing
        Me.lblTaxParameter.Size = New System.Drawing.Size(204, 30)
        Me.lblTaxParameter.TabIndex = 15
        Me.lblTaxParameter.Text = "Tax Parameter Type"
        Me.lblTaxParameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiffOpn
        '
        Me.lblDiffOpn.AutoSize = True
        Me.lblDiffOpn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDiffOpn.DisableRightButtonSwap = False
        Me.lblDiffOpn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDiffOpn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDiffOpn.Location = New System.Drawing.Point(213, 329)
        Me.lblDiffOpn.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDiffOpn.Name = "lblDiffOpn"
        Me.lblDiffOpn.SecondaryText = Nothing
        Me.lblDiffOpn.Size = New System.Drawing.Size(312, 18)
        Me.lblDiffOpn.TabIndex = 8
        Me.lblDiffOpn.Text = "00"
        '
        'lblAdddress
        '
        Me.lblAdddress.AutoSize = True
        Me.lblAdddress.DisableRightButtonSwap = False
        Me.lblAdddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAdddress.Location = New System.Drawing.Point(3, 240)
        Me.lblAdddress.Name = "lblAdddress"
        Me.lblAdddress.SecondaryText = Nothing
        Me.lblAdddress.Size = New System.Drawing.Size(204, 60)
        Me.lblAdddress.TabIndex = 7
        Me.lblAdddress.Text = "Address"
        '
        'lblCustomerCard
        '
        Me.lblCustomerCard.AutoSize = True
        Me.lblCustomerCard.DisableRightButtonSwap = False
        Me.lblCustomerCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCustomerCard.Location = New System.Drawing.Point(3, 800)
        Me.lblCustomerCard.Name = "lblCustomerCard"
        Me.lblCustomerCard.SecondaryText = Nothing
        Me.lblCustomerCard.Size = New System.Drawing.Size(204, 30)
        Me.lblCustomerCard.TabIndex = 20
        Me.lblCustomerCard.Text = "Customer Offer"
        Me.lblCustomerCard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCustomerCard
        '
        Me.cboCustomerCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCustomerCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustomerCard.FocusBackColor = System.Drawing.Color.White
        Me.cboCustomerCard.FocusForeColor = System.Drawing.Color.Black
        Me.cboCustomerCard.FormattingEnabled = True
        Me.cboCustomerCard.Location = New System.Drawing.Point(213, 803)
        Me.cboCustomerCard.Name = "cboCustomerCard"
        Me.cboCustomerCard.Size = New System.Drawing.Size(312, 29)
        Me.cboCustomerCard.StrictItemSelect = True
        Me.cboCustomerCard.SuppressNavigation = False
        Me.cboCustomerCard.TabIndex = 24
        '
        'btnNewState
        '
        Me.btnNewState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNewState.FlatAppearance.BorderSize = 0
        Me.btnNewState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewState.Image = My.Resources.Resources.new21
        Me.btnNewState.Location = New System.Drawing.Point(531, 593)
        Me.btnNewState.Name = "btnNewState"
        Me.btnNewState.Size = New System.Drawing.Size(34, 24)
        Me.btnNewState.TabIndex = 85
        Me.btnNewState.TabStop = False
        Me.btnNewState.UseVisualStyleBackColor = True
        '
        'btnNewArea
        '
        Me.btnNewArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNewArea.FlatAppearance.BorderSize = 0
        Me.btnNewArea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewArea.Image = My.Resources.Resources.new21
        Me.btnNewArea.Location = New System.Drawing.Point(531, 623)
        Me.btnNewArea.Name = "btnNewArea"
        Me.btnNewArea.Size = New System.Drawing.Size(34, 24)
        Me.btnNewArea.TabIndex = 86
        Me.btnNewArea.TabStop = False
        Me.btnNewArea.UseVisualStyleBackColor = True
        '
        'cboDRCR
        '
        Me.cboDRCR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDRCR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDRCR.FocusBackColor = System.Drawing.Color.White
        Me.cboDRCR.FocusForeColor = System.Drawing.Color.Black
        Me.cboDRCR.FormattingEnabled = True
        Me.cboDRCR.Items.AddRange(New Object() {"Debit (Customers, Assets)", "Credit (Suppliers, Liabilities)"})
        Me.cboDRCR.Location = New System.Drawing.Point(213, 383)
        Me.cboDRCR.Name = "cboDRCR"
        Me.cboDRCR.Size = New System.Drawing.Size(312, 29)
        Me.cboDRCR.StrictItemSelect = False
        Me.cboDRCR.SuppressNavigation = False
        Me.cboDRCR.TabIndex = 9
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.CmdClose)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdSearch)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMasterSettings)
        Me.FlowLayoutPanel1.Controls.Add(Me.TGSActive)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 453)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(568, 51)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(102, 40)
        Me.btnSave.TabIndex = 32
        Me.btnSave.Text = "Save [F5]"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.FlatAppearance.BorderSize = 0
        Me.CmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClose.Image = My.Resources.Resources.close_NW
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(111, 3)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(75, 40)
        Me.CmdClose.TabIndex = 33
        Me.CmdClose.Text = "Close"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = My.Resources.Resources.bugjet
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(192, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 40)
        Me.Button3.TabIndex = 34
        Me.Button3.TabStop = False
        Me.Button3.Text = "Analysis"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.FlatAppearance.BorderSize = 0
        Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSearch.Image = My.Resources.Resources.search_NW
        Me.cmdSearch.Location = New System.Drawing.Point(292, 3)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(75, 40)
        Me.cmdSearch.TabIndex = 35
        Me.cmdSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'btnMasterSettings
        '
        Me.btnMasterSettings.FlatAppearance.BorderSize = 0
        Me.btnMasterSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasterSettings.Image = My.Resources.Resources.setting_NW
        Me.btnMasterSettings.Location = New System.Drawing.Point(373, 3)
        Me.btnMasterSettings.Name = "btnMasterSettings"
        Me.btnMasterSettings.Size = New System.Drawing.Size(75, 40)
        Me.btnMasterSettings.TabIndex = 36
        Me.btnMasterSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMasterSettings.UseVisualStyleBackColor = True
        '
        'TGSActive
        '
        Me.TGSActive.Location = New System.Drawing.Point(454, 3)
        Me.TGSActive.Name = "TGSActive"
        Me.TGSActive.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGSActive.OffText = "Deactive"
        Me.TGSActive.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGSActive.OnText = "Active"
        Me.TGSActive.Size = New System.Drawing.Size(90, 40)
        Me.TGSActive.TabIndex = 37
        '
        'Advanced
        '
        Me.Advanced.Controls.Add(Me.btnResaveAll)
        Me.Advanced.Location = New System.Drawing.Point(4, 30)
        Me.Advanced.Name = "Advanced"
        Me.Advanced.Padding = New System.Windows.Forms.Padding(3)
        Me.Advanced.Size = New System.Drawing.Size(580, 513)
        Me.Advanced.TabIndex = 1
        Me.Advanced.Text = "Advanced"
        Me.Advanced.UseVisualStyleBackColor = True
        '
        'btnResaveAll
        '
        Me.btnResaveAll.FlatAppearance.BorderSize = 0
        Me.btnResaveAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResaveAll.Image = My.Resources.Resources.save211
        Me.btnResaveAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResaveAll.Location = New System.Drawing.Point(67, 81)
        Me.btnResaveAll.Name = "btnResaveAll"
        Me.btnResaveAll.Size = New System.Drawing.Size(157, 40)
        Me.btnResaveAll.TabIndex = 33
        Me.btnResaveAll.Text = "Save all ledgers"
        Me.btnResaveAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResaveAll.UseVisualStyleBackColor = True
        '
        'frmLedger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(588, 547)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLedger"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ledger"
        Me.TabControl1.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.PANELOpeningBalance.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.PerformLayout()
        CType(Me.dgvOpening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.tlpLedger.ResumeLayout(False)
        Me.tlpLedger.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Advanced.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
