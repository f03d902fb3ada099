' Builds the purchase-side GST return tables on the tax report form. One method runs a series of
' SQL queries against the purchase, purchase-item and account-voucher tables and writes the
' results into six grids: invoices from parties with a GSTIN, invoices from parties without one,
' imports and SEZ receipts, an HSN-wise summary, and purchase returns for each kind of party.
' Every query shares the voucher-type and cost-centre filter fragments built once at the top, and
' the inclusive date range from the two date pickers. Each grid is cleared, given fresh headers
' and filled row by row from a sqlControl cursor that is recreated before every query. A
' form-level flag is cleared at the start and set again only after the last grid is filled.
Imports BarcodeFree

Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the six grids in a fixed order inside one Try block. Any exception from a query, a
    ''' field read or a conversion stops the remaining grids, shows the message and leaves
    ''' mblnReportLoadingComplete False. Grids filled before the failure keep their rows, and grids
    ''' after it are not touched.
    ''' </summary>
    Private Sub GSTR2REPORT()
        Try
            ' Stays False until the final grid is filled, because an exception jumps straight to
            ' the Catch and skips the line that sets it back to True.
            mblnReportLoadingComplete = False
            Dim cnCommon As New sqlControl
            Dim strsql As String = ""
            ' Both strings stay Nothing when their list has no checked items. VB string
            ' concatenation treats Nothing as an empty string, so in that case the filter simply
            ' drops out of every query below.
            Dim VchtypeId As String, CCID As String
            ' The voucher-type list is re-read only while it is visible. When it is hidden,
            ' whatever its Tag already holds is still used as the filter.
            If LstVchtype.Visible = True Then
                LstVchtype.Tag = LstVchtype.GetCheckedItemdata
            End If
            ' The Tag holds the checked items' data, which is pasted verbatim inside an SQL IN
            ' (...) list. It must therefore already be a comma-separated list of values the
            ' database can compare with the id column.
            LstCostCentre.Tag = LstCostCentre.GetCheckedItemdata
            If LstVchtype.Tag <> "" Then
                ' Every query below aliases its header table as s, so these two fragments can be
                ' appended unchanged to any of them.
                VchtypeId = " and S.vchtypeId in ( " & LstVchtype.Tag & ")"
            End If
            If LstCostCentre.Tag <> "" Then
                CCID = " and S.CCID in ( " & LstCostCentre.Tag & ")"
            End If
            ' Grid for invoices from parties with a GSTIN. It is filled in two passes, purchases
            ' first and then account vouchers, both appended under one set of columns.
            With dvgb2b
                .Rows.Clear()
                ' Columns are dropped along with rows, so the Count = 0 test below always passes
                ' and the headers are rebuilt on every run.
                .Columns.Clear()
                ' Each result row is one invoice at one combined GST rate (SGST + CGST + IGST
                ' percent) and one product type; an invoice holding items at 5 and 18 percent
                ' yields two rows that repeat the same invoice value. Voucher types with parent 4
                ' are left out here and reported by the return grids further down. Exports,
                ' cancelled bills and parties with an empty GSTIN are also excluded, a null bill
                ' type counts as REGULAR PURCHASE, and Between with dd-MMM-yyyy literals includes
                ' both end dates.
                strsql = "Select producttypeid,UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) AS BillType,sum(s.CGSTTotal+s.SGSTTotal+s.IGSTTotal) as totaltax,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt,sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount, " &
                    "l.fax as partygtin, s.invno as invno, s.invdate as invdate, s.billamt as billamount, st.StateCode + '-' + st.State as statecode,'N' as ReverseCharge, 'Regular' as InvoiceType, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate,sum(si.ITaxableAmount) as TaxableValue " &
                    "From tblpurchase as s, tblpurchaseItem as si, tblItemMaster as i, tblStates as st, tblLedger as l, tblVchtype as v Where i.itemid=si.itemid and s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>4 " & VchtypeId & CCID &
                    " and GSTType='GSTR1 B2B' and PartyGSTIN<>'' and UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By l.fax , s.invno , s.invdate , st.StateCode + '-' + st.State , s.billamt , si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer, UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) ,sortnumber,producttypeid Order By InvDate,sortnumber,InvNo "
                ' Only the tab control's TabIndex property changes here. Nothing else in this
                ' method reads it, and the grid is filled the same way whatever value it holds.
                tabMain.TabIndex = 0
                If .Columns.Count = 0 Then
                    .Columns.Add("GSTIN of Supplier", "GSTIN of Supplier")
                    .Columns.Add("Invoice Number", "Invoice Number")
                    .Columns.Add("Invoice Date", "Invoice Date")
                    .Columns.Add("Invoice Value", "Invoice Value")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Reverse Charge", "Reverse Charge")
                    .Columns.Add("Invoice Type", "Invoice Type")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Integrated Tax Paid", "Integrated Tax Paid")
                    .Columns.Add("Central Tax Paid", "Central Tax Paid")
                    .Columns.Add("State/UT Tax Paid", "State/UT Tax Paid")
                    .Columns.Add("Cess Paid", "Cess Paid")
                    .Columns.Add("Eligibility For ITC", "Eligibility For ITC")
                    .Columns.Add("Availed ITC Integrated Tax", "Availed ITC Integrated Tax")
                    .Columns.Add("Availed ITC Central Tax", "Availed ITC Central Tax")
                    .Columns.Add("Availed ITC State/UT Tax", "Availed ITC State/UT Tax")
                    .Columns.Add("Availed ITC Cess", "Availed ITC Cess")
                End If

                cnCommon = Nothing
                ' Each query gets its own new sqlControl, so the previous grid's cursor is dropped
                ' rather than reused.
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    ' Each record adds one row and then fills it through Rows.Count - 1, which
                    ' addresses the row just added.
                    .Rows.Add()
                    ' Cell 0 takes the ledger's fax field, which the query aliases as partygtin.
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!partygtin, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!invno, "")
                    ' A null date becomes "", which CDate cannot convert. The resulting exception
                    ' ends the whole load in the Catch.
                    .Item(2, .Rows.Count - 1).Value = Format(CDate(If(cnCommon!InvDate, "")), "dd-MMM-yyyy")
                    ' Val turns a missing or non-numeric amount into 0 before it is formatted with
                    ' the application's amount format, so an empty value shows as zero rather than
                    ' blank.
                    .Item(3, .Rows.Count - 1).Value = Format(Val(If(cnCommon!BillAmount, "")), DCSApp.GBizAmt)
                    .Item(4, .Rows.Count - 1).Value = If(cnCommon!StateCode, "")
                    .Item(5, .Rows.Count - 1).Value = If(cnCommon!ReverseCharge, "")
                    ' The query has already replaced a null bill type with REGULAR PURCHASE, so
                    ' the empty-string case is reached only for a stored empty string. Any
                    ' unlisted type, for example IMPORT, falls through to Regular.
                    Select Case UCase(cnCommon!Billtype)
                        Case "REGULAR PURCHASE", "E COMMERCE", ""
                            .Item(6, .Rows.Count - 1).Value = "Regular"
                        Case "SPECIAL ECONOMIC ZONE"
                            ' totaltax adds the invoice header tax totals once per joined item
                            ' row. Only whether it is above zero is used: a positive value selects
                            ' "with payment", and zero or less selects "without payment".
                            If cnCommon!totaltax > 0 Then
                                .Item(6, .Rows.Count - 1).Value = "SEZ supplies with payment"
                            Else
                                .Item(6, .Rows.Count - 1).Value = "SEZ supplies without payment"
                            End If
                        Case "DEEMED EXP"
                            .Item(6, .Rows.Count - 1).Value = "Deemed Exp"
                        Case Else
                            .Item(6, .Rows.Count - 1).Value = "Regular"
                    End Select
                    ' The rate is the sum of the three percentages, for example 9 + 9 + 0 = 18 for
                    ' an item taxed as central plus state tax. It is formatted with the amount
                    ' format, not as a whole number.
                    .Item(7, .Rows.Count - 1).Value = Format(Val(If(cnCommon!taxRate, "")), DCSApp.GBizAmt)
                    .Item(8, .Rows.Count - 1).Value = Format(Val(If(cnCommon!TaxableValue, "")), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(10, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(11, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(12, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    ' Product types 5 to 8 are reported as input services, and every other type as
                    ' inputs.
                    Select Case cnCommon!PRoducttypeid
                        Case 5, 6, 7, 8
                            .Item(13, .Rows.Count - 1).Value = "Input services"
                        Case Else
                            .Item(13, .Rows.Count - 1).Value = "Inputs"
                    End Select
                    ' Cells 14 to 17 repeat the paid IGST, CGST, SGST and cess, so the full tax
                    ' paid is always shown as availed.
                    .Item(14, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(15, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(16, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(17, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    cnCommon.MoveNext()
                End While

                ' Adds account vouchers of GST type B2B to the same grid, grouped per voucher
                ' number (AutoNum) and combined item rate. Taxes come from the voucher header
                ' totals and the taxable value from the header gross amount, each summed over the
                ' joined item rows. Cess is a constant 0, a null bill type counts as REGULAR
                ' SALES, and the dates are written with full month names (dd-MMMM-yyyy).
                strsql = ("Select AutoNum,UPPER(ISNULL(s.transType,'Inputs')) as transType,UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType,sum(s.CGSTTotal+s.SGSTTotal+s.IGSTTotal) as totaltax,sum(s.SGSTTotal) as sgsttaxamt,sum(s.CGSTTotal) as cgsttaxamt,sum(s.IGSTTotal) as igsttaxamt,0 as CessAmount, " _
& "l.fax as partygtin, s.Invno as invno, s.Invdate as invdate, s.BillAmt as billamount, st.StateCode + '-' + st.State as statecode,'N' as ReverseCharge, 'Regular' as InvoiceType, sa.SGSTTaxPer+sa.CGSTTaxPer+sa.IGSTTaxPer as taxRate,sum(s.Grossamt) as TaxableValue " _
& "From tblAccVoucher as s , tblAccVoucherItem AS sa, tblStates as st, tblLedger as l, tblVchtype as v " _
& "Where s.INVID =sa.invid and s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>4 " & VchtypeId & CCID &
 " and GSTType='B2B' and partyGSTiN<>'' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.Invdate Between '" & Format(dtpfrom.Value, "dd-MMMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMMM-yyyy") & "' " _
& "Group By AutoNum,UPPER(ISNULL(s.transType,'Inputs')), UPPER(ISNULL(s.BillType,'REGULAR SALES')), l.fax, s.Invno, s.Invdate, s.BillAmt, st.StateCode + '-' + st.State, sa.SGSTTaxPer+sa.CGSTTaxPer+sa.IGSTTaxPer " _
& "Order By Invdate,AutoNum,InvNo ")
                ' Voucher rows are appended after all purchase rows, so the grid reads as
                ' purchases in date order followed by vouchers in date order, not as one merged
                ' sequence.
                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!partygtin, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!invno, "")
                    .Item(2, .Rows.Count - 1).Value = Format(CDate(If(cnCommon!InvDate, "")), "dd-MMM-yyyy")
                    .Item(3, .Rows.Count - 1).Value = Format(Val(If(cnCommon!BillAmount, "")), DCSApp.GBizAmt)
                    .Item(4, .Rows.Count - 1).Value = If(cnCommon!StateCode, "")
                    .Item(5, .Rows.Count - 1).Value = If(cnCommon!ReverseCharge, "")
                    ' Same mapping as the purchase loop above, except that the query's null
                    ' default here is REGULAR SALES, which is listed with the Regular cases.
                    Select Case UCase(cnCommon!Billtype)
                        Case "REGULAR SALES", "E COMMERCE", ""
                            .Item(6, .Rows.Count - 1).Value = "Regular"
                        Case "SPECIAL ECONOMIC ZONE"
                            If cnCommon!totaltax > 0 Then
                                .Item(6, .Rows.Count - 1).Value = "SEZ supplies with payment"
                            Else
                                .Item(6, .Rows.Count - 1).Value = "SEZ supplies without payment"
                            End If
                        Case "DEEMED EXP"
                            .Item(6, .Rows.Count - 1).Value = "Deemed Exp"
                        Case Else
                            .Item(6, .Rows.Count - 1).Value = "Regular"
                    End Select
                    .Item(7, .Rows.Count - 1).Value = Format(Val(If(cnCommon!taxRate, "")), DCSApp.GBizAmt)
                    .Item(8, .Rows.Count - 1).Value = Format(Val(If(cnCommon!TaxableValue, "")), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(10, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(11, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(12, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    ' The eligibility cell takes the voucher's transType, which the query
                    ' upper-cases and defaults to INPUTS when null. Unlike the purchase rows, it
                    ' is not derived from product type.
                    .Item(13, .Rows.Count - 1).Value = If(cnCommon!transType, "")
                    .Item(14, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(15, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(16, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(17, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    cnCommon.MoveNext()
                End While
            End With

            ' Grid for parties without a GSTIN. It uses the same voucher-type, cost-centre, date,
            ' cancellation and export filters as the registered grid.
            With dvgb2bur
                .Rows.Clear()
                .Columns.Clear()
                ' Same grouping as the registered purchase query, plus the state ID that the loop
                ' uses to decide between intra-state and inter-state supply. PartyGSTIN must equal
                ' '' exactly, so in SQL a purchase with a null GSTIN satisfies neither this
                ' condition nor the registered grid's <> ''.
                strsql = "Select producttypeid,UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) AS BillType,sum(s.CGSTTotal+s.SGSTTotal+s.IGSTTotal) as totaltax,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt,sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount, " &
                    "l.fax as partygtin, s.invno as invno, s.invdate as invdate, s.billamt as billamount, st.StateCode + '-' + st.State as statecode, st.StateID, 'N' as ReverseCharge, 'Regular' as InvoiceType, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate,sum(si.ITaxableAmount) as TaxableValue " &
                    "From tblpurchase as s, tblpurchaseItem as si, tblItemMaster as i, tblStates as st, tblLedger as l, tblVchtype as v Where i.itemid=si.itemid and i.itemid=si.itemid and s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>4 " & VchtypeId & CCID &
                    " and GSTType='GSTR1 B2B' and PartyGSTIN='' and UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By l.fax , s.invno , s.invdate , st.StateCode + '-' + st.State , st.StateID, s.billamt , si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer, UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) ,sortnumber, producttypeid Order By InvDate,sortnumber,InvNo"
                tabMain.TabIndex = 2
                If .Columns.Count = 0 Then
                    .Columns.Add("Supplier Name", "Supplier Name")
                    .Columns.Add("Invoice Number", "Invoice Number")
                    .Columns.Add("Invoice Date", "Invoice Date")
                    .Columns.Add("Invoice Value", "Invoice Value")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Supply Type", "Supply Type")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Integrated Tax Paid", "Integrated Tax Paid")
                    .Columns.Add("Central Tax Paid", "Central Tax Paid")
                    .Columns.Add("State/UT Tax Paid", "State/UT Tax Paid")
                    .Columns.Add("Cess Paid", "Cess Paid")
                    .Columns.Add("Eligibility For ITC", "Eligibility For ITC")
                    .Columns.Add("Availed ITC Integrated Tax", "Availed ITC Integrated Tax")
                    .Columns.Add("Availed ITC Central Tax", "Availed ITC Central Tax")
                    .Columns.Add("Availed ITC State/UT Tax", "Availed ITC State/UT Tax")
                    .Columns.Add("Availed ITC Cess", "Availed ITC Cess")
                End If

                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!partygtin, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!invno, "")
                    .Item(2, .Rows.Count - 1).Value = Format(CDate(If(cnCommon!InvDate, "")), "dd-MMM-yyyy")
                    .Item(3, .Rows.Count - 1).Value = Format(Val(If(cnCommon!BillAmount, "")), DCSApp.GBizAmt)
                    .Item(4, .Rows.Count - 1).Value = (cnCommon!StateCode)
                    ' Val of the record's state ID is compared with the application's own state
                    ' ID. An equal value gives Intra State and any other value gives Inter State.
                    If Val(cnCommon!StateID) = DCSApp.stateID Then
                        .Item(5, .Rows.Count - 1).Value = "Intra State"
                    Else
                        .Item(5, .Rows.Count - 1).Value = "Inter State"
                    End If
                    .Item(6, .Rows.Count - 1).Value = Format(Val(If(cnCommon!taxRate, "")), DCSApp.GBizAmt)
                    .Item(7, .Rows.Count - 1).Value = Format(Val(If(cnCommon!TaxableValue, "")), DCSApp.GBizAmt)
                    .Item(8, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(10, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(11, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    ' Eligibility sits in cell 12 here because this grid has no reverse-charge or
                    ' invoice-type columns. The tax columns therefore sit one place further left
                    ' than in the registered grid.
                    Select Case cnCommon!PRoducttypeid
                        Case 5, 6, 7, 8
                            .Item(12, .Rows.Count - 1).Value = "Input services"
                        Case Else
                            .Item(12, .Rows.Count - 1).Value = "Inputs"
                    End Select
                    .Item(13, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(14, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(15, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(16, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    cnCommon.MoveNext()
                End While
                ' Account vouchers whose party GSTIN is empty, grouped per voucher number and
                ' combined item rate. Unlike the purchase query just above, no state ID is
                ' selected.
                strsql = ("Select UPPER(ISNULL(s.transType,'Inputs')) as transType,UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType,sum(s.CGSTTotal+s.SGSTTotal+s.IGSTTotal) as totaltax,sum(s.SGSTTotal) as sgsttaxamt,sum(s.CGSTTotal) as cgsttaxamt,sum(s.IGSTTotal) as igsttaxamt,0 as CessAmount, " _
& "l.fax as partygtin, s.Invno as invno, s.invdate as invdate, s.BillAmt as billamount, st.StateCode + '-' + st.State as statecode,'N' as ReverseCharge, 'Regular' as InvoiceType, sa.SGSTTaxPer+sa.CGSTTaxPer+sa.IGSTTaxPer as taxRate,sum(s.GrossAmt) as TaxableValue " _
& "From tblAccVoucher as s,tblAccVoucherItem as sa ,  tblStates as st, tblLedger as l, tblVchtype as v " _
& "Where s.invid = sa.invid and s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and s.LedgerId=l.lid and partyGSTiN='' and v.ParentID<>4 " & VchtypeId & CCID &
 " and GSTType='B2B' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.invDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " _
& "Group By AutoNum,UPPER(ISNULL(s.transType,'Inputs')), UPPER(ISNULL(s.BillType,'REGULAR SALES')), l.fax, s.invno, s.invdate, s.BillAmt, st.StateCode + '-' + st.State, sa.SGSTTaxPer+sa.CGSTTaxPer+sa.IGSTTaxPer " _
& "Order By invDate,AutoNum,InvNo ")
                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!partygtin, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!invno, "")
                    .Item(2, .Rows.Count - 1).Value = Format(CDate(If(cnCommon!InvDate, "")), "dd-MMM-yyyy")
                    .Item(3, .Rows.Count - 1).Value = Format(Val(If(cnCommon!BillAmount, "")), DCSApp.GBizAmt)
                    .Item(4, .Rows.Count - 1).Value = If(cnCommon!StateCode, "")
                    .Item(5, .Rows.Count - 1).Value = If(cnCommon!ReverseCharge, "")
                    Select Case UCase(cnCommon!Billtype)
                        Case "REGULAR SALES", "E COMMERCE", ""
                            .Item(6, .Rows.Count - 1).Value = "Regular"
                        Case "SPECIAL ECONOMIC ZONE"
                            If cnCommon!totaltax > 0 Then
                                .Item(6, .Rows.Count - 1).Value = "SEZ supplies with payment"
                            Else
                                .Item(6, .Rows.Count - 1).Value = "SEZ supplies without payment"
                            End If
                        Case "DEEMED EXP"
                            .Item(6, .Rows.Count - 1).Value = "Deemed Exp"
                        Case Else
                            .Item(6, .Rows.Count - 1).Value = "Regular"
                    End Select
                    .Item(7, .Rows.Count - 1).Value = Format(Val(If(cnCommon!taxRate, "")), DCSApp.GBizAmt)
                    .Item(8, .Rows.Count - 1).Value = Format(Val(If(cnCommon!TaxableValue, "")), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(10, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(11, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(12, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    .Item(13, .Rows.Count - 1).Value = If(cnCommon!transType, "")
                    .Item(14, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(15, .Rows.Count - 1).Value = Format(Val(If(cnCommon!cGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(16, .Rows.Count - 1).Value = Format(Val(If(cnCommon!sGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(17, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    cnCommon.MoveNext()
                End While
            End With


            ' Grid for imports and SEZ receipts. Rows are chosen by bill type alone, with no GSTIN
            ' or GST-type condition, while parent-4 voucher types and cancelled bills are still
            ' excluded.
            With dvgimpg
                .Rows.Clear()
                .Columns.Clear()
                ' Port code, shipping bill number and shipping bill date are selected as empty
                ' literals, so the first three cells always come out blank. Each row is one
                ' invoice at one combined rate, with IGST and cess summed from the item lines.
                strsql = "Select l.fax as partygtin, UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) AS BillType,sum(si.sgsttaxamt+si.cgsttaxamt+si.igsttaxamt+si.iCessOnTax) as totaltax, " &
                        "'' as portcode,'' as shipbillno,'' as shipbilldate,s.invno as invno, s.invdate as invdate, s.billamt as billamount, st.StateCode + '-' + st.State as statecode, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, " &
                        "sum(si.ITaxableAmount) as TaxableValue, sum(si.IGSTTaxAmt) as IGSTTaxAmt, sum(si.iCessOnTax) as CessAmount  " &
                        "From tblPurchase as s, tblvchtype as v, tblPurchaseItem as si, tblStates as st, tblLedger as l Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>4 " & VchtypeId & CCID &
                        " and UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) in ('IMPORT', 'IMPORTS', 'SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                        "Group By l.fax, UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')), s.invno, s.invdate, st.StateCode + '-' + st.State, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer  ,s.billamt,sortnumber Order By InvDate,sortnumber,InvNo"
                tabMain.TabIndex = 3
                If .Columns.Count = 0 Then
                    .Columns.Add("Port Code*", "Port Code*")
                    .Columns.Add("Bill Of Entry Number*", "Bill Of Entry Number*")
                    .Columns.Add("Bill Of Entry Date*", "Bill Of Entry Date*")
                    .Columns.Add("Bill Of Entry Value*", "Bill Of Entry Value*")
                    .Columns.Add("Document type*", "Document type*")
                    .Columns.Add("GSTIN Of Supplier*", "GSTIN Of Supplier*")
                    .Columns.Add("Rate*", "Rate*")
                    .Columns.Add("Taxable Value*", "Taxable Value*")
                    .Columns.Add("Integrated Tax Paid*", "Integrated Tax Paid*")
                    .Columns.Add("Cess Paid", "Cess Paid")
                    .Columns.Add("Eligibility For ITC*", "Eligibility For ITC*")
                    .Columns.Add("Availed ITC Integrated Tax", "Availed ITC Integrated Tax")
                    .Columns.Add("Availed ITC Cess", "Availed ITC Cess")
                End If

                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!portcode, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!shipbillno, "")
                    .Item(2, .Rows.Count - 1).Value = If(cnCommon!shipbilldate, "")
                    .Item(3, .Rows.Count - 1).Value = Format(Val(If(cnCommon!BillAmount, "")), DCSApp.GBizAmt)
                    ' Only IMPORT, IMPORTS and SPECIAL ECONOMIC ZONE reach this grid. Only SEZ
                    ' rows get the supplier's fax field into cell 5; import rows leave that cell
                    ' empty.
                    Select Case UCase(cnCommon!Billtype)
                        Case "IMPORT", "IMPORTS"
                            .Item(4, .Rows.Count - 1).Value = "Imports"
                        Case "SPECIAL ECONOMIC ZONE"
                            .Item(4, .Rows.Count - 1).Value = "Received from SEZ"
                            .Item(5, .Rows.Count - 1).Value = cnCommon!partygtin
                    End Select

                    .Item(6, .Rows.Count - 1).Value = Format(Val(If(cnCommon!taxRate, "")), DCSApp.GBizAmt)
                    .Item(7, .Rows.Count - 1).Value = Format(Val(If(cnCommon!TaxableValue, "")), DCSApp.GBizAmt)
                    .Item(8, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                    ' INPUTS and CAPITAL GOODS copy the IGST and cess into cells 10 and 11,
                    ' INELIGIBLE writes formatted zeros, and any other value leaves both cells
                    ' empty.
                    Select Case UCase(cnCommon!ITCEligibility)
                        Case "INPUTS", "CAPITAL GOODS"
                            .Item(10, .Rows.Count - 1).Value = Format(Val(If(cnCommon!IGSTTaxAmt, "")), DCSApp.GBizAmt)
                            .Item(11, .Rows.Count - 1).Value = Format(Val(If(cnCommon!CessAmount, "")), DCSApp.GBizAmt)
                        Case "INELIGIBLE"
                            .Item(10, .Rows.Count - 1).Value = Format(Val("0"), DCSApp.GBizAmt)
                            .Item(11, .Rows.Count - 1).Value = Format(Val("0"), DCSApp.GBizAmt)
                    End Select
                    cnCommon.MoveNext()
                End While
            End With

            ' HSN-wise summary of purchase item quantities and amounts. Return voucher types are
            ' included and entered with a minus sign.
            With dvghsnsum
                .Rows.Clear()
                .Columns.Clear()
                ' Groups by parentid, month, year, HSN code, description and unit, so one HSN code
                ' comes back as several records when it spans months, units, or both purchases and
                ' returns. The left join keeps items with no HSN entry, and these arrive with a
                ' null code. Only item lines with a positive quantity count, and unlike the
                ' invoice grids there is no parent-4 exclusion.
                strsql = "Select parentid, h.HSNCode, HSNDECRIPTION, month(invdate) as invmonth ,year(invdate) as invyear, i.Unit, sum(si.qty) as qty, " &
                    "sum(si.INetAmount) as NetAmount, sum(CGSTTaxAmt) as CGST, sum(SGSTTaxAmt) as SGST, sum(IGSTTaxAmt) as IGST, sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessOnTax) as CessAmount " &
                    "From tblpurchase as s, tblvchtype as v, tblpurchaseItem as si, tblStates as st, tblLedger as l, tblItemMaster as i Left Outer Join tblHSNCode as h On h.hsnid=i.hsnid " &
                    "Where s.vchtypeid=v.vchtypeid and si.itemid=i.itemid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid AND si.qty>0 " & VchtypeId & CCID &
                    " and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By  parentid, month(invdate) ,year(invdate), h.HSNCode, h.HSNDECRIPTION, i.Unit Order By h.HSNCode,h.HSNDECRIPTION,parentid "
                ' Cells 0 to 2 hold the code, description and unit, and cells 3 to 9 hold the
                ' seven figures the loop adds or subtracts.
                If .Columns.Count = 0 Then
                    .Columns.Add("HSN", "HSN")
                    .Columns.Add("Description", "Description")
                    .Columns.Add("UQC", "UQC")
                    .Columns.Add("Total Quantity", "Total Quantity")
                    .Columns.Add("Total Value", "Total Value")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Integrated Tax Amount", "Integrated Tax Amount")
                    .Columns.Add("Central Tax Amount", "Central Tax Amount")
                    .Columns.Add("State/UT Tax Amount", "State/UT Tax Amount")
                    .Columns.Add("cess amount", "cess amount")
                End If

                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    ' A row is added for every record, so the add-or-subtract below starts from
                    ' the new row's empty cells. Each row therefore holds one record's signed
                    ' figures rather than a running total.
                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!HSNCODE, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!HSNDECRIPTION, "")
                    .Item(2, .Rows.Count - 1).Value = If(cnCommon!Unit, "")
                    ' An item without a unit is reported with the unit Nos.
                    If .Item(2, .Rows.Count - 1).Value = "" Then
                        .Item(2, .Rows.Count - 1).Value = "Nos"
                    End If
                    ' Records whose parentid is 4 go in with a minus sign. A return of 3 units
                    ' worth 300 shows as -3 and -300, while an ordinary purchase keeps its
                    ' positive sign.
                    If CDbl(cnCommon!ParentID) = 4 Then
                        .Item(3, .Rows.Count - 1).Value = Val(.Item(3, .Rows.Count - 1).Value) - Val(If(cnCommon!Qty, ""))
                        .Item(4, .Rows.Count - 1).Value = Val(.Item(4, .Rows.Count - 1).Value) - Val(If(cnCommon!NetAmount, ""))
                        ' The IIf guards turn a missing field into 0 before Val. IIf evaluates
                        ' both of its branches, so the raw field is read either way.
                        .Item(5, .Rows.Count - 1).Value = Val(.Item(5, .Rows.Count - 1).Value) - Val(IIf(If(cnCommon!TaxableValue, "") = "", 0, cnCommon!TaxableValue))
                        .Item(6, .Rows.Count - 1).Value = Val(.Item(6, .Rows.Count - 1).Value) - Val(IIf(If(cnCommon!IGST, "") = "", 0, cnCommon!IGST))
                        .Item(7, .Rows.Count - 1).Value = Val(.Item(7, .Rows.Count - 1).Value) - Val(IIf(If(cnCommon!CGST, "") = "", 0, cnCommon!CGST))
                        .Item(8, .Rows.Count - 1).Value = Val(.Item(8, .Rows.Count - 1).Value) - Val(IIf(If(cnCommon!SGST, "") = "", 0, cnCommon!SGST))
                        .Item(9, .Rows.Count - 1).Value = Val(.Item(9, .Rows.Count - 1).Value) - Val(IIf(If(cnCommon!CessAmount, "") = "", 0, cnCommon!CessAmount))
                    Else
                        .Item(3, .Rows.Count - 1).Value = Val(.Item(3, .Rows.Count - 1).Value) + Val(If(cnCommon!Qty, ""))
                        .Item(4, .Rows.Count - 1).Value = Val(.Item(4, .Rows.Count - 1).Value) + Val(If(cnCommon!NetAmount, ""))
                        .Item(5, .Rows.Count - 1).Value = Val(.Item(5, .Rows.Count - 1).Value) + Val(IIf(If(cnCommon!TaxableValue, "") = "", 0, cnCommon!TaxableValue))
                        .Item(6, .Rows.Count - 1).Value = Val(.Item(6, .Rows.Count - 1).Value) + Val(IIf(If(cnCommon!IGST, "") = "", 0, cnCommon!IGST))
                        .Item(7, .Rows.Count - 1).Value = Val(.Item(7, .Rows.Count - 1).Value) + Val(IIf(If(cnCommon!CGST, "") = "", 0, cnCommon!CGST))
                        .Item(8, .Rows.Count - 1).Value = Val(.Item(8, .Rows.Count - 1).Value) + Val(IIf(If(cnCommon!SGST, "") = "", 0, cnCommon!SGST))
                        .Item(9, .Rows.Count - 1).Value = Val(.Item(9, .Rows.Count - 1).Value) + Val(IIf(If(cnCommon!CessAmount, "") = "", 0, cnCommon!CessAmount))
                    End If

                    ' Quantity and total value use the quantity format, while the taxable value
                    ' and tax amounts use the amount format. After this step the cells hold
                    ' formatted strings.
                    .Item(3, .Rows.Count - 1).Value = Format(Val(.Item(3, .Rows.Count - 1).Value), DCSApp.GBizQty)
                    .Item(4, .Rows.Count - 1).Value = Format(Val(.Item(4, .Rows.Count - 1).Value), DCSApp.GBizQty)
                    .Item(5, .Rows.Count - 1).Value = Format(Val(.Item(5, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                    .Item(6, .Rows.Count - 1).Value = Format(Val(.Item(6, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                    .Item(7, .Rows.Count - 1).Value = Format(Val(.Item(7, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                    .Item(8, .Rows.Count - 1).Value = Format(Val(.Item(8, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(.Item(9, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                    cnCommon.MoveNext()
                    ' After advancing, the next record's HSN code is compared with this row's
                    ' code. When it differs an extra blank row is inserted, and one more blank row
                    ' follows the last record. Traced with records X, X, Y, the grid ends up as X,
                    ' X, blank, Y, blank.
                    If Not cnCommon.eof Then
                        If If(cnCommon!HSNCODE, "") <> .Item(0, .Rows.Count - 1).Value Then
                            .Rows.Add()
                        End If
                    Else
                        .Rows.Add()
                    End If
                End While
            End With
            ' Grid for purchase returns (parent-4 voucher types) from parties with a GSTIN and GST
            ' type GSTR1 B2B or GSTR1 B2CL. Exports and cancelled bills are excluded.
            With dvgCDNR
                .Rows.Clear()
                .Columns.Clear()
                ' The query returns '' for InvNo and InvDate, and supplies the return's own number
                ' and date as NoteNo and NoteDate. DocumentType and Reason are the fixed literals
                ' C and Purchase Return, and there is one row per return per combined rate.
                strsql = "Select s.PartyGSTIN as partygtin, '' as InvNo, '' as InvDate, s.invno as NoteNo, s.invdate as NoteDate, 'C' as DocumentType, 'Purchase Return' as Reason, st.StateCode + '-' + st.State as statecode, " &
                    "s.billamt as BillAmount, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessOnTax) as CessAmount " &
                    "From tblpurchase as s, tblpurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v Where ISNULL(s.PartyGSTIN,'')<>'' and v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID=4 " & VchtypeId & CCID &
                    " and s.GSTTYPE in ('GSTR1 B2CL','GSTR1 B2B') and UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By s.PartyGSTIN,  s.invno, s.invdate, st.StateCode + '-' + st.State, s.billamt, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer  ,s.sortnumber Order By InvDate,s.sortnumber,InvNo"
                If .Columns.Count = 0 Then
                    .Columns.Add("GSTIN of Supplier", "GSTIN of Supplier")
                    .Columns.Add("Note/Refund Voucher Number", "Note/Refund Voucher Number")
                    .Columns.Add("Note/Refund Voucher date", "Note/Refund Voucher date")
                    .Columns.Add("Invoice/Advance Payment Voucher Number", "Invoice/Advance Payment Voucher Number")
                    .Columns.Add("Invoice/Advance Payment Voucher date", "Invoice/Advance Payment Voucher date")
                    .Columns.Add("Pre GST", "Pre GST")
                    .Columns.Add("Document Type", "Document Type")
                    .Columns.Add("Reason For Issuing document", "Reason For Issuing document")
                    .Columns.Add("Supply Type", "Supply Type")
                    .Columns.Add("Note/Refund Voucher Value", "Note/Refund Voucher Value")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Integrated Tax Paid", "Integrated Tax Paid")
                    .Columns.Add("Central Tax Paid", "Central Tax Paid")
                    .Columns.Add("State/UT Tax Paid", "State/UT Tax Paid")
                    .Columns.Add("Cess Paid", "Cess Paid")
                    .Columns.Add("Eligibility For ITC", "Eligibility For ITC")
                    .Columns.Add("Availed ITC Integrated Tax", "Availed ITC Integrated Tax")
                    .Columns.Add("Availed ITC Central Tax", "Availed ITC Central Tax")
                    .Columns.Add("Availed ITC State/UT Tax", "Availed ITC State/UT Tax")
                    .Columns.Add("Availed ITC Cess", "Availed ITC Cess")
                End If
                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    .Rows.Add()
                    ' Cells 1 and 2 take the empty InvNo and InvDate, and cells 3 and 4 take the
                    ' return's number and formatted date. The values from cell 8 on are written as
                    ' returned, without the amount format.
                    .Item(0, .Rows.Count - 1).Value = If(cnCommon!partygtin, "")
                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!invno, "")
                    .Item(2, .Rows.Count - 1).Value = If(cnCommon!InvDate, "")
                    .Item(3, .Rows.Count - 1).Value = If(cnCommon!NoteNo, "")
                    .Item(4, .Rows.Count - 1).Value = Format(CDate(If(cnCommon!NoteDate, "")), "dd-MMM-yyyy")
                    .Item(5, .Rows.Count - 1).Value = If(cnCommon!DocumentType, "")
                    .Item(6, .Rows.Count - 1).Value = If(cnCommon!Reason, "")
                    .Item(7, .Rows.Count - 1).Value = If(cnCommon!StateCode, "")
                    .Item(8, .Rows.Count - 1).Value = If(cnCommon!BillAmount, "")
                    .Item(9, .Rows.Count - 1).Value = If(cnCommon!taxRate, "")
                    .Item(10, .Rows.Count - 1).Value = If(cnCommon!TaxableValue, "")
                    .Item(11, .Rows.Count - 1).Value = If(cnCommon!CessAmount, "")
                    ' Cell 12 defaults to N and becomes Y only when cell 2 holds a date earlier
                    ' than the cut-off in the code. Because the query always sends an empty
                    ' InvDate, IsDate fails and every row in this grid stays N.
                    .Item(12, .Rows.Count - 1).Value = "N"
                    If IsDate(.Item(2, .Rows.Count - 1).Value) Then
                        If CDate(.Item(2, .Rows.Count - 1).Value) < CDate("01-Jul-2017") Then
                            .Item(12, .Rows.Count - 1).Value = "Y"
                        End If
                    End If
                    cnCommon.MoveNext()
                End While
            End With
            ' Grid for purchase returns whose party GSTIN is empty or whose bill type is an
            ' export. An export return from a party with a GSTIN therefore lands here and not in
            ' the grid above.
            With dvgCDNUR
                .Rows.Clear()
                .Columns.Clear()
                ' Same shape as the registered-return query, plus the upper-cased bill type that
                ' decides the UR type below.
                strsql = "Select UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) as BillType,sum(si.sgsttaxamt+si.cgsttaxamt+si.igsttaxamt+si.iCessOnTax) as totaltax, '' as InvNo, '' as InvDate, s.invno as NoteNo, s.invdate as NoteDate, 'C' as DocumentType, 'Purchase Return' as Reason, st.StateCode + '-' + st.State as statecode, " &
                "s.billamt as BillAmount, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessOnTax) as CessAmount " &
                "From tblpurchase as s, tblpurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID=4 " & VchtypeId & CCID &
                " and ((s.PartyGSTIN='' ) or (UPPER(ISNULL(s.BillType,'REGULAR PURCHASE')) in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY'))) and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                "Group By s.PartyGSTIN, s.invno, s.invdate, st.StateCode + '-' + st.State, s.billamt, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR PURCHASE'))  ,s.sortnumber Order By InvDate,s.sortnumber,InvNo"
                If .Columns.Count = 0 Then
                    .Columns.Add("UR Type", "UR Type")
                    .Columns.Add("Note/Refund Voucher Number", "Note/Refund Voucher Number")
                    .Columns.Add("Note/Refund Voucher date", "Note/Refund Voucher date")
                    .Columns.Add("Document Type", "Document Type")
                    .Columns.Add("Invoice/Advance Receipt Number", "Invoice/Advance Receipt Number")
                    .Columns.Add("Invoice/Advance Receipt date", "Invoice/Advance Receipt date")
                    .Columns.Add("Reason For Issuing document", "Reason For Issuing document")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Note/Refund Voucher Value", "Note/Refund Voucher Value")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                    .Columns.Add("Pre GST", "Pre GST")
                End If
                cnCommon = Nothing
                cnCommon = New sqlControl
                cnCommon.Open(strsql)
                While Not cnCommon.eof
                    .Rows.Add()
                    ' Export bill types are tagged EXP, and every other return in this grid is
                    ' tagged B2CL.
                    Select Case UCase(cnCommon!Billtype)
                        Case "EXPORT WITH PAY", "EXPORT WITHOUT PAY", "EXPORT"
                            .Item(0, .Rows.Count - 1).Value = "EXP"
                        Case Else
                            .Item(0, .Rows.Count - 1).Value = "B2CL"
                    End Select

                    .Item(1, .Rows.Count - 1).Value = If(cnCommon!NoteNo, "")
                    ' Cell 2 holds the return's own date formatted as dd-MMM-yyyy, so the pre-GST
                    ' check below tests that date.
                    .Item(2, .Rows.Count - 1).Value = Format(CDate(If(cnCommon!NoteDate, "")), "dd-MMM-yyyy")
                    .Item(3, .Rows.Count - 1).Value = If(cnCommon!DocumentType, "")
                    .Item(4, .Rows.Count - 1).Value = If(cnCommon!invno, "")
                    ' Cells 4 and 5 receive the empty InvNo and InvDate literals. From cell 8 on,
                    ' values are written as returned, without formatting.
                    .Item(5, .Rows.Count - 1).Value = If(cnCommon!InvDate, "")
                    .Item(6, .Rows.Count - 1).Value = If(cnCommon!Reason, "")
                    .Item(7, .Rows.Count - 1).Value = If(cnCommon!StateCode, "")
                    .Item(8, .Rows.Count - 1).Value = If(cnCommon!BillAmount, "")
                    .Item(9, .Rows.Count - 1).Value = If(cnCommon!taxRate, "")
                    .Item(10, .Rows.Count - 1).Value = If(cnCommon!TaxableValue, "")
                    .Item(11, .Rows.Count - 1).Value = If(cnCommon!CessAmount, "")
                    ' Unlike the registered grid, cell 2 here holds a real date, so a return dated
                    ' before the cut-off is marked Y and any later return stays N.
                    .Item(12, .Rows.Count - 1).Value = "N"
                    If IsDate(.Item(2, .Rows.Count - 1).Value) Then
                        If CDate(.Item(2, .Rows.Count - 1).Value) < CDate("01-Jul-2017") Then
                            .Item(12, .Rows.Count - 1).Value = "Y"
                        End If
                    End If
                    cnCommon.MoveNext()
                End While
            End With

            ' Reached only when all six grids have loaded without an exception.
            mblnReportLoadingComplete = True
        Catch ex As Exception
            ' Shows the error text with the product name as caption. The flag stays False, the
            ' failing grid keeps the rows it had received, and the grids after it keep their
            ' earlier contents.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
