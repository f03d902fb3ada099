' Validates a counter collection, writes it to tblCashPaymentCounter, posts one voucher per cash,
' card or wallet amount, marks the chosen bills paid, then can print it and opens a new
' collection. In edit mode the earlier save is undone first: its bills are set unpaid and its
' collection row and vouchers are deleted, then everything is written again. txtVchNo.Tag carries
' the saved collection id, which the save sets and then reads in edit mode, and which the print
' button checks. PrintCollection is called after a save, from the print button, and for a test
' print.
Partial Public Class frmCashCounter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects the selected counter bills: writes the collection (tblCashPaymentCounter), posts
    ''' the cash, card and wallet amounts received against the counter customer ledger (100), marks
    ''' the bills paid, prints when set to, and opens a new collection.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim strInvIDs As String = "", strInvNos As String = ""
            ' GetInvidsandInvNos fills both strings by reference; the id list is later placed
            ' inside IN (...), so an empty list must stop the save here.
            GetInvidsandInvNos(strInvIDs, strInvNos)
            strInvIDs = ToIdList(strInvIDs)
            If strInvIDs = "" Then
                MsgBox("Please choose the bills to collect", MsgBoxStyle.Information)
                txtBillNo.Focus()
                Exit Sub
            End If
            If cboCostCentre.SelectedIndex < 0 Then
                MsgBox("Please select a CostCenter.", MsgBoxStyle.Information)
                cboCostCentre.Focus()
                Exit Sub
            End If
            ' The activity checked is an update in edit mode and a new entry otherwise; a refusal
            ' ends the save without changing anything.
            If Not CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key", False, "") Then Exit Sub
            ' CreditCal runs before the amount boxes are read, so the ledger checks and the saved
            ' values use the figures as they stand after it.
            CreditCal()
            If Val(txtCardAmount.Text) > 0 AndAlso cmbCardLedger.SelectedIndex < 0 Then
                MsgBox("Please select the card ledger", MsgBoxStyle.Information)
                cmbCardLedger.Focus()
                Exit Sub
            End If
            If Val(txtWalletAmount.Text) > 0 AndAlso cmbWalletsLedger.SelectedIndex < 0 Then
                MsgBox("Please select the wallet ledger", MsgBoxStyle.Information)
                cmbWalletsLedger.Focus()
                Exit Sub
            End If

            Dim cmd As New sqlControl
            Dim lngInvID As Long
            If MblnEditMode Then
                lngInvID = Val(txtVchNo.Tag)
                ' The bills of the collection as saved are set unpaid first; the ticked ones are
                ' marked paid again below.
                cmd.AddParam("@InvID", lngInvID)
                cmd.Open("SELECT InvIds FROM tblCashPaymentCounter WHERE InvId=@InvID")
                If Not cmd.eof Then
                    ' Quotes are stripped from the stored list before it is reused. The bills must
                    ' be unmarked before the row is deleted, because the delete removes the only
                    ' record of which bills were collected.
                    Dim strOldIDs As String = ToIdList(Replace(cmd("InvIds") & "", "'", ""))
                    If strOldIDs <> "" Then cmd.Execute("UPDATE tblSales SET blnCashpaid=0 WHERE InvID IN (" & strOldIDs & ")")
                End If
                cmd.AddParam("@InvID", lngInvID)
                cmd.Execute("DELETE FROM tblCashPaymentCounter WHERE InvId=@InvID")
                cmd.AddParam("@RefID", lngInvID)
                cmd.AddParam("@VchTypeID", mytrans.MVchTypeID)
                ' Removing the old vouchers by reference id and voucher type keeps the postings
                ' below from being doubled when a collection is saved again.
                cmd.Execute("DELETE FROM tblVoucher WHERE RefID=@RefID AND VchTypeID=@VchTypeID")
            Else
                lngInvID = GetMaxID("tblCashPaymentCounter", "InvId", "", "")
                txtVchNo.Text = lngInvID
            End If

            Dim dblCCID As Long = Val(cboCostCentre.ItemData(cboCostCentre.SelectedIndex))
            Dim lngStaffID As Long = IIf(cboSalesMan.SelectedIndex >= 0, Val(cboSalesMan.ItemData(cboSalesMan.SelectedIndex)), 0)
            cmd.AddParam("@InvID", lngInvID)
            cmd.AddParam("@InvNo", txtVchNo.Text)
            cmd.AddParam("@InvDate", dtpVchDate.Value.Date)
            cmd.AddParam("@InvIds", strInvIDs)
            ' Only the first 200 characters of the bill numbers are stored, while the full id list
            ' is kept.
            cmd.AddParam("@InvNos", Strings.Left(strInvNos, 200))
            cmd.AddParam("@SalesTotal", Val(txtSalesTotal.Text))
            cmd.AddParam("@ReturnTotal", Val(txtReturnTotal.Text))
            cmd.AddParam("@TotalAmount", Val(lblTotalAmount.Text))
            cmd.AddParam("@CCID", dblCCID)
            cmd.AddParam("@StaffID", lngStaffID)
            cmd.AddParam("@RefNo", txtrefNo.Text)
            cmd.AddParam("@CashAmount", Val(txtCashAmount.Text))
            cmd.AddParam("@CardAmount", Val(txtCardAmount.Text))
            cmd.AddParam("@CreditAmount", Val(txtbalance.Text))
            cmd.AddParam("@WalletAmount", Val(txtWalletAmount.Text))
            cmd.AddParam("@DiscountAmount", Val(txtDiscountAmount.Text))
            cmd.AddParam("@OtherPayments", Val(txtOtherPayment.Text))
            cmd.Execute("INSERT INTO tblCashPaymentCounter (InvId, InVNo, InVDate, InvIds, INvNos, SalesTotal, ReturnTotal, TotalAmount, CCID, StaffID, RefNo, CashAmount, CardAmount, CreditAmount, WalletAmount, DiscountAmount, OtherPayments) " &
                        "VALUES (@InvID, @InvNo, @InvDate, @InvIds, @InvNos, @SalesTotal, @ReturnTotal, @TotalAmount, @CCID, @StaffID, @RefNo, @CashAmount, @CardAmount, @CreditAmount, @WalletAmount, @DiscountAmount, @OtherPayments)")
            ' If the insert fails, the save stops before any voucher is posted or any bill is
            ' marked paid.
            If cmd.Exception <> "" Then Exit Sub
            txtVchNo.Tag = lngInvID

            ' Cash kept is what was handed over less the change returned (a negative balance).
            Dim dblCash As Double = Val(txtCashAmount.Text) + Math.Min(0, Val(txtbalance.Text))
            Dim strVchNo As String = txtVchNo.Text
            ' Each positive amount posts one voucher between its ledger (3 for cash, or the chosen
            ' card or wallet ledger) and ledger 100, referenced by the collection id. A zero
            ' amount posts nothing.
            If dblCash > 0 Then VoucherInsert(dblCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, Now, 3, 100, lngInvID, strVchNo, "", dblCash, 0, 0, lngStaffID, 0, 0, False, "Counter collection", "")
            If Val(txtCardAmount.Text) > 0 Then VoucherInsert(dblCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, Now, cmbCardLedger.ItemData(cmbCardLedger.SelectedIndex), 100, lngInvID, strVchNo, "", Val(txtCardAmount.Text), 0, 0, lngStaffID, 0, 0, False, "Counter collection", "")
            If Val(txtWalletAmount.Text) > 0 Then VoucherInsert(dblCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, Now, cmbWalletsLedger.ItemData(cmbWalletsLedger.SelectedIndex), 100, lngInvID, strVchNo, "", Val(txtWalletAmount.Text), 0, 0, lngStaffID, 0, 0, False, "Counter collection", "")
            cmd.Execute("UPDATE tblSales SET blnCashpaid=1 WHERE InvID IN (" & strInvIDs & ")")

            writeuserlog(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), strVchNo, "", "Counter collection " & strVchNo & " of bills " & strInvNos, mytrans.MVchTypeID, mytrans.MParentVchTypeID, strVchNo, lngInvID, MVchType)
            NotifyIcon(MVchType, "Collection " & strVchNo & " saved", 3000)
            If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then PrintCollection(False)
            ' LoadWindow starts a fresh collection, so the edit-mode flag must be read before this
            ' line, as it is for the log above.
            LoadWindow(False, 0, mytrans.MVchTypeID, mytrans.MParentVchTypeID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the saved collection with its bill list through the billing-printer layout of print
    ''' scheme 1: at once when set to, shown when preview is set (and always for a test print).
    ''' </summary>
    Private Sub PrintCollection(ByVal blnTestPrint As Boolean)
        Try
            ' Without a print scheme there is no layout id to pass to the designer.
            If cmbPrintScheme1.SelectedIndex < 0 Then MsgBox("Print Schemes not loaded", MsgBoxStyle.Critical) : Exit Sub
            FillPrintDetails(blnTestPrint)
            Dim wpPrint As New frmWindowsPrintDesigner
            wpPrint.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
            wpPrint.Show()
            ' A test print is never sent to the printer, only shown.
            If mytrans.BLNPRINTIMMEDIATELY And Not blnTestPrint Then wpPrint.btnprint_Click(Me, EventArgs.Empty)
            ' With neither print flag set, a call from the print button opens the designer and
            ' closes it again without printing.
            If mytrans.BLNSHOWPREVIEW Or blnTestPrint Then
                wpPrint.Focus()
                wpPrint.BringToFront()
            Else
                wpPrint.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The tag stays 0 or empty until a collection is saved, so an unsaved form cannot be
        ' printed.
        If Val(txtVchNo.Tag) <= 0 Then MsgBox("Please save the collection to print", MsgBoxStyle.Information) : Exit Sub
        PrintCollection(False)
    End Sub

    Private Sub btnTestPrint1_Click(sender As Object, e As EventArgs) Handles btnTestPrint1.Click
        ' A test print needs no saved collection; FillPrintDetails is given True for it.
        PrintCollection(True)
    End Sub
End Class
