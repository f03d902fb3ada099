' Declares the form's shared state along with its construction and teardown. The state is a large
' set of public string fields, each starting as an empty string rather than Nothing, plus a few
' private flags and values and one sqlControl instance. Because the fields are public, other code
' can assign them directly on an instance; nothing in this part reads them. The constructor builds
' the designer controls, and Dispose releases the designer component container before handing off
' to the base form.
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public StrFilter As String = String.Empty
    Public SqlFormatFields As String = String.Empty
    Public SqlColumnWidth As String = String.Empty
    Public StrDuplicateFields As String = String.Empty
    Public StrFieldsReplace As String = String.Empty
    Public StrGroupBy As String = String.Empty
    Public StrFields As String = String.Empty
    Public sqlQuery As String = String.Empty
    Public sqlGraph1 As String = String.Empty
    Public sqlGraph2 As String = String.Empty
    Public sqlGraph3 As String = String.Empty
    Public sqlGraph4 As String = String.Empty
    Public sqlGraph5 As String = String.Empty
    Public SqlSumFields As String = String.Empty
    Public SqlCumilativeSumFields As String = String.Empty
    Public stkAgeRpt As String = String.Empty
    Public MstrParentIDQry As String = String.Empty
    ''' <summary>
    ''' Each name in this multi-declaration has its own As clause and initializer, so each one
    ''' starts empty; a name added without "= String.Empty" would start as Nothing instead.
    ''' </summary>
    Public strMOP As String = String.Empty, strBillType As String = String.Empty, strSystemName As String = String.Empty, strAgent As String = String.Empty, strSalesStaff As String = String.Empty, strUser As String = String.Empty, strcategory As String = String.Empty, strmanufacturer As String = String.Empty, strProductGroup As String = String.Empty, strProductType As String = String.Empty, strTaxMode As String = String.Empty, strTaxType As String = String.Empty, strState As String = String.Empty, strcostCentre As String = String.Empty, strVchType As String = String.Empty, strFromDate As String = String.Empty, strTodate As String = String.Empty, strExecutionDate As String = String.Empty, strReportname As String = String.Empty, strReportKey As String = String.Empty, strItemID As String = String.Empty, strLedgerID As String = String.Empty, strGSTType As String = String.Empty, strAccounts As String = String.Empty, strArea As String = String.Empty, strPricelist As String = String.Empty, strOrderstatus As String = String.Empty, strDepartment As String = String.Empty
    ''' <summary>
    ''' Same pattern as the line above, so String.Empty, not Nothing, is the starting value for
    ''' these fields as well.
    ''' </summary>
    Public strAgentstring As String = String.Empty, strSalesStaffstring As String = String.Empty, strUserstring As String = String.Empty, strcategorystring As String = String.Empty, strmanufacturerstring As String = String.Empty, strProductGroupstring As String = String.Empty, strTaxModestring As String = String.Empty, strTaxTypestring As String = String.Empty, strStatestring As String = String.Empty, strcostCentrestring As String = String.Empty, strVchTypestring As String = String.Empty, strBillTypestring As String = String.Empty, strSystemNamestring As String = String.Empty, strProductTypestring As String = String.Empty, strMOPstring As String = String.Empty, strGSTTypestring As String = String.Empty, strAccountsstring As String = String.Empty, strAreastring As String = String.Empty, strPriceliststring As String = String.Empty, strItemNamestring As String = String.Empty, strPartyNamestring As String = String.Empty, strOrderstatusNameString As String = String.Empty, strDepartmentString As String = String.Empty
    Public strType As Boolean = False
    Private mstrDataTableName As String = String.Empty
    Private mReportType As String = String.Empty
    Private mstrParentID As Integer = 0
    Private MblnDateChange As Boolean = False
    ''' <summary>
    ''' Field initializers run after the base constructor and before the rest of Sub New, so this
    ''' instance already exists when InitializeComponent runs.
    ''' </summary>
    Private bsdata As New sqlControl
    Private blnSupressMessage As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The check skips disposal when components is Nothing, and also when disposing is
            ' False, as in a finalizer call, where managed objects should not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still runs its own cleanup even if disposing
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
