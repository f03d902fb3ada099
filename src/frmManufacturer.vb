''' <summary>
''' Adds and edits manufacturer rows (name and discount percent) in tblManufacturer. Loadwindow must
''' run before saving: it sets the edit flag and either loads a row or clears the fields.
''' btnSave_Click (also run by F5) inserts or updates according to that flag, keeping the row's ID
''' in txtMnfName.Tag between load and save. When a calling window has set ControlPassed, a new
''' entry is added to that combo and selected, and this window closes.
''' </summary>
Public Class frmManufacturer
    ''' <summary>
    ''' Set only by Loadwindow; decides which permission is checked, whether an ID is allocated or
    ''' read from the Tag, which SQL runs and what happens after saving.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' Used for the insert or update; it is recreated before each save so parameters from an
    ''' earlier save are not carried over.
    ''' </summary>
    Dim cn As New sqlControl
    ''' <summary>
    ''' Used for the read in edit mode; recreated on each load.
    ''' </summary>
    Dim rs As New sqlControl
    ''' <summary>
    ''' Optional combo of a calling window; when set, a saved new entry is added to it and selected,
    ''' and this window closes.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS
    ''' <summary>
    ''' MnfName is selected a second time under the alias AnyWhere; both search calls pass this
    ''' query with the caption MANUFACTURER.
    ''' </summary>
    Const SearchQuery As String = "SELECT MnfID,MnfName,DiscPer,MnfName as AnyWhere FROM tblManufacturer Order by MnfName"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' In edit mode the UpdateEntry right is checked, otherwise new_Entry; without it the
        ' handler leaves before validating anything.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "Manufacturer", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtMnfName.Text) = "" Then
                MessageBox.Show("Please Enter Manufacturer Name.")
                txtMnfName.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                newid = GetMaxID("tblManufacturer", "MnfID", "", "")
            Else
                ' In edit mode the ID comes from the Tag that Loadwindow filled from rs("MnfID");
                ' ClearControl sets it to 0.
                newid = Val(txtMnfName.Tag.ToString)
            End If
            cn = New sqlControl
            cn.AddParam("@MnfID", newid)
            cn.AddParam("@MnfName", Trim(txtMnfName.Text))
            cn.AddParam("@DiscPer", Val(txtDiscPer.Text))
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day is kept, on the fixed date 1900-01-01: saving at 14:30:05
            ' stores 1900-01-01 14:30:05, while the date goes in LastUpdateDate.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblManufacturer (MnfID,MnfName,DiscPer,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@MnfID,@MnfName,@DiscPer,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblManufacturer set MnfName = @MnfName, DiscPer = @DiscPer, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where MnfID = @MnfID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                ' Throwing skips the combo, reload and close steps; the Catch below restores the
                ' cursor and shows the message.
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' A calling combo gets the new entry, selected, and this window closes.
                If ControlPassed IsNot Nothing Then
                    ControlPassed.AddItem(Trim(txtMnfName.Text), newid, "", -1)
                    ControlPassed.SelectItem(Val(newid))
                    ' Focus is moved only to a combo that can take it.
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Cursor = Cursors.Default
                    Me.Close()
                    Exit Sub
                End If
                ' Without a calling combo, Loadwindow(False) clears the fields and the window
                ' stays open for the next name.
                Call Loadwindow(False)
                If txtMnfName.Enabled = True And txtMnfName.Visible = True Then txtMnfName.Focus()
            Else
                ' An edited entry closes the window after saving.
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmManufacturer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 saves through the same handler, so the same permission and name checks apply.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmManufacturer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            ' A failure here is shown but does not stop the colouring below.
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            ' Tag 0 marks that no stored row is loaded.
            txtMnfName.Tag = 0
            txtMnfName.Text = ""
            txtDiscPer.Text = ""
            txtMnfName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' blnEditMode sets the mode used by btnSave_Click; RefId is the MnfID read in edit mode and is
    ''' ignored otherwise.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@MnfID", RefId)
                rs.Open("select * from tblManufacturer where MnfID = @MnfID")
                ' If no row matches, the fields and Tag keep what they held.
                If Not rs.eof Then
                    txtMnfName.Tag = rs("MnfID")
                    txtMnfName.Text = rs("MnfName").ToString
                    ' A null DiscPer gives "", which Val turns into 0, so the box shows "0".
                    txtDiscPer.Text = Val(rs("DiscPer").ToString)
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
            ' An empty name closes at once; any other text, even spaces, asks for confirmation
            ' first.
            If txtMnfName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtMnfName.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "MANUFACTURER", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtMnfName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMnfName.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' Down in the name box opens the search with the typed text passed along.
                ShowSearch(Me, SearchQuery, "MANUFACTURER", 0, txtMnfName.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing manufacturer name", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the manufacturer name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
