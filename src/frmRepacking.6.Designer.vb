Partial Class frmRepacking
    Inherits System.Windows.Forms.Form

    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WindowFrame As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpmaintable As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tabItems As System.Windows.Forms.TabControl
    Friend WithEvents tpgFinishedProduct As System.Windows.Forms.TabPage
    Friend WithEvents tlbgrid As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtNetAmount As DCSCustomControls.TextBoxDCS
    Friend WithEvents DGVItem As System.Windows.Forms.DataGridView
    Friend WithEvents txtItemName As DCSCustomControls.LabelDCS
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents txtrate As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents txtQty As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblQoh As DCSCustomControls.LabelDCS
    Friend WithEvents txtSerialNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtTaxPer As DCSCustomControls.TextBoxDCS
    Friend WithEvents tpgRawMaterials As System.Windows.Forms.TabPage
    Friend WithEvents tlbRawMaterials As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvItemRaw As System.Windows.Forms.DataGridView
    Friend WithEvents txtItemNameRaw As DCSCustomControls.LabelDCS
    Friend WithEvents btnFillRaw As System.Windows.Forms.Button
    Friend WithEvents LabelDCS10 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSearchRaw As System.Windows.Forms.TextBox
    Friend WithEvents dgvItemMasterRaw As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS17 As DCSCustomControls.LabelDCS
    Friend WithEvents txtNetAmountRaw As DCSCustomControls.LabelDCS
    Friend WithEvents txtRateRaw As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS21 As DCSCustomControls.LabelDCS
    Friend WithEvents txtQtyRaw As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS22 As DCSCustomControls.LabelDCS
    Friend WithEvents lblQOHRaw As DCSCustomControls.LabelDCS
    Friend WithEvents txtSerialNoRaw As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtTaxPerRaw As DCSCustomControls.TextBoxDCS
    Friend WithEvents tpgScrap As System.Windows.Forms.TabPage
    Friend WithEvents tlbScrap As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvItemScrap As System.Windows.Forms.DataGridView
    Friend WithEvents txtItemNameScrap As DCSCustomControls.LabelDCS
    Friend WithEvents btnFillScrap As System.Windows.Forms.Button
    Friend WithEvents LabelDCS11 As DCSCustomControls.LabelDCS
End Class
