Partial Class frmVouchertype
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmVouchertype))
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.flpSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpgenSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btngenSettings = New System.Windows.Forms.Button()
        Me.tlpWindowSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnWindowSettings = New System.Windows.Forms.Button()
        Me.tlpDefaultSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnDefaultMasters = New System.Windows.Forms.Button()
        Me.tlpGridColumnWidth = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnColumnWidth = New System.Windows.Forms.Button()
        Me.tlpVirtuaSearch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnVirtuaSearch = New System.Windows.Forms.Button()
        Me.tlpDiscount = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnDiscount = New System.Windows.Forms.Button()
        Me.tlpWindowFields = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnWindowFields = New System.Windows.Forms.Button()
        Me.tlpConnectedVouchers = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnConnectedVouchers = New System.Windows.Forms.Button()
        Me.tlpAccountgroups = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnAccountgroups = New System.Windows.Forms.Button()
        Me.tlpReindex = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnReindex = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSecondScreen = New System.Windows.Forms.Button()
        Me.tabVchTYpe = New TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblVoucherType = New DCSCustomControls.LabelDCS()
        Me.lblSortOrder = New DCSCustomControls.LabelDCS()
        Me.lblParentVoucherType = New DCSCustomControls.LabelDCS()
        Me.txtVchType = New DCSCustomControls.TextBoxDCS()
        Me.txtSortOrder = New DCSCustomControls.TextBoxDCS()
        Me.cboParentVchType = New DCSCustomControls.ComboBoxDCS()
        Me.cboNumbering = New DCSCustomControls.ComboBoxDCS()
        Me.txtPrefix = New DCSCustomControls.TextBoxDCS()
        Me.lblNumbering = New DCSCustomControls.LabelDCS()
        Me.lblPrefix = New DCSCustomControls.LabelDCS()
        Me.TgsActive = New JCS.ToggleSwitch()
        Me.lstPrimaryCostCentre = New DCSCustomControls.CheckedListBoxDCS()
        Me.lstSecondaryCostCentre = New DCSCustomControls.CheckedListBoxDCS()
        Me.lblPrimaryCostCentre = New DCSCustomControls.LabelDCS()
        Me.lblSecondaryCostCentre = New DCSCustomControls.LabelDCS()
        Me.cboShortKey = New DCSCustomControls.ComboBoxDCS()
        Me.lblShortCutKey = New DCSCustomControls.LabelDCS()
        Me.btnInherit = New System.Windows.Forms.Button()
        Me.txtEasyKey = New DCSCustomControls.TextBoxDCS()
        Me.lblEasyKey = New DCSCustomControls.LabelDCS()
        Me.chkMobileVoucher = New System.Windows.Forms.CheckBox()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.chkTouchMode = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS21 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtProperty = New DCSCustomControls.TextBoxDCS()
        Me.DvgGeneralSetting = New System.Windows.Forms.DataGridView()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbtaxinclu = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.lblModeOfPayment = New DCSCustomControls.LabelDCS()
        Me.CboMOP = New DCSCustomControls.ComboBoxDCS()
        Me.TgsBlnMOP = New JCS.ToggleSwitch()
        Me.lblTaxMode = New DCSCustomControls.LabelDCS()
        Me.cboTaxMode = New DCSCustomControls.ComboBoxDCS()
        Me.TgsBlnTax = New JCS.ToggleSwitch()
        Me.lblAgent = New DCSCustomControls.LabelDCS()
        Me.cboAgent = New DCSCustomControls.ComboBoxDCS()
        Me.TgsBlnAgent = New JCS.ToggleSwitch()
        Me.lblPriceList = New DCSCustomControls.LabelDCS()
        Me.cboPriceList = New DCSCustomControls.ComboBoxDCS()
        Me.TgsBlnPricelist = New JCS.ToggleSwitch()
        Me.lblSalesMan = New DCSCustomControls.LabelDCS()
        Me.cboSalesMan = New DCSCustomControls.ComboBoxDCS()
        Me.TgsBlnSalesMan = New JCS.ToggleSwitch()
        Me.lblPrintScheme = New DCSCustomControls.LabelDCS()
        Me.cboPrintScheme = New DCSCustomControls.ComboBoxDCS()
        Me.TgsBlnPrintScheme = New JCS.ToggleSwitch()
        Me.lblPrintscheme2 = New DCSCustomControls.LabelDCS()
        Me.cboPrintScheme2 = New DCSCustomControls.ComboBoxDCS()
        Me.tgsPrintScheme2 = New JCS.ToggleSwitch()
        Me.btnTErminalDevice = New System.Windows.Forms.Button()
        Me.btnWeighingMachine = New System.Windows.Forms.Button()
        Me.btnPOleDisplay = New System.Windows.Forms.Button()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtPrintCopies = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.cboDefaultCardBank = New DCSCustomControls.ComboBoxDCS()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.panelColorPicker = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.CmbColor = New System.Windows.Forms.ComboBox()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.DcsColurPanel = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.lblColwidthIten = New DCSCustomControls.LabelDCS()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.PanelColorSetting = New System.Windows.Forms.TableLayoutPanel()
        Me.lblContrastBackColor = New DCSCustomControls.LabelDCS()
        Me.lblselectedRowColor = New DCSCustomControls.LabelDCS()
        Me.lblselectedRow = New DCSCustomControls.LabelDCS()
        Me.LblShowHeaderGrid = New DCSCustomControls.LabelDCS()
        Me.LblShowGridColor = New DCSCustomControls.LabelDCS()
        Me.lblGridHeaderColor = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.lblFontColor = New DCSCustomControls.LabelDCS()
        Me.lblFondColour = New DCSCustomControls.LabelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.lblGridCellColor = New DCSCustomControls.LabelDCS()
        Me.lblGridCellcolour = New DCSCustomControls.LabelDCS()
        Me.lblshowbackcolor = New DCSCustomControls.LabelDCS()
        Me.lblBackGroundColor = New DCSCustomControls.LabelDCS()
        Me.lblAlternateCellcolor = New DCSCustomControls.LabelDCS()
        Me.lblAlternatecolor = New DCSCustomControls.LabelDCS()
        Me.lblGridColor = New DCSCustomControls.LabelDCS()
        Me.lblHeaderFont = New DCSCustomControls.LabelDCS()
        Me.lblHeaderfontColor = New DCSCustomControls.LabelDCS()
        Me.lblGridWindowAreaCaption = New DCSCustomControls.LabelDCS()
        Me.lblWindowBackColor = New DCSCustomControls.LabelDCS()
        Me.tgsEnableCustColor = New JCS.ToggleSwitch()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.DgvColWidth = New System.Windows.Forms.DataGridView()
        Me.ItemFields = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.myWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS12 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.DGVConfig = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblItemSearch = New DCSCustomControls.LabelDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.cbobehavourMode = New DCSCustomControls.ComboBoxDCS()
        Me.Label2 = New DCSCustomControls.LabelDCS()
        Me.cboDefaultCriteria = New DCSCustomControls.ComboBoxDCS()
        Me.chkAdvanceSmart = New System.Windows.Forms.CheckBox()
        Me.txtSmartSql = New DCSCustomControls.TextBoxDCS()
        Me.cboenterbehavour = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.lblCursorFocus = New DCSCustomControls.LabelDCS()
        Me.cboCursorFocus = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.chkHideZeroQtyFromVirtuaSearch = New System.Windows.Forms.CheckBox()
        Me.CHKMRPRATE = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LstItemClass = New DCSCustomControls.CheckedListBoxDCS()
        Me.LstItemClass2 = New DCSCustomControls.CheckedListBoxDCS()
        Me.Label12 = New DCSCustomControls.LabelDCS()
        Me.TgsItemWisePercentageDiscount = New JCS.ToggleSwitch()
        Me.lblroundoff = New DCSCustomControls.LabelDCS()
        Me.lblItemClass = New DCSCustomControls.LabelDCS()
        Me.lblItemClass2 = New DCSCustomControls.LabelDCS()
        Me.cboRoundoff = New DCSCustomControls.ComboBoxDCS()
        Me.TGSBillWiseDiscount = New JCS.ToggleSwitch()
        Me.optBillDiscPerWise = New System.Windows.Forms.RadioButton()
        Me.optBillDiscAmtWise = New System.Windows.Forms.RadioButton()
        Me.TgsItemWiseAmountDiscount = New JCS.ToggleSwitch()
        Me.tgsRateDiscount = New JCS.ToggleSwitch()
        Me.lblNagativeBalance = New DCSCustomControls.LabelDCS()
        Me.cboNegative = New DCSCustomControls.ComboBoxDCS()
        Me.txtRoundOffBlock = New DCSCustomControls.TextBoxDCS()
        Me.LblItemDiscountFrom = New DCSCustomControls.LabelDCS()
        Me.cmbItemDiscountFrom = New DCSCustomControls.ComboBoxDCS()
        Me.lblRoundofBlock = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.cboBillDiscAutoFill = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.cboBillOnLoss = New DCSCustomControls.ComboBoxDCS()
        Me.DateFormatter = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS13 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkLstCalculation = New DCSCustomControls.CheckedListBoxDCS()
        Me.chkLstTochSettings = New DCSCustomControls.CheckedListBoxDCS()
        Me.lblTouchSettings = New DCSCustomControls.LabelDCS()
        Me.lblCalculationFileds = New DCSCustomControls.LabelDCS()
        Me.lblMMRPSubwindow = New DCSCustomControls.LabelDCS()
        Me.cmbMMRPSortOrder = New DCSCustomControls.ComboBoxDCS()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LstOrderVoucherType = New DCSCustomControls.CheckedListBoxDCS()
        Me.LstDeliveryNote = New DCSCustomControls.CheckedListBoxDCS()
        Me.lblDeliveryNoteVoucherTypes = New DCSCustomControls.LabelDCS()
        Me.lblOrderVoucherTypes = New DCSCustomControls.LabelDCS()
        Me.lblQuotationVoucherType = New DCSCustomControls.LabelDCS()
        Me.LstQuotationVoucherType = New DCSCustomControls.CheckedListBoxDCS()
        Me.cboReturnVchtypeID = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.trvAcGroupDebit = New System.Windows.Forms.TreeView()
        Me.trvAcGroupCredit = New System.Windows.Forms.TreeView()
        Me.lblAccountGroupDebit = New DCSCustomControls.LabelDCS()
        Me.lblAccountGroupCredit = New DCSCustomControls.LabelDCS()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.btnresetVchNo = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtStartingInvNo = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.dtpfrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpto = New System.Windows.Forms.DateTimePicker()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS31 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS34 = New DCSCustomControls.LabelDCS()
        Me.txtCounterClosed = New DCSCustomControls.TextBoxDCS()
        Me.txtCounterOpen = New DCSCustomControls.TextBoxDCS()
        Me.txtCounterBilling = New DCSCustomControls.TextBoxDCS()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btngeneratecredential = New System.Windows.Forms.Button()
        Me.txtgspapppwd = New DCSCustomControls.TextBoxDCS()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtgspappid = New DCSCustomControls.TextBoxDCS()
        Me.chkAutomaticUploadEnabled = New System.Windows.Forms.CheckBox()
        Me.txteinvoicecredentials = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS32 = New DCSCustomControls.LabelDCS()
        Me.txteinvoicepassword = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS30 = New DCSCustomControls.LabelDCS()
        Me.txteinvoiceusername = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS29 = New DCSCustomControls.LabelDCS()
        Me.txteinvoiceUrl = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.flpSettings.SuspendLayout()
        Me.tlpgenSettings.SuspendLayout()
        Me.tlpWindowSettings.SuspendLayout()
        Me.tlpDefaultSettings.SuspendLayout()
        Me.tlpGridColumnWidth.SuspendLayout()
        Me.tlpVirtuaSearch.SuspendLayout()
        Me.tlpDiscount.SuspendLayout()
        Me.tlpWindowFields.SuspendLayout()
        Me.tlpConnectedVouchers.SuspendLayout()
        Me.tlpAccountgroups.SuspendLayout()
        Me.tlpReindex.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.tabVchTYpe.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanelDCS21.SuspendLayout()
        CType(Me.DvgGeneralSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.panelColorPicker.SuspendLayout()
        Me.DcsColurPanel.SuspendLayout()
        Me.PanelColorSetting.SuspendLayout()
        CType(Me.DgvColWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanelDCS12.SuspendLayout()
        CType(Me.DGVConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TableLayoutPanelDCS13.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 216.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.flpSettings, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tabVchTYpe, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.FlowLayoutPanel2, 1, 1)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 2
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 89.66245!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.33755!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(1029, 559)
        Me.TableLayoutPanelDCS1.TabIndex = 1
        '
        'flpSettings
        '
        Me.flpSettings.Controls.Add(Me.tlpgenSettings)
        Me.flpSettings.Controls.Add(Me.tlpWindowSettings)
        Me.flpSettings.Controls.Add(Me.tlpDefaultSettings)
        Me.flpSettings.Controls.Add(Me.tlpGridColumnWidth)
        Me.flpSettings.Controls.Add(Me.tlpVirtuaSearch)
        Me.flpSettings.Controls.Add(Me.tlpDiscount)
        Me.flpSettings.Controls.Add(Me.tlpWindowFields)
        Me.flpSettings.Controls.Add(Me.tlpConnectedVouchers)
        Me.flpSettings.Controls.Add(Me.tlpAccountgroups)
        Me.flpSettings.Controls.Add(Me.tlpReindex)
        Me.flpSettings.Controls.Add(Me.TableLayoutPanelDCS6)
        Me.flpSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpSettings.Location = New System.Drawing.Point(3, 3)
        Me.flpSettings.Name = "flpSettings"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.flpSettings, 2)
        Me.flpSettings.Size = New System.Drawing.Size(210, 553)
        Me.flpSettings.TabIndex = 60
        '
        'tlpgenSettings
        '
        Me.tlpgenSettings.ColumnCount = 1
        Me.tlpgenSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpgenSettings.Controls.Add(Me.btngenSettings, 0, 0)
        Me.tlpgenSettings.Location = New System.Drawing.Point(3, 3)
        Me.tlpgenSettings.Name = "tlpgenSettings"
        Me.tlpgenSettings.RowCount = 1
        Me.tlpgenSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpgenSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.tlpgenSettings.Size = New System.Drawing.Size(203, 37)
        Me.tlpgenSettings.TabIndex = 61
        '
        'btngenSettings
        '
        Me.btngenSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btngenSettings.FlatAppearance.BorderSize = 0
        Me.btngenSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngenSettings.Location = New System.Drawing.Point(3, 3)
        Me.btngenSettings.Name = "btngenSettings"
        Me.btngenSettings.Size = New System.Drawing.Size(197, 31)
        Me.btngenSettings.TabIndex = 2
        Me.btngenSettings.Text = "General Settings"
        Me.btngenSettings.UseVisualStyleBackColor = True
        '
        'tlpWindowSettings
        '
        Me.tlpWindowSettings.ColumnCount = 1
        Me.tlpWindowSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpWindowSettings.Controls.Add(Me.btnWindowSettings, 0, 0)
        Me.tlpWindowSettings.Location = New System.Drawing.Point(3, 46)
        Me.tlpWindowSettings.Name = "tlpWindowSettings"
        Me.tlpWindowSettings.RowCount = 1
        Me.tlpWindowSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpWindowSettings.Size = New System.Drawing.Size(203, 37)
        Me.tlpWindowSettings.TabIndex = 62
        '
        'btnWindowSettings
        '
        Me.btnWindowSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWindowSettings.FlatAppearance.BorderSize = 0
        Me.btnWindowSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWindowSettings.Location = New System.Drawing.Point(3, 3)
        Me.btnWindowSettings.Name = "btnWindowSettings"
        Me.btnWindowSettings.Size = New System.Drawing.Size(197, 31)
        Me.btnWindowSettings.TabIndex = 2
        Me.btnWindowSettings.Text = "Window  Settings"
        Me.btnWindowSettings.UseVisualStyleBackColor = True
        '
        'tlpDefaultSettings
        '
        Me.tlpDefaultSettings.ColumnCount = 1
        Me.tlpDefaultSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDefaultSettings.Controls.Add(Me.btnDefaultMasters, 0, 0)
        Me.tlpDefaultSettings.Location = New System.Drawing.Point(3, 89)
        Me.tlpDefaultSettings.Name = "tlpDefaultSettings"
        Me.tlpDefaultSettings.RowCount = 1
        Me.tlpDefaultSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpDefaultSettings.Size = New System.Drawing.Size(203, 37)
        Me.tlpDefaultSettings.TabIndex = 63
        '
        'btnDefaultMasters
        '
        Me.btnDefaultMasters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDefaultMasters.FlatAppearance.BorderSize = 0
        Me.btnDefaultMasters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaultMasters.Location = New System.Drawing.Point(3, 3)
        Me.btnDefaultMasters.Name = "btnDefaultMasters"
        Me.btnDefaultMasters.Size = New System.Drawing.Size(197, 31)
        Me.btnDefaultMasters.TabIndex = 2
        Me.btnDefaultMasters.Text = "Default Masters"
        Me.btnDefaultMasters.UseVisualStyleBackColor = True
        '
        'tlpGridColumnWidth
        '
        Me.tlpGridColumnWidth.ColumnCount = 1
        Me.tlpGridColumnWidth.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGridColumnWidth.Controls.Add(Me.btnColumnWidth, 0, 0)
        Me.tlpGridColumnWidth.Location = New System.Drawing.Point(3, 132)
        Me.tlpGridColumnWidth.Name = "tlpGridColumnWidth"
        Me.tlpGridColumnWidth.RowCount = 1
        Me.tlpGridColumnWidth.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpGridColumnWidth.Size = New System.Drawing.Size(203, 37)
        Me.tlpGridColumnWidth.TabIndex = 64
        '
        'btnColumnWidth
        '
        Me.btnColumnWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnColumnWidth.FlatAppearance.BorderSize = 0
        Me.btnColumnWidth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColumnWidth.Location = New System.Drawing.Point(3, 3)
        Me.btnColumnWidth.Name = "btnColumnWidth"
        Me.btnColumnWidth.Size = New System.Drawing.Size(197, 31)
        Me.btnColumnWidth.TabIndex = 2
        Me.btnColumnWidth.Text = "Grid Colum Width"
        Me.btnColumnWidth.UseVisualStyleBackColor = True
        '
        'tlpVirtuaSearch
        '
        Me.tlpVirtuaSearch.ColumnCount = 1
        Me.tlpVirtuaSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpVirtuaSearch.Controls.Add(Me.btnVirtuaSearch, 0, 0)
        Me.tlpVirtuaSearch.Location = New System.Drawing.Point(3, 175)
        Me.tlpVirtuaSearch.Name = "tlpVirtuaSearch"
        Me.tlpVirtuaSearch.RowCount = 1
        Me.tlpVirtuaSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpVirtuaSearch.Size = New System.Drawing.Size(203, 37)
        Me.tlpVirtuaSearch.TabIndex = 65
        '
        'btnVirtuaSearch
        '
        Me.btnVirtuaSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnVirtuaSearch.FlatAppearance.BorderSize = 0
        Me.btnVirtuaSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVirtuaSearch.Location = New System.Drawing.Point(3, 3)
        Me.btnVirtuaSearch.Name = "btnVirtuaSearch"
        Me.btnVirtuaSearch.Size = New System.Drawing.Size(197, 31)
        Me.btnVirtuaSearch.TabIndex = 2
        Me.btnVirtuaSearch.Text = "Virtua Search Subwindow"
        Me.btnVirtuaSearch.UseVisualStyleBackColor = True
        '
        'tlpDiscount
        '
        Me.tlpDiscount.ColumnCount = 1
        Me.tlpDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDiscount.Controls.Add(Me.btnDiscount, 0, 0)
        Me.tlpDiscount.Location = New System.Drawing.Point(3, 218)
        Me.tlpDiscount.Name = "tlpDiscount"
        Me.tlpDiscount.RowCount = 1
        Me.tlpDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpDiscount.Size = New System.Drawing.Size(203, 37)
        Me.tlpDiscount.TabIndex = 66
        '
        'btnDiscount
        '
        Me.btnDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDiscount.FlatAppearance.BorderSize = 0
        Me.btnDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDiscount.Location = New System.Drawing.Point(3, 3)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.Size = New System.Drawing.Size(197, 31)
        Me.btnDiscount.TabIndex = 2
        Me.btnDiscount.Text = "Discount Settings"
        Me.btnDiscount.UseVisualStyleBackColor = True
        '
        'tlpWindowFields
        '
        Me.tlpWindowFields.ColumnCount = 1
        Me.tlpWindowFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpWindowFields.Controls.Add(Me.btnWindowFields, 0, 0)
        Me.tlpWindowFields.Location = New System.Drawing.Point(3, 261)
        Me.tlpWindowFields.Name = "tlpWindowFields"
        Me.tlpWindowFields.RowCount = 1
        Me.tlpWindowFields.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpWindowFields.Size = New System.Drawing.Size(203, 37)
        Me.tlpWindowFields.TabIndex = 67
        '
        'btnWindowFields
        '
        Me.btnWindowFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWindowFields.FlatAppearance.BorderSize = 0
        Me.btnWindowFields.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWindowFields.Location = New System.Drawing.Point(3, 3)
        Me.btnWindowFields.Name = "btnWindowFields"
        Me.btnWindowFields.Size = New System.Drawing.Size(197, 31)
        Me.btnWindowFields.TabIndex = 2
        Me.btnWindowFields.Text = "Show/Hide Window Fields"
        Me.btnWindowFields.UseVisualStyleBackColor = True
        '
        'tlpConnectedVouchers
        '
        Me.tlpConnectedVouchers.ColumnCount = 1
        Me.tlpConnectedVouchers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpConnectedVouchers.Controls.Add(Me.btnConnectedVouchers, 0, 0)
        Me.tlpConnectedVouchers.Location = New System.Drawing.Point(3, 304)
        Me.tlpConnectedVouchers.Name = "tlpConnectedVouchers"
        Me.tlpConnectedVouchers.RowCount = 1
        Me.tlpConnectedVouchers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpConnectedVouchers.Size = New System.Drawing.Size(203, 37)
        Me.tlpConnectedVouchers.TabIndex = 68
        '
        'btnConnectedVouchers
        '
        Me.btnConnectedVouchers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConnectedVouchers.FlatAppearance.BorderSize = 0
        Me.btnConnectedVouchers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConnectedVouchers.Location = New System.Drawing.Point(3, 3)
        Me.btnConnectedVouchers.Name = "btnConnectedVouchers"
        Me.btnConnectedVouchers.Size = New System.Drawing.Size(197, 31)
        Me.btnConnectedVouchers.TabIndex = 2
        Me.btnConnectedVouchers.Text = "Connected Vouchers"
        Me.btnConnectedVouchers.UseVisualStyleBackColor = True
        '
        'tlpAccountgroups
        '
        Me.tlpAccountgroups.ColumnCount = 1
        Me.tlpAccountgroups.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAccountgroups.Controls.Add(Me.btnAccountgroups, 0, 0)
        Me.tlpAccountgroups.Location = New System.Drawing.Point(3, 347)
        Me.tlpAccountgroups.Name = "tlpAccountgroups"
        Me.tlpAccountgroups.RowCount = 1
        Me.tlpAccountgroups.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpAccountgroups.Size = New System.Drawing.Size(203, 37)
        Me.tlpAccountgroups.TabIndex = 69
        '
        'btnAccountgroups
        '
        Me.btnAccountgroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAccountgroups.FlatAppearance.BorderSize = 0
        Me.btnAccountgroups.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccountgroups.Location = New System.Drawing.Point(3, 3)
        Me.btnAccountgroups.Name = "btnAccountgroups"
        Me.btnAccountgroups.Size = New System.Drawing.Size(197, 31)
        Me.btnAccountgroups.TabIndex = 2
        Me.btnAccountgroups.Text = "Debit/Credit Account groups"
        Me.btnAccountgroups.UseVisualStyleBackColor = True
        '
        'tlpReindex
        '
        Me.tlpReindex.ColumnCount = 1
        Me.tlpReindex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpReindex.Controls.Add(Me.btnReindex, 0, 0)
        Me.tlpReindex.Location = New System.Drawing.Point(3, 390)
        Me.tlpReindex.Name = "tlpReindex"
        Me.tlpReindex.RowCount = 1
        Me.tlpReindex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.tlpReindex.Size = New System.Drawing.Size(203, 37)
        Me.tlpReindex.TabIndex = 70
        '
        'btnReindex
        '
        Me.btnReindex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReindex.FlatAppearance.BorderSize = 0
        Me.btnReindex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReindex.Location = New System.Drawing.Point(3, 3)
        Me.btnReindex.Name = "btnReindex"
        Me.btnReindex.Size = New System.Drawing.Size(197, 31)
        Me.btnReindex.TabIndex = 2
        Me.btnReindex.Text = "ReIndex"
        Me.btnReindex.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 1
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnSecondScreen, 0, 0)
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 433)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 1
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.3913!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(203, 37)
        Me.TableLayoutPanelDCS6.TabIndex = 71
        '
        'btnSecondScreen
        '
        Me.btnSecondScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSecondScreen.FlatAppearance.BorderSize = 0
        Me.btnSecondScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSecondScreen.Location = New System.Drawing.Point(3, 3)
        Me.btnSecondScreen.Name = "btnSecondScreen"
        Me.btnSecondScreen.Size = New System.Drawing.Size(197, 31)
        Me.btnSecondScreen.TabIndex = 2
        Me.btnSecondScreen.Text = "Second Screen"
        Me.btnSecondScreen.UseVisualStyleBackColor = True
        '
        'tabVchTYpe
        '
        Me.tabVchTYpe.Controls.Add(Me.TabPage1)
        Me.tabVchTYpe.Controls.Add(Me.TabPage2)
        Me.tabVchTYpe.Controls.Add(Me.TabPage3)
        Me.tabVchTYpe.Controls.Add(Me.TabPage4)
        Me.tabVchTYpe.Controls.Add(Me.TabPage5)
        Me.tabVchTYpe.Controls.Add(Me.TabPage6)
        Me.tabVchTYpe.Controls.Add(Me.TabPage7)
        Me.tabVchTYpe.Controls.Add(Me.TabPage8)
        Me.tabVchTYpe.Controls.Add(Me.TabPage9)
        Me.tabVchTYpe.Controls.Add(Me.TabPage10)
        Me.tabVchTYpe.Controls.Add(Me.TabPage12)
        Me.tabVchTYpe.Controls.Add(Me.TabPage11)
        Me.tabVchTYpe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabVchTYpe.Location = New System.Drawing.Point(219, 3)
        Me.tabVchTYpe.Multiline = True
        Me.tabVchTYpe.Name = "tabVchTYpe"
        Me.tabVchTYpe.SelectedIndex = 0
        Me.tabVchTYpe.Size = New System.Drawing.Size(807, 495)
        Me.tabVchTYpe.TabIndex = 61
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 57)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(799, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.70979!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.84039!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.96428!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblVoucherType, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblSortOrder, 2, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblParentVoucherType, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtVchType, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtSortOrder, 2, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cboParentVchType, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cboNumbering, 0, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtPrefix, 2, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblNumbering, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblPrefix, 2, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TgsActive, 2, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lstPrimaryCostCentre, 0, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lstSecondaryCostCentre, 2, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblPrimaryCostCentre, 0, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblSecondaryCostCentre, 2, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cboShortKey, 1, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblShortCutKey, 1, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnInherit, 1, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtEasyKey, 2, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblEasyKey, 2, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.chkMobileVoucher, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS11, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.chkTouchMode, 1, 7)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 10
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.49354!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.909561!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.751938!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.392765!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.78553!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.426357!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.527132!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.302325!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.909561!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.53489!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(793, 428)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(753, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(37, 25)
        Me.btnSearch.TabIndex = 26
        Me.btnSearch.TabStop = False
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblVoucherType
        '
        Me.lblVoucherType.AutoSize = True
        Me.lblVoucherType.DisableRightButtonSwap = False
        Me.lblVoucherType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVoucherType.Location = New System.Drawing.Point(3, 31)
        Me.lblVoucherType.Name = "lblVoucherType"
        Me.lblVoucherType.SecondaryText = Nothing
        Me.lblVoucherType.Size = New System.Drawing.Size(291, 20)
        Me.lblVoucherType.TabIndex = 1
        Me.lblVoucherType.Text = "Voucher Type"
        '
        'lblSortOrder
        '
        Me.lblSortOrder.AutoSize = True
        Me.lblSortOrder.DisableRightButtonSwap = False
        Me.lblSortOrder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSortOrder.Location = New System.Drawing.Point(539, 31)
        Me.lblSortOrder.Name = "lblSortOrder"
        Me.lblSortOrder.SecondaryText = Nothing
        Me.lblSortOrder.Size = New System.Drawing.Size(251, 20)
        Me.lblSortOrder.TabIndex = 7
        Me.lblSortOrder.Text = "Sort Order"
        '
        'lblParentVoucherType
        '
        Me.lblParentVoucherType.AutoSize = True
        Me.lblParentVoucherType.DisableRightButtonSwap = False
        Me.lblParentVoucherType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblParentVoucherType.Location = New System.Drawing.Point(3, 83)
        Me.lblParentVoucherType.Name = "lblParentVoucherType"
        Me.lblParentVoucherType.SecondaryText = Nothing
        Me.lblParentVoucherType.Size = New System.Drawing.Size(291, 18)
        Me.lblParentVoucherType.TabIndex = 3
        Me.lblParentVoucherType.Text = "Parent Voucher Type"
        '
        'txtVchType
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtVchType, 2)
        Me.txtVchType.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtVchType.DecimalPlaces = 0
        Me.txtVchType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVchType.FocusBackColor = System.Drawing.Color.White
        Me.txtVchType.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchType.ForeColor = System.Drawing.Color.Silver
        Me.txtVchType.InlineText = "Enter Name of Voucher"
        Me.txtVchType.IsNegativeAllowed = False
        Me.txtVchType.Location = New System.Drawing.Point(3, 54)
        Me.txtVchType.MaxLines = 0R
        Me.txtVchType.MaxValue = 0R
        Me.txtVchType.MinValue = 0R
        Me.txtVchType.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchType.Name = "txtVchType"
        Me.txtVchType.ShowSearchButton = False
        Me.txtVchType.Size = New System.Drawing.Size(530, 30)
        Me.txtVchType.SuppressNavigation = False
        Me.txtVchType.TabIndex = 1
        Me.txtVchType.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.FirstLetterCapital
        '
        'txtSortOrder
        '
        Me.txtSortOrder.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.WholeNumbers
        Me.txtSortOrder.DecimalPlaces = 0
        Me.txtSortOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSortOrder.FocusBackColor = System.Drawing.Color.White
        Me.txtSortOrder.FocusForeColor = System.Drawing.Color.Black
        Me.txtSortOrder.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSortOrder.ForeColor = System.Drawing.Color.Silver
        Me.txtSortOrder.InlineText = "Enter Sort Order No"
        Me.txtSortOrder.IsNegativeAllowed = False
        Me.txtSortOrder.Location = New System.Drawing.Point(539, 54)
        Me.txtSortOrder.MaxLines = 0R
        Me.txtSortOrder.MaxValue = 0R
        Me.txtSortOrder.MinValue = 0R
        Me.txtSortOrder.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSortOrder.Name = "txtSortOrder"
        Me.txtSortOrder.ShowSearchButton = False
        Me.txtSortOrder.Size = New System.Drawing.Size(251, 30)
        Me.txtSortOrder.SuppressNavigation = False
        Me.txtSortOrder.TabIndex = 2
        Me.txtSortOrder.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.FirstLetterCapital
        '
        'cboParentVchType
        '
        Me.cboParentVchType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboParentVchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentVchType.FocusBackColor = System.Drawing.Color.White
        Me.cboParentVchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboParentVchType.FormattingEnabled = True
        Me.cboParentVchType.Location = New System.Drawing.Point(3, 104)
        Me.cboParentVchType.Name = "cboParentVchType"
        Me.cboParentVchType.Size = New System.Drawing.Size(291, 29)
        Me.cboParentVchType.StrictItemSelect = False
        Me.cboParentVchType.SuppressNavigation = False
        Me.cboParentVchType.TabIndex = 3
        '
        'cboNumbering
        '
        Me.cboNumbering.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboNumbering.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNumbering.FocusBackColor = System.Drawing.Color.White
        Me.cboNumbering.FocusForeColor = System.Drawing.Color.Black
        Me.cboNumbering.FormattingEnabled = True
        Me.cboNumbering.Location = New System.Drawing.Point(3, 163)
        Me.cboNumbering.Name = "cboNumbering"
        Me.cboNumbering.Size = New System.Drawing.Size(291, 29)
        Me.cboNumbering.StrictItemSelect = False
        Me.cboNumbering.SuppressNavigation = False
        Me.cboNumbering.TabIndex = 6
        '
        'txtPrefix
        '
        Me.txtPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtPrefix.DecimalPlaces = 0
        Me.txtPrefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPrefix.FocusBackColor = System.Drawing.Color.White
        Me.txtPrefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtPrefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPrefix.ForeColor = System.Drawing.Color.Silver
        Me.txtPrefix.InlineText = "Enter Prefix"
        Me.txtPrefix.IsNegativeAllowed = False
        Me.txtPrefix.Location = New System.Drawing.Point(539, 163)
        Me.txtPrefix.MaxLines = 0R
        Me.txtPrefix.MaxValue = 0R
        Me.txtPrefix.MinValue = 0R
        Me.txtPrefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.ShowSearchButton = False
        Me.txtPrefix.Size = New System.Drawing.Size(251, 30)
        Me.txtPrefix.SuppressNavigation = False
        Me.txtPrefix.TabIndex = 8
        Me.txtPrefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.FirstLetterCapital
        '
        'lblNumbering
        '
        Me.lblNumbering.AutoSize = True
        Me.lblNumbering.DisableRightButtonSwap = False
        Me.lblNumbering.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNumbering.Location = New System.Drawing.Point(3, 138)
        Me.lblNumbering.Name = "lblNumbering"
        Me.lblNumbering.SecondaryText = Nothing
        Me.lblNumbering.Size = New System.Drawing.Size(291, 22)
        Me.lblNumbering.TabIndex = 5
        Me.lblNumbering.Text = "Numbering Style"
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.DisableRightButtonSwap = False
        Me.lblPrefix.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub


End Class
