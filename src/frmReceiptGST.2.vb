' Declares a form's per-instance state (table names, data-access objects, helper forms, running
' amounts, grid columns) with its constructor and disposal; every field is created with the form,
' so each instance gets its own helper objects.
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim StrMastertableName As String = ""
    Dim StrDetailTableName As String = ""
    Dim bsdata As New sqlControl

    Private rv As New frmReportViewer
    Private rd As New frmReportDesigner

    Dim PD As New frmPrintDesigner
    Dim Wp As New frmWindowsPrintDesigner

    Dim GEtOutTxtChanged As String = ""
    ''' <summary>
    ''' Running amounts start at zero and are held as Double.
    ''' </summary>
    Dim DblAmount As Double = 0
    Dim dblGrossValue As Double = 0
    Dim dbltaxAmount As Double = 0
    Dim dblInetamount As Double = 0
    Dim getVsDate As String = ""
    Dim getVsChkDate As String = ""

    Dim dblTaxPer As Double = 0
    Dim rs As New sqlControl
    Dim rsHold As New sqlControl

    ''' <summary>
    ''' These five column objects are created once, with the form, and last as long as it does.
    ''' </summary>
    Dim btn1 As New DataGridViewTextBoxColumn
    Dim btn2 As New DataGridViewTextBoxColumn
    Dim btn3 As New DataGridViewTextBoxColumn
    Dim btn4 As New DataGridViewTextBoxColumn
    Dim btn5 As New DataGridViewTextBoxColumn

    Private dgv As New clsCalculationGrid

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing when no container-owned components were added; disposing
            ' is False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base Form still releases its resources even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
