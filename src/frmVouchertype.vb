' Holds the designer-side field declarations for a Windows Forms window: references to its grids,
' tabs, text boxes, combo boxes, check boxes, buttons, date pickers and a toggle switch, plus a
' few private working fields. Every control reference is WithEvents, so handlers declared with
' Handles clauses in the other part of this partial class attach to whatever instance the field
' currently holds. Imports here apply only to this source file, not to the class's other parts.
Imports System.Web.Script.Serialization
Imports BarcodeFree
Imports DCSCustomControls
Imports System.Runtime.Serialization.Formatters.Binary
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVouchertype
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reassigning any WithEvents field detaches its Handles-clause handlers from the old control
    ''' and attaches them to the new one, so swap controls through the field itself.
    ''' </summary>
    Friend WithEvents DgvColWidth As System.Windows.Forms.DataGridView
    Friend WithEvents chkHideZeroQtyFromVirtuaSearch As System.Windows.Forms.CheckBox
    Friend WithEvents ItemFields As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents myWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tlpReindex As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnReindex As System.Windows.Forms.Button
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents dtpfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtStartingInvNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS16 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS15 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS14 As DCSCustomControls.LabelDCS
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelDCS17 As DCSCustomControls.LabelDCS
    Friend WithEvents btnresetVchNo As System.Windows.Forms.Button
    Friend WithEvents TgsActive As JCS.ToggleSwitch
    Friend WithEvents chkTouchMode As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanelDCS6 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSecondScreen As System.Windows.Forms.Button
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelDCS23 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS31 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS34 As DCSCustomControls.LabelDCS
    Friend WithEvents txtCounterClosed As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCounterOpen As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtCounterBilling As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS18 As DCSCustomControls.LabelDCS
    Friend WithEvents cboDefaultCardBank As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS19 As DCSCustomControls.LabelDCS
    Friend WithEvents cboBillOnLoss As DCSCustomControls.ComboBoxDCS
    Friend WithEvents DateFormatter As System.Windows.Forms.CheckBox
    Friend WithEvents btngeneratecredential As System.Windows.Forms.Button
    Friend WithEvents txtgspapppwd As DCSCustomControls.TextBoxDCS
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtgspappid As DCSCustomControls.TextBoxDCS
    Friend WithEvents chkAutomaticUploadEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txteinvoicecredentials As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS32 As DCSCustomControls.LabelDCS
    Friend WithEvents txteinvoicepassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS30 As DCSCustomControls.LabelDCS
    Friend WithEvents txteinvoiceusername As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS29 As DCSCustomControls.LabelDCS
    Friend WithEvents txteinvoiceUrl As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS25 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS20 As DCSCustomControls.LabelDCS
    Friend WithEvents cmbtaxinclu As DCSCustomControls.ComboBoxDCS
    ''' <summary>
    ''' Unqualified CheckBox resolves through a project-level import, since this file imports no
    ''' Windows Forms namespace.
    ''' </summary>
    Friend WithEvents CHKMRPRATE As CheckBox

    ''' <summary>
    ''' Class-level Dim fields are Private; this flag starts False until code sets it.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' Both sqlControl fields start as Nothing and must be assigned before any member is called on
    ''' them.
    ''' </summary>
    Dim cn As sqlControl
    Dim rs As sqlControl
    ''' <summary>
    ''' Stays Nothing until created, so it must be instantiated before it is shown.
    ''' </summary>
    Private CDCOLOR As ColorDialog
    Private gblCount As Integer
    ''' <summary>
    ''' Integer fields start at 0, which is also a valid row index, so a default value cannot be
    ''' told apart from a real first position.
    ''' </summary>
    Dim fromIndex As Integer
    Dim dragIndex As Integer
    ''' <summary>
    ''' Defaults to Rectangle.Empty, a zero-size rectangle at the origin.
    ''' </summary>
    Dim dragRect As Rectangle

End Class
