''' <summary>
''' A form that lists item stock batches for active item masters and changes their ActiveStatus in
''' bulk. cmdShow_Click builds the query from the search box and the display style, loads the grid
''' and adds a check box column that mirrors each row's stored status. Button1 deactivates every
''' listed batch, Button2 activates every listed batch, and btnSave writes each row's check box
''' state. All three share the Cn helper, check permission first, and finish by calling
''' cmdShow_Click so the grid is reloaded from the database under the same filter.
''' </summary>
Public Class frmBatchDeactivator
    ''' <summary>
    ''' Shared by every handler; each update reads Cn.RecordCount right after its own Execute, so
    ''' the count always belongs to the most recent statement.
    ''' </summary>
    Dim Cn As New sqlControl

    ''' <summary>
    ''' Forwards check box content clicks to the CellValueChanged handler with the same arguments.
    ''' </summary>
    Private Sub dgvItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellContentClick
        dgvItem_CellValueChanged(sender, e)
    End Sub


    Private Sub frmBatchDeactivator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lang As New mylanguage
        Try
            lang.SetLanguageinForm(Me)

            ' Selecting index 0 fixes the starting display style, so cmdShow_Click's Select Case
            ' always gets a known entry before the first load.
            cmbDisplayStyle.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        txtSearch.Focus()

        Dim WS As New WindowStyles
        WS.changewindowColor(Me)
    End Sub
    Dim BlnSrate1 As Boolean
    Dim BlnSrate2 As Boolean
    Dim BlnSrate3 As Boolean
    Dim BlnSrate4 As Boolean
    Dim BlnSrate5 As Boolean
    Dim StrSrate1 As String
    Dim StrSrate2 As String
    Dim StrSrate3 As String
    Dim StrSrate4 As String
    Dim StrSrate5 As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If CheckUserPermission(UserActivity.new_Entry, "BatchDeactivator", False, "") = False Then Exit Sub

            If dgvItem.Rows.Count <= 0 Then
                MsgBox("No Items to deactivate", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The button and grid stay disabled while the confirmation and update run, and are
            ' re-enabled on both the normal path and the exception path.
            Button1.Enabled = False
            dgvItem.Enabled = False

            If MsgBox("Do you want to deactivate all listed items. Once deactivated it won't list in transaction windows. are you sure", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim i As Integer = 0
                ' Seeding the list with "-1" keeps the IN clause valid and lets each id be
                ' appended after a comma; rows with ids 15 and 22 give "-1,15,22".
                Dim ItemstockIDs As String = "-1"
                Dim ItemName As String = ""
                For Each r As DataGridViewRow In dgvItem.Rows

                    ' Column 2 is read as the ItemStockID and column 4 as the name for the log;
                    ' the counter i walks the same rows as r.
                    ItemstockIDs = ItemstockIDs & "," & Val(dgvItem.Rows(i).Cells(2).Value).ToString()
                    ItemName = ItemName & " , " & dgvItem.Rows(i).Cells(4).Value
                    i = i + 1

                Next
                ' "-1" alone is two characters, so a length above 2 means at least one id was
                ' appended.
                If Len(ItemstockIDs) > 2 Then
                    Cn.Execute("Update tblitemstock set ActiveStatus =0 where ItemStockId in(" & ItemstockIDs & ")")
                    If Cn.RecordCount > 0 Then
                        ' The notification count is the RecordCount reported after the update, not
                        ' the number of grid rows.
                        NotifyIcon("Deactivated", "Deactivated " & Cn.RecordCount & " Items ", 5000)
                        ' Names are joined with " , " and passed through myleft with 1400 before
                        ' logging.
                        writeuserlog(UserActivity.UpdateEntry, myleft(ItemName, 1400), "", "Batch deactivated", 0, 0, 0, 0, "Batch Deactivator")
                    End If
                End If

                lblHelp.Text = "Finished"
                ' Reloading applies the current filter to the new statuses, so under "Active
                ' Batches" the rows just deactivated drop out of the list.
                cmdShow_Click(Nothing, Nothing)

            End If
            Button1.Enabled = True
            dgvItem.Enabled = True

        Catch ex As Exception
            Button1.Enabled = True
            dgvItem.Enabled = True
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If CheckUserPermission(UserActivity.new_Entry, "BatchDeactivator", False, "") = False Then Exit Sub

            If dgvItem.Rows.Count <= 0 Then
                MsgBox("No Items to activate", MsgBoxStyle.Information)
                Exit Sub
            End If

            Button2.Enabled = False
            dgvItem.Enabled = False

            If MsgBox("Do you want to Activate all listed items. Once Activated it will list in transaction windows. are you sure to proceed", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim i As Integer = 0
                Dim ItemstockIDs As String = "-1"
                Dim ItemName As String = ""
                For Each r As DataGridViewRow In dgvItem.Rows

                    ' Builds the same "-1,id,id" list as the deactivate path, for an update that
                    ' sets ActiveStatus to 1.
                    ItemstockIDs = ItemstockIDs & "," & Val(dgvItem.Rows(i).Cells(2).Value).ToString()
                    ItemName = ItemName & " , " & dgvItem.Rows(i).Cells(4).Value
                    i = i + 1

                Next
                If Len(ItemstockIDs) > 2 Then
                    Cn.Execute("Update tblitemstock set ActiveStatus =1 where ItemStockId in(" & ItemstockIDs & ")")

                End If
                lblHelp.Text = "Finished"
                ' The empty-grid check above means at least one id was appended, so this count
                ' always comes from the activation update.
                If Cn.RecordCount > 0 Then
                    NotifyIcon("Activated", "Activated " & Cn.RecordCount & " Items ", 5000)
                    writeuserlog(UserActivity.UpdateEntry, myleft(ItemName, 1400), "", "Batch Activated", 0, 0, 0, 0, "Batch Deactivator")
                End If
                cmdShow_Click(Nothing, Nothing)

            End If
            Button2.Enabled = True
            dgvItem.Enabled = True

        Catch ex As Exception
            Button2.Enabled = True
            dgvItem.Enabled = True
        End Try
    End Sub
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub


    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Try
            If CheckUserPermission(UserActivity.DisplayWindow, "BatchDecativator", False, "") = False Then Exit Sub
            Dim RowString As String = ""

            ' Code, name and BatchUnique are joined before the LIKE, so a term can match across
            ' the join; "ab" matches code "xa" followed by a name starting with "b". Single quotes
            ' are doubled to keep the text inside the SQL literal.
            If txtSearch.Text <> "" Then
                RowString = " and  dbo.tblItemMaster.ItemCode + dbo.tblItemMaster.ItemName + dbo.tblItemStock.BatchUnique like '%" & txtSearch.Text.Replace("'", "''") & "%' "
            End If

            Me.Cursor = Cursors.AppStarting
            cmdShow.Enabled = False

            Dim StrLotFilter As String = ""
            ' Both sides are upper-cased, so case in the combo entries does not matter; text
            ' matching no case leaves the filter empty, the same as "<ALL ITEMS>".
            Select Case cmbDisplayStyle.Text.ToUpper
                Case "<ALL ITEMS>"
                    StrLotFilter = ""
                Case "Orphan Batches".ToUpper
                    ' Orphan batches are stock rows whose BatchUnique never appears in
                    ' tblItemHistory.
                    StrLotFilter = "and  ItemStockID in(SELECT  [ItemStockID]   FROM [tblItemStock]   where BatchUnique  not in(Select BatchUnique from tblItemHistory)) "
                Case "Negative /Zero Qty Batches".ToUpper
                    ' A null Qty counts as 0, so null-quantity batches fall under this filter.
                    StrLotFilter = " and isnull(tblItemStock.qty,0)<=0 "
                Case "Active Batches".ToUpper
                    ' A null ActiveStatus counts as 0, so such batches appear under "Deactive
                    ' Batches" and never under "Active Batches".
                    StrLotFilter = " and isnull(tblItemStock.ActiveStatus,0)=1 "
                Case "Deactive Batches".ToUpper
                    StrLotFilter = " and isnull(tblItemStock.ActiveStatus,0)=0 "
            End Select
            ' Only batches of active item masters are listed; Prate, Crate and MRP are converted
            ' to DCSApp.GQtydecimal decimal places, and rows are ordered by item code, then name.
            Dim sq As String = " SELECT        TOP (100) PERCENT dbo.tblItemMaster.ItemID, dbo.tblItemStock.ItemStockID,  dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName,dbo.tblItemStock.BatchUnique,tblItemStock.Qty, 
                    CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Prate ) as Prate, CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Crate ) as Crate,CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.MRP ) as MRP,tblItemStock.ActiveStatus " & _
                    " FROM            dbo.tblItemMaster INNER JOIN                         " & _
                    "          dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID " & _
                    " WHERE   (dbo.tblItemMaster.ActiveStatus = 1) " & RowString & StrLotFilter & "  " & _
                    " ORDER BY dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName "

            ' Columns are cleared as well as rows because the check box column is inserted again
            ' on every load.
            dgvItem.Rows.Clear()
            dgvItem.Columns.Clear()
            loadcontrol(dgvItem, sq, False, False, True, False)

            If dgvItem.Rows.Count > 0 Then

                ' Inserting at Count-1 puts the check box just before the raw ActiveStatus column;
                ' with 11 columns the box lands at index 10 and the status moves to 11, so Count-2
                ' is the box and Count-1 the hidden status from then on.
                dgvItem.Columns.Insert(dgvItem.Columns.Count - 1, New DataGridViewCheckBoxColumn())
                ' Columns 1 and 2 are hidden, including column 2, which the bulk handlers read as
                ' the ItemStockID.
                dgvItem.Columns(1).Visible = False
                dgvItem.Columns(2).Visible = False
                dgvItem.Columns(dgvItem.Columns.Count - 1).Visible = False
                dgvItem.Columns(dgvItem.Columns.Count - 2).HeaderText = "Active Status"
                dgvItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)


                Dim irow As Integer = 0
                For Each r As DataGridViewRow In dgvItem.Rows

                    ' The box is checked only when the hidden status evaluates to 1 through Val;
                    ' any other value leaves it unchecked.
                    dgvItem(dgvItem.Columns.Count - 2, irow).Value = IIf(Val(dgvItem(dgvItem.Columns.Count - 1, irow).Value) = 1, CheckState.Checked, CheckState.Unchecked)
                    irow = irow + 1
                Next
            End If

            dgvItem.Focus()

            Me.Cursor = Cursors.Default
            dgvItem.Cursor = Cursors.Default
            cmdShow.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Cursor = Cursors.Default
            cmdShow.Enabled = True
            dgvItem.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The wait cursor is reset on every exit, including the permission and empty-grid
            ' returns.
            Me.Cursor = Cursors.WaitCursor
            If CheckUserPermission(UserActivity.new_Entry, "BatchDeactivator", False, "") = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If dgvItem.Rows.Count <= 0 Then
                MsgBox("No Items to activate", MsgBoxStyle.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' These counters feed the notifications, so the counts shown are grid rows sent to
            ' each update, not RecordCount.
            Dim NoOfActivationStatus As Int64 = 0
            Dim NoOfDeActivationStatus As Int64 = 0

            Button2.Enabled = False
            dgvItem.Enabled = False

            If MsgBox("Do you want to change active statuses of all listed items. Once Activated it will list in transaction windows else vice versa. Are you sure to proceed", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim i As Integer = 0
                Dim ItemstockIDs As String = "-1"
                Dim ItemStockidsDeactivate As String = "-1"

                Dim ItemName As String = ""
                Dim ItemNameDeactivate As String = ""
                For Each r As DataGridViewRow In dgvItem.Rows
                    ' The cell can hold the CheckState written by the reload or a Boolean once the
                    ' user toggles it, so both forms are tested.
                    If r.Cells(dgvItem.Columns.Count - 2).Value = 1 Or r.Cells(dgvItem.Columns.Count - 2).Value = CheckState.Checked Or r.Cells(dgvItem.Columns.Count - 2).Value = True Then 'Checked
                        ItemstockIDs = ItemstockIDs & "," & Val(r.Cells(2).Value).ToString()
                        ItemName = ItemName & " , " & r.Cells(4).Value
                        NoOfActivationStatus = NoOfActivationStatus + 1
                    Else
                        ' Every row lands in exactly one of the two lists, so the save writes a
                        ' status for every listed batch.
                        ItemStockidsDeactivate = ItemStockidsDeactivate & "," & Val(r.Cells(2).Value).ToString()
                        ItemNameDeactivate = ItemNameDeactivate & " , " & r.Cells(4).Value
                        NoOfDeActivationStatus = NoOfDeActivationStatus + 1
                    End If
                    i = i + 1
                Next
                ' The two updates run one after the other, and each runs only when its list got at
                ' least one id beyond "-1".
                If Len(ItemstockIDs) > 2 Then
                    Cn.Execute("Update tblitemstock set ActiveStatus =1 where ItemStockId in(" & ItemstockIDs & ")")
                    If Cn.RecordCount > 0 Then
                        NotifyIcon("Activated", "Activated " & NoOfActivationStatus & " Items ", 5000)
                        writeuserlog(UserActivity.UpdateEntry, myleft(ItemName, 1400), "", "Batch Activated", 0, 0, 0, 0, "Batch Deactivator")
                    End If
                End If

                If Len(ItemStockidsDeactivate) > 2 Then
                    Cn.Execute("Update tblitemstock set ActiveStatus =0 where ItemStockId in(" & ItemStockidsDeactivate & ")")
                    If Cn.RecordCount > 0 Then
                        NotifyIcon("DeActivated", "DeActivated " & NoOfDeActivationStatus & " Items ", 5000)
                        writeuserlog(UserActivity.UpdateEntry, myleft(ItemNameDeactivate, 1400), "", "Batch Activated", 0, 0, 0, 0, "Batch Deactivator")
                    End If
                End If
                lblHelp.Text = "Finished"
                ' Reloading replaces every check box with the status now stored.
                cmdShow_Click(Nothing, Nothing)

            End If
            Button2.Enabled = True
            dgvItem.Enabled = True
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Button2.Enabled = True
            dgvItem.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmbDisplayStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDisplayStyle.SelectedIndexChanged
    End Sub

    Private Sub dgvItem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellValueChanged
    End Sub

    ''' <summary>
    ''' Updates a single stock row and returns True when RecordCount is positive; on an exception it
    ''' re-enables the grid and returns False.
    ''' </summary>
    Private Function SetAtiveStatus(ByVal ItemStockID As Int64, ByVal ActiveStatus As Integer) As Boolean
        Try
            If CheckUserPermission(UserActivity.new_Entry, "BatchDeactivator", False, "") = False Then Return False

            dgvItem.Enabled = False
            Me.Cursor = Cursors.AppStarting
            ' DoEvents lets the disabled grid and the cursor repaint before the update blocks the
            ' UI thread.
            Application.DoEvents()
            ' The value written comes from the check box of the grid's current row, 1 when it
            ' equals True and 0 otherwise, so dgvItem.CurrentCell must be set.
            Cn.Execute("Update tblitemstock set ActiveStatus =" & Val(IIf(dgvItem.Rows(dgvItem.CurrentCell.RowIndex).Cells(dgvItem.Columns.Count - 2).Value = True, 1, 0)) & " where ItemStockId = " & ItemStockID)
            dgvItem.Enabled = True
            Application.DoEvents()
            Me.Cursor = Cursors.Default
            If Cn.RecordCount > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            dgvItem.Enabled = True
            Application.DoEvents()
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Permission is checked on every key press, before the key itself is tested.
        If CheckUserPermission(UserActivity.DisplayWindow, "BatchDeactivator", False, "") = False Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            ' Enter reloads the grid with the current search text and display style.
            cmdShow_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub dgvItem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellClick
    End Sub

    Private Sub cmdShow_KeyDown(sender As Object, e As KeyEventArgs) Handles cmdShow.KeyDown
    End Sub

    Private Sub frmBatchDeactivator_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            ' Escape asks for confirmation and then disposes the form.
            If MsgBox("Do you want to close this window ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Dispose()
            End If
        End If

    End Sub

    Private Sub dgvItem_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellEndEdit
    End Sub

    Private Sub dgvItem_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvItem.CurrentCellDirtyStateChanged
    End Sub
End Class
