Partial Class frmExplorer
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnEditView As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tlpExplorermenu As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents DGVExplorer As System.Windows.Forms.DataGridView
    Friend WithEvents tspMain As System.Windows.Forms.ToolStrip
    Friend WithEvents lsvOPenedWindows As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblName As DCSCustomControls.LabelDCS
    Friend WithEvents Action As System.Windows.Forms.ColumnHeader
    Friend WithEvents Window As System.Windows.Forms.ColumnHeader
    Friend WithEvents RefID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblSoftwareType As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents lblOutstanding As Label
    Friend WithEvents tlpSearch As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSearch As Button
    Friend WithEvents lblSearch As DCSCustomControls.LabelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblCDKey As DCSCustomControls.LabelDCS
    Friend WithEvents lblAMCTaken As Label
    Friend WithEvents tlpBUttons As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnShowtrans As Button
    Friend WithEvents btnNew As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents CmbAmcPeriod As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtAmcAmt As TextBox
    Friend WithEvents GrpAMCDtls As GroupBox
    Friend WithEvents BtnPayNow As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents cmbCDKeys As DCSCustomControls.ComboBoxDCS
End Class
