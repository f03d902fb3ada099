Partial Class frmItemBatch
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblBoxSrate3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblBoxSrate4 As DCSCustomControls.LabelDCS
    Friend WithEvents lblBoxSrate5 As DCSCustomControls.LabelDCS
    Friend WithEvents lblPrate As DCSCustomControls.LabelDCS
    Friend WithEvents lblCrate As DCSCustomControls.LabelDCS
    Friend WithEvents lblMRP As DCSCustomControls.LabelDCS
    Friend WithEvents lblSRate1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSRate2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSRate3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSRate4 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSRate5 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents DGVsearch As System.Windows.Forms.DataGridView
    Friend WithEvents chkAutoCalculate As System.Windows.Forms.CheckBox
    Friend WithEvents chkBoxAutocalculate As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblItemName As DCSCustomControls.LabelDCS
    Friend WithEvents lblExpiryDate As DCSCustomControls.LabelDCS
    Friend WithEvents Label2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblBatchUniquePiece As DCSCustomControls.LabelDCS
    Friend WithEvents lblBatchUniquePacket As DCSCustomControls.LabelDCS
    Friend WithEvents lblBatchUniqueBox As DCSCustomControls.LabelDCS
    Friend WithEvents chkDeactive As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanel4 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanel3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanel6 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanel5 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvCostRates As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents txtTaxInclusiveRate As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents txtTaxInclusiveRatePacket As DCSCustomControls.LabelDCS
    Friend WithEvents txtTaxInclusiveRateBox As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
End Class
