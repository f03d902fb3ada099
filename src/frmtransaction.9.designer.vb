Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDiscountPer As DCSCustomControls.LabelDCS
    Friend WithEvents lblDiscountAmount As DCSCustomControls.LabelDCS
    Friend WithEvents lblRoundOff As DCSCustomControls.LabelDCS
    Friend WithEvents txtNarration As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtDiscper As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtDiscAmount As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtRoundOff As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblEmail As DCSCustomControls.LabelDCS
    Friend WithEvents txtEmail As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblOtherexpense As DCSCustomControls.LabelDCS
    Friend WithEvents txtOtherExpense As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPartyNew As System.Windows.Forms.Button
    Friend WithEvents btnPartyEdit As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtItemDiscAmount As DCSCustomControls.TextBoxDCS

    Friend WithEvents panelsearch As Panel

    Friend WithEvents tlpitem As DCSCustomControls.TableLayoutPanelDCS

    Friend WithEvents dgvSubMenu As DataGridView

    Friend WithEvents btnBatchCreate As Button

    Friend WithEvents btnItemEdit As Button

    Friend WithEvents btnNew As Button

    Friend WithEvents btnView As Button

    Friend WithEvents cboSearchType As DCSCustomControls.ComboBoxDCS

    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblEffectivedate As DCSCustomControls.LabelDCS
    Friend WithEvents DtpEffectiveDate As DateTimePicker
    Friend WithEvents txtRefNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents Invoiceno As DCSCustomControls.LabelDCS
    Friend WithEvents Label11 As DCSCustomControls.LabelDCS
    Friend WithEvents lblTaxmode As DCSCustomControls.LabelDCS
    Friend WithEvents lblStaff As DCSCustomControls.LabelDCS
    Friend WithEvents Label14 As DCSCustomControls.LabelDCS
    Friend WithEvents Label1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblMobile As DCSCustomControls.LabelDCS
    Friend WithEvents lblPriceList As DCSCustomControls.LabelDCS
    Friend WithEvents LBLsTATE As DCSCustomControls.LabelDCS
    Friend WithEvents lblBillType As DCSCustomControls.LabelDCS
    Friend WithEvents lblBalance As DCSCustomControls.LabelDCS
    Friend WithEvents lblcashDiscount As DCSCustomControls.LabelDCS
    Friend WithEvents lblagent As DCSCustomControls.LabelDCS
    Friend WithEvents lblCostcentre As DCSCustomControls.LabelDCS
    Friend WithEvents txtItemName As DCSCustomControls.LabelDCS
    Friend WithEvents txtNetAmount As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemDiscAmount As DCSCustomControls.LabelDCS
    Friend WithEvents lblSelected As DCSCustomControls.LabelDCS
    Friend WithEvents Label3 As DCSCustomControls.LabelDCS
    Friend WithEvents btngrid As Button
    Friend WithEvents lblGSTNo As DCSCustomControls.LabelDCS
    Friend WithEvents panelPrintSettings As Panel
    Friend WithEvents tlpPrint As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
End Class
