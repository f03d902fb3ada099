''' <summary>
''' Keeps the form pinned to the top-left corner and stretched to the primary screen's full width
''' whenever it is resized.
''' </summary>
Public Class frmInitialize
    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub frmInitialize_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Any error while repositioning is skipped, so the remaining assignments still run.
        On Error Resume Next
        Me.Top = 0
        Me.Left = 0
        Me.Width = Screen.PrimaryScreen.Bounds.Width
    End Sub

    Private Sub pb_Click(sender As Object, e As EventArgs) Handles pb.Click
    End Sub
End Class
