Partial Class frmCashCounter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashCounter))
        Me.tlpMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpDate = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnVersion = New System.Windows.Forms.Button()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.dtpVchDate = New DCSCustomControls.DateTimePickerDCS()
        Me.txtVchNo = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.cboSalesMan = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.cboCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.tlpGrid = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvSales = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvreturn = New System.Windows.Forms.DataGridView()
        Me.tlpSave = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.dvgSelectedBill = New System.Windows.Forms.DataGridView()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtBillNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpAmount = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtReturnTotal = New DCSCustomControls.LabelDCS()
        Me.txtrefNo = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.txtCashAmount = New DCSCustomControls.TextBoxDCS()
        Me.lblTotalAmount = New DCSCustomControls.LabelDCS()
        Me.txtCardAmount = New DCSCustomControls.TextBoxDCS()
        Me.txtWalletAmount = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.txtOtherPayment = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.cmbCardLedger = New DCSCustomControls.ComboBoxDCS()
        Me.cmbWalletsLedger = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.txtDiscountAmount = New DCSCustomControls.TextBoxDCS()
        Me.txtbalance = New DCSCustomControls.LabelDCS()
        Me.txtSalesTotal = New DCSCustomControls.LabelDCS()
        Me.panelPrintSettings = New System.Windows.Forms.Panel()
        Me.tlpPrint = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.cmbPrintScheme1 = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.cmbPrintScheme2 = New DCSCustomControls.ComboBoxDCS()
        Me.btnTestPrint1 = New System.Windows.Forms.Button()
        Me.btnTestPrint2 = New System.Windows.Forms.Button()
        Me.btnCloseprintSettings = New System.Windows.Forms.Button()
        Me.lblPrintSettings = New DCSCustomControls.LabelDCS()
        Me.tlpMain.SuspendLayout()
        Me.tlpDate.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tlpGrid.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvreturn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpSave.SuspendLayout()
        CType(Me.dvgSelectedBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpAmount.SuspendLayout()
        Me.panelPrintSettings.SuspendLayout()
        Me.tlpPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 283.0!))
        Me.tlpMain.Controls.Add(Me.tlpDate, 1, 0)
        Me.tlpMain.Controls.Add(Me.tlpGrid, 0, 0)
        Me.tlpMain.Controls.Add(Me.tlpAmount, 1, 1)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 2
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.17801!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 73.82199!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMain.Size = New System.Drawing.Size(874, 573)
        Me.tlpMain.TabIndex = 0
        '
        'tlpDate
        '
        Me.tlpDate.ColumnCount = 2
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.75!))
        Me.tlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.25!))
        Me.tlpDate.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.tlpDate.Controls.Add(Me.LabelDCS1, 0, 1)
        Me.tlpDate.Controls.Add(Me.LabelDCS2, 1, 1)
        Me.tlpDate.Controls.Add(Me.dtpVchDate, 1, 2)
        Me.tlpDate.Controls.Add(Me.txtVchNo, 0, 2)
        Me.tlpDate.Controls.Add(Me.LabelDCS3, 0, 3)
        Me.tlpDate.Controls.Add(Me.cboSalesMan, 0, 4)
        Me.tlpDate.Controls.Add(Me.LabelDCS4, 1, 3)
        Me.tlpDate.Controls.Add(Me.cboCostCentre, 1, 4)
        Me.tlpDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDate.Location = New System.Drawing.Point(594, 4)
        Me.tlpDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpDate.Name = "tlpDate"
        Me.tlpDate.RowCount = 5
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpDate.Size = New System.Drawing.Size(277, 142)
        Me.tlpDate.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.tlpDate.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnEdit, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnNext, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPrevious, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnVersion, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnsettings, 5, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 5)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(271, 33)
        Me.TableLayoutPanel2.TabIndex = 15
        '
        'btnEdit
        '
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.edit_NW
        Me.btnEdit.Location = New System.Drawing.Point(138, 5)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(39, 23)
        Me.btnEdit.TabIndex = 46
        Me.btnEdit.TabStop = False
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.search21
        Me.btnSearch.Location = New System.Drawing.Point(93, 5)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(39, 23)
        Me.btnSearch.TabIndex = 45
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = My.Resources.Resources.right_arrow_NW
        Me.btnNext.Location = New System.Drawing.Point(48, 5)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(39, 23)
        Me.btnNext.TabIndex = 44
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = My.Resources.Resources.left_arrow_NW
        Me.btnPrevious.Location = New System.Drawing.Point(3, 5)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(39, 23)
        Me.btnPrevious.TabIndex = 43
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnVersion
        '
        Me.btnVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnVersion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVersion.Image = My.Resources.Resources.print_setting_NW
        Me.btnVersion.Location = New System.Drawing.Point(183, 5)
        Me.btnVersion.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnVersion.Name = "btnVersion"
        Me.btnVersion.Size = New System.Drawing.Size(39, 23)
        Me.btnVersion.TabIndex = 48
        Me.btnVersion.TabStop = False
        Me.btnVersion.UseVisualStyleBackColor = True
        '
        'btnsettings
        '
        Me.btnsettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = My.Resources.Resources.setting_NW
        Me.btnsettings.Location = New System.Drawing.Point(228, 5)
        Me.btnsettings.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(40, 23)
        Me.btnsettings.TabIndex = 49
        Me.btnsettings.TabStop = False
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 43)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(129, 24)
        Me.LabelDCS1.TabIndex = 2
        Me.LabelDCS1.Text = "Voucher Number"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(138, 44)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(136, 23)
        Me.LabelDCS2.TabIndex = 4
        Me.LabelDCS2.Text = "VoucherDate:"
        '
        'dtpVchDate
        '
        Me.dtpVchDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpVchDate.CalendarTitleBackColor = System.Drawing.Color.White
        Me.dtpVchDate.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.CalendarTrailingForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpVchDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchDate.Location = New System.Drawing.Point(138, 71)
        Me.dtpVchDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpVchDate.Name = "dtpVchDate"
        Me.dtpVchDate.Size = New System.Drawing.Size(136, 29)
        Me.dtpVchDate.TabIndex = 5
        Me.dtpVchDate.Value = New Date(2018, 12, 17, 0, 0, 0, 0)
        Me.dtpVchDate.ValueFormatted = New Date(2018, 12, 17, 0, 0, 0, 0)
        '
        'txtVchNo
        '
        Me.txtVchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtVchNo.DecimalPlaces = 0
        Me.txtVchNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtVchNo.InlineText = Nothing
        Me.txtVchNo.IsNegativeAllowed = False
        Me.txtVchNo.Location = New System.Drawing.Point(3, 71)
        Me.txtVchNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVchNo.MaxLines = 0R
        Me.txtVchNo.MaxValue = 0R
        Me.txtVchNo.MinValue = 0R
        Me.txtVchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchNo.Name = "txtVchNo"
        Me.txtVchNo.ShowSearchButton = False
        Me.txtVchNo.Size = New System.Drawing.Size(129, 30)
        Me.txtVchNo.SuppressNavigation = False
        Me.txtVchNo.TabIndex = 3
        Me.txtVchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 89)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(129, 23)
        Me.LabelDCS3.TabIndex = 6
        Me.LabelDCS3.Text = "Salesman"
        '
        'cboSalesMan
        '
        Me.cboSalesMan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSalesMan.FocusBackColor = System.Drawing.Color.White
        Me.cboSalesMan.FocusForeColor = System.Drawing.Color.Black
        Me.cboSalesMan.FormattingEnabled = True
        Me.cboSalesMan.Location = New System.Drawing.Point(3, 116)
        Me.cboSalesMan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboSalesMan.Name = "cboSalesMan"
        Me.cboSalesMan.Size = New System.Drawing.Size(129, 29)
        Me.cboSalesMan.StrictItemSelect = False
        Me.cboSalesMan.SuppressNavigation = False
        Me.cboSalesMan.TabIndex = 7
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(138, 89)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(136, 23)
        Me.LabelDCS4.TabIndex = 8
        Me.LabelDCS4.Text = "Cost Centre"
        '
        'cboCostCentre
        '
        Me.cboCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cboCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cboCostCentre.FormattingEnabled = True
        Me.cboCostCentre.Location = New System.Drawing.Point(138, 116)
        Me.cboCostCentre.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboCostCentre.Name = "cboCostCentre"
        Me.cboCostCentre.Size = New System.Drawing.Size(136, 29)
        Me.cboCostCentre.StrictItemSelect = False
        Me.cboCostCentre.SuppressNavigation = False
        Me.cboCostCentre.TabIndex = 9
        '
        'tlpGrid
        '
        Me.tlpGrid.ColumnCount = 2
        Me.tlpGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGrid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGrid.Controls.Add(Me.TabControl1, 0, 1)
        Me.tlpGrid.Controls.Add(Me.tlpSave, 0, 3)
        Me.tlpGrid.Controls.Add(Me.dvgSelectedBill, 0, 2)
        Me.tlpGrid.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.tlpGrid.Controls.Add(Me.txtBillNo, 1, 0)
        Me.tlpGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGrid.Location = New System.Drawing.Point(3, 4)
        Me.tlpGrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpGrid.Name = "tlpGrid"
        Me.tlpGrid.RowCount = 4
        Me.tlpMain.SetRowSpan(Me.tlpGrid, 2)
        Me.tlpGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tlpGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.tlpGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.tlpGrid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpGrid.Size = New System.Drawing.Size(585, 565)
        Me.tlpGrid.TabIndex = 0
        '
        'TabControl1
        '
        Me.tlpGrid.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 37)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(579, 344)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvSales)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(571, 310)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Sales"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvSales
        '
        Me.dgvSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSales.Location = New System.Drawing.Point(3, 4)
        Me.dgvSales.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.Size = New System.Drawing.Size(565, 302)
        Me.dgvSales.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvreturn)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(571, 310)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sales Return"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvreturn
        '
        Me.dgvreturn.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvreturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvreturn.Location = New System.Drawing.Point(3, 4)
        Me.dgvreturn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvreturn.Name = "dgvreturn"
        Me.dgvreturn.Size = New System.Drawing.Size(565, 302)
        Me.dgvreturn.TabIndex = 0
        '
        'tlpSave
        '
        Me.tlpSave.ColumnCount = 4
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpSave.Controls.Add(Me.btnClose, 3, 0)
        Me.tlpSave.Controls.Add(Me.btnDelete, 2, 0)
        Me.tlpSave.Controls.Add(Me.btnPrint, 1, 0)
        Me.tlpSave.Controls.Add(Me.btnSave, 0, 0)
        Me.tlpSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSave.Location = New System.Drawing.Point(3, 510)
        Me.tlpSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpSave.Name = "tlpSave"
        Me.tlpSave.RowCount = 1
        Me.tlpSave.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSave.Size = New System.Drawing.Size(286, 51)
        Me.tlpSave.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(216, 5)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 41)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close ESC"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.delete_NW
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(145, 5)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(65, 41)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = My.Resources.Resources.print21
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(74, 5)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(65, 41)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "Print F6"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 5)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(65, 41)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save F5"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'dvgSelectedBill
        '
        Me.dvgSelectedBill.AllowUserToResizeRows = False
        Me.dvgSelectedBill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlpGrid.SetColumnSpan(Me.dvgSelectedBill, 2)
        Me.dvgSelectedBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvgSelectedBill.Location = New System.Drawing.Point(3, 389)
        Me.dvgSelectedBill.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dvgSelectedBill.Name = "dvgSelectedBill"
        Me.dvgSelectedBill.ReadOnly = True
        Me.dvgSelectedBill.Size = New System.Drawing.Size(579, 113)
        Me.dvgSelectedBill.TabIndex = 4
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(286, 33)
        Me.LabelDCS5.TabIndex = 0
        Me.LabelDCS5.Text = "Scan Or Enter the Bill Number here (F1)"
        Me.LabelDCS5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBillNo
        '
        Me.txtBillNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtBillNo.DecimalPlaces = 0
        Me.txtBillNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBillNo.FocusBackColor = System.Drawing.Color.White
        Me.txtBillNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtBillNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBillNo.ForeColor = System.Drawing.Color.Silver
        Me.txtBillNo.InlineText = "Press F2 Key to Focus Cash entry F1 to Scan Bills"
        Me.txtBillNo.IsNegativeAllowed = False
        Me.txtBillNo.Location = New System.Drawing.Point(295, 4)
        Me.txtBillNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBillNo.MaxLines = 0R
        Me.txtBillNo.MaxValue = 0R
        Me.txtBillNo.MinValue = 0R
        Me.txtBillNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.ShowSearchButton = False
        Me.txtBillNo.Size = New System.Drawing.Size(287, 30)
        Me.txtBillNo.SuppressNavigation = False
        Me.txtBillNo.TabIndex = 0
        Me.txtBillNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tlpAmount
        '
        Me.tlpAmount.ColumnCount = 2
        Me.tlpAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 162.0!))
        Me.tlpAmount.Controls.Add(Me.txtReturnTotal, 1, 1)
        Me.tlpAmount.Controls.Add(Me.txtrefNo, 1, 8)
        Me.tlpAmount.Controls.Add(Me.LabelDCS15, 0, 8)
        Me.tlpAmount.Controls.Add(Me.LabelDCS13, 0, 7)
        Me.tlpAmount.Controls.Add(Me.LabelDCS11, 0, 4)
        Me.tlpAmount.Controls.Add(Me.txtCashAmount, 1, 4)
        Me.tlpAmount.Controls.Add(Me.lblTotalAmount, 1, 3)
        Me.tlpAmount.Controls.Add(Me.txtCardAmount, 1, 5)
        Me.tlpAmount.Controls.Add(Me.txtWalletAmount, 1, 6)
        Me.tlpAmount.Controls.Add(Me.LabelDCS12, 0, 3)
        Me.tlpAmount.Controls.Add(Me.txtOtherPayment, 1, 7)
        Me.tlpAmount.Controls.Add(Me.LabelDCS10, 0, 9)
        Me.tlpAmount.Controls.Add(Me.cmbCardLedger, 0, 5)
        Me.tlpAmount.Controls.Add(Me.cmbWalletsLedger, 0, 6)
        Me.tlpAmount.Controls.Add(Me.LabelDCS6, 0, 0)
        Me.tlpAmount.Controls.Add(Me.LabelDCS7, 0, 1)
        Me.tlpAmount.Controls.Add(Me.LabelDCS9, 0, 2)
        Me.tlpAmount.Controls.Add(Me.txtDiscountAmount, 1, 2)
        Me.tlpAmount.Controls.Add(Me.txtbalance, 1, 9)
        Me.tlpAmount.Controls.Add(Me.txtSalesTotal, 1, 0)
        Me.tlpAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAmount.Location = New System.Drawing.Point(594, 154)
        Me.tlpAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpAmount.Name = "tlpAmount"
        Me.tlpAmount.RowCount = 11
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpAmount.Size = New System.Drawing.Size(277, 415)
        Me.tlpAmount.TabIndex = 2
        '
        'txtReturnTotal
        '
        Me.txtReturnTotal.AutoSize = True
        Me.txtReturnTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReturnTotal.DisableRightButtonSwap = False
        Me.txtReturnTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReturnTotal.Location = New System.Drawing.Point(118, 33)
        Me.txtReturnTotal.Margin = New System.Windows.Forms.Padding(3)
        Me.txtReturnTotal.Name = "txtReturnTotal"
        Me.txtReturnTotal.SecondaryText = Nothing
        Me.txtReturnTotal.Size = New System.Drawing.Size(156, 24)
        Me.txtReturnTotal.TabIndex = 36
        Me.txtReturnTotal.Text = "000"
        Me.txtReturnTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtrefNo
        '
        Me.txtrefNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtrefNo.DecimalPlaces = 0
        Me.txtrefNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtrefNo.FocusBackColor = System.Drawing.Color.White
        Me.txtrefNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtrefNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtrefNo.ForeColor = System.Drawing.Color.Silver
        Me.txtrefNo.InlineText = Nothing
        Me.txtrefNo.IsNegativeAllowed = False
        Me.txtrefNo.Location = New System.Drawing.Point(118, 274)
        Me.txtrefNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtrefNo.MaxLines = 0R
        Me.txtrefNo.MaxValue = 0R
        Me.txtrefNo.MinValue = 0R
        Me.txtrefNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtrefNo.Name = "txtrefNo"
        Me.txtrefNo.ShowSearchButton = False
        Me.txtrefNo.Size = New System.Drawing.Size(156, 30)
        Me.txtrefNo.SuppressNavigation = False
        Me.txtrefNo.TabIndex = 7
        Me.txtrefNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtrefNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'LabelDCS15
        '
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS15.Location = New System.Drawing.Point(3, 270)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(109, 23)
        Me.LabelDCS15.TabIndex = 26
        Me.LabelDCS15.Text = "Card Ref No"
        Me.LabelDCS15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 240)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(109, 30)
        Me.LabelDCS13.TabIndex = 24
        Me.LabelDCS13.Text = "Other Payments"
        Me.LabelDCS13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS11.Location = New System.Drawing.Point(3, 135)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(109, 28)
        Me.LabelDCS11.TabIndex = 32
        Me.LabelDCS11.Text = "Cash(F2)"
        Me.LabelDCS11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCashAmount
        '
        Me.txtCashAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtCashAmount.DecimalPlaces = 0
        Me.txtCashAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtCashAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtCashAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCashAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtCashAmount.InlineText = Nothing
        Me.txtCashAmount.IsNegativeAllowed = False
        Me.txtCashAmount.Location = New System.Drawing.Point(118, 139)
        Me.txtCashAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCashAmount.MaxLines = 0R
        Me.txtCashAmount.MaxValue = 0R
        Me.txtCashAmount.MinValue = 0R
        Me.txtCashAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCashAmount.Name = "txtCashAmount"
        Me.txtCashAmount.ShowSearchButton = False
        Me.txtCashAmount.Size = New System.Drawing.Size(156, 30)
        Me.txtCashAmount.SuppressNavigation = False
        Me.txtCashAmount.TabIndex = 3
        Me.txtCashAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCashAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.AutoSize = True
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Black
        Me.lblTotalAmount.DisableRightButtonSwap = False
        Me.lblTotalAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.Color.White
        Me.lblTotalAmount.Location = New System.Drawing.Point(119, 94)
        Me.lblTotalAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.SecondaryText = Nothing
        Me.lblTotalAmount.Size = New System.Drawing.Size(154, 37)
        Me.lblTotalAmount.TabIndex = 31
        Me.lblTotalAmount.Text = "000"
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCardAmount
        '
        Me.txtCardAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtCardAmount.DecimalPlaces = 0
        Me.txtCardAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCardAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtCardAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtCardAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCardAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtCardAmount.InlineText = "Credit Card"
        Me.txtCardAmount.IsNegativeAllowed = False
        Me.txtCardAmount.Location = New System.Drawing.Point(118, 184)
        Me.txtCardAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCardAmount.MaxLines = 0R
        Me.txtCardAmount.MaxValue = 0R
        Me.txtCardAmount.MinValue = 0R
        Me.txtCardAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCardAmount.Name = "txtCardAmount"
        Me.txtCardAmount.ShowSearchButton = False
        Me.txtCardAmount.Size = New System.Drawing.Size(156, 30)
        Me.txtCardAmount.SuppressNavigation = False
        Me.txtCardAmount.TabIndex = 4
        Me.txtCardAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCardAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'txtWalletAmount
        '
        Me.txtWalletAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtWalletAmount.DecimalPlaces = 0
        Me.txtWalletAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWalletAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtWalletAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtWalletAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtWalletAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtWalletAmount.InlineText = "Wallet"
        Me.txtWalletAmount.IsNegativeAllowed = False
        Me.txtWalletAmount.Location = New System.Drawing.Point(118, 214)
        Me.txtWalletAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtWalletAmount.MaxLines = 0R
        Me.txtWalletAmount.MaxValue = 0R
        Me.txtWalletAmount.MinValue = 0R
        Me.txtWalletAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtWalletAmount.Name = "txtWalletAmount"
        Me.txtWalletAmount.ShowSearchButton = False
        Me.txtWalletAmount.Size = New System.Drawing.Size(156, 30)
        Me.txtWalletAmount.SuppressNavigation = False
        Me.txtWalletAmount.TabIndex = 5
        Me.txtWalletAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWalletAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 90)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(109, 23)
        Me.LabelDCS12.TabIndex = 33
        Me.LabelDCS12.Text = "Total Payable"
        Me.LabelDCS12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOtherPayment
        '
        Me.txtOtherPayment.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtOtherPayment.DecimalPlaces = 0
        Me.txtOtherPayment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOtherPayment.FocusBackColor = System.Drawing.Color.White
        Me.txtOtherPayment.FocusForeColor = System.Drawing.Color.Black
        Me.txtOtherPayment.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOtherPayment.ForeColor = System.Drawing.Color.Silver
        Me.txtOtherPayment.InlineText = Nothing
        Me.txtOtherPayment.IsNegativeAllowed = False
        Me.txtOtherPayment.Location = New System.Drawing.Point(118, 244)
        Me.txtOtherPayment.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOtherPayment.MaxLines = 0R
        Me.txtOtherPayment.MaxValue = 0R
        Me.txtOtherPayment.MinValue = 0R
        Me.txtOtherPayment.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOtherPayment.Name = "txtOtherPayment"
        Me.txtOtherPayment.ShowSearchButton = False
        Me.txtOtherPayment.Size = New System.Drawing.Size(156, 30)
        Me.txtOtherPayment.SuppressNavigation = False
        Me.txtOtherPayment.TabIndex = 6
        Me.txtOtherPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOtherPayment.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS10.Location = New System.Drawing.Point(3, 300)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(109, 23)
        Me.LabelDCS10.TabIndex = 18
        Me.LabelDCS10.Text = "Balance"
        Me.LabelDCS10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbCardLedger
        '
        Me.cmbCardLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCardLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCardLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbCardLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCardLedger.FormattingEnabled = True
        Me.cmbCardLedger.Location = New System.Drawing.Point(3, 183)
        Me.cmbCardLedger.Name = "cmbCardLedger"
        Me.cmbCardLedger.Size = New System.Drawing.Size(109, 29)
        Me.cmbCardLedger.StrictItemSelect = False
        Me.cmbCardLedger.SuppressNavigation = False
        Me.cmbCardLedger.TabIndex = 30
        '
        'cmbWalletsLedger
        '
        Me.cmbWalletsLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbWalletsLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWalletsLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbWalletsLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbWalletsLedger.FormattingEnabled = True
        Me.cmbWalletsLedger.Location = New System.Drawing.Point(3, 213)
        Me.cmbWalletsLedger.Name = "cmbWalletsLedger"
        Me.cmbWalletsLedger.Size = New System.Drawing.Size(109, 29)
        Me.cmbWalletsLedger.StrictItemSelect = False
        Me.cmbWalletsLedger.SuppressNavigation = False
        Me.cmbWalletsLedger.TabIndex = 31
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS6.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(109, 23)
        Me.LabelDCS6.TabIndex = 12
        Me.LabelDCS6.Text = "Sales Total"
        Me.LabelDCS6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 30)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(109, 23)
        Me.LabelDCS7.TabIndex = 14
        Me.LabelDCS7.Text = "Return Total"
        Me.LabelDCS7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDCS9
        '
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS9.Location = New System.Drawing.Point(3, 60)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(109, 30)
        Me.LabelDCS9.TabIndex = 16
        Me.LabelDCS9.Text = "Discount Amount"
        Me.LabelDCS9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDiscountAmount
        '
        Me.txtDiscountAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtDiscountAmount.DecimalPlaces = 0
        Me.txtDiscountAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscountAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscountAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscountAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscountAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscountAmount.InlineText = Nothing
        Me.txtDiscountAmount.IsNegativeAllowed = False
        Me.txtDiscountAmount.Location = New System.Drawing.Point(118, 64)
        Me.txtDiscountAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDiscountAmount.MaxLines = 0R
        Me.txtDiscountAmount.MaxValue = 0R
        Me.txtDiscountAmount.MinValue = 0R
        Me.txtDiscountAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscountAmount.Name = "txtDiscountAmount"
        Me.txtDiscountAmount.ShowSearchButton = False
        Me.txtDiscountAmount.Size = New System.Drawing.Size(156, 30)
        Me.txtDiscountAmount.SuppressNavigation = False
        Me.txtDiscountAmount.TabIndex = 2
        Me.txtDiscountAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDiscountAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'txtbalance
        '
        Me.txtbalance.AutoSize = True
        Me.txtbalance.BackColor = System.Drawing.Color.Black
        Me.txtbalance.DisableRightButtonSwap = False
        Me.txtbalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbalance.ForeColor = System.Drawing.Color.White
        Me.txtbalance.Location = New System.Drawing.Point(119, 304)
        Me.txtbalance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtbalance.Name = "txtbalance"
        Me.txtbalance.SecondaryText = Nothing
        Me.txtbalance.Size = New System.Drawing.Size(154, 28)
        Me.txtbalance.TabIndex = 34
        Me.txtbalance.Text = "000"
        Me.txtbalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSalesTotal
        '
        Me.txtSalesTotal.AutoSize = True
        Me.txtSalesTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSalesTotal.DisableRightButtonSwap = False
        Me.txtSalesTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSalesTotal.Location = New System.Drawing.Point(118, 3)
        Me.txtSalesTotal.Margin = New System.Windows.Forms.Padding(3)
        Me.txtSalesTotal.Name = "txtSalesTotal"
        Me.txtSalesTotal.SecondaryText = Nothing
        Me.txtSalesTotal.Size = New System.Drawing.Size(156, 24)
        Me.txtSalesTotal.TabIndex = 35
        Me.txtSalesTotal.Text = "000"
        Me.txtSalesTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelPrintSettings
        '
        Me.panelPrintSettings.Controls.Add(Me.tlpPrint)
        Me.panelPrintSettings.Location = New System.Drawing.Point(262, 158)
        Me.panelPrintSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panelPrintSettings.Name = "panelPrintSettings"
        Me.panelPrintSettings.Size = New System.Drawing.Size(348, 256)
        Me.panelPrintSettings.TabIndex = 5
        '
        'tlpPrint
        '
        Me.tlpPrint.ColumnCount = 2
        Me.tlpPrint.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.33773!))
        Me.tlpPrint.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.66227!))
        Me.tlpPrint.Controls.Add(Me.LabelDCS8, 0, 1)
        Me.tlpPrint.Controls.Add(Me.cmbPrintScheme1, 0, 2)
        Me.tlpPrint.Controls.Add(Me.LabelDCS16, 0, 3)
        Me.tlpPrint.Controls.Add(Me.cmbPrintScheme2, 0, 4)
        Me.tlpPrint.Controls.Add(Me.btnTestPrint1, 1, 2)
        Me.tlpPrint.Controls.Add(Me.btnTestPrint2, 1, 4)
        Me.tlpPrint.Controls.Add(Me.btnCloseprintSettings, 1, 5)
        Me.tlpPrint.Controls.Add(Me.lblPrintSettings, 0, 0)
        Me.tlpPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrint.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpPrint.Name = "tlpPrint"
        Me.tlpPrint.RowCount = 6
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.83929!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.19643!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.73214!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.30357!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPrint.Size = New System.Drawing.Size(348, 256)
        Me.tlpPrint.TabIndex = 0
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 54)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(231, 23)
        Me.LabelDCS8.TabIndex = 0
        Me.LabelDCS8.Text = "Print Scheme 1"
        '
        'cmbPrintScheme1
        '
        Me.cmbPrintScheme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrintScheme1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintScheme1.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrintScheme1.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrintScheme1.FormattingEnabled = True
        Me.cmbPrintScheme1.Location = New System.Drawing.Point(3, 81)
        Me.cmbPrintScheme1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbPrintScheme1.Name = "cmbPrintScheme1"
        Me.cmbPrintScheme1.Size = New System.Drawing.Size(231, 29)
        Me.cmbPrintScheme1.StrictItemSelect = False
        Me.cmbPrintScheme1.SuppressNavigation = False
        Me.cmbPrintScheme1.TabIndex = 1
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS16.Location = New System.Drawing.Point(3, 140)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(231, 23)
        Me.LabelDCS16.TabIndex = 2
        Me.LabelDCS16.Text = "Print Scheme 2"
        '
        'cmbPrintScheme2
        '
        Me.cmbPrintScheme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrintScheme2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintScheme2.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrintScheme2.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrintScheme2.FormattingEnabled = True
        Me.cmbPrintScheme2.Location = New System.Drawing.Point(3, 167)
        Me.cmbPrintScheme2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbPrintScheme2.Name = "cmbPrintScheme2"
        Me.cmbPrintScheme2.Size = New System.Drawing.Size(231, 29)
        Me.cmbPrintScheme2.StrictItemSelect = False
        Me.cmbPrintScheme2.SuppressNavigation = False
        Me.cmbPrintScheme2.TabIndex = 3
        '
        'btnTestPrint1
        '
        Me.btnTestPrint1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestPrint1.Location = New System.Drawing.Point(240, 81)
        Me.btnTestPrint1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTestPrint1.Name = "btnTestPrint1"
        Me.btnTestPrint1.Size = New System.Drawing.Size(105, 41)
        Me.btnTestPrint1.TabIndex = 4
        Me.btnTestPrint1.Text = "Test Print"
        Me.btnTestPrint1.UseVisualStyleBackColor = True
        '
        'btnTestPrint2
        '
        Me.btnTestPrint2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestPrint2.Location = New System.Drawing.Point(240, 167)
        Me.btnTestPrint2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTestPrint2.Name = "btnTestPrint2"
        Me.btnTestPrint2.Size = New System.Drawing.Size(105, 39)
        Me.btnTestPrint2.TabIndex = 5
        Me.btnTestPrint2.Text = "Test Print"
        Me.btnTestPrint2.UseVisualStyleBackColor = True
        '
        'btnCloseprintSettings
        '
        Me.btnCloseprintSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseprintSettings.Image = CType(resources.GetObject("btnCloseprintSettings.Image"), System.Drawing.Image)
        Me.btnCloseprintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseprintSettings.Location = New System.Drawing.Point(240, 214)
        Me.btnCloseprintSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCloseprintSettings.Name = "btnCloseprintSettings"
        Me.btnCloseprintSettings.Size = New System.Drawing.Size(105, 38)
        Me.btnCloseprintSettings.TabIndex = 9
        Me.btnCloseprintSettings.Text = "Close "
        Me.btnCloseprintSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseprintSettings.UseVisualStyleBackColor = True
        '
        'lblPrintSettings
        '
        Me.lblPrintSettings.BackColor = System.Drawing.Color.Black
        Me.tlpPrint.SetColumnSpan(Me.lblPrintSettings, 2)
        Me.lblPrintSettings.DisableRightButtonSwap = False
        Me.lblPrintSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrintSettings.ForeColor = System.Drawing.Color.White
        Me.lblPrintSettings.Location = New System.Drawing.Point(3, 0)
        Me.lblPrintSettings.Name = "lblPrintSettings"
        Me.lblPrintSettings.SecondaryText = Nothing
        Me.lblPrintSettings.Size = New System.Drawing.Size(342, 26)
        Me.lblPrintSettings.TabIndex = 6
        Me.lblPrintSettings.Text = "Print Settings"
        '
        'frmCashCounter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 573)
        Me.Controls.Add(Me.tlpMain)
        Me.Controls.Add(Me.panelPrintSettings)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCashCounter"
        Me.ShowIcon = False
        Me.Text = "Centralised Cash Counter"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpDate.ResumeLayout(False)
        Me.tlpDate.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.tlpGrid.ResumeLayout(False)
        Me.tlpGrid.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvreturn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpSave.ResumeLayout(False)
        CType(Me.dvgSelectedBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpAmount.ResumeLayout(False)
        Me.tlpAmount.PerformLayout()
        Me.panelPrintSettings.ResumeLayout(False)
        Me.tlpPrint.ResumeLayout(False)
        Me.tlpPrint.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
