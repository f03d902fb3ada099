' Declares the controls and private state of a Windows Forms form. The controls are custom text
' boxes, labels, a combo box, date pickers, layout panels and three buttons. The private state
' covers edit, voucher-type and change-tracking fields, plus two sets of named integer positions.
' Every control field is WithEvents, so any handler written with a Handles clause on it is
' attached automatically when the field is assigned. The class is Partial, so these members join
' the other declarations of frmBatchShifting in one form type.
Imports BL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents txtBatchCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmbUnit As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblConversion As DCSCustomControls.LabelDCS
    Friend WithEvents txtConversion As DCSCustomControls.TextBoxDCS
    Friend WithEvents panelExistingBatch As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblbatchMode As DCSCustomControls.LabelDCS
    Friend WithEvents txtOldSRate5 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldSRate4 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldSRate3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldSRate2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldSRate1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldMRP As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldCrate As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOldPrate As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' dtpOldExpiry is the standard DateTimePicker, while dtpExpiryDate below uses the custom
    ''' DateTimePickerDCS type, so code relying on members only the custom type has cannot treat
    ''' both pickers alike.
    ''' </summary>
    Friend WithEvents dtpOldExpiry As DateTimePicker
    Friend WithEvents DCS As DCSCustomControls.LabelDCS
    Friend WithEvents lblExistingBatchCode As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS10 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS11 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS12 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS13 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS14 As DCSCustomControls.LabelDCS
    Friend WithEvents lblNewBatchCode As DCSCustomControls.LabelDCS
    Friend WithEvents tlpButton As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnClose As Button
    Friend WithEvents btnRefresh As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblNarration As DCSCustomControls.LabelDCS
    Friend WithEvents txtNarration As DCSCustomControls.TextBoxDCS
    Friend WithEvents dtpExpiryDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents txtMRP As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblNewBatchHelp As DCSCustomControls.LabelDCS


    'Attrib variables*****************

    Private mblnEditMode As Boolean
    ''' <summary>
    ''' These String, Long and Boolean fields get the language defaults until assigned: MVchTypeID,
    ''' MParentVchTypeID and mDataField read 0, mblnNoStartTrans and mblnCancelled read False, and
    ''' MVchType is Nothing.
    ''' </summary>
    Private MVchType As String
    Private MVchTypeID As Long
    Private MParentVchTypeID As Long
    Private mblnNoStartTrans As Boolean
    Private mblnCancelled As Boolean
    Private mDataField As Long

    Private IsChanged As Boolean
    Private mstrOldData As String
    Private defaultcriteria As String

    Private mytrans As mdlVouchertype.transSettings
    ''' <summary>
    ''' Positions run from 0 to 11 with no gaps or repeats, and cPrate and cCrate continue the
    ''' sequence after cItemID at 9, so a new position added to this set should take 12 to keep each
    ''' value distinct.
    ''' </summary>
    Private Const CSlNo As Integer = 0
    Private Const CItemCode As Integer = 1
    Private Const CItemName As Integer = 2
    Private Const cBarCode As Integer = 3
    Private Const cNewBarCode As Integer = 4
    Private Const CExpiry As Integer = 5
    Private Const CUnit As Integer = 6
    Private Const cRate As Integer = 7
    Private Const cMRP As Integer = 8
    Private Const cItemID As Integer = 9

    Private Const cPrate As Integer = 10
    Private Const cCrate As Integer = 11

    ''' <summary>
    ''' This second numbering runs from 0 to 13 in a different order from the set above. For
    ''' example, CMItemName is 0 and CmItemCode is 1, whereas CItemName is 2 and CItemCode is 1, so
    ''' a constant from one set cannot stand in for its namesake in the other.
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

    Private BlnrefreshItemSearchWindow As Boolean



End Class
