' Builds the GSTR-1 return worksheets in this form's grids from the sales tables, one grid per
' return section: B2B, B2CL, B2CS, credit notes to registered and unregistered parties, exports,
' nil-rated and exempt totals, the HSN summary and the document summary. GST1Return reads the
' voucher-type and cost-centre selections into Tag strings and turns them into SQL filter
' fragments. It appends those fragments and the dtpfrom to dtpto date range to nearly every query.
' Each section clears its grid, adds its columns, runs a query through a sqlControl instance and
' walks the result with eof and MoveNext, writing grid rows as it goes. Voucher types whose
' ParentID is 3 are kept out of the outward sections, subtracted in B2CS and HSN, and listed in
' the credit-note and document sections. mblnReportLoadingComplete is False while the grids are
' being filled and becomes True only after every section finishes without an exception.
Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: every input comes from LstVchtype, LstCostCentre,
    ''' dtpfrom, dtpto and DCSApp, and every result lands in the grids, so a caller only has to set
    ''' those controls first. The sections run one after another inside one Try, so an exception in
    ''' any section stops all later sections, while grids filled earlier keep their new rows.
    ''' </summary>
    Public Sub GST1Return()
        ' Cleared before any grid is touched so code that reads this flag sees the report as
        ' unfinished while rows are being rebuilt; it is set back to True only as the last step of
        ' the Try block.
        mblnReportLoadingComplete = False

        Try
            ' One connection variable serves almost every section; most sections replace it with a
            ' fresh instance before their query, so each loop reads its own result set.
            Dim con As sqlControl
            ' Left as Nothing when no voucher type is checked; concatenating Nothing into a query
            ' string adds nothing, so the query then runs without a voucher-type filter.
            Dim stVchWith As String
            Dim stCCWith As String
            ' Cost-centre filter without the S. table alias, filled and used only by the
            ' exempt-supply queries.
            Dim stDSQLQry As String

            Dim str As String = ""

            con = New sqlControl

            ' Tag is refreshed only while the list is visible; when it is hidden, whatever Tag
            ' already held is still used as the voucher-type filter below.
            If LstVchtype.Visible = True Then
                LstVchtype.Tag = LstVchtype.GetCheckedItemdata()
            End If

            ' The checked items end up verbatim inside an SQL IN (...) list, so Tag has to hold a
            ' comma-separated list of ids, or be empty for no filter.
            LstCostCentre.Tag = LstCostCentre.GetCheckedItemdata()

            ' With Tag holding "2,5" this yields " and S.vchtypeId in ( 2,5)"; an empty or Nothing
            ' Tag compares equal to "" here, so no clause is added.
            If LstVchtype.Tag <> "" Then
                stVchWith = " and S.vchtypeId in ( " & LstVchtype.Tag & ")"
            End If

            If LstCostCentre.Tag <> "" Then
                stCCWith = " and S.CCID in ( " & LstCostCentre.Tag & ")"
            End If

            'Group Start
            With dvgb2b
                ' Rows are cleared on every run, but the columns are built only once, so the
                ' column order below has to stay in step with the numeric cell indexes used in the
                ' loop.
                .Rows.Clear()
                ' Groups by invoice and by combined tax percentage, so an invoice with 5% and 18%
                ' lines gives two rows, each repeating the full bill amount, and only sums taxable
                ' value, cess and total tax. Returns (ParentID 3), cancelled bills and the three
                ' export bill types are left out, and a NULL BillType is reported as REGULAR
                ' SALES.
                str = "Select UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType,s.party as party,sum(si.sgsttaxamt+si.cgsttaxamt+si.igsttaxamt+si.iCessOnTax) as totaltax, " &
                    "l.fax as partygtin, s.invno as invno, s.invdate as invdate, " &
                    "s.billamt as billamount, st.StateCode + '-' + st.State as statecode,'N' as ReverseCharge, 'Regular' as InvoiceType, " &
                    "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate,sum(si.ITaxableAmount) as TaxableValue, " &
                    "sum(si.iCessAmt)  as CessAmount " &
                    "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
                    "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>3 " &
                    stVchWith & stCCWith & " and GSTType='GSTR1 B2B' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By l.fax ,s.party , s.invno , s.invdate , st.StateCode + '-' + st.State , s.billamt , si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer, UPPER(ISNULL(s.BillType,'REGULAR SALES')) ,sortnumber " &
                    "Order By InvDate,sortnumber,InvNo"

                ' Sets tabMain's TabIndex property, its position in the form's tab order; which
                ' page is selected is not changed by this assignment.
                tabMain.TabIndex = 1

                ' The first call builds the columns; later calls reuse them, so headers added here
                ' fix the indexes 0 to 12 written below.
                If .Columns.Count = 0 Then
                    .Columns.Add("GSTIN/UIN of Recipient", "GSTIN/UIN of Recipient")
                    .Columns.Add("Receiver Name", "Receiver Name")
                    .Columns.Add("Invoice Number", "Invoice Number")
                    .Columns.Add("Invoice Date", "Invoice Date")
                    .Columns.Add("Invoice Value", "Invoice Value")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Reverse Charge", "Reverse Charge")
                    .Columns.Add("Applicable % of Tax Rate", "Applicable % of Tax Rate")
                    .Columns.Add("Invoice Type", "Invoice Type")
                    .Columns.Add("E-Commerce GSTIN", "E-Commerce GSTIN")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                End If
                ' A fresh sqlControl per section keeps this query's result separate from the
                ' previous one.
                con = Nothing
                con = New sqlControl
                con.Open(str)
                ' One grid row per result row; each row is always written at index Rows.Count - 1,
                ' the row just added.
                Do While Not con.eof

                    .Rows.Add()
                    ' Appending "" turns a NULL column value into an empty string before it
                    ' reaches the cell.
                    .Item(0, .Rows.Count - 1).Value = con.Item("partygtin") & ""
                    .Item(1, .Rows.Count - 1).Value = con.Item("Party") & ""
                    .Item(2, .Rows.Count - 1).Value = con.Item("invno") & ""
                    ' The invoice date is reparsed with CDate and shown as dd-MMM-yyyy; a value
                    ' CDate cannot parse throws and aborts the whole report through the outer
                    ' Catch.
                    .Item(3, .Rows.Count - 1).Value = Format(CDate(con.Item("InvDate") & ""), "dd-MMM-yyyy")
                    ' Val reads the amount as a number (0 for empty) and DCSApp.GBizAmt supplies
                    ' the display format used for money in every section.
                    .Item(4, .Rows.Count - 1).Value = Format(Val(con.Item("BillAmount") & ""), DCSApp.GBizAmt)
                    .Item(5, .Rows.Count - 1).Value = con.Item("StateCode") & ""
                    .Item(6, .Rows.Count - 1).Value = con.Item("ReverseCharge") & ""
                    ' The applicable-percentage column is always left blank, and the E-Commerce
                    ' GSTIN column is only ever set to an empty string below.
                    .Item(7, .Rows.Count - 1).Value = ""


                    ' Rate is the sum of the three percentages, so a line with SGST 9, CGST 9 and
                    ' IGST 0 shows 18 in the display format.
                    .Item(10, .Rows.Count - 1).Value = Format(Val(con.Item("taxRate") & ""), DCSApp.GBizAmt)
                    .Item(11, .Rows.Count - 1).Value = Format(Val(con.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                    .Item(12, .Rows.Count - 1).Value = Format(Val(con.Item("CessAmount") & ""), DCSApp.GBizAmt)

                    ' Maps the upper-cased bill type to the invoice-type text. The SQL already
                    ' turns NULL into REGULAR SALES, so the "" case only matches a bill type
                    ' stored as an empty string.
                    Select Case UCase(con.Item("Billtype"))
                        Case "REGULAR SALES", "E COMMERCE", ""
                            .Item(8, .Rows.Count - 1).Value = "Regular"
                            If UCase(con.Item("Billtype")) = "E COMMERCE" Then
                                .Item(9, .Rows.Count - 1).Value = ""
                            End If
                        Case "SPECIAL ECONOMIC ZONE"
                            ' totaltax includes SGST, CGST, IGST and cess-on-tax for the group, so
                            ' any tax above zero marks the SEZ supply as with payment and a zero
                            ' total marks it as without payment.
                            If con.Item("totaltax") > 0 Then
                                .Item(8, .Rows.Count - 1).Value = "SEZ supplies with payment"
                            Else
                                .Item(8, .Rows.Count - 1).Value = "SEZ supplies without payment"
                            End If
                        Case "DEEMED EXP"
                            .Item(8, .Rows.Count - 1).Value = "Deemed Exp"
                        Case Else
                            .Item(8, .Rows.Count - 1).Value = "Regular"
                    End Select
                    con.MoveNext()
                Loop

            End With

            'Group End

            'Group Start
            With dvgB2CL
                ' Same shape as the B2B section but keyed to GSTType 'GSTR1 B2CL', with no party
                ' name or GSTIN columns.
                .Rows.Clear()
                ' Grouped per invoice and combined rate, so a multi-rate invoice again gives one
                ' row per rate with the bill amount repeated.
                str = "Select UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType,s.invno as invno, s.invdate as invdate, s.billamt as billamount, st.StateCode + '-' + st.State as statecode, " &
                    "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessAmt) as CessAmount " &
                    "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblvchtype as v " &
                    "Where s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>3 " &
                    stVchWith & stCCWith & " and GSTType='GSTR1 B2CL' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By s.invno , s.invdate , st.StateCode + '-' + st.State , si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR SALES'))  ,s.billamt,sortnumber " &
                    "Order By InvDate,sortnumber,InvNo"

                ' Changes only the tab order of tabMain, as in the other sections.
                tabMain.TabIndex = 2

                ' Columns are created once, in the order the index-based writes below expect: 0
                ' invoice number through 8 E-Commerce GSTIN.
                If .Columns.Count = 0 Then
                    .Columns.Add("Invoice Number", "Invoice Number")
                    .Columns.Add("Invoice Date", "Invoice Date")
                    .Columns.Add("Invoice Value", "Invoice Value")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Applicable % of Tax Rate", "Applicable % of Tax Rate")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                    .Columns.Add("E-Commerce GSTIN", "E-Commerce GSTIN")
                End If
                con = Nothing
                con = New sqlControl
                con.Open(str)
                Do While Not con.eof

                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = con.Item("invno") & ""
                    .Item(1, .Rows.Count - 1).Value = Format(CDate(con.Item("InvDate") & ""), "dd-MMM-yyyy")
                    .Item(2, .Rows.Count - 1).Value = Format(Val(con.Item("BillAmount") & ""), DCSApp.GBizAmt)
                    .Item(3, .Rows.Count - 1).Value = con.Item("StateCode") & ""
                    ' The applicable-percentage column stays blank for every B2CL row.
                    .Item(4, .Rows.Count - 1).Value = ""
                    .Item(5, .Rows.Count - 1).Value = Format(Val(con.Item("taxRate") & ""), DCSApp.GBizAmt)
                    .Item(6, .Rows.Count - 1).Value = Format(Val(con.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                    .Item(7, .Rows.Count - 1).Value = Format(Val(con.Item("CessAmount") & ""), DCSApp.GBizAmt)
                    ' Only E COMMERCE rows get a value in the E-Commerce GSTIN column, and that
                    ' value is an empty string.
                    If UCase(con.Item("Billtype")) = "E COMMERCE" Then
                        .Item(8, .Rows.Count - 1).Value = ""
                    End If
                    con.MoveNext()
                Loop

            End With
            'Group End

            Dim rsType As sqlControl

            'Group Start
            rsType = New sqlControl
            ' B2CS is built in two passes on one grid: first E COMMERCE bills marked "E", then all
            ' other bill types marked "OE". In each pass the matching return totals are subtracted
            ' from the row.
            With dvgB2CS
                .Rows.Clear()
                ' Summarises by place of supply and combined rate only, not by invoice, and is
                ' limited to non-return vouchers of GSTType 'GSTR1 B2CS' whose bill type is E
                ' COMMERCE.
                str = "Select UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType, st.StateCode + '-' + st.State as statecode, " &
                "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, " &
                "sum(si.iCessAmt) as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
                "Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.Parentid<>3 " &
                stVchWith & stCCWith & " and GSTType='GSTR1 B2CS' and UPPER(ISNULL(s.BillType,'REGULAR SALES'))='E COMMERCE' and " &
                "UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                "Group By st.StateCode + '-' + st.State, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR SALES')) " &
                        "Order By st.StateCode + '-' + st.State , UPPER(ISNULL(s.BillType,'REGULAR SALES')) "
                tabMain.TabIndex = 3

                ' Column indexes 0 to 6 below depend on this order; both B2CS passes write into
                ' the same columns.
                If .Columns.Count = 0 Then
                    .Columns.Add("Type", "Type")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Applicable % of Tax Rate", "Applicable % of Tax Rate")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                    .Columns.Add("E-Commerce GSTIN", "E-Commerce GSTIN")
                End If
                con = Nothing
                con = New sqlControl
                con.Open(str)
                Do While Not con.eof


                    .Rows.Add()
                    ' "E" marks the E-commerce rows of this pass; the second pass writes "OE".
                    .Item(0, .Rows.Count - 1).Value = "E"
                    .Item(1, .Rows.Count - 1).Value = con.Item("StateCode") & ""
                    .Item(2, .Rows.Count - 1).Value = ""

                    .Item(3, .Rows.Count - 1).Value = Format(Val(con.Item("taxRate") & ""), DCSApp.GBizAmt)
                    ' Adds the query total to the new row's cell, which starts out empty, then
                    ' formats the result; the same pattern is used for cess on the next line.
                    .Item(4, .Rows.Count - 1).Value = Format(Val(.Item(4, .Rows.Count - 1).Value) + Val(con.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                    .Item(5, .Rows.Count - 1).Value = Format(Val(.Item(5, .Rows.Count - 1).Value) + Val(con.Item("CessAmount") & ""), DCSApp.GBizAmt)
                    If UCase(con.Item("Billtype")) = "E COMMERCE" Then
                        .Item(6, .Rows.Count - 1).Value = ""
                    End If
                    ' Finds return vouchers (ParentID 3) with the same rate, place of supply and
                    ' bill type as the row just written. The rate is filtered with Val of the
                    ' formatted cell, and single quotes in the state text and bill type are
                    ' doubled so they stay inside the SQL string literals.
                    str = "Select st.StateCode + '-' + st.State as statecode, s.billtype, " &
                    "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, " &
                    "sum(si.iCessAmt)  as CessAmount " &
                    "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, TBLVCHTYPE As V " &
                    "Where V.VCHTYPEID=S.VCHTYPEID AND s.invid=si.invid " &
                        "and s.stateid=st.stateid and s.LedgerId=l.lid and v.Parentid=3 " &
                    stVchWith & stCCWith & " and si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer=" & Val(.Item(3, .Rows.Count - 1).Value) & " and st.StateCode + '-' + st.State='" & Replace(.Item(1, .Rows.Count - 1).Value, "'", "''") & "' and UPPER(ISNULL(s.BillType,'REGULAR SALES'))='" & Replace(UCase(con.Item("Billtype")), "'", "''") & "' and " &
                    "GSTType='GSTR1 B2CS' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate " &
                    "Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By s.billtype, st.StateCode + '-' + st.State, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR SALES')) " &
                            "Order By st.StateCode + '-' + st.State , UPPER(ISNULL(s.BillType,'REGULAR SALES')) "
                    ' A fresh instance per row, so each lookup reads its own result.
                    rsType = Nothing
                    rsType = New sqlControl
                    rsType.Open(str)
                    ' Only the first returned row is read, and it is subtracted only if its state,
                    ' bill type and formatted rate still equal the grid row's values.
                    If Not rsType.eof Then
                        If .Item(1, .Rows.Count - 1).Value = rsType.Item("StateCode") & "" And UCase(rsType.Item("Billtype")) = UCase(con.Item("Billtype")) And .Item(3, .Rows.Count - 1).Value = Format(Val(rsType.Item("taxRate") & ""), DCSApp.GBizAmt) Then
                            ' For example, 10000.00 of sales at 18% in one state with 1500 of
                            ' returns at the same rate and state leaves 8500, then reformatted on
                            ' the next lines.
                            .Item(4, .Rows.Count - 1).Value = Val(.Item(4, .Rows.Count - 1).Value) - Val(rsType.Item("TaxableValue") & "")
                            .Item(5, .Rows.Count - 1).Value = Val(.Item(5, .Rows.Count - 1).Value) - Val(rsType.Item("CessAmount") & "")
                            ' The subtraction leaves a plain number in the cell, so both cells are
                            ' formatted again to match the other amounts in the grid.
                            .Item(4, .Rows.Count - 1).Value = Format(Val(.Item(4, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                            .Item(5, .Rows.Count - 1).Value = Format(Val(.Item(5, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                        End If
                    End If
                    ' Advances the outer E-commerce result only after its return lookup is done,
                    ' because the lookup reads values from the current con row.
                    con.MoveNext()
                Loop
                ' Second B2CS pass: the same grouping but excluding E COMMERCE, so every row added
                ' here gets type "OE".
                str = "Select UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType,st.StateCode + '-' + st.State as statecode, " &
                "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessAmt)  as CessAmount " &
                "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblvchtype as v " &
                "Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.parentid<>3 " &
                stVchWith & stCCWith & " and GSTType='GSTR1 B2CS' and " &
                "UPPER(ISNULL(s.BillType,'REGULAR SALES'))<>'E COMMERCE' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                "Group By st.StateCode + '-' + st.State, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR SALES')) " &
                        "Order By st.StateCode + '-' + st.State,UPPER(ISNULL(s.BillType,'REGULAR SALES')) "

                ' Replacing con ends the E-commerce pass; the rows it added stay in the grid above
                ' the new ones.
                con = Nothing
                con = New sqlControl
                con.Open(str)
                Do While Not con.eof

                    .Rows.Add()
                    ' Rows from this pass follow the "E" rows in the grid, ordered by place of
                    ' supply and bill type.
                    .Item(0, .Rows.Count - 1).Value = "OE"
                    .Item(1, .Rows.Count - 1).Value = con.Item("StateCode") & ""

                    .Item(2, .Rows.Count - 1).Value = ""
                    .Item(3, .Rows.Count - 1).Value = Format(Val(con.Item("taxRate") & ""), DCSApp.GBizAmt)
                    ' Same empty-cell-plus-total pattern as the first pass, giving the formatted
                    ' taxable value and cess for the group.
                    .Item(4, .Rows.Count - 1).Value = Format(Val(.Item(4, .Rows.Count - 1).Value) + Val(con.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                    .Item(5, .Rows.Count - 1).Value = Format(Val(.Item(5, .Rows.Count - 1).Value) + Val(con.Item("CessAmount") & ""), DCSApp.GBizAmt)
                    ' Cannot match here because E COMMERCE is excluded from this pass's query; the
                    ' column stays unset.
                    If UCase(con.Item("Billtype")) = "E COMMERCE" Then
                        .Item(6, .Rows.Count - 1).Value = ""
                    End If
                    ' Same return lookup as in the first pass, also excluding E COMMERCE, keyed on
                    ' the row's formatted rate, its place-of-supply text and the current bill
                    ' type.
                    str = "Select st.StateCode + '-' + st.State as statecode, s.billtype, " & "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, " &
                    "sum(si.iCessAmt)  as CessAmount " &
                    "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
                    "Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.Parentid=3 " &
                    stVchWith & stCCWith & " and " &
                    "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer=" & Val(.Item(3, .Rows.Count - 1).Value) & " and st.StateCode + '-' + st.State='" & Replace(.Item(1, .Rows.Count - 1).Value, "'", "''") & "' and " &
                    "UPPER(ISNULL(s.BillType,'REGULAR SALES'))='" & Replace(UCase(con.Item("Billtype")), "'", "''") & "' and s.GSTType='GSTR1 B2CS' and " &
                    "UPPER(ISNULL(s.BillType,'REGULAR SALES'))<>'E COMMERCE' and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By s.billtype, st.StateCode + '-' + st.State, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR SALES')) " &
                        "Order By st.StateCode + '-' + st.State, UPPER(ISNULL(s.BillType,'REGULAR SALES')) "
                    rsType = Nothing
                    rsType = New sqlControl
                    rsType.Open(str)
                    ' As before, only the first return row is used, and only when state, bill type
                    ' and formatted rate all match the grid row.
                    If Not rsType.eof Then
                        If .Item(1, .Rows.Count - 1).Value = rsType.Item("StateCode") & "" And UCase(rsType.Item("Billtype")) = UCase(con.Item("Billtype")) And .Item(3, .Rows.Count - 1).Value = Format(Val(rsType.Item("taxRate") & ""), DCSApp.GBizAmt) Then
                            ' Net value is sales minus returns; if returns exceed sales for the
                            ' group the cell shows a negative amount.
                            .Item(4, .Rows.Count - 1).Value = Val(.Item(4, .Rows.Count - 1).Value) - Val(rsType.Item("TaxableValue") & "")
                            .Item(5, .Rows.Count - 1).Value = Val(.Item(5, .Rows.Count - 1).Value) - Val(rsType.Item("CessAmount") & "")
                            .Item(4, .Rows.Count - 1).Value = Format(Val(.Item(4, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                            .Item(5, .Rows.Count - 1).Value = Format(Val(.Item(5, .Rows.Count - 1).Value), DCSApp.GBizAmt)
                        End If
                    End If
                    con.MoveNext()
                Loop

            End With
            'Group End

            'Group Start
            With dvgCDNR
                ' Credit and debit notes to registered parties: return vouchers (ParentID 3) that
                ' carry a non-empty party GSTIN.
                .Rows.Clear()
                ' tblsales is joined a second time as sales on the same InvID, so the invoice
                ' number and date and the note number and date all come from the one return
                ' record. sales.GSTTYPE limits it to records typed B2CL or B2B, and every row is
                ' given document type 'C' and reason 'Sales Return'.
                str = "Select s.PartyGSTIN as partygtin,s.party as party, " &
                    "s.invno as InvNo, sales.InvDate as InvDate, s.invno as NoteNo, s.invdate as NoteDate, " &
                    "'C' as DocumentType, 'Sales Return' as Reason, st.StateCode + '-' + st.State as statecode, s.billamt as BillAmount, " &
                    "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, " &
                    "sum(si.iCessAmt)  as CessAmount " &
                    "From tblsales as sales, tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
                    "Where ISNULL(s.PartyGSTIN,'')<>'' and v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID=3 " &
                    stVchWith & stCCWith & " and " &
                    "s.InvID=sales.invid and sales.GSTTYPE in ('GSTR1 B2CL','GSTR1 B2B') and " &
                    "UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By s.PartyGSTIN,s.party , s.invno, sales.InvDate, s.invno, s.invdate, st.StateCode + '-' + st.State, s.billamt, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer  ,s.sortnumber " &
                    "Order By InvDate,s.sortnumber,InvNo"
                ' Changes only tabMain's tab order, as the other sections do.
                tabMain.TabIndex = 3

                ' Columns are created once; indexes 0 to 13 below rely on this order, with Pre GST
                ' last.
                If .Columns.Count = 0 Then
                    .Columns.Add("GSTIN/UIN of Recipient", "GSTIN/UIN of Recipient")
                    .Columns.Add("Receiver Name", "Receiver Name")
                    .Columns.Add("Invoice/Advance Receipt Number", "Invoice/Advance Receipt Number")
                    .Columns.Add("Invoice/Advance Receipt date", "Invoice/Advance Receipt date")
                    .Columns.Add("Note/Refund Voucher Number", "Note/Refund Voucher Number")
                    .Columns.Add("Note/Refund Voucher date", "Note/Refund Voucher date")
                    .Columns.Add("Document Type", "Document Type")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Note/Refund Voucher Value", "Note/Refund Voucher Value")
                    .Columns.Add("Applicable % of Tax Rate", "Applicable % of Tax Rate")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                    .Columns.Add("Pre GST", "Pre GST")
                End If
                con = Nothing
                con = New sqlControl
                con.Open(str)
                Do While Not con.eof

                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = con.Item("partygtin") & ""
                    .Item(1, .Rows.Count - 1).Value = con.Item("Party") & ""
                    .Item(2, .Rows.Count - 1).Value = con.Item("invno") & ""
                    ' Unlike B2B, the dates and amounts in this section are copied as raw text
                    ' from the query without reformatting.
                    .Item(3, .Rows.Count - 1).Value = con.Item("InvDate") & ""
                    .Item(4, .Rows.Count - 1).Value = con.Item("NoteNo") & ""
                    .Item(5, .Rows.Count - 1).Value = con.Item("NoteDate") & ""
                    .Item(6, .Rows.Count - 1).Value = con.Item("DocumentType") & "" 'C
                    .Item(7, .Rows.Count - 1).Value = con.Item("StateCode") & ""
                    .Item(8, .Rows.Count - 1).Value = con.Item("BillAmount") & ""
                    ' The applicable-percentage column is left blank for every note row.
                    .Item(9, .Rows.Count - 1).Value = ""
                    .Item(10, .Rows.Count - 1).Value = con.Item("taxRate") & ""

                    .Item(11, .Rows.Count - 1).Value = con.Item("TaxableValue") & ""
                    .Item(12, .Rows.Count - 1).Value = con.Item("CessAmount") & ""
                    ' Pre GST starts as "N" and changes to "Y" only when the invoice date parses
                    ' and falls before 01-Jul-2017.
                    .Item(13, .Rows.Count - 1).Value = "N"
                    ' IsDate guards the CDate call, so a blank or unparsable date leaves "N"
                    ' instead of raising an error.
                    If IsDate(.Item(3, .Rows.Count - 1).Value) = True Then
                        ' The string literal is converted to a date for this comparison, so it is
                        ' the parsed calendar date that is compared, not text order.
                        If CDate(.Item(3, .Rows.Count - 1).Value) < "01-Jul-2017" Then
                            .Item(13, .Rows.Count - 1).Value = "Y"
                        End If
                    End If
                    con.MoveNext()
                Loop

            End With
            'Group End

            'Group Start
            With dvgCDNUR
                ' Notes that are not in the CDNR grid: unregistered inter-state notes above a bill
                ' amount threshold, and notes on export bills.
                .Rows.Clear()
                ' A return row qualifies either when its PartyGSTIN is '' and its state differs
                ' from DCSApp.stateID and sales.billamt is above 250000, or when its bill type is
                ' one of the export types. A 300000 inter-state note with no GSTIN is included;
                ' the same note within the home state, or for 200000, is not.
                str = "Select UPPER(ISNULL(s.BillType,'REGULAR SALES')) as BillType,sum(si.sgsttaxamt+si.cgsttaxamt+si.igsttaxamt+si.iCessOnTax) as totaltax, " &
                    "s.invno as InvNo, sales.InvDate as InvDate, s.invno as NoteNo, s.invdate as NoteDate, " &
                    "'C' as DocumentType, 'Sales Return' as Reason, st.StateCode + '-' + st.State as statecode, s.billamt as BillAmount, " &
                    "si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, sum(si.ITaxableAmount) as TaxableValue, " &
                    "sum(si.iCessAmt) as CessAmount " &
                    "From tblsales as sales, tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
                    "Where s.InvID=sales.invid and v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID=3 " &
                    stVchWith & stCCWith & " and ((s.PartyGSTIN='' and " &
                    "s.StateID<>" & DCSApp.stateID & " and sales.billamt>250000) or (UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY'))) and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                    "Group By s.PartyGSTIN, s.invno, Sales.InvDate, s.invno, s.invdate, st.StateCode + '-' + st.State, s.billamt, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer,UPPER(ISNULL(s.BillType,'REGULAR SALES'))  ,s.sortnumber " &
                    "Order By InvDate,s.sortnumber,InvNo"
                ' Changes only tabMain's tab order.
                tabMain.TabIndex = 4

                ' Columns are created once; UR Type is column 0 and Pre GST column 12, which the
                ' writes below assume.
                If .Columns.Count = 0 Then
                    .Columns.Add("UR Type", "UR Type")
                    .Columns.Add("Note/Refund Voucher Number", "Note/Refund Voucher Number")
                    .Columns.Add("Note/Refund Voucher date", "Note/Refund Voucher date")
                    .Columns.Add("Document Type", "Document Type")
                    .Columns.Add("Invoice/Advance Receipt Number", "Invoice/Advance Receipt Number")
                    .Columns.Add("Invoice/Advance Receipt date", "Invoice/Advance Receipt date")
                    .Columns.Add("Place Of Supply", "Place Of Supply")
                    .Columns.Add("Note/Refund Voucher Value", "Note/Refund Voucher Value")
                    .Columns.Add("Applicable % of Tax Rate", "Applicable % of Tax Rate")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                    .Columns.Add("Pre GST", "Pre GST")
                End If
                con = Nothing
                con = New sqlControl
                con.Open(str)
                Do While Not con.eof

                    .Rows.Add()
                    ' EXPORT and EXPORT WITH PAY both map to EXPWP, EXPORT WITHOUT PAY maps to
                    ' EXPWOP, and every other bill type, the unregistered inter-state case, maps
                    ' to B2CL.
                    Select Case UCase(con.Item("Billtype"))
                        Case "EXPORT WITH PAY", "EXPORT"
                            .Item(0, .Rows.Count - 1).Value = "EXPWP"
                        Case "EXPORT WITHOUT PAY"
                            .Item(0, .Rows.Count - 1).Value = "EXPWOP"
                        Case Else
                            .Item(0, .Rows.Count - 1).Value = "B2CL"
                    End Select

                    .Item(1, .Rows.Count - 1).Value = con.Item("NoteNo") & ""
                    .Item(2, .Rows.Count - 1).Value = con.Item("NoteDate") & ""
                    .Item(3, .Rows.Count - 1).Value = con.Item("DocumentType") & ""
                    .Item(4, .Rows.Count - 1).Value = con.Item("invno") & ""
                    .Item(5, .Rows.Count - 1).Value = con.Item("InvDate") & ""
                    .Item(6, .Rows.Count - 1).Value = con.Item("StateCode") & ""
                    .Item(7, .Rows.Count - 1).Value = con.Item("BillAmount") & ""
                    ' The applicable-percentage column is left blank here too.
                    .Item(8, .Rows.Count - 1).Value = ""
                    .Item(9, .Rows.Count - 1).Value = con.Item("taxRate") & ""
                    .Item(10, .Rows.Count - 1).Value = con.Item("TaxableValue") & ""
                    .Item(11, .Rows.Count - 1).Value = con.Item("CessAmount") & ""
                    .Item(12, .Rows.Count - 1).Value = "N"
                    ' Pre GST is judged from the note date in column 2; IsDate keeps an unparsable
                    ' date at "N".
                    If IsDate(.Item(2, .Rows.Count - 1).Value) = True Then
                        If CDate(.Item(2, .Rows.Count - 1).Value) < "01-Jul-2017" Then
                            .Item(12, .Rows.Count - 1).Value = "Y"
                        End If
                    End If
                    con.MoveNext()
                Loop

            End With
            'Group End

            'Group Start
            With dvgEXP
                ' Exports: non-return vouchers with one of the three export bill types, one row
                ' per invoice and combined rate.
                .Rows.Clear()
                ' totaltax here sums only SGST, CGST and IGST, without cess-on-tax, unlike the B2B
                ' query. Port code and shipping bill fields are selected as empty literals, so
                ' those columns are always blank.
                str = "Select UPPER(ISNULL(s.BillType,'REGULAR SALES')) AS BillType,sum(si.sgsttaxamt+si.cgsttaxamt+si.igsttaxamt) as totaltax, " &
                "'' as portcode,'' as shipbillno,'' as shipbilldate,s.invno as invno, s.invdate as invdate, " &
                "s.billamt as billamount, st.StateCode + '-' + st.State as statecode, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer as taxRate, " &
                "sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessAmt)  as CessAmount  " &
                "From tblSales as s, tblvchtype as v, tblSalesItem as si, tblStates as st, tblLedger as l " &
                "Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID<>3 " &
                stVchWith & stCCWith & " and " &
                "UPPER(ISNULL(s.BillType,'REGULAR SALES')) in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                        "Group By UPPER(ISNULL(s.BillType,'REGULAR SALES')), s.invno, s.invdate, st.StateCode + '-' + st.State, si.SGSTTaxPer+si.CGSTTaxPer+si.IGSTTaxPer  ,s.billamt,sortnumber " &
                        "Order By InvDate,sortnumber,InvNo"
                ' Changes only tabMain's tab order.
                tabMain.TabIndex = 5
                If .Columns.Count = 0 Then
                    .Columns.Add("Export Type", "Export Type")
                    .Columns.Add("Invoice Number", "Invoice Number")
                    .Columns.Add("Invoice date", "Invoice date")
                    .Columns.Add("Invoice Value", "Invoice Value")
                    .Columns.Add("Port Code", "Port Code")
                    .Columns.Add("Shipping Bill Number", "Shipping Bill Number")
                    .Columns.Add("Shipping Bill Date", "Shipping Bill Date")
                    .Columns.Add("Applicable % of Tax Rate", "Applicable % of Tax Rate")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Cess Amount", "Cess Amount")
                End If
                con = Nothing
                con = New sqlControl
                con.Open(str)
                Do While Not con.eof

                    .Rows.Add()
                    Select Case UCase(con.Item("Billtype"))
                        Case "EXPORT WITH PAY", "EXPORT WITHOUT PAY", "EXPORT"
                            ' Export type comes from the actual tax rather than the bill-type
                            ' name: an "EXPORT WITHOUT PAY" invoice that carries tax is still
                            ' shown as WPAY, and any zero-tax export as WOPAY.
                            If con.Item("totaltax") > 0 Then
                                .Item(0, .Rows.Count - 1).Value = "WPAY"
                            Else
                                .Item(0, .Rows.Count - 1).Value = "WOPAY"
                            End If
                        Case Else
                            .Item(0, .Rows.Count - 1).Value = "WPAY"
                    End Select

                    .Item(1, .Rows.Count - 1).Value = con.Item("invno") & ""
                    .Item(2, .Rows.Count - 1).Value = Format(CDate(con.Item("InvDate") & ""), "dd-MMM-yyyy")
                    .Item(3, .Rows.Count - 1).Value = Format(Val(con.Item("BillAmount") & ""), DCSApp.GBizAmt)
                    .Item(4, .Rows.Count - 1).Value = con.Item("portcode") & ""
                    .Item(5, .Rows.Count - 1).Value = con.Item("shipbillno") & ""
                    .Item(6, .Rows.Count - 1).Value = con.Item("shipbilldate") & ""
                    ' The applicable-percentage column is left blank for every export row.
                    .Item(7, .Rows.Count - 1).Value = ""
                    .Item(8, .Rows.Count - 1).Value = Format(Val(con.Item("taxRate") & ""), DCSApp.GBizAmt)
                    .Item(9, .Rows.Count - 1).Value = Format(Val(con.Item("TaxableValue") & ""), DCSApp.GBizAmt)
                    .Item(10, .Rows.Count - 1).Value = Format(Val(con.Item("CessAmount") & ""), DCSApp.GBizAmt)
                    con.MoveNext()
                Loop

            End With
            'Group End

            'Group Start
            With dvgExemp
                ' Nil-rated and exempt summary: a numbering row followed by up to four rows of
                ' summed non-taxable amounts.
                .Rows.Clear()
                tabMain.TabIndex = 0

                ' Columns are created once, in the order written below: description, nil rated,
                ' exempted, non-GST.
                If .Columns.Count = 0 Then
                    .Columns.Add("Description", "Description")
                    .Columns.Add("Nil Rated Supplies", "Nil Rated Supplies")
                    .Columns.Add("Exempted Otherthan Nil rated/Non Gst Supply ", "Exempted Otherthan Nil rated/Non Gst Supply")
                    .Columns.Add("Non Gst Supplies", "Non Gst Supplies")
                End If
                ' The first row holds the column numbers 0 to 3 rather than amounts.
                .Rows.Add()
                .Item(0, .Rows.Count - 1).Value = 0
                .Item(1, .Rows.Count - 1).Value = 1
                .Item(2, .Rows.Count - 1).Value = 2
                .Item(3, .Rows.Count - 1).Value = 3


                ' Same cost-centre list as stCCWith but without the S. alias. It is built only in
                ' this section and left Nothing, adding nothing to the query, when no cost centre
                ' is checked.
                If LstCostCentre.Tag <> "" Then
                    stDSQLQry = " and CCID in ( " & LstCostCentre.Tag & ")"
                End If

                ' Sums InonTaxableAmount for non-return B2B items where all three tax amounts are
                ' zero or NULL, for GST tax mode, excluding export and SEZ bill types and
                ' cancelled bills.
                str = " Select sum(si.InonTaxableAmount) as TaxableValue From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where s.gsttype='GSTR1 B2B' and s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid  and T.TaxModeId= S.TaxmodeId and " &
                "(isnull(si.sgsttaxamt,0)=0 and isnull(si.cgsttaxamt,0)=0 and isnull(si.igsttaxamt,0)=0) " &
                "and T.TaxMode='GST' and v.ParentID<>3 " & stVchWith & stDSQLQry & " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                ' con is not replaced here, so the instance from the export section is reopened
                ' with this query.
                con.Open(str)

                ' Differs from the previous query: it needs only one of the three tax amounts to
                ' be zero or NULL, covers return vouchers (ParentID 3), and also selects the tax
                ' and cess totals, though only the taxable value is shown.
                str = "Select sum(si.InonTaxableAmount) as TaxableValue,sum(si.sgsttaxamt) as sgsttaxamt,sum(si.cgsttaxamt) as cgsttaxamt,sum(si.igsttaxamt) as igsttaxamt,sum(si.iCessOnTax) as CessAmount " &
                    "From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                    "Where s.gsttype='GSTR1 B2B' and s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and " &
                    "T.TaxModeId= S.TaxmodeId and " &
                    "(isnull(si.sgsttaxamt,0)=0 or isnull(si.cgsttaxamt,0)=0 or isnull(si.igsttaxamt,0)=0) " &
                    "and T.TaxMode='GST' and v.ParentID=3 " & stVchWith & stDSQLQry & " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                ' rsType, last used in B2CS, is reopened with this query.
                rsType.Open(str)

                ' An aggregate without GROUP BY yields one row even when nothing matches, so this
                ' row appears whenever the query runs.
                If Not con.eof Then

                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = "InterState Supplies To Registered Persons"
                    .Item(1, .Rows.Count - 1).Value = Format(Val(con.Item("TaxableValue")), DCSApp.GBizAmt)
                    ' The exempted and non-GST columns are not calculated; they only get a zero in
                    ' the amount format.
                    .Item(2, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)
                    .Item(3, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)

                End If
                If Not rsType.eof Then

                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = "IntraState Supplies To Registered Persons"
                    .Item(1, .Rows.Count - 1).Value = Format(Val(rsType.Item("TaxableValue")), DCSApp.GBizAmt)
                    .Item(2, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)
                    .Item(3, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)

                End If

                ' Unregistered inter-state: B2C or B2CS bills from a state other than
                ' DCSApp.stateID whose items carry no SGST, CGST or IGST, non-return vouchers
                ' only.
                str = " Select sum(si.InonTaxableAmount) as TaxableValue From tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v , tblTaxMode T " &
                "Where (s.gsttype='GSTR1 B2C' OR s.gsttype='GSTR1 B2CS') and s.vchtypeid=v.vchtypeid and s.invid=si.invid and s.stateid<>'" & DCSApp.stateID & "' and s.LedgerId=l.lid  and T.TaxModeId= S.TaxmodeId and " &
              "(isnull(si.sgsttaxamt,0)=0And isnull(si.cgsttaxamt,0)=0 And isnull(si.igsttaxamt,0)=0) " &
              "And T.TaxMode='GST' and v.ParentID<>3 " & stVchWith & stDSQLQry & " and UPPER(ISNULL(s.BillType,'REGULAR SALES')) " &
              "not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                ' Reuses con again rather than a fresh instance.
                con.Open(str)

                ' Unregistered intra-state: the same state as DCSApp.stateID, left joins instead
                ' of the comma joins, and any one of the three tax amounts zero or NULL; the tax
                ' columns are selected as constant zeros.
                str = "Select sum(si.InonTaxableAmount) as TaxableValue,0 as sgsttaxamt,
0 as cgsttaxamt,0 as igsttaxamt,0 as CessAmount From tblSales
s left join tblSalesItem  si on s.invid=si.invid left join  tblStates as st on s.stateid=st.stateid
 left join tblLedger  l on s.ledgerid=l.lid  left join tblVchtype  v on s.VchTypeID=v.VchTypeID 
 left join tblTaxMode T on s.taxmodeid=t.taxmodeid 
                        Where  (s.gsttype='GSTR1 B2C' OR s.gsttype='GSTR1 B2CS') and s.stateid='" & DCSApp.stateID & "' 
 and (isnull(si.sgsttaxamt,0)=0 or isnull(si.cgsttaxamt,0)=0 or isnull(si.igsttaxamt,0)=0) and T.TaxMode='GST'
 and v.ParentID<>3  " & stVchWith & stDSQLQry & "and UPPER(ISNULL(s.BillType,'REGULAR SALES')) 
 not in ('EXPORT','EXPORT WITH PAY','EXPORT WITHOUT PAY','SPECIAL ECONOMIC ZONE') 
 and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                ' rsType is reopened with the intra-state query.
                rsType.Open(str)

                ' Again a single aggregate row, so the inter-state unregistered row is added
                ' whenever the query succeeds.
                If Not con.eof Then

                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = "InterState Supplies To UnRegistered Persons"
                    .Item(1, .Rows.Count - 1).Value = Format(Val(con.Item("TaxableValue")), DCSApp.GBizAmt)
                    .Item(2, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)
                    .Item(3, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)

                End If

                ' Same single-row rule for the intra-state unregistered total.
                If Not rsType.eof Then

                    .Rows.Add()
                    .Item(0, .Rows.Count - 1).Value = "IntraState Supplies To UnRegistered Persons"
                    .Item(1, .Rows.Count - 1).Value = Format(Val(rsType.Item("TaxableValue")), DCSApp.GBizAmt)
                    .Item(2, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)
                    .Item(3, .Rows.Count - 1).Value = Format("0.00", DCSApp.GBizAmt)

                End If


            End With
            'Group End

            'Group Start
            With dvgHSN
                ' HSN summary: one row per HSN code, description, unit, rate and voucher parent,
                ' with return rows shown as negative amounts.
                .Rows.Clear()

                ' Items are grouped by HSN, description, unit, ParentID and the tax percentages;
                ' rows are limited to positive quantities and non-cancelled bills but not by bill
                ' type or GSTType. The Rate column uses IGST percent when it is non-zero,
                ' otherwise SGST plus CGST.
                str = "Select parentid, h.HSNCode, h.HSNDECRIPTION, tblunit.defaultunitname as unit, sum(si.qty) as qty, " &
                      "sum(si.INetAmount) as NetAmount, sum(CGSTTaxAmt) as CGST, sum(SGSTTaxAmt) as SGST, " &
                      "sum(IGSTTaxAmt) as IGST, case si.IGSTTaxPer when 0 then si.sGSTTaxPer + si.cGSTTaxPer else si.IGSTTaxPer end as IGSTTaxPer , " &
                      "sum(si.ITaxableAmount) as TaxableValue, sum(si.iCessAmt)  as CessAmount " &
                      "From tblSales as s, tblvchtype as v, tblSalesItem as si, tblStates as st, tblLedger as l, tblunit, tblItemMaster as i " &
                      "Left Outer Join tblHSNCode as h On h.hsnid=i.hsnid " &
                      "Where tblunit.unitid=i.unitid and s.vchtypeid=v.vchtypeid and si.itemid=i.itemid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid AND si.qty>0 " &
                      stVchWith & stCCWith & " and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' " &
                      "Group By si.IGSTTaxPer, parentid,  h.HSNCode, h.HSNDECRIPTION, tblunit.defaultunitname, si.sGSTTaxPer , si.cGSTTaxPer " &
                        "Order By h.HSNCode, h.HSNDECRIPTION,parentid "

                ' Changes only tabMain's tab order.
                tabMain.TabIndex = 9

                ' Columns are cleared on every run, so the Count check always passes and the
                ' columns are rebuilt; cells below are addressed by column name, not index.
                .Columns.Clear()
                If .Columns.Count = 0 Then
                    .Columns.Add("HSN", "HSN")
                    .Columns.Add("Description", "Description")
                    .Columns.Add("UQC", "UQC")
                    .Columns.Add("Total Quantity", "Total Quantity")
                    .Columns.Add("Total Value", "Total Value")
                    .Columns.Add("Rate", "Rate")
                    .Columns.Add("Taxable Value", "Taxable Value")
                    .Columns.Add("Integrated Tax Amount", "Integrated Tax Amount")
                    .Columns.Add("Central Tax Amount", "Central Tax Amount")
                    .Columns.Add("State/UT Tax Amount", "State/UT Tax Amount")
                    .Columns.Add("Cess Amount", "Cess Amount")
                End If
                con = Nothing
                con = New sqlControl
                con.Open(str)
                ' Each result row becomes its own grid row, so sales and returns for the same HSN
                ' and rate appear as separate rows rather than one net row.
                Do While Not con.eof

                    .Rows.Add()
                    .Item("HSN", .Rows.Count - 1).Value = con.Item("HSNCODE") & ""
                    .Item("Description", .Rows.Count - 1).Value = con.Item("HSNDECRIPTION") & ""
                    .Item("UQC", .Rows.Count - 1).Value = con.Item("Unit") & ""
                    ' An item whose unit name is empty or NULL is reported as NOS-NUMBERS.
                    If .Item("UQC", .Rows.Count - 1).Value = "" Then
                        .Item("UQC", .Rows.Count - 1).Value = "NOS-NUMBERS"
                    End If
                    ' For SGST 9, CGST 9 and IGST 0 the rate is 9 + 9 = 18, shown as 18.00 in a
                    ' fixed two-decimal format rather than DCSApp.GBizAmt.
                    .Item("Rate", .Rows.Count - 1).Value = Format(Val(con.Item("igsttaxper")), "#0.00")

                    ' Return vouchers (ParentID 3) go in with a minus sign: a return of 5 units
                    ' worth 1000 shows -5 and -1000.
                    If con.Item("ParentID") = 3 Then
                        .Item("Total Quantity", .Rows.Count - 1).Value = Val(.Item("Total Quantity", .Rows.Count - 1).Value) - Val(con.Item("Qty") & "")
                        .Item("Total Value", .Rows.Count - 1).Value = Val(.Item("Total Value", .Rows.Count - 1).Value) - Val(con.Item("NetAmount") & "")
                        ' IIf turns a NULL or empty total into 0 before Val reads it; both
                        ' branches are evaluated, which is harmless here because the values are
                        ' only read.
                        .Item("Taxable Value", .Rows.Count - 1).Value = Val(.Item("Taxable Value", .Rows.Count - 1).Value) - Val(IIf(con.Item("TaxableValue") & "" = "", 0, con.Item("TaxableValue")))


                        .Item("Integrated Tax Amount", .Rows.Count - 1).Value = Val(.Item("Integrated Tax Amount", .Rows.Count - 1).Value) - Val(IIf(con.Item("IGST") & "" = "", 0, con.Item("IGST")))
                        .Item("Central Tax Amount", .Rows.Count - 1).Value = Val(.Item("Central Tax Amount", .Rows.Count - 1).Value) - Val(IIf(con.Item("CGST") & "" = "", 0, con.Item("CGST")))
                        .Item("State/UT Tax Amount", .Rows.Count - 1).Value = Val(.Item("State/UT Tax Amount", .Rows.Count - 1).Value) - Val(IIf(con.Item("SGST") & "" = "", 0, con.Item("SGST")))
                        .Item("Cess Amount", .Rows.Count - 1).Value = Val(.Item("Cess Amount", .Rows.Count - 1).Value) - Val(IIf(con.Item("CessAmount") & "" = "", 0, con.Item("CessAmount")))

                    Else
                        ' Sales rows add their totals to the empty cells of the freshly added row.
                        .Item("Total Quantity", .Rows.Count - 1).Value = Val(.Item("Total Quantity", .Rows.Count - 1).Value) + Val(con.Item("Qty") & "")
                        .Item("Total Value", .Rows.Count - 1).Value = Val(.Item("Total Value", .Rows.Count - 1).Value) + Val(con.Item("NetAmount") & "")
                        .Item("Taxable Value", .Rows.Count - 1).Value = Val(.Item("Taxable Value", .Rows.Count - 1).Value) + Val(IIf(con.Item("TaxableValue") & "" = "", 0, con.Item("TaxableValue")))
                        .Item("Integrated Tax Amount", .Rows.Count - 1).Value = Val(.Item("Integrated Tax Amount", .Rows.Count - 1).Value) + Val(IIf(con.Item("IGST") & "" = "", 0, con.Item("IGST")))
                        .Item("Central Tax Amount", .Rows.Count - 1).Value = Val(.Item("Central Tax Amount", .Rows.Count - 1).Value) + Val(IIf(con.Item("CGST") & "" = "", 0, con.Item("CGST")))
                        .Item("State/UT Tax Amount", .Rows.Count - 1).Value = Val(.Item("State/UT Tax Amount", .Rows.Count - 1).Value) + Val(IIf(con.Item("SGST") & "" = "", 0, con.Item("SGST")))
                        .Item("Cess Amount", .Rows.Count - 1).Value = Val(.Item("Cess Amount", .Rows.Count - 1).Value) + Val(IIf(con.Item("CessAmount") & "" = "", 0, con.Item("CessAmount")))
                    End If
                    ' Quantity and total value are formatted with DCSApp.GBizQty, while taxable
                    ' value and the tax amounts use DCSApp.GBizAmt.
                    .Item("Total Quantity", .Rows.Count - 1).Value = Format(Val(.Item("Total Quantity", .Rows.Count - 1).Value), DCSApp.GBizQty)
                    .Item("Total Value", .Rows.Count - 1).Value = Format(Val(.Item("Total Value", .Rows.Count - 1).Value), DCSApp.GBizQty)
                    .Item("Taxable Value", .Rows.Count - 1).Value = Format(Val(.Item("Taxable Value", .Rows.Count - 1).Value), DCSApp.GBizAmt)

                    .Item("Integrated Tax Amount", .Rows.Count - 1).Value = Format(Val(.Item("Integrated Tax Amount", .Rows.Count - 1).Value), DCSApp.GBizAmt)

                    .Item("Central Tax Amount", .Rows.Count - 1).Value = Format(Val(.Item("Central Tax Amount", .Rows.Count - 1).Value), DCSApp.GBizAmt)

                    .Item("State/UT Tax Amount", .Rows.Count - 1).Value = Format(Val(.Item("State/UT Tax Amount", .Rows.Count - 1).Value), DCSApp.GBizAmt)

                    .Item("Cess Amount", .Rows.Count - 1).Value = Format(Val(.Item("Cess Amount", .Rows.Count - 1).Value), DCSApp.GBizAmt)
                    con.MoveNext()
                Loop
            End With
            'Group End

            'Group Start
            With dvgDocs
                ' Document summary: for each selected voucher type, the first and last document
                ' numbers, the document count and the number cancelled.
                .Rows.Clear()
                tabMain.TabIndex = 11

                ' Columns are created once; index 4 is the cancelled count that later steps fill
                ' or default to 0.
                If .Columns.Count = 0 Then
                    .Columns.Add("Nature of Document", "Nature of Document")
                    .Columns.Add("Sr. No. From", "Sr. No. From")
                    .Columns.Add("Sr. No. To", "Sr. No. To")
                    .Columns.Add("Total Number", "Total Number")
                    .Columns.Add("Cancelled", "Cancelled")
                End If
                ' Only the final New instance is used; the earlier one is replaced immediately.
                Dim rsVchType As sqlControl
                rsVchType = New sqlControl
                rsVchType = Nothing
                rsVchType = New sqlControl

                ' tblVchtype is aliased s so the stVchWith fragment, which refers to S.vchtypeId,
                ' filters this list of voucher types as well.
                rsVchType.Open("Select ParentID,VchtypeID From tblVchtype as s " &
               "Where 1=1 " & stVchWith)

                Do While Not rsVchType.eof
                    ' Non-return voucher types are counted here; ParentID 3 types are handled by
                    ' the second loop as credit notes.
                    If rsVchType.Item("ParentID") <> 3 Then
                        ' Counts all bills of this voucher type in the date range, cancelled ones
                        ' included, and takes the smallest and largest InvID. The InvNo values of
                        ' those two ids become the From and To numbers.
                        str = "Select Count(invno) as invcount,min(invid) as mininvid,max(invid) as maxinvid " &
                        "From tblSales as s, tblStates as st, tblLedger as l, tblVchtype as v " &
                        "Where s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and s.LedgerId=l.lid and s.Vchtypeid=" & rsVchType.Item("VchtypeID") & stCCWith & " and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                        con = Nothing
                        con = New sqlControl
                        con.Open(str)
                        If Not con.eof Then
                            ' A voucher type with no bills in the range gets no row.
                            If con.Item("invcount") > 0 Then
                                .Rows.Add()
                                .Item(0, .Rows.Count - 1).Value = "Invoices for outward supply"
                                ' The numbers shown are the InvNo of the lowest and highest InvID,
                                ' which need not be the lowest and highest invoice numbers if
                                ' numbering and ids differ in order.
                                .Item(1, .Rows.Count - 1).Value = GetTableValue("tblSales", "InvNo", " Where InvID=" & con.Item("mininvid"))
                                .Item(2, .Rows.Count - 1).Value = GetTableValue("tblSales", "InvNo", " Where InvID=" & con.Item("maxinvid"))
                                .Item(3, .Rows.Count - 1).Value = con.Item("invcount")
                            End If
                        End If

                        ' Counts only bills of this voucher type flagged cancelled (cancelled = 1)
                        ' in the same range; the count is written into the last row of the grid.
                        str = "Select Count(invno) as CancelledInvCount " &
                        "From tblSales as s, tblStates as st, tblLedger as l, tblVchtype as v " &
                        "Where s.vchtypeid=v.vchtypeid and s.stateid=st.stateid and s.LedgerId=l.lid and isnull(s.cancelled,0)=1 and s.Vchtypeid=" & rsVchType.Item("VchtypeID") & stCCWith & " and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                        con = Nothing
                        con = New sqlControl
                        con.Open(str)
                        If Not con.eof Then
                            If con.Item("CancelledInvCount") > 0 Then
                                .Item(4, .Rows.Count - 1).Value = con.Item("CancelledInvCount")
                            End If
                        End If
                        ' Sets the cancelled cell to "0" when nothing was written there; the empty
                        ' Catch swallows any error, such as when the grid has no rows yet.
                        Try
                            If .Item(4, .Rows.Count - 1).Value = "" Then
                                .Item(4, .Rows.Count - 1).Value = "0"
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    rsVchType.MoveNext()
                Loop
                ' A second pass over the selected voucher types, now limited to ParentID 3, for
                ' the credit-note rows.
                rsVchType = Nothing
                rsVchType = New sqlControl
                rsVchType.Open("Select ParentID,VchtypeID From tblVchtype as s " &
                "Where parentid=3 " & stVchWith)
                Do While Not rsVchType.eof
                    ' Always true given the query's parentid=3 filter, so every listed voucher
                    ' type is processed.
                    If rsVchType.Item("ParentID") = 3 Then
                        ' The join includes tblSalesItem, so Count(s.invno) is taken over item
                        ' rows, and cancelled notes are excluded; min and max InvID again supply
                        ' the From and To numbers.
                        str = "Select Count(s.invno) as invcount,min(s.invid) as mininvid,max(s.invid) as maxinvid " &
               "From tblsales as sales, tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
               "Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID=3 and s.Vchtypeid=" & rsVchType.Item("VchtypeID") & stCCWith & " and " &
               "s.InvID=sales.invid and isnull(s.cancelled,0)=0 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                        con = Nothing
                        con = New sqlControl
                        con.Open(str)
                        If Not con.eof Then
                            If con.Item("invcount") > 0 Then
                                .Rows.Add()
                                ' Each return voucher type with notes in the range gets its own
                                ' "Credit Note" row.
                                .Item(0, .Rows.Count - 1).Value = "Credit Note"
                                .Item(1, .Rows.Count - 1).Value = GetTableValue("tblSales", "InvNo", " Where InvID=" & con.Item("mininvid"))
                                .Item(2, .Rows.Count - 1).Value = GetTableValue("tblSales", "InvNo", " Where InvID=" & con.Item("maxinvid"))
                                .Item(3, .Rows.Count - 1).Value = con.Item("invcount")
                            End If
                        End If

                        ' Counts cancelled notes with the same joins, so this count is also taken
                        ' over item rows.
                        str = "Select Count(s.invno) as CancelledInvCount " &
                       "From tblsales as sales, tblSales as s, tblSalesItem as si, tblStates as st, tblLedger as l, tblVchtype as v " &
                       "Where v.vchtypeid=s.vchtypeid and s.invid=si.invid and s.stateid=st.stateid and s.LedgerId=l.lid and v.ParentID=3 and s.Vchtypeid=" & rsVchType.Item("VchtypeID") & stCCWith & " and " &
                       "s.InvID=sales.invid and isnull(s.cancelled,0)=1 and s.InvDate Between '" & Format(dtpfrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpto.Value, "dd-MMM-yyyy") & "' "
                        con = Nothing
                        con = New sqlControl
                        con.Open(str)

                        If Not con.eof Then
                            If con.Item("CancelledInvCount") > 0 Then
                                .Item(4, .Rows.Count - 1).Value = con.Item("CancelledInvCount")
                            End If
                        End If
                        ' As in the first pass, an unset cancelled cell becomes "0" and any error
                        ' is ignored.
                        Try
                            If .Item(4, .Rows.Count - 1).Value = "" Then
                                .Item(4, .Rows.Count - 1).Value = "0"
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    rsVchType.MoveNext()
                Loop

            End With

            ' Reached only when every section above finished without an exception.
            mblnReportLoadingComplete = True

        Catch ex As Exception
            ' Any failure ends the whole report: the message is shown with the product name from
            ' My.Settings as the caption, and mblnReportLoadingComplete stays False.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

End Class
