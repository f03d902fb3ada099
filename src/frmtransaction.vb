' Declares a transaction form's designer-made controls, its working fields, and two sets of
' integer constants that fix column positions in two grids. Fields start at their type defaults:
' numbers are zero, Booleans False, strings and objects Nothing until assigned. Reading cells
' through these constants rather than literal positions means a column move needs only one value
' changed.
Imports Google.Apis.Drive.v3.Data
Imports MessagingToolkit.Barcode
Imports Gma.QrCodeNet.Encoding
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports DCSCustomControls
Imports System.Data.SqlClient
Imports System.IO
Imports Google.Apis.Drive.v3
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Threading
Imports System.IO.IsolatedStorage
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports BarcodeFree
Imports System.IO.Ports
Imports Tulpep.NotificationWindow
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports System.Security.Policy
Imports System.Web
Imports System.Web.UI
Imports System.Drawing.Drawing2D
Imports BSDateLibrary
Imports InventoryBiz.clsBSDALibrary
Imports Google.Apis.Drive.v3.Data.File
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.ComponentModel
Imports InventoryBiz.EInvoice
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are declared WithEvents so handlers can attach through Handles clauses, and renaming a
    ''' field breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents ChkEnabledAutoUploadEinvoice As CheckBox
    Friend WithEvents lblclose As System.Windows.Forms.Label
    Friend WithEvents txtSrate3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSrate2 As DCSCustomControls.TextBoxDCS

#Region "Variable Declaration"

    ''' <summary>
    ''' At class level Dim means the same as Private, so every field here is visible only inside
    ''' this form, whichever keyword it uses.
    ''' </summary>
    Private Custpoint As Double
    Dim temCrate As Double
    Dim MyOfferDetails As OfferDetails
    Dim MdblWeighingmachineValue As Double
    Dim MWM_IdentifierLen As Integer
    Dim blnIsWindowDirty As Boolean
    Dim MSTRhold As String
    Dim StrLastAddeddItemForPOleDisplay As String
    Private BlnrefreshItemSearchWindow As Boolean

    ''' <summary>
    ''' No writer is created here, so the field stays Nothing until code assigns it, and any use
    ''' before that raises a NullReferenceException.
    ''' </summary>
    Dim objStreamWriter As StreamWriter

    Dim MVchType As String
    Dim MVchTypeID As Long
    Dim MParentVchTypeID As Long
    Dim mblnNoStartTrans As Boolean
    Dim mblnCancelled As Boolean
    Private IsChanged As Boolean
    Private mstrOldData As String
    Dim defaultcriteria As String
    Dim PrintCopies As Integer

    Dim mytrans As mdlVouchertype.transSettings


    'total no of columns in the grid
    Private Const CSlNo As Integer = 0
    ''' <summary>
    ''' The first set of indexes runs from 0 to 49 with no gaps, so inserting a column means
    ''' renumbering every constant after it. For example, adding one before cQty would move cQty
    ''' from 7 to 8 and cItemID from 25 to 26.
    ''' </summary>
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
    Private Const cNetAmount As Integer = 24
    Private Const cItemID As Integer = 25

    ''' <summary>
    ''' This numbering carries on at 26, directly after cItemID at 25, so these columns belong to
    ''' the same grid as those above.
    ''' </summary>
    Private Const cRateinclusive As Integer = 26
    Private Const cPrate As Integer = 27
    Private Const cGrossValueAfterRateDiscount As Integer = 28
    Private Const cNonTaxable As Integer = 29

    Private Const cCCessPer As Integer = 30
    Private Const cCCompCessQty As Integer = 31
    Private Const cFloodCessPer As Integer = 32
    Private Const cFloodCessAmt As Integer = 33
    Private Const cStockMRP As Integer = 34
    Private Const cAgentCommPer As Integer = 35
    Private Const cCoolie As Integer = 36
    Private Const cBlnOfferItem As Integer = 37
    Private Const cStrOfferDetails As Integer = 38
    Private Const cCostRate As Integer = 39
    Private Const cCostValue As Integer = 40
    Private Const CCategoryID As Integer = 41
    Private Const COldItem As Integer = 42
    Private Const cQtyBeforeOffer As Integer = 43
    Private Const cFreeBeforeOffer As Integer = 44
    ''' <summary>
    ''' CMinRate and CMaxRate are 45 and 46 here, while the second set puts CmMinRate and CmMaxRate
    ''' at 19 and 20, so each constant must index only the grid its own set describes.
    ''' </summary>
    Private Const CMinRate As Integer = 45
    Private Const CMaxRate As Integer = 46
    Private Const CSrate1 As Integer = 47
    Private Const CSrate2 As Integer = 48
    Private Const CSrate3 As Integer = 49


    'total no of columns in the grid
    Private Const CMItemName As Integer = 0
    ''' <summary>
    ''' The second set also counts from 0 without gaps, up to 22. It puts the item name at 0 and the
    ''' code at 1, the reverse of CItemName at 2 and CItemCode at 1.
    ''' </summary>
    Private Const CmItemCode As Integer = 1
    Private Const CmBatchUnique As Integer = 2
    Private Const CMExpiry As Integer = 3
    Private Const CMSrate As Integer = 4
    Private Const CMArate As Integer = 5
    Private Const CMMRP As Integer = 6
    Private Const CMUnit As Integer = 7
    Private Const CMTaxPer As Integer = 8
    Private Const CMRateIncl As Integer = 9
    Private Const CmCrate As Integer = 10
    Private Const CmPrate As Integer = 11
    Private Const CmUnitID As Integer = 12
    Private Const CmCessPer As Integer = 13
    Private Const CmCompCessPer As Integer = 14
    Private Const CmAgentCommPer As Integer = 15
    Private Const CmCoolieAmt As Integer = 16
    Private Const CmFloodCessPer As Integer = 17
    Private Const CmCategoryID As Integer = 18
    Private Const CmMinRate As Integer = 19
    Private Const CmMaxRate As Integer = 20
    Private Const CmSrate2 As Integer = 21
    Private Const CmSrate3 As Integer = 22


#End Region

End Class
