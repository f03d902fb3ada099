' Runs a receipt voucher that handles GST. The form works out the tax on each ledger line, saves
' the voucher header and its lines, posts them to the accounts, prints, cancels, and handles keys
' and ledger lookup. CALCTOTAL writes the line values, the per-part rates (kept in cell Tags) and
' the voucher totals (kept at fixed positions of the summary grid dgv). AddVoucherParams later
' reads those same positions, so CALCTOTAL has to run before a save. After a save, txtVchNo.Tag
' holds the voucher's InvId, and saving again, cancelling and printing all use it to find the
' voucher.
Imports System.IO
Imports DCSCustomControls

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>What Enter does in this voucher type (read unqualified in frmReceiptGST.5.vb).</summary>
    Private ReadOnly Property intEnterKeyBehavourMode As Integer
        Get
            ' Passes the value straight through from the voucher type's settings in mytrans, so
            ' the form keeps no copy that could go stale.
            Return mytrans.intEnterKeyBehavourMode
        End Get
    End Property

#Region "Amounts"
    ''' <summary>The tax mode's calculation (0 none, 1 single tax, 2 GST).</summary>
    Private Function TaxCalculation() As Integer
        ' With no tax mode selected, the voucher is treated as having no tax.
        If cmbTaxMode.SelectedIndex < 0 Then Return 0
        ' The calculation kind comes from the item's data string, and Val turns an empty or
        ' non-numeric string into 0, meaning no tax.
        Return Val(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex))
    End Function

    ''' <summary>True when the amount entered already holds the tax.</summary>
    Private Function TaxInclusive() As Boolean
        If cmbTaxMode.SelectedIndex < 0 Then Return False
        ' The item's numeric data is compared with the Inclusive member of mdlMain.TaxMode; every
        ' other mode adds tax on top of the amount.
        Return Val(cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex)) = mdlMain.TaxMode.Inclusive
    End Function

    ''' <summary>Splits an amount into taxable value and tax at the given rate.</summary>
    Private Sub SplitTax(ByVal dblAmount As Double, ByVal dblTaxPer As Double, ByRef dblTaxable As Double, ByRef dblTax As Double)
        ' Inclusive mode takes the tax back out of the amount. For example, 118 at 18% gives a
        ' taxable value of 118*100/118 = 100 and tax of 18.
        If TaxInclusive() Then
            dblTaxable = dblAmount * 100 / (100 + dblTaxPer)
            dblTax = dblAmount - dblTaxable
        Else
            dblTaxable = dblAmount
            ' Exclusive mode adds tax on top of the amount. For example, 100 at 18% gives a
            ' taxable value of 100 and tax of 18.
            dblTax = dblAmount * dblTaxPer / 100
        End If
    End Sub

    ''' <summary>
    ''' Works out the tax and net amount of the line being entered from its amount and the ledger's
    ''' tax rate (row 3 of the detail grid).
    ''' </summary>
    Private Sub calcItemAmount()
        Try
            dblTaxPer = 0
            ' The rate is read only when tax applies and the detail grid has its row 3 (filled by
            ' FillLedgerLine); otherwise the line is worked out at 0%.
            If TaxCalculation() > 0 AndAlso dgvItemMaster.Rows.Count > 3 Then dblTaxPer = Val(dgvItemMaster.Item(1, 3).Value & "")
            DblAmount = Val(txtAmount.Text)
            Dim dblTaxable As Double
            ' The results go into form-level fields rather than locals, so the line being entered
            ' keeps its tax and net values after this returns.
            SplitTax(DblAmount, dblTaxPer, dblTaxable, dbltaxAmount)
            dblGrossValue = DblAmount
            ' Net is the taxable value plus the tax. In inclusive mode this equals the amount
            ' entered (118 stays 118); in exclusive mode it is amount plus tax (100 becomes 118).
            dblInetamount = dblTaxable + dbltaxAmount
            txtNetAmount.Text = FormatAmt(dblInetamount, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates every line (taxable value, tax and its IGST or SGST/CGST parts, net amount) and
    ''' the voucher totals. The parts are IGST when the party's state differs from the company's
    ''' (or the tax mode is Extra IGST), else SGST and CGST halves; each part's rate is kept in the
    ''' cell's Tag.
    ''' </summary>
    Private Sub CALCTOTAL()
        Try
            Dim dblQty, dblGross, dblTaxableTot, dblNonTaxable, dblTaxTot, dblIGST, dblSGST, dblCGST, dblNet As Double
            Dim intCalc As Integer = TaxCalculation()
            ' A voucher counts as interstate only when a state is selected and its ID differs from
            ' the company's. With no state selected, the voucher is intrastate.
            Dim blnInterState As Boolean = cmbStateCode.SelectedIndex >= 0 AndAlso Val(cmbStateCode.ItemData(cmbStateCode.SelectedIndex)) <> Val(DCSApp.stateID)
            ' Extra IGST mode forces IGST whatever state is selected.
            If cmbTaxMode.SelectedIndex >= 0 AndAlso Val(cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex)) = mdlMain.TaxMode.Extra_IGST Then blnInterState = True
            For i As Integer = 0 To DGVItem.RowCount - 1
                ' Rows without a ledger ID, such as the empty new row, are left out of both the
                ' line values and the totals.
                If Val(DGVItem.Item(CledgerID, i).Value & "") <= 0 Then Continue For
                Dim dblAmount As Double = Val(DGVItem.Item(cAmount, i).Value & "")
                ' When the tax mode has no tax calculation, the line's stored rate is ignored, so
                ' its taxable value equals its amount.
                Dim dblPer As Double = IIf(intCalc > 0, Val(DGVItem.Item(ctaxPer, i).Value & ""), 0)
                Dim dblTaxable, dblTax As Double
                SplitTax(dblAmount, dblPer, dblTaxable, dblTax)
                Dim dblLineIGST As Double = 0, dblLineSGST As Double = 0
                ' The tax is split into GST parts only in GST mode (2). In single-tax mode (1),
                ' the tax stays whole and the IGST, SGST and CGST parts are all 0.
                If intCalc = 2 Then
                    ' Intrastate tax is halved between SGST and CGST. For example, 18 of tax at
                    ' 18% gives SGST 9 and CGST 9, while interstate gives IGST 18.
                    If blnInterState Then dblLineIGST = dblTax Else dblLineSGST = dblTax / 2
                End If
                DGVItem.Item(ctaxable, i).Value = FormatAmt(dblTaxable, "")
                DGVItem.Item(ctax, i).Value = FormatAmt(dblTax, "")
                DGVItem.Item(cIGST, i).Value = FormatAmt(dblLineIGST, "")
                ' The Tag keeps the rate of this part, and it is 0 when the part is 0.
                ' SaveToDatabase stores these Tags as the line's IGST, SGST and CGST rates, for
                ' example 18 for IGST, or 9 each for SGST and CGST.
                DGVItem.Item(cIGST, i).Tag = FormatAmt(IIf(dblLineIGST <> 0, dblPer, 0), "")
                DGVItem.Item(cSGST, i).Value = FormatAmt(dblLineSGST, "")
                DGVItem.Item(cSGST, i).Tag = FormatAmt(IIf(dblLineSGST <> 0, dblPer / 2, 0), "")
                ' CGST takes the same value as SGST because each is one half of the same tax.
                DGVItem.Item(cCGST, i).Value = FormatAmt(dblLineSGST, "")
                DGVItem.Item(cCGST, i).Tag = FormatAmt(IIf(dblLineSGST <> 0, dblPer / 2, 0), "")
                DGVItem.Item(cNetAmount, i).Value = FormatAmt(dblTaxable + dblTax, "")
                dblQty += Val(DGVItem.Item(CQty, i).Value & "")
                dblGross += dblAmount
                ' Lines that come out with no tax add to the non-taxable total instead of the
                ' taxable one, so a 0% line is reported as non-taxable.
                If dblTax <> 0 Then dblTaxableTot += dblTaxable Else dblNonTaxable += dblTaxable
                dblTaxTot += dblTax
                dblIGST += dblLineIGST
                dblSGST += dblLineSGST
                dblCGST += dblLineSGST
                dblNet += dblTaxable + dblTax
            Next
            dgv.SetValue(1, FormatAmt(dblQty, ""))
            dgv.SetValue(2, FormatAmt(dblGross, ""))
            dgv.SetValue(3, FormatAmt(dblTaxableTot, ""))
            dgv.SetValue(4, FormatAmt(dblNonTaxable, ""))
            dgv.SetValue(5, FormatAmt(dblTaxTot, ""))
            dgv.SetValue(6, FormatAmt(dblCGST, ""))
            dgv.SetValue(7, FormatAmt(dblSGST, ""))
            dgv.SetValue(8, FormatAmt(dblIGST, ""))
            ' Summary position 9 carries the tax total only in single-tax mode; in GST mode it is
            ' 0 and the tax shows up in the CGST, SGST and IGST totals instead.
            dgv.SetValue(9, FormatAmt(IIf(intCalc = 1, dblTaxTot, 0), ""))
            ' A GSTIN of five or more characters marks the voucher as B2B; a shorter or empty one
            ' makes it B2CS. AddVoucherParams saves this position as the voucher's GST type.
            dgv.SetValue(13, IIf(Len(txtGSTNo.Text) >= 5, "GSTR1 B2B", "GSTR1 B2CS"))
            dgv.SetValue(14, IIf(blnInterState, "INTERSTATE", "INTRASTATE"))
            ' The net total is stored at the summary position indexed by CledgerID.
            ' AddVoucherParams reads @NetAmount back from that same position.
            dgv.SetValue(CledgerID, FormatAmt(dblNet, ""))
            ' The balance label is what PrintReceipt prints as the net amount and turns into
            ' words.
            lblBalance.Text = FormatAmt(dblNet, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

#Region "Saving"
    ''' <summary>
    ''' Writes the voucher (tblAccVoucher) and its ledger lines (tblAccVoucherItem), new or over the
    ''' one open for editing, posts it to the accounts unless msg is "Hold", and prints it. Returns
    ''' False when the database refuses it.
    ''' </summary>
    Private Function SaveToDatabase(ByVal msg As String) As Task(Of Boolean)
        Dim cmd As New sqlControl
        Try
            ' Totals are recalculated first, because the header parameters are read from the
            ' summary grid and the line values and rates from the cells this call fills.
            CALCTOTAL()
            Dim blnHold As Boolean = (msg = "Hold")
            Dim lngInvID As Long
            ' Editing removes the voucher's lines, its account postings for this voucher type and
            ' its header, then writes them all again under the same InvId.
            If mblnEditMode Then
                ' The Tag holds the InvId of the voucher loaded for editing.
                lngInvID = Val(txtVchNo.Tag)
                cmd.AddParam("@InvID", lngInvID)
                cmd.Execute("DELETE FROM tblAccVoucherItem WHERE InvID=@InvID")
                cmd.AddParam("@InvID", lngInvID)
                cmd.AddParam("@VchTypeID", mytrans.MVchTypeID)
                cmd.Execute("DELETE FROM tblVoucher WHERE RefID=@InvID AND VchTypeID=@VchTypeID")
                cmd.AddParam("@InvID", lngInvID)
                cmd.Execute("DELETE FROM " & StrMastertableName & " WHERE InvId=@InvID")
            Else
                ' A new voucher takes its InvId from GetMaxID over the master table.
                lngInvID = GetMaxID(StrMastertableName, "InvId", "", "")
                ' Automatic numbering takes the number again, in case another computer used it.
                If mytrans.Numberingmode <= 0 Then txtVchNo.Text = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
            End If

            ' The header parameters are added just before the insert that uses them.
            AddVoucherParams(cmd, lngInvID, blnHold)
            cmd.Execute("INSERT INTO " & StrMastertableName & " (InvId, VchTypeID, VchType, AutoNum, Prefix, InvNo, InvDate, BillTime, EffectiveDate, LedgerId, Party, partyCode, PartyAddress, PartyGSTIN, MobileNo, Email, StateID, BillType, " &
                        "CCID, TaxModeID, SalesManID, AccLedgerID, DebitCredit, AdavancedMode, SalesTaxtype, transType, GSTType, ChequeNo, ChequeDate, BankName, Status, RefNo, UserNarration, QtyTotal, GrossAmt, Taxable, NonTaxable, " &
                        "TaxAmt, CGSTTotal, SGSTTotal, IGSTTotal, NetAmount, BillAmt, CashDiscount, Cancelled, blnHold, UserID, CounterID, SystemName, VsInvDate, VsChequeDate) VALUES " &
                        "(@InvID, @VchTypeID, @VchType, @AutoNum, @Prefix, @InvNo, @InvDate, @BillTime, @EffectiveDate, @LedgerId, @Party, @Party, '', @PartyGSTIN, @MobileNo, '', @StateID, @BillType, " &
                        "@CCID, @TaxModeID, @SalesManID, @AccLedgerID, @DebitCredit, @AdavancedMode, @SalesTaxtype, @transType, @GSTType, @ChequeNo, @ChequeDate, @BankName, @Status, @RefNo, @UserNarration, @QtyTotal, @GrossAmt, @Taxable, @NonTaxable, " &
                        "@TaxAmt, @CGSTTotal, @SGSTTotal, @IGSTTotal, @NetAmount, @NetAmount, 0, 0, @blnHold, @UserID, @CounterID, @SystemName, @VsInvDate, @VsChequeDate)")
            ' Any database error stops the save and returns False before the Tag or the lines are
            ' touched.
            If cmd.Exception <> "" Then Return Task.FromResult(False)
            ' The InvId is kept in the Tag so that a later save edits this voucher, and cancel and
            ' print can find it.
            txtVchNo.Tag = lngInvID

            ' The serial number counts only the lines that are written, so rows without a ledger
            ' leave no gaps in the numbering.
            Dim intSlNo As Integer = 0
            For i As Integer = 0 To DGVItem.RowCount - 1
                Dim lngLID As Long = Val(DGVItem.Item(CledgerID, i).Value & "")
                If lngLID <= 0 Then Continue For
                intSlNo += 1
                cmd.AddParam("@InvID", lngInvID)
                cmd.AddParam("@LID", lngLID)
                cmd.AddParam("@SlNo", intSlNo.ToString)
                cmd.AddParam("@Qty", Val(DGVItem.Item(CQty, i).Value & ""))
                cmd.AddParam("@Amount", Val(DGVItem.Item(cAmount, i).Value & ""))
                cmd.AddParam("@Taxable", Val(DGVItem.Item(ctaxable, i).Value & ""))
                cmd.AddParam("@TaxPer", Val(DGVItem.Item(ctaxPer, i).Value & ""))
                cmd.AddParam("@TaxAmount", Val(DGVItem.Item(ctax, i).Value & ""))
                cmd.AddParam("@IGSTTaxPer", Val(DGVItem.Item(cIGST, i).Tag & ""))
                cmd.AddParam("@SGSTTaxPer", Val(DGVItem.Item(cSGST, i).Tag & ""))
                cmd.AddParam("@CGSTTaxPer", Val(DGVItem.Item(cCGST, i).Tag & ""))
                cmd.AddParam("@IGSTTaxAmt", Val(DGVItem.Item(cIGST, i).Value & ""))
                cmd.AddParam("@SGSTTaxAmt", Val(DGVItem.Item(cSGST, i).Value & ""))
                cmd.AddParam("@CGSTTaxAmt", Val(DGVItem.Item(cCGST, i).Value & ""))
                cmd.AddParam("@INetAmount", Val(DGVItem.Item(cNetAmount, i).Value & ""))
                cmd.Execute("INSERT INTO tblAccVoucherItem (InvID, LID, SlNo, Qty, Amount, ITaxableAmount, TaxPer, TaxAmount, IGSTTaxPer, SGSTTaxPer, CGSTTaxPer, IGSTTaxAmt, SGSTTaxAmt, CGSTTaxAmt, INetAmount) " &
                            "VALUES (@InvID, @LID, @SlNo, @Qty, @Amount, @Taxable, @TaxPer, @TaxAmount, @IGSTTaxPer, @SGSTTaxPer, @CGSTTaxPer, @IGSTTaxAmt, @SGSTTaxAmt, @CGSTTaxAmt, @INetAmount)")
                If cmd.Exception <> "" Then Return Task.FromResult(False)
            Next

            ' A held voucher is saved but not posted to the accounts.
            If Not blnHold Then AccountsPosting()
            writeuserlog(IIf(mblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), txtvchnoPrefix.Text & txtVchNo.Text, "", txtvchnoPrefix.Text & txtVchNo.Text & " saved", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, lngInvID, mytrans.MVchType)
            NotifyIcon(mytrans.MVchType, "Voucher " & txtvchnoPrefix.Text & txtVchNo.Text & " saved", 3000)
            ' A held voucher is never printed; otherwise it prints only when the voucher type is
            ' set to print immediately or to show a preview.
            If Not blnHold AndAlso (mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW) Then PrintReceipt(False)
            Return Task.FromResult(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            Return Task.FromResult(False)
        End Try
    End Function

    ''' <summary>The voucher's header values as parameters of the next statement.</summary>
    Private Sub AddVoucherParams(ByVal cmd As sqlControl, ByVal lngInvID As Long, ByVal blnHold As Boolean)
        ' Unless the setting is 1, both extra date columns are stored as database NULL.
        Dim vsInvDate As Object = DBNull.Value
        Dim vsChequeDate As Object = DBNull.Value
        ' A date from getVsDate or getVsChkDate takes priority; when that is empty, the text shown
        ' in the matching date picker is used.
        If DCSApp.blnVSDate = 1 Then
            vsInvDate = IIf(getVsDate <> "", getVsDate, bsDatePicker1.Text)
            vsChequeDate = IIf(getVsChkDate <> "", getVsChkDate, BsDatePicker2.Text)
        End If
        ' Each combo's ID is 0 when nothing is selected. The totals come from the summary
        ' positions that CALCTOTAL filled, and @Party is also used for the party code column in
        ' the insert.
        Dim values As New Dictionary(Of String, Object) From {
            {"@InvID", lngInvID}, {"@VchTypeID", mytrans.MVchTypeID}, {"@VchType", mytrans.MVchType}, {"@AutoNum", Val(txtVchNo.Text)},
            {"@Prefix", txtvchnoPrefix.Text}, {"@InvNo", txtvchnoPrefix.Text & txtVchNo.Text}, {"@InvDate", dtpVchDate.Value.Date},
            {"@BillTime", dtpVchTime.Value}, {"@EffectiveDate", DtpEffectiveDate.Value.Date}, {"@LedgerId", Val(txtMobileNo.Tag & "")},
            {"@Party", txtpartySearch.Text}, {"@PartyGSTIN", txtGSTNo.Text}, {"@MobileNo", txtMobileNo.Text},
            {"@StateID", IIf(cmbStateCode.SelectedIndex >= 0, Val(cmbStateCode.ItemData(cmbStateCode.SelectedIndex)), 0)}, {"@BillType", cmbBillType.Text},
            {"@CCID", IIf(cmbCostCentre.SelectedIndex >= 0, Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)},
            {"@TaxModeID", IIf(cmbTaxMode.SelectedIndex >= 0, Val(cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex)), 0)},
            {"@SalesManID", IIf(cmbStaff.SelectedIndex >= 0, Val(cmbStaff.ItemData(cmbStaff.SelectedIndex)), 0)},
            {"@AccLedgerID", IIf(cmbLedger.SelectedIndex >= 0, Val(cmbLedger.ItemData(cmbLedger.SelectedIndex)), 0)},
            {"@DebitCredit", cboDrCr.Text}, {"@AdavancedMode", cboAdvancedMode.Text}, {"@SalesTaxtype", cbotaxType.Text}, {"@transType", cboTranstype.Text},
            {"@GSTType", dgv.GetValue(13)}, {"@ChequeNo", txtChequeno.Text}, {"@ChequeDate", dtpChequedate.Value.Date}, {"@BankName", txtBankName.Text},
            {"@Status", cmbStatus.Text}, {"@RefNo", txtRefNo.Text}, {"@UserNarration", txtNarration.Text}, {"@QtyTotal", Val(dgv.GetValue(1))},
            {"@GrossAmt", Val(dgv.GetValue(2))}, {"@Taxable", Val(dgv.GetValue(3))}, {"@NonTaxable", Val(dgv.GetValue(4))}, {"@TaxAmt", Val(dgv.GetValue(5))},
            {"@CGSTTotal", Val(dgv.GetValue(6))}, {"@SGSTTotal", Val(dgv.GetValue(7))}, {"@IGSTTotal", Val(dgv.GetValue(8))},
            {"@NetAmount", Val(dgv.GetValue(CledgerID))}, {"@blnHold", IIf(blnHold, 1, 0)}, {"@UserID", Val(DCSApp.strUserID)},
            {"@CounterID", Val(DCSApp.CounterID)}, {"@SystemName", DCSApp.StrComputerName}, {"@VsInvDate", vsInvDate}, {"@VsChequeDate", vsChequeDate}}
        ' Every entry becomes a named parameter, so the order of the dictionary does not matter.
        For Each kv As KeyValuePair(Of String, Object) In values
            cmd.AddParam(kv.Key, kv.Value)
        Next
    End Sub

    ''' <summary>Cancels the voucher open for editing: it stays on file marked cancelled, its postings go.</summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Cancelling needs a voucher loaded for editing; on a new entry it only shows a
            ' notice.
            If Not mblnEditMode Then
                NotifyIcon("Voucher Cancel", "Please open a voucher to Cancel", 5000)
                Exit Sub
            End If
            ' The user must hold the cancel right for this voucher type before being asked to
            ' confirm.
            If Not CheckUserPermission(UserActivity.CancelEntry, MVchTypeID & "Key", False, "") Then Exit Sub
            If MsgBox("Are you sure you want to cancel this Voucher", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim lngInvID As Long = Val(txtVchNo.Tag)
            Dim cmd As New sqlControl
            cmd.AddParam("@InvID", lngInvID)
            ' The header row stays on file with Cancelled set to 1, and its item lines are kept
            ' too.
            cmd.Execute("UPDATE " & StrMastertableName & " SET Cancelled=1 WHERE InvId=@InvID")
            cmd.AddParam("@InvID", lngInvID)
            cmd.AddParam("@VchTypeID", mytrans.MVchTypeID)
            ' Only this voucher's postings are removed, matched by both reference and voucher
            ' type, so the accounts no longer include it.
            cmd.Execute("DELETE FROM tblVoucher WHERE RefID=@InvID AND VchTypeID=@VchTypeID")
            writeuserlog(UserActivity.CancelEntry, "CANCELLED", "", txtvchnoPrefix.Text & txtVchNo.Text & " cancelled", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, lngInvID, mytrans.MVchType)
            ' After cancelling, the form is reloaded through LoadWindow for this voucher type.
            LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
            NotifyIcon("Voucher Cancel", "Voucher cancelled", 5000)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Printing"
    ''' <summary>
    ''' Prints the saved voucher with print scheme 1: the print designer (2), the billing printer
    ''' layout (3) or the report (any other; 1, barcode labels, prints nothing for a receipt).
    ''' </summary>
    Private Sub PrintReceipt(ByVal blnTestPrint As Boolean)
        Try
            ' Printing needs a selected print scheme to know which route to take.
            If cmbPrintScheme1.SelectedIndex < 0 Then MsgBox("Print Schemes not loaded", MsgBoxStyle.Critical) : Exit Sub
            ' Only a saved voucher can be printed, because every route reads it by the InvId in
            ' the Tag.
            If Val(txtVchNo.Tag) <= 0 Then MsgBox("Please save the voucher to print", MsgBoxStyle.Information) : Exit Sub
            ' The scheme's data string picks the route, while its numeric data is the scheme ID
            ' passed to the designers.
            Select Case Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex))
                ' Scheme kind 1 does nothing for a receipt, though the print is still written to
                ' the user log below.
                Case 1
                Case 2
                    ' The voucher details are filled in before the designer is opened.
                    FillPrintDetails(False)
                    PD = New frmPrintDesigner
                    PD.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                    PD.Show()
                    ' A test print always stays on screen; a real print goes straight to the
                    ' printer only when the voucher type is set to print immediately.
                    If mytrans.BLNPRINTIMMEDIATELY And Not blnTestPrint Then PD.btnprint_Click(Me, EventArgs.Empty)
                Case 3
                    FillPrintDetails(False)
                    Wp = New frmWindowsPrintDesigner
                    Wp.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                    Wp.Show()
                    If mytrans.BLNPRINTIMMEDIATELY And Not blnTestPrint Then Wp.btnprint_Click(Me, EventArgs.Empty)
                Case Else
                    ' The scheme's stored layout is written to the report file the viewer reads.
                    Dim strReportFile As String = "C:\DCSData\Report1.rdlc"
                    Dim rsLayout As New sqlControl
                    rsLayout.AddParam("@VchTypeID", mytrans.MVchTypeID)
                    rsLayout.AddParam("@ReportName", cmbPrintScheme1.Text)
                    rsLayout.Open("SELECT ReportData FROM tblReportXML WHERE VchTypeID=@VchTypeID AND ReportName=@ReportName")
                    ' The layout file is rewritten only when the scheme has stored layout data;
                    ' otherwise the file already on disk is used.
                    If Not rsLayout.eof AndAlso (rsLayout("ReportData") & "") <> "" Then
                        Try
                            Directory.CreateDirectory(Path.GetDirectoryName(strReportFile))
                            File.WriteAllText(strReportFile, rsLayout("ReportData") & "")
                        Catch ex As Exception
                            ' Without the file the viewer still shows the voucher's data and parameters.
                        End Try
                    End If
                    ' The viewer runs the query text again, so the voucher ID is written into it.
                    Dim rsLines As New sqlControl
                    ' CLng(Val(...)) makes sure only a whole number is joined into the query text.
                    ' The lines come out in the order they were inserted, with each ledger's alias
                    ' and name.
                    rsLines.Open("SELECT I.SlNo, L.LAliasName AS LedgerCode, L.LName AS LedgerName, I.Qty, I.Amount, I.ITaxableAmount, I.TaxPer, I.TaxAmount, I.CGSTTaxAmt, I.SGSTTaxAmt, I.IGSTTaxAmt, I.INetAmount " &
                                 "FROM tblAccVoucherItem I INNER JOIN tblLedger L ON I.LID = L.LID WHERE I.InvID=" & CLng(Val(txtVchNo.Tag)) & " ORDER BY I.ID")
                    Dim NoConvert As New DcsDll.NoConversion
                    ' The header values are passed as report parameters. The amount in words is
                    ' built from the balance label, with double spaces collapsed to single ones.
                    Dim rparam As New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {
                        ReportParameter("CompanyName", DCSApp.CompanyName), ReportParameter("VoucherType", mytrans.MVchType),
                        ReportParameter("InvNo", txtvchnoPrefix.Text & txtVchNo.Text), ReportParameter("InvDate", Format(dtpVchDate.Value, "dd/MMM/yyyy")),
                        ReportParameter("Party", txtpartySearch.Text), ReportParameter("Ledger", cmbLedger.Text), ReportParameter("DebitCredit", cboDrCr.Text),
                        ReportParameter("ChequeNo", txtChequeno.Text), ReportParameter("ChequeDate", Format(dtpChequedate.Value, "dd/MMM/yyyy")),
                        ReportParameter("BankName", txtBankName.Text), ReportParameter("Narration", txtNarration.Text), ReportParameter("RefNo", txtRefNo.Text),
                        ReportParameter("NetAmount", lblBalance.Text),
                        ReportParameter("InWords", NoConvert.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False).Replace("  ", " "))}
                    rv = New frmReportViewer
                    rv.MdiParent = frmMDIParent
                    DockChildForm(rv, "full")
                    rv.Show()
                    ' The viewer is given the layout path, the scheme name, the line data, the
                    ' parameters, the print flags and the row count, and it returns the loaded
                    ' report.
                    Dim lr As Microsoft.Reporting.WinForms.LocalReport = rv.LoadReport(strReportFile, cmbPrintScheme1.Text, rsLines, "Receipt", mytrans.MVchTypeID, rparam, mytrans.BLNPRINTCONFIRMATION, mytrans.BLNPRINTIMMEDIATELY, mytrans.BLNSHOWPREVIEW, blnTestPrint, DGVItem.RowCount)
                    ' Printing goes ahead only when a report was loaded, the voucher type prints
                    ' immediately, and this is not a test print.
                    If lr IsNot Nothing AndAlso mytrans.BLNPRINTIMMEDIATELY AndAlso Not blnTestPrint Then rv.PrintReport()
                    rv.Focus()
            End Select
            ' Every route that gets this far is logged as a print, including scheme kind 1.
            writeuserlog(UserActivity.Printinvoice, "PrintReceipt", "", txtvchnoPrefix.Text & txtVchNo.Text & " has been printed", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtpartySearch.Text, Val(txtVchNo.Tag), mytrans.MVchType)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The print key and button check the print right; a test print does not.
        If Not CheckUserPermission(UserActivity.Printinvoice, MVchTypeID & "Key", False, "") Then Exit Sub
        PrintReceipt(False)
    End Sub

    Private Sub btnTestPrint1_Click(sender As Object, e As EventArgs) Handles btnTestPrint1.Click
        ' A test print opens the chosen layout without sending it straight to the printer.
        PrintReceipt(True)
    End Sub
