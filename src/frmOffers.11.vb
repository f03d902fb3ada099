' Manages the item part of a bill-wise offer: the item grid and the item text box with its pop-up
' search list. Clicking a "Delete" cell in column 4 of the grid removes that row. Pressing Enter
' in the text box looks up an item through FillItem, using the search mode in
' mytrans.IntSmartSearchBehavourMode, and on success moves focus to the free-quantity box. Arrow
' keys open the search panel and move the selection in dgvSubMenu, and PageUp/PageDown change
' cboSearchType. The text box's Tag holds the item id taken from column 0 of the selected
' dgvSubMenu row and passes it to FillItem.
Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    Private Sub dgvbillwiseitem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvbillwiseitem.CellClick
        Try
            Dim strText As String = ""
            strText = dgvbillwiseitem.CurrentCell.Value
            ' The row is removed only when the grid has more than one row. For example, with
            ' Rows.Count = 1, 1 - 1 > 0 is false and nothing is removed.
            If e.ColumnIndex = 4 And strText = "Delete" And dgvbillwiseitem.Rows.Count - 1 > 0 Then
                dgvbillwiseitem.Rows.RemoveAt(e.RowIndex)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtbillwiseitem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtbillwiseitem.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter on an empty box shows a notification and stops, unless the search list is
                ' open so its selected row can still be chosen.
                If txtbillwiseitem.Text.Trim = "" And panelsearch.Visible = False Then
                    Dim objNotifier As New notifier
                    objNotifier.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                End If
                ' Mode 0 ignores the typed text and uses only the selected search row's id. Mode 1
                ' passes the text as FillItem's first argument. Mode 2 passes it as the fourth.
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    panelsearch.Visible = False
                    If dgvSubMenu.Rows.Count = 0 Then
                        Exit Sub
                    End If
                    If dgvSubMenu.SelectedRows.Count = 0 Then
                        ' If no row is selected, the first row is selected so that SelectedRows(0)
                        ' below has a row to read.
                        dgvSubMenu.Rows(0).Selected = True
                    End If
                    txtbillwiseitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    If FillItem("", 0, Val(txtbillwiseitem.Tag), "", "billwiseoffer") = True Then
                        txtbillwisefreeqty.Focus()
                    End If
                    panelsearch.Visible = False
                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    If panelsearch.Visible = True Then
                        txtbillwiseitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If FillItem(txtbillwiseitem.Text, 0, Val(txtbillwiseitem.Tag), "", "billwiseoffer") = True Then
                        panelsearch.Visible = False
                        txtbillwisefreeqty.Focus()
                    Else
                        ' If the lookup fails, the smart search window opens on the typed text so
                        ' the user can pick a match.
                        ShowSubWindowSmar(txtbillwiseitem.Text)
                    End If
                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    If panelsearch.Visible = True Then
                        txtbillwiseitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If FillItem("", 0, Val(txtbillwiseitem.Tag), txtbillwiseitem.Text, "billwiseoffer") = True Then
                        panelsearch.Visible = False
                        txtbillwisefreeqty.Focus()
                    Else
                        ShowSubWindowSmar(txtbillwiseitem.Text)
                    End If
                End If

            End If
            ' Up or Down opens the panel beside the text box. The second block below then moves
            ' the selection in the same key press.
            If e.KeyValue = Keys.Down Or e.KeyValue = Keys.Up Then
                panelsearch.Visible = True
                panelsearch.BringToFront()
                ShowSubWindow(txtbillwiseitem.Text)
                panelsearch.Left = txtbillwiseitem.Left + 10
                panelsearch.Top = TabOffer.Top + txtbillwiseitem.Height + 60
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        ' This block runs after the first one for every key, including Enter. An Exit Sub in the
        ' first block skips it.
        Try
            Dim txt As TextBox = sender
            ' rowindx starts at 0. When Down is pressed on the last row it is not reassigned, so
            ' the selection wraps to the first row. For example, with 5 rows and row 4 selected,
            ' row 0 is selected next.
            Dim rowindx As Integer
            If panelsearch.Visible = True Then
                If dgvSubMenu.Rows.Count = 0 Then
                    Exit Sub
                End If
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    dgvSubMenu.Rows(0).Selected = True
                End If
                If e.KeyValue = Keys.Down Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        rowindx = dgvSubMenu.SelectedRows(0).Index + 1
                    Else
                    End If
                    dgvSubMenu.ClearSelection()
                    If rowindx > -1 Then
                        dgvSubMenu.Rows(rowindx).Selected = True
                    End If
                    e.Handled = True
                ElseIf e.KeyValue = Keys.Up Then
                    ' This test holds for any selected row, so Up always steps back one. The clamp
                    ' below keeps row 0 selected when Up is pressed on the first row.
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount Then
                        rowindx = dgvSubMenu.SelectedRows(0).Index - 1
                    Else
                    End If
                    If rowindx < 0 Then rowindx = 0
                    dgvSubMenu.ClearSelection()
                    If rowindx > -1 Then
                        dgvSubMenu.Rows(rowindx).Selected = True
                    End If
                    e.Handled = True
                End If
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                ' If the row after the selection is off screen, the grid scrolls so the selected
                ' row is the top visible row. This keeps the list following the selection.
                If dgvSubMenu.SelectedRows(0).Index + 1 < dgvSubMenu.RowCount AndAlso dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                End If
                ' PageDown steps cboSearchType forward and wraps from the last entry to index 0.
                ' PageUp steps back, and from index 0 it goes to index 1.
                If e.KeyCode = Keys.PageDown Then
                    If cboSearchType.SelectedIndex < cboSearchType.Items.Count - 1 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex + 1
                    Else
                        cboSearchType.SelectedIndex = 0
                    End If
                ElseIf e.KeyCode = Keys.PageUp Then
                    If cboSearchType.SelectedIndex > 0 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex - 1
                    Else
                        cboSearchType.SelectedIndex = 1
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub txtbillwiseitem_TextChanged(sender As Object, e As EventArgs) Handles txtbillwiseitem.TextChanged

    End Sub
End Class
