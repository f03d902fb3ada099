' Handles the keyboard for the repacking form's item lookup: keys in the search box either trigger
' the form's buttons, load an item through FillItem, or open and steer the search grid dgvSubMenu,
' while Enter in DGVBatch picks a batch row. What Enter does depends on
' mytrans.IntSmartSearchBehavourMode and, when the batch grid is hidden, on
' mytrans.intEnterKeyBehavourMode. An item id travels from the selected search row into
' txtSearch.Tag and then into FillItem. A successful fill hides the panel and moves focus to
' txtQty.
Imports InventoryBiz.Core
Imports InventoryBiz.BizStartup

Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two stages in order. The first Try acts on function keys and Enter, and the second
    ''' moves the panel highlight and refreshes the item labels. An Exit Sub in the first stage
    ''' skips the second.
    ''' </summary>
    Public Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Dim ok As Integer
        Try
            ' Pressing the 8 key ends handling here, before any search or navigation.
            If e.KeyCode = Keys.D8 Or e.KeyCode = Keys.D8 Then
                Exit Sub
            End If
            ' Function keys act only while the search panel is open, and they reuse the button
            ' click handlers.
            If e.KeyCode = Keys.F3 And panelsearch.Visible = True Then
                btnNew_Click(sender, e)
            ElseIf e.KeyCode = Keys.F4 And panelsearch.Visible = True Then
                btnItemEdit_Click(sender, e)
            ElseIf e.KeyCode = Keys.F8 And panelsearch.Visible = True Then
                BTNrEFRESHsUBWINDOW_Click(sender, e)
            ElseIf e.KeyCode = Keys.F6 And panelsearch.Visible = True Then
                btnView_Click(sender, e)
            ElseIf e.KeyCode = Keys.Enter Then
                'now we have to move to qty/rate textbox,onnce we hit enter in search text box
                txtSearch.Enabled = False
                ' Disabling the box blocks further typing while the lookup runs; DoEvents lets the
                ' disabled state paint before the fill starts.
                Application.DoEvents()
                ' An empty search with no panel showing has nothing to resolve, so the user is
                ' told and the box is enabled again before returning.
                If txtSearch.Text.Trim = "" And panelsearch.Visible = False Then
                    Dim nf As New notifier
                    nf.shownotification("Searching items", "Could not find any item")
                    txtSearch.Enabled = True
                    Application.DoEvents()

                    Exit Sub
                End If
                ' QuitSearchMode takes the highlighted panel row, or the first row if none is
                ' selected, and fills by id alone, ignoring the typed text.
                If mytrans.IntSmartSearchBehavourMode = ComboSmartSearchBehavourMode.QuitSearchMode Then
                    panelsearch.Visible = False
                    If dgvSubMenu.Rows.Count = 0 Then

                        txtSearch.Enabled = True
                        Application.DoEvents()

                        Exit Sub
                    End If
                    If dgvSubMenu.SelectedRows.Count = 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    End If
                    ' Column 0 of the search grid holds the item id; Val turns it into a number,
                    ' and a blank cell gives 0.
                    txtSearch.Tag = Val(dgvSubMenu.SelectedRows.Item(0).Cells(0).Value.ToString)
                    If FillItem("", 0, Val(txtSearch.Tag), "") = True Then
                        panelsearch.Visible = False
                        txtQty.Focus()

                    End If
                    panelsearch.Visible = False

                ElseIf mytrans.IntSmartSearchBehavourMode = ComboSmartSearchBehavourMode.NotifierMode Then
                    ' NotifierMode passes the typed text along with any id picked in the panel; if
                    ' FillItem cannot resolve them, the panel is reopened on that text.
                    If panelsearch.Visible = True Then
                        txtSearch.Tag = Val(dgvSubMenu.SelectedRows.Item(0).Cells(0).Value.ToString)
                    End If

                    If FillItem(txtSearch.Text, 0, Val(txtSearch.Tag), "") = True Then
                        panelsearch.Visible = False
                        txtQty.Focus()

                    Else
                        ShowSubWindow(txtSearch.Text)
                    End If
                ElseIf mytrans.IntSmartSearchBehavourMode = ComboSmartSearchBehavourMode.NotifierOnceClosedMode Then
                    If panelsearch.Visible = True Then
                        ' A failure to read the selected row is ignored here, and Tag keeps its
                        ' previous value.
                        Try
                            txtSearch.Tag = Val(dgvSubMenu.SelectedRows.Item(0).Cells(0).Value.ToString)
                        Catch ex As Exception

                        End Try

                    End If

                    If mytrans.BCString = "" Then
                    End If
                    ' In this mode the typed text goes in the fourth argument, and on failure the
                    ' panel opens only if the batch grid is not already shown.
                    If FillItem("", 0, Val(txtSearch.Tag), txtSearch.Text) = True Then
                        panelsearch.Visible = False
                        txtQty.Focus()
                    Else
                        If DGVBatch.Visible = False Then
                            ShowSubWindow(txtSearch.Text)
                        End If
                    End If
                End If



            End If
            ' Opening the panel by arrow key and the AutoFillMode handling are skipped while the
            ' batch grid is visible.
            If DGVBatch.Visible = False Then
                If e.KeyValue = Keys.Down Or e.KeyValue = cCoolie Then
                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    ShowSubWindow(txtSearch.Text)

                End If
                If e.KeyCode = Keys.Enter Then
                    ' In AutoFillMode, Enter commits the line through btnFill_Click and then gives
                    ' the box back for the next item; the Exit Sub skips the navigation stage.
                    If mytrans.intEnterKeyBehavourMode = ComboEnterKeyBehavourMode.AutoFillMode Then
                        Me.Refresh()
                        Application.DoEvents()
                        txtSearch.Enabled = False
                        Application.DoEvents()

                        If txtSearch.Text <> "" Then
                            btnFill_Click(sender, e)
                        End If

                        txtSearch.Enabled = True
                        Application.DoEvents()
                        txtSearch.Focus()


                        Exit Sub
                    End If
                End If
            Else

            End If

        Catch ex As Exception
            ' Any failure in the first stage is reported, and the box is enabled again so it is
            ' not left locked.
            MsgBox(ex.Message, vbInformation)
            txtSearch.Enabled = True
            Application.DoEvents()
        End Try

        Try
            Dim s As TextBox = DirectCast(sender, TextBox)

            If panelsearch.Visible = True Then
                If dgvSubMenu.Rows.Count = 0 Then
                    Exit Sub
                End If
                If dgvSubMenu.SelectedRows.Count = 0 Then dgvSubMenu.Rows.Item(0).Selected = True


                ' Example: with 5 rows and row 2 selected, Down selects row 3. On row 4 the test
                ' fails, so ok keeps its initial 0 and the selection wraps to row 0.
                If e.KeyValue = Keys.Down Then
                    If dgvSubMenu.SelectedRows.Item(0).Index < dgvSubMenu.RowCount - 1 Then
                        ok = dgvSubMenu.SelectedRows.Item(0).Index + 1
                    End If
                    dgvSubMenu.ClearSelection()

                    If ok > -1 Then
                        dgvSubMenu.Rows.Item(ok).Selected = True
                    End If
                    ' Marking the key handled stops the text box from acting on it as well.
                    e.Handled = True
                ElseIf e.KeyValue = cCoolie Then
                    If dgvSubMenu.SelectedRows.Item(0).Index < dgvSubMenu.RowCount Then
                        ' Moving up from row 0 gives -1, which is clamped to 0, so the highlight
                        ' stops at the top and does not wrap.
                        ok = dgvSubMenu.SelectedRows.Item(0).Index - 1
                    End If
                    If ok < 0 Then ok = 0

                    dgvSubMenu.ClearSelection()
                    If ok > -1 Then
                        dgvSubMenu.Rows.Item(ok).Selected = True
                    End If
                    e.Handled = True

                End If

                lblSelected.Text = dgvSubMenu.SelectedRows.Item(0).Cells(1).Value

                lblQty.Text = ""
                ' Quantity on hand is read for the selected id, using the chosen cost centre when
                ' cost centres are on and 1 otherwise. It is formatted with GBizAmtClc and shown
                ' in both lblQty and lblQoh.
                If DCSApp.BlnCostCentre Then

                    lblQty.Text = CStr(getQtyCCIDwise(CLng(Val(dgvSubMenu.SelectedRows.Item(0).Cells(0).Value)), CLng(Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))), 0))
                Else
                    lblQty.Text = CStr(getQtyCCIDwise(CLng(Val(dgvSubMenu.SelectedRows.Item(0).Cells(0).Value)), 1, 0))
                End If

                lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)

                lblQoh.Text = lblQty.Text

                ' When the row after the selection is off-screen, the grid scrolls to show the
                ' selected row first. On the last row the Index + 1 lookup throws, and the catch
                ' below handles it without a message.
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows.Item(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows.Item(0).Index
                End If
                ' PageDown steps forward through the search types and wraps to the first; PageUp
                ' steps back, and from index 0 it goes to index 1.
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
            txtSearch.Enabled = True
            Application.DoEvents()

        Catch ex As Exception
            txtSearch.Enabled = True
            Application.DoEvents()
            ' Errors whose message contains "Index", such as the out-of-range row lookup above,
            ' are not shown; other errors are.
            If InStr(ex.Message, "Index") > 0 Then
            Else
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If
        End Try

    End Sub
    Private Sub DGVBatch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGVBatch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key keeps the grid from moving to the next row before the current
            ' row is read.
            e.SuppressKeyPress = True
            Try
                Dim rowIndex As Integer
                rowIndex = Convert.ToInt64(DGVBatch.CurrentCell.RowIndex)
                ' The last grid row, or any index past it, is ignored.
                If rowIndex >= DGVBatch.Rows.Count - 1 Then Exit Sub
                ' In a batch row the item id is in column 1, not column 0 as in the search grid.
                Dim itmid As Integer = DGVBatch.Rows(rowIndex).Cells(1).Value
                If FillItem("", 0, itmid, "") = True Then
                    batchDisplay.Visible = False
                    ' In QuitSearchMode the chosen item is committed at once; in other modes the
                    ' user goes on to the quantity box.
                    If mytrans.IntSmartSearchBehavourMode = ComboSmartSearchBehavourMode.QuitSearchMode Then
                        btnFill_Click(sender, e)
                    Else
                        txtQty.Focus()
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
        Else
            ' Up and Down fall through to the grid's normal row movement; any other key shows this
            ' reminder.
            MessageBox.Show("Please press Enter or Up Down arrows to select", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


End Class
