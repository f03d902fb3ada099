' Handles keyboard-driven item lookup on the transaction form. Keys typed in txtSearch either run
' shortcut buttons, submit the search through FillItem by the mode in
' mytrans.IntSmartSearchBehavourMode, or open and move through the dgvSubMenu result list in
' panelsearch. The batch grid (DGVBatch) confirms a batch row with Enter, and ResizeItemPanel sets
' the item-entry row height by whether flpItem2 has wrapped. txtSearch is disabled while a search
' runs and re-enabled on each exit path, with DoEvents letting the screen repaint between steps.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing.Printing
Imports Microsoft
Imports Microsoft.Win32
Imports System.Data.Common
Imports System.Windows.Forms
Imports System.Drawing.Design
Imports System.Data.SqlClient

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A key press is handled in two stages: the first Try acts on the key (shortcuts, search
    ''' submit, panel open), the second moves the selection in dgvSubMenu while panelsearch is open.
    ''' rt is never set before the second stage, so it starts at 0.
    ''' </summary>
    Public Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown

        Dim rt As Integer
        Try

            If e.KeyCode = Keys.D8 Or e.KeyCode = Keys.D8 Then
                Exit Sub
            End If

            ' F3, F4, F8 and F6 only act as button shortcuts while the result panel is showing.
            If e.KeyCode = System.Windows.Forms.Keys.F3 And panelsearch.Visible = True Then
                btnNew_Click(sender, e)
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 And panelsearch.Visible = True Then
                btnItemEdit_Click(sender, e)
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F8 And panelsearch.Visible = True Then
                BTNrEFRESHsUBWINDOW_Click(sender, e)
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F6 And panelsearch.Visible = True Then
                btnView_Click(sender, e)
            ElseIf e.KeyCode = Keys.Return Then


                ' Disabling the box blocks further typing until the search finishes, and DoEvents
                ' repaints it as disabled first.
                txtSearch.Enabled = False
                Application.DoEvents()
                ' Empty text with no result list gives nothing to look up, so the user is told and
                ' the box re-enabled.
                If txtSearch.Text.Trim = "" And panelsearch.Visible = False Then
                    Dim n As New notifier
                    n.shownotification("Searching items", "Could not find any item")
                    txtSearch.Enabled = True
                    Application.DoEvents()
                    Exit Sub
                End If
                ' Mode 0 ignores the typed text and fills from the highlighted result row; with no
                ' rows there is nothing to fill, and with none highlighted the first row is used.
                If mytrans.IntSmartSearchBehavourMode = 0 Then
                    panelsearch.Visible = False
                    If dgvSubMenu.Rows.Count = 0 Then
                        txtSearch.Enabled = True
                        Application.DoEvents()
                        Exit Sub
                    End If
                    If dgvSubMenu.SelectedRows.Count = 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    End If
                    ' Cell 0 of a result row holds the item ID; it is kept in Tag as a number for
                    ' FillItem.
                    txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    If FillItem("", 0, Val(txtSearch.Tag), "", False) = True Then
                        panelsearch.Visible = False
                        Application.DoEvents()
                        txtQty.Focus()
                        Application.DoEvents()
                    End If
                    panelsearch.Visible = False
                ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                    If panelsearch.Visible Then
                        txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                    End If
                    If FillItem(txtSearch.Text, 0, Val(txtSearch.Tag), "", False) = True Then
                        panelsearch.Visible = False
                        Application.DoEvents()
                        ' While batchDisplay is showing, focus is left for batch selection instead
                        ' of moving to quantity.
                        If batchDisplay.Visible = True Then
                        Else
                            txtQty.Focus()
                        End If

                        Application.DoEvents()
                    Else

                        ShowSubWindow(txtSearch.Text)
                    End If
                ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                    If panelsearch.Visible Then
                        Try
                            txtSearch.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                        Catch ex As Exception

                        End Try

                    End If
                    If mytrans.BCString = "" Then
                    End If

                    Dim blnTakeNext As Boolean = False
                    If FillItem("", 0, Val(txtSearch.Tag), txtSearch.Text, blnTakeNext) = True Then
                        panelsearch.Visible = False
                        Application.DoEvents()
                        txtQty.Focus()
                        Application.DoEvents()
                        ' When blnTakeNext is True after the call, focus returns to the search box
                        ' for the next entry instead of staying on quantity.
                        If blnTakeNext Then
                            txtSearch.Enabled = True
                            Application.DoEvents()
                            txtSearch.Focus()

                            Me.panelsearch.Visible = False
                            Application.DoEvents()
                            Exit Sub
                        End If
                    Else
                        ' When the batch grid is up, the failed lookup does not open the result
                        ' list over it.
                        If DGVBatch.Visible Then
                        Else
                            ShowSubWindow(Me.txtSearch.Text)
                        End If
                    End If



                End If

            End If

            If DGVBatch.Visible = False Then

                ' These two key values open the result panel; btnBatchCreate is hidden for the
                ' listed parent voucher types.
                If e.KeyValue = cCostValue Or e.KeyValue = cStrOfferDetails Then


                    btnBatchCreate.Visible = True
                    If mytrans.MParentVchTypeID = enumParentVchType.FixedAssetsProcessing Or mytrans.MParentVchTypeID = enumParentVchType.Production Or mytrans.MParentVchTypeID = enumParentVchType.MaterialReceiptNote Or mytrans.MParentVchTypeID = enumParentVchType.Hiring Or mytrans.MParentVchTypeID = enumParentVchType.Service Then
                        btnBatchCreate.Visible = False

                    End If

                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    ShowSubWindow(txtSearch.Text)
                End If
                ' Keys.Enter and Keys.Return share one value, so for Enter the Return branch above
                ' has already run before this check.
                If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                    ' Enter mode 2 submits through btnFill_Click and returns at once, skipping the
                    ' list navigation below.
                    If mytrans.intEnterKeyBehavourMode = 2 Then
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
            End If

            Try
                txtSearch.Enabled = True
                Application.DoEvents()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            txtSearch.Enabled = True
            Application.DoEvents()

            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
        ' The second stage runs even after the first one caught an error, but only acts while
        ' panelsearch is open.
        Try
            Dim mysub As TextBox
            mysub = sender

            If (panelsearch.Visible) Then
                If dgvSubMenu.Rows.Count = 0 Then
                    txtSearch.Enabled = True
                    Application.DoEvents()
                    Exit Sub
                End If
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    dgvSubMenu.Rows(0).Selected = True
                End If

                ' Moves one row down; at the last row rt stays 0, so the selection wraps to the
                ' top. Example: 5 rows with index 4 selected selects row 0. Handled keeps the key
                ' from reaching the text box.
                If e.KeyValue = cCostValue Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        rt = dgvSubMenu.SelectedRows(0).Index + 1

                    End If

                    dgvSubMenu.ClearSelection()
                    If rt > -1 Then
                        dgvSubMenu.Rows(rt).Selected = True
                    End If
                    e.Handled = True
                ElseIf e.KeyValue = cStrOfferDetails Then
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 0 Then
                        rt = dgvSubMenu.SelectedRows(0).Index - 1

                    End If
                    If rt < 0 Then rt = 0
                    dgvSubMenu.ClearSelection()
                    If rt > -1 Then
                        dgvSubMenu.Rows(rt).Selected = True
                    End If

                    e.Handled = True
                End If
                ' Cell 1 of the row is shown as the selected name, and its stock is read for the
                ' chosen cost centre, or cost centre 1 when cost centres are off.
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                lblQty.Text = ""
                If DCSApp.BlnCostCentre Then

                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)

                Else
                    lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)

                End If
                lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAMTClc)
                lblQoh.Text = lblQty.Text
                ' If the row after the selection is off-screen, the grid scrolls so the selected
                ' row is at the top.
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index


                End If

                ' PageDown steps cboSearchType forward and wraps to index 0; PageUp steps back,
                ' going to index 1 from index 0.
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
            ' Errors here are not shown; the search box is only re-enabled.
            txtSearch.Enabled = True
            Application.DoEvents()
            If InStr(ex.Message, "Index") > 0 Then

            Else

            End If

        End Try

    End Sub


    Private Sub DGVBatch_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBatch.CellClick

    End Sub

    ''' <summary>
    ''' Enter confirms the current batch row; arrows are let through for navigation, and any other
    ''' key gets a warning.
    ''' </summary>
    Private Sub DGVBatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVBatch.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Try
                ' The last grid row is excluded by the check below, and cell 1 of a batch row
                ' holds the item ID passed to FillItem.
                Dim rw As Integer = Convert.ToInt64(DGVBatch.CurrentCell.RowIndex)

                If rw < DGVBatch.Rows.Count - 1 Then
                    Dim Itid As Integer
                    Itid = DGVBatch.Rows(rw).Cells(1).Value

                    If FillItem("", 0, Itid, "", False) = True Then

                        ' After a successful fill the batch view is hidden and the line is added
                        ' through btnFill_Click; outside mode 0, focus then goes back to the
                        ' search box.
                        batchDisplay.Visible = False


                        If mytrans.IntSmartSearchBehavourMode = 0 Then
                            btnFill_Click(sender, e)
                        Else
                            btnFill_Click(sender, e)
                            txtSearch.Focus()

                        End If

                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            Exit Sub
        Else
            MessageBox.Show("Please press Enter or Up Down arrows to select", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub

    ''' <summary>
    ''' Row 1 of tlbgrid is reset to 36 pixels, then raised to 90 if any visible control in flpItem2
    ''' sits more than 10 pixels below tlpItemSearch, meaning the flow panel has wrapped to a second
    ''' line.
    ''' </summary>
    Private Sub ResizeItemPanel()
        Try
            Dim yloc As Integer
            yloc = 0
            yloc = tlpItemSearch.Location.Y
            tlbgrid.RowStyles(1).SizeType = SizeType.Absolute
            tlbgrid.RowStyles(1).Height = 36
            ' Controls are late-bound as Object, which works because Option Strict is Off.
            For Each ctl As Object In Me.flpItem2.Controls
                If ctl.Visible Then

                    If ctl.Location.y > (yloc + 10) Then

                        tlbgrid.RowStyles(1).SizeType = SizeType.Absolute
                        tlbgrid.RowStyles(1).Height = 90

                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
