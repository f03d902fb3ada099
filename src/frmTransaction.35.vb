' Turns a saved sales, purchase or return invoice into double-entry voucher rows.
' AccountsPostingAsync reads the invoice's item lines grouped by tax rate and picks a party-side
' ledger from the payment mode. It then fills the dgvAccounts grid with one row per round-off,
' discount, expense, commission, base, tax and cess amount, each naming the two ledgers it moves
' between. Next it walks that grid, turns each row into a debit or credit and writes it through
' VoucherInsert; when editing, it first deletes the invoice's earlier vouchers. For any payment
' mode other than cash it also reads the tender split saved for the invoice and posts one voucher
' per tender, so the grid must be fully built before any posting starts.
Imports System.Data.SqlClient
Imports BarcodeFree
Imports Newtonsoft.Json
Imports InventoryBiz.clsEnums
Imports InventoryBiz.mdlMain
Imports InventoryBiz.clsTransInfo
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once posting completes and False when an exception is caught or a VoucherInsert
    ''' call in the grid loop returns 0. It also yields False when the parent voucher type is
    ''' outside 1 to 4, because an async Boolean function that ends without a Return gives False.
    ''' Progress is written with AddLog at each stage.
    ''' </summary>
    Private Async Function AccountsPostingAsync() As Task(Of Boolean)
        Await AddLog("AccountsPosting", False)
        ' Only parent voucher types 1 to 4 are posted; the branches below test the same values,
        ' sometimes through the enum names and sometimes as raw numbers.
        If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 2 Or mytrans.MParentVchTypeID = 3 Or mytrans.MParentVchTypeID = 4 Then

            Try

                Dim Myvoudetails As New sqlControl
                Await AddLog("Fetch details from sales table", False)
                ' Groups the invoice's item rows by every tax and cess rate, so each result row is
                ' one rate combination with summed amounts. The invoice-level round-off, other
                ' expense, discount and cash discount columns are part of the grouping, so every
                ' row carries the same invoice totals and reading them from the current row gives
                ' the invoice value. The invoice id is Val of txtVchNo.Tag, which gives 0 for an
                ' empty or non-numeric tag.
                Myvoudetails.Open("SELECT        TOP (100) PERCENT tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, SUM(tblSalesItem.INetAmount) AS INetAmount, tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt, tblSalesItem.IcessPercent, SUM(tblSalesItem.IcessAmt) AS IcessAmt," &
                                          "tblSalesItem.IFloodcessPer, SUM(tblSalesItem.IfloodcessAmt) AS IfloodcessAmt, tblSalesItem.IQtyCompCessPer, SUM(tblSalesItem.IQtyCompCessAmt) AS IQtyCompCessAmt, RoundOff, OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount " &
                                          " FROM  " & StrDetailTableName & " as  tblSalesItem INNER JOIN  " & StrMastertableName & " as tblSales ON tblSalesItem.InvID = TBLSALES.InvId " &
                                          " WHERE(tblSalesItem.InvID = " & Val(txtVchNo.Tag) & ") GROUP BY tblSalesItem.TaxPer, tblSalesItem.SGSTTaxPer, tblSalesItem.IGSTTaxPer, tblSalesItem.IcessPercent, tblSalesItem.IQtyCompCessPer, IFloodcessPer,tblSalesItem.CGSTTaxPer, RoundOff,OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount ORDER BY IGSTTaxAmt ")

                Await AddLog("Completed Fetch details from sales table", False)

                'Accounts posting
                dgvAccounts.Rows.Clear()

                ' IledgerID is the party-side ledger that sits opposite each income, expense and
                ' tax ledger in the grid. Payment-mode text is compared in upper case, so any
                ' casing matches; a mode outside the listed ones keeps whatever was set before,
                ' which is 0 when a party is chosen.
                Dim IledgerID As Long
                Select Case mytrans.MParentVchTypeID
                    Case eVchTypID.Sales, eVchTypID.PurchaseReturn
                        ' With no party chosen, a default ledger is picked by type: 100 for types
                        ' 2 and 3, 101 otherwise; the payment-mode checks below may replace it.
                        If Val(txtpartyName.Tag) = 0 Then
                            Select Case mytrans.MParentVchTypeID
                                Case 2, 3
                                    IledgerID = 100
                                Case Else
                                    IledgerID = 101
                            End Select
                        End If

                        If cmbMOP.Text.ToUpper = "CASH" Then
                            IledgerID = 3
                        ElseIf cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Then

                            IledgerID = Val(txtpartyName.Tag)
                            ' Credit or mixed bills with no party fall back to the same default
                            ' ledgers, so this path never leaves the party side at 0.
                            If IledgerID = 0 Then
                                Select Case mytrans.MParentVchTypeID
                                    Case 2, 3
                                        IledgerID = 100
                                    Case Else
                                        IledgerID = 101
                                End Select
                            End If
                        ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                            Select Case mytrans.MParentVchTypeID
                                Case 2, 3
                                    IledgerID = 100
                                Case Else
                                    IledgerID = 101
                            End Select
                        ElseIf cmbMOP.Text.ToUpper = "CARD" Then
                            IledgerID = mytrans.defcardledgerid
                        End If

                    Case eVchTypID.Purchase, eVchTypID.SalesReturn
                        If Val(txtpartyName.Tag) = 0 Then
                            Select Case mytrans.MParentVchTypeID
                                Case 2, 3
                                    IledgerID = 100
                                Case Else
                                    IledgerID = 101
                            End Select
                        End If
                        If cmbMOP.Text.ToUpper = "CASH" Then
                            IledgerID = 3
                        ElseIf cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Then
                            ' Unlike the sales-side branch, CREDIT or MIXED takes the party tag as
                            ' it is, with no default when it is 0.
                            IledgerID = Val(txtpartyName.Tag)
                        ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                            Select Case mytrans.MParentVchTypeID
                                Case 2, 3
                                    IledgerID = 100
                                Case Else
                                    IledgerID = 101
                            End Select
                        ElseIf cmbMOP.Text.ToUpper = "CARD" Then
                            IledgerID = mytrans.defcardledgerid
                        End If

                End Select

                ' Round-off is stored as a positive amount and its sign picks the side: a negative
                ' value puts IledgerID in the first ledger slot and ledger 20 in the second, a
                ' non-negative one swaps them. For example -0.40 and +0.40 both become 0.40, but
                ' with the slots in opposite order.
                If Val(Myvoudetails("RoundOff")) < 0 Then
                    Dim rowdata As String() = New String() {"RoundOff", 0, Format(Math.Abs(Val(Myvoudetails("RoundOff"))), DCSApp.GBizAmt), IledgerID, "DrLID", 20, "RoundOff"}
                    dgvAccounts.Rows.Add(rowdata)
                Else
                    Dim rowdata As String() = New String() {"RoundOff", 0, Format(Math.Abs(Val(Myvoudetails("RoundOff"))), DCSApp.GBizAmt), 20, "RoundOff", IledgerID, "DrLID"}
                    dgvAccounts.Rows.Add(rowdata)
                End If

                Select Case mytrans.MParentVchTypeID

                    ' Purchase-side types post other expense against the ledger held in cCGST and
                    ' cash discount against the one in cStrOfferDetails, each opposite the party
                    ' ledger; these amounts are copied from the query without formatting.
                    Case eVchTypID.Purchase, eVchTypID.SalesReturn, eVchTypID.purchasejournal
                        Dim rowdata As String() = New String() {"OtherExpense", 0, Myvoudetails("OtherExpense"), cCGST, "OtherExpense", IledgerID, "DRLID"}
                        dgvAccounts.Rows.Add(rowdata)

                        rowdata = {"CashDiscount", 0, Myvoudetails("CashDiscount"), IledgerID, "dRLID", cStrOfferDetails, "cashDiscount Paid"}
                        dgvAccounts.Rows.Add(rowdata)
                    Case eVchTypID.Sales, eVchTypID.PurchaseReturn

                        ' Sales-side types post cash discount against the ledger held in
                        ' cCostRate, formatted with DCSApp.GBizAmtClc; appending an empty string
                        ' before Val makes an empty value read as 0.
                        Dim rowdata As String() = New String() {"CashDiscount", 0, Format(Val(Myvoudetails("CashDiscount") & ""), DCSApp.GBizAmtClc), IledgerID, "dRLID", cCostRate, "cashDiscount Received"}
                        dgvAccounts.Rows.Add(rowdata)

                        ' Other expense goes against the ledger held in CmbledgerId, opposite the
                        ' party ledger.
                        If Val(CmbledgerId) > 0 Then
                            rowdata = {"OtherExpense", 0, Format(Val(Myvoudetails("OtherExpense") & ""), DCSApp.GBizAmtClc), CmbledgerId, "OtherExpense", IledgerID, "DRLID"}
                            dgvAccounts.Rows.Add(rowdata)
                        Else
                            rowdata = {"OtherExpense", 0, Format(Val(Myvoudetails("OtherExpense") & ""), DCSApp.GBizAmtClc), CmbledgerId, "OtherExpense", IledgerID, "DRLID"}
                            dgvAccounts.Rows.Add(rowdata)
                        End If

                        If mytrans.MParentVchTypeID = eVchTypID.Sales Or mytrans.MParentVchTypeID = eVchTypID.SalesReturn Then
                            ' Agent commission is added only when mytrans.blnCalcAgentCommission
                            ' is set and dgv.GetValue(2) is non-zero. The agent ledger comes from
                            ' the selected cmbagent item data and is placed first for Sales,
                            ' opposite the ledger in cFreeBeforeOffer; for any other type the two
                            ' slots are swapped.
                            If mytrans.blnCalcAgentCommission = True And Val(dgv.GetValue(2)) <> 0 Then
                                If mytrans.MParentVchTypeID = eVchTypID.Sales Then
                                    rowdata = New String() {"AgentCommission", 0, Val(dgv.GetValue(2)), Val(cmbagent.ItemDataString(cmbagent.SelectedIndex)), "DRLID", cFreeBeforeOffer, "AgentCommission"}
                                Else
                                    rowdata = {"AgentCommission", 0, Val(dgv.GetValue(2)), cFreeBeforeOffer, "AgentCommission", Val(cmbagent.ItemDataString(cmbagent.SelectedIndex)), "DRLID"}
                                End If
                                dgvAccounts.Rows.Add(rowdata)
                            End If
                        End If
                End Select

                Await AddLog("Fetch details from ledger table", False)

                Dim tempmyvoududetails As New sqlControl
                Dim _Drlid As Long = 0, _Details As String = ""
                ' Loads the ledgers tagged for this voucher type, excluding the DEFAULT parameter,
                ' and appends each ledger's IGST rate to its TaxParameter text. That combined text
                ' is the key searched below: a prefix such as TAXABLE or TAXSGST followed by the
                ' invoice's rate. A match therefore needs both sides to render the rate as the
                ' same text.
                Select Case mytrans.MParentVchTypeID
                    Case eVchTypID.Sales
                        tempmyvoududetails.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALES'   ORDER BY LID DESC")
                    Case eVchTypID.Purchase
                        tempmyvoududetails.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASE'   ORDER BY LID DESC")
                    Case eVchTypID.SalesReturn
                        tempmyvoududetails.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALESRETURN'   ORDER BY LID DESC")
                    Case eVchTypID.PurchaseReturn
                        tempmyvoududetails.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASERETURN'   ORDER BY LID DESC")
                End Select

                Await AddLog("Filling ledger details", False)

                ' One pass per tax-rate group from the sales query; each pass adds the base-amount
                ' row and its tax and cess rows, looking each ledger up by key. When a lookup
                ' finds nothing, _Drlid and _Details keep the values from the previous lookup.
                Do While Not Myvoudetails.eof

                    ' A zero tax rate marks the group as non-taxable: its net amount goes to a
                    ' fixed exempt ledger chosen by parent type (40, 42, 41 or 43), with a
                    ' matching text label.
                    If Myvoudetails("TaxPer") = 0 Then ' Non Taxable entry 

                        Select Case mytrans.MParentVchTypeID
                            Case 1
                                _Drlid = 40
                                _Details = "EXCEMPTED SALES"
                            Case 2
                                _Drlid = 42
                                _Details = "EXCEMPTED Purchase"
                            Case 3
                                _Drlid = 41
                                _Details = "EXCEMPTED SALES return"
                            Case 4
                                _Drlid = 43
                                _Details = "EXCEMPTED Purchase return"

                        End Select
                        ' As with each amount row here, a negative amount is stored as its
                        ' absolute value with the two ledger slots swapped, so the slot order
                        ' carries the direction. For instance a net amount of -250 becomes 250
                        ' with IledgerID first and the exempt ledger second.
                        Dim rowdata As String() = New String() {"NonTaxable", 0, Myvoudetails("INetAmount"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("INetAmount") & "") < 0 Then rowdata = New String() {"NonTaxable", 0, Math.Abs(Val(Myvoudetails("INetAmount") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)
                        ' Cess and compensation cess are still posted for non-taxable groups,
                        ' using keys such as TAXCESS followed by the group's cess rate.
                        tempmyvoududetails.Find("TaxParameter", "TAXCESS" & Myvoudetails("ICessPercent"), True, False, -1)
                        If Not tempmyvoududetails.eof Then
                            _Details = tempmyvoududetails("LaliasName")
                            _Drlid = tempmyvoududetails("lid")
                        End If
                        rowdata = {"TAXCESS", Myvoudetails("ICessPercent"), Myvoudetails("IcessAmt"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("IcessAmt") & "") < 0 Then rowdata = {"TAXCESS", Myvoudetails("ICessPercent"), Math.Abs(Val(Myvoudetails("IcessAmt") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)

                        tempmyvoududetails.Find("TaxParameter", "TAXCOMPCESS" & Myvoudetails("IQTYCompCessPer"), True, False, -1)
                        If Not tempmyvoududetails.eof Then
                            _Details = tempmyvoududetails("LaliasName")
                            _Drlid = tempmyvoududetails("lid")
                        End If
                        rowdata = {"TAXCOMPCESS", Myvoudetails("IQTYCompCessPer"), Myvoudetails("IQtyCompCessAmt"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("IQtyCompCessAmt") & "") < 0 Then rowdata = {"TAXCOMPCESS", Myvoudetails("IQTYCompCessPer"), Math.Abs(Val(Myvoudetails("IQtyCompCessAmt") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)
                    Else  'Taxable Entry
                        ' MoveFirst before each Find restarts the search from the top of the
                        ' ledger list; a failed Find leaves the list at eof, as the checks after
                        ' each Find show.
                        tempmyvoududetails.MoveFirst()
                        tempmyvoududetails.Find("TaxParameter", "TAXABLE" & Myvoudetails("TaxPer"), True, False, -1)
                        If Not tempmyvoududetails.eof Then
                            _Details = tempmyvoududetails("LaliasName")
                            _Drlid = tempmyvoududetails("lid")
                        End If

                        ' The group's taxable base is posted against the ledger keyed TAXABLE plus
                        ' the group's tax rate.
                        Dim rowdata As String() = New String() {"Taxable", Myvoudetails("TaxPer"), Myvoudetails("ITaxableAmount"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("ITaxableAmount") & "") < 0 Then rowdata = New String() {"Taxable", Myvoudetails("TaxPer"), Math.Abs(Val(Myvoudetails("ITaxableAmount") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)

                        tempmyvoududetails.MoveFirst()
                        Dim vatper As String = ""
                        ' The selected tax mode's item data chooses the tax rows: 1 posts one VAT
                        ' row keyed TAX plus the rate, anything else is GST, split by the state
                        ' type read from dgv.GetValue(22).
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then  'vat
                            vatper = Val(Myvoudetails("Taxper"))
                            tempmyvoududetails.Find("TaxParameter", "TAX" & vatper, True, False, -1)
                            If Not tempmyvoududetails.eof Then
                                _Details = tempmyvoududetails("LaliasName")
                                _Drlid = tempmyvoududetails("lid")
                            End If
                            rowdata = {"VATTax", vatper, Myvoudetails("TaxAmount"), _Drlid, _Details, IledgerID, "DRLID"}
                            If Val(Myvoudetails("TaxAmount") & "") < 0 Then rowdata = {"VATTax", vatper, Math.Abs(Val(Myvoudetails("TaxAmount"))), IledgerID, "DRLID", _Drlid, _Details}
                            dgvAccounts.Rows.Add(rowdata)
                        Else
                            ' The GST key uses the IGST rate when the state type is INTERSTATE and
                            ' the SGST rate otherwise; Val turns the rate into plain number text
                            ' such as 9.
                            If dgv.GetValue(22).ToString = "INTERSTATE" Then
                                vatper = Val(Myvoudetails("IGSTTaxPer"))
                            Else 'INTRAstate
                                vatper = Val(Myvoudetails("SGSTTaxPer"))
                            End If

                            ' Interstate tax goes whole to one IGST ledger; intrastate tax is
                            ' split equally between SGST and CGST. With a TaxAmount of 90 and an
                            ' SGST rate of 9, the rows are 45 on the ledger keyed TAXSGST9 and 45
                            ' on the one keyed TAXCGST9.
                            If dgv.GetValue(22).ToString = "INTERSTATE" Then
                                tempmyvoududetails.MoveFirst()
                                tempmyvoududetails.Find("TaxParameter", "TAXIGST" & vatper, True, False, -1)
                                If Not tempmyvoududetails.eof Then
                                    _Details = tempmyvoududetails("LaliasName")
                                    _Drlid = tempmyvoududetails("lid")
                                End If
                                rowdata = {"IGSTTax", vatper, Myvoudetails("TaxAmount"), _Drlid, _Details, IledgerID, "DRLID"}
                                If Val(Myvoudetails("TaxAmount") & "") < 0 Then rowdata = {"IGSTTax", vatper, Math.Abs(Val(Myvoudetails("TaxAmount") & "")), IledgerID, "DRLID", _Drlid, _Details}
                                dgvAccounts.Rows.Add(rowdata)
                            Else
                                tempmyvoududetails.MoveFirst()
                                tempmyvoududetails.Find("TaxParameter", "TAXSGST" & vatper, True, False, -1)
                                If Not tempmyvoududetails.eof Then
                                    _Details = tempmyvoududetails("LaliasName")
                                    _Drlid = tempmyvoududetails("lid")
                                End If
                                ' The sign test uses the halved amount, so a negative total gives
                                ' two positive halves with the slots swapped.
                                rowdata = {"SGSTTax", vatper, Myvoudetails("TaxAmount") * 0.5, _Drlid, _Details, IledgerID, "DRLID"}
                                If (Val(Myvoudetails("TaxAmount") & "") * 0.5) < 0 Then rowdata = {"SGSTTax", vatper, Math.Abs(Val(Myvoudetails("TaxAmount") & "") * 0.5), IledgerID, "DRLID", _Drlid, _Details}
                                dgvAccounts.Rows.Add(rowdata)


                                tempmyvoududetails.MoveFirst()
                                ' The CGST lookup reuses vatper, which holds the SGST rate, so
                                ' both halves use the same rate in their keys.
                                tempmyvoududetails.Find("TaxParameter", "TAXCGST" & vatper, True, False, -1)
                                If Not tempmyvoududetails.eof Then
                                    _Details = tempmyvoududetails("LaliasName")
                                    _Drlid = tempmyvoududetails("lid")
                                End If
                                rowdata = {"CGSTTax", vatper, Myvoudetails("TaxAmount") * 0.5, _Drlid, _Details, IledgerID, "DRLID"}
                                If (Val(Myvoudetails("TaxAmount") & "") * 0.5) < 0 Then rowdata = {"CGSTTax", vatper, Math.Abs(Val(Myvoudetails("TaxAmount") & "") * 0.5), IledgerID, "DRLID", _Drlid, _Details}
                                dgvAccounts.Rows.Add(rowdata)

                            End If

                        End If

                        ' Cess, compensation cess and flood cess rows follow each taxable group,
                        ' each with its own rate key.
                        tempmyvoududetails.MoveFirst()
                        tempmyvoududetails.Find("TaxParameter", "TAXCESS" & Myvoudetails("ICessPercent"), True, False, -1)
                        If Not tempmyvoududetails.eof Then
                            _Details = tempmyvoududetails("LaliasName")
                            _Drlid = tempmyvoududetails("lid")
                        End If
                        rowdata = {"TAXCESS", Myvoudetails("ICessPercent"), Myvoudetails("IcessAmt"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("IcessAmt") & "") < 0 Then rowdata = {"TAXCESS", Myvoudetails("ICessPercent"), Math.Abs(Val(Myvoudetails("IcessAmt") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)

                        tempmyvoududetails.MoveFirst()
                        tempmyvoududetails.Find("TaxParameter", "TAXCOMPCESS" & Myvoudetails("IQTYCompCessPer"), True, False, -1)
                        If Not tempmyvoududetails.eof Then
                            _Details = tempmyvoududetails("LaliasName")
                            _Drlid = tempmyvoududetails("lid")
                        End If
                        rowdata = {"TAXCOMPCESS", Myvoudetails("IQTYCompCessPer"), Myvoudetails("IQtyCompCessAmt"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("IQtyCompCessAmt") & "") < 0 Then rowdata = {"TAXCOMPCESS", Myvoudetails("IQTYCompCessPer"), Math.Abs(Val(Myvoudetails("IQtyCompCessAmt") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)

                        ' Resetting _Drlid before the flood-cess lookup means an unmatched
                        ' flood-cess rate gets ledger 0 instead of the ledger found for
                        ' compensation cess; _Details is not reset.
                        _Drlid = 0

                        tempmyvoududetails.MoveFirst()
                        tempmyvoududetails.Find("TaxParameter", "TAXFLOODCESS" & Myvoudetails("iFloodCessPer"), True, False, -1)
                        If Not tempmyvoududetails.eof Then
                            _Details = tempmyvoududetails("LaliasName")
                            _Drlid = tempmyvoududetails("lid")
                        End If
                        rowdata = {"TAXFLOODCESS", Myvoudetails("iFloodCessPer"), Myvoudetails("iFloodCessAmt"), _Drlid, _Details, IledgerID, "DRLID"}
                        If Val(Myvoudetails("iFloodCessAmt") & "") < 0 Then rowdata = {"TAXFLOODCESS", Myvoudetails("iFloodCessPer"), Math.Abs(Val(Myvoudetails("iFloodCessAmt") & "")), IledgerID, "DRLID", _Drlid, _Details}
                        dgvAccounts.Rows.Add(rowdata)
                    End If

                    ' Moves to the next rate group; the loop ends when the query runs out of rows.
                    Myvoudetails.MoveNext()

                Loop

                Await AddLog("Completed Filling ledger details", False)

                'inserting Accounts Entries 
                Dim _IledgerID As Integer = 0
                Dim Amt As Double = 0, amtdr As Double = 0
                ' sysdate takes the current time of day, converted from its long time text, and is
                ' passed to each VoucherInsert call alongside the voucher date.
                Dim sysdate As Date = System.DateTime.Now.ToLongTimeString.ToString

                ' When editing, the invoice's existing vouchers for this voucher type are deleted
                ' first, so posting again replaces them instead of adding a second set.
                If mytrans.BlnEditMode = True Then
                    Await AddLog("Delete from voucher", False)
                    Myvoudetails.Execute(" delete from tblVoucher where refID=" & Val(txtVchNo.Tag) & " and vchtypeID =" & mytrans.MVchTypeID)
                End If

                For i = 0 To dgvAccounts.RowCount - 1

                    Await AddLog("Inserting to voucher sales details", False)

                    ' Rows with a zero Amount produce no voucher.
                    If Val(dgvAccounts("Amount", i).Value) <> 0 Then

                        ' The direction depends on parent type. For types 2 and 3 a positive
                        ' amount is a debit, with DrLID passed first and CrLID second; for types 1
                        ' and 4 it is a credit, with CrLID first. A negative amount swaps both the
                        ' ledgers and the side and uses its absolute value. For example, a row of
                        ' 100 under type 1 calls VoucherInsert with CrLID, DrLID, credit 100 and
                        ' debit 0.
                        Select Case mytrans.MParentVchTypeID 'Debit Credit

                            Case 2, 3
                                _IledgerID = Val(dgvAccounts("CrLID", i).Value)
                                IledgerID = Val(dgvAccounts("DrLID", i).Value)

                                If Val(Val(dgvAccounts("Amount", i).Value)) > 0 Then
                                    ' Format rounds to the DCSApp.GBizAmtClc pattern, and the
                                    ' resulting text converts back to Double on assignment.
                                    amtdr = Format(Val(dgvAccounts("Amount", i).Value), DCSApp.GBizAmtClc)
                                    Amt = 0
                                Else
                                    IledgerID = Val(dgvAccounts("CrLID", i).Value)
                                    _IledgerID = Val(dgvAccounts("DrLID", i).Value)

                                    Amt = Format(Math.Abs(Val(dgvAccounts("Amount", i).Value)), DCSApp.GBizAmtClc) 'amt.credit
                                    amtdr = 0
                                End If

                            Case 1, 4
                                _IledgerID = Val(dgvAccounts("DrLID", i).Value)
                                IledgerID = Val(dgvAccounts("CrLID", i).Value)

                                If Val(Val(dgvAccounts("Amount", i).Value)) > 0 Then
                                    Amt = Format(Math.Abs(Val(dgvAccounts("Amount", i).Value)), DCSApp.GBizAmtClc) 'amt.credit
                                    amtdr = 0
                                Else

                                    IledgerID = Val(dgvAccounts("DrLID", i).Value)
                                    _IledgerID = Val(dgvAccounts("CrLID", i).Value)

                                    amtdr = Format(Math.Abs(Val(dgvAccounts("Amount", i).Value)), DCSApp.GBizAmtClc)
                                    Amt = 0
                                End If
                        End Select

                        ' A non-zero amount can still round to zero under the format pattern, so
                        ' this second check skips rows where both sides ended up 0.
                        If amtdr <> 0 Or Amt <> 0 Then
                            ' Only cash discount, other expense, round-off and agent commission
                            ' rows get a description, in upper case; base and tax rows post with
                            ' an empty one.
                            Dim newdesc As String = ""
                            If dgvAccounts("DESC", i).Value = "CashDiscount" Then newdesc = "CASHDISCOUNT" ''to insert discount in bill wise system ledger desc must more than svdiscount
                            If dgvAccounts("DESC", i).Value = "OtherExpense" Then newdesc = "OtherExpense".ToUpper
                            If dgvAccounts("DESC", i).Value = "RoundOff" Then newdesc = ("RoundOff").ToUpper
                            If dgvAccounts("DESC", i).Value = "AgentCommission" Then newdesc = "AgentCommission".ToUpper

                            ' Each voucher carries the selected cost centre, voucher type, the
                            ' date as dd/MMM/yyyy text, prefix plus number as the voucher number,
                            ' agent, staff and narration. A return of 0 counts as failure: the
                            ' method logs it, shows a message and returns False, so later grid
                            ' rows are not posted.
                            If VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, Val(IledgerID.ToString), Val(_IledgerID.ToString), Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, newdesc, Val(Amt), Val(amtdr), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "") = 0 Then

                                Await AddLog("Failed to insert to voucher", False)
                                MsgBox("failed to update accounts " & Myvoudetails.RecordCount)
                                Return False
                            End If
                        End If
                    End If

                Next

                Await AddLog("Completed insert to voucher sales details", False)

                ' For any mode other than CASH, the tender split saved for this invoice in
                ' tblCashDeskdetails is read back and posted as separate vouchers. Myvoudetails is
                ' reopened for this, replacing the sales summary it held, and credit is read as an
                ' absolute value.
                If cmbMOP.Text.ToUpper <> "CASH" Then   'Ledger Entry for Bills on credit

                    Await AddLog("insert to voucher non cash entry", False)
                    Myvoudetails.Open("SELECT [ID] ,    CashAmount  ,abs(CreditAmount) as CreditAmount ,[CreditLID] ,[CardAmount] ,[CardLID] ,[WalletsAmount] ,[WalletsLID] ,[CouponsAmount]      ,[CouponsLID]      ,[ChequeAmount]      ,[ChequeLID]      ,[BankTransferAmount]      ,[BankTransferLID],Cash  FROM [dbo].[tblCashDeskdetails] where vchtypeID=" & mytrans.MVchTypeID & " and invid=" & Val(txtVchNo.Tag))
                    If Not Myvoudetails.eof Then
                        ' The counter ledger for the tender entries is chosen again. For types 1
                        ' and 4 the party or cash ledger goes into _IledgerID, the second slot,
                        ' because each tender below overwrites IledgerID with its own ledger; for
                        ' types 2 and 3 the choice is written to IledgerID.
                        Select Case mytrans.MParentVchTypeID
                            Case 1, 4
                                If Val(txtpartyName.Tag) = 0 Then
                                    Select Case mytrans.MParentVchTypeID
                                        Case 2, 3
                                            IledgerID = 100
                                        Case Else
                                            IledgerID = 101
                                    End Select
                                End If
                                If cmbMOP.Text.ToUpper = "CASH" Then
                                    _IledgerID = 3 'Cash in Hand
                                ElseIf cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Or cmbMOP.Text.ToUpper = "CARD" Then
                                    _IledgerID = Val(txtpartyName.Tag)
                                ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                                    Select Case mytrans.MParentVchTypeID
                                        Case 2, 3
                                            IledgerID = 100
                                        Case Else
                                            IledgerID = 101
                                    End Select
                                End If
                            Case 2, 3
                                If Val(txtpartyName.Tag) = 0 Then
                                    Select Case mytrans.MParentVchTypeID
                                        Case 2, 3
                                            IledgerID = 100
                                        Case Else
                                            IledgerID = 101
                                    End Select
                                End If
                                If cmbMOP.Text.ToUpper = "CASH" Then
                                    IledgerID = 3
                                ElseIf cmbMOP.Text.ToUpper = "CREDIT" Or cmbMOP.Text.ToUpper = "MIXED" Or cmbMOP.Text.ToUpper = "CARD" Then
                                    IledgerID = Val(txtpartyName.Tag)
                                ElseIf cmbMOP.Text.ToUpper = "COUNTER" Then
                                    Select Case mytrans.MParentVchTypeID
                                        Case 2, 3
                                            IledgerID = 100
                                        Case Else
                                            IledgerID = 101
                                    End Select
                                End If
                        End Select

                        ' A credit entry is posted only when credit is positive and the other
                        ' tenders together fall short of the balance shown in lblBalance. Example:
                        ' a balance of 1000 with card 300, cash 200 and credit 500 gives other
                        ' tenders of 500, below 1000, so 500 is posted in the debit position with
                        ' the party ledger first.
                        If Val(Myvoudetails("CreditAmount")) > 0 And (Val(Myvoudetails("CardAmount")) + Val(Myvoudetails("WalletsAmount")) + Val(Myvoudetails("CouponsAmount")) + Val(Myvoudetails("ChequeAmount")) + Val(Myvoudetails("BankTransferAmount")) + Val(Myvoudetails("CashAmount"))) < Val(lblBalance.Text) Then
                            ' only credit amount not complete paid against a account
                            IledgerID = Val(txtpartyName.Tag)
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CREDITPAYMENT", 0, Val(Myvoudetails("CreditAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")
                        End If

                        ' Each tender with a positive amount posts one voucher with its ledger
                        ' from the cash-desk row first and the counter ledger second, the amount
                        ' in the debit position. Card, wallet, coupon, cheque, bank transfer and
                        ' cash all use the CARDPAYMENT description.
                        If Val(Myvoudetails("CardAmount")) > 0 Then
                            IledgerID = Val(Myvoudetails("CardLID"))
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(Myvoudetails("CardAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")

                        End If
                        If Val(Myvoudetails("WalletsAmount")) > 0 Then
                            IledgerID = Myvoudetails("WalletsLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(Myvoudetails("WalletsAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")

                        End If

                        If Val(Myvoudetails("CouponsAmount")) > 0 Then
                            IledgerID = Myvoudetails("CouponsLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(Myvoudetails("CouponsAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")

                        End If

                        If Val(Myvoudetails("ChequeAmount")) > 0 Then
                            IledgerID = Myvoudetails("ChequeLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(Myvoudetails("ChequeAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")

                        End If

                        If Val(Myvoudetails("BankTransferAmount")) > 0 Then
                            IledgerID = Myvoudetails("BankTransferLID")
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(Myvoudetails("BankTransferAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, txtNarration.Text, "")

                        End If


                        ' Positive cash posts against ledger 3; cash entries, unlike the other
                        ' tenders, leave the narration empty.
                        If Val(Myvoudetails("CashAmount")) > 0 Then  'Cash insertion
                            IledgerID = 3
                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Val(Myvoudetails("CashAmount")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, "", "")

                        ElseIf Val(Myvoudetails("CashAmount")) < 0 Then 'Cash insertion

                            ' A negative cash amount reverses the pair: the counter ledger moves
                            ' to the first slot and ledger 3 to the second, with the absolute
                            ' amount. For example, a CashAmount of -50 posts 50 with the counter
                            ' ledger first.
                            IledgerID = _IledgerID
                            _IledgerID = 3

                            VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(dtpVchDate.Value, "dd/MMM/yyyy"), sysdate, IledgerID, _IledgerID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "CARDPAYMENT", 0, Math.Abs(Val(Myvoudetails("CashAmount") & "")), cmbagent.ItemData(cmbagent.SelectedIndex), cmbStaff.ItemData(cmbStaff.SelectedIndex), 0, 0, False, "", "")

                        End If

                    End If
                End If

                ' Reached once the grid rows and any tender entries have been posted.
                Return True

            Catch ex As Exception
                ' Any exception raised during the queries, grid building or posting is shown with
                ' its message, and the method returns False.
                MsgBox(ex.Message & " Accounts posting", MsgBoxStyle.Critical)
                Return False
            End Try

        End If

    End Function

End Class
