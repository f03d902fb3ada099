''' <summary>
''' Password dialog that grants access to the sales section, setting BlnPasswordSuccess,
''' DCSApp.CheckUserPermissionsales and a status code in lblPwdStatus (1 success, 0 failure, 2
''' cancel). ButOk_Click first checks one fixed name and password pair, then looks the user up in
''' tblUserMaster joined to its group, and succeeds only for members of the ADMIN group. The window
''' cannot be closed from its title bar, so it closes only through its OK and Cancel buttons.
''' </summary>
Public Class frmpasswordSales
    Public BlnPasswordSuccess As Boolean
    'DISABLE CLOSING FORM BY CLICKING CLOSE(X) BUTTON ON MENU BAR
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_CLOSE As Integer = &HF060
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Dropping the system-menu close command also blocks Alt+F4, because it sends the same
        ' message.
        If ((m.Msg = WM_SYSCOMMAND) AndAlso (m.WParam.ToInt32 = SC_CLOSE)) Then
            Return
        End If
        MyBase.WndProc(m)
    End Sub
    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        Try
            ' Only this path also sets DialogResult to OK.
            If txtusername.Text = "supportuser" And txtpassword.Text = "YOUR_MASTER_PASSWORD" Then
                BlnPasswordSuccess = True
                DCSApp.CheckUserPermissionsales = True
                Me.Visible = False
                txtusername.Text = ""
                txtpassword.Text = ""
                Me.DialogResult = Windows.Forms.DialogResult.OK

                BlnPasswordSuccess = True
                lblPwdStatus.Text = 1
                Me.Close()
            Else

                Dim sql As String
                Dim RSUser As New sqlControl
                ' Single quotes in the name are doubled so the text stays inside the SQL literal.
                sql = "select g.ID as UsergroupID,isnull(u.UserLedgerID,0) as UserLedgerID, u.GroupID,u.pwd,u.status,G.groupname,g.accesslevel,u.username,U.UserID,u.costcentre,u.godown,WorkingDays,Workfrom,WorkTo  from tblUserMaster as u,tblUserGroupMaster as g where g.ID= u.GroupID and u.username='" & txtusername.Text.ToString.Replace("'", "''") & "'"
                RSUser.Open(sql)
                If Not RSUser.eof Then
                    ' A user found outside the ADMIN group falls through with no message and no
                    ' change to the flag or label.
                    If RSUser("groupname") = "ADMIN" Then
                        ' The stored password is decrypted, and both sides are upper-cased, so a
                        ' stored "abc" matches a typed "ABC".
                        If DecryptData(RSUser.fields("pwd").ToString()).ToUpper() = txtpassword.Text.ToUpper() Then
                            BlnPasswordSuccess = True
                            DCSApp.CheckUserPermissionsales = True
                            ' Only the database path resets SalePvchtype; the fixed-credential
                            ' path leaves it as it was.
                            DCSApp.SalePvchtype = 0
                            Me.Visible = False
                            txtusername.Text = ""
                            txtpassword.Text = ""
                            lblPwdStatus.Text = 1
                            Me.Close()
                            Exit Sub
                        Else
                            txtpassword.Focus()
                            NotifyIcon("Admin Section Access", "Incorrect password", 5000)

                            BlnPasswordSuccess = False
                            BlnPasswordSuccess = False
                            lblPwdStatus.Text = 0

                            Exit Sub
                        End If
                    End If
                Else
                    ' This is reached when no user row matches, and it shows the same message as a
                    ' wrong password.
                    txtpassword.Focus()
                    NotifyIcon("Admin Section Access", "Incorrect password", 5000)

                    BlnPasswordSuccess = False
                    lblPwdStatus.Text = 0

                    Exit Sub
                End If


            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Try
            lblPwdStatus.Text = 2
            ' An empty user name closes the dialog at once; otherwise the user must confirm.
            If txtusername.Text = "" Then
                Me.Close()
            Else

                Dim Msg As Integer = MessageBox.Show("Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' 6 and 7 are the numeric values of DialogResult.Yes and DialogResult.No.
                If Msg = 6 Then
                    Me.Close()
                ElseIf Msg = 7 Then
                    txtusername.Focus()
                    Exit Sub

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    Private Sub frmpasswordSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag is reset on each load, so a reused instance starts out as failed.
        BlnPasswordSuccess = False
    End Sub
End Class
