' Copies one or more existing vouchers into the entry form of this partial form class, and handles
' the small buttons of the hold, search and print settings panels. btnOKHold_Click reads the rows
' ticked in the Processed column of DGVBillSearch and joins their IDs into lblSelectedVChIDS. It
' then uses the checked toggle button to pick a source type and passes both to ProcessConversion.
' ProcessConversion fills the header controls from one source voucher, rebuilds DGVItem from the
' grouped item lines of all selected vouchers, and then calls CALCTOTAL. The hold and cancelled
' views skip conversion and open the chosen voucher through LoadWindow.
Imports InventoryBiz.DataManager
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the source vouchers listed in InvIDs into the current form. SourceVchTYpe chooses the
    ''' header and item tables. Any value not listed in the Select Case leaves both table names
    ''' empty, so the queries below fail and the outer Catch shows the error.
    ''' </summary>
    Private Sub ProcessConversion(ByVal SourceVchTYpe As String, ByVal InvIDs As String)
        Try
            ' A blank ID list leaves the form untouched. A Nothing list throws here, and the first
            ' Catch only shows the message, so execution continues into the second Try.
            If InvIDs.Trim = "" Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ''Load Purchase Item to display

        Try
            Dim mySQL As New sqlControl
            Dim myTable As String = "", myItemTable As String = ""

            Select Case SourceVchTYpe
                ' Converted notes are locked read-only. The same lock is applied again after
                ' CALCTOTAL at the end of the method.
                Case "NOTES"
                    myTable = "tblStockJournal"
                    myItemTable = "tblStockJournalItem"
                    DGVItem.Enabled = False
                Case "PURCHASE"
                    myTable = "tblPurchase"
                    myItemTable = "tblPurchaseItem"
                ' Purchase requests are kept in the order tables, so they read the same tables as
                ' orders.
                Case "ORDER", "PURCHASEREQUEST"
                    myTable = "tblOrder"
                    myItemTable = "tblOrderItem"
                Case "QUOTATION"
                    myTable = "tblSales"
                    myItemTable = "tblSalesItem"
            End Select

            ' Each comma-separated part goes through Val and back to a string, so only numbers
            ' reach the SQL text. For example, "12, 15,x" becomes "12,15,0".
            Dim safeInvIDs As String = String.Join(",", InvIDs.Split(","c).Select(Function(idPart) CStr(Val(idPart))))

            ' TOP 1 with ORDER BY InvDate, InvNo takes the header from the earliest of the
            ' selected vouchers. Header values from the other vouchers are not loaded.
            mySQL.Open("SELECT top 1   BlnHold,    ISNULL(S.Cancelled, 0) AS Cancelled,S.STOCKEFFECTIVEDATE, S.AutoNum, S.InvId, S.LedgerId, S.Party, S.PartyAddress, S.PartyGSTIN, S.StateID, S.BillType, S.partyCode, S.MobileNo, S.Email, S.Prefix, S.PriceListID,s.destCCID , S.CCID, S.AgentID,   S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.ItemDiscountTotal, S.TaxAmt, S.Taxable, S.NonTaxable, S.CGSTTotal, S.SGSTTotal, S.RefNo, S.EffectiveDate, S.IGSTTotal,S.NetAmount, S.OtherExpense, S.UserNarration, S.DiscPer, S.Discount, S.CashDiscount, S.RoundOff, " & _
            "dbo.tblLedger.LName, dbo.tblLedger.LAliasName FROM   " & myTable & " AS S LEFT OUTER JOIN  dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID " & _
            "                WHERE(S.InvId in( " & safeInvIDs & ")) Order by InvDate,InvNo ")

            If Not mySQL.eof Then
                ' Party fields are copied only when the voucher has a ledger. Otherwise the party
                ' and mobile boxes keep whatever they held before.
                If mySQL("LedgerID") > 0 Then
                    txtMobileNo.Tag = mySQL("LedgerID")
                    txtpartySearch.Text = mySQL("PartyCode")
                    txtpartySearch.Tag = mySQL("PartyCode")
                    txtMobileNo.Text = mySQL("MobileNo")
                End If
                dtpVchDate.Value = mySQL("InvDate")
                DtpAccountsEffectiveDate.Value = mySQL("EffectiveDate")
                dtpStockEffectiveDate.Value = mySQL("StockEffectiveDate")
                chkInTransit.CheckState = CheckState.Unchecked

                txtGSTNo.Text = mySQL("PARTYGSTIN")
                cmbStateCode.SelectItem(Val(mySQL("StateID")))
                cmbBillType.Text = mySQL("BillType")

                cmbCostCentre.SelectItem(Val(mySQL("CCID")))

                cmbMOP.Text = mySQL("MOP")
                cmbTaxMode.SelectItem(mySQL("taxmodeID").ToString)
                cmbStaff.SelectItem(mySQL("SalesmanID").ToString)
                ' The reference number records where the entry came from, as the source invoice
                ' number and date joined by a slash.
                txtRefNo.Text = mySQL("invno") & "/" & mySQL("invDate")
                ' Header totals go into numbered slots of dgv. A database NULL is shown as "0.00"
                ' rather than passed on.
                dgv.SetValue(4, IIf(IsDBNull(mySQL("GrossAmt")), "0.00", mySQL("GrossAmt")))
                dgv.SetValue(9, IIf(IsDBNull(mySQL("ItemDiscountTotal")), "0.00", mySQL("ItemDiscountTotal")))
                dgv.SetValue(10, IIf(IsDBNull(mySQL("Taxable")), "0.00", mySQL("Taxable")))
                dgv.SetValue(11, IIf(IsDBNull(mySQL("NonTaxable")), "0.00", mySQL("NonTaxable")))


                dgv.SetValue(13, IIf(IsDBNull(mySQL("CGSTTotal")), "0.00", mySQL("CGSTTotal")))
                dgv.SetValue(14, IIf(IsDBNull(mySQL("SGSTTotal")), "0.00", mySQL("SGSTTotal")))
                dgv.SetValue(15, IIf(IsDBNull(mySQL("IGSTTotal")), "0.00", mySQL("IGSTTotal")))

                dgv.SetValue(20, IIf(IsDBNull(mySQL("NetAmount")), "0.00", mySQL("NetAmount")))

                txtOtherExpense.Text = mySQL("OtherExpense")
                txtNarration.Text = mySQL("UserNarration")
                txtDiscper.Text = mySQL("DiscPer")
                txtDiscAmount.Text = mySQL("Discount")
                txtCashDiscount.Text = mySQL("CashDiscount")
                txtRoundOff.Text = mySQL("RoundOFF")
                lblBalance.Text = mySQL("NetAmount")

                ' CashDiscount is assigned a second time here, with the same value as a few lines
                ' above.
                txtCashDiscount.Text = mySQL("CashDiscount")
                SetFloodCessVisibility()
            End If
            mySQL = Nothing

            ''Load Items
            mySQL = New sqlControl
            Dim mBalQty As Boolean = True

            ' Item lines are grouped on every non-quantity column, and balQty, Qty, Free and the
            ' flood cess figures are summed. Identical lines from several selected vouchers
            ' therefore merge into one grid row. The join on both ItemId and BatchUnique keeps
            ' only lines whose batch exists in vwstockqty.
            mySQL.Open("SELECT        TOP (100) PERCENT sum(S.ifloodCessPer) as ifloodCessPer,sum(S.iFloodCessAmt) as iFloodCessAmt, i.ItemName, i.ItemCode, i.batchMode, i.srate1, i.srate2, i.srate3, i.srate4, i.srate5, s.BatchUnique, s.Expiry, s.BaseCRate, s.BaseCrateTaxInclusive, s.ItemStockID, s.ItemDiscount, s.UnitId, s.Unit, s.SerialNos, " & _
                       " SUM(s.balQty) AS BAlQty, SUM(s.Qty) AS Qty, SUM(s.Free) AS Free, s.Rate, s.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, s.CRate, s.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt " & _
                       " FROM  " & myItemTable & "  AS s INNER JOIN dbo.vwstockqty AS i ON s.ItemId = i.ItemID WHERE        (s.InvID in(" & safeInvIDs & ") and (s.batchunique=i.batchunique) ) GROUP BY i.ItemName, i.ItemCode, i.batchMode, i.srate1, i.srate2, i.srate3, i.srate4, i.srate5, s.BatchUnique, s.Expiry, s.BaseCRate, s.BaseCrateTaxInclusive, s.ItemStockID, s.ItemDiscount, s.UnitId, s.Unit, s.SerialNos, s.Rate, s.MRP, s.iRateDiscount, s.ItemDiscountPer, s.Discount, s.ITaxableAmount, s.TaxPer, s.TaxAmount, s.IGSTTaxPer, s.SGSTTaxPer, s.CGSTTaxPer, s.IGSTTaxAmt, s.SGSTTaxAmt, s.CGSTTaxAmt, s.INetAmount, s.ItemId, s.RateInclusive, s.CRate, s.Prate, s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt ORDER BY i.ItemCode")
            Dim itemGrid As DataGridView = DGVItem
            ' The grid is cleared first, so a conversion replaces the existing lines instead of
            ' adding to them.
            DGVItem.Rows.Clear()
            Do While Not mySQL.eof
                mBalQty = True
                ' Only an exact "ORDER" source drops fully delivered lines. Orders loaded as
                ' "PURCHASEREQUEST" bring every line, including lines with zero balance.
                If SourceVchTYpe = "ORDER" Then '' Show in order only if some balance items are remaining
                    If Val(mySQL("balQty")) > 0 Then mBalQty = True Else mBalQty = False
                End If
                If mBalQty Then
                    itemGrid.Rows.Add()
                    ' Every write in this iteration targets the row at index RowCount - 1. Column
                    ' 0 gets that same index as the row's serial number.
                    itemGrid(0, itemGrid.RowCount - 1).Value = itemGrid.RowCount - 1 'Show ItemSerialNo
                    itemGrid(1, itemGrid.RowCount - 1).Value = mySQL("ItemCode")
                    itemGrid(cItemID, itemGrid.RowCount - 1).Tag = mySQL("ItemID")
                    ' Two lookups per row turn the item's HSN id into its HSN code. Val treats a
                    ' missing id as 0.
                    Dim hsnid As String = GetTableValue("tblitemmaster", "hsnid", " where itemid=" & Val(mySQL("ItemID")))
                    Dim hsncode As String = GetTableValue("tblhsncode", "hsncode", " where hsnid=" & Val(hsnid))
                    DGVItem(4, itemGrid.RowCount - 1).Value = hsncode
                    itemGrid(1, itemGrid.RowCount - 1).Tag = mySQL("ItemStockID")
                    itemGrid(cBatchMode, itemGrid.RowCount - 1).Value = mySQL("batchMode")
                    itemGrid(2, itemGrid.RowCount - 1).Value = mySQL("ItemName")
                    itemGrid(2, itemGrid.RowCount - 1).Tag = mySQL("ItemStockID")
                    itemGrid(3, itemGrid.RowCount - 1).Tag = mySQL("BatchUnique")
                    itemGrid(3, itemGrid.RowCount - 1).Value = mySQL("BatchUnique")

                    itemGrid(5, itemGrid.RowCount - 1).Value = mySQL("Expiry")
                    itemGrid(6, itemGrid.RowCount - 1).Tag = mySQL("UnitId")
                    itemGrid(6, itemGrid.RowCount - 1).Value = mySQL("Unit")
                    itemGrid(7, itemGrid.RowCount - 1).Value = mySQL("SerialNos")
                    ' The quantity is written both to the cell and to its Tag, formatted to the
                    ' application's decimal setting.
                    itemGrid(8, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("Qty")), RALNEZOApp.Gdecimal)
                    itemGrid(8, itemGrid.RowCount - 1).Tag = FormatAmt(Val(mySQL("Qty")), RALNEZOApp.Gdecimal)
                    ' For orders the pending quantity replaces the ordered one. An order line of
                    ' 10 with 6 already delivered sums to a balQty of 4, so 4 is shown.
                    If SourceVchTYpe = "ORDER" Then
                        itemGrid(8, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("balQty")), RALNEZOApp.Gdecimal)
                        itemGrid(8, itemGrid.RowCount - 1).Tag = FormatAmt(Val(mySQL("balQty")), RALNEZOApp.Gdecimal)
                    End If
                    itemGrid(9, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("Free")), RALNEZOApp.Gdecimal)
                    itemGrid(10, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("Rate")), RALNEZOApp.Gdecimal)
                    itemGrid(19, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("SRate1")), RALNEZOApp.Gdecimal)
                    itemGrid(cSRate2, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("SRate2")), RALNEZOApp.Gdecimal)
                    itemGrid(cSRate3, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("SRate3")), RALNEZOApp.Gdecimal)
                    itemGrid(cSRate4, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("SRate4")), RALNEZOApp.Gdecimal)
                    itemGrid(cSRate5, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("SRate5")), RALNEZOApp.Gdecimal)
                    itemGrid(cMRP, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("MRP")), RALNEZOApp.Gdecimal)
                    ' The line's MRP is also stored as the stock MRP, so both columns start with
                    ' the same value.
                    itemGrid(cStockMRP, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("MRP")), RALNEZOApp.Gdecimal)
                    itemGrid(11, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("iRateDiscount")), RALNEZOApp.Gdecimal)
                    itemGrid(13, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("ItemDiscountPer")), RALNEZOApp.Gdecimal)
                    itemGrid(14, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("ItemDiscount")), RALNEZOApp.Gdecimal)
                    itemGrid(15, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("Discount")), RALNEZOApp.Gdecimal)
                    itemGrid(ctaxable, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("ITaxableAmount")), RALNEZOApp.Gdecimal)
                    itemGrid(ctaxPer, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("TaxPer")), RALNEZOApp.Gdecimal)
                    itemGrid(ctax, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("TaxAmount")), RALNEZOApp.Gdecimal)
                    itemGrid(cCGST, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("CGSTTaxAmt")), RALNEZOApp.Gdecimal)
                    itemGrid(cSGST, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("SGSTTaxAmt")), RALNEZOApp.Gdecimal)
                    itemGrid(cIGST, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("IGSTTaxAmt")), RALNEZOApp.Gdecimal)

                    ' The tax percentages are kept in the Tags of the CGST, SGST and IGST amount
                    ' cells, and the Values hold the amounts.
                    itemGrid(cCGST, itemGrid.RowCount - 1).Tag = FormatAmt(Val(mySQL("CGSTTaxPer")), RALNEZOApp.Gdecimal)
                    itemGrid(cSGST, itemGrid.RowCount - 1).Tag = FormatAmt(Val(mySQL("SGSTTaxPer")), RALNEZOApp.Gdecimal)
                    itemGrid(cIGST, itemGrid.RowCount - 1).Tag = FormatAmt(Val(mySQL("IGSTTaxper")), RALNEZOApp.Gdecimal)
                    ' The flood cess values are the summed figures from the grouped query and are
                    ' written without FormatAmt.
                    itemGrid(cFloodCessAmt, itemGrid.RowCount - 1).Value = mySQL("iFloodCessAmt")
                    itemGrid(cFloodCessPer, itemGrid.RowCount - 1).Value = mySQL("iFloodCessPer")

                    itemGrid(cNetAmount, itemGrid.RowCount - 1).Value = FormatAmt(Val(mySQL("INetAmount")), RALNEZOApp.Gdecimal)
                    itemGrid(cItemID, itemGrid.RowCount - 1).Value = mySQL("ItemID")
                    itemGrid(cRateinclusive, itemGrid.RowCount - 1).Value = mySQL("RateInclusive")
                    itemGrid(16, itemGrid.RowCount - 1).Value = mySQL("BaseCRate")
                    itemGrid(17, itemGrid.RowCount - 1).Value = mySQL("BaseCRateTaxInclusive")

                    itemGrid(cPrate, itemGrid.RowCount - 1).Value = mySQL("Prate")
                    itemGrid(cCCessPer, itemGrid.RowCount - 1).Value = mySQL("IcessPercent")
                    ' The cess and quantity-based cess columns hold the percentage in Value and
                    ' the amount in Tag.
                    itemGrid(cCCessPer, itemGrid.RowCount - 1).Tag = mySQL("IcessAmt")
                    itemGrid(cCCompCessQty, itemGrid.RowCount - 1).Value = mySQL("IQtyCompCessPer")
                    itemGrid(cCCompCessQty, itemGrid.RowCount - 1).Tag = mySQL("IQtyCompCessAmt")
                    ' Agent commission and offer details are reset rather than copied from the
                    ' source.
                    itemGrid(cAgentCommPer, itemGrid.RowCount - 1).Value = 0
                    itemGrid(cStrOfferDetails, itemGrid.RowCount - 1).Value = ""
                    itemGrid(cBlnOfferItem, itemGrid.RowCount - 1).Value = 0

                End If
                mySQL.MoveNext()
            Loop
            ' One blank row is appended after the loaded lines.
            itemGrid.Rows.Add()
            itemGrid = Nothing

            ''Update Transaction

            Select Case mytrans.MParentVchTypeID
                ' Maps the current voucher's parent type to its tables. Types 7 to 13 have no
                ' tables, so the names from the source Select Case remain.
                Case 1, 3, 18 'sales
                    myTable = "tblSales"
                    myItemTable = "tblSalesItem"
                Case 2, 4 'Purchase
                    myTable = "tblPurchase"
                    myItemTable = "tblPurchaseItem"
                Case 5, 6, 16, 17, 1005 'Stock Journal
                    myTable = "tblStockJournal"
                    myItemTable = "tblStockJournalItem"
                Case 14, 15, 90 'Order
                    myTable = "tblOrder"
                    myItemTable = "tblOrderItem"
                Case 7 'PhyStock

                Case 8 'Receipt

                Case 9 'Payment

                Case 10 'Contra

                Case 11 'jv
                Case 12 'Dcn
                Case 13 'Ccn

            End Select
            ' Totals are recalculated only after every line is in the grid, so they reflect the
            ' converted rows.
            CALCTOTAL()
            If SourceVchTYpe = "NOTES" Then
                DGVItem.Enabled = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Confirms the selection in the hold/search panel. It either opens one voucher (hold or
    ''' cancelled view) or converts every ticked voucher into the current form, and then hides the
    ''' panel.
    ''' </summary>
    Private Sub btnOKHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKHold.Click
        Try
            ''check for selected Item--Display selected value
            If DGVBillSearch.CurrentCell Is Nothing Then Exit Sub
            Dim RN As Integer = Convert.ToInt64(DGVBillSearch.CurrentCell.RowIndex)

            ' The last grid row is treated as the empty new-entry row, so a cursor on it does
            ' nothing.
            If Not (RN < DGVBillSearch.Rows.Count - 1) Then Exit Sub  ''Empty Row

            ' MVchId starts from column 1 of the current row. If any row is ticked, column 0 of
            ' the last ticked row replaces it.
            Dim MVchId As Integer = (Val(DGVBillSearch.Rows(RN).Cells(1).Value))

            For Each R As Object In DGVBillSearch.Rows
                If R.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                    MVchId = Val(R.Cells(0).Value.ToString)
                End If
            Next
            'Loadwindow TOLOAD in mode NOTE SELECTS AS WELL AS Source Voucher Types
            If btnholdshow.Checked Or btnCancelledShow.Checked Then
                ' Hold and cancelled views reopen a single saved voucher instead of converting.
                LoadWindow(mytrans.MVchType, True, MVchId, "", False, mytrans.MParentVchTypeID, 1, -1, False)
            Else
                Dim R As New DataGridViewRow
                lblSelectedVChIDS.Text = ""
                Dim BillDetailsAppend As String

                ' Builds two parallel comma-led lists from the ticked rows: the voucher IDs, and
                ' "InvNo-date" entries with the date in dd/MMM/yy format.
                For Each R In DGVBillSearch.Rows
                    If R.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                        lblSelectedVChIDS.Text = lblSelectedVChIDS.Text & "," & R.Cells(0).Value.ToString
                        BillDetailsAppend = BillDetailsAppend & "," & R.Cells(DGVBillSearch.Columns("InvNo").Index).Value & "-" & Format(CDate(R.Cells(DGVBillSearch.Columns("InvDate").Index).Value), "dd/MMM/yy")
                    End If
                Next
                ' Strips the leading comma that the loop puts before the first ID.
                If mdlMain.myleft(lblSelectedVChIDS.Text, 1) = "," Then lblSelectedVChIDS.Text = Mid(lblSelectedVChIDS.Text, 2, lblSelectedVChIDS.Text.Length - 1)
                If mdlMain.myright(lblSelectedVChIDS.Text, 1) = "," Then lblSelectedVChIDS.Text = Mid(lblSelectedVChIDS.Text, 0, lblSelectedVChIDS.Text.Length - 1)
                If btnCancelledShow.Checked Or btnholdshow.Checked Then
                    LoadWindow(mytrans.MVchType, True, MVchId, "", False, mytrans.MParentVchTypeID, 1, -1, False)
                ElseIf btnNotesProcessing.Checked Then
                    ProcessConversion("NOTES", lblSelectedVChIDS.Text)
                    ' The readable list of source bills is kept in a details box next to the
                    ' converted lines.
                    txtDeliveryNoteDetails.Text = BillDetailsAppend
                ElseIf btnOrder.Checked Then
                    ProcessConversion("ORDER", lblSelectedVChIDS.Text)
                    txtOrderDetails.Text = BillDetailsAppend
                ElseIf btnQuotation.Checked Then
                    ' A parent type of 15 reads quotations from the order tables, through the
                    ' "PURCHASEREQUEST" source.
                    If mytrans.MParentVchTypeID = 15 Then '' Purchase Request
                        ProcessConversion("PURCHASEREQUEST", lblSelectedVChIDS.Text)
                    Else
                        ProcessConversion("QUOTATION", lblSelectedVChIDS.Text)
                    End If
                    txtOrderDetails.Text = BillDetailsAppend
                ElseIf btntransform.Checked Then
                    Dim VchtypeId As Double
                    ' In transform mode, the source tables follow the voucher type chosen in
                    ' cmbVchtype. Types 0, 1, 3 and 18 read the sales tables, 2 and 4 read
                    ' purchases, and 5, 6 and 16 read notes. Any other type converts nothing, but
                    ' the panel still closes.
                    VchtypeId = Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex))
                    If VchtypeId = 1 Or VchtypeId = 3 Or VchtypeId = 0 Or VchtypeId = 18 Then

                        ProcessConversion("QUOTATION", lblSelectedVChIDS.Text)
                        txtOrderDetails.Text = BillDetailsAppend
                    ElseIf VchtypeId = 2 Or VchtypeId = 4 Then
                        ' Purchase sources do not write a bill details text.
                        ProcessConversion("PURCHASE", lblSelectedVChIDS.Text)
                    ElseIf VchtypeId = 5 Or VchtypeId = 6 Or VchtypeId = 16 Then
                        ProcessConversion("NOTES", lblSelectedVChIDS.Text)
                        txtOrderDetails.Text = BillDetailsAppend
                    End If


                End If

            End If

            ' The panel closes after every branch that finishes without an exception.
            panelHold.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub BtnCloseHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseHold.Click
        Try
            panelHold.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub BtnAllShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAllShow.Click
        Try

            ' Reruns the search handler with the current text, then makes the search box visible.
            txtSearchVchNo_TextChanged(sender, e)
            Me.txtSearchVchNo.Visible = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Handles both Click and CheckedChanged. The ActiveControl check lets it run only while this
    ''' button has focus.
    ''' </summary>
    Private Sub btnCancelledShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelledShow.Click, btnCancelledShow.CheckedChanged
        On Error Resume Next
        If (Me.ActiveControl.Name <> btnCancelledShow.Name) Then Exit Sub
        ' The voucher type list is narrowed to the current voucher type before the voucher list is
        ' reloaded with empty filters.
        cmbVchtype.Items.Clear()
        cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
        cmbVchtype.SelectedIndex = 0
        LOADCONVERTVOUCHERS("", "")

    End Sub

    Private Sub btnholdshow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnholdshow.CheckedChanged

    End Sub

    ''' <summary>
    ''' Hides the print settings panel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseprintSettings.Click
        panelPrintSettings.Visible = False
    End Sub

    Private Sub cmbBillType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBillType.SelectedIndexChanged

    End Sub
End Class
