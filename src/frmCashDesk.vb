' Declares the cash desk form's controls and the state its members share: payment-mode labels,
' ledger-lock and display-option checkboxes, a toolbar panel, database helper objects, voucher and
' invoice IDs, card-holder details and pole display settings. WithEvents on each control lets
' handlers in the class bind through Handles clauses.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BarcodeFree
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports Tulpep.NotificationWindow
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmcashDesk
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelDCS12 As DCSCustomControls.LabelDCS
    Friend WithEvents chkShownumpad As CheckBox
    Friend WithEvents chkShowCurency As CheckBox
    Friend WithEvents tlpToolBar As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnNUmberPad As Button
    Friend WithEvents btnCloseSettings As Button
    Friend WithEvents lblBillAmt As DCSCustomControls.LabelDCS
    Friend WithEvents txtPayableAmount As DCSCustomControls.LabelDCS
    Friend WithEvents lblpayableAmount As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' These six payment-mode labels pair by name with the six lock checkboxes below: bank, card,
    ''' wallet, coupon, credit and cheque.
    ''' </summary>
    Friend WithEvents lblbankTransfer As DCSCustomControls.LabelDCS
    Friend WithEvents lblcardLabel As DCSCustomControls.LabelDCS
    Friend WithEvents lblWalletLabel As DCSCustomControls.LabelDCS
    Friend WithEvents lblCouponLabel As DCSCustomControls.LabelDCS
    Friend WithEvents lblCreditLabel As DCSCustomControls.LabelDCS
    Friend WithEvents lblChequeLabel As DCSCustomControls.LabelDCS
    Friend WithEvents chkFocustoCard As CheckBox
    Friend WithEvents chkLockcardledger As CheckBox
    Friend WithEvents chkLockWalletledger As CheckBox
    Friend WithEvents chkLockCouponLedger As CheckBox
    Friend WithEvents chkLockcreditLedger As CheckBox
    Friend WithEvents chkLockchequeLedger As CheckBox
    Friend WithEvents chkLockbankedger As CheckBox

    ''' <summary>
    ''' Starts as False, the Boolean default.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' Starts as an empty string, unlike the other String fields here, which start as Nothing.
    ''' </summary>
    Dim MstrMOP As String = ""
    ''' <summary>
    ''' As New with two names gives cn and rs each their own new sqlControl instance, not one shared
    ''' object.
    ''' </summary>
    Dim cn, rs As New sqlControl
    Dim CDCOLOR As ColorDialog
    Dim IntVchTypeID As Long
    Dim IntINVID As Long
    Dim MMobileNo As String
    Dim StrCardNo As String
    Dim StrCardHolderName As String
    Dim strUpdateSql, strInsertSql As String
    Dim MyCashDesk As clsCashDesk

    ''' <summary>
    ''' These three pole display settings start as False, Nothing and 0.
    ''' </summary>
    Private MLED8_BlnPoleDisplayEnabled As Boolean
    Private MLED8_Port As String
    Private MLED8_BitPerSecond As Integer

End Class
