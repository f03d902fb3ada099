' Builds two figures for an inward transaction form. One is a bill profit summary totalled over
' every row of the item grid. The other is a single item's net amount, worked out from the entry
' text boxes and the item master grid. calculateBillProfit weights each row's rate columns by
' billed plus free quantity and rewrites dgvBillProfit from scratch. calcItemAmount applies rate
' discount, tax-exclusive conversion, item discount and tax in that order, shows the net, and
' returns a per-unit figure. That figure spreads the net over paid and free quantity before
' CALCTOTAL runs.
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These column indices match the literal DGVItem columns that calculateBillProfit reads for
    ''' sales rates 2 to 5, MRP and purchase rate.
    ''' </summary>
    Private Const cSRate2 As Integer = 21
    Private Const cSRate3 As Integer = 23
    Private Const cSRate4 As Integer = 25
    Private Const cSRate5 As Integer = 27
    Private Const cMRP As Integer = 28
    Private Const cPrate As Integer = 40
#Region "Properties"
#End Region

    Private Sub calculateBillProfit()
        Dim Inc As Integer
        Dim CostValue As Double
        Dim PurchaserateValue As Double
        Dim MRPValue As Double
        Dim SalesValue As Double

        Dim BQty As Double
        Dim BGQty As Double
        Dim dgrow As String()
        Try
            ' The MRatevalue totals are form-level, so they are zeroed here to stop repeated calls
            ' from adding onto old sums; the local totals start at zero on every call.
            MRatevalue1 = 0
            MRatevalue2 = 0
            MRatevalue3 = 0
            MRatevalue4 = 0
            MRatevalue5 = 0
            For Inc = 0 To DGVItem.Rows.Count - 1
                BQty = Val(DGVItem.Item(8, Inc).Value)
                ' Free quantity counts toward value, e.g. qty 10 plus free 2 at cost rate 5 gives
                ' 60 into CostValue.
                BGQty = Val(DGVItem.Item(8, Inc).Value) + Val(DGVItem.Item(9, Inc).Value)
                MRPValue += Val(BGQty * Val(DGVItem.Item(28, Inc).Value))
                PurchaserateValue += Val(BGQty * Val(DGVItem.Item(40, Inc).Value))
                CostValue += Val(BGQty * Val(DGVItem.Item(17, Inc).Value))
                SalesValue += Val(BGQty * Val(DGVItem.Item(10, Inc).Value))
                MRatevalue1 += Val(BGQty * Val(DGVItem.Item(19, Inc).Value))
                MRatevalue2 += Val(BGQty * Val(DGVItem.Item(21, Inc).Value))
                MRatevalue3 += Val(BGQty * Val(DGVItem.Item(23, Inc).Value))
                MRatevalue4 += Val(BGQty * Val(DGVItem.Item(25, Inc).Value))
                MRatevalue5 += Val(BGQty * Val(DGVItem.Item(27, Inc).Value))
            Next

            ' Clearing first leaves only the latest summary rows, so calling this again replaces
            ' the table rather than appending to it.
            dgvBillProfit.Rows.Clear()
            dgrow = {"Cost Value Of Goods ", Format(Val(CostValue), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)
            ' Profit is sales value minus the chosen rate value, e.g. sales 100 against cost 60
            ' shows 40.
            dgrow = {"Profit Based on CostRate ", Format(Val(SalesValue - CostValue), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)
            dgrow = {"Profit Based on Purchase Rate ", Format(Val(SalesValue - PurchaserateValue), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)

            dgrow = {"Sales Rate 1 Total", Format(Val(MRatevalue1), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)

            dgrow = {"Sales Rate 2 Total", Format(Val(MRatevalue2), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)

            dgrow = {"Sales Rate 3 Total", Format(Val(MRatevalue3), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)

            dgrow = {"Sales Rate 4 Total", Format(Val(MRatevalue4), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)

            dgrow = {"Sales Rate 5 Total", Format(Val(MRatevalue5), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)

            dgrow = {"MRP Value", Format(Val(MRPValue), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)
            dgrow = {"Actual Cost Value", Format(Val(CostValue), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)
            dgrow = {"Purchase Value", Format(Val(PurchaserateValue), DCSApp.GBizAmt)}
            dgvBillProfit.Rows.Add(dgrow)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Public Function calcItemAmount() As Double
        Dim ItemRate As Double = 0
        calcItemAmount = 0
        Try
            ItemRate = 0
            ' With fewer than 7 master rows the item is treated as not loaded and 0 is returned
            ' without touching any fields.
            If dgvItemMaster.Rows.Count < 7 Then calcItemAmount = 0 : Exit Function
            dgvItemMaster.ColumnCount = 2

            If dgvItemMaster.Rows.Count > 8 Then
                ' Tax percent comes from master row 11 only when more than 8 rows exist; otherwise
                ' the previous dblTaxPer is kept.
                dblTaxPer = Val(dgvItemMaster.Item(1, 11).Value)
            End If

            dblItemDiscper = Val(txtItemDiscPer.Text)
            dblQty = Val(txtQty.Text)
            ' Parent voucher type 5 prices from sales rate 1, others from txtrate; a 10% rate
            ' discount on 200 gives 180.
            If mytrans.MParentVchTypeID = 5 Then
                DblRate = Val(txtSrate1.Text)
                dblGrossValue = Val(txtQty.Text) * Val(txtSrate1.Text)
                DblRateAfterRDiscount = DblRate - (Val(DblRate) * Val(txtRateDiscPer.Text) / 100)
            Else
                DblRate = Val(txtrate.Text)
                dblGrossValue = Val(txtQty.Text) * Val(txtrate.Text)
                DblRateAfterRDiscount = DblRate - (Val(DblRate) * Val(txtRateDiscPer.Text) / 100)
            End If
            dblGrossValueAfterRateDiscount = dblGrossValueExclusive

            ' A master row 12 value of 1 marks the rate as tax-inclusive, so tax is stripped
            ' through GetRateExclusive before quantities apply.
            If Val(dgvItemMaster.Item(1, 12).Value) = 1 Then
                DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
            Else
                DblRateExclusive = DblRateAfterRDiscount
            End If

            dblGrossValueExclusive = DblRateExclusive * dblQty

            ' Item discount percent wins over a discount amount, e.g. 900 less 10% is 810, then 5%
            ' tax adds 40.5 for a net of 850.5.
            If dblItemDiscper > 0 Then
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive - ((dblGrossValueExclusive * dblItemDiscper / 100))
            ElseIf Val(txtItemDiscAmount.Text) > 0 Then
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive - (txtItemDiscAmount.Text)
            Else
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive
            End If


            dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100
            dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount

            txtNetAmount.Text = FormatAmt(dblInetamount, "")

            Dim sValue As Double
            sValue = DblRateExclusive
            ' The slab tax rate is chosen from the exclusive rate and written back to master row
            ' 11. The tax amount was already computed, so the next call reads it back as
            ' dblTaxPer.
            If txtTaxPer.Tag <> "" Then
                txtTaxPer.Text = getSlabbasedTaxRate(txtTaxPer.Tag.ToString, Val(sValue))
                dgvItemMaster.Item(1, 11).Value = txtTaxPer.Text.ToString
                dgvItemMaster.Item(0, 11).Value = "Tax%:" + txtTaxPer.Text.ToString
            End If
            ' Net over paid plus free units, e.g. 850.5 / (5 + 1) = 141.75; zero total quantity
            ' gives a Double division result instead of an exception.
            calcItemAmount = (dblInetamount) / (Val(txtQty.Text) + Val(txtFree.Text))
            CALCTOTAL()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

End Class
