' Builds a GST split report in the dgvTax grid for sales, purchase or stock journal records dated
' between dtpfrom and dtpto. It first lays out fixed summary columns and then one block of eight
' columns for each distinct non-zero tax rate in the item table. It then reads invoice headers
' grouped per day and per voucher type, cost centre, GST type, bill type, tax type, state and
' prefix, and splits each group by tax rate using a second query on the item lines. Grid row 0
' collects running totals while loading; it is copied to a bottom row and then removed. The
' form-level flag mblnReportLoadingComplete is False while loading and becomes True only after a
' load with no exception.
Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

#Region "Sales & Purchase Tax Report Splitup Sales & Purchase"
    ''' <summary>
    ''' MasterType picks the header/item table pair, compared without regard to case. Any other
    ''' value leaves both table names empty, so the queries below name no table and the Catch block
    ''' shows the resulting error.
    ''' </summary>
    Private Function FillTaxSplitNormal(MasterType As String)
        ' Cleared first so the flag stays False if any step below throws; it is set back to True
        ' only at the end of a full load.
        mblnReportLoadingComplete = False

        Dim clsTax As New sqlControl
        Try
            ' Records in the form-level field which fill routine produced the current grid layout.
            MStrDisplayType = "FillTaxSplitNormal"
            ' Becomes True once any group has returned item rows; after that the row added at the
            ' end of each group is reused instead of adding another.
            Dim blnBlank As Boolean = False
            Dim strMaintable As String, strSIMtable As String
            Dim VchTypeFilter As String
            Dim CCIDFilter As String
            Select Case MasterType.ToUpper
                Case "SALES"
                    strMaintable = "tblSales"
                    strSIMtable = "tblSalesItem"
                Case "PURCHASE"
                    strMaintable = "tblPurchase"
                    strSIMtable = "tblPurchaseItem"
                Case "STOCKJOURNAL"
                    strMaintable = "tblStockJournal"
                    strSIMtable = "tblStockJournalItem"
            End Select

            ' Column positions matter later: InvDiscount is index 8, where the totals copy starts,
            ' and HSNCODE is index 22, where the per-rate split scan starts. Inserting a fixed
            ' column shifts both.
            dgvTax.Columns.Clear()
            dgvTax.Columns.Add("InvID", "INVID")
            dgvTax.Columns("InvID").Visible = False
            dgvTax.Columns.Add("InvNo", "InvNo")
            dgvTax.Columns.Add("INvDate", "INvDate")
            dgvTax.Columns.Add("GSTType", "GSTType")
            dgvTax.Columns.Add("Party", "Party")
            dgvTax.Columns.Add("PartyGSTIN", "PartyGSTIN")
            dgvTax.Columns.Add("BillType", "BillType")
            dgvTax.Columns.Add("StateID", "StateID")
            dgvTax.Columns.Add("InvDiscount", "InvDiscount")
            dgvTax.Columns.Add("CashDiscount", "CashDiscount")
            dgvTax.Columns.Add("GrossAmount", "GrossAmount")
            dgvTax.Columns.Add("RoundOff", "RoundOff")
            dgvTax.Columns.Add("Taxable", "Taxable")
            dgvTax.Columns.Add("NonTaxable", "NonTaxable")
            dgvTax.Columns.Add("TaxAmt", "TaxAmt")
            dgvTax.Columns.Add("CGSTTotal", "CGSTTotal")
            dgvTax.Columns.Add("SGSTTotal", "SGSTTotal")
            dgvTax.Columns.Add("IGSTTotal", "IGSTTotal")
            dgvTax.Columns.Add("FloodCessTot", "FloodCessTot")
            dgvTax.Columns.Add("CessTotal", "CessTotal")
            dgvTax.Columns.Add("QtyCessTotal", "QtyCessTotal")
            dgvTax.Columns.Add("OtherExpense", "OtherExpense")
            ' Party, PartyGSTIN and BillType are still filled per row but hidden, since grouped
            ' rows carry only placeholder party values.
            dgvTax.Columns("Party").Visible = False
            dgvTax.Columns("PartyGSTIN").Visible = False
            dgvTax.Columns("BillType").Visible = False
            dgvTax.Columns.Add("HSNCODE", "HSNCODE")
            ' Zero-rate column; its header splits to rate 0 and is filled from the non-taxable
            ' amount instead of the taxable amount.
            dgvTax.Columns.Add("Taxable-" & 0, "Taxable-" & 0)
            ' Only rates that occur anywhere in the item table get columns, with no date or
            ' voucher filter, so a rate outside the chosen range still shows as an empty block.
            clsTax.Open("SELECT Distinct TaxPer    FROM " & strSIMtable & " WHERE TaxPer>0 Order by TaxPer")
            Dim Incrementer As Integer = 2
            Do While clsTax.eof = False
                ' Each rate p adds eight columns in fixed order. Only the header text, not the
                ' column name, is parsed later to find the rate and kind of each column.
                dgvTax.Columns.Add("Taxable-" & clsTax("taxPer"), "Taxable-" & clsTax("taxPer"))

                dgvTax.Columns.Add("Tax-" & clsTax("taxPer"), "Tax-" & clsTax("taxPer"))
                ' CGST and SGST headers show half the rate. For p = 18 the header is "CGSTTax-9";
                ' the scan below doubles 9 back to 18 to match the item query's TaxPer.
                dgvTax.Columns.Add("CGSTTax-" & clsTax("taxPer"), "CGSTTax-" & clsTax("taxPer") / 2)
                dgvTax.Columns.Add("SGSTTax-" & clsTax("taxPer"), "SGSTTax-" & clsTax("taxPer") / 2)
                dgvTax.Columns.Add("IGSTTax-" & clsTax("taxPer"), "IGSTTax-" & clsTax("taxPer"))
                dgvTax.Columns.Add("FloodCess-" & clsTax("taxPer"), "FloodCess-" & clsTax("taxPer"))
                dgvTax.Columns.Add("Cess-" & clsTax("taxPer"), "Cess-" & clsTax("taxPer"))
                dgvTax.Columns.Add("QtyCess-" & clsTax("taxPer"), "QtyCess-" & clsTax("taxPer"))

                Incrementer = Incrementer + 8
                clsTax.MoveNext()
            Loop
            ' BillAmt is kept as the last column, so the split scan stops at Count - 2 and never
            ' parses it.
            dgvTax.Columns.Add("BillAmt", "BillAmt")

            ' The voucher type selection is refreshed only while its list is shown; otherwise the
            ' Tag from an earlier load is used.
            If LstVchtype.Visible Then LstVchtype.Tag = LstVchtype.GetCheckedItemdata

            LstCostCentre.Tag = LstCostCentre.GetCheckedItemdata

            ' Both filters become extra AND clauses, shared by the header query and the per-group
            ' item query so the two stay consistent. An empty selection adds no clause and mixes
            ' all voucher types, which triggers the warning.
            If LstVchtype.Tag <> "" Then
                VchTypeFilter = " and vchtypeId in ( " & LstVchtype.Tag & ")"
            Else
                NotifyIcon("YOu are mixing Vouchers", "Please select Vouchertypes for correct Results", 5000)
            End If

            If LstCostCentre.Tag <> "" Then
                CCIDFilter = " and CCID in ( " & LstCostCentre.Tag & ")"
            End If

            ' Each result row is a group, not an invoice: InvNo shows the group's lowest and
            ' highest AutoNum joined by "<->" with the prefix, and all amounts are sums. The date
            ' range is applied in HAVING on the grouped InvDate, and rows come out in date order.
            clsTax.Open("Select  '' AS INvID,Prefix, Prefix + cast(Min(AutoNum) as varchar) + '<->' + Prefix + cast(Max(AutoNum) as varchar)  AS InvNo , '' AS AutoNum, InvDate, GSTType, '' AS party, 'NA' AS PartyGSTIN, BillType, StateID, SUM(Discount) as Discount,SUM(CashDiscount) as CashDiscount,SUM(RoundOFF) as RoundOFF,SUM(GrossAmt) as GrossAmt,SUM(Taxable) AS Taxable, SUM(NonTaxable) AS NonTaxable, SUM(TaxAmt) AS TaxAmt, SUM(CGSTTotal) AS CGSTTotal, SUM(SGSTTotal) AS SGSTTotal, SUM(IGSTTotal) AS IGSTTotal,sum(FloodCessTot)  as FloodCessTot, SUM(CessAmountTot) as CessAmountTot, SUM(QtyCompCessAmount) as QtyCompCessAmount,SUM(OtherExpense) AS OtherExpense,SUM(BillAmt) AS BillAmt FROM " & strMaintable & " as tblSales WHERE (Cancelled = 0) And (blnHold = 0) " & VchTypeFilter & CCIDFilter & " GROUP BY vchtypeID,CCID,InvDate, GSTType, BillType,Taxtype ,StateID,Prefix HAVING        invdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' Order by " & "InvDate ")
            frmProgress.Show()
            ' The extra 100 keeps the bar short of full while the closing steps run.
            frmProgress.prg.Maximum = clsTax.RecordCount + 100
            frmProgress.prg.Value = 0
            ' Row 0 is a running-totals accumulator; data rows start at index 1.
            dgvTax.Rows.Add()
            Do While clsTax.eof = False
                frmProgress.changeprgValue(frmProgress.prg.Value + 1)
                frmProgress.lblStatus.Text = "Loading... " & clsTax("INvDate") & " " & clsTax("INvNo")
                Application.DoEvents()
                Dim bilType As String = clsTax("BillType")
                Dim GstType As String = clsTax("GstTYpe")
                Dim StateID As Integer = Val(clsTax("stateID"))
                ' Only the first group adds its own row. Later groups write into the row added at
                ' the end of the previous group. If the first group has no item lines, the flag
                ' stays False, so the next group adds a further row and a blank row is left
                ' behind.
                If blnBlank <> True Then
                    dgvTax.Rows.Add()
                End If

                dgvTax("InvID", dgvTax.Rows.Count - 1).Value = clsTax("InvID")
                dgvTax("InvNo", dgvTax.Rows.Count - 1).Value = clsTax("INvNo")
                dgvTax("invDate", dgvTax.Rows.Count - 1).Value = clsTax("INvDate")
                dgvTax("GSTType", dgvTax.Rows.Count - 1).Value = clsTax("GSTType")
                dgvTax("Party", dgvTax.Rows.Count - 1).Value = clsTax("Party")
                dgvTax("PartyGSTIN", dgvTax.Rows.Count - 1).Value = clsTax("PartyGSTIN")
                dgvTax("BillType", dgvTax.Rows.Count - 1).Value = clsTax("BillType")
                dgvTax("StateID", dgvTax.Rows.Count - 1).Value = clsTax("StateID")

                dgvTax("InvDiscount", dgvTax.Rows.Count - 1).Value = clsTax("Discount")
                ' Each amount goes into the current row and is also added into row 0. Val treats
                ' an empty cell as 0, so the first addition starts the total from zero.
                dgvTax("InvDiscount", 0).Value = Format(Val(dgvTax("InvDiscount", 0).Value) + Val(clsTax("Discount")), DCSApp.GBizAmt)

                dgvTax("CashDiscount", dgvTax.Rows.Count - 1).Value = clsTax("CashDiscount")
                dgvTax("CashDiscount", 0).Value = Format(Val(dgvTax("CashDiscount", 0).Value) + Val(clsTax("CashDiscount")), DCSApp.GBizAmt)

                dgvTax("GrossAmount", dgvTax.Rows.Count - 1).Value = clsTax("GrossAmt")
                dgvTax("GrossAmount", 0).Value = Format(Val(dgvTax("GrossAmount", 0).Value) + Val(clsTax("GrossAmt")), DCSApp.GBizAmt)

                dgvTax("RoundOff", dgvTax.Rows.Count - 1).Value = clsTax("RoundOFF")
                dgvTax("RoundOff", 0).Value = Format(Val(dgvTax("RoundOff", 0).Value) + Val(clsTax("RoundOFF")), DCSApp.GBizAmt)

                dgvTax("Taxable", dgvTax.Rows.Count - 1).Value = clsTax("Taxable")
                dgvTax("Taxable", 0).Value = Format(Val(dgvTax("Taxable", 0).Value) + Val(clsTax("Taxable")), DCSApp.GBizAmt)

                dgvTax("NonTaxable", dgvTax.Rows.Count - 1).Value = clsTax("NonTaxable")
                dgvTax("NonTaxable", 0).Value = Format(Val(dgvTax("NonTaxable", 0).Value) + Val(clsTax("NonTaxable")), DCSApp.GBizAmt)

                dgvTax("TaxAmt", dgvTax.Rows.Count - 1).Value = clsTax("TaxAmt")
                dgvTax("TaxAmt", 0).Value = Format(Val(dgvTax("TaxAmt", 0).Value) + Val(clsTax("TaxAmt")), DCSApp.GBizAmt)

                dgvTax("CGSTTotal", dgvTax.Rows.Count - 1).Value = clsTax("CGSTTotal")
                dgvTax("CGSTTotal", 0).Value = Format(Val(dgvTax("CGSTTotal", 0).Value) + Val(clsTax("CGSTTotal")), DCSApp.GBizAmt)

                dgvTax("SGSTTotal", dgvTax.Rows.Count - 1).Value = clsTax("SGSTTotal")
                dgvTax("SGSTTotal", 0).Value = Format(Val(dgvTax("SGSTTotal", 0).Value) + Val(clsTax("SGSTTotal")), DCSApp.GBizAmt)

                dgvTax("IGSTTotal", dgvTax.Rows.Count - 1).Value = clsTax("IGSTTotal")
                dgvTax("IGSTTotal", 0).Value = Format(Val(dgvTax("IGSTTotal", 0).Value) + Val(clsTax("IGSTTotal")), DCSApp.GBizAmt)

                ' From here the per-row cell is also formatted with DCSApp.GBizAmt; the columns
                ' above store the raw query value in the row and format only the total.
                dgvTax("FloodCessTot", dgvTax.Rows.Count - 1).Value = Format(Val(clsTax("FloodCessTot")), DCSApp.GBizAmt)
                dgvTax("FloodCessTot", 0).Value = Format(Val(dgvTax("FloodCessTot", 0).Value) + Val(clsTax("FloodCessTot")), DCSApp.GBizAmt)

                dgvTax("CessTotal", dgvTax.Rows.Count - 1).Value = Format(Val(clsTax("CessAmountTot")), DCSApp.GBizAmt)
                dgvTax("CessTotal", 0).Value = Format(Val(dgvTax("CessTotal", 0).Value) + Val(clsTax("CessAmountTot")), DCSApp.GBizAmt)

                dgvTax("QtyCessTotal", dgvTax.Rows.Count - 1).Value = Format(Val(clsTax("QtyCompCessAmount")), DCSApp.GBizAmt)
                dgvTax("QtyCessTotal", 0).Value = Format(Val(dgvTax("QtyCessTotal", 0).Value) + Val(clsTax("QtyCompCessAmount")), DCSApp.GBizAmt)

                dgvTax("OtherExpense", dgvTax.Rows.Count - 1).Value = Format(Val(clsTax("OtherExpense")), DCSApp.GBizAmt)
                dgvTax("OtherExpense", 0).Value = Format(Val(dgvTax("OtherExpense", 0).Value) + Val(clsTax("OtherExpense")), DCSApp.GBizAmt)
                dgvTax("BillAmt", dgvTax.Rows.Count - 1).Value = clsTax("BillAmt")
                dgvTax("BillAmt", 0).Value = Format(Val(dgvTax("BillAmt", 0).Value) + Val(clsTax("BillAmt")), DCSApp.GBizAmt)

                Dim wnd_stls As New WindowStyles
                Dim cRow As Integer = dgvTax.Rows.Count - 1
                Dim rsAddInfo As New sqlControl

                Dim ArrSplit As String()

                Dim Word As String
                Dim UpWord As String
                Dim TaxPer As Double = 0
                ' Prefix, GST type, state, bill type and date from this group limit the item query
                ' to the same records. Quotes are doubled in the string values, and the date uses
                ' the same dd/MMM/yyyy format as the header query.
                Dim strPrefix As String = clsTax("Prefix")
                ' The inner query sums item lines per cost centre, voucher type and distinct rate
                ' combination. The outer query merges these into one row per TaxPer, so its
                ' percentage columns are sums of rates and are only tested for being above zero
                ' below.
                rsAddInfo.Open("select distinct  TOP (100) taxper, sum(TaxAmount) TaxAmount,sum(cgsttaxper) cgsttaxper,sum(CGSTTaxAmt) CGSTTaxAmt,sum(sgsttaxper) sgsttaxper," & vbCrLf &
                               "sum(SGSTTaxAmt) SGSTTaxAmt,sum(igsttaxper) as igsttaxper,sum(IGSTTaxAmt) as IGSTTaxAmt,sum(ITaxableAmount) ITaxableAmount," & vbCrLf &
                               "sum(InonTaxableAmount) as InonTaxableAmount,sum(icesspercent) as icesspercent,sum(IcessAmt) as IcessAmt,sum(iqtycompcessper) as iqtycompcessper," & vbCrLf &
                               "sum(IQtyCompCessAmt) as IQtyCompCessAmt,sum(ifloodcessper) as ifloodcessper,sum(iFloodCessAmt) as iFloodCessAmt" & vbCrLf &
                               "from " & vbCrLf &
                               "(" & vbCrLf &
                               "SELECT  TOP (100) PERCENT  tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt, SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, " &
                               " SUM(tblSalesItem.InonTaxableAmount) AS InonTaxableAmount, IcessPercent, sum(IcessAmt) as IcessAmt, IQtyCompCessPer, sum(IQtyCompCessAmt) as IQtyCompCessAmt, " &
                               "IFloodCessPer, sum(iFloodCessAmt) as iFloodCessAmt " &
                               "FROM  " & strSIMtable & "  AS tblSalesItem " &
                               "INNER JOIN tblHSNCode " &
                               "INNER JOIN tblItemMaster ON tblHSNCode.HSNID = tblItemMaster.HSNID ON " &
                               "tblSalesItem.ItemId = tblItemMaster.ItemID INNER JOIN " &
                               " " & strMaintable & " as tblSales ON tblSalesItem.InvID = tblSales.InvId " &
                               " WHERE (Cancelled = 0) And (blnHold = 0) and prefix='" & Replace(strPrefix, "'", "''") & "' and GSttype='" & Replace(GstType, "'", "''") & "' and StateID=" & StateID & " and BillTYpe='" & Replace(bilType, "'", "''") & "' and (tblSales.invdate= '" & Format(CDate(clsTax("InvDate")), "dd/MMM/yyyy") & "') " & VchTypeFilter & CCIDFilter &
                               " GROUP BY  CCID,VchtypeID,tblSalesItem.TaxPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer, tblSalesItem.IGSTTaxPer, IcessPercent, IQtyCompCessPer, IFloodCessPer ORDER BY tblSalesItem.TaxPer" & vbCrLf &
                               "                              ) as a" & vbCrLf &
                               "group by taxper")
                ' Each item row is one tax rate; its amounts are placed in that rate's block of
                ' columns in the current grid row.
                Do While rsAddInfo.eof = False
                    ' Index 22 is the HSNCODE column, marked as covering all codes because the
                    ' item query does not split by HSN.
                    dgvTax(22, dgvTax.Rows.Count - 1).Value = "ALL HSNCODES"
                    ' The scan starts at HSNCODE, whose header has no "-" and is skipped, and ends
                    ' before BillAmt.
                    For ColSum As Integer = 22 To dgvTax.Columns.Count - 2
                        ArrSplit = Split(dgvTax.Columns(ColSum).HeaderText, "-")

                        ' Headers without a dash are not rate columns and are ignored.
                        If UBound(ArrSplit) > 0 Then
                            TaxPer = Val(ArrSplit(1))

                            Word = ArrSplit(0)
                            UpWord = Word.ToUpper
                            ' Only CGST and SGST headers carry half rates, so they are doubled
                            ' back to the full rate; IGST, cess and Tax headers already show the
                            ' full rate.
                            Select Case UpWord
                                Case "CGSTTAXABLE", "CGSTTAX", "SGSTTAXABLE", "SGSTTAX"
                                    TaxPer *= 2
                                Case Else
                            End Select

                            ' A column is filled only when its parsed rate equals this item row's
                            ' rate. For TaxPer 12, "Tax-12" and "SGSTTax-6" match, while "Tax-18"
                            ' does not.
                            If TaxPer = Val(rsAddInfo("TaxPer")) Then

                                Select Case UpWord
                                    Case "TAXABLE"
                                        ' The zero-rate column shows the non-taxable amount; all
                                        ' other Taxable columns show the taxable amount.
                                        If TaxPer = 0 Then
                                            dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("InonTaxableAmount")), DCSApp.GBizAmt)
                                            dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("InonTaxableAmount")), DCSApp.GBizAmt)
                                        Else
                                            dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("ITaxableAmount")), DCSApp.GBizAmt)
                                            dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("ITaxableAmount")), DCSApp.GBizAmt)
                                        End If
                                    Case "TAX"
                                        dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("TaxAmount")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("TaxAmount")), DCSApp.GBizAmt)

                                    Case "CGSTTAX"
                                        ' The row cell is set only when the summed rate is above
                                        ' zero, but the total in row 0 is always increased by the
                                        ' amount.
                                        If Val(rsAddInfo("CGSTTaxPer")) > 0 Then dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("CGSTTaxAmt")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("CGSTTaxAmt")), DCSApp.GBizAmt)

                                    Case "SGSTTAX"
                                        If Val(rsAddInfo("SGSTTaxPer")) > 0 Then dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("SGSTTaxAmt")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("SGSTTaxAmt")), DCSApp.GBizAmt)

                                    Case "IGSTTAX"
                                        If Val(rsAddInfo("IGSTTaxPer")) > 0 Then dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("IGSTTaxAmt")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("IGSTTaxAmt")), DCSApp.GBizAmt)

                                    Case "FLOODCESS"
                                        If Val(rsAddInfo("IFloodCessPer")) > 0 Then dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("iFloodCessAmt")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("iFloodCessAmt")), DCSApp.GBizAmt)

                                    Case "CESS"
                                        If Val(rsAddInfo("IcessPercent")) > 0 Then dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("IcessAmt")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("IcessAmt")), DCSApp.GBizAmt)

                                    Case "QTYCESS"
                                        If Val(rsAddInfo("IQtyCompCessPer")) > 0 Then dgvTax(ColSum, dgvTax.Rows.Count - 1).Value = Format(Val(rsAddInfo("IQtyCompCessAmt")), DCSApp.GBizAmt)
                                        dgvTax(ColSum, 0).Value = Format(Val(dgvTax(ColSum, 0).Value) + Val(rsAddInfo("IQtyCompCessAmt")), DCSApp.GBizAmt)

                                End Select

                            End If
                        End If

                    Next

                    rsAddInfo.MoveNext()
                    ' Marks that a grid row has now been filled, so the next group reuses the row
                    ' added below instead of adding two.
                    blnBlank = True
                Loop

                ' Adds the row that the next group fills. After the last group it stays empty and
                ' sits above the totals row.
                dgvTax.Rows.Add()

                clsTax.MoveNext()
            Loop
            ' Two more rows: a spacer and the totals row at the bottom.
            dgvTax.Rows.Add()
            dgvTax.Rows.Add()
            ' Totals are copied from index 8 (InvDiscount) onward, so identifying columns stay
            ' blank on the totals row.
            For TotalsSum As Integer = 8 To dgvTax.Columns.Count - 1
                dgvTax(TotalsSum, dgvTax.Rows.Count - 1).Value = dgvTax(TotalsSum, 0).Value
            Next

            ' Styles the new totals row before row 0 is removed, while Count - 1 still points to
            ' it.
            StyleGridRow(dgvTax, dgvTax.Rows.Count - 1, 2)
            ' Removing the accumulator shifts every row up by one, leaving the totals only at the
            ' bottom.
            dgvTax.Rows.RemoveAt(0)
            ' InvID stays hidden and the InvNo range column is shown.
            dgvTax.Columns(0).Visible = False
            dgvTax.Columns(1).Visible = True
            frmProgress.Close()
            ' Reached only when no exception occurred, so other code can rely on it to tell a full
            ' grid from a partial one.
            mblnReportLoadingComplete = True
        Catch ex As Exception
            ' On error only the message is shown; the grid keeps whatever rows were added so far
            ' and the loading flag stays False.
            MsgBox(ex.Message)
        End Try
    End Function


#End Region
End Class
