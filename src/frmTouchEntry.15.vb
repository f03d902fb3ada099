' Handles the button clicks and bill-search grid clicks of a touch entry form. The item search
' button binds a sub-window once, then shows it filtered by the typed text and brings the search
' panel forward. Several buttons only set the lblActiveSearh text and move focus to the matching
' input. Clicking a bill-search row can load that voucher through LoadForm or, in the Processed
' column, show a notification. Both grid actions are refused while the current bill is in edit
' mode. Pressing Enter in the voucher number box reloads the list through LOADCONVERTVOUCHERS.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Data.SqlClient
Imports System.Drawing

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

#Region "Button Click Events"
    Private Sub btnItemSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' MblnSubWindowLoaded makes BindSubwindow run only on the first search; later searches
            ' reuse what it bound.
            If MblnSubWindowLoaded = False Then
                BindSubwindow()
                MblnSubWindowLoaded = True
            End If
            Me.txtSearchItem.Text = Me.txtSearch.Text
            ' An empty search box is sent as "*", so ShowSubWindow always gets a non-empty
            ' pattern.
            If txtSearch.Text = "" Then
                ShowSubWindow("*")
            Else
                ShowSubWindow(txtSearch.Text)
            End If
            ' Batch create starts visible on every search and is hidden again only when
            ' MParentVchTypeID is 1, 3, 5, 14 or 18. For example, an ID of 2 leaves it shown.
            Me.btnBatchCreate.Visible = True
            If mytrans.MParentVchTypeID = 1 _
                        Or mytrans.MParentVchTypeID = 3 _
                        Or mytrans.MParentVchTypeID = 5 _
                        Or mytrans.MParentVchTypeID = 14 _
                        Or mytrans.MParentVchTypeID = 18 Then
                btnBatchCreate.Visible = False
            End If
            Me.panelsearch.Visible = True
            panelsearch.BringToFront()
            txtSearchItem.Focus()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset here too, so a failure while binding or showing does not leave
            ' the wait cursor on.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnBatchCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBatchCode.Click
        If DCSApp.blnBatchCode = True Then
            lblActiveSearh.Text = "BatchCode"
        Else
            lblActiveSearh.Text = "ItemCode"
        End If
        txtSearch.Focus()
    End Sub
    Private Sub btnDiscount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDiscount.Click
        ' Any non-zero BlnBillDiscAmtEntry selects amount entry, and zero selects percentage
        ' entry.
        If mytrans.BlnBillDiscAmtEntry <> 0 Then
            lblActiveSearh.Text = "DiscountAmount"
            txtDiscAmount.Focus()
            Exit Sub
        Else
            lblActiveSearh.Text = "DiscountPercentage"
            txtDiscper.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub btnMobile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMobile.Click
        lblActiveSearh.Text = "Mobile"
    End Sub
    Private Sub btnParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnParty.Click
        lblActiveSearh.Text = "Party"
    End Sub

    Private Sub btnrate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnrate.Click
        Try
            Dim CurrCell As DataGridViewCell

            ' This guard runs first because Mrowindex would point at a missing row in an empty
            ' grid.
            If dgvItem.Rows.Count = 0 Then
                MsgBox("Please Add Items", vbInformation)
                Exit Sub
            End If
            ' The row is the one held in Mrowindex, not necessarily the current row. The rate is
            ' cleared before BeginEdit(True), so the user types a fresh value.
            CurrCell = dgvItem.Rows(Mrowindex).Cells("Rate")
            CurrCell.Value = ""
            dgvItem.CurrentCell = CurrCell
            dgvItem.BeginEdit(True)
            lblActiveSearh.Text = "Edit ItemRate"
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    Private Sub btnprintSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnprintSettings.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            panelPrintSettings.Visible = True
            panelPrintSettings.BringToFront()
            ' This centres the panel on the form. For example, a form width of 1000 and a panel
            ' width of 400 give Left = 300. The / operator yields a Double, which is converted
            ' back to the integer position.
            panelPrintSettings.Left = (Me.Width - Me.panelPrintSettings.Width) / 2
            panelPrintSettings.Top = (Me.Height - Me.panelPrintSettings.Height) / 2
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub
    Private Sub btnCloseprintSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCloseprintSettings.Click
        Me.panelPrintSettings.Visible = False
    End Sub
#End Region
#Region "DatagridView"
    Private Sub DGVBillSearch_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBillSearch.CellClick
        Dim rowindex As Integer
        Dim Vch_No As Integer
        ' The check happens before any grid state changes, so a refused click leaves the Processed
        ' ticks untouched.
        If mytrans.BlnEditMode = True Then
            MsgBox("Please open a new bill and try to convert or processs. Converting on a edited bill will result in loss of details in the bill.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            Try
                ' In the hold, quotation, order or cancelled views, every Processed tick in the
                ' grid is cleared before the clicked cell is handled.
                If btnholdshow.Checked = True Or btnQuotation.Checked = True Or btnOrder.Checked = True Or btnCancelledShow.Checked = True Then
                    For Each row In DGVBillSearch.Rows
                        If row.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                            row.Cells(DGVBillSearch.Columns("Processed").Index).Value = False
                        End If
                    Next
                End If

                rowindex = Convert.ToInt64(DGVBillSearch.CurrentCell.RowIndex)

                ' A row with no value in column 3 is ignored. Column 0 supplies the voucher number
                ' used below.
                If IsNothing(DGVBillSearch.Rows(rowindex).Cells(3).Value) Then
                    Exit Sub
                End If
                Vch_No = Convert.ToInt64(DGVBillSearch.Rows(rowindex).Cells(0).Value)

                If DGVBillSearch.CurrentCell.ColumnIndex = DGVBillSearch.Columns("Show").Index Then
                    Dim vchno As String
                    vchno = cmbVchtype.Text
                    ' The selected voucher type's text and both item data values go to LoadForm
                    ' with the row's number. The remaining arguments are fixed empty, false or
                    ' minimum values.
                    LoadForm(vchno, True, Vch_No, False, Val(cmbVchtype.ItemData(cmbVchtype.SelectedIndex)), Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)), False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
                    panelHold.Visible = False
                End If
                If DGVBillSearch.CurrentCell.ColumnIndex = DGVBillSearch.Columns("Processed").Index Then
                    Dim proc As Long
                    proc = IIf(IsDBNull(DGVBillSearch.Rows(rowindex).Cells(DGVBillSearch.Columns("Processed").Index).Value), 0, DGVBillSearch.Rows(rowindex).Cells(DGVBillSearch.Columns("Processed").Index).Value)

                    NotifyIcon("Convert Assitant", "Click Convert Button to convert these vouchers processed. ", 5000)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtSearchVchNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtSearchVchNo.KeyDown
        ' Only Enter triggers the reload, using the box text as the first argument and an empty
        ' string as the second.
        If e.KeyCode = Keys.Enter Then
            LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")
        End If
    End Sub
    Private Sub txtSearchVchNo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearchVchNo.TextChanged
    End Sub

#End Region
End Class
