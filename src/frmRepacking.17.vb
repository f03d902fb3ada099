' Handles the keyboard and text events of the scrap search, quantity, rate and serial boxes on the
' repacking form, and adds raw item lines to dgvItemRaw. Typing in txtSearchScrap drives a popup
' list (dgvSubMenu inside panelsearch) through ShowSubWindow. Enter puts the chosen row's id into
' txtSearchScrap.Tag and hands it to FillItem, which moves focus to the quantity box when it
' succeeds. Edits to quantity or rate recalculate the line amount, and Enter in those boxes calls
' the fill handler when mytrans.intEnterKeyBehavourMode matches. btnFillRaw_Click reads item
' details from fixed rows of dgvItemMasterRaw, writes or merges a line, resets the inputs and
' leaves a blank row at the end.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two Try blocks. The first handles function keys, Enter selection and opening the
    ''' popup, and can leave the sub early. The second moves the highlight inside an open popup and
    ''' refreshes the selected-item labels.
    ''' </summary>
    Public Sub txtSearchScrap_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchScrap.KeyDown
        Try
            ' F3, F4, F8 and F6 forward to the toolbar handlers only while the popup is open, so
            ' the same keys do nothing while typing in the closed box.
            If e.KeyCode = Keys.F3 And panelsearch.Visible = True Then btnNew_Click(sender, e)

            If e.KeyCode = Keys.F4 And panelsearch.Visible = True Then btnItemEdit_Click(sender, e)


            If e.KeyCode = Keys.F8 And panelsearch.Visible = True Then BTNrEFRESHsUBWINDOW_Click(sender, e)

            If e.KeyCode = Keys.F6 And panelsearch.Visible = True Then btnView_Click(sender, e)
            If e.KeyCode = Keys.Enter Then
                ' Enter on an empty box with the popup closed only shows a notice. With the popup
                ' open, Enter goes on and uses the highlighted row.
                If txtSearchScrap.Text.Trim = "" And Me.panelsearch.Visible = False Then
                    Dim m As New notifier
                    m.shownotification("Searching items", "Could not find any item")
                    Exit Sub
                End If
                ' Mode 0 ignores the typed text and always takes the highlighted popup row, or the
                ' first row if none is highlighted. FillItem receives only the id.
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    Me.panelsearch.Visible = False
                    If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                    If dgvSubMenu.SelectedRows.Count = 0 Then dgvSubMenu.Rows(0).Selected = True
                    ' Column 0 of dgvSubMenu holds the item id. Val turns text such as "12" into
                    ' 12 and non-numeric text into 0.
                    txtSearchScrap.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    If FillItem("", 0, Val(txtSearchScrap.Tag), "") Then
                        Me.panelsearch.Visible = False
                        txtQtyScrap.Focus()
                    End If
                    Me.panelsearch.Visible = False
                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    If Me.panelsearch.Visible = True Then
                        ' Tag is only replaced while the popup is open; otherwise the id from an
                        ' earlier pick is reused.
                        txtSearchScrap.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If FillItem(txtSearchScrap.Text, 0, Val(txtSearchScrap.Tag), "") Then
                        Me.panelsearch.Visible = False
                        txtQtyScrap.Focus()
                    Else
                        ShowSubWindow(txtSearchScrap.Text)
                    End If
                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    If Me.panelsearch.Visible = True Then
                        txtSearchScrap.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If mytrans.BCString = "" Then
                    End If
                    If FillItem("", 0, Val(txtSearchScrap.Tag), txtSearchScrap.Text) Then
                        Me.panelsearch.Visible = False
                        txtQtyScrap.Focus()
                    Else
                        ' While the batch grid is visible the popup is not reopened, so the batch
                        ' choice stays on screen.
                        If DGVBatch.Visible = True Then

                        Else
                            ShowSubWindow(txtSearchScrap.Text)
                        End If

                    End If
                End If
            End If
            ' The popup is opened, and Enter is handed to btnFill_Click, only while the batch grid
            ' is hidden.
            If DGVBatch.Visible = False Then
                ' Down arrow, or the key value held in cCoolie, opens the popup filtered by the
                ' current text.
                If e.KeyValue = Keys.Down Or e.KeyValue = cCoolie Then
                    Me.panelsearch.Visible = True
                    Me.panelsearch.BringToFront()
                    ShowSubWindow(txtSearchScrap.Text)
                End If
                If e.KeyCode = Keys.Enter Then
                    ' In mode 2, Enter also fills the line and exits, so the navigation block
                    ' below does not run.
                    If mytrans.intEnterKeyBehavourMode = 2 Then
                        btnFill_Click(sender, e)
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        ' Runs after the first block unless that block left the sub.
        Try
            Dim Parentform As TextBox = CType(sender, TextBox)
            Dim intIndex As Int32

            If Me.panelsearch.Visible = True Then

                ' Makes sure a row is selected so that SelectedRows(0) below has something to
                ' read.
                If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                If dgvSubMenu.SelectedRows.Count = 0 Then dgvSubMenu.Rows(0).Selected = True
                If e.KeyValue = Keys.Down Then
                    ' Moves down one row. On the last row intIndex keeps its default 0, so the
                    ' highlight wraps: with 5 rows, index 4 goes to row 0.
                    If dgvSubMenu.SelectedRows(0).Index < (dgvSubMenu.RowCount - 1) Then intIndex = dgvSubMenu.SelectedRows(0).Index + 1
                    dgvSubMenu.ClearSelection()
                    If intIndex > -1 Then dgvSubMenu.Rows(intIndex).Selected = True
                    ' Marking the key handled stops the text box from acting on the arrow itself.
                    e.Handled = True
                ElseIf e.KeyValue = cCoolie Then
                    ' Moves up one row with the result clamped at 0: index 3 goes to 2, and index
                    ' 0 becomes -1, which is clamped back to 0.
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount Then intIndex = dgvSubMenu.SelectedRows(0).Index - 1
                    If intIndex < 0 Then intIndex = 0
                    dgvSubMenu.ClearSelection()
                    If intIndex > -1 Then dgvSubMenu.Rows(intIndex).Selected = True
                    e.Handled = True
                End If

                ' Column 1 holds the item name shown for the current highlight.
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                lblQty.Text = ""
                ' With cost centres enabled, stock is looked up for the cost centre chosen in
                ' cmbCostCentre; otherwise cost centre 1 is used.
                If DCSApp.BlnCostCentre = True Then

                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)

                Else
                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)


                End If
                ' The stock figure is formatted with the application's amount format and copied to
                ' lblQoh.
                lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
                lblQoh.Text = lblQty.Text
                ' Scrolls so the highlighted row becomes the first visible row when the row after
                ' it is not displayed.
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                ' PageDown steps through the search types and wraps from the last to the first.
                ' PageUp steps back, and from the first entry it selects index 1.
                If e.KeyCode = Keys.PageDown Then
                    If cboSearchType.SelectedIndex < cboSearchType.Items.Count - 1 Then cboSearchType.SelectedIndex = cboSearchType.SelectedIndex + 1 Else cboSearchType.SelectedIndex = 0
                ElseIf e.KeyCode = Keys.PageUp Then
                    If cboSearchType.SelectedIndex > 0 Then cboSearchType.SelectedIndex = cboSearchType.SelectedIndex - 1 Else cboSearchType.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            ' Errors whose message contains "Index", such as asking for the row after the last
            ' one, are dropped silently. Other errors are shown.
            If InStr(ex.Message, "Index") > 0 Then Exit Try
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub txtSearchScrap_LostFocus(sender As Object, e As EventArgs) Handles txtSearchScrap.LostFocus
        ' Leaving the box is handed to the shared textboxlostfocus routine.
        textboxlostfocus(txtSearchScrap)
    End Sub

    Private Sub txtSearchScrap_MouseHover(sender As Object, e As EventArgs) Handles txtSearchScrap.MouseHover
        ToolTip1.SetToolTip(txtSearchScrap, "Press Down arrow to load Virtua Search")
    End Sub

    Private Sub txtSearchScrap_ReadOnlyChanged(sender As Object, e As EventArgs) Handles txtSearchScrap.ReadOnlyChanged


    End Sub
    ''' <summary>
    ''' In mode 0 the popup is refreshed on every keystroke. In modes 1 and 2 it is refreshed only
    ''' when the list is already visible. Clearing the box resets the scrap inputs.
    ''' </summary>
    Private Sub txtSearchScrap_TextChanged(sender As Object, e As EventArgs) Handles txtSearchScrap.TextChanged
        Dim Parentform As TextBox = CType(sender, TextBox)
        If mytrans.IntSmartSearchBehavourMode = 0 Then
            ShowSubWindow(Parentform.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
            If dgvSubMenu.Visible = True Then ShowSubWindow(Parentform.Text)
        End If
        Try
            If txtSearchScrap.Text.Length = 0 Then
                Me.InitSmallGrid()
                txtItemNameScrap.Text = ""
                txtSearchScrap.Text = ""
                txtItemNameScrap.Tag = ""
                ' Clearing both Tags stops a later Enter in modes 1 or 2 from reusing the previous
                ' item id.
                txtSearchScrap.Tag = ""
                txtNetAmountScrap.Text = ""
                txtRateScrap.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Only in Enter mode 3 does Enter in the raw quantity box add the line. SuppressKeyPress keeps
    ''' the Enter from being processed further by the box.
    ''' </summary>
    Private Sub txtQtyRaw_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQtyRaw.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 3 Then
                    txtQtyRaw.SuppressNavigation = True
                    e.SuppressKeyPress = True
                    btnFillRaw_Click(sender, e)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtQtyRaw_TextChanged(sender As Object, e As EventArgs) Handles txtQtyRaw.TextChanged
        ' Any error raised during recalculation is skipped, so typing continues and the previous
        ' amount stays.
        On Error Resume Next
        Call calcItemAmountRaw()

    End Sub
    Private Sub txtQtyScrap_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQtyScrap.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 3 Then
                    txtQtyScrap.SuppressNavigation = True
                    e.SuppressKeyPress = True
                    btnFillScrap_Click(sender, e)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtQtyScrap_TextChanged(sender As Object, e As EventArgs) Handles txtQtyScrap.TextChanged
        ' Errors are skipped here just as for the raw quantity.
        On Error Resume Next
        Call calcItemAmountScrap()
    End Sub
    ''' <summary>
    ''' In Enter mode 6, Enter in the rate box adds the raw line. Otherwise Enter acts as Tab, and
    ''' Shift+Enter as Shift+Tab, through SendKeys.
    ''' </summary>
    Private Sub txtRateRaw_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRateRaw.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If mytrans.intEnterKeyBehavourMode = 6 Then
                    'UPdate Sub Total
                    btnFillRaw_Click(sender, e)


                Else
                    If e.KeyCode = Keys.Enter Then

                        If e.Shift = False Then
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

    Private Sub txtRateRaw_TextChanged(sender As Object, e As EventArgs) Handles txtRateRaw.TextChanged
        ' A rate change recalculates the raw line amount, with errors ignored.
        On Error Resume Next
        Call calcItemAmountRaw()
    End Sub

    ''' <summary>
    ''' Same behaviour as the raw rate box, but it adds the line through the scrap fill handler.
    ''' </summary>
    Private Sub txtRateScrap_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRateScrap.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                If mytrans.intEnterKeyBehavourMode = 6 Then
                    'UPdate Sub Total
                    btnFillScrap_Click(sender, e)


                Else
                    If e.KeyCode = Keys.Enter Then

                        If e.Shift = False Then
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

    Private Sub txtRateScrap_TextChanged(sender As Object, e As EventArgs) Handles txtRateScrap.TextChanged
        On Error Resume Next
        ' A rate change recalculates the scrap line amount, with errors ignored.
        Call calcItemAmountScrap()
    End Sub
    Private Sub txtItemNameRaw_Click(sender As Object, e As EventArgs) Handles txtItemNameRaw.Click
        ' Opens the item master for the item id held in the name box's Tag.
        Call LoadForm("ITEMMASTER", True, Val(txtItemNameRaw.Tag), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub
    Private Sub txtItemNameScrap_Click(sender As Object, e As EventArgs) Handles txtItemNameScrap.Click
        Call LoadForm("ITEMMASTER", True, Val(txtItemNameScrap.Tag), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub
    Private Sub txtSerialNoRaw_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerialNoRaw.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter in the serial box adds the raw line only in Enter mode 9. Unlike the
                ' quantity box, the key press is not suppressed here.
                If mytrans.intEnterKeyBehavourMode = 9 Then
                    txtSerialNoRaw.SuppressNavigation = True
                    btnFillRaw_Click(sender, e)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnFillRaw_Click(sender As Object, e As EventArgs) Handles btnFillRaw.Click
        Try

            ' Item name and rate are required. Without them only a notice is shown and no line or
            ' blank row is added.
            If txtItemNameRaw.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                Exit Sub
            End If
            If txtRateRaw.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Rate.", 5000)
                Exit Sub
            End If

            Dim blnUpdateRow As Boolean
            Dim kk, id, StkGRId As Integer
            ' For voucher type 20, the typed rate is compared with the value in row 10 of the item
            ' detail grid. If they differ and the user answers Yes, the batch window opens for the
            ' item's stock group and no line is added.
            If mytrans.MParentVchTypeID = 20 Then
                If Val(dgvItemMasterRaw.Item(1, 10).Value) <> Val(txtRateRaw.Text) Then
                    If MsgBox(" Purchase Rate Entered does not match with rates entered in the itemBatch . Do you want to add a new batch now or proceed with current batch", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        id = Val(txtSearchRaw.Tag)
                        ' txtSearchRaw.Tag is treated as an ItemStockID; its stock group and item
                        ' id are read from tblItemStock.
                        StkGRId = GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & id)
                        kk = GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & id)
                        txtSerialNoRaw.Text = ""
                        txtSearchRaw.Text = ""

                        txtQtyRaw.Text = 1
                        frmItemBatch.Loadwindow(True, Val(StkGRId), kk)
                        frmItemBatch.ShowDialog()
                        frmItemBatch.Focus()
                        Exit Sub

                    End If
                End If
            End If
            Dim rowIndex As Integer
            ' Looks for an existing line keyed on txtSearch.Tag. If one is found, only the
            ' quantity in column 7 grows (2 already there plus 3 typed gives 5) and the other
            ' columns keep their values.
            rowIndex = getrowIndexOnItemStockID(Val(txtSearch.Tag), dgvItemRaw)
            If rowIndex = -1 Then
                rowIndex = dgvItemRaw.RowCount - 1
                blnUpdateRow = False
            Else
                blnUpdateRow = True
                dgvItemRaw.Item(7, rowIndex).Value = Val(dgvItemRaw.Item(7, rowIndex).Value) + Val(txtQtyRaw.Text)
            End If

            If blnUpdateRow = False Then
                ' A new line goes into the last row. That row is reused if column 1's Tag is 0,
                ' which is the blank row left by the previous fill; otherwise a row is appended
                ' first.
                If dgvItemRaw.Rows.Count = 0 Then AddRow(dgvItemRaw)

                If Val(dgvItemRaw.Item(1, dgvItemRaw.RowCount - 1).Tag) <> 0 Then
                    AddRow(dgvItemRaw)
                End If
                ' Column 0 numbers the line by row count, so the third row gets 3.
                dgvItemRaw.Item(0, dgvItemRaw.Rows.Count - 1).Value = dgvItemRaw.Rows.Count
                dgvItemRaw.Item(1, dgvItemRaw.Rows.Count - 1).Value = txtSearchRaw.Text.ToString
                dgvItemRaw.Item(1, dgvItemRaw.Rows.Count - 1).Tag = Val(txtSearchRaw.Tag)
                dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Value = txtItemNameRaw.Text.ToString
                dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Tag = txtItemNameRaw.Tag.ToString

                If txtItemNameRaw.Tag IsNot Nothing Then
                    dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Tag = txtItemNameRaw.Tag
                Else
                    dgvItemRaw.Item(2, dgvItemRaw.Rows.Count - 1).Tag = 0
                End If
                ' The item detail grid holds one item with one property per row in column 1. Rows
                ' 2, 3 and 6 fill columns 3 to 5.
                dgvItemRaw.Item(3, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 2).Value
                dgvItemRaw.Item(4, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 3).Value
                dgvItemRaw.Item(5, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 6).Value
                Dim NetRatePerunit As Double = Val(dgvItemMasterRaw.Item(1, 10).Value)
                dgvItemRaw.Item(6, dgvItemRaw.Rows.Count - 1).Value = txtSerialNoRaw.Text

                dgvItemRaw.Item(7, dgvItemRaw.Rows.Count - 1).Value = Val(txtQtyRaw.Text)
                ' The formatted rate is also kept in the cell's Tag.
                dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(txtRateRaw.Text), "")
                dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Tag = dgvItemRaw.Item(8, dgvItemRaw.Rows.Count - 1).Value
                ' Row 5 of the detail grid is written to both column 9 and column 25.
                dgvItemRaw.Item(9, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMasterRaw.Item(1, 5).Value)), DCSApp.Gdecimal)

                dgvItemRaw.Item(25, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMasterRaw.Item(1, 5).Value)), DCSApp.Gdecimal)
                ' Columns 10 and 13 take the form-level values dblGrossValueAfterRateDiscount and
                ' dbltaxAmount as they stand when the line is added.
                dgvItemRaw.Item(10, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(dblGrossValueAfterRateDiscount), DCSApp.Gdecimal)
                dgvItemRaw.Item(11, dgvItemRaw.Rows.Count - 1).Value = "dbltaxableValueAfterItemDiscount"
                dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMasterRaw.Item(1, 7).Value)), DCSApp.Gdecimal)
                ' This second write wins, so column 12 ends up holding the tax percent typed in
                ' txtTaxPerRaw.
                dgvItemRaw.Item(12, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(txtTaxPerRaw.Text), DCSApp.Gdecimal)
                dgvItemRaw.Item(13, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(dbltaxAmount), DCSApp.Gdecimal)
                dgvItemRaw.Item(14, dgvItemRaw.Rows.Count - 1).Value = 0 'ItemDiscount
                dgvItemRaw.Item(15, dgvItemRaw.Rows.Count - 1).Value = FormatAmt(Val(txtNetAmountRaw.Text.ToString), DCSApp.Gdecimal)

                dgvItemRaw.Item(16, dgvItemRaw.Rows.Count - 1).Value = txtItemNameRaw.Tag


                ' Rows 8, 10 and 9 of the detail grid go to columns 17 to 19. Rows 11 to 14 go to
                ' column 5's Tag and to columns 23, 24 and 26.
                dgvItemRaw.Item(17, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 8).Value
                dgvItemRaw.Item(18, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 10).Value
                dgvItemRaw.Item(19, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 9).Value

                dgvItemRaw.Item(5, dgvItemRaw.Rows.Count - 1).Tag = dgvItemMasterRaw.Item(1, 11).Value

                dgvItemRaw.Item(23, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 12).Value
                dgvItemRaw.Item(24, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 13).Value

                dgvItemRaw.Item(26, dgvItemRaw.Rows.Count - 1).Value = dgvItemMasterRaw.Item(1, 14).Value

            End If
            ' After a merge or append, the inputs are reset with quantity defaulting to 1, and the
            ' totals are recalculated.
            txtSerialNoRaw.Text = ""
            txtSearchRaw.Text = ""
            txtTaxPerRaw.Text = ""
            txtQtyRaw.Text = 1
            CALCTOTALRaw()


        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)

        End Try
        Try
            ' A blank row is appended even when the block above failed, so the grid ends with an
            ' empty row for the next fill to reuse.
            AddRow(dgvItemRaw)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End Try
        Try
            txtSearchRaw.Focus()
        Catch ex As Exception
        End Try
        Try
            ' Scrolls to the last row and selects it; any error from this is ignored.
            dgvItemRaw.ClearSelection()
            dgvItemRaw.FirstDisplayedScrollingRowIndex = dgvItemRaw.RowCount - 1
            dgvItemRaw.Rows(dgvItemRaw.RowCount - 1).Selected = True
        Catch ex As Exception

        End Try
    End Sub

End Class
