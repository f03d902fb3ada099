' Declares form-level state: layout panels, labels and text boxes for five sales-rate rows, an MRP
' box, a tax-mode combo, fields for voucher type, edit mode and transaction settings, and
' column-index constants. The constants fall into four separate sets, told apart by prefix: plain
' c/C, cRaw, cScrap and CM. Each set starts at 0 and runs without gaps, so adding or moving a
' column means renumbering every later constant in that set. Option Strict Off allows late binding
' and implicit narrowing conversions anywhere in this class.
Option Strict Off
Imports InventoryBiz.StartUp
Imports InventoryBiz.DataModel
Imports InventoryBiz.DataModel.clsFillCombo
Imports InventoryBiz.DataModel.clsFillCombo.FillComboTypes
Imports InventoryBiz.clsMainappCode
Imports InventoryBiz.clsAllmodulesCode
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents txtSrate1Per As DCSCustomControls.TextBoxDCS
    ''' <summary>
    ''' Rates 2 to 5 each repeat the same group as rate 1: a table layout panel holding a rate box,
    ''' a label and a percentage box. This mirrors the cSRateNPer and cSRateN constant pairs below.
    ''' </summary>
    Friend WithEvents tlpSrate2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSrate2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblSRate2 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSrate2Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpSrate3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSrate3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblSRate3 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSrate3Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpSrate4 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSrate4 As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblSRate4 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSrate4Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpSrate5 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSrate5 As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblSRate5 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSrate5Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS14 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' Unlike the controls around it, this is a standard WinForms TextBox rather than a
    ''' DCSCustomControls type.
    ''' </summary>
    Friend WithEvents txtMRP As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxmode As DCSCustomControls.LabelDCS
    Friend WithEvents cmbTaxMode As DCSCustomControls.ComboBoxDCS

#Region "   Dec"

    Dim MSTRhold As String

    Dim BlnrefreshItemSearchWindow As Boolean

#End Region

#Region "Program Dcl"
    Dim mblnEditMode As Boolean 'declared for checking the form is in edit mode
    Dim MVchType As String
    Dim MVchTypeID As Long
    Dim MParentVchTypeID As Long
    Dim mblnNoStartTrans As Boolean
    Dim mblnCancelled As Boolean
    Dim IsChanged As Boolean
    Dim mstrOldData As String
    Dim defaultcriteria As String
    Dim mytrans As mdlVouchertype.transSettings
#End Region

