' Keyboard handling for item lookup on the inward transaction form: the search box's KeyDown sends
' function keys to the form's button handlers, turns Enter into an item load through FillItem, and
' moves the highlight through the dgvSubMenu result list, while the batch grid's KeyDown loads the
' batch row chosen with Enter. How Enter picks the item depends on
' mytrans.IntSmartSearchBehavourMode (0, 1 or 2). After a successful load, focus goes to the first
' usable of unit, batch, rate or MRP. The visibility of panelsearch is shared state: it gates the
' function keys and list navigation, and it decides whether Enter reads the highlighted row's
' first cell into txtSearch.Tag. Quantity labels are refreshed from getQtyCCIDwise, scoped by the
' selected cost centre when DCSApp.BlnCostCentre is set.
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

#Region "at main form myitemdgv"

#End Region


    ''' <summary>
    ''' Runs three stages in order: command keys and Enter resolution, then list navigation with the
    ''' quantity display, then a cost-centre quantity for the last list row. An exception in one
    ''' stage is reported and the next stage still runs, but any Exit Sub ends the whole handler.
    ''' </summary>
    Public Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Target row index for list navigation; it starts at 0, so a downward step from the last
        ' row lands on row 0.
        Dim Con As Integer

        Try
            ' F3, F4, F8 and F6 go to the matching button handlers only while the result panel is
            ' open; with the panel hidden they fall through to the later stages.
            If e.KeyCode = Keys.F3 And Me.panelsearch.Visible = True Then
                Me.btnNew_Click(sender, e)

            ElseIf e.KeyCode = Keys.F4 And Me.panelsearch.Visible = True Then
                Me.btnItemEdit_Click(sender, e)

            ElseIf e.KeyCode = Keys.F8 And panelsearch.Visible = True Then
                Me.BTNrEFRESHsUBWINDOW_Click(sender, e)

            ElseIf e.KeyCode = Keys.F6 And panelsearch.Visible = True Then
                btnView_Click(sender, e)

            ElseIf e.KeyCode = Keys.Enter Then

                ' Blank text is rejected only while the panel is hidden; with the panel open,
                ' Enter goes on to take the highlighted row.
                If (Me.txtSearch.Text.Trim = "" And Me.panelsearch.Visible = False) Then
                    Dim frmnotif As New notifier
                    frmnotif.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                End If
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    'if list panel is visible and smart search is enabled then on pressing enter select highlighted row
                    Me.panelsearch.Visible = False
                    If Me.dgvSubMenu.Rows.Count = 0 Then Exit Sub
                    If Me.dgvSubMenu.SelectedRows.Count = 0 Then Me.dgvSubMenu.Rows.Item(0).Selected = True
                    ' Val yields 0 for a non-numeric first cell, which sends control to the ITEMID
                    ' fallback below.
                    Me.txtSearch.Tag = Val(Me.dgvSubMenu.SelectedRows.Item(0).Cells(0).Value.ToString)
                    ' Reads the ITEMID column of the last row, not the selected one, found by a
                    ' case-insensitive column name. First throws if no such column exists.
                    ' Example: first cell "abc" gives Tag 0, and a last-row ITEMID of 57 calls
                    ' FillItem("", 57, 0, "").
                    Dim str As String = Val(Me.dgvSubMenu.Item(Me.dgvSubMenu.Columns.Cast(Of DataGridViewColumn).First(Function(c) UCase(c.Name) = "ITEMID").Index, (Me.dgvSubMenu.Rows.Count - 1)).Value)

                    If Val(Me.txtSearch.Tag) > 0 Then

                        If FillItem("", 0, Val(Me.txtSearch.Tag), "") = True Then
                            Me.panelsearch.Visible = False
                            ' Focus order after a load: unit if enabled, batch if enabled and
                            ' batch codes are on, rate if enabled and visible, otherwise MRP.
                            If Me.cmbUnit.Enabled = True Then
                                Me.cmbUnit.Focus()
                            ElseIf Me.cboBatch.Enabled = True And DCSApp.blnBatchCode = True Then
                                Me.cboBatch.Focus()
                            ElseIf Me.txtrate.Enabled = True And Me.txtrate.Visible = True Then
                                Me.txtrate.Focus()
                            Else
                                Me.txtMRP.Focus()
                            End If
                        End If

                    ElseIf CDbl(str) > 0 Then
                        If FillItem("", CInt(str), 0, "") = True Then
                            Me.panelsearch.Visible = False
                            If Me.cmbUnit.Enabled = True Then
                                Me.cmbUnit.Focus()
                            ElseIf Me.cboBatch.Enabled = True And DCSApp.blnBatchCode = True Then
                                Me.cboBatch.Focus()
                            ElseIf Me.txtrate.Enabled = True And Me.txtrate.Visible = True Then
                                Me.txtrate.Focus()

                            Else
                                Me.txtMRP.Focus()
                            End If
                        End If
                    End If

                    ' The panel stays hidden whether or not either load succeeded.
                    Me.panelsearch.Visible = False


                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    'if list panel is visible and smart search is enabled then on pressing enter select highlighted row
                    If Me.panelsearch.Visible = True Then
                        ' When the panel is hidden, Tag keeps its previous value and the typed
                        ' text is passed as the first argument; if the load fails, the list is
                        ' reopened filtered by that text.
                        Me.txtSearch.Tag = Val(Me.dgvSubMenu.SelectedRows.Item(0).Cells(0).Value.ToString)
                    End If
                    If FillItem(Me.txtSearch.Text, 0, Val(Me.txtSearch.Tag), "") = True Then
                        Me.panelsearch.Visible = False
                        ' Focus is left alone while batchDisplay is shown, so the batch chooser
                        ' keeps input.
                        If Me.batchDisplay.Visible = False Then
                            If Me.cmbUnit.Enabled = True Then
                                Me.cmbUnit.Focus()
                            ElseIf Me.cboBatch.Enabled = True And DCSApp.blnBatchCode = True Then
                                Me.cboBatch.Focus()
                            ElseIf Me.txtrate.Enabled = True And Me.txtrate.Visible = True Then
                                Me.txtrate.Focus()
                            Else
                                Me.txtMRP.Focus()
                            End If
                        End If
                    Else
                        ShowSubWindow(Me.txtSearch.Text)
                    End If

                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    'if list panel is visible and smart search is enabled then on pressing enter select highlighted row
                    If Me.panelsearch.Visible = True Then
                        Try
                            ' Tag is cleared first so a failed read cannot leave the previous id.
                            ' With no selected row, SelectedRows.Item(0) throws, and the user is
                            ' told no item was found.
                            Me.txtSearch.Tag = ""
                            Me.txtSearch.Tag = Val(Me.dgvSubMenu.SelectedRows.Item(0).Cells(0).Value.ToString)
                        Catch ex As Exception
                            MsgBox("No such item or batch found in the list. Please sleect an existing item", MsgBoxStyle.Information)
                            Exit Sub
                        End Try

                    End If
                    If mytrans.BCString = "" Then

                    End If
                    ' Mode 2 passes the typed text as the fourth argument together with the
                    ' highlighted id.
                    If FillItem("", 0, Val(Me.txtSearch.Tag), Me.txtSearch.Text) = True Then
                        Me.panelsearch.Visible = False
                        If Me.cmbUnit.Enabled = True Then
                            Me.cmbUnit.Focus()
                        ElseIf Me.cboBatch.Enabled = True And DCSApp.blnBatchCode = True Then
                            Me.cboBatch.Focus()
                        ElseIf Me.txtrate.Enabled = True And Me.txtrate.Visible = True Then
                            Me.txtrate.Focus()
                        Else
                            Me.txtMRP.Focus()
                        End If
                    Else
                        ' While the batch grid is showing, selection is left to DGVBatch_KeyDown
                        ' instead of reopening the list.
                        If Me.DGVBatch.Visible = True Then

                        Else
                            ShowSubWindow(Me.txtSearch.Text)
                        End If
                    End If
                End If


            End If

            If Me.DGVBatch.Visible = False Then

                ' cPrate and cItemID are compared as key values; in the navigation stage below
                ' they step the highlight down and up. Here they open the panel and refill it from
                ' the current text.
                If e.KeyValue = cPrate Or e.KeyValue = cItemID Then
                    Me.panelsearch.Visible = True
                    Me.panelsearch.BringToFront()
                    ShowSubWindow(Me.txtSearch.Text)
                End If
                If e.KeyCode = Keys.Enter Then
                    ' Enter behaviour mode 2 also runs btnFill_Click, and Exit Sub then skips the
                    ' navigation and cost-centre stages.
                    If Me.mytrans.intEnterKeyBehavourMode = 2 Then
                        btnFill_Click(sender, e)
                        Exit Sub
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Try
            Dim txtSearch As TextBox = DirectCast(sender, System.Windows.Forms.TextBox)

            If panelsearch.Visible Then
                If Me.dgvSubMenu.Rows.Count = 0 Then
                    Exit Sub
                End If
                If Me.dgvSubMenu.SelectedRows.Count = 0 Then Me.dgvSubMenu.Rows.Item(0).Selected = True
                If e.KeyValue = cPrate Then
                    ' Steps down unless the last row is highlighted, in which case Con stays 0 and
                    ' the highlight wraps. Example: 5 rows, index 4 → row 0 selected.
                    If Me.dgvSubMenu.SelectedRows.Item(0).Index < (dgvSubMenu.RowCount - 1) Then
                        Con = Me.dgvSubMenu.SelectedRows.Item(0).Index + 1
                    End If
                    Me.dgvSubMenu.ClearSelection()
                    If Con > -1 Then Me.dgvSubMenu.Rows.Item(Con).Selected = True
                    ' Marks the key handled so the text box does not also act on it.
                    e.Handled = True
                ElseIf e.KeyValue = cItemID Then
                    ' The selected index is always below RowCount, so this always steps up by one;
                    ' the clamp keeps the top row selected at index 0.
                    If Me.dgvSubMenu.SelectedRows.Item(0).Index < Me.dgvSubMenu.RowCount Then
                        Con = Me.dgvSubMenu.SelectedRows.Item(0).Index - 1
                    End If
                    If Con < 0 Then Con = 0
                    Me.dgvSubMenu.ClearSelection()
                    If Con > -1 Then Me.dgvSubMenu.Rows.Item(Con).Selected = True
                    e.Handled = True
                End If
                ' The second cell of the highlighted row becomes the selection caption.
                lblSelected.Text = dgvSubMenu.SelectedRows.Item(0).Cells(1).Value
                Me.lblQty.Text = ""
                If DCSApp.BlnCostCentre = True Then
                    ' Quantity of the highlighted item, using the selected cost centre's ItemData
                    ' when cost centres are on, or 1 otherwise.
                    Me.lblQty.Text = getQtyCCIDwise(Val(Me.dgvSubMenu.SelectedRows.Item(0).Cells(0).Value), Val(Me.cmbCostCentre.ItemData(Me.cmbCostCentre.SelectedIndex)), 0)
                Else
                    Me.lblQty.Text = getQtyCCIDwise(Val(Me.dgvSubMenu.SelectedRows.Item(0).Cells(0).Value), 1, 0)
                End If

                ' Val turns an empty or non-numeric result into 0 before it is formatted with the
                ' GBizAmtClc pattern.
                Me.lblQty.Text = Format(Val(Me.lblQty.Text), DCSApp.GBizAmtClc)
                Me.lblQoh.Text = Me.lblQty.Text
                ' If the row below the selection is off screen, the grid scrolls so the selected
                ' row is first. On the last row, index + 1 is out of range and throws, and the
                ' catch below swallows that error.
                If Me.dgvSubMenu.Rows.Item(Me.dgvSubMenu.SelectedRows.Item(0).Index + 1).Displayed = False Then Me.dgvSubMenu.FirstDisplayedScrollingRowIndex = Me.dgvSubMenu.SelectedRows.Item(0).Index
                ' PageDown cycles the search type forward and wraps to index 0; PageUp steps back,
                ' and from index 0 it sets index 1.
                If e.KeyCode = Keys.Next Then
                    If Me.cboSearchType.SelectedIndex < Me.cboSearchType.Items.Count - 1 Then
                        Me.cboSearchType.SelectedIndex += 1
                    Else
                        Me.cboSearchType.SelectedIndex = 0
                    End If
                ElseIf e.KeyCode = Keys.Prior Then
                    If Me.cboSearchType.SelectedIndex > 0 Then
                        Me.cboSearchType.SelectedIndex -= 1
                    Else
                        Me.cboSearchType.SelectedIndex = 1
                    End If

                End If

            End If

        Catch ex As Exception
            ' Errors whose message contains "Index", such as row lookups at the list edges, are
            ' ignored silently; others are shown as a warning.
            If InStr(ex.Message, "Index") > 0 Then

            Else
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try
        ' With cost centres on, lblQoh is overwritten with the quantity of the list's last row in
        ' the chosen cost centre. If the fetch fails, str stays "" and Val formats it as 0.
        If DCSApp.BlnCostCentre = True Then
            Dim str As String = ""
            Try
                If (dgvSubMenu.Rows.Count - 1) >= 0 Then
                    If Not dgvSubMenu.Rows.Item(dgvSubMenu.Rows.Count - 1).Cells(0).Value Is Nothing Then

                        str = getQtyCCIDwise(Val(Me.dgvSubMenu.Rows.Item(Me.dgvSubMenu.Rows.Count - 1).Cells(0).Value), Val(Me.cmbCostCentre.ItemData(Me.cmbCostCentre.SelectedIndex)), 0)
                    End If
                End If
            Catch ex As Exception
                MsgBox("Qty fetch according to cost centre encountered some problem. " & ex.Message, MsgBoxStyle.Information)
            End Try
            str = Format(Val(str), DCSApp.GBizAmtClc)
            Me.lblQoh.Text = str

        Else
        End If

    End Sub


    Private Sub DGVBatch_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBatch.CellClick

    End Sub

    ''' <summary>
    ''' Enter on a batch row loads that row's id through FillItem and hides the batch display; Up
    ''' and Down keep the grid's own navigation, and any other key raises a prompt.
    ''' </summary>
    Private Sub DGVBatch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVBatch.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                ' Suppressing the key press stops the grid from moving the current cell down, so
                ' the row read is the one the user chose.
                e.SuppressKeyPress = True
                Try
                    Dim rowIndex As Integer = Convert.ToInt64(Me.DGVBatch.CurrentCell.RowIndex)
                    ' Enter on the grid's last row does nothing.
                    If rowIndex < Me.DGVBatch.Rows.Count - 1 Then
                        ' The second column holds the id that is passed as FillItem's third
                        ' argument.
                        Dim tmpID As Integer = DGVBatch.Rows.Item(rowIndex).Cells(1).Value
                        If FillItem("", 0, tmpID, "") = True Then
                            Me.batchDisplay.Visible = False
                            ' Smart-search mode 0 goes straight on to btnFill_Click; other modes
                            ' move focus to txtMRP.
                            If mytrans.IntSmartSearchBehavourMode = 0 Then
                                btnFill_Click(sender, e)
                            Else
                                Me.txtMRP.Focus()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message, My.Settings.MainProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                End Try
            ElseIf Not (e.KeyCode = System.Windows.Forms.Keys.Down Or e.KeyCode = System.Windows.Forms.Keys.Up) Then
                System.Windows.Forms.MessageBox.Show("Please press Enter or Up Down arrows to select", My.Settings.MainProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


End Class
