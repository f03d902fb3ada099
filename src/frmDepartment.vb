' Adds or edits one department row in tblDepartment through the shared sqlControl objects. A
' caller first calls Loadwindow to set the mode. In edit mode it fills the text boxes from the row
' and keeps the department ID in the name box's Tag. In new mode it clears them. Saving, by button
' or F5, builds an insert with a fresh ID or an update keyed on that Tag. After an insert, a combo
' box passed in by the caller receives and selects the new department.
Imports System.Data.SqlClient
Public Class frmDepartment
    ''' <summary>
    ''' Set only by Loadwindow. It decides insert versus update and whether the form closes after a
    ''' save.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' Optional combo box from the calling screen. When it is set, a newly inserted department is
    ''' added to it and selected.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The permission activity follows the mode. If the check returns False, nothing is
        ' validated or saved.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "Department", False, "") = False Then Exit Sub
        Try
            Dim strQuery As String
            Dim ID As Integer
            ' Trim makes a name of only spaces count as empty.
            If Trim(txtDepartmentName.Text.ToString()) = "" Then
                Windows.Forms.MessageBox.Show("Please Enter Department Name.")
                txtDepartmentName.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Try
                Dim changeDate As Date = NepaliDateConverter.ConvertEnglishToFormattedNepaliDate(Now.Year, Now.Month, Now.Day)
            Catch ex As Exception

            End Try
            If MblnEditMode = False Then
                ' The new key comes from GetMaxID on DepartmentID. It is kept in ID so the combo
                ' box can be given the same value later.
                ID = GetMaxID("tblDepartment", "DepartmentID", "", "")
                ' Single quotes in the name and description are doubled so they stay inside the
                ' SQL string literals.
                strQuery = "Insert Into tblDepartment (DepartmentID,Department,Description,UserID,SystemName,LastUpdateDate,LastUpdateTime) " & _
                " values (" & ID & ",'" & Replace(txtDepartmentName.Text.ToString(), "'", "''") & "','" & _
                 Replace(txtDescription.Text.ToString(), "'", "''") & "'," & DCSApp.strUserID & " , '" & _
                 DCSApp.StrComputerName & "' , '" & Format(Now(), "dd/MMM/yyyy") & "','" & Format(Now(), "HH:mm:ss") & "')"
            Else
                ' The update targets the ID that Loadwindow stored in the Tag. Val turns a Tag of
                ' 0 or non-numeric text into 0.
                strQuery = "Update tblDepartment set " & _
                "Department = '" & Replace(txtDepartmentName.Text.ToString(), "'", "''") & "'," & _
                "Description='" & Replace(txtDescription.Text.ToString(), "'", "''") & "'," & _
                " UserID  = " & DCSApp.strUserID & "," & _
                "SystemName ='" & DCSApp.StrComputerName & "'," & _
                "LastUpdateDate ='" & Format(Now(), "dd/MMM/yyyy") & "' ," & _
                "LastUpdateTime ='" & Format(Now(), "HH:mm:ss") & "' where DepartmentID =" & Val(txtDepartmentName.Tag.ToString())
            End If
            cn.Execute(strQuery)
            ' Zero affected rows counts as failure. A message box appears first, then the thrown
            ' exception reaches the outer Catch, which resets the cursor and shows a second
            ' message.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New System.Exception("Unable to update to  Database tables")
            End If
            ' For a new entry with a caller combo box, the combo box is updated and the form
            ' closed. Loadwindow below still runs in either case.
            If MblnEditMode = False Then
                If ControlPassed IsNot Nothing Then
                    ControlPassed.AddItem(txtDepartmentName.Text, ID, "", -1)
                    ControlPassed.SelectItem(CInt(Val(ID)))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Me.Close()
                End If
                ' Clears the fields and resets the Tag to 0 so another department can be entered.
                Loadwindow(False, 0)
                If txtDepartmentName.Enabled = True And txtDepartmentName.Visible = True Then txtDepartmentName.Focus()
            Else
                ' Edit mode always closes the form after a successful save.
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 calls the save handler directly, so the same permission and validation steps apply.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub


    Private Sub frmDepartment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mlang As New mylanguage
        Try
            ' A language failure is reported but does not stop the colour styling that follows.
            mlang.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim obj As New WindowStyles
        obj.changewindowColor(Me)
    End Sub
    Private Sub ClearControl()
        Try
            ' A Tag of 0 marks that no stored record is loaded.
            txtDepartmentName.Tag = 0
            txtDepartmentName.Text = ""
            txtDescription.Text = ""
            txtDepartmentName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Must run before saving, since it sets the mode. blnEditMode is only read here.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs.Open("select * from tblDepartment where DepartmentID =" & RefId)
                ' If no row matches RefId, the boxes keep whatever they already held.
                If Not (rs.eof) Then
                    txtDepartmentName.Tag = rs.fields("DepartmentID")
                    txtDepartmentName.Text = rs.fields("Department")
                    txtDescription.Text = rs.fields("Description")
                End If

            Else
                ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Try
            ' Confirmation is asked only when the name box has text. Text in the description alone
            ' does not trigger the prompt.
            If txtDepartmentName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            Dim res As Integer = MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If res = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            ElseIf (res = Windows.Forms.DialogResult.No) Then
                txtDepartmentName.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Opens the search window over all departments sorted by name, with no starting filter
            ' text.
            ShowSearch(Me, "select DepartmentID,Department,Description from tblDepartment order by Department", "Department", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub txtDepartmentName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDepartmentName.KeyDown
        Try
            ' The Down arrow opens the same search. When the name box is not empty, the typed name
            ' is passed as the fifth argument.
            If e.KeyCode = Keys.Down Then
                If Not txtDepartmentName.Text = "" Then
                    ShowSearch(Me, "select DepartmentID,Department,Description from tblDepartment order by Department", "Department", 0, txtDepartmentName.Text, "", Date.MinValue, Date.MinValue)
                Else
                    ShowSearch(Me, "select DepartmentID,Department,Description from tblDepartment order by Department", "Department", 0, "", "", Date.MinValue, Date.MinValue)
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub btnSearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing Department", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        ' The F5 shortcut named here matches the form's KeyDown handler.
        ToolTip1.Show("Click here to save the Department.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub

End Class
