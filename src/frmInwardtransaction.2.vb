' Holds the per-instance state and disposal logic of the inward transaction form: autocomplete
' lists, rate and amount working values, helper forms for reports and printing, grid columns and
' two database helpers. The fields are shared by the form's other partial parts, so their values
' persist across calls for the life of one form instance.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim MACSCSupplierName As New AutoCompleteStringCollection
    Dim MACSCExpenseLedger As New AutoCompleteStringCollection
    Dim MRatevalue1 As Double = 0
    Dim MRatevalue2 As Double = 0
    Dim MRatevalue3 As Double = 0
    Dim MRatevalue4 As Double = 0
    Dim MRatevalue5 As Double = 0
    Dim Q As New Queue(Of String)
    Private rv As New frmReportViewer
    Private rd As New frmReportDesigner
    Private PD As New frmPrintDesigner
    Private Wp As New frmWindowsPrintDesigner
    Private mstrPDFPath As String = ""
    Dim StrMastertableName As String = ""
    Dim StrDetailTableName As String = ""

    Dim SerchbatchMode As String = ""
    Dim CmbledgerId As Integer = 0
    Dim CmbledgerName As String = ""
    ''' <summary>
    ''' The connection string takes its catalog from the current company code and its server from
    ''' application settings, so the database used follows the active company.
    ''' </summary>
    Dim bsdata As New sqlControl(("password=<password>;User ID=sa;Initial Catalog=" & mdlMain.DCSApp.CompanyCode & ";Data Source=" & My.Settings.SQLServerName), True)
    Dim BlnHeldBillForSave As Boolean = False
    Dim mConvertionTYpe As String = ""
    Dim SaveCount As Integer = 0
    Dim getVsDate As String = ""
    Dim getAccountsEffectiveDateBS As String = ""
    Dim getStockEffectiveDateBS As String = ""
    ''' <summary>
    ''' These amount working values start at zero and, being fields rather than locals, keep their
    ''' last values between calls until code resets them.
    ''' </summary>
    Dim DblRate As Double = 0
    Dim DblRateAfterRDiscount As Double = 0
    Dim DblRateExclusive As Double = 0
    Dim dblQty As Double = 0
    Dim dblGrossValue As Double = 0
    Dim dblGrossValueAfterRateDiscount As Double = 0
    Dim dblGrossValueExclusive As Double = 0
    Dim dbltaxableValueAfterItemDiscount As Double = 0
    Dim dbltaxAmount As Double = 0
    Dim dblInetamount As Double = 0
    Dim dblTaxPer As Double = 0
    Dim dblItemDiscper As Double = 0
    Dim rs As New sqlControl

    Private btn1 As New DataGridViewTextBoxColumn
    Private btn2 As New DataGridViewTextBoxColumn
    Private btn3 As New DataGridViewTextBoxColumn
    Private btn4 As New DataGridViewTextBoxColumn
    Private btn5 As New DataGridViewTextBoxColumn
    Private dgv As New clsCalculationGrid

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not finalization; the Finally
            ' makes base disposal run even if that step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
