Partial Class frmRepacking
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRepacking))
        Me.WindowFrame = New System.Windows.Forms.TableLayoutPanel()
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
        Me.tlpmaintable = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tabItems = New System.Windows.Forms.TabControl()
        Me.tpgFinishedProduct = New System.Windows.Forms.TabPage()
        Me.tlbgrid = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.txtNetAmount = New DCSCustomControls.TextBoxDCS()
        Me.DGVItem = New System.Windows.Forms.DataGridView()
        Me.txtItemName = New DCSCustomControls.LabelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.dgvItemMaster = New System.Windows.Forms.DataGridView()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.txtrate = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.txtQty = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.lblQoh = New DCSCustomControls.LabelDCS()
        Me.txtSerialNo = New DCSCustomControls.TextBoxDCS()
        Me.txtTaxPer = New DCSCustomControls.TextBoxDCS()
        Me.flpSaleRates = New System.Windows.Forms.FlowLayoutPanel()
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
        Me.btnFill = New System.Windows.Forms.Button()
        Me.txtMRP = New System.Windows.Forms.TextBox()
        Me.tpgRawMaterials = New System.Windows.Forms.TabPage()
        Me.tlbRawMaterials = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvItemRaw = New System.Windows.Forms.DataGridView()
        Me.txtItemNameRaw = New DCSCustomControls.LabelDCS()
        Me.btnFillRaw = New System.Windows.Forms.Button()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.txtSearchRaw = New System.Windows.Forms.TextBox()
        Me.dgvItemMasterRaw = New System.Windows.Forms.DataGridView()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.txtNetAmountRaw = New DCSCustomControls.LabelDCS()
        Me.txtRateRaw = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.txtQtyRaw = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.lblQOHRaw = New DCSCustomControls.LabelDCS()
        Me.txtSerialNoRaw = New DCSCustomControls.TextBoxDCS()
        Me.txtTaxPerRaw = New DCSCustomControls.TextBoxDCS()
        Me.tpgScrap = New System.Windows.Forms.TabPage()
        Me.tlbScrap = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvItemScrap = New System.Windows.Forms.DataGridView()
        Me.txtItemNameScrap = New DCSCustomControls.LabelDCS()
        Me.btnFillScrap = New System.Windows.Forms.Button()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.txtSearchScrap = New System.Windows.Forms.TextBox()
        Me.dgvItemMasterScrap = New System.Windows.Forms.DataGridView()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.txtNetAmountScrap = New DCSCustomControls.LabelDCS()
        Me.txtRateScrap = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.txtQtyScrap = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.lblQOHScrap = New DCSCustomControls.LabelDCS()
        Me.txtSerialNoScrap = New DCSCustomControls.TextBoxDCS()
        Me.txtTaxPerScrap = New DCSCustomControls.TextBoxDCS()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.tlpAmount = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvCalculation = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtVchNo = New DCSCustomControls.TextBoxDCS()
        Me.cmbStaff = New DCSCustomControls.ComboBoxDCS()
        Me.Label13 = New DCSCustomControls.LabelDCS()
        Me.txtRefNo = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.tlpPhysicalStock = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbRack = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.btngrid = New System.Windows.Forms.Button()
        Me.cmbFillType = New DCSCustomControls.ComboBoxDCS()
        Me.cmbCategory = New DCSCustomControls.ComboBoxDCS()
        Me.lblCategory = New DCSCustomControls.LabelDCS()
        Me.btnExportToExcel = New System.Windows.Forms.Button()
        Me.btnFillItems = New System.Windows.Forms.Button()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.Label9 = New DCSCustomControls.LabelDCS()
        Me.txtvchnoPrefix = New DCSCustomControls.TextBoxDCS()
        Me.dtpVchTime = New DCSCustomControls.DateTimePickerDCS()
        Me.Label11 = New DCSCustomControls.LabelDCS()
        Me.dtpVchDate = New DCSCustomControls.DateTimePickerDCS()
        Me.Label10 = New DCSCustomControls.LabelDCS()
        Me.lblCostcentre = New DCSCustomControls.LabelDCS()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.lblTaxmode = New DCSCustomControls.LabelDCS()
        Me.cmbTaxMode = New DCSCustomControls.ComboBoxDCS()
        Me.tlpNarration = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtNarration = New DCSCustomControls.TextBoxDCS()
        Me.lblNarration = New DCSCustomControls.LabelDCS()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.tlpitem = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.dgvSubMenu = New System.Windows.Forms.DataGridView()
        Me.btnBatchCreate = New System.Windows.Forms.Button()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.BTNrEFRESHsUBWINDOW = New System.Windows.Forms.Button()
        Me.btnPrintbarCode = New System.Windows.Forms.Button()
        Me.lblVirtuaSearch = New System.Windows.Forms.Label()
        Me.tlpQOH = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS27 = New DCSCustomControls.LabelDCS()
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
        Me.panelsearch = New System.Windows.Forms.Panel()
        Me.lblSearchVchtype = New DCSCustomControls.LabelDCS()
        Me.cmbVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.DGVBillSearch = New System.Windows.Forms.DataGridView()
        Me.btntransform = New System.Windows.Forms.RadioButton()
        Me.btnCancelledShow = New System.Windows.Forms.RadioButton()
        Me.btnholdshow = New System.Windows.Forms.RadioButton()
        Me.BtnAllShow = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOKHold = New System.Windows.Forms.Button()
        Me.batchDisplay = New DCSCustomControls.TableLayoutPanelDCS()
        Me.DGVBatch = New System.Windows.Forms.DataGridView()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.txtSearchVchNo = New DCSCustomControls.TextBoxDCS()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panelHold = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BtnCloseHold = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.WindowFrame.SuspendLayout()
        Me.panelFrame.SuspendLayout()
        Me.headingPanel.SuspendLayout()
        Me.tlpmaintable.SuspendLayout()
        Me.tabItems.SuspendLayout()
        Me.tpgFinishedProduct.SuspendLayout()
        Me.tlbgrid.SuspendLayout()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItemMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpSaleRates.SuspendLayout()
        Me.tlpSrate1.SuspendLayout()
        Me.tlpSrate2.SuspendLayout()
        Me.tlpSrate3.SuspendLayout()
        Me.tlpSrate4.SuspendLayout()
        Me.tlpSrate5.SuspendLayout()
        Me.tpgRawMaterials.SuspendLayout()
        Me.tlbRawMaterials.SuspendLayout()
        CType(Me.dgvItemRaw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItemMasterRaw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgScrap.SuspendLayout()
        Me.tlbScrap.SuspendLayout()
        CType(Me.dgvItemScrap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItemMasterScrap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpAmount.SuspendLayout()
        CType(Me.dgvCalculation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.tlpPhysicalStock.SuspendLayout()
        Me.tlpNarration.SuspendLayout()
        Me.tlpitem.SuspendLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpQOH.SuspendLayout()
        Me.panelPrintSettings.SuspendLayout()
        Me.tlpPrint.SuspendLayout()
        Me.panelAccounts.SuspendLayout()
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelsearch.SuspendLayout()
        CType(Me.DGVBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.batchDisplay.SuspendLayout()
        CType(Me.DGVBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHold.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.SuspendLayout()
        '
        'WindowFrame
        '
        Me.WindowFrame.ColumnCount = 3
        Me.WindowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.WindowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.WindowFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.WindowFrame.Controls.Add(Me.panelFrame, 1, 0)
        Me.WindowFrame.Controls.Add(Me.tlpmaintable, 1, 1)
        Me.WindowFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowFrame.Location = New System.Drawing.Point(0, 0)
        Me.WindowFrame.Name = "WindowFrame"
        Me.WindowFrame.RowCount = 3
        Me.WindowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.WindowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.WindowFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.WindowFrame.Size = New System.Drawing.Size(1037, 603)
        Me.WindowFrame.TabIndex = 0
        '
        'panelFrame
        '
        Me.panelFrame.BackColor = System.Drawing.Color.PaleTurquoise
        Me.panelFrame.ColumnCount = 6
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 532.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.Controls.Add(Me.headingPanel, 4, 0)
        Me.panelFrame.Controls.Add(Me.mecaption, 3, 0)
        Me.panelFrame.Controls.Add(Me.WindowClose, 5, 0)
        Me.panelFrame.Controls.Add(Me.btnNext, 2, 0)
        Me.panelFrame.Controls.Add(Me.btnSearch, 1, 0)
        Me.panelFrame.Controls.Add(Me.btnPrevious, 0, 0)
        Me.panelFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFrame.Location = New System.Drawing.Point(2, 0)
        Me.panelFrame.Margin = New System.Windows.Forms.Padding(0)
        Me.panelFrame.Name = "panelFrame"
        Me.panelFrame.RowCount = 1
        Me.panelFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.Size = New System.Drawing.Size(1033, 29)
        Me.panelFrame.TabIndex = 77
        '
        'headingPanel
        '
        Me.headingPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.headingPanel.Controls.Add(Me.btnsettings)
        Me.headingPanel.Controls.Add(Me.btnRefresh)
        Me.headingPanel.Controls.Add(Me.btnCancel)
        Me.headingPanel.Controls.Add(Me.btnDelete)
        Me.headingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.headingPanel.Location = New System.Drawing.Point(652, 0)
        Me.headingPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.headingPanel.Name = "headingPanel"
        Me.headingPanel.Size = New System.Drawing.Size(341, 29)
        Me.headingPanel.TabIndex = 0
        '
        'btnsettings
        '
        Me.btnsettings.FlatAppearance.BorderSize = 0
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = My.Resources.Resources.setting_NW
        Me.btnsettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsettings.Location = New System.Drawing.Point(254, 3)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(84, 26)
        Me.btnsettings.TabIndex = 2
        Me.btnsettings.TabStop = False
        Me.btnsettings.Text = "Settings"
        Me.btnsettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = My.Resources.Resources.refresh_NW
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(166, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(82, 26)
        Me.btnRefresh.TabIndex = 17
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Image = My.Resources.Resources.cancel_NW
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(90, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 26)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.delete_NW
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(14, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 26)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'mecaption
        '
        Me.mecaption.AutoSize = True
        Me.mecaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mecaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mecaption.Location = New System.Drawing.Point(123, 0)
        Me.mecaption.Name = "mecaption"
        Me.mecaption.Size = New System.Drawing.Size(526, 29)
        Me.mecaption.TabIndex = 1
        Me.mecaption.Text = "Caption"
        Me.mecaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WindowClose
        '
        Me.WindowClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowClose.FlatAppearance.BorderSize = 0
        Me.WindowClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WindowClose.Image = CType(resources.GetObject("WindowClose.Image"), System.Drawing.Image)
        Me.WindowClose.Location = New System.Drawing.Point(996, 3)
        Me.WindowClose.Name = "WindowClose"
        Me.WindowClose.Size = New System.Drawing.Size(cNonTaxable, 23)
        Me.WindowClose.TabIndex = 1
        Me.WindowClose.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = My.Resources.Resources.right_arrow_NW
        Me.btnNext.Location = New System.Drawing.Point(83, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(cPrate, 23)
        Me.btnNext.TabIndex = 7
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.search_NW
        Me.btnSearch.Location = New System.Drawing.Point(43, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(cPrate, 23)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.FlatAppearance.BorderSize = 0
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = My.Resources.Resources.left_arrow_NW
        Me.btnPrevious.Location = New System.Drawing.Point(3, 3)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(cPrate, 23)
        Me.btnPrevious.TabIndex = 8
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'tlpmaintable
        '
        Me.tlpmaintable.BackColor = System.Drawing.Color.PaleTurquoise
        Me.tlpmaintable.ColumnCount = 4
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.20085!))
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.79915!))
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.tlpmaintable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.tlpmaintable.Controls.Add(Me.tabItems, 0, 1)
        Me.tlpmaintable.Controls.Add(Me.tlpAmount, 3, 1)
        Me.tlpmaintable.Controls.Add(Me.TableLayoutPanelDCS5, 0, 0)
        Me.tlpmaintable.Controls.Add(Me.tlpNarration, 0, 2)
        Me.tlpmaintable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpmaintable.Location = New System.Drawing.Point(5, cGrossValueAfterRateDiscount)
        Me.tlpmaintable.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpmaintable.Name = "tlpmaintable"
        Me.tlpmaintable.RowCount = 6
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpmaintable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpmaintable.Size = New System.Drawing.Size(1027, 564)
        Me.tlpmaintable.TabIndex = 76
        '
        'tabItems
        '
        Me.tlpmaintable.SetColumnSpan(Me.tabItems, 3)
        Me.tabItems.Controls.Add(Me.tpgFinishedProduct)
        Me.tabItems.Controls.Add(Me.tpgRawMaterials)
        Me.tabItems.Controls.Add(Me.tpgScrap)
        Me.tabItems.Controls.Add(Me.TabPage3)
        Me.tabItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabItems.Location = New System.Drawing.Point(3, 123)
        Me.tabItems.Name = "tabItems"
        Me.tabItems.Padding = New System.Drawing.Point(6, 1)
        Me.tabItems.SelectedIndex = 0
        Me.tabItems.Size = New System.Drawing.Size(982, 396)
        Me.tabItems.TabIndex = 72
        '
        'tpgFinishedProduct
        '
        Me.tpgFinishedProduct.Controls.Add(Me.tlbgrid)
        Me.tpgFinishedProduct.Location = New System.Drawing.Point(4, 28)
        Me.tpgFinishedProduct.Name = "tpgFinishedProduct"
        Me.tpgFinishedProduct.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgFinishedProduct.Size = New System.Drawing.Size(974, 364)
        Me.tpgFinishedProduct.TabIndex = 0
        Me.tpgFinishedProduct.Text = "Finished Products"
        Me.tpgFinishedProduct.UseVisualStyleBackColor = True
        '
        'tlbgrid
        '
        Me.tlbgrid.ColumnCount = 10
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.tlbgrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
        Me.tlbgrid.Controls.Add(Me.LabelDCS14, 6, 0)
        Me.tlbgrid.Controls.Add(Me.txtNetAmount, 8, 1)
        Me.tlbgrid.Controls.Add(Me.DGVItem, 6, 3)
        Me.tlbgrid.Controls.Add(Me.txtItemName, 0, 2)
        Me.tlbgrid.Controls.Add(Me.LabelDCS8, 8, 0)
        Me.tlbgrid.Controls.Add(Me.txtSearch, 0, 1)
        Me.tlbgrid.Controls.Add(Me.dgvItemMaster, 7, 4)
        Me.tlbgrid.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.tlbgrid.Controls.Add(Me.txtrate, 3, 1)
        Me.tlbgrid.Controls.Add(Me.LabelDCS2, 3, 0)
        Me.tlbgrid.Controls.Add(Me.txtQty, 2, 1)
        Me.tlbgrid.Controls.Add(Me.LabelDCS1, 2, 0)
        Me.tlbgrid.Controls.Add(Me.lblQoh, 1, 1)
        Me.tlbgrid.Controls.Add(Me.txtSerialNo, 5, 1)
        Me.tlbgrid.Controls.Add(Me.txtTaxPer, 4, 1)
        Me.tlbgrid.Controls.Add(Me.flpSaleRates, 0, 3)
        Me.tlbgrid.Controls.Add(Me.btnFill, 9, 1)
        Me.tlbgrid.Controls.Add(Me.txtMRP, 6, 1)
        Me.tlbgrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlbgrid.Location = New System.Drawing.Point(3, 3)
        Me.tlbgrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlbgrid.Name = "tlbgrid"
        Me.tlbgrid.RowCount = 5
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlbgrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlbgrid.Size = New System.Drawing.Size(968, 358)
        Me.tlbgrid.TabIndex = 72
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS14.Location = New System.Drawing.Point(715, 0)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(93, 20)
        Me.LabelDCS14.TabIndex = 100
        Me.LabelDCS14.Text = "MRP"
        Me.LabelDCS14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNetAmount
        '
        Me.txtNetAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtNetAmount.DecimalPlaces = 0
        Me.txtNetAmount.Enabled = False
        Me.txtNetAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtNetAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtNetAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtNetAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtNetAmount.InlineText = ""
        Me.txtNetAmount.IsNegativeAllowed = False
        Me.txtNetAmount.Location = New System.Drawing.Point(814, 23)
        Me.txtNetAmount.MaxLines = 0R
        Me.txtNetAmount.MaxValue = 0R
        Me.txtNetAmount.MinValue = 0R
        Me.txtNetAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNetAmount.Name = "txtNetAmount"
        Me.txtNetAmount.ShowSearchButton = False
        Me.txtNetAmount.Size = New System.Drawing.Size(82, cPrate)
        Me.txtNetAmount.SuppressNavigation = False
        Me.txtNetAmount.TabIndex = 97
        Me.txtNetAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'DGVItem
        '
        Me.DGVItem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVItem.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbgrid.SetColumnSpan(Me.DGVItem, 7)
        Me.DGVItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVItem.Location = New System.Drawing.Point(3, 114)
        Me.DGVItem.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DGVItem.Name = "DGVItem"
        Me.DGVItem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVItem.ShowEditingIcon = False
        Me.DGVItem.Size = New System.Drawing.Size(805, 240)
        Me.DGVItem.TabIndex = 51
        Me.DGVItem.TabStop = False
        '
        'txtItemName
        '
        Me.txtItemName.AutoSize = True
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemName.DisableRightButtonSwap = False
        Me.txtItemName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtItemName.Location = New System.Drawing.Point(3, 50)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.SecondaryText = Nothing
        Me.txtItemName.Size = New System.Drawing.Size(254, 1)
        Me.txtItemName.TabIndex = 20
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(814, 0)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(82, 20)
        Me.LabelDCS8.TabIndex = 69
        Me.LabelDCS8.Text = "Net Amount"
        Me.LabelDCS8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(3, 23)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(254, 29)
        Me.txtSearch.TabIndex = 24
        '
        'dgvItemMaster
        '
        Me.dgvItemMaster.AllowUserToAddRows = False
        Me.dgvItemMaster.AllowUserToDeleteRows = False
        Me.dgvItemMaster.AllowUserToOrderColumns = True
        Me.dgvItemMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlbgrid.SetColumnSpan(Me.dgvItemMaster, 3)
        Me.dgvItemMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemMaster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemMaster.Location = New System.Drawing.Point(814, 113)
        Me.dgvItemMaster.Name = "dgvItemMaster"
        Me.dgvItemMaster.Size = New System.Drawing.Size(151, 242)
        Me.dgvItemMaster.TabIndex = 93
        Me.dgvItemMaster.TabStop = False
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(254, 20)
        Me.LabelDCS3.TabIndex = 23
        Me.LabelDCS3.Text = "Item Search [F9]"
        '
        'txtrate
        '
        Me.txtrate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtrate.DecimalPlaces = 0
        Me.txtrate.FocusBackColor = System.Drawing.Color.White
        Me.txtrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtrate.ForeColor = System.Drawing.Color.Silver
        Me.txtrate.InlineText = Nothing
        Me.txtrate.IsNegativeAllowed = False
        Me.txtrate.Location = New System.Drawing.Point(418, 23)
        Me.txtrate.MaxLines = 0R
        Me.txtrate.MaxValue = 0R
        Me.txtrate.MinValue = 0R
        Me.txtrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtrate.Name = "txtrate"
        Me.txtrate.ShowSearchButton = False
        Me.txtrate.Size = New System.Drawing.Size(93, cPrate)
        Me.txtrate.SuppressNavigation = True
        Me.txtrate.TabIndex = 28
        Me.txtrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(418, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(93, 20)
        Me.LabelDCS2.TabIndex = 51
        Me.LabelDCS2.Text = "Rate"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtQty
        '
        Me.txtQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric_Positive
        Me.txtQty.DecimalPlaces = 3
        Me.txtQty.FocusBackColor = System.Drawing.Color.White
        Me.txtQty.FocusForeColor = System.Drawing.Color.Black
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQty.ForeColor = System.Drawing.Color.Silver
        Me.txtQty.InlineText = "Qty"
        Me.txtQty.IsNegativeAllowed = False
        Me.txtQty.Location = New System.Drawing.Point(319, 23)
        Me.txtQty.MaxLength = 15
        Me.txtQty.MaxLines = 0R
        Me.txtQty.MaxValue = 0R
        Me.txtQty.MinValue = 0R
        Me.txtQty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.ShowSearchButton = False
        Me.txtQty.Size = New System.Drawing.Size(93, cPrate)
        Me.txtQty.SuppressNavigation = False
        Me.txtQty.TabIndex = 26
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(319, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(93, 20)
        Me.LabelDCS1.TabIndex = 25
        Me.LabelDCS1.Text = "Quantity"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQoh
        '
        Me.lblQoh.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQoh.BackColor = System.Drawing.Color.Black
        Me.lblQoh.DisableRightButtonSwap = False
        Me.lblQoh.Location = New System.Drawing.Point(263, 22)
        Me.lblQoh.Name = "lblQoh"
        Me.lblQoh.SecondaryText = Nothing
        Me.lblQoh.Size = New System.Drawing.Size(50, 25)
        Me.lblQoh.TabIndex = 96
        Me.lblQoh.Text = "0"
        Me.lblQoh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSerialNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtSerialNo.DecimalPlaces = 3
        Me.txtSerialNo.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNo.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNo.InlineText = "Serial Number"
        Me.txtSerialNo.IsNegativeAllowed = False
        Me.txtSerialNo.Location = New System.Drawing.Point(616, 23)
        Me.txtSerialNo.MaxLines = 0R
        Me.txtSerialNo.MaxValue = 0R
        Me.txtSerialNo.MinValue = 0R
        Me.txtSerialNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.ShowSearchButton = False
        Me.txtSerialNo.Size = New System.Drawing.Size(93, cPrate)
        Me.txtSerialNo.SuppressNavigation = False
        Me.txtSerialNo.TabIndex = cGrossValueAfterRateDiscount
        Me.txtSerialNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'txtTaxPer
        '
        Me.txtTaxPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtTaxPer.DecimalPlaces = 0
        Me.txtTaxPer.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxPer.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxPer.InlineText = "Tax Per"
        Me.txtTaxPer.IsNegativeAllowed = False
        Me.txtTaxPer.Location = New System.Drawing.Point(517, 23)
        Me.txtTaxPer.MaxLines = 0R
        Me.txtTaxPer.MaxValue = 0R
        Me.txtTaxPer.MinValue = 0R
        Me.txtTaxPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxPer.Name = "txtTaxPer"
        Me.txtTaxPer.ShowSearchButton = False
        Me.txtTaxPer.Size = New System.Drawing.Size(93, cPrate)
        Me.txtTaxPer.SuppressNavigation = False
        Me.txtTaxPer.TabIndex = cCrate
        Me.txtTaxPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'flpSaleRates
        '
        Me.tlbgrid.SetColumnSpan(Me.flpSaleRates, 9)
        Me.flpSaleRates.Controls.Add(Me.tlpSrate1)
        Me.flpSaleRates.Controls.Add(Me.tlpSrate2)
        Me.flpSaleRates.Controls.Add(Me.tlpSrate3)
        Me.flpSaleRates.Controls.Add(Me.tlpSrate4)
        Me.flpSaleRates.Controls.Add(Me.tlpSrate5)
        Me.flpSaleRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpSaleRates.Location = New System.Drawing.Point(3, 53)
        Me.flpSaleRates.Name = "flpSaleRates"
        Me.flpSaleRates.Size = New System.Drawing.Size(893, 54)
        Me.flpSaleRates.TabIndex = 98
        '
        'tlpSrate1
        '
        Me.tlpSrate1.ColumnCount = 2
        Me.tlpSrate1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tlpSrate1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate1.Controls.Add(Me.txtSrate1, 1, 1)
        Me.tlpSrate1.Controls.Add(Me.lblSRate1, 0, 0)
        Me.tlpSrate1.Controls.Add(Me.txtSrate1Per, 0, 1)
        Me.tlpSrate1.Location = New System.Drawing.Point(1, 1)
        Me.tlpSrate1.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate1.Name = "tlpSrate1"
        Me.tlpSrate1.RowCount = 2
        Me.tlpSrate1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate1.Size = New System.Drawing.Size(157, 50)
        Me.tlpSrate1.TabIndex = 16
        '
        'txtSrate1
        '
        Me.txtSrate1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtSrate1.DecimalPlaces = 5
        Me.txtSrate1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate1.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate1.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate1.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate1.InlineText = "S Rate 1"
        Me.txtSrate1.IsNegativeAllowed = False
        Me.txtSrate1.Location = New System.Drawing.Point(52, 23)
        Me.txtSrate1.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate1.MaxLength = 8
        Me.txtSrate1.MaxLines = 0R
        Me.txtSrate1.MaxValue = 900000R
        Me.txtSrate1.MinValue = 0R
        Me.txtSrate1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate1.Name = "txtSrate1"
        Me.txtSrate1.ShowSearchButton = False
        Me.txtSrate1.Size = New System.Drawing.Size(102, cPrate)
        Me.txtSrate1.SuppressNavigation = False
        Me.txtSrate1.TabIndex = 10
        Me.txtSrate1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'lblSRate1
        '
        Me.lblSRate1.AutoSize = True
        Me.tlpSrate1.SetColumnSpan(Me.lblSRate1, 2)
        Me.lblSRate1.DisableRightButtonSwap = False
        Me.lblSRate1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate1.Location = New System.Drawing.Point(3, 0)
        Me.lblSRate1.Name = "lblSRate1"
        Me.lblSRate1.SecondaryText = Nothing
        Me.lblSRate1.Size = New System.Drawing.Size(151, 20)
        Me.lblSRate1.TabIndex = 0
        Me.lblSRate1.Text = "SRate1"
        Me.lblSRate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate1Per
        '
        Me.txtSrate1Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtSrate1Per.DecimalPlaces = 5
        Me.txtSrate1Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate1Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate1Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate1Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate1Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate1Per.InlineText = "%"
        Me.txtSrate1Per.IsNegativeAllowed = False
        Me.txtSrate1Per.Location = New System.Drawing.Point(3, 23)
        Me.txtSrate1Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate1Per.MaxLength = 8
        Me.txtSrate1Per.MaxLines = 0R
        Me.txtSrate1Per.MaxValue = 900000R
        Me.txtSrate1Per.MinValue = 0R
        Me.txtSrate1Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate1Per.Name = "txtSrate1Per"
        Me.txtSrate1Per.ShowSearchButton = False
        Me.txtSrate1Per.Size = New System.Drawing.Size(49, cPrate)
        Me.txtSrate1Per.SuppressNavigation = False
        Me.txtSrate1Per.TabIndex = 9
        Me.txtSrate1Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat._Amount
        '
        'tlpSrate2
        '
        Me.tlpSrate2.ColumnCount = 2
        Me.tlpSrate2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tlpSrate2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate2.Controls.Add(Me.txtSrate2, 1, 1)
        Me.tlpSrate2.Controls.Add(Me.lblSRate2, 0, 0)
        Me.tlpSrate2.Controls.Add(Me.txtSrate2Per, 0, 1)
        Me.tlpSrate2.Location = New System.Drawing.Point(160, 1)
        Me.tlpSrate2.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate2.Name = "tlpSrate2"
        Me.tlpSrate2.RowCount = 2
        Me.tlpSrate2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate2.Size = New System.Drawing.Size(157, 50)
        Me.tlpSrate2.TabIndex = 17
        '
        'txtSrate2
        '
        Me.txtSrate2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtSrate2.DecimalPlaces = 5
        Me.txtSrate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate2.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate2.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate2.InlineText = "S Rate 1"
        Me.txtSrate2.IsNegativeAllowed = False
        Me.txtSrate2.Location = New System.Drawing.Point(52, 23)
        Me.txtSrate2.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate2.MaxLength = 8
        Me.txtSrate2.MaxLines = 0R
        Me.txtSrate2.MaxValue = 900000R
        Me.txtSrate2.MinValue = 0R
        Me.txtSrate2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate2.Name = "txtSrate2"
        Me.txtSrate2.ShowSearchButton = False
        Me.txtSrate2.Size = New System.Drawing.Size(102, cPrate)
        Me.txtSrate2.SuppressNavigation = False
        Me.txtSrate2.TabIndex = 12
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
End Class
