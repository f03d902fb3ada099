''' <summary>
''' Adds and edits areas, each a name with remarks, in tblArea. Loadwindow sets the mode and, for an
''' edit, loads the row and keeps its id in txtArea.Tag. btnSave_Click, also run by F5, needs only a
''' name and inserts with an id from GetMaxID or updates the Tag's row. After that, a new area goes
''' to the ControlPassed combo when a caller set one, and the window closes. Otherwise the form
''' clears for the next area, while an edit closes the window.
''' </summary>
Public Class frmArea
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' A caller sets this before a new entry; left Nothing, a saved area just clears the form for
    ''' the next one.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    ''' <summary>
    ''' AnyWhere is the area name alone here, and the results come sorted by name.
    ''' </summary>
    Const SearchQuery As String = "SELECT AreaID,Area,Remarks,Area as AnyWhere FROM tblArea Order by Area"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Edit mode asks for the update right and new mode for the new-entry right; a refusal
        ' exits before the name check.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "Area", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtArea.Text) = "" Then
                MessageBox.Show("Please Enter Area Name.")
                txtArea.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                newid = GetMaxID("tblArea", "AreaID", "", "")
            Else
                ' The Tag holds the id loaded by Loadwindow, and the update is made on that row.
                newid = Val(txtArea.Tag.ToString)
            End If
            ' A fresh sqlControl carries only this save's parameters.
            cn = New sqlControl
            cn.AddParam("@AreaID", newid)
            cn.AddParam("@Area", Trim(txtArea.Text))
            cn.AddParam("@Remarks", Trim(txtRemarks.Text))
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day is kept here, on a fixed base date; the date goes in
            ' LastUpdateDate.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblArea (AreaID,Area,Remarks,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@AreaID,@Area,@Remarks,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblArea set Area = @Area, Remarks = @Remarks, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where AreaID = @AreaID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                ' The Catch below resets the cursor and shows this message as well.
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' A calling combo gets the new entry, selected, and this window closes.
                If ControlPassed IsNot Nothing Then
                    ControlPassed.AddItem(Trim(txtArea.Text), newid, "", -1)
                    ControlPassed.SelectItem(Val(newid))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
                ' Clearing through Loadwindow keeps new-entry mode for the next area.
                Call Loadwindow(False)
                If txtArea.Enabled = True And txtArea.Visible = True Then txtArea.Focus()
            Else
                ' An edit closes the window after one save.
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmArea_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 runs the same save, with its checks, as the Save button.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmArea_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
            ' Tag 0 marks that no stored area is loaded.
            txtArea.Tag = 0
            txtArea.Text = ""
            txtRemarks.Text = ""
            txtArea.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnEditMode True, area RefId is loaded; with False, the boxes are cleared and RefId is
    ''' unused.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@AreaID", RefId)
                rs.Open("select * from tblArea where AreaID = @AreaID")
                ' An id with no row leaves the boxes as they were.
                If Not rs.eof Then
                    txtArea.Tag = rs("AreaID")
                    txtArea.Text = rs("Area").ToString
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
            ' A blank name counts as no entry, so the window closes without asking.
            If txtArea.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtArea.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "AREA", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtArea_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArea.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' The Down arrow opens the search window starting from the name typed so far.
                ShowSearch(Me, SearchQuery, "AREA", 0, txtArea.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing area name", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the area name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
