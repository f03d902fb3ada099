' Builds and maintains the scrap and raw-material line grids of the repacking form.
' btnFillScrap_Click copies the current entry (textboxes plus column 1 of dgvItemMasterScrap,
' whose rows hold batch, expiry, rates and similar values) into dgvItemScrap. If a row with the
' same item stock ID is already there, only its quantity grows. The raw and scrap grids have
' matching handlers: clicking a Delete or Edit cell removes a row or loads it back into the entry
' fields, clicking other cells refills the master grid, and finishing an edit recalculates totals
' and can return focus to a search box. The column 1 Tag of each row holds the item stock ID used
' for duplicate lookup and refilling, and each change path calls CALCTOTALRaw or CALCTOTALScrap.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the entered scrap item to dgvItemScrap, or merges it into an existing row. It then
    ''' always appends a blank row and scrolls to it, so the next entry has a trailing empty row
    ''' ready. A missing item name or rate stops it before any grid change.
    ''' </summary>
    Private Sub btnFillScrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillScrap.Click
        Try
            If CStr(txtItemNameScrap.Text.ToString()) = "" Then
                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                Exit Sub
            End If
            If txtRateScrap.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Rate.", 5000)
                Exit Sub
            End If
            ' For parent voucher type 20, the master grid's rate (row 10) is compared numerically
            ' with the typed rate, so "12.50" and "12.5" count as equal. Answering Yes opens the
            ' batch window and exits without adding a line. Answering No falls through and adds
            ' the line at the typed rate.
            If mytrans.MParentVchTypeID = 20 Then
                If Not Val(dgvItemMasterScrap.Item(1, 10).Value) = Val(txtRateScrap.Text) Then
                    If MsgBox(" Purchase Rate Entered does not match with rates entered in the itemBatch . Do you want to add a new batch now or proceed with current batch", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' The item stock ID is carried in the search box's Tag, and the group and
                        ' item IDs passed to the batch window are looked up from tblItemStock by
                        ' that ID.
                        Dim rowItemstockID As Integer = Val(txtSearchScrap.Tag)
                        Dim itemstockgroupid As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & rowItemstockID)
                        Dim itemid As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & rowItemstockID)
                        ' The entry fields are cleared before the batch dialog opens, so the user
                        ' has to search the item again afterwards.
                        txtSerialNoScrap.Text = ""
                        txtSearchScrap.Text = ""
                        txtQtyScrap.Text = 1
                        frmItemBatch.Loadwindow(True, Val(itemstockgroupid), itemid)
                        frmItemBatch.ShowDialog()
                        frmItemBatch.Focus()
                        Exit Sub
                    End If
                End If
            End If
            Dim rowindex As Integer
            Dim FLGFIRSTTIME As Boolean
            ' This ID is the duplicate key: getrowIndexOnItemStockID returns -1 when no row has
            ' it.
            Dim TagItemStockID As Long = Val(txtSearchScrap.Tag)
            '1 Check if item exists in dgvitem 

            rowindex = getrowIndexOnItemStockID(TagItemStockID, Me.dgvItemScrap)
            ' When the item is found, FLGFIRSTTIME is True and only column 7 changes, e.g. an
            ' existing quantity of 3 plus an entered 2 gives 5. Rate, amounts and tax on that row
            ' stay as they were.
            If rowindex = -1 Then
                rowindex = dgvItemScrap.RowCount - 1
                FLGFIRSTTIME = False
            Else
                FLGFIRSTTIME = True
                'update qty
                dgvItemScrap.Item(7, rowindex).Value = Val(dgvItemScrap.Item(7, rowindex).Value) + Val(txtQtyScrap.Text)
            End If

            ' New-line path: a row is added when the grid is empty or when its last row already
            ' carries a nonzero item stock Tag. Otherwise the trailing blank row appended after
            ' the previous fill (Tag 0) is reused.
            If Not FLGFIRSTTIME Then
                If dgvItemScrap.Rows.Count = 0 Then
                    AddRow(dgvItemScrap)
                End If
                If Not Val(dgvItemScrap.Item(1, dgvItemScrap.RowCount - 1).Tag) = 0 Then
                    AddRow(dgvItemScrap)
                End If
                ' Column 0 is a running serial equal to the row count, so the third line gets 3.
                dgvItemScrap.Item(0, dgvItemScrap.Rows.Count - 1).Value = dgvItemScrap.Rows.Count
                dgvItemScrap.Item(1, dgvItemScrap.Rows.Count - 1).Value = CStr(txtSearchScrap.Text.ToString())
                dgvItemScrap.Item(1, dgvItemScrap.Rows.Count - 1).Tag = Val(txtSearchScrap.Tag)
                dgvItemScrap.Item(2, dgvItemScrap.Rows.Count - 1).Value = txtItemNameScrap.Text.ToString()
                dgvItemScrap.Item(2, dgvItemScrap.Rows.Count - 1).Tag = txtItemNameScrap.Tag.ToString()
                If txtItemNameScrap.Tag IsNot Nothing Then
                    dgvItemScrap.Item(2, dgvItemScrap.Rows.Count - 1).Tag = txtItemNameScrap.Tag
                Else
                    dgvItemScrap.Item(2, dgvItemScrap.Rows.Count - 1).Tag = 0
                End If
                ' Columns 3, 4 and 5 take master rows 2, 3 and 6.
                dgvItemScrap.Item(3, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 2).Value
                'batchNo
                dgvItemScrap.Item(4, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 3).Value
                'ExpiryDate
                dgvItemScrap.Item(5, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 6).Value
                Dim rttt As Double = Val(dgvItemMasterScrap.Item(1, 10).Value)
                dgvItemScrap.Item(6, dgvItemScrap.Rows.Count - 1).Value = txtSerialNoScrap.Text       'sno
                dgvItemScrap.Item(7, dgvItemScrap.Rows.Count - 1).Value = Val(txtQtyScrap.Text)
                dgvItemScrap.Item(8, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(txtRateScrap.Text), "")
                ' The formatted rate is also kept in the cell's Tag alongside its value.
                dgvItemScrap.Item(8, dgvItemScrap.Rows.Count - 1).Tag = dgvItemScrap.Item(8, dgvItemScrap.Rows.Count - 1).Value
                'Gross Value
                dgvItemScrap.Item(9, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMasterScrap.Item(1, 5).Value)), DCSApp.Gdecimal)
                ' Column 25 receives the same gross value from master row 5 as column 9.
                dgvItemScrap.Item(25, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMasterScrap.Item(1, 5).Value)), DCSApp.Gdecimal)
                ' These three amounts come from form-level fields and are not computed here, so
                ' they reflect whatever last set them.
                dgvItemScrap.Item(10, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(dblGrossValueAfterRateDiscount), DCSApp.Gdecimal)
                dgvItemScrap.Item(11, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(dbltaxableValueAfterItemDiscount), DCSApp.Gdecimal)
                'tax Percentage
                dgvItemScrap.Item(12, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMasterScrap.Item(1, 7).Value)), DCSApp.Gdecimal)
                ' The textbox tax percentage is what stays in column 12, replacing the master-grid
                ' value written just above.
                dgvItemScrap.Item(12, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(txtTaxPerScrap.Text), DCSApp.Gdecimal)
                dgvItemScrap.Item(13, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(dbltaxAmount), DCSApp.Gdecimal)
                dgvItemScrap.Item(14, dgvItemScrap.Rows.Count - 1).Value = 0
                dgvItemScrap.Item(15, dgvItemScrap.Rows.Count - 1).Value = FormatAmt(Val(txtNetAmountScrap.Text.ToString), DCSApp.Gdecimal)
                dgvItemScrap.Item(16, dgvItemScrap.Rows.Count - 1).Value = txtItemNameScrap.Tag
                dgvItemScrap.Item(17, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 8).Value
                dgvItemScrap.Item(18, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 10).Value
                dgvItemScrap.Item(19, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 9).Value
                ' Column 5 holds the expiry in its value, and its Tag receives master row 11.
                dgvItemScrap.Item(5, dgvItemScrap.Rows.Count - 1).Tag = dgvItemMasterScrap.Item(1, 11).Value
                'Total Discount value 
                dgvItemScrap.Item(23, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 12).Value
                'ParentGrossvalue
                dgvItemScrap.Item(24, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 13).Value
                dgvItemScrap.Item(26, dgvItemScrap.Rows.Count - 1).Value = dgvItemMasterScrap.Item(1, 14).Value
            End If
            ' The inputs reset for the next entry, with quantity defaulting back to 1 and rate and
            ' item name left as they were.
            txtSerialNoScrap.Text = ""
            txtSearchScrap.Text = ""
            txtTaxPerScrap.Text = ""
            txtQtyScrap.Text = 1
            CALCTOTALScrap()
        Catch ex As Exception
            ' Any failure in the fill is only shown as a message, and the blank-row, focus and
            ' scroll steps below still run.
            MsgBox(Err.Description, MsgBoxStyle.Information)
        End Try
        ' Appending the blank row here is what lets the Tag test on the last row tell an occupied
        ' row from a free one on the next fill.
        Try
            AddRow(dgvItemScrap)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End Try

        ' Focus returns to the search box for the next item, and any error from focusing is
        ' ignored.
        Try
            txtSearchScrap.Focus()
        Catch ex As Exception

        End Try
        ' Scrolls to and selects the newly appended last row, and exceptions from scrolling or
        ' selection are swallowed.
        Try

            dgvItemScrap.ClearSelection()
            dgvItemScrap.FirstDisplayedScrollingRowIndex = dgvItemScrap.RowCount - 1
            dgvItemScrap.Rows(dgvItemScrap.RowCount - 1).Selected = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Totals are recalculated only when the grid itself is the active control. Cell changes made
    ''' while focus is elsewhere do not trigger CALCTOTALRaw.
    ''' </summary>
    Private Sub dgvItemRaw_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItemRaw.CellValidated
        On Error Resume Next
        If Not Me.ActiveControl.Name = dgvItemRaw.Name Then Exit Sub
        CALCTOTALRaw()

    End Sub
    ''' <summary>
    ''' The two keystrokes are queued with SendKeys and are delivered after the grid has handled the
    ''' key itself. For Enter the grid's own move is followed by Up then Left.
    ''' </summary>
    Private Sub dgvItemRaw_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvItemRaw.KeyDown

        If e.KeyCode = Keys.IMENonconvert Then
            SendKeys.Send("{up}")
            SendKeys.Send("{right}")
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{up}")
            SendKeys.Send("{left}")
        End If
    End Sub
    ''' <summary>
    ''' Clicking a Delete or Edit cell acts on that row, while clicking any other cell refills the
    ''' master grid from the row's item stock ID.
    ''' </summary>
    Private Sub dgvItemRaw_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItemRaw.CellClick
        Try
            Me.lblQoh.Text = 0
            lblQoh.BackColor = Me.tlbgrid.BackColor
            ' Clicks on the last row are ignored. With 5 rows, indices 0 to 3 proceed and index 4,
            ' the trailing blank row, exits.
            If Val(dgvItemRaw.Rows.Count - 2) < e.RowIndex Then Exit Sub
            Dim strClick As String = ""
            ' A DBNull cell is set to 0 and the click then matches neither command.
            If Not IsDBNull(dgvItemRaw.CurrentCell.Value) Then
                strClick = dgvItemRaw.CurrentCell.Value
            Else
                dgvItemRaw.CurrentCell.Value = 0
            End If
            ' In edit mode, deleting a line disables the Delete and Cancel buttons after totals
            ' are recalculated.
            If strClick = "Delete" Then
                dgvItemRaw.Rows.RemoveAt(e.RowIndex)
                CALCTOTALRaw()
                If mytrans.BlnEditMode = True Then
                    btnDelete.Enabled = False
                    btnCancel.Enabled = False
                End If
            ElseIf strClick = "Edit" Then
                ' The row's name, quantity, rate, serial, net amount, batch, tax percentage and
                ' batch number are copied back into the entry fields and master rows 2, 7 and 3.
                ' The row itself stays in the grid.
                txtItemNameRaw.Text = dgvItemRaw.Item(2, e.RowIndex).Value.ToString()
                txtQtyRaw.Text = dgvItemRaw.Item(7, e.RowIndex).Value.ToString()
                txtQtyRaw.SelectionStart = 0
                txtQtyRaw.SelectionLength = txtQtyRaw.Text.Length
                txtRateRaw.Text = dgvItemRaw.Item(8, e.RowIndex).Value.ToString()
                txtSerialNoRaw.Text = dgvItemRaw.Item(6, e.RowIndex).Value.ToString()
                txtNetAmountRaw.Text = dgvItemRaw.Item(15, e.RowIndex).Value.ToString()
                dgvItemMasterRaw.Item(1, 2).Value = dgvItemRaw.Item(3, e.RowIndex).Value.ToString()
                txtNetAmountRaw.Text = dgvItemRaw.Item(15, e.RowIndex).Value.ToString()
                dgvItemMasterRaw.Item(1, 7).Value = dgvItemRaw.Item(12, e.RowIndex).Value.ToString()
                dgvItemMasterRaw.Item(1, 3).Value = dgvItemRaw.Item(4, e.RowIndex).Value.ToString()
                CALCTOTALRaw()
            Else
                ' A RowIndex of -1 is a header click and is skipped.
                If Not e.RowIndex < 0 Then
                    RefilDGVItemRaw(Val(dgvItemRaw.Item(1, e.RowIndex).Tag))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Recalculates totals after an edit in the grid. After column 11 is edited, if the next row's
    ''' name is empty it moves focus to the search box of whichever tab is selected.
    ''' </summary>
    Private Sub dgvItemRaw_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItemRaw.CellEndEdit
        On Error Resume Next
        If Not Me.ActiveControl.Name = dgvItemRaw.Name Then Exit Sub
        CALCTOTALRaw()
        If e.ColumnIndex = 11 Then
            If dgvItemRaw.Item(2, e.RowIndex + 1).Value = "" Then
                If Me.tabItems.SelectedTab Is Me.tpgFinishedProduct Then
                    If Me.txtSearch.Enabled And Me.txtSearch.Visible Then
                        Me.txtSearch.Focus()
                    End If
                ElseIf Me.tabItems.SelectedTab Is Me.tpgRawMaterials Then
                    If Me.txtSearchRaw.Enabled And Me.txtSearchRaw.Visible Then
                        Me.txtSearchRaw.Focus()
                    End If
                Else
                    ' The scrap tab is considered only when mytrans.blnshowscrap is True.
                    If mytrans.blnshowscrap = True Then
                        If Me.tabItems.SelectedTab Is Me.tpgScrap Then
                            If Me.txtSearchScrap.Enabled And Me.txtSearchScrap.Visible Then
                                Me.txtSearchScrap.Focus()
                            End If
                        End If
                    End If

                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog. A notification
    ''' appears only for columns whose value type is not Double, so bad input in Double columns is
    ''' dropped silently.
    ''' </summary>
    Private Sub dgvItemRaw_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvItemRaw.DataError
        If Not dgvItemRaw.Columns(e.ColumnIndex).ValueType.ToString = "System.Double" Then
            Dim obj As New notifier()
            obj.shownotification("Transaction", "Enter Correct Data")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the raw grid: recalculation runs only while dgvItemScrap is the active control.
    ''' </summary>
    Private Sub dgvItemScrap_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItemScrap.CellValidated
        On Error Resume Next
        If Not Me.ActiveControl.Name = dgvItemScrap.Name Then Exit Sub
        CALCTOTALScrap()
    End Sub
    ''' <summary>
    ''' Queues the same Up plus Right or Up plus Left keystrokes as the raw grid.
    ''' </summary>
    Private Sub dgvItemScrap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvItemScrap.KeyDown

        If e.KeyCode = Keys.IMENonconvert Then
            SendKeys.Send("{up}")
            SendKeys.Send("{right}")
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{up}")
            SendKeys.Send("{left}")
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the raw grid click handler on dgvItemScrap, dgvItemMasterScrap and the scrap
    ''' textboxes, and recalculates with CALCTOTALScrap.
    ''' </summary>
    Private Sub dgvItemScrap_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItemScrap.CellClick
        Try
            Me.lblQoh.Text = 0
            lblQoh.BackColor = Me.tlbgrid.BackColor
            ' As in the raw grid, the trailing blank row is ignored.
            If Val(dgvItemScrap.Rows.Count - 2) < e.RowIndex Then Exit Sub
            Dim strClick As String = ""
            If Not IsDBNull(dgvItemScrap.CurrentCell.Value) Then
                strClick = dgvItemScrap.CurrentCell.Value
            Else
                dgvItemScrap.CurrentCell.Value = 0
            End If
            If strClick = "Delete" Then
                dgvItemScrap.Rows.RemoveAt(e.RowIndex)
                CALCTOTALScrap()
                If mytrans.BlnEditMode = True Then
                    btnDelete.Enabled = False
                    btnCancel.Enabled = False
                End If
            ElseIf strClick = "Edit" Then
                txtItemNameScrap.Text = dgvItemScrap.Item(2, e.RowIndex).Value.ToString()
                txtQtyScrap.Text = dgvItemScrap.Item(7, e.RowIndex).Value.ToString()
                txtQtyScrap.SelectionStart = 0
                txtQtyScrap.SelectionLength = txtQtyScrap.Text.Length
                txtRateScrap.Text = dgvItemScrap.Item(8, e.RowIndex).Value.ToString()
                txtSerialNoScrap.Text = dgvItemScrap.Item(6, e.RowIndex).Value.ToString()
                txtNetAmountScrap.Text = dgvItemScrap.Item(15, e.RowIndex).Value.ToString()
                dgvItemMasterScrap.Item(1, 2).Value = dgvItemScrap.Item(3, e.RowIndex).Value.ToString()
                txtNetAmountScrap.Text = dgvItemScrap.Item(15, e.RowIndex).Value.ToString()
                dgvItemMasterScrap.Item(1, 7).Value = dgvItemScrap.Item(12, e.RowIndex).Value.ToString()
                dgvItemMasterScrap.Item(1, 3).Value = dgvItemScrap.Item(4, e.RowIndex).Value.ToString()
                CALCTOTALScrap()
            Else
                If Not e.RowIndex < 0 Then
                    RefilDGVItemScrap(Val(dgvItemScrap.Item(1, e.RowIndex).Tag))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Scrap version of the end-edit handler: after column 11 is edited on the last filled row,
    ''' focus goes to the finished-product or scrap search box depending on the selected tab.
    ''' </summary>
    Private Sub dgvItemScrap_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItemScrap.CellEndEdit
        On Error Resume Next
        If Not Me.ActiveControl.Name = dgvItemScrap.Name Then Exit Sub
        CALCTOTALScrap()
        If e.ColumnIndex = 11 Then
            If dgvItemScrap.Item(2, e.RowIndex + 1).Value = "" Then
                If Me.tabItems.SelectedTab Is Me.tpgFinishedProduct Then
                    If Me.txtSearch.Enabled And Me.txtSearch.Visible Then
                        Me.txtSearch.Focus()
                    End If
                ElseIf Me.tabItems.SelectedTab Is Me.tpgScrap Then
                    If Me.txtSearchScrap.Enabled And Me.txtSearchScrap.Visible Then
                        Me.txtSearchScrap.Focus()
                    End If
                Else
                    If mytrans.blnshowscrap = True Then
                        If Me.tabItems.SelectedTab Is Me.tpgScrap Then
                            If Me.txtSearchScrap.Enabled And Me.txtSearchScrap.Visible Then
                                Me.txtSearchScrap.Focus()
                            End If
                        End If
                    End If

                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Suppresses the grid's default error dialog, and notifies only for non-Double columns.
    ''' </summary>
    Private Sub dgvItemScrap_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvItemScrap.DataError
        If Not dgvItemScrap.Columns(e.ColumnIndex).ValueType.ToString = "System.Double" Then
            Dim obj As New notifier()
            obj.shownotification("Transaction", "Enter Correct Data")
        End If
    End Sub

    ''' <summary>
    ''' Calls FillItemPhysicalStock with 0.
    ''' </summary>
    Private Sub btnFillItems_Click(sender As Object, e As EventArgs) Handles btnFillItems.Click
        FillItemPhysicalStock(0)
    End Sub

End Class
