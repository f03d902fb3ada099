' Designer-side part of a form class: it declares a ledger combo box and several labels, plus
' form-level state for edit mode, database access, voucher type, change tracking and printing. The
' constructor builds the controls, and Dispose releases the designer's component container before
' the base form cleans up.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports MessagingToolkit.Barcode
Imports System.Drawing.Printing
Imports Google.Apis.Drive.v3
Imports PdfSharp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCashCounter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods declared with Handles attach to these controls' events.
    ''' </summary>
    Friend WithEvents cmbWalletsLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS11 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS12 As DCSCustomControls.LabelDCS
    Friend WithEvents txtbalance As DCSCustomControls.LabelDCS
    Friend WithEvents txtReturnTotal As DCSCustomControls.LabelDCS
    Friend WithEvents txtSalesTotal As DCSCustomControls.LabelDCS

    Dim MblnEditMode As Boolean

    ''' <summary>
    ''' Each form instance creates its own pair of sqlControl objects before the constructor body
    ''' runs.
    ''' </summary>
    Dim cn As New sqlControl
    Dim rs As New sqlControl

    Dim MVchType As String
    Dim MVchTypeID As Int64
    Private MParentVchTypeID As Int64

    Dim mblnNoStartTrans As Boolean
    Dim mblnCancelled As Boolean
    Dim IsChanged As Boolean
    Dim mstrOldData As String

    Dim defaultcriteria As String
    Dim PrintCopies As Integer

    Dim mConvertionTYpe As String = ""

    Private mytrans As mdlVouchertype.transSettings

    Dim GSales As Integer

    ''' <summary>
    ''' Declared controls stay Nothing until InitializeComponent creates them here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, and the Nothing check covers a
            ' form with no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
