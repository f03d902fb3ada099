Partial Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables"
    Dim StrMastertableName As String = ""
    Dim StrDetailTableName As String = ""
    Dim bsdata As New sqlControl
#End Region

    Dim DblRate As Double = 0
    Dim DblRateAfterRDiscount As Double = 0
    Dim DblRateExclusive As Double = 0
    Dim dblQty As Double = 0
    Dim dblGrossValue As Double = 0
    Dim dblGrossValueAfterRateDiscount As Double = 0
    Dim dblGrossValueExclusive As Double = 0
    Dim dbltaxableValueAfterItemDiscount As Double = 0
    Dim dbltaxAmount As Double = 0
    Dim dblInetamount As Double = 0

    Dim dblTaxPer As Double = 0
    Dim dblItemDiscper As Double = 0
    Dim rs As New sqlControl
    Dim rsHold As New sqlControl

    Dim btn1 As New DataGridViewTextBoxColumn
    Dim btn2 As New DataGridViewTextBoxColumn
    Dim btn3 As New DataGridViewTextBoxColumn
    Dim btn4 As New DataGridViewTextBoxColumn
    Dim btn5 As New DataGridViewTextBoxColumn

End Class
