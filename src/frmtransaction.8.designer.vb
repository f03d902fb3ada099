Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents tlpmaintable As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents cmbMOP As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbCostCentre As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbTaxMode As DCSCustomControls.ComboBoxDCS
    Friend WithEvents dtpVchTime As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents btnPrintSettings As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents txtCashDiscount As DCSCustomControls.TextBoxDCS
    Friend WithEvents dgvCalculation As System.Windows.Forms.DataGridView
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbStaff As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtpartyAddress As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtGSTNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmbStateCode As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbBillType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbPriceList As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbagent As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtpartyName As DCSCustomControls.TextBoxDCS
    Friend WithEvents Qty As DataGridViewTextBoxColumn
    Friend WithEvents dtpVchDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents txtvchnoPrefix As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtVchNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlbgrid As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemDiscPer As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents txtFree As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtRateDiscPer As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtItemDiscPer As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS
    Friend WithEvents txtQty As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSearch As Global.System.Windows.Forms.TextBox
    Friend WithEvents txtpartySearch As Global.System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo As Global.System.Windows.Forms.TextBox
    Friend WithEvents lblNarration As DCSCustomControls.LabelDCS
End Class
