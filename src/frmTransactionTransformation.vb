' Declares the controls and private state of a Windows form built around a tab control, with tabs
' for login, export, import and a log. It also holds the disposal and construction hooks that the
' designer pattern relies on. The private fields carry state shared across the rest of the partial
' class, including a settings list, the destination connection string and a SQL helper created
' with the form.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTransactionTransformation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still disposes even if releasing the component
        ' container throws.
        Try
            ' Components are released only on explicit disposal, when disposing is True, and never
            ' on the finalizer path. The Nothing check covers a form that never created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handlers declared with Handles attach automatically
    ''' whenever the field is assigned.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpgExport As System.Windows.Forms.TabPage
    Friend WithEvents tabImport As System.Windows.Forms.TabPage
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnImportAllTransactions As System.Windows.Forms.Button
    Friend WithEvents txtJSONFileName As DCSCustomControls.TextBoxDCS
    Friend WithEvents tpgLog As System.Windows.Forms.TabPage
    Friend WithEvents txtLog As DCSCustomControls.TextBoxDCS
    Friend WithEvents dgvAccounts As DataGridView
    Friend WithEvents DESC As DataGridViewTextBoxColumn
    Friend WithEvents TaxPer As DataGridViewTextBoxColumn
    Friend WithEvents Amount As DataGridViewTextBoxColumn
    Friend WithEvents DrLID As DataGridViewTextBoxColumn
    Friend WithEvents DrLedger As DataGridViewTextBoxColumn
    Friend WithEvents CrLID As DataGridViewTextBoxColumn
    Friend WithEvents CrLedger As DataGridViewTextBoxColumn
    Friend WithEvents tpgLogin As TabPage
    Friend WithEvents btnLogin As Button
    Friend WithEvents txtPassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtUserName As DCSCustomControls.TextBoxDCS
    Friend WithEvents cboDestinationCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents tlpLogin As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblUserName As PictureBox
    Friend WithEvents lblPassword As PictureBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents ButCancel As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents chkSelectAll As CheckBox
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents cboVchtype As DCSCustomControls.ComboBoxDCS
    Friend WithEvents dgvTransactions As DataGridView
    Friend WithEvents LstCategory As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents btnDirectExport As System.Windows.Forms.Button
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblExportPath As DCSCustomControls.LabelDCS
    Friend WithEvents txtExportPath As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSelectExportFolder As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSRatePer As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtPRatePer As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSyncAll As Button

    ''' <summary>
    ''' This starts as Nothing, so code reading it must allow for the value not being set yet.
    ''' </summary>
    Private mytrans As mdlVouchertype.transSettings = Nothing
    Private MSTRhold As String
    ''' <summary>
    ''' Each form instance gets its own new list, so it is empty rather than Nothing before anything
    ''' fills it.
    ''' </summary>
    Private Settings As New List(Of mdlTransactionTransformation.clsSettings)
    Private DestCompany As String
    ''' <summary>
    ''' One SQL helper is created per form instance, when the form is constructed.
    ''' </summary>
    Private rsSourceTransactions As New sqlControl
    Private DestinationConnectionString As String
    ''' <summary>
    ''' This flag starts False for each new form.
    ''' </summary>
    Private blnLogCheck As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because the designer-declared controls are only usable
    ''' after it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
