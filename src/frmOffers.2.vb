' Declares the offers form's shared fields (eight sqlControl instances, seven TabPage references
' and a counter starting at 1), its constructor and its disposal logic.
Imports BL, DBOperations
Imports System.Drawing.Text
Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim cn As New sqlControl
    Dim rs As New sqlControl
    Dim rs1 As New sqlControl
    Dim rs2 As New sqlControl
    Dim rs3 As New sqlControl
    Dim bsdata As New sqlControl
    Dim bs As New sqlControl
    Dim bsB As New sqlControl
    Dim mTabpage1 As TabPage = Me.CumilativeSchemes
    Dim mTabpage2 As TabPage = Me.SingleBill
    Dim mTabpage3 As TabPage = Me.GiftVoucher
    Dim IntSerach As Integer = 1
    Dim mTabP1 As TabPage = Me.SalesValue
    Dim mTabP2 As TabPage = Me.ItemCateWise
    Dim mTabItem As TabPage = Me.ItemWise
    Dim mTabCategory As TabPage = Me.CategoryWise

    ''' <summary>
    ''' InitializeComponent builds the form's controls, so it must run before any code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block means the base form is still disposed even if disposing the component
        ' list throws.
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True,
            ' and never during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
