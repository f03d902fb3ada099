' Posts the accounting vouchers for the invoice whose id is held in txtVchNo.Tag, for parent
' voucher types 1 to 4. It reads the invoice lines summed by tax rate and fills dgvAccounts with
' one row per posting. Each row holds a description, a rate, an amount and two ledger id/name
' pairs: the party ledger on one side and a round-off, discount, expense, exempt or tax ledger on
' the other. Each grid row then becomes a debit or credit voucher. Tender splits from
' tblCashDeskdetails and the rows of dgvExtraCharges are posted after that. The method relies on
' form state: mytrans, the selected payment mode and the cost centre, staff and date controls.
#Region "Imports"

Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports BL
Imports Newtonsoft.Json
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
#End Region

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the posting grid first and then writes vouchers from it, so the grid order
    ''' (round-off, discount and expense rows, then per-rate tax rows) is also the order of the
    ''' voucher entries. It returns False only when a grid-row voucher insert fails. Every other
    ''' path, including the early exit, returns Nothing.
    ''' </summary>
    Private Function AccountsPosting()
        Try
            ' Only parent types 1, 2, 3 and 4 post; any other type leaves the grid and the voucher
            ' table untouched.
            If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 2 Or mytrans.MParentVchTypeID = 3 Or mytrans.MParentVchTypeID = 4 Then
            Else
                Return Nothing
            End If
            Dim ldgid As Long
            ' An exception in this inner block ends posting without a message. Vouchers already
            ' inserted before the failure stay in place.
            Try
                Dim sql As New sqlControl
                ' Groups the invoice's item rows by every tax percentage plus the invoice-level
                ' columns (RoundOff, OtherExpense, Discount, ItemDiscountTotal, CashDiscount).
                ' This gives one row per distinct rate combination with the tax, taxable and net
                ' amounts summed. The invoice-level columns repeat unchanged on every row because
                ' each invoice has one value for them.
                sql.Open("SELECT        TOP (100) PERCENT tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, SUM(tblSalesItem.INetAmount) AS INetAmount, tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt, tblSalesItem.IcessPercent, SUM(tblSalesItem.IcessAmt) AS IcessAmt, tblSalesItem.IQtyCompCessPer, SUM(tblSalesItem.IQtyCompCessAmt) AS IQtyCompCessAmt,tblSalesItem.IFloodcessPer, SUM(tblSalesItem.IfloodcessAmt) AS IfloodcessAmt, RoundOff, OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount  FROM  " & StrDetailTableName & " as  tblSalesItem INNER JOIN  " & StrMastertableName & " as tblSales ON tblSalesItem.InvID = TBLSALES.InvId  WHERE(tblSalesItem.InvID = " & Val(txtVchNo.Tag) & ") GROUP BY tblSalesItem.TaxPer, tblSalesItem.SGSTTaxPer, tblSalesItem.IGSTTaxPer, tblSalesItem.IcessPercent, tblSalesItem.IQtyCompCessPer, IFloodcessPer,tblSalesItem.CGSTTaxPer, RoundOff,OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount ORDER BY IGSTTaxAmt ")
                Dim CreditData() As String
                ' The grid is rebuilt on every call, so stale rows from an earlier posting never
                ' reach the voucher loop below.
                dgvAccounts.Rows.Clear()

                ' Chooses the party ledger from the payment mode text, compared in upper case.
                ' CASH maps to ledger 3 and COUNTER to ledger 100. CARD uses the configured card
                ' ledger, while CREDIT and MIXED use the customer/supplier id kept in
                ' txtMobileNo.Tag. Any other mode text leaves ldgid at 0.
                Select Case mytrans.MParentVchTypeID
                    Case 1, 4
                        ' With no party selected, types 1 and 4 fall back to party id 101. Types 2
                        ' and 3 fall back to 100 on the next branch.
                        If Val(txtMobileNo.Tag) = 0 Then txtMobileNo.Tag = 101
                        If cmbMOP.Text.ToUpper = "CASH" Then ldgid = 3
                        If cmbMOP.Text.ToUpper = "CARD" Then ldgid = mytrans.defcardledgerid
                        If cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Then ldgid = Val(txtMobileNo.Tag)
                        If cmbMOP.Text.ToUpper = "COUNTER" Then ldgid = 100
                    Case 2, 3, 90
                        If Val(txtMobileNo.Tag) = 0 Then txtMobileNo.Tag = 100
                        If cmbMOP.Text.ToUpper = "CASH" Then ldgid = 3
                        If cmbMOP.Text.ToUpper = "CARD" Then ldgid = mytrans.defcardledgerid
                        If cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Then ldgid = Val(txtMobileNo.Tag)
                        If cmbMOP.Text.ToUpper = "COUNTER" Then ldgid = 100
                End Select


                ' The invoice-level values are read while the cursor is still on the first grouped
                ' row, so they are posted once and not once per tax rate. A negative round-off
                ' swaps the two ledger/name pairs, putting the party ledger first and ledger 20
                ' second. A positive one puts ledger 20 first and the party second.
                If Val(sql.Item("RoundOff")) < 0 Then
                    CreditData = {"RoundOff", 0, Val(sql.Item("RoundOff")), ldgid, "DrLID", 20, "RoundOff"}
                    dgvAccounts.Rows.Add(CreditData)
                Else
                    CreditData = {"RoundOff", 0, Format(Val(sql.Item("RoundOff") & ""), DCSApp.GBizAmtClc), 20, "RoundOff", ldgid, "DrLID"}
                    dgvAccounts.Rows.Add(CreditData)
                End If
                ' Types 2 and 3 record the cash discount as paid and the other expense with the
                ' party on the second side. Types 1 and 4 record the other expense as income and
                ' the cash discount as received. The ledger on the non-party side comes from the
                ' values named in each array.
                Select Case mytrans.MParentVchTypeID
                    Case 2, 3, 90
                        CreditData = {"CashDiscount", 0, sql.Item("CashDiscount"), ldgid, "dRLID", cItemID, "cashDiscount Paid"}
                        dgvAccounts.Rows.Add(CreditData)
                        ' A selected expense ledger (CmbledgerId above 0) and the label text take
                        ' precedence. Without one, the row uses the value in cSRate3 and the fixed
                        ' name "OtherExpense".
                        If Val(CmbledgerId) > 0 Then
                            CreditData = {"OtherExpense", 0, Format(Val(sql.Item("OtherExpense") & ""), DCSApp.GBizAmtClc), CmbledgerId, lblOtherexpense.Text, ldgid, "DRLID"}
                            dgvAccounts.Rows.Add(CreditData)
                        Else
                            CreditData = {"OtherExpense", 0, Format(Val(sql.Item("OtherExpense") & ""), DCSApp.GBizAmtClc), cSRate3, "OtherExpense", ldgid, "DRLID"}
                            dgvAccounts.Rows.Add(CreditData)
                        End If

                    Case 1, 4
                        CreditData = {"OtherExpense", 0, sql.Item("OtherExpense"), cSRate3Per, "Otherincome", ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)
                        CreditData = {"CashDiscount", 0, sql.Item("CashDiscount"), ldgid, "dRLID", cRateinclusive, "cashDiscount Received"}
                        dgvAccounts.Rows.Add(CreditData)
                End Select
                ' Loads the tax ledgers for the matching transaction kind, SALES, PURCHASE,
                ' SALESRETURN or PURCHASERETURN. Each TaxParameter has its IGST percentage
                ' appended, so lookups below match on keys such as "TAXABLE" followed by the rate
                ' text. For instance, a ledger with TaxParameter TAXABLE whose IGSTTaxPer casts to
                ' "18" answers the key "TAXABLE18".
                Dim TaxSql As New sqlControl
                Dim totaltxable As Long = 0
                Dim taxdesc As String = ""
                Select Case mytrans.MParentVchTypeID
                    Case 1
                        TaxSql.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALES'   ORDER BY LID DESC")

                    Case 2
                        TaxSql.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASE'   ORDER BY LID DESC")

                    Case 3
                        TaxSql.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALESRETURN'   ORDER BY LID DESC")

                    Case 4
                        TaxSql.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASERETURN'   ORDER BY LID DESC")

                End Select
                ' Each grouped row produces either an exempt row plus cess rows, or a taxable row,
                ' its tax rows and cess rows. The code treats eof = False after Find as a match.
                Do Until sql.eof

                    ' A zero rate posts the net amount to a fixed exempt ledger per type: 40 for
                    ' sales, 42 for purchase, 41 for sales return and 43 for purchase return.
                    If sql.Item("TaxPer") = 0 Then
                        Select Case mytrans.MParentVchTypeID
                            Case 1
                                totaltxable = 40
                                taxdesc = "EXCEMPTED SALES"

                            Case 2
                                totaltxable = 42
                                taxdesc = "EXCEMPTED Purchase"

                            Case 3
                                totaltxable = 41
                                taxdesc = "EXCEMPTED SALES return"

                            Case 4
                                totaltxable = 43
                                taxdesc = "EXCEMPTED Purchase return"

                        End Select
                        CreditData = {"NonTaxable", 0, sql.Item("INetAmount"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)

                        ' No MoveFirst precedes this lookup. When no ledger matches, the row keeps
                        ' whatever ledger id and description the previous assignment left in
                        ' totaltxable and taxdesc.
                        TaxSql.Find("TaxParameter", "TAXCESS" & sql.Item("ICessPercent"), True, False, -1)
                        If TaxSql.eof = False Then
                            taxdesc = TaxSql.Item("LaliasName")
                            totaltxable = TaxSql.Item("lid")
                        End If
                        CreditData = {"TAXCESS", sql.Item("ICessPercent"), sql.Item("IcessAmt"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)
                        TaxSql.Find("TaxParameter", "TAXCOMPCESS" & sql.Item("IQTYCompCessPer"), True, False, -1)
                        If TaxSql.eof = False Then
                            taxdesc = TaxSql.Item("LaliasName")
                            totaltxable = TaxSql.Item("lid")
                        End If
                        CreditData = {"TAXCOMPCESS", sql.Item("IQTYCompCessPer"), sql.Item("IQtyCompCessAmt"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)

                    Else
                        ' The cursor is reset before each search here so the lookup scans the
                        ' whole ledger list and does not continue from an earlier match.
                        TaxSql.MoveFirst()
                        TaxSql.Find("TaxParameter", "TAXABLE" & sql.Item("TaxPer"), True, False, -1)
                        If TaxSql.eof = False Then
                            taxdesc = TaxSql.Item("LaliasName")
                            totaltxable = TaxSql.Item("lid")
                        End If
                        CreditData = {"Taxable", sql.Item("TaxPer"), sql.Item("ITaxableAmount"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)
                        TaxSql.MoveFirst()

                        Dim taxlid As String = ""
                        ' Tax mode 1 posts a single tax row keyed "TAX" plus the rate. Any other
                        ' mode splits GST by whether the transaction is interstate.
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then '//vat
                            taxlid = Val(sql.Item("Taxper"))
                            TaxSql.Find("TaxParameter", "TAX" & taxlid, True, False, -1)
                            If TaxSql.eof = False Then
                                taxdesc = TaxSql.Item("LaliasName")
                                totaltxable = TaxSql.Item("lid")
                            End If
                            CreditData = {"VATTax", taxlid, sql.Item("TaxAmount"), totaltxable, taxdesc, ldgid, "DRLID"}
                            dgvAccounts.Rows.Add(CreditData)
                        Else

                            ' An interstate transaction uses the IGST rate and posts the full
                            ' TaxAmount to one IGST ledger. Otherwise the SGST rate is used as the
                            ' key for both the SGST and the CGST ledger.
                            If dgv.GetValue(cSRate3Per).ToString = "INTERSTATE" Then
                                taxlid = Val(sql.Item("IGSTTaxPer"))
                            Else
                                taxlid = Val(sql.Item("SGSTTaxPer"))
                            End If
                            If dgv.GetValue(cSRate3Per).ToString = "INTERSTATE" Then
                                TaxSql.Find("TaxParameter", "TAXIGST" & taxlid, True, False, -1)
                                If TaxSql.eof = False Then
                                    taxdesc = TaxSql.Item("LaliasName")
                                    totaltxable = TaxSql.Item("lid")
                                End If
                                CreditData = {"IGSTTax", taxlid, sql.Item("TaxAmount"), totaltxable, taxdesc, ldgid, "DRLID"}
                                dgvAccounts.Rows.Add(CreditData)
                            Else
                                TaxSql.Find("TaxParameter", "TAXSGST" & taxlid, True, False, -1)
                                If TaxSql.eof = False Then
                                    taxdesc = TaxSql.Item("LaliasName")
                                    totaltxable = TaxSql.Item("lid")
                                End If
                                Dim tAXAMT As String = sql.Item("TaxAmount").ToString
                                tAXAMT = tAXAMT.Remove(tAXAMT.Length - 1, 1)

                                ' The grouped tax amount is split evenly between the two ledgers.
                                ' For example, a TaxAmount of 90 yields an SGST row of 45 and a
                                ' CGST row of 45, both keyed on the SGST rate.
                                CreditData = {"SGSTTax", taxlid, sql.Item("TaxAmount") * 0.5, totaltxable, taxdesc, ldgid, "DRLID"}
                                dgvAccounts.Rows.Add(CreditData)

                                TaxSql.Find("TaxParameter", "TAXCGST" & taxlid, True, False, -1)
                                If TaxSql.eof = False Then
                                    taxdesc = TaxSql.Item("LaliasName")
                                    totaltxable = TaxSql.Item("lid")
                                End If
                                tAXAMT = sql.Item("TaxAmount").ToString
                                tAXAMT = tAXAMT.Remove(tAXAMT.Length - 1, 1)

                                CreditData = {"CGSTTax", taxlid, sql.Item("TaxAmount") * 0.5, totaltxable, taxdesc, ldgid, "DRLID"}
                                dgvAccounts.Rows.Add(CreditData)

                            End If
                        End If
                        ' Cess and compensation cess get their own rows on taxable lines as well,
                        ' looked up by their own percentage. A zero amount is still added to the
                        ' grid but is skipped when vouchers are written.
                        TaxSql.Find("TaxParameter", "TAXCESS" & sql.Item("ICessPercent"), True, False, -1)
                        If TaxSql.eof = False Then
                            taxdesc = TaxSql.Item("LaliasName")
                            totaltxable = TaxSql.Item("lid")
                        End If
                        CreditData = {"TAXCESS", sql.Item("ICessPercent"), sql.Item("IcessAmt"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)
                        TaxSql.Find("TaxParameter", "TAXCOMPCESS" & sql.Item("IQTYCompCessPer"), True, False, -1)
                        If TaxSql.eof = False Then
                            taxdesc = TaxSql.Item("LaliasName")
                            totaltxable = TaxSql.Item("lid")
                        End If
                        CreditData = {"TAXCOMPCESS", sql.Item("IQTYCompCessPer"), sql.Item("IQtyCompCessAmt"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)
                        ' Flood cess clears the ledger id and rewinds before its lookup, so an
                        ' unmatched flood cess rate posts to ledger 0 and not to the previous
                        ' row's ledger.
                        totaltxable = 0
                        TaxSql.MoveFirst()
                        TaxSql.Find("TaxParameter", "TAXFLOODCESS" & sql.Item("iFloodCessPer"), True, False, -1)
                        If TaxSql.eof = False Then
                            taxdesc = TaxSql.Item("LaliasName")
                            totaltxable = TaxSql.Item("lid")
                        End If
                        CreditData = {"TAXFLOODCESS", sql.Item("iFloodCessPer"), sql.Item("iFloodCessAmt"), totaltxable, taxdesc, ldgid, "DRLID"}
                        dgvAccounts.Rows.Add(CreditData)
                    End If

                    ' Advancing here is what ends the loop. Without it the same rate group would
                    ' be added to the grid repeatedly.
                    sql.MoveNext()
                Loop
                Dim VchslNo As Integer = 0
                Dim Debitamt As Double = 0
                Dim creditamt As Double = 0
                ' Dt holds the current time of day parsed from its long-time text. All grid and
                ' tender vouchers share it.
                Dim Dt As Date = DateTime.Now.ToLongTimeString.ToString
                ' When an existing invoice is re-saved, its earlier vouchers for this voucher type
                ' are removed first, so reposting replaces entries and does not duplicate them.
                If mytrans.BlnEditMode Then sql.Execute(" delete from tblVoucher where refID=" & Val(txtVchNo.Tag) & " and vchtypeID =" & mytrans.MVchTypeID)
                For i = 0 To dgvAccounts.RowCount - 1
                    ' Zero-amount rows, such as an absent cess or discount, produce no voucher.
                    If Val(dgvAccounts.Item("Amount", i).Value) = 0 Then Continue For
                    Select Case mytrans.MParentVchTypeID
                        ' Types 2 and 3 take the ledger pair as CrLID/DrLID and treat a positive
                        ' amount as a credit. For example, an amount of 50 gives credit 50 and
                        ' debit 0, while -2 gives debit 2.
                        Case 2, 3
                            VchslNo = Val(dgvAccounts.Item("CrLID", i).Value)
                            ldgid = Val(dgvAccounts.Item("DrLID", i).Value)
                            If Val(Val(dgvAccounts.Item("Amount", i).Value)) > 0 Then
                                creditamt = Math.Abs(Val(dgvAccounts.Item("Amount", i).Value))
                                Debitamt = 0
                            Else
                                Debitamt = Math.Abs(Val(dgvAccounts.Item("Amount", i).Value))
                                creditamt = 0
                            End If

                        ' Types 1 and 4 read the pair the other way round and mirror the sign. An
                        ' amount of 50 gives debit 50, and a round-off of -2 gives credit 2.
                        Case 1, 4
                            VchslNo = Val(dgvAccounts.Item("DrLID", i).Value)
                            ldgid = Val(dgvAccounts.Item("CrLID", i).Value)
                            If Val(Val(dgvAccounts.Item("Amount", i).Value)) < 0 Then
                                creditamt = Math.Abs(Val(dgvAccounts.Item("Amount", i).Value))
                                Debitamt = 0
                            Else
                                Debitamt = Math.Abs(Val(dgvAccounts.Item("Amount", i).Value))
                                creditamt = 0
                            End If
                    End Select

                    ' A non-numeric amount evaluates to zero on both sides and is skipped here.
                    If Debitamt = 0 And creditamt = 0 Then Continue For
                    Dim entryType As String = ""
                    ' Only round-off, other-expense and cash-discount rows carry an entry type.
                    ' Tax, exempt and cess rows post with an empty one.
                    If dgvAccounts.Item("DESC", i).Value = "CashDiscount" Then entryType = "CASHDISCOUNT"
                    If dgvAccounts.Item("DESC", i).Value = "OtherExpense" Then entryType = "OtherExpense".ToUpper
                    If dgvAccounts.Item("DESC", i).Value = "RoundOff" Then entryType = "RoundOff".ToUpper
                    Dim lDiscustom As Long = 0
                    ' Both amounts are formatted with the application's amount format before
                    ' insertion. The effective date is sent as text in dd/MMM/yyyy form. A failed
                    ' insert stops posting at that row and reports the open record count.
                    If VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, Val(ldgid.ToString), Val(VchslNo.ToString), Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, entryType, Format(Val(Debitamt), DCSApp.GBizAmtClc), Format(Val(creditamt), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, lDiscustom, False, txtNarration.Text, "") = False Then
                        MsgBox("failed to update accounts " & sql.RecordCount)
                        Return False
                    End If
                Next
                ' Any mode other than CASH also posts the tender split saved for this voucher type
                ' and invoice. Each positive tender amount becomes a credit-only entry tagged
                ' CARDPAYMENT.
                If cmbMOP.Text.ToUpper <> "CASH" Then
                    sql.Open("SELECT [ID] ,    CashAmount  ,abs(CreditAmount) as CreditAmount ,[CreditLID] ,[CardAmount] ,[CardLID] ,[WalletsAmount] ,[WalletsLID] ,[CouponsAmount]      ,[CouponsLID]      ,[ChequeAmount]      ,[ChequeLID]      ,[BankTransferAmount]      ,[BankTransferLID],Cash  FROM [dbo].[tblCashDeskdetails] where vchtypeID=" & mytrans.MVchTypeID & " and invid=" & Val(txtVchNo.Tag))
                    If sql.eof = False Then
                        ' For types 1 and 4 the party ledger and the card ledger from the
                        ' cash-desk row form the pair. For types 2 and 3, the values left by the
                        ' last grid row are used.
                        Select Case mytrans.MParentVchTypeID
                            Case 2, 3
                            Case 1, 4
                                VchslNo = sql.Item("CardLID")
                                ldgid = Val(txtMobileNo.Tag)
                        End Select
                        ' The card entry uses CardLID. The wallet, coupon, cheque and
                        ' bank-transfer entries below each load their own ledger id into VchslNo
                        ' before inserting.
                        If Val(sql.Item("CardAmount")) > 0 Then
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Format(Val(sql.Item("CardAmount")), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If
                        If Val(sql.Item("WalletsAmount")) > 0 Then
                            VchslNo = sql.Item("WalletsLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Format(Val(sql.Item("WalletsAmount")), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If
                        If Val(sql.Item("CouponsAmount")) > 0 Then
                            VchslNo = sql.Item("CouponsLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Format(Val(sql.Item("CouponsAmount")), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If
                        If Val(sql.Item("ChequeAmount")) > 0 Then
                            VchslNo = sql.Item("ChequeLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Format(Val(sql.Item("ChequeAmount")), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If

                        If Val(sql.Item("BankTransferAmount")) > 0 Then
                            VchslNo = sql.Item("BankTransferLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Format(Val(sql.Item("BankTransferAmount")), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If

                        ' Cash within a split posts to ledger 3, the same ledger the CASH payment
                        ' mode uses.
                        If Val(sql.Item("CashAmount")) > 0 Then
                            VchslNo = 3
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Dt, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Format(Val(sql.Item("CashAmount")), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If
                    End If

                End If

                Dim totalExt As Double = 0
                ' Each extra-charge row is posted separately as a credit tagged EXTRA COST. It
                ' pairs the expense ledger id and the supplier id, both kept in the cells' Tag
                ' values.
                For i As Integer = 0 To dgvExtraCharges.Rows.Count - 1
                    ' totalExt is replaced on each row, not accumulated, so every voucher carries
                    ' only that row's Total.
                    totalExt = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, i).Value)

                    VchslNo = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("SupplierName").Index, i).Tag)
                    ldgid = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("ExpenseLedger").Index, i).Tag)
                    ' These entries take their time from the current time of day when each is
                    ' inserted, not from Dt.
                    mdlMain.VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy"), Now.TimeOfDay.ToString, ldgid, VchslNo, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "EXTRA COST", 0, Format(Val(totalExt), DCSApp.GBizAmtClc), 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                Next
            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' Only exceptions raised outside the inner block, such as during the voucher type
            ' check, reach this message.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

End Class
