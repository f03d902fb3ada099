Partial Class frmMyreports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMyreports))
        Me.tlpmain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpDateFilters = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.BsDatePicker2 = New BSDateLibrary.BsDatePicker()
        Me.bsDatePicker1 = New BSDateLibrary.BsDatePicker()
        Me.tlpDate = New DCSCustomControls.TableLayoutPanelDCS()
        Me.rdbToday = New System.Windows.Forms.RadioButton()
        Me.rdbWeek = New System.Windows.Forms.RadioButton()
        Me.RdbMonth = New System.Windows.Forms.RadioButton()
        Me.rdbLastMonth = New System.Windows.Forms.RadioButton()
        Me.rdbYear = New System.Windows.Forms.RadioButton()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.dtpFromDate = New DCSCustomControls.DateTimePickerDCS()
        Me.dtpToDate = New DCSCustomControls.DateTimePickerDCS()
        Me.lblExecutionFrom = New DCSCustomControls.LabelDCS()
        Me.dtpExecutionFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.lblExecutionTo = New DCSCustomControls.LabelDCS()
        Me.dtpExecutionTo = New DCSCustomControls.DateTimePickerDCS()
        Me.chkReporFields = New System.Windows.Forms.CheckBox()
        Me.trvReports = New System.Windows.Forms.TreeView()
        Me.lblcaption = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnAdvanced = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.cboReportType = New DCSCustomControls.ComboBoxDCS()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvFields = New System.Windows.Forms.DataGridView()
        Me.View = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FieldNameAlias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FieldWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flpFilters = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpParty = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblParty = New DCSCustomControls.LabelDCS()
        Me.txtParty = New System.Windows.Forms.TextBox()
        Me.tlpLedger = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblLedger = New DCSCustomControls.LabelDCS()
        Me.cmbLedger = New DCSCustomControls.ComboBoxDCS()
        Me.tlpOrderStatus = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lstOrderStatus = New DCSCustomControls.CheckedListBoxDCS()
        Me.chkOrderstatus = New System.Windows.Forms.CheckBox()
        Me.tlpState = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkState = New System.Windows.Forms.CheckBox()
        Me.txtStateSearch = New DCSCustomControls.TextBoxDCS()
        Me.LstState = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpArea = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkArea = New System.Windows.Forms.CheckBox()
        Me.LstArea = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpComputer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkComputer = New System.Windows.Forms.CheckBox()
        Me.txtComputerSearch = New DCSCustomControls.TextBoxDCS()
        Me.lstComputer = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpGstType = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkGstType = New System.Windows.Forms.CheckBox()
        Me.LstGstType = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpTaxMode = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkTaxmode = New System.Windows.Forms.CheckBox()
        Me.LstTaxMode = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpTaxClass = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkTaxClass = New System.Windows.Forms.CheckBox()
        Me.txtTaxClassSearch = New DCSCustomControls.TextBoxDCS()
        Me.lstTaxClass = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpUser = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkUser = New System.Windows.Forms.CheckBox()
        Me.LstUser = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpProductType = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkProductType = New System.Windows.Forms.CheckBox()
        Me.txtProductTypeSearch = New DCSCustomControls.TextBoxDCS()
        Me.LstProductType = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpProductGroup = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkProductGroup = New System.Windows.Forms.CheckBox()
        Me.txtProductGroupSearch = New DCSCustomControls.TextBoxDCS()
        Me.LstProductgroup = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpBillType = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkBillType = New System.Windows.Forms.CheckBox()
        Me.LstBillType = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpPriceList = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkPricelist = New System.Windows.Forms.CheckBox()
        Me.lstPriceList = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpManufacturer = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Chkmanufacturer = New System.Windows.Forms.CheckBox()
        Me.txtManufacturerSearch = New DCSCustomControls.TextBoxDCS()
        Me.LstManufacturer = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpCategory = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkCategory = New System.Windows.Forms.CheckBox()
        Me.txtCategorySearch = New DCSCustomControls.TextBoxDCS()
        Me.LstCategory = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpSalesStaff = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkSalesStaff = New System.Windows.Forms.CheckBox()
        Me.LstSalesStaff = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpAgent = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkAgent = New System.Windows.Forms.CheckBox()
        Me.lstAgent = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpMOP = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ChkMOP = New System.Windows.Forms.CheckBox()
        Me.LstMOP = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpAccountGroup = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkAccountGroup = New System.Windows.Forms.CheckBox()
        Me.LstAccountGroup = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpItem = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblItem = New DCSCustomControls.LabelDCS()
        Me.txtItem = New DCSCustomControls.TextBoxDCS()
        Me.tlpDepartment = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkDepartment = New System.Windows.Forms.CheckBox()
        Me.txtDepartmentSearch = New DCSCustomControls.TextBoxDCS()
        Me.lstDepartment = New DCSCustomControls.CheckedListBoxDCS()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbStaff = New DCSCustomControls.ComboBoxDCS()
        Me.lblStaff = New DCSCustomControls.LabelDCS()
        Me.ChkVoucherType = New System.Windows.Forms.CheckBox()
        Me.ChkCostCentre = New System.Windows.Forms.CheckBox()
        Me.txtCostCentreSearch = New DCSCustomControls.TextBoxDCS()
        Me.LstVchType = New DCSCustomControls.CheckedListBoxDCS()
        Me.LstCostCentre = New DCSCustomControls.CheckedListBoxDCS()
        Me.panelsearch = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.dgvSubMenu = New System.Windows.Forms.DataGridView()
        Me.btnBatchCreate = New System.Windows.Forms.Button()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.lblSelected = New DCSCustomControls.LabelDCS()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.tlpmain.SuspendLayout()
        Me.tlpDateFilters.SuspendLayout()
        Me.tlpDate.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpFilters.SuspendLayout()
        Me.tlpParty.SuspendLayout()
        Me.tlpLedger.SuspendLayout()
        Me.tlpOrderStatus.SuspendLayout()
        Me.tlpState.SuspendLayout()
        Me.tlpArea.SuspendLayout()
        Me.tlpComputer.SuspendLayout()
        Me.tlpGstType.SuspendLayout()
        Me.tlpTaxMode.SuspendLayout()
        Me.tlpTaxClass.SuspendLayout()
        Me.tlpUser.SuspendLayout()
        Me.tlpProductType.SuspendLayout()
        Me.tlpProductGroup.SuspendLayout()
        Me.tlpBillType.SuspendLayout()
        Me.tlpPriceList.SuspendLayout()
        Me.tlpManufacturer.SuspendLayout()
        Me.tlpCategory.SuspendLayout()
        Me.tlpSalesStaff.SuspendLayout()
        Me.tlpAgent.SuspendLayout()
        Me.tlpMOP.SuspendLayout()
        Me.tlpAccountGroup.SuspendLayout()
        Me.tlpItem.SuspendLayout()
        Me.tlpDepartment.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panelsearch.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpmain
        '
        Me.tlpmain.ColumnCount = 6
        Me.tlpmain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.tlpmain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 127.0!))
        Me.tlpmain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.tlpmain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpmain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpmain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpmain.Controls.Add(Me.tlpDateFilters, 3, 4)
        Me.tlpmain.Controls.Add(Me.chkReporFields, 4, 0)
        Me.tlpmain.Controls.Add(Me.trvReports, 0, 0)
        Me.tlpmain.Controls.Add(Me.lblcaption, 0, 5)
        Me.tlpmain.Controls.Add(Me.TableLayoutPanelDCS5, 3, 5)
        Me.tlpmain.Controls.Add(Me.TableLayoutPanelDCS6, 4, 1)
        Me.tlpmain.Controls.Add(Me.flpFilters, 3, 0)
        Me.tlpmain.Controls.Add(Me.ChkVoucherType, 1, 0)
        Me.tlpmain.Controls.Add(Me.ChkCostCentre, 1, 3)
        Me.tlpmain.Controls.Add(Me.txtCostCentreSearch, 2, 3)
        Me.tlpmain.Controls.Add(Me.LstVchType, 1, 1)
        Me.tlpmain.Controls.Add(Me.LstCostCentre, 1, 4)
        Me.tlpmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpmain.Location = New System.Drawing.Point(0, 0)
        Me.tlpmain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpmain.Name = "tlpmain"
        Me.tlpmain.RowCount = 6
        Me.tlpmain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpmain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 219.0!))
        Me.tlpmain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.tlpmain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.tlpmain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpmain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlpmain.Size = New System.Drawing.Size(996, 621)
        Me.tlpmain.TabIndex = 0
        '
        'tlpDateFilters
        '
        Me.tlpDateFilters.ColumnCount = 4
        Me.tlpDateFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDateFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDateFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDateFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDateFilters.Controls.Add(Me.LabelDCS5, 0, 3)
        Me.tlpDateFilters.Controls.Add(Me.LabelDCS4, 0, 4)
        Me.tlpDateFilters.Controls.Add(Me.BsDatePicker2, 1, 4)
        Me.tlpDateFilters.Controls.Add(Me.bsDatePicker1, 1, 3)
        Me.tlpDateFilters.Controls.Add(Me.tlpDate, 0, 0)
        Me.tlpDateFilters.Controls.Add(Me.LabelDCS1, 0, 1)
        Me.tlpDateFilters.Controls.Add(Me.LabelDCS2, 1, 1)
        Me.tlpDateFilters.Controls.Add(Me.dtpFromDate, 0, 2)
        Me.tlpDateFilters.Controls.Add(Me.dtpToDate, 1, 2)
        Me.tlpDateFilters.Controls.Add(Me.lblExecutionFrom, 2, 1)
        Me.tlpDateFilters.Controls.Add(Me.dtpExecutionFrom, 2, 2)
        Me.tlpDateFilters.Controls.Add(Me.lblExecutionTo, 3, 1)
        Me.tlpDateFilters.Controls.Add(Me.dtpExecutionTo, 3, 2)
        Me.tlpDateFilters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDateFilters.Location = New System.Drawing.Point(423, 421)
        Me.tlpDateFilters.Name = "tlpDateFilters"
        Me.tlpDateFilters.RowCount = 5
        Me.tlpDateFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.66667!))
        Me.tlpDateFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.33333!))
        Me.tlpDateFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpDateFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlpDateFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpDateFilters.Size = New System.Drawing.Size(570, 155)
        Me.tlpDateFilters.TabIndex = 118
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 108)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(136, 23)
        Me.LabelDCS5.TabIndex = 99
        Me.LabelDCS5.Text = "Date From"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 132)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(136, 23)
        Me.LabelDCS4.TabIndex = 98
        Me.LabelDCS4.Text = "Date To"
        '
        'BsDatePicker2
        '
        Me.BsDatePicker2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BsDatePicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BsDatePicker2.Location = New System.Drawing.Point(142, 131)
        Me.BsDatePicker2.Margin = New System.Windows.Forms.Padding(0)
        Me.BsDatePicker2.MaximumSize = New System.Drawing.Size(265, 26)
        Me.BsDatePicker2.MinimumSize = New System.Drawing.Size(265, 26)
        Me.BsDatePicker2.Name = "BsDatePicker2"
        Me.BsDatePicker2.Size = New System.Drawing.Size(265, 26)
        Me.BsDatePicker2.TabIndex = 97
        '
        'bsDatePicker1
        '
        Me.bsDatePicker1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bsDatePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsDatePicker1.Location = New System.Drawing.Point(142, 100)
        Me.bsDatePicker1.Margin = New System.Windows.Forms.Padding(0)
        Me.bsDatePicker1.MaximumSize = New System.Drawing.Size(265, 26)
        Me.bsDatePicker1.MinimumSize = New System.Drawing.Size(265, 26)
        Me.bsDatePicker1.Name = "bsDatePicker1"
        Me.bsDatePicker1.Size = New System.Drawing.Size(265, 26)
        Me.bsDatePicker1.TabIndex = 96
        '
        'tlpDate
        '
        Me.tlpDate.ColumnCount = 5
        Me.tlpDateFilters.SetColumnSpan(Me.tlpDate, 4)
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpDate.Controls.Add(Me.rdbToday, 0, 0)
        Me.tlpDate.Controls.Add(Me.rdbWeek, 1, 0)
        Me.tlpDate.Controls.Add(Me.RdbMonth, 2, 0)
        Me.tlpDate.Controls.Add(Me.rdbLastMonth, 3, 0)
        Me.tlpDate.Controls.Add(Me.rdbYear, 4, 0)
        Me.tlpDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDate.Location = New System.Drawing.Point(3, 3)
        Me.tlpDate.Name = "tlpDate"
        Me.tlpDate.RowCount = 1
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpDate.Size = New System.Drawing.Size(564, 29)
        Me.tlpDate.TabIndex = 95
        '
        'rdbToday
        '
        Me.rdbToday.AutoSize = True
        Me.rdbToday.Checked = True
        Me.rdbToday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdbToday.Location = New System.Drawing.Point(3, 3)
        Me.rdbToday.Name = "rdbToday"
        Me.rdbToday.Size = New System.Drawing.Size(106, 23)
        Me.rdbToday.TabIndex = 84
        Me.rdbToday.TabStop = True
        Me.rdbToday.Text = "Today"
        Me.rdbToday.UseVisualStyleBackColor = True
        '
        'rdbWeek
        '
        Me.rdbWeek.AutoSize = True
        Me.rdbWeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdbWeek.Location = New System.Drawing.Point(115, 3)
        Me.rdbWeek.Name = "rdbWeek"
        Me.rdbWeek.Size = New System.Drawing.Size(106, 23)
        Me.rdbWeek.TabIndex = 85
        Me.rdbWeek.Text = "Week"
        Me.rdbWeek.UseVisualStyleBackColor = True
        '
        'RdbMonth
        '
        Me.RdbMonth.AutoSize = True
        Me.RdbMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RdbMonth.Location = New System.Drawing.Point(227, 3)
        Me.RdbMonth.Name = "RdbMonth"
        Me.RdbMonth.Size = New System.Drawing.Size(106, 23)
        Me.RdbMonth.TabIndex = 87
        Me.RdbMonth.Text = "Month"
        Me.RdbMonth.UseVisualStyleBackColor = True
        '
        'rdbLastMonth
        '
        Me.rdbLastMonth.AutoSize = True
        Me.rdbLastMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdbLastMonth.Location = New System.Drawing.Point(339, 3)
        Me.rdbLastMonth.Name = "rdbLastMonth"
        Me.rdbLastMonth.Size = New System.Drawing.Size(106, 23)
        Me.rdbLastMonth.TabIndex = 88
        Me.rdbLastMonth.Text = "LastMonth"
        Me.rdbLastMonth.UseVisualStyleBackColor = True
        '
        'rdbYear
        '
        Me.rdbYear.AutoSize = True
        Me.rdbYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdbYear.Location = New System.Drawing.Point(451, 3)
        Me.rdbYear.Name = "rdbYear"
        Me.rdbYear.Size = New System.Drawing.Size(110, 23)
        Me.rdbYear.TabIndex = 90
        Me.rdbYear.Text = "Year"
        Me.rdbYear.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 47)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(136, 23)
        Me.LabelDCS1.TabIndex = 82
        Me.LabelDCS1.Text = "Date From"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(145, 47)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(136, 23)
        Me.LabelDCS2.TabIndex = 83
        Me.LabelDCS2.Text = "Date To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFromDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFromDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpFromDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(3, 73)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(136, 29)
        Me.dtpFromDate.TabIndex = 89
        Me.dtpFromDate.Value = New Date(2018, 1, 8, 0, 0, 0, 0)
        Me.dtpFromDate.ValueFormatted = New Date(2018, 1, 8, 0, 0, 0, 0)
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpToDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpToDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpToDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(145, 73)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(136, 29)
        Me.dtpToDate.TabIndex = 86
        Me.dtpToDate.Value = New Date(2018, 1, 8, 0, 0, 0, 0)
        Me.dtpToDate.ValueFormatted = New Date(2018, 1, 8, 0, 0, 0, 0)
        '
        'lblExecutionFrom
        '
        Me.lblExecutionFrom.AutoSize = True
        Me.lblExecutionFrom.DisableRightButtonSwap = False
        Me.lblExecutionFrom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblExecutionFrom.Location = New System.Drawing.Point(287, 47)
        Me.lblExecutionFrom.Name = "lblExecutionFrom"
        Me.lblExecutionFrom.SecondaryText = Nothing
        Me.lblExecutionFrom.Size = New System.Drawing.Size(136, 23)
        Me.lblExecutionFrom.TabIndex = 93
        Me.lblExecutionFrom.Text = "Execution From"
        '
        'dtpExecutionFrom
        '
        Me.dtpExecutionFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpExecutionFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpExecutionFrom.FocusBackColor = System.Drawing.Color.White
        Me.dtpExecutionFrom.FocusForeColor = System.Drawing.Color.Black
        Me.dtpExecutionFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExecutionFrom.Location = New System.Drawing.Point(287, 73)
        Me.dtpExecutionFrom.Name = "dtpExecutionFrom"
        Me.dtpExecutionFrom.Size = New System.Drawing.Size(136, 29)
        Me.dtpExecutionFrom.TabIndex = 94
        Me.dtpExecutionFrom.Value = New Date(2018, 1, 8, 0, 0, 0, 0)
        Me.dtpExecutionFrom.ValueFormatted = New Date(2018, 1, 8, 0, 0, 0, 0)
        '
        'lblExecutionTo
        '
        Me.lblExecutionTo.AutoSize = True
        Me.lblExecutionTo.DisableRightButtonSwap = False
        Me.lblExecutionTo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblExecutionTo.Location = New System.Drawing.Point(429, 47)
        Me.lblExecutionTo.Name = "lblExecutionTo"
        Me.lblExecutionTo.SecondaryText = Nothing
        Me.lblExecutionTo.Size = New System.Drawing.Size(138, 23)
        Me.lblExecutionTo.TabIndex = 92
        Me.lblExecutionTo.Text = "Execution To"
        '
        'dtpExecutionTo
        '
        Me.dtpExecutionTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpExecutionTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpExecutionTo.FocusBackColor = System.Drawing.Color.White
        Me.dtpExecutionTo.FocusForeColor = System.Drawing.Color.Black
        Me.dtpExecutionTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExecutionTo.Location = New System.Drawing.Point(429, 73)
        Me.dtpExecutionTo.Name = "dtpExecutionTo"
        Me.dtpExecutionTo.Size = New System.Drawing.Size(138, 29)
        Me.dtpExecutionTo.TabIndex = 91
        Me.dtpExecutionTo.Value = New Date(2018, 1, 8, 0, 0, 0, 0)
        Me.dtpExecutionTo.ValueFormatted = New Date(2018, 1, 8, 0, 0, 0, 0)
        '
        'chkReporFields
        '
        Me.chkReporFields.AutoSize = True
        Me.chkReporFields.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkReporFields.Location = New System.Drawing.Point(999, 3)
        Me.chkReporFields.Name = "chkReporFields"
        Me.chkReporFields.Size = New System.Drawing.Size(1, 24)
        Me.chkReporFields.TabIndex = 18
        Me.chkReporFields.Text = "Report Fields"
        Me.chkReporFields.UseVisualStyleBackColor = True
        '
        'trvReports
        '
        Me.trvReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvReports.HideSelection = False
        Me.trvReports.Location = New System.Drawing.Point(3, 4)
        Me.trvReports.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.trvReports.Name = "trvReports"
        Me.tlpmain.SetRowSpan(Me.trvReports, 5)
        Me.trvReports.Size = New System.Drawing.Size(204, 571)
        Me.trvReports.TabIndex = 1
        '
        'lblcaption
        '
        Me.lblcaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcaption.DisableRightButtonSwap = False
        Me.lblcaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblcaption.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcaption.ForeColor = System.Drawing.Color.White
        Me.lblcaption.Location = New System.Drawing.Point(3, 579)
        Me.lblcaption.Name = "lblcaption"
        Me.lblcaption.SecondaryText = Nothing
        Me.lblcaption.Size = New System.Drawing.Size(204, 42)
        Me.lblcaption.TabIndex = 8
        Me.lblcaption.Text = "Report Name"
        Me.lblcaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 5
        Me.tlpmain.SetColumnSpan(Me.TableLayoutPanelDCS5, 2)
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.70513!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.58974!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.48077!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnAdvanced, 2, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnClose, 4, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnShow, 3, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cboReportType, 1, 0)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(423, 582)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 1
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(570, 36)
        Me.TableLayoutPanelDCS5.TabIndex = 9
        '
        'btnAdvanced
        '
        Me.btnAdvanced.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdvanced.FlatAppearance.BorderSize = 0
        Me.btnAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdvanced.Image = My.Resources.Resources.setting3030
        Me.btnAdvanced.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdvanced.Location = New System.Drawing.Point(198, 4)
        Me.btnAdvanced.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.Size = New System.Drawing.Size(139, 28)
        Me.btnAdvanced.TabIndex = 7
        Me.btnAdvanced.Text = "Advanced"
        Me.btnAdvanced.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close_NW
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(457, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 28)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShow.FlatAppearance.BorderSize = 0
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow.Image = CType(resources.GetObject("btnShow.Image"), System.Drawing.Image)
        Me.btnShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShow.Location = New System.Drawing.Point(343, 4)
        Me.btnShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(108, 28)
        Me.btnShow.TabIndex = 3
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(83, 36)
        Me.LabelDCS3.TabIndex = 5
        Me.LabelDCS3.Text = "Report Type"
        Me.LabelDCS3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReportType
        '
        Me.cboReportType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReportType.FocusBackColor = System.Drawing.Color.White
        Me.cboReportType.FocusForeColor = System.Drawing.Color.Black
        Me.cboReportType.FormattingEnabled = True
        Me.cboReportType.Items.AddRange(New Object() {"Grid", "PlainPaper", "CSV"})
        Me.cboReportType.Location = New System.Drawing.Point(92, 3)
        Me.cboReportType.Name = "cboReportType"
        Me.cboReportType.Size = New System.Drawing.Size(100, 29)
        Me.cboReportType.StrictItemSelect = False
        Me.cboReportType.SuppressNavigation = False
        Me.cboReportType.TabIndex = 6
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 1
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.dgvFields, 0, 0)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(999, 33)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 2
        Me.tlpmain.SetRowSpan(Me.TableLayoutPanelDCS6, 4)
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 74.7412!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.2588!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(1, 543)
        Me.TableLayoutPanelDCS6.TabIndex = 20
        '
        'dgvFields
        '
        Me.dgvFields.AllowUserToAddRows = False
        Me.dgvFields.AllowUserToDeleteRows = False
        Me.dgvFields.AllowUserToResizeColumns = False
        Me.dgvFields.AllowUserToResizeRows = False
        Me.dgvFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.View, Me.FieldName, Me.FieldNameAlias, Me.FieldWidth})
        Me.dgvFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFields.Location = New System.Drawing.Point(3, 3)
        Me.dgvFields.MultiSelect = False
        Me.dgvFields.Name = "dgvFields"
        Me.dgvFields.RowHeadersVisible = False
        Me.TableLayoutPanelDCS6.SetRowSpan(Me.dgvFields, 2)
        Me.dgvFields.ShowCellErrors = False
        Me.dgvFields.Size = New System.Drawing.Size(1, 537)
        Me.dgvFields.TabIndex = 8
        '
        'View
        '
        Me.View.HeaderText = "View"
        Me.View.Name = "View"
        Me.View.Width = 50
        '
        'FieldName
        '
        Me.FieldName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FieldName.HeaderText = "FieldName"
        Me.FieldName.Name = "FieldName"
        Me.FieldName.ReadOnly = True
        Me.FieldName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FieldNameAlias
        '
        Me.FieldNameAlias.HeaderText = "FieldNameAlias"
        Me.FieldNameAlias.Name = "FieldNameAlias"
        Me.FieldNameAlias.ReadOnly = True
        Me.FieldNameAlias.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FieldNameAlias.Visible = False
        '
        'FieldWidth
        '
        Me.FieldWidth.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FieldWidth.HeaderText = "FieldWidth"
        Me.FieldWidth.Name = "FieldWidth"
        Me.FieldWidth.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'flpFilters
        '
        Me.flpFilters.AutoScroll = True
        Me.flpFilters.Controls.Add(Me.tlpParty)
        Me.flpFilters.Controls.Add(Me.tlpLedger)
        Me.flpFilters.Controls.Add(Me.tlpOrderStatus)
        Me.flpFilters.Controls.Add(Me.tlpState)
        Me.flpFilters.Controls.Add(Me.tlpArea)
        Me.flpFilters.Controls.Add(Me.tlpComputer)
        Me.flpFilters.Controls.Add(Me.tlpGstType)
        Me.flpFilters.Controls.Add(Me.tlpTaxMode)
        Me.flpFilters.Controls.Add(Me.tlpTaxClass)
        Me.flpFilters.Controls.Add(Me.tlpUser)
        Me.flpFilters.Controls.Add(Me.tlpProductType)
        Me.flpFilters.Controls.Add(Me.tlpProductGroup)
        Me.flpFilters.Controls.Add(Me.tlpBillType)
        Me.flpFilters.Controls.Add(Me.tlpPriceList)
        Me.flpFilters.Controls.Add(Me.tlpManufacturer)
        Me.flpFilters.Controls.Add(Me.tlpCategory)
        Me.flpFilters.Controls.Add(Me.tlpSalesStaff)
        Me.flpFilters.Controls.Add(Me.tlpAgent)
        Me.flpFilters.Controls.Add(Me.tlpMOP)
        Me.flpFilters.Controls.Add(Me.tlpAccountGroup)
        Me.flpFilters.Controls.Add(Me.tlpItem)
        Me.flpFilters.Controls.Add(Me.tlpDepartment)
        Me.flpFilters.Controls.Add(Me.TableLayoutPanel1)
        Me.flpFilters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpFilters.Location = New System.Drawing.Point(423, 3)
        Me.flpFilters.Name = "flpFilters"
        Me.tlpmain.SetRowSpan(Me.flpFilters, 4)
        Me.flpFilters.Size = New System.Drawing.Size(570, 412)
        Me.flpFilters.TabIndex = 100
        '
        'tlpParty
        '
        Me.tlpParty.ColumnCount = 1
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpParty.Controls.Add(Me.lblParty, 0, 0)
        Me.tlpParty.Controls.Add(Me.txtParty, 0, 1)
        Me.tlpParty.Location = New System.Drawing.Point(3, 3)
        Me.tlpParty.Name = "tlpParty"
        Me.tlpParty.RowCount = 2
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpParty.Size = New System.Drawing.Size(552, 50)
        Me.tlpParty.TabIndex = 117
        '
        'lblParty
        '
        Me.lblParty.AutoSize = True
        Me.lblParty.DisableRightButtonSwap = False
        Me.lblParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblParty.Location = New System.Drawing.Point(3, 0)
        Me.lblParty.Name = "lblParty"
        Me.lblParty.SecondaryText = Nothing
        Me.lblParty.Size = New System.Drawing.Size(546, 20)
        Me.lblParty.TabIndex = 20
        Me.lblParty.Text = "Select Party [F12]"
        '
        'txtParty
        '
        Me.txtParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtParty.Location = New System.Drawing.Point(3, 23)
        Me.txtParty.MaxLength = 120
        Me.txtParty.Name = "txtParty"
        Me.txtParty.Size = New System.Drawing.Size(546, 29)
        Me.txtParty.TabIndex = 21
        '
        'tlpLedger
        '
        Me.tlpLedger.ColumnCount = 1
        Me.tlpLedger.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLedger.Controls.Add(Me.lblLedger, 0, 0)
        Me.tlpLedger.Controls.Add(Me.cmbLedger, 0, 1)
        Me.tlpLedger.Location = New System.Drawing.Point(3, 59)
        Me.tlpLedger.Name = "tlpLedger"
        Me.tlpLedger.RowCount = 2
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpLedger.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpLedger.Size = New System.Drawing.Size(549, 50)
        Me.tlpLedger.TabIndex = 118
        '
        'lblLedger
        '
        Me.lblLedger.AutoSize = True
        Me.lblLedger.DisableRightButtonSwap = False
        Me.lblLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLedger.Location = New System.Drawing.Point(3, 0)
        Me.lblLedger.Name = "lblLedger"
        Me.lblLedger.SecondaryText = Nothing
        Me.lblLedger.Size = New System.Drawing.Size(543, 20)
        Me.lblLedger.TabIndex = 22
        Me.lblLedger.Text = "Ledger"
        '
        'cmbLedger
        '
        Me.cmbLedger.AllowDrop = True
        Me.cmbLedger.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLedger.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLedger.FormattingEnabled = True
        Me.cmbLedger.Location = New System.Drawing.Point(3, 23)
        Me.cmbLedger.Name = "cmbLedger"
        Me.cmbLedger.Size = New System.Drawing.Size(543, 29)
        Me.cmbLedger.StrictItemSelect = False
        Me.cmbLedger.SuppressNavigation = False
        Me.cmbLedger.TabIndex = 23
        '
        'tlpOrderStatus
        '
        Me.tlpOrderStatus.ColumnCount = 1
        Me.tlpOrderStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOrderStatus.Controls.Add(Me.lstOrderStatus, 0, 1)
        Me.tlpOrderStatus.Controls.Add(Me.chkOrderstatus, 0, 0)
        Me.tlpOrderStatus.Location = New System.Drawing.Point(3, 115)
        Me.tlpOrderStatus.Name = "tlpOrderStatus"
        Me.tlpOrderStatus.RowCount = 2
        Me.tlpOrderStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpOrderStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpOrderStatus.Size = New System.Drawing.Size(272, 121)
        Me.tlpOrderStatus.TabIndex = 137
        '
        'lstOrderStatus
        '
        Me.lstOrderStatus.CheckOnClick = True
        Me.lstOrderStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstOrderStatus.FocusBackColor = System.Drawing.Color.White
        Me.lstOrderStatus.FocusForeColor = System.Drawing.Color.Black
        Me.lstOrderStatus.FormattingEnabled = True
        Me.lstOrderStatus.Location = New System.Drawing.Point(3, 33)
        Me.lstOrderStatus.Name = "lstOrderStatus"
        Me.lstOrderStatus.Size = New System.Drawing.Size(266, 85)
        Me.lstOrderStatus.StrictItemSelect = False
        Me.lstOrderStatus.TabIndex = 115
        '
        'chkOrderstatus
        '
        Me.chkOrderstatus.AutoSize = True
        Me.chkOrderstatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkOrderstatus.Location = New System.Drawing.Point(3, 3)
        Me.chkOrderstatus.Name = "chkOrderstatus"
        Me.chkOrderstatus.Size = New System.Drawing.Size(266, 24)
        Me.chkOrderstatus.TabIndex = 74
        Me.chkOrderstatus.Text = "Order Status"
        Me.chkOrderstatus.UseVisualStyleBackColor = True
        '
        'tlpState
        '
        Me.tlpState.ColumnCount = 2
        Me.tlpState.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpState.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpState.Controls.Add(Me.ChkState, 0, 0)
        Me.tlpState.Controls.Add(Me.txtStateSearch, 1, 0)
        Me.tlpState.Controls.Add(Me.LstState, 0, 1)
        Me.tlpState.Location = New System.Drawing.Point(281, 115)
        Me.tlpState.Name = "tlpState"
        Me.tlpState.RowCount = 2
        Me.tlpState.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpState.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpState.Size = New System.Drawing.Size(272, 121)
        Me.tlpState.TabIndex = 136
        '
        'ChkState
        '
        Me.ChkState.AutoSize = True
        Me.ChkState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkState.Location = New System.Drawing.Point(3, 3)
        Me.ChkState.Name = "ChkState"
        Me.ChkState.Size = New System.Drawing.Size(130, 24)
        Me.ChkState.TabIndex = 70
        Me.ChkState.Text = "State"
        Me.ChkState.UseVisualStyleBackColor = True
        '
        'txtStateSearch
        '
        Me.txtStateSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtStateSearch.DecimalPlaces = 0
        Me.txtStateSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStateSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtStateSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtStateSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtStateSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtStateSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtStateSearch.IsNegativeAllowed = False
        Me.txtStateSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtStateSearch.MaxLines = 0!
        Me.txtStateSearch.MaxValue = 0!
        Me.txtStateSearch.MinValue = 0!
        Me.txtStateSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtStateSearch.Name = "txtStateSearch"
        Me.txtStateSearch.ShowSearchButton = False
        Me.txtStateSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtStateSearch.SuppressNavigation = False
        Me.txtStateSearch.TabIndex = 80
        Me.txtStateSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'LstState
        '
        Me.LstState.CheckOnClick = True
        Me.tlpState.SetColumnSpan(Me.LstState, 2)
        Me.LstState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstState.FocusBackColor = System.Drawing.Color.White
        Me.LstState.FocusForeColor = System.Drawing.Color.Black
        Me.LstState.FormattingEnabled = True
        Me.LstState.Location = New System.Drawing.Point(3, 33)
        Me.LstState.Name = "LstState"
        Me.LstState.Size = New System.Drawing.Size(266, 85)
        Me.LstState.StrictItemSelect = False
        Me.LstState.TabIndex = 71
        '
        'tlpArea
        '
        Me.tlpArea.ColumnCount = 1
        Me.tlpArea.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpArea.Controls.Add(Me.ChkArea, 0, 0)
        Me.tlpArea.Controls.Add(Me.LstArea, 0, 1)
        Me.tlpArea.Location = New System.Drawing.Point(3, 242)
        Me.tlpArea.Name = "tlpArea"
        Me.tlpArea.RowCount = 2
        Me.tlpArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpArea.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpArea.Size = New System.Drawing.Size(272, 121)
        Me.tlpArea.TabIndex = 135
        '
        'ChkArea
        '
        Me.ChkArea.AutoSize = True
        Me.ChkArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkArea.Location = New System.Drawing.Point(3, 3)
        Me.ChkArea.Name = "ChkArea"
        Me.ChkArea.Size = New System.Drawing.Size(266, 24)
        Me.ChkArea.TabIndex = 24
        Me.ChkArea.Text = "Area"
        Me.ChkArea.UseVisualStyleBackColor = True
        '
        'LstArea
        '
        Me.LstArea.CheckOnClick = True
        Me.LstArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstArea.FocusBackColor = System.Drawing.Color.White
        Me.LstArea.FocusForeColor = System.Drawing.Color.Black
        Me.LstArea.FormattingEnabled = True
        Me.LstArea.Location = New System.Drawing.Point(3, 33)
        Me.LstArea.Name = "LstArea"
        Me.LstArea.Size = New System.Drawing.Size(266, 85)
        Me.LstArea.StrictItemSelect = False
        Me.LstArea.TabIndex = 25
        '
        'tlpComputer
        '
        Me.tlpComputer.ColumnCount = 2
        Me.tlpComputer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpComputer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpComputer.Controls.Add(Me.chkComputer, 0, 0)
        Me.tlpComputer.Controls.Add(Me.txtComputerSearch, 1, 0)
        Me.tlpComputer.Controls.Add(Me.lstComputer, 0, 1)
        Me.tlpComputer.Location = New System.Drawing.Point(281, 242)
        Me.tlpComputer.Name = "tlpComputer"
        Me.tlpComputer.RowCount = 2
        Me.tlpComputer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpComputer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpComputer.Size = New System.Drawing.Size(272, 121)
        Me.tlpComputer.TabIndex = 134
        '
        'chkComputer
        '
        Me.chkComputer.AutoSize = True
        Me.chkComputer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkComputer.Location = New System.Drawing.Point(3, 3)
        Me.chkComputer.Name = "chkComputer"
        Me.chkComputer.Size = New System.Drawing.Size(130, 24)
        Me.chkComputer.TabIndex = 72
        Me.chkComputer.Text = "System Name"
        Me.chkComputer.UseVisualStyleBackColor = True
        '
        'txtComputerSearch
        '
        Me.txtComputerSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtComputerSearch.DecimalPlaces = 0
        Me.txtComputerSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtComputerSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtComputerSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtComputerSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtComputerSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtComputerSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtComputerSearch.IsNegativeAllowed = False
        Me.txtComputerSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtComputerSearch.MaxLines = 0!
        Me.txtComputerSearch.MaxValue = 0!
        Me.txtComputerSearch.MinValue = 0!
        Me.txtComputerSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtComputerSearch.Name = "txtComputerSearch"
        Me.txtComputerSearch.ShowSearchButton = False
        Me.txtComputerSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtComputerSearch.SuppressNavigation = False
        Me.txtComputerSearch.TabIndex = 78
        Me.txtComputerSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'lstComputer
        '
        Me.lstComputer.CheckOnClick = True
        Me.tlpComputer.SetColumnSpan(Me.lstComputer, 2)
        Me.lstComputer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstComputer.FocusBackColor = System.Drawing.Color.White
        Me.lstComputer.FocusForeColor = System.Drawing.Color.Black
        Me.lstComputer.FormattingEnabled = True
        Me.lstComputer.Location = New System.Drawing.Point(3, 33)
        Me.lstComputer.Name = "lstComputer"
        Me.lstComputer.Size = New System.Drawing.Size(266, 85)
        Me.lstComputer.StrictItemSelect = False
        Me.lstComputer.TabIndex = 73
        '
        'tlpGstType
        '
        Me.tlpGstType.ColumnCount = 1
        Me.tlpGstType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGstType.Controls.Add(Me.ChkGstType, 0, 0)
        Me.tlpGstType.Controls.Add(Me.LstGstType, 0, 1)
        Me.tlpGstType.Location = New System.Drawing.Point(3, 369)
        Me.tlpGstType.Name = "tlpGstType"
        Me.tlpGstType.RowCount = 2
        Me.tlpGstType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpGstType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpGstType.Size = New System.Drawing.Size(272, 121)
        Me.tlpGstType.TabIndex = 133
        '
        'ChkGstType
        '
        Me.ChkGstType.AutoSize = True
        Me.ChkGstType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkGstType.Location = New System.Drawing.Point(3, 3)
        Me.ChkGstType.Name = "ChkGstType"
        Me.ChkGstType.Size = New System.Drawing.Size(266, 24)
        Me.ChkGstType.TabIndex = 65
        Me.ChkGstType.Text = "GST Type"
        Me.ChkGstType.UseVisualStyleBackColor = True
        '
        'LstGstType
        '
        Me.LstGstType.CheckOnClick = True
        Me.LstGstType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstGstType.FocusBackColor = System.Drawing.Color.White
        Me.LstGstType.FocusForeColor = System.Drawing.Color.Black
        Me.LstGstType.FormattingEnabled = True
        Me.LstGstType.Location = New System.Drawing.Point(3, 33)
        Me.LstGstType.Name = "LstGstType"
        Me.LstGstType.Size = New System.Drawing.Size(266, 85)
        Me.LstGstType.StrictItemSelect = False
        Me.LstGstType.TabIndex = 66
        '
        'tlpTaxMode
        '
        Me.tlpTaxMode.ColumnCount = 1
        Me.tlpTaxMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxMode.Controls.Add(Me.ChkTaxmode, 0, 0)
        Me.tlpTaxMode.Controls.Add(Me.LstTaxMode, 0, 1)
        Me.tlpTaxMode.Location = New System.Drawing.Point(281, 369)
        Me.tlpTaxMode.Name = "tlpTaxMode"
        Me.tlpTaxMode.RowCount = 2
        Me.tlpTaxMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTaxMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpTaxMode.Size = New System.Drawing.Size(272, 121)
        Me.tlpTaxMode.TabIndex = 132
        '
        'ChkTaxmode
        '
        Me.ChkTaxmode.AutoSize = True
        Me.ChkTaxmode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkTaxmode.Location = New System.Drawing.Point(3, 3)
        Me.ChkTaxmode.Name = "ChkTaxmode"
        Me.ChkTaxmode.Size = New System.Drawing.Size(266, 24)
        Me.ChkTaxmode.TabIndex = 63
        Me.ChkTaxmode.Text = "Tax Mode"
        Me.ChkTaxmode.UseVisualStyleBackColor = True
        '
        'LstTaxMode
        '
        Me.LstTaxMode.CheckOnClick = True
        Me.LstTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstTaxMode.FocusBackColor = System.Drawing.Color.White
        Me.LstTaxMode.FocusForeColor = System.Drawing.Color.Black
        Me.LstTaxMode.FormattingEnabled = True
        Me.LstTaxMode.Location = New System.Drawing.Point(3, 33)
        Me.LstTaxMode.Name = "LstTaxMode"
        Me.LstTaxMode.Size = New System.Drawing.Size(266, 85)
        Me.LstTaxMode.StrictItemSelect = False
        Me.LstTaxMode.TabIndex = 61
        '
        'tlpTaxClass
        '
        Me.tlpTaxClass.ColumnCount = 2
        Me.tlpTaxClass.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTaxClass.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTaxClass.Controls.Add(Me.ChkTaxClass, 0, 0)
        Me.tlpTaxClass.Controls.Add(Me.txtTaxClassSearch, 1, 0)
        Me.tlpTaxClass.Controls.Add(Me.lstTaxClass, 0, 1)
        Me.tlpTaxClass.Location = New System.Drawing.Point(3, 496)
        Me.tlpTaxClass.Name = "tlpTaxClass"
        Me.tlpTaxClass.RowCount = 2
        Me.tlpTaxClass.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTaxClass.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpTaxClass.Size = New System.Drawing.Size(272, 121)
        Me.tlpTaxClass.TabIndex = 131
        '
        'ChkTaxClass
        '
        Me.ChkTaxClass.AutoSize = True
        Me.ChkTaxClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkTaxClass.Location = New System.Drawing.Point(3, 3)
        Me.ChkTaxClass.Name = "ChkTaxClass"
        Me.ChkTaxClass.Size = New System.Drawing.Size(130, 24)
        Me.ChkTaxClass.TabIndex = 62
        Me.ChkTaxClass.Text = "TaxClass"
        Me.ChkTaxClass.UseVisualStyleBackColor = True
        '
        'txtTaxClassSearch
        '
        Me.txtTaxClassSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtTaxClassSearch.DecimalPlaces = 0
        Me.txtTaxClassSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxClassSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxClassSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxClassSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxClassSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxClassSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtTaxClassSearch.IsNegativeAllowed = False
        Me.txtTaxClassSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtTaxClassSearch.MaxLines = 0!
        Me.txtTaxClassSearch.MaxValue = 0!
        Me.txtTaxClassSearch.MinValue = 0!
        Me.txtTaxClassSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxClassSearch.Name = "txtTaxClassSearch"
        Me.txtTaxClassSearch.ShowSearchButton = False
        Me.txtTaxClassSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtTaxClassSearch.SuppressNavigation = False
        Me.txtTaxClassSearch.TabIndex = 67
        Me.txtTaxClassSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'lstTaxClass
        '
        Me.lstTaxClass.CheckOnClick = True
        Me.tlpTaxClass.SetColumnSpan(Me.lstTaxClass, 2)
        Me.lstTaxClass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTaxClass.FocusBackColor = System.Drawing.Color.White
        Me.lstTaxClass.FocusForeColor = System.Drawing.Color.Black
        Me.lstTaxClass.FormattingEnabled = True
        Me.lstTaxClass.Location = New System.Drawing.Point(3, 33)
        Me.lstTaxClass.Name = "lstTaxClass"
        Me.lstTaxClass.Size = New System.Drawing.Size(266, 85)
        Me.lstTaxClass.StrictItemSelect = False
        Me.lstTaxClass.TabIndex = 64
        '
        'tlpUser
        '
        Me.tlpUser.ColumnCount = 1
        Me.tlpUser.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpUser.Controls.Add(Me.ChkUser, 0, 0)
        Me.tlpUser.Controls.Add(Me.LstUser, 0, 1)
        Me.tlpUser.Location = New System.Drawing.Point(281, 496)
        Me.tlpUser.Name = "tlpUser"
        Me.tlpUser.RowCount = 2
        Me.tlpUser.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpUser.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpUser.Size = New System.Drawing.Size(272, 121)
        Me.tlpUser.TabIndex = 129
        '
        'ChkUser
        '
        Me.ChkUser.AutoSize = True
        Me.ChkUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkUser.Location = New System.Drawing.Point(3, 3)
        Me.ChkUser.Name = "ChkUser"
        Me.ChkUser.Size = New System.Drawing.Size(266, 24)
        Me.ChkUser.TabIndex = 43
        Me.ChkUser.Text = "User"
        Me.ChkUser.UseVisualStyleBackColor = True
        '
        'LstUser
        '
        Me.LstUser.CheckOnClick = True
        Me.LstUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstUser.FocusBackColor = System.Drawing.Color.White
        Me.LstUser.FocusForeColor = System.Drawing.Color.Black
        Me.LstUser.FormattingEnabled = True
        Me.LstUser.Location = New System.Drawing.Point(3, 33)
        Me.LstUser.Name = "LstUser"
        Me.LstUser.Size = New System.Drawing.Size(266, 85)
        Me.LstUser.StrictItemSelect = False
        Me.LstUser.TabIndex = 42
        '
        'tlpProductType
        '
        Me.tlpProductType.ColumnCount = 2
        Me.tlpProductType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpProductType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpProductType.Controls.Add(Me.ChkProductType, 0, 0)
        Me.tlpProductType.Controls.Add(Me.txtProductTypeSearch, 1, 0)
        Me.tlpProductType.Controls.Add(Me.LstProductType, 0, 1)
        Me.tlpProductType.Location = New System.Drawing.Point(3, 623)
        Me.tlpProductType.Name = "tlpProductType"
        Me.tlpProductType.RowCount = 2
        Me.tlpProductType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpProductType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpProductType.Size = New System.Drawing.Size(272, 121)
        Me.tlpProductType.TabIndex = 128
        '
        'ChkProductType
        '
        Me.ChkProductType.AutoSize = True
        Me.ChkProductType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkProductType.Location = New System.Drawing.Point(3, 3)
        Me.ChkProductType.Name = "ChkProductType"
        Me.ChkProductType.Size = New System.Drawing.Size(130, 24)
        Me.ChkProductType.TabIndex = 50
        Me.ChkProductType.Text = "Product Type"
        Me.ChkProductType.UseVisualStyleBackColor = True
        '
        'txtProductTypeSearch
        '
        Me.txtProductTypeSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtProductTypeSearch.DecimalPlaces = 0
        Me.txtProductTypeSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProductTypeSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtProductTypeSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtProductTypeSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtProductTypeSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtProductTypeSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtProductTypeSearch.IsNegativeAllowed = False
        Me.txtProductTypeSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtProductTypeSearch.MaxLines = 0!
        Me.txtProductTypeSearch.MaxValue = 0!
        Me.txtProductTypeSearch.MinValue = 0!
        Me.txtProductTypeSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProductTypeSearch.Name = "txtProductTypeSearch"
        Me.txtProductTypeSearch.ShowSearchButton = False
        Me.txtProductTypeSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtProductTypeSearch.SuppressNavigation = False
        Me.txtProductTypeSearch.TabIndex = 53
        Me.txtProductTypeSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'LstProductType
        '
        Me.LstProductType.CheckOnClick = True
        Me.tlpProductType.SetColumnSpan(Me.LstProductType, 2)
        Me.LstProductType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstProductType.FocusBackColor = System.Drawing.Color.White
        Me.LstProductType.FocusForeColor = System.Drawing.Color.Black
        Me.LstProductType.FormattingEnabled = True
        Me.LstProductType.Location = New System.Drawing.Point(3, 33)
        Me.LstProductType.Name = "LstProductType"
        Me.LstProductType.Size = New System.Drawing.Size(266, 85)
        Me.LstProductType.StrictItemSelect = False
        Me.LstProductType.TabIndex = 47
        '
        'tlpProductGroup
        '
        Me.tlpProductGroup.ColumnCount = 2
        Me.tlpProductGroup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpProductGroup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpProductGroup.Controls.Add(Me.ChkProductGroup, 0, 0)
        Me.tlpProductGroup.Controls.Add(Me.txtProductGroupSearch, 1, 0)
        Me.tlpProductGroup.Controls.Add(Me.LstProductgroup, 0, 1)
        Me.tlpProductGroup.Location = New System.Drawing.Point(281, 623)
        Me.tlpProductGroup.Name = "tlpProductGroup"
        Me.tlpProductGroup.RowCount = 2
        Me.tlpProductGroup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpProductGroup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpProductGroup.Size = New System.Drawing.Size(272, 121)
        Me.tlpProductGroup.TabIndex = 127
        '
        'ChkProductGroup
        '
        Me.ChkProductGroup.AutoSize = True
        Me.ChkProductGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkProductGroup.Location = New System.Drawing.Point(3, 3)
        Me.ChkProductGroup.Name = "ChkProductGroup"
        Me.ChkProductGroup.Size = New System.Drawing.Size(130, 24)
        Me.ChkProductGroup.TabIndex = 49
        Me.ChkProductGroup.Text = "Product Group"
        Me.ChkProductGroup.UseVisualStyleBackColor = True
        '
        'txtProductGroupSearch
        '
        Me.txtProductGroupSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtProductGroupSearch.DecimalPlaces = 0
        Me.txtProductGroupSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProductGroupSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtProductGroupSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtProductGroupSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtProductGroupSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtProductGroupSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtProductGroupSearch.IsNegativeAllowed = False
        Me.txtProductGroupSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtProductGroupSearch.MaxLines = 0!
        Me.txtProductGroupSearch.MaxValue = 0!
        Me.txtProductGroupSearch.MinValue = 0!
        Me.txtProductGroupSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProductGroupSearch.Name = "txtProductGroupSearch"
        Me.txtProductGroupSearch.ShowSearchButton = False
        Me.txtProductGroupSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtProductGroupSearch.SuppressNavigation = False
        Me.txtProductGroupSearch.TabIndex = 52
        Me.txtProductGroupSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'LstProductgroup
        '
        Me.LstProductgroup.CheckOnClick = True
        Me.tlpProductGroup.SetColumnSpan(Me.LstProductgroup, 2)
        Me.LstProductgroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstProductgroup.FocusBackColor = System.Drawing.Color.White
        Me.LstProductgroup.FocusForeColor = System.Drawing.Color.Black
        Me.LstProductgroup.FormattingEnabled = True
        Me.LstProductgroup.Location = New System.Drawing.Point(3, 33)
        Me.LstProductgroup.Name = "LstProductgroup"
        Me.LstProductgroup.Size = New System.Drawing.Size(266, 85)
        Me.LstProductgroup.StrictItemSelect = False
        Me.LstProductgroup.TabIndex = 46
        '
        'tlpBillType
        '
        Me.tlpBillType.ColumnCount = 1
        Me.tlpBillType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBillType.Controls.Add(Me.chkBillType, 0, 0)
        Me.tlpBillType.Controls.Add(Me.LstBillType, 0, 1)
        Me.tlpBillType.Location = New System.Drawing.Point(3, 750)
        Me.tlpBillType.Name = "tlpBillType"
        Me.tlpBillType.RowCount = 2
        Me.tlpBillType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpBillType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpBillType.Size = New System.Drawing.Size(272, 121)
        Me.tlpBillType.TabIndex = 126
        '
        'chkBillType
        '
        Me.chkBillType.AutoSize = True
        Me.chkBillType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkBillType.Location = New System.Drawing.Point(3, 3)
        Me.chkBillType.Name = "chkBillType"
        Me.chkBillType.Size = New System.Drawing.Size(266, 24)
        Me.chkBillType.TabIndex = 37
        Me.chkBillType.Text = "Bill Type"
        Me.chkBillType.UseVisualStyleBackColor = True
        '
        'LstBillType
        '
        Me.LstBillType.CheckOnClick = True
        Me.LstBillType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstBillType.FocusBackColor = System.Drawing.Color.White
        Me.LstBillType.FocusForeColor = System.Drawing.Color.Black
        Me.LstBillType.FormattingEnabled = True
        Me.LstBillType.Location = New System.Drawing.Point(3, 33)
        Me.LstBillType.Name = "LstBillType"
        Me.LstBillType.Size = New System.Drawing.Size(266, 85)
        Me.LstBillType.StrictItemSelect = False
        Me.LstBillType.TabIndex = 36
        '
        'tlpPriceList
        '
        Me.tlpPriceList.ColumnCount = 1
        Me.tlpPriceList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPriceList.Controls.Add(Me.chkPricelist, 0, 0)
        Me.tlpPriceList.Controls.Add(Me.lstPriceList, 0, 1)
        Me.tlpPriceList.Location = New System.Drawing.Point(281, 750)
        Me.tlpPriceList.Name = "tlpPriceList"
        Me.tlpPriceList.RowCount = 2
        Me.tlpPriceList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPriceList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpPriceList.Size = New System.Drawing.Size(272, 121)
        Me.tlpPriceList.TabIndex = 125
        '
        'chkPricelist
        '
        Me.chkPricelist.AutoSize = True
        Me.chkPricelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkPricelist.Location = New System.Drawing.Point(3, 3)
        Me.chkPricelist.Name = "chkPricelist"
        Me.chkPricelist.Size = New System.Drawing.Size(266, 24)
        Me.chkPricelist.TabIndex = 35
        Me.chkPricelist.Text = "Price List"
        Me.chkPricelist.UseVisualStyleBackColor = True
        '
        'lstPriceList
        '
        Me.lstPriceList.CheckOnClick = True
        Me.lstPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPriceList.FocusBackColor = System.Drawing.Color.White
        Me.lstPriceList.FocusForeColor = System.Drawing.Color.Black
        Me.lstPriceList.FormattingEnabled = True
        Me.lstPriceList.Location = New System.Drawing.Point(3, 33)
        Me.lstPriceList.Name = "lstPriceList"
        Me.lstPriceList.Size = New System.Drawing.Size(266, 85)
        Me.lstPriceList.StrictItemSelect = False
        Me.lstPriceList.TabIndex = 34
        '
        'tlpManufacturer
        '
        Me.tlpManufacturer.ColumnCount = 2
        Me.tlpManufacturer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpManufacturer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpManufacturer.Controls.Add(Me.Chkmanufacturer, 0, 0)
        Me.tlpManufacturer.Controls.Add(Me.txtManufacturerSearch, 1, 0)
        Me.tlpManufacturer.Controls.Add(Me.LstManufacturer, 0, 1)
        Me.tlpManufacturer.Location = New System.Drawing.Point(3, 877)
        Me.tlpManufacturer.Name = "tlpManufacturer"
        Me.tlpManufacturer.RowCount = 2
        Me.tlpManufacturer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpManufacturer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpManufacturer.Size = New System.Drawing.Size(272, 121)
        Me.tlpManufacturer.TabIndex = 124
        '
        'Chkmanufacturer
        '
        Me.Chkmanufacturer.AutoSize = True
        Me.Chkmanufacturer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chkmanufacturer.Location = New System.Drawing.Point(3, 3)
        Me.Chkmanufacturer.Name = "Chkmanufacturer"
        Me.Chkmanufacturer.Size = New System.Drawing.Size(130, 24)
        Me.Chkmanufacturer.TabIndex = 48
        Me.Chkmanufacturer.Text = "Manufacturer"
        Me.Chkmanufacturer.UseVisualStyleBackColor = True
        '
        'txtManufacturerSearch
        '
        Me.txtManufacturerSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtManufacturerSearch.DecimalPlaces = 0
        Me.txtManufacturerSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtManufacturerSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtManufacturerSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtManufacturerSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtManufacturerSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtManufacturerSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtManufacturerSearch.IsNegativeAllowed = False
        Me.txtManufacturerSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtManufacturerSearch.MaxLines = 0!
        Me.txtManufacturerSearch.MaxValue = 0!
        Me.txtManufacturerSearch.MinValue = 0!
        Me.txtManufacturerSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtManufacturerSearch.Name = "txtManufacturerSearch"
        Me.txtManufacturerSearch.ShowSearchButton = False
        Me.txtManufacturerSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtManufacturerSearch.SuppressNavigation = False
        Me.txtManufacturerSearch.TabIndex = 51
        Me.txtManufacturerSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'LstManufacturer
        '
        Me.LstManufacturer.CheckOnClick = True
        Me.tlpManufacturer.SetColumnSpan(Me.LstManufacturer, 2)
        Me.LstManufacturer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstManufacturer.FocusBackColor = System.Drawing.Color.White
        Me.LstManufacturer.FocusForeColor = System.Drawing.Color.Black
        Me.LstManufacturer.FormattingEnabled = True
        Me.LstManufacturer.Location = New System.Drawing.Point(3, 33)
        Me.LstManufacturer.Name = "LstManufacturer"
        Me.LstManufacturer.Size = New System.Drawing.Size(266, 85)
        Me.LstManufacturer.StrictItemSelect = False
        Me.LstManufacturer.TabIndex = 45
        '
        'tlpCategory
        '
        Me.tlpCategory.ColumnCount = 2
        Me.tlpCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCategory.Controls.Add(Me.ChkCategory, 0, 0)
        Me.tlpCategory.Controls.Add(Me.txtCategorySearch, 1, 0)
        Me.tlpCategory.Controls.Add(Me.LstCategory, 0, 1)
        Me.tlpCategory.Location = New System.Drawing.Point(281, 877)
        Me.tlpCategory.Name = "tlpCategory"
        Me.tlpCategory.RowCount = 2
        Me.tlpCategory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpCategory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpCategory.Size = New System.Drawing.Size(272, 121)
        Me.tlpCategory.TabIndex = 123
        '
        'ChkCategory
        '
        Me.ChkCategory.AutoSize = True
        Me.ChkCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkCategory.Location = New System.Drawing.Point(3, 3)
        Me.ChkCategory.Name = "ChkCategory"
        Me.ChkCategory.Size = New System.Drawing.Size(130, 24)
        Me.ChkCategory.TabIndex = 41
        Me.ChkCategory.Text = "Category"
        Me.ChkCategory.UseVisualStyleBackColor = True
        '
        'txtCategorySearch
        '
        Me.txtCategorySearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtCategorySearch.DecimalPlaces = 0
        Me.txtCategorySearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCategorySearch.FocusBackColor = System.Drawing.Color.White
        Me.txtCategorySearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtCategorySearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCategorySearch.ForeColor = System.Drawing.Color.Silver
        Me.txtCategorySearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtCategorySearch.IsNegativeAllowed = False
        Me.txtCategorySearch.Location = New System.Drawing.Point(139, 3)
        Me.txtCategorySearch.MaxLines = 0!
        Me.txtCategorySearch.MaxValue = 0!
        Me.txtCategorySearch.MinValue = 0!
        Me.txtCategorySearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCategorySearch.Name = "txtCategorySearch"
        Me.txtCategorySearch.ShowSearchButton = False
        Me.txtCategorySearch.Size = New System.Drawing.Size(130, 30)
        Me.txtCategorySearch.SuppressNavigation = False
        Me.txtCategorySearch.TabIndex = 44
        Me.txtCategorySearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'LstCategory
        '
        Me.LstCategory.CheckOnClick = True
        Me.tlpCategory.SetColumnSpan(Me.LstCategory, 2)
        Me.LstCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstCategory.FocusBackColor = System.Drawing.Color.White
        Me.LstCategory.FocusForeColor = System.Drawing.Color.Black
        Me.LstCategory.FormattingEnabled = True
        Me.LstCategory.Location = New System.Drawing.Point(3, 33)
        Me.LstCategory.Name = "LstCategory"
        Me.LstCategory.Size = New System.Drawing.Size(266, 85)
        Me.LstCategory.StrictItemSelect = False
        Me.LstCategory.TabIndex = 40
        '
        'tlpSalesStaff
        '
        Me.tlpSalesStaff.ColumnCount = 1
        Me.tlpSalesStaff.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSalesStaff.Controls.Add(Me.ChkSalesStaff, 0, 0)
        Me.tlpSalesStaff.Controls.Add(Me.LstSalesStaff, 0, 1)
        Me.tlpSalesStaff.Location = New System.Drawing.Point(3, 1004)
        Me.tlpSalesStaff.Name = "tlpSalesStaff"
        Me.tlpSalesStaff.RowCount = 2
        Me.tlpSalesStaff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpSalesStaff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpSalesStaff.Size = New System.Drawing.Size(272, 121)
        Me.tlpSalesStaff.TabIndex = 122
        '
        'ChkSalesStaff
        '
        Me.ChkSalesStaff.AutoSize = True
        Me.ChkSalesStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkSalesStaff.Location = New System.Drawing.Point(3, 3)
        Me.ChkSalesStaff.Name = "ChkSalesStaff"
        Me.ChkSalesStaff.Size = New System.Drawing.Size(266, 24)
        Me.ChkSalesStaff.TabIndex = 33
        Me.ChkSalesStaff.Text = "Sales Staff"
        Me.ChkSalesStaff.UseVisualStyleBackColor = True
        '
        'LstSalesStaff
        '
        Me.LstSalesStaff.CheckOnClick = True
        Me.LstSalesStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstSalesStaff.FocusBackColor = System.Drawing.Color.White
        Me.LstSalesStaff.FocusForeColor = System.Drawing.Color.Black
        Me.LstSalesStaff.FormattingEnabled = True
        Me.LstSalesStaff.Location = New System.Drawing.Point(3, 33)
        Me.LstSalesStaff.Name = "LstSalesStaff"
        Me.LstSalesStaff.Size = New System.Drawing.Size(266, 85)
        Me.LstSalesStaff.StrictItemSelect = False
        Me.LstSalesStaff.TabIndex = 32
        '
        'tlpAgent
        '
        Me.tlpAgent.ColumnCount = 1
        Me.tlpAgent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAgent.Controls.Add(Me.ChkAgent, 0, 0)
        Me.tlpAgent.Controls.Add(Me.lstAgent, 0, 1)
        Me.tlpAgent.Location = New System.Drawing.Point(281, 1004)
        Me.tlpAgent.Name = "tlpAgent"
        Me.tlpAgent.RowCount = 2
        Me.tlpAgent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpAgent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpAgent.Size = New System.Drawing.Size(272, 121)
        Me.tlpAgent.TabIndex = 121
        '
        'ChkAgent
        '
        Me.ChkAgent.AutoSize = True
        Me.ChkAgent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkAgent.Location = New System.Drawing.Point(3, 3)
        Me.ChkAgent.Name = "ChkAgent"
        Me.ChkAgent.Size = New System.Drawing.Size(266, 24)
        Me.ChkAgent.TabIndex = 31
        Me.ChkAgent.Text = "Agent"
        Me.ChkAgent.UseVisualStyleBackColor = True
        '
        'lstAgent
        '
        Me.lstAgent.CheckOnClick = True
        Me.lstAgent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAgent.FocusBackColor = System.Drawing.Color.White
        Me.lstAgent.FocusForeColor = System.Drawing.Color.Black
        Me.lstAgent.FormattingEnabled = True
        Me.lstAgent.Location = New System.Drawing.Point(3, 33)
        Me.lstAgent.Name = "lstAgent"
        Me.lstAgent.Size = New System.Drawing.Size(266, 85)
        Me.lstAgent.StrictItemSelect = False
        Me.lstAgent.TabIndex = 30
        '
        'tlpMOP
        '
        Me.tlpMOP.ColumnCount = 1
        Me.tlpMOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMOP.Controls.Add(Me.ChkMOP, 0, 0)
        Me.tlpMOP.Controls.Add(Me.LstMOP, 0, 1)
        Me.tlpMOP.Location = New System.Drawing.Point(3, 1131)
        Me.tlpMOP.Name = "tlpMOP"
        Me.tlpMOP.RowCount = 2
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpMOP.Size = New System.Drawing.Size(272, 121)
        Me.tlpMOP.TabIndex = 120
        '
        'ChkMOP
        '
        Me.ChkMOP.AutoSize = True
        Me.ChkMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkMOP.Location = New System.Drawing.Point(3, 3)
        Me.ChkMOP.Name = "ChkMOP"
        Me.ChkMOP.Size = New System.Drawing.Size(266, 24)
        Me.ChkMOP.TabIndex = 29
        Me.ChkMOP.Text = "Mode Of Payment"
        Me.ChkMOP.UseVisualStyleBackColor = True
        '
        'LstMOP
        '
        Me.LstMOP.CheckOnClick = True
        Me.LstMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstMOP.FocusBackColor = System.Drawing.Color.White
        Me.LstMOP.FocusForeColor = System.Drawing.Color.Black
        Me.LstMOP.FormattingEnabled = True
        Me.LstMOP.Location = New System.Drawing.Point(3, 33)
        Me.LstMOP.Name = "LstMOP"
        Me.LstMOP.Size = New System.Drawing.Size(266, 85)
        Me.LstMOP.StrictItemSelect = False
        Me.LstMOP.TabIndex = 28
        '
        'tlpAccountGroup
        '
        Me.tlpAccountGroup.ColumnCount = 1
        Me.tlpAccountGroup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAccountGroup.Controls.Add(Me.chkAccountGroup, 0, 0)
        Me.tlpAccountGroup.Controls.Add(Me.LstAccountGroup, 0, 1)
        Me.tlpAccountGroup.Location = New System.Drawing.Point(281, 1131)
        Me.tlpAccountGroup.Name = "tlpAccountGroup"
        Me.tlpAccountGroup.RowCount = 2
        Me.tlpAccountGroup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpAccountGroup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpAccountGroup.Size = New System.Drawing.Size(272, 121)
        Me.tlpAccountGroup.TabIndex = 119
        '
        'chkAccountGroup
        '
        Me.chkAccountGroup.AutoSize = True
        Me.chkAccountGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAccountGroup.Location = New System.Drawing.Point(3, 3)
        Me.chkAccountGroup.Name = "chkAccountGroup"
        Me.chkAccountGroup.Size = New System.Drawing.Size(266, 24)
        Me.chkAccountGroup.TabIndex = 27
        Me.chkAccountGroup.Text = "Account Group"
        Me.chkAccountGroup.UseVisualStyleBackColor = True
        '
        'LstAccountGroup
        '
        Me.LstAccountGroup.CheckOnClick = True
        Me.LstAccountGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstAccountGroup.FocusBackColor = System.Drawing.Color.White
        Me.LstAccountGroup.FocusForeColor = System.Drawing.Color.Black
        Me.LstAccountGroup.FormattingEnabled = True
        Me.LstAccountGroup.Location = New System.Drawing.Point(3, 33)
        Me.LstAccountGroup.Name = "LstAccountGroup"
        Me.LstAccountGroup.Size = New System.Drawing.Size(266, 85)
        Me.LstAccountGroup.StrictItemSelect = False
        Me.LstAccountGroup.TabIndex = 26
        '
        'tlpItem
        '
        Me.tlpItem.ColumnCount = 1
        Me.tlpItem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItem.Controls.Add(Me.lblItem, 0, 0)
        Me.tlpItem.Controls.Add(Me.txtItem, 0, 1)
        Me.tlpItem.Location = New System.Drawing.Point(3, 1258)
        Me.tlpItem.Name = "tlpItem"
        Me.tlpItem.RowCount = 2
        Me.tlpItem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpItem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpItem.Size = New System.Drawing.Size(552, 50)
        Me.tlpItem.TabIndex = 138
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.DisableRightButtonSwap = False
        Me.lblItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItem.Location = New System.Drawing.Point(3, 0)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.SecondaryText = Nothing
        Me.lblItem.Size = New System.Drawing.Size(546, 20)
        Me.lblItem.TabIndex = 38
        Me.lblItem.Text = "Select Item [Press Enter]"
        '
        'txtItem
        '
        Me.txtItem.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtItem.DecimalPlaces = 0
        Me.txtItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItem.FocusBackColor = System.Drawing.Color.White
        Me.txtItem.FocusForeColor = System.Drawing.Color.Black
        Me.txtItem.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItem.ForeColor = System.Drawing.Color.Silver
        Me.txtItem.InlineText = ""
        Me.txtItem.IsNegativeAllowed = False
        Me.txtItem.Location = New System.Drawing.Point(3, 23)
        Me.txtItem.MaxLines = 0!
        Me.txtItem.MaxValue = 0!
        Me.txtItem.MinValue = 0!
        Me.txtItem.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.ShowSearchButton = False
        Me.txtItem.Size = New System.Drawing.Size(546, 30)
        Me.txtItem.SuppressNavigation = False
        Me.txtItem.TabIndex = 39
        Me.txtItem.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'tlpDepartment
        '
        Me.tlpDepartment.ColumnCount = 2
        Me.tlpDepartment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDepartment.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDepartment.Controls.Add(Me.chkDepartment, 0, 0)
        Me.tlpDepartment.Controls.Add(Me.txtDepartmentSearch, 1, 0)
        Me.tlpDepartment.Controls.Add(Me.lstDepartment, 0, 1)
        Me.tlpDepartment.Location = New System.Drawing.Point(3, 1314)
        Me.tlpDepartment.Name = "tlpDepartment"
        Me.tlpDepartment.RowCount = 2
        Me.tlpDepartment.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpDepartment.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpDepartment.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDepartment.Size = New System.Drawing.Size(272, 121)
        Me.tlpDepartment.TabIndex = 139
        '
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkDepartment.Location = New System.Drawing.Point(3, 3)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(130, 24)
        Me.chkDepartment.TabIndex = 76
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'txtDepartmentSearch
        '
        Me.txtDepartmentSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtDepartmentSearch.DecimalPlaces = 0
        Me.txtDepartmentSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDepartmentSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtDepartmentSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtDepartmentSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDepartmentSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtDepartmentSearch.InlineText = "Search Filters, [F2] to Select"
        Me.txtDepartmentSearch.IsNegativeAllowed = False
        Me.txtDepartmentSearch.Location = New System.Drawing.Point(139, 3)
        Me.txtDepartmentSearch.MaxLines = 0!
        Me.txtDepartmentSearch.MaxValue = 0!
        Me.txtDepartmentSearch.MinValue = 0!
        Me.txtDepartmentSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDepartmentSearch.Name = "txtDepartmentSearch"
        Me.txtDepartmentSearch.ShowSearchButton = False
        Me.txtDepartmentSearch.Size = New System.Drawing.Size(130, 30)
        Me.txtDepartmentSearch.SuppressNavigation = False
        Me.txtDepartmentSearch.TabIndex = 81
        Me.txtDepartmentSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'lstDepartment
        '
        Me.lstDepartment.CheckOnClick = True
        Me.tlpDepartment.SetColumnSpan(Me.lstDepartment, 2)
        Me.lstDepartment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDepartment.FocusBackColor = System.Drawing.Color.White
        Me.lstDepartment.FocusForeColor = System.Drawing.Color.Black
        Me.lstDepartment.FormattingEnabled = True
        Me.lstDepartment.Location = New System.Drawing.Point(3, 33)
        Me.lstDepartment.Name = "lstDepartment"
        Me.lstDepartment.Size = New System.Drawing.Size(266, 85)
        Me.lstDepartment.StrictItemSelect = False
        Me.lstDepartment.TabIndex = 77
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmbStaff, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblStaff, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(281, 1314)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(271, 65)
        Me.TableLayoutPanel1.TabIndex = 140
        '
        'cmbStaff
        '
        Me.cmbStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaff.FocusBackColor = System.Drawing.Color.White
        Me.cmbStaff.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStaff.FormattingEnabled = True
        Me.cmbStaff.Location = New System.Drawing.Point(3, 35)
        Me.cmbStaff.Name = "cmbStaff"
        Me.cmbStaff.Size = New System.Drawing.Size(129, 29)
        Me.cmbStaff.StrictItemSelect = False
        Me.cmbStaff.SuppressNavigation = False
        Me.cmbStaff.TabIndex = 40
        '
        'lblStaff
        '
        Me.lblStaff.AutoSize = True
        Me.lblStaff.DisableRightButtonSwap = False
        Me.lblStaff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStaff.Location = New System.Drawing.Point(3, 9)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.SecondaryText = Nothing
        Me.lblStaff.Size = New System.Drawing.Size(129, 23)
        Me.lblStaff.TabIndex = 39
        Me.lblStaff.Text = "Staff"
        '
        'ChkVoucherType
        '
        Me.ChkVoucherType.AutoSize = True
        Me.ChkVoucherType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkVoucherType.Location = New System.Drawing.Point(213, 3)
        Me.ChkVoucherType.Name = "ChkVoucherType"
        Me.ChkVoucherType.Size = New System.Drawing.Size(121, 24)
        Me.ChkVoucherType.TabIndex = 141
        Me.ChkVoucherType.Text = "VoucherType"
        Me.ChkVoucherType.UseVisualStyleBackColor = True
        '
        'ChkCostCentre
        '
        Me.ChkCostCentre.AutoSize = True
        Me.ChkCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkCostCentre.Location = New System.Drawing.Point(213, 380)
        Me.ChkCostCentre.Name = "ChkCostCentre"
        Me.ChkCostCentre.Size = New System.Drawing.Size(121, 35)
        Me.ChkCostCentre.TabIndex = 98
        Me.ChkCostCentre.Text = "CostCentre"
        Me.ChkCostCentre.UseVisualStyleBackColor = True
        '
        'txtCostCentreSearch
        '
        Me.txtCostCentreSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DtText
        Me.txtCostCentreSearch.DecimalPlaces = 0
        Me.txtCostCentreSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCostCentreSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtCostCentreSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtCostCentreSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCostCentreSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtCostCentreSearch.InlineText = Nothing
        Me.txtCostCentreSearch.IsNegativeAllowed = False
        Me.txtCostCentreSearch.Location = New System.Drawing.Point(340, 380)
        Me.txtCostCentreSearch.MaxLines = 0!
        Me.txtCostCentreSearch.MaxValue = 0!
        Me.txtCostCentreSearch.MinValue = 0!
        Me.txtCostCentreSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCostCentreSearch.Name = "txtCostCentreSearch"
        Me.txtCostCentreSearch.ShowSearchButton = False
        Me.txtCostCentreSearch.Size = New System.Drawing.Size(77, 30)
        Me.txtCostCentreSearch.SuppressNavigation = False
        Me.txtCostCentreSearch.TabIndex = 120
        Me.txtCostCentreSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NoFormat
        '
        'LstVchType
        '
        Me.LstVchType.CheckOnClick = True
        Me.tlpmain.SetColumnSpan(Me.LstVchType, 2)
        Me.LstVchType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstVchType.FocusBackColor = System.Drawing.Color.White
        Me.LstVchType.FocusForeColor = System.Drawing.Color.Black
        Me.LstVchType.FormattingEnabled = True
        Me.LstVchType.Location = New System.Drawing.Point(213, 33)
        Me.LstVchType.Name = "LstVchType"
        Me.tlpmain.SetRowSpan(Me.LstVchType, 2)
        Me.LstVchType.Size = New System.Drawing.Size(204, 341)
        Me.LstVchType.StrictItemSelect = False
        Me.LstVchType.TabIndex = 143
        '
        'LstCostCentre
        '
        Me.LstCostCentre.CheckOnClick = True
        Me.tlpmain.SetColumnSpan(Me.LstCostCentre, 2)
        Me.LstCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.LstCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.LstCostCentre.FormattingEnabled = True
        Me.LstCostCentre.Location = New System.Drawing.Point(213, 421)
        Me.LstCostCentre.Name = "LstCostCentre"
        Me.tlpmain.SetRowSpan(Me.LstCostCentre, 2)
        Me.LstCostCentre.Size = New System.Drawing.Size(204, 197)
        Me.LstCostCentre.StrictItemSelect = False
        Me.LstCostCentre.TabIndex = 99
        '
        'panelsearch
        '
        Me.panelsearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelsearch.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.panelsearch.Location = New System.Drawing.Point(154, 184)
        Me.panelsearch.Name = "panelsearch"
        Me.panelsearch.Size = New System.Drawing.Size(591, 306)
        Me.panelsearch.TabIndex = 3
        Me.panelsearch.Visible = False
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanelDCS2.ColumnCount = 6
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 137.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1167.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.dgvSubMenu, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnBatchCreate, 5, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnItemEdit, 3, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnNew, 2, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnView, 4, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblSelected, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cboSearchType, 0, 0)
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(2, -3)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 3
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.09524!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 86.90476!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(587, 302)
        Me.TableLayoutPanelDCS2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.Label3, 6)
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 278)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(575, 21)
        Me.Label3.TabIndex = 11
        Me.Label3.Tag = "New(F3) Edit(F4), Toggle  Search (Insert)"
        Me.Label3.Text = "New(F3) Edit(F4), Toggle  Search (Insert)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvSubMenu
        '
        Me.dgvSubMenu.AllowUserToAddRows = False
        Me.dgvSubMenu.AllowUserToDeleteRows = False
        Me.dgvSubMenu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvSubMenu.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgvSubMenu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.dgvSubMenu, 6)
        Me.dgvSubMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSubMenu.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSubMenu.Location = New System.Drawing.Point(6, 44)
        Me.dgvSubMenu.Name = "dgvSubMenu"
        Me.dgvSubMenu.Size = New System.Drawing.Size(575, 228)
        Me.dgvSubMenu.TabIndex = 0
        '
        'btnBatchCreate
        '
        Me.btnBatchCreate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBatchCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatchCreate.Image = My.Resources.Resources.new_30_x30
        Me.btnBatchCreate.Location = New System.Drawing.Point(-580, 7)
        Me.btnBatchCreate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBatchCreate.Name = "btnBatchCreate"
        Me.btnBatchCreate.Size = New System.Drawing.Size(1161, 27)
        Me.btnBatchCreate.TabIndex = 7
        Me.btnBatchCreate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatchCreate.UseVisualStyleBackColor = True
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItemEdit.Image = My.Resources.Resources.edit_30_x30
        Me.btnItemEdit.Location = New System.Drawing.Point(-667, 6)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.btnItemEdit.Size = New System.Drawing.Size(34, 29)
        Me.btnItemEdit.TabIndex = 4
        Me.btnItemEdit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new_30_x30
        Me.btnNew.Location = New System.Drawing.Point(-715, 6)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(39, 29)
        Me.btnNew.TabIndex = 3
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Image = My.Resources.Resources.close_NW
        Me.btnView.Location = New System.Drawing.Point(-624, 6)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(35, 29)
        Me.btnView.TabIndex = 9
        Me.btnView.UseVisualStyleBackColor = True
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.BackColor = System.Drawing.Color.DimGray
        Me.lblSelected.DisableRightButtonSwap = False
        Me.lblSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelected.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected.ForeColor = System.Drawing.Color.Snow
        Me.lblSelected.Location = New System.Drawing.Point(146, 3)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.SecondaryText = Nothing
        Me.lblSelected.Size = New System.Drawing.Size(1, 35)
        Me.lblSelected.TabIndex = 1
        Me.lblSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboSearchType
        '
        Me.cboSearchType.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FocusBackColor = System.Drawing.Color.White
        Me.cboSearchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(6, 6)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(131, 29)
        Me.cboSearchType.StrictItemSelect = False
        Me.cboSearchType.SuppressNavigation = False
        Me.cboSearchType.TabIndex = 10
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'frmMyreports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(996, 621)
        Me.Controls.Add(Me.tlpmain)
        Me.Controls.Add(Me.panelsearch)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMyreports"
        Me.Text = "Reporting Console"
        Me.tlpmain.ResumeLayout(False)
        Me.tlpmain.PerformLayout()
        Me.tlpDateFilters.ResumeLayout(False)
        Me.tlpDateFilters.PerformLayout()
        Me.tlpDate.ResumeLayout(False)
        Me.tlpDate.PerformLayout()
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.PerformLayout()
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpFilters.ResumeLayout(False)
        Me.tlpParty.ResumeLayout(False)
        Me.tlpParty.PerformLayout()
        Me.tlpLedger.ResumeLayout(False)
        Me.tlpLedger.PerformLayout()
        Me.tlpOrderStatus.ResumeLayout(False)
        Me.tlpOrderStatus.PerformLayout()
        Me.tlpState.ResumeLayout(False)
        Me.tlpState.PerformLayout()
        Me.tlpArea.ResumeLayout(False)
        Me.tlpArea.PerformLayout()
        Me.tlpComputer.ResumeLayout(False)
        Me.tlpComputer.PerformLayout()
        Me.tlpGstType.ResumeLayout(False)
        Me.tlpGstType.PerformLayout()
        Me.tlpTaxMode.ResumeLayout(False)
        Me.tlpTaxMode.PerformLayout()
        Me.tlpTaxClass.ResumeLayout(False)
        Me.tlpTaxClass.PerformLayout()
        Me.tlpUser.ResumeLayout(False)
        Me.tlpUser.PerformLayout()
        Me.tlpProductType.ResumeLayout(False)
        Me.tlpProductType.PerformLayout()
        Me.tlpProductGroup.ResumeLayout(False)
        Me.tlpProductGroup.PerformLayout()
        Me.tlpBillType.ResumeLayout(False)
        Me.tlpBillType.PerformLayout()
        Me.tlpPriceList.ResumeLayout(False)
        Me.tlpPriceList.PerformLayout()
        Me.tlpManufacturer.ResumeLayout(False)
        Me.tlpManufacturer.PerformLayout()
        Me.tlpCategory.ResumeLayout(False)
        Me.tlpCategory.PerformLayout()
        Me.tlpSalesStaff.ResumeLayout(False)
        Me.tlpSalesStaff.PerformLayout()
        Me.tlpAgent.ResumeLayout(False)
        Me.tlpAgent.PerformLayout()
        Me.tlpMOP.ResumeLayout(False)
        Me.tlpMOP.PerformLayout()
        Me.tlpAccountGroup.ResumeLayout(False)
        Me.tlpAccountGroup.PerformLayout()
        Me.tlpItem.ResumeLayout(False)
        Me.tlpItem.PerformLayout()
        Me.tlpDepartment.ResumeLayout(False)
        Me.tlpDepartment.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.panelsearch.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
