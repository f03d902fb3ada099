' Designer-declared partial Windows Forms class that holds a form's controls: text boxes, checked
' lists for departments and voucher types with companion check boxes, a staff combo box, and data
' grid columns for a view flag, field name, alias and width, plus private string and settings
' state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so procedures can bind these controls' events with Handles clauses, and
    ''' Friend so code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents txtItem As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpDepartment As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents txtDepartmentSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents lstDepartment As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents txtCostCentreSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents ChkVoucherType As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxDCS1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents LstVchType As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents View As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FieldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FieldNameAlias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FieldWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblStaff As DCSCustomControls.LabelDCS
    Friend WithEvents cmbStaff As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS


    Private MStrInstantView As String
    Private MStrInstantView1 As String

    ''' <summary>
    ''' Holds a transSettings value from mdlVouchertype for this form instance.
    ''' </summary>
    Private mytrans As mdlVouchertype.transSettings

    Private ReportTreeName As String
End Class
