' Handles clicks and keys on the transaction form's item grid, plus a batch prompt and a
' square-feet quantity helper. A click on certain columns opens the item master, item analysis or
' batch window for that row's ItemID. A click on a cell holding "Delete" or "Edit" removes the
' row, or copies its values back into the entry fields; either path ends by recalculating totals
' through CALCTOTAL. openItembatchWindow passes data to and from frmItemBatch through the shared
' myItemDetails object, so its fields are set before ShowDialog and read after it closes.
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    Private Sub DGVItem_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellContentDoubleClick
        Try
            Dim ItemID As Integer = Val(DGVItem.Item(cItemID, e.RowIndex).Value)
            Dim SLNo As Integer = Val(DGVItem.Item(1, e.RowIndex).Tag)
            ' The clicked column picks the window: 1 opens the item master, 2 opens item analysis
            ' and 3 opens the batch list; column 4 and all others do nothing.
            Select Case e.ColumnIndex
                Case 1
                    LoadForm("ItemMaster", True, ItemID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
                Case 2
                    Dim Frmitemanalysis As New frmItemAnalysis
                    Frmitemanalysis.Show()
                    Frmitemanalysis.Focus()
                    ' Sets the from-date to the first day of the to-date's month; for a to-date in
                    ' month 3 the string is "01-3-" followed by the year, which VB converts to a
                    ' Date.
                    Frmitemanalysis.dtpFromDate.Value = "01-" & Month(Frmitemanalysis.dtpToDate.Value) & "-" & Year(Frmitemanalysis.dtpToDate.Value)
                    Frmitemanalysis.fillItemGrid(ItemID)
                    Frmitemanalysis.Loadwindow(ItemID, "", 0, "", "", "", "", 0, "")
                    Frmitemanalysis.cboVchtype.Focus()
                Case 3
                    ' frmItemBatch is the default form instance, and ShowDialog blocks until the
                    ' user closes it.
                    frmItemBatch.Loadwindow(True, 0, ItemID)
                    frmItemBatch.ShowDialog()
                    frmItemBatch.Focus()
                Case 4
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItem.KeyDown
        ' SendKeys queues these keystrokes, so they are processed after the grid has handled the
        ' pressed key itself.
        If e.KeyCode = Keys.IMENonconvert Then
            SendKeys.Send("{up}")
            SendKeys.Send("{right}")
        ElseIf e.KeyCode = Keys.Enter Then

            SendKeys.Send("{up}")
            SendKeys.Send("{left}")
        End If
    End Sub

    Private Sub DGVItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellClick
        Try
            ' The last row index and header clicks (RowIndex -1) only reset the small grid; with 5
            ' rows, clicking row index 4 takes this path.
            If DGVItem.Rows.Count - 1 <= e.RowIndex Then
                InitSmallGrid()
                Exit Sub
            ElseIf e.RowIndex < 0 Then
                InitSmallGrid()
                Exit Sub
            End If

            If DGVItem.Item(2, e.RowIndex).Value Is Nothing Then Exit Sub
            lblQoh.Text = 0
            lblQoh.BackColor = tlbgrid.BackColor
            If Val(DGVItem.Rows.Count - 2) < e.RowIndex Then
                If DGVItem.Item(2, DGVItem.Rows.Count - 1).Value.ToString <> "" Then
                    AddRow(DGVItem)
                    Exit Sub
                End If
            End If

            ' A DBNull cell is overwritten with 0 and leaves mData empty, so none of the marker
            ' branches below run for it.
            Dim mData As String = ""
            If Not IsDBNull(DGVItem.CurrentCell.Value) Then
                mData = CStr(DGVItem.CurrentCell.Value)
            Else
                DGVItem.CurrentCell.Value = 0
            End If

            If mData = "Yes" Then
                MsgBox(DGVItem.CurrentCell.Tag)
            End If

            If mData = "Delete" Then
                If MsgBox("Do you want to remove this item '" & DGVItem.Item(1, e.RowIndex).Value & "'", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ' The offer-details column decides the removal: empty removes only this row,
                    ' "Yes" also removes a linked offer row, and any other value removes only this
                    ' row.
                    If DGVItem.Item(cStrOfferDetails, e.RowIndex).Value = Nothing Then
                        DGVItem.Rows.RemoveAt(e.RowIndex)
                    ElseIf DGVItem.Item(cStrOfferDetails, e.RowIndex).Value.ToString = "Yes" Then
                        ' Searches the other rows for one whose column-1 Tag matches the clicked
                        ' row's Tag, removes both rows and jumps past the single-row removal; a
                        ' row with a missing Tag throws inside the inner Try and is skipped.
                        For i As Integer = 0 To DGVItem.RowCount - 1
                            If Val(e.RowIndex) = Val(i) Then
                            Else
                                Try
                                    If Val(DGVItem.Item(1, e.RowIndex).Tag.ToString) = Val(DGVItem.Item(1, i).Tag.ToString) Then
                                        DGVItem.Rows.RemoveAt(i)
                                        DGVItem.Rows.RemoveAt(e.RowIndex)
                                        GoTo NextLine
                                    End If
                                Catch

                                End Try

                            End If
                        Next
                        ' Reached only when no matching row was found, so only the clicked row
                        ' goes.
                        DGVItem.Rows.RemoveAt(e.RowIndex)
                    Else
                        DGVItem.Rows.RemoveAt(e.RowIndex)
                    End If
NextLine:
                    CALCTOTAL(False)
                    ' In edit mode, removing a row disables Delete and Cancel.
                    If mytrans.BlnEditMode Then
                        btnDelete.Enabled = False
                        btnCancel.Enabled = False
                    End If
                End If

            ElseIf mData = "Edit" Then
                ' Copies the row back into the entry textboxes by fixed column indexes, so any
                ' change to the grid's column order must be mirrored here.
                txtItemName.Text = DGVItem.Item(2, e.RowIndex).Value.ToString
                txtQty.Text = DGVItem.Item(7, e.RowIndex).Value.ToString
                txtFree.Text = DGVItem.Item(8, e.RowIndex).Value.ToString
                txtrate.Text = DGVItem.Item(9, e.RowIndex).Value.ToString
                txtRateDiscPer.Text = DGVItem.Item(13, e.RowIndex).Value.ToString
                txtItemDiscPer.Text = DGVItem.Item(15, e.RowIndex).Value.ToString
                txtSerialNo.Text = DGVItem.Item(6, e.RowIndex).Value.ToString
                txtNetAmount.Text = DGVItem.Item(cNetAmount, e.RowIndex).Value.ToString
                temCrate = DGVItem.Item(10, e.RowIndex).Value.ToString
                ' Pushes columns 3, 19 and 4 into the sub-grid under codes 2, 8 and 3.
                AddToSubGrid(2, "", DGVItem.Item(3, e.RowIndex).Value.ToString, True)
                txtNetAmount.Text = DGVItem.Item(cNetAmount, e.RowIndex).Value.ToString
                AddToSubGrid(8, "", DGVItem.Item(19, e.RowIndex).Value.ToString, True)
                AddToSubGrid(3, "", DGVItem.Item(4, e.RowIndex).Value.ToString, True)
                CALCTOTAL(False)
            ElseIf e.RowIndex >= 0 Then
                ' Any other cell reloads the grid section for the row's column-1 Tag.
                RefilDGVItem(Val(DGVItem.Item(1, e.RowIndex).Tag))


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub AddRow(ByVal dgvitem As DataGridView)
        ' Errors while building or adding the row are ignored, so a failure leaves the grid
        ' unchanged without any message.
        On Error Resume Next
        Dim dgvr As New DataGridViewRow
        ' CreateCells builds one cell per grid column from the column templates; Object cells get
        ' "" and Boolean cells get False, and cells of other types keep their defaults.
        dgvr.CreateCells(dgvitem)
        Dim i As Integer
        For i = 0 To dgvr.Cells.Count - 1
            If dgvr.Cells.Item(i).ValueType.ToString = "System.Object" Then
                dgvr.Cells.Item(i).Value = ""
                dgvr.Cells.Item(i).Tag = ""
            ElseIf dgvr.Cells.Item(i).ValueType.ToString = "System.Boolean" Then
                dgvr.Cells.Item(i).Value = False
                dgvr.Cells.Item(i).Tag = ""
            End If
        Next

        dgvitem.Rows.Add(dgvr)

    End Sub
    Private Sub openItembatchWindow()
        Try
            ' Runs only for parent voucher types 2 and 1005; other types return without prompting.
            If mytrans.MParentVchTypeID = 2 Or mytrans.MParentVchTypeID = 1005 Then
                Dim myRes
                myRes = MsgBox(" MRP Rate Entered does not match with rates entered in the itemBatch. Yes add a new batch now , No to proceed with current batch", MsgBoxStyle.Question + vbYesNo)
                ' MsgBox returns a MsgBoxResult, and MsgBoxResult.Yes and DialogResult.Yes share
                ' the value 6, so answering No leaves the current batch in use.
                If myRes <> Windows.Forms.DialogResult.Yes Then

                    Exit Sub
                End If
                ' txtSearch.Tag holds the selected ItemStockID, and the three lookups read that
                ' stock row's group, item and unit.
                Dim selItemstockID As Integer = Val(txtSearch.Tag)
                Dim ItemStockgroupID As Integer = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & selItemstockID)
                Dim itemID As Integer = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & selItemstockID)
                Dim UnitID As Integer = GetTableValue("tblItemStock", "UnitID", "where ItemStockID=" & selItemstockID)
                txtSerialNo.Text = ""
                txtSearch.Text = ""
                ' Status is cleared before the dialog opens, so a non-empty Status afterwards
                ' signals that the dialog returned a batch.
                myItemDetails.ItemStockID = selItemstockID
                myItemDetails.ItemID = itemID
                myItemDetails.UnitID = UnitID
                myItemDetails.Status = ""
                myItemDetails.Qty = txtQty.Text
                frmItemBatch.Loadwindow(True, Val(ItemStockgroupID), itemID)
                frmItemBatch.ShowDialog()

                If myItemDetails.Status <> "" Then
                    ' Loads the returned stock row and shows its BatchUnique, then zeroes the
                    ' shared fields so the next call starts clean; the quantity is restored from
                    ' myItemDetails.
                    FillItem("", 0, Val(myItemDetails.ItemStockID), "", False)
                    txtSearch.Text = myItemDetails.BatchUnique
                    myItemDetails.ItemStockID = 0
                    myItemDetails.ItemID = 0
                    myItemDetails.UnitID = 0
                    myItemDetails.Status = ""
                    txtQty.Text = myItemDetails.Qty
                    txtSearch.Focus()
                Else
                    ' With no batch returned, the original stock row is reloaded.
                    FillItem("", 0, Val(selItemstockID), "", False)
                    txtSearch.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        FillClisk()
    End Sub

    Private Sub CalcSqFt()
        Try
            If mytrans.MParentVchTypeID = 1 Then
                If mytrans.BLNSQFTFORQTY = True Then
                    Dim strval As String = txtSerialNo.Text
                    ' Splits the serial text on "*" and multiplies the parts; "10*12" gives 120 as
                    ' the quantity.
                    Dim miSQFT As String() = Split(txtSerialNo.Text, "*")
                    Dim mySqft As Double = 1
                    For i As Integer = 0 To miSQFT.GetUpperBound(0)
                        mySqft *= Val(miSQFT(i))
                    Next
                    ' A single value with no "*" (upper bound 0), or any non-numeric part (Val
                    ' gives 0, so the product is 0), leaves the quantity unchanged.
                    If mySqft > 0 And miSQFT.GetUpperBound(0) > 0 Then
                        txtQty.Text = mySqft
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
