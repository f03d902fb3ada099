Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEffectiveDate As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS6 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents tlpTopRight As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnsettings As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents dtpVchDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtVchNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblDiscountAmount As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents btnrate As System.Windows.Forms.RadioButton
    Friend WithEvents btnParty As System.Windows.Forms.RadioButton
    Friend WithEvents btnMobile As System.Windows.Forms.RadioButton
    Friend WithEvents btnDiscount As System.Windows.Forms.RadioButton
    Friend WithEvents One As DCSCustomControls.LabelDCS
    Friend WithEvents dot As DCSCustomControls.LabelDCS
    Friend WithEvents Clear As DCSCustomControls.LabelDCS
    Friend WithEvents BackSpace As DCSCustomControls.LabelDCS
    Friend WithEvents Zero As DCSCustomControls.LabelDCS
    Friend WithEvents Nine As DCSCustomControls.LabelDCS
    Friend WithEvents Eight As DCSCustomControls.LabelDCS
    Friend WithEvents Seven As DCSCustomControls.LabelDCS
    Friend WithEvents Six As DCSCustomControls.LabelDCS
    Friend WithEvents Five As DCSCustomControls.LabelDCS
    Friend WithEvents Four As DCSCustomControls.LabelDCS
    Friend WithEvents Three As DCSCustomControls.LabelDCS
    Friend WithEvents two As DCSCustomControls.LabelDCS
    Friend WithEvents btnEnter As DCSCustomControls.LabelDCS
    Friend WithEvents panelpartyprofile As System.Windows.Forms.Panel
End Class
