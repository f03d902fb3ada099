''' <summary>
''' Keeps the account group tree in tblAccountGroup, where each group sits under a parent group and
''' takes from it its nature, its sort order and an HID chain of ancestor ids. Loadwindow sets the
''' mode and refills the parent combo with every group. For an edit it also loads the row and keeps
''' its id in txtAccountGroup.Tag. btnSave_Click, also run by F5, checks the entry and reads the
''' parent row, refusing a parent that is the group itself or one of its sub groups; it then inserts
''' or updates, and on a move rewrites the HID of each sub group. After saving, a new group either
''' goes to the ControlPassed combo and the window closes, or the form clears for the next entry,
''' while an edit always closes the window; Loadwindow has to run first, since the mode flag and the
''' parent list come only from it.
''' </summary>
Public Class frmAccountsGroup
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' Left Nothing, saving a new group clears the form for the next one; it has no effect on
    ''' edits.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    ' Taken from the group chosen under "Under": a sub group shares its parent's nature and sort
    ' order, and its HID is the parent's ID followed by the parent's HID (",2,0," under group 2).
    Dim MParentID As Long
    Dim MHID As String
    Dim MSortOrder As Double
    ''' <summary>
    ''' AnyWhere joins name and nature into one column for the search window; the first column is
    ''' the id.
    ''' </summary>
    Const SearchQuery As String = "SELECT AccountGroupID,AccountGroup,Nature,AccountGroup+Nature as AnyWhere FROM tblAccountGroup"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' IIf asks for the update right in edit mode and the new-entry right otherwise; a refusal
        ' leaves before anything is read or written.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "AccountGroup", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtAccountGroup.Text) = "" Then
                MessageBox.Show("Please Enter Account Group Name.")
                txtAccountGroup.Focus()
                Exit Sub
            End If
            If cboParentGroup.SelectedIndex < 0 Then
                MessageBox.Show("Please select the group under which this group comes.")
                cboParentGroup.Focus()
                Exit Sub
            End If
            ' The combo's item data is the group id loaded by Loadwindow; Val turns it into the
            ' number used by the checks and the parameter below.
            MParentID = Val(cboParentGroup.ItemData(cboParentGroup.SelectedIndex).ToString)
            ' In edit mode the Tag holds the edited group's id, so picking the group itself as its
            ' parent stops here.
            If MblnEditMode = True And MParentID = Val(txtAccountGroup.Tag.ToString) Then
                MessageBox.Show("A group cannot be placed under itself.")
                cboParentGroup.Focus()
                Exit Sub
            End If
            Dim rsParent As New sqlControl
            rsParent.AddParam("@ParentID", MParentID)
            rsParent.Open("select Nature,HID,SortOrder from tblAccountGroup where AccountGroupID = @ParentID")
            ' No row means the chosen parent no longer exists, for example when it was removed
            ' after the combo was filled.
            If rsParent.eof Then
                MessageBox.Show("Please select the group under which this group comes.")
                cboParentGroup.Focus()
                Exit Sub
            End If
            ' The parent's HID lists its ancestors, so finding this group's id in it means the
            ' parent is a descendant: editing group 5 and choosing group 9 with HID ",5,2,0,"
            ' finds ",5," and is refused. The commas around the id keep 5 from matching 15.
            If MblnEditMode = True And InStr(rsParent("HID").ToString, "," & Val(txtAccountGroup.Tag.ToString) & ",") > 0 Then
                MessageBox.Show("A group cannot be placed under one of its own sub groups.")
                cboParentGroup.Focus()
                Exit Sub
            End If
            ' The nature saved is always the parent's, whatever the box showed.
            txtNature.Text = rsParent("Nature").ToString
            ' The parent's id goes in front of the parent's own chain: parent 3 with HID ",0,"
            ' gives ",3,0,".
            MHID = "," & MParentID & rsParent("HID").ToString
            MSortOrder = Val(rsParent("SortOrder").ToString)
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                newid = GetMaxID("tblAccountGroup", "AccountGroupID", "", "")
            Else
                newid = Val(txtAccountGroup.Tag.ToString)
            End If
            ' A fresh sqlControl starts without parameters, so nothing from an earlier save goes
            ' with this one.
            cn = New sqlControl
            cn.AddParam("@AccountGroupID", newid)
            cn.AddParam("@AccountGroup", Trim(txtAccountGroup.Text))
            cn.AddParam("@Nature", txtNature.Text)
            cn.AddParam("@ParentID", MParentID)
            cn.AddParam("@HID", MHID)
            cn.AddParam("@SortOrder", MSortOrder)
            cn.AddParam("@ActiveStatus", 1)
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day is kept here, on a fixed base date; the date itself goes in
            ' LastUpdateDate.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblAccountGroup (AccountGroupID,AccountGroup,Nature,ParentID,HID,SortOrder,ActiveStatus,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@AccountGroupID,@AccountGroup,@Nature,@ParentID,@HID,@SortOrder,@ActiveStatus,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                ' Sub groups carry this group's HID after their own ids, so they follow the move.
                Dim strOldHID As String = GetTableValue("tblAccountGroup", "HID", " where AccountGroupID=" & Val(newid)) & ""
                ' There is nothing to move when the HID is unchanged or the stored row had none.
                If strOldHID <> MHID And strOldHID <> "" Then
                    Dim rsSub As New sqlControl
                    ' Moving group 5 from under 2 (HID ",2,0,") to under 3 (HID ",3,0,") gives
                    ' OldTail ",5,2,0," and NewTail ",5,3,0,", so sub group 9 with ",9,5,2,0,"
                    ' becomes ",9,5,3,0,". The LIKE picks only rows whose HID holds ",5,", that
                    ' is, this group's descendants.
                    rsSub.AddParam("@OldTail", "," & newid & strOldHID)
                    rsSub.AddParam("@NewTail", "," & newid & MHID)
                    rsSub.AddParam("@Like", "%," & newid & ",%")
                    rsSub.Execute("update tblAccountGroup set HID = replace(HID, @OldTail, @NewTail) where HID like @Like")
                End If
                ' Runs after the sub group rewrite. The group's own HID never holds its own id, so
                ' the replace above leaves it alone and this statement sets it.
                cn.Execute("Update tblAccountGroup set AccountGroup = @AccountGroup, Nature = @Nature, ParentID = @ParentID, HID = @HID, SortOrder = @SortOrder, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where AccountGroupID = @AccountGroupID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                ' The throw lands in the Catch below, which resets the cursor and shows the
                ' message once more.
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' A calling combo gets the new entry, selected, and this window closes.
                If ControlPassed IsNot Nothing Then
                    ControlPassed.AddItem(Trim(txtAccountGroup.Text), newid, "", -1)
                    ControlPassed.SelectItem(Val(newid))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
                ' Loadwindow also refills the parent combo, so the group just saved can be picked
                ' as a parent for the next one.
                Call Loadwindow(False)
                If txtAccountGroup.Enabled = True And txtAccountGroup.Visible = True Then txtAccountGroup.Focus()
            Else
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmAccountsGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmAccountsGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
            ' Tag 0 marks that no stored group is loaded.
            txtAccountGroup.Tag = 0
            txtAccountGroup.Text = ""
            txtNature.Text = ""
            ' The SelectedIndexChanged handler ignores index -1, so the nature box stays empty.
            cboParentGroup.SelectedIndex = -1
            txtAccountGroup.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnEditMode True, group RefId is loaded; with False, the form is cleared and RefId is
    ''' unused.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            loadcontrol(cboParentGroup, "select AccountGroupID,AccountGroup from tblAccountGroup order by AccountGroup", False, False, False, False)
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@AccountGroupID", RefId)
                rs.Open("select * from tblAccountGroup where AccountGroupID = @AccountGroupID")
                ' An id with no row leaves the boxes as they were.
                If Not rs.eof Then
                    txtAccountGroup.Tag = rs("AccountGroupID")
                    txtAccountGroup.Text = rs("AccountGroup").ToString
                    txtNature.Text = rs("Nature").ToString
                    ' The parent is picked by its id from the combo filled above, so that fill has
                    ' to come first.
                    cboParentGroup.SelectItem(Val(rs("ParentID").ToString))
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
            ' A blank name counts as no entry, so the window closes without asking.
            If txtAccountGroup.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtAccountGroup.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "ACCOUNTGROUP", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtAccountGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAccountGroup.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' The Down arrow opens the search window starting from the text typed so far.
                ShowSearch(Me, SearchQuery, "ACCOUNTGROUP", 0, txtAccountGroup.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cboParentGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboParentGroup.SelectedIndexChanged
        Try
            If cboParentGroup.SelectedIndex < 0 Then Exit Sub
            ' The nature box follows the chosen parent as a preview; the save reads it again from
            ' the parent row.
            txtNature.Text = GetTableValue("tblAccountGroup", "Nature", " where AccountGroupID=" & Val(cboParentGroup.ItemData(cboParentGroup.SelectedIndex).ToString)) & ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing account group name", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the account group name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
