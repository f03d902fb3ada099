' Closes the form from its close button, asking for confirmation only when an item code has been
' entered; any exception is shown in a message box.
Partial Public Class frmItemMaster
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            ' Whitespace-only codes count as empty and close without asking.
            If Trim(txtItemCode.Text.ToString) <> "" Then
                If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                    Exit Sub
                End If
            Else
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
