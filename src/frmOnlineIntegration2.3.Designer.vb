Imports DCSCustomControls

Partial Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelDCS16 As LabelDCS
    Friend WithEvents txtStockTimeInterval As TextBoxDCS
    Friend WithEvents txtOrderTimeInterval As TextBoxDCS
    Friend WithEvents TableLayoutPanelDCS12 As TableLayoutPanelDCS
    Friend WithEvents btnStoreitems As Button
    Friend WithEvents btnOnlineItems As Button
    Friend WithEvents btnOrphanOnlineItems As Button
    Friend WithEvents btnorphanStoreItems As Button
    Friend WithEvents btnSimpleItems As Button
    Friend WithEvents btnvariableItems As Button
    Friend WithEvents TableLayoutPanelDCS13 As TableLayoutPanelDCS
    Friend WithEvents tlpOrdersHeading As TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS15 As TableLayoutPanelDCS
    Friend WithEvents dgvPendingOrders As DataGridView
    Friend WithEvents LabelDCS17 As LabelDCS
    Friend WithEvents tlpProcessedOrders As TableLayoutPanelDCS
    Friend WithEvents dgvprocessedOrders As DataGridView
    Friend WithEvents LabelDCS18 As LabelDCS
    Friend WithEvents dgvcancelledOrders As DataGridView
    Friend WithEvents LabelDCS19 As LabelDCS
    Friend WithEvents LabelDCS20 As LabelDCS
    Friend WithEvents dtpFromDate As DateTimePickerDCS
    Friend WithEvents rbtproducts As RadioButton
    Friend WithEvents rbtDashBoard As RadioButton
    Friend WithEvents TableLayoutPanelDCS17 As TableLayoutPanelDCS
    Friend WithEvents LabelDCS22 As LabelDCS
    Friend WithEvents txtcashbackurl As TextBoxDCS
    Friend WithEvents LabelDCS23 As LabelDCS
    Friend WithEvents cbocostCentre As ComboBoxDCS
    Friend WithEvents cboSalesVchtype As ComboBoxDCS
    Friend WithEvents LabelDCS24 As LabelDCS
    Friend WithEvents btnSyncStock As Button
    Friend WithEvents btnSyncOrders As Button
    Friend WithEvents panelWeb As Panel
    Friend WithEvents TableLayoutPanelDCS18 As TableLayoutPanelDCS
    Friend WithEvents wbForWebview As WebBrowser
    Friend WithEvents lblWebHeader As LabelDCS
    Friend WithEvents Button9 As Button
    Friend WithEvents TimerOrder As Timer
    Friend WithEvents Timerstock As Timer
    Friend WithEvents bgwOrder As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwStock As System.ComponentModel.BackgroundWorker
    Friend WithEvents Button1 As Button
    Friend WithEvents lblTimeOrder As LabelDCS
    Friend WithEvents lblTimeStock As LabelDCS
    Friend WithEvents TableLayoutPanelDCS19 As TableLayoutPanelDCS
    Friend WithEvents lnkWebsite As LinkLabel
    Friend WithEvents lnkAdminPanel As LinkLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label2 As Label
    Friend WithEvents TableLayoutPanelDCS16 As TableLayoutPanelDCS
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents txtLog As TextBox
End Class
