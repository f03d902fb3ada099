' Declares the controls and form-level fields of a Windows Forms offers screen and holds no logic
' of its own. The controls are declared WithEvents, so event handlers declared with Handles attach
' to whichever control each field currently refers to. The Dim fields at the end are private state
' that every method of the form can share.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them moves its
    ''' Handles-based handlers to the new control, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents btnDayBoundary As System.Windows.Forms.Button
    Friend WithEvents chkCategory As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents txtPointsValue As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS65 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' The controls declared after this TabPage use the bill-wise names, while btnDayBoundary,
    ''' chkCategory and txtPointsValue above it do not.
    ''' </summary>
    Friend WithEvents Billwiseoffer As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanelDCS12 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtbillwiseamountgreaterthan As DCSCustomControls.TextBoxDCS
    Friend WithEvents cbobilltypeofoffer As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS74 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS77 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS13 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS73 As DCSCustomControls.LabelDCS
    Friend WithEvents txtbillwiseitem As System.Windows.Forms.TextBox
    Friend WithEvents LabelDCS68 As DCSCustomControls.LabelDCS
    Friend WithEvents txtbillwisefreeqty As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS70 As DCSCustomControls.LabelDCS
    Friend WithEvents txtbillwiseitemratefixed As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnbillwiseadditemtogrid As System.Windows.Forms.Button
    Friend WithEvents dgvbillwiseitem As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanelDCS14 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtbillwisecashdiscamt As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtbillwisecashdiscper As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS67 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS66 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' These grid columns are Friend fields like the controls, so code elsewhere in the assembly
    ''' can reach them by name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim fields are Private and have no initializer, so MblnEditMode starts False,
    ''' CurRowPos starts at 0 and BlnrefreshItemSearchWindow starts False.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim CurRowPos As Integer
    Dim BlnrefreshItemSearchWindow As Boolean

    ''' <summary>
    ''' With no initializer, mytrans holds its type's default value until it is assigned.
    ''' </summary>
    Dim mytrans As mdlVouchertype.transSettings

End Class
