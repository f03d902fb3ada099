' Declares the child controls and form-level state of a Windows Forms form marked as designer
' generated: layout panels, navigation and action buttons, a ledger combo box with a balance
' label, a cheque date picker and an item grid. It also holds edit and voucher-type flags and
' fixed column indexes for two grids. No methods are declared here, so the fields and constants
' only take effect where other members of the class read or set them.
Imports EL
Imports System.ComponentModel
Imports GeneralMod
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Never assigned here, so it stays Nothing until something sets it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared Friend WithEvents, so any Handles clause on these names follows
    ''' the field, and assigning a new control moves those handlers onto it.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanelDCS8 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS13 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS14 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS15 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents windowFrame As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents panelFrame As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents headingPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents mecaption As System.Windows.Forms.Label
    Friend WithEvents WindowClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    ''' <summary>
    ''' The item grid; the column constants in the Variable Declaration region give positions in its
    ''' row cells.
    ''' </summary>
    Friend WithEvents DGVItem As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TlpQty As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS20 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tlpNetAmount As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnVersion As System.Windows.Forms.Button
    Friend WithEvents tlpUTR As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS10 As DCSCustomControls.LabelDCS
    Friend WithEvents btntxnNo As Button
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS11 As DCSCustomControls.LabelDCS
    Friend WithEvents dtpChequedate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents TableLayoutPanelDCS5 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS12 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCSChkBS As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS6 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS13 As DCSCustomControls.LabelDCS
    Friend WithEvents TxtLNameSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpLedger As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblLedgerBalance As DCSCustomControls.LabelDCS
    Friend WithEvents Label14 As DCSCustomControls.LabelDCS
    Friend WithEvents cmbLedger As DCSCustomControls.ComboBoxDCS

#Region "Variable Declaration"

    ''' <summary>
    ''' Like every field in this region, this is Private by default and shared by all members of the
    ''' form instance.
    ''' </summary>
    Dim MSTRhold As String
    Dim BlnrefreshItemSearchWindow As Boolean

    'Object for Receipt

    Dim mblnEditMode As Boolean
    Dim MVchType As String
    ''' <summary>
    ''' A voucher type kept both as text and as a numeric Long ID, so the two must be kept in step
    ''' when either changes.
    ''' </summary>
    Dim MVchTypeID As Long

    Dim MParentVchTypeID As Long

    Dim mblnNoStartTrans As Boolean
    Dim mblnCancelled As Boolean 'Finally (Del)
    Dim mDataField As Long 'Finally (Del)
    Dim IsChanged As Boolean
    Dim mstrOldData As String

    Dim defaultcriteria As String

    Dim mytrans As transSettings

    ''' <summary>
    ''' Item grid columns 0 to 9 run without a gap, then index 10 is skipped and net amount sits at
    ''' 11, so a grid needs at least 12 columns for every constant to be in range.
    ''' </summary>
    Const CSlNo = 0
    Const CLedgerCode = 1
    Const CLedgerName = 2
    Const CQty = 3
    Const cAmount = 4
    Const ctaxable = 5
    Const ctaxPer = 6
    Const ctax = 7
    Const cIGST = 8
    Const cSGST = 9
    Const cNetAmount = 11

    ''menu grid
    Const CMLedgerName = 0
    Const CmLedgerCode = 1
    Const CmHSNCODE = 2
    Const CMTaxPer = 3
    'Grid Hide

#End Region


End Class
