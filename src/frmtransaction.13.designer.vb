Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtGiftVoucherNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtGvDiscount As DCSCustomControls.LabelDCS
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tlpQOH As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS27 As DCSCustomControls.LabelDCS
    Friend WithEvents lblQty As DCSCustomControls.LabelDCS
    Friend WithEvents btnGenEwayBill As Button
    Friend WithEvents lblMRPValue As DCSCustomControls.LabelDCS
    Friend WithEvents tlpButtons As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As Button
    Friend WithEvents btnHold As Button
    Friend WithEvents btnPrint As Button
    Friend WithEvents tlpTaxPer As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtTaxPer As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpSerialNo As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSerialNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpTaxInclusive As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents cboTaxInclusive As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS28 As DCSCustomControls.LabelDCS
    Friend WithEvents btnShrinkItem As Button
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblSerialNo As DCSCustomControls.LabelDCS
    Friend WithEvents tlpEInvoiceIRN As TableLayoutPanel
    Friend WithEvents txtEInvoiceIRN As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblEInvoiceIRN As DCSCustomControls.LabelDCS
    Friend WithEvents btnEInvoiceJSON As Button
    Friend WithEvents btnImportSignedJSON As Button
    Friend WithEvents panelFrame As TableLayoutPanel
    Friend WithEvents headingPanel As FlowLayoutPanel
    Friend WithEvents btnsettings As Button
    Friend WithEvents btnRefresh As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents mecaption As Label
    Friend WithEvents WindowClose As Button
    Friend WithEvents btnNext As Button
    Friend WithEvents btnSearch As Button
    Friend WithEvents btnPrevious As Button

    Private WithEvents bsDatePicker1 As BSDateLibrary.BsDatePicker
    Friend WithEvents Label10 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelVSdate As TableLayoutPanel
    Friend WithEvents LabelDCS29 As DCSCustomControls.LabelDCS
    Friend WithEvents tlpEffectiveDateBS As TableLayoutPanel

    Private WithEvents BsDatePicker2 As BSDateLibrary.BsDatePicker
    Friend WithEvents LabelDCS30 As DCSCustomControls.LabelDCS
    Friend WithEvents GrpLedger As GroupBox
    Friend WithEvents CmbLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btneinvoice As Button
    Friend WithEvents Button4 As Button
End Class
