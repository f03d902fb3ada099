' Holds the per-instance state of a Windows Forms transaction screen: autocomplete sources for
' supplier and expense-ledger entry, an e-invoice signed JSON object, report and print designer
' forms, SQL connections, grid columns and running values for a line's rate, quantity, discount
' and tax. The constructor only calls InitializeComponent. Dispose releases the designer component
' container and then the base form.
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    Private MACSCSupplierName As New AutoCompleteStringCollection()
    Private MACSCExpenseLedger As New AutoCompleteStringCollection()
    Dim einvoiceSignedJSON As New EInvoice.EInvoiceSignedJSON
    Private IntHold As Integer = 0
    Private mintshrinkMode As Integer = 1
    Private mintItemShrinkMode As Integer = 1
    '----------------------------------------------------
    Dim Q As New Queue(Of String)

    ''' <summary>
    ''' Each frmtransaction instance creates its own viewer and designer forms when it is
    ''' constructed.
    ''' </summary>
    Dim rv As New frmReportViewer
    Dim rd As New frmReportDesigner
    Dim PD As New frmPrintDesigner
    Dim Wp As New frmWindowsPrintDesigner
    Dim mstrPDFPath As String = ""
    '-----------------------------------------
    Dim StrMastertableName As String = ""
    Dim StrDetailTableName As String = ""
    ''' <summary>
    ''' Field initializers run inside New, so DCSApp.CompanyCode (used as the catalog) and
    ''' My.Settings.SQLServerName must be set before this form is created.
    ''' </summary>
    Dim bsdata As New sqlControl("password=<DB_PASSWORD>;User ID=sa;Initial Catalog=" + DCSApp.CompanyCode + ";Data Source=" + My.Settings.SQLServerName, True)
    Dim LogFileName As String = "SalesTouchEntryLog.txt"
    Dim Items As New List(Of ItemDetails)
    Dim BlnHeldBillForSave As Boolean = False
    Dim mConvertionTYpe As String = ""
    Dim SaveCount As Integer = 0
    Dim getVsDate As String = ""
    Dim getVsEfDate As String = ""
    Dim CmbledgerId As Integer = 0
    Dim CmbledgerName As String = ""
    Dim DblRate As Double = 0.0
    ''' <summary>
    ''' These working values start at zero in every new form instance.
    ''' </summary>
    Dim DblRateAfterRDiscount As Double = 0.0
    Dim DblRateExclusive As Double = 0.0
    Dim dblQty As Double = 0.0
    Dim dblGrossValue As Double = 0.0
    Dim dblGrossValueAfterRateDiscount As Double = 0.0
    Dim dblGrossValueExclusive As Double = 0.0
    Dim dbltaxableValueAfterItemDiscount As Double = 0.0
    Dim dbltaxAmount As Double = 0.0
    Dim dblInetamount As Double = 0.0 'wit tax 
    Dim dblTaxPer As Double = 0.0
    Dim dblItemDiscper As Double = 0.0
    Private rs As New sqlControl
    Private rsbal As New sqlControl
    Private btn1 As New DataGridViewTextBoxColumn
    Private btn2 As New DataGridViewTextBoxColumn
    Private btn3 As New DataGridViewTextBoxColumn
    Private btn4 As New DataGridViewTextBoxColumn
    Private btn5 As New DataGridViewTextBoxColumn
    Private dgv As New clsCalculationGrid
    '===================================================

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer registered no components, so the check
            ' avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
