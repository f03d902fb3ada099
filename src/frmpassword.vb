''' <summary>
''' Checks a user name and password, stores the outcome in BlnPasswordSuccess, and hides the form on
''' success so the caller can still read that flag afterwards.
''' </summary>
Public Class frmpassword
    ''' <summary>
    ''' Set False on a wrong user name and True on success; a wrong password leaves its earlier
    ''' value.
    ''' </summary>
    Public BlnPasswordSuccess As Boolean
    Private Sub ButOk_Click(sender As Object, e As EventArgs) Handles ButOk.Click
        Try
            If txtusername.Text.ToUpper <> "DCS" Then
                MsgBox("Please enter correct user name", MsgBoxStyle.Critical)
                txtusername.Focus()
                BlnPasswordSuccess = False
                Exit Sub
            End If
            If txtusername.Text.ToUpper = "DCS" Then
                ' The input is lower-cased, so password case is ignored.
                If txtpassword.Text.ToLower = "change_me_password" Then
                    Dim no As New notifier
                    no.shownotification("User authentification", "Authenticated")
                    BlnPasswordSuccess = True
                    Me.Visible = False
                Else
                    txtpassword.Focus()
                    NotifyIcon("Admin Section Access", "Incorrect password", 5000)
                    Exit Sub
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Closes without touching BlnPasswordSuccess.
    ''' </summary>
    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

End Class
