Partial Class frmcashDesk
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents tlpAdvanced As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents cmbBankTransferLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbChequeLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbCouponsLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbWalletsLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbCardLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbCreditLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents dtpChequeDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents tlpNumericPad As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dot As DCSCustomControls.LabelDCS
    Friend WithEvents Clear As DCSCustomControls.LabelDCS
    Friend WithEvents Zero As DCSCustomControls.LabelDCS
    Friend WithEvents Nine As DCSCustomControls.LabelDCS
    Friend WithEvents Eight As DCSCustomControls.LabelDCS
    Friend WithEvents Seven As DCSCustomControls.LabelDCS
    Friend WithEvents Six As DCSCustomControls.LabelDCS
    Friend WithEvents Five As DCSCustomControls.LabelDCS
    Friend WithEvents Four As DCSCustomControls.LabelDCS
    Friend WithEvents Three As DCSCustomControls.LabelDCS
    Friend WithEvents two As DCSCustomControls.LabelDCS
    Friend WithEvents One As DCSCustomControls.LabelDCS
    Friend WithEvents BackSpace As DCSCustomControls.LabelDCS
    Friend WithEvents lblBillAmountValue As DCSCustomControls.LabelDCS
    Friend WithEvents lblBalanceValue As DCSCustomControls.LabelDCS
    Friend WithEvents lblLedger As DCSCustomControls.LabelDCS
    Friend WithEvents Label16 As DCSCustomControls.LabelDCS
    Friend WithEvents txtCredit As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCard As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtWallets As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCoupons As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCheque As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtBankTransfer As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtWalletsCommission As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCardCommission As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtBankTransferCommission As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCardNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblCash As DCSCustomControls.LabelDCS
End Class
