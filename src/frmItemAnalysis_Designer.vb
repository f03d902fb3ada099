Partial Class frmItemAnalysis
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim VerticalLineAnnotation1 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation4 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim VerticalLineAnnotation2 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea8 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend8 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim VerticalLineAnnotation5 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation3 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation6 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.Label2 = New DCSCustomControls.LabelDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.dtpToDate = New DCSCustomControls.DateTimePickerDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.cboVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.DGVItemanalysis = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.dtpFromDate = New DCSCustomControls.DateTimePickerDCS()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpStockHistory = New System.Windows.Forms.TabPage()
        Me.dgvStockDetails = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tbpSupplier = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Graph3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tbpProfit = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Graph4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tbpItemMovemnt = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Graph5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tbpItemCostValue = New System.Windows.Forms.TabPage()
        Me.dvgCostValue = New System.Windows.Forms.DataGridView()
        Me.tbpStockQtyReport = New System.Windows.Forms.TabPage()
        Me.dgvStockQtyReport = New System.Windows.Forms.DataGridView()
        Me.tbpBatchCodeHistory = New System.Windows.Forms.TabPage()
        Me.dgvBatchCodeHistory = New System.Windows.Forms.DataGridView()
        Me.tbpSaleandPurchase = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Graph2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Graph1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tbpItemCustomerList = New System.Windows.Forms.TabPage()
        Me.dgvItemCustomerList = New System.Windows.Forms.DataGridView()
        Me.cboBatch = New DCSCustomControls.ComboBoxDCS()
        Me.lblCostcentre = New DCSCustomControls.LabelDCS()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.cboGraphStyle = New DCSCustomControls.ComboBoxDCS()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.LblQtyout = New DCSCustomControls.LabelDCS()
        Me.lblQtyIn = New DCSCustomControls.LabelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.lblItemAly = New DCSCustomControls.LabelDCS()
        Me.PanelDetails = New System.Windows.Forms.Panel()
        Me.lblClose = New DCSCustomControls.LabelDCS()
        Me.lblDetails = New DCSCustomControls.LabelDCS()
        Me.DGVAnalysisDetails = New System.Windows.Forms.DataGridView()
        Me.PanelSettings = New System.Windows.Forms.Panel()
        Me.btnSaveSettings = New System.Windows.Forms.Button()
        Me.cboVchtypeListItemMaster = New DCSCustomControls.ComboBoxDCS()
        Me.cboVchtypeListItemView = New DCSCustomControls.ComboBoxDCS()
        Me.cboVchtypeListReports = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.lblSettingsCaption = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        CType(Me.DGVItemanalysis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpStockHistory.SuspendLayout()
        CType(Me.dgvStockDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpSupplier.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        CType(Me.Graph3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpProfit.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        CType(Me.Graph4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpItemMovemnt.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        CType(Me.Graph5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpItemCostValue.SuspendLayout()
        CType(Me.dvgCostValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStockQtyReport.SuspendLayout()
        CType(Me.dgvStockQtyReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpBatchCodeHistory.SuspendLayout()
        CType(Me.dgvBatchCodeHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpSaleandPurchase.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        CType(Me.Graph2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Graph1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpItemCustomerList.SuspendLayout()
        CType(Me.dgvItemCustomerList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.PanelDetails.SuspendLayout()
        CType(Me.DGVAnalysisDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtsearch
        '
        Me.txtsearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsearch.Location = New System.Drawing.Point(3, 21)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(288, 29)
        Me.txtsearch.TabIndex = 1
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(401, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(98, 18)
        Me.LabelDCS2.TabIndex = 4
        Me.LabelDCS2.Text = "Batch Unique"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DisableRightButtonSwap = False
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(609, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.SecondaryText = Nothing
        Me.Label2.Size = New System.Drawing.Size(96, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "FromDate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(711, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(99, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "ToDate"
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpToDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpToDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpToDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(711, 21)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(99, 29)
        Me.dtpToDate.TabIndex = 9
        Me.dtpToDate.Value = New Date(2017, 12, 2, 0, 0, 0, 0)
        Me.dtpToDate.ValueFormatted = New Date(2017, 12, 2, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(297, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(98, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "VoucherType"
        '
        'cboVchtype
        '
        Me.cboVchtype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboVchtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVchtype.FocusBackColor = System.Drawing.Color.White
        Me.cboVchtype.FocusForeColor = System.Drawing.Color.Black
        Me.cboVchtype.FormattingEnabled = True
        Me.cboVchtype.Location = New System.Drawing.Point(297, 21)
        Me.cboVchtype.Name = "cboVchtype"
        Me.cboVchtype.Size = New System.Drawing.Size(98, 29)
        Me.cboVchtype.StrictItemSelect = False
        Me.cboVchtype.SuppressNavigation = False
        Me.cboVchtype.TabIndex = 3
        '
        'DGVItemanalysis
        '
        Me.DGVItemanalysis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVItemanalysis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DGVItemanalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItemanalysis.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVItemanalysis.Location = New System.Drawing.Point(3, 138)
        Me.DGVItemanalysis.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DGVItemanalysis.Name = "DGVItemanalysis"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.DGVItemanalysis, 6)
        Me.DGVItemanalysis.Size = New System.Drawing.Size(288, 440)
        Me.DGVItemanalysis.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Particulars"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Value"
        Me.Column2.Name = "Column2"
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(288, 18)
        Me.LabelDCS1.TabIndex = 0
        Me.LabelDCS1.Text = "Search Item [Press Enter]"
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 7
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 294.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnsettings, 5, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVItemanalysis, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboVchtype, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmdShow, 6, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpToDate, 5, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label3, 5, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label2, 4, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS2, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtsearch, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpFromDate, 4, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TabControl1, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboBatch, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCostcentre, 3, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbCostCentre, 3, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboGraphStyle, 6, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS6, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblItemAly, 1, 2)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 10
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.712199!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.011931!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.364558!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.683794!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.96838!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.53307!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.19148!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.009665!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(911, 582)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'btnsettings
        '
        Me.btnsettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnsettings.FlatAppearance.BorderSize = 0
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = My.Resources.Resources.setting_NW
        Me.btnsettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsettings.Location = New System.Drawing.Point(711, 56)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(99, 26)
        Me.btnsettings.TabIndex = 32
        Me.btnsettings.TabStop = False
        Me.btnsettings.Text = "Settings"
        Me.btnsettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.Color.Transparent
        Me.cmdShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdShow.Image = My.Resources.Resources.refresh_NW
        Me.cmdShow.Location = New System.Drawing.Point(816, 21)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(92, 29)
        Me.cmdShow.TabIndex = 10
        Me.cmdShow.Text = "Refresh"
        Me.cmdShow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFromDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFromDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpFromDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(609, 21)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(96, 29)
        Me.dtpFromDate.TabIndex = 7
        Me.dtpFromDate.Value = New Date(2017, 12, 5, 0, 0, 0, 0)
        Me.dtpFromDate.ValueFormatted = New Date(2017, 12, 5, 0, 0, 0, 0)
        '
        'TabControl1
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TabControl1, 6)
        Me.TabControl1.Controls.Add(Me.tbpStockHistory)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tbpSupplier)
        Me.TabControl1.Controls.Add(Me.tbpProfit)
        Me.TabControl1.Controls.Add(Me.tbpItemMovemnt)
        Me.TabControl1.Controls.Add(Me.tbpItemCostValue)
        Me.TabControl1.Controls.Add(Me.tbpStockQtyReport)
        Me.TabControl1.Controls.Add(Me.tbpBatchCodeHistory)
        Me.TabControl1.Controls.Add(Me.tbpSaleandPurchase)
        Me.TabControl1.Controls.Add(Me.tbpItemCustomerList)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(297, 88)
        Me.TabControl1.Name = "TabControl1"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.TabControl1, 7)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(611, 491)
        Me.TabControl1.TabIndex = 15
        '
        'tbpStockHistory
        '
        Me.tbpStockHistory.Controls.Add(Me.dgvStockDetails)
        Me.tbpStockHistory.Location = New System.Drawing.Point(4, 30)
        Me.tbpStockHistory.Name = "tbpStockHistory"
        Me.tbpStockHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpStockHistory.Size = New System.Drawing.Size(603, 457)
        Me.tbpStockHistory.TabIndex = 0
        Me.tbpStockHistory.Text = "Stock History"
        Me.tbpStockHistory.UseVisualStyleBackColor = True
        '
        'dgvStockDetails
        '
        Me.dgvStockDetails.AllowUserToAddRows = False
        Me.dgvStockDetails.AllowUserToDeleteRows = False
        Me.dgvStockDetails.AllowUserToOrderColumns = True
        Me.dgvStockDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStockDetails.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvStockDetails.Location = New System.Drawing.Point(3, 3)
        Me.dgvStockDetails.Name = "dgvStockDetails"
        Me.dgvStockDetails.Size = New System.Drawing.Size(597, 451)
        Me.dgvStockDetails.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Chart1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(603, 457)
        Me.TabPage1.TabIndex = 8
        Me.TabPage1.Text = "Sales Vs Purchase New"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        VerticalLineAnnotation1.Name = "VerticalLineAnnotation1"
        Me.Chart1.Annotations.Add(VerticalLineAnnotation1)
        ChartArea1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(3, 3)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(597, 451)
        Me.Chart1.SuppressExceptions = True
        Me.Chart1.TabIndex = 3
        Me.Chart1.Text = "Chart1"
        '
        'tbpSupplier
        '
        Me.tbpSupplier.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.tbpSupplier.Controls.Add(Me.Chart3)
        Me.tbpSupplier.Location = New System.Drawing.Point(4, 30)
        Me.tbpSupplier.Name = "tbpSupplier"
        Me.tbpSupplier.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpSupplier.Size = New System.Drawing.Size(603, 457)
        Me.tbpSupplier.TabIndex = 2
        Me.tbpSupplier.Text = "Supplier Status"
        Me.tbpSupplier.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 3
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.Graph3, 0, 0)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 1
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.43545!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(597, 451)
        Me.TableLayoutPanelDCS3.TabIndex = 3
        '
        'Graph3
        '
        VerticalLineAnnotation4.Name = "VerticalLineAnnotation1"
        Me.Graph3.Annotations.Add(VerticalLineAnnotation4)
        ChartArea4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea4.Name = "ChartArea1"
        Me.Graph3.ChartAreas.Add(ChartArea4)
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.Graph3, 3)
        Me.Graph3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend4.Name = "Legend1"
        Me.Graph3.Legends.Add(Legend4)
        Me.Graph3.Location = New System.Drawing.Point(3, 3)
        Me.Graph3.Name = "Graph3"
        Me.Graph3.Size = New System.Drawing.Size(591, 445)
        Me.Graph3.SuppressExceptions = True
        Me.Graph3.TabIndex = 3
        Me.Graph3.Text = "Chart1"
        '
        'Chart3
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend2)
        Me.Chart3.Location = New System.Drawing.Point(67, 61)
        Me.Chart3.Name = "Chart3"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart3.Series.Add(Series1)
        Me.Chart3.Size = New System.Drawing.Size(509, 309)
        Me.Chart3.TabIndex = 0
        Me.Chart3.Text = "Chart3"
        '
        'tbpProfit
        '
        Me.tbpProfit.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.tbpProfit.Controls.Add(Me.Chart4)
        Me.tbpProfit.Location = New System.Drawing.Point(4, 30)
        Me.tbpProfit.Name = "tbpProfit"
        Me.tbpProfit.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpProfit.Size = New System.Drawing.Size(603, 457)
        Me.tbpProfit.TabIndex = 3
        Me.tbpProfit.Text = "Profit"
        Me.tbpProfit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 3
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.Graph4, 0, 0)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 1
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.43545!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(597, 451)
        Me.TableLayoutPanelDCS4.TabIndex = 4
        '
        'Graph4
        '
        VerticalLineAnnotation2.Name = "VerticalLineAnnotation1"
        Me.Graph4.Annotations.Add(VerticalLineAnnotation2)
        ChartArea3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea3.Name = "ChartArea1"
        Me.Graph4.ChartAreas.Add(ChartArea3)
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.Graph4, 3)
        Me.Graph4.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.Graph4.Legends.Add(Legend3)
        Me.Graph4.Location = New System.Drawing.Point(3, 3)
        Me.Graph4.Name = "Graph4"
        Me.Graph4.Size = New System.Drawing.Size(591, 445)
        Me.Graph4.SuppressExceptions = True
        Me.Graph4.TabIndex = 3
        Me.Graph4.Text = "Chart1"
        '
        'Chart4
        '
        ChartArea8.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea8)
        Legend8.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend8)
        Me.Chart4.Location = New System.Drawing.Point(107, 70)
        Me.Chart4.Name = "Chart4"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart4.Series.Add(Series2)
        Me.Chart4.Size = New System.Drawing.Size(394, 273)
        Me.Chart4.TabIndex = 0
        Me.Chart4.Text = "Chart4"
        '
        'tbpItemMovemnt
        '
        Me.tbpItemMovemnt.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.tbpItemMovemnt.Location = New System.Drawing.Point(4, 30)
        Me.tbpItemMovemnt.Name = "tbpItemMovemnt"
        Me.tbpItemMovemnt.Size = New System.Drawing.Size(603, 457)
        Me.tbpItemMovemnt.TabIndex = 4
        Me.tbpItemMovemnt.Text = "Item Movement"
        Me.tbpItemMovemnt.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 3
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.Graph5, 0, 0)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 1
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.43545!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(603, 457)
        Me.TableLayoutPanelDCS5.TabIndex = 5
        '
        'Graph5
        '
        VerticalLineAnnotation5.Name = "VerticalLineAnnotation1"
        Me.Graph5.Annotations.Add(VerticalLineAnnotation5)
        ChartArea5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea5.Name = "ChartArea1"
        Me.Graph5.ChartAreas.Add(ChartArea5)
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.Graph5, 3)
        Me.Graph5.Dock = System.Windows.Forms.DockStyle.Fill
        Legend5.Name = "Legend1"
        Me.Graph5.Legends.Add(Legend5)
        Me.Graph5.Location = New System.Drawing.Point(3, 3)
        Me.Graph5.Name = "Graph5"
        Me.Graph5.Size = New System.Drawing.Size(597, 451)
        Me.Graph5.SuppressExceptions = True
        Me.Graph5.TabIndex = 4
        Me.Graph5.Text = "Chart1"
        '
        'tbpItemCostValue
        '
        Me.tbpItemCostValue.Controls.Add(Me.dvgCostValue)
        Me.tbpItemCostValue.Location = New System.Drawing.Point(4, 30)
        Me.tbpItemCostValue.Name = "tbpItemCostValue"
        Me.tbpItemCostValue.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpItemCostValue.Size = New System.Drawing.Size(603, 457)
        Me.tbpItemCostValue.TabIndex = 5
        Me.tbpItemCostValue.Text = "Item CostValue Flow"
        Me.tbpItemCostValue.UseVisualStyleBackColor = True
        '
        'dvgCostValue
        '
        Me.dvgCostValue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgCostValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvgCostValue.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dvgCostValue.Location = New System.Drawing.Point(3, 3)
        Me.dvgCostValue.Name = "dvgCostValue"
        Me.dvgCostValue.Size = New System.Drawing.Size(597, 451)
        Me.dvgCostValue.TabIndex = 1
        '
        'tbpStockQtyReport
        '
        Me.tbpStockQtyReport.Controls.Add(Me.dgvStockQtyReport)
        Me.tbpStockQtyReport.Location = New System.Drawing.Point(4, 30)
        Me.tbpStockQtyReport.Name = "tbpStockQtyReport"
        Me.tbpStockQtyReport.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpStockQtyReport.Size = New System.Drawing.Size(603, 457)
        Me.tbpStockQtyReport.TabIndex = 6
        Me.tbpStockQtyReport.Text = "Cost Centre Wise"
        Me.tbpStockQtyReport.UseVisualStyleBackColor = True
        '
        'dgvStockQtyReport
        '
        Me.dgvStockQtyReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockQtyReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStockQtyReport.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvStockQtyReport.Location = New System.Drawing.Point(3, 3)
        Me.dgvStockQtyReport.Name = "dgvStockQtyReport"
        Me.dgvStockQtyReport.Size = New System.Drawing.Size(597, 451)
        Me.dgvStockQtyReport.TabIndex = 2
        '
        'tbpBatchCodeHistory
        '
        Me.tbpBatchCodeHistory.Controls.Add(Me.dgvBatchCodeHistory)
        Me.tbpBatchCodeHistory.Location = New System.Drawing.Point(4, 30)
        Me.tbpBatchCodeHistory.Name = "tbpBatchCodeHistory"
        Me.tbpBatchCodeHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpBatchCodeHistory.Size = New System.Drawing.Size(603, 457)
        Me.tbpBatchCodeHistory.TabIndex = 7
        Me.tbpBatchCodeHistory.Text = "BatchCodeHistory"
        Me.tbpBatchCodeHistory.UseVisualStyleBackColor = True
        '
        'dgvBatchCodeHistory
        '
        Me.dgvBatchCodeHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBatchCodeHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBatchCodeHistory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvBatchCodeHistory.Location = New System.Drawing.Point(3, 3)
        Me.dgvBatchCodeHistory.Name = "dgvBatchCodeHistory"
        Me.dgvBatchCodeHistory.Size = New System.Drawing.Size(597, 451)
        Me.dgvBatchCodeHistory.TabIndex = 3
        '
        'tbpSaleandPurchase
        '
        Me.tbpSaleandPurchase.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.tbpSaleandPurchase.Location = New System.Drawing.Point(4, 30)
        Me.tbpSaleandPurchase.Name = "tbpSaleandPurchase"
        Me.tbpSaleandPurchase.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpSaleandPurchase.Size = New System.Drawing.Size(603, 457)
        Me.tbpSaleandPurchase.TabIndex = 1
        Me.tbpSaleandPurchase.Text = "Sale Vs Purchase"
        Me.tbpSaleandPurchase.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Graph2, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Graph1, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.38934!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.38934!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(597, 451)
        Me.TableLayoutPanelDCS2.TabIndex = 2
        '
        'Graph2
        '
        VerticalLineAnnotation3.Name = "VerticalLineAnnotation1"
        Me.Graph2.Annotations.Add(VerticalLineAnnotation3)
        ChartArea6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea6.Name = "ChartArea1"
        Me.Graph2.ChartAreas.Add(ChartArea6)
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.Graph2, 3)
        Legend6.Name = "Legend1"
        Me.Graph2.Legends.Add(Legend6)
        Me.Graph2.Location = New System.Drawing.Point(3, 228)
        Me.Graph2.Name = "Graph2"
        Me.Graph2.Size = New System.Drawing.Size(591, 214)
        Me.Graph2.SuppressExceptions = True
        Me.Graph2.TabIndex = 3
        Me.Graph2.Text = "Chart1"
        '
        'Graph1
        '
        VerticalLineAnnotation6.Name = "VerticalLineAnnotation1"
        Me.Graph1.Annotations.Add(VerticalLineAnnotation6)
        ChartArea7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea7.Name = "ChartArea1"
        Me.Graph1.ChartAreas.Add(ChartArea7)
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.Graph1, 3)
        Legend7.Name = "Legend1"
        Me.Graph1.Legends.Add(Legend7)
        Me.Graph1.Location = New System.Drawing.Point(3, 3)
        Me.Graph1.Name = "Graph1"
        Me.Graph1.Size = New System.Drawing.Size(591, 214)
        Me.Graph1.SuppressExceptions = True
        Me.Graph1.TabIndex = 2
        Me.Graph1.Text = "Chart1"
        '
        'tbpItemCustomerList
        '
        Me.tbpItemCustomerList.Controls.Add(Me.dgvItemCustomerList)
        Me.tbpItemCustomerList.Location = New System.Drawing.Point(4, 30)
        Me.tbpItemCustomerList.Name = "tbpItemCustomerList"
        Me.tbpItemCustomerList.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpItemCustomerList.Size = New System.Drawing.Size(603, 457)
        Me.tbpItemCustomerList.TabIndex = 9
        Me.tbpItemCustomerList.Text = "Item Customer List"
        Me.tbpItemCustomerList.UseVisualStyleBackColor = True
        '
        'dgvItemCustomerList
        '
        Me.dgvItemCustomerList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItemCustomerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemCustomerList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemCustomerList.Location = New System.Drawing.Point(3, 3)
        Me.dgvItemCustomerList.Name = "dgvItemCustomerList"
        Me.dgvItemCustomerList.Size = New System.Drawing.Size(597, 451)
        Me.dgvItemCustomerList.TabIndex = 4
        '
        'cboBatch
        '
        Me.cboBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboBatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBatch.FocusBackColor = System.Drawing.Color.White
        Me.cboBatch.FocusForeColor = System.Drawing.Color.Black
        Me.cboBatch.FormattingEnabled = True
        Me.cboBatch.Location = New System.Drawing.Point(401, 21)
        Me.cboBatch.Name = "cboBatch"
        Me.cboBatch.Size = New System.Drawing.Size(98, 29)
        Me.cboBatch.StrictItemSelect = False
        Me.cboBatch.SuppressNavigation = False
        Me.cboBatch.TabIndex = 5
        '
        'lblCostcentre
        '
        Me.lblCostcentre.AutoSize = True
        Me.lblCostcentre.DisableRightButtonSwap = False
        Me.lblCostcentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostcentre.Location = New System.Drawing.Point(505, 0)
        Me.lblCostcentre.Name = "lblCostcentre"
        Me.lblCostcentre.SecondaryText = Nothing
        Me.lblCostcentre.Size = New System.Drawing.Size(98, 18)
        Me.lblCostcentre.TabIndex = 16
        Me.lblCostcentre.Text = "Cost Centre"
        '
        'cmbCostCentre
        '
        Me.cmbCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cmbCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCostCentre.FormattingEnabled = True
        Me.cmbCostCentre.Location = New System.Drawing.Point(505, 21)
        Me.cmbCostCentre.Name = "cmbCostCentre"
        Me.cmbCostCentre.Size = New System.Drawing.Size(98, 29)
        Me.cmbCostCentre.StrictItemSelect = False
        Me.cmbCostCentre.SuppressNavigation = False
        Me.cmbCostCentre.TabIndex = 17
        '
        'cboGraphStyle
        '
        Me.cboGraphStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboGraphStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGraphStyle.FocusBackColor = System.Drawing.Color.White
        Me.cboGraphStyle.FocusForeColor = System.Drawing.Color.Black
        Me.cboGraphStyle.FormattingEnabled = True
        Me.cboGraphStyle.Items.AddRange(New Object() {"Point", "FastPoint", "Bubble", "Line", "Spline", "StepLine", "FastLine", "Bar", "StackedBar", "StackedBar100", "Column", "StackedColumn", "StackedColumn100", "Area", "SplineArea", "StackedArea", "StackedArea100", "Pie", "Doughnut", "Stock", "Candlestick", "Range", "SplineRange", "RangeBar", "RangeColumn", "Radar", "Polar", "ErrorBar", "BoxPlot", "Renko", "ThreeLineBreak", "Kagi", "PointAndFigure", "Funnel", "Pyramid"})
        Me.cboGraphStyle.Location = New System.Drawing.Point(816, 56)
        Me.cboGraphStyle.Name = "cboGraphStyle"
        Me.cboGraphStyle.Size = New System.Drawing.Size(92, 29)
        Me.cboGraphStyle.StrictItemSelect = False
        Me.cboGraphStyle.SuppressNavigation = False
        Me.cboGraphStyle.TabIndex = 23
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Inset]
        Me.TableLayoutPanelDCS6.ColumnCount = 3
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.41958!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.31469!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.96947!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.lblBalance, 2, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LblQtyout, 1, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.lblQtyIn, 0, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS5, 2, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS4, 1, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 56)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 2
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.TableLayoutPanelDCS6, 2)
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.83146!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.16854!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(288, 75)
        Me.TableLayoutPanelDCS6.TabIndex = 24
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBalance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(193, 28)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(90, 45)
        Me.lblBalance.TabIndex = 5
        Me.lblBalance.Text = "0"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblQtyout
        '
        Me.LblQtyout.AutoSize = True
        Me.LblQtyout.DisableRightButtonSwap = False
        Me.LblQtyout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblQtyout.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQtyout.Location = New System.Drawing.Point(92, 28)
        Me.LblQtyout.Name = "LblQtyout"
        Me.LblQtyout.SecondaryText = Nothing
        Me.LblQtyout.Size = New System.Drawing.Size(93, 45)
        Me.LblQtyout.TabIndex = 4
        Me.LblQtyout.Text = "0"
        Me.LblQtyout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQtyIn
        '
        Me.lblQtyIn.AutoSize = True
        Me.lblQtyIn.DisableRightButtonSwap = False
        Me.lblQtyIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQtyIn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtyIn.Location = New System.Drawing.Point(5, 28)
        Me.lblQtyIn.Name = "lblQtyIn"
        Me.lblQtyIn.SecondaryText = Nothing
        Me.lblQtyIn.Size = New System.Drawing.Size(79, 45)
        Me.lblQtyIn.TabIndex = 3
        Me.lblQtyIn.Text = "0"
        Me.lblQtyIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(193, 4)
        Me.LabelDCS5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(90, 22)
        Me.LabelDCS5.TabIndex = 2
        Me.LabelDCS5.Text = "Balance QTY"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(92, 4)
        Me.LabelDCS4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(93, 22)
        Me.LabelDCS4.TabIndex = 1
        Me.LabelDCS4.Text = "QTY OUT"
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(5, 4)
        Me.LabelDCS3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(79, 22)
        Me.LabelDCS3.TabIndex = 0
        Me.LabelDCS3.Text = "QTY IN"
        '
        'lblItemAly
        '
        Me.lblItemAly.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblItemAly, 2)
        Me.lblItemAly.DisableRightButtonSwap = False
        Me.lblItemAly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemAly.Location = New System.Drawing.Point(297, 53)
        Me.lblItemAly.Name = "lblItemAly"
        Me.lblItemAly.SecondaryText = Nothing
        Me.lblItemAly.Size = New System.Drawing.Size(202, 32)
        Me.lblItemAly.TabIndex = 31
        Me.lblItemAly.Text = "Item Analysis Details"
        '
        'PanelDetails
        '
        Me.PanelDetails.Controls.Add(Me.lblClose)
        Me.PanelDetails.Controls.Add(Me.lblDetails)
        Me.PanelDetails.Controls.Add(Me.DGVAnalysisDetails)
        Me.PanelDetails.Location = New System.Drawing.Point(292, 79)
        Me.PanelDetails.Name = "PanelDetails"
        Me.PanelDetails.Size = New System.Drawing.Size(405, 372)
        Me.PanelDetails.TabIndex = 1
        Me.PanelDetails.Visible = False
        '
        'lblClose
        '
        Me.lblClose.DisableRightButtonSwap = False
        Me.lblClose.Image = My.Resources.Resources.closeMelderio
        Me.lblClose.Location = New System.Drawing.Point(362, 0)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.SecondaryText = Nothing
        Me.lblClose.Size = New System.Drawing.Size(40, 29)
        Me.lblClose.TabIndex = 2
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = True
        Me.lblDetails.DisableRightButtonSwap = False
        Me.lblDetails.Location = New System.Drawing.Point(3, 9)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.SecondaryText = Nothing
        Me.lblDetails.Size = New System.Drawing.Size(65, 23)
        Me.lblDetails.TabIndex = 1
        Me.lblDetails.Text = "Details:"
        '
        'DGVAnalysisDetails
        '
        Me.DGVAnalysisDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAnalysisDetails.Location = New System.Drawing.Point(3, 32)
        Me.DGVAnalysisDetails.Name = "DGVAnalysisDetails"
        Me.DGVAnalysisDetails.Size = New System.Drawing.Size(399, 337)
        Me.DGVAnalysisDetails.TabIndex = 0
        '
        'PanelSettings
        '
        Me.PanelSettings.Controls.Add(Me.btnSaveSettings)
        Me.PanelSettings.Controls.Add(Me.cboVchtypeListItemMaster)
        Me.PanelSettings.Controls.Add(Me.cboVchtypeListItemView)
        Me.PanelSettings.Controls.Add(Me.cboVchtypeListReports)
        Me.PanelSettings.Controls.Add(Me.LabelDCS8)
        Me.PanelSettings.Controls.Add(Me.LabelDCS7)
        Me.PanelSettings.Controls.Add(Me.lblSettingsCaption)
        Me.PanelSettings.Controls.Add(Me.LabelDCS6)
        Me.PanelSettings.Location = New System.Drawing.Point(199, 153)
        Me.PanelSettings.Name = "PanelSettings"
        Me.PanelSettings.Size = New System.Drawing.Size(632, 259)
        Me.PanelSettings.TabIndex = 2
        Me.PanelSettings.Visible = False
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Location = New System.Drawing.Point(470, 205)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(126, 35)
        Me.btnSaveSettings.TabIndex = 9
        Me.btnSaveSettings.Text = "Save Settings"
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'cboVchtypeListItemMaster
        '
        Me.cboVchtypeListItemMaster.FocusBackColor = System.Drawing.Color.White
        Me.cboVchtypeListItemMaster.FocusForeColor = System.Drawing.Color.Black
        Me.cboVchtypeListItemMaster.FormattingEnabled = True
        Me.cboVchtypeListItemMaster.Items.AddRange(New Object() {"<All>", "<All StockIn>", "<All StockOut>"})
        Me.cboVchtypeListItemMaster.Location = New System.Drawing.Point(401, 112)
        Me.cboVchtypeListItemMaster.Name = "cboVchtypeListItemMaster"
        Me.cboVchtypeListItemMaster.Size = New System.Drawing.Size(195, 29)
        Me.cboVchtypeListItemMaster.StrictItemSelect = False
        Me.cboVchtypeListItemMaster.SuppressNavigation = False
        Me.cboVchtypeListItemMaster.TabIndex = 8
        '
        'cboVchtypeListItemView
        '
        Me.cboVchtypeListItemView.FocusBackColor = System.Drawing.Color.White
        Me.cboVchtypeListItemView.FocusForeColor = System.Drawing.Color.Black
        Me.cboVchtypeListItemView.FormattingEnabled = True
        Me.cboVchtypeListItemView.Items.AddRange(New Object() {"<All>", "<All StockIn>", "<All StockOut>"})
        Me.cboVchtypeListItemView.Location = New System.Drawing.Point(401, 153)
        Me.cboVchtypeListItemView.Name = "cboVchtypeListItemView"
        Me.cboVchtypeListItemView.Size = New System.Drawing.Size(195, 29)
        Me.cboVchtypeListItemView.StrictItemSelect = False
        Me.cboVchtypeListItemView.SuppressNavigation = False
        Me.cboVchtypeListItemView.TabIndex = 7
        '
        'cboVchtypeListReports
        '
        Me.cboVchtypeListReports.FocusBackColor = System.Drawing.Color.White
        Me.cboVchtypeListReports.FocusForeColor = System.Drawing.Color.Black
        Me.cboVchtypeListReports.FormattingEnabled = True
        Me.cboVchtypeListReports.Items.AddRange(New Object() {"<All>", "<All StockIn>", "<All StockOut>"})
        Me.cboVchtypeListReports.Location = New System.Drawing.Point(401, 71)
        Me.cboVchtypeListReports.Name = "cboVchtypeListReports"
        Me.cboVchtypeListReports.Size = New System.Drawing.Size(195, 29)
        Me.cboVchtypeListReports.StrictItemSelect = False
        Me.cboVchtypeListReports.SuppressNavigation = False
        Me.cboVchtypeListReports.TabIndex = 6
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Location = New System.Drawing.Point(24, 116)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(414, 23)
        Me.LabelDCS8.TabIndex = 5
        Me.LabelDCS8.Text = "Vouchertype to list when opened from Item Master : "
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Location = New System.Drawing.Point(24, 157)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(398, 23)
        Me.LabelDCS7.TabIndex = 4
        Me.LabelDCS7.Text = "Vouchertype to list when opened from Item View : "
        '
        'lblSettingsCaption
        '
        Me.lblSettingsCaption.AutoSize = True
        Me.lblSettingsCaption.DisableRightButtonSwap = False
        Me.lblSettingsCaption.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettingsCaption.ForeColor = System.Drawing.Color.Blue
        Me.lblSettingsCaption.Location = New System.Drawing.Point(22, 24)
        Me.lblSettingsCaption.Name = "lblSettingsCaption"
        Me.lblSettingsCaption.SecondaryText = Nothing
        Me.lblSettingsCaption.Size = New System.Drawing.Size(122, 37)
        Me.lblSettingsCaption.TabIndex = 3
        Me.lblSettingsCaption.Text = "Settings"
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Location = New System.Drawing.Point(24, 75)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(380, 23)
        Me.LabelDCS6.TabIndex = 0
        Me.LabelDCS6.Text = "Vouchertype to list when opened from Reports : "
        '
        'frmItemAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 582)
        Me.Controls.Add(Me.PanelSettings)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Controls.Add(Me.PanelDetails)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmItemAnalysis"
        Me.Text = "Item Analysis"
        CType(Me.DGVItemanalysis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbpStockHistory.ResumeLayout(False)
        CType(Me.dgvStockDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpSupplier.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        CType(Me.Graph3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpProfit.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        CType(Me.Graph4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpItemMovemnt.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        CType(Me.Graph5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpItemCostValue.ResumeLayout(False)
        CType(Me.dvgCostValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStockQtyReport.ResumeLayout(False)
        CType(Me.dgvStockQtyReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpBatchCodeHistory.ResumeLayout(False)
        CType(Me.dgvBatchCodeHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpSaleandPurchase.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        CType(Me.Graph2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Graph1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpItemCustomerList.ResumeLayout(False)
        CType(Me.dgvItemCustomerList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        Me.PanelDetails.ResumeLayout(False)
        Me.PanelDetails.PerformLayout()
        CType(Me.DGVAnalysisDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSettings.ResumeLayout(False)
        Me.PanelSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
