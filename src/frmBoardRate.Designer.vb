Partial Class frmBoardRate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.PrvTime = New DCSCustomControls.DateTimePickerDCS()
        Me.lblCostCentre = New DCSCustomControls.LabelDCS()
        Me.cmbDisplayRatesFrom = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.txtVoucherNo = New DCSCustomControls.TextBoxDCS()
        Me.dtpVoucherdate = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.cmbMachineModel = New DCSCustomControls.ComboBoxDCS()
        Me.dgvview = New System.Windows.Forms.DataGridView()
        Me.txtsearch = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.lblTime = New DCSCustomControls.LabelDCS()
        Me.dtpVchTime = New DCSCustomControls.DateTimePickerDCS()
        Me.btnAdvance = New System.Windows.Forms.Button()
        Me.BtnExportCSV = New System.Windows.Forms.Button()
        Me.btnCleanup = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLastUpdate = New DCSCustomControls.LabelDCS()
        Me.lblhelp = New System.Windows.Forms.Label()
        Me.tlpAdvanced = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtAdvanceSql = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.btnCsvFileBrowse = New System.Windows.Forms.Button()
        Me.LBLSETTINGScAPTION = New DCSCustomControls.LabelDCS()
        Me.txtCsvPath = New DCSCustomControls.TextBoxDCS()
        Me.btnSettingClose = New System.Windows.Forms.Button()
        Me.btnSaveSetting = New System.Windows.Forms.Button()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.cboExportType = New DCSCustomControls.ComboBoxDCS()
        Me.lblExcelFormat = New DCSCustomControls.LabelDCS()
        Me.cboExcelFormat = New DCSCustomControls.ComboBoxDCS()
        Me.chkSkipHeader = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgvview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.tlpAdvanced.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 5
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.78167!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.77898!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.43935!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel2, 4, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.PrvTime, 0, 13)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCostCentre, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbDisplayRatesFrom, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS2, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS3, 0, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtVoucherNo, 0, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpVoucherdate, 0, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS4, 0, 10)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbMachineModel, 0, 11)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvview, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtsearch, 3, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 0, 14)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbCostCentre, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblTime, 1, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpVchTime, 1, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnAdvance, 0, 12)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.BtnExportCSV, 1, 12)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnCleanup, 1, 13)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnShow, 0, 8)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblLastUpdate, 2, 14)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblhelp, 0, 9)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 15
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(979, 458)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnExcel, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnEdit, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnNext, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPrevious, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnsettings, 5, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(626, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(353, 30)
        Me.TableLayoutPanel2.TabIndex = 22
        '
        'btnExcel
        '
        Me.btnExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Image = Global.InventoryBiz.My.Resources.Resources.excel_NW
        Me.btnExcel.Location = New System.Drawing.Point(235, 4)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(52, 22)
        Me.btnExcel.TabIndex = 47
        Me.btnExcel.TabStop = False
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = Global.InventoryBiz.My.Resources.Resources.edit_NW
        Me.btnEdit.Location = New System.Drawing.Point(177, 4)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(52, 22)
        Me.btnEdit.TabIndex = 46
        Me.btnEdit.TabStop = False
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = Global.InventoryBiz.My.Resources.Resources.search21
        Me.btnSearch.Location = New System.Drawing.Point(119, 4)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(52, 22)
        Me.btnSearch.TabIndex = 45
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = Global.InventoryBiz.My.Resources.Resources.right_arrow_NW
        Me.btnNext.Location = New System.Drawing.Point(61, 4)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(52, 22)
        Me.btnNext.TabIndex = 44
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = Global.InventoryBiz.My.Resources.Resources.left_arrow_NW
        Me.btnPrevious.Location = New System.Drawing.Point(3, 4)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(52, 22)
        Me.btnPrevious.TabIndex = 43
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnsettings
        '
        Me.btnsettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = Global.InventoryBiz.My.Resources.Resources.setting_NW
        Me.btnsettings.Location = New System.Drawing.Point(293, 4)
        Me.btnsettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(57, 22)
        Me.btnsettings.TabIndex = 49
        Me.btnsettings.TabStop = False
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'PrvTime
        '
        Me.PrvTime.CustomFormat = "HH:mm:ss"
        Me.PrvTime.FocusBackColor = System.Drawing.Color.White
        Me.PrvTime.FocusForeColor = System.Drawing.Color.Black
        Me.PrvTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PrvTime.Location = New System.Drawing.Point(3, 381)
        Me.PrvTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PrvTime.Name = "PrvTime"
        Me.PrvTime.ShowUpDown = True
        Me.PrvTime.Size = New System.Drawing.Size(112, 29)
        Me.PrvTime.TabIndex = 20
        Me.PrvTime.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.PrvTime.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.PrvTime.Visible = False
        '
        'lblCostCentre
        '
        Me.lblCostCentre.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblCostCentre, 2)
        Me.lblCostCentre.DisableRightButtonSwap = False
        Me.lblCostCentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostCentre.Location = New System.Drawing.Point(3, 7)
        Me.lblCostCentre.Name = "lblCostCentre"
        Me.lblCostCentre.SecondaryText = Nothing
        Me.lblCostCentre.Size = New System.Drawing.Size(231, 23)
        Me.lblCostCentre.TabIndex = 0
        Me.lblCostCentre.Text = "Cost Centre Wise"
        Me.lblCostCentre.Visible = False
        '
        'cmbDisplayRatesFrom
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.cmbDisplayRatesFrom, 2)
        Me.cmbDisplayRatesFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDisplayRatesFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayRatesFrom.FocusBackColor = System.Drawing.Color.White
        Me.cmbDisplayRatesFrom.FocusForeColor = System.Drawing.Color.Black
        Me.cmbDisplayRatesFrom.FormattingEnabled = True
        Me.cmbDisplayRatesFrom.Items.AddRange(New Object() {"None", "Last BoardRate Rates", "Default ItemRates", "Last Purchase Rates"})
        Me.cmbDisplayRatesFrom.Location = New System.Drawing.Point(3, 93)
        Me.cmbDisplayRatesFrom.Name = "cmbDisplayRatesFrom"
        Me.cmbDisplayRatesFrom.Size = New System.Drawing.Size(231, 29)
        Me.cmbDisplayRatesFrom.StrictItemSelect = False
        Me.cmbDisplayRatesFrom.SuppressNavigation = False
        Me.cmbDisplayRatesFrom.TabIndex = 1
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.LabelDCS2, 2)
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 67)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(231, 23)
        Me.LabelDCS2.TabIndex = 3
        Me.LabelDCS2.Text = "Display Rates From"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 23)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Voucher Number"
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 187)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(115, 23)
        Me.LabelDCS3.TabIndex = 5
        Me.LabelDCS3.Text = "Voucher Date"
        '
        'txtVoucherNo
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.txtVoucherNo, 2)
        Me.txtVoucherNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtVoucherNo.DecimalPlaces = 0
        Me.txtVoucherNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVoucherNo.Enabled = False
        Me.txtVoucherNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVoucherNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVoucherNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVoucherNo.ForeColor = System.Drawing.Color.Silver
        Me.txtVoucherNo.InlineText = Nothing
        Me.txtVoucherNo.IsNegativeAllowed = False
        Me.txtVoucherNo.Location = New System.Drawing.Point(3, 153)
        Me.txtVoucherNo.MaxLines = 0R
        Me.txtVoucherNo.MaxValue = 0R
        Me.txtVoucherNo.MinValue = 0R
        Me.txtVoucherNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVoucherNo.Name = "txtVoucherNo"
        Me.txtVoucherNo.ReadOnly = True
        Me.txtVoucherNo.ShowSearchButton = False
        Me.txtVoucherNo.Size = New System.Drawing.Size(231, 30)
        Me.txtVoucherNo.SuppressNavigation = False
        Me.txtVoucherNo.TabIndex = 2
        Me.txtVoucherNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numbers
        '
        'dtpVoucherdate
        '
        Me.dtpVoucherdate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpVoucherdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVoucherdate.FocusBackColor = System.Drawing.Color.White
        Me.dtpVoucherdate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVoucherdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVoucherdate.Location = New System.Drawing.Point(3, 213)
        Me.dtpVoucherdate.Name = "dtpVoucherdate"
        Me.dtpVoucherdate.Size = New System.Drawing.Size(115, 29)
        Me.dtpVoucherdate.TabIndex = 3
        Me.dtpVoucherdate.Value = New Date(2018, 3, 6, 0, 0, 0, 0)
        Me.dtpVoucherdate.ValueFormatted = New Date(2018, 3, 6, 0, 0, 0, 0)
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.LabelDCS4, 2)
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 286)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(231, 23)
        Me.LabelDCS4.TabIndex = 8
        Me.LabelDCS4.Text = "Machine Model "
        '
        'cmbMachineModel
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.cmbMachineModel, 2)
        Me.cmbMachineModel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMachineModel.FocusBackColor = System.Drawing.Color.White
        Me.cmbMachineModel.FocusForeColor = System.Drawing.Color.Black
        Me.cmbMachineModel.FormattingEnabled = True
        Me.cmbMachineModel.Location = New System.Drawing.Point(3, 312)
        Me.cmbMachineModel.Name = "cmbMachineModel"
        Me.cmbMachineModel.Size = New System.Drawing.Size(231, 29)
        Me.cmbMachineModel.StrictItemSelect = False
        Me.cmbMachineModel.SuppressNavigation = False
        Me.cmbMachineModel.TabIndex = 5
        '
        'dgvview
        '
        Me.dgvview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.dgvview, 3)
        Me.dgvview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvview.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvview.Location = New System.Drawing.Point(240, 33)
        Me.dgvview.Name = "dgvview"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.dgvview, 13)
        Me.dgvview.Size = New System.Drawing.Size(736, 375)
        Me.dgvview.TabIndex = 11
        '
        'txtsearch
        '
        Me.txtsearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtsearch.DecimalPlaces = 0
        Me.txtsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsearch.FocusBackColor = System.Drawing.Color.White
        Me.txtsearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtsearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtsearch.ForeColor = System.Drawing.Color.Silver
        Me.txtsearch.InlineText = "Please Enter Itemname To Search"
        Me.txtsearch.IsNegativeAllowed = False
        Me.txtsearch.Location = New System.Drawing.Point(319, 3)
        Me.txtsearch.MaxLines = 0R
        Me.txtsearch.MaxValue = 0R
        Me.txtsearch.MinValue = 0R
        Me.txtsearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.ShowSearchButton = False
        Me.txtsearch.Size = New System.Drawing.Size(304, 30)
        Me.txtsearch.SuppressNavigation = False
        Me.txtsearch.TabIndex = 7
        Me.txtsearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numbers
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS2, 2)
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnClose, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 414)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 1
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(231, 41)
        Me.TableLayoutPanelDCS2.TabIndex = 13
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = Global.InventoryBiz.My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(118, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 33)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close ESC"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = Global.InventoryBiz.My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 5)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 31)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "&Save [F5]"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'cmbCostCentre
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.cmbCostCentre, 2)
        Me.cmbCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cmbCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCostCentre.FormattingEnabled = True
        Me.cmbCostCentre.Location = New System.Drawing.Point(3, 33)
        Me.cmbCostCentre.Name = "cmbCostCentre"
        Me.cmbCostCentre.Size = New System.Drawing.Size(231, 29)
        Me.cmbCostCentre.StrictItemSelect = False
        Me.cmbCostCentre.SuppressNavigation = False
        Me.cmbCostCentre.TabIndex = 0
        Me.cmbCostCentre.Visible = False
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.DisableRightButtonSwap = False
        Me.lblTime.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTime.Location = New System.Drawing.Point(124, 187)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.SecondaryText = Nothing
        Me.lblTime.Size = New System.Drawing.Size(110, 23)
        Me.lblTime.TabIndex = 15
        Me.lblTime.Text = "Time"
        '
        'dtpVchTime
        '
        Me.dtpVchTime.CustomFormat = "HH:mm:ss"
        Me.dtpVchTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchTime.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchTime.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchTime.Location = New System.Drawing.Point(124, 214)
        Me.dtpVchTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpVchTime.Name = "dtpVchTime"
        Me.dtpVchTime.ShowUpDown = True
        Me.dtpVchTime.Size = New System.Drawing.Size(110, 29)
        Me.dtpVchTime.TabIndex = 4
        Me.dtpVchTime.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchTime.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'btnAdvance
        '
        Me.btnAdvance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdvance.Location = New System.Drawing.Point(3, 345)
        Me.btnAdvance.Name = "btnAdvance"
        Me.btnAdvance.Size = New System.Drawing.Size(115, 29)
        Me.btnAdvance.TabIndex = 16
        Me.btnAdvance.Text = "Settings"
        Me.btnAdvance.UseVisualStyleBackColor = True
        '
        'BtnExportCSV
        '
        Me.BtnExportCSV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExportCSV.Location = New System.Drawing.Point(124, 345)
        Me.BtnExportCSV.Name = "BtnExportCSV"
        Me.BtnExportCSV.Size = New System.Drawing.Size(110, 29)
        Me.BtnExportCSV.TabIndex = 17
        Me.BtnExportCSV.Text = "Export to CSV"
        Me.BtnExportCSV.UseVisualStyleBackColor = True
        '
        'btnCleanup
        '
        Me.btnCleanup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCleanup.Location = New System.Drawing.Point(124, 380)
        Me.btnCleanup.Name = "btnCleanup"
        Me.btnCleanup.Size = New System.Drawing.Size(110, 28)
        Me.btnCleanup.TabIndex = 23
        Me.btnCleanup.Text = "Clean Up"
        Me.btnCleanup.UseVisualStyleBackColor = True
        '
        'btnShow
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.btnShow, 2)
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShow.Location = New System.Drawing.Point(3, 243)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(231, 24)
        Me.btnShow.TabIndex = 6
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(240, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 30)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Search:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.AutoSize = True
        Me.lblLastUpdate.BackColor = System.Drawing.SystemColors.WindowText
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblLastUpdate, 3)
        Me.lblLastUpdate.DisableRightButtonSwap = False
        Me.lblLastUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLastUpdate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUpdate.ForeColor = System.Drawing.SystemColors.Window
        Me.lblLastUpdate.Location = New System.Drawing.Point(240, 411)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.SecondaryText = Nothing
        Me.lblLastUpdate.Size = New System.Drawing.Size(736, 47)
        Me.lblLastUpdate.TabIndex = 18
        Me.lblLastUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblhelp
        '
        Me.lblhelp.AutoSize = True
        Me.lblhelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblhelp.Location = New System.Drawing.Point(3, 270)
        Me.lblhelp.Name = "lblhelp"
        Me.lblhelp.Size = New System.Drawing.Size(115, 16)
        Me.lblhelp.TabIndex = 25
        '
        'tlpAdvanced
        '
        Me.tlpAdvanced.ColumnCount = 4
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.72265!))
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.43297!))
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.73806!))
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.95223!))
        Me.tlpAdvanced.Controls.Add(Me.txtAdvanceSql, 0, 4)
        Me.tlpAdvanced.Controls.Add(Me.LabelDCS5, 0, 3)
        Me.tlpAdvanced.Controls.Add(Me.LabelDCS6, 0, 5)
        Me.tlpAdvanced.Controls.Add(Me.btnCsvFileBrowse, 3, 5)
        Me.tlpAdvanced.Controls.Add(Me.LBLSETTINGScAPTION, 0, 0)
        Me.tlpAdvanced.Controls.Add(Me.txtCsvPath, 1, 5)
        Me.tlpAdvanced.Controls.Add(Me.btnSettingClose, 2, 6)
        Me.tlpAdvanced.Controls.Add(Me.btnSaveSetting, 1, 6)
        Me.tlpAdvanced.Controls.Add(Me.LabelDCS7, 0, 1)
        Me.tlpAdvanced.Controls.Add(Me.cboExportType, 0, 2)
        Me.tlpAdvanced.Controls.Add(Me.lblExcelFormat, 1, 1)
        Me.tlpAdvanced.Controls.Add(Me.cboExcelFormat, 1, 2)
        Me.tlpAdvanced.Controls.Add(Me.chkSkipHeader, 3, 2)
        Me.tlpAdvanced.Location = New System.Drawing.Point(319, 65)
        Me.tlpAdvanced.Name = "tlpAdvanced"
        Me.tlpAdvanced.RowCount = 7
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.742709!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.152542!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.830508!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.79661!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.54237!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.34319!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAdvanced.Size = New System.Drawing.Size(649, 295)
        Me.tlpAdvanced.TabIndex = 1
        '
        'txtAdvanceSql
        '
        Me.tlpAdvanced.SetColumnSpan(Me.txtAdvanceSql, 3)
        Me.txtAdvanceSql.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtAdvanceSql.DecimalPlaces = 0
        Me.txtAdvanceSql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAdvanceSql.FocusBackColor = System.Drawing.Color.White
        Me.txtAdvanceSql.FocusForeColor = System.Drawing.Color.Black
        Me.txtAdvanceSql.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtAdvanceSql.ForeColor = System.Drawing.Color.Silver
        Me.txtAdvanceSql.InlineText = Nothing
        Me.txtAdvanceSql.IsNegativeAllowed = False
        Me.txtAdvanceSql.Location = New System.Drawing.Point(3, 107)
        Me.txtAdvanceSql.MaxLines = 0R
        Me.txtAdvanceSql.MaxValue = 0R
        Me.txtAdvanceSql.MinValue = 0R
        Me.txtAdvanceSql.Multiline = True
        Me.txtAdvanceSql.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAdvanceSql.Name = "txtAdvanceSql"
        Me.txtAdvanceSql.ShowSearchButton = False
        Me.txtAdvanceSql.Size = New System.Drawing.Size(519, 112)
        Me.txtAdvanceSql.SuppressNavigation = False
        Me.txtAdvanceSql.TabIndex = 20
        Me.txtAdvanceSql.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numbers
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.tlpAdvanced.SetColumnSpan(Me.LabelDCS5, 2)
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 81)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(326, 23)
        Me.LabelDCS5.TabIndex = 21
        Me.LabelDCS5.Text = "Query For Export file:"
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS6.Location = New System.Drawing.Point(3, 222)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(122, 37)
        Me.LabelDCS6.TabIndex = 22
        Me.LabelDCS6.Text = "Export file Path :"
        '
        'btnCsvFileBrowse
        '
        Me.btnCsvFileBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCsvFileBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCsvFileBrowse.Image = Global.InventoryBiz.My.Resources.Resources.brows
        Me.btnCsvFileBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCsvFileBrowse.Location = New System.Drawing.Point(528, 225)
        Me.btnCsvFileBrowse.Name = "btnCsvFileBrowse"
        Me.btnCsvFileBrowse.Size = New System.Drawing.Size(118, 31)
        Me.btnCsvFileBrowse.TabIndex = 24
        Me.btnCsvFileBrowse.Text = "Browse Path"
        Me.btnCsvFileBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCsvFileBrowse.UseVisualStyleBackColor = True
        '
        'LBLSETTINGScAPTION
        '
        Me.LBLSETTINGScAPTION.AutoSize = True
        Me.LBLSETTINGScAPTION.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tlpAdvanced.SetColumnSpan(Me.LBLSETTINGScAPTION, 4)
        Me.LBLSETTINGScAPTION.DisableRightButtonSwap = False
        Me.LBLSETTINGScAPTION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBLSETTINGScAPTION.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLSETTINGScAPTION.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.LBLSETTINGScAPTION.Location = New System.Drawing.Point(3, 0)
        Me.LBLSETTINGScAPTION.Name = "LBLSETTINGScAPTION"
        Me.LBLSETTINGScAPTION.SecondaryText = Nothing
        Me.LBLSETTINGScAPTION.Size = New System.Drawing.Size(643, 25)
        Me.LBLSETTINGScAPTION.TabIndex = 25
        Me.LBLSETTINGScAPTION.Text = "Setting for CSV File "
        Me.LBLSETTINGScAPTION.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCsvPath
        '
        Me.tlpAdvanced.SetColumnSpan(Me.txtCsvPath, 2)
        Me.txtCsvPath.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtCsvPath.DecimalPlaces = 0
        Me.txtCsvPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCsvPath.FocusBackColor = System.Drawing.Color.White
        Me.txtCsvPath.FocusForeColor = System.Drawing.Color.Black
        Me.txtCsvPath.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCsvPath.ForeColor = System.Drawing.Color.Silver
        Me.txtCsvPath.InlineText = Nothing
        Me.txtCsvPath.IsNegativeAllowed = False
        Me.txtCsvPath.Location = New System.Drawing.Point(131, 225)
        Me.txtCsvPath.MaxLines = 0R
        Me.txtCsvPath.MaxValue = 0R
        Me.txtCsvPath.MinValue = 0R
        Me.txtCsvPath.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCsvPath.Name = "txtCsvPath"
        Me.txtCsvPath.ShowSearchButton = False
        Me.txtCsvPath.Size = New System.Drawing.Size(391, 30)
        Me.txtCsvPath.SuppressNavigation = False
        Me.txtCsvPath.TabIndex = 23
        Me.txtCsvPath.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numbers
        '
        'btnSettingClose
        '
        Me.btnSettingClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSettingClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSettingClose.Image = Global.InventoryBiz.My.Resources.Resources.close_NW
        Me.btnSettingClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSettingClose.Location = New System.Drawing.Point(335, 262)
        Me.btnSettingClose.Name = "btnSettingClose"
        Me.btnSettingClose.Size = New System.Drawing.Size(187, 30)
        Me.btnSettingClose.TabIndex = 26
        Me.btnSettingClose.Text = "Close"
        Me.btnSettingClose.UseVisualStyleBackColor = True
        '
        'btnSaveSetting
        '
        Me.btnSaveSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSaveSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSetting.Image = Global.InventoryBiz.My.Resources.Resources.save211
        Me.btnSaveSetting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveSetting.Location = New System.Drawing.Point(131, 262)
        Me.btnSaveSetting.Name = "btnSaveSetting"
        Me.btnSaveSetting.Size = New System.Drawing.Size(198, 30)
        Me.btnSaveSetting.TabIndex = 27
        Me.btnSaveSetting.Text = "Save"
        Me.btnSaveSetting.UseVisualStyleBackColor = True
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 25)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(122, 27)
        Me.LabelDCS7.TabIndex = 28
        Me.LabelDCS7.Text = "Export File Type:"
        Me.LabelDCS7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboExportType
        '
        Me.cboExportType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboExportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExportType.FocusBackColor = System.Drawing.Color.White
        Me.cboExportType.FocusForeColor = System.Drawing.Color.Black
        Me.cboExportType.FormattingEnabled = True
        Me.cboExportType.Items.AddRange(New Object() {"CSV", "Excel"})
        Me.cboExportType.Location = New System.Drawing.Point(3, 55)
        Me.cboExportType.Name = "cboExportType"
        Me.cboExportType.Size = New System.Drawing.Size(122, 29)
        Me.cboExportType.StrictItemSelect = False
        Me.cboExportType.SuppressNavigation = False
        Me.cboExportType.TabIndex = 29
        '
        'lblExcelFormat
        '
        Me.lblExcelFormat.AutoSize = True
        Me.lblExcelFormat.DisableRightButtonSwap = False
        Me.lblExcelFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExcelFormat.Location = New System.Drawing.Point(131, 25)
        Me.lblExcelFormat.Name = "lblExcelFormat"
        Me.lblExcelFormat.SecondaryText = Nothing
        Me.lblExcelFormat.Size = New System.Drawing.Size(198, 27)
        Me.lblExcelFormat.TabIndex = 30
        Me.lblExcelFormat.Text = "Excel Export File Format:"
        Me.lblExcelFormat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboExcelFormat
        '
        Me.tlpAdvanced.SetColumnSpan(Me.cboExcelFormat, 2)
        Me.cboExcelFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboExcelFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExcelFormat.FocusBackColor = System.Drawing.Color.White
        Me.cboExcelFormat.FocusForeColor = System.Drawing.Color.Black
        Me.cboExcelFormat.FormattingEnabled = True
        Me.cboExcelFormat.Items.AddRange(New Object() {"", "Excel Workbook", "Excel 97-2003 Workbook", "Text (Tab delimited)"})
        Me.cboExcelFormat.Location = New System.Drawing.Point(131, 55)
        Me.cboExcelFormat.Name = "cboExcelFormat"
        Me.cboExcelFormat.Size = New System.Drawing.Size(391, 29)
        Me.cboExcelFormat.StrictItemSelect = False
        Me.cboExcelFormat.SuppressNavigation = False
        Me.cboExcelFormat.TabIndex = 31
        '
        'chkSkipHeader
        '
        Me.chkSkipHeader.AutoSize = True
        Me.chkSkipHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSkipHeader.Location = New System.Drawing.Point(528, 55)
        Me.chkSkipHeader.Name = "chkSkipHeader"
        Me.tlpAdvanced.SetRowSpan(Me.chkSkipHeader, 2)
        Me.chkSkipHeader.Size = New System.Drawing.Size(118, 46)
        Me.chkSkipHeader.TabIndex = 32
        Me.chkSkipHeader.Text = "Skip Header"
        Me.chkSkipHeader.UseVisualStyleBackColor = True
        '
        'frmBoardRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(979, 458)
        Me.Controls.Add(Me.tlpAdvanced)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmBoardRate"
        Me.Text = "Board Rate"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgvview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.tlpAdvanced.ResumeLayout(False)
        Me.tlpAdvanced.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
