''' <summary>
''' Progress window for long operations. Callers set lblStatus.Text and prg.Maximum, then move the
''' bar with changeprgValue (or prg.Value) and close or hide the window when done.
''' </summary>
Public Class frmProgress

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Moves the bar to NEwValue. A value past Maximum raises Maximum, one below Minimum is held at
    ''' Minimum. The window repaints at once, so it stays live inside the caller's loop.
    ''' </summary>
    Public Sub changeprgValue(ByVal NEwValue As Long)
        Try
            If NEwValue < prg.Minimum Then NEwValue = prg.Minimum
            If NEwValue > prg.Maximum Then prg.Maximum = CInt(NEwValue)
            prg.Value = CInt(NEwValue)
            lblStatus.Refresh()
            prg.Refresh()
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub frmProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = My.Settings.MyBGColor
            lblStatus.Font = New Font(My.Settings.FontName, My.Settings.FontSize)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub frmProgress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown before the caller's loop starts, so paint it now.
        Me.Refresh()
    End Sub
End Class
