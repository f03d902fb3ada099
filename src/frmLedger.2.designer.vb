Partial Class frmLedger
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents txtName As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtAliasName As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtaddress As DCSCustomControls.TextBoxDCS
    Friend WithEvents cboAccountGroup As DCSCustomControls.ComboBoxDCS
    Friend WithEvents trvAccountGroup As System.Windows.Forms.TreeView
    Friend WithEvents Advanced As System.Windows.Forms.TabPage
    Friend WithEvents tgsblnBillWise As JCS.ToggleSwitch
    Friend WithEvents tgsblnBank As JCS.ToggleSwitch
    Friend WithEvents tgsBlnWallet As JCS.ToggleSwitch
    Friend WithEvents tgsblnCoupon As JCS.ToggleSwitch
    Friend WithEvents txtTransComn As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOpen As DCSCustomControls.TextBoxDCS
    Friend WithEvents cboDRCR As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtEmail As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtmobile As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtPhone As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtTaxNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtTDS As DCSCustomControls.TextBoxDCS
    Friend WithEvents DTPDOB As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents cboCustomerCard As DCSCustomControls.ComboBoxDCS
    Friend WithEvents CboArea As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboPriceList As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboSMSSchID As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtCreditdays As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCreditlimit As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtDiscountBill As DCSCustomControls.TextBoxDCS
    Friend WithEvents TgsSmswelcom As JCS.ToggleSwitch
    Friend WithEvents TGSActive As JCS.ToggleSwitch

    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtBankAccountNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtLedgerNameUnicode As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtLedgerAliasNameUnicode As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtContactPerson As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblContactPerson As DCSCustomControls.LabelDCS
    Friend WithEvents lblState As DCSCustomControls.LabelDCS
    Friend WithEvents cmbState As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnMasterSettings As System.Windows.Forms.Button
    Friend WithEvents lblACgroup As DCSCustomControls.LabelDCS
    Friend WithEvents lblName As DCSCustomControls.LabelDCS
    Friend WithEvents lblAliasName As DCSCustomControls.LabelDCS
    Friend WithEvents lblBillWiseDiscount As DCSCustomControls.LabelDCS
End Class
