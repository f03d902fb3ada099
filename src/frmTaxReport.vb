' Defines a Windows Forms form for tax reports that holds per-form state: string fields for
' cost-centre SQL text, Vchtype and Trtype IDs, display type and date criteria, plus one TabPage
' field for each report tab. The constructor builds the controls with InitializeComponent, and
' Dispose releases the component container before the base form cleans up.
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mblnReportLoadingComplete As Boolean
    Dim strcostCentrestring As String
    Dim strCCIDsql As String
    Dim VchtypeIDSales As String
    Dim VchtypeIDPurchase As String
    Dim VchtypeIDSalesReturn As String
    Dim VchtypeIDPurchaseReturn As String
    Dim VchtypeIDDeliveryNote As String
    Dim VchtypeIDReceiptNote As String
    Dim VchtypeIDOthers As String
    Dim VchtypeIDOtherOut As String
    Dim VchtypeIDOtherIn As String
    Dim VchtypeIDOpening As String
    Dim VchtypeIDAll As String
    Dim TrtypeIDReceipt As String
    Dim TrtypeIDPayment As String
    Dim TrtypeIDJournal As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, unlike the other string fields.
    ''' </summary>
    Dim MStrDisplayType As String = ""
    Dim MstrDatecriteria As String
    Dim UniqueID As Integer
    Dim mstrCCIDsql As String
    Dim mTabpage1 As TabPage = VAT
    Dim mTabpage2 As TabPage = B2B
    Dim mTabpage3 As TabPage = B2CL
    Dim mTabpage4 As TabPage = B2CS
    Dim mTabpage5 As TabPage = CDNR
    Dim mTabpage6 As TabPage = CDNUR
    Dim mTabpage7 As TabPage = EXP
    Dim mTabpage8 As TabPage = AT
    Dim mTabpage9 As TabPage = ATADJ
    Dim mTabpage10 As TabPage = EXEMP
    Dim mTabpage11 As TabPage = HSN
    Dim mTabpage12 As TabPage = DOCS
    Dim mTabpage13 As TabPage = MASTER
    Dim mTabpage14 As TabPage = B2BUR
    Dim mTabpage15 As TabPage = IMPS
    Dim mTabpage16 As TabPage = IMPG
    Dim mTabpage17 As TabPage = ITCR
    Dim mTabpage18 As TabPage = HSNSUM

    Dim mTabpage19 As TabPage = OUTWARDSUPPLY
    Dim mTabpage20 As TabPage = ELIGIBLEITC
    Dim mTabpage21 As TabPage = INTERESTandLATEFEE
    Dim mTabpage22 As TabPage = UNREGISTEREDSUPPLY
    Dim mTabpage23 As TabPage = TaxSplit

    ''' <summary>
    ''' InitializeComponent must run before any code touches the form's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
