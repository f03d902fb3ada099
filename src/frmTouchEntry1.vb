' Declares the touch-entry form's state: its controls, the fixed column positions for two grids,
' scratch fields for per-line amount calculations, and links to report and print designer forms.
' Column positions are constants, so the grid layouts are fixed when compiled. The two kernel32
' imports let the process switch 64-bit file system redirection off and back on.
Imports System.IO
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are WithEvents so handlers can attach through Handles clauses; several are custom
    ''' DCSCustomControls types mixed with standard WinForms controls.
    ''' </summary>
    Friend WithEvents btnWhatsApp As System.Windows.Forms.Button
    Friend WithEvents txtvchnoPrefix As DCSCustomControls.TextBoxDCS
    Friend WithEvents GrpLedger As System.Windows.Forms.GroupBox
    Friend WithEvents CmbLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblNarration As DCSCustomControls.LabelDCS
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtpartyoutstanding As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelDCS3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS10 As DCSCustomControls.LabelDCS
    Friend WithEvents txtTQTY As DCSCustomControls.TextBoxDCS
    Friend WithEvents dgvSubMenu As System.Windows.Forms.DataGridView

    Private osk As String
    Private proc As Process

    Private LogFileName As String
    Private objStreamWriter As StreamWriter
    Private Items As List(Of mdlMain.ItemDetails)
    ''' <summary>
    ''' A class-level Dim field is Private, the same as the explicitly Private fields around it.
    ''' </summary>
    Dim blnIsWindowDirty As Boolean
    Dim mstrPDFPath As String

    Private Q As Queue(Of String)

    Dim MyOfferDetails As OfferDetails
    Private StrLastAddeddItemForPOleDisplay As String
    ''' <summary>
    ''' Column positions for the item line grid, 0 through 43 with no gaps, 44 columns in all. Code
    ''' reads and writes cells through these names, so a column inserted in the middle means
    ''' renumbering every constant after it.
    ''' </summary>
    Private Const CSlNo As Integer = 0
    Private Const CItemCode As Integer = 1
    Private Const CItemName As Integer = 2
    Private Const cBarCode As Integer = 3
    Private Const CExpiry As Integer = 4
    Private Const CUnit As Integer = 5
    Private Const CSerialNo As Integer = 6
    Private Const cQty As Integer = 7
    Private Const cFree As Integer = 8
    Private Const cRate As Integer = 9
    Private Const cCrate As Integer = 10
    Private Const cCratewithtax As Integer = 11
    Private Const cMRP As Integer = 12
    Private Const cRateDiscPer As Integer = 13
    Private Const cGrossAmt As Integer = 14
    Private Const cDiscPer As Integer = 15
    Private Const cDiscAmount As Integer = 16
    Private Const cBillDisc As Integer = 17
    Private Const ctaxable As Integer = 18
    Private Const ctaxPer As Integer = 19
    Private Const ctax As Integer = 20
    Private Const cIGST As Integer = 21
    Private Const cSGST As Integer = 22
    Private Const cCGST As Integer = 23
    Private Const cAPRate As Integer = 24
    Private Const cNetAmount As Integer = 25
    Private Const cItemID As Integer = 26
    Private Const cRateinclusive As Integer = 27
    Private Const cPrate As Integer = 28
    Private Const cGrossValueAfterRateDiscount As Integer = 29
    Private Const cNonTaxable As Integer = 30
    Private Const cCCessPer As Integer = 31
    Private Const cCCompCessQty As Integer = 32

    ''' <summary>
    ''' These continue straight after cCCompCessQty at 32; the blank line above does not mark a gap
    ''' in the numbering.
    ''' </summary>
    Private Const cFloodCessPer As Integer = 33
    Private Const cFloodCessAmt As Integer = 34
    Private Const cStockMRP As Integer = 35
    Private Const cAgentCommPer As Integer = 36
    Private Const cCoolie As Integer = 37
    Private Const cBlnOfferItem As Integer = 38
    Private Const cStrOfferDetails As Integer = 39
    Private Const CCategoryID As Integer = 40
    Private Const COldItem As Integer = 41
    Private Const CMinRate As Integer = 42
    Private Const CMaxRate As Integer = 43

    ''' <summary>
    ''' A separate set of positions, 0 through 19 (20 columns). They overlap the line grid's
    ''' numbers, so CMItemName and CSlNo are both 0; never use a constant from one set to index the
    ''' other grid.
    ''' </summary>
    Private Const CMItemName As Integer = 0
    Private Const CmItemCode As Integer = 1
    Private Const CmBatchUnique As Integer = 2
    Private Const CMExpiry As Integer = 3
    Private Const CMSrate As Integer = 4
    Private Const CMMRP As Integer = 5
    Private Const CMUnit As Integer = 6
    Private Const CMTaxPer As Integer = 7
    Private Const CMRateIncl As Integer = 8
    Private Const CmCrate As Integer = 9
    Private Const CmPrate As Integer = 10
    Private Const CmUnitID As Integer = 11
    Private Const CmCessPer As Integer = 12
    Private Const CmCompCessPer As Integer = 13
    Private Const CmAgentCommPer As Integer = 14
    Private Const CmCoolieAmt As Integer = 15
    Private Const CmFloodCessPer As Integer = 16
    Private Const CmCategoryID As Integer = 17
    Private Const CmMinRate As Integer = 18
    Private Const CmMaxRate As Integer = 19

    Dim MVchType As String
    Private MVchTypeID As Long
    Private MParentVchTypeID As Long
    Dim mblnNoStartTrans As Boolean
    Private Mrowindex As Integer
    Dim mblnCancelled As Boolean
    Private mDataField As Long
    Private IsChanged As Boolean
    Private mstrOldData As String

    Private MblnBlnOpenIndividual As Boolean
    Private PrintForm As Form
    ''' <summary>
    ''' This field has the same type as the form itself, so it can point to a second frmTouchEntry
    ''' instance.
    ''' </summary>
    Dim frmPassedForm As frmTouchEntry
    Dim rv As frmReportViewer
    Dim rd As frmReportDesigner
    Dim PD As frmPrintDesigner
    Dim Wp As frmWindowsPrintDesigner

    ''' <summary>
    ''' Scratch values for one line's amount calculation, from rate and quantity through discounts
    ''' and tax to net. They are fields rather than locals, so they keep whatever the last
    ''' calculation left in them.
    ''' </summary>
    Private DblRate As Double
    Private DblRateAfterRDiscount As Double
    Private DblRateExclusive As Double
    Private dblQty As Double
    Private dblGrossValue As Double
    Private dblGrossValueAfterRateDiscount As Double
    Private dblGrossValueExclusive As Double
    Private dbltaxableValueAfterItemDiscount As Double
    Private dbltaxAmount As Double
    Private dblInetamount As Double
    Private dblTaxPer As Double
    Private dblItemDiscper As Double
    Private MblnSubWindowLoaded As Boolean
    Private mIntHold As Integer
    Private mintcancel As Integer
    Private mledgerID As Integer
    Private mMaxID As Long
    Private mBlnStockinsert As Boolean
    Private mholdOrCancel As String
    Private mblnBackGroundWorkCompleted As Boolean

    ''' <summary>
    ''' rsHold stays Nothing until it is assigned, but bsdata is created with New whenever a form
    ''' instance is constructed.
    ''' </summary>
    Dim rsHold As sqlControl
    Dim MSTRhold As String
    Private SaveCount As Integer
    Private BlnrefreshItemSearchWindow As Boolean
    Dim StrMastertableName As String
    Dim StrDetailTableName As String
    Dim mConvertionTYpe As String
    Dim bsdata As New sqlControl
    Dim BlnHeldBillForSave As Boolean

    ''' <summary>
    ''' Despite their names, these are declared as text box columns, not button columns, and they
    ''' are not WithEvents.
    ''' </summary>
    Private btn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private btn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private btn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private btn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private btn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' clsCalculationGrid is created together with the form, so this field is never Nothing at
    ''' construction.
    ''' </summary>
    Private dgv As New clsCalculationGrid
    Private temCrate As Double

    Dim CmbledgerId As Integer
    Dim CmbledgerName As String

    Private oskProcess As Process
    ''' <summary>
    ''' Turns off file system redirection for the calling thread of a 32-bit process on 64-bit
    ''' Windows, so System32 paths reach the native folder rather than SysWOW64. SetLastError lets
    ''' Marshal.GetLastWin32Error report why a False result happened.
    ''' </summary>
    <DllImport("kernel32", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function Wow64DisableWow64FsRedirection(ByRef oldvalue As Int64) As Boolean
    End Function

    ''' <summary>
    ''' Switches redirection back on for the calling thread, which is needed after disabling it.
    ''' Without this call, later file access on that thread keeps bypassing SysWOW64.
    ''' </summary>
    <DllImport("kernel32", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Shared Function Wow64EnableWow64FsRedirection(ByRef oldvalue As Int64) As Boolean
    End Function
End Class
