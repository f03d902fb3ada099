<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreportDisplay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim VerticalLineAnnotation1 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation2 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation3 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation4 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim VerticalLineAnnotation5 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmreportDisplay))
        Me.ItemStockBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TableLayoutPanelCust1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cboActivePrinter = New DCSCustomControls.ComboBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblCompanyName = New DCSCustomControls.LabelDCS()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DGVsearch = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Graph1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Graph2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Graph3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Graph4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Graph5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtPrintData = New DCSCustomControls.TextBoxDCS()
        Me.lblCriteria = New DCSCustomControls.LabelDCS()
        Me.lblreportCaption = New DCSCustomControls.LabelDCS()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cboGraphStyle = New DCSCustomControls.ComboBoxDCS()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        CType(Me.ItemStockBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelCust1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Graph1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.Graph2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Graph3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.Graph4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.Graph5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ItemStockBindingSource
        '
        Me.ItemStockBindingSource.DataMember = "ItemStock"
        '
        'TableLayoutPanelCust1
        '
        Me.TableLayoutPanelCust1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelCust1.ColumnCount = 9
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.7191!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.2809!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.cboActivePrinter, 7, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 5, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblCompanyName, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnExcel, 7, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TabControl1, 0, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblCriteria, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblreportCaption, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnprint, 6, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnClose, 8, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.cboGraphStyle, 8, 1)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanelCust1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelCust1.Margin = New System.Windows.Forms.Padding(31, 32, 31, 32)
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.RowCount = 5
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelCust1.Size = New System.Drawing.Size(1215, 492)
        Me.TableLayoutPanelCust1.TabIndex = 6
        '
        'cboActivePrinter
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.cboActivePrinter, 2)
        Me.cboActivePrinter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboActivePrinter.FocusBackColor = System.Drawing.Color.White
        Me.cboActivePrinter.FocusForeColor = System.Drawing.Color.Black
        Me.cboActivePrinter.FormattingEnabled = True
        Me.cboActivePrinter.Location = New System.Drawing.Point(1039, 85)
        Me.cboActivePrinter.Name = "cboActivePrinter"
        Me.cboActivePrinter.Size = New System.Drawing.Size(173, 29)
        Me.cboActivePrinter.StrictItemSelect = False
        Me.cboActivePrinter.SuppressNavigation = False
        Me.cboActivePrinter.TabIndex = 25
        Me.cboActivePrinter.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.search21
        Me.btnSearch.Location = New System.Drawing.Point(896, 5)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(64, 42)
        Me.btnSearch.TabIndex = 23
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblCompanyName
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.lblCompanyName, 5)
        Me.lblCompanyName.DisableRightButtonSwap = False
        Me.lblCompanyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.Location = New System.Drawing.Point(4, 0)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.SecondaryText = Nothing
        Me.lblCompanyName.Size = New System.Drawing.Size(884, 52)
        Me.lblCompanyName.TabIndex = 22
        Me.lblCompanyName.Text = "Report Heading"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExcel
        '
        Me.btnExcel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExcel.FlatAppearance.BorderSize = 0
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Image = My.Resources.Resources.excel1
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcel.Location = New System.Drawing.Point(1040, 5)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(64, 42)
        Me.btnExcel.TabIndex = 6
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TabControl1, 9)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(4, 123)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1207, 365)
        Me.TabControl1.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGVsearch)
        Me.TabPage1.Location = New System.Drawing.Point(4, 33)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "DATA REPORT"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DGVsearch
        '
        Me.DGVsearch.AllowUserToDeleteRows = False
        Me.DGVsearch.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVsearch.BackgroundColor = System.Drawing.Color.White
        Me.DGVsearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVsearch.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.DGVsearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVsearch.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGVsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVsearch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVsearch.GridColor = System.Drawing.Color.White
        Me.DGVsearch.Location = New System.Drawing.Point(4, 4)
        Me.DGVsearch.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.DGVsearch.MinimumSize = New System.Drawing.Size(19, 0)
        Me.DGVsearch.MultiSelect = False
        Me.DGVsearch.Name = "DGVsearch"
        Me.DGVsearch.ReadOnly = True
        Me.DGVsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DGVsearch.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Blue
        Me.DGVsearch.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVsearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVsearch.Size = New System.Drawing.Size(1191, 320)
        Me.DGVsearch.TabIndex = 12
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Graph1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 33)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Graph 1"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Graph1
        '
        VerticalLineAnnotation1.Name = "VerticalLineAnnotation1"
        Me.Graph1.Annotations.Add(VerticalLineAnnotation1)
        ChartArea1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea1.Name = "ChartArea1"
        Me.Graph1.ChartAreas.Add(ChartArea1)
        Me.Graph1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.Graph1.Legends.Add(Legend1)
        Me.Graph1.Location = New System.Drawing.Point(4, 4)
        Me.Graph1.Margin = New System.Windows.Forms.Padding(4)
        Me.Graph1.Name = "Graph1"
        Me.Graph1.Size = New System.Drawing.Size(1191, 320)
        Me.Graph1.SuppressExceptions = True
        Me.Graph1.TabIndex = 1
        Me.Graph1.Text = "Chart1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Graph2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 33)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Graph 2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Graph2
        '
        VerticalLineAnnotation2.Name = "VerticalLineAnnotation1"
        Me.Graph2.Annotations.Add(VerticalLineAnnotation2)
        ChartArea2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea2.Name = "ChartArea1"
        Me.Graph2.ChartAreas.Add(ChartArea2)
        Me.Graph2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.Name = "Legend1"
        Me.Graph2.Legends.Add(Legend2)
        Me.Graph2.Location = New System.Drawing.Point(4, 4)
        Me.Graph2.Margin = New System.Windows.Forms.Padding(4)
        Me.Graph2.Name = "Graph2"
        Me.Graph2.Size = New System.Drawing.Size(1191, 320)
        Me.Graph2.SuppressExceptions = True
        Me.Graph2.TabIndex = 2
        Me.Graph2.Text = "Graph2"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Graph3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 33)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Graph 3"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Graph3
        '
        VerticalLineAnnotation3.Name = "VerticalLineAnnotation1"
        Me.Graph3.Annotations.Add(VerticalLineAnnotation3)
        ChartArea3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea3.Name = "ChartArea1"
        Me.Graph3.ChartAreas.Add(ChartArea3)
        Me.Graph3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.Graph3.Legends.Add(Legend3)
        Me.Graph3.Location = New System.Drawing.Point(4, 4)
        Me.Graph3.Margin = New System.Windows.Forms.Padding(4)
        Me.Graph3.Name = "Graph3"
        Me.Graph3.Size = New System.Drawing.Size(1191, 320)
        Me.Graph3.SuppressExceptions = True
        Me.Graph3.TabIndex = 2
        Me.Graph3.Text = "Chart1"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Graph4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 33)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Graph 4"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Graph4
        '
        VerticalLineAnnotation4.Name = "VerticalLineAnnotation1"
        Me.Graph4.Annotations.Add(VerticalLineAnnotation4)
        ChartArea4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea4.Name = "ChartArea1"
        Me.Graph4.ChartAreas.Add(ChartArea4)
        Me.Graph4.Dock = System.Windows.Forms.DockStyle.Fill
        Legend4.Name = "Legend1"
        Me.Graph4.Legends.Add(Legend4)
        Me.Graph4.Location = New System.Drawing.Point(4, 4)
        Me.Graph4.Margin = New System.Windows.Forms.Padding(4)
        Me.Graph4.Name = "Graph4"
        Me.Graph4.Size = New System.Drawing.Size(1191, 320)
        Me.Graph4.SuppressExceptions = True
        Me.Graph4.TabIndex = 2
        Me.Graph4.Text = "Chart1"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Graph5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 33)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Graph 5"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Graph5
        '
        VerticalLineAnnotation5.Name = "VerticalLineAnnotation1"
        Me.Graph5.Annotations.Add(VerticalLineAnnotation5)
        ChartArea5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea5.Name = "ChartArea1"
        Me.Graph5.ChartAreas.Add(ChartArea5)
        Me.Graph5.Dock = System.Windows.Forms.DockStyle.Fill
        Legend5.Name = "Legend1"
        Me.Graph5.Legends.Add(Legend5)
        Me.Graph5.Location = New System.Drawing.Point(4, 4)
        Me.Graph5.Margin = New System.Windows.Forms.Padding(4)
        Me.Graph5.Name = "Graph5"
        Me.Graph5.Size = New System.Drawing.Size(1191, 320)
        Me.Graph5.SuppressExceptions = True
        Me.Graph5.TabIndex = 2
        Me.Graph5.Text = "Chart1"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.txtPrintData)
        Me.TabPage7.Location = New System.Drawing.Point(4, 33)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1199, 328)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Daily Sales Report"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'txtPrintData
        '
        Me.txtPrintData.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrintData.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPrintData.DecimalPlaces = 0
        Me.txtPrintData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPrintData.FocusBackColor = System.Drawing.Color.White
        Me.txtPrintData.FocusForeColor = System.Drawing.Color.Black
        Me.txtPrintData.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPrintData.ForeColor = System.Drawing.Color.Silver
        Me.txtPrintData.InlineText = Nothing
        Me.txtPrintData.IsNegativeAllowed = False
        Me.txtPrintData.Location = New System.Drawing.Point(0, 0)
        Me.txtPrintData.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPrintData.MaxLines = 0.0R
        Me.txtPrintData.MaxValue = 0.0R
        Me.txtPrintData.MinValue = 0.0R
        Me.txtPrintData.Multiline = True
        Me.txtPrintData.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPrintData.Name = "txtPrintData"
        Me.txtPrintData.ReadOnly = True
        Me.txtPrintData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPrintData.ShowSearchButton = False
        Me.txtPrintData.Size = New System.Drawing.Size(1199, 328)
        Me.txtPrintData.SuppressNavigation = False
        Me.txtPrintData.TabIndex = 11
        Me.txtPrintData.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Plain
        '
        'lblCriteria
        '
        Me.lblCriteria.AutoSize = True
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.lblCriteria, 5)
        Me.lblCriteria.DisableRightButtonSwap = False
        Me.lblCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCriteria.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCriteria.Location = New System.Drawing.Point(4, 82)
        Me.lblCriteria.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCriteria.Name = "lblCriteria"
        Me.lblCriteria.SecondaryText = Nothing
        Me.lblCriteria.Size = New System.Drawing.Size(884, 37)
        Me.lblCriteria.TabIndex = 13
        Me.lblCriteria.Text = "Search more"
        Me.lblCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblreportCaption
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.lblreportCaption, 5)
        Me.lblreportCaption.DisableRightButtonSwap = False
        Me.lblreportCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblreportCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblreportCaption.Location = New System.Drawing.Point(4, 52)
        Me.lblreportCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblreportCaption.Name = "lblreportCaption"
        Me.lblreportCaption.SecondaryText = Nothing
        Me.lblreportCaption.Size = New System.Drawing.Size(884, 30)
        Me.lblreportCaption.TabIndex = 1
        Me.lblreportCaption.Text = "Report Heading"
        Me.lblreportCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnprint
        '
        Me.btnprint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnprint.FlatAppearance.BorderSize = 0
        Me.btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnprint.Image = My.Resources.Resources.print21
        Me.btnprint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnprint.Location = New System.Drawing.Point(968, 5)
        Me.btnprint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(64, 42)
        Me.btnprint.TabIndex = 8
        Me.btnprint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close_NW
        Me.btnClose.Location = New System.Drawing.Point(1112, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(99, 44)
        Me.btnClose.TabIndex = 24
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cboGraphStyle
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.cboGraphStyle, 2)
        Me.cboGraphStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGraphStyle.FocusBackColor = System.Drawing.Color.White
        Me.cboGraphStyle.FocusForeColor = System.Drawing.Color.Black
        Me.cboGraphStyle.FormattingEnabled = True
        Me.cboGraphStyle.Items.AddRange(New Object() {"Point", "FastPoint", "Bubble", "Line", "Spline", "StepLine", "FastLine", "Bar", "StackedBar", "StackedBar100", "Column", "StackedColumn", "StackedColumn100", "Area", "SplineArea", "StackedArea", "StackedArea100", "Pie", "Doughnut", "Stock", "Candlestick", "Range", "SplineRange", "RangeBar", "RangeColumn", "Radar", "Polar", "ErrorBar", "BoxPlot", "Renko", "ThreeLineBreak", "Kagi", "PointAndFigure", "Funnel", "Pyramid"})
        Me.cboGraphStyle.Location = New System.Drawing.Point(896, 86)
        Me.cboGraphStyle.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGraphStyle.Name = "cboGraphStyle"
        Me.cboGraphStyle.Size = New System.Drawing.Size(135, 29)
        Me.cboGraphStyle.StrictItemSelect = False
        Me.cboGraphStyle.SuppressNavigation = False
        Me.cboGraphStyle.TabIndex = 21
        Me.cboGraphStyle.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSearch.DecimalPlaces = 0
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtSearch.InlineText = Nothing
        Me.txtSearch.IsNegativeAllowed = False
        Me.txtSearch.Location = New System.Drawing.Point(23, 46)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSearch.MaxLines = 0.0R
        Me.txtSearch.MaxValue = 0.0R
        Me.txtSearch.MinValue = 0.0R
        Me.txtSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.ShowSearchButton = False
        Me.txtSearch.Size = New System.Drawing.Size(669, 30)
        Me.txtSearch.SuppressNavigation = False
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Plain
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LabelDCS1)
        Me.Panel2.Controls.Add(Me.txtSearch)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(705, 95)
        Me.Panel2.TabIndex = 7
        Me.Panel2.Visible = False
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Location = New System.Drawing.Point(23, 11)
        Me.LabelDCS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(139, 17)
        Me.LabelDCS1.TabIndex = 1
        Me.LabelDCS1.Text = "Search in the Report"
        '
        'frmreportDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1215, 492)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmreportDisplay"
        Me.ShowIcon = False
        Me.Text = "Report Display"
        CType(Me.ItemStockBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Graph1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.Graph2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.Graph3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.Graph4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.Graph5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblCriteria As DCSCustomControls.LabelDCS
    Friend WithEvents lblreportCaption As DCSCustomControls.LabelDCS
    Friend WithEvents ItemStockBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGVsearch As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Graph1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents cboGraphStyle As DCSCustomControls.ComboBoxDCS
    Friend WithEvents Graph2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph5 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblCompanyName As DCSCustomControls.LabelDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtPrintData As DCSCustomControls.TextBoxDCS
    Friend WithEvents cboActivePrinter As DCSCustomControls.ComboBoxDCS
End Class
