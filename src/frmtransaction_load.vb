' LoadWindow prepares the transaction form, either blank for a new voucher or filled from a saved
' voucher whose invoice id is passed in. It stores the voucher-type and edit flags, fills the
' ledger list, sets the allowed date range, and in edit mode reads one header row from the master
' table and the item rows from the detail table into the form's controls, footer cells and
' DGVItem. As loading goes on, cancelled, held, converted and partly-consumed vouchers each change
' which of Save, Cancel, Hold and Delete stay enabled. It then recomputes totals with CALCTOTAL
' and collapses one button column of tlpButtons according to edit and held state. Failures return
' False, after a message box or a forced close.
Imports InventoryBiz.mytrans
Imports System.Drawing.Printing
Partial Public Class frmtransaction
    Inherits Form

    ''' <summary>
    ''' Returns True once the header row is found, or for a new voucher. It returns False if the
    ''' header is missing, if the stored cost centre is not offered, or if any exception occurs.
    ''' refID is the InvId used by both queries. An ItemID above zero highlights the matching grid
    ''' rows.
    ''' </summary>
    Public Function LoadWindow(VchType As String, blnedit As Boolean, Optional refID As Long = -1,
                            Optional AdnlRefNO As String = "",
                     Optional blnSupressUserPermission As Boolean = False,
                      Optional VchtypeID As Long = 1, Optional ParentVchTypeID As Long = 1,
                      Optional ItemID As Integer = -1,
                               Optional blnNoStartTrans As Boolean = False) As Boolean
        ' ForceClose is set to True below only when a cost-centre check closes the form. Resetting
        ' it here stops an earlier forced close from carrying over into this load.
        mytrans.ForceClose = False

        ' The progress form is shown only while the detail rows load, and it is disposed after the
        ' item loop.
        Dim f As New frmProgress
        Try
            ' Shared sales-permission state is reset on every load, so values left by a previously
            ' opened voucher do not apply to this one.
            DCSApp.SalePvchtype = 0
            DCSApp.CheckUserPermissionsales = False
            frmpasswordSales.lblPwdStatus.Text = 0

            ' Spaces are stripped from the voucher type, so "Sales Return" is stored as
            ' "SalesReturn".
            MVchType = Replace(VchType, " ", "")
            MVchTypeID = VchtypeID
            MParentVchTypeID = ParentVchTypeID
            BlnEditMode = blnedit

            If blnSupressUserPermission = False Then
            End If
            mblnNoStartTrans = blnNoStartTrans

            ' The default is failure, so any early exit before the header row is found reports
            ' False.
            LoadWindow = False
            ' Every action button starts disabled. The branches below enable only the buttons that
            ' suit the loaded voucher.
            btnDelete.Enabled = False
            btnCancel.Enabled = False
            btnSave.Enabled = False

            panelHold.Visible = False
            panelsearch.Visible = False
            panelPrintSettings.Visible = False
            ' DoEvents lets the form repaint the hidden panels before the ledger query blocks the
            ' UI thread.
            Application.DoEvents()
            CmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
            CmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ' Fills CmbLedger with ledger ids and alias names, leaving out ledgers whose group is
            ' 'NONE' and sorting by alias. Because autocomplete uses ListItems, suggestions come
            ' only from these loaded entries.
            loadcontrol(CmbLedger, "Select distinct lid,Laliasname from tblledger where groupname not IN('NONE') order by Laliasname", False, False, False, False)

            CmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
            CmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend

            ' For voucher type id 1005 the picker covers the year before the financial year. If
            ' the year starts on day D, dates from D-365 to D-1 are allowed and the default is
            ' D-1.
            If MVchTypeID = 1005 Then
                dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy")
                dtpVchDate.MinDate = Format(DateAdd(DateInterval.Day, -365, DCSApp.FyStartDate), "dd/MMM/yyyy")
                dtpVchDate.Value = Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy")

            Else
                ' Otherwise the picker runs from the financial-year start to one day past its end,
                ' and defaults to the application date. Format turns each date into a string that
                ' VB converts back to a Date on assignment, which drops the time of day.
                dtpVchDate.MinDate = DCSApp.FyStartDate
                dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy")
                dtpVchDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")

            End If

            ' When blnVSDate is 1 the BS-date panels are shown and the standard date panels
            ' hidden; otherwise the reverse. In both cases the effective-date panel that is active
            ' follows blnShowEfectiveDate.
            If DCSApp.blnVSDate = 1 Then
                TableLayoutPanelBSVdate.Visible = True
                TableLayoutPanelVSdate.Visible = False
                tlpEffectiveDateBS.Visible = blnShowEfectiveDate


                tlpEffectiveDate.Visible = False

            Else
                tlpEffectiveDate.Visible = blnShowEfectiveDate
                TableLayoutPanelVSdate.Visible = True
                TableLayoutPanelBSVdate.Visible = False

                tlpEffectiveDate.Visible = blnShowEfectiveDate
                tlpEffectiveDateBS.Visible = False

            End If
            ' The same sqlControl variable first holds the header query and is later replaced for
            ' the detail query.
            Dim oRsTrans As New sqlControl
            ' BlnEditMode stays False unless the edit branch below sets it to True.
            BlnEditMode = False
            If blnedit = True Then
                ' The form is cleared before the stored values are written into it, so fields
                ' missing from the saved record do not keep values from an earlier voucher.
                clearControl()
                BlnEditMode = True  ''so no Code generated
                BlnEditMode = True
                btnDelete.Enabled = False
                btnCancel.Enabled = True
                btnSave.Enabled = True
                btnCancel.Enabled = True
                btnHold.Enabled = True
                ' Reads the single header row for InvId = refID. The left join keeps the row even
                ' if its ledger no longer exists. CurrentBalance comes from dbo.getCurrentBalance
                ' rounded to Gdecimal places, ISNULL turns a null Cancelled into 0, and null BS
                ' dates get a fixed fallback so the BsDate constructors below always receive a
                ' value.
                oRsTrans.Open("SELECT S.AutoNumRefNo, S.AckNo,S.AckDt,S.Irn,S.SignedInvoice,S.SignedQRCode,S.Status,S.EwbNo,S.EwbDt,S.EwbValidTill,S.Remarks,S.EInvoiceIRN,round(CONVERT(float, dbo.getCurrentBalance(LID,0))," & DCSApp.Gdecimal & ") as CurrentBalance,GiftVoucherNo,GiftVoucherAmount,ExtraCharges,DeliveryDetails, DespatchDetails,TermsOfDelivery,CustomerpointsSettled,ConvertedParentVchTypeID,ConvertedVchTypeID,ConvertedVchNo, BlnConverted,AgentLID,AgentCommMode,AgentCommAmount,  BlnHold,    ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.LedgerId, S.Party, S.PartyAddress, S.PartyGSTIN, S.StateID, S.BillType, S.partyCode, S.MobileNo, S.Email, S.Prefix, S.PriceListID,s.destCCID , S.CCID, S.AgentID,   S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.ItemDiscountTotal, S.TaxAmt, S.Taxable, S.NonTaxable, S.CGSTTotal, S.SGSTTotal, S.RefNo, S.EffectiveDate, S.IGSTTotal,S.NetAmount, S.OtherExpense, S.UserNarration, S.DiscPer, S.Discount, S.CashDiscount, S.RoundOff,isnull(S.VsInvDate,'2059/03/07') as VsInvDate,S.RoundOff,isnull(S.VsEffectiveDate,'2059/03/07') as VsEffectiveDate,  dbo.tblLedger.LName, dbo.tblLedger.LAliasName FROM   " & StrMastertableName & " AS S LEFT OUTER JOIN  dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID   WHERE(S.InvId = " & refID & ") ")
                ' No header row means the voucher cannot be shown; that case is handled in the
                ' Else branch at the end.
                If Not oRsTrans.eof Then

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    ''Code for other expenses 
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Dim strLEdgerid As String
                    ' For voucher type ids 1 and 2, the other-expense ledger is found through the
                    ' tblVoucher row narrated 'OTHEREXPENSE' for this voucher type, cost centre
                    ' and RefID. With no such row, CmbledgerId is 0 and the label reverts to
                    ' "Other Expense". Otherwise the label shows that ledger's name and GrpLedger
                    ' is hidden.
                    If MVchTypeID = 1 Or MVchTypeID = 2 Then
                        strLEdgerid = ""
                        CmbledgerId = 0
                        strLEdgerid = GetTableValue("tblVoucher", "isnull(crlid,0) ", "where  UserNarration ='OTHEREXPENSE' and vchtypeid = " & MVchTypeID & " and ccid = " & Val(oRsTrans("CCID")) & " AND RefID=" & refID)
                        If strLEdgerid = "" Then
                            CmbledgerId = 0
                            lblOtherexpense.Text = ""
                            lblOtherexpense.Text = "Other Expense"
                        Else

                            CmbledgerId = strLEdgerid
                            CmbledgerName = GetTableValue("tblledger", "LName", "where   lid=" & CmbledgerId)
                            GrpLedger.Visible = False
                            lblOtherexpense.Text = ""
                            lblOtherexpense.Text = CmbledgerName
                        End If
                    End If

                    ' The load counts as successful from this point on. Only the cost-centre
                    ' checks below can turn it back to False.
                    LoadWindow = True
                    mblnCancelled = False
                    ' A cancelled voucher keeps Delete available but cannot be cancelled again.
                    If IsDBNull(oRsTrans("Cancelled")) = False Then
                        mblnCancelled = oRsTrans("Cancelled")
                        If mblnCancelled = True Then
                            NotifyIcon("Cancelled", "This is a cancelled voucher.", 5000)
                            btnDelete.Enabled = True
                            btnCancel.Enabled = False
                        End If
                    End If
                    ' BlnHeldBillForSave decides later which button column is collapsed. A held
                    ' bill gets Delete and Cancel enabled.
                    If Val(oRsTrans("BlnHold")) = 1 Then
                        BlnHeldBillForSave = True
                        MsgBox("This bill is on HOLD.", vbExclamation)
                        btnDelete.Enabled = True
                        btnCancel.Enabled = True
                    End If
                    ' The voucher number and prefix are taken from AutoNum and Prefix.
                    If mytrans.Numberingmode = 2 Then
                        txtVchNo.Text = oRsTrans("AutoNum")
                        txtvchnoPrefix.Text = oRsTrans("Prefix")
                    Else
                        txtVchNo.Text = oRsTrans("AutoNum")
                        txtvchnoPrefix.Text = oRsTrans("Prefix")
                    End If
                    ' A held bill shows "?" in place of the number and reference just loaded.
                    If Val(oRsTrans("BlnHold")) = 1 Then
                        txtVchNo.Text = "?"
                        txtRefNo.Text = "?"
                    End If
                    txtEInvoiceIRN.Text = oRsTrans("EInvoiceIRN")
                    ' The Tag holds the invoice id. InsertDeleteExtraCosts reads it back further
                    ' down.
                    txtVchNo.Tag = oRsTrans("InvID")
                    ' Party details are filled only when a ledger is linked. With LedgerID 0, the
                    ' party fields keep the cleared values. FillParty runs only when offers apply.
                    If oRsTrans("LedgerID") > 0 Then

                        txtpartyName.Tag = oRsTrans("LedgerID")

                        txtpartySearch.Text = oRsTrans("PartyCode")

                        txtpartySearch.Tag = oRsTrans("PartyCode")

                        txtMobileNo.Text = oRsTrans("MobileNo")
                        txtEmail.Text = oRsTrans("email")
                        txtpartyName.Text = oRsTrans("Party")

                        If BLNAPPLYOFFER = True Then FillParty(oRsTrans("PartyCode"), "")
                    End If

                    ' The header query wraps Cancelled in ISNULL, so this direct read always gets
                    ' 0 or the stored value.
                    mblnCancelled = oRsTrans("Cancelled")
                    dtpVchDate.Enabled = blnDateFormatter
                    ' For parent type 1005 the range is widened again before the stored date is
                    ' assigned. DateTimePicker throws when Value falls outside MinDate and
                    ' MaxDate, and that exception would land in the Catch and fail the load.
                    If mytrans.MParentVchTypeID = 1005 Then
                        dtpVchDate.MaxDate = Format(DateAdd(DateInterval.Day, -1, DCSApp.FyEndDate), "dd/MMM/yyyy")
                        dtpVchDate.MinDate = Format(DateAdd(DateInterval.Day, -365, DCSApp.FyStartDate), "dd/MMM/yyyy")
                        dtpVchDate.Value = Format(DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate), "dd/MMM/yyyy")
                    End If
                    ' The stored invoice date must lie within the range set above, or the picker
                    ' throws and the load returns False.
                    dtpVchDate.Value = Format(CDate(oRsTrans("InvDate")), "dd/MMM/yyyy")
                    dtpVchTime.Value = oRsTrans("BillTime")
                    ' The stored e-invoice acknowledgement and e-way bill fields are copied into
                    ' einvoiceSignedJSON. AckNo is passed through Val to give a number.
                    einvoiceSignedJSON.AckNo = Val(oRsTrans("AckNo"))

                    einvoiceSignedJSON.AckDt = oRsTrans("AckDt")
                    einvoiceSignedJSON.Irn = oRsTrans("Irn")
                    einvoiceSignedJSON.SignedInvoice = oRsTrans("SignedInvoice")
                    einvoiceSignedJSON.SignedQRCode = oRsTrans("SignedQRCode")
                    einvoiceSignedJSON.Status = oRsTrans("Status")
                    einvoiceSignedJSON.EwbNo = oRsTrans("EwbNo")
                    einvoiceSignedJSON.EwbDt = oRsTrans("EwbDt")
                    einvoiceSignedJSON.EwbValidTill = oRsTrans("EwbValidTill")
                    einvoiceSignedJSON.Remarks = oRsTrans("Remarks")
                    txtpartyAddress.Text = oRsTrans("PartyAddress")
                    txtGSTNo.Text = oRsTrans("PARTYGSTIN")
                    ' In BS-date mode the stored invoice and effective date strings are turned
                    ' into BsDate values for the two BS pickers.
                    If DCSApp.blnVSDate = 1 Then
                        Dim evalue As String
                        Dim VsInvoice As BSDateLibrary.BsDate
                        Dim edate1 As String
                        Dim VsEffective As BSDateLibrary.BsDate

                        evalue = oRsTrans("VsInvDate")
                        VsInvoice = New BSDateLibrary.BsDate(evalue)
                        bsDatePicker1.Value = VsInvoice

                        edate1 = oRsTrans("VsEffectiveDate")
                        VsEffective = New BSDateLibrary.BsDate(edate1)
                        BsDatePicker2.Value = VsEffective


                    End If

                    ' The combos are positioned by the ids stored in the header.
                    cmbStateCode.SelectItem(Val(oRsTrans("StateID")))
                    cmbStateCode.Visible = True
                    cmbBillType.Text = oRsTrans("BillType")
                    cmbPriceList.SelectItem(Val(oRsTrans("PriceListID")))
                    cmbCostCentre.SelectItem(Val(oRsTrans("CCID")))
                    Application.DoEvents()
                    ' With cost centres enabled, the stored CCID is selected a second time if
                    ' needed. If the selected entry still differs, that cost centre is not in the
                    ' list. For example, a stored CCID of 3 with a list offering only 1 and 2 sets
                    ' ForceClose, closes the form and returns False.
                    If DCSApp.BlnCostCentre = True Then
                        If cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) <> CInt(Val(oRsTrans("CCID"))) Then cmbCostCentre.SelectItem(Val(oRsTrans("CCID")))

                        If cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) <> CInt(Val(oRsTrans("CCID"))) Then
                            MsgBox("This bill Is associated with another cost centre. Current voucher settings has no permission for that cost centre.")
                            mytrans.ForceClose = True
                            Me.Close()
                            LoadWindow = False
                            Exit Function

                        End If
                    End If



                    ' The destination cost centre is applied only when stored. For parent types
                    ' 16, 90 and 5, the same rule as above forces a close if it is not offered.
                    If IsDBNull(oRsTrans("destCCID")) = False Then cboDestCostCentre.SelectItem(Val(oRsTrans("destCCID")))
                    Application.DoEvents()
                    If DCSApp.BlnCostCentre = True And (mytrans.MParentVchTypeID = 16 Or mytrans.MParentVchTypeID = 90 Or mytrans.MParentVchTypeID = 5) Then

                        If cboDestCostCentre.ItemData(cboDestCostCentre.SelectedIndex) <> CInt(Val(oRsTrans("destCCID"))) Then
                            MsgBox("This bill Is associated with another cost centre. Current voucher settings has no permission for that cost centre.")
                            mytrans.ForceClose = True
                            Me.Close()
                            LoadWindow = False
                            Exit Function

                        End If
                    End If

                    cmbagent.SelectItem(Val(oRsTrans("AGENTID")))
                    cmbMOP.Text = oRsTrans("MOP")
                    cmbTaxMode.SelectItem(oRsTrans("taxmodeID").ToString)

                    cmbStaff.SelectItem(oRsTrans("SalesmanID").ToString)
                    ' cmbagent.Tag holds the agent's ledger id, or 0 when none is stored. When
                    ' commission is calculated, the selection handler is called directly with
                    ' Nothing arguments to recompute it.
                    cmbagent.Tag = IIf(IsDBNull(oRsTrans("AgentLID")) = True, 0, oRsTrans("AgentLID"))
                    If blnCalcAgentCommission = True Then cmbagent_SelectedIndexChanged(Nothing, Nothing)
                    txtRefNo.Text = oRsTrans("RefNo")
                    ' The visible reference text and its stored auto-number are kept apart, in
                    ' Text and in Tag.
                    txtRefNo.Tag = oRsTrans("AutoNumRefNo")
                    ' The effective date is assigned only when one is stored.
                    If oRsTrans("EffectiveDate") <> "" Then DtpEffectiveDate.Value = CDate(oRsTrans("EffectiveDate"))

                    'FILL THE FOOTER INFO FIRST WHEN ROWCOUNT = 0


                    dgv.SetValue(4, IIf(IsDBNull(oRsTrans("GrossAmt")) = True, "0.00", oRsTrans("GrossAmt")))
                    ' Header totals go into the footer cells by column index, and each null total
                    ' is shown as "0.00".
                    dgv.SetValue(9, IIf(IsDBNull(oRsTrans("ItemDiscountTotal")) = True, "0.00", oRsTrans("ItemDiscountTotal")))
                    dgv.SetValue(10, IIf(IsDBNull(oRsTrans("Taxable")) = True, "0.00", oRsTrans("Taxable")))
                    dgv.SetValue(11, IIf(IsDBNull(oRsTrans("NonTaxable")) = True, "0.00", oRsTrans("NonTaxable")))
                    dgv.SetValue(13, IIf(IsDBNull(oRsTrans("CGSTTotal")) = True, "0.00", oRsTrans("CGSTTotal")))
                    dgv.SetValue(14, IIf(IsDBNull(oRsTrans("SGSTTotal")) = True, "0.00", oRsTrans("SGSTTotal")))
                    dgv.SetValue(15, IIf(IsDBNull(oRsTrans("IGSTTotal")) = True, "0.00", oRsTrans("IGSTTotal")))
                    dgv.SetValue(20, IIf(IsDBNull(oRsTrans("NetAmount")) = True, "0.00", oRsTrans("NetAmount")))
                    txtOtherExpense.Text = oRsTrans("OtherExpense")
                    txtNarration.Text = oRsTrans("UserNarration")
                    txtDiscper.Text = oRsTrans("DiscPer")
                    txtDiscAmount.Text = oRsTrans("Discount")
                    txtCashDiscount.Text = oRsTrans("CashDiscount")
                    txtRoundOff.Text = oRsTrans("RoundOFF")
                    ' The balance label starts at the stored net amount.
                    lblBalance.Text = oRsTrans("NetAmount")
                    ' For voucher type id 1 the net amount as loaded is kept in WhatsupPaidAmtOld.
                    If VchtypeID = 1 Then
                        DCSApp.WhatsupPaidAmtOld = 0
                        DCSApp.WhatsupPaidAmtOld = Val(oRsTrans("NetAmount"))
                    End If

                    txtCashDiscount.Text = oRsTrans("CashDiscount")
                    If IsDBNull(oRsTrans("GiftVoucherNo")) = False Then txtGiftVoucherNo.Text = oRsTrans("GiftVoucherNo")
                    If IsDBNull(oRsTrans("GiftVoucherAmount")) = False Then txtGvDiscount.Text = oRsTrans("GiftVoucherAmount")

                    ' ExtraCharges is kept in the button's Tag and shown in its text, so a stored
                    ' 150 reads "Extra Charges : 150". A positive amount is copied to
                    ' txtCostAllocation, and the saved extra costs are handled for this invoice
                    ' id.
                    btnLandingCost.Tag = IIf(IsDBNull(oRsTrans("ExtraCharges")) = True, "0.00", oRsTrans("ExtraCharges"))
                    btnLandingCost.Text = "Extra Charges : " & btnLandingCost.Tag
                    If Val(btnLandingCost.Tag) > 0 Then
                        txtCostAllocation.Text = btnLandingCost.Tag

                        InsertDeleteExtraCosts(False, Val(txtVchNo.Tag), True)
                    End If
                    If IsDBNull(oRsTrans("DeliveryDetails")) = False Then txtDeliveryDetail.Text = oRsTrans("DeliveryDetails")

                    If IsDBNull(oRsTrans("DespatchDetails")) = False Then txtDespatchDetail.Text = oRsTrans("DespatchDetails")

                    If IsDBNull(oRsTrans("TermsOfDelivery")) = False Then txtTermsofDelivery.Text = oRsTrans("TermsOfDelivery")
                    ' The points label is cleared first. It is marked "SETTLENOW" only when
                    ' settled points are above zero, and its text then reports the settled count.
                    lblCustomerPoints.Tag = ""
                    lblCustomerPoints.Text = ""
                    If MVchTypeID = 2 Or MVchTypeID = 6 Or MVchTypeID = 1005 Then


                    End If


                    If IsDBNull(oRsTrans("CustomerpointsSettled")) = False Then
                        If Val(oRsTrans("CustomerpointsSettled")) > 0 Then
                            lblCustomerPoints.Tag = "SETTLENOW"
                            lblCustomerPoints.Text = "Settled " & oRsTrans("CustomerpointsSettled") & "Points"
                        End If
                    End If
                    ' The agent commission mode and amount go into the footer cells, with "NONE"
                    ' and "0.00" standing in for nulls.
                    dgv.SetValue(cNetAmount, IIf(IsDBNull(oRsTrans("AgentCommMode")) = True, "NONE", oRsTrans("AgentCommMode")))
                    dgv.SetValue(2, IIf(IsDBNull(oRsTrans("AgentCommAmount")) = True, "0.00", oRsTrans("AgentCommAmount")))
                    ' A voucher not flagged as converted but carrying ConvertedVchNo was built
                    ' from other vouchers. Save, Cancel and Hold are disabled, and the source
                    ' voucher numbers are shown.
                    mConvertionTYpe = ""
                    If Val(oRsTrans("blnConverted")) = 0 Then
                        If Trim(oRsTrans("ConvertedVchNo")) <> "" Then
                            NotifyIcon("Hi this voucher Is loaded from Other Vouchers ", "This voucher Is processed from Order /Delivery receipt Note/Quotation", 5000)

                            btnSave.Enabled = False
                            btnCancel.Enabled = False
                            btnHold.Enabled = False
                            lblSelectedVChIDS.Text = oRsTrans("ConvertedVchNo")


                            ' The parent type of the source picks the mode: 5 or 6 is "NOTES", 18
                            ' is "QUOTATION", and 14 or 15 is "ORDER". Each case disables the
                            ' other source buttons, checks its own button and calls that button's
                            ' handler directly. It then selects the source voucher type and
                            ' reloads the listed source vouchers. Any other value leaves only the
                            ' disabling done above.
                            Select Case Val(oRsTrans("ConvertedParentVchTypeID"))

                                Case 5, 6 'notes processing
                                    btnholdshow.Enabled = False
                                    btnQuotation.Enabled = False
                                    btnOrder.Enabled = False
                                    btnCancelledShow.Enabled = False
                                    BtnAllShow.Enabled = False
                                    txtSearchVchNo.Enabled = False
                                    btnNotesProcessing.Enabled = True
                                    btnNotesProcessing.Checked = True
                                    mConvertionTYpe = "NOTES"
                                    btnNotesProcessing_CheckedChanged(Nothing, Nothing)
                                    cmbVchtype.SelectItem(Val(oRsTrans("convertedvchtypeid")))
                                    LOADCONVERTVOUCHERS("", lblSelectedVChIDS.Text)
                                    btnConvert.Font = New Font(My.Settings.FontName, My.Settings.FontSize, FontStyle.Bold)
                                Case 18 ''PURCHASE QTN
                                    btnholdshow.Enabled = False
                                    btnOrder.Enabled = False
                                    btnCancelledShow.Enabled = False
                                    btnNotesProcessing.Enabled = False
                                    BtnAllShow.Enabled = False
                                    btnQuotation.Enabled = False
                                    btnQuotation.Enabled = True
                                    btnQuotation.Checked = True
                                    mConvertionTYpe = "QUOTATION"
                                    txtSearchVchNo.Enabled = False
                                    btnQuotation_CheckedChanged(Nothing, Nothing)
                                    cmbVchtype.SelectItem(Val(oRsTrans("convertedvchtypeid")))
                                    LOADCONVERTVOUCHERS("", lblSelectedVChIDS.Text)
                                    btnConvert.Font = New Font(My.Settings.FontName, My.Settings.FontSize, FontStyle.Bold)
                                Case 14, 15
                                    btnholdshow.Enabled = False
                                    btnQuotation.Enabled = False
                                    btnQuotation.Enabled = False
                                    btnCancelledShow.Enabled = False
                                    btnNotesProcessing.Enabled = False

                                    BtnAllShow.Enabled = False
                                    txtSearchVchNo.Enabled = False
                                    btnOrder.Enabled = True
                                    btnOrder.Checked = True
                                    mConvertionTYpe = "ORDER"

                                    btnOrder_CheckedChanged(Nothing, Nothing)
                                    cmbVchtype.SelectItem(Val(oRsTrans("convertedvchtypeid")))
                                    LOADCONVERTVOUCHERS("", lblSelectedVChIDS.Text)
                                    btnConvert.Font = New Font(My.Settings.FontName, My.Settings.FontSize, FontStyle.Bold)

                            End Select


                        ElseIf Trim(oRsTrans("ConvertedVchNo")) = "" Then
                            lblSelectedVChIDS.Text = ""
                        End If

                    End If

                    ' Delete and Print are enabled for every loaded voucher, overriding the
                    ' cancelled and held settings above. Only the converted check below can narrow
                    ' Delete again.
                    btnDelete.Enabled = True
                    btnPrint.Enabled = True

                    ' A voucher already converted into another one is read-only. Delete stays
                    ' available only for parent types 1 to 4.
                    If Val(oRsTrans("blnConverted")) = 1 Then
                        NotifyIcon("Hi this voucher processed one", "This voucher Is a processed one. Do Not modify.", 5000)

                        btnSave.Enabled = False
                        btnCancel.Enabled = False
                        btnHold.Enabled = False
                        Select Case mytrans.MParentVchTypeID
                            Case 1, 2, 3, 4
                                btnDelete.Enabled = True
                            Case Else
                                btnDelete.Enabled = False
                        End Select

                    End If
                    oRsTrans = Nothing
                    oRsTrans = New sqlControl
                    ' Loads the detail rows joined to the item master. Ordering by slno keeps the
                    ' rows in their saved order.
                    oRsTrans.Open("Select I.categoryID,i.MinRate,i.MaxRate ,S.ifloodCessPer,S.iFloodCessAmt,S.ID,BlnOfferItem,StrOfferDetails,IAgentCommPercent,InvID,i.ItemNameUnicode,i.ItemCodeUnicode,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.BaseCRateTaxInclusive,s.ItemStockID,s.ItemDiscount,s.UnitId,S.Unit,SerialNos,S.Qty,s.BalQty,Free,Rate,s.MRP,iRateDiscount,iRateDiscper,ItemDiscountPer,s.Discount,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxPer,SGSTTaxPer,CGSTTaxPer,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt, s.SRate1 from " & StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " order by slno")
                    f.Show()
                    f.lblStatus.Text = "loading items. Please wait... "
                    ' The progress bar runs from zero to the number of detail rows.
                    f.prg.Maximum = Val(oRsTrans.RecordCount)
                    With DGVItem
                        .Rows.Clear()
                        Do While Not oRsTrans.eof
                            Dim dgRow As New DataGridViewRow
                            dgRow.CreateCells(DGVItem)

                            Application.DoEvents()
                            f.lblStatus.Text = "loading items." & oRsTrans("ItemName") & " Please wait... "
                            f.changeprgValue(Val(DGVItem.RowCount - 1))


                            ' For parent types 14 and 15, a row whose balance differs from its
                            ' quantity has been partly consumed, and it locks the voucher. For
                            ' example, an order of 10 with a balance of 4 disables Save, Cancel,
                            ' Hold and Delete.
                            If mytrans.MParentVchTypeID = 15 Or mytrans.MParentVchTypeID = 14 Then
                                If oRsTrans("Qty") <> oRsTrans("BalQty") Then
                                    btnSave.Enabled = False
                                    btnCancel.Enabled = False
                                    btnHold.Enabled = False
                                    btnDelete.Enabled = False
                                End If
                            End If
                            ' Each row is appended, and its cells are then written at index
                            ' .RowCount - 1.
                            .Rows.Add()

                            .Item(0, .RowCount - 1).Value = oRsTrans("SlNo")
                            ' ItemStockID is kept in the tags of the code and name cells. Quantity
                            ' and rate hold the loaded value in both Value and Tag. Quantities are
                            ' formatted with GBizQty and amounts to Gdecimal places.
                            .Item(1, .RowCount - 1).Tag = oRsTrans("ItemStockID")
                            .Item(1, .RowCount - 1).Value = oRsTrans("ItemCode")
                            .Item(2, .RowCount - 1).Value = oRsTrans("ItemName")
                            .Item(2, .RowCount - 1).Tag = oRsTrans("ItemStockID")
                            .Item(3, .RowCount - 1).Tag = oRsTrans("BatchUnique")
                            .Item(3, .RowCount - 1).Value = oRsTrans("BatchUnique")
                            .Item(4, .RowCount - 1).Value = oRsTrans("Expiry")
                            .Item(5, .RowCount - 1).Tag = oRsTrans("UnitId")
                            .Item(CCategoryID, .RowCount - 1).Value = oRsTrans("categoryID")
                            .Item(CMinRate, .RowCount - 1).Value = oRsTrans("MinRate")
                            .Item(CMaxRate, .RowCount - 1).Value = oRsTrans("MaxRate")
                            .Item(CSrate1, .RowCount - 1).Value = oRsTrans("SRate1")


                            .Item(5, .RowCount - 1).Value = oRsTrans("Unit")
                            .Item(6, .RowCount - 1).Value = oRsTrans("SerialNos")
                            .Item(7, .RowCount - 1).Value = Format(Val(oRsTrans("Qty")), DCSApp.GBizQty)
                            .Item(7, .RowCount - 1).Tag = Format(Val(oRsTrans("Qty")), DCSApp.GBizQty)
                            .Item(8, .RowCount - 1).Value = Format(Val(oRsTrans("Free")), DCSApp.GBizQty)
                            .Item(9, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("Rate")), DCSApp.Gdecimal)
                            .Item(9, .RowCount - 1).Tag = FormatAmt(Val(oRsTrans("Rate")), DCSApp.Gdecimal)
                            .Item(12, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("MRP")), DCSApp.Gdecimal)
                            .Item(cStockMRP, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("MRP")), DCSApp.Gdecimal)
                            .Item(13, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("iRateDiscper")), DCSApp.Gdecimal)
                            .Item(15, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("ItemDiscountPer")), DCSApp.Gdecimal)
                            .Item(16, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("ItemDiscount")), DCSApp.Gdecimal)
                            .Item(17, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("Discount")), DCSApp.Gdecimal)
                            .Item(18, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("ITaxableAmount")), DCSApp.Gdecimal)
                            .Item(cNonTaxable, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("INonTaxableAmount")), DCSApp.Gdecimal)
                            .Item(19, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("TaxPer")), DCSApp.Gdecimal)
                            .Item(20, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("TaxAmount")), DCSApp.Gdecimal)
                            .Item(cCGST, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("CGSTTaxAmt")), DCSApp.Gdecimal)
                            .Item(22, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("SGSTTaxAmt")), DCSApp.Gdecimal)
                            .Item(21, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("IGSTTaxAmt")), DCSApp.Gdecimal)
                            ' In the CGST, SGST and IGST cells the Value holds the tax amount and
                            ' the Tag holds the rate.
                            .Item(cCGST, .RowCount - 1).Tag = FormatAmt(Val(oRsTrans("CGSTTaxPer")), DCSApp.Gdecimal)
                            .Item(22, .RowCount - 1).Tag = FormatAmt(Val(oRsTrans("SGSTTaxPer")), DCSApp.Gdecimal)
                            .Item(21, .RowCount - 1).Tag = FormatAmt(Val(oRsTrans("IGSTTaxper")), DCSApp.Gdecimal)

                            .Item(cNetAmount, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("INetAmount")), DCSApp.Gdecimal)
                            .Item(cItemID, .RowCount - 1).Value = oRsTrans("ItemID")

                            ' The item id cell carries the detail row's ID in its Tag.
                            .Item(cItemID, .RowCount - 1).Tag = oRsTrans("ID")
                            .Item(cRateinclusive, .RowCount - 1).Value = oRsTrans("RateInclusive")
                            .Item(10, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("BaseCRate")), DCSApp.Gdecimal)
                            .Item(11, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("BaseCRateTaxInclusive")), DCSApp.Gdecimal)
                            .Item(cPrate, .RowCount - 1).Value = Val(oRsTrans("Prate"))
                            .Item(cCCessPer, .RowCount - 1).Value = Val(oRsTrans("IcessPercent"))
                            ' The cess cell holds the percentage as its Value and the amount as
                            ' its Tag.
                            .Item(cCCessPer, .RowCount - 1).Tag = FormatAmt(oRsTrans("IcessAmt"), DCSApp.Gdecimal)
                            .Item(cCCompCessQty, .RowCount - 1).Value = oRsTrans("IQtyCompCessPer")
                            .Item(cFloodCessAmt, .RowCount - 1).Value = FormatAmt(Val(oRsTrans("iFloodCessAmt")), DCSApp.Gdecimal)
                            .Item(cFloodCessPer, .RowCount - 1).Value = Val(oRsTrans("iFloodCessPer"))

                            If IsDBNull(oRsTrans("IAgentCommPercent")) = False Then .Item(cAgentCommPer, .RowCount - 1).Value = oRsTrans("IAgentCommPercent")
                            ' Null offer details become an empty string, and a null offer flag
                            ' becomes 0.
                            DGVItem.Item(cStrOfferDetails, .RowCount - 1).Value = IIf(IsDBNull(oRsTrans("StrOfferDetails")) = True, "", oRsTrans("StrOfferDetails"))
                            DGVItem.Item(cBlnOfferItem, .RowCount - 1).Value = IIf(IsDBNull(oRsTrans("BlnOfferItem")) = True, 0, oRsTrans("BlnOfferItem"))
                            ' The requested ItemID is compared with the code cell's Tag, which
                            ' holds ItemStockID. Matching rows are styled in the ItemName column.
                            If ItemID > 0 Then
                                If Val(.Item(1, .RowCount - 1).Tag) = ItemID Then StyleGridCell(DGVItem, "ItemName", .RowCount - 1, 2)
                            End If
                            ' Every row loaded here is marked as an existing item of the saved
                            ' voucher.
                            DGVItem.Item(COldItem, .RowCount - 1).Value = 1

                            ' Advancing the record set is what ends the loop at eof.
                            oRsTrans.MoveNext()
                            Application.DoEvents()

                        Loop

                        'show the last balnk row

                        .Rows.Add()
                    End With
                    f.Dispose()
                Else
                    ' The voucher could not be found, so the form is re-enabled and the function
                    ' exits with the False set earlier. The button layout below is skipped.
                    MsgBox("Specified SalesDetails Could Not be Opened.", MsgBoxStyle.Information)
                    Me.Enabled = True
                    Exit Function
                End If

                If txtVchNo.Enabled = True And txtVchNo.Visible = True Then txtVchNo.Focus()

                ' Totals are recalculated from the rows just loaded.
                CALCTOTAL(True)
            Else
                ' A new voucher always loads successfully. It starts from cleared controls with
                ' edit mode off.
                LoadWindow = True
                clearControl()
                BlnEditMode = False

            End If
            oRsTrans = Nothing


            ' Values written during loading are not counted as user edits.
            blnIsWindowDirty = False
            ' All three button columns start at 50 percent, and one is then collapsed to zero
            ' width. With two columns left at 50 percent each, every remaining column takes half
            ' of the row.
            tlpButtons.ColumnStyles(0).SizeType = System.Windows.Forms.SizeType.Percent
            tlpButtons.ColumnStyles(0).Width = 50.0F
            tlpButtons.ColumnStyles(1).SizeType = System.Windows.Forms.SizeType.Percent
            tlpButtons.ColumnStyles(1).Width = 50.0F
            tlpButtons.ColumnStyles(2).SizeType = System.Windows.Forms.SizeType.Percent
            tlpButtons.ColumnStyles(2).Width = 50.0F

            ' An edited held bill and a new voucher both hide column 0. Any other edited voucher
            ' hides column 1.
            If BlnEditMode = True Then
                If BlnHeldBillForSave Then
                    tlpButtons.ColumnStyles(0).SizeType = System.Windows.Forms.SizeType.Absolute
                    tlpButtons.ColumnStyles(0).Width = 0.0F

                Else
                    tlpButtons.ColumnStyles(1).SizeType = System.Windows.Forms.SizeType.Absolute
                    tlpButtons.ColumnStyles(1).Width = 0.0F
                End If
            Else
                tlpButtons.ColumnStyles(0).SizeType = System.Windows.Forms.SizeType.Absolute
                tlpButtons.ColumnStyles(0).Width = 0.0F

            End If
            ' The form is re-enabled and focused on success, and the Catch does the same on
            ' failure.
            Me.Enabled = True

            Me.Focus()
        Catch ex As Exception
            ' Any error during loading, including a date outside the picker's range, is reported
            ' and makes the load return False.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Information)
            LoadWindow = False
            Me.Enabled = True

            Me.Focus()
        End Try

   End Function

End Class
