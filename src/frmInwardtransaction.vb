' Declares part of a Windows Forms form class: control fields, form-level state and two sets of
' constants that index the columns of two grids. There are no methods here. Every field and
' constant is shared with the rest of the partial class, which reads and writes them.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Deployment.Internal
Imports System.Diagnostics.Eventing
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports InventoryBiz.CommonClass
Imports InventoryBiz.ConstVariables
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.FileIO
Imports PJLControls
Imports System.IO.Ports
Imports Newtonsoft.Json
Imports Tulpep.NotificationWindow

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers declared with Handles clauses bind to these controls. It
    ''' also lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents LabelDCS41 As DCSCustomControls.LabelDCS
    Friend WithEvents tlpStockEffectiveDateBs As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS42 As DCSCustomControls.LabelDCS
    Friend WithEvents GrpLedger As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS43 As DCSCustomControls.LabelDCS
    Friend WithEvents CmbLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents Label9 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS44 As DCSCustomControls.LabelDCS

    ''' <summary>
    ''' Module-level Dim fields are private to the form and keep their values between event handlers
    ''' for the form's lifetime.
    ''' </summary>
    Dim MyOfferDetails As OfferDetails
    Dim MdblWeighingmachineValue As Double
    Dim MWM_IdentifierLen As Integer

    Dim MSTRhold As String

    Dim StrLastAddeddItemForPOleDisplay As String
    Dim BlnrefreshItemSearchWindow As Boolean
    Dim MVchType As String
    Dim MVchTypeID As Long
    Dim MParentVchTypeID As Long

    'grid column indexes
    Const CSlNo = 0
    ''' <summary>
    ''' These constants have no As clause, so each takes Integer from its literal. Code that indexes
    ''' cells through them moves with any changed value.
    ''' </summary>
    Const CItemCode = 1
    Const CItemName = 2
    Const cBarCode = 3
    Const CHSNCODE = 4
    Const CExpiry = 5
    Const CUnit = 6
    Const CSerialNo = 7
    Const cQty = 8
    Const cFree = 9
    Const cRate = 10
    Const cRateDiscPer = 11
    Const cGrossAmt = 12
    Const cDiscPer = 13
    Const cDiscAmount = 14
    Const cBillDisc = 15
    Const cCrate = 16
    Const cCRateWithTax = 17
    Const cSRate1Per = 18
    Const cSRate1 = 19
    Const cSRate2Per = 20
    ''' <summary>
    ''' Numbering jumps from 20 to 41, and later 42, 45 and 49 are also not contiguous. So
    ''' intermediate columns have no constant here, and a new one must not reuse a taken index.
    ''' </summary>
    Const cGrossValueAfterRateDiscount = 41
    Const cNonTaxable = 42
    Const cFloodCessAmt = 45
    Const cBlnOfferItem = 49

    Dim mblnCancelled As Boolean
    Dim mblnNoStartTrans As Boolean
    Dim IsChanged As Boolean
    Dim mstrOldData As String

    Dim defaultcriteria As String
    'grid column indexes
    Const CMItemName = 0
    ''' <summary>
    ''' In this second set the item name sits at index 0, while in the first set it sits at index 2.
    ''' The two sets therefore cannot be used interchangeably.
    ''' </summary>
    Const CmItemCode = 1
    Const CmBatchUnique = 2
    Const CMExpiry = 3
    Const CMSrate1 = 4
    Const cmSRate2 = 5
    Const cmSRate3 = 6
    Const cmSRate4 = 7
    Const cmSRate5 = 8

    Const CMMRP = 9
    Const CMUnit = 10
    Const CMTaxPer = 11
    Const CMRateIncl = 12
    Const CmCrate = 13
    Const CmPrate = 14
    Const CmUnitID = 15
    Const CmCessPer = 16
    Const CmCompCessPer = 17
    Const CmAgentCommPer = 18
    Const CmCoolieAmt = 19
    Const CmFloodCessPer = 20
    Dim PrintCopies As Integer


    Dim mytrans As mdlVouchertype.transSettings
#Region "Declaration"

#End Region

End Class
