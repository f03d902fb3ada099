<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtItem As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpDepartment As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents txtDepartmentSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents lstDepartment As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents txtCostCentreSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents ChkVoucherType As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxDCS1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents LstVchType As DCSCustomControls.CheckedListBoxDCS
    ''' <summary>
    ''' A checkbox cell holds Nothing until it is first set, not False, so code reading this column
    ''' must treat Nothing as unchecked. A click in the cell stays in edit mode and is not stored in
    ''' the cell value until the cell leaves edit mode or CommitEdit is called.
    ''' </summary>
    Friend WithEvents View As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FieldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FieldNameAlias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FieldWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblStaff As DCSCustomControls.LabelDCS
    Friend WithEvents cmbStaff As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS

    Public strBillType As String
    Public strSystemName As String
    Public strAgent As String
    Public strSalesStaff As String
    Public strUser As String
    Public strcategory As String
    Public strmanufacturer As String
    Public strProductGroup As String
    Public strProductType As String
    Public strTaxMode As String
    Public strTaxType As String
    Public strState As String
    Public strcostCentre As String
    Public strVchType As String
    Public strFromDate As String
    Public strTodate As String
    Public strExecutionDate As String
    Public strReportname As String
    Public strReportKey As String
    Public strItemID As String
    Public strLedgerID As String
    Public strGSTType As String
    Public strAccounts As String
    Public strArea As String
    Public strPricelist As String
    Public strOrderstatus As String
    Public strDepartment As String
    Public strSalesStaffstring As String
    Public strUserstring As String
    Public strcategorystring As String
    Public strmanufacturerstring As String
    Public strProductGroupstring As String
    Public strTaxModestring As String
    Public strTaxTypestring As String
    Public strStatestring As String
    Public strcostCentrestring As String
    Public strVchTypestring As String
    Public strBillTypestring As String
    Public strSystemNamestring As String
    Public strProductTypestring As String
    Public strMOPstring As String
    Public strGSTTypestring As String
    Public strAccountsstring As String
    Public strAreastring As String
    Public strPriceliststring As String
    Public strItemNamestring As String
    Public strPartyNamestring As String
    Public strOrderstatusNameString As String
    Public strDepartmentString As String

    Private MStrInstantView As String
    Private MStrInstantView1 As String

    Private mytrans As mdlVouchertype.transSettings

    Private ReportTreeName As String
End Class
