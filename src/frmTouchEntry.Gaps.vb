' Works out the lines and totals of a touch billing window and the lookups around them.
' fillItemSub finds a stock row and has FillItem1 fill the entry panel. CALCTOTAL first has
' WritePendingItem copy the entry fields into the pending grid row in mintPendingRow, then makes
' two passes over the item grid and writes the totals to the footer grid dgv and the labels.
' FillParty, RedeemGiftVoucher and fillOffersTogrid change the party, discount and offer inputs
' and then call CALCTOTAL, which mblnInCalcTotal keeps from running inside itself.
' GetTaxSplitString reads the tax cells that CALCTOTAL last wrote, and getresponse sends a built
' messaging address over HTTP.
Imports System.Net
Imports DCSCustomControls

Partial Class frmTouchEntry

    ''' <summary>
    ''' Groups an offer's dates, gift voucher terms, point target and discount into one value; being
    ''' a Structure, it is copied whole on assignment.
    ''' </summary>
    Private Structure OfferDetails
        Public OfferName As String
        Public OfferStartDate As Date
        Public OfferEndDate As Date
        Public GiftVoucherName As String
        Public GiftWhenBillAmtGreater As Double
        Public GiftVchAmt As Double
        Public OfferID As Integer
        Public OfferGiftID As Int64
        Public EligibilityBillAmount As Double
        Public GiftDescription As String
        Public TargetPoints As Double
        Public DiscountAmount As Double
        Public WhatToDoOntarget As String
        Public CustomerPoints As Double
        Public OfferEndDaysFromInvdate As Integer
        Public OfferstartDaysFromInvdate As Integer
    End Structure

    ''' <summary>
    ''' The grid row that shows the item being entered (-1 when none). The entry fields are written
    ''' into it by CALCTOTAL, and btnFill_Click leaves it in the bill when it clears the fields.
    ''' </summary>
    Private mintPendingRow As Integer = -1
    ''' <summary>True while CALCTOTAL runs, so the cell changes it makes do not start it again.</summary>
    Private mblnInCalcTotal As Boolean

#Region "Items"
    ''' <summary>
    ''' Opens rs on the stock row for the first key given (stock ID, item ID, item code, then the
    ''' batch code in SearchbatchCode; "@" in it means a BatchUnique) and fills the item panel
    ''' from it. Several rows for a code open the batch picker, except for weighing machine codes,
    ''' which take the first row. Returns True when the item panel was filled; rs then stays on
    ''' the item's row for the caller.
    ''' </summary>
    Private Function fillItemSub(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String, ByVal BlnFromWeighingMachine As Boolean, ByVal SearchbatchCode As String) As Boolean
        Try
            ' rs is created on first use only; later calls reuse the same object, and callers read
            ' the found row from it after a True return.
            If rs Is Nothing Then rs = New sqlControl
            Dim StrFilterAdditional As String = ""
            ' Import-only vouchers can also take inactive items and stock.
            If mytrans.BLNImportOnly = False Then StrFilterAdditional = " activestatus=1 and StockActiveStatus=1 and "
            ' An empty SearchbatchCode falls back to BatchCode, so callers may pass either one;
            ' the Nothing checks after it let the Trim calls below run on arguments that were
            ' Nothing.
            If SearchbatchCode Is Nothing OrElse SearchbatchCode.Trim = "" Then SearchbatchCode = BatchCode
            If SearchStringItemCode Is Nothing Then SearchStringItemCode = ""
            If SearchbatchCode Is Nothing Then SearchbatchCode = ""

            ' Only the first key present is searched: a call with ItemID 7 and code "ABC" searches
            ' by ItemID alone and ignores the code.
            If Itemstockid > 0 Then
                rs.AddParam("@Key", Itemstockid)
                rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " ItemStockID=@Key")
            ElseIf ItemID > 0 Then
                rs.AddParam("@Key", ItemID)
                rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " ItemID=@Key")
            ElseIf SearchStringItemCode.Trim <> "" Then
                rs.AddParam("@Key", SearchStringItemCode.Trim)
                rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " ItemCode=@Key")
            ElseIf SearchbatchCode.Trim <> "" Then
                rs.AddParam("@Key", SearchbatchCode.Trim)
                ' A batch code that contains "@" is matched against BatchUnique; any other is
                ' matched against BatchCode.
                rs.Open("Select * from vwstockQty where " & StrFilterAdditional & IIf(InStr(SearchbatchCode, "@") > 0, " BatchUnique=@Key", " BatchCode=@Key"))
            Else
                ' No key was given at all, so nothing is searched.
                Return False
            End If
            ' No active row (or, for import-only vouchers, no row at all) matches the key.
            If rs.eof Then Return False
            ' Several rows for one key are several batches. The picker is shown and False is
            ' returned, so the caller waits for a pick. Weighing machine codes skip the picker and
            ' go on with the row rs is on.
            If rs.RecordCount > 1 And BlnFromWeighingMachine = False Then
                ' The picker is filled by item code when one was given, otherwise by the batch
                ' code, which is "" after a stock ID or item ID search.
                If SearchStringItemCode.Trim <> "" Then fillBatchSubWindow("", SearchStringItemCode.Trim) Else fillBatchSubWindow(SearchbatchCode.Trim)
                Return False
            End If
            ' The item panel, rates, tax and stock on hand are filled from the row's stock ID.
            Return FillItem1("", 0, CInt(Val(rs("ItemStockID") & "")), "")
        Catch ex As Exception
            ' Any error is shown with the method name, and the caller gets False as if nothing
            ' matched.
            MsgBox(ex.Message & " fillItemSub", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>The value column of row RowIndex of the item panel grid; "" when the row is absent.</summary>
    Private Function SmallGridValue(ByVal RowIndex As Integer) As String
        ' The value sits in column 1. A row past the end, or a grid with one column, gives "", and
        ' the Val calls in WritePendingItem turn that into 0.
        If RowIndex < dgvItemMaster.Rows.Count AndAlso dgvItemMaster.ColumnCount > 1 Then Return dgvItemMaster.Item(1, RowIndex).Value & ""
        Return ""
    End Function

    ''' <summary>
    ''' A line counts as an item when column 1's Tag holds a positive ID (read as the stock ID in
    ''' fillOffersTogrid) and column 2 has text. The grid loops below skip blank and half-filled
    ''' rows by this test.
    ''' </summary>
    Private Function IsItemRow(ByVal RowIndex As Integer) As Boolean
        Return Val(dgvItem.Item(1, RowIndex).Tag & "") > 0 AndAlso (dgvItem.Item(2, RowIndex).Value & "") <> ""
    End Function

    ''' <summary>
    ''' Writes the item in the entry fields (stock ID in txtSearch.Tag, item ID in txtItemName.Tag,
    ''' details in the item panel grid) into its own grid row, taking the last blank row. With no
    ''' item in the fields, the bill is left with one blank row at its end.
    ''' </summary>
    Private Sub WritePendingItem()
        ' The fields count as empty when there is no stock ID or no name, or when the panel grid
        ' has no row at index CMTaxPer. The pending row is then forgotten, so the next item gets a
        ' row of its own.
        If Val(txtSearch.Tag & "") <= 0 OrElse txtItemName.Text = "" OrElse dgvItemMaster.Rows.Count <= CMTaxPer Then
            mintPendingRow = -1
            ' A blank row is added only when the last row holds an item, so repeated calls never
            ' stack up blank rows.
            If dgvItem.RowCount = 0 OrElse IsItemRow(dgvItem.RowCount - 1) Then AddRow(dgvItem)
            Exit Sub
        End If
        ' A pending row that is out of range, for example after rows were removed, counts as none.
        ' The trailing blank row is reused when there is one; otherwise a row is added.
        If mintPendingRow < 0 OrElse mintPendingRow >= dgvItem.RowCount Then
            If dgvItem.RowCount = 0 OrElse IsItemRow(dgvItem.RowCount - 1) Then AddRow(dgvItem)
            mintPendingRow = dgvItem.RowCount - 1
        End If
        ' Each CALCTOTAL call rewrites this same row from the fields, so a change to the entry
        ' quantity or rate updates the line in place until mintPendingRow is reset.
        Dim r As Integer = mintPendingRow
        ' Serial numbers are 1-based; CALCTOTAL renumbers every item line again in its first pass.
        dgvItem.Item(CSlNo, r).Value = r + 1
        dgvItem.Item(CItemCode, r).Value = SmallGridValue(CmItemCode)
        ' The stock ID goes in the code cell's Tag and the item ID in the name cell's Tag.
        ' IsItemRow and the offer lookup read these Tags, not the shown text.
        dgvItem.Item(CItemCode, r).Tag = Val(txtSearch.Tag & "")
        dgvItem.Item(CItemName, r).Value = txtItemName.Text
        dgvItem.Item(CItemName, r).Tag = Val(txtItemName.Tag & "")
        ' The barcode cell shows the batch unique and keeps it in its Tag too.
        dgvItem.Item(cBarCode, r).Value = SmallGridValue(CmBatchUnique)
        dgvItem.Item(cBarCode, r).Tag = SmallGridValue(CmBatchUnique)
        dgvItem.Item(CExpiry, r).Value = SmallGridValue(CMExpiry)
        dgvItem.Item(CUnit, r).Value = SmallGridValue(CMUnit)
        dgvItem.Item(CUnit, r).Tag = Val(SmallGridValue(CmUnitID))
        dgvItem.Item(CSerialNo, r).Value = txtSerialNo.Text
        dgvItem.Item(cQty, r).Value = Val(TXTqTY.Text)
        dgvItem.Item(cFree, r).Value = Val(txtFree.Text)
        ' Only the rate is formatted as an amount; quantity and free quantity are stored as plain
        ' numbers.
        dgvItem.Item(cRate, r).Value = FormatAmt(Val(txtRate.Text), "")
        dgvItem.Item(cCrate, r).Value = Val(SmallGridValue(CmCrate))
        ' Both cost rates start as the panel's cost rate; CALCTOTAL's second pass replaces them
        ' with values from the line's value.
        dgvItem.Item(cCratewithtax, r).Value = Val(SmallGridValue(CmCrate))
        dgvItem.Item(cMRP, r).Value = FormatAmt(Val(SmallGridValue(CMMRP)), DCSApp.Gdecimal)
        dgvItem.Item(cStockMRP, r).Value = FormatAmt(Val(SmallGridValue(CMMRP)), DCSApp.Gdecimal)
        dgvItem.Item(cRateDiscPer, r).Value = Val(txtRateDiscPer.Text)
        dgvItem.Item(cDiscPer, r).Value = Val(txtItemDiscPer.Text)
        dgvItem.Item(cDiscAmount, r).Value = Val(txtItemDiscAmount.Text)
        ' Tax, MRP and stock MRP use the app's decimal setting; the other panel values are stored
        ' unformatted through Val.
        dgvItem.Item(ctaxPer, r).Value = FormatAmt(Val(SmallGridValue(CMTaxPer)), DCSApp.Gdecimal)
        dgvItem.Item(cItemID, r).Value = Val(txtItemName.Tag & "")
        dgvItem.Item(cItemID, r).Tag = 0
        dgvItem.Item(cRateinclusive, r).Value = Val(SmallGridValue(CMRateIncl))
        dgvItem.Item(cPrate, r).Value = Val(SmallGridValue(CmPrate))
        dgvItem.Item(cCCessPer, r).Value = Val(SmallGridValue(CmCessPer))
        dgvItem.Item(cCCompCessQty, r).Value = Val(SmallGridValue(CmCompCessPer))
        dgvItem.Item(cAgentCommPer, r).Value = Val(SmallGridValue(CmAgentCommPer))
        dgvItem.Item(cCoolie, r).Value = Val(SmallGridValue(CmCoolieAmt))
        dgvItem.Item(cFloodCessPer, r).Value = Val(SmallGridValue(CmFloodCessPer))
        dgvItem.Item(CCategoryID, r).Value = Val(SmallGridValue(CmCategoryID))
        dgvItem.Item(CMinRate, r).Value = Val(SmallGridValue(CmMinRate))
        dgvItem.Item(CMaxRate, r).Value = Val(SmallGridValue(CmMaxRate))
        ' A new entry is neither an old line nor an offer line. ApplyItemOffer sets cBlnOfferItem
        ' to 1 on a free-item line afterwards, and fillOffersTogrid skips lines flagged 1.
        dgvItem.Item(COldItem, r).Value = 0
        dgvItem.Item(cBlnOfferItem, r).Value = 0
        ' Offer details already on the row are kept; otherwise "" is set so later reads of the
        ' cell get a string, not Nothing.
        If dgvItem.Item(cStrOfferDetails, r).Value Is Nothing Then dgvItem.Item(cStrOfferDetails, r).Value = ""
        ' CALCTOTAL shows this name on the pole display with the bill amount.
        StrLastAddeddItemForPOleDisplay = txtItemName.Text
    End Sub

    ''' <summary>
    ''' Puts the item being entered into the bill and works out every line and the bill totals:
    ''' rate discount, inclusive rates made exclusive, item and bill discounts, tax (GST split into
    ''' CGST and SGST within the state, IGST across states, VAT in tax mode 1, none in mode 0),
    ''' cess, cash discount, gift voucher, other expense and round off. The bill amount goes to
    ''' lblBalance, and after returns to lblBalanceAfterReturn.
    ''' </summary>
    Private Sub CALCTOTAL()
        If mblnInCalcTotal Then Exit Sub
        mblnInCalcTotal = True
        Try
            ' The pending item is written first so that the line being entered is counted in this
            ' run's totals.
            WritePendingItem()
            ' With no state chosen, the first state in the list is taken, so the inter-state test
            ' below has a value to compare.
            If cmbStateCode.SelectedIndex < 0 AndAlso cmbStateCode.Items.Count > 0 Then cmbStateCode.SelectedIndex = 0
            Dim blnInterState As Boolean = False
            ' The bill is inter-state when the company's state ID differs from the selected
            ' state's item data. With no states loaded it stays intra-state.
            If cmbStateCode.SelectedIndex >= 0 Then blnInterState = (Val(DCSApp.stateID) <> Val(cmbStateCode.ItemData(cmbStateCode.SelectedIndex)))
            ' The footer grid dgv is indexed by the item grid's column constants, so this supply
            ' label lands under the SGST column.
            dgv.SetValue(cSGST, IIf(blnInterState, "INTERSTATE", "INTRASTATE"))
            Dim intCalc As Integer = 0
            ' intCalc is the tax mode from the combo's item data: 0 no tax, 1 VAT, 2 GST. Cess is
            ' counted only in mode 2.
            If cmbTaxMode.SelectedIndex >= 0 Then intCalc = Val(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex))

            ' First pass: line values before the bill discount, whose total dblBase is the base
            ' the bill discount is spread over.
            Dim dblQtyTotal, dblGross, dblRateDiscTotal, dblAfterRateDisc, dblItemDiscTotal, dblBase As Double
            For i As Integer = 0 To dgvItem.RowCount - 1
                If Not IsItemRow(i) Then Continue For
                Dim dblQtyRow As Double = Val(dgvItem.Item(cQty, i).Value & "")
                Dim dblRateRow As Double = Val(dgvItem.Item(cRate, i).Value & "")
                ' The rate discount percent comes off the list rate: a rate of 100 at 10% gives
                ' 90.
                Dim dblRateAfter As Double = dblRateRow - dblRateRow * Val(dgvItem.Item(cRateDiscPer, i).Value & "") / 100
                Dim dblTaxPerRow As Double = IIf(intCalc = 0, 0, Val(dgvItem.Item(ctaxPer, i).Value & ""))
                Dim dblCessPer As Double = IIf(intCalc = 2, Val(dgvItem.Item(cCCessPer, i).Value & ""), 0)
                Dim dblRateEx As Double = dblRateRow
                Dim strIncl As String = (dgvItem.Item(cRateinclusive, i).Value & "").ToUpper
                ' A rate marked inclusive ("YES" or 1) has tax plus cess taken out of both the
                ' list rate and the discounted rate, so every value after this point is before
                ' tax.
                If strIncl = "YES" OrElse Val(strIncl) = 1 Then
                    dblRateEx = GetRateExclusive(dblRateRow, dblTaxPerRow + dblCessPer, 0, 0, 0, 0)
                    dblRateAfter = GetRateExclusive(dblRateAfter, dblTaxPerRow + dblCessPer, 0, 0, 0, 0)
                End If
                dgvItem.Item(CSlNo, i).Value = i + 1
                dblQtyTotal += dblQtyRow + Val(dgvItem.Item(cFree, i).Value & "")
                Dim dblGrossRow As Double = dblRateAfter * dblQtyRow
                dgvItem.Item(cGrossAmt, i).Value = Format(dblGrossRow, DCSApp.GBizAmtClc)
                ' The rate discount amount is kept in the cell's Tag and is taken on the rate as
                ' entered: quantity 2 at 100 with 10% gives 20.
                dgvItem.Item(cRateDiscPer, i).Tag = dblQtyRow * dblRateRow * Val(dgvItem.Item(cRateDiscPer, i).Value & "") / 100
                dblRateDiscTotal += Val(dgvItem.Item(cRateDiscPer, i).Tag)
                ' dblGross uses the list rate made exclusive before the rate discount;
                ' dblAfterRateDisc uses the discounted rate.
                dblGross += dblRateEx * dblQtyRow
                dblAfterRateDisc += dblGrossRow
                ' Percent drives the amount; an amount alone gives the percent back.
                If Val(dgvItem.Item(cDiscPer, i).Value & "") > 0 Then
                    dgvItem.Item(cDiscAmount, i).Value = Format(dblGrossRow * Val(dgvItem.Item(cDiscPer, i).Value & "") / 100, DCSApp.GBizAmtClc)
                ElseIf Val(dgvItem.Item(cDiscAmount, i).Value & "") > 0 AndAlso dblGrossRow <> 0 Then
                    dgvItem.Item(cDiscPer, i).Value = Format(Val(dgvItem.Item(cDiscAmount, i).Value & "") * 100 / dblGrossRow, DCSApp.GBizAmtClc)
                End If
                dblItemDiscTotal += Val(dgvItem.Item(cDiscAmount, i).Value & "")
                ' The line value after the item discount goes into dblBase, the total the bill
                ' discount is spread over.
                dgvItem.Item(cGrossValueAfterRateDiscount, i).Value = dblGrossRow - Val(dgvItem.Item(cDiscAmount, i).Value & "")
                dblBase += Val(dgvItem.Item(cGrossValueAfterRateDiscount, i).Value & "")
            Next

            ' The bill discount is typed either as an amount or as a percent; the other is derived.
            If mytrans.BlnBillDiscAmtEntry Then
                txtDiscper.Text = IIf(Val(txtDiscAmount.Text) > 0 AndAlso dblBase <> 0, Format(Val(txtDiscAmount.Text) * 100 / dblBase, DCSApp.GBizAmtClc), "")
            Else
                txtDiscAmount.Text = IIf(Val(txtDiscper.Text) > 0, Format(dblBase * Val(txtDiscper.Text) / 100, DCSApp.GBizAmtClc), "")
            End If
            ' From here the bill discount is always read from the amount box, whichever box was
            ' typed in.
            Dim dblBillDisc As Double = Val(txtDiscAmount.Text)

            ' Second pass: the bill discount share, tax, cess and net of each line, and their
            ' totals.
            Dim dblTaxable, dblNonTaxable, dblTax, dblCGST, dblSGST, dblIGST, dblCess, dblCompCess, dblFlood, dblNet, dblAgentComm, dblSavings, dblMRPValue As Double
            For i As Integer = 0 To dgvItem.RowCount - 1
                If Not IsItemRow(i) Then Continue For
                Dim dblQtyRow As Double = Val(dgvItem.Item(cQty, i).Value & "")
                Dim dblFreeRow As Double = Val(dgvItem.Item(cFree, i).Value & "")
                Dim dblTaxPerRow As Double = IIf(intCalc = 0, 0, Val(dgvItem.Item(ctaxPer, i).Value & ""))
                Dim dblValue As Double = Val(dgvItem.Item(cGrossValueAfterRateDiscount, i).Value & "")
                ' Each line takes the bill discount in proportion to its value: a discount of 50
                ' on a base of 1000 gives a line worth 400 a share of 20.
                Dim dblShare As Double = IIf(dblBase <> 0, dblBillDisc * dblValue / dblBase, 0)
                dgvItem.Item(cBillDisc, i).Value = Format(dblShare, DCSApp.GBizAmtClc)
                dblValue -= dblShare
                ' Tax is charged on the value after the bill discount share. In mode 0 the percent
                ' was set to 0, so the tax is 0.
                Dim dblTaxRow As Double = dblValue * dblTaxPerRow / 100
                Dim dblCessRow, dblCompRow, dblFloodRow As Double
                If intCalc = 2 Then
                    dblCessRow = dblValue * Val(dgvItem.Item(cCCessPer, i).Value & "") / 100
                    ' Compensation cess is an amount per unit of quantity, not a percent of the
                    ' value.
                    dblCompRow = dblQtyRow * Val(dgvItem.Item(cCCompCessQty, i).Value & "")
                    ' Flood cess is charged only to buyers without a GST number.
                    If txtGSTNo.Text.Trim.Length < 5 Then dblFloodRow = dblValue * Val(dgvItem.Item(cFloodCessPer, i).Value & "") / 100
                End If
                ' A line with a tax percent of 0 counts as non-taxable in the totals and in the
                ' printed table.
                If dblTaxPerRow > 0 Then
                    dgvItem.Item(ctaxable, i).Value = Format(dblValue, DCSApp.GBizAmtClc)
                    dgvItem.Item(cNonTaxable, i).Value = 0
                    dblTaxable += dblValue
                Else
                    dgvItem.Item(ctaxable, i).Value = 0
                    dgvItem.Item(cNonTaxable, i).Value = Format(dblValue, DCSApp.GBizAmtClc)
                    dblNonTaxable += dblValue
                End If
                dgvItem.Item(ctax, i).Value = Format(dblTaxRow, DCSApp.GBizAmtClc)
                ' In GST mode an inter-state line puts all its tax into IGST. An intra-state line
                ' halves it: 18% on 1000 gives 90 CGST and 90 SGST, and each Tag holds 9. In VAT
                ' or no-tax mode the GST cells are zero and the tax stays in ctax.
                If intCalc = 2 AndAlso blnInterState Then
                    dgvItem.Item(cIGST, i).Value = Format(dblTaxRow, DCSApp.GBizAmtClc) : dgvItem.Item(cIGST, i).Tag = dblTaxPerRow
                    dgvItem.Item(cSGST, i).Value = 0 : dgvItem.Item(cSGST, i).Tag = 0
                    dgvItem.Item(cCGST, i).Value = 0 : dgvItem.Item(cCGST, i).Tag = 0
                    dblIGST += dblTaxRow
                ElseIf intCalc = 2 Then
                    dgvItem.Item(cIGST, i).Value = 0 : dgvItem.Item(cIGST, i).Tag = 0
                    dgvItem.Item(cSGST, i).Value = Format(dblTaxRow / 2, DCSApp.GBizAmtClc) : dgvItem.Item(cSGST, i).Tag = dblTaxPerRow / 2
                    dgvItem.Item(cCGST, i).Value = Format(dblTaxRow / 2, DCSApp.GBizAmtClc) : dgvItem.Item(cCGST, i).Tag = dblTaxPerRow / 2
                    dblSGST += dblTaxRow / 2
                    dblCGST += dblTaxRow / 2
                Else
                    dgvItem.Item(cIGST, i).Value = 0 : dgvItem.Item(cIGST, i).Tag = 0
                    dgvItem.Item(cSGST, i).Value = 0 : dgvItem.Item(cSGST, i).Tag = 0
                    dgvItem.Item(cCGST, i).Value = 0 : dgvItem.Item(cCGST, i).Tag = 0
                End If
                ' The cess amounts are kept in the Tags of the cess percent cells, next to the
                ' percents in their values.
                dgvItem.Item(cCCessPer, i).Tag = dblCessRow
                dgvItem.Item(cCCompCessQty, i).Tag = dblCompRow
                dgvItem.Item(cFloodCessAmt, i).Value = Format(dblFloodRow, DCSApp.GBizAmtClc)
                ' The line net is its value after discounts plus tax, cess, compensation cess and
                ' flood cess.
                Dim dblNetRow As Double = dblValue + dblTaxRow + dblCessRow + dblCompRow + dblFloodRow
                dgvItem.Item(cNetAmount, i).Value = Format(dblNetRow, DCSApp.GBizAmtClc)
                ' Cost per unit over paid and free quantity, without and with tax.
                Dim dblUnits As Double = IIf(dblQtyRow + dblFreeRow <> 0, dblQtyRow + dblFreeRow, 1)
                ' The divisor falls back to 1 when quantity plus free is 0. A value of 900 over 9
                ' paid and 1 free units gives 90.
                dgvItem.Item(cCrate, i).Value = Format(dblValue / dblUnits, DCSApp.GBizAmtClc)
                dgvItem.Item(cCratewithtax, i).Value = Format((dblValue + dblTaxRow) / dblUnits, DCSApp.GBizAmtClc)
                dblTax += dblTaxRow
                dblCess += dblCessRow
                dblCompCess += dblCompRow
                dblFlood += dblFloodRow
                dblNet += dblNetRow
                ' Agent commission is taken on the line net; the footer shows it only when the
                ' voucher calculates agent commission.
                dblAgentComm += dblNetRow * Val(dgvItem.Item(cAgentCommPer, i).Value & "") / 100
                dblMRPValue += Val(dgvItem.Item(cMRP, i).Value & "") * dblQtyRow
                ' Savings count only where MRP is above the rate, free units included: MRP 120 at
                ' rate 100 with 2 paid and 1 free gives 60.
                If Val(dgvItem.Item(cMRP, i).Value & "") > Val(dgvItem.Item(cRate, i).Value & "") Then dblSavings += (Val(dgvItem.Item(cMRP, i).Value & "") - Val(dgvItem.Item(cRate, i).Value & "")) * (dblQtyRow + dblFreeRow)
            Next

            ' Footer cells 1 to 19 are fixed positions: cell 7 is the base less the bill discount,
            ' and cell 16 shows the tax as VAT only in mode 1. The last three use column constants
            ' as positions for net, savings and MRP value.
            dgv.SetValue(1, Format(dblQtyTotal, DCSApp.GBizQty))
            dgv.SetValue(2, Format(IIf(mytrans.blnCalcAgentCommission, dblAgentComm, 0), DCSApp.GBizAmtClc))
            dgv.SetValue(4, Format(dblGross, DCSApp.GBizAmtClc))
            dgv.SetValue(5, Format(dblAfterRateDisc, DCSApp.GBizAmtClc))
            dgv.SetValue(6, Format(dblRateDiscTotal, DCSApp.GBizAmtClc))
            dgv.SetValue(7, Format(dblBase - dblBillDisc, DCSApp.GBizAmtClc))
            dgv.SetValue(8, Format(dblBase, DCSApp.GBizAmtClc))
            dgv.SetValue(9, Format(dblItemDiscTotal, DCSApp.GBizAmtClc))
            dgv.SetValue(10, Format(dblTaxable, DCSApp.GBizAmtClc))
            dgv.SetValue(11, Format(dblNonTaxable, DCSApp.GBizAmtClc))
            dgv.SetValue(12, Format(dblTax, DCSApp.GBizAmtClc))
            dgv.SetValue(13, Format(dblCGST, DCSApp.GBizAmtClc))
            dgv.SetValue(14, Format(dblSGST, DCSApp.GBizAmtClc))
            dgv.SetValue(15, Format(dblIGST, DCSApp.GBizAmtClc))
            dgv.SetValue(16, Format(IIf(intCalc = 1, dblTax, 0), DCSApp.GBizAmtClc))
            dgv.SetValue(17, Format(dblCess, DCSApp.GBizAmtClc))
            dgv.SetValue(18, Format(dblCompCess, DCSApp.GBizAmtClc))
            dgv.SetValue(19, Format(dblFlood, DCSApp.GBizAmtClc))
            dgv.SetValue(ctax, Format(dblNet, DCSApp.GBizAmt))
            dgv.SetValue(cCGST, Format(dblSavings, DCSApp.GBizAmtClc))
            dgv.SetValue(cNetAmount, Format(dblMRPValue, DCSApp.GBizAmtClc))

            ' Bill amount: net less cash discount and redeemed gift voucher, plus other expense,
            ' then rounded by the voucher's round-off mode (4 takes the typed round off).
            Dim dblBill As Double = Val(Format(dblNet - Val(txtCashDiscount.Text) - Val(txtGvDiscount.Text) + Val(txtOtherExpense.Text), DCSApp.GBizAmtClc))
            If mytrans.IntRoundOffMode > 0 Then
                If mytrans.IntRoundOffMode <> 4 Then
                    ' The round off box gets the rounded bill less the bill: if RoundOffAmount
                    ' turns 944.60 into 945, the box shows 0.40.
                    Dim dblRounded As Double = Val(RoundOffAmount(dblBill, mytrans.IntRoundOffMode, mytrans.DBLRoundOffBlock, 2))
                    txtRoundOff.Text = Format(dblRounded - dblBill, DCSApp.GBizAmt)
                    dblBill = dblRounded
                Else
                    ' Mode 4 adds whatever was typed in the round off box, unchanged.
                    dblBill += Val(txtRoundOff.Text)
                End If
            End If
            ' A bill above 1000000000 is set to 0 after the notice, so the totals below show zero
            ' instead of the value.
            If dblBill > 1000000000 Then
                NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                dblBill = 0
            End If
            ' The GSTR1 section shown under the IGST footer column is B2B when the buyer has a GST
            ' number of 5 or more characters, B2CL for an inter-state bill over 250000, and B2CS
            ' otherwise.
            If Len(txtGSTNo.Text.Trim) >= 5 Then
                dgv.SetValue(cIGST, "GSTR1 B2B")
            ElseIf blnInterState AndAlso dblBill > 250000 Then
                dgv.SetValue(cIGST, "GSTR1 B2CL")
            Else
                dgv.SetValue(cIGST, "GSTR1 B2CS")
            End If
            lblBalance.Text = Format(dblBill, DCSApp.GBizAmt)
            ' The return amount is taken off here; a negative result turns the label red through
            ' its TextChanged handler.
            lblBalanceAfterReturn.Text = Format(dblBill - Val(lblReturnAmount.Text), DCSApp.GBizAmt)
            lblGross.Text = Format(dblGross, DCSApp.GBizAmt)
            lbltaxable.Text = Format(dblTaxable + dblNonTaxable, DCSApp.GBizAmt)
            lbltax.Text = Format(dblTax + dblCess + dblCompCess + dblFlood, DCSApp.GBizAmt)
            lblNet.Text = Format(dblNet, DCSApp.GBizAmt)
            txtTQTY.Text = Format(dblQtyTotal, DCSApp.GBizQty)
            ' The bill amount in words uses the app's major and minor currency names.
            txtInwords.Text = New DcsDll.NoConversion().NoConvertion(dblBill, True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
            ' The second screen is refreshed only for a positive bill amount.
            If mytrans.blnShowSecondScreen AndAlso dblBill > 0 Then ShowSecondScreen("BILL")
            WriteToPoleDisplay(StrLastAddeddItemForPOleDisplay, "Amount :" & lblBalance.Text)
            Me.Text = mytrans.MVchType & "  [" & IIf(mytrans.BlnEditMode, "Edit Mode", "New Mode") & "]  Voucher No.: " & txtvchnoPrefix.Text & txtVchNo.Text
            mecaption.Text = Me.Text
            ' Every recalculation marks the window as changed, whether or not a value changed.
            blnIsWindowDirty = True
        Catch ex As Exception
        Finally
            ' The guard is cleared in Finally because the Catch above swallows errors. Left set,
            ' it would block every later call to CALCTOTAL.
            mblnInCalcTotal = False
        End Try
    End Sub

    ''' <summary>
    ''' The printed tax table: one line per tax percent with its taxable value and CGST, SGST and
    ''' IGST (or VAT in tax mode 1) columns, only for the taxes the bill uses.
    ''' </summary>
    Private Function GetTaxSplitString() As String
        Try
            ' Mode 1 prints a VAT column instead of the GST columns.
            Dim blnVAT As Boolean = cmbTaxMode.SelectedIndex >= 0 AndAlso Val(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1
            ' The list keeps tax percents in the order they first appear on the bill, and the
            ' table lines follow that order.
            Dim lstPer As New List(Of Double)
            Dim dicTaxable As New Dictionary(Of Double, Double), dicCGST As New Dictionary(Of Double, Double)
            Dim dicSGST As New Dictionary(Of Double, Double), dicIGST As New Dictionary(Of Double, Double), dicVAT As New Dictionary(Of Double, Double)
            For i As Integer = 0 To dgvItem.RowCount - 1
                If Not IsItemRow(i) Then Continue For
                Dim dblPer As Double = Val(dgvItem.Item(ctaxPer, i).Value & "")
                If Not lstPer.Contains(dblPer) Then
                    lstPer.Add(dblPer)
                    ' Every dictionary is given the new percent at once, so the sums below never
                    ' read a missing key.
                    dicTaxable(dblPer) = 0 : dicCGST(dblPer) = 0 : dicSGST(dblPer) = 0 : dicIGST(dblPer) = 0 : dicVAT(dblPer) = 0
                End If
                ' The taxable column adds the non-taxable value too, so a 0% line still shows its
                ' value.
                dicTaxable(dblPer) += Val(dgvItem.Item(ctaxable, i).Value & "") + Val(dgvItem.Item(cNonTaxable, i).Value & "")
                dicCGST(dblPer) += Val(dgvItem.Item(cCGST, i).Value & "")
                dicSGST(dblPer) += Val(dgvItem.Item(cSGST, i).Value & "")
                dicIGST(dblPer) += Val(dgvItem.Item(cIGST, i).Value & "")
                ' ctax holds each line's whole tax in any mode, and it is summed here as VAT.
                dicVAT(dblPer) += Val(dgvItem.Item(ctax, i).Value & "")
            Next
            ' A column is printed only when its total over the bill is not zero; an intra-state
            ' GST bill, for example, gets no IGST column.
            Dim blnCGST As Boolean = dicCGST.Values.Sum() <> 0, blnIGST As Boolean = dicIGST.Values.Sum() <> 0, blnVATUsed As Boolean = blnVAT AndAlso dicVAT.Values.Sum() <> 0
            Dim strHead As String = Aligntext("Tax%", 8, 1, False) & Aligntext("Taxable", 12, 2, False)
            If blnVATUsed Then strHead &= Aligntext("VAT", 12, 2, False)
            If Not blnVAT AndAlso blnCGST Then strHead &= Aligntext("CGST", 8, 2, False) & Aligntext("SGST", 9, 2, False)
            If Not blnVAT AndAlso blnIGST Then strHead &= Aligntext("IGST", 10, 2, False)
            ' The rule is as long as the header, so it matches whichever columns were chosen.
            Dim strRule As String = New String("_"c, strHead.Length)
            Dim strSplit As String = strRule & vbCrLf & strHead & vbCrLf & strRule & vbCrLf
            For Each dblPer As Double In lstPer
                strSplit &= Aligntext(FormatAmt(dblPer, ""), 8, 1, False) & Aligntext(FormatAmt(dicTaxable(dblPer), ""), 12, 2, False)
                If blnVATUsed Then strSplit &= Aligntext(FormatAmt(dicVAT(dblPer), ""), 12, 2, False)
                If Not blnVAT AndAlso blnCGST Then strSplit &= Aligntext(FormatAmt(dicCGST(dblPer), ""), 8, 2, False) & Aligntext(FormatAmt(dicSGST(dblPer), ""), 9, 2, False)
                If Not blnVAT AndAlso blnIGST Then strSplit &= Aligntext(FormatAmt(dicIGST(dblPer), ""), 10, 2, False)
                strSplit &= vbCrLf
            Next
            Return strSplit & strRule
        Catch ex As Exception
            ' Any error returns an empty table text.
            Return ""
        End Try
    End Function
#End Region

#Region "Party"
    ''' <summary>
    ''' Finds the customer by alias (or by mobile number when MobileNumber is given) and fills the
    ''' party fields, the profile panel, its outstanding and points, and the customer's bill
    ''' discount. Returns False when no ledger matches.
    ''' </summary>
    Public Function FillParty(ByVal SearchString As String, Optional ByVal MobileNumber As String = "") As Boolean
        Try
            ' Nothing arguments are treated as "", and with both empty the method returns False
            ' without a query.
            If SearchString Is Nothing Then SearchString = ""
            If MobileNumber Is Nothing Then MobileNumber = ""
            If SearchString.Trim = "" And MobileNumber.Trim = "" Then Return False
            Dim rsParty As New sqlControl
            ' A mobile number, when given, is searched instead of the alias.
            If MobileNumber.Trim <> "" Then
                rsParty.AddParam("@Key", MobileNumber.Trim)
                ' When several ledgers share the key, the lowest LID is taken.
                rsParty.Open("Select top 1 LID,LAliasName,LName,Address,MobileNo,EmailAddress,Fax,StateID,DiscPer from tblLedger where MobileNo=@Key order by LID")
            Else
                rsParty.AddParam("@Key", SearchString.Trim)
                rsParty.Open("Select top 1 LID,LAliasName,LName,Address,MobileNo,EmailAddress,Fax,StateID,DiscPer from tblLedger where LAliasName=@Key order by LID")
            End If
            If rsParty.eof Then Return False
            txtpartySearch.Text = rsParty("LAliasName") & ""
            txtpartySearch.Tag = Val(rsParty("LID") & "")
            txtpartyName.Text = rsParty("LName") & ""
            txtpartyName.Tag = Val(rsParty("LID") & "")
            txtpartyAddress.Text = rsParty("Address") & ""
            txtMobileNo.Text = rsParty("MobileNo") & ""
            txtEmail.Text = rsParty("EmailAddress") & ""
            ' The buyer's GST number is read from the ledger's Fax column; CALCTOTAL uses its
            ' length for flood cess and the GSTR1 section.
            txtGSTNo.Text = rsParty("Fax") & ""
            ' The ledger's state is selected when it has one, otherwise the company's, and this
            ' decides whether CALCTOTAL splits GST or charges IGST.
            If Val(rsParty("StateID") & "") > 0 Then cmbStateCode.SelectItem(CInt(Val(rsParty("StateID") & ""))) Else cmbStateCode.SelectItem(DCSApp.stateID)
            ' Setting 1 takes the bill discount from the customer's account.
            If mytrans.IntFillBillDiscountNoneCA = 1 AndAlso Val(rsParty("DiscPer") & "") > 0 Then txtDiscper.Text = Val(rsParty("DiscPer") & "")
            ' The outstanding is read before CALCTOTAL runs, so a credit bill is counted at the
            ' lblBalance shown before this recalculation.
            txtpartyoutstanding.Text = GetOutstandingAmount(True)
            lblCustomerPoints.Text = GetCustomerPoints()
            ' The totals are worked out again for the new state, GST number and bill discount.
            CALCTOTAL()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The customer's balance up to the voucher date, leaving out this voucher's own postings, and
    ''' this bill when it is on credit. True gives the total alone; False the three printed lines.
    ''' "" for a walk-in customer (ledger 101 or below).
    ''' </summary>
    Private Function GetOutstandingAmount(ByVal blnOutstandingOnly As Boolean) As String
        Try
            If Val(txtpartyName.Tag & "") <= 101 Then Return ""
            Dim rsBal As New sqlControl
            rsBal.AddParam("@LID", Val(txtpartyName.Tag & ""))
            rsBal.AddParam("@VchDate", dtpVchDate.Value.Date)
            rsBal.AddParam("@RefID", Val(txtVchNo.Tag & ""))
            rsBal.AddParam("@VchTypeID", mytrans.MVchTypeID)
            ' Debits less credits on the customer's ledger up to the voucher date. This voucher's
            ' own postings, matched by RefID and voucher type, are left out, so a saved bill being
            ' edited is counted only once, through dblCurrent.
            rsBal.Open("SELECT SUM(AmountD - AmountC) AS Balance FROM tblVoucher WHERE DrLID=@LID AND VchDate<=@VchDate AND NOT (RefID=@RefID AND VchTypeID=@VchTypeID)")
            Dim dblPrevious As Double = 0
            ' Val of an empty sum reads as 0, so a customer with no postings has a previous
            ' balance of 0.
            If Not rsBal.eof Then dblPrevious = Val(rsBal("Balance") & "")
            ' This bill counts only when the mode of payment reads CREDIT: a previous balance of
            ' 500 and a credit bill of 200 give 700.
            Dim dblCurrent As Double = IIf(cmbMOP.Text.ToUpper = "CREDIT", Val(lblBalance.Text), 0)
            If blnOutstandingOnly Then Return Format(dblPrevious + dblCurrent, DCSApp.GBizAmt)
            Return "Previous Balance :" & Format(dblPrevious, DCSApp.GBizAmt) & vbCrLf &
                   "Current  Invoice :" & Format(dblCurrent, DCSApp.GBizAmt) & vbCrLf &
                   "TotalOutstanding :" & Format(dblPrevious + dblCurrent, DCSApp.GBizAmt)
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

#Region "Offers"
    ''' <summary>
    ''' Applies the item offers in force on the voucher date, day and time to the lines whose stock
    ''' ID is in StrItemIDs (",12,15"): free units of the same or another item come as offer lines
    ''' at rate 0, rate discounts and fixed rates go on the line (on MaxRationing units at most).
    ''' The quantity before the offer is kept in the free-quantity cell's Tag. A gift voucher number
    ''' in txtGiftVoucherNo is then valued into txtGvDiscount.
    ''' </summary>
    Private Sub fillOffersTogrid(ByVal StrItemIDs As String)
        Try
            ' Item offers are looked at only when the voucher applies offers and the list holds at
            ' least one ID.
            If mytrans.BLNAPPLYOFFER AndAlso StrItemIDs.Replace(",", "").Trim <> "" Then
                ' Commas around the list and each ID make the match exact: ",12,15" becomes
                ' ",,12,15,", which has ",12," but not ",112,".
                Dim strList As String = "," & StrItemIDs.Replace(" ", "") & ","
                ' The row count is read once, so rows added past it during the loop are not
                ' visited.
                Dim intRows As Integer = dgvItem.RowCount
                For i As Integer = 0 To intRows - 1
                    ' Offer lines are skipped, so a free line never triggers another offer.
                    If Not IsItemRow(i) OrElse Val(dgvItem.Item(cBlnOfferItem, i).Value & "") = 1 Then Continue For
                    Dim lngStockID As Long = Val(dgvItem.Item(1, i).Tag & "")
                    If InStr(strList, "," & lngStockID & ",") = 0 Then Continue For
                    ApplyItemOffer(i, lngStockID)
                Next
            End If
            If txtGiftVoucherNo.Text.Trim <> "" Then
                Dim rsGift As New sqlControl
                rsGift.AddParam("@No", txtGiftVoucherNo.Text.Trim)
                rsGift.AddParam("@VchDate", dtpVchDate.Value.Date)
                rsGift.Open("SELECT V.GiftVchAmount, G.GiftEligibilityBuyAmt, G.GiftVoucherDiscountAmt, G.GiftVoucherDiscountPer FROM tblGiftVoucher V INNER JOIN tblOfferGift G ON V.OfferGiftID = G.ID " &
                            "WHERE V.GiftVoucherNo=@No AND V.STATUS='ACTIVE' AND @VchDate BETWEEN V.GiftVchStartDate AND V.GiftVchEndDate")
                Dim dblGift As Double = 0
                ' The gift voucher currently on the bill is added back, so valuing it again starts
                ' from the same amount: a balance of 900 with 100 redeemed gives 1000.
                Dim dblBill As Double = Val(lblBalance.Text) + Val(txtGvDiscount.Text)
                If Not rsGift.eof AndAlso dblBill >= Val(rsGift("GiftEligibilityBuyAmt") & "") Then
                    ' The voucher's own amount is used first, then the offer's discount amount,
                    ' then its percent of the bill; the result never exceeds the bill.
                    dblGift = Val(rsGift("GiftVchAmount") & "")
                    If dblGift <= 0 Then dblGift = Val(rsGift("GiftVoucherDiscountAmt") & "")
                    If dblGift <= 0 Then dblGift = dblBill * Val(rsGift("GiftVoucherDiscountPer") & "") / 100
                    If dblGift > dblBill Then dblGift = dblBill
                End If
                ' A voucher that is not found, or a bill below the eligibility amount, sets the
                ' gift discount to 0.
                txtGvDiscount.Text = Format(dblGift, DCSApp.GBizAmt)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>The first offer in force for the line's stock on the voucher day and time.</summary>
    Private Sub ApplyItemOffer(ByVal RowIndex As Integer, ByVal lngStockID As Long)
        Dim rsOffer As New sqlControl
        rsOffer.AddParam("@StockID", lngStockID)
        rsOffer.AddParam("@VchDate", dtpVchDate.Value.Date)
        rsOffer.Open("SELECT I.OfferType, I.BuyQty, I.FreeQty, I.RateDisPer, I.FixedRate, I.OfferStockID, I.MaxRationing, I.WhenBillAmtGreaterThan, O.DayBoundary, O.SetTimeBoundary, " &
                     "CAST(O.BoundaryFromTime AS varchar(50)) AS BoundaryFromTime, CAST(O.BoundaryToTime AS varchar(50)) AS BoundaryToTime FROM tblOffer O INNER JOIN tblOfferItems I ON O.ID = I.ID " &
                     "WHERE ISNULL(O.ActiveStatus,0)=1 AND @VchDate BETWEEN O.OfferStartDate AND O.OfferEndDate AND I.SellingStockID=@StockID")
        ' Offers are tried in the order returned; the first one in force whose buy quantity the
        ' line reaches is applied and the loop ends.
        Do While Not rsOffer.eof
            Dim blnInForce As Boolean = True
            Dim strDays As String = rsOffer("DayBoundary") & ""
            ' When the offer names days, the voucher date's day name must appear in them, compared
            ' without case; an empty value allows every day.
            If strDays <> "" AndAlso InStr(strDays, GetDayWeekFromdate(dtpVchDate.Value), CompareMethod.Text) = 0 Then blnInForce = False
            ' The time window counts only when it is switched on and both times parse. It is open
            ' at both ends, so an offer from 10:00 does not apply at exactly 10:00.
            If blnInForce AndAlso Val(rsOffer("SetTimeBoundary") & "") <> 0 AndAlso IsDate(rsOffer("BoundaryFromTime") & "") AndAlso IsDate(rsOffer("BoundaryToTime") & "") Then
                Dim tsNow As TimeSpan = dtpVchTime.Value.TimeOfDay
                blnInForce = CDate(rsOffer("BoundaryFromTime")).TimeOfDay < tsNow AndAlso tsNow < CDate(rsOffer("BoundaryToTime")).TimeOfDay
            End If
            ' With a bill threshold set, lblBalance must be above it, not equal to it.
            If blnInForce AndAlso Val(rsOffer("WhenBillAmtGreaterThan") & "") > 0 AndAlso Val(lblBalance.Text) <= Val(rsOffer("WhenBillAmtGreaterThan") & "") Then blnInForce = False
            Dim dblQtyRow As Double = Val(dgvItem.Item(cQty, RowIndex).Value & "")
            Dim dblBuy As Double = Val(rsOffer("BuyQty") & "")
            If blnInForce AndAlso dblQtyRow >= dblBuy Then
                Dim dblRation As Double = Val(rsOffer("MaxRationing") & "")
                ' The offer repeats for each whole buy quantity: 7 units with a buy quantity of 3
                ' give 2 times; a buy quantity of 0 gives 1.
                Dim dblTimes As Double = IIf(dblBuy > 0, Int(dblQtyRow / dblBuy), 1)
                Dim dblRate As Double = Val(dgvItem.Item(cRate, RowIndex).Value & "")
                ' The quantity before any offer is kept in the free-quantity cell's Tag.
                dgvItem.Item(cFree, RowIndex).Tag = dblQtyRow
                Select Case (rsOffer("OfferType") & "").ToUpper
                    Case "FREE QUANTITY OF SAME ITEM"
                        ' With 1 free per 3 bought, 7 units give 2 free units, capped at
                        ' MaxRationing when it is set. They come as a fixed-rate line at rate 0.
                        Dim dblFree As Double = dblTimes * Val(rsOffer("FreeQty") & "")
                        If dblRation > 0 AndAlso dblFree > dblRation Then dblFree = dblRation
                        If dblFree > 0 Then createNewRowForOffer(RowIndex, "FIXED RATE", dblFree, 0, 0)
                    Case "RATE DISCOUNT %", "FIXED RATE"
                        Dim blnFixed As Boolean = (rsOffer("OfferType") & "").ToUpper = "FIXED RATE"
                        ' With 10 units and a ration of 4, this line keeps 6 units at its own rate
                        ' and a new line takes 4 units at the offer rate or discount.
                        If dblRation > 0 AndAlso dblQtyRow > dblRation Then
                            ' Only the rationed units get the offer, on a line of their own.
                            dgvItem.Item(cQty, RowIndex).Value = dblQtyRow - dblRation
                            createNewRowForOffer(RowIndex, (rsOffer("OfferType") & "").ToUpper, dblRation, IIf(blnFixed, Val(rsOffer("FixedRate") & ""), dblRate), IIf(blnFixed, 0, Val(rsOffer("RateDisPer") & "")))
                        ElseIf blnFixed Then
                            ' Without a ration limit, the whole line takes the fixed rate or the
                            ' discount percent.
                            dgvItem.Item(cRate, RowIndex).Value = FormatAmt(Val(rsOffer("FixedRate") & ""), "")
                        Else
                            dgvItem.Item(cRateDiscPer, RowIndex).Value = Val(rsOffer("RateDisPer") & "")
                        End If
                    Case "FREE QUANTITY OF DIFFERENT ITEM"
                        Dim dblFree As Double = dblTimes * Val(rsOffer("FreeQty") & "")
                        ' When FreeQty is 0, each whole buy quantity gives one free unit.
                        If dblFree <= 0 Then dblFree = dblTimes
                        If dblRation > 0 AndAlso dblFree > dblRation Then dblFree = dblRation
                        ' The weighing flag is passed as True so that several batches take the
                        ' first row instead of opening the picker.
                        If Val(rsOffer("OfferStockID") & "") > 0 AndAlso fillItemSub("", 0, CInt(Val(rsOffer("OfferStockID") & "")), "", True, "") Then
                            ' The free item is entered at rate 0. CALCTOTAL writes it into the
                            ' pending row, and that row number is read before btnFill_Click clears
                            ' the fields.
                            TXTqTY.Text = dblFree
                            txtRate.Text = 0
                            CALCTOTAL()
                            Dim intOfferRow As Integer = mintPendingRow
                            btnFill_Click(Nothing, Nothing)
                            If intOfferRow >= 0 AndAlso intOfferRow < dgvItem.RowCount Then
                                dgvItem.Item(cBlnOfferItem, intOfferRow).Value = 1
                                ' The free line is flagged as an offer item, so it is not charged
                                ' offers again, and it is drawn in the offer style.
                                StyleGridRow(dgvItem, intOfferRow, 3)
                            End If
                        End If
                End Select
                Exit Do
            End If
            rsOffer.MoveNext()
        Loop
    End Sub
#End Region

#Region "Messaging"
    ''' <summary>Calls a messaging API address and tells whether the message went.</summary>
    Private Sub getresponse(ByVal url As String)
        Try
            ' An empty address, for example when no messaging API is set, sends nothing and shows
            ' nothing.
            If url Is Nothing OrElse url.Trim = "" Then Exit Sub
            ' WebRequest.Create gives a GET request to the address as built, query string
            ' included.
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
            ' The Using block disposes the response, which frees its connection.
            Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
                If response.StatusCode = HttpStatusCode.OK Then
                    NotifyIcon(mytrans.MVchType, "Message Sent", 5000)
                Else
                    MessageBox.Show("Cant send message now. " & response.StatusDescription, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            ' GetResponse throws a WebException for error status codes and network failures, so
            ' most failures are reported here rather than in the Else above.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

End Class
