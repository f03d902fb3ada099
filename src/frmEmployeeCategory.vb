''' <summary>
''' Adds and edits pay categories in tblPayCategories. Loadwindow sets the mode and either fills the
''' fields from one row, keeping its CategoryID in txtCategory.Tag, or clears them; btnSave then
''' reads the mode and that Tag to choose between an insert with a new id and an update of the same
''' row. After a successful insert the form is cleared for the next entry, after an update it
''' closes. Search, close and tooltip handlers follow the same pattern as the employee form.
''' </summary>
Public Class frmEmployeeCategory
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' The Category column is selected twice, the second copy under the name AnyWhere; both search
    ''' handlers pass this text to ShowSearch.
    ''' </summary>
    Const SearchQuery As String = "SELECT CategoryID,Category,Remarks,Category as AnyWhere FROM tblPayCategories Order by Category"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The permission asked for depends on the mode, UpdateEntry when editing and new_Entry
        ' otherwise; without it the save stops before any check or write.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "EmployeeCategory", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            ' Only the category is required; a name of spaces counts as empty, and the saved
            ' values are trimmed.
            If Trim(txtCategory.Text) = "" Then
                MessageBox.Show("Please Enter Employee Category.")
                txtCategory.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                ' A new row takes its id from GetMaxID; an edit reuses the id Loadwindow stored in
                ' the Tag, so Loadwindow must run in edit mode before an edit is saved.
                newid = GetMaxID("tblPayCategories", "CategoryID", "", "")
            Else
                newid = Val(txtCategory.Tag.ToString)
            End If
            ' A fresh sqlControl for each save, so no parameters from an earlier call carry over.
            cn = New sqlControl
            cn.AddParam("@CategoryID", newid)
            cn.AddParam("@Category", Trim(txtCategory.Text))
            cn.AddParam("@Remarks", Trim(txtRemarks.Text))
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day matters here: it is added to a fixed first day of 1900, so a
            ' save at 14:30:05 stores 1900-01-01 14:30:05, while the date goes to LastUpdateDate.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblPayCategories (CategoryID,Category,Remarks,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@CategoryID,@Category,@Remarks,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblPayCategories set Category = @Category, Remarks = @Remarks, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where CategoryID = @CategoryID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                ' The throw lands in the Catch below, which restores the cursor and shows the
                ' message a second time.
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' After an insert Loadwindow(False) clears the fields for the next category; an
                ' edit closes the form instead.
                Call Loadwindow(False)
                If txtCategory.Enabled = True And txtCategory.Visible = True Then txtCategory.Focus()
            Else
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmEmployeeCategory_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 goes through the same save path, including the permission check.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmEmployeeCategory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            ' A failure to apply the language is reported but does not stop the window colours
            ' being set.
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            ' Tag 0 marks that no saved category is loaded.
            txtCategory.Tag = 0
            txtCategory.Text = ""
            txtRemarks.Text = ""
            txtCategory.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            ' In edit mode a missing row leaves the fields and Tag as they were; only non-edit
            ' mode clears them.
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@CategoryID", RefId)
                rs.Open("select * from tblPayCategories where CategoryID = @CategoryID")
                If Not rs.eof Then
                    txtCategory.Tag = rs("CategoryID")
                    ' ToString turns a null Category or Remarks into an empty string.
                    txtCategory.Text = rs("Category").ToString
                    txtRemarks.Text = rs("Remarks").ToString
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
            ' An empty category closes without asking; otherwise the user confirms, and No returns
            ' focus to the category.
            If txtCategory.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtCategory.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "EMPLOYEECATEGORY", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtCategory_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCategory.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' The Down arrow opens the same search with the typed text as the fifth argument,
                ' where the button passes an empty string.
                ShowSearch(Me, SearchQuery, "EMPLOYEECATEGORY", 0, txtCategory.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing employee category", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the employee category.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