#End Region

#Region "Keys and ledger search"
    Private Sub frmReceiptGST_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Combinations with Shift or Control are left to other handlers, so only the bare keys
            ' below act.
            If e.Shift Or e.Control Then Exit Sub
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Escape closes the first panel open; with none open it closes the window.
                    If panelsearch.Visible Then
                        panelsearch.Visible = False
                        txtSearch.Focus()
                    ElseIf panelPrintSettings.Visible Then
                        panelPrintSettings.Visible = False
                    ElseIf panelAccounts.Visible Then
                        panelAccounts.Visible = False
                    Else
                        e.Handled = True
                        Me.Close()
                    End If
                Case Keys.F5
                    ' Moving focus to Save first makes the control being edited raise its Leave
                    ' and Validating events before the save starts.
                    btnSave.Focus()
                    btnSave_Click(btnSave, e)
                Case Keys.F6
                    btnPrint_Click(sender, e)
                Case Keys.F7
                    btnCancel_Click(sender, e)
                Case Keys.F3
                    btnSearch_Click(sender, e)
                Case Keys.F8
                    btnRefresh_Click(sender, e)
                Case Keys.F9
                    txtSearch.Focus()
                Case Keys.F12
                    ' F12 goes to the party box only when that box can take input.
                    If txtpartySearch.Visible And txtpartySearch.Enabled Then txtpartySearch.Focus()
                Case Keys.PageUp
                    btnPrevious_Click(sender, e)
                Case Keys.PageDown
                    btnNext_Click(sender, e)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        ' Putting the caret at the end means typing adds to the search text instead of replacing
        ' it.
        txtSearch.SelectionStart = txtSearch.Text.Length
    End Sub

    ''' <summary>
    ''' Up and Down move through the ledger list (Down opens it), Enter takes the selected ledger, or
    ''' the ledger whose code or alias is typed, into the line being entered.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Down, Keys.Up
                    e.Handled = True
                    ' With the list closed, Down opens it filtered by the text typed, and Up does
                    ' nothing.
                    If Not panelsearch.Visible Then
                        If e.KeyCode = Keys.Down Then
                            ShowSubWindow(txtSearch.Text)
                            panelsearch.Visible = True
                            panelsearch.BringToFront()
                        End If
                        Exit Sub
                    End If
                    If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                    Dim intRow As Integer = 0
                    ' The selection moves one row from the selected row; with nothing selected, it
                    ' starts at row 0.
                    If dgvSubMenu.SelectedRows.Count > 0 Then intRow = dgvSubMenu.SelectedRows(0).Index + IIf(e.KeyCode = Keys.Down, 1, -1)
                    ' The row is held inside the list. For example, Up on row 0 gives -1, which
                    ' becomes 0, and Down on the last row stays on the last row.
                    intRow = Math.Max(0, Math.Min(dgvSubMenu.Rows.Count - 1, intRow))
                    dgvSubMenu.ClearSelection()
                    dgvSubMenu.Rows(intRow).Selected = True
                    ' The list scrolls only when the new row is off screen.
                    If Not dgvSubMenu.Rows(intRow).Displayed Then dgvSubMenu.FirstDisplayedScrollingRowIndex = intRow
                Case Keys.Enter
                    ' SuppressKeyPress stops Enter from reaching the text box as a keystroke.
                    e.SuppressKeyPress = True
                    Dim lngLID As Long = 0
                    ' The first cell of the selected list row holds the ledger ID.
                    If panelsearch.Visible AndAlso dgvSubMenu.SelectedRows.Count > 0 Then lngLID = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value & "")
                    ' Without a selection, the typed text must match a ledger's alias or name
                    ' exactly; when several match, TOP 1 takes just one.
                    If lngLID = 0 AndAlso txtSearch.Text.Trim <> "" Then
                        Dim rsLedger As New sqlControl
                        rsLedger.AddParam("@Code", txtSearch.Text.Trim)
                        rsLedger.Open("SELECT TOP 1 LID FROM tblLedger WHERE LAliasName=@Code OR LName=@Code")
                        If Not rsLedger.eof Then lngLID = Val(rsLedger("LID") & "")
                    End If
                    ' Once a ledger is found and loaded, the list closes and entry moves on to the
                    ' amount.
                    If lngLID > 0 AndAlso FillLedgerLine(lngLID) Then
                        panelsearch.Visible = False
                        txtAmount.Focus()
                    Else
                        ' When nothing matches, the list is shown again, filtered by the text
                        ' typed.
                        ShowSubWindow(txtSearch.Text)
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Takes a ledger into the line being entered and its details into the detail grid.</summary>
    Private Function FillLedgerLine(ByVal lngLID As Long) As Boolean
        Dim rsLedger As New sqlControl
        rsLedger.AddParam("@LID", lngLID)
        rsLedger.Open("SELECT LID, LAliasName, LName, IGSTTaxPer, GroupName FROM tblLedger WHERE LID=@LID")
        ' An unknown ledger ID returns False and leaves the line being entered as it was.
        If rsLedger.eof Then Return False
        txtSearch.Text = rsLedger("LAliasName") & ""
        txtSearch.Tag = lngLID
        txtLedgerName.Text = rsLedger("LName") & ""
        txtLedgerName.Tag = lngLID
        ' The detail grid is reset before its rows are filled: row 0 for the name, row 1 for the
        ' alias, row 3 for the rate and row 4 for the group.
        InitSmallGrid()
        dgvItemMaster.Item(1, 0).Value = rsLedger("LName") & ""
        dgvItemMaster.Item(1, 1).Value = rsLedger("LAliasName") & ""
        ' Row 3 gets the ledger's IGST rate, or 0 when the tax mode has no tax. This is the rate
        ' calcItemAmount uses.
        dgvItemMaster.Item(1, 3).Value = IIf(TaxCalculation() > 0, Val(rsLedger("IGSTTaxPer") & ""), 0)
        dgvItemMaster.Item(1, 4).Value = rsLedger("GroupName") & ""
        ' An empty or zero quantity defaults to 1.
        If Val(txtQty.Text) = 0 Then txtQty.Text = 1
        ' The line's tax and net amount are recalculated at once for the ledger just chosen.
        calcItemAmount()
        Return True
    End Function
#End Region

End Class
