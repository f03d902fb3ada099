' Partial class of the transaction form that copies one or more saved source vouchers (purchase,
' order, purchase request, quotation or stock journal notes) into the form for conversion.
' ProcessConversion validates the id list with NumericIdList, fills the header controls and the
' summary grid from the earliest source invoice, then reads the item lines and passes each kept
' line to FillItemsForOrder. FillItemsForOrder appends one DGVItem row per call and, for some
' target voucher types, looks up a stock cost rate. Totals are recomputed only after all rows are
' in place.
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "Methods For Process Conversions"

    Private Sub ProcessConversion(ByVal SourceVchTYpe As String, ByVal InvIDs As String)
        ' An empty or whitespace-only id list returns at once and leaves the form untouched.
        If InvIDs.Trim = "" Then Exit Sub
        Try

            Dim sql As New sqlControl
            ' Every id is parsed as a number before it is joined into the IN clauses below. A bad
            ' id throws, and the Catch reports it without filling anything.
            Dim idList As String = NumericIdList(InvIDs)


            Dim mainTable As String = ""
            Dim ItemTable As String = ""

            ' ORDER and PURCHASEREQUEST share the order tables, and QUOTATION reads the sales
            ' tables.
            Select Case SourceVchTYpe
                Case "PURCHASE"
                    mainTable = "tblPurchase" : ItemTable = "tblPurchaseItem"
                Case "ORDER", "PURCHASEREQUEST"
                    mainTable = "tblOrder" : ItemTable = "tblOrderItem"
                Case "QUOTATION"
                    mainTable = "tblSales" : ItemTable = "tblSalesItem"


                Case "NOTES"
                    mainTable = "tblStockJournal" : ItemTable = "tblStockJournalItem"

                    ' Stock journal notes lock the item grid. It is locked again after filling,
                    ' because the grid is rebuilt in between.
                    DGVItem.Enabled = False

            End Select

            ' When several ids are given, only the first invoice by date and then number supplies
            ' the header. For example, with ids 12,7 where 7 is dated earlier, the header comes
            ' from 7.
            sql.Open("SELECT top 1   BlnHold,    ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.LedgerId, S.Party, S.PartyAddress, S.PartyGSTIN, S.StateID, S.BillType, S.partyCode, S.MobileNo, S.Email, S.Prefix, S.PriceListID,s.destCCID , S.CCID, S.AgentID,   S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.ItemDiscountTotal, S.TaxAmt, S.Taxable, S.NonTaxable, S.CGSTTotal, S.SGSTTotal, S.RefNo, S.EffectiveDate, S.IGSTTotal,S.NetAmount, S.OtherExpense, S.UserNarration, S.DiscPer, S.Discount, S.CashDiscount, S.RoundOff, dbo.tblLedger.LName, dbo.tblLedger.LAliasName FROM   " & mainTable & " AS S LEFT OUTER JOIN  dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID                 WHERE(S.InvId in( " & idList & ")) Order by InvDate,InvNo ")
            If Not sql.eof Then
                ' Party code, name, mobile and email are copied only when the source has a ledger.
                ' Otherwise those boxes keep their current text, while the address and the fields
                ' below are still overwritten.
                If sql("LedgerID") > 0 Then
                    txtpartyName.Tag = sql("LedgerID")

                    txtpartySearch.Text = sql("PartyCode")
                    txtpartySearch.Tag = sql("PartyCode")
                    txtMobileNo.Text = sql("MobileNo")
                    txtEmail.Text = sql("email")
                    txtpartyName.Text = sql("Party")
                End If

                txtpartyAddress.Text = sql("PartyAddress")
                txtGSTNo.Text = sql("PARTYGSTIN")
                cmbStateCode.SelectItem(Val(sql("StateID")))
                cmbBillType.Text = sql("BillType")
                cmbPriceList.SelectItem(Val(sql("PriceListID")))
                cmbCostCentre.SelectItem(Val(sql("CCID")))
                ' The destination cost centre is left as it is when the source has none.
                If IsDBNull(sql("destCCID")) = False Then cboDestCostCentre.SelectItem(Val(sql("destCCID")))
                cmbagent.SelectItem(Val(sql("AGENTID")))

                cmbMOP.Text = sql("MOP")
                cmbTaxMode.SelectItem(sql("taxmodeID").ToString)
                cmbStaff.SelectItem(sql("SalesmanID").ToString)
                ' The reference joins the source number and date. For example, invoice 125 gives
                ' "125/" followed by the date text.
                txtRefNo.Text = sql("invno") & "/" & sql("invDate")
                ' The converted document starts without the source's e-invoice reference.
                txtEInvoiceIRN.Text = ""

                ' Summary grid positions receive the source totals, and a null total is shown as
                ' 0.00.
                dgv.SetValue(4, IIf(IsDBNull(sql("GrossAmt")), "0.00", sql("GrossAmt")))
                dgv.SetValue(9, IIf(IsDBNull(sql("ItemDiscountTotal")), "0.00", sql("ItemDiscountTotal")))
                dgv.SetValue(10, IIf(IsDBNull(sql("Taxable")), "0.00", sql("Taxable")))
                dgv.SetValue(11, IIf(IsDBNull(sql("NonTaxable")), "0.00", sql("NonTaxable")))
                dgv.SetValue(13, IIf(IsDBNull(sql("CGSTTotal")), "0.00", sql("CGSTTotal")))
                dgv.SetValue(14, IIf(IsDBNull(sql("SGSTTotal")), "0.00", sql("SGSTTotal")))
                dgv.SetValue(15, IIf(IsDBNull(sql("IGSTTotal")), "0.00", sql("IGSTTotal")))
                dgv.SetValue(20, IIf(IsDBNull(sql("NetAmount")), "0.00", sql("NetAmount")))

                txtOtherExpense.Text = sql("OtherExpense")
                txtNarration.Text = sql("UserNarration")
                txtDiscper.Text = sql("DiscPer")
                txtDiscAmount.Text = sql("Discount")
                txtCashDiscount.Text = sql("CashDiscount")
                txtRoundOff.Text = sql("RoundOFF")
                ' The balance starts at the source net amount until CALCTOTAL recomputes it.
                lblBalance.Text = sql("NetAmount")
                txtCashDiscount.Text = sql("CashDiscount")


            End If
            sql = Nothing

            sql = New sqlControl
            Dim sql1 As New sqlControl
            Dim blnGetItemRate As Boolean = True

            ' Lines are grouped per invoice and per identical line attributes, so duplicate lines
            ' within one invoice merge into one row with summed Qty, BalQty, Free and flood cess.
            ' Rows come out in item code order.
            sql.Open("SELECT        TOP (100) PERCENT s.invid, sum(S.ifloodCessPer) as ifloodCessPer,sum(S.iFloodCessAmt) as iFloodCessAmt, i.ItemName, i.ItemCode, s.BatchUnique, s.Expiry, s.BaseCRate, s.ItemStockID, s.ItemDiscount, s.UnitId, s.Unit, s.SerialNos, SUM(s.balQty) AS BAlQty, SUM(s.Qty) AS Qty, SUM(s.Free) AS Free, s.Rate, s.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, s.CRate, s.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt  FROM  " & ItemTable & "  AS s INNER JOIN dbo.tblItemMaster AS i ON s.ItemId = i.ItemID WHERE        (s.InvID in(" & idList & ") ) GROUP BY s.invid, i.ItemName, i.ItemCode, s.BatchUnique, s.Expiry, s.BaseCRate, s.ItemStockID, s.ItemDiscount, s.UnitId, s.Unit, s.SerialNos, s.Rate, s.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, s.CRate, s.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt ORDER BY i.ItemCode")

            With DGVItem
                ' Existing grid rows are discarded, so a conversion replaces whatever was entered.
                DGVItem.Rows.Clear()
                While Not sql.eof
                    blnGetItemRate = True
                    ' For ORDER, only lines with an outstanding balance are copied. For example, a
                    ' balQty of 0 is skipped and 2.5 is kept. Other source types copy every line.
                    If SourceVchTYpe = "ORDER" Then
                        If Val(sql("balQty")) > 0 Then
                            blnGetItemRate = True
                        Else
                            blnGetItemRate = False
                        End If

                    End If

                    If blnGetItemRate = True Then



                        ' A line with no stock id is re-read for its invoice, joined to an active
                        ' base-unit stock row whose piece quantity covers the balance. The row is
                        ' filled from the first result, so batch, expiry, MRP and costs come from
                        ' stock, while rate, discount and tax come from the source line.
                        If sql("ItemStockID") = 0 Then
                            sql1 = Nothing
                            sql1 = New sqlControl
                            sql1.Open("SELECT        TOP (100) PERCENT s.invid, sum(S.ifloodCessPer) as ifloodCessPer,sum(S.iFloodCessAmt) as iFloodCessAmt, i.ItemName, i.ItemCode, st.BatchUnique, st.ExpiryDate as Expiry, st.CRate as BaseCRate, st.CRateTaxInclusive as BaseCRateTaxInclusive, st.ItemStockID, s.ItemDiscount, st.UnitId, st.Unit1 as Unit, s.SerialNos, SUM(s.balQty) AS BAlQty, SUM(s.Qty) AS Qty, SUM(s.Free) AS Free, s.Rate, st.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, st.CRate, st.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt  FROM  " & ItemTable & "  AS s INNER JOIN dbo.tblItemMaster AS i ON s.ItemId = i.ItemID  inner join tblItemStock st on i.itemid=st.itemid AND ST.UNITID=0 AND ST.PIECEQTY>=S.BALQTY and ISNULL(st.activeSTATUS,1)=1    WHERE        (s.InvID in(" & sql("InvID") & ") ) GROUP BY s.invid, i.ItemName, i.ItemCode, st.BatchUnique, st.ExpiryDate , st.CRate , st.ItemStockID, s.ItemDiscount, st.UnitId, st.Unit1 , s.SerialNos, s.Rate, st.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, st.CRate, st.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt  ORDER BY i.ItemCode")
                            ' If no stock row qualifies, this source line adds nothing to the
                            ' grid.
                            If Not sql1.eof Then
                                FillItemsForOrder(SourceVchTYpe, sql1)
                            End If
                        Else
                            If Not sql.eof Then
                                FillItemsForOrder(SourceVchTYpe, sql)
                            End If

                        End If

                    End If
                    sql.MoveNext()
                End While
                ' A blank row is left at the end for further entry.
                .Rows.Add()
            End With


            Select Case mytrans.MParentVchTypeID
                Case 1, 3, 18 : mainTable = "tblSales" : ItemTable = "tblSalesItem"
                Case 2, 4 : mainTable = "tblPurchase" : ItemTable = "tblPurchaseItem"
                Case 5, 6, 16, 17, 1005 : mainTable = "tblStockJournal" : ItemTable = "tblStockJournalItem"
                Case 14, 15, 90 : mainTable = "tblOrder" : ItemTable = "tblOrderItem"
                Case 7
                Case 8
                Case 9
                Case 10
                Case 11
                Case 12
                Case 13

            End Select
            ' Totals are recalculated from the rebuilt grid, replacing the header amounts set
            ' above.
            CALCTOTAL(False)

            If SourceVchTYpe = "NOTES" Then DGVItem.Enabled = False

        Catch ex As Exception
            ' Any failure, including an invalid id, is only shown in a message box. Controls
            ' filled before the error keep their new values.
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Splits on commas, skips blank parts and rebuilds the list from parsed Long values. For
    ''' example, " 12, 007 ,,3" becomes "12,7,3", and "12,a" throws ArgumentException.
    ''' </summary>
    Private Function NumericIdList(ByVal ids As String) As String
        Dim parts As New System.Collections.Generic.List(Of String)
        For Each part As String In ids.Split(","c)
            If part.Trim = "" Then Continue For
            Dim id As Long
            If Not Long.TryParse(part.Trim, id) Then Throw New ArgumentException("Invalid invoice id list.")
            parts.Add(id.ToString)
        Next
        Return String.Join(",", parts)
    End Function

    ''' <summary>
    ''' Appends one DGVItem row from the current row of rs. Each cell is addressed with RowCount -
    ''' 1, which is the row just added, and column 0 gets that index.
    ''' </summary>
    Private Sub FillItemsForOrder(ByVal SourceVchTYpe As String, ByVal rs As sqlControl)
        With DGVItem
            .Rows.Add()
            .Item(0, .RowCount - 1).Value = .RowCount - 1

            .Item(1, .RowCount - 1).Value = rs("ItemCode")
            ' The stock id is kept in the tags of both the code and the name columns.
            .Item(cItemID, .RowCount - 1).Tag = 0
            .Item(1, .RowCount - 1).Tag = rs("ItemStockID")

            .Item(2, .RowCount - 1).Value = rs("ItemName")
            .Item(2, .RowCount - 1).Tag = rs("ItemStockID")

            .Item(3, .RowCount - 1).Tag = rs("BatchUnique")
            .Item(3, .RowCount - 1).Value = rs("BatchUnique")


            .Item(4, .RowCount - 1).Value = rs("Expiry")
            .Item(5, .RowCount - 1).Tag = rs("UnitId")
            .Item(5, .RowCount - 1).Value = rs("Unit")

            .Item(6, .RowCount - 1).Value = rs("SerialNos")
            ' Quantity is stored in both the value and the tag. For ORDER both are replaced by the
            ' balance, so an order line with Qty 10 and balQty 4 shows 4.
            .Item(7, .RowCount - 1).Value = FormatAmt(Val(rs("Qty")), DCSApp.Gdecimal)
            .Item(7, .RowCount - 1).Tag = FormatAmt(Val(rs("Qty")), DCSApp.Gdecimal)
            If SourceVchTYpe = "ORDER" Then
                .Item(7, .RowCount - 1).Value = FormatAmt(Val(rs("balQty")), DCSApp.Gdecimal)
                .Item(7, .RowCount - 1).Tag = FormatAmt(Val(rs("balQty")), DCSApp.Gdecimal)

            End If

            .Item(8, .RowCount - 1).Value = FormatAmt(Val(rs("Free")), DCSApp.Gdecimal)

            .Item(9, .RowCount - 1).Value = FormatAmt(Val(rs("Rate")), DCSApp.Gdecimal)

            .Item(12, .RowCount - 1).Value = FormatAmt(Val(rs("MRP")), DCSApp.Gdecimal)
            .Item(cStockMRP, .RowCount - 1).Value = FormatAmt(Val(rs("MRP")), DCSApp.Gdecimal)


            .Item(13, .RowCount - 1).Value = FormatAmt(Val(rs("iRateDiscount")), DCSApp.Gdecimal)
            .Item(15, .RowCount - 1).Value = FormatAmt(Val(rs("ItemDiscountPer")), DCSApp.Gdecimal)
            .Item(16, .RowCount - 1).Value = FormatAmt(Val(rs("ItemDiscount")), DCSApp.Gdecimal)
            .Item(17, .RowCount - 1).Value = FormatAmt(Val(rs("Discount")), DCSApp.Gdecimal)

            .Item(18, .RowCount - 1).Value = FormatAmt(Val(rs("ITaxableAmount")), DCSApp.Gdecimal)
            .Item(19, .RowCount - 1).Value = FormatAmt(Val(rs("TaxPer")), DCSApp.Gdecimal)
            .Item(20, .RowCount - 1).Value = FormatAmt(Val(rs("TaxAmount")), DCSApp.Gdecimal)


            ' The tax columns hold amounts in their values and the matching percentages in their
            ' tags.
            .Item(cCGST, .RowCount - 1).Value = FormatAmt(Val(rs("CGSTTaxAmt")), DCSApp.Gdecimal)
            .Item(22, .RowCount - 1).Value = FormatAmt(Val(rs("SGSTTaxAmt")), DCSApp.Gdecimal)
            .Item(21, .RowCount - 1).Value = FormatAmt(Val(rs("IGSTTaxAmt")), DCSApp.Gdecimal)


            .Item(cCGST, .RowCount - 1).Tag = FormatAmt(Val(rs("CGSTTaxPer")), DCSApp.Gdecimal)
            .Item(22, .RowCount - 1).Tag = FormatAmt(Val(rs("SGSTTaxPer")), DCSApp.Gdecimal)
            .Item(21, .RowCount - 1).Tag = FormatAmt(Val(rs("IGSTTaxper")), DCSApp.Gdecimal)

            ' Flood cess values are copied raw, without FormatAmt.
            .Item(cFloodCessAmt, .RowCount - 1).Value = rs("iFloodCessAmt")
            .Item(cFloodCessPer, .RowCount - 1).Value = rs("iFloodCessPer")

            .Item(cNetAmount, .RowCount - 1).Value = FormatAmt(Val(rs("INetAmount")), DCSApp.Gdecimal)
            .Item(25, .RowCount - 1).Value = rs("ItemID")
            .Item(cRateinclusive, .RowCount - 1).Value = rs("RateInclusive")

            .Item(cPrate, .RowCount - 1).Value = rs("Prate")
            '****************cess****************
            .Item(cCCessPer, .RowCount - 1).Value = (rs("IcessPercent"))
            ' For cess, the percentage goes in the value and the amount in the tag. The qty-based
            ' cess below follows the same pattern.
            .Item(cCCessPer, .RowCount - 1).Tag = rs("IcessAmt")

            '***********qty cess...................
            .Item(cCCompCessQty, .RowCount - 1).Value = rs("IQtyCompCessPer")
            .Item(cCCompCessQty, .RowCount - 1).Tag = rs("IQtyCompCessAmt")

            '***************end cess

            .Item(CSrate2, .RowCount - 1).Value = 0
            ' Secondary rates always start at 0 for converted lines.
            .Item(CSrate3, .RowCount - 1).Value = 0

            Dim StockRate As Double
            Dim StockRatetaxlinclusive As Double
            Dim STrate As String = "0"
            Dim STrateTaxlinclusive As String = "0"

            ' Only parent voucher types 1 and 3 look up a stock cost. For every other type, the
            ' cost columns get "0".
            Select Case mytrans.MParentVchTypeID

                Case 1, 3
                    Dim sqlr As New sqlControl
                    ' Takes the latest positive weighted-average rate dated on or before the
                    ' voucher date for the grid row's batch. The batch is matched against the
                    ' base-unit stock row's main, unit 2 or unit 3 batch, with quotes doubled. The
                    ' item id is read from the cItemID cell value.
                    sqlr.Open("select WACrate,WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' and batchunique =(select m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" & .Item(3, .RowCount - 1).Value.Replace("'", "''") & "' or m.Unit2Batchunique ='" & .Item(3, .RowCount - 1).Value.Replace("'", "''") & "' or m.Unit3BatchUnique = '" & .Item(3, .RowCount - 1).Value.Replace("'", "''") & "' )  and Itemid = " & Val(DGVItem.Item(cItemID, .RowCount - 1).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")
                    ' No matching history means a cost of 0, both exclusive and inclusive of tax.
                    If Not sqlr.eof Then
                        StockRate = sqlr("WACrate")
                        StockRatetaxlinclusive = sqlr("WACrateTaxInclusive")
                    Else
                        StockRate = 0
                        StockRatetaxlinclusive = 0
                    End If
                    STrate = StockRate.ToString
                    STrateTaxlinclusive = StockRatetaxlinclusive.ToString
            End Select

            ' Columns 10 and 11 receive the cost rates as unformatted text.
            .Item(10, .RowCount - 1).Value = STrate
            .Item(11, .RowCount - 1).Value = STrateTaxlinclusive


        End With
    End Sub


#End Region

End Class
