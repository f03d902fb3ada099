' Part of the frmTaxReport form that fills two summary grids from the database for the period
' between dtpfrom and dtpto, limited to the voucher types and cost centres checked in the two list
' boxes. GSTRB3RETURN clears dvgOUTWARDSUPPLY and fills it with one row per supply category, (a)
' to (e), plus a totals row. It then clears dvgeligibleITC, writes fixed caption rows, and puts
' tax amounts into rows chosen by fixed index. Each figure is the result of one SUM query, minus a
' second SUM query over vouchers whose type has a different ParentID. All queries share the
' voucher-type and cost-centre filter fragments built at the start, and mblnReportLoadingComplete
' is True only after both grids are filled without an exception.
Partial Public Class frmTaxReport
    Inherits Form

    ''' <summary>
    ''' Runs every query itself and writes the formatted results straight into grid cells, so one
    ''' exception leaves both grids partly filled. Most categories follow the same pattern: open the
    ''' main query, open the offset query, add a row if the main query has data, then subtract the
    ''' offset from that same last row. Each query is a fresh concatenated string holding the
    ''' filters and the date range.
    ''' </summary>
    Private Sub GSTRB3RETURN()
        ' Cleared first so the flag reads False for the whole build and stays False if anything
        ' throws, because only the normal end of the Try block sets it back.
        mblnReportLoadingComplete = False
        Try
            ' Queries run in pairs: sql holds the main total and sql1 holds the offset that is
            ' subtracted from it.
            Dim sql As sqlControl = New sqlControl
            Dim sql1 As sqlControl = New sqlControl
            Dim strSQl As String = ""
            Dim strVchtypeid As String
            Dim strCCID As String
            ' The voucher-type Tag is refreshed only while the list is visible; when it is hidden,
            ' whatever Tag it already holds is used as the filter.
            If LstVchtype.Visible = True Then
                LstVchtype.Tag = LstVchtype.GetCheckedItemdata
            End If
            ' The cost-centre Tag is always refreshed from the checked items; the Tag values are
            ' pasted verbatim inside SQL IN ( ) lists below, so each must be a comma-separated id
            ' list.
            LstCostCentre.Tag = LstCostCentre.GetCheckedItemdata
            Dim dgv As DataGridView
            Dim R As Integer
            ' With no items checked, strVchtypeid stays Nothing, and VB string concatenation
            ' treats Nothing as an empty string, so the queries then run with no voucher-type
            ' filter.
            If LstVchtype.Tag <> "" Then
                strVchtypeid = " and S.vchtypeId in ( " & LstVchtype.Tag & ")"
            End If
            ' Same rule for cost centres: an empty Tag leaves strCCID as Nothing and adds no CCID
            ' restriction.
            If LstCostCentre.Tag <> "" Then
                strCCID = " and S.CCID in ( " & LstCostCentre.Tag & ")"
            End If
            ' dgv is reused as a shortcut for whichever grid is being filled; the outward-supply
            ' grid is emptied of rows, but its columns are kept between runs.
            dgv = dvgOUTWARDSUPPLY
            dgv.Rows.Clear()
            tabMain.TabIndex = 0
            ' Columns are created only the first time, so any change to the headers here takes
            ' effect only on a grid that has no columns yet.
            If dgv.Columns.Count = 0 Then
                dgv.Columns.Add("Nature of Supplies", "Nature of Supplies")
                dgv.Columns.Add("Total Taxable value", "Total Taxable value")
                dgv.Columns.Add("Integrated Tax", "Integrated Tax")
                dgv.Columns.Add("Central Tax", "Central Tax")
                dgv.Columns.Add("State/UT Tax", "State/UT Tax")
                dgv.Columns.Add("Cess", "Cess")
            End If
            ' The first data row holds the numbers 0 to 5, one per column, as a column-number line
            ' above the category rows.
            dgv.Rows.Add()

            dgv.Item(0, dgv.Rows.Count - 1).Value = 0
            dgv.Item(1, dgv.Rows.Count - 1).Value = 1
            dgv.Item(2, dgv.Rows.Count - 1).Value = 2
            dgv.Item(3, dgv.Rows.Count - 1).Value = 3
            dgv.Item(4, dgv.Rows.Count - 1).Value = 4
            dgv.Item(5, dgv.Rows.Count - 1).Value = 5

            ' Main total for row (a): sums item taxable value and tax from GST-mode sales that
            ' have at least one nonzero SGST, CGST or IGST amount, excluding the export and
            ' special-economic-zone bill types and any cancelled invoice. A null BillType counts
            ' as 'REGULAR SALES', so it passes the NOT IN test. The comma joins act as inner
            ' joins, so an invoice with no matching state, ledger, voucher type or tax mode is
            ' dropped from every total.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid " &
                " and T.TaxModeId= S.TaxmodeId and (isnull(si.sgsttaxamt,0)<>0 or isnull(si.cgsttaxamt,0)<>0 or isnull(si.igsttaxamt,0)<>0) and T.TaxMode='GST' and v.ParentID<>3 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql.Open(strSQl)
            ' Offset for row (a): the same filters, but only voucher types whose ParentID is 3;
            ' these totals are subtracted from the figures of the first query.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and (isnull(si.sgsttaxamt,0)<>0 or isnull(si.cgsttaxamt,0)<>0 or isnull(si.igsttaxamt,0)<>0) and T.TaxMode='GST' and v.ParentID=3 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql1.Open(strSQl)
            ' A SUM query with no GROUP BY returns one row even when nothing matches, so this
            ' branch normally runs and the row is added with the sums found.
            If Not sql.eof Then
                dgv.Rows.Add()
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(a) Outward Taxable  supplies  (other than zero rated, nil rated and exempted)"
                ' Column order in the grid is taxable value, IGST, CGST, SGST, cess, which is
                ' different from the SELECT order; fields are read by alias, so the query order
                ' does not matter.
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("TaxableValue")), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("IGSTTaxAmt")), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("cGSTTaxAmt")), DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("sGSTTaxAmt")), DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("CessAmount")), DCSApp.GBizAmt)
            End If
            ' Subtracts the offset from the row just added by reading the formatted cell text back
            ' with Val. For example, a taxable value of 10000 from the main query and 1500 from
            ' the ParentID 3 query leave 8500 in the cell. Appending "" turns a null SUM into an
            ' empty string, which Val reads as 0.
            If Not sql1.eof Then
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(a) Outward Taxable  supplies  (other than zero rated, nil rated and exempted)"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(1, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(2, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(3, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(4, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(5, dgv.Rows.Count - 1).Value) - Val(sql1.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            ' Each category gets two new sqlControl objects, so no result set is carried over from
            ' one category to the next.
            sql = Nothing
            sql1 = Nothing
            'Zero Rated
            sql = New sqlControl
            sql1 = New sqlControl
            ' Row (b) main total sums InonTaxableAmount, aliased as TaxableValue so the cell code
            ' can stay the same. It takes only GST sales whose header TaxAmt is 0 and whose bill
            ' type is not an export type, and it has no item-level tax condition.
            strSQl = "Select sum(si.InonTaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v  , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and T.TaxMode='GST'  and S.TaxAmt=0 and v.ParentID<>3 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql.Open(strSQl)
            ' Offset for row (b): taxable value and tax of ParentID 3 sales whose bill type is one
            ' of the export or special-economic-zone types.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T  " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and T.TaxMode='GST' and v.ParentID=3 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql1.Open(strSQl)
            If Not sql.eof Then
                dgv.Rows.Add()
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(b) Outward Taxable  supplies  (zero rated )"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("TaxableValue")), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(sql.Item("IGSTTaxAmt")), DCSApp.GBizAmt)
                ' Central and State/UT columns are written as a formatted 0 whatever the query
                ' returns; only the taxable value, IGST and cess come from the data.
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(0, DCSApp.GBizAmt)
                ' Cess is formatted from the raw field text, not through Val, unlike the taxable
                ' value and IGST cells above it.
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(sql.Item("CessAmount") & "", DCSApp.GBizAmt)
            End If
            If Not sql1.eof Then
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(b) Outward Taxable  supplies  (zero rated )"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(1, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(2, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(5, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            sql = Nothing
            sql1 = Nothing
            'Nil Rated Exmpted  
            sql = New sqlControl
            sql1 = New sqlControl
            ' Row (c) main total: GST sales whose item lines carry no SGST, CGST or IGST at all,
            ' excluding export bill types and cancelled invoices; the offset below is the same
            ' query restricted to ParentID 3.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T  " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId  and (isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0) and T.TaxMode='GST' and v.ParentID<>3 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql.Open(strSQl)
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T  " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId  and (isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0) and T.TaxMode='GST' and v.ParentID=3 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql1.Open(strSQl)
            If Not sql.eof Then
                dgv.Rows.Add()
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(c) Other Outward Taxable  supplies (Nil rated, exempted)"
                ' Values here are passed to Format as the field text with "" appended, without
                ' Val, so the cell holds whatever Format returns for that text.
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(sql.Item("TaxableValue") & "", DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(sql.Item("IGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(sql.Item("cGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(sql.Item("sGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(sql.Item("CessAmount") & "", DCSApp.GBizAmt)
            End If
            If Not sql1.eof Then
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(c) Other Outward Taxable  supplies (Nil rated, exempted)"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(1, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(2, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(3, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(4, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(5, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            sql = Nothing
            sql1 = Nothing
            'Inward Reverse Charge  TaxAmount
            sql = New sqlControl
            sql1 = New sqlControl
            ' Row (d) reads purchases, not sales: GST-mode purchase lines with zero SGST, CGST and
            ' IGST, voucher types with ParentID 2 and bill type 'REVERSE TAX'. Their bill type
            ' also defaults to 'REGULAR SALES' when null, which never matches.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblPurchase as s, tblPurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId  and (isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0) and T.TaxMode='GST' and v.ParentID=2 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('REVERSE TAX') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql.Open(strSQl)
            ' The offset for row (d) is taken from the sales tables: zero-tax ParentID 3 sales
            ' with bill type 'REVERSE TAX'.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId  and (isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0)  and T.TaxMode='GST' and v.ParentID=3" & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('REVERSE TAX') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql1.Open(strSQl)
            If Not sql.eof Then
                dgv.Rows.Add()
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(d) Inward supplies (liable to reverse charge)"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(sql.Item("TaxableValue") & "", DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(sql.Item("IGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(sql.Item("cGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(sql.Item("sGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(sql.Item("CessAmount") & "", DCSApp.GBizAmt)
            End If
            If Not sql1.eof Then
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(d) Inward supplies (liable to reverse charge)"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(1, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(2, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(3, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(4, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(5, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            sql = Nothing
            sql1 = Nothing
            'Non-GST
            sql = New sqlControl
            sql1 = New sqlControl
            ' Row (e) drops the GST condition (TaxMode must not be 'GST') and has no bill-type
            ' filter. It still keeps only lines with zero SGST, CGST and IGST, with ParentID 3
            ' vouchers as the offset.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v, tblTaxMode T  " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId  and (isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0)  and T.TaxMode<>'GST' and v.ParentID<>3 " & strVchtypeid & strCCID &
                " and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql.Open(strSQl)
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v, tblTaxMode T  " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId  and (isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0)  and T.TaxMode<>'GST' and v.ParentID=3 " & strVchtypeid & strCCID &
                " and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql1.Open(strSQl)
            If Not sql.eof Then
                dgv.Rows.Add()
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(e) Non-GST Outward supplies"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(sql.Item("TaxableValue") & "", DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(sql.Item("IGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(sql.Item("cGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(sql.Item("sGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(sql.Item("CessAmount") & "", DCSApp.GBizAmt)
            End If
            If Not sql1.eof Then
                dgv.Item(0, dgv.Rows.Count - 1).Value = "(e) Non-GST Outward supplies"
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(1, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(2, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(3, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(4, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(5, dgv.Rows.Count - 1).Value & "") - Val(sql1.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If

            ' Two more rows are appended, and the last one takes the running sums: for each grid
            ' row from index 3 to 7, columns 1 to 5 are added onto the last row's cells. An empty
            ' cell reads as 0 through Val.
            dgv.Rows.Add()
            dgv.Rows.Add()
            For R = 3 To 7
                dgv.Item(1, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(1, dgv.Rows.Count - 1).Value & "") + Val(dgv.Item(1, R).Value), DCSApp.GBizAmt)
                dgv.Item(2, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(2, dgv.Rows.Count - 1).Value & "") + Val(dgv.Item(2, R).Value), DCSApp.GBizAmt)
                dgv.Item(3, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(3, dgv.Rows.Count - 1).Value & "") + Val(dgv.Item(3, R).Value), DCSApp.GBizAmt)
                dgv.Item(4, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(4, dgv.Rows.Count - 1).Value & "") + Val(dgv.Item(4, R).Value), DCSApp.GBizAmt)
                dgv.Item(5, dgv.Rows.Count - 1).Value = Format(Val(dgv.Item(5, dgv.Rows.Count - 1).Value & "") + Val(dgv.Item(5, R).Value), DCSApp.GBizAmt)
            Next
            ' The outward grid is finished; dgv is switched to the eligible-ITC grid next.
            dgv = Nothing
            'Eligible of ITC
            dgv = dvgeligibleITC
            ' Rows are cleared, but columns are added only when the grid has none. This grid has
            ' no taxable-value column, so Integrated Tax is column 1 and Cess is column 4.
            dgv.Rows.Clear()
            If dgv.Columns.Count = 0 Then
                dgv.Columns.Add("Details", "Details")
                dgv.Columns.Add("Integrated Tax", "Integrated Tax")
                dgv.Columns.Add("Central Tax", "Central Tax")
                dgv.Columns.Add("State/UT Tax", "State/UT Tax")
                dgv.Columns.Add("Cess", "Cess")
            End If
            dgv.Rows.Add()
            ' Column-number line for this grid, numbered 1 to 5 rather than from 0.
            dgv.Item(0, dgv.Rows.Count - 1).Value = 1
            dgv.Item(1, dgv.Rows.Count - 1).Value = 2
            dgv.Item(2, dgv.Rows.Count - 1).Value = 3
            dgv.Item(3, dgv.Rows.Count - 1).Value = 4
            dgv.Item(4, dgv.Rows.Count - 1).Value = 5
            dgv.Rows.Add()
            ' Caption rows are written in a fixed order, so row indices are positional. The header
            ' is row 0, (A) is row 1, its five sub-items are rows 2 to 6, (B) is row 7, its two
            ' sub-items are rows 8 and 9, (C) is row 10, (D) is row 11 and its sub-items are rows
            ' 12 and 13. All amounts below are written by these fixed indices, so inserting or
            ' removing a caption row moves every figure.
            dgv.Item(0, dgv.Rows.Count - 1).Value = "(A) ITC Available (Whether in full or part)"
            dgv.Rows.Add()
            ' ChrW(160) is a non-breaking space, used so the indentation before each sub-item
            ' caption is kept when the cell text is displayed.
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (1)" & ChrW(160) & ChrW(160) & " Import of goods "
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (2)" & ChrW(160) & ChrW(160) & " Import of services"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (3)" & ChrW(160) & ChrW(160) & " Inward supplies liable to reverse charge  (other than 1 &2 above)"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (4)" & ChrW(160) & ChrW(160) & " Inward supplies from ISD"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (5)" & ChrW(160) & ChrW(160) & " All other ITC"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = " (B) ITC Reversed"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (1)" & ChrW(160) & ChrW(160) & " As per Rule 42 & 43 of SGST/CGST rules "
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (2)" & ChrW(160) & ChrW(160) & " Others"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = " (C) Net ITC Available (A)-(B)"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = " (D) Ineligible ITC"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (1)" & ChrW(160) & ChrW(160) & " As per section 17(5) of CGST//SGST Act"
            dgv.Rows.Add()
            dgv.Item(0, dgv.Rows.Count - 1).Value = "    (2)" & ChrW(160) & ChrW(160) & " Others"
            ' Releases the last outward-supply query objects before the ITC queries start.
            sql = Nothing
            sql1 = Nothing
            '(A)
            sql = New sqlControl
            sql1 = New sqlControl
            ' Import purchases: GST purchase lines with bill type IMPORT or SPECIAL ECONOMIC ZONE,
            ' excluding voucher types with ParentID 4; the next query takes the ParentID 4
            ' vouchers with the same bill types as the offset.
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblPurchase as s, tblPurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and T.TaxMode='GST' and v.ParentID<>4 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('IMPORT','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql.Open(strSQl)
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblPurchase as s, tblPurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T  " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and T.TaxMode='GST' and v.ParentID=4 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('IMPORT','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql1.Open(strSQl)
            If Not sql.eof Then
                ' This appends a blank row at the bottom of the grid. The amounts right after it
                ' go to row index 3, not to the new row, and the same applies to the later
                ' Rows.Add calls in this grid.
                dgv.Rows.Add()
                ' Only IGST and cess are taken from import purchases; both Central and State/UT
                ' are written as 0 for this row.
                dgv.Item(1, 3).Value = Format(sql.Item("IGSTTaxAmt") & "", DCSApp.GBizAmt)
                dgv.Item(2, 3).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(3, 3).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(4, 3).Value = Format(sql.Item("CessAmount") & "", DCSApp.GBizAmt)
            End If
            If Not sql1.eof Then
                ' The ParentID 4 import purchases are subtracted from row 3's IGST and cess, read
                ' back from the formatted cells.
                dgv.Item(1, 3).Value = Format(Val(dgv.Item(1, 3).Value & "") - Val(sql1.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(2, 3).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(3, 3).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(4, 3).Value = Format(Val(dgv.Item(4, 3).Value & "") - Val(sql1.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            ' Account vouchers with ParentID 8 and gsttype 'IMPG  (IMPORT of Goods)' add their
            ' header IGST total to row 3. The literal has two spaces and must match the stored
            ' text exactly, and cess is SUM(0) because these vouchers carry no cess column. The
            ' shared voucher-type and cost-centre fragments are appended here as well, using alias
            ' s.
            strSQl = "Select sum(s.sgsttotal) as sgsttaxamt,sum(s.cgsttotal) as cgsttaxamt," &
               "sum(s.igsttotal) as igsttaxamt,sum(0) as CessAmount " &
               "From tblAccVoucher as s, tblStates as st, tblVchtype as v " &
               "Where s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and v.ParentID=8 and UPPER(ISNULL(s.gsttype,'REGULAR SALES')) in ('IMPG  (IMPORT of Goods)') and isnull(s.cancelled,0)=0 " & strVchtypeid & strCCID &
               " and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql = Nothing
            sql = New sqlControl
            sql.Open(strSQl)
            If Not sql.eof Then
                ' Added, not overwritten, so row 3 ends up as import purchases minus the ParentID
                ' 4 offset plus account-voucher import IGST.
                dgv.Item(1, 3).Value = Format(Val(dgv.Item(1, 3).Value & "") + Val(sql.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(2, 3).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(3, 3).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(4, 3).Value = Format(Val(dgv.Item(4, 3).Value & "") + Val(sql.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            ' Same account-voucher query for gsttype 'IMPS (IMPORT of Service)', whose total goes
            ' into row 4.
            strSQl = "Select sum(s.sgsttotal) as sgsttaxamt,sum(s.cgsttotal) as cgsttaxamt," &
               "sum(s.igsttotal) as igsttaxamt,sum(0) as CessAmount " &
               "From tblAccVoucher as s, tblStates as st, tblVchtype as v " &
               "Where s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and v.ParentID=8 and UPPER(ISNULL(s.gsttype,'REGULAR SALES')) in ('IMPS (IMPORT of Service)') and isnull(s.cancelled,0)=0 " & strVchtypeid & strCCID &
               " and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql = Nothing
            sql = New sqlControl
            sql.Open(strSQl)
            If Not sql.eof Then
                dgv.Rows.Add()
                ' Row 4 starts empty, so Val of its blank cell is 0 and the cell ends up holding
                ' only this voucher total.
                dgv.Item(1, 4).Value = Format(Val(dgv.Item(1, 4).Value & "") + Val(sql.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(2, 4).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(3, 4).Value = Format(0, DCSApp.GBizAmt)
                dgv.Item(4, 4).Value = Format(Val(dgv.Item(4, 4).Value & "") + Val(sql.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            dgv.Rows.Add()
            ' Rows 5 and 6 get no query; all four tax columns are set to a formatted 0.
            dgv.Item(1, 5).Value = Format(0, DCSApp.GBizAmt)
            dgv.Item(2, 5).Value = Format(0, DCSApp.GBizAmt)
            dgv.Item(3, 5).Value = Format(0, DCSApp.GBizAmt)
            dgv.Item(4, 5).Value = Format(0, DCSApp.GBizAmt)
            dgv.Rows.Add()
            dgv.Item(1, 6).Value = Format(0, DCSApp.GBizAmt)
            dgv.Item(2, 6).Value = Format(0, DCSApp.GBizAmt)
            dgv.Item(3, 6).Value = Format(0, DCSApp.GBizAmt)
            dgv.Item(4, 6).Value = Format(0, DCSApp.GBizAmt)
            '(B) & (D)2
            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
                "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                "From tblPurchase as s, tblPurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and T.TaxMode='GST' and v.ParentID<>4 " & strVchtypeid & strCCID &
                " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('IMPORT','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            ' Query for row 7, per the section comment: taxes of GST purchases that are not import
            ' or special-economic-zone bills, excluding voucher types with ParentID 4. These are
            ' added to row 7, which starts empty.
            sql = Nothing
            sql = New sqlControl
            sql.Open(strSQl)
            If Not sql.eof Then
                dgv.Rows.Add()
                ' Unlike the import rows, all four tax columns are taken from the data here: IGST,
                ' CGST, SGST and cess, in that column order.
                dgv.Item(1, 7).Value = Format(Val(dgv.Item(1, 7).Value & "") + Val(sql.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(2, 7).Value = Format(Val(dgv.Item(2, 7).Value & "") + Val(sql.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, 7).Value = Format(Val(dgv.Item(3, 7).Value & "") + Val(sql.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, 7).Value = Format(Val(dgv.Item(4, 7).Value & "") + Val(sql.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If

            strSQl = "Select sum(si.ITaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt," &
               "sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
               "From tblPurchase as s, tblPurchaseItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
               "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and T.TaxModeId= S.TaxmodeId and T.TaxMode='GST' and v.ParentID=4 " & strVchtypeid & strCCID &
               " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('IMPORT','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            ' The same non-import purchase query restricted to ParentID 4 vouchers; its taxes are
            ' subtracted from row 7 column by column.
            sql = Nothing
            sql = New sqlControl
            sql.Open(strSQl)
            If Not sql.eof Then
                dgv.Item(1, 7).Value = Format(Val(dgv.Item(1, 7).Value & "") - Val(sql.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(2, 7).Value = Format(Val(dgv.Item(2, 7).Value & "") - Val(sql.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, 7).Value = Format(Val(dgv.Item(3, 7).Value & "") - Val(sql.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, 7).Value = Format(Val(dgv.Item(4, 7).Value & "") - Val(sql.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            ' Account vouchers with ParentID 8 whose gsttype is neither import literal add their
            ' SGST, CGST and IGST totals to row 7. A null gsttype becomes 'REGULAR SALES', so it
            ' is included here.
            strSQl = "Select sum(s.sgsttotal) as sgsttaxamt,sum(s.cgsttotal) as cgsttaxamt," &
               "sum(s.igsttotal) as igsttaxamt,sum(0) as CessAmount " &
               "From tblAccVoucher as s, tblStates as st, tblVchtype as v " &
               "Where s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and v.ParentID=8 and UPPER(ISNULL(s.gsttype,'REGULAR SALES')) not in ('IMPG  (IMPORT of Goods)','IMPS (IMPORT of Service)') and isnull(s.cancelled,0)=0 " & strVchtypeid & strCCID &
               " and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
            sql = Nothing
            sql = New sqlControl
            sql.Open(strSQl)
            ' Worked case for row 7: IGST of 5000 from purchases, 800 from the ParentID 4
            ' purchases and 300 from account vouchers gives 5000 - 800 + 300 = 4500.
            If Not sql.eof Then
                dgv.Item(1, 7).Value = Format(Val(dgv.Item(1, 7).Value & "") + Val(sql.Item("IGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(2, 7).Value = Format(Val(dgv.Item(2, 7).Value & "") + Val(sql.Item("cGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(3, 7).Value = Format(Val(dgv.Item(3, 7).Value & "") + Val(sql.Item("sGSTTaxAmt") & ""), DCSApp.GBizAmt)
                dgv.Item(4, 7).Value = Format(Val(dgv.Item(4, 7).Value & "") + Val(sql.Item("CessAmount") & ""), DCSApp.GBizAmt)
            End If
            '(C)
            For R = 3 To 7
                ' Adds each tax column of rows 3 to 7 into row 11 by fixed index; row 11 has only
                ' its caption, so its empty cells start the sum at 0.
                dgv.Item(1, 11).Value = Format(Val(dgv.Item(1, 11).Value & "") + Val(dgv.Item(1, R).Value), DCSApp.GBizAmt)
                dgv.Item(2, 11).Value = Format(Val(dgv.Item(2, 11).Value & "") + Val(dgv.Item(2, R).Value), DCSApp.GBizAmt)
                dgv.Item(3, 11).Value = Format(Val(dgv.Item(3, 11).Value & "") + Val(dgv.Item(3, R).Value), DCSApp.GBizAmt)
                dgv.Item(4, 11).Value = Format(Val(dgv.Item(4, 11).Value & "") + Val(dgv.Item(4, R).Value), DCSApp.GBizAmt)
            Next
            ' Reached only when every query and cell write has succeeded, which is the only path
            ' that sets the completion flag to True.
            dgv = Nothing
            mblnReportLoadingComplete = True
            Exit Sub
        Catch ex As Exception
            ' Any failure, whether in the database, in conversion or in a grid index, is shown as
            ' a message box titled with the product name. The rows already written stay in the
            ' grids and the flag stays False.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
