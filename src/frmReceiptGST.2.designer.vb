Imports DCSCustomControls

Partial Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    Friend WithEvents tlpmaintable As TableLayoutPanelDCS
    Friend WithEvents cmbStaff As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtVchNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents Label9 As LabelDCS
    Friend WithEvents Label13 As LabelDCS
    Friend WithEvents Label10 As LabelDCS
    Friend WithEvents dtpVchDate As DateTimePickerDCS
    Friend WithEvents Label11 As LabelDCS
    Friend WithEvents dtpVchTime As DateTimePickerDCS
    Friend WithEvents lblTaxmode As LabelDCS
    Friend WithEvents cmbTaxMode As ComboBoxDCS
    Friend WithEvents txtvchnoPrefix As TextBoxDCS
    Friend WithEvents txtRefNo As TextBoxDCS
    Friend WithEvents LabelDCS5 As LabelDCS
    Friend WithEvents tlbgrid As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tlpButton As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtLedgerName As LabelDCS
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents LabelDCS8 As LabelDCS
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtNarration As DCSCustomControls.TextBoxDCS
    Friend WithEvents dgvItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS3 As LabelDCS
    Friend WithEvents txtNetAmount As LabelDCS
    Friend WithEvents txtAmount As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS2 As LabelDCS
    Friend WithEvents lblQoh As DCSCustomControls.LabelDCS
    Friend WithEvents tlpAmount As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvCalculation As System.Windows.Forms.DataGridView
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblBalance As LabelDCS
    Friend WithEvents lblParty As LabelDCS
    Friend WithEvents lblMobile As LabelDCS
    Friend WithEvents lblBillType As LabelDCS
    Friend WithEvents cmbBillType As ComboBoxDCS
    Friend WithEvents lblCostcentre As LabelDCS
    Friend WithEvents cmbCostCentre As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtpartySearch As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents LBLsTATE As DCSCustomControls.LabelDCS
    Friend WithEvents cmbStateCode As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnPartyNew As System.Windows.Forms.Button
    Friend WithEvents btnPartyEdit As System.Windows.Forms.Button
    Friend WithEvents lblEffectivedate As DCSCustomControls.LabelDCS
    Friend WithEvents DtpEffectiveDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtGSTNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblGSTNo As DCSCustomControls.LabelDCS
    Friend WithEvents panelsearch As Windows.Forms.Panel
    Friend WithEvents TableLayoutPanelDCS4 As TableLayoutPanelDCS
    Friend WithEvents Label3 As LabelDCS
    Friend WithEvents dgvSubMenu As DataGridView
    Friend WithEvents btnItemEdit As Button
    Friend WithEvents btnNew As Button
    Friend WithEvents btnView As Button
End Class
