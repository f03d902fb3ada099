''' <summary>
''' Maintains unit records in tblUnit, each a name with three name and conversion pairs. Loadwindow
''' sets the edit flag and either clears the fields or fills them from one row, keeping that row's
''' ID in the name box's Tag. btnSave_Click reads the flag to choose between inserting under a fresh
''' ID and updating the row in the Tag, stamping who saved it, from which computer and when. When a
''' combo box has been handed in through ControlPassed, a newly saved unit is added to it and
''' selected, and the window closes. The search button and the Down key in the name box both call
''' ShowSearch with one shared query.
''' </summary>
Public Class frmUnit
    ''' <summary>
    ''' Set only by Loadwindow and False until it runs. True makes a save update the row whose ID is
    ''' in txtUnitName.Tag; False makes it insert.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' When this is Nothing, saving a new unit clears the window for another entry instead of
    ''' closing it.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    ''' <summary>
    ''' The search button and the Down key share this query, so both list the same columns ordered
    ''' by name. UnitName appears twice, the second time under the alias AnyWhere.
    ''' </summary>
    Const SearchQuery As String = "SELECT UnitID,UnitName,DefaultUnitName,DefaultUnitConv,AlterUnitName,AlterUnitConv,Alter2UnitName,Alter2UnitConv,UnitName as AnyWhere FROM tblUnit Order by UnitName"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The activity checked follows the mode: update when editing, new entry otherwise. On
        ' False the method returns before any validation or database work.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "Unit", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            ' The name is trimmed, so a name of only spaces counts as empty. No other field is
            ' required.
            If Trim(txtUnitName.Text) = "" Then
                MessageBox.Show("Please Enter Unit Name.")
                txtUnitName.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                ' In edit mode the ID comes from the Tag set by Loadwindow. After ClearControl the
                ' Tag holds 0, so Val gives 0.
                newid = GetMaxID("tblUnit", "UnitID", "", "")
            Else
                newid = Val(txtUnitName.Tag.ToString)
            End If
            cn = New sqlControl
            cn.AddParam("@UnitID", newid)
            cn.AddParam("@UnitName", Trim(txtUnitName.Text))
            cn.AddParam("@DefaultUnitName", Trim(txtDefaultUnitName.Text))
            ' Val makes a blank or partly numeric box a number, for example "2.5kg" gives 2.5 and
            ' "" gives 0. A blank conversion is therefore saved as zero.
            cn.AddParam("@DefaultUnitConv", Val(txtDefaultUnitConv.Text))
            cn.AddParam("@AlterUnitName", Trim(txtAlterUnitName.Text))
            cn.AddParam("@AlterUnitConv", Val(txtAlterUnitConv.Text))
            cn.AddParam("@Alter2UnitName", Trim(txtAlter2UnitName.Text))
            cn.AddParam("@Alter2UnitConv", Val(txtAlter2UnitConv.Text))
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day is kept here, on the fixed date 1 January 1900; at 14:30:05 the
            ' value is 1900-01-01 14:30:05. LastUpdateDate holds the date alone.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblUnit (UnitID,UnitName,DefaultUnitName,DefaultUnitConv,AlterUnitName,AlterUnitConv,Alter2UnitName,Alter2UnitConv,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@UnitID,@UnitName,@DefaultUnitName,@DefaultUnitConv,@AlterUnitName,@AlterUnitConv,@Alter2UnitName,@Alter2UnitConv,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblUnit set UnitName = @UnitName, DefaultUnitName = @DefaultUnitName, DefaultUnitConv = @DefaultUnitConv, AlterUnitName = @AlterUnitName, AlterUnitConv = @AlterUnitConv, Alter2UnitName = @Alter2UnitName, Alter2UnitConv = @Alter2UnitConv, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where UnitID = @UnitID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                ' The throw passes control to the Catch, which restores the cursor and shows the
                ' message a second time. The window stays open with the typed values.
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' A calling combo gets the new entry, selected, and this window closes.
                If ControlPassed IsNot Nothing Then
                    ' The combo receives the trimmed name with the new ID as its data, and that ID
                    ' then selects it. Focus returns to the combo only when it is enabled and
                    ' visible.
                    ControlPassed.AddItem(Trim(txtUnitName.Text), newid, "", -1)
                    ControlPassed.SelectItem(Val(newid))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Cursor = Cursors.Default
                    ' The cursor is reset before Close because Exit Sub skips the reset at the end
                    ' of the Try.
                    Me.Close()
                    Exit Sub
                End If
                ' Loadwindow(False) clears the fields and the Tag, so the next save is another
                ' insert.
                Call Loadwindow(False)
                If txtUnitName.Enabled = True And txtUnitName.Visible = True Then txtUnitName.Focus()
            Else
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmUnit_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 runs the same save path as the button, including its permission check.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmUnit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            ' A failure to apply the language is shown, but the window still loads and still gets
            ' its colours.
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            ' Resetting the Tag to 0 keeps an ID left from an earlier edit from being used by a
            ' later save.
            txtUnitName.Tag = 0
            txtUnitName.Text = ""
            txtDefaultUnitName.Text = ""
            txtDefaultUnitConv.Text = ""
            txtAlterUnitName.Text = ""
            txtAlterUnitConv.Text = ""
            txtAlter2UnitName.Text = ""
            txtAlter2UnitConv.Text = ""
            txtUnitName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Call this before the user can save, because it sets the mode. If no row matches RefId, the
    ''' fields keep what they held while the mode is still edit.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@UnitID", RefId)
                rs.Open("select * from tblUnit where UnitID = @UnitID")
                If Not rs.eof Then
                    txtUnitName.Tag = rs("UnitID")
                    txtUnitName.Text = rs("UnitName").ToString
                    txtDefaultUnitName.Text = rs("DefaultUnitName").ToString
                    ' Val then text turns a stored value into a plain number; a null reads as ""
                    ' and is shown as "0".
                    txtDefaultUnitConv.Text = Val(rs("DefaultUnitConv").ToString)
                    txtAlterUnitName.Text = rs("AlterUnitName").ToString
                    txtAlterUnitConv.Text = Val(rs("AlterUnitConv").ToString)
                    txtAlter2UnitName.Text = rs("Alter2UnitName").ToString
                    txtAlter2UnitConv.Text = Val(rs("Alter2UnitConv").ToString)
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
            ' Only the name box decides this; other boxes holding values do not cause the
            ' question.
            If txtUnitName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtUnitName.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "UNIT", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtUnitName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnitName.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' This search starts from the text already typed in the name box, while the search
                ' button starts from nothing.
                ShowSearch(Me, SearchQuery, "UNIT", 0, txtUnitName.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing unit name", btnSearch)
    End Sub

    ''' <summary>
    ''' The F5 named here is handled by frmUnit_KeyDown.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the unit name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
