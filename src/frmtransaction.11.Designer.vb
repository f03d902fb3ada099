Imports DCSCustomControls

Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOffer As Button
    Friend WithEvents lblSelectedVChIDS As DCSCustomControls.LabelDCS
    Friend WithEvents DGVBillSearch As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptodate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents TableLayoutPanelDCS7 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtOrderDetails As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtDeliveryNoteDetails As DCSCustomControls.TextBoxDCS
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents DGVItem As System.Windows.Forms.DataGridView
    Friend WithEvents tlpItemGRid As TableLayoutPanel
    Friend WithEvents dgvItemMaster As DataGridView
    Friend WithEvents lblCustomerPoints As LabelDCS
    Friend WithEvents panelProfit As Panel
    Friend WithEvents tabRates As TabControl
    Friend WithEvents Profit As TabPage
    Friend WithEvents tlpItemProfit As TableLayoutPanelDCS
    Friend WithEvents txtprofitPercentage As LabelDCS
    Friend WithEvents txtprofitAmount As LabelDCS
    Friend WithEvents txtItemSaleValue As LabelDCS
    Friend WithEvents LabelDCS12 As LabelDCS
    Friend WithEvents LabelDCS11 As LabelDCS
    Friend WithEvents LabelDCS10 As LabelDCS
    Friend WithEvents LabelDCS4 As LabelDCS
    Friend WithEvents txtItemCostValue As LabelDCS
    Friend WithEvents Rates As TabPage
    Friend WithEvents BillProfit As TabPage
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents SerialPort2 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnExtra As Button
    Friend WithEvents PanelExtraDetails As Panel
    Friend WithEvents TableLayoutPanelDCS8 As TableLayoutPanelDCS
    Friend WithEvents txtDespatchDetail As TextBoxDCS
    Friend WithEvents LabelDCS13 As LabelDCS
    Friend WithEvents LabelDCS14 As LabelDCS
    Friend WithEvents txtDeliveryDetail As TextBoxDCS
    Friend WithEvents LabelDCS15 As LabelDCS
    Friend WithEvents txtTermsofDelivery As TextBoxDCS
    Friend WithEvents LabelDCS16 As LabelDCS
    Friend WithEvents btnCloseExtraBillDetails As Button
    Friend WithEvents tplRates As TableLayoutPanelDCS
    Friend WithEvents dgvPreviousRates As DataGridView
    Friend WithEvents LabelDCS18 As LabelDCS
    Friend WithEvents TableLayoutPanelDCS2 As TableLayoutPanelDCS
    Friend WithEvents dgvBillProfit As DataGridView
    Friend WithEvents LabelDCS17 As LabelDCS
    Friend WithEvents Particulats As DataGridViewTextBoxColumn
    Friend WithEvents Values As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanelDCS9 As TableLayoutPanelDCS
    Friend WithEvents lblItemratesCaption As LabelDCS
    Friend WithEvents btnmyreport As Button
    Friend WithEvents btnLandingCost As Button
    Friend WithEvents panelExtraCharges As Panel
    Friend WithEvents TableLayoutPanelDCS10 As TableLayoutPanelDCS
    Friend WithEvents LabelDCS20 As LabelDCS
    Friend WithEvents LabelDCS21 As LabelDCS
    Friend WithEvents LabelDCS22 As LabelDCS
    Friend WithEvents LabelDCS23 As LabelDCS
    Friend WithEvents txtCostAllocation As TextBoxDCS
End Class
