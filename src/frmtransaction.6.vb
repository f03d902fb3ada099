' Builds bill-level figures for the transaction form from its item grid, mirrors the current bill
' onto a form placed on the last attached monitor, and prices one item line from the entry text
' boxes and the item master grid. calculateBillProfit reads columns of DGVItem and writes three
' summary rows into dgvBillProfit. ShowSecondScreen copies labels, totals and item rows into
' frmSecondScreen and picks its tab. calcItemAmount fills form-level fields such as dblTaxPer and
' dbltaxAmount and writes txtNetAmount.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports InventoryBiz.mdlData
Imports InventoryBiz.clsData
Imports InventoryBiz.mdlUser
Imports InventoryBiz.mdlMain
Imports InventoryBiz.mdlStock
Imports InventoryBiz.mdlVouchertype
Imports InventoryBiz.clsVoucherParameter
Imports DcsDll.DBOperations
Imports DcsDll.FileExchange
Imports DcsDll.SalesCalculationVB6
Imports DcsDll.clsOperationHelper
Imports System.Net.Mail
Imports Newtonsoft.Json
Imports System.Drawing.Drawing2D
Imports Tulpep


Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    'Global constant for GRID COLUMNS

    Private Sub calculateBillProfit()

        ' Row sums use fixed column indexes 7, 8, 9 and 12 plus cPrate. dblNetRate is never reset
        ' inside the loop, so each row multiplies by the running total of columns 7 and 8 so far.
        ' With two rows where column 7 is 10 and column 8 is 2, it is 12 on the first row and 24
        ' on the second.
        Dim intRcnt As Integer
        Dim dblPurcasedValue, dblCostValue, dblRateExclusive, DblSbTotal As Double
        Dim dblSellingPrice, dblNetRate As Double
        Dim rowTotal As String()

        ' Counting starts at index 1, so row 0 never enters the totals.
        For intRcnt = 1 To DGVItem.Rows.Count - 1
            dblSellingPrice = dblSellingPrice + Val(DGVItem.Item(7, intRcnt).Value)
            dblNetRate = dblNetRate + Val(DGVItem.Item(7, intRcnt).Value) + Val(DGVItem.Item(8, intRcnt).Value)
            dblRateExclusive = dblRateExclusive + Val(dblNetRate * Val(DGVItem.Item(12, intRcnt).Value))
            dblPurcasedValue = dblPurcasedValue + Val(dblNetRate * Val(DGVItem.Item(cPrate, intRcnt).Value))
            dblCostValue = dblCostValue + Val(dblNetRate * Val(DGVItem.Item(cPrate, intRcnt).Value))
            DblSbTotal = DblSbTotal + Val(dblNetRate * Val(DGVItem.Item(9, intRcnt).Value))
        Next

        ' Clearing first keeps repeated calls from stacking more summary rows.
        dgvBillProfit.Rows.Clear()

        rowTotal = New String() {"Cost Value Of Goods ", Format(Val(dblCostValue), DCSApp.GBizAmt)}
        dgvBillProfit.Rows.Add(rowTotal)

        ' Cost and purchased values both come from the cPrate column, so both profit rows subtract
        ' the same amount from DblSbTotal.
        rowTotal = New String() {"Profit Based on CostRate ", Format(Val(DblSbTotal - dblCostValue), DCSApp.GBizAmt)}
        dgvBillProfit.Rows.Add(rowTotal)

        rowTotal = New String() {"Profit Based on Purchase Rate ", Format(Val(DblSbTotal - dblPurcasedValue), DCSApp.GBizAmt)}
        dgvBillProfit.Rows.Add(rowTotal)

    End Sub

    Private Sub ShowSecondScreen(ByVal ShowType As String)
        ' UBound above 0 means at least two screens. With a single monitor the method does
        ' nothing.
        If UBound(Screen.AllScreens) > 0 Then
            ' ToUpper makes the mode match case-insensitive. A mode other than BILL, CLEAR, CLOSED
            ' or OPEN changes nothing.
            If ShowType.ToUpper = "BILL" Then

                ' The form goes to the top-left of the last screen in the list, offset by one
                ' pixel.
                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                frmSecondScreen.TabControl1.SelectedIndex = 0
                ' Val turns blank or non-numeric text into 0, so the shown discount is cash
                ' discount plus discount amount.
                frmSecondScreen.lblDiscountTotal.Text = Val(txtCashDiscount.Text.ToString) + Val(txtDiscAmount.Text.ToString)
                frmSecondScreen.lblBalance.Text = lblBalance.Text
                frmSecondScreen.lblItemTotal.Text = DGVItem.RowCount - 1
                frmSecondScreen.lblQtyTotal.Text = dgv.GetValue(1)
                ' Only the "Customer Points :" prefix is removed; the rest of the label text is
                ' copied as is.
                frmSecondScreen.txtCustomerPoints.Text = lblCustomerPoints.Text.ToString.Replace("Customer Points :", "")
                Dim numtoword As New DcsDll.NoConversion
                frmSecondScreen.lblInwords.Text = numtoword.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
                frmSecondScreen.DGVItem.Rows.Clear()
                ' Every row is copied from index 0, by the column names ItemName, Qty, Rate and
                ' NetAmount.
                For i As Integer = 0 To DGVItem.Rows.Count - 1
                    Dim row As String() = New String() {DGVItem.Item("ItemName", i).Value, DGVItem.Item("Qty", i).Value, DGVItem.Item("Rate", i).Value, DGVItem.Item("NetAmount", i).Value}
                    frmSecondScreen.DGVItem.Rows.Add(row)
                Next
            ElseIf ShowType.ToUpper = "CLEAR" Then
                ' CLEAR, CLOSED and OPEN differ only in the selected tab: CLEAR and OPEN pick tab
                ' 2, CLOSED picks tab 1.
                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.DGVItem.Rows.Clear()
                frmSecondScreen.lblDiscountTotal.Text = "0"
                frmSecondScreen.lblBalance.Text = "0"
                frmSecondScreen.lblInwords.Text = "0"
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                frmSecondScreen.TabControl1.SelectedIndex = 2
            ElseIf ShowType.ToUpper = "CLOSED" Then
                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.DGVItem.Rows.Clear()
                frmSecondScreen.lblDiscountTotal.Text = "0"
                frmSecondScreen.lblBalance.Text = "0"
                frmSecondScreen.lblInwords.Text = "0"
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                frmSecondScreen.TabControl1.SelectedIndex = 1
            ElseIf ShowType.ToUpper = "OPEN" Then
                frmSecondScreen.Location = Screen.AllScreens(UBound(Screen.AllScreens)).Bounds.Location + New Point(1, 1)
                frmSecondScreen.Show()
                frmSecondScreen.DGVItem.Rows.Clear()
                frmSecondScreen.lblDiscountTotal.Text = "0"
                frmSecondScreen.lblBalance.Text = "0"
                frmSecondScreen.lblInwords.Text = "0"
                frmSecondScreen.lblClosed.Text = mytrans.CounterClosed
                frmSecondScreen.lblOpen.Text = mytrans.CounterOpen
                frmSecondScreen.lblCustomer.Text = mytrans.CounterBilling
                frmSecondScreen.TabControl1.SelectedIndex = 2
            End If
        End If
    End Sub

    Public Function calcItemAmount() As Integer
        Try
            calcItemAmount = 0
            ' Fewer than 7 master rows ends the method early. No path sets a value other than 0,
            ' so callers get 0 whatever happens.
            If dgvItemMaster.Rows.Count < 7 Then
                calcItemAmount = 0
                Exit Function
            End If
            dgvItemMaster.ColumnCount = 2
            If dgvItemMaster.Rows.Count > 8 Then

                ' The tax percent is read from row 8 only when that row exists. Otherwise
                ' dblTaxPer keeps whatever value it already had.
                dblTaxPer = Val(dgvItemMaster.Item(1, 8).Value)
            End If
            dblItemDiscper = Val(txtItemDiscPer.Text)
            dblQty = Val(txtQty.Text)
            DblRate = Val(txtrate.Text)

            dblGrossValue = Val(txtQty.Text) * Val(txtrate.Text)    'gross val taxable+tax+discamount
            ' A rate of 100 with a 10% rate discount gives 90.
            DblRateAfterRDiscount = DblRate - Val(DblRate) * Val(txtRateDiscPer.Text) / 100 'rate after rate discount

            dblGrossValueAfterRateDiscount = dblGrossValueExclusive 'gross val taxable

            'calculation
            If Val(dgvItemMaster.Item(1, 9).Value) = 1 Then 'incl or excl
                ' A value of 1 in row 9 passes the discounted rate through GetRateExclusive with
                ' dblTaxPer. Any other value uses it unchanged. With fewer than 10 master rows,
                ' this read throws and the Catch handles it.
                DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0) 'rate without tax(only rate)
            Else
                DblRateExclusive = DblRateAfterRDiscount
            End If

            dblGrossValueExclusive = DblRateExclusive * dblQty  'gross val taxable
            ' A percentage discount wins over an amount discount. Quantity 2 at 90 gives 180; 10%
            ' leaves 162. Tax at 5% adds 8.1, so the net is 170.1.
            If dblItemDiscper > 0 Then
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive - (dblGrossValueExclusive * dblItemDiscper / 100) 'taxable value after itemdisc
            ElseIf Val(txtItemDiscAmount.Text) > 0 Then
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive - CDbl((txtItemDiscAmount.Text))
            Else
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive
            End If
            dbltaxAmount = (dbltaxableValueAfterItemDiscount * dblTaxPer) / 100
            dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount
            txtNetAmount.Text = FormatAmt(dblInetamount, "")
            Dim dblDefaultRate As Double = DblRateExclusive
            ' A non-empty Tag recomputes the tax percent from the slab in the Tag and the
            ' tax-exclusive rate, then posts it to sub-grid row 8. This runs after the net amount
            ' is set, so the new percent does not affect this call's total.
            If txtTaxPer.Tag <> "" Then
                txtTaxPer.Text = getSlabbasedTaxRate(txtTaxPer.Tag.ToString, Val(dblDefaultRate))
                AddToSubGrid(8, "Tax%:" & txtTaxPer.Text.ToString, txtTaxPer.Text.ToString, True)
            End If

        Catch ex As Exception
            ' Any error is shown as an information message and is not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

End Class
