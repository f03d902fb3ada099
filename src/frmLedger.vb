' Declares, as one part of a partial form class, the designer-built controls and form-level fields
' holding flags, references to other forms, a passed combo box and strings.
Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and Friend lets
    ''' other code in the assembly reach them.
    ''' </summary>
    Friend WithEvents cboTaxParameter As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents btnResaveAll As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents CMBmESSAGINGtYPE As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtPinCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS

    Private MblnEditMode As Boolean
    Dim NoNodeSelected As Boolean
    ''' <summary>
    ''' These Public references stay Nothing until something assigns them.
    ''' </summary>
    Public POSPASSED As frmTouchEntry
    Public formpassed As frmtransaction
    Public subwindowpassed As frmsubWindowLedger
    Public MGroupName As String
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    Public stringpass As String
    Private blnNonEditable As Boolean

End Class
