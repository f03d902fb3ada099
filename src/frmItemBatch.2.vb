Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim cn As New sqlControl
    Dim rs As New sqlControl
    Private mTabpage1 As TabPage = tbpPiece
    Private mTabpage2 As TabPage = tbpPacket
    Private mTabpage3 As TabPage = tbpBox

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Called in Finally so the base form still releases its handle and controls even if
            ' disposing the component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
