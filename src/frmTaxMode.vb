''' <summary>
''' Adds and edits rows of tblTaxMode: a name, a sort number and an active flag. Loadwindow sets the
''' mode and either loads the row with the given TaxModeID, storing its id in txtTaxMode.Tag, or
''' clears the boxes. btnSave_Click, also run by F5, checks the user's right and the name, then
''' inserts with an id from GetMaxID or updates the row whose id is in the Tag. A new entry leaves
''' the form cleared for the next one; an update closes it.
''' </summary>
Public Class frmTaxMode
    ''' <summary>
    ''' Set only by Loadwindow; chooses the permission asked for, insert or update, and whether the
    ''' form closes after saving.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' AnyWhere repeats TaxMode as the searchable column.
    ''' </summary>
    Const SearchQuery As String = "SELECT TaxModeID,TaxMode,SortNo,TaxMode as AnyWhere FROM tblTaxMode order by TaxMode"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Checked before validation; edit mode needs UpdateEntry, new mode new_Entry, and a
        ' refusal leaves the form as it was.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "TaxMode", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtTaxMode.Text) = "" Then
                MessageBox.Show("Please Enter Tax Mode.")
                txtTaxMode.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                newid = GetMaxID("tblTaxMode", "TaxModeID", "", "")
            Else
                ' The id Loadwindow stored in the Tag, so the update hits the loaded row; after a
                ' clear it is 0.
                newid = Val(txtTaxMode.Tag.ToString)
            End If
            cn = New sqlControl
            cn.AddParam("@TaxModeID", newid)
            cn.AddParam("@TaxMode", Trim(txtTaxMode.Text))
            ' Val gives 0 for an empty sort number and reads leading digits only, e.g. "" saves 0
            ' and "3a" saves 3.
            cn.AddParam("@SortNo", Val(txtSortNo.Text))
            ' The check box is stored as 1 or 0.
            cn.AddParam("@ActiveStatus", IIf(chkActive.Checked, 1, 0))
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Time of day on the fixed date 1900-01-01, so only the time part varies between rows.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblTaxMode (TaxModeID,TaxMode,SortNo,ActiveStatus,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@TaxModeID,@TaxMode,@SortNo,@ActiveStatus,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblTaxMode set TaxMode = @TaxMode, SortNo = @SortNo, ActiveStatus = @ActiveStatus, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where TaxModeID = @TaxModeID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                ' Shows the text of cn.Exception, then the Throw sends control to the Catch, which
                ' resets the cursor and shows a second message.
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' Stays in new mode and clears the boxes for the next entry.
                Call Loadwindow(False)
                If txtTaxMode.Enabled = True And txtTaxMode.Visible = True Then txtTaxMode.Focus()
            Else
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmTaxMode_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 runs the save exactly as the button does, permission check included.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmTaxMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            ' A language failure is reported but does not stop the colouring below.
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            txtTaxMode.Tag = 0
            txtTaxMode.Text = ""
            txtSortNo.Text = ""
            ' The box always ends checked, so a new tax mode starts active.
            chkActive.Checked = False
            chkActive.Checked = True
            txtTaxMode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnEditMode True the row with TaxModeID RefId fills the boxes; if none matches they
    ''' keep their contents. With False they are cleared and RefId is not used.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@TaxModeID", RefId)
                rs.Open("select * from tblTaxMode where TaxModeID = @TaxModeID")
                If Not rs.eof Then
                    txtTaxMode.Tag = rs("TaxModeID")
                    txtTaxMode.Text = rs("TaxMode").ToString
                    ' Val turns a null or empty SortNo into 0, so the box shows "0".
                    txtSortNo.Text = Val(rs("SortNo").ToString)
                    ' Any non-zero status reads as active; a null or empty one reads as 0,
                    ' inactive.
                    chkActive.Checked = (Val(rs("ActiveStatus").ToString) <> 0)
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
            ' An empty name means nothing to lose, so the form closes without asking.
            If txtTaxMode.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtTaxMode.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "TAXMODE", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtTaxMode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTaxMode.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' Down arrow in the name box opens the search with the typed text passed along.
                ShowSearch(Me, SearchQuery, "TAXMODE", 0, txtTaxMode.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing tax mode", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the tax mode.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
