''' <summary>
''' Lets the user add or edit one category row in tblCategories. Loadwindow sets the mode and either
''' fills the fields from the database or clears them. The record's id is kept in
''' txtCategoryName.Tag between loading and saving. btnSave_Click builds an insert or update from
''' the fields. After an insert, a combo handed in through ControlPassed gets the new entry and the
''' form closes; without a combo, the form resets for the next entry. Searching goes through
''' ShowSearch, and a hidden HSN button, revealed with Insert, bulk-assigns an HSN code to the
''' category's items.
''' </summary>
Public Class frmCategory
    ''' <summary>
    ''' Set only by Loadwindow; save uses it to choose between insert and update and to pick which
    ''' permission is checked.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' Optional combo from the caller; when set, a newly inserted category is added to it and
    ''' selected.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "Category", False, "") = False Then Exit Sub

        Dim strSql As String
        Dim newid As Integer
        Try
            ' Trim makes a name of only spaces count as empty.
            If Trim(txtCategoryName.Text.ToString) = "" Then
                MessageBox.Show("Please Enter category Name.")
                txtCategoryName.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                ' The id is computed before the insert so the same value can also be added to
                ' ControlPassed.
                newid = GetMaxID("tblCategories", "CategoryID", "", "")
                ' Quotes in the name are doubled, so Men's Wear goes into the SQL text as Men''s
                ' Wear. Val turns the discount text into a number, so "12.5" gives 12.5 and an
                ' empty box gives 0.
                strSql = "Insert Into tblCategories (CategoryID,Category,CatDiscPer,UserID,SystemName,LastUpdateDate,LastUpdateTime) " & _
                        " values (" & newid & ",'" & Replace(txtCategoryName.Text.ToString, "'", "''") & "'," & Val(txtDiscPer.Text.ToString) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
            Else

                ' The row is found by the id that Loadwindow stored in Tag.
                strSql = "Update tblCategories set Category = '" & Replace(txtCategoryName.Text.ToString, "'", "''") & "',CatDiscPer=" & Val(txtDiscPer.Text) & ", UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "' where CategoryID =" & Val(txtCategoryName.Tag.ToString)
            End If
            cn.Execute(strSql)

            ' A zero RecordCount after Execute is treated as failure. The message is shown here,
            ' and the thrown exception is shown again by the Catch below.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' With a caller's combo, the form closes after the insert. Loadwindow(False) below
                ' still runs and clears the fields.
                If (ControlPassed Is Nothing) = False Then
                    ControlPassed.AddItem(txtCategoryName.Text, newid, "", -1)
                    ControlPassed.SelectItem(Val(newid))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then
                        ControlPassed.Focus()
                    End If
                    Me.Close()
                End If
                Call Loadwindow(False)
                If txtCategoryName.Enabled = True And txtCategoryName.Visible = True Then
                    txtCategoryName.Focus()
                End If
            Else
                Me.Close()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub frmCategory_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 is a shortcut for Save and goes through the same permission and validation steps.
        If e.KeyCode = Keys.F5 Then
            btnSave_Click(Me, e)
        End If
        If e.KeyCode = Keys.Insert Then
            ' Insert is the only way shown to make the HSN button visible.
            cmdhsncode.Visible = True
        End If
    End Sub

    Private Sub frmCategory_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim myLanguage As New mylanguage
        Try
            ' A language failure is only reported, so the colour styling below still runs.
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub
    Private Sub ClearControl()
        Try
            ' A Tag of 0 marks that no existing record is loaded.
            txtCategoryName.Tag = 0
            txtCategoryName.Text = ""
            txtDiscPer.Text = ""
            txtCategoryName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' blnEditMode is only read, even though it is passed ByRef. RefId matters only in edit mode.
    ''' If no row matches, the fields keep their previous contents.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try


            If MblnEditMode = True Then

                rs.Open("select * from tblCategories where CategoryID =" & RefId)
                If Not rs.eof() Then
                    txtCategoryName.Tag = rs.fields("CategoryID")
                    txtCategoryName.Text = rs.fields("Category")
                    txtDiscPer.Text = rs.fields("CatDiscPer")
                End If
            Else
                ClearControl()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Try
            ' An empty name counts as nothing entered, so the form closes without asking.
            If txtCategoryName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            Dim intAns As Integer = MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' 6 and 7 are the numeric values of DialogResult.Yes and DialogResult.No.
            If intAns = 6 Then
                Me.Close()
            ElseIf intAns = 7 Then
                txtCategoryName.Focus()
                Exit Sub
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try

            ' Lists every category ordered by name, with this form passed as the owner of the
            ' search.
            ShowSearch(Me, "select CategoryID,Category,Remarks from tblcategories order by Category", "Category", 0, "", "", Date.MinValue, Date.MinValue)


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtCategoryName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCategoryName.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                If txtCategoryName.Text <> "" Then
                    ' Down arrow opens the same search; any text already typed is passed along,
                    ' and an empty box passes an empty string.
                    ShowSearch(Me, "select CategoryID,Category,Remarks from tblcategories order by Category", "Category", 0, txtCategoryName.Text, "", Date.MinValue, Date.MinValue)
                Else
                    ShowSearch(Me, "select CategoryID,Category,Remarks from tblcategories order by Category", "Category", 0, "", "", Date.MinValue, Date.MinValue)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing category", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the category.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub

    Private Sub cmdhsncode_Click(sender As Object, e As EventArgs) Handles cmdhsncode.Click
        ' InputBox returns an empty string on Cancel or blank input, and in that case nothing is
        ' done.
        Dim ans = InputBox("Do you want to set HSN code to all Items under this category", "Do you want to set HSN code to all Items under this category")
        If ans <> "" Then
            ' An unknown code yields no value, and Val turns that into 0, which is rejected as
            ' invalid.
            Dim hid As Long = Val(GetTableValue("tblHSNCode", "HSNID", " where HSNCODE='" & Replace(ans, "'", "''") & "'"))
            If hid = 0 Then
                MessageBox.Show("Invalid HSN Code")
            Else
                ' Every item whose CategoryID equals the loaded category's Tag is given this HSN
                ' id.
                rs.Execute("update tblItemMaster set HSNID=" & Val(hid) & " where CategoryID=" & Val(txtCategoryName.Tag))
                MessageBox.Show("done")
            End If
        End If
    End Sub

    Private Sub frmCategory_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub
End Class