#Region "Item combo Dcl"

    ''' <summary>
    ''' This set runs from 0 to 39, so it has 40 positions. It is the only set with stock and
    ''' entered quantity columns ahead of cQty, and the only one with sales-rate columns.
    ''' </summary>
    Private Const CSlNo As Integer = 0
    Private Const CItemCode As Integer = 1
    Private Const CItemName As Integer = 2
    Private Const cBarCode As Integer = 3
    Private Const CExpiry As Integer = 4
    Private Const CUnit As Integer = 5
    Private Const CSerialNo As Integer = 6
    Private Const cStockQty As Integer = 7
    Private Const cEnteredQty As Integer = 8
    Private Const cQty As Integer = 9
    Private Const cRate As Integer = 10
    Private Const cMRP As Integer = 11
    ''' <summary>
    ''' Each sales rate takes two adjacent positions, the percentage first and then the value. For
    ''' rate n, the percentage is at 10+2n and the value at 11+2n. For example, rate 3 gives 16 and
    ''' 17, which matches cSRate3Per and cSRate3.
    ''' </summary>
    Private Const cSRate1Per As Integer = 12
    Private Const cSRate1 As Integer = 13
    Private Const cSRate2Per As Integer = 14
    Private Const cSRate2 As Integer = 15
    Private Const cSRate3Per As Integer = 16
    Private Const cSRate3 As Integer = 17
    Private Const cSRate4Per As Integer = 18
    Private Const cSRate4 As Integer = 19
    Private Const cSRate5Per As Integer = 20
    Private Const cSRate5 As Integer = 21
    Private Const cGrossAmt As Integer = 22
    Private Const ctaxable As Integer = 23
    Private Const ctaxPer As Integer = 24
    Private Const ctax As Integer = 25
    Private Const cGSTTaxPer As Integer = 26
    Private Const cNetAmount As Integer = 27
    Private Const cItemID As Integer = 28
    Private Const cRateinclusive As Integer = 29
    Private Const cPrate As Integer = 30
    Private Const cCrate As Integer = 31
    Private Const cCratewithtax As Integer = 32
    Private Const cGrossValueAfterRateDiscount As Integer = 33
    Private Const cNonTaxable As Integer = 34
    Private Const cCCessPer As Integer = 35
    Private Const cCCompCessQty As Integer = 36
    Private Const cStockMRP As Integer = 37
    Private Const cCoolie As Integer = 38
    Private Const cGroupItemID As Integer = 39
    ''' <summary>
    ''' Positions 0 to 6 (serial number through serial-no column) match the first set. After that
    ''' the sets differ: this one has no stock or entered quantity columns and no sales rates, so
    ''' cRawQty is 7 while cQty is 9. A constant from one set cannot stand in for its namesake in
    ''' another.
    ''' </summary>
    Private Const cRawSlNo As Integer = 0
    Private Const cRawItemCode As Integer = 1
    Private Const cRawItemName As Integer = 2
    Private Const cRawBarCode As Integer = 3
    Private Const cRawExpiry As Integer = 4
    Private Const cRawUnit As Integer = 5
    Private Const cRawSerialNo As Integer = 6
    Private Const cRawQty As Integer = 7
    Private Const cRawRate As Integer = 8
    Private Const cRawMRP As Integer = 9
    Private Const cRawGrossAmt As Integer = 10
    Private Const cRawtaxable As Integer = 11
    Private Const cRawtaxPer As Integer = 12
    Private Const cRawtax As Integer = 13
    Private Const cRawGSTTaxPer As Integer = 14
    Private Const cRawNetAmount As Integer = 15
    Private Const cRawItemID As Integer = 16
    Private Const cRawRateinclusive As Integer = 17
    Private Const cRawPrate As Integer = 18
    Private Const cRawCrate As Integer = 19
    Private Const cRawCrateWithTax As Integer = 20
    Private Const cRawGrossValueAfterRateDiscount As Integer = 21
    Private Const cRawNonTaxable As Integer = 22
    Private Const cRawCCessPer As Integer = 23
    Private Const cRawCCompCessQty As Integer = 24
    Private Const cRawStockMRP As Integer = 25
    Private Const cRawCoolie As Integer = 26
    ''' <summary>
    ''' Only this set has the two finished-item columns at 27 and 28. That pushes cRawGroupItemID to
    ''' 29.
    ''' </summary>
    Private Const cRawFinishedItemStockID As Integer = 27
    Private Const cRawFinishedItemID As Integer = 28
    Private Const cRawGroupItemID As Integer = 29
    ''' <summary>
    ''' Position for position, this set matches the cRaw set through the coolie column at 26. It
    ''' stops there, with no finished-item or group-item columns, so it has 27 positions (0 to 26).
    ''' </summary>
    Private Const cScrapSlNo As Integer = 0
    Private Const cScrapItemCode As Integer = 1
    Private Const cScrapItemName As Integer = 2
    Private Const cScrapBarCode As Integer = 3
    Private Const cScrapExpiry As Integer = 4
    Private Const cScrapUnit As Integer = 5
    Private Const cScrapSerialNo As Integer = 6
    Private Const cScrapQty As Integer = 7
    Private Const cScrapRate As Integer = 8
    Private Const cScrapMRP As Integer = 9
    Private Const cScrapGrossAmt As Integer = 10
    Private Const cScraptaxable As Integer = 11
    Private Const cScraptaxPer As Integer = 12
    Private Const cScraptax As Integer = 13
    Private Const cScrapGSTTaxPer As Integer = 14
    Private Const cScrapNetAmount As Integer = 15
    Private Const cScrapItemID As Integer = 16
    Private Const cScrapRateinclusive As Integer = 17
    Private Const cScrapPrate As Integer = 18
    Private Const cScrapCrate As Integer = 19
    Private Const cScrapCrateWithTax As Integer = 20
    Private Const cScrapGrossValueAfterRateDiscount As Integer = 21
    Private Const cScrapNonTaxable As Integer = 22
    Private Const cScrapCCessPer As Integer = 23
    Private Const cScrapCCompCessQty As Integer = 24
    Private Const cScrapStockMRP As Integer = 25
    Private Const cScrapCoolie As Integer = 26
    ''' <summary>
    ''' This set uses its own 15-position order (0 to 14), with the item name before the item code.
    ''' That is the reverse of the other sets, where the code is 1 and the name is 2. Using
    ''' CItemName (2) in place of CMItemName (0) would read the batch column instead of the name.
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
    Private Const CmCoolieAmt As Integer = 14

#End Region

#Region "  Dec  PriceList Details"

#End Region

End Class
