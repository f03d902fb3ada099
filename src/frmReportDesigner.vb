' Holds the controls and private fields of a form whose layout is built by InitializeComponent.
' The form has menus, a tab control of checked list boxes and labels, layered panels and a
' settings grid. The constructor builds that layout, and the Dispose override releases the
' component container when the form is closed.
Imports Microsoft.Reporting.WinForms
Imports DCSCustomControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' The container is released only on explicit disposal (disposing True), and only when
            ' it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuDesigner As ToolStripMenuItem
    Friend WithEvents mnuSave As ToolStripMenuItem
    Friend WithEvents pnlProperties As ReportPanelDCS
    Friend WithEvents tab As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents chkHeader As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents chkFields As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents chkTotalFields As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents chkFooter As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents mnuPreview As ToolStripMenuItem
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents dgvSettings As DataGridView
    Friend WithEvents ExportImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents pnlMain As Panel
    Friend WithEvents pnlBody As ReportPanelDCS
    Friend WithEvents pnlPageFooter As ReportPanelDCS
    Friend WithEvents txtPoweredBy As ReportTextBoxDCS
    Friend WithEvents pnlPageHeader As ReportPanelDCS
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblHeader As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemFields As DCSCustomControls.LabelDCS
    Friend WithEvents lblTotalFields As DCSCustomControls.LabelDCS
    Friend WithEvents lblRuler As DCSCustomControls.LabelDCS
    Friend WithEvents picTemp As PictureBox

    'Fields
    Private objCD As ControlDesigner = Nothing
    Private bolDesignMode As Boolean = False
    ''' <summary>
    ''' Each form instance gets its own sqlControl when it is constructed.
    ''' </summary>
    Private mrs As New sqlControl
    Private mReportName As String
    Private mblnNew As Boolean
    Private mReportType As String
    Private mSQL As String  'SQL Command
    Private mVchtypeID As Integer
    Private mNoOfItems As Integer
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so parameters can be added without a null
    ''' check.
    ''' </summary>
    Private mparams As New List(Of ReportParameter)
    Private mblnFirstTimeReportDesign As Boolean

    Private FileNameDesign As String

    ''' <summary>
    ''' WithEvents lets methods marked Handles txtNumeric receive this editing control's events; the
    ''' instance exists from construction.
    ''' </summary>
    Private WithEvents txtNumeric As New DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Field initializers such as mrs, mparams and txtNumeric run before this body, then
    ''' InitializeComponent creates and arranges the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
