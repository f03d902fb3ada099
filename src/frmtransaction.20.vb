' Runs the hold/convert panel of the transaction form. The user picks bills in the DGVBillSearch
' grid and ticks its "Processed" column. The OK button then either reopens one bill through
' LoadWindow or passes the ticked bill IDs to ProcessConversion, with the mode set by whichever
' toggle button is checked. The other handlers close the panels or refill the grid through
' LOADCONVERTVOUCHERS. The toggle buttons, cmbVchtype and lblSelectedVChIDS hold the panel state
' that these handlers share.
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    Private Sub btnOKHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKHold.Click
        Try
            Dim intRowIndex As Integer
            ' Conversion is refused on an edited bill, because loading converted details into it
            ' would lose the bill's existing details.
            If mytrans.BlnEditMode = True Then
                MsgBox("Please open a new bill and try to convert or processs. Converting on a edited bill will result in loss of details in the bill.", MsgBoxStyle.Information) : Exit Sub
            End If
            If DGVBillSearch.CurrentCell Is Nothing Then Exit Sub
            intRowIndex = Convert.ToInt64(DGVBillSearch.CurrentCell.RowIndex)
            ' A selection on the last grid row does nothing.
            If intRowIndex >= DGVBillSearch.Rows.Count - 1 Then Exit Sub
            Dim mBillID As Integer = Val(DGVBillSearch.Rows(intRowIndex).Cells(0).Value)
            ' If any row is ticked Processed, the last ticked row's ID replaces the current row's
            ' ID. For example, ticking rows with IDs 7 and 12 gives 12.
            For Each r In DGVBillSearch.Rows
                If r.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                    mBillID = Val(r.Cells(0).Value.ToString)
                End If
            Next

            ' Hold and cancelled views reopen a single bill by its ID instead of converting.
            If btnholdshow.Checked Or btnCancelledShow.Checked Then
                LoadWindow(mytrans.MVchType, True, mBillID, "", False, mytrans.MParentVchTypeID, 1L, -1, False)
            Else
                Dim row As New DataGridViewRow
                lblSelectedVChIDS.Text = ""
                Dim strSelectedVChIDS As String
                For Each row In DGVBillSearch.Rows
                    If row.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                        ' This builds the IDs as ",7,12". The leading comma is trimmed below, so
                        ' ProcessConversion receives "7,12".
                        lblSelectedVChIDS.Text = lblSelectedVChIDS.Text & "," & row.Cells(0).Value.ToString
                        ' This builds a matching readable list of each ticked row's invoice
                        ' number, a hyphen and its date as day/short month/two-digit year. The
                        ' list keeps its leading comma when it is shown in the details box.
                        strSelectedVChIDS = strSelectedVChIDS & "," & row.Cells(DGVBillSearch.Columns("InvNo").Index).Value & "-" &
                            Format(CDate(row.Cells(DGVBillSearch.Columns("InvDate").Index).Value), "dd/MMM/yy")
                    End If
                Next
                'Remove from starting if ,
                If myleft(lblSelectedVChIDS.Text, 1) = "," Then lblSelectedVChIDS.Text = Mid(lblSelectedVChIDS.Text, 2, lblSelectedVChIDS.Text.Length - 1)
                If myright(lblSelectedVChIDS.Text, 1) = "," Then lblSelectedVChIDS.Text = Mid(lblSelectedVChIDS.Text, 0, lblSelectedVChIDS.Text.Length - 1)

                If btnCancelledShow.Checked Or btnholdshow.Checked Then
                    LoadWindow(mytrans.MVchType, True, mBillID, "", False, mytrans.MParentVchTypeID, 1L, -1, False)

                ElseIf btnNotesProcessing.Checked Then
                    ProcessConversion("NOTES", lblSelectedVChIDS.Text)
                    txtDeliveryNoteDetails.Text = strSelectedVChIDS
                ElseIf btnOrder.Checked Then
                    ProcessConversion("ORDER", lblSelectedVChIDS.Text)
                    txtOrderDetails.Text = strSelectedVChIDS
                ElseIf btnQuotation.Checked Then
                    ' When the parent voucher type is 15, quotation conversion runs as a purchase
                    ' request.
                    If mytrans.MParentVchTypeID = 15 Then
                        ProcessConversion("PURCHASEREQUEST", lblSelectedVChIDS.Text)
                    Else
                        ProcessConversion("QUOTATION", lblSelectedVChIDS.Text)
                    End If
                    txtOrderDetails.Text = strSelectedVChIDS
                ElseIf btntransform.Checked Then
                    ' The data string of the selected voucher-type item chooses the conversion
                    ' mode. IDs outside these cases convert nothing. Cases 2 and 4 leave the
                    ' details box unchanged.
                    Dim id As Double = Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex))
                    Select Case id
                        Case 1, 3, 0, 18
                            ProcessConversion("QUOTATION", lblSelectedVChIDS.Text)
                            txtOrderDetails.Text = strSelectedVChIDS
                        Case 2, 4
                            ProcessConversion("PURCHASE", lblSelectedVChIDS.Text)
                        Case 5, 6, 16
                            ProcessConversion("NOTES", lblSelectedVChIDS.Text)
                            txtOrderDetails.Text = strSelectedVChIDS
                    End Select

                End If
            End If
            ' The panel closes only when no exception was raised. On an error, it stays open
            ' behind the message.
            panelHold.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub BtnCloseHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseHold.Click
        panelHold.Visible = False
    End Sub

    Private Sub BtnAllShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllShow.Click
        Try
            LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnCancelledShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelledShow.Click, btnCancelledShow.CheckedChanged
        On Error Resume Next
        ' CheckedChanged also fires when the state changes from code. Acting only when this button
        ' is the active control limits the reload to user clicks. On Error Resume Next skips any
        ' line that fails.
        If Me.ActiveControl.Name <> btnCancelledShow.Name Then Exit Sub

        cmbVchtype.Items.Clear()
        ' The voucher-type combo is reduced to this form's own voucher type, so a cancelled bill
        ' can only be reopened as the same type.
        cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
        cmbVchtype.SelectedIndex = 0
        txtSearchVchNo.Items.Clear()
        LOADCONVERTVOUCHERS("", "")
    End Sub

    Private Sub btnholdshow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnholdshow.CheckedChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseprintSettings.Click
        panelPrintSettings.Visible = False
    End Sub

    Private Sub cmbBillType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBillType.SelectedIndexChanged

    End Sub
End Class
