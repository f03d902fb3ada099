Partial Class frmDashBoard
    Inherits System.Windows.Forms.Form

#Region "   Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDashBoard))
        Dim ChartArea52 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend52 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series52 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title52 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea49 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend49 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series49 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title49 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea21 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend21 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series21 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title21 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title6 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.Windowframe = New DCSCustomControls.TableLayoutPanelDCS()
        Me.panelFrame = New DCSCustomControls.TableLayoutPanelDCS()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.WindowClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.mecaption = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbluserName = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS15 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblactivePage = New System.Windows.Forms.Label()
        Me.lbldatePeriod = New DCSCustomControls.LabelDCS()
        Me.picMelvoVan = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tbDataDisplay = New TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl()
        Me.tabSalesPurchase = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabStatistics = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgvtransStat = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelDCS14 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chartSales = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabDisplay = New System.Windows.Forms.TabPage()
        Me.tlpGenDisplayOuter = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvDisplay = New System.Windows.Forms.DataGridView()
        Me.lblDisplayHeading = New System.Windows.Forms.Label()
        Me.tlpGenDisplayMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tabDisplayTotaling = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblFooter1 = New DCSCustomControls.LabelDCS()
        Me.lblFooter3 = New DCSCustomControls.LabelDCS()
        Me.lblFooter4 = New DCSCustomControls.LabelDCS()
        Me.lblFooter2 = New DCSCustomControls.LabelDCS()
        Me.txtFooter4 = New DCSCustomControls.LabelDCS()
        Me.txtFooter3 = New DCSCustomControls.LabelDCS()
        Me.txtFooter2 = New DCSCustomControls.LabelDCS()
        Me.txtFooter1 = New DCSCustomControls.LabelDCS()
        Me.chartDisplay = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabAnalyseMe = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS17 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblAnalysisheading = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS16 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvDroppedCustomers = New System.Windows.Forms.DataGridView()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.dgvTopCustomers = New System.Windows.Forms.DataGridView()
        Me.lblTopCustomers = New DCSCustomControls.LabelDCS()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.dgvthisYearSalesVsLastYear = New System.Windows.Forms.DataGridView()
        Me.chartSales30Days = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblTodaysSales = New DCSCustomControls.LabelDCS()
        Me.chartRepeatcustomer = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblrepeatCustomers = New DCSCustomControls.LabelDCS()
        Me.LBLnEWcUSTOMER = New DCSCustomControls.LabelDCS()
        Me.ChartnewCustomers = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabStockRequests = New System.Windows.Forms.TabPage()
        Me.TabAuthorisation = New System.Windows.Forms.TabPage()
        Me.tabItemExpiry = New System.Windows.Forms.TabPage()
        Me.dgvExpiryItems = New System.Windows.Forms.DataGridView()
        Me.TbVisitedSuppliers = New System.Windows.Forms.TabPage()
        Me.dgvVisitedSuppliers = New System.Windows.Forms.DataGridView()
        Me.tabSalesVsPurchase = New System.Windows.Forms.TabPage()
        Me.grSalesVsPurchase = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tlpTopBoxes = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSuppliers = New System.Windows.Forms.Label()
        Me.lblPyable = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtCustomers = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtBankBalance = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtCashBalance = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.tlpUserZone = New DCSCustomControls.TableLayoutPanelDCS()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbldate = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.tlpUnclearedBalance = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS26 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtUnclearedReceivable = New System.Windows.Forms.Label()
        Me.txtUnclearedPayable = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tllpTodaysInflow = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelDCS12 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtCashOpBalance = New System.Windows.Forms.Label()
        Me.txtProfitAmount = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSaleValue = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS13 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtCashClosingBalance = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtCashInflow = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCashOutflow = New System.Windows.Forms.Label()
        Me.tlpLeftButton = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS24 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSalesVsPurchase = New System.Windows.Forms.Button()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS19 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSupplierVisited = New System.Windows.Forms.Button()
        Me.lblSuppliervisted = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS20 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnFastDeadItems = New System.Windows.Forms.Button()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS18 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS11 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnComparisons = New System.Windows.Forms.Button()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS10 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnAnalyze = New System.Windows.Forms.Button()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BtnBillsonHold = New System.Windows.Forms.Button()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnStockRequests = New System.Windows.Forms.Button()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnOrders = New System.Windows.Forms.Button()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnCheques = New System.Windows.Forms.Button()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.ButStatistics = New System.Windows.Forms.Button()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnHome = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS25 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnCustomerAnalysis = New System.Windows.Forms.Button()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS21 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSupplierAnalysis = New System.Windows.Forms.Button()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS23 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnItemExpired = New System.Windows.Forms.Button()
        Me.lblItemexpired = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS22 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnHighValueDebts = New System.Windows.Forms.Button()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.Windowframe.SuspendLayout()
        Me.panelFrame.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanelDCS15.SuspendLayout()
        CType(Me.picMelvoVan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.tbDataDisplay.SuspendLayout()
        Me.tabSalesPurchase.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStatistics.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        CType(Me.dgvtransStat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanelDCS14.SuspendLayout()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        CType(Me.chartSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDisplay.SuspendLayout()
        Me.tlpGenDisplayOuter.SuspendLayout()
        CType(Me.dgvDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpGenDisplayMain.SuspendLayout()
        Me.tabDisplayTotaling.SuspendLayout()
        CType(Me.chartDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnalyseMe.SuspendLayout()
        Me.TableLayoutPanelDCS17.SuspendLayout()
        Me.TableLayoutPanelDCS16.SuspendLayout()
        CType(Me.dgvDroppedCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTopCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvthisYearSalesVsLastYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartSales30Days, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartRepeatcustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartnewCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabItemExpiry.SuspendLayout()
        CType(Me.dgvExpiryItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbVisitedSuppliers.SuspendLayout()
        CType(Me.dgvVisitedSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSalesVsPurchase.SuspendLayout()
        CType(Me.grSalesVsPurchase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpTopBoxes.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpUserZone.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpUnclearedBalance.SuspendLayout()
        Me.TableLayoutPanelDCS26.SuspendLayout()
        Me.tllpTodaysInflow.SuspendLayout()
        Me.TableLayoutPanelDCS12.SuspendLayout()
        Me.TableLayoutPanelDCS13.SuspendLayout()
        Me.tlpLeftButton.SuspendLayout()
        Me.TableLayoutPanelDCS24.SuspendLayout()
        Me.TableLayoutPanelDCS19.SuspendLayout()
        Me.TableLayoutPanelDCS20.SuspendLayout()
        Me.TableLayoutPanelDCS18.SuspendLayout()
        Me.TableLayoutPanelDCS11.SuspendLayout()
        Me.TableLayoutPanelDCS10.SuspendLayout()
        Me.TableLayoutPanelDCS9.SuspendLayout()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.TableLayoutPanelDCS25.SuspendLayout()
        Me.TableLayoutPanelDCS21.SuspendLayout()
        Me.TableLayoutPanelDCS23.SuspendLayout()
        Me.TableLayoutPanelDCS22.SuspendLayout()
        Me.SuspendLayout()
        '
        'Windowframe
        '
        Me.Windowframe.AutoSize = True
        Me.Windowframe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Windowframe.BackColor = System.Drawing.Color.Transparent
        Me.Windowframe.ColumnCount = 3
        Me.Windowframe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.Windowframe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Windowframe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.Windowframe.Controls.Add(Me.panelFrame, 1, 0)
        Me.Windowframe.Controls.Add(Me.TableLayoutPanelDCS1, 1, 1)
        Me.Windowframe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Windowframe.Location = New System.Drawing.Point(0, 0)
        Me.Windowframe.Name = "Windowframe"
        Me.Windowframe.RowCount = 3
        Me.Windowframe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Windowframe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Windowframe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.Windowframe.Size = New System.Drawing.Size(1076, 735)
        Me.Windowframe.TabIndex = 13
        '
        'panelFrame
        '
        Me.panelFrame.BackColor = System.Drawing.Color.Transparent
        Me.panelFrame.ColumnCount = 8
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 168.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 176.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.panelFrame.Controls.Add(Me.PictureBox6, 4, 0)
        Me.panelFrame.Controls.Add(Me.WindowClose, 7, 0)
        Me.panelFrame.Controls.Add(Me.btnSearch, 6, 0)
        Me.panelFrame.Controls.Add(Me.mecaption, 3, 0)
        Me.panelFrame.Controls.Add(Me.PictureBox1, 0, 0)
        Me.panelFrame.Controls.Add(Me.FlowLayoutPanel2, 1, 0)
        Me.panelFrame.Controls.Add(Me.TableLayoutPanelDCS15, 2, 0)
        Me.panelFrame.Controls.Add(Me.picMelvoVan, 5, 0)
        Me.panelFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFrame.Location = New System.Drawing.Point(5, 0)
        Me.panelFrame.Margin = New System.Windows.Forms.Padding(0)
        Me.panelFrame.Name = "panelFrame"
        Me.panelFrame.RowCount = 1
        Me.panelFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.Size = New System.Drawing.Size(1066, 52)
        Me.panelFrame.TabIndex = 2
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(623, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(170, 46)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 12
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'WindowClose
        '
        Me.WindowClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowClose.FlatAppearance.BorderSize = 0
        Me.WindowClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WindowClose.Image = CType(resources.GetObject("WindowClose.Image"), System.Drawing.Image)
        Me.WindowClose.Location = New System.Drawing.Point(1025, 3)
        Me.WindowClose.Name = "WindowClose"
        Me.WindowClose.Size = New System.Drawing.Size(38, 46)
        Me.WindowClose.TabIndex = 1
        Me.WindowClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.refresh45
        Me.btnSearch.Location = New System.Drawing.Point(969, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(44, 46)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnSearch.Visible = False
        '
        'mecaption
        '
        Me.mecaption.AutoSize = True
        Me.mecaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mecaption.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mecaption.Location = New System.Drawing.Point(463, 10)
        Me.mecaption.Margin = New System.Windows.Forms.Padding(10)
        Me.mecaption.Name = "mecaption"
        Me.mecaption.Size = New System.Drawing.Size(147, 32)
        Me.mecaption.TabIndex = 2
        Me.mecaption.Text = "Dash Board"
        Me.mecaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.ErrorImage = My.Resources.Resources.party21
        Me.PictureBox1.Image = My.Resources.Resources.man
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(74, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbluserName)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(83, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(199, 46)
        Me.FlowLayoutPanel2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(15, 20, 15, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "11: 30 AM"
        '
        'lbluserName
        '
        Me.lbluserName.AutoSize = True
        Me.lbluserName.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluserName.Location = New System.Drawing.Point(109, 20)
        Me.lbluserName.Margin = New System.Windows.Forms.Padding(15, 20, 15, 20)
        Me.lbluserName.Name = "lbluserName"
        Me.lbluserName.Size = New System.Drawing.Size(75, 17)
        Me.lbluserName.TabIndex = 0
        Me.lbluserName.Text = "User Name"
        '
        'TableLayoutPanelDCS15
        '
        Me.TableLayoutPanelDCS15.ColumnCount = 1
        Me.TableLayoutPanelDCS15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS15.Controls.Add(Me.lblactivePage, 0, 0)
        Me.TableLayoutPanelDCS15.Controls.Add(Me.lbldatePeriod, 0, 1)
        Me.TableLayoutPanelDCS15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS15.Location = New System.Drawing.Point(285, 0)
        Me.TableLayoutPanelDCS15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelDCS15.Name = "TableLayoutPanelDCS15"
        Me.TableLayoutPanelDCS15.RowCount = 2
        Me.TableLayoutPanelDCS15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.69231!))
        Me.TableLayoutPanelDCS15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.30769!))
        Me.TableLayoutPanelDCS15.Size = New System.Drawing.Size(168, 52)
        Me.TableLayoutPanelDCS15.TabIndex = 9
        '
        'lblactivePage
        '
        Me.lblactivePage.AutoSize = True
        Me.lblactivePage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblactivePage.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblactivePage.Location = New System.Drawing.Point(5, 5)
        Me.lblactivePage.Margin = New System.Windows.Forms.Padding(5)
        Me.lblactivePage.Name = "lblactivePage"
        Me.lblactivePage.Size = New System.Drawing.Size(158, 20)
        Me.lblactivePage.TabIndex = 2
        Me.lblactivePage.Text = "Home"
        Me.lblactivePage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldatePeriod
        '
        Me.lbldatePeriod.AutoSize = True
        Me.lbldatePeriod.BackColor = System.Drawing.Color.Black
        Me.lbldatePeriod.DisableRightButtonSwap = False
        Me.lbldatePeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbldatePeriod.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lbldatePeriod.Location = New System.Drawing.Point(0, 30)
        Me.lbldatePeriod.Margin = New System.Windows.Forms.Padding(0)
        Me.lbldatePeriod.Name = "lbldatePeriod"
        Me.lbldatePeriod.SecondaryText = Nothing
        Me.lbldatePeriod.Size = New System.Drawing.Size(168, 22)
        Me.lbldatePeriod.TabIndex = 3
        '
        'picMelvoVan
        '
        Me.picMelvoVan.Image = My.Resources.Resources.Order1
        Me.picMelvoVan.Location = New System.Drawing.Point(799, 3)
        Me.picMelvoVan.Name = "picMelvoVan"
        Me.picMelvoVan.Size = New System.Drawing.Size(164, 46)
        Me.picMelvoVan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMelvoVan.TabIndex = 13
        Me.picMelvoVan.TabStop = False
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.AutoSize = True
        Me.TableLayoutPanelDCS1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS1.ColumnCount = 3
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 243.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 231.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tbDataDisplay, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tlpTopBoxes, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tlpUserZone, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tlpLeftButton, 0, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(8, 55)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 2
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.08911!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 83.91089!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(1060, 672)
        Me.TableLayoutPanelDCS1.TabIndex = 3
        '
        'tbDataDisplay
        '
        Me.tbDataDisplay.Controls.Add(Me.tabSalesPurchase)
        Me.tbDataDisplay.Controls.Add(Me.tabStatistics)
        Me.tbDataDisplay.Controls.Add(Me.tabDisplay)
        Me.tbDataDisplay.Controls.Add(Me.tabAnalyseMe)
        Me.tbDataDisplay.Controls.Add(Me.tabStockRequests)
        Me.tbDataDisplay.Controls.Add(Me.TabAuthorisation)
        Me.tbDataDisplay.Controls.Add(Me.tabItemExpiry)
        Me.tbDataDisplay.Controls.Add(Me.TbVisitedSuppliers)
        Me.tbDataDisplay.Controls.Add(Me.tabSalesVsPurchase)
        Me.tbDataDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbDataDisplay.Location = New System.Drawing.Point(246, 111)
        Me.tbDataDisplay.Multiline = True
        Me.tbDataDisplay.Name = "tbDataDisplay"
        Me.tbDataDisplay.SelectedIndex = 0
        Me.tbDataDisplay.Size = New System.Drawing.Size(580, 558)
        Me.tbDataDisplay.TabIndex = 11
        '
        'tabSalesPurchase
        '
        Me.tabSalesPurchase.Controls.Add(Me.TableLayoutPanel7)
        Me.tabSalesPurchase.Location = New System.Drawing.Point(4, 41)
        Me.tabSalesPurchase.Name = "tabSalesPurchase"
        Me.tabSalesPurchase.Size = New System.Drawing.Size(572, 513)
        Me.tabSalesPurchase.TabIndex = 2
        Me.tabSalesPurchase.Text = "Sales/Purchases"
        Me.tabSalesPurchase.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.94737!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.05263!))
        Me.TableLayoutPanel7.Controls.Add(Me.Chart4, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Chart3, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Chart2, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Chart1, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(572, 513)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'Chart4
        '
        ChartArea52.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea52)
        Me.Chart4.Dock = System.Windows.Forms.DockStyle.Fill
        Legend52.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend52)
        Me.Chart4.Location = New System.Drawing.Point(4, 260)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Series52.ChartArea = "ChartArea1"
        Series52.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series52.Legend = "Legend1"
        Series52.Name = "Series1"
        Me.Chart4.Series.Add(Series52)
        Me.Chart4.Size = New System.Drawing.Size(272, 249)
        Me.Chart4.TabIndex = 4
        Me.Chart4.Text = "Chart4"
        Title52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title52.Name = "Title1"
        Title52.Text = "Sales Chart"
        Me.Chart4.Titles.Add(Title52)
        '
        'Chart3
        '
        ChartArea49.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea49)
        Me.Chart3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend49.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend49)
        Me.Chart3.Location = New System.Drawing.Point(283, 260)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series49.ChartArea = "ChartArea1"
        Series49.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series49.Legend = "Legend1"
        Series49.Name = "Series1"
        Series49.YValuesPerPoint = 2
        Me.Chart3.Series.Add(Series49)
        Me.Chart3.Size = New System.Drawing.Size(285, 249)
        Me.Chart3.TabIndex = 3
        Me.Chart3.Text = "Chart3"
        Title49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title49.Name = "Title1"
        Title49.Text = "Sales Chart"
        Me.Chart3.Titles.Add(Title49)
        '
        'Chart2
        '
        ChartArea21.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea21)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend21.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend21)
        Me.Chart2.Location = New System.Drawing.Point(4, 4)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series21.ChartArea = "ChartArea1"
        Series21.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn100
        Series21.Legend = "Legend1"
        Series21.Name = "Series1"
        Series21.YValuesPerPoint = 2
        Me.Chart2.Series.Add(Series21)
        Me.Chart2.Size = New System.Drawing.Size(272, 249)
        Me.Chart2.TabIndex = 2
        Me.Chart2.Text = "Chart2"
        Title21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title21.Name = "Title1"
        Title21.Text = "Sales Chart"
        Me.Chart2.Titles.Add(Title21)
        '
        'Chart1
        '
        ChartArea6.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea6)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend6.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend6)
        Me.Chart1.Location = New System.Drawing.Point(283, 4)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series6.Legend = "Legend1"
        Series6.Name = "Series1"
        Me.Chart1.Series.Add(Series6)
        Me.Chart1.Size = New System.Drawing.Size(285, 249)
        Me.Chart1.TabIndex = 1
        Me.Chart1.Text = "Chart1"
        Title6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title6.Name = "Title1"
        Title6.Text = "Sales Chart"
        Me.Chart1.Titles.Add(Title6)
        '
        'tabStatistics
        '
        Me.tabStatistics.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.tabStatistics.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.tabStatistics.Location = New System.Drawing.Point(4, 41)
        Me.tabStatistics.Name = "tabStatistics"
        Me.tabStatistics.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStatistics.Size = New System.Drawing.Size(572, 513)
        Me.tabStatistics.TabIndex = 0
        Me.tabStatistics.Text = "Statistics"
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 3
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 231.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.dgvtransStat, 1, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TableLayoutPanel1, 2, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.chartSales, 1, 2)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 3
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 223.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(566, 507)
        Me.TableLayoutPanelDCS3.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 5)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(310, 43)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Transaction Statistics"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvtransStat
        '
        Me.dgvtransStat.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvtransStat.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvtransStat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvtransStat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvtransStat.ColumnHeadersVisible = False
        Me.dgvtransStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvtransStat.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvtransStat.Location = New System.Drawing.Point(15, 53)
        Me.dgvtransStat.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvtransStat.MultiSelect = False
        Me.dgvtransStat.Name = "dgvtransStat"
        Me.dgvtransStat.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvtransStat.Size = New System.Drawing.Size(320, 223)
        Me.dgvtransStat.TabIndex = 54
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.30973!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.69027!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanelDCS14, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanelDCS8, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(338, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanelDCS3.SetRowSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(225, 270)
        Me.TableLayoutPanel1.TabIndex = 56
        '
        'TableLayoutPanelDCS14
        '
        Me.TableLayoutPanelDCS14.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanelDCS14, 2)
        Me.TableLayoutPanelDCS14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS14.Controls.Add(Me.Label31, 0, 1)
        Me.TableLayoutPanelDCS14.Controls.Add(Me.Label33, 0, 0)
        Me.TableLayoutPanelDCS14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS14.Location = New System.Drawing.Point(3, 214)
        Me.TableLayoutPanelDCS14.Name = "TableLayoutPanelDCS14"
        Me.TableLayoutPanelDCS14.RowCount = 2
        Me.TableLayoutPanelDCS14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.0566!))
        Me.TableLayoutPanelDCS14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.9434!))
        Me.TableLayoutPanelDCS14.Size = New System.Drawing.Size(219, 53)
        Me.TableLayoutPanelDCS14.TabIndex = 15
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.TableLayoutPanelDCS14.SetColumnSpan(Me.Label31, 2)
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 30)
        Me.Label31.Margin = New System.Windows.Forms.Padding(5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(209, 18)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "0000"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.TableLayoutPanelDCS14.SetColumnSpan(Me.Label33, 2)
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 3)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(213, 19)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Opening Cash Balance"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(129, 190)
        Me.Label25.Margin = New System.Windows.Forms.Padding(5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 16)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "0000"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(129, 164)
        Me.Label24.Margin = New System.Windows.Forms.Padding(5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 16)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "0000"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 84)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 20)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "(-)Returns"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(129, 60)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "0000"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 58)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Sales"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region

End Class
