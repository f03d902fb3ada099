<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemAnalysis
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

    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents dtpToDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cboVchtype As DCSCustomControls.ComboBoxDCS
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents DGVItemanalysis As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtpFromDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpStockHistory As System.Windows.Forms.TabPage
    Friend WithEvents dgvStockDetails As System.Windows.Forms.DataGridView
    Friend WithEvents tbpSaleandPurchase As System.Windows.Forms.TabPage
    Friend WithEvents tbpSupplier As System.Windows.Forms.TabPage
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tbpProfit As System.Windows.Forms.TabPage
    Friend WithEvents Chart4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS4 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tbpItemMovemnt As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanelDCS5 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents cboBatch As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblCostcentre As DCSCustomControls.LabelDCS
    Friend WithEvents cmbCostCentre As DCSCustomControls.ComboBoxDCS
    Friend WithEvents Label2 As DCSCustomControls.LabelDCS
    Friend WithEvents Label3 As DCSCustomControls.LabelDCS
    Friend WithEvents Label1 As DCSCustomControls.LabelDCS
    Friend WithEvents cboGraphStyle As DCSCustomControls.ComboBoxDCS
    Friend WithEvents Graph2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph5 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tbpItemCostValue As System.Windows.Forms.TabPage
    Friend WithEvents dvgCostValue As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanelDCS6 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblBalance As DCSCustomControls.LabelDCS
    Friend WithEvents LblQtyout As DCSCustomControls.LabelDCS
    Friend WithEvents lblQtyIn As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemAly As DCSCustomControls.LabelDCS
    Friend WithEvents PanelDetails As System.Windows.Forms.Panel
    Friend WithEvents lblClose As DCSCustomControls.LabelDCS
    Friend WithEvents lblDetails As DCSCustomControls.LabelDCS
    Friend WithEvents DGVAnalysisDetails As System.Windows.Forms.DataGridView
    Friend WithEvents btnsettings As System.Windows.Forms.Button
    Friend WithEvents PanelSettings As System.Windows.Forms.Panel
    Friend WithEvents cboVchtypeListReports As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSettingsCaption As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents cboVchtypeListItemMaster As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboVchtypeListItemView As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnSaveSettings As System.Windows.Forms.Button
    Friend WithEvents tbpStockQtyReport As System.Windows.Forms.TabPage
    Friend WithEvents dgvStockQtyReport As System.Windows.Forms.DataGridView
    Friend WithEvents tbpBatchCodeHistory As System.Windows.Forms.TabPage
    Friend WithEvents dgvBatchCodeHistory As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Graph1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tbpItemCustomerList As System.Windows.Forms.TabPage
    Friend WithEvents dgvItemCustomerList As System.Windows.Forms.DataGridView
End Class
