' Builds and posts the accounting vouchers behind a saved sales, purchase, sales-return or
' purchase-return invoice, as one method of the partial frmtransaction form. AccountsPosting reads
' the invoice's item lines grouped by tax rate and stages one row per ledger movement in the
' dgvAccounts grid: round-off, cash discount, other expense, agent commission, taxable or exempt
' value, and each tax and cess. It then turns every non-zero grid row into a voucher through
' VoucherInsert. Afterwards it posts the payment split stored in tblCashDeskdetails and the rows
' of dgvExtraCharges as further vouchers. The party, payment-mode, tax-mode and cost-centre
' controls are read throughout, so they must already hold the saved invoice's values when this
' runs.
Imports BarcodeFree
Imports System.Data.SqlClient
Imports BSDateLibrary
Imports System.Security.AccessControl
Imports QRCoder
Imports System.Xml.Serialization
Imports System.Web
Imports System.Web.Script.Serialization
Partial Public Class frmtransaction
    Inherits Form

    ''' <summary>
    ''' Returns True once all vouchers are written, and False when the voucher type is not one of
    ''' the four handled types or any step throws. The invoice ID comes from txtVchNo.Tag and the
    ''' voucher type from mytrans, and both key every query and every VoucherInsert call. The
    ''' invoice and its cash-desk row must therefore be saved before this is called, otherwise the
    ''' queries find no rows.
    ''' </summary>
    Private Function AccountsPosting() As Boolean

        ' Any other parent voucher type leaves by Exit Function, so the function's implicit value
        ' False is returned and nothing is cleared or posted.
        If mytrans.MParentVchTypeID = eVoucherType.Sales Or mytrans.MParentVchTypeID = eVoucherType.SalesReturn Or mytrans.MParentVchTypeID = eVoucherType.Purchase Or mytrans.MParentVchTypeID = eVoucherType.PurchaseReturn Then
        Else
            Exit Function
        End If
        Dim i As Integer
        ' LongDrLID is the party-side ledger for the staged rows. It is picked from the payment
        ' mode below and later reused as scratch while posting, so its meaning changes through the
        ' method.
        Dim LongDrLID As Int64
        Try
            Dim rsInv As New sqlControl
            ' Each result row is one combination of tax, CGST, SGST, IGST and cess rates, with the
            ' amounts summed per combination. RoundOff, OtherExpense, Discount, ItemDiscountTotal
            ' and CashDiscount come from the invoice header and are part of the GROUP BY. Every
            ' row therefore repeats the same header values, and reading them from the current row
            ' gives the invoice totals. Example: items at 5% and 18% produce two rows, each
            ' carrying the same RoundOff.
            rsInv.Open("SELECT        TOP (100) PERCENT tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, SUM(tblSalesItem.INetAmount) AS INetAmount, tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt, tblSalesItem.IcessPercent, SUM(tblSalesItem.IcessAmt) AS IcessAmt,tblSalesItem.IFloodcessPer, SUM(tblSalesItem.IfloodcessAmt) AS IfloodcessAmt, tblSalesItem.IQtyCompCessPer, SUM(tblSalesItem.IQtyCompCessAmt) AS IQtyCompCessAmt, RoundOff, OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount  FROM  " & StrDetailTableName & " as  tblSalesItem INNER JOIN  " & StrMastertableName & " as tblSales ON tblSalesItem.InvID = TBLSALES.InvId  WHERE(tblSalesItem.InvID = " & Val(txtVchNo.Tag) & ") GROUP BY tblSalesItem.TaxPer, tblSalesItem.SGSTTaxPer, tblSalesItem.IGSTTaxPer, tblSalesItem.IcessPercent, tblSalesItem.IQtyCompCessPer, IFloodcessPer,tblSalesItem.CGSTTaxPer, RoundOff,OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount ORDER BY IGSTTaxAmt ")
            ' The grid is only a staging area; clearing it first keeps rows staged for an earlier
            ' invoice from being posted again.
            dgvAccounts.Rows.Clear()
            Select Case mytrans.MParentVchTypeID
                Case eVoucherType.Sales, eVoucherType.PurchaseReturn
                    ' A missing party is replaced by ledger 100 on the tag itself, so CREDIT and
                    ' MIXED below then post to ledger 100.
                    If Val(txtpartyName.Tag) = 0 Then txtpartyName.Tag = 100
                    ' Payment mode picks the counter ledger: CASH uses ledger 3, CREDIT and MIXED
                    ' use the party, and COUNTER uses 100, because in this branch the inner Select
                    ' always takes Case Else. If the mode text matches none of these, LongDrLID
                    ' stays 0.
                    If cmbMOP.Text.ToUpper = "CASH" Then
                        LongDrLID = 3
                    ElseIf cmbMOP.Text.ToUpper = "CARD" Then
                        Dim dr As New sqlControl
                        ' For CARD, the card ledger recorded at the cash desk for this voucher
                        ' type and invoice is used. Without a cash-desk row, the default card
                        ' ledger from mytrans is used instead.
                        dr.Open("SELECT [ID] ,    CashAmount  ,abs(CreditAmount) as CreditAmount ,[CreditLID] ,[CardAmount] ,[CardLID] ,[WalletsAmount] ,[WalletsLID] ,[CouponsAmount]      ,[CouponsLID]      ,[ChequeAmount]      ,[ChequeLID]      ,[BankTransferAmount]      ,[BankTransferLID],Cash  FROM [dbo].[tblCashDeskdetails] where vchtypeID=" & mytrans.MVchTypeID & " and invid=" & Val(txtVchNo.Tag))
                        If Not dr.eof Then
                            LongDrLID = dr("CardLID")
                        Else
                            LongDrLID = mytrans.defcardledgerid
                        End If


                    ElseIf cmbMOP.Text.ToUpper = "CREDIT" Then
                        LongDrLID = Val(txtpartyName.Tag)
                    ElseIf cmbMOP.Text.ToUpper = "MIXED" Then
                        LongDrLID = Val(txtpartyName.Tag)
                    ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                        Select Case mytrans.MParentVchTypeID
                            Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                LongDrLID = 101
                            Case Else
                                LongDrLID = 100
                        End Select


                    End If
                Case eVoucherType.SalesReturn, eVoucherType.Purchase, 90 'SALES RETURN OR PURCHASE
                    ' Unlike the sales branch, a missing party is not written back to the tag. The
                    ' 101 default set here therefore survives only when the payment mode matches
                    ' none of the modes tested next, and CREDIT or MIXED with no party gives
                    ' LongDrLID 0.
                    If Val(txtpartyName.Tag) = 0 Then
                        Select Case mytrans.MParentVchTypeID
                            Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                LongDrLID = 101
                            Case Else
                                LongDrLID = 100
                        End Select
                    End If
                    If cmbMOP.Text.ToUpper = "CASH" Then
                        LongDrLID = 3
                    ElseIf cmbMOP.Text.ToUpper = "CARD" Then
                        ' Here CARD always takes mytrans.defcardledgerid without consulting
                        ' tblCashDeskdetails.
                        LongDrLID = mytrans.defcardledgerid
                    ElseIf cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Then
                        LongDrLID = Val(txtpartyName.Tag)
                    ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                        Select Case mytrans.MParentVchTypeID
                            Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                LongDrLID = 101
                            Case Else
                                LongDrLID = 100
                        End Select

                    End If
            End Select


            ' Round-off is staged as an absolute amount, and its sign is kept by which ledger slot
            ' holds the party ledger and which holds ledger 20. Example: RoundOff -0.40 stages
            ' 0.40 with LongDrLID in the first ledger slot, while +0.40 stages 0.40 with ledger 20
            ' first.
            If Val(rsInv("RoundOff")) < 0 Then
                dgvAccounts.Rows.Add(New String() {"RoundOff", 0, Format(Math.Abs(Val(rsInv("RoundOff"))), DCSApp.GBizAmtClc), LongDrLID, "DrLID", 20, "RoundOff"})
            Else
                dgvAccounts.Rows.Add(New String() {"RoundOff", 0, Format(Math.Abs(Val(rsInv("RoundOff"))), DCSApp.GBizAmtClc), 20, "RoundOff", LongDrLID, "DrLID"})
            End If
            Select Case mytrans.MParentVchTypeID
                Case eVoucherType.SalesReturn, eVoucherType.Purchase, 90 'SALES RETURN OR PURCHASE
                    ' The cash discount is taken from the header as stored, not made absolute, so
                    ' a negative value reaches the posting loop as a negative amount and takes its
                    ' swap branch. The value of cStrOfferDetails fills the second ledger slot.
                    dgvAccounts.Rows.Add(New String() {"CashDiscount", 0, Format(Val(rsInv("CashDiscount") & ""), DCSApp.GBizAmtClc), LongDrLID, "dRLID", cStrOfferDetails, "cashDiscount Paid"})
                    If Val(txtOtherExpense.Text) > 0 Then
                        If Val(CmbledgerId) > 0 Then
                            ' With an expense ledger chosen, the other expense is written straight
                            ' to the voucher table instead of being staged. It uses the text-box
                            ' amount rather than the stored header value, placed in the second
                            ' amount argument with the first left 0.
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), DateTime.Now.ToLongTimeString, LongDrLID, CmbledgerId, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "OTHEREXPENSE", 0, Format(Val(txtOtherExpense.Text & ""), DCSApp.GBizAmtClc), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        Else
                            ' Without a chosen expense ledger, the stored header amount is staged
                            ' against the value of cCGST as the ledger.
                            dgvAccounts.Rows.Add(New String() {"OtherExpense", 0, Format(Val(rsInv("OtherExpense") & ""), DCSApp.GBizAmtClc), cCGST, "OtherExpense", LongDrLID, "DRLID"})
                        End If
                    End If
                Case eVoucherType.Sales, eVoucherType.PurchaseReturn
                    ' For sales and purchase returns, the cash discount pairs LongDrLID with the
                    ' value of cCostRate. Other expense is always staged here, never posted
                    ' directly, whether or not an expense ledger is chosen.
                    dgvAccounts.Rows.Add(New String() {"CashDiscount", 0, Format(Val(rsInv("CashDiscount") & ""), DCSApp.GBizAmtClc), LongDrLID, "dRLID", cCostRate, "cashDiscount Received"})
                    If Val(txtOtherExpense.Text) > 0 Then
                        If Val(CmbledgerId) > 0 Then
                            dgvAccounts.Rows.Add(New String() {"OtherExpense", 0, Format(Val(rsInv("OtherExpense") & ""), DCSApp.GBizAmtClc), CmbledgerId, "OtherExpense", LongDrLID, "DRLID"})
                        Else
                            dgvAccounts.Rows.Add(New String() {"OtherExpense", 0, Format(Val(rsInv("OtherExpense") & ""), DCSApp.GBizAmtClc), cCGST, "OtherExpense", LongDrLID, "DRLID"})
                        End If
                    End If
                    If mytrans.MParentVchTypeID = eVoucherType.Sales Or mytrans.MParentVchTypeID = eVoucherType.SalesReturn Then
                        ' In this branch the outer test passes for Sales only. A commission row is
                        ' staged only when mytrans enables commission and dgv.GetValue(2) is
                        ' non-zero, with the agent ledger from cmbagent's item data first and
                        ' cFreeBeforeOffer second.
                        If mytrans.blnCalcAgentCommission And Val(dgv.GetValue(2)) <> 0 Then
                            If mytrans.MParentVchTypeID = eVoucherType.Sales Then
                                dgvAccounts.Rows.Add(New String() {"AgentCommission", 0, Format(Val(dgv.GetValue(2) & ""), DCSApp.GBizAmtClc), Val(cmbagent.ItemDataString(cmbagent.SelectedIndex)), "DRLID", cFreeBeforeOffer, "AgentCommission"})
                            Else
                                dgvAccounts.Rows.Add(New String() {"AgentCommission", 0, Format(Val(dgv.GetValue(2) & ""), DCSApp.GBizAmtClc), cFreeBeforeOffer, "AgentCommission", Val(cmbagent.ItemDataString(cmbagent.SelectedIndex)), "DRLID"})
                            End If
                        End If
                    End If
            End Select


            Dim RS As New sqlControl
            Dim LnglaiserLedgerID As Int64 = 0
            Dim strLedgerName As String = ""

            ' Loads the tax ledgers configured for this voucher type once. The computed
            ' TaxParameter column is the ledger's parameter text followed by its IGST rate as
            ' text, and the loop below searches it with keys built the same way, such as TAXABLE
            ' followed by the group's rate.
            Select Case mytrans.MParentVchTypeID
                Case eVoucherType.Sales ' Sales
                    RS.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALES'   ORDER BY LID DESC")
                Case eVoucherType.Purchase 'Purchase
                    RS.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASE'   ORDER BY LID DESC")
                Case eVoucherType.SalesReturn 'SALES RETURN
                    RS.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALESRETURN'   ORDER BY LID DESC")
                Case eVoucherType.PurchaseReturn 'purchaseReturn
                    RS.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASERETURN'   ORDER BY LID DESC")
            End Select


            ' One pass per tax-rate group. A failed Find leaves strLedgerName and
            ' LnglaiserLedgerID at the last values found, so a rate with no configured ledger is
            ' staged against the previous ledger unless the ID was reset to 0 just before.
            While Not rsInv.eof
                ' Zero-rated groups post their whole net amount to a fixed exempt ledger per
                ' voucher type: 40 for sales, 42 for purchase, 41 for sales return and 43 for
                ' purchase return. They add only the two cess rows; flood cess is not staged for
                ' them.
                If rsInv("TaxPer") = 0 Then
                    Select Case mytrans.MParentVchTypeID
                        Case eVoucherType.Sales 'Sales
                            LnglaiserLedgerID = 40
                            strLedgerName = "EXCEMPTED SALES"
                        Case eVoucherType.Purchase 'Purchase
                            LnglaiserLedgerID = 42
                            strLedgerName = "EXCEMPTED Purchase"
                        Case eVoucherType.SalesReturn 'SALES RETURN
                            LnglaiserLedgerID = 41
                            strLedgerName = "EXCEMPTED SALES return"
                        Case eVoucherType.PurchaseReturn 'purchaseReturn
                            LnglaiserLedgerID = 43
                            strLedgerName = "EXCEMPTED Purchase return"
                    End Select
                    dgvAccounts.Rows.Add(New String() {"NonTaxable", 0, Format(Val(rsInv("INetAmount") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                    ' No MoveFirst precedes these two lookups and the ledger ID is not reset, so
                    ' when no cess ledger matches, the cess row carries the exempt ledger set
                    ' above.
                    RS.Find("TaxParameter", "TAXCESS" & rsInv("ICessPercent"), True, False, -1)
                    If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                    dgvAccounts.Rows.Add(New String() {"TAXCESS", rsInv("ICessPercent"), Format(Val(rsInv("IcessAmt") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                    RS.Find("TaxParameter", "TAXCOMPCESS" & rsInv("IQTYCompCessPer"), True, False, -1)
                    If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                    dgvAccounts.Rows.Add(New String() {"TAXCOMPCESS", rsInv("IQTYCompCessPer"), Format(Val(rsInv("IQtyCompCessAmt") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                Else
                    ' Each lookup in this branch rewinds the ledger set first, so the search does
                    ' not begin from wherever the previous Find stopped.
                    RS.MoveFirst()
                    RS.Find("TaxParameter", "TAXABLE" & rsInv("TaxPer"), True, False, -1)
                    If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                    ' The taxable value, not the net amount, goes to this rate's sales or purchase
                    ' ledger; the tax itself is staged separately below.
                    dgvAccounts.Rows.Add(New String() {"Taxable", rsInv("TaxPer"), Format(Val(rsInv("ITaxableAmount") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                    RS.MoveFirst()
                    Dim strTaxper As String = ""
                    ' Tax-mode item data of 1 stages a single VATTax row keyed TAX plus the rate,
                    ' and any other value uses GST. CDbl throws on non-numeric item data, which
                    ' lands in the Catch and returns False.
                    If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then
                        strTaxper = Val(rsInv("Taxper"))
                        RS.MoveFirst()
                        RS.Find("TaxParameter", "TAX" & strTaxper, True, False, -1)
                        If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                        dgvAccounts.Rows.Add(New String() {"VATTax", strTaxper, Format(Val(rsInv("TaxAmount") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                    Else
                        ' When dgv.GetValue(22) is INTERSTATE, one IGST row takes the full tax.
                        ' Otherwise the tax is split into SGST and CGST rows, both keyed by the
                        ' SGST rate.
                        If dgv.GetValue(22).ToString = "INTERSTATE" Then
                            strTaxper = Val(rsInv("IGSTTaxPer"))
                        Else
                            strTaxper = Val(rsInv("SGSTTaxPer"))
                        End If
                        If dgv.GetValue(22).ToString = "INTERSTATE" Then
                            RS.MoveFirst()
                            RS.Find("TaxParameter", "TAXIGST" & strTaxper, True, False, -1)
                            If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                            dgvAccounts.Rows.Add(New String() {"IGSTTax", strTaxper, Format(Val(rsInv("TaxAmount") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                        Else
                            RS.MoveFirst()
                            RS.Find("TaxParameter", "TAXSGST" & strTaxper, True, False, -1)
                            If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                            ' Each half is TaxAmount times 0.5, not the summed SGSTTaxAmt or
                            ' CGSTTaxAmt columns. Example: tax 36.00 on an 18% group with SGST
                            ' rate 9 stages SGST 18.00 and CGST 18.00, both keyed with rate 9.
                            dgvAccounts.Rows.Add(New String() {"SGSTTax", strTaxper, Format(Val(rsInv("TaxAmount") & "") * 0.5, DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                            RS.MoveFirst()
                            RS.Find("TaxParameter", "TAXCGST" & strTaxper, True, False, -1)
                            If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                            dgvAccounts.Rows.Add(New String() {"CGSTTax", strTaxper, Format(Val(rsInv("TaxAmount") & "") * 0.5, DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                        End If
                    End If
                    RS.MoveFirst()
                    RS.Find("TaxParameter", "TAXCESS" & rsInv("ICessPercent"), True, False, -1)
                    ' From here the ID is reset before each cess lookup, so a missing cess ledger
                    ' leaves 0 in the ledger slot, while strLedgerName still holds the previous
                    ' name.
                    LnglaiserLedgerID = 0
                    If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                    ' Cess rows are staged even when their amount is zero; the posting loop skips
                    ' zero amounts, so such rows only appear in the grid.
                    dgvAccounts.Rows.Add(New String() {"TAXCESS", rsInv("ICessPercent"), Format(Val(rsInv("IcessAmt") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                    RS.MoveFirst()
                    RS.Find("TaxParameter", "TAXCOMPCESS" & rsInv("IQTYCompCessPer"), True, False, -1)
                    LnglaiserLedgerID = 0
                    If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                    dgvAccounts.Rows.Add(New String() {"TAXCOMPCESS", rsInv("IQTYCompCessPer"), Format(Val(rsInv("IQtyCompCessAmt") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                    LnglaiserLedgerID = 0
                    RS.MoveFirst()
                    ' Flood cess is staged only for taxable groups, keyed TAXFLOODCESS plus its
                    ' rate.
                    RS.Find("TaxParameter", "TAXFLOODCESS" & rsInv("iFloodCessPer"), True, False, -1)
                    If Not RS.eof Then strLedgerName = RS("LaliasName") : LnglaiserLedgerID = RS("lid")
                    dgvAccounts.Rows.Add(New String() {"TAXFLOODCESS", rsInv("iFloodCessPer"), Format(Val(rsInv("iFloodCessAmt") & ""), DCSApp.GBizAmtClc), LnglaiserLedgerID, strLedgerName, LongDrLID, "DRLID"})
                End If
                rsInv.MoveNext()
            End While
            Dim ledgerid As Integer = 0, DrAmount As Double = 0, crAmount As Double = 0
            Dim dateandTime As DateTime
            ' Assigning the long time string to a DateTime relies on implicit conversion, which
            ' parses it back as today's date at that time. Every voucher posted below shares this
            ' one timestamp.
            dateandTime = DateTime.Now.ToLongTimeString

            ' In edit mode, the rows in tblvoucher for this refID and voucher type are removed
            ' before the staged rows are posted again.
            If mytrans.BlnEditMode Then rsInv.Execute(" Delete from tblvoucher where refID=" & Val(txtVchNo.Tag) & " and vchtypeID =" & (mytrans.MVchTypeID))

            ' Each non-zero staged row becomes one voucher. The grid's DrLID and CrLID columns
            ' feed VoucherInsert's two ledger arguments in opposite orders for the two pairs of
            ' voucher types, so the same staged layout yields opposite ledger order for a sale and
            ' a purchase.
            For i = 0 To dgvAccounts.RowCount - 1
                If Val(dgvAccounts("Amount", i).Value) <> 0 Then
                    Select Case mytrans.MParentVchTypeID
                        ' For purchase and sales return, a positive amount goes in the credit
                        ' argument with DrLID first and CrLID second. A negative amount swaps the
                        ' ledgers and goes in the debit argument as its absolute value. Example:
                        ' -12.50 with DrLID 5 and CrLID 40 posts debit 12.50 with 40 first and 5
                        ' second.
                        Case eVoucherType.SalesReturn, eVoucherType.Purchase
                            ledgerid = Val(dgvAccounts("CrLID", i).Value)
                            LongDrLID = Val(dgvAccounts("DrLID", i).Value)
                            If Val(Val(dgvAccounts("Amount", i).Value)) > 0 Then
                                crAmount = Format(Val(dgvAccounts("Amount", i).Value & ""), DCSApp.GBizAmtClc)
                                DrAmount = 0
                            Else
                                LongDrLID = Val(dgvAccounts("CrLID", i).Value)
                                ledgerid = Val(dgvAccounts("DrLID", i).Value)
                                DrAmount = Format(Math.Abs(Val(dgvAccounts("Amount", i).Value & "")), DCSApp.GBizAmtClc)
                                crAmount = 0
                            End If
                        ' For sales and purchase return, a positive amount posts CrLID first and
                        ' DrLID second in the credit argument. A negative amount swaps the ledgers
                        ' but still uses the credit argument with the absolute amount, so the
                        ' debit argument is always 0 in this branch.
                        Case eVoucherType.Sales, eVoucherType.PurchaseReturn
                            ledgerid = Val(dgvAccounts("DrLID", i).Value)
                            LongDrLID = Val(dgvAccounts("CrLID", i).Value)
                            If Val(Val(dgvAccounts("Amount", i).Value)) > 0 Then
                                crAmount = Format(Math.Abs(Val(dgvAccounts("Amount", i).Value & "")), DCSApp.GBizAmtClc)
                                DrAmount = 0
                            Else
                                LongDrLID = Val(dgvAccounts("DrLID", i).Value)
                                ledgerid = Val(dgvAccounts("CrLID", i).Value)
                                crAmount = Format(Math.Abs(Val(dgvAccounts("Amount", i).Value)), DCSApp.GBizAmtClc)
                                DrAmount = 0
                            End If

                    End Select
                    ' Amounts were formatted with the amount format above, so a non-zero grid
                    ' value that rounds to zero under that format is dropped here.
                    If DrAmount <> 0 Or crAmount <> 0 Then
                        Dim strRefDesc As String = ""
                        ' Only the four adjustment rows get a reference description; tax, taxable
                        ' and exempt rows are posted with an empty one.
                        If dgvAccounts("DESC", i).Value = "CashDiscount" Then strRefDesc = "CASHDISCOUNT"
                        If dgvAccounts("DESC", i).Value = "OtherExpense" Then strRefDesc = "OtherExpense".ToUpper
                        If dgvAccounts("DESC", i).Value = "RoundOff" Then strRefDesc = "RoundOff".ToUpper
                        If dgvAccounts("DESC", i).Value = "AgentCommission" Then strRefDesc = "AgentCommission".ToUpper
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, Val(LongDrLID.ToString),
                      Val(ledgerid.ToString), Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, strRefDesc, Format(Val(DrAmount & ""), DCSApp.GBizAmtClc), Format(Val(crAmount & ""), DCSApp.GBizAmtClc), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                End If
            Next
            ' Accounts Payment 
            If cmbMOP.Text.ToUpper <> "CASH" Then
                ' Payment vouchers are posted only when the payment mode is not CASH and a
                ' cash-desk row exists for this voucher type and invoice. rsInv is reused for that
                ' row, so the item groups are no longer available after this point. CreditAmount
                ' is read as an absolute value.
                rsInv.Open("SELECT [ID] ,    CashAmount  ,abs(CreditAmount) as CreditAmount ,[CreditLID] ,[CardAmount] ,[CardLID] ,[WalletsAmount] ,[WalletsLID] ,[CouponsAmount]      ,[CouponsLID]      ,[ChequeAmount]      ,[ChequeLID]      ,[BankTransferAmount]      ,[BankTransferLID],Cash  FROM [dbo].[tblCashDeskdetails] where vchtypeID=" & mytrans.MVchTypeID & " and invid=" & Val(txtVchNo.Tag))
                If Not rsInv.eof Then
                    ' For sales and purchase return, the party goes in ledgerid for CREDIT, MIXED
                    ' and CARD, and a missing party sets LongDrLID to 101. Each tender below sets
                    ' LongDrLID itself before posting.
                    Select Case mytrans.MParentVchTypeID
                        Case eVoucherType.Sales, eVoucherType.PurchaseReturn
                            If Val(txtpartyName.Tag) = 0 Then
                                Select Case mytrans.MParentVchTypeID
                                    Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                        LongDrLID = 100
                                    Case Else
                                        LongDrLID = 101
                                End Select
                            End If

                            If cmbMOP.Text.ToUpper = "CASH" Then
                                ledgerid = 3
                            ElseIf cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Or cmbMOP.Text.ToUpper = "CARD" Then
                                ledgerid = Val(txtpartyName.Tag)
                            ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                                Select Case mytrans.MParentVchTypeID
                                    Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                        LongDrLID = 100
                                    Case Else
                                        LongDrLID = 101
                                End Select

                            End If
                        ' For purchase and sales return, this block sets LongDrLID only, from the
                        ' same mode rules used when staging.
                        Case eVoucherType.SalesReturn, eVoucherType.Purchase
                            If Val(txtpartyName.Tag) = 0 Then
                                Select Case mytrans.MParentVchTypeID
                                    Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                        LongDrLID = 100
                                    Case Else
                                        LongDrLID = 101
                                End Select
                            End If
                            If cmbMOP.Text.ToUpper = "CASH" Then LongDrLID = 3
                            If cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Or cmbMOP.Text.ToUpper = "CARD" Then LongDrLID = Val(txtpartyName.Tag)
                            If cmbMOP.Text.ToUpper = "COUNTER" Then
                                Select Case mytrans.MParentVchTypeID
                                    Case eVoucherType.SalesReturn, eVoucherType.Purchase
                                        LongDrLID = 100
                                    Case Else
                                        LongDrLID = 101
                                End Select


                            End If
                    End Select
                    ' Credit is posted to the party only when a credit amount exists and the other
                    ' tenders together fall short of the balance shown in lblBalance. Example:
                    ' balance 1000 with card 600 and credit 400 posts 400, but card 600 plus cash
                    ' 400 reaches 1000, so no credit voucher is written.
                    If Val(rsInv("CreditAmount")) > 0 And (Val(rsInv("CardAmount")) + Val(rsInv("WalletsAmount")) + Val(rsInv("CouponsAmount")) + Val(rsInv("ChequeAmount")) + Val(rsInv("BankTransferAmount")) + Val(rsInv("CashAmount"))) < Val(lblBalance.Text) Then
                        LongDrLID = Val(txtpartyName.Tag)
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CREDITPAYMENT", 0, Val(rsInv("CreditAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                    ' Each tender above zero posts one voucher, with its own cash-desk ledger
                    ' first, ledgerid second and the amount in the credit argument. The card,
                    ' wallet, coupon, cheque, bank-transfer and cash vouchers all carry the
                    ' reference CARDPAYMENT.
                    If Val(rsInv("CardAmount")) > 0 Then
                        LongDrLID = Val(rsInv("CardLID"))
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(rsInv("CardAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                    If Val(rsInv("WalletsAmount")) > 0 Then
                        LongDrLID = rsInv("WalletsLID")
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(rsInv("WalletsAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                    If Val(rsInv("CouponsAmount")) > 0 Then
                        LongDrLID = rsInv("CouponsLID")
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(rsInv("CouponsAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                    If Val(rsInv("ChequeAmount")) > 0 Then
                        LongDrLID = rsInv("ChequeLID")
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(rsInv("ChequeAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                    If Val(rsInv("BankTransferAmount")) > 0 Then
                        LongDrLID = rsInv("BankTransferLID")
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(rsInv("BankTransferAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                    End If
                    ' Positive cash posts from ledger 3. Negative cash swaps the pair, putting
                    ' ledgerid first and ledger 3 second, and posts the absolute value. Both cash
                    ' vouchers are written with an empty narration.
                    If Val(rsInv("CashAmount")) > 0 Then
                        LongDrLID = 3
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(rsInv("CashAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, "", "")
                    ElseIf Val(rsInv("CashAmount")) < 0 Then
                        LongDrLID = ledgerid
                        ledgerid = 3
                        VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Math.Abs(Val(rsInv("CashAmount") & "")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, "", "")
                    End If
                End If

            End If

            ' The result is set before extra charges are posted. An exception during them still
            ' returns False through the Catch.
            AccountsPosting = True

            ' Extra charges are posted for every payment mode, CASH included. Despite its name,
            ' LongExtraCostTotal holds one row's total at a time, so each row becomes its own
            ' EXTRA COST voucher with the expense ledger first, the supplier second and the amount
            ' in the credit argument.
            Dim LongExtraCostTotal As Double = 0.0
            For i = 0 To dgvExtraCharges.Rows.Count - 1
                LongExtraCostTotal = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, i).Value)
                ' Both ledger IDs come from the cells' Tag values, not their displayed text, so
                ' the tags must be filled when the charge row is entered.
                ledgerid = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("SupplierName").Index, i).Tag)
                LongDrLID = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("ExpenseLedger").Index, i).Tag)
                VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), dateandTime, LongDrLID, ledgerid, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "EXTRA COST", 0, Format(Val(LongExtraCostTotal & ""), DCSApp.GBizAmtClc), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
            Next


            Return True
        Catch ex As Exception
            ' Any exception ends posting and returns False. Nothing in this method undoes the
            ' vouchers inserted, or the edit-mode delete carried out, before the failure.
            Return False
        End Try
    End Function


End Class
