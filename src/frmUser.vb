''' <summary>
''' Maintains login users in tblUserMaster. Loadwindow fills the user-group combo from
''' tblUserGroupMaster, sets the edit flag, and then either clears the fields or loads one user by
''' ID, without ever showing a password. btnSave_Click checks permission, name, password and
''' confirmation, and group, then refuses a name already held by another user before it inserts or
''' updates. The password is stored through EncryptData. The search button and the Down key in the
''' name box both call ShowSearch with one shared query.
''' </summary>
Public Class frmUser
    ''' <summary>
    ''' Set only by Loadwindow. True updates the user whose ID is in txtUserName.Tag; False inserts
    ''' a new one.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' The AnyWhere column joins the user name and the hint question into one string.
    ''' </summary>
    Const SearchQuery As String = "SELECT UserID,UserName,HintQuestion,UserName+HintQuestion as AnyWhere FROM tblUserMaster"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' When this returns False, the method leaves before any validation or database work.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "User", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtUserName.Text) = "" Then
                MessageBox.Show("Please Enter User Name.")
                txtUserName.Focus()
                Exit Sub
            End If
            ' A new user needs a password; when editing, an empty password keeps the stored one.
            If MblnEditMode = False And txtPassword.Text = "" Then
                MessageBox.Show("Please Enter Password.")
                txtPassword.Focus()
                Exit Sub
            End If
            ' When editing, two blank boxes match, so the stored password is kept. Any typed
            ' password must match its confirmation in both modes.
            If txtPassword.Text <> txtConfirmPassword.Text Then
                MessageBox.Show("Password and confirmation do not match.")
                txtConfirmPassword.Focus()
                Exit Sub
            End If
            ' ClearControl sets the index to -1, so every new user must have a group chosen.
            If cboUserGroup.SelectedIndex < 0 Then
                MessageBox.Show("Please select a User Group.")
                cboUserGroup.Focus()
                Exit Sub
            End If
            Dim rsDup As New sqlControl
            rsDup.AddParam("@UserName", Trim(txtUserName.Text))
            ' The row's own ID is excluded so that re-saving a user under its unchanged name is
            ' allowed. For a new user the Tag is 0, so any existing row with the same name blocks
            ' the save.
            rsDup.AddParam("@UserID", Val(txtUserName.Tag.ToString))
            rsDup.Open("select UserID from tblUserMaster where UserName = @UserName and UserID <> @UserID")
            If Not rsDup.eof Then
                MessageBox.Show("This User Name already exists.")
                txtUserName.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                ' In edit mode the ID comes from the Tag that Loadwindow filled.
                newid = GetMaxID("tblUserMaster", "UserID", "", "")
            Else
                newid = Val(txtUserName.Tag.ToString)
            End If
            ' In this table UserID is the user's own key; the user making the change goes in ID,
            ' as in frmChangePassword. The password is stored as frmChangePassword stores it.
            cn = New sqlControl
            cn.AddParam("@UserID", newid)
            cn.AddParam("@UserName", Trim(txtUserName.Text))
            ' EncryptData runs even when the box is blank. When editing with a blank password, the
            ' update chosen below leaves PWD out, so that value is not written.
            cn.AddParam("@PWD", EncryptData(txtPassword.Text))
            ' GroupID is the selected group's item data, which loadcontrol filled from the ID
            ' column of tblUserGroupMaster.
            cn.AddParam("@GroupID", Val(cboUserGroup.ItemData(cboUserGroup.SelectedIndex).ToString))
            cn.AddParam("@HintQuestion", Trim(txtHintQuestion.Text))
            cn.AddParam("@ID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day is kept, on 1 January 1900, beside the date in LastUpdateDate.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblUserMaster (UserID,UserName,PWD,GroupID,HintQuestion,ID,SystemName,LastUpdateDate,LastUpdateTime) values (@UserID,@UserName,@PWD,@GroupID,@HintQuestion,@ID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            ElseIf txtPassword.Text = "" Then
                cn.Execute("Update tblUserMaster set UserName = @UserName, GroupID = @GroupID, HintQuestion = @HintQuestion, ID = @ID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where UserID = @UserID")
            Else
                cn.Execute("Update tblUserMaster set UserName = @UserName, PWD = @PWD, GroupID = @GroupID, HintQuestion = @HintQuestion, ID = @ID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where UserID = @UserID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                ' The Catch restores the cursor and shows this message again; the window stays
                ' open.
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' Loadwindow(False) reloads the group list and clears the fields and Tag, ready
                ' for the next new user.
                Call Loadwindow(False)
                If txtUserName.Enabled = True And txtUserName.Visible = True Then txtUserName.Focus()
            Else
                ' After an update the window closes.
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmUser_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 runs the same save path as the button, including its permission check.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            ' Resetting the Tag to 0 makes the duplicate check compare the name against every
            ' existing user.
            txtUserName.Tag = 0
            txtUserName.Text = ""
            txtHintQuestion.Text = ""
            txtPassword.Text = ""
            txtConfirmPassword.Text = ""
            cboUserGroup.SelectedIndex = -1
            txtUserName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The group list is loaded before the user's row is read, so the group can be selected by ID.
    ''' If no row matches RefId, the fields keep their old values while the mode is edit.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            loadcontrol(cboUserGroup, "select ID,GroupName from tblUserGroupMaster order by GroupName", False, False, False, False)
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@UserID", RefId)
                rs.Open("select * from tblUserMaster where UserID = @UserID")
                If Not rs.eof Then
                    txtUserName.Tag = rs("UserID")
                    txtUserName.Text = rs("UserName").ToString
                    txtHintQuestion.Text = rs("HintQuestion").ToString
                    cboUserGroup.SelectItem(Val(rs("GroupID").ToString))
                    ' The password boxes are left blank so the stored password is never shown;
                    ' saving with them still blank keeps it.
                    txtPassword.Text = ""
                    txtConfirmPassword.Text = ""
                End If
            Else
                ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Try
            ' Only the name box decides this; other filled boxes do not cause the question.
            If txtUserName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtUserName.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "USER", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtUserName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUserName.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' This search starts from the text already typed in the name box.
                ShowSearch(Me, SearchQuery, "USER", 0, txtUserName.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing user name", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ' The F5 named here is handled by frmUser_KeyDown.
        ToolTip1.Show("Click here to save the user name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
