Partial Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnlineIntegration2))
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.rbtOrder = New System.Windows.Forms.RadioButton()
        Me.rbtItemMapping = New System.Windows.Forms.RadioButton()
        Me.rbtSettings = New System.Windows.Forms.RadioButton()
        Me.rbtproducts = New System.Windows.Forms.RadioButton()
        Me.rbtDashBoard = New System.Windows.Forms.RadioButton()
        Me.tabSettings = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS13 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpOrdersHeading = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.dtpFromDate = New DCSCustomControls.DateTimePickerDCS()
        Me.btnSyncStock = New System.Windows.Forms.Button()
        Me.btnSyncOrders = New System.Windows.Forms.Button()
        Me.lblTimeOrder = New DCSCustomControls.LabelDCS()
        Me.lblTimeStock = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS15 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvPendingOrders = New System.Windows.Forms.DataGridView()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.tlpProcessedOrders = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvprocessedOrders = New System.Windows.Forms.DataGridView()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.dgvcancelledOrders = New System.Windows.Forms.DataGridView()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvParentItems = New System.Windows.Forms.DataGridView()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanelDCS12 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnStoreitems = New System.Windows.Forms.Button()
        Me.btnOnlineItems = New System.Windows.Forms.Button()
        Me.btnOrphanOnlineItems = New System.Windows.Forms.Button()
        Me.btnorphanStoreItems = New System.Windows.Forms.Button()
        Me.btnSimpleItems = New System.Windows.Forms.Button()
        Me.btnvariableItems = New System.Windows.Forms.Button()
        Me.tlpItemDetMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvvariations = New System.Windows.Forms.DataGridView()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.tlpitemmaping = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtOnlineItemName = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.txtType = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.chkStoreRate = New System.Windows.Forms.CheckBox()
        Me.chkMaintainInventory = New System.Windows.Forms.CheckBox()
        Me.btnsavemapping = New System.Windows.Forms.Button()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStoreproduct = New DCSCustomControls.ComboBoxDCS()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.txtURI = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.txtAdminPanel = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.txtProductPanelURL = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS10 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lstCategories = New DCSCustomControls.CheckedListBoxDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnUploadAllCategories = New System.Windows.Forms.Button()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnUploadAllItems = New System.Windows.Forms.Button()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnDownloadItems = New System.Windows.Forms.Button()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS11 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmbPriceList = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.cmbpricelist2 = New DCSCustomControls.ComboBoxDCS()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.chkAutoSynchStock = New System.Windows.Forms.CheckBox()
        Me.chkAutoSynchOrders = New System.Windows.Forms.CheckBox()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.txtStockTimeInterval = New DCSCustomControls.TextBoxDCS()
        Me.txtOrderTimeInterval = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.cbocostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.cboSalesVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.txtcashbackurl = New DCSCustomControls.TextBoxDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS16 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.lblError = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanelDCS17 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS19 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel()
        Me.lnkAdminPanel = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panelWeb = New System.Windows.Forms.Panel()
        Me.TableLayoutPanelDCS18 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.wbForWebview = New System.Windows.Forms.WebBrowser()
        Me.lblWebHeader = New DCSCustomControls.LabelDCS()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TimerOrder = New System.Windows.Forms.Timer(Me.components)
        Me.Timerstock = New System.Windows.Forms.Timer(Me.components)
        Me.bgwOrder = New System.ComponentModel.BackgroundWorker()
        Me.bgwStock = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanelDCS13.SuspendLayout()
        Me.tlpOrdersHeading.SuspendLayout()
        Me.TableLayoutPanelDCS15.SuspendLayout()
        CType(Me.dgvPendingOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpProcessedOrders.SuspendLayout()
        CType(Me.dgvprocessedOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvcancelledOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        CType(Me.dgvParentItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS12.SuspendLayout()
        Me.tlpItemDetMain.SuspendLayout()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        CType(Me.dgvvariations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpitemmaping.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.TableLayoutPanelDCS10.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.TableLayoutPanelDCS9.SuspendLayout()
        Me.TableLayoutPanelDCS11.SuspendLayout()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.TableLayoutPanelDCS16.SuspendLayout()
        Me.TableLayoutPanelDCS17.SuspendLayout()
        Me.TableLayoutPanelDCS19.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelWeb.SuspendLayout()
        Me.TableLayoutPanelDCS18.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 192.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tabSettings, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblError, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS17, 0, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 3
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(933, 588)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.rbtOrder)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbtItemMapping)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbtSettings)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbtproducts)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbtDashBoard)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 64)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(186, 484)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'rbtOrder
        '
        Me.rbtOrder.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtOrder.Checked = True
        Me.rbtOrder.FlatAppearance.BorderSize = 0
        Me.rbtOrder.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbtOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtOrder.Location = New System.Drawing.Point(3, 4)
        Me.rbtOrder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rbtOrder.Name = "rbtOrder"
        Me.rbtOrder.Size = New System.Drawing.Size(173, 46)
        Me.rbtOrder.TabIndex = 0
        Me.rbtOrder.TabStop = True
        Me.rbtOrder.Text = "Orders"
        Me.rbtOrder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtOrder.UseVisualStyleBackColor = True
        '
        'rbtItemMapping
        '
        Me.rbtItemMapping.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtItemMapping.FlatAppearance.BorderSize = 0
        Me.rbtItemMapping.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbtItemMapping.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtItemMapping.Location = New System.Drawing.Point(3, 58)
        Me.rbtItemMapping.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rbtItemMapping.Name = "rbtItemMapping"
        Me.rbtItemMapping.Size = New System.Drawing.Size(173, 46)
        Me.rbtItemMapping.TabIndex = 1
        Me.rbtItemMapping.Text = "Item Mapping"
        Me.rbtItemMapping.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtItemMapping.UseVisualStyleBackColor = True
        '
        'rbtSettings
        '
        Me.rbtSettings.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtSettings.FlatAppearance.BorderSize = 0
        Me.rbtSettings.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbtSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtSettings.Location = New System.Drawing.Point(3, 112)
        Me.rbtSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rbtSettings.Name = "rbtSettings"
        Me.rbtSettings.Size = New System.Drawing.Size(173, 46)
        Me.rbtSettings.TabIndex = 2
        Me.rbtSettings.Text = "Settings"
        Me.rbtSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtSettings.UseVisualStyleBackColor = True
        '
        'rbtproducts
        '
        Me.rbtproducts.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtproducts.FlatAppearance.BorderSize = 0
        Me.rbtproducts.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbtproducts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtproducts.Location = New System.Drawing.Point(3, 166)
        Me.rbtproducts.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rbtproducts.Name = "rbtproducts"
        Me.rbtproducts.Size = New System.Drawing.Size(173, 46)
        Me.rbtproducts.TabIndex = 3
        Me.rbtproducts.Text = "Products"
        Me.rbtproducts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtproducts.UseVisualStyleBackColor = True
        Me.rbtproducts.Visible = False
        '
        'rbtDashBoard
        '
        Me.rbtDashBoard.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtDashBoard.FlatAppearance.BorderSize = 0
        Me.rbtDashBoard.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbtDashBoard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtDashBoard.Location = New System.Drawing.Point(3, 220)
        Me.rbtDashBoard.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rbtDashBoard.Name = "rbtDashBoard"
        Me.rbtDashBoard.Size = New System.Drawing.Size(173, 46)
        Me.rbtDashBoard.TabIndex = 4
        Me.rbtDashBoard.Text = "DashBoard"
        Me.rbtDashBoard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtDashBoard.UseVisualStyleBackColor = True
        Me.rbtDashBoard.Visible = False
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.TabPage1)
        Me.tabSettings.Controls.Add(Me.TabPage2)
        Me.tabSettings.Controls.Add(Me.TabPage3)
        Me.tabSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSettings.Location = New System.Drawing.Point(195, 64)
        Me.tabSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SelectedIndex = 0
        Me.tabSettings.Size = New System.Drawing.Size(735, 484)
        Me.tabSettings.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanelDCS13)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(727, 450)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Orders"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS13
        '
        Me.TableLayoutPanelDCS13.ColumnCount = 1
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS13.Controls.Add(Me.tlpOrdersHeading, 0, 0)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.TableLayoutPanelDCS15, 0, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.tlpProcessedOrders, 0, 2)
        Me.TableLayoutPanelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS13.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS13.Name = "TableLayoutPanelDCS13"
        Me.TableLayoutPanelDCS13.RowCount = 3
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.TableLayoutPanelDCS13.Size = New System.Drawing.Size(721, 442)
        Me.TableLayoutPanelDCS13.TabIndex = 0
        '
        'tlpOrdersHeading
        '
        Me.tlpOrdersHeading.ColumnCount = 4
        Me.tlpOrdersHeading.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpOrdersHeading.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpOrdersHeading.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpOrdersHeading.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpOrdersHeading.Controls.Add(Me.LabelDCS20, 0, 0)
        Me.tlpOrdersHeading.Controls.Add(Me.dtpFromDate, 0, 1)
        Me.tlpOrdersHeading.Controls.Add(Me.btnSyncStock, 3, 1)
        Me.tlpOrdersHeading.Controls.Add(Me.btnSyncOrders, 2, 1)
        Me.tlpOrdersHeading.Controls.Add(Me.lblTimeOrder, 2, 0)
        Me.tlpOrdersHeading.Controls.Add(Me.lblTimeStock, 3, 0)
        Me.tlpOrdersHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpOrdersHeading.Location = New System.Drawing.Point(3, 3)
        Me.tlpOrdersHeading.Name = "tlpOrdersHeading"
        Me.tlpOrdersHeading.RowCount = 2
        Me.tlpOrdersHeading.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 36.7347!))
        Me.tlpOrdersHeading.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 63.2653!))
        Me.tlpOrdersHeading.Size = New System.Drawing.Size(715, 49)
        Me.tlpOrdersHeading.TabIndex = 0
        '
        'LabelDCS20
        '
        Me.LabelDCS20.AutoSize = True
        Me.LabelDCS20.DisableRightButtonSwap = False
        Me.LabelDCS20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS20.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS20.Name = "LabelDCS20"
        Me.LabelDCS20.SecondaryText = Nothing
        Me.LabelDCS20.Size = New System.Drawing.Size(172, 18)
        Me.LabelDCS20.TabIndex = 0
        Me.LabelDCS20.Text = "Show Orders After"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFromDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFromDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpFromDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(3, 21)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(172, 29)
        Me.dtpFromDate.TabIndex = 1
        Me.dtpFromDate.Value = New Date(2020, 7, 3, 0, 0, 0, 0)
        Me.dtpFromDate.ValueFormatted = New Date(2020, 7, 3, 0, 0, 0, 0)
        '
        'btnSyncStock
        '
        Me.btnSyncStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSyncStock.FlatAppearance.BorderSize = 0
        Me.btnSyncStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSyncStock.Location = New System.Drawing.Point(537, 21)
        Me.btnSyncStock.Name = "btnSyncStock"
        Me.btnSyncStock.Size = New System.Drawing.Size(175, 25)
        Me.btnSyncStock.TabIndex = 2
        Me.btnSyncStock.Text = "Synch Stock and Rates"
        Me.btnSyncStock.UseVisualStyleBackColor = True
        '
        'btnSyncOrders
        '
        Me.btnSyncOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSyncOrders.FlatAppearance.BorderSize = 0
        Me.btnSyncOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSyncOrders.Location = New System.Drawing.Point(359, 21)
        Me.btnSyncOrders.Name = "btnSyncOrders"
        Me.btnSyncOrders.Size = New System.Drawing.Size(172, 25)
        Me.btnSyncOrders.TabIndex = 2
        Me.btnSyncOrders.Text = "Synch Orders"
        Me.btnSyncOrders.UseVisualStyleBackColor = True
        '
        'lblTimeOrder
        '
        Me.lblTimeOrder.AutoSize = True
        Me.lblTimeOrder.BackColor = System.Drawing.Color.Gray
        Me.lblTimeOrder.DisableRightButtonSwap = False
        Me.lblTimeOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTimeOrder.ForeColor = System.Drawing.Color.White
        Me.lblTimeOrder.Location = New System.Drawing.Point(356, 0)
        Me.lblTimeOrder.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeOrder.Name = "lblTimeOrder"
        Me.lblTimeOrder.SecondaryText = Nothing
        Me.lblTimeOrder.Size = New System.Drawing.Size(178, 18)
        Me.lblTimeOrder.TabIndex = 3
        Me.lblTimeOrder.Text = "00:00:00"
        '
        'lblTimeStock
        '
        Me.lblTimeStock.AutoSize = True
        Me.lblTimeStock.BackColor = System.Drawing.Color.Gray
        Me.lblTimeStock.DisableRightButtonSwap = False
        Me.lblTimeStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTimeStock.ForeColor = System.Drawing.Color.White
        Me.lblTimeStock.Location = New System.Drawing.Point(534, 0)
        Me.lblTimeStock.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeStock.Name = "lblTimeStock"
        Me.lblTimeStock.SecondaryText = Nothing
        Me.lblTimeStock.Size = New System.Drawing.Size(181, 18)
        Me.lblTimeStock.TabIndex = 3
        Me.lblTimeStock.Text = "00:00:00"
        '
        'TableLayoutPanelDCS15
        '
        Me.TableLayoutPanelDCS15.ColumnCount = 1
        Me.TableLayoutPanelDCS15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS15.Controls.Add(Me.dgvPendingOrders, 0, 1)
        Me.TableLayoutPanelDCS15.Controls.Add(Me.LabelDCS17, 0, 0)
        Me.TableLayoutPanelDCS15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS15.Location = New System.Drawing.Point(3, 58)
        Me.TableLayoutPanelDCS15.Name = "TableLayoutPanelDCS15"
        Me.TableLayoutPanelDCS15.RowCount = 2
        Me.TableLayoutPanelDCS15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.42857!))
        Me.TableLayoutPanelDCS15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.57143!))
        Me.TableLayoutPanelDCS15.Size = New System.Drawing.Size(715, 174)
        Me.TableLayoutPanelDCS15.TabIndex = 1
        '
        'dgvPendingOrders
        '
        Me.dgvPendingOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPendingOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPendingOrders.Location = New System.Drawing.Point(3, 22)
        Me.dgvPendingOrders.MultiSelect = False
        Me.dgvPendingOrders.Name = "dgvPendingOrders"
        Me.dgvPendingOrders.Size = New System.Drawing.Size(709, 149)
        Me.dgvPendingOrders.TabIndex = 0
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS17.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(709, 19)
        Me.LabelDCS17.TabIndex = 1
        Me.LabelDCS17.Text = "Pending Orders"
        '
        'tlpProcessedOrders
        '
        Me.tlpProcessedOrders.ColumnCount = 2
        Me.tlpProcessedOrders.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpProcessedOrders.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 294.0!))
        Me.tlpProcessedOrders.Controls.Add(Me.dgvprocessedOrders, 0, 1)
        Me.tlpProcessedOrders.Controls.Add(Me.LabelDCS18, 0, 0)
        Me.tlpProcessedOrders.Controls.Add(Me.dgvcancelledOrders, 1, 1)
        Me.tlpProcessedOrders.Controls.Add(Me.LabelDCS19, 1, 0)
        Me.tlpProcessedOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpProcessedOrders.Location = New System.Drawing.Point(3, 238)
        Me.tlpProcessedOrders.Name = "tlpProcessedOrders"
        Me.tlpProcessedOrders.RowCount = 2
        Me.tlpProcessedOrders.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.955224!))
        Me.tlpProcessedOrders.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.04478!))
        Me.tlpProcessedOrders.Size = New System.Drawing.Size(715, 201)
        Me.tlpProcessedOrders.TabIndex = 1
        '
        'dgvprocessedOrders
        '
        Me.dgvprocessedOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvprocessedOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvprocessedOrders.Location = New System.Drawing.Point(3, 21)
        Me.dgvprocessedOrders.Name = "dgvprocessedOrders"
        Me.dgvprocessedOrders.Size = New System.Drawing.Size(415, 177)
        Me.dgvprocessedOrders.TabIndex = 0
        '
        'LabelDCS18
        '
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS18.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(415, 18)
        Me.LabelDCS18.TabIndex = 1
        Me.LabelDCS18.Text = "Processed Orders"
        '
        'dgvcancelledOrders
        '
        Me.dgvcancelledOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcancelledOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvcancelledOrders.Location = New System.Drawing.Point(424, 21)
        Me.dgvcancelledOrders.Name = "dgvcancelledOrders"
        Me.dgvcancelledOrders.Size = New System.Drawing.Size(288, 177)
        Me.dgvcancelledOrders.TabIndex = 0
        '
        'LabelDCS19
        '
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS19.Location = New System.Drawing.Point(424, 0)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(288, 18)
        Me.LabelDCS19.TabIndex = 1
        Me.LabelDCS19.Text = "Cancelled Orders"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(727, 450)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Item Mapping"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 2
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TableLayoutPanelDCS6, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.tlpItemDetMain, 1, 0)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 2
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.44643!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.55357!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(721, 442)
        Me.TableLayoutPanelDCS5.TabIndex = 0
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 1
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.dgvParentItems, 0, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LinkLabel1, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.TableLayoutPanelDCS12, 0, 2)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 3
        Me.TableLayoutPanelDCS5.SetRowSpan(Me.TableLayoutPanelDCS6, 2)
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.451613!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.54839!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(354, 436)
        Me.TableLayoutPanelDCS6.TabIndex = 0
        '
        'dgvParentItems
        '
        Me.dgvParentItems.AllowUserToAddRows = False
        Me.dgvParentItems.AllowUserToDeleteRows = False
        Me.dgvParentItems.AllowUserToOrderColumns = True
        Me.dgvParentItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvParentItems.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvParentItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvParentItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvParentItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvParentItems.Location = New System.Drawing.Point(3, 22)
        Me.dgvParentItems.MultiSelect = False
        Me.dgvParentItems.Name = "dgvParentItems"
        Me.dgvParentItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvParentItems.Size = New System.Drawing.Size(348, 282)
        Me.dgvParentItems.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LinkLabel1.Location = New System.Drawing.Point(3, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(348, 19)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Refresh Item Mapping"
        '
        'TableLayoutPanelDCS12
        '
        Me.TableLayoutPanelDCS12.ColumnCount = 2
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS12.Controls.Add(Me.btnStoreitems, 0, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.btnOnlineItems, 0, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.btnOrphanOnlineItems, 1, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.btnorphanStoreItems, 1, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.btnSimpleItems, 0, 2)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.btnvariableItems, 1, 2)
        Me.TableLayoutPanelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS12.Location = New System.Drawing.Point(3, 310)
        Me.TableLayoutPanelDCS12.Name = "TableLayoutPanelDCS12"
        Me.TableLayoutPanelDCS12.RowCount = 3
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS12.Size = New System.Drawing.Size(348, 123)
        Me.TableLayoutPanelDCS12.TabIndex = 2
        '
        'btnStoreitems
        '
        Me.btnStoreitems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStoreitems.FlatAppearance.BorderSize = 0
        Me.btnStoreitems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStoreitems.Location = New System.Drawing.Point(3, 3)
        Me.btnStoreitems.Name = "btnStoreitems"
        Me.btnStoreitems.Size = New System.Drawing.Size(168, 35)
        Me.btnStoreitems.TabIndex = 0
        Me.btnStoreitems.Text = "Store Items"
        Me.btnStoreitems.UseVisualStyleBackColor = True
        '
        'btnOnlineItems
        '
        Me.btnOnlineItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOnlineItems.FlatAppearance.BorderSize = 0
        Me.btnOnlineItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOnlineItems.Location = New System.Drawing.Point(3, 44)
        Me.btnOnlineItems.Name = "btnOnlineItems"
        Me.btnOnlineItems.Size = New System.Drawing.Size(168, 35)
        Me.btnOnlineItems.TabIndex = 0
        Me.btnOnlineItems.Text = "Online Items"
        Me.btnOnlineItems.UseVisualStyleBackColor = True
        '
        'btnOrphanOnlineItems
        '
        Me.btnOrphanOnlineItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOrphanOnlineItems.FlatAppearance.BorderSize = 0
        Me.btnOrphanOnlineItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrphanOnlineItems.Location = New System.Drawing.Point(177, 3)
        Me.btnOrphanOnlineItems.Name = "btnOrphanOnlineItems"
        Me.btnOrphanOnlineItems.Size = New System.Drawing.Size(168, 35)
        Me.btnOrphanOnlineItems.TabIndex = 0
        Me.btnOrphanOnlineItems.Text = "OrphanOnline Items"
        Me.btnOrphanOnlineItems.UseVisualStyleBackColor = True
        '
        'btnorphanStoreItems
        '
        Me.btnorphanStoreItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnorphanStoreItems.FlatAppearance.BorderSize = 0
        Me.btnorphanStoreItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnorphanStoreItems.Location = New System.Drawing.Point(177, 44)
        Me.btnorphanStoreItems.Name = "btnorphanStoreItems"
        Me.btnorphanStoreItems.Size = New System.Drawing.Size(168, 35)
        Me.btnorphanStoreItems.TabIndex = 0
        Me.btnorphanStoreItems.Text = "Orphan StoreItems"
        Me.btnorphanStoreItems.UseVisualStyleBackColor = True
        '
        'btnSimpleItems
        '
        Me.btnSimpleItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSimpleItems.FlatAppearance.BorderSize = 0
        Me.btnSimpleItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpleItems.Location = New System.Drawing.Point(3, 85)
        Me.btnSimpleItems.Name = "btnSimpleItems"
        Me.btnSimpleItems.Size = New System.Drawing.Size(168, 35)
        Me.btnSimpleItems.TabIndex = 0
        Me.btnSimpleItems.Text = "Simple Items"
        Me.btnSimpleItems.UseVisualStyleBackColor = True
        '
        'btnvariableItems
        '
        Me.btnvariableItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnvariableItems.FlatAppearance.BorderSize = 0
        Me.btnvariableItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnvariableItems.Location = New System.Drawing.Point(177, 85)
        Me.btnvariableItems.Name = "btnvariableItems"
        Me.btnvariableItems.Size = New System.Drawing.Size(168, 35)
        Me.btnvariableItems.TabIndex = 0
        Me.btnvariableItems.Text = "Variable Items"
        Me.btnvariableItems.UseVisualStyleBackColor = True
        '
        'tlpItemDetMain
        '
        Me.tlpItemDetMain.ColumnCount = 1
        Me.tlpItemDetMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpItemDetMain.Controls.Add(Me.TableLayoutPanelDCS8, 0, 0)
        Me.tlpItemDetMain.Controls.Add(Me.tlpitemmaping, 0, 1)
        Me.tlpItemDetMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpItemDetMain.Location = New System.Drawing.Point(363, 3)
        Me.tlpItemDetMain.Name = "tlpItemDetMain"
        Me.tlpItemDetMain.RowCount = 2
        Me.TableLayoutPanelDCS5.SetRowSpan(Me.tlpItemDetMain, 2)
        Me.tlpItemDetMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpItemDetMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpItemDetMain.Size = New System.Drawing.Size(355, 436)
        Me.tlpItemDetMain.TabIndex = 3
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 1
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.Controls.Add(Me.dgvvariations, 0, 1)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS13, 0, 0)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 2
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.83422!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.16578!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(349, 212)
        Me.TableLayoutPanelDCS8.TabIndex = 2
        '
        'dgvvariations
        '
        Me.dgvvariations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvvariations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvvariations.Location = New System.Drawing.Point(3, 30)
        Me.dgvvariations.Name = "dgvvariations"
        Me.dgvvariations.Size = New System.Drawing.Size(343, 179)
        Me.dgvvariations.TabIndex = 0
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 4)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(343, 23)
        Me.LabelDCS13.TabIndex = 1
        Me.LabelDCS13.Text = "Item Variations"
        '
        'tlpitemmaping
        '
        Me.tlpitemmaping.ColumnCount = 2
        Me.tlpitemmaping.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.71866!))
        Me.tlpitemmaping.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.28134!))
        Me.tlpitemmaping.Controls.Add(Me.txtOnlineItemName, 1, 1)
        Me.tlpitemmaping.Controls.Add(Me.LabelDCS9, 0, 2)
        Me.tlpitemmaping.Controls.Add(Me.txtType, 1, 2)
        Me.tlpitemmaping.Controls.Add(Me.LabelDCS10, 0, 3)
        Me.tlpitemmaping.Controls.Add(Me.chkStoreRate, 0, 4)
        Me.tlpitemmaping.Controls.Add(Me.chkMaintainInventory, 1, 4)
        Me.tlpitemmaping.Controls.Add(Me.btnsavemapping, 1, 5)
        Me.tlpitemmaping.Controls.Add(Me.LabelDCS8, 0, 1)
        Me.tlpitemmaping.Controls.Add(Me.Label1, 0, 0)
        Me.tlpitemmaping.Controls.Add(Me.txtStoreproduct, 1, 3)
        Me.tlpitemmaping.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpitemmaping.Location = New System.Drawing.Point(3, 221)
        Me.tlpitemmaping.Name = "tlpitemmaping"
        Me.tlpitemmaping.RowCount = 8
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpitemmaping.Size = New System.Drawing.Size(349, 212)
        Me.tlpitemmaping.TabIndex = 1
        '
        'txtOnlineItemName
        '
        Me.txtOnlineItemName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeVarchar
        Me.txtOnlineItemName.DecimalPlaces = 0
        Me.txtOnlineItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOnlineItemName.Enabled = False
        Me.txtOnlineItemName.FocusBackColor = System.Drawing.Color.White
        Me.txtOnlineItemName.FocusForeColor = System.Drawing.Color.Black
        Me.txtOnlineItemName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOnlineItemName.ForeColor = System.Drawing.Color.Silver
        Me.txtOnlineItemName.InlineText = Nothing
        Me.txtOnlineItemName.IsNegativeAllowed = False
        Me.txtOnlineItemName.Location = New System.Drawing.Point(138, 23)
        Me.txtOnlineItemName.MaxLines = 0R
        Me.txtOnlineItemName.MaxValue = 0R
        Me.txtOnlineItemName.MinValue = 0R
        Me.txtOnlineItemName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOnlineItemName.Name = "txtOnlineItemName"
        Me.txtOnlineItemName.ShowSearchButton = False
        Me.txtOnlineItemName.Size = New System.Drawing.Size(208, 30)
        Me.txtOnlineItemName.SuppressNavigation = False
        Me.txtOnlineItemName.TabIndex = 1
        Me.txtOnlineItemName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'LabelDCS9
        '
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS9.Location = New System.Drawing.Point(3, 55)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(129, 35)
        Me.LabelDCS9.TabIndex = 2
        Me.LabelDCS9.Text = "Simple/variable"
        '
        'txtType
        '
        Me.txtType.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeVarchar
        Me.txtType.DecimalPlaces = 0
        Me.txtType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtType.Enabled = False
        Me.txtType.FocusBackColor = System.Drawing.Color.White
        Me.txtType.FocusForeColor = System.Drawing.Color.Black
        Me.txtType.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtType.ForeColor = System.Drawing.Color.Silver
        Me.txtType.InlineText = Nothing
        Me.txtType.IsNegativeAllowed = False
        Me.txtType.Location = New System.Drawing.Point(138, 58)
        Me.txtType.MaxLines = 0R
        Me.txtType.MaxValue = 0R
        Me.txtType.MinValue = 0R
        Me.txtType.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtType.Name = "txtType"
        Me.txtType.ShowSearchButton = False
        Me.txtType.Size = New System.Drawing.Size(208, 30)
        Me.txtType.SuppressNavigation = False
        Me.txtType.TabIndex = 3
        Me.txtType.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS10.Location = New System.Drawing.Point(3, 90)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(129, 35)
        Me.LabelDCS10.TabIndex = 2
        Me.LabelDCS10.Text = "Store ProductCode"
        '
        'chkStoreRate
        '
        Me.chkStoreRate.AutoSize = True
        Me.chkStoreRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkStoreRate.Location = New System.Drawing.Point(3, 128)
        Me.chkStoreRate.Name = "chkStoreRate"
        Me.chkStoreRate.Size = New System.Drawing.Size(129, 29)
        Me.chkStoreRate.TabIndex = 4
        Me.chkStoreRate.Text = "Take Store Rate"
        Me.chkStoreRate.UseVisualStyleBackColor = True
        '
        'chkMaintainInventory
        '
        Me.chkMaintainInventory.AutoSize = True
        Me.chkMaintainInventory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkMaintainInventory.Location = New System.Drawing.Point(138, 128)
        Me.chkMaintainInventory.Name = "chkMaintainInventory"
        Me.chkMaintainInventory.Size = New System.Drawing.Size(208, 29)
        Me.chkMaintainInventory.TabIndex = 4
        Me.chkMaintainInventory.Text = "Maintain Inventory"
        Me.chkMaintainInventory.UseVisualStyleBackColor = True
        '
        'btnsavemapping
        '
        Me.btnsavemapping.Location = New System.Drawing.Point(138, 163)
        Me.btnsavemapping.Name = "btnsavemapping"
        Me.btnsavemapping.Size = New System.Drawing.Size(111, 29)
        Me.btnsavemapping.TabIndex = 5
        Me.btnsavemapping.Text = "Save"
        Me.btnsavemapping.UseVisualStyleBackColor = True
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 20)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(129, 35)
        Me.LabelDCS8.TabIndex = 0
        Me.LabelDCS8.Text = "Online Item Name"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DimGray
        Me.tlpitemmaping.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Edit Item mapping Details"
        '
        'txtStoreproduct
        '
        Me.txtStoreproduct.AllowDrop = True
        Me.txtStoreproduct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtStoreproduct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtStoreproduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStoreproduct.FocusBackColor = System.Drawing.Color.White
        Me.txtStoreproduct.FocusForeColor = System.Drawing.Color.Black
        Me.txtStoreproduct.FormattingEnabled = True
        Me.txtStoreproduct.Location = New System.Drawing.Point(138, 93)
        Me.txtStoreproduct.Name = "txtStoreproduct"
        Me.txtStoreproduct.Size = New System.Drawing.Size(208, 29)
        Me.txtStoreproduct.StrictItemSelect = False
        Me.txtStoreproduct.SuppressNavigation = False
        Me.txtStoreproduct.TabIndex = 7
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Size = New System.Drawing.Size(727, 450)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.AutoScroll = True
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 90.54794!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.452055!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtURI, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS2, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtAdminPanel, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS4, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtProductPanelURL, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS6, 0, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS10, 0, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS7, 0, 10)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS22, 0, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtcashbackurl, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Button1, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS16, 0, 11)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtLog, 0, 12)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 13
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 248.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(721, 442)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 2)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(646, 23)
        Me.LabelDCS1.TabIndex = 0
        Me.LabelDCS1.Text = "URL With Secret Keys"
        '
        'txtURI
        '
        Me.txtURI.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeVarchar
        Me.txtURI.DecimalPlaces = 0
        Me.txtURI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtURI.FocusBackColor = System.Drawing.Color.White
        Me.txtURI.FocusForeColor = System.Drawing.Color.Black
        Me.txtURI.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtURI.InlineText = Nothing
        Me.txtURI.IsNegativeAllowed = False
        Me.txtURI.Location = New System.Drawing.Point(3, 28)
        Me.txtURI.MaxLines = 0R
        Me.txtURI.MaxValue = 0R
        Me.txtURI.MinValue = 0R
        Me.txtURI.Multiline = True
        Me.txtURI.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtURI.Name = "txtURI"
        Me.txtURI.ShowSearchButton = False
        Me.txtURI.Size = New System.Drawing.Size(646, 61)
        Me.txtURI.SuppressNavigation = False
        Me.txtURI.TabIndex = 1
        Me.txtURI.Text = "https://www.shop.example/estoretest/wp-json/wc/v3/<REQUESTKEY>consumer_key=<CONSUMER_KEY>" & _
    "&consumer_secret=<CONSUMER_SECRET>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtURI.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 95)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(646, 23)
        Me.LabelDCS2.TabIndex = 2
        Me.LabelDCS2.Text = "Website URL"
        '
        'txtAdminPanel
        '
        Me.txtAdminPanel.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeVarchar
        Me.txtAdminPanel.DecimalPlaces = 0
        Me.txtAdminPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAdminPanel.FocusBackColor = System.Drawing.Color.White
        Me.txtAdminPanel.FocusForeColor = System.Drawing.Color.Black
        Me.txtAdminPanel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtAdminPanel.InlineText = Nothing
        Me.txtAdminPanel.IsNegativeAllowed = False
        Me.txtAdminPanel.Location = New System.Drawing.Point(3, 121)
        Me.txtAdminPanel.MaxLines = 0R
        Me.txtAdminPanel.MaxValue = 0R
        Me.txtAdminPanel.MinValue = 0R
        Me.txtAdminPanel.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAdminPanel.Name = "txtAdminPanel"
        Me.txtAdminPanel.ShowSearchButton = False
        Me.txtAdminPanel.Size = New System.Drawing.Size(646, 30)
        Me.txtAdminPanel.SuppressNavigation = False
        Me.txtAdminPanel.TabIndex = 3
        Me.txtAdminPanel.Text = "https://shop.example/estoretest"
        Me.txtAdminPanel.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 153)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(646, 21)
        Me.LabelDCS4.TabIndex = 2
        Me.LabelDCS4.Text = "Panel base URL"
        '
        'txtProductPanelURL
        '
        Me.txtProductPanelURL.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeVarchar
        Me.txtProductPanelURL.DecimalPlaces = 0
        Me.txtProductPanelURL.FocusBackColor = System.Drawing.Color.White
        Me.txtProductPanelURL.FocusForeColor = System.Drawing.Color.Black
        Me.txtProductPanelURL.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtProductPanelURL.InlineText = Nothing
        Me.txtProductPanelURL.IsNegativeAllowed = False
        Me.txtProductPanelURL.Location = New System.Drawing.Point(3, 177)
        Me.txtProductPanelURL.MaxLines = 0R
        Me.txtProductPanelURL.MaxValue = 0R
        Me.txtProductPanelURL.MinValue = 0R
        Me.txtProductPanelURL.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProductPanelURL.Name = "txtProductPanelURL"
        Me.txtProductPanelURL.ShowSearchButton = False
        Me.txtProductPanelURL.Size = New System.Drawing.Size(646, 30)
        Me.txtProductPanelURL.SuppressNavigation = False
        Me.txtProductPanelURL.TabIndex = 3
        Me.txtProductPanelURL.Text = "https://shop.example/estoretest/wp-admin<POSTCMD>"
        Me.txtProductPanelURL.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.BackColor = System.Drawing.Color.DimGray
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS6.ForeColor = System.Drawing.Color.White
        Me.LabelDCS6.Location = New System.Drawing.Point(3, 255)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(646, 29)
        Me.LabelDCS6.TabIndex = 2
        Me.LabelDCS6.Text = "Select Categories to Upload to online portal"
        '
        'TableLayoutPanelDCS10
        '
        Me.TableLayoutPanelDCS10.ColumnCount = 2
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.25076!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.74924!))
        Me.TableLayoutPanelDCS10.Controls.Add(Me.lstCategories, 0, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.TableLayoutPanelDCS3, 1, 1)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.TableLayoutPanelDCS4, 1, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.TableLayoutPanelDCS9, 1, 3)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.TableLayoutPanelDCS11, 1, 0)
        Me.TableLayoutPanelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS10.Location = New System.Drawing.Point(3, 287)
        Me.TableLayoutPanelDCS10.Name = "TableLayoutPanelDCS10"
        Me.TableLayoutPanelDCS10.RowCount = 4
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS10.Size = New System.Drawing.Size(646, 242)
        Me.TableLayoutPanelDCS10.TabIndex = 6
        '
        'lstCategories
        '
        Me.lstCategories.CheckOnClick = True
        Me.lstCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCategories.FocusBackColor = System.Drawing.Color.White
        Me.lstCategories.FocusForeColor = System.Drawing.Color.Black
        Me.lstCategories.FormattingEnabled = True
        Me.lstCategories.Location = New System.Drawing.Point(3, 3)
        Me.lstCategories.Name = "lstCategories"
        Me.TableLayoutPanelDCS10.SetRowSpan(Me.lstCategories, 4)
        Me.lstCategories.Size = New System.Drawing.Size(215, 236)
        Me.lstCategories.StrictItemSelect = False
        Me.lstCategories.TabIndex = 5
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 2
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.btnUploadAllCategories, 1, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(224, 66)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 1
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(419, 53)
        Me.TableLayoutPanelDCS3.TabIndex = 4
        '
        'btnUploadAllCategories
        '
        Me.btnUploadAllCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUploadAllCategories.Location = New System.Drawing.Point(212, 3)
        Me.btnUploadAllCategories.Name = "btnUploadAllCategories"
        Me.btnUploadAllCategories.Size = New System.Drawing.Size(204, 47)
        Me.btnUploadAllCategories.TabIndex = 0
        Me.btnUploadAllCategories.Text = "Upload All Categories to Web"
        Me.btnUploadAllCategories.UseVisualStyleBackColor = True
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(203, 53)
        Me.LabelDCS3.TabIndex = 1
        Me.LabelDCS3.Text = "Step 1) Upload All Categories to web for the initial time. [Only for initial time." & _
    " never do it repeatedly]"
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 2
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnUploadAllItems, 1, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(224, 125)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 1
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(419, 53)
        Me.TableLayoutPanelDCS4.TabIndex = 4
        '
        'btnUploadAllItems
        '
        Me.btnUploadAllItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUploadAllItems.Location = New System.Drawing.Point(212, 3)
        Me.btnUploadAllItems.Name = "btnUploadAllItems"
        Me.btnUploadAllItems.Size = New System.Drawing.Size(204, 47)
        Me.btnUploadAllItems.TabIndex = 0
        Me.btnUploadAllItems.Text = "Upload All Items to Web"
        Me.btnUploadAllItems.UseVisualStyleBackColor = True
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(203, 53)
        Me.LabelDCS5.TabIndex = 1
        Me.LabelDCS5.Text = "Step 2) Upload All items to web for the initial time. [Only for initial time. neve" & _
    "r do it repeatedly]"
        '
        'TableLayoutPanelDCS9
        '
        Me.TableLayoutPanelDCS9.ColumnCount = 2
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btnDownloadItems, 1, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.LabelDCS7, 0, 0)
        Me.TableLayoutPanelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS9.Location = New System.Drawing.Point(224, 184)
        Me.TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        Me.TableLayoutPanelDCS9.RowCount = 1
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanelDCS9.Size = New System.Drawing.Size(419, 55)
        Me.TableLayoutPanelDCS9.TabIndex = 4
        '
        'btnDownloadItems
        '
        Me.btnDownloadItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDownloadItems.Location = New System.Drawing.Point(212, 3)
        Me.btnDownloadItems.Name = "btnDownloadItems"
        Me.btnDownloadItems.Size = New System.Drawing.Size(204, 49)
        Me.btnDownloadItems.TabIndex = 0
        Me.btnDownloadItems.Text = "downloadItems From Web"
        Me.btnDownloadItems.UseVisualStyleBackColor = True
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(203, 55)
        Me.LabelDCS7.TabIndex = 1
        Me.LabelDCS7.Text = "Step 3) Download Items created in web ( it does not reflext in normal item master" & _
    ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TableLayoutPanelDCS11
        '
        Me.TableLayoutPanelDCS11.ColumnCount = 2
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.23529!))
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.76471!))
        Me.TableLayoutPanelDCS11.Controls.Add(Me.cmbPriceList, 1, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.LabelDCS11, 0, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.LabelDCS12, 0, 1)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.cmbpricelist2, 1, 1)
        Me.TableLayoutPanelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS11.Location = New System.Drawing.Point(224, 3)
        Me.TableLayoutPanelDCS11.Name = "TableLayoutPanelDCS11"
        Me.TableLayoutPanelDCS11.RowCount = 2
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS11.Size = New System.Drawing.Size(419, 57)
        Me.TableLayoutPanelDCS11.TabIndex = 6
        '
        'cmbPriceList
        '
        Me.cmbPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPriceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriceList.FocusBackColor = System.Drawing.Color.White
        Me.cmbPriceList.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPriceList.FormattingEnabled = True
        Me.cmbPriceList.Location = New System.Drawing.Point(235, 0)
        Me.cmbPriceList.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPriceList.Name = "cmbPriceList"
        Me.cmbPriceList.Size = New System.Drawing.Size(184, 29)
        Me.cmbPriceList.StrictItemSelect = False
        Me.cmbPriceList.SuppressNavigation = False
        Me.cmbPriceList.TabIndex = 8
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS11.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(229, 28)
        Me.LabelDCS11.TabIndex = 0
        Me.LabelDCS11.Text = "Regular Price(never be zero)"
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 28)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(229, 29)
        Me.LabelDCS12.TabIndex = 0
        Me.LabelDCS12.Text = "Sale Price (lesser than Regular price)"
        '
        'cmbpricelist2
        '
        Me.cmbpricelist2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbpricelist2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpricelist2.FocusBackColor = System.Drawing.Color.White
        Me.cmbpricelist2.FocusForeColor = System.Drawing.Color.Black
        Me.cmbpricelist2.FormattingEnabled = True
        Me.cmbpricelist2.Location = New System.Drawing.Point(235, 28)
        Me.cmbpricelist2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbpricelist2.Name = "cmbpricelist2"
        Me.cmbpricelist2.Size = New System.Drawing.Size(184, 29)
        Me.cmbpricelist2.StrictItemSelect = False
        Me.cmbpricelist2.SuppressNavigation = False
        Me.cmbpricelist2.TabIndex = 8
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 3
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS14, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.chkAutoSynchStock, 0, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.chkAutoSynchOrders, 0, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS15, 1, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS16, 1, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtStockTimeInterval, 2, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtOrderTimeInterval, 2, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS23, 0, 3)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cbocostCentre, 0, 4)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cboSalesVchtype, 1, 4)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS24, 1, 3)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(3, 535)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 5
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(646, 154)
        Me.TableLayoutPanelDCS7.TabIndex = 7
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.BackColor = System.Drawing.Color.DimGray
        Me.TableLayoutPanelDCS7.SetColumnSpan(Me.LabelDCS14, 3)
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS14.ForeColor = System.Drawing.Color.White
        Me.LabelDCS14.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(640, 30)
        Me.LabelDCS14.TabIndex = 0
        Me.LabelDCS14.Text = "Auto Synch Settings"
        '
        'chkAutoSynchStock
        '
        Me.chkAutoSynchStock.AutoSize = True
        Me.chkAutoSynchStock.Checked = True
        Me.chkAutoSynchStock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoSynchStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoSynchStock.Location = New System.Drawing.Point(3, 33)
        Me.chkAutoSynchStock.Name = "chkAutoSynchStock"
        Me.chkAutoSynchStock.Size = New System.Drawing.Size(209, 24)
        Me.chkAutoSynchStock.TabIndex = 1
        Me.chkAutoSynchStock.Text = "Enable Auto Synch of Stock"
        Me.chkAutoSynchStock.UseVisualStyleBackColor = True
        '
        'chkAutoSynchOrders
        '
        Me.chkAutoSynchOrders.AutoSize = True
        Me.chkAutoSynchOrders.Checked = True
        Me.chkAutoSynchOrders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoSynchOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoSynchOrders.Location = New System.Drawing.Point(3, 63)
        Me.chkAutoSynchOrders.Name = "chkAutoSynchOrders"
        Me.chkAutoSynchOrders.Size = New System.Drawing.Size(209, 24)
        Me.chkAutoSynchOrders.TabIndex = 1
        Me.chkAutoSynchOrders.Text = "Enable Auto Synch of Orders"
        Me.chkAutoSynchOrders.UseVisualStyleBackColor = True
        '
        'LabelDCS15
        '
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS15.Location = New System.Drawing.Point(218, 30)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(209, 30)
        Me.LabelDCS15.TabIndex = 0
        Me.LabelDCS15.Text = "Time Interval (Minutes)"
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS16.Location = New System.Drawing.Point(218, 60)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(209, 30)
        Me.LabelDCS16.TabIndex = 0
        Me.LabelDCS16.Text = "Time Interval (Minutes)"
        '
        'txtStockTimeInterval
        '
        Me.txtStockTimeInterval.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeInteger
        Me.txtStockTimeInterval.DecimalPlaces = 0
        Me.txtStockTimeInterval.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStockTimeInterval.FocusBackColor = System.Drawing.Color.White
        Me.txtStockTimeInterval.FocusForeColor = System.Drawing.Color.Black
        Me.txtStockTimeInterval.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtStockTimeInterval.InlineText = Nothing
        Me.txtStockTimeInterval.IsNegativeAllowed = False
        Me.txtStockTimeInterval.Location = New System.Drawing.Point(433, 33)
        Me.txtStockTimeInterval.MaxLines = 0R
        Me.txtStockTimeInterval.MaxValue = 60R
        Me.txtStockTimeInterval.MinValue = 0R
        Me.txtStockTimeInterval.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtStockTimeInterval.Name = "txtStockTimeInterval"
        Me.txtStockTimeInterval.ShowSearchButton = False
        Me.txtStockTimeInterval.Size = New System.Drawing.Size(210, 30)
        Me.txtStockTimeInterval.SuppressNavigation = False
        Me.txtStockTimeInterval.TabIndex = 2
        Me.txtStockTimeInterval.Text = "60"
        Me.txtStockTimeInterval.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'txtOrderTimeInterval
        '
        Me.txtOrderTimeInterval.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeInteger
        Me.txtOrderTimeInterval.DecimalPlaces = 0
        Me.txtOrderTimeInterval.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOrderTimeInterval.FocusBackColor = System.Drawing.Color.White
        Me.txtOrderTimeInterval.FocusForeColor = System.Drawing.Color.Black
        Me.txtOrderTimeInterval.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOrderTimeInterval.InlineText = Nothing
        Me.txtOrderTimeInterval.IsNegativeAllowed = False
        Me.txtOrderTimeInterval.Location = New System.Drawing.Point(433, 63)
        Me.txtOrderTimeInterval.MaxLines = 0R
        Me.txtOrderTimeInterval.MaxValue = 60R
        Me.txtOrderTimeInterval.MinValue = 0R
        Me.txtOrderTimeInterval.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrderTimeInterval.Name = "txtOrderTimeInterval"
        Me.txtOrderTimeInterval.ShowSearchButton = False
        Me.txtOrderTimeInterval.Size = New System.Drawing.Size(210, 30)
        Me.txtOrderTimeInterval.SuppressNavigation = False
        Me.txtOrderTimeInterval.TabIndex = 2
        Me.txtOrderTimeInterval.Text = "10"
        Me.txtOrderTimeInterval.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'LabelDCS23
        '
        Me.LabelDCS23.AutoSize = True
        Me.LabelDCS23.DisableRightButtonSwap = False
        Me.LabelDCS23.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS23.Location = New System.Drawing.Point(3, 92)
        Me.LabelDCS23.Name = "LabelDCS23"
        Me.LabelDCS23.SecondaryText = Nothing
        Me.LabelDCS23.Size = New System.Drawing.Size(209, 23)
        Me.LabelDCS23.TabIndex = 3
        Me.LabelDCS23.Text = "Cost Centre For Stock"
        '
        'cbocostCentre
        '
        Me.cbocostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbocostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cbocostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cbocostCentre.FormattingEnabled = True
        Me.cbocostCentre.Location = New System.Drawing.Point(3, 118)
        Me.cbocostCentre.Name = "cbocostCentre"
        Me.cbocostCentre.Size = New System.Drawing.Size(209, 29)
        Me.cbocostCentre.StrictItemSelect = False
        Me.cbocostCentre.SuppressNavigation = False
        Me.cbocostCentre.TabIndex = 4
        '
        'cboSalesVchtype
        '
        Me.cboSalesVchtype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSalesVchtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalesVchtype.FocusBackColor = System.Drawing.Color.White
        Me.cboSalesVchtype.FocusForeColor = System.Drawing.Color.Black
        Me.cboSalesVchtype.FormattingEnabled = True
        Me.cboSalesVchtype.Location = New System.Drawing.Point(218, 118)
        Me.cboSalesVchtype.Name = "cboSalesVchtype"
        Me.cboSalesVchtype.Size = New System.Drawing.Size(209, 29)
        Me.cboSalesVchtype.StrictItemSelect = False
        Me.cboSalesVchtype.SuppressNavigation = False
        Me.cboSalesVchtype.TabIndex = 4
        '
        'LabelDCS24
        '
        Me.LabelDCS24.AutoSize = True
        Me.LabelDCS24.DisableRightButtonSwap = False
        Me.LabelDCS24.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS24.Location = New System.Drawing.Point(218, 90)
        Me.LabelDCS24.Name = "LabelDCS24"
        Me.LabelDCS24.SecondaryText = Nothing
        Me.LabelDCS24.Size = New System.Drawing.Size(209, 25)
        Me.LabelDCS24.TabIndex = 3
        Me.LabelDCS24.Text = "Sales Voucher Type for online"
        '
        'LabelDCS22
        '
        Me.LabelDCS22.AutoSize = True
        Me.LabelDCS22.DisableRightButtonSwap = False
        Me.LabelDCS22.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS22.Location = New System.Drawing.Point(3, 204)
        Me.LabelDCS22.Name = "LabelDCS22"
        Me.LabelDCS22.SecondaryText = Nothing
        Me.LabelDCS22.Size = New System.Drawing.Size(646, 20)
        Me.LabelDCS22.TabIndex = 2
        Me.LabelDCS22.Text = "CashBack URL"
        '
        'txtcashbackurl
        '
        Me.txtcashbackurl.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TypeVarchar
        Me.txtcashbackurl.DecimalPlaces = 0
        Me.txtcashbackurl.FocusBackColor = System.Drawing.Color.White
        Me.txtcashbackurl.FocusForeColor = System.Drawing.Color.Black
        Me.txtcashbackurl.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtcashbackurl.InlineText = Nothing
        Me.txtcashbackurl.IsNegativeAllowed = False
        Me.txtcashbackurl.Location = New System.Drawing.Point(3, 227)
        Me.txtcashbackurl.MaxLines = 0R
        Me.txtcashbackurl.MaxValue = 0R
        Me.txtcashbackurl.MinValue = 0R
        Me.txtcashbackurl.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtcashbackurl.Name = "txtcashbackurl"
        Me.txtcashbackurl.ShowSearchButton = False
        Me.txtcashbackurl.Size = New System.Drawing.Size(646, 30)
        Me.txtcashbackurl.SuppressNavigation = False
        Me.txtcashbackurl.TabIndex = 3
        Me.txtcashbackurl.Text = "https://shop.example/estoretest/wp-admin"
        Me.txtcashbackurl.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TypeNormal
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(655, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 19)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Delete all"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TableLayoutPanelDCS16
        '
        Me.TableLayoutPanelDCS16.ColumnCount = 2
        Me.TableLayoutPanelDCS16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS16.Controls.Add(Me.LinkLabel2, 0, 0)
        Me.TableLayoutPanelDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS16.Location = New System.Drawing.Point(3, 695)
        Me.TableLayoutPanelDCS16.Name = "TableLayoutPanelDCS16"
        Me.TableLayoutPanelDCS16.RowCount = 2
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 68.18182!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.81818!))
        Me.TableLayoutPanelDCS16.Size = New System.Drawing.Size(646, 44)
        Me.TableLayoutPanelDCS16.TabIndex = 10
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(3, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(317, 30)
        Me.LinkLabel2.TabIndex = 0
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Reset To demo Mode ( Delete all current settings and move to demo mode)"
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Location = New System.Drawing.Point(3, 745)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(646, 194)
        Me.txtLog.TabIndex = 11
        Me.txtLog.Visible = False
        '
        'lblError
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblError, 2)
        Me.lblError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblError.Location = New System.Drawing.Point(3, 555)
        Me.lblError.Multiline = True
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(927, 30)
        Me.lblError.TabIndex = 3
        Me.lblError.Text = "Sales Vouchertype for Online"
        '
        'TableLayoutPanelDCS17
        '
        Me.TableLayoutPanelDCS17.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelDCS17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanelDCS17.ColumnCount = 4
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS17, 2)
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 330.0!))
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 328.0!))
        Me.TableLayoutPanelDCS17.Controls.Add(Me.TableLayoutPanelDCS19, 3, 0)
        Me.TableLayoutPanelDCS17.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanelDCS17.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS17.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS17.Name = "TableLayoutPanelDCS17"
        Me.TableLayoutPanelDCS17.RowCount = 1
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS17.Size = New System.Drawing.Size(927, 54)
        Me.TableLayoutPanelDCS17.TabIndex = 5
        '
        'TableLayoutPanelDCS19
        '
        Me.TableLayoutPanelDCS19.ColumnCount = 1
        Me.TableLayoutPanelDCS19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS19.Controls.Add(Me.lnkWebsite, 0, 0)
        Me.TableLayoutPanelDCS19.Controls.Add(Me.lnkAdminPanel, 0, 1)
        Me.TableLayoutPanelDCS19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS19.Location = New System.Drawing.Point(602, 3)
        Me.TableLayoutPanelDCS19.Name = "TableLayoutPanelDCS19"
        Me.TableLayoutPanelDCS19.RowCount = 2
        Me.TableLayoutPanelDCS19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS19.Size = New System.Drawing.Size(322, 48)
        Me.TableLayoutPanelDCS19.TabIndex = 6
        '
        'lnkWebsite
        '
        Me.lnkWebsite.AutoSize = True
        Me.lnkWebsite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnkWebsite.Location = New System.Drawing.Point(3, 0)
        Me.lnkWebsite.Name = "lnkWebsite"
        Me.lnkWebsite.Size = New System.Drawing.Size(316, 24)
        Me.lnkWebsite.TabIndex = 0
        Me.lnkWebsite.TabStop = True
        Me.lnkWebsite.Text = "www.estore.com"
        '
        'lnkAdminPanel
        '
        Me.lnkAdminPanel.AutoSize = True
        Me.lnkAdminPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnkAdminPanel.Location = New System.Drawing.Point(3, 24)
        Me.lnkAdminPanel.Name = "lnkAdminPanel"
        Me.lnkAdminPanel.Size = New System.Drawing.Size(316, 24)
        Me.lnkAdminPanel.TabIndex = 1
        Me.lnkAdminPanel.TabStop = True
        Me.lnkAdminPanel.Text = "LinkLabel3"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(324, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(424, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 54)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Demo Version"
        '
        'panelWeb
        '
        Me.panelWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelWeb.Controls.Add(Me.TableLayoutPanelDCS18)
        Me.panelWeb.Location = New System.Drawing.Point(143, 126)
        Me.panelWeb.Name = "panelWeb"
        Me.panelWeb.Size = New System.Drawing.Size(765, 360)
        Me.panelWeb.TabIndex = 1
        '
        'TableLayoutPanelDCS18
        '
        Me.TableLayoutPanelDCS18.ColumnCount = 2
        Me.TableLayoutPanelDCS18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanelDCS18.Controls.Add(Me.wbForWebview, 0, 1)
        Me.TableLayoutPanelDCS18.Controls.Add(Me.lblWebHeader, 0, 0)
        Me.TableLayoutPanelDCS18.Controls.Add(Me.Button9, 1, 0)
        Me.TableLayoutPanelDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS18.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS18.Name = "TableLayoutPanelDCS18"
        Me.TableLayoutPanelDCS18.RowCount = 2
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS18.Size = New System.Drawing.Size(763, 358)
        Me.TableLayoutPanelDCS18.TabIndex = 0
        '
        'wbForWebview
        '
        Me.TableLayoutPanelDCS18.SetColumnSpan(Me.wbForWebview, 2)
        Me.wbForWebview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbForWebview.Location = New System.Drawing.Point(3, 33)
        Me.wbForWebview.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbForWebview.Name = "wbForWebview"
        Me.wbForWebview.ScriptErrorsSuppressed = True
        Me.wbForWebview.Size = New System.Drawing.Size(757, 322)
        Me.wbForWebview.TabIndex = 2
        Me.wbForWebview.Url = New System.Uri("", System.UriKind.Relative)
        '
        'lblWebHeader
        '
        Me.lblWebHeader.AutoSize = True
        Me.lblWebHeader.BackColor = System.Drawing.Color.DimGray
        Me.lblWebHeader.DisableRightButtonSwap = False
        Me.lblWebHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWebHeader.ForeColor = System.Drawing.Color.White
        Me.lblWebHeader.Location = New System.Drawing.Point(3, 0)
        Me.lblWebHeader.Name = "lblWebHeader"
        Me.lblWebHeader.SecondaryText = Nothing
        Me.lblWebHeader.Size = New System.Drawing.Size(718, 30)
        Me.lblWebHeader.TabIndex = 0
        Me.lblWebHeader.Text = "View Order"
        '
        'Button9
        '
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(727, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(33, 24)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "X"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'TimerOrder
        '
        Me.TimerOrder.Enabled = True
        Me.TimerOrder.Interval = 60000
        '
        'Timerstock
        '
        Me.Timerstock.Enabled = True
        Me.Timerstock.Interval = 120000
        '
        'frmOnlineIntegration2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(933, 588)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Controls.Add(Me.panelWeb)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmOnlineIntegration2"
        Me.Text = "e-store - valnorio erp"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanelDCS13.ResumeLayout(False)
        Me.tlpOrdersHeading.ResumeLayout(False)
        Me.tlpOrdersHeading.PerformLayout()
        Me.TableLayoutPanelDCS15.ResumeLayout(False)
        Me.TableLayoutPanelDCS15.PerformLayout()
        CType(Me.dgvPendingOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpProcessedOrders.ResumeLayout(False)
        Me.tlpProcessedOrders.PerformLayout()
        CType(Me.dgvprocessedOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvcancelledOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        CType(Me.dgvParentItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS12.ResumeLayout(False)
        Me.tlpItemDetMain.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.PerformLayout()
        CType(Me.dgvvariations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpitemmaping.ResumeLayout(False)
        Me.tlpitemmaping.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.TableLayoutPanelDCS10.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        Me.TableLayoutPanelDCS9.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.PerformLayout()
        Me.TableLayoutPanelDCS11.ResumeLayout(False)
        Me.TableLayoutPanelDCS11.PerformLayout()
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        Me.TableLayoutPanelDCS16.ResumeLayout(False)
        Me.TableLayoutPanelDCS16.PerformLayout()
        Me.TableLayoutPanelDCS17.ResumeLayout(False)
        Me.TableLayoutPanelDCS17.PerformLayout()
        Me.TableLayoutPanelDCS19.ResumeLayout(False)
        Me.TableLayoutPanelDCS19.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelWeb.ResumeLayout(False)
        Me.TableLayoutPanelDCS18.ResumeLayout(False)
        Me.TableLayoutPanelDCS18.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
