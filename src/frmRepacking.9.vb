' Handles item entry for the repacking form: typing in txtSearch filters bsdata into a popup grid,
' the chosen item's details fill the entry boxes, and btnFill_Click writes them into a DGVItem row
' keyed by the stock ID held in column 1's Tag. Clicking a DGVItem row either deletes it, together
' with its matching rows in dgvItemRaw, or copies its values back into the entry boxes. After each
' change, FillRawMaterials and CALCTOTAL recompute the dependent rows and totals. txtSearch.Tag
' carries the current stock ID between the search and fill steps, and mytrans settings decide how
' Enter and search typing behave.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A reset happens only outside edit mode and when the balance label is zero; otherwise the
    ''' user gets a notification instead. On Error Resume Next lets a failure in one of the three
    ''' reset calls carry on to the next.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        On Error Resume Next
        ' Val returns 0 for a blank or non-numeric label, so an empty balance counts as zero and
        ' allows the reset.
        If Not mblnEditMode And Val(lblBalance.Text) = 0 Then
            SetWindow(mytrans.MVchTypeID)
            clearControl()
            BindSubwindow()
        Else
            NotifyIcon("Refresh", "you are in edit mode or middle  of a transaction. please use Refresh in new mode only", 5000)
        End If
        ' ResumeLayout runs on both branches, whether or not the reset happened.
        ResumeLayout()


    End Sub


    ''' <summary>
    ''' Closing is cancelled only when mytrans.blnDontCloseSalesWithItems is set and some row has a
    ''' nonzero stock ID tag. The first such row shows the message and stops the loop.
    ''' </summary>
    Private Sub frmRepacking_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mytrans.blnDontCloseSalesWithItems = True Then
                For intloop As Integer = 0 To Me.DGVItem.RowCount - 1
                    ' Blank rows from AddRow have an empty Tag, which Val reads as 0, so the
                    ' trailing blank row never blocks closing.
                    If Val(Me.DGVItem(1, intloop).Tag) > 0 Then
                        MsgBox("You are not able to close the window. Permission denied to close the window", MsgBoxStyle.Critical)
                        e.Cancel = True
                        Exit Sub
                    End If
                Next
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Linear search that returns the first row whose column 1 Tag equals the stock ID, or -1 when
    ''' there is none; for example, ID 57 in row 3 returns 3. Rows with a blank column 2 are
    ''' skipped. Both sides pass through Val and CInt, so a fractional tag is rounded before the
    ''' comparison.
    ''' </summary>
    Private Function getrowIndexOnItemStockID(ByRef ItemStockID As Long, ByVal dgv As DataGridView) As Integer
        Dim rowIndex As Integer = -1, Intloop As Integer
        For Intloop = 0 To dgv.RowCount - 1
            If Trim(dgv(2, Intloop).Value) <> "" Then
                If CInt(Val(dgv(1, Intloop).Tag.ToString)) = CInt(Val(ItemStockID)) Then
                    rowIndex = Intloop
                    Exit For
                End If
            End If
        Next
        Return rowIndex
    End Function
    Private Sub txtSearch_LostFocus(sender As Object, e As EventArgs) Handles txtSearch.LostFocus
        textboxlostfocus(txtSearch)
    End Sub
    ''' <summary>
    ''' Filters bsdata and shows the popup grid. Selection index 0 searches the ANYWHERE column for
    ''' a substring, so "ab" becomes "ANYWHERE like '%ab%'". Any other index uses the combo's text
    ''' as the column name and matches by prefix, so "ab" becomes "&lt;column&gt; like 'ab%'".
    ''' </summary>
    Private Sub ShowSubWindow(ByVal SearchString As String)
        If dgvSubMenu.Columns.Count > 2 Then
            dgvSubMenu.Columns(0).Visible = False
        End If
        Try
            ' An empty search sets the pattern to '%%', which matches every row, but the popup is
            ' not shown.
            If SearchString = "" Then
                bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
            End If

            If SearchString <> "" Then
                Dim strcolText As String = "", strsearchTypeText As String = ""
                If cboSearchType.SelectedIndex = 0 Then
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", SearchString.ToString))
                Else
                    bsdata.Filter(String.Format(cboSearchType.Text & "  like  '{0}%' ", SearchString.ToString))
                End If
                panelsearch.Visible = True
                panelsearch.BringToFront()
                panelsearch.BringToFront()
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                ' When nothing is selected, the first row is selected. If the filter left no rows,
                ' the filter is widened back to all rows so the popup is not empty.
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    If dgvSubMenu.Rows.Count > 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    Else
                        bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
                        panelsearch.Visible = True
                        panelsearch.BringToFront()
                    End If

                End If
                dgvSubMenu.Visible = True
                dgvSubMenu.BringToFront()
                If dgvSubMenu.Columns.Count > 2 Then
                    dgvSubMenu.Columns(0).Visible = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try


    End Sub

    Private Sub txtSearch_MouseHover(sender As Object, e As EventArgs) Handles txtSearch.MouseHover
        ToolTip1.SetToolTip(txtSearch, "Press Down arrow to load Virtua Search")
    End Sub

    Private Sub txtSearch_ReadOnlyChanged(sender As Object, e As EventArgs) Handles txtSearch.ReadOnlyChanged

    End Sub

    ''' <summary>
    ''' With IntSmartSearchBehavourMode 0, the popup refreshes on every keystroke. With 1 or 2, it
    ''' refreshes only while already visible. Any other value leaves the popup alone.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Dim T As TextBox
        T = sender
        If mytrans.IntSmartSearchBehavourMode = 0 Then
            ShowSubWindow(T.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
            If dgvSubMenu.Visible = True Then
                ShowSubWindow(T.Text)
            End If
        End If
        Try
            ' Emptying the search box resets the small grid and blanks every item detail box, so
            ' no stale item is left to be filled.
            If txtSearch.Text.Length = 0 Then
                InitSmallGrid()
                txtItemName.Text = ""
                txtSearch.Text = ""
                txtItemName.Tag = ""
                txtSearch.Tag = ""
                txtNetAmount.Text = ""
                txtrate.Text = ""
                txtMRP.Text = ""
                txtSrate1.Text = ""
                txtSrate2.Text = ""
                txtSrate3.Text = ""
                txtSrate4.Text = ""
                txtSrate5.Text = ""
                txtSrate1Per.Text = ""
                txtSrate2Per.Text = ""
                txtSrate3Per.Text = ""
                txtSrate4Per.Text = ""
                txtSrate5Per.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Enter in the quantity box adds the item only when intEnterKeyBehavourMode is 3.
    ''' SuppressKeyPress keeps the key from reaching the box.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 3 Then
                    Me.txtQty.SuppressNavigation = True
                    e.SuppressKeyPress = True
                    btnFill_Click(sender, e)
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Each edit of quantity or rate recomputes the item amount, and any error is ignored.
    ''' </summary>
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        On Error Resume Next
        calcItemAmount(True)

    End Sub

    ''' <summary>
    ''' With mode 6, Enter adds the item. Otherwise Enter moves focus forward and Shift+Enter moves
    ''' it back, using queued TAB keystrokes.
    ''' </summary>
    Private Sub txtRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 6 Then
                    btnFill_Click(sender, e)
                Else
                    If e.KeyCode = Keys.Enter Then
                        If Not e.Shift Then
                            SendKeys.Send("{TAB}")
                        Else
                            SendKeys.Send("+{TAB}")
                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrate.TextChanged
        On Error Resume Next
        calcItemAmount(True)
    End Sub

    ''' <summary>
    ''' Runs only while the grid itself has focus. Raw materials are rebuilt only for
    ''' MParentVchTypeID 20, but totals are always recomputed.
    ''' </summary>
    Private Sub DGVItem_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellValidated
        On Error Resume Next
        If Me.ActiveControl.Name <> DGVItem.Name Then Exit Sub
        If MParentVchTypeID = 20 Then
            FillRawMaterials()
        End If
        CALCTOTAL()
    End Sub

    Private Sub DGVItem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellValueChanged

    End Sub

    ''' <summary>
    ''' The queued keystrokes are processed after the grid handles the key itself. For Enter, Up
    ''' then Left brings the cursor back from the grid's own move to the next row.
    ''' </summary>
    Private Sub DGVItem_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVItem.KeyDown
        If e.KeyCode = Keys.IMENonconvert Then
            SendKeys.Send("{up}")
            SendKeys.Send("{right}")
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{up}")
            SendKeys.Send("{left}")
        End If

    End Sub

    ''' <summary>
    ''' The current cell's value selects the action: "Delete", "Edit", or anything else to refill.
    ''' Clicks on the last row are ignored; with 5 rows, Rows.Count-2 is 3, so row index 4, the
    ''' blank row, exits.
    ''' </summary>
    Private Sub DGVItem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellClick
        Try
            lblQoh.Text = 0
            lblQoh.BackColor = tlbgrid.BackColor
            If Val(DGVItem.Rows.Count - 2) < e.RowIndex Then Exit Sub
            Dim Action As String = ""
            If Not IsDBNull(DGVItem.CurrentCell.Value) Then
                Action = DGVItem.CurrentCell.Value
            Else
                ' A DBNull cell is set to 0 and Action stays "", so the click falls through to the
                ' refill branch.
                DGVItem.CurrentCell.Value = 0
            End If
            If Action = "Delete" Then

' Removes every raw row whose column 27 equals this item's stock ID tag and whose column 28 equals
' the item's column 28. Removing a row breaks the For Each enumeration, so the loop restarts after
' each removal until a full pass finds no match. The raw rows are cleared before the item row, so
' e.RowIndex still points at the right row.
loop1:          For Each r As DataGridViewRow In Me.dgvItemRaw.Rows
                    If Val(r.Cells(27).Value) = Val(DGVItem(1, e.RowIndex).Tag) And Val(r.Cells(28).Value) = Val(DGVItem(28, e.RowIndex).Value) Then
                        Me.dgvItemRaw.Rows.Remove(r)
                        GoTo loop1
                    End If
                Next


                Me.DGVItem.Rows.RemoveAt(e.RowIndex)
                CALCTOTAL()
                ' In edit mode, Delete and Cancel are disabled once a row has been removed.
                If mytrans.BlnEditMode = True Then
                    btnDelete.Enabled = False
                    btnCancel.Enabled = False
                End If
            ElseIf Action = "Edit" Then
                ' Copies the row back using the same column layout that btnFill_Click writes: 9
                ' quantity, 10 rate, 11 MRP, odd columns 13 to 21 the five rates, even columns 12
                ' to 20 their percentages, 6 serial, 27 net amount. The row stays in the grid, so
                ' filling the same stock ID again takes the existing-row path.
                txtItemName.Text = DGVItem(2, e.RowIndex).Value.ToString
                txtQty.Text = DGVItem(9, e.RowIndex).Value.ToString
                txtQty.SelectionStart = 0
                txtQty.SelectionLength = txtQty.Text.Length

                txtrate.Text = DGVItem(10, e.RowIndex).Value.ToString
                txtMRP.Text = DGVItem(11, e.RowIndex).Value.ToString

                txtSrate1.Text = DGVItem(13, e.RowIndex).Value.ToString
                txtSrate2.Text = DGVItem(15, e.RowIndex).Value.ToString
                txtSrate3.Text = DGVItem(17, e.RowIndex).Value.ToString
                txtSrate4.Text = DGVItem(19, e.RowIndex).Value.ToString
                txtSrate5.Text = DGVItem(21, e.RowIndex).Value.ToString

                txtSrate1Per.Text = DGVItem(12, e.RowIndex).Value.ToString
                txtSrate2Per.Text = DGVItem(14, e.RowIndex).Value.ToString
                txtSrate3Per.Text = DGVItem(16, e.RowIndex).Value.ToString
                txtSrate4Per.Text = DGVItem(18, e.RowIndex).Value.ToString
                txtSrate5Per.Text = DGVItem(20, e.RowIndex).Value.ToString

                txtSerialNo.Text = DGVItem(6, e.RowIndex).Value.ToString
                txtNetAmount.Text = DGVItem(27, e.RowIndex).Value.ToString
                ' Puts columns 3, 24 and 4 back into dgvItemMaster rows 2, 7 and 3, the cells
                ' btnFill_Click reads for unit, column 24 and group.
                dgvItemMaster(1, 2).Value = DGVItem(3, e.RowIndex).Value.ToString
                txtNetAmount.Text = DGVItem(27, e.RowIndex).Value.ToString
                dgvItemMaster(1, 7).Value = DGVItem(24, e.RowIndex).Value.ToString
                dgvItemMaster(1, 3).Value = DGVItem(4, e.RowIndex).Value.ToString
                CALCTOTAL()
            Else
                ' Any other click on a valid row refills from that row's stock ID.
                If e.RowIndex >= 0 Then
                    RefilDGVItem(Val(DGVItem(1, e.RowIndex).Tag))
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try

    End Sub
    Private Sub DVGItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellContentClick

    End Sub

    ''' <summary>
    ''' Appends a row with every cell's Value and Tag set to an empty string. Val reads that empty
    ''' Tag as 0, which marks the row as unused for the checks in btnFill_Click and the closing
    ''' handler.
    ''' </summary>
    Private Sub AddRow(ByVal dgv As DataGridView)
        On Error Resume Next
        Dim R As New DataGridViewRow
        Dim intloop As Integer
        R.CreateCells(dgv)
        For intloop = 0 To R.Cells.Count - 1
            R.Cells(intloop).Value = ""
            R.Cells(intloop).Tag = ""
        Next
        dgv.Rows.Add(R)
    End Sub
    ''' <summary>
    ''' Validates the entries, may open the batch dialog, finds or creates the row for the stock ID,
    ''' writes the values, clears the inputs, rebuilds raw materials and totals, then appends a
    ''' blank row and returns focus to the search box.
    ''' </summary>
    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        Dim blnbatchRowExistsInGrid As Boolean
        Try
            If txtItemName.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                Exit Sub
            End If
            If txtrate.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Rate.", 5000)
                Exit Sub
            End If

            ' For parent types 20 and 41, the rate is compared with dgvItemMaster(1,10). Answering
            ' Yes clears the search, resets the quantity to 1, opens frmItemBatch modally for the
            ' stock's group and item, and exits without adding anything. Answering No carries on
            ' with the current batch.
            If mytrans.MParentVchTypeID = 20 Or mytrans.MParentVchTypeID = 41 Then
                If Val(dgvItemMaster(1, 10).Value) <> Val(txtrate.Text) Then
                    If MsgBox(" Purchase Rate Entered does not match with rates entered in the itemBatch . Do you want to add a new batch now or proceed with current batch", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim ItemStockID As Integer = Val(txtSearch.Tag)
                        Dim ItemStockItemGrpID As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & ItemStockID)
                        Dim ItemID As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & ItemStockID)
                        'Clear the Search Text box and Qty Textbox
                        txtSerialNo.Text = ""
                        txtSearch.Text = ""
                        txtQty.Text = 1 'reset the qty after the item has been filled into the grid,default qty is 1
                        txtQty.SelectionStart = 0
                        txtQty.SelectionLength = txtQty.Text.Length
                        frmItemBatch.Loadwindow(True, Val(ItemStockItemGrpID), ItemID)
                        Call frmItemBatch.ShowDialog()
                        Call frmItemBatch.Focus()
                        Exit Sub

                    End If
                End If
            End If
            ' Makes sure the last row is blank before writing: a row is added when the grid is
            ' empty or when the last row's tag is nonzero.
            If DGVItem.Rows.Count = 0 Then
                AddRow(DGVItem)
            End If
            If Val(DGVItem(1, DGVItem.RowCount - 1).Tag) <> 0 Then
                AddRow(DGVItem)
            End If
            ' For an existing row with type 20, the quantity is added, so 3 + 2 gives 5 in column
            ' 9. For other types, column 8 takes the typed quantity and column 9 becomes it minus
            ' lblQoh, so 10 - 4 gives 6. No other column of an existing row changes.
            Dim Rowindex As Integer = getrowIndexOnItemStockID(Val(txtSearch.Tag), DGVItem)
            If Rowindex = -1 Then
                Rowindex = DGVItem.RowCount - 1
                blnbatchRowExistsInGrid = False
            Else
                blnbatchRowExistsInGrid = True
                If MParentVchTypeID = 20 Then
                    DGVItem(9, Rowindex).Value = Val(DGVItem(9, Rowindex).Value) + Val(txtQty.Text)
                Else
                    DGVItem(8, Rowindex).Value = Val(txtQty.Text)
                    DGVItem(9, Rowindex).Value = Val(txtQty.Text) - Val(lblQoh.Text)
                End If
            End If
            If Not blnbatchRowExistsInGrid Then

                ' Column 0 gets the row count as its serial number, and column 1 gets the search
                ' text and the stock ID tag that later lookups match against.
                DGVItem(0, DGVItem.Rows.Count - 1).Value = DGVItem.Rows.Count
                DGVItem(1, DGVItem.Rows.Count - 1).Value = txtSearch.Text.ToString
                DGVItem(1, DGVItem.Rows.Count - 1).Tag = Val(txtSearch.Tag)
                DGVItem(2, DGVItem.Rows.Count - 1).Value = txtItemName.Text.ToString
                DGVItem(2, DGVItem.Rows.Count - 1).Tag = txtItemName.Tag.ToString
                ' Falls back to 0 when the item name has no Tag.
                If txtItemName.Tag IsNot Nothing Then
                    DGVItem(2, DGVItem.Rows.Count - 1).Tag = txtItemName.Tag
                Else
                    DGVItem(2, DGVItem.Rows.Count - 1).Tag = 0
                End If
                DGVItem(3, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 2).Value  'Unit 
                DGVItem(4, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 3).Value  'ItemGroup
                DGVItem(5, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 6).Value 'taxgroup

                Dim dblDCP As Double = Val(dgvItemMaster(1, 10).Value)
                DGVItem(6, DGVItem.Rows.Count - 1).Value = txtSerialNo.Text
                ' Type 20 stores only the quantity, in column 9. Other types store lblQoh in 7,
                ' the quantity in 8 and the difference in 9, the same as the existing-row path.
                If MParentVchTypeID = 20 Then
                    DGVItem(9, DGVItem.Rows.Count - 1).Value = Val(txtQty.Text)
                Else
                    DGVItem(7, DGVItem.Rows.Count - 1).Value = Val(lblQoh.Text)
                    DGVItem(8, DGVItem.Rows.Count - 1).Value = Val(txtQty.Text)
                    DGVItem(9, DGVItem.Rows.Count - 1).Value = Val(txtQty.Text) - Val(lblQoh.Text)
                End If


                DGVItem(10, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(txtrate.Text), "")
                DGVItem(10, DGVItem.Rows.Count - 1).Tag = DGVItem(10, DGVItem.Rows.Count - 1).Value 'DCPTag for Dis1 Amt Calc
                ' Rowindex equals Rows.Count - 1 on this new-row path, so these writes land on the
                ' same row as the others.
                DGVItem(11, Rowindex).Value = FormatAmt(Val(txtMRP.Text), "")
                DGVItem(cStockMRP, Rowindex).Value = FormatAmt(Val(txtMRP.Text), "")
                DGVItem(13, Rowindex).Value = FormatAmt(Val(txtSrate1.Text), "")
                DGVItem(15, Rowindex).Value = FormatAmt(Val(txtSrate2.Text), "")
                DGVItem(17, Rowindex).Value = FormatAmt(Val(txtSrate3.Text), "")
                DGVItem(19, Rowindex).Value = FormatAmt(Val(txtSrate4.Text), "")
                DGVItem(21, Rowindex).Value = FormatAmt(Val(txtSrate5.Text), "")

                DGVItem(12, Rowindex).Tag = FormatAmt(Val(txtSrate1Per.Tag), "")
                DGVItem(12, Rowindex).Value = FormatAmt(Val(txtSrate1Per.Text), "")
                DGVItem(14, Rowindex).Value = FormatAmt(Val(txtSrate2Per.Text), "")
                DGVItem(16, Rowindex).Value = FormatAmt(Val(txtSrate3Per.Text), "")
                DGVItem(18, Rowindex).Value = FormatAmt(Val(txtSrate4Per.Text), "")
                DGVItem(20, Rowindex).Value = FormatAmt(Val(txtSrate5Per.Text), "")

                DGVItem(22, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(dblGrossValueAfterRateDiscount), DCSApp.Gdecimal)
                DGVItem(23, DGVItem.Rows.Count - 1).Value = "dbltaxableValueAfterItemDiscount"
                DGVItem(24, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMaster(1, 7).Value)), DCSApp.Gdecimal)
                DGVItem(24, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal)
                DGVItem(25, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(dbltaxAmount), DCSApp.Gdecimal)
                DGVItem(26, DGVItem.Rows.Count - 1).Value = 0
                DGVItem(27, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(txtNetAmount.Text.ToString), DCSApp.Gdecimal)
                ' Column 28 holds the item name's Tag; the delete loop matches raw rows' column 28
                ' against it.
                DGVItem(28, DGVItem.Rows.Count - 1).Value = txtItemName.Tag
                DGVItem(29, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 8).Value
                DGVItem(cPrate, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 10).Value
                DGVItem(cCrate, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 9).Value
                DGVItem(cCratewithtax, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 9).Value
                DGVItem(5, DGVItem.Rows.Count - 1).Tag = dgvItemMaster(1, 11).Value
                DGVItem(cCCessPer, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 12).Value
                DGVItem(cCCompCessQty, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 13).Value
                DGVItem(cCoolie, DGVItem.Rows.Count - 1).Value = dgvItemMaster(1, 14).Value
                DGVItem(cGroupItemID, DGVItem.Rows.Count - 1).Value = 0

            End If

            'Clear the fields
            txtSerialNo.Text = ""
            ' Clearing the search box raises its TextChanged handler, which also blanks the
            ' remaining detail boxes. The quantity returns to 1, fully selected so it can be typed
            ' over.
            txtSearch.Text = ""
            txtTaxPer.Text = ""
            txtMRP.Text = ""
            txtSrate1Per.Text = ""
            txtSrate2Per.Text = ""
            txtSrate3Per.Text = ""
            txtSrate4Per.Text = ""
            txtSrate5Per.Text = ""

            txtSrate1.Text = ""
            txtSrate2.Text = ""
            txtSrate3.Text = ""
            txtSrate4.Text = ""
            txtSrate5.Text = ""

            txtSrate1Per.Tag = 0
            txtQty.Text = 1 'reset the qty after the item has been filled into the grid,default qty is 1
            txtQty.SelectionStart = 0
            txtQty.SelectionLength = txtQty.Text.Length
            ' Raw materials are rebuilt here for every parent type, unlike CellValidated, which
            ' does so only for type 20.
            FillRawMaterials()
            CALCTOTAL()

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
        End Try

        Try
            ' A new-row fill used the trailing blank row, so another blank row is appended to keep
            ' one at the end; an existing-row update leaves the grid as it was. Validation exits
            ' the method earlier, so no row is appended then.
            If Not blnbatchRowExistsInGrid Then
                AddRow(DGVItem)
            End If


        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End Try


        Try
            txtSearch.Focus()
        Catch ex As Exception

        End Try
        ' Scrolls to and selects the last row. Errors here, for example on an empty grid, are
        ' swallowed.
        Try
            DGVItem.ClearSelection()
            DGVItem.FirstDisplayedScrollingRowIndex = DGVItem.RowCount - 1
            DGVItem.Rows(DGVItem.RowCount - 1).Selected = True
        Catch ex As Exception

        End Try


    End Sub


End Class
