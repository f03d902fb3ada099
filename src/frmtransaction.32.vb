' Saves the invoice on this transaction form to the database, runs the steps that follow a save,
' and returns True when the save went through. SaveToDatabase first checks permissions and the
' hold or cancel mode. It may then open the customer points, gift voucher and cash desk dialogs.
' Next, normally inside one sqlControl transaction, it writes the master row (an insert that
' retries on a key clash, or an update), then the item rows with their stock calls, the edit-mode
' clean-up and the cash desk row. After the commit it posts accounts and runs an integrity check
' that can delete and re-save the invoice, then marks converted source vouchers and prints. Steps
' share state through form fields such as Hold, IntHold, mytrans, rs, mConvertionTYpe and
' txtVchNo.Tag, which carries the invoice ID from step to step.
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller sets the form field Hold before calling. "NoSave" stops at once, "Hold" stores a
    ''' held bill with no stock effect, and "Cancel" marks the bill cancelled. BlockMessages True
    ''' skips gift voucher redemption and printing at the end. The result is False on a permission
    ''' refusal, an aborted dialog or a database error, and most database errors roll back first
    ''' when a transaction was begun here.
    ''' </summary>
    Private Async Function SaveToDatabase(Optional BlockMessages As Boolean = False) As Task(Of Boolean)
        ' A= update/insert/delete in voucher
        'B = update/insert/delete in salesStock/ PurchaseStock
        'D- update tables like tblTransactions -Accounts- all
        'E Print
        Try
            ' With Hold set to "NoSave" the method returns False before any permission check,
            ' dialog or database work.
            If Hold = "NoSave" Then Return False

            ' A held bill being saved is checked as a new entry. Otherwise the check runs only
            ' when the password form's status label reads 0, and edit mode chooses between the
            ' update and new-entry activities. The permission key is the voucher type ID followed
            ' by "Key", so type 7 gives "7Key".
            If BlnHeldBillForSave = False Then
                ' The parent voucher type is put on DCSApp before the permission lookup runs.
                DCSApp.SalePvchtype = MParentVchTypeID
                If frmpasswordSales.lblPwdStatus.Text = 0 Then
                    If CheckUserPermission(IIf(mytrans.BlnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key", False, "") = False Then
                        Return False
                    End If
                End If
            Else
                If CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key", False, "") = False Then
                    Return False
                End If
            End If
        Catch ex As Exception
            ' An exception raised in the permission block is only shown; execution goes on to the
            ' save below rather than returning.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' The progress form is created here but shown only after the master row is written; most
        ' early returns close it.
        Dim frmPrgs As New frmProgress

        If Hold = "NoSave" Then Return False
        Dim intLoopIndex As Integer

        Try
            ' The cash desk settings are reloaded from the application settings on every call,
            ' before the cash desk decisions below read DCSApp.
            DCSApp.CashDeskSettings = AppSettingsManage("CASHDESKSETTINGS", False, "")
            rs = New sqlControl
            Dim blnUpdateStock As Integer = 1
            Dim IntQtyIn As Integer
            ' The stock direction is chosen by parent voucher type. IntQtyIn goes into each item
            ' row's blnQtyIN, and blnUpdateStock into the master's BlnStockInsert. Types 1, 5, 4
            ' and 44 give 0 with stock update, types 2, 6, 3 and 1005 give 1, type 16 gives -1,
            ' and any other type gives 0 with no stock update. Hold, cancel and notes conversion
            ' can still force blnUpdateStock to 0 further down.
            Select Case mytrans.MParentVchTypeID
                Case 1, 5, 4, 44
                    Dim blnCashDesk As Boolean = mytrans.BLNCASHDESK
                    IntQtyIn = 0
                    blnUpdateStock = 1
                Case 2, 6, 3, 1005
                    IntQtyIn = 1
                    blnUpdateStock = 1
                Case 16
                    IntQtyIn = -1
                    blnUpdateStock = 1
                Case Else
                    IntQtyIn = 0
                    blnUpdateStock = 0
            End Select

            Dim ConvertedVchNo As String = ""
            ' These are declared as String but given 0, so they hold "0" until a source voucher is
            ' picked; Val() turns them back into numbers when they are written.
            Dim ConvertedVchID As String = 0
            Dim ConvertedParentVchTypeID As String = 0

            ' mConvertionTYpe is a form field read after the commit to decide which source
            ' vouchers to mark as converted, so it is cleared at the start of every save.
            mConvertionTYpe = ""
            ' A conversion is recorded only when the selected-IDs label holds something other than
            ' commas and a voucher type is chosen in the combo. For example, a label of ",,"
            ' counts as empty. The label text becomes ConvertedVchNo and is later placed inside an
            ' SQL IN list.
            If lblSelectedVChIDS.Text.Replace(",", "") <> "" And cmbVchtype.SelectedIndex >= 0 Then
                ConvertedVchNo = lblSelectedVChIDS.Text
                ' Notes, quotation and order mode each set their own conversion type and source
                ' parent type. Notes conversion also writes BlnStockInsert as 0 for this invoice.
                If btnNotesProcessing.Checked = True Then
                    ConvertedParentVchTypeID = cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)
                    mConvertionTYpe = "NOTES"
                    blnUpdateStock = 0
                ElseIf btnQuotation.Checked = True Then
                    ConvertedParentVchTypeID = cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)
                    mConvertionTYpe = "QUOTATION"
                Else
                    If btnOrder.Checked = True Then
                        ConvertedParentVchTypeID = cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)
                        mConvertionTYpe = "ORDER"
                    End If
                End If
                ' The selected combo item's numeric data becomes ConvertedVchID, even when none of
                ' the three mode buttons is checked.
                ConvertedVchID = cmbVchtype.ItemData(cmbVchtype.SelectedIndex)

            End If
            ' Ledger IDs 100 and 101 are swapped by parent type. For types 1 and 3 a party tag of
            ' 101 becomes 100; for types 2 and 4 a tag of 100 becomes 101. Any other tag is left
            ' unchanged. LedgerID is read only after the swap, so it carries the adjusted value.
            Select Case mytrans.MParentVchTypeID
                Case 1, 3
                    If Val(txtpartyName.Tag) = 101 Then txtpartyName.Tag = 100
                Case 2, 4
                    If Val(txtpartyName.Tag) = 100 Then txtpartyName.Tag = 101
            End Select
            Dim LedgerID As Integer = Val(txtpartyName.Tag)
            Dim cancelled As Integer = 0

            ' IntHold is a form field, not a local. A held bill gets IntHold 1, no stock update
            ' and the BLNHOLDBILL flag; any other mode resets IntHold to 0 for this save.
            If Hold = "Hold" Then
                IntHold = 1
                blnUpdateStock = 0
                mytrans.BLNHOLDBILL = True
            Else
                IntHold = 0
            End If

            ' Cancel sets the local cancelled flag and turns off the stock update. Because most
            ' later branches test cancelled = 0, a cancelled bill skips points, gift vouchers,
            ' accounts posting and printing.
            If Hold = "Cancel" Then
                cancelled = 1
                blnUpdateStock = 0
                mytrans.BLNCANCELBILL = True
            End If

            ' Only a new invoice can be placed on hold. Holding an invoice opened in edit mode is
            ' refused, unless that invoice is itself a held bill being saved.
            If IntHold = 1 And BlnHeldBillForSave = False And mytrans.BlnEditMode = True Then
                MsgBox("We can't HOLD Saved Invoices, only New Invoices can be placed On HOLD for processing it later.", MsgBoxStyle.Information)
                frmPrgs.Close()
                frmExplorer.Cursor = Cursors.Default
                Me.Cursor = Cursors.Default
                Return False
            End If
            ' Exceptions are shown automatically until the save loop, which turns this off for its
            ' statements.
            rs.ShowExceptionAutomatically = True
            ' These flags record whether the points, gift voucher and cash desk steps succeeded.
            ' They are acted on only after the master and item rows are written.
            Dim blnRedeemedCustomerPoints As Boolean = False

            Dim blnGiftVoucherSaved As Boolean = False
            Dim blnCashDeskSave As Boolean = False
            ' A default settlement object is created up front because both the master insert and
            ' the master update read PointsToSettle from it, whether or not a dialog ran.
            Dim objCustomerPointsSettle As New clsCustomerPointSettlement
            ' Offers and gift vouchers apply only to parties whose ledger ID is above 101, and
            ' only when no gift voucher number is entered on the bill.
            If Val(txtpartyName.Tag) > 101 And txtGiftVoucherNo.Text.Trim = "" Then
                If DCSApp.blnCustomerOffers = True Then
                    If mytrans.BLNAPPLYOFFER = True Then
                        ' Points settlement is offered only for parent type 1 bills that are
                        ' neither held nor cancelled, and only when the points label's tag is
                        ' "SETTLENOW".
                        If mytrans.MParentVchTypeID = 1 And IntHold = 0 And cancelled = 0 Then
                            If lblCustomerPoints.Tag.ToString = "SETTLENOW" Then
                                ' The amount passed is the balance plus the cash discount. For
                                ' example, a balance of 950 with a cash discount of 50 passes
                                ' 1000.
                                objCustomerPointsSettle = New clsCustomerPointSettlement(
                                            Val(LedgerID),
                                            Val(txtVchNo.Tag),
                                            mytrans.MVchTypeID,
                                            Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)),
                                            dtpVchDate.Text,
                                            Val(lblBalance.Text) + Val(txtCashDiscount.Text))
                                objCustomerPointsSettle.MaxRedeemablePoints = MyOfferDetails.MaxRedeemablePoints
                                objCustomerPointsSettle.RedeemedPoints = MyOfferDetails.RedeemedPoints
                                ' The cash discount handed to the settlement comes from the cash
                                ' discount box's Tag, not from its text.
                                objCustomerPointsSettle.CashDiscount = Val(txtCashDiscount.Tag)
                                frmcustomerpointsSettling.Loadwindow(objCustomerPointsSettle)
                                Dim dr As DialogResult = frmcustomerpointsSettling.ShowDialog(Me)
                                ' Only an OK result marks the points as redeemed. The cash
                                ' discount that comes out of the settlement is applied after the
                                ' item rows are written.
                                If dr = Windows.Forms.DialogResult.OK Then
                                    blnRedeemedCustomerPoints = True
                                End If
                            End If
                        End If
                    End If
                End If
                ' For parent type 1 bills that are not held or cancelled and that pass
                ' checkgiftVoucherapplicable, a new settlement object is built from the offer
                ' details. It replaces the object used by the points step. Only an OK result marks
                ' it for saving, and SaveGiftVoucher writes it later inside the same transaction.
                If mytrans.BLNAPPLYGIFTVOUCHER = True Then
                    If mytrans.MParentVchTypeID = 1 And IntHold = 0 And cancelled = 0 Then
                        If checkgiftVoucherapplicable() Then
                            objCustomerPointsSettle = New clsCustomerPointSettlement(
                                            Val(txtVchNo.Tag), dtpVchDate.Value,
                                            MyOfferDetails.GiftVchAmt, MyOfferDetails.OfferStartDate, MyOfferDetails.OfferEndDate, MyOfferDetails.OfferGiftID, MyOfferDetails.GiftDescription, MyOfferDetails.OfferID,
                                            mytrans.MVchTypeID,
                                            Val(txtpartyName.Tag),
                                            MyOfferDetails.OfferStartDaysFromInvdate, MyOfferDetails.OfferEndDaysFromInvdate, txtMobileNo.Text,
                                            Val(lblBalance.Text), MyOfferDetails.GiftWhenBillAmtGreater, MyOfferDetails.GiftVoucherName)
                            frmcustomerpointsSettling.LoadwindowforGiftVoucher(objCustomerPointsSettle)
                            Dim dr As DialogResult = frmcustomerpointsSettling.ShowDialog(Me)
                            If dr = Windows.Forms.DialogResult.OK Then
                                blnGiftVoucherSaved = True
                            End If
                        End If
                    End If
                End If
            End If
            ' A held bill paid in MIXED mode turns on the voucher's cash desk flag. The held bill
            ' itself writes no cash desk row, because that section runs only when IntHold is 0.
            If IntHold = 1 And cmbMOP.Text.ToUpper = "MIXED" And mytrans.BLNImportOnly = False Then
                mytrans.BLNCASHDESK = True
            End If

            Dim obCashDesk As clsCashDesk
            ' Held bills skip the cash desk dialog and count as cash-desk-saved.
            If IntHold = 1 Then
                blnCashDeskSave = True
            Else

                If (mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 3 And IntHold = 0 And cancelled = 0 And BlockMessages = False And mytrans.BLNCASHDESK = True) Then
                    frmPrgs.lblStatus.Text = "Cash Desk Opened. Waiting for user input. "

                    ' The cash desk dialog opens only for vouchers that use the cash desk or MIXED
                    ' payment and are not import-only, and only for CASH, CARD or MIXED payment.
                    ' Other payment modes continue without it and still count as saved.
                    If (mytrans.BLNCASHDESK = True Or cmbMOP.Text.ToUpper = "MIXED") And mytrans.BLNImportOnly = False Then
                        Dim dr As DialogResult
                        If cmbMOP.Text.ToUpper = "CASH" Or cmbMOP.Text.ToUpper = "CARD" Or cmbMOP.Text.ToUpper = "MIXED" Then
                            ' obCashDesk keeps the SQL the dialog builds. Its strUpdateSql and
                            ' strInsertSql are run after the item rows, once their placeholders
                            ' are replaced.
                            obCashDesk = New clsCashDesk(mytrans.MVchTypeID, mytrans.BlnEditMode, Val(txtVchNo.Tag), cmbMOP.Text, txtpartyName.Text.ToString, Val(txtpartyName.Tag), "KeyBoard", Val(lblBalance.Text), txtMobileNo.Text, mytrans.MParentVchTypeID, mytrans.defcardledgerid)

                            frmcashDesk.Loadwindow(obCashDesk, mytrans.LED8_BlnPoleDisplayEnabled, mytrans.LED8_Port, mytrans.LED8_BitPerSecond)
                            dr = frmcashDesk.ShowDialog(Me)
                            ' Aborting the cash desk cancels the save. No transaction has begun at
                            ' this point, so there is nothing to roll back.
                            If dr = Windows.Forms.DialogResult.Abort Then
                                frmPrgs.Close()
                                frmExplorer.Cursor = Cursors.Default
                                Me.Cursor = Cursors.Default
                                Return False
                            Else
                                blnCashDeskSave = True

                            End If
                        Else
                            blnCashDeskSave = True
                        End If
                    Else
                        blnCashDeskSave = True
                    End If
                End If
            End If

            ' These counters and IDs are reset at the top of every pass, so a retried pass starts
            ' from zero.
            Dim intTotalRecordCount As Int64 = 0
            Dim PrevMasterMaxId As Int64 = 0, MasterMaxID As Int64 = 0
            Dim CashDeskMaxID As Int64 = 0
            Dim intRecCOunt As Int64 = 0
            ' The loop exists to retry the master insert. A primary key clash restarts it with a
            ' new ID; every other path leaves through Exit While or Return.
            While True
                MasterMaxID = 0
                PrevMasterMaxId = 0
                CashDeskMaxID = 0
                intTotalRecordCount = 0
                intRecCOunt = 0
                ' Automatic display is turned off so that a key clash can be read from
                ' rs.Exception and retried without the user seeing an error.
                rs.ShowExceptionAutomatically = False       'this is to check that input is not shown as error to avoid confusion to User
                ' A transaction is begun here only when mblnNoStartTrans is False. The same flag
                ' decides whether the commit near the end runs.
                If mblnNoStartTrans = False Then rs.BeginTrans = True

                If mytrans.BlnEditMode = True Then
                    MasterMaxID = (PrevMasterMaxId = Val(txtVchNo.Text))
                    If MasterMaxID = 0 Then
                        MasterMaxID = GetMaxID(StrMastertableName, "InvID", "", "")
                    End If
                    ' In edit mode the master ID ends up as txtVchNo.Tag, the ID of the invoice
                    ' loaded for editing, so the statements below rewrite that invoice.
                    MasterMaxID = txtVchNo.Tag
                Else
                    ' A new invoice takes the next InvID from GetMaxID, stores it in txtVchNo.Tag,
                    ' and lets fillVchNo produce the visible number. On a retry this runs again
                    ' and picks up a new ID.
                    MasterMaxID = GetMaxID(StrMastertableName, "InvID", "", "")
                    txtVchNo.Tag = MasterMaxID
                    fillVchNo()

                    PrevMasterMaxId = Val(txtVchNo.Text)
                End If
                ' From here on, txtVchNo.Tag and MasterMaxID hold the same ID, and later
                ' statements use either one.
                txtVchNo.Tag = MasterMaxID

                ' If the ID is still zero, the invoice is switched to a new one with a fresh ID
                ' and number, and the event is written to the error log.
                If MasterMaxID = 0 Then
                    MasterMaxID = GetMaxID(StrMastertableName, "InvID", "", "")
                    txtVchNo.Tag = MasterMaxID
                    fillVchNo()
                    PrevMasterMaxId = Val(txtVchNo.Text)
                    mytrans.BlnEditMode = False
                    rs.WriteErrorLogText("Error Came Zero InvID", "Error Came Zero InvID")
                End If
                ' A held bill being finalised still has number 0, because it was stored with "?".
                ' It gets a real number here unless it is being held again.
                If BlnHeldBillForSave = True And Val(txtVchNo.Text) = 0 And Hold.ToUpper <> "HOLD".ToUpper Then
                    txtVchNo.Tag = MasterMaxID
                    fillVchNo()
                    PrevMasterMaxId = Val(txtVchNo.Text)
                    Application.DoEvents()

                End If
                ' Unregistered copies are limited by invoice ID. Above 150 the transaction is
                ' rolled back and the save refused; from 101 to 150 a warning notification is
                ' shown. For example, ID 120 warns and ID 151 stops.
                If DCSApp.BlnRegistered = False Then
                    If MasterMaxID > 150 Then
                        MsgBox("Trial Period Expired. Kindly Register your application.", MsgBoxStyle.Critical)
                        If rs.BeginTrans = True Then rs.RollbackTrans = True
                        Return False
                    ElseIf MasterMaxID > 100 Then
                        NotifyIcon("Registration Warning", "Your trial period is about to expire. Please purchase your CD key and register. Call 555-0100", 5000)
                    End If
                End If
                ' Editing first deletes the voucher rows that refer to this invoice and its extra
                ' costs. After the commit, InsertDeleteExtraCosts runs again with False as its
                ' first argument.
                If (mytrans.BlnEditMode = True) Then
                    rs.Execute("Delete from tblvoucher where refid=" & MasterMaxID & " and vchtypeID=" & mytrans.MVchTypeID)
                    If rs.Exception <> "" Then
                        MsgBox(rs.Exception, MsgBoxStyle.Information)
                        If rs.BeginTrans = True Then rs.RollbackTrans = True
                        frmPrgs.Close()
                        frmExplorer.Cursor = Cursors.Default
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    InsertDeleteExtraCosts(True, MasterMaxID, False)
                End If

                ' When tracking is on, parent type 5 uses the prefix plus the number as its
                ' reference number.
                If (mytrans.BlnEnableTracking = True) And (mytrans.MParentVchTypeID = 5) Then
                    txtRefNo.Text = txtvchnoPrefix.Text + txtVchNo.Text
                End If

                ' A held bill is stored with no prefix and with "?" as its number and reference.
                ' Val("?") is 0, so its AutoNum, sortNUmber and AutoNumRefNo are saved as 0.
                If IntHold = 1 Then
                    txtvchnoPrefix.Text = ""
                    txtVchNo.Text = "?"
                    txtRefNo.Text = "?"
                End If
                ' An unselected bill type falls back to the first entry before its text is written
                ' into the master row.
                If cmbBillType.SelectedIndex < 0 Then cmbBillType.SelectedIndex = 0
                If mytrans.BlnEditMode = False Then
                    Try
                        ' With AUTO e-invoice upload, a voucher type that has e-invoicing turned
                        ' off only gets a reminder; the save continues.
                        If DCSApp.einvoiceuploadtype = "AUTO" Then
                            If mytrans.BlnEnableEInvoice = False Then MessageBox.Show("Please Enable Einvoice In Vouchertype")
                        End If
                        ' The automatic upload runs only for parties with a GST number, and before
                        ' the master statement is built. The statement therefore reads whatever
                        ' txtEInvoiceIRN and einvoiceSignedJSON hold after this call.
                        If mytrans.BlnEnableEInvoice = True And txtGSTNo.Text <> "" Then
                            If DCSApp.einvoiceuploadtype = "AUTO" Then
                                btneinvoice_Click(btnSave, EventArgs.Empty)
                            End If
                        End If

                        Dim StrCommand As String = ""
                        StrCommand = "insert into " & StrMastertableName & "(InvId,LedgerId,VsInvDate,VsEffectiveDate,Prefix,AutoNum, Party,PartyAddress,PARTYGSTIN,StateID,BillType,PriceListID," _
                                                                          & "CCID,AGENTID,InvNo,InvDate,BillTime,MOP,taxmodeID,SalesManID,GrossAmt,ItemDiscountTotal,TaxAmt,Taxable,NonTaxable," _
                                                                          & "CGSTTotal,SGSTTotal,IGSTTotal,NetAmount,OtherExpense,UserNarration,DiscPer,Discount,CashDiscount,RoundOFF,vchtypeID,sortNUmber,blnHold,EffectiveDate,StockEffectiveDate," _
                                                                          & "RefNo,BillAmt,cancelled,userID,GStType,PartyCode,MobileNo,email,DestCCID," _
                                                                          & "AgentCommMode,AgentCommAmount,AgentLID,BlnStockInsert," _
                                                                                & "DeliveryNoteDetails,OrderDetails," _
                                                                                & "ConvertedVchNo, ConvertedVchTypeID,ConvertedParentVchTypeID,CustomerpointsSettled,SystemName,LastUpdateDate,LastUpdateTime," _
                                      & "DeliveryDetails, DespatchDetails, TermsOfDelivery,FloodCessTot,CounterID,ExtraCharges,GiftVoucherNo,GiftVoucherAmount,CessAmountTot,QtyCompCessAmount,EInvoiceIRN,AckNo,AckDt,Irn," _
                                      & "SignedInvoice,SignedQRCode,Status,EwbNo,EwbDt,EwbValidTill,Remarks,AutoNumRefNo) " _
                          & " values(" & MasterMaxID & "," & LedgerID & ",'" & getVsDate & "','" & getVsEfDate & "','" & Trim(txtvchnoPrefix.Text) & "'," & Val(txtVchNo.Text.ToString) & ",'" & Replace(txtpartyName.Text.ToString, "'", "''") & "','" & Replace(txtpartyAddress.Text.ToString, "'", "''") & "','" & Replace(txtGSTNo.Text.ToString, "'", "''") & "'," & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & " ,'" & cmbBillType.Text & "'," & cmbPriceList.ItemData(cmbPriceList.SelectedIndex) & " ," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "," & cmbagent.ItemData(cmbagent.SelectedIndex) & " ,'" _
                          & Replace(txtvchnoPrefix.Text.ToString + txtVchNo.Text.ToString, "'", "''") & "' ,'" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpVchTime.Value, "HH:mm:ss") & "' ,'" & cmbMOP.Text & "'," & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) & "," & cmbStaff.ItemData(cmbStaff.SelectedIndex) & "," & Val(dgv.GetValue(4).ToString) & "," & Val(dgv.GetValue(9).ToString) & "," & Val(dgv.GetValue(12).ToString) & "," & Val(dgv.GetValue(10).ToString) & "," & Val(dgv.GetValue(11).ToString) & "," & Val(dgv.GetValue(13).ToString) & "," & Val(dgv.GetValue(14).ToString) & "," & Val(dgv.GetValue(15).ToString) & "," & Val(dgv.GetValue(20).ToString) & "," & Val(txtOtherExpense.Text) & ",'" & Replace(txtNarration.Text.ToString, "'", "''") & "'," & Val(txtDiscper.Text) & "," & Val(txtDiscAmount.Text.ToString) & "," & Val(txtCashDiscount.Text.ToString) & "," & Val(txtRoundOff.Text.ToString) & "," & Val(mytrans.MVchTypeID) & "," & Val(txtVchNo.Text) & "," & IntHold & ",'" & Format(DtpEffectiveDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "','" & Replace(txtRefNo.Text.ToString, "'", "''") & "'," & Val(lblBalance.Text) & ",0," & DCSApp.strUserID & ",'" & dgv.GetValue(21).ToString & "','" & txtpartySearch.Text.Replace("'", "''") & "','" & txtMobileNo.Text.Replace("'", "''") & "','" & txtEmail.Text.Replace("'", "''") & "'," & cboDestCostCentre.ItemData(cboDestCostCentre.SelectedIndex) & ",'" & dgv.GetValue(cNetAmount).ToString & "'," & Val(dgv.GetValue(2).ToString) & "," & Val(cmbagent.Tag) & "," & blnUpdateStock & ",'" & txtDeliveryNoteDetails.Text.Replace(" ", "") & "','" & txtOrderDetails.Text.Replace(" ", "") & "','" & ConvertedVchNo & "'," & Val(ConvertedVchID) & "," & Val(ConvertedParentVchTypeID) & "," & Val(objCustomerPointsSettle.PointsToSettle) & ",'" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "','" & txtDeliveryDetail.Text.Replace("'", "''") & "','" & txtDespatchDetail.Text.Replace("'", "''") & "','" & txtTermsofDelivery.Text.Replace("'", "''") & "'," & Val(dgv.GetValue(19).ToString) & "," & DCSApp.CounterID & "," & Val(btnLandingCost.Tag.ToString) & ",'" & txtGiftVoucherNo.Text.Replace("'", "''") & "'," & Val(txtGvDiscount.Text) & "," & Val(dgv.GetValue(17).ToString) & "," & Val(dgv.GetValue(18).ToString) & ",'" & Replace(txtEInvoiceIRN.Text, "'", "''") & "','" & einvoiceSignedJSON.AckNo & "','" & einvoiceSignedJSON.AckDt & "','" & einvoiceSignedJSON.Irn & "','" & einvoiceSignedJSON.SignedInvoice & "','" & einvoiceSignedJSON.SignedQRCode & "','" & einvoiceSignedJSON.Status & "','" & einvoiceSignedJSON.EwbNo & "','" & einvoiceSignedJSON.EwbDt & "','" & einvoiceSignedJSON.EwbValidTill & "','" & einvoiceSignedJSON.Remarks & "'," & Val(txtRefNo.Text) & ")"


                        ' Inserts the master row. Totals come from the summary grid dgv by index:
                        ' 4 is gross, 9 item discount, 12 tax, 10 taxable, 11 non-taxable, 13, 14
                        ' and 15 CGST, SGST and IGST, 20 net, 17, 18 and 19 the cess totals, 21
                        ' the GST type and 2 the agent commission. Text fields double their single
                        ' quotes, dates use dd/MMM/yyyy, and BlnStockInsert carries
                        ' blnUpdateStock.
                        rs.Execute("insert into " & StrMastertableName & "(InvId,LedgerId,VsInvDate,VsEffectiveDate,Prefix,AutoNum, Party,PartyAddress,PARTYGSTIN,StateID,BillType,PriceListID," _
                                                                          & "CCID,AGENTID,InvNo,InvDate,BillTime,MOP,taxmodeID,SalesManID,GrossAmt,ItemDiscountTotal,TaxAmt,Taxable,NonTaxable," _
                                                                          & "CGSTTotal,SGSTTotal,IGSTTotal,NetAmount,OtherExpense,UserNarration,DiscPer,Discount,CashDiscount,RoundOFF,vchtypeID,sortNUmber,blnHold,EffectiveDate,StockEffectiveDate," _
                                                                          & "RefNo,BillAmt,cancelled,userID,GStType,PartyCode,MobileNo,email,DestCCID," _
                                                                          & "AgentCommMode,AgentCommAmount,AgentLID,BlnStockInsert," _
                                                                                & "DeliveryNoteDetails,OrderDetails," _
                                                                                & "ConvertedVchNo, ConvertedVchTypeID,ConvertedParentVchTypeID,CustomerpointsSettled,SystemName,LastUpdateDate,LastUpdateTime," _
                                      & "DeliveryDetails, DespatchDetails, TermsOfDelivery,FloodCessTot,CounterID,ExtraCharges,GiftVoucherNo,GiftVoucherAmount,CessAmountTot,QtyCompCessAmount,EInvoiceIRN,AckNo,AckDt,Irn," _
                                      & "SignedInvoice,SignedQRCode,Status,EwbNo,EwbDt,EwbValidTill,Remarks,AutoNumRefNo) " _
                          & " values(" & MasterMaxID & "," & LedgerID & ",'" & getVsDate & "','" & getVsEfDate & "','" & Trim(txtvchnoPrefix.Text) & "'," & Val(txtVchNo.Text.ToString) & ",'" & Replace(txtpartyName.Text.ToString, "'", "''") & "','" & Replace(txtpartyAddress.Text.ToString, "'", "''") & "','" & Replace(txtGSTNo.Text.ToString, "'", "''") & "'," & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & " ,'" & cmbBillType.Text & "'," & cmbPriceList.ItemData(cmbPriceList.SelectedIndex) & " ," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "," & cmbagent.ItemData(cmbagent.SelectedIndex) & " ,'" _
                          & Replace(txtvchnoPrefix.Text.ToString + txtVchNo.Text.ToString, "'", "''") & "' ,'" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpVchTime.Value, "HH:mm:ss") & "' ,'" & cmbMOP.Text & "'," & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) & "," & cmbStaff.ItemData(cmbStaff.SelectedIndex) & "," & Val(dgv.GetValue(4).ToString) & "," & Val(dgv.GetValue(9).ToString) & "," & Val(dgv.GetValue(12).ToString) & "," & Val(dgv.GetValue(10).ToString) & "," & Val(dgv.GetValue(11).ToString) & "," & Val(dgv.GetValue(13).ToString) & "," & Val(dgv.GetValue(14).ToString) & "," & Val(dgv.GetValue(15).ToString) & "," & Val(dgv.GetValue(20).ToString) & "," & Val(txtOtherExpense.Text) & ",'" & Replace(txtNarration.Text.ToString, "'", "''") & "'," & Val(txtDiscper.Text) & "," & Val(txtDiscAmount.Text.ToString) & "," & Val(txtCashDiscount.Text.ToString) & "," & Val(txtRoundOff.Text.ToString) & "," & Val(mytrans.MVchTypeID) & "," & Val(txtVchNo.Text) & "," & IntHold & ",'" & Format(DtpEffectiveDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "','" & Replace(txtRefNo.Text.ToString, "'", "''") & "'," & Val(lblBalance.Text) & ",0," & DCSApp.strUserID & ",'" & dgv.GetValue(21).ToString & "','" & txtpartySearch.Text.Replace("'", "''") & "','" & txtMobileNo.Text.Replace("'", "''") & "','" & txtEmail.Text.Replace("'", "''") & "'," & cboDestCostCentre.ItemData(cboDestCostCentre.SelectedIndex) & ",'" & dgv.GetValue(cNetAmount).ToString & "'," & Val(dgv.GetValue(2).ToString) & "," & Val(cmbagent.Tag) & "," & blnUpdateStock & ",'" & txtDeliveryNoteDetails.Text.Replace(" ", "") & "','" & txtOrderDetails.Text.Replace(" ", "") & "','" & ConvertedVchNo & "'," & Val(ConvertedVchID) & "," & Val(ConvertedParentVchTypeID) & "," & Val(objCustomerPointsSettle.PointsToSettle) & ",'" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "','" & txtDeliveryDetail.Text.Replace("'", "''") & "','" & txtDespatchDetail.Text.Replace("'", "''") & "','" & txtTermsofDelivery.Text.Replace("'", "''") & "'," & Val(dgv.GetValue(19).ToString) & "," & DCSApp.CounterID & "," & Val(btnLandingCost.Tag.ToString) & ",'" & txtGiftVoucherNo.Text.Replace("'", "''") & "'," & Val(txtGvDiscount.Text) & "," & Val(dgv.GetValue(17).ToString) & "," & Val(dgv.GetValue(18).ToString) & ",'" & Replace(txtEInvoiceIRN.Text, "'", "''") & "','" & einvoiceSignedJSON.AckNo & "','" & einvoiceSignedJSON.AckDt & "','" & einvoiceSignedJSON.Irn & "','" & einvoiceSignedJSON.SignedInvoice & "','" & einvoiceSignedJSON.SignedQRCode & "','" & einvoiceSignedJSON.Status & "','" & einvoiceSignedJSON.EwbNo & "','" & einvoiceSignedJSON.EwbDt & "','" & einvoiceSignedJSON.EwbValidTill & "','" & einvoiceSignedJSON.Remarks & "'," & Val(txtRefNo.Text) & ")")


                        ' A duplicate-key error naming PK_TBLSALES means another save took the
                        ' same ID. The work is rolled back and the loop starts over with a new ID
                        ' from GetMaxID. For example, if two counters both read the same ID, the
                        ' later insert fails here and retries. Any other error is shown and ends
                        ' the save.
                        If rs.Exception <> "" Then
                            If rs.Exception.ToUpper.Contains("PK_TBLSALES") Then
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                                Continue While
                            Else
                                MsgBox(rs.Exception, MsgBoxStyle.Information)
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                                frmPrgs.Close()
                                frmExplorer.Cursor = Cursors.Default
                                Me.Cursor = Cursors.Default
                                Return False
                            End If
                        End If
                        ' RecordCount is the number of rows the statement affected. Adding it to
                        ' intTotalRecordCount lets a total of zero later mean that nothing was
                        ' saved.
                        intRecCOunt = rs.RecordCount

                        intTotalRecordCount = intTotalRecordCount + intRecCOunt
                        Exit While
                    Catch ex1 As Exception
                        MsgBox(ex1.Message)
                    End Try
                Else
                    ' In edit mode an invoice that already has an IRN is not rewritten; the method
                    ' returns False before the master row is touched.
                    If txtEInvoiceIRN.Text <> "" Then
                        Return False
                    Else
                        ' As on insert, the automatic e-invoice upload runs before the master row
                        ' is written.
                        If mytrans.BlnEnableEInvoice = True And txtGSTNo.Text <> "" Then
                            If DCSApp.einvoiceuploadtype = "AUTO" Then
                                btneinvoice_Click(btnSave, EventArgs.Empty)
                            End If
                        End If
                        Try

                            ' The card ledger rows for this invoice and voucher type are deleted
                            ' before the update.
                            rs.Execute("Delete from tblCCardLedger where INVID=" & Val(txtVchNo.Tag.ToString) & " and vchtypeID=" & mytrans.MVchTypeID)
                            If rs.Exception <> "" Then
                                MsgBox(rs.Exception, MsgBoxStyle.Information)
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                                frmPrgs.Close()
                                frmExplorer.Cursor = Cursors.Default
                                Me.Cursor = Cursors.Default
                                Return False
                            End If


                            ' Rewrites the master row, matched by InvID, with the same form and
                            ' grid values as the insert. CounterID is left as stored, and the
                            ' cancelled column takes the local cancelled flag.
                            rs.Execute("update " & StrMastertableName & " set AutoNum=" & Val(txtVchNo.Text) & ",MobileNo='" & txtMobileNo.Text.Replace("'", "''") & "',VsInvDate='" & getVsDate & "',VsEffectiveDate='" & getVsEfDate & "',email='" & txtEmail.Text.Replace("'", "''") _
                                & "', PartyCode='" & txtpartySearch.Text.Replace("'", "''") & "', Prefix='" & Trim(txtvchnoPrefix.Text) _
                            & "',sortNUmber=" & Val(txtVchNo.Text) _
                            & ",LedgerId= " & LedgerID _
                            & ", Party='" & Replace(txtpartyName.Text.ToString, "'", "''") & "',PartyAddress='" & Replace(txtpartyAddress.Text.ToString, "'", "''") _
                            & "', PARTYGSTIN ='" & Replace(txtGSTNo.Text.ToString, "'", "''") & "',StateID=" & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) _
                            & ",BillType='" & cmbBillType.Text & "',PriceListID=" & cmbPriceList.ItemData(cmbPriceList.SelectedIndex) _
                            & ",CCID=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) _
                            & ",AGENTID=" & cmbagent.ItemData(cmbagent.SelectedIndex) _
                            & ",InvNo='" & txtvchnoPrefix.Text.ToString.Replace("'", "''") & txtVchNo.Text.ToString _
                            & "',InvDate='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "',BillTime='" & Format(dtpVchTime.Value, "HH:mm:ss") _
                            & "',MOP='" & cmbMOP.Text & "',taxmodeID='" & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) _
                            & "',SalesManID=" & cmbStaff.ItemData(cmbStaff.SelectedIndex) & ",GrossAmt=" & Val(dgv.GetValue(4).ToString) _
                            & ",ItemDiscountTotal=" & Val(dgv.GetValue(9).ToString) _
                            & ",TaxAmt=" & Val(dgv.GetValue(12).ToString) _
                            & ",Taxable=" & Val(dgv.GetValue(10).ToString) _
                            & ",NonTaxable=" & Val(dgv.GetValue(11).ToString) _
                            & ",CGSTTotal=" & Val(dgv.GetValue(13).ToString) _
                            & ",SGSTTotal=" & Val(dgv.GetValue(14).ToString) _
                            & ",IGSTTotal=" & Val(dgv.GetValue(15).ToString) _
                            & ",NetAmount=" & Val(dgv.GetValue(20).ToString) _
                            & ",OtherExpense=" & Val(txtOtherExpense.Text) _
                            & ",UserNarration='" & Replace(txtNarration.Text.ToString, "'", "''") _
                            & "',DiscPer=" & Val(txtDiscper.Text) _
                            & ",Discount=" & Val(txtDiscAmount.Text.ToString) _
                            & ",CashDiscount=" & Val(txtCashDiscount.Text.ToString) _
                            & ",RoundOFF=" & Val(txtRoundOff.Text.ToString) _
                            & ",vchtypeID=" & Val(mytrans.MVchTypeID) _
                            & ",blnHold=" & IntHold _
                            & ",RefNo='" & Replace(txtRefNo.Text.ToString, "'", "''") _
                            & "',EffectiveDate='" & Format(DtpEffectiveDate.Value, "dd/MMM/yyyy") _
                            & "'  ,StockEffectiveDate='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") _
                            & "' ,GiftVoucherNo='" & txtGiftVoucherNo.Text.Replace("'", "''") _
                            & "',GiftVoucherAmount=" & Val(txtGvDiscount.Text) _
                            & ",BillAmt=" & Val(lblBalance.Text) _
                            & ",cancelled=" & cancelled _
                            & ",userID=" & DCSApp.strUserID _
                            & ",GStType='" & dgv.GetValue(21).ToString() _
                            & "',DestCCID=" & cboDestCostCentre.ItemData(cboDestCostCentre.SelectedIndex) _
                            & ",AgentCommMode='" & dgv.GetValue(cNetAmount).ToString _
                            & "',AgentCommAmount=" & Val(dgv.GetValue(2).ToString) _
                            & ",AgentLID=" & Val(cmbagent.Tag) _
                            & ",blnstockinsert=" & blnUpdateStock _
                            & ",DeliveryNoteDetails='" & txtDeliveryNoteDetails.Text.Replace(" ", "") _
                            & "',OrderDetails='" & txtOrderDetails.Text.Replace(" ", "") _
                            & "',ConvertedVchNo='" & ConvertedVchNo & "', ConvertedVchTypeID=" & Val(ConvertedVchID) _
                            & ",ConvertedParentVchTypeID=" & Val(ConvertedParentVchTypeID) _
                            & ",CustomerpointsSettled=" & Val(objCustomerPointsSettle.PointsToSettle) _
                            & ",SystemName ='" & DCSApp.StrComputerName _
                            & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") _
                            & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") _
                            & "',DeliveryDetails='" & txtDeliveryDetail.Text.Replace("'", "''") _
                            & "',DespatchDetails='" & txtDespatchDetail.Text.Replace("'", "''") _
                            & "',TermsOfDelivery='" & txtTermsofDelivery.Text.Replace("'", "''") _
                            & "',FloodCessTot=" & Val(dgv.GetValue(19).ToString) _
                            & ",ExtraCharges=" & Val(btnLandingCost.Tag) _
                            & ",CessAmountTot=" & Val(dgv.GetValue(17).ToString) _
                            & ",QtyCompCessAmount=" & Val(dgv.GetValue(18).ToString) _
                            & ",EInvoiceIRN='" & Replace(txtEInvoiceIRN.Text, "'", "''") _
                            & "',AckNo='" & einvoiceSignedJSON.AckNo _
                            & "',AckDt='" & einvoiceSignedJSON.AckDt _
                            & "',Irn='" & einvoiceSignedJSON.Irn _
                            & "',SignedInvoice='" & einvoiceSignedJSON.SignedInvoice _
                            & "',SignedQRCode='" & einvoiceSignedJSON.SignedQRCode _
                            & "',Status='" & einvoiceSignedJSON.Status _
                            & "',EwbNo='" & einvoiceSignedJSON.EwbNo _
                            & "',EwbDt='" & einvoiceSignedJSON.EwbDt _
                            & "',EwbValidTill='" & einvoiceSignedJSON.EwbValidTill _
                            & "',Remarks='" & einvoiceSignedJSON.Remarks _
                            & "',AutoNumRefNo=" & Val(txtRefNo.Text) _
                            & "  Where  InvID=" & Val(txtVchNo.Tag.ToString))


                            If rs.Exception <> "" Then
                                MsgBox(rs.Exception, MsgBoxStyle.Information)
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                                frmPrgs.Close()
                                frmExplorer.Cursor = Cursors.Default
                                Me.Cursor = Cursors.Default
                                Return False
                            End If
                            ' An update that matches no row adds 0, which the check after the loop
                            ' treats as nothing saved.
                            intRecCOunt = rs.RecordCount

                            intTotalRecordCount = intTotalRecordCount + intRecCOunt



                            ' Every existing detail row of the invoice is flagged blndelete = 0.
                            ' The item loop sets rows still in the grid back to 1, so lines
                            ' removed from the grid are the ones still at 0 when
                            ' sp_DeleteTranItems runs.
                            rs.Execute("Update " & StrDetailTableName & " Set blndelete = 0 where InvID=" & Val(txtVchNo.Tag.ToString))
                            If rs.Exception <> "" Then
                                MsgBox(rs.Exception, MsgBoxStyle.Information)
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                                frmPrgs.Close()
                                frmExplorer.Cursor = Cursors.Default
                                Me.Cursor = Cursors.Default
                                Return False
                            End If
                        Catch ex2 As Exception
                            ' As on the insert path, an exception is only shown, and the loop
                            ' exits with whatever count has been reached.
                            MsgBox(ex2.Message)
                        End Try

                    End If
                End If
                Exit While
            End While


            ' Zero rows written means the master row was not saved. The message blames a parallel
            ' save; the transaction is rolled back, the form is re-enabled and shown, and False is
            ' returned.
            If intTotalRecordCount = 0 Then
                If rs.BeginTrans = True Then rs.RollbackTrans = True
                NotifyIcon("Microsoft SQL Server", "Another bill save in progress. Please try again.", 5000)
                Me.Enabled = True
                Me.Visible = True
                Me.Focus()
                frmExplorer.Cursor = Cursors.Default
                Return False
            End If
            ' The progress bar gets ten steps more than there are item rows.
            frmPrgs.Show()
            frmPrgs.lblStatus.Text = "Starting to save items "
            frmPrgs.prg.Maximum = DGVItem.RowCount + 10

            Dim strBatchCode As String
            For intLoopIndex = 0 To DGVItem.RowCount - 1
                ' Empty cells get defaults so that the ToString and Val calls below do not fail on
                ' Nothing.
                If DGVItem.Item(2, intLoopIndex).Tag Is Nothing Then DGVItem.Item(2, intLoopIndex).Tag = ""
                If DGVItem.Item(5, intLoopIndex).Value Is Nothing Then DGVItem.Item(5, intLoopIndex).Value = ""
                If DGVItem.Item(5, intLoopIndex).Tag Is Nothing Then DGVItem.Item(5, intLoopIndex).Tag = ""
                If DGVItem.Item(cPrate, intLoopIndex).Value Is Nothing Then DGVItem.Item(cPrate, intLoopIndex).Value = 0
                If DGVItem.Item(CSrate1, intLoopIndex).Value Is Nothing Then DGVItem.Item(CSrate1, intLoopIndex).Value = 0
                If DGVItem.Item(cStrOfferDetails, intLoopIndex).Value Is Nothing Then DGVItem.Item(cStrOfferDetails, intLoopIndex).Value = ""
                If DGVItem.Item(cCCompCessQty, intLoopIndex).Value Is Nothing Then DGVItem.Item(cCCompCessQty, intLoopIndex).Value = 0
                ' Only rows whose column 2 tag is nonzero are saved. Blank rows are skipped and
                ' add nothing to the record count.
                If Val(DGVItem.Item(2, intLoopIndex).Tag) <> 0 Then
                    ' An expiry that is not a valid date becomes 1-Jan-2050, so the CDate call in
                    ' the statements below succeeds.
                    If IsDate(DGVItem.Item(4, intLoopIndex).Value.ToString) = False Then DGVItem.Item(4, intLoopIndex).Value = "1-Jan-2050"


                    ' The raw batch value from column 3 is used first for the cost lookup; it is
                    ' replaced further down for the BatchCode column.
                    strBatchCode = DGVItem.Item(3, intLoopIndex).Value.ToString

                    Dim sCrate As String
                    Dim sCrateTaxInclusive As String
                    Dim BaseCrate As Double
                    Dim BaseCrateTaxInclusive As Double
                    ' The cost rate depends on parent type. For types 1 and 3, the newest positive
                    ' WACrate dated on or before the voucher date is read from tblStockAvgPerday
                    ' for this item and any unit's batch code, with grid columns 10 and 11 as the
                    ' fallback. Other types embed a function call as text that the server
                    ' evaluates. For example, stock ID 12 and rate 45.5 give
                    ' dbo.getbaseCrate(12,45.5), placed unquoted in the statement.
                    Select Case mytrans.MParentVchTypeID
                        Case 1, 3
                            Dim rs As New sqlControl
                            rs.Open("select WACrate,WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' and batchunique =(select m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" & strBatchCode.Replace("'", "''") & "' or m.Unit2Batchunique ='" & strBatchCode.Replace("'", "''") & "' or m.Unit3BatchUnique = '" & strBatchCode.Replace("'", "''") & "' ) " & " and Itemid = " & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")
                            If Not rs.eof Then
                                BaseCrate = rs("WACrate")
                                BaseCrateTaxInclusive = rs("WACrateTaxInclusive")
                            Else
                                BaseCrate = Val(DGVItem.Item(10, intLoopIndex).Value.ToString)
                                BaseCrateTaxInclusive = Val(DGVItem.Item(11, intLoopIndex).Value.ToString)
                            End If
                            sCrate = BaseCrate.ToString
                            sCrateTaxInclusive = BaseCrateTaxInclusive.ToString
                        Case Else
                            BaseCrate = Val(DGVItem.Item(10, intLoopIndex).Value.ToString)
                            BaseCrateTaxInclusive = Val(DGVItem.Item(11, intLoopIndex).Value.ToString)
                            sCrate = "dbo.getbaseCrate(" & Val(DGVItem.Item(1, intLoopIndex).Tag.ToString) & "," & Val(DGVItem.Item(10, intLoopIndex).Value.ToString) & ")"
                            sCrateTaxInclusive = "dbo.getbaseCrate(" & Val(DGVItem.Item(1, intLoopIndex).Tag.ToString) & "," & Val(DGVItem.Item(11, intLoopIndex).Value.ToString) & ")"

                    End Select

                    ' The detail's BatchCode goes through GetbatchCodefrombatchMRP, while its
                    ' BatchUnique column keeps the raw column 3 value.
                    strBatchCode = GetbatchCodefrombatchMRP(DGVItem.Item(3, intLoopIndex).Value.ToString)
                    If DGVItem.Item(cStrOfferDetails, intLoopIndex).Value Is Nothing Then DGVItem.Item(cStrOfferDetails, intLoopIndex).Value = ""

                    rs.CommitTrans = True
                    ' A new invoice inserts every saved row. In edit mode, a row whose cItemID tag
                    ' is 0 was added while editing and is inserted; all other rows are updated by
                    ' that ID.
                    If mytrans.BlnEditMode = False Or Val(DGVItem.Item(cItemID, intLoopIndex).Tag.ToString) = 0 Then
                        ' A missing serial number becomes an empty string so that it can be quoted
                        ' safely.
                        If DGVItem.Item(6, intLoopIndex).Value = Nothing Then DGVItem.Item(6, intLoopIndex).Value = ""
                        Dim strExec As String
                        strExec = "Insert into " & StrDetailTableName & " (InvID,SlNo,BatchCode,Expiry,UnitId,SerialNos,Qty,Free,Rate,MRP,IrateDiscPer,IRateDiscount,ItemDiscountPer,ItemDiscount,Discount,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,ItemId,RateInclusive,Prate,CRate,BatchUnique,blnQtyIN,Unit,ItemStockID,IcessPercent,IcessAmt,IQtyCompCessPer,IQtyCompCessAmt,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,StockMRP,BaseCRate,BaseCrateTaxInclusive,InonTaxableAmount,IAgentCommPercent,StrOfferDetails,BlnOfferItem,blndelete,BalQty,GrossAmount,IFloodCessPer,iFloodCessAmt,CRateTaxInclusive,SRate1,srate2 , srate3) Values (" & MasterMaxID & "," _
                            & Val(DGVItem.Item(0, intLoopIndex).Value.ToString) & ",'" _
                            & strBatchCode & "','" _
                            & Format(CDate(DGVItem.Item(4, intLoopIndex).Value.ToString), "dd/MMM/yyyy") & "'," _
                            & Val(DGVItem.Item(5, intLoopIndex).Tag.ToString) & ",'" _
                            & DGVItem.Item(6, intLoopIndex).Value.ToString.Replace("'", "''") & "'," _
                            & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(8, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(9, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(12, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(13, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(13, intLoopIndex).Tag.ToString) & "," _
                            & Val(DGVItem.Item(15, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(16, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(17, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(18, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(19, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(20, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(21, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(22, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(cCGST, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(cNetAmount, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(cRateinclusive, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(cPrate, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(10, intLoopIndex).Value.ToString) & ",'" _
                            & DGVItem.Item(3, intLoopIndex).Value.ToString & "'," _
                            & IntQtyIn & ",'" _
                            & DGVItem.Item(5, intLoopIndex).Value.ToString & "'," _
                            & Val(DGVItem.Item(1, intLoopIndex).Tag.ToString) & "," _
                            & Val(DGVItem.Item(cCCessPer, intLoopIndex).Value.ToString) & "," _
                            & Val(DGVItem.Item(cCCessPer, intLoopIndex).Tag.ToString) & "," _
                            & Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString) & "," _
                            & Val(Val(DGVItem.Item(7, intLoopIndex).Value) * Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString)) & "," _
                            & Val(DGVItem.Item(cCGST, intLoopIndex).Tag.ToString) & "," _
                            & Val(DGVItem.Item(22, intLoopIndex).Tag.ToString) & "," _
                            & Val(DGVItem.Item(21, intLoopIndex).Tag.ToString) & "," _
                            & Val(DGVItem.Item(cStockMRP, intLoopIndex).Value.ToString) & "," _
                            & sCrate & "," _
                            & sCrateTaxInclusive & "," _
                            & Val(DGVItem.Item(cNonTaxable, intLoopIndex).Value) & "," _
                            & Val(DGVItem.Item(cAgentCommPer, intLoopIndex).Value) & ",'" _
                            & DGVItem.Item(cStrOfferDetails, intLoopIndex).Value.ToString.Replace("'", "''") & "'," _
                            & Val(DGVItem.Item(cBlnOfferItem, intLoopIndex).Value) _
                            & ",1" _
                            & "," & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) _
                            & "," & Val(DGVItem.Item(14, intLoopIndex).Value.ToString) _
                            & "," & Val(DGVItem.Item(cFloodCessPer, intLoopIndex).Value.ToString) _
                        & "," & Val(DGVItem.Item(cFloodCessAmt, intLoopIndex).Value.ToString) _
                          & "," & Val(DGVItem.Item(11, intLoopIndex).Value.ToString) _
                          & "," & Val(DGVItem.Item(CSrate1, intLoopIndex).Value.ToString) _
                          & "," & Val(DGVItem.Item(CSrate2, intLoopIndex).Value.ToString) _
                          & "," & Val(DGVItem.Item(CSrate3, intLoopIndex).Value.ToString) _
                          & ")"

                        ' Inserts the item row under the master ID, taking values from grid
                        ' columns by position. BlnDelete is 1, BalQty starts at the quantity, and
                        ' IQtyCompCessAmt is the quantity times the per-quantity cess. For
                        ' example, 10 × 2.5 gives 25.
                        rs.Execute("Insert into " & StrDetailTableName & " (InvID,SlNo,BatchCode,Expiry,UnitId,SerialNos,Qty,Free,Rate,MRP,IrateDiscPer,IRateDiscount,ItemDiscountPer,ItemDiscount,Discount,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,ItemId,RateInclusive,Prate,CRate,BatchUnique,blnQtyIN,Unit,ItemStockID,IcessPercent,IcessAmt,IQtyCompCessPer,IQtyCompCessAmt,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,StockMRP,BaseCRate,BaseCrateTaxInclusive,InonTaxableAmount,IAgentCommPercent,StrOfferDetails,BlnOfferItem,blndelete,BalQty,GrossAmount,IFloodCessPer,iFloodCessAmt,CRateTaxInclusive,SRate1,srate2 , srate3) Values (" & MasterMaxID & "," _
                        & Val(DGVItem.Item(0, intLoopIndex).Value.ToString) & ",'" _
                        & strBatchCode & "','" _
                        & Format(CDate(DGVItem.Item(4, intLoopIndex).Value.ToString), "dd/MMM/yyyy") & "'," _
                        & Val(DGVItem.Item(5, intLoopIndex).Tag.ToString) & ",'" _
                        & DGVItem.Item(6, intLoopIndex).Value.ToString.Replace("'", "''") & "'," _
                        & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(8, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(9, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(12, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(13, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(13, intLoopIndex).Tag.ToString) & "," _
                        & Val(DGVItem.Item(15, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(16, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(17, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(18, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(19, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(20, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(21, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(22, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(cCGST, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(cNetAmount, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(cRateinclusive, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(cPrate, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(10, intLoopIndex).Value.ToString) & ",'" _
                        & DGVItem.Item(3, intLoopIndex).Value.ToString & "'," _
                        & IntQtyIn & ",'" _
                        & DGVItem.Item(5, intLoopIndex).Value.ToString & "'," _
                        & Val(DGVItem.Item(1, intLoopIndex).Tag.ToString) & "," _
                        & Val(DGVItem.Item(cCCessPer, intLoopIndex).Value.ToString) & "," _
                        & Val(DGVItem.Item(cCCessPer, intLoopIndex).Tag.ToString) & "," _
                        & Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString) & "," _
                        & Val(Val(DGVItem.Item(7, intLoopIndex).Value) * Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString)) & "," _
                        & Val(DGVItem.Item(cCGST, intLoopIndex).Tag.ToString) & "," _
                        & Val(DGVItem.Item(22, intLoopIndex).Tag.ToString) & "," _
                        & Val(DGVItem.Item(21, intLoopIndex).Tag.ToString) & "," _
                        & Val(DGVItem.Item(cStockMRP, intLoopIndex).Value.ToString) & "," _
                        & sCrate & "," _
                        & sCrateTaxInclusive & "," _
                        & Val(DGVItem.Item(cNonTaxable, intLoopIndex).Value) & "," _
                        & Val(DGVItem.Item(cAgentCommPer, intLoopIndex).Value) & ",'" _
                        & DGVItem.Item(cStrOfferDetails, intLoopIndex).Value.ToString.Replace("'", "''") & "'," _
                        & Val(DGVItem.Item(cBlnOfferItem, intLoopIndex).Value) _
                        & ",1" _
                        & "," & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) _
                        & "," & Val(DGVItem.Item(14, intLoopIndex).Value.ToString) _
                        & "," & Val(DGVItem.Item(cFloodCessPer, intLoopIndex).Value.ToString) _
                        & "," & Val(DGVItem.Item(cFloodCessAmt, intLoopIndex).Value.ToString) _
                        & "," & Val(DGVItem.Item(11, intLoopIndex).Value.ToString) _
                                               & "," & Val(DGVItem.Item(CSrate1, intLoopIndex).Value.ToString) _
                                                  & "," & Val(DGVItem.Item(CSrate2, intLoopIndex).Value.ToString) _
                                                     & "," & Val(DGVItem.Item(CSrate3, intLoopIndex).Value.ToString) _
                        & ")")
                        ' A failed detail insert rolls back the whole save, including the master
                        ' row.
                        If rs.Exception <> "" Then
                            MsgBox(rs.Exception, MsgBoxStyle.Information)
                            If rs.BeginTrans = True Then rs.RollbackTrans = True
                            frmPrgs.Close()
                            frmExplorer.Cursor = Cursors.Default
                            Me.Cursor = Cursors.Default
                            Return False
                        End If

                        ' After each inserted row, Sp_InsertItemStock is called with the item ID,
                        ' serial number, invoice ID and parent type.
                        rs.Execute("exec Sp_InsertItemStock " & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString) & "," & Val(DGVItem.Item(0, intLoopIndex).Value.ToString) & ", " & Val(MasterMaxID) & "," & mytrans.MParentVchTypeID)
                        If rs.Exception <> "" Then
                            MsgBox(rs.Exception, MsgBoxStyle.Information)
                            If rs.BeginTrans = True Then rs.RollbackTrans = True
                            frmPrgs.Close()
                            frmExplorer.Cursor = Cursors.Default
                            Me.Cursor = Cursors.Default
                            Return False
                        End If
                    Else
                        Dim strBatchCodeUpdateItemstock As String
                        strBatchCodeUpdateItemstock = "Update " & StrDetailTableName & " SET SlNo =" & Val(DGVItem.Item(0, intLoopIndex).Value.ToString) & " ,BatchCode ='" & strBatchCode & "' ,Expiry='" & Format(CDate(DGVItem.Item(4, intLoopIndex).Value.ToString), "dd/MMM/yyyy") & "',SerialNos = '" & DGVItem.Item(6, intLoopIndex).Value.ToString.Replace("'", "''") & "',Qty=" & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) & ",Free=" & Val(DGVItem.Item(8, intLoopIndex).Value.ToString) & ",Rate=" & Val(DGVItem.Item(9, intLoopIndex).Value.ToString) & ",MRP=" & Val(DGVItem.Item(12, intLoopIndex).Value.ToString) & ",UnitId =" & Val(DGVItem.Item(5, intLoopIndex).Tag.ToString) & ",IrateDiscPer=" & Val(DGVItem.Item(13, intLoopIndex).Value.ToString) & ",IrateDiscount=" & Val(DGVItem.Item(13, intLoopIndex).Tag.ToString) & ",ItemDiscountPer = " & Val(DGVItem.Item(15, intLoopIndex).Value.ToString) & ",ItemDiscount = " & Val(DGVItem.Item(16, intLoopIndex).Value.ToString) & ",Discount=" & Val(DGVItem.Item(17, intLoopIndex).Value.ToString) & ",ITaxableAmount=" & Val(DGVItem.Item(18, intLoopIndex).Value.ToString) & ",TaxPer=" & Val(DGVItem.Item(19, intLoopIndex).Value.ToString) & ",TaxAmount=" & Val(DGVItem.Item(20, intLoopIndex).Value.ToString) & ",IGSTTaxAmt=" & Val(DGVItem.Item(21, intLoopIndex).Value.ToString) & ",SGSTTaxAmt=" & Val(DGVItem.Item(22, intLoopIndex).Value.ToString) & ",CGSTTaxAmt=" & Val(DGVItem.Item(cCGST, intLoopIndex).Value.ToString) & ",INetAmount=" & Val(DGVItem.Item(cNetAmount, intLoopIndex).Value.ToString) & ",ItemId=" & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString) & ",RateInclusive=" & Val(DGVItem.Item(cRateinclusive, intLoopIndex).Value.ToString) & ",Prate=" & Val(DGVItem.Item(cPrate, intLoopIndex).Value.ToString) & ",CRate=" & Val(DGVItem.Item(10, intLoopIndex).Value.ToString) & ",BatchUnique ='" & DGVItem.Item(3, intLoopIndex).Value.ToString & "',blnQtyIN = " & IntQtyIn & ",Unit='" & DGVItem.Item(5, intLoopIndex).Value.ToString & "',ItemStockID=" & Val(DGVItem.Item(1, intLoopIndex).Tag.ToString) & ",IcessPercent = " & Val(DGVItem.Item(cCCessPer, intLoopIndex).Value.ToString) & ",IcessAmt=" & Val(DGVItem.Item(cCCessPer, intLoopIndex).Tag.ToString) & ",IQtyCompCessPer = " & Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString) & ",IQtyCompCessAmt=" & Val(Val(DGVItem.Item(7, intLoopIndex).Value) * Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString)) & ",CGSTTaxPer=" & Val(DGVItem.Item(cCGST, intLoopIndex).Tag.ToString) & ",SGSTTaxPer=" & Val(DGVItem.Item(22, intLoopIndex).Tag.ToString) & ",IGSTTaxPer=" & Val(DGVItem.Item(21, intLoopIndex).Tag.ToString) & ",StockMRP =" & Val(DGVItem.Item(cStockMRP, intLoopIndex).Value.ToString) & ",BaseCRate=" & sCrate & ",BaseCrateTaxInclusive  = " & sCrateTaxInclusive & ",InonTaxableAmount=" & Val(DGVItem.Item(cNonTaxable, intLoopIndex).Value) & ",IAgentCommPercent=" & Val(DGVItem.Item(cAgentCommPer, intLoopIndex).Value) & ",StrOfferDetails='" & DGVItem.Item(cStrOfferDetails, intLoopIndex).Value.ToString.Replace("'", "''") & "',BlnOfferItem=" & Val(DGVItem.Item(cBlnOfferItem, intLoopIndex).Value) & " , BlnDelete = 1,BalQty=" & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) & ",grossamount=" & Val(DGVItem.Item(14, intLoopIndex).Value.ToString) & ",IFloodCessPer=" & Val(DGVItem.Item(cFloodCessPer, intLoopIndex).Value.ToString) & ",iFloodCessAmt=" & Val(Val(DGVItem.Item(cFloodCessAmt, intLoopIndex).Value.ToString)) & ",CRateTaxInclusive=" & Val(DGVItem.Item(11, intLoopIndex).Value.ToString) & ",Srate1=" & Val(DGVItem.Item(CSrate1, intLoopIndex).Value.ToString) & " where ID = " & Val(DGVItem.Item(cItemID, intLoopIndex).Tag.ToString) & ""
                        ' Updates the existing detail row by its ID with the grid values and sets
                        ' BlnDelete back to 1, so the edit clean-up does not treat the row as
                        ' removed.
                        rs.Execute("Update " & StrDetailTableName & " SET SlNo =" & Val(DGVItem.Item(0, intLoopIndex).Value.ToString) & " ,BatchCode ='" & strBatchCode & "' ,Expiry='" & Format(CDate(DGVItem.Item(4, intLoopIndex).Value.ToString), "dd/MMM/yyyy") & "',SerialNos = '" & DGVItem.Item(6, intLoopIndex).Value.ToString.Replace("'", "''") & "',Qty=" & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) & ",Free=" & Val(DGVItem.Item(8, intLoopIndex).Value.ToString) & ",Rate=" & Val(DGVItem.Item(9, intLoopIndex).Value.ToString) & ",MRP=" & Val(DGVItem.Item(12, intLoopIndex).Value.ToString) & ",UnitId =" & Val(DGVItem.Item(5, intLoopIndex).Tag.ToString) & ",IrateDiscPer=" & Val(DGVItem.Item(13, intLoopIndex).Value.ToString) & ",IrateDiscount=" & Val(DGVItem.Item(13, intLoopIndex).Tag.ToString) & ",ItemDiscountPer = " & Val(DGVItem.Item(15, intLoopIndex).Value.ToString) & ",ItemDiscount = " & Val(DGVItem.Item(16, intLoopIndex).Value.ToString) & ",Discount=" & Val(DGVItem.Item(17, intLoopIndex).Value.ToString) & ",ITaxableAmount=" & Val(DGVItem.Item(18, intLoopIndex).Value.ToString) & ",TaxPer=" & Val(DGVItem.Item(19, intLoopIndex).Value.ToString) & ",TaxAmount=" & Val(DGVItem.Item(20, intLoopIndex).Value.ToString) & ",IGSTTaxAmt=" & Val(DGVItem.Item(21, intLoopIndex).Value.ToString) & ",SGSTTaxAmt=" & Val(DGVItem.Item(22, intLoopIndex).Value.ToString) & ",CGSTTaxAmt=" & Val(DGVItem.Item(cCGST, intLoopIndex).Value.ToString) & ",INetAmount=" & Val(DGVItem.Item(cNetAmount, intLoopIndex).Value.ToString) & ",ItemId=" & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString) & ",RateInclusive=" & Val(DGVItem.Item(cRateinclusive, intLoopIndex).Value.ToString) & ",Prate=" & Val(DGVItem.Item(cPrate, intLoopIndex).Value.ToString) & ",CRate=" & Val(DGVItem.Item(10, intLoopIndex).Value.ToString) & ",BatchUnique ='" & DGVItem.Item(3, intLoopIndex).Value.ToString & "',blnQtyIN = " & IntQtyIn & ",Unit='" & DGVItem.Item(5, intLoopIndex).Value.ToString & "',ItemStockID=" & Val(DGVItem.Item(1, intLoopIndex).Tag.ToString) & ",IcessPercent = " & Val(DGVItem.Item(cCCessPer, intLoopIndex).Value.ToString) & ",IcessAmt=" & Val(DGVItem.Item(cCCessPer, intLoopIndex).Tag.ToString) & ",IQtyCompCessPer = " & Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString) & ",IQtyCompCessAmt=" & Val(Val(DGVItem.Item(7, intLoopIndex).Value) * Val(DGVItem.Item(cCCompCessQty, intLoopIndex).Value.ToString)) & ",CGSTTaxPer=" & Val(DGVItem.Item(cCGST, intLoopIndex).Tag.ToString) & ",SGSTTaxPer=" & Val(DGVItem.Item(22, intLoopIndex).Tag.ToString) & ",IGSTTaxPer=" & Val(DGVItem.Item(21, intLoopIndex).Tag.ToString) & ",StockMRP =" & Val(DGVItem.Item(cStockMRP, intLoopIndex).Value.ToString) & ",BaseCRate=" & sCrate & ",BaseCrateTaxInclusive  = " & sCrateTaxInclusive & ",InonTaxableAmount=" & Val(DGVItem.Item(cNonTaxable, intLoopIndex).Value) & ",IAgentCommPercent=" & Val(DGVItem.Item(cAgentCommPer, intLoopIndex).Value) & ",StrOfferDetails='" & DGVItem.Item(cStrOfferDetails, intLoopIndex).Value.ToString.Replace("'", "''") & "',BlnOfferItem=" & Val(DGVItem.Item(cBlnOfferItem, intLoopIndex).Value) & " , BlnDelete = 1,BalQty=" & Val(DGVItem.Item(7, intLoopIndex).Value.ToString) & ",grossamount=" & Val(DGVItem.Item(14, intLoopIndex).Value.ToString) & ",IFloodCessPer=" & Val(DGVItem.Item(cFloodCessPer, intLoopIndex).Value.ToString) & ",iFloodCessAmt=" & Val(Val(DGVItem.Item(cFloodCessAmt, intLoopIndex).Value.ToString)) & ",CRateTaxInclusive=" & Val(DGVItem.Item(11, intLoopIndex).Value.ToString) & ",Srate1=" & Val(DGVItem.Item(CSrate1, intLoopIndex).Value.ToString) & " where ID = " & Val(DGVItem.Item(cItemID, intLoopIndex).Tag.ToString))

                        If rs.Exception <> "" Then
                            MsgBox(rs.Exception, MsgBoxStyle.Information)
                            If rs.BeginTrans = True Then rs.RollbackTrans = True
                            frmPrgs.Close()
                            frmExplorer.Cursor = Cursors.Default
                            Me.Cursor = Cursors.Default
                            Return False
                        End If

                        ' Here the invoice ID comes from txtVchNo.Tag, which equals MasterMaxID
                        ' after the loop above.
                        rs.Execute("exec Sp_InsertItemStock " & Val(DGVItem.Item(cItemID, intLoopIndex).Value.ToString) & "," & Val(DGVItem.Item(0, intLoopIndex).Value.ToString) & ", " & Val(txtVchNo.Tag) & "," & mytrans.MParentVchTypeID)
                        If rs.Exception <> "" Then
                            MsgBox(rs.Exception, MsgBoxStyle.Information)
                            If rs.BeginTrans = True Then rs.RollbackTrans = True
                            frmPrgs.Close()
                            frmExplorer.Cursor = Cursors.Default
                            Me.Cursor = Cursors.Default
                            Return False
                        End If
                    End If

                    ' The progress form shows the item name, and DoEvents keeps the windows
                    ' painting during a long save.
                    frmPrgs.lblStatus.Text = "Saving " & DGVItem.Item(2, intLoopIndex).Value.ToString
                    frmPrgs.prg.Value = intLoopIndex
                    frmPrgs.changeprgValue(intLoopIndex)
                    Application.DoEvents()
                    ' RecordCount here comes from the last statement, the stock procedure call.
                    ' Zero rows throws an exception, and the outer Catch rolls back and reports.
                    If rs.RecordCount = 0 Then

                        MsgBox("Unable to update to  Database tables" & rs.Exception)
                        Dim br As New Exception("Unable to update to  Database tables")
                        Throw br
                    End If

                    intRecCOunt = rs.RecordCount

                    intTotalRecordCount = intTotalRecordCount + intRecCOunt
                End If
            Next

            ' After all rows are written, sp_DeleteTranItems runs for the invoice, and gift
            ' vouchers tied to this sale are marked UPDATED. Either failure rolls back.
            If mytrans.BlnEditMode = True Then
                rs.Execute("exec sp_DeleteTranItems " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MParentVchTypeID)
                If rs.Exception <> "" Then
                    MsgBox(rs.Exception, MsgBoxStyle.Information)
                    If rs.BeginTrans = True Then rs.RollbackTrans = True
                    frmPrgs.Close()
                    frmExplorer.Cursor = Cursors.Default
                    Me.Cursor = Cursors.Default
                    Return False
                End If
                rs.Execute("update tblGiftVoucher set STATUS='UPDATED' where SaleVchTypeID=" & mytrans.MVchTypeID & " and SaleRefID=" & Val(txtVchNo.Tag.ToString))

                If rs.Exception <> "" Then
                    MsgBox(rs.Exception, MsgBoxStyle.Information)
                    If rs.BeginTrans = True Then rs.RollbackTrans = True
                    frmPrgs.Close()
                    frmExplorer.Cursor = Cursors.Default
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
            ' Redeemed points put the settlement's cash discount into the form, recalculate the
            ' totals and validate again. A failed validation rolls back when a transaction was
            ' begun.
            If blnRedeemedCustomerPoints = True Then
                If objCustomerPointsSettle.BlnRedeemPoints = True Then
                    txtCashDiscount.Text = objCustomerPointsSettle.CashDiscount
                    CALCTOTAL(True)
                    Application.DoEvents()
                    If ValidateForSave(True) = False Then
                        If rs.BeginTrans = True Then
                            rs.RollbackTrans = True
                            frmPrgs.Close()
                            frmExplorer.Cursor = Cursors.Default
                            Me.Cursor = Cursors.Default
                            Return False
                        End If
                    End If
                End If
            End If
            ' The gift voucher is saved through the same rs, so it belongs to the open
            ' transaction; a failure rolls it back.
            If blnGiftVoucherSaved = True Then
                If objCustomerPointsSettle.SaveGiftVoucher(rs, Val(MasterMaxID)) = False Then
                    If rs.BeginTrans = True Then
                        rs.RollbackTrans = True
                        Return False
                    End If
                End If
            End If
            ' Inserting into Cash Desk information start  Phase2
            If IntHold = 0 Then
                ' Cash desk rows are written only for bills not on hold. CashDeskMaxID is the ID
                ' that a new cash desk row receives.
                CashDeskMaxID = GetMaxID("tblcashDeskDetails", "id", "", "")

                ' blnResetCashDesk starts True when no cash desk save was recorded. It is also set
                ' for payment modes other than CASH, CARD and MIXED.
                Dim blnResetCashDesk As Boolean = (blnCashDeskSave = False)
                If blnCashDeskSave = True Then
                    If (mytrans.BLNCASHDESK = True Or cmbMOP.Text.ToUpper = "MIXED") And mytrans.BLNImportOnly = False Then
                        If cmbMOP.Text.ToUpper = "CASH" Or cmbMOP.Text.ToUpper = "CARD" Or cmbMOP.Text.ToUpper = "MIXED" Then
                            If mytrans.BlnEditMode = True Then
                                ' In edit mode the dialog's update SQL runs first, with
                                ' <SALESREFID> replaced by the invoice ID.
                                rs.Execute(Replace(obCashDesk.strUpdateSql, "<SALESREFID>", Val(MasterMaxID)))
                                If rs.Exception <> "" Then
                                    MsgBox(rs.Exception, MsgBoxStyle.Information)
                                    If rs.BeginTrans = True Then rs.RollbackTrans = True
                                    frmPrgs.Close()
                                    frmExplorer.Cursor = Cursors.Default
                                    Me.Cursor = Cursors.Default
                                    Return False
                                End If
                            End If
                            ' The insert SQL runs for a new invoice, or when the edit-mode update
                            ' matched no row. Both placeholders are replaced; for example,
                            ' <CASHDESKMAXID> becomes 88 and <SALESREFID> becomes 501.
                            If mytrans.BlnEditMode = False OrElse rs.RecordCount = 0 Then
                                rs.ShowExceptionAutomatically = False       'this is to check that input is not shown as error to avoid confusion to User
                                rs.Execute(Replace(Replace(obCashDesk.strInsertSql, "<CASHDESKMAXID>", CashDeskMaxID), "<SALESREFID>", Val(MasterMaxID)))

                                If rs.Exception <> "" Then
                                    MsgBox(rs.Exception, MsgBoxStyle.Information)
                                    If rs.BeginTrans = True Then rs.RollbackTrans = True
                                    frmPrgs.Close()
                                    frmExplorer.Cursor = Cursors.Default
                                    Me.Cursor = Cursors.Default
                                    Return False
                                End If
                                ' An insert that writes no row fails the save. It rolls back when
                                ' a transaction was begun here, and otherwise throws to the outer
                                ' Catch.
                                If rs.RecordCount <= 0 Then
                                    MsgBox("Unable to update to  Database tables" & rs.Exception)
                                    If rs.BeginTrans = True Then
                                        rs.RollbackTrans = True
                                        frmPrgs.Close()
                                        frmExplorer.Cursor = Cursors.Default
                                        Me.Cursor = Cursors.Default
                                        Return False
                                    End If
                                    Dim br As New Exception("Unable to update to  Database tables")
                                    Throw br

                                End If
                            End If


                            ' Checks the last cash desk statement once more, so an edit-mode
                            ' update with no matching row that is not followed by a successful
                            ' insert still fails the save.
                            If rs.RecordCount <= 0 Then
                                MsgBox("Unable to update to  Database tables" & rs.Exception)
                                If rs.BeginTrans = True Then
                                    rs.RollbackTrans = True
                                    frmPrgs.Close()
                                    frmExplorer.Cursor = Cursors.Default
                                    Me.Cursor = Cursors.Default
                                    Return False
                                End If
                                Dim br As New Exception("Unable to update to  Database tables")
                                Throw br
                            End If
                        Else
                            blnResetCashDesk = True
                        End If
                    End If
                End If

                If blnResetCashDesk = True Then
                    If mytrans.BLNImportOnly = False Then
                        frmPrgs.lblStatus.Text = "Updating CashDesk"
                        ' The reset zeroes every amount, ledger and note column of this invoice's
                        ' cash desk row, matched by voucher type and invoice ID.
                        rs.Execute("Update tblcashDeskDetails set CreditAmount=0,CreditLID=0 ,CreditNotes= '',CardAmount=0,CardLID=0,CardNotes='',CardCommision=0,WalletsAmount=0,WalletsLID=0,WalletsNotes='0',WalletsCommision=0,CouponsAmount=0,CouponsLID=0,CouponsNotes='',ChequeAmount=0,ChequeLID=0 ,ChequeNotes='',ChequeDate= '',BankTransferAmount=0,BankTransferLID=0,BankTransfernotes='',BanktransferCommision=0,Billamount=0,Cash=0,BalanceAmount=0  where VchTypeID=" & mytrans.MVchTypeID & " and INVID=" & Val(MasterMaxID))
                        If rs.Exception <> "" Then
                            MsgBox(rs.Exception, MsgBoxStyle.Information)
                            If rs.BeginTrans = True Then rs.RollbackTrans = True
                            frmPrgs.Close()
                            frmExplorer.Cursor = Cursors.Default
                            Me.Cursor = Cursors.Default
                            Return False
                        End If
                        ' A reset that matches no row is an error only for vouchers that use the
                        ' cash desk or MIXED payment and are not paid on CREDIT.
                        If rs.RecordCount <= 0 And (mytrans.BLNCASHDESK = True Or cmbMOP.Text.ToUpper = "MIXED") And cmbMOP.Text.ToUpper <> "CREDIT" Then
                            MsgBox("Unable to update to  Database tables" & rs.Exception)
                            If rs.BeginTrans = True Then
                                rs.RollbackTrans = True
                                frmPrgs.Close()
                                frmExplorer.Cursor = Cursors.Default
                                Me.Cursor = Cursors.Default
                                Return False
                            End If
                            Dim br As New Exception("Unable to update to  Database tables")
                            Throw br
                        End If
                    End If
                End If

            End If ' Inserting into Cash Desk information end
            Dim blnSomethingSaved As Boolean
            ' Commits when this method began the transaction and something was written; otherwise
            ' it rolls back and reports that nothing was saved.
            If mblnNoStartTrans = False Then
                If intTotalRecordCount > 0 Then
                    rs.CommitTrans = True
                    blnSomethingSaved = True
                Else
                    rs.RollbackTrans = True
                    MsgBox("No data Saved", MsgBoxStyle.Critical, My.Settings.MainProductName)
                    Return False
                End If
            End If
            ' This also catches an empty save when no transaction was begun here.
            If intTotalRecordCount = 0 Then
                MsgBox("No data Saved", MsgBoxStyle.Critical, My.Settings.MainProductName)
                Return False
            End If
            frmPrgs.lblStatus.Text = "All Items Saved "
            Dim strOperation As String
            If mytrans.BlnEditMode = False Then
                If cancelled = 1 Or IntHold = 1 Then
                    strOperation = "Delete"
                Else
                    strOperation = "Insert"
                End If
            Else
                If cancelled = 1 Or IntHold = 1 Then
                    strOperation = "Delete"
                Else
                    strOperation = "Update"
                End If
            End If

            ' Parent type 1 records the offer for the party, unless customer points are settled
            ' bill-wise.
            Select Case mytrans.MParentVchTypeID
                Case 1
                    If MyOfferDetails.CustomerPointsBillWise = False Then
                        InsertOffer(Val(txtpartyName.Tag), Val(MasterMaxID), MParentVchTypeID, mytrans.BlnEditMode)
                    End If
            End Select

            ' Everything below runs after the commit, outside that transaction, and only for bills
            ' that are neither held nor cancelled.
            If IntHold = 0 And cancelled = 0 Then
                frmPrgs.lblStatus.Text = "Accounts posting Start"
                ' MIXED bills use AccountsPostingAsync, and every other payment mode uses
                ' AccountsPosting. After that, extra costs are written with False and the party's
                ' ledger balance is recalculated.
                If cmbMOP.Text.ToUpper = "MIXED" Then
                    AccountsPostingAsync()
                Else
                    AccountsPosting()
                End If
                InsertDeleteExtraCosts(False, MasterMaxID, False)
                rs.Execute("eXEC Sp_UpdateLedgerBalance" & vbCrLf & "                  " & Val(txtpartyName.Tag) & "")
                frmPrgs.lblStatus.Text = "Accounts posting End"

                ' The integrity check scope follows the parent type. Types 1 to 4 check both
                ' accounts and stock, or accounts only when no stock was updated. Types 5, 6 and
                ' 1005 check stock, types 14, 15, 18 and 90 use "Integrity", type 16 uses "NONE",
                ' and any other type keeps "Both". For example, a type 2 bill converted from notes
                ' has blnUpdateStock 0 and gets "Accounts".
                Dim strIntegrityCheckName As String = "Both"

                Select Case mytrans.MParentVchTypeID
                    Case 1, 2, 3, 4
                        If blnUpdateStock = 0 Then
                            strIntegrityCheckName = "Accounts"
                        Else
                            strIntegrityCheckName = "Both"
                        End If

                    Case 5, 6, 1005
                        strIntegrityCheckName = "Stock"
                    Case 14, 15, 18, 90
                        strIntegrityCheckName = "Integrity"
                    Case 16
                        strIntegrityCheckName = "NONE"

                End Select
                frmPrgs.lblStatus.Text = "Integrity Checking"
                ' A failed check flags IntegrityStatus and offers a retry. On Yes,
                ' DeletemasterTrans removes the invoice and this method is awaited again as a new
                ' save with BlnPreserveOriginalInvNo set. In edit mode a passing check clears
                ' IntegrityStatus.
                If mytrans.BlnEditMode = True Then
                    If CheckIntegrityofInvAmount(Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, strIntegrityCheckName) = False Then
                        NotifyIcon("Save", "Integrity Checking failed. trying to correct it", 5000)
                        rs.Execute(" update " & StrMastertableName & " set  IntegrityStatus='Integrity Checking failed' where INVID=" & Val(MasterMaxID))
                        If MsgBox("Hello an unexpected error Occurred in updating all related tables. Do you want to try once again now", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) = True Then
                                mytrans.BlnEditMode = False
                                mytrans.BlnPreserveOriginalInvNo = True
                                Await SaveToDatabase()
                                mytrans.BlnPreserveOriginalInvNo = False
                            Else
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                            End If
                        End If
                    Else
                        rs.Execute(" update " & StrMastertableName & " set  IntegrityStatus='' where INVID=" & Val(MasterMaxID))
                    End If
                Else
                    ' The check for a new invoice uses MasterMaxID. A pass leaves IntegrityStatus
                    ' as stored, and the retry path works as in edit mode.
                    If CheckIntegrityofInvAmount(Val(MasterMaxID), mytrans.MVchTypeID, mytrans.MParentVchTypeID, strIntegrityCheckName) = False Then
                        NotifyIcon("Save", "Integrity Checking failed. trying to correct it", 5000)
                        rs.Execute(" update " & StrMastertableName & " set  IntegrityStatus='Integrity Checking failed' where INVID=" & Val(MasterMaxID))
                        If MsgBox("Hello an unexpected error Occurred in updating all related table. Do you want to try once again now", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) = True Then
                                mytrans.BlnEditMode = False
                                mytrans.BlnPreserveOriginalInvNo = True
                                Await SaveToDatabase()
                                mytrans.BlnPreserveOriginalInvNo = False
                            Else
                                If rs.BeginTrans = True Then rs.RollbackTrans = True
                            End If
                        End If
                    End If
                End If
                frmPrgs.lblStatus.Text = "Integrity Checking End"
                ' The preserve flag is cleared here too, so a later save does not reuse the
                ' original number.
                mytrans.BlnPreserveOriginalInvNo = False
                ' Conversion marks the source vouchers. Notes mark tblstockjournal rows and
                ' quotations mark tblSales rows, each with this invoice's type, number and ID,
                ' using the label's comma list in an IN clause. Orders run the three
                ' order-quantity procedures for this invoice.
                If mConvertionTYpe = "NOTES" Then
                    If Len(lblSelectedVChIDS.Text) > 0 Then rs.Execute(" update tblstockjournal set blnconverted=1,ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & ",ConvertedVchTypeID=" & mytrans.MVchTypeID & ",ConvertedVchNo='" & txtvchnoPrefix.Text + txtVchNo.Text & "',ConvertedVchID=" & Val(txtVchNo.Tag) & " where invid in(" & lblSelectedVChIDS.Text & ")")
                Else
                    If mConvertionTYpe = "QUOTATION" Then
                        If Len(lblSelectedVChIDS.Text) > 0 Then rs.Execute(" update tblSales set blnconverted=1,ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & ",ConvertedVchTypeID=" & mytrans.MVchTypeID & ",ConvertedVchNo='" & txtvchnoPrefix.Text + txtVchNo.Text & "',ConvertedVchID=" & Val(txtVchNo.Tag) & " where invid in(" & lblSelectedVChIDS.Text & ")")
                    Else
                        If mConvertionTYpe = "ORDER" Then
                            rs.Execute("exec Sp_SetOrderQty " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)
                            rs.Execute("exec Sp_SetOrderQtyDeliveryNote " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)
                            rs.Execute("exec Sp_setOrderQtyPurchase " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)
                        End If
                    End If
                End If

                ' BlockMessages jumps past gift voucher redemption, clearing the dirty flag and
                ' printing.
                If BlockMessages = True Then GoTo PostSave
                ' A gift voucher number above 0 marks that voucher REDEEMED against this sale.
                If Val(txtGiftVoucherNo.Text) > 0 Then
                    rs.Execute("Update tblGiftVoucher Set STATUS='REDEEMED',RedeemSalesID=" & Val(txtVchNo.Tag.ToString) & " where GiftVoucherNo=" & Val(txtGiftVoucherNo.Text) & "")
                End If
                ' The form is marked as saved, so leaving it should not count as losing changes.
                blnIsWindowDirty = False
                frmPrgs.lblStatus.Text = "Print Start"
                ' Printing is awaited before the progress form closes and True is returned.
                Await btnPrint_Click(Nothing, Nothing)

                frmPrgs.lblStatus.Text = "Print End"
            End If


PostSave:

            ' True is returned whenever the flow reaches this point, including for held and
            ' cancelled bills, which skip posting and printing.
            frmPrgs.Close()
            Return True
        Catch ex As Exception
            frmPrgs.Close()
            If rs.BeginTrans = True Then rs.RollbackTrans = True
            MsgBox("Database Server is busy on another process Please Save again" & ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            Return False
        End Try
    End Function
End Class
