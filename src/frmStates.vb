''' <summary>
''' Adds and edits rows of tblStates. Loadwindow must be called before the form is used: it sets the
''' mode and either reads the row with the given StateID into the boxes, keeping its id in
''' txtState.Tag, or clears them. btnSave_Click, also reached by F5, checks the user's right and the
''' name, then inserts with an id from GetMaxID or updates the row whose id is in the Tag. After an
''' insert the form is cleared for the next entry, or, when a caller set ControlPassed, the new
''' state goes into that combo and the form closes; after an update it closes.
''' </summary>
Public Class frmStates
    ''' <summary>
    ''' Set only by Loadwindow; it picks the permission asked for, insert or update, and what the
    ''' form does after saving.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' Set by the caller before a new entry is saved; when set, the saved state is added to it and
    ''' selected instead of the form being cleared.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    ''' <summary>
    ''' Country id written on every save: the company's country after a clear, the row's own country
    ''' after a load for edit.
    ''' </summary>
    Dim MCountryID As Long
    ''' <summary>
    ''' AnyWhere joins the state name and code into one column, e.g. name Kerala with code KL gives
    ''' KeralaKL.
    ''' </summary>
    Const SearchQuery As String = "SELECT StateId,StateCode,State,Country,State+StateCode as AnyWhere FROM tblStates order by State"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Runs before validation, so a user without the right gets no further; edit mode asks for
        ' UpdateEntry, new mode for new_Entry.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "State", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtState.Text) = "" Then
                MessageBox.Show("Please Enter State Name.")
                txtState.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                newid = GetMaxID("tblStates", "StateID", "", "")
            Else
                ' The id Loadwindow put into the Tag, so the update reaches the row that was
                ' loaded; a cleared form holds 0 there.
                newid = Val(txtState.Tag.ToString)
            End If
            cn = New sqlControl
            cn.AddParam("@StateID", newid)
            cn.AddParam("@State", Trim(txtState.Text))
            cn.AddParam("@StateCode", Trim(txtStateCode.Text))
            cn.AddParam("@Country", Trim(txtCountry.Text))
            cn.AddParam("@CountryID", MCountryID)
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day counts: it is added to the fixed date 1900-01-01, so every
            ' stored time shares the same date part.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblStates (StateID,State,StateCode,Country,CountryID,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@StateID,@State,@StateCode,@Country,@CountryID,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblStates set State = @State, StateCode = @StateCode, Country = @Country, CountryID = @CountryID, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where StateID = @StateID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                ' The message carries the text of cn.Exception; the Throw then lands in the Catch
                ' below, which restores the cursor and shows its own message.
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' A calling combo gets the new entry, selected, and this window closes.
                If ControlPassed IsNot Nothing Then
                    ' The combo gets the trimmed name and new id and is then set to that id, so
                    ' the caller sees the state just created.
                    ControlPassed.AddItem(Trim(txtState.Text), newid, "", -1)
                    ControlPassed.SelectItem(Val(newid))
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
                ' Stays in new mode and clears the boxes for the next state.
                Call Loadwindow(False)
                If txtState.Enabled = True And txtState.Visible = True Then txtState.Focus()
            Else
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmStates_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 takes the same path as the button, permission check included.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmStates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            ' A language failure is only reported; the window colouring below still runs.
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            txtState.Tag = 0
            txtState.Text = ""
            txtStateCode.Text = ""
            txtCountry.Text = ""
            ' A new state belongs to the company's country.
            MCountryID = Val(DCSApp.CountryID)
            ' Takes the country name from any existing state row of that country with a non-empty
            ' Country; appending "" leaves an empty box when the lookup returns Nothing.
            txtCountry.Text = GetTableValue("tblStates", "Country", " where CountryID=" & MCountryID & " and isnull(Country,'')<>''") & ""
            txtState.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnEditMode True the row with StateID RefId fills the boxes, e.g. Loadwindow(True, 7)
    ''' loads state 7 and a save then updates StateID 7; if no row matches, the boxes keep what they
    ''' held. With False the boxes are cleared and RefId is not used.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@StateID", RefId)
                rs.Open("select * from tblStates where StateID = @StateID")
                If Not rs.eof Then
                    txtState.Tag = rs("StateID")
                    txtState.Text = rs("State").ToString
                    txtStateCode.Text = rs("StateCode").ToString
                    txtCountry.Text = rs("Country").ToString
                    ' Kept so an edit writes back the row's own country id, not the company's.
                    MCountryID = Val(rs("CountryID").ToString)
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
            ' An empty name counts as no entry in progress, so the form closes without asking;
            ' only this box is checked.
            If txtState.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtState.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "STATE", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtState_KeyDown(sender As Object, e As KeyEventArgs) Handles txtState.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' Down arrow in the name box opens the same search, seeded with the text typed so
                ' far.
                ShowSearch(Me, SearchQuery, "STATE", 0, txtState.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing state name", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the state name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
