' Drives the party search box on the inward transaction form. Enter looks up a party from the
' typed text, F12 opens the ledger subwindow filtered for this voucher, and F4 opens the Customer
' window for the party already chosen. The chosen party's id is read from txtMobileNo.Tag, which
' the F4 branch relies on. Clearing the box blanks the GST and mobile fields.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    Public Sub txtpartySearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtpartySearch.KeyDown
        Dim PartyType As String
        Try
            If e.KeyCode = Keys.Enter Then
                ' Suppressing the key press keeps the Enter from reaching the textbox itself.
                e.SuppressKeyPress = True
                ' Focus moves to txtSearch whether or not FillParty reports a match.
                If FillParty(txtpartySearch.Text.ToString, "") = True Then
                    txtSearch.Focus()
                Else
                    txtSearch.Focus()
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                With frmsubWindowLedger
                    .txtSearch.Text = ""
                    .MdiParent = frmMDIParent
                    Dim Ledgerid As Integer = Val(txtMobileNo.Tag)
                    ' The subwindow is handed this textbox and form before Show so it knows where
                    ' to return the picked party.
                    .CONTROLPASSED = txtpartySearch
                    .formpassedinward = Me
                    ' With cost centres enabled, the id comes from the selected combo item;
                    ' otherwise "0" is passed.
                    If DCSApp.BlnCostCentre Then
                        .PassedCCID = CStr(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
                    Else
                        .PassedCCID = CStr(0)
                    End If
                End With
                frmsubWindowLedger.Show()
                ' Purchase, receipt challan, wholesale invoice and interstate receipt vouchers
                ' list customers; notes, rejections and stock transfer in list suppliers.
                Select Case MParentVchTypeID.ToString

                    Case enuVchtype.Purchase, enuVchtype.Receipt_Challan, enuVchtype.WholeSaleInvoice, enuVchtype.InterState_RECEIPT_CH
                        PartyType = "CUSTOMER"
                    Case enuVchtype.Credit_Note, enuVchtype.Debit_Note, enuVchtype.Rejection_In, enuVchtype.Rejection_Out, enuVchtype.Stock_Transfer_In
                        PartyType = "SUPPLIER"

                End Select
                Dim PartyTypeIds As String
                ' The ledger list is limited to the transaction's debit group ids.
                PartyTypeIds = mytrans.DebitGroupIDs
                frmsubWindowLedger.SetFormType("", PartyType, 0, PartyTypeIds)
                frmsubWindowLedger.Focus()
                frmsubWindowLedger.txtSearch.Focus()

            ElseIf e.KeyCode = Keys.F3 Then

            ElseIf e.KeyCode = Keys.F4 And Val(txtMobileNo.Tag) > 0 Then
                Try
                    ' Reached only when txtMobileNo.Tag holds a positive id. A False result shows
                    ' a message, and exceptions from LoadForm are ignored.
                    If LoadForm("Customer", True, Val(txtMobileNo.Tag), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "") = False Then _
                        MsgBox("Could Not open window")
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtpartySearch_LostFocus(sender As Object, e As EventArgs) Handles txtpartySearch.LostFocus
        textboxlostfocus(txtpartySearch)
    End Sub

    Private Sub txtpartySearch_MouseHover(sender As Object, e As EventArgs) Handles txtpartySearch.MouseHover
        ToolTip1.SetToolTip(txtpartySearch, "Search on PartyCode, MobileNo, Tax RegnNo Press Down arrow To load party , Click F12 To search party Using Subwindow")
    End Sub

    Private Sub txtpartySearch_TextChanged(sender As Object, e As EventArgs) Handles txtpartySearch.TextChanged
        Try
            ' Only an empty box clears the GST and mobile fields; partial edits leave them.
            If txtpartySearch.Text.Length = 0 Then
                txtGSTNo.Text = ""
                txtMobileNo.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)

        Close()

    End Sub


End Class
