''' <summary>
''' Login to the open company: the user name and password are checked against tblUserMaster as
''' frmUser and frmChangePassword store them, and the user's group (tblUserGroupMaster) gives the
''' access string. A login fills the user fields of DCSApp, the date and the financial year,
''' writes the user log, sets the edition features and voucher types and, with the main window
''' open, rebuilds the menus. Shown as a dialog at start; after LOGOUT and from the status bar
''' it is shown on its own. The company name opens frmServerName to log in to another company.
''' </summary>
Public Class frmlogin

    Private Sub frmlogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lng As New mylanguage
        Try
            lng.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmlogin_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        lblCompany.Text = DCSApp.CompanyName
        txtpassword.Text = ""
        dtpAppDate.Value = Today
        Me.ActiveControl = txtusername
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        frmServerName.ShowDialog()
        lblCompany.Text = DCSApp.CompanyName
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            If Trim(txtusername.Text) = "" Then
                MsgBox("Please enter correct user name", MsgBoxStyle.Critical)
                txtusername.Focus()
                Exit Sub
            End If
            Dim rs As New sqlControl
            rs.AddParam("@UserName", Trim(txtusername.Text))
            rs.Open("select u.UserID,u.UserName,u.PWD,u.GroupID,isnull(u.UserLedgerID,0) as UserLedgerID,g.GroupName,g.AccessLevel from tblUserMaster as u,tblUserGroupMaster as g where g.ID=u.GroupID and u.UserName=@UserName")
            If rs.eof Then
                MsgBox("Please enter correct user name", MsgBoxStyle.Critical)
                txtusername.Focus()
                Exit Sub
            End If
            ' As frmChangePassword reads it: an empty or "admin" PWD is the password admin,
            ' anything else is EncryptData's text.
            Dim StoredPwd As String = rs("PWD").ToString
            Dim UserPwd As String
            If StoredPwd.ToUpper = "" Or StoredPwd.ToUpper = "ADMIN" Then
                UserPwd = "admin"
            Else
                UserPwd = DecryptData(StoredPwd)
            End If
            If UserPwd <> txtpassword.Text Then
                NotifyIcon("User Login", "Incorrect password", 5000)
                txtpassword.Focus()
                txtpassword.SelectAll()
                Exit Sub
            End If
            ' The "Block previous date login" setting of frmsettings.
            DCSApp.BlockPreviousDateLogin = (Val(AppSettingsManage("BlockPreviousDateLogin", False, "0")) = 1)
            If DCSApp.BlockPreviousDateLogin And dtpAppDate.Value.Date < Today Then
                MsgBox("Login with a previous date is blocked", MsgBoxStyle.Exclamation)
                dtpAppDate.Focus()
                Exit Sub
            End If

            DCSApp.UserName = rs("UserName").ToString
            DCSApp.strUserID = Val(rs("UserID").ToString)
            DCSApp.strusergroupid = Val(rs("GroupID").ToString)
            DCSApp.UserLedgerID = Val(rs("UserLedgerID").ToString)
            DCSApp.MstrAccessString = rs("AccessLevel").ToString
            ' The administrator group: group 1 (full rights in CheckUserPermission) or the group named
            ' ADMIN (frmpasswordSales).
            DCSApp.gBlnIsAdmin = (DCSApp.strusergroupid = 1 Or UCase(rs("GroupName").ToString) = "ADMIN")
            DCSApp.blnIsAdmin = DCSApp.gBlnIsAdmin
            DCSApp.AppDate = dtpAppDate.Value.Date

            Dim rsCo As New sqlControl
            rsCo.Open("Select FyStartDate,FyEndDate from tblCompanyMaster")
            If Not rsCo.eof Then
                If IsDate(rsCo("FyStartDate")) Then DCSApp.FyStartDate = CDate(rsCo("FyStartDate"))
                If IsDate(rsCo("FyEndDate")) Then DCSApp.FyEndDate = CDate(rsCo("FyEndDate"))
            End If

            writeuserlog(UserActivity.LoggedIn, DCSApp.UserName, "", DCSApp.UserName + " has logged in", 0, 0, DCSApp.UserName, 0, "Login")

            LoadCompanySettings()
            Dim clsFeat As New clsfeaturecontrol
            clsFeat.SetFeatures()
            inittblvchtype()
            ' At start the menus are built once the main window has shown frmExplorer (MyApplication).
            If Application.OpenForms("frmExplorer") IsNot Nothing Then frmExplorer.InitExplorer()
            frmMDIParent.TSSLUser.Text = DCSApp.UserName
            frmMDIParent.tsslCompany.Text = DCSApp.CompanyName
            frmMDIParent.TSSLServerName.Text = DCSApp.SqlServerName
            frmMDIParent.TSSLInstaType.Text = My.Settings.InstallationType

            Me.DialogResult = DialogResult.OK
            If Not Me.Modal Then Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        If Not Me.Modal Then Me.Close()
    End Sub
End Class
