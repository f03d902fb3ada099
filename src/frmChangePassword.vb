''' <summary>
''' A Windows form that lets the logged-in user replace their stored password. The caller must call
''' loadwindow first: it reads the user's name and current password into the form and into
''' mOldPassword. btnSave_Click, also reached by pressing F5, checks the input against that state,
''' encrypts the new password and writes it back through the shared rs object. ClearControl then
''' empties the fields and shows the success notice. The close and confirm-field handlers only
''' prompt or notify and never change stored data.
''' </summary>
Public Class frmChangePassword
    Dim rs As New sqlControl
    ''' <summary>
    ''' Holds the current password in plain text, or "admin" when nothing usable is stored.
    ''' btnSave_Click compares against it.
    ''' </summary>
    Dim mOldPassword As String
    Dim MblnEditMode As Boolean

    Private Sub lblCategoryName_Click(sender As Object, e As EventArgs) Handles lblUserName.Click

    End Sub

    Private Sub LabelDCS1_Click(sender As Object, e As EventArgs) Handles lblNewPassword.Click

    End Sub

    Private Sub LabelDCS2_Click(sender As Object, e As EventArgs)

    End Sub
    Sub loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            rs.Open("select UserName,PWD from tblUsermaster where userid=" & DCSApp.strUserID)
            If Not rs.eof() Then
                txtUsername.Text = rs("UserName")
                ' A blank stored value, or "ADMIN" in any case (for example "Admin"), is not
                ' decrypted and becomes "admin".
                If (rs("pwd").ToUpper() = "" Or rs("pwd").ToUpper() = "ADMIN") Then
                    mOldPassword = "admin"
                Else
                    mOldPassword = DecryptData(rs("PWD").ToString())
                End If
            End If


        Catch ex As Exception
            ' Errors are only shown, so a failed read leaves mOldPassword as Nothing.
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub ClearControl()
        Try
            txtOldPassword.Text = ""
            txtConfirmPassword.Text = ""
            txtNewPassword.Text = ""
            ' ClearControl runs only after a successful update, so it also carries the success
            ' message.
            NotifyIcon(My.Settings.MainProductName, "Successfully Updated The Password", 5000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TextBoxDCS3_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' An empty or whitespace-only new password needs confirmation. Answering No puts focus
            ' back on the field and saves nothing.
            If Trim(txtNewPassword.Text.ToString()) = "" Then
                If MsgBox("you are trying to set an empty password. Are you sure you want to continue ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    txtNewPassword.Focus()
                    Exit Sub
                End If
            End If
            ' The old password is checked only for the user name "DCS" in any case. The comparison
            ' is exact and case-sensitive. Other users skip the check.
            If DCSApp.UserName.ToUpper() = "DCS" Then
                If mOldPassword <> txtOldPassword.Text.ToString() Then
                    MessageBox.Show("Old Password is Invalid")
                    txtOldPassword.Focus()
                    Exit Sub
                End If
            End If
            Dim sql As String
            Dim sEncryptPass As String
            sEncryptPass = EncryptData(txtNewPassword.Text.ToString())

            ' Single quotes in the encrypted text and in the computer name are doubled so they fit
            ' inside SQL string literals. The date is written as day/abbreviated month/year and
            ' the time as 24-hour.
            sql = "Update tblUserMaster set PWD = '" & Replace(sEncryptPass, "'", "''") & "' , ID  = " & DCSApp.strUserID & ",SystemName ='" & Replace(DCSApp.StrComputerName, "'", "''") & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "' where UserID =" & Val(DCSApp.strUserID)
            ' If Execute throws, ClearControl is skipped and the typed values stay in place.
            rs.Execute(sql)
            ClearControl()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Try
            ' A blank or whitespace-only new password closes the form without a prompt.
            If Trim(txtNewPassword.Text.ToString()) = "" Then
                Me.Close()
            Else
                If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmChangePassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmChangePassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lng As New mylanguage
        Try
            lng.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub txtConfirmPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtConfirmPassword.KeyDown
        Try
            ' The mismatch check runs only on Enter or Tab, and only when a new password has been
            ' typed. It only shows a notice.
            If txtNewPassword.Text <> "" Then
                If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                    If txtConfirmPassword.Text <> txtNewPassword.Text Then
                        Dim notify As New notifier
                        notify.shownotification("Change Password", "These Password Don't Match.Try Again")
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
