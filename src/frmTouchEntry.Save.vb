' Saves, cancels and imports the bills entered in this window. btnSave_Click and ImportTransaction
' both go through SaveThisBill. SaveThisBill checks the bill and may run the cash desk dialog. It
' then writes the master row, the lines, their stock and the tender in one sqlControl transaction.
' After the commit it calls AccountsPostingAsync, which rebuilds the bill's tblVoucher postings
' from the saved lines through dgvAccounts, AddAccountLine and TaxLedger. txtVchNo.Tag carries the
' bill's InvID from the save into the postings and into a cancel, and mytrans flags (BlnEditMode,
' BLNImportOnly) choose which steps run.
Partial Class frmTouchEntry

#Region "Save, cancel and import"
    ''' <summary>
    ''' Saves the bill (F5, the Save button, and Hold with Hold set to "Hold"), prints it and opens
    ''' a new bill. A failed save leaves the bill on screen.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The check uses And, so it exits only when the button is disabled and this is not a hold;
        ' a hold goes ahead even with Save disabled.
        If btnSave.Enabled = False And Hold <> "Hold" Then Exit Sub
        frmpasswordSales.lblPwdStatus.Text = 0
        Me.Cursor = Cursors.WaitCursor
        ' SaveThisBill shows its own messages for every refusal or failure, so only its True/False
        ' outcome is handled here.
        Dim blnSaved As Boolean = SaveThisBill()
        Me.Cursor = Cursors.Default
        If blnSaved Then
            ' The pole display gets the number the save just assigned; with prefix "S" and number
            ' "125" it shows "Inv# S125", with the bill balance as the second value.
            WriteToPoleDisplay("Inv# " & txtvchnoPrefix.Text & txtVchNo.Text, lblBalance.Text)
            ' Edit mode is cleared before LoadWindow so that the window reopens for the same
            ' voucher type as a fresh bill rather than the saved one.
            mytrans.BlnEditMode = False
            LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
            ' The other-expense caption is set back to its default text after the reload.
            lblOtherexpense.Text = "Other Expense"
        ElseIf MSTRhold = "Hold" Then
            ' A hold that did not go through leaves the next save an ordinary one.
            MSTRhold = ""
        End If
        ' Focus returns to the search box whether or not the save went through, so entry can carry
        ' on from the keyboard.
        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Cancels the bill open for editing (F7): the bill stays with its number, marked cancelled, and
    ''' its postings and redeemed gift voucher are released. A new bill opens afterwards.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Only a bill opened from the database (edit mode) can be cancelled; on a new bill the
            ' user gets a tray notice and nothing is written.
            If mytrans.BlnEditMode = False Then
                NotifyIcon("Voucher Cancel", "Please open a voucher to Cancel", 5000)
                Exit Sub
            End If
            ' The Enabled test comes after the edit-mode test, so a disabled button exits silently
            ' while a new bill still gets the notice.
            If btnCancel.Enabled = False Then Exit Sub
            ' Permission is checked against the voucher type's key, MVchTypeID followed by "Key",
            ' for the CancelEntry activity.
            If Not CheckUserPermission(UserActivity.CancelEntry, MVchTypeID & "Key", False, "") Then Exit Sub
            If MsgBox("Are you sure you want to cancel this Voucher", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' One sqlControl carries the whole cancellation, so the flag, the removed postings and
            ' the released gift voucher are committed or rolled back together.
            Dim rsCancel As New sqlControl
            rsCancel.BeginTrans = True
            ' txtVchNo.Tag holds the bill's InvID; appending "" turns an empty Tag into "", which
            ' Val reads as 0, and that matches no bill.
            rsCancel.AddParam("@InvID", Val(txtVchNo.Tag & ""))
            rsCancel.Execute("UPDATE " & StrMastertableName & " SET Cancelled=1 WHERE InvID=@InvID")
            ' RecordCount is taken straight after the UPDATE, before later statements replace it,
            ' and only decides whether the closing notice is shown.
            Dim intCancelled As Integer = rsCancel.RecordCount
            ' Each later step runs only while Exception is still empty, so the first failing
            ' statement skips the rest and leads to the rollback below.
            If rsCancel.Exception = "" Then
                rsCancel.AddParam("@InvID", Val(txtVchNo.Tag & ""))
                rsCancel.AddParam("@VchTypeID", mytrans.MVchTypeID)
                ' The bill's postings for this voucher type are removed, while the bill row itself
                ' stays with its number and Cancelled=1.
                rsCancel.Execute("DELETE FROM tblVoucher WHERE RefID=@InvID AND VchTypeID=@VchTypeID")
            End If
            ' A gift voucher redeemed on this bill is released: its status becomes BILLCANCELLED
            ' and RedeemSalesID goes back to 0.
            If rsCancel.Exception = "" AndAlso txtGiftVoucherNo.Text.Trim <> "" Then
                rsCancel.AddParam("@No", txtGiftVoucherNo.Text.Trim)
                rsCancel.Execute("UPDATE tblGiftVoucher SET STATUS='BILLCANCELLED', RedeemSalesID=0 WHERE GiftVoucherNo=@No")
            End If
            ' On any failure all statements so far are rolled back and the window stays on the
            ' bill without reloading.
            If rsCancel.Exception <> "" Then
                rsCancel.RollbackTrans = True
                Exit Sub
            End If
            ' The commit comes before the balance update, so Sp_UpdateLedgerBalance runs outside
            ' the transaction and sees the postings already removed.
            rsCancel.CommitTrans = True
            ' Only a bill with a chosen party ledger (Tag above 0) has a balance to recompute.
            If Val(txtpartyName.Tag & "") > 0 Then
                rsCancel.AddParam("@LID", Val(txtpartyName.Tag & ""))
                rsCancel.Execute("EXEC Sp_UpdateLedgerBalance @LID")
            End If
            ' The user log records the bill number, its InvID and the balance shown on screen at
            ' cancel time.
            writeuserlog(UserActivity.CancelEntry, "CANCELLED", "", txtVchNo.Text & " cancelled. BillAmt : " & lblBalance.Text, mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, Val(txtVchNo.Tag & ""), mytrans.MVchType)
            LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
            ' The notice appears only when the UPDATE touched a row; if the InvID matched nothing
            ' the window still reloads, but silently.
            If intCancelled > 0 Then NotifyIcon("Voucher Cancel", "Voucher cancelled", 5000)
        Catch ex As Exception
            ' An exception from any step shows as a critical message, and the steps after the
            ' failing one do not run.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the bill: tender through the cash desk, the bill and its lines with their stock in
    ''' one transaction, then the accounts postings, the redeemed gift voucher and the print.
    ''' A held bill (Hold = "Hold") is stored without stock, tender, postings or print.
    ''' </summary>
    Private Function SaveThisBill() As Boolean
        ' rsSave is created outside the Try so that the Catch can still roll back its transaction.
        Dim rsSave As New sqlControl
        Try
            ' Hold set to "NoSave" makes every save return False without a message.
            If Hold = "NoSave" Then Return False
            ' A held bill being saved for good is checked as a new entry; otherwise edit mode
            ' chooses between the update and new-entry permissions for the voucher type's key.
            If BlnHeldBillForSave = False Then
                DCSApp.SalePvchtype = MParentVchTypeID
                If Not CheckUserPermission(IIf(mytrans.BlnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key", False, "") Then Return False
            ElseIf Not CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key", False, "") Then
                Return False
            End If
            ' CALCTOTAL runs first so that the row count, lblBalance and the totals read later
            ' reflect the grid as it stands now.
            CALCTOTAL()
            Dim intItems As Integer = 0
            ' Only rows accepted by IsItemRow count; the same test filters the lines written
            ' further down, so a bill of blank rows is refused here.
            For i As Integer = 0 To dgvItem.RowCount - 1
                If IsItemRow(i) Then intItems += 1
            Next
            If intItems = 0 Then
                NotifyIcon("Save", "Please add items to the bill before saving.", 5000)
                Return False
            End If
            ' The zero-value rule applies only when blnRejectZeroValueBill is set; lblBalance is
            ' read with Val, so non-numeric text counts as 0.
            If mytrans.blnRejectZeroValueBill AndAlso Val(lblBalance.Text) = 0 Then
                MsgBox("A bill of zero value can not be saved.", MsgBoxStyle.Information)
                Return False
            End If
            Dim intHold As Integer = IIf(Hold = "Hold", 1, 0)
            ' A bill already saved cannot be put on hold; the exception is a held bill being saved
            ' for good (BlnHeldBillForSave), which may carry the hold flag through.
            If intHold = 1 AndAlso BlnHeldBillForSave = False AndAlso mytrans.BlnEditMode Then
                MsgBox("We can't HOLD Saved Invoices, only New Invoices can be placed On HOLD for processing it later.", MsgBoxStyle.Information)
                Return False
            End If
            ' Both values start at 0, so any parent type not listed below writes its lines with
            ' blnQtyIN 0 and a master with BlnStockInsert 0.
            Dim intQtyIn As Integer = 0, intUpdateStock As Integer = 0
            ' The parent type sets the stock direction written to each line: parent 3 gives
            ' intQtyIn 1, parent 16 gives -1, parent 1 gives 0, each with intUpdateStock 1.
            Select Case mytrans.MParentVchTypeID
                Case 1, 4, 5, 44 : intQtyIn = 0 : intUpdateStock = 1
                Case 2, 3, 6, 1005 : intQtyIn = 1 : intUpdateStock = 1
                Case 16 : intQtyIn = -1 : intUpdateStock = 1
            End Select
            ' A held bill always stores BlnStockInsert 0, whatever its parent type.
            If intHold = 1 Then intUpdateStock = 0

            ' Tender: cash, card and mixed bills of sales and returns go through the cash desk,
            ' which refuses a tender short of the bill.
            Dim obCashDesk As clsCashDesk = Nothing
            ' The mode of payment is upper-cased once so that the comparisons below ignore case.
            Dim strMOP As String = cmbMOP.Text.ToUpper
            ' The desk runs only for a non-held, non-import bill of parent 1 or 3 whose mode is
            ' CASH, CARD or MIXED, and, unless the mode is MIXED, only with the cash desk setting
            ' on; a parent-1 bill with mode "Credit" never reaches it.
            If intHold = 0 AndAlso mytrans.BLNImportOnly = False AndAlso (mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 3) _
                AndAlso (mytrans.BLNCASHDESK Or strMOP = "MIXED") AndAlso (strMOP = "CASH" Or strMOP = "CARD" Or strMOP = "MIXED") Then
                ' The cash desk settings are read again each time, just before the desk opens.
                DCSApp.CashDeskSettings = AppSettingsManage("CASHDESKSETTINGS", False, "")
                ' A walk-in customer tenders against the cash customer ledger (101; 100 on returns).
                Dim lngDeskParty As Long = IIf(Val(txtpartyName.Tag & "") > 0, Val(txtpartyName.Tag & ""), IIf(mytrans.MParentVchTypeID = 3, 100, 101))
                ' The desk receives the edit flag, the current InvID (0 on a new bill) and the
                ' balance; it prepares the strInsertSql and strUpdateSql statements that are run
                ' inside the transaction below.
                obCashDesk = New clsCashDesk(mytrans.MVchTypeID, mytrans.BlnEditMode, Val(txtVchNo.Tag & ""), cmbMOP.Text, txtpartyName.Text, lngDeskParty, "Touch", Val(lblBalance.Text), txtMobileNo.Text, mytrans.MParentVchTypeID, mytrans.defcardledgerid)
                frmcashDesk.Loadwindow(obCashDesk, mytrans.LED8_BlnPoleDisplayEnabled, mytrans.LED8_Port, mytrans.LED8_BitPerSecond)
                ' Closing the desk without OK ends the save before anything has been written.
                If frmcashDesk.ShowDialog(Me) <> DialogResult.OK Then Return False
            End If

            ' Bill number: a new bill (or a held one saved for good) takes the next number.
            Dim lngInvID As Long
            ' An edited bill keeps its InvID; it gets a new number only when its number reads as
            ' 0, as with a held bill stored as "?", since Val("?") is 0.
            If mytrans.BlnEditMode AndAlso Val(txtVchNo.Tag & "") > 0 Then
                lngInvID = Val(txtVchNo.Tag & "")
                If intHold = 0 AndAlso Val(txtVchNo.Text) = 0 Then fillVchNo()
            Else
                ' A new bill takes its InvID from GetMaxID on the master table; a held one gets no
                ' bill number.
                lngInvID = GetMaxID(StrMastertableName, "InvID", "", "")
                If intHold = 0 Then fillVchNo()
            End If
            ' A held bill is shown and stored as "?" with no prefix, so its InvNo is "?" and its
            ' AutoNum and SortNumber are 0.
            If intHold = 1 Then
                txtvchnoPrefix.Text = ""
                txtVchNo.Text = "?"
            End If
            ' An InvID of 0 or below stops the save before any statement runs.
            If lngInvID <= 0 Then Return False
            ' An unregistered copy refuses bills past InvID 150 and warns, but still saves, from
            ' 101 to 150; InvID 120 saves with a warning.
            If DCSApp.BlnRegistered = False Then
                If lngInvID > 150 Then
                    MsgBox("Trial Period Expired. Kindly Register your application.", MsgBoxStyle.Critical)
                    Return False
                ElseIf lngInvID > 100 Then
                    NotifyIcon("Registration Warning", "Your trial period is about to expire. Please purchase your CD key and register.", 5000)
                End If
            End If
            ' blnEdit decides UPDATE against INSERT for the master and the lines, and whether
            ' removed lines are purged; an edit with no InvID is saved as a new bill.
            Dim blnEdit As Boolean = mytrans.BlnEditMode AndAlso Val(txtVchNo.Tag & "") > 0

            ' With mblnNoStartTrans set, no transaction is begun, and every later check of
            ' rsSave.BeginTrans then skips both commit and rollback.
            If mblnNoStartTrans = False Then rsSave.BeginTrans = True
            ' Errors are left in rsSave.Exception for SaveStepOK to roll back and report after
            ' each statement.
            rsSave.ShowExceptionAutomatically = False
            If blnEdit Then
                rsSave.AddParam("@InvID", lngInvID)
                rsSave.AddParam("@VchTypeID", mytrans.MVchTypeID)
                ' The old postings are deleted inside the transaction; AccountsPostingAsync writes
                ' the new ones after the commit.
                rsSave.Execute("DELETE FROM tblVoucher WHERE RefID=@InvID AND VchTypeID=@VchTypeID")
                If Not SaveStepOK(rsSave) Then Return False
            End If
            ' One set of master parameters serves both the UPDATE and the INSERT, which use the
            ' same parameter names.
            AddMasterParams(rsSave, lngInvID, intHold, intUpdateStock)
            If blnEdit Then
                ' The UPDATE also sets Cancelled=0, so saving a cancelled bill again restores it,
                ' and StockEffectiveDate takes the bill date.
                rsSave.Execute("UPDATE " & StrMastertableName & " SET LedgerId=@LedgerId, Prefix=@Prefix, AutoNum=@AutoNum, Party=@Party, PartyAddress=@PartyAddress, PartyGSTIN=@PartyGSTIN, StateID=@StateID, BillType=@BillType, PriceListID=@PriceListID, CCID=@CCID, AgentID=@AgentID, InvNo=@InvNo, InvDate=@InvDate, BillTime=@BillTime, MOP=@MOP, TaxModeID=@TaxModeID, SalesManID=@SalesManID, " &
                               "GrossAmt=@GrossAmt, ItemDiscountTotal=@ItemDiscountTotal, TaxAmt=@TaxAmt, Taxable=@Taxable, NonTaxable=@NonTaxable, CGSTTotal=@CGSTTotal, SGSTTotal=@SGSTTotal, IGSTTotal=@IGSTTotal, NetAmount=@NetAmount, OtherExpense=@OtherExpense, UserNarration=@UserNarration, DiscPer=@DiscPer, Discount=@Discount, CashDiscount=@CashDiscount, RoundOff=@RoundOff, " &
                               "VchTypeID=@VchTypeID, SortNumber=@SortNumber, blnHold=@blnHold, EffectiveDate=@EffectiveDate, StockEffectiveDate=@InvDate, RefNo=@RefNo, BillAmt=@BillAmt, Cancelled=0, UserID=@UserID, GSTType=@GSTType, PartyCode=@PartyCode, MobileNo=@MobileNo, Email=@Email, AgentCommMode=@AgentCommMode, AgentCommAmount=@AgentCommAmount, BlnStockInsert=@BlnStockInsert, " &
                               "SystemName=@SystemName, LastUpdateDate=@LastUpdateDate, LastUpdateTime=@LastUpdateTime, FloodCessTot=@FloodCessTot, CounterID=@CounterID, GiftVoucherNo=@GiftVoucherNo, GiftVoucherAmount=@GiftVoucherAmount, CessAmountTot=@CessAmountTot, QtyCompCessAmount=@QtyCompCessAmount, QtyTotal=@QtyTotal, originalsalesinvid=@OriginalID, retuninvid=@ReturnID, returnamount=@ReturnAmount WHERE InvID=@InvID")
                If Not SaveStepOK(rsSave) Then Return False
                rsSave.AddParam("@InvID", lngInvID)
                ' Every line of the bill is first set to blndelete=0; each line written below sets
                ' it back to 1, so rows left at 0 are those no longer in the grid.
                rsSave.Execute("UPDATE " & StrDetailTableName & " SET blndelete=0 WHERE InvID=@InvID")
            Else
                ' A new bill starts uncancelled, with the Converted fields empty or 0 and
                ' CustomerpointsSettled 0.
                rsSave.Execute("INSERT INTO " & StrMastertableName & " (InvId, LedgerId, Prefix, AutoNum, Party, PartyAddress, PartyGSTIN, StateID, BillType, PriceListID, CCID, AgentID, InvNo, InvDate, BillTime, MOP, TaxModeID, SalesManID, GrossAmt, ItemDiscountTotal, TaxAmt, Taxable, NonTaxable, CGSTTotal, SGSTTotal, IGSTTotal, NetAmount, OtherExpense, UserNarration, DiscPer, Discount, CashDiscount, RoundOff, " &
                               "VchTypeID, SortNumber, blnHold, EffectiveDate, StockEffectiveDate, RefNo, BillAmt, Cancelled, UserID, GSTType, PartyCode, MobileNo, Email, AgentCommMode, AgentCommAmount, BlnStockInsert, SystemName, LastUpdateDate, LastUpdateTime, FloodCessTot, CounterID, GiftVoucherNo, GiftVoucherAmount, CessAmountTot, QtyCompCessAmount, QtyTotal, originalsalesinvid, retuninvid, returnamount, ConvertedVchNo, ConvertedVchTypeID, ConvertedParentVchTypeID, CustomerpointsSettled) VALUES " &
                               "(@InvID, @LedgerId, @Prefix, @AutoNum, @Party, @PartyAddress, @PartyGSTIN, @StateID, @BillType, @PriceListID, @CCID, @AgentID, @InvNo, @InvDate, @BillTime, @MOP, @TaxModeID, @SalesManID, @GrossAmt, @ItemDiscountTotal, @TaxAmt, @Taxable, @NonTaxable, @CGSTTotal, @SGSTTotal, @IGSTTotal, @NetAmount, @OtherExpense, @UserNarration, @DiscPer, @Discount, @CashDiscount, @RoundOff, " &
                               "@VchTypeID, @SortNumber, @blnHold, @EffectiveDate, @InvDate, @RefNo, @BillAmt, 0, @UserID, @GSTType, @PartyCode, @MobileNo, @Email, @AgentCommMode, @AgentCommAmount, @BlnStockInsert, @SystemName, @LastUpdateDate, @LastUpdateTime, @FloodCessTot, @CounterID, @GiftVoucherNo, @GiftVoucherAmount, @CessAmountTot, @QtyCompCessAmount, @QtyTotal, @OriginalID, @ReturnID, @ReturnAmount, '', 0, 0, 0)")
            End If
            ' On an edit, RecordCount here comes from the line reset just before; on a new bill it
            ' comes from the INSERT. Zero rows is reported as a clash with another save, and the
            ' transaction is rolled back.
            If Not SaveStepOK(rsSave) OrElse rsSave.RecordCount = 0 Then
                If rsSave.BeginTrans Then rsSave.RollbackTrans = True
                NotifyIcon("Save", "Another bill save in progress. Please try again.", 5000)
                Return False
            End If
            ' The Tag now holds the saved InvID, which the posting, the cancel and a later edit
            ' read back.
            txtVchNo.Tag = lngInvID

            ' Lines: a line read from the saved bill is updated by its ID, a new one inserted; the
            ' stock of each line is posted by Sp_InsertItemStock.
            For i As Integer = 0 To dgvItem.RowCount - 1
                ' Rows that are not item rows are skipped here just as they were in the count
                ' above.
                If Not IsItemRow(i) Then Continue For
                AddLineParams(rsSave, i, lngInvID, intQtyIn)
                ' A line read from the saved bill carries its detail ID in the Tag of the item
                ' cell; a row without one is inserted, even on an edit.
                If blnEdit AndAlso Val(dgvItem.Item(cItemID, i).Tag & "") > 0 Then
                    rsSave.AddParam("@ID", Val(dgvItem.Item(cItemID, i).Tag & ""))
                    ' The UPDATE sets blndelete back to 1, which keeps the row from the purge
                    ' below, and resets BalQty to the line quantity.
                    rsSave.Execute("UPDATE " & StrDetailTableName & " SET SlNo=@SlNo, BatchCode=@BatchCode, Expiry=@Expiry, UnitId=@UnitId, SerialNos=@SerialNos, Qty=@Qty, Free=@Free, Rate=@Rate, MRP=@MRP, iRateDiscPer=@iRateDiscPer, iRateDiscount=@iRateDiscount, ItemDiscountPer=@ItemDiscountPer, ItemDiscount=@ItemDiscount, Discount=@Discount, ITaxableAmount=@ITaxableAmount, TaxPer=@TaxPer, TaxAmount=@TaxAmount, " &
                                   "IGSTTaxAmt=@IGSTTaxAmt, SGSTTaxAmt=@SGSTTaxAmt, CGSTTaxAmt=@CGSTTaxAmt, INetAmount=@INetAmount, ItemId=@ItemId, RateInclusive=@RateInclusive, Prate=@Prate, CRate=@CRate, BatchUnique=@BatchUnique, blnQtyIN=@blnQtyIN, Unit=@Unit, ItemStockID=@ItemStockID, IcessPercent=@IcessPercent, IcessAmt=@IcessAmt, IQtyCompCessPer=@IQtyCompCessPer, IQtyCompCessAmt=@IQtyCompCessAmt, " &
                                   "CGSTTaxPer=@CGSTTaxPer, SGSTTaxPer=@SGSTTaxPer, IGSTTaxPer=@IGSTTaxPer, StockMRP=@StockMRP, BaseCRate=@BaseCRate, BaseCrateTaxInclusive=@BaseCrateTaxInclusive, InonTaxableAmount=@InonTaxableAmount, IAgentCommPercent=@IAgentCommPercent, StrOfferDetails=@StrOfferDetails, BlnOfferItem=@BlnOfferItem, blndelete=1, BalQty=@Qty, GrossAmount=@GrossAmount, iFloodCessPer=@iFloodCessPer, iFloodCessAmt=@iFloodCessAmt, CRateTaxInclusive=@CRateTaxInclusive WHERE ID=@ID")
                Else
                    rsSave.Execute("INSERT INTO " & StrDetailTableName & " (InvID, SlNo, BatchCode, Expiry, UnitId, SerialNos, Qty, Free, Rate, MRP, iRateDiscPer, iRateDiscount, ItemDiscountPer, ItemDiscount, Discount, ITaxableAmount, TaxPer, TaxAmount, IGSTTaxAmt, SGSTTaxAmt, CGSTTaxAmt, INetAmount, ItemId, RateInclusive, Prate, CRate, BatchUnique, blnQtyIN, Unit, ItemStockID, IcessPercent, IcessAmt, IQtyCompCessPer, IQtyCompCessAmt, " &
                                   "CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, StockMRP, BaseCRate, BaseCrateTaxInclusive, InonTaxableAmount, IAgentCommPercent, StrOfferDetails, BlnOfferItem, blndelete, BalQty, GrossAmount, iFloodCessPer, iFloodCessAmt, CRateTaxInclusive) VALUES " &
                                   "(@InvID, @SlNo, @BatchCode, @Expiry, @UnitId, @SerialNos, @Qty, @Free, @Rate, @MRP, @iRateDiscPer, @iRateDiscount, @ItemDiscountPer, @ItemDiscount, @Discount, @ITaxableAmount, @TaxPer, @TaxAmount, @IGSTTaxAmt, @SGSTTaxAmt, @CGSTTaxAmt, @INetAmount, @ItemId, @RateInclusive, @Prate, @CRate, @BatchUnique, @blnQtyIN, @Unit, @ItemStockID, @IcessPercent, @IcessAmt, @IQtyCompCessPer, @IQtyCompCessAmt, " &
                                   "@CGSTTaxPer, @SGSTTaxPer, @IGSTTaxPer, @StockMRP, @BaseCRate, @BaseCrateTaxInclusive, @InonTaxableAmount, @IAgentCommPercent, @StrOfferDetails, @BlnOfferItem, 1, @Qty, @GrossAmount, @iFloodCessPer, @iFloodCessAmt, @CRateTaxInclusive)")
                End If
                ' A failed line ends the save, and the rollback also undoes the master row and the
                ' lines already written.
                If Not SaveStepOK(rsSave) Then Return False
                ' The stock procedure receives the item, the line's serial number, the bill and
                ' the parent type; it runs for held bills too, whose master carries BlnStockInsert
                ' 0.
                rsSave.AddParam("@ItemID", Val(dgvItem.Item(cItemID, i).Value & ""))
                rsSave.AddParam("@SlNo", Val(dgvItem.Item(CSlNo, i).Value & ""))
                rsSave.AddParam("@InvID", lngInvID)
                rsSave.AddParam("@Parent", mytrans.MParentVchTypeID)
                rsSave.Execute("EXEC Sp_InsertItemStock @ItemID, @SlNo, @InvID, @Parent")
                If Not SaveStepOK(rsSave) Then Return False
            Next
            ' Only edits can have lines that were removed; a new bill has none to purge.
            If blnEdit Then
                ' Lines removed from the bill lose their stock and go.
                rsSave.AddParam("@InvID", lngInvID)
                rsSave.AddParam("@Parent", mytrans.MParentVchTypeID)
                rsSave.Execute("EXEC sp_DeleteTranItems @InvID, @Parent")
                If Not SaveStepOK(rsSave) Then Return False
            End If

            ' The tender split the cash desk built, with the bill ID and a row ID filled in.
            If intHold = 0 Then
                If obCashDesk IsNot Nothing Then
                    Dim intRows As Integer = 0
                    ' On an edit, the desk's update statement is tried first with <SALESREFID>
                    ' replaced by the InvID, and RecordCount shows whether a tender row existed.
                    If blnEdit AndAlso obCashDesk.strUpdateSql <> "" Then
                        rsSave.Execute(Replace(obCashDesk.strUpdateSql, "<SALESREFID>", lngInvID))
                        If Not SaveStepOK(rsSave) Then Return False
                        intRows = rsSave.RecordCount
                    End If
                    ' When nothing was updated, as on a new bill or an edit with no earlier tender
                    ' row, the insert runs with <CASHDESKMAXID> taken from GetMaxID on
                    ' tblcashDeskDetails.
                    If intRows = 0 Then
                        rsSave.Execute(Replace(Replace(obCashDesk.strInsertSql, "<CASHDESKMAXID>", GetMaxID("tblcashDeskDetails", "id", "", "")), "<SALESREFID>", lngInvID))
                        If Not SaveStepOK(rsSave) Then Return False
                    End If
                ElseIf blnEdit Then
                    rsSave.AddParam("@InvID", lngInvID)
                    rsSave.AddParam("@VchTypeID", mytrans.MVchTypeID)
                    rsSave.Execute("UPDATE tblCashDeskDetails SET CreditAmount=0, CardAmount=0, WalletsAmount=0, CouponsAmount=0, ChequeAmount=0, BankTransferAmount=0, BillAmount=0, Cash=0, BalanceAmount=0 WHERE VchTypeID=@VchTypeID AND InvID=@InvID")
                    If Not SaveStepOK(rsSave) Then Return False
                End If
            End If
            ' The commit happens only when a transaction was begun.
            If rsSave.BeginTrans Then rsSave.CommitTrans = True
            ' Exception is checked again after the commit so that a failed commit is reported and
            ' the save counts as failed.
            If rsSave.Exception <> "" Then
                MsgBox(rsSave.Exception, MsgBoxStyle.Information)
                Return False
            End If

            ' Everything below runs after the commit, so a failure here leaves the bill saved;
            ' AccountsPostingAsync's result is not checked.
            If intHold = 0 Then
                ' The posting runs to completion before the balance update and reads the InvID
                ' from the Tag set above.
                AccountsPostingAsync()
                ' The ledger balance is recomputed after the postings so that it includes them; a
                ' walk-in bill with no party ledger skips it.
                If Val(txtpartyName.Tag & "") > 0 Then
                    rsSave.AddParam("@LID", Val(txtpartyName.Tag & ""))
                    rsSave.Execute("EXEC Sp_UpdateLedgerBalance @LID")
                End If
                ' The voucher is marked redeemed, against this InvID, only when its discount is
                ' above 0.
                If txtGiftVoucherNo.Text.Trim <> "" AndAlso Val(txtGvDiscount.Text) > 0 Then
                    rsSave.AddParam("@InvID", lngInvID)
                    rsSave.AddParam("@No", txtGiftVoucherNo.Text.Trim)
                    rsSave.Execute("UPDATE tblGiftVoucher SET STATUS='REDEEMED', RedeemSalesID=@InvID WHERE GiftVoucherNo=@No")
                End If
                blnIsWindowDirty = False
                ' Imported bills are saved without a print.
                If mytrans.BLNImportOnly = False Then PrintBillWindows(Nothing, Nothing, 1)
            End If
            Return True
        Catch ex As Exception
            ' Any exception rolls back the open transaction, and the bill stays on screen for
            ' another try.
            If rsSave.BeginTrans Then rsSave.RollbackTrans = True
            MsgBox("Database Server is busy on another process Please Save again " & ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            Return False
        End Try
    End Function

    ''' <summary>After a save statement: False (and the transaction rolled back) when it failed.</summary>
    Private Function SaveStepOK(ByVal rsSave As sqlControl) As Boolean
        ' An empty Exception means the last statement succeeded; every caller returns False at
        ' once otherwise, so one failure ends the save.
        If rsSave.Exception = "" Then Return True
        Dim strError As String = rsSave.Exception
        ' The rollback comes before the message box, so the transaction is not held open while the
        ' message waits.
        If rsSave.BeginTrans Then rsSave.RollbackTrans = True
        MsgBox(strError, MsgBoxStyle.Information)
        Return False
    End Function

    ''' <summary>
    ''' Fills the master-row parameters from the window; combos with no selection fall back to
    ''' DCSApp.stateID for the state, 1 for price list and cost centre, and 0 for agent, tax mode
    ''' and staff.
    ''' </summary>
    Private Sub AddMasterParams(ByVal rsSave As sqlControl, ByVal lngInvID As Long, ByVal intHold As Integer, ByVal intUpdateStock As Integer)
        With rsSave
            .AddParam("@InvID", lngInvID)
            .AddParam("@LedgerId", Val(txtpartyName.Tag & ""))
            .AddParam("@Prefix", txtvchnoPrefix.Text.Trim)
            ' AutoNum and SortNumber both take the numeric bill number, so "125" gives 125 and a
            ' held "?" gives 0.
            .AddParam("@AutoNum", Val(txtVchNo.Text))
            .AddParam("@Party", txtpartyName.Text)
            .AddParam("@PartyAddress", txtpartyAddress.Text)
            .AddParam("@PartyGSTIN", txtGSTNo.Text)
            .AddParam("@StateID", IIf(cmbStateCode.SelectedIndex >= 0, Val(cmbStateCode.ItemData(cmbStateCode.SelectedIndex)), Val(DCSApp.stateID)))
            .AddParam("@BillType", cmbBillType.Text)
            .AddParam("@PriceListID", IIf(cmbPriceList.SelectedIndex >= 0, Val(cmbPriceList.ItemData(cmbPriceList.SelectedIndex)), 1))
            .AddParam("@CCID", IIf(cmbCostCentre.SelectedIndex >= 0, Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 1))
            .AddParam("@AgentID", IIf(cmbagent.SelectedIndex >= 0, Val(cmbagent.ItemData(cmbagent.SelectedIndex)), 0))
            ' InvNo joins the trimmed prefix and the number, so "S" and "125" give "S125".
            .AddParam("@InvNo", txtvchnoPrefix.Text.Trim & txtVchNo.Text)
            .AddParam("@InvDate", dtpVchDate.Value.Date)
            ' BillTime joins the date from dtpVchDate with the time of day from dtpVchTime; a bill
            ' dated 10 March with a time of 14:30 stores 10 March 14:30.
            .AddParam("@BillTime", dtpVchDate.Value.Date.Add(dtpVchTime.Value.TimeOfDay))
            .AddParam("@MOP", cmbMOP.Text)
            .AddParam("@TaxModeID", IIf(cmbTaxMode.SelectedIndex >= 0, Val(cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex)), 0))
            .AddParam("@SalesManID", IIf(cmbStaff.SelectedIndex >= 0, Val(cmbStaff.ItemData(cmbStaff.SelectedIndex)), 0))
            ' The bill totals are read from dgv by position, each passed through Val so that an
            ' empty cell stores 0.
            .AddParam("@GrossAmt", Val(dgv.GetValue(4)))
            .AddParam("@ItemDiscountTotal", Val(dgv.GetValue(9)))
            .AddParam("@TaxAmt", Val(dgv.GetValue(12)))
            .AddParam("@Taxable", Val(dgv.GetValue(10)))
            .AddParam("@NonTaxable", Val(dgv.GetValue(11)))
            .AddParam("@CGSTTotal", Val(dgv.GetValue(13)))
            .AddParam("@SGSTTotal", Val(dgv.GetValue(14)))
            .AddParam("@IGSTTotal", Val(dgv.GetValue(15)))
            .AddParam("@NetAmount", Val(dgv.GetValue(ctax)))
            .AddParam("@OtherExpense", Val(txtOtherExpense.Text))
            .AddParam("@UserNarration", txtNarration.Text)
            .AddParam("@DiscPer", Val(txtDiscper.Text))
            .AddParam("@Discount", Val(txtDiscAmount.Text))
            .AddParam("@CashDiscount", Val(txtCashDiscount.Text))
            .AddParam("@RoundOff", Val(txtRoundOff.Text))
            .AddParam("@VchTypeID", mytrans.MVchTypeID)
            .AddParam("@SortNumber", Val(txtVchNo.Text))
            .AddParam("@blnHold", intHold)
            .AddParam("@EffectiveDate", DtpEffectiveDate.Value.Date)
            .AddParam("@RefNo", txtRefNo.Text)
            .AddParam("@BillAmt", Val(lblBalance.Text))
            .AddParam("@UserID", Val(DCSApp.strUserID))
            .AddParam("@GSTType", dgv.GetValue(cIGST))
            .AddParam("@PartyCode", txtpartySearch.Text)
            .AddParam("@MobileNo", txtMobileNo.Text)
            .AddParam("@Email", txtEmail.Text)
            .AddParam("@AgentCommMode", dgv.GetValue(cAPRate))
            .AddParam("@AgentCommAmount", Val(dgv.GetValue(2)))
            .AddParam("@BlnStockInsert", intUpdateStock)
            .AddParam("@SystemName", DCSApp.StrComputerName)
            ' LastUpdateDate keeps only the date, while LastUpdateTime stores the full current
            ' time.
            .AddParam("@LastUpdateDate", Now.Date)
            .AddParam("@LastUpdateTime", Now)
            .AddParam("@FloodCessTot", Val(dgv.GetValue(19)))
            .AddParam("@CounterID", Val(DCSApp.CounterID))
            .AddParam("@GiftVoucherNo", txtGiftVoucherNo.Text.Trim)
            .AddParam("@GiftVoucherAmount", Val(txtGvDiscount.Text))
            .AddParam("@CessAmountTot", Val(dgv.GetValue(17)))
            .AddParam("@QtyCompCessAmount", Val(dgv.GetValue(18)))
            .AddParam("@QtyTotal", Val(dgv.GetValue(1)))
            .AddParam("@OriginalID", Val(lblReturnDetails.Tag & ""))
            .AddParam("@ReturnID", Val(lblReturnBillDetails.Tag & ""))
            .AddParam("@ReturnAmount", Val(lblReturnAmount.Text))
        End With
    End Sub

    Private Sub AddLineParams(ByVal rsSave As sqlControl, ByVal i As Integer, ByVal lngInvID As Long, ByVal intQtyIn As Integer)
        Dim strBatch As String = dgvItem.Item(cBarCode, i).Value & ""
        ' A missing or non-date expiry is stored as 1 January 2050.
        Dim dtExpiry As Date = New Date(2050, 1, 1)
        If IsDate(dgvItem.Item(CExpiry, i).Value & "") Then dtExpiry = CDate(dgvItem.Item(CExpiry, i).Value)
        With rsSave
            .AddParam("@InvID", lngInvID)
            .AddParam("@SlNo", Val(dgvItem.Item(CSlNo, i).Value & ""))
            ' BatchCode is derived from the barcode cell by GetbatchCodefrombatchMRP, while
            ' BatchUnique keeps the cell's text unchanged.
            .AddParam("@BatchCode", GetbatchCodefrombatchMRP(strBatch))
            .AddParam("@Expiry", dtExpiry)
            .AddParam("@UnitId", Val(dgvItem.Item(CUnit, i).Tag & ""))
            .AddParam("@SerialNos", dgvItem.Item(CSerialNo, i).Value & "")
            .AddParam("@Qty", Val(dgvItem.Item(cQty, i).Value & ""))
            .AddParam("@Free", Val(dgvItem.Item(cFree, i).Value & ""))
            .AddParam("@Rate", Val(dgvItem.Item(cRate, i).Value & ""))
            .AddParam("@MRP", Val(dgvItem.Item(cMRP, i).Value & ""))
            .AddParam("@iRateDiscPer", Val(dgvItem.Item(cRateDiscPer, i).Value & ""))
            ' Some amounts and rates live in cell Tags rather than values: the rate-discount
            ' amount, the cess amounts and the CGST, SGST and IGST percentages.
            .AddParam("@iRateDiscount", Val(dgvItem.Item(cRateDiscPer, i).Tag & ""))
            .AddParam("@ItemDiscountPer", Val(dgvItem.Item(cDiscPer, i).Value & ""))
            .AddParam("@ItemDiscount", Val(dgvItem.Item(cDiscAmount, i).Value & ""))
            .AddParam("@Discount", Val(dgvItem.Item(cBillDisc, i).Value & ""))
            .AddParam("@ITaxableAmount", Val(dgvItem.Item(ctaxable, i).Value & ""))
            .AddParam("@TaxPer", Val(dgvItem.Item(ctaxPer, i).Value & ""))
            .AddParam("@TaxAmount", Val(dgvItem.Item(ctax, i).Value & ""))
            .AddParam("@IGSTTaxAmt", Val(dgvItem.Item(cIGST, i).Value & ""))
            .AddParam("@SGSTTaxAmt", Val(dgvItem.Item(cSGST, i).Value & ""))
            .AddParam("@CGSTTaxAmt", Val(dgvItem.Item(cCGST, i).Value & ""))
            .AddParam("@INetAmount", Val(dgvItem.Item(cNetAmount, i).Value & ""))
            .AddParam("@ItemId", Val(dgvItem.Item(cItemID, i).Value & ""))
            ' "YES" in any case gives 1; any other text goes through Val, so "1" gives 1 and "No"
            ' gives 0.
            .AddParam("@RateInclusive", IIf((dgvItem.Item(cRateinclusive, i).Value & "").ToUpper = "YES", 1, Val(dgvItem.Item(cRateinclusive, i).Value & "")))
            .AddParam("@Prate", Val(dgvItem.Item(cPrate, i).Value & ""))
            .AddParam("@CRate", Val(dgvItem.Item(cCrate, i).Value & ""))
            .AddParam("@BatchUnique", strBatch)
            .AddParam("@blnQtyIN", intQtyIn)
            .AddParam("@Unit", dgvItem.Item(CUnit, i).Value & "")
            ' The stock ID comes from the Tag of the item code cell.
            .AddParam("@ItemStockID", Val(dgvItem.Item(CItemCode, i).Tag & ""))
            .AddParam("@IcessPercent", Val(dgvItem.Item(cCCessPer, i).Value & ""))
            .AddParam("@IcessAmt", Val(dgvItem.Item(cCCessPer, i).Tag & ""))
            .AddParam("@IQtyCompCessPer", Val(dgvItem.Item(cCCompCessQty, i).Value & ""))
            .AddParam("@IQtyCompCessAmt", Val(dgvItem.Item(cCCompCessQty, i).Tag & ""))
            .AddParam("@CGSTTaxPer", Val(dgvItem.Item(cCGST, i).Tag & ""))
            .AddParam("@SGSTTaxPer", Val(dgvItem.Item(cSGST, i).Tag & ""))
            .AddParam("@IGSTTaxPer", Val(dgvItem.Item(cIGST, i).Tag & ""))
            .AddParam("@StockMRP", Val(dgvItem.Item(cStockMRP, i).Value & ""))
            ' BaseCRate repeats CRate, and BaseCrateTaxInclusive and CRateTaxInclusive both take
            ' the tax-inclusive cost rate cell.
            .AddParam("@BaseCRate", Val(dgvItem.Item(cCrate, i).Value & ""))
            .AddParam("@BaseCrateTaxInclusive", Val(dgvItem.Item(cCratewithtax, i).Value & ""))
            .AddParam("@InonTaxableAmount", Val(dgvItem.Item(cNonTaxable, i).Value & ""))
            .AddParam("@IAgentCommPercent", Val(dgvItem.Item(cAgentCommPer, i).Value & ""))
            ' The offer details in the cell's Tag win over its displayed value whenever the Tag is
            ' not empty.
            .AddParam("@StrOfferDetails", IIf((dgvItem.Item(cStrOfferDetails, i).Tag & "") <> "", dgvItem.Item(cStrOfferDetails, i).Tag & "", dgvItem.Item(cStrOfferDetails, i).Value & ""))
            .AddParam("@BlnOfferItem", Val(dgvItem.Item(cBlnOfferItem, i).Value & ""))
            .AddParam("@GrossAmount", Val(dgvItem.Item(cGrossAmt, i).Value & ""))
            .AddParam("@iFloodCessPer", Val(dgvItem.Item(cFloodCessPer, i).Value & ""))
            .AddParam("@iFloodCessAmt", Val(dgvItem.Item(cFloodCessAmt, i).Value & ""))
            .AddParam("@CRateTaxInclusive", Val(dgvItem.Item(cCratewithtax, i).Value & ""))
        End With
    End Sub

    ''' <summary>
    ''' Posts the saved bill to the accounts (tblVoucher, built in dgvAccounts first): per tax rate
    ''' the taxable or exempted value and its CGST/SGST, IGST or VAT, cess, then round off, cash
    ''' discount with the gift voucher, other expense and agent commission, all against the party
    ''' (cash, card ledger or the customer by mode of payment). A bill tendered at the cash desk
    ''' (other than cash) then moves each tender from the customer to its ledger.
    ''' </summary>
    Private Function AccountsPostingAsync() As Boolean
        ' Only parent types 1 to 4 are posted; any other parent returns False and leaves no
        ' postings, because the save already deleted the earlier ones.
        Dim intParent As Integer = mytrans.MParentVchTypeID
        If intParent < 1 Or intParent > 4 Then Return False
        Try
            ' The InvID comes from the Tag that SaveThisBill set after writing the master row.
            Dim lngInvID As Long = Val(txtVchNo.Tag & "")
            Dim strVchNo As String = txtvchnoPrefix.Text & txtVchNo.Text
            Dim intCCID As Integer = IIf(cmbCostCentre.SelectedIndex >= 0, cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), 1)
            Dim intAgent As Integer = IIf(cmbagent.SelectedIndex >= 0, cmbagent.ItemData(cmbagent.SelectedIndex), 0)
            Dim intStaff As Integer = IIf(cmbStaff.SelectedIndex >= 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0)
            ' Choose maps parents 1 to 4 to the type names TaxLedger matches against
            ' TaxParameterType.
            Dim strType As String = Choose(intParent, "SALES", "PURCHASE", "SALESRETURN", "PURCHASERETURN")
            ' Parents 2 and 3 default to ledger 100 and the others to 101; the default stands in
            ' for the customer only when no party ledger is chosen.
            Dim lngDefault As Long = IIf(intParent = 2 Or intParent = 3, 100, 101)
            Dim lngCustomer As Long = IIf(Val(txtpartyName.Tag & "") > 0, Val(txtpartyName.Tag & ""), lngDefault)
            Dim strMOP As String = cmbMOP.Text.ToUpper

            Dim rsDesk As New sqlControl
            rsDesk.AddParam("@VchTypeID", mytrans.MVchTypeID)
            rsDesk.AddParam("@InvID", lngInvID)
            ' The tender row saved in the same transaction as the bill is read back by voucher
            ' type and InvID.
            rsDesk.Open("SELECT Cash, BalanceAmount, CardAmount, CardLID, WalletsAmount, WalletsLID, CouponsAmount, CouponsLID, ChequeAmount, ChequeLID, BankTransferAmount, BankTransferLID FROM tblCashDeskDetails WHERE VchTypeID=@VchTypeID AND InvID=@InvID")
            Dim blnTendered As Boolean = False
            ' A bill counts as tendered only when its mode is not CASH and the saved tender
            ' amounts add to more than 0; a CARD bill with 500 on card is tendered, a CASH bill
            ' never is.
            If strMOP <> "CASH" AndAlso Not rsDesk.eof Then blnTendered = Val(rsDesk("Cash") & "") + Val(rsDesk("CardAmount") & "") + Val(rsDesk("WalletsAmount") & "") + Val(rsDesk("CouponsAmount") & "") + Val(rsDesk("ChequeAmount") & "") + Val(rsDesk("BankTransferAmount") & "") > 0
            Dim lngParty As Long
            ' A tendered bill posts against the customer and clears it through the tenders below;
            ' otherwise the mode picks the party: CASH uses ledger 3, CARD uses the default card
            ' ledger if set, COUNTER uses the default, and any other mode uses the customer.
            If blnTendered Then
                lngParty = lngCustomer
            Else
                Select Case strMOP
                    Case "CASH" : lngParty = 3
                    Case "CARD" : lngParty = IIf(mytrans.defcardledgerid > 0, mytrans.defcardledgerid, lngCustomer)
                    Case "COUNTER" : lngParty = lngDefault
                    Case Else : lngParty = lngCustomer
                End Select
            End If

            ' Lines: description, rate, amount, ledger (income, tax or expense side), its name.
            dgvAccounts.Rows.Clear()
            Dim rsLines As New sqlControl
            rsLines.AddParam("@InvID", lngInvID)
            ' Lines are grouped by tax rate, SGST rate, cess rate and flood cess rate, so each
            ' combination is posted once with summed amounts.
            rsLines.Open("SELECT TaxPer, SGSTTaxPer, SUM(ITaxableAmount) AS Taxable, SUM(InonTaxableAmount) AS NonTaxable, SUM(TaxAmount) AS TaxAmount, SUM(IGSTTaxAmt) AS IGST, SUM(SGSTTaxAmt) AS SGST, SUM(CGSTTaxAmt) AS CGST, " &
                         "IcessPercent, SUM(IcessAmt) AS CessAmt, SUM(IQtyCompCessAmt) AS CompCessAmt, iFloodCessPer, SUM(iFloodCessAmt) AS FloodAmt FROM " & StrDetailTableName & " WHERE InvID=@InvID GROUP BY TaxPer, SGSTTaxPer, IcessPercent, iFloodCessPer")
            ' The exempt ledger follows the parent: 1 gives 40, 2 gives 42, 3 gives 41 and 4 gives
            ' 43.
            Dim lngExempt As Long = Choose(intParent, 40, 42, 41, 43)
            Do While Not rsLines.eof
                Dim dblPer As Double = Val(rsLines("TaxPer") & "")
                ' Non-taxable and taxable amounts are offered for every group; AddAccountLine
                ' drops those that are 0.
                AddAccountLine("NonTaxable", 0, Val(rsLines("NonTaxable") & ""), lngExempt)
                AddAccountLine("Taxable", dblPer, Val(rsLines("Taxable") & ""), TaxLedger("TAXABLE", strType, dblPer))
                If Val(rsLines("IGST") & "") <> 0 Then AddAccountLine("IGSTTax", dblPer, Val(rsLines("IGST") & ""), TaxLedger("TAXIGST", strType, dblPer))
                ' CGST and SGST both take SGSTTaxPer as their rate, for the row and for the ledger
                ' lookup.
                If Val(rsLines("SGST") & "") <> 0 Then AddAccountLine("SGSTTax", Val(rsLines("SGSTTaxPer") & ""), Val(rsLines("SGST") & ""), TaxLedger("TAXSGST", strType, Val(rsLines("SGSTTaxPer") & "")))
                If Val(rsLines("CGST") & "") <> 0 Then AddAccountLine("CGSTTax", Val(rsLines("SGSTTaxPer") & ""), Val(rsLines("CGST") & ""), TaxLedger("TAXCGST", strType, Val(rsLines("SGSTTaxPer") & "")))
                ' When a group has no IGST, SGST or CGST, its whole TaxAmount is posted as VAT to
                ' the "TAX" ledger for that rate.
                If Val(rsLines("IGST") & "") + Val(rsLines("SGST") & "") + Val(rsLines("CGST") & "") = 0 Then AddAccountLine("VATTax", dblPer, Val(rsLines("TaxAmount") & ""), TaxLedger("TAX", strType, dblPer))
                AddAccountLine("TAXCESS", Val(rsLines("IcessPercent") & ""), Val(rsLines("CessAmt") & ""), TaxLedger("TAXCESS", strType, Val(rsLines("IcessPercent") & "")))
                AddAccountLine("TAXCOMPCESS", 0, Val(rsLines("CompCessAmt") & ""), TaxLedger("TAXCOMPCESS", strType, 0))
                AddAccountLine("TAXFLOODCESS", Val(rsLines("iFloodCessPer") & ""), Val(rsLines("FloodAmt") & ""), TaxLedger("TAXFLOODCESS", strType, Val(rsLines("iFloodCessPer") & "")))
                rsLines.MoveNext()
            Loop
            ' Round off posts to ledger 20; a negative round off flips sides in the posting loop.
            AddAccountLine("RoundOff", 0, Val(txtRoundOff.Text), 20)
            ' Other expense posts to CmbledgerId when it is above 0, otherwise to ledger 23.
            AddAccountLine("OtherExpense", 0, Val(txtOtherExpense.Text), IIf(CmbledgerId > 0, CmbledgerId, 23))
            ' Cash discount and a redeemed gift voucher lower what the party owes.
            AddAccountLine("CashDiscount", 0, -(Val(txtCashDiscount.Text) + Val(txtGvDiscount.Text)), IIf(intParent = 2 Or intParent = 4, 38, 39))
            ' Commission is posted only when commission is enabled, the total is non-zero and the
            ' chosen agent has a ledger ID above 0.
            If mytrans.blnCalcAgentCommission AndAlso Val(dgv.GetValue(2)) <> 0 AndAlso cmbagent.SelectedIndex >= 0 AndAlso Val(cmbagent.ItemDataString(cmbagent.SelectedIndex)) > 0 Then
                ' Commission is an expense (ledger 44) owed to the agent's ledger, not to the party.
                AddAccountLine("AgentCommission", 0, Val(dgv.GetValue(2)), 44, Val(cmbagent.ItemDataString(cmbagent.SelectedIndex)))
            End If

            Dim rsDel As New sqlControl
            rsDel.AddParam("@InvID", lngInvID)
            rsDel.AddParam("@VchTypeID", mytrans.MVchTypeID)
            ' Existing postings are deleted first, outside any transaction, so posting the bill
            ' again never duplicates them.
            rsDel.Execute("DELETE FROM tblVoucher WHERE RefID=@InvID AND VchTypeID=@VchTypeID")
            ' One timestamp is shared by every voucher of this bill.
            Dim dtTime As Date = Now
            ' Sales and purchase returns debit the party; purchases and sales returns credit it.
            Dim blnPartyDebit As Boolean = (intParent = 1 Or intParent = 4)
            ' Each row holds the description in cell 0, the amount in cell 2, the ledger in cell 3
            ' and an optional other-side ledger in cell 5.
            For Each r As DataGridViewRow In dgvAccounts.Rows
                If r.IsNewRow Then Continue For
                Dim dblAmount As Double = Val(r.Cells(2).Value & "")
                Dim lngLedger As Long = Val(r.Cells(3).Value & "")
                Dim lngOther As Long = Val(r.Cells(5).Value & "")
                ' Zero amounts and ledger 0, as when TaxLedger finds no ledger for a rate, are
                ' skipped.
                If dblAmount = 0 Or lngLedger = 0 Then Continue For
                If lngOther = 0 Then lngOther = lngParty
                ' The debited ledger is passed first. A sales bill (parent 1) with taxable 1000
                ' debits the party and credits the ledger; a cash discount of -50 flips, so the
                ' discount ledger is debited.
                Dim blnOtherDebit As Boolean = blnPartyDebit Xor (dblAmount < 0)
                ' Commission always takes the second branch, so ledger 44 comes first and the
                ' agent's ledger second.
                If (r.Cells(0).Value & "") = "AgentCommission" Then blnOtherDebit = False
                If blnOtherDebit Then
                    ' The amount is passed as its absolute value because its sign has already
                    ' chosen the side.
                    VoucherInsert(intCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, dtTime, lngOther, lngLedger, lngInvID, strVchNo, (r.Cells(0).Value & "").ToUpper, Math.Abs(dblAmount), 0, intAgent, intStaff, 0, 0, False, txtNarration.Text, "")
                Else
                    VoucherInsert(intCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, dtTime, lngLedger, lngOther, lngInvID, strVchNo, (r.Cells(0).Value & "").ToUpper, Math.Abs(dblAmount), 0, intAgent, intStaff, 0, 0, False, txtNarration.Text, "")
                End If
            Next

            ' Tenders: each one the customer paid clears part of the bill from the customer.
            If blnTendered Then
                ' Cash is reduced by a negative BalanceAmount: Cash 1000 with BalanceAmount -200
                ' posts 800.
                Dim dblCash As Double = Val(rsDesk("Cash") & "")
                If Val(rsDesk("BalanceAmount") & "") < 0 Then dblCash += Val(rsDesk("BalanceAmount") & "")
                ' Each tender row holds a name, an amount and a ledger; cash always goes to ledger
                ' 3 and the others to the ledgers saved at the desk.
                Dim arrTender(,) As Object = {{"CASHPAYMENT", dblCash, 3}, {"CARDPAYMENT", Val(rsDesk("CardAmount") & ""), Val(rsDesk("CardLID") & "")},
                                              {"WALLETPAYMENT", Val(rsDesk("WalletsAmount") & ""), Val(rsDesk("WalletsLID") & "")}, {"COUPONPAYMENT", Val(rsDesk("CouponsAmount") & ""), Val(rsDesk("CouponsLID") & "")},
                                              {"CHEQUEPAYMENT", Val(rsDesk("ChequeAmount") & ""), Val(rsDesk("ChequeLID") & "")}, {"BANKPAYMENT", Val(rsDesk("BankTransferAmount") & ""), Val(rsDesk("BankTransferLID") & "")}}
                For t As Integer = 0 To arrTender.GetUpperBound(0)
                    Dim dblTender As Double = arrTender(t, 1)
                    Dim lngTender As Long = arrTender(t, 2)
                    ' Tenders with no amount or no ledger set are skipped.
                    If dblTender <= 0 Or lngTender <= 0 Then Continue For
                    ' For parents 1 and 4 the tender ledger comes first, ahead of the customer;
                    ' for parents 2 and 3 the order is reversed.
                    If blnPartyDebit Then
                        VoucherInsert(intCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, dtTime, lngTender, lngCustomer, lngInvID, strVchNo, arrTender(t, 0), dblTender, 0, intAgent, intStaff, 0, 0, False, txtNarration.Text, "")
                    Else
                        VoucherInsert(intCCID, mytrans.MVchTypeID, dtpVchDate.Value.Date, dtTime, lngCustomer, lngTender, lngInvID, strVchNo, arrTender(t, 0), dblTender, 0, intAgent, intStaff, 0, 0, False, txtNarration.Text, "")
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            ' The failure is shown but not passed on, since SaveThisBill ignores this result.
            MsgBox(ex.Message & " Accounts posting", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Sub AddAccountLine(ByVal strDesc As String, ByVal dblPer As Double, ByVal dblAmount As Double, ByVal lngLedger As Long, Optional ByVal lngOther As Long = 0)
        ' Amounts that round to 0 at four decimals are dropped, so 0.00004 adds no row.
        If Math.Round(dblAmount, 4) = 0 Then Exit Sub
        ' The row holds the description, rate, formatted amount, ledger, the ledger's alias from
        ' tblLedger, the other-side ledger and an empty last cell; the posting loop reads the
        ' amount back with Val.
        dgvAccounts.Rows.Add(New Object() {strDesc, dblPer, Format(dblAmount, DCSApp.GBizAmtClc), lngLedger, GetTableValue("tblLedger", "LAliasName", "where LID=" & Val(lngLedger)) & "", lngOther, ""})
    End Sub

    ''' <summary>The tax ledger of a kind (TAXABLE, TAXCGST...) for the voucher's side and rate; 0 when none.</summary>
    Private Function TaxLedger(ByVal strParameter As String, ByVal strType As String, ByVal dblPer As Double) As Long
        Dim rsLedger As New sqlControl
        rsLedger.AddParam("@Parameter", strParameter)
        rsLedger.AddParam("@Type", strType)
        rsLedger.AddParam("@Per", dblPer)
        ' The lowest LID matching kind, type and rate wins; ISNULL makes a ledger with no
        ' IGSTTaxPer match a rate of 0, as used for the quantity cess.
        rsLedger.Open("SELECT TOP 1 LID FROM tblLedger WHERE TaxParameter=@Parameter AND TaxParameterType=@Type AND ISNULL(IGSTTaxPer,0)=@Per ORDER BY LID")
        If rsLedger.eof Then Return 0
        Return Val(rsLedger("LID") & "")
    End Function

    ''' <summary>
    ''' Enters an invoice handed over by another module (mdlMain.LoadForm) in this window: party,
    ''' dates and amounts, and each item through the entry fields with its own rate, quantity,
    ''' discounts and tax. With blnAutosave it is saved as an import (no cash desk, no print).
    ''' Returns "" when it went through, otherwise the reason.
    ''' </summary>
    Public Function ImportTransaction(ByVal trans As clstransactionStockJournal, ByVal blnAutosave As Boolean) As Task(Of String)
        Try
            ' BLNImportOnly is set first, so the save below skips the cash desk and the print.
            mytrans.BLNImportOnly = True
            ' The masters are mapped or created before anything else; a non-empty reason aborts
            ' the import with the invoice number in front.
            Dim ret As String = trans.PrepareClassMapIDSandCreateMasters
            If ret <> "" Then Return Task.FromResult("Invoice number : " & trans.InvNo & " Failed to import due to following reasons." & vbCrLf & ret)
            ' The window is cleared and set to a new bill, with Delete and Cancel disabled, before
            ' the imported values go in.
            clearControl()
            mytrans.BlnEditMode = False
            btnDelete.Enabled = False
            btnCancel.Enabled = False
            btnSave.Enabled = True
            txtRefNo.Text = trans.InvNo
            txtpartyName.Tag = Val(trans.LedgerID)
            txtpartySearch.Text = trans.partyCode
            txtpartySearch.Tag = Val(trans.LedgerID)
            txtMobileNo.Text = trans.MobileNo
            txtEmail.Text = trans.Email
            txtpartyName.Text = trans.Party
            txtpartyAddress.Text = trans.PartyAddress
            txtGSTNo.Text = trans.PartyGSTIN
            cmbStateCode.SelectItem(CInt(Val(trans.StateID)))
            cmbBillType.Text = trans.BillType
            ' The mode of payment goes through SetMOPToButton rather than straight into the combo.
            SetMOPToButton(trans.MOP & "")
            cmbTaxMode.SelectItem(CInt(Val(trans.TaxModeID)))
            dtpVchDate.Value = trans.InvDate
            DtpEffectiveDate.Value = trans.EffectiveDate
            txtOtherExpense.Text = trans.OtherExpense
            txtNarration.Text = trans.UserNarration
            txtDiscper.Text = trans.DiscPer
            txtDiscAmount.Text = trans.Discount
            txtCashDiscount.Text = trans.CashDiscount
            txtRoundOff.Text = trans.RoundOff
            For i As Integer = 0 To trans.transItems.Count - 1
                Dim objItem = trans.transItems(i)
                Dim blnFilled As Boolean
                ' An item with no stock ID is looked up by its code and item ID; otherwise it is
                ' looked up by its stock ID alone.
                If objItem.Item.ItemStock.ItemStockID <= 0 Then
                    blnFilled = fillItemSub(objItem.Item.ItemCode, CInt(Val(objItem.Item.ItemID)), 0, "", True, "")
                Else
                    blnFilled = fillItemSub("", 0, CInt(objItem.Item.ItemStock.ItemStockID), "", True, "")
                End If
                ' An item fillItemSub cannot find is skipped without notice, and the bill is built
                ' without it.
                If Not blnFilled Then Continue For
                txtRate.Text = objItem.Rate
                TXTqTY.Text = objItem.Qty
                txtFree.Text = objItem.Free
                txtItemDiscPer.Text = objItem.ItemDiscountPer
                txtItemDiscAmount.Text = objItem.ItemDiscount
                ' CALCTOTAL runs on the entry fields before btnFill_Click, and mintPendingRow is
                ' read first as the row the fill will write.
                CALCTOTAL()
                Dim intRow As Integer = mintPendingRow
                btnFill_Click(Nothing, Nothing)
                ' When that row is out of range, the line keeps the values the item master gave.
                If intRow < 0 OrElse intRow >= dgvItem.RowCount Then Continue For
                ' The invoice's own line values replace what the item master gave.
                dgvItem.Item(cBarCode, intRow).Value = objItem.BatchUnique
                dgvItem.Item(cRateDiscPer, intRow).Value = Val(objItem.iRateDiscPer)
                dgvItem.Item(ctaxPer, intRow).Value = FormatAmt(Val(objItem.TaxPer), DCSApp.Gdecimal)
                ' RateInclusive becomes 1 only when the imported value is exactly 1; anything else
                ' gives 0.
                dgvItem.Item(cRateinclusive, intRow).Value = IIf(objItem.RateInclusive = 1D, 1, 0)
                dgvItem.Item(cMRP, intRow).Value = Val(objItem.MRP)
                dgvItem.Item(cStockMRP, intRow).Value = Val(objItem.StockMRP)
                dgvItem.Item(cPrate, intRow).Value = Val(objItem.Prate)
                dgvItem.Item(cCCessPer, intRow).Value = Val(objItem.IcessPercent)
                dgvItem.Item(cCCompCessQty, intRow).Value = Val(objItem.IQtyCompCessPer)
                dgvItem.Item(cFloodCessPer, intRow).Value = Val(objItem.iFloodCessPer)
                dgvItem.Item(cAgentCommPer, intRow).Value = Val(objItem.IAgentCommPercent)
            Next
            panelsearch.Visible = False
            batchDisplay.Visible = False
            CALCTOTAL()
            ' Without autosave the bill stays on screen for the user, and "" means it loaded.
            If Not blnAutosave Then Return Task.FromResult("")
            ' DoEvents lets pending window updates run before the save reads the grid.
            Application.DoEvents()
            If SaveThisBill() Then Return Task.FromResult("")
            ' A failed save returns the prefix and number the window shows; every Task returned
            ' here is already complete.
            Return Task.FromResult("Prefix : " & txtvchnoPrefix.Text & "; VchNo : " & txtVchNo.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' An exception is shown in a message box and also returned as the prefix-and-number
            ' reason.
            Return Task.FromResult("Prefix : " & txtvchnoPrefix.Text & "; VchNo : " & txtVchNo.Text)
        End Try
    End Function
#End Region

End Class
