<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportViewer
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
        Dim ReportDataSource69 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource70 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource71 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource72 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.tblSalesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IBizERPDemo36DataSet = New InventoryBiz.IBizERPDemo36DataSet()
        Me.tblImageDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiDesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrintSelectedPrinter = New System.Windows.Forms.ToolStripMenuItem()
        Me.rpt = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ReportViewer2 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.IBizERPDemo36DataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tblSalesTableAdapter = New InventoryBiz.IBizERPDemo36DataSetTableAdapters.tblSalesTableAdapter()
        Me.tblImageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblImageDataTableAdapter1 = New InventoryBiz.IBizERPDemo36DataSetTableAdapters.tblImageDataTableAdapter()
        Me.tblImageDataTableAdapter = New InventoryBiz.IBizERPDemo36DataSetTableAdapters.tblImageDataTableAdapter()
        CType(Me.tblSalesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IBizERPDemo36DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblImageDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.IBizERPDemo36DataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblImageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblSalesBindingSource
        '
        Me.tblSalesBindingSource.DataMember = "tblSales"
        Me.tblSalesBindingSource.DataSource = Me.IBizERPDemo36DataSet
        '
        'IBizERPDemo36DataSet
        '
        Me.IBizERPDemo36DataSet.DataSetName = "IBizERPDemo36DataSet"
        Me.IBizERPDemo36DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tblImageDataBindingSource
        '
        Me.tblImageDataBindingSource.DataMember = "tblImageData"
        Me.tblImageDataBindingSource.DataSource = Me.IBizERPDemo36DataSet
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDesign, Me.CloseToolStripMenuItem, Me.TestToolStripMenuItem, Me.SwapToolStripMenuItem, Me.tsmPrint, Me.tsmPrintSelectedPrinter})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(634, 38)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmiDesign
        '
        Me.tsmiDesign.Image = My.Resources.Resources.setting
        Me.tsmiDesign.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiDesign.Name = "tsmiDesign"
        Me.tsmiDesign.Size = New System.Drawing.Size(91, 34)
        Me.tsmiDesign.Text = "Settings"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.close21
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(64, 34)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(38, 34)
        Me.TestToolStripMenuItem.Text = "test"
        Me.TestToolStripMenuItem.Visible = False
        '
        'SwapToolStripMenuItem
        '
        Me.SwapToolStripMenuItem.Name = "SwapToolStripMenuItem"
        Me.SwapToolStripMenuItem.Size = New System.Drawing.Size(47, 34)
        Me.SwapToolStripMenuItem.Text = "Swap"
        Me.SwapToolStripMenuItem.Visible = False
        '
        'tsmPrint
        '
        Me.tsmPrint.Image = My.Resources.Resources.print
        Me.tsmPrint.Name = "tsmPrint"
        Me.tsmPrint.Size = New System.Drawing.Size(75, 34)
        Me.tsmPrint.Text = "Print F6"
        '
        'tsmPrintSelectedPrinter
        '
        Me.tsmPrintSelectedPrinter.Image = My.Resources.Resources.print_30_x30
        Me.tsmPrintSelectedPrinter.Name = "tsmPrintSelectedPrinter"
        Me.tsmPrintSelectedPrinter.Size = New System.Drawing.Size(175, 34)
        Me.tsmPrintSelectedPrinter.Text = "Print To Selected printer F7"
        '
        'rpt
        '
        Me.rpt.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource69.Name = "DataSet1"
        ReportDataSource69.Value = Nothing
        Me.rpt.LocalReport.DataSources.Add(ReportDataSource69)
        Me.rpt.LocalReport.ReportEmbeddedResource = "FrontOffice54.Report1.rdlc"
        Me.rpt.LocalReport.ReportPath = "C:\DCSData\Report1.rdlc"
        Me.rpt.Location = New System.Drawing.Point(0, 38)
        Me.rpt.Name = "rpt"
        Me.rpt.Size = New System.Drawing.Size(634, 290)
        Me.rpt.TabIndex = 3
        Me.rpt.Visible = False
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource70.Name = "DataSet1"
        ReportDataSource70.Value = Nothing
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource70)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "InventoryBiz.Report1.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 38)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(634, 290)
        Me.ReportViewer1.TabIndex = 4
        Me.ReportViewer1.Visible = False
        '
        'ReportViewer2
        '
        Me.ReportViewer2.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource71.Name = "DSSales"
        ReportDataSource71.Value = Me.tblSalesBindingSource
        ReportDataSource72.Name = "DSImages"
        ReportDataSource72.Value = Me.tblImageDataBindingSource
        Me.ReportViewer2.LocalReport.DataSources.Add(ReportDataSource71)
        Me.ReportViewer2.LocalReport.DataSources.Add(ReportDataSource72)
        Me.ReportViewer2.LocalReport.EnableExternalImages = True
        Me.ReportViewer2.LocalReport.ReportEmbeddedResource = "InventoryBiz.Report4.rdlc"
        Me.ReportViewer2.Location = New System.Drawing.Point(0, 38)
        Me.ReportViewer2.Name = "ReportViewer2"
        Me.ReportViewer2.Size = New System.Drawing.Size(634, 290)
        Me.ReportViewer2.TabIndex = 5
        '
        'IBizERPDemo36DataSetBindingSource
        '
        Me.IBizERPDemo36DataSetBindingSource.DataSource = Me.IBizERPDemo36DataSet
        Me.IBizERPDemo36DataSetBindingSource.Position = 0
        '
        'tblSalesTableAdapter
        '
        Me.tblSalesTableAdapter.ClearBeforeFill = True
        '
        'tblImageBindingSource
        '
        Me.tblImageBindingSource.DataMember = "tblImageData"
        Me.tblImageBindingSource.DataSource = Me.IBizERPDemo36DataSet
        '
        'TblImageDataTableAdapter1
        '
        Me.TblImageDataTableAdapter1.ClearBeforeFill = True
        '
        'tblImageDataTableAdapter
        '
        Me.tblImageDataTableAdapter.ClearBeforeFill = True
        '
        'frmReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 328)
        Me.Controls.Add(Me.ReportViewer2)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.rpt)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmReportViewer"
        Me.Text = "Print Preview"
        CType(Me.tblSalesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IBizERPDemo36DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblImageDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.IBizERPDemo36DataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblImageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tblSalesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents IBizERPDemo36DataSet As InventoryBiz.IBizERPDemo36DataSet
    Friend WithEvents tblSalesTableAdapter As InventoryBiz.IBizERPDemo36DataSetTableAdapters.tblSalesTableAdapter
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiDesign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rpt As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents TestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportViewer2 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents SwapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IBizERPDemo36DataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents tblImageBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblImageDataTableAdapter1 As InventoryBiz.IBizERPDemo36DataSetTableAdapters.tblImageDataTableAdapter
    Friend WithEvents tblImageDataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents tblImageDataTableAdapter As InventoryBiz.IBizERPDemo36DataSetTableAdapters.tblImageDataTableAdapter
    Friend WithEvents tsmPrint As ToolStripMenuItem
    Friend WithEvents tsmPrintSelectedPrinter As ToolStripMenuItem
End Class
