' Builds a GST tax-split register in the dgvTax grid for sales, purchase or stock-journal
' vouchers. Each invoice gets one row with its summed header amounts, plus a block of columns for
' every distinct tax rate holding taxable value, tax, CGST, SGST, IGST and cess at that rate. The
' columns are built first from the distinct rates in the detail table. A header query then walks
' the invoices in the date range, and for each invoice a detail query grouped by rate fills the
' matching rate columns by parsing column header text. Row 0 acts as a running-totals accumulator
' throughout; its values are copied to a styled last row and then it is removed.
Imports System.Data.SqlClient
Imports System.Environment

Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MasterType picks the header and detail table pair without regard to case. Both queries alias
    ''' these tables as tblSales and tblSalesItem, so the same column names serve all three voucher
    ''' kinds. The voucher-type and cost-centre checklists and the dtpfrom/dtpto range filter both
    ''' queries.
    ''' </summary>
    Private Function FillTaxSplitNormalDetail(ByVal MasterType As String)

        ' Cleared here and set True only on the last line of the Try, so an exception part-way
        ' through leaves it False.
        mblnReportLoadingComplete = False
        Dim clsSql As New sqlControl
        Dim blnLoadedOnce As Boolean = False
        Dim strTranType As String, strTranDetail As String, strVchTypecond As String, strCostCenterIds As String

        Try

            MStrDisplayType = "FillTaxSplitNormalDetail"

            Select Case MasterType.ToUpper
                Case "SALES"
                    strTranType = "tblSales"
                    strTranDetail = "tblSalesItem"
                Case "PURCHASE"
                    strTranType = "tblPurchase"
                    strTranDetail = "tblPurchaseItem"
                Case "STOCKJOURNAL"
                    strTranType = "tblStockJournal"
                    strTranDetail = "tblStockJournalItem"
            End Select

            ' Fixed columns take indexes 0 to 22 (InvID 0, InvDiscount 8, OtherExpense 21, HSNCODE
            ' 22) and Taxable-0 is index 23. The k loop and the final totals copy rely on these
            ' positions, so inserting or reordering a column here shifts them.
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
            dgvTax.Columns.Add("HSNCODE", "HSNCODE")
            dgvTax.Columns("HSNCODE").Visible = False
            ' Holds the non-taxable amount of zero-rated lines; its header parses to rate 0, which
            ' the rate query below excludes, so it is added separately.
            dgvTax.Columns.Add("Taxable-" & 0, "Taxable-" & 0)

            ' Every distinct positive rate in the whole detail table gets columns, not only the
            ' rates used by the selected vouchers or dates, so unused rates appear as empty
            ' columns.
            clsSql.Open("SELECT Distinct TaxPer    FROM " & strTranDetail & " WHERE TaxPer>0 Order by TaxPer")
            ' i grows by 8 per rate and later sets the upper bound of the k loop at i + 18; with n
            ' rates that bound is 20 + 8n.
            Dim i As Integer = 2
            While Not clsSql.eof

                ' Each rate adds eight columns in a fixed order. Names carry the full rate, but
                ' the CGSTTax and SGSTTax headers carry half of it: rate 18 gives the name
                ' CGSTTax-18 and the header CGSTTax-9. The fill loop matches on header text and
                ' doubles that number back.
                dgvTax.Columns.Add("Taxable-" & clsSql.Item("taxPer"), "Taxable-" & clsSql.Item("taxPer"))

                dgvTax.Columns.Add("Tax-" & clsSql.Item("taxPer"), "Tax-" & clsSql.Item("taxPer"))
                dgvTax.Columns.Add("CGSTTax-" & clsSql.Item("taxPer"), "CGSTTax-" & clsSql.Item("taxPer") / 2)
                dgvTax.Columns.Add("SGSTTax-" & clsSql.Item("taxPer"), "SGSTTax-" & clsSql.Item("taxPer") / 2)
                dgvTax.Columns.Add("IGSTTax-" & clsSql.Item("taxPer"), "IGSTTax-" & clsSql.Item("taxPer"))

                dgvTax.Columns.Add("FloodCess-" & clsSql.Item("taxPer"), "FloodCess-" & clsSql.Item("taxPer"))
                dgvTax.Columns.Add("Cess-" & clsSql.Item("taxPer"), "Cess-" & clsSql.Item("taxPer"))
                dgvTax.Columns.Add("QtyCess-" & clsSql.Item("taxPer"), "QtyCess-" & clsSql.Item("taxPer"))

                i += 8

                clsSql.MoveNext()
            End While
            ' Added after all rate blocks, so BillAmt is always the last column.
            dgvTax.Columns.Add("BillAmt", "BillAmt")


            ' The checked IDs are kept in Tag and pasted verbatim into IN (...) lists in both
            ' queries, so they must form a comma-separated list of IDs. When the voucher list is
            ' hidden, its Tag keeps whatever value it already held.
            If LstVchtype.Visible Then LstVchtype.Tag = LstVchtype.GetCheckedItemdata()
            LstCostCentre.Tag = LstCostCentre.GetCheckedItemdata()

            ' With no voucher types selected the user is only warned; the report still runs across
            ' all voucher types.
            If LstVchtype.Tag <> "" Then
                strVchTypecond = " and vchtypeId in ( " & LstVchtype.Tag & ")"
            Else
                Call NotifyIcon("YOu are mixing Vouchers", "Please select Vouchertypes for correct Results", 5000)
            End If

            ' An empty cost-centre selection drops that filter entirely.
            If LstCostCentre.Tag <> "" Then strCostCenterIds = " and CCID in ( " & LstCostCentre.Tag & ")"

            ' Sums header amounts per invoice. The grouping also includes vchtypeID, CCID and
            ' Taxtype, so an invoice forms a single row only when those values are uniform.
            ' Cancelled and held vouchers are excluded. The date range sits in HAVING as inclusive
            ' dd/MMM/yyyy literals, and rows come back ordered by date.
            clsSql.Open("Select   INvID,Prefix,  InvNo ,  AutoNum, InvDate, GSTType, Party AS party, " & _
                        " PartyGSTIN, BillType, StateID, SUM(Discount) as Discount,SUM(CashDiscount) as CashDiscount," & _
                        "SUM(RoundOFF) as RoundOFF,SUM(GrossAmt) as GrossAmt,SUM(Taxable) AS Taxable, SUM(NonTaxable) AS NonTaxable, SUM(TaxAmt) AS TaxAmt, SUM(CGSTTotal) AS CGSTTotal, SUM(SGSTTotal) AS SGSTTotal, SUM(IGSTTotal) AS IGSTTotal, SUM(FloodCessTot)  as FloodCessTot, SUM(CessAmountTot) as CessAmountTot, SUM(QtyCompCessAmount) as QtyCompCessAmount, SUM(BillAmt) AS BillAmt,sum(OtherExpense) as OtherExpense FROM " & strTranType & " as tblSales WHERE (Cancelled = 0) And (blnHold = 0) " & strVchTypecond & strCostCenterIds & " GROUP BY INvID,Prefix,  InvNo ,  AutoNum, InvDate, GSTType, Party , " & _
                        " PartyGSTIN, BillType, StateID,vchtypeID,CCID, BillType,Taxtype ,Prefix" & _
                        " HAVING   invdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' Order by InvDate ")

            ' The maximum is the invoice count plus 100 and the bar advances one step per invoice,
            ' so it stays short of full when the form closes.
            frmProgress.Show()
            frmProgress.prg.Maximum = clsSql.RecordCount + 100
            frmProgress.prg.Value = 0
            ' Row 0 is the totals accumulator: each amount below is written to the invoice row and
            ' also added into row 0, which is removed once its values have been copied to the
            ' final row.
            dgvTax.Rows.Add()

            While Not clsSql.eof
                frmProgress.changeprgValue(frmProgress.prg.Value + 1)
                frmProgress.lblStatus.Text = "Loading... " & clsSql.Item("INvDate") & " " & clsSql.Item("INvNo")
                ' DoEvents lets the progress form repaint during a long load, but it also lets
                ' other UI events run mid-load.
                Application.DoEvents()


                ' These three header values are reused as filters in the detail query, so the
                ' detail lines match this header's GST type, state and bill type.
                Dim billtype As String = clsSql.Item("BillType")
                Dim gsttype As String = clsSql.Item("GstTYpe")
                Dim stateID As Integer = Val(clsSql.Item("stateID"))
                ' The first invoice needs a row of its own. Once any invoice has yielded a detail
                ' group, each later invoice reuses the blank row appended after the previous one.
                ' Trace: the first invoice adds and fills row 1 and then row 2 is appended; the
                ' second invoice fills row 2 and row 3 is appended.
                If blnLoadedOnce = False Then dgvTax.Rows.Add()
                dgvTax.Item("InvID", dgvTax.Rows.Count - 1).Value = clsSql.Item("InvID")
                dgvTax.Item("InvNo", dgvTax.Rows.Count - 1).Value = clsSql.Item("INvNo")
                dgvTax.Item("invDate", dgvTax.Rows.Count - 1).Value = clsSql.Item("INvDate")
                dgvTax.Item("GSTType", dgvTax.Rows.Count - 1).Value = clsSql.Item("GSTType")
                dgvTax.Item("Party", dgvTax.Rows.Count - 1).Value = clsSql.Item("Party")
                dgvTax.Item("CashDiscount", dgvTax.Rows.Count - 1).Value = clsSql.Item("CashDiscount")
                dgvTax.Item("OtherExpense", dgvTax.Rows.Count - 1).Value = clsSql.Item("OtherExpense")
                dgvTax.Item("PartyGSTIN", dgvTax.Rows.Count - 1).Value = clsSql.Item("PartyGSTIN")
                dgvTax.Item("BillType", dgvTax.Rows.Count - 1).Value = clsSql.Item("BillType")
                dgvTax.Item("StateID", dgvTax.Rows.Count - 1).Value = clsSql.Item("StateID")
                dgvTax.Item("OtherExpense", dgvTax.Rows.Count - 1).Value = clsSql.Item("OtherExpense")

                ' Val of an empty row-0 cell gives 0, so the first addition starts from zero.
                ' Format applies the application-wide amount format to every total.
                dgvTax.Item("OtherExpense", 0).Value = Format(Val(dgvTax.Item("OtherExpense", 0).Value) + Val(clsSql.Item("OtherExpense")), DCSApp.GBizAmt)

                dgvTax.Item("InvDiscount", dgvTax.Rows.Count - 1).Value = clsSql.Item("Discount")
                dgvTax.Item("InvDiscount", 0).Value = Format(Val(dgvTax.Item("InvDiscount", 0).Value) + Val(clsSql.Item("Discount")), DCSApp.GBizAmt)

                dgvTax.Item("CashDiscount", dgvTax.Rows.Count - 1).Value = clsSql.Item("CashDiscount")
                dgvTax.Item("CashDiscount", 0).Value = Format(Val(dgvTax.Item("CashDiscount", 0).Value) + Val(clsSql.Item("CashDiscount")), DCSApp.GBizAmt)

                dgvTax.Item("GrossAmount", dgvTax.Rows.Count - 1).Value = clsSql.Item("GrossAmt")
                dgvTax.Item("GrossAmount", 0).Value = Format(Val(dgvTax.Item("GrossAmount", 0).Value) + Val(clsSql.Item("GrossAmt")), DCSApp.GBizAmt)

                dgvTax.Item("RoundOff", dgvTax.Rows.Count - 1).Value = clsSql.Item("RoundOFF")
                dgvTax.Item("RoundOff", 0).Value = Format(Val(dgvTax.Item("RoundOff", 0).Value) + Val(clsSql.Item("RoundOFF")), DCSApp.GBizAmt)

                dgvTax.Item("Taxable", dgvTax.Rows.Count - 1).Value = clsSql.Item("Taxable")
                dgvTax.Item("Taxable", 0).Value = Format(Val(dgvTax.Item("Taxable", 0).Value) + Val(clsSql.Item("Taxable")), DCSApp.GBizAmt)

                dgvTax.Item("NonTaxable", dgvTax.Rows.Count - 1).Value = clsSql.Item("NonTaxable")
                dgvTax.Item("NonTaxable", 0).Value = Format(Val(dgvTax.Item("NonTaxable", 0).Value) + Val(clsSql.Item("NonTaxable")), DCSApp.GBizAmt)

                dgvTax.Item("TaxAmt", dgvTax.Rows.Count - 1).Value = clsSql.Item("TaxAmt")
                dgvTax.Item("TaxAmt", 0).Value = Format(Val(dgvTax.Item("TaxAmt", 0).Value) + Val(clsSql.Item("TaxAmt")), DCSApp.GBizAmt)

                dgvTax.Item("CGSTTotal", dgvTax.Rows.Count - 1).Value = clsSql.Item("CGSTTotal")
                dgvTax.Item("CGSTTotal", 0).Value = Format(Val(dgvTax.Item("CGSTTotal", 0).Value) + Val(clsSql.Item("CGSTTotal")), DCSApp.GBizAmt)

                dgvTax.Item("SGSTTotal", dgvTax.Rows.Count - 1).Value = clsSql.Item("SGSTTotal")
                dgvTax.Item("SGSTTotal", 0).Value = Format(Val(dgvTax.Item("SGSTTotal", 0).Value) + Val(clsSql.Item("SGSTTotal")), DCSApp.GBizAmt)

                dgvTax.Item("IGSTTotal", dgvTax.Rows.Count - 1).Value = clsSql.Item("IGSTTotal")
                dgvTax.Item("IGSTTotal", 0).Value = Format(Val(dgvTax.Item("IGSTTotal", 0).Value) + Val(clsSql.Item("IGSTTotal")), DCSApp.GBizAmt)

                ' The three cess columns are formatted on the invoice row too, whereas the columns
                ' above store the raw database values.
                dgvTax.Item("FloodCessTot", dgvTax.Rows.Count - 1).Value = Format(Val(clsSql.Item("FloodCessTot")), DCSApp.GBizAmt)
                dgvTax.Item("FloodCessTot", 0).Value = Format(Val(dgvTax.Item("FloodCessTot", 0).Value) + Val(clsSql.Item("FloodCessTot")), DCSApp.GBizAmt)

                dgvTax.Item("CessTotal", dgvTax.Rows.Count - 1).Value = Format(Val(clsSql.Item("CessAmountTot")), DCSApp.GBizAmt)
                dgvTax.Item("CessTotal", 0).Value = Format(Val(dgvTax.Item("CessTotal", 0).Value) + Val(clsSql.Item("CessAmountTot")), DCSApp.GBizAmt)

                dgvTax.Item("QtyCessTotal", dgvTax.Rows.Count - 1).Value = Format(Val(clsSql.Item("QtyCompCessAmount")), DCSApp.GBizAmt)
                dgvTax.Item("QtyCessTotal", 0).Value = Format(Val(dgvTax.Item("QtyCessTotal", 0).Value) + Val(clsSql.Item("QtyCompCessAmount")), DCSApp.GBizAmt)

                dgvTax.Item("BillAmt", dgvTax.Rows.Count - 1).Value = clsSql.Item("BillAmt")
                dgvTax.Item("BillAmt", 0).Value = Format(Val(dgvTax.Item("BillAmt", 0).Value) + Val(clsSql.Item("BillAmt")), DCSApp.GBizAmt)


                '----------For Particular Invoice--------------------------
                Dim wstyle As New WindowStyles
                ' r1 is the current invoice row. Reading back from it lets several detail groups
                ' with the same TaxPer add into one cell.
                Dim r1 As Integer = dgvTax.Rows.Count - 1

                Dim clsSqlSales As New sqlControl


                Dim n1 As Double = 0

                ' Fetches this invoice's lines summed per combination of tax, CGST, SGST, IGST and
                ' cess rates, also split by CCID and VchtypeID. The inner joins through
                ' tblItemMaster and tblHSNCode drop lines whose item has no HSN record. Quotes in
                ' the GST and bill types are doubled for the SQL literals.
                clsSqlSales.Open("SELECT  TOP (100) PERCENT " & _
                                    " tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, " & _
                                 "tblSalesItem.SGSTTaxPer, SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt, " & _
                                 "SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, IcessPercent, sum(IcessAmt) as IcessAmt, IQtyCompCessPer, sum(IQtyCompCessAmt) as IQtyCompCessAmt, IFloodCessPer, sum(iFloodCessAmt) as iFloodCessAmt, " & _
                                 "SUM(tblSalesItem.InonTaxableAmount) AS InonTaxableAmount  FROM  " & strTranDetail & "  AS tblSalesItem " & _
                                    "INNER JOIN tblHSNCode" & _
                                    " INNER JOIN tblItemMaster ON tblHSNCode.HSNID = tblItemMaster.HSNID" & _
                                    " ON tblSalesItem.ItemId = tblItemMaster.ItemID" & _
                                    " INNER JOIN  " & strTranType & " as tblSales" & _
                                    " ON tblSalesItem.InvID = tblSales.InvId " & _
                                    " WHERE (Cancelled = 0) And (blnHold = 0) and tblSalesItem.INvID=" & Val(clsSql.Item("invid")) & " and GSttype='" & Replace(gsttype, "'", "''") & "' and " & _
                                    "StateID=" & stateID & " and BillTYpe='" & Replace(billtype, "'", "''") & "' and (tblSales.invdate= '" & Format(CDate(clsSql.Item("InvDate")), "dd/MMM/yyyy") & "') " & strVchTypecond & strCostCenterIds & " GROUP BY  CCID,VchtypeID,tblSalesItem.TaxPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer, tblSalesItem.IGSTTaxPer, " & _
                                  "IcessPercent, IQtyCompCessPer, IFloodCessPer  ORDER BY tblSalesItem.TaxPer")


                While Not clsSqlSales.eof
                    ' Scans column indexes 21 to i + 18 and acts only on headers of the form
                    ' Name-rate; OtherExpense and HSNCODE have no dash and are skipped. With two
                    ' rates, i is 18, so k runs from 21 to 36.
                    For k = 21 To i + 18

                        Dim str1 As String() = Split(dgvTax.Columns(k).HeaderText, "-")
                        If UBound(str1) > 0 Then
                            ' Val reads the number after the dash; for CGSTTax-2.5 that is 2.5,
                            ' which is doubled below to 5 before comparing with TaxPer.
                            n1 = Val(str1(1))

                            Select Case str1(0).ToUpper
                                Case "CGSTTAXABLE", "CGSTTAX", "SGSTTAXABLE", "SGSTTAX"
                                    n1 = n1 * 2
                            End Select

                            ' Only columns whose rate equals this group's TaxPer are touched, so a
                            ' group at 12 fills only the 12 block, and a group at 0 fills only
                            ' Taxable-0.
                            If n1 = Val(clsSqlSales.Item("TaxPer")) Then


                                Select Case str1(0).ToUpper
                                    Case "TAXABLE"
                                        ' The zero-rate column is overwritten with the non-taxable
                                        ' sum, while every other case accumulates onto the value
                                        ' already in row r1.
                                        If n1 = 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(clsSqlSales.Item("InonTaxableAmount")), DCSApp.GBizAmt)
                                            dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("InonTaxableAmount")), DCSApp.GBizAmt)
                                        Else
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("ITaxableAmount")), DCSApp.GBizAmt)
                                            dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("ITaxableAmount")), DCSApp.GBizAmt)
                                        End If

                                    Case "TAX"
                                        dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("TaxAmount")), DCSApp.GBizAmt)
                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("TaxAmount")), DCSApp.GBizAmt)

                                    Case "CGSTTAX"
                                        ' The invoice cell takes CGST only when this group's CGST
                                        ' rate is positive, while row 0 always adds the CGST
                                        ' amount; the IGST and cess cases below follow the same
                                        ' split.
                                        If Val(clsSqlSales.Item("CGSTTaxPer")) > 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("CGSTTaxAmt")), DCSApp.GBizAmt)
                                        End If

                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("CGSTTaxAmt")), DCSApp.GBizAmt)

                                    Case "SGSTTAX"
                                        If Val(clsSqlSales.Item("SGSTTaxPer")) > 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("SGSTTaxAmt")), DCSApp.GBizAmt)
                                        End If
                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("SGSTTaxAmt")), DCSApp.GBizAmt)

                                    Case "IGSTTAX"
                                        If Val(clsSqlSales.Item("IGSTTaxPer")) > 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("IGSTTaxAmt")), DCSApp.GBizAmt)
                                        End If
                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("IGSTTaxAmt")), DCSApp.GBizAmt)

                                    Case "FLOODCESS"
                                        If Val(clsSqlSales.Item("IFloodCessPer")) > 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("iFloodCessAmt")), DCSApp.GBizAmt)
                                        End If
                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("iFloodCessAmt")), DCSApp.GBizAmt)

                                    Case "QTYCESS"
                                        If Val(clsSqlSales.Item("IQtyCompCessPer")) > 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("IQtyCompCessAmt")), DCSApp.GBizAmt)
                                        End If
                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("IQtyCompCessAmt")), DCSApp.GBizAmt)

                                    Case "CESS"
                                        If Val(clsSqlSales.Item("IcessPercent")) > 0 Then
                                            dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = Format(Val(dgvTax.Item(k, r1).Value) + Val(clsSqlSales.Item("IcessAmt")), DCSApp.GBizAmt)
                                        End If
                                        dgvTax.Item(k, 0).Value = Format(Val(dgvTax.Item(k, 0).Value) + Val(clsSqlSales.Item("IcessAmt")), DCSApp.GBizAmt)
                                End Select
                            End If
                        End If
                    Next

                    clsSqlSales.MoveNext()
                    ' Marks that at least one detail group has been read, which makes later
                    ' invoices reuse the trailing blank row instead of adding one.
                    blnLoadedOnce = True
                End While
                ' Appends the row the next invoice will fill, which leaves one empty row after the
                ' last invoice.
                dgvTax.Rows.Add()
                clsSql.MoveNext()
            End While
            ' Adds two more rows: a spacer and the totals row at the bottom.
            dgvTax.Rows.Add()
            dgvTax.Rows.Add()

            ' Copies the accumulated totals from row 0 into the last row, starting at InvDiscount
            ' (column 8), so the text columns such as Party and PartyGSTIN stay blank there.
            For k = 8 To dgvTax.Columns.Count - 1
                dgvTax.Item(k, dgvTax.Rows.Count - 1).Value = dgvTax.Item(k, 0).Value
            Next
            StyleGridRow(dgvTax, dgvTax.Rows.Count - 1, 2)
            ' Row 0 is removed only after the copy, since the copy reads from it; every later row
            ' then shifts up by one.
            dgvTax.Rows.RemoveAt(0)
            dgvTax.Columns(0).Visible = False
            dgvTax.Columns(1).Visible = True
            frmProgress.Close()
            mblnReportLoadingComplete = True

        Catch ex As Exception
            ' On any error only the message is shown; the progress form stays open and
            ' mblnReportLoadingComplete remains False.
            MsgBox(ex.Message)
        End Try

    End Function


End Class
