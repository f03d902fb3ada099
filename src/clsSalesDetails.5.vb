' Works out every per-item and bill-level figure of a sales bill from the item list and bill
' settings in CALCTOTAL. It makes three passes over SalesItems. The first pass finds each item's
' value after the rate discount and the item discount, which gives the base (bilg) for the bill
' discount. The second pass splits bill1 across items in proportion to that base, then recomputes
' tax, cess and net amounts and adds them into the bill totals, round-off and agent commission.
' The third pass works out each item's cost rate, taking a share of bill-level charges or a stored
' weighted average rate, and sums the gap between MRP and rate.
Partial Public Class clsSalesDetails
    Public Sub CALCTOTAL()
        Dim dblBillAmt#, GrossAmtTot#, SalesItemDiscountTot#, RateDiscountTot#, GrossValueTot#, NetValueTot#, dblItemDiscountTot#, Diff#
        Dim cmd%
        Dim dblIrate#, dblItemQty#, bil#, dblIrateDiscAmt#, dblIGrossValueAfterIRateDiscount#, dblRate#, bil1#
        Dim dblIItemDiscount#, dblIAmount#
        Dim dblIGrossValueAfterItemDiscount#, dblCent#, dblIAmountBeforeTax#, dblITaxableAmount#, dblIEDCess#, dblIEDCessAmount#
        Dim bilg#, bili#, bilt#, bilj#, TotalItemDiscount#, TotalSalesItemDiscount#
        Dim dblIExciseableCess1#
        Dim dblICgstAmount#, dblIIgstAmount#, dblISgstAmount#, bil2#, bil3#, CesQualnAmt#
        Dim dblIGrosValueBeforeTaxableAmt#
        Dim dblIGstAmount#
        Dim dblIExciseableCessAmount1#, dblNonTaxable#, dblGrosValueAftTaxableAmt#
        Dim dblIRateAfterDiscount#, dblITaxPercent#, dblICessPercent#, dblIEDCessPercent#, dblIFloodCessPercent#
        Dim dblINonTaxableAmount#, dblIQtyCompCessAmt#, dblIFloodCessAmount#
        Dim givenqty#
        Dim dblIAmount1#
        Dim TaxAmount#
        Dim CGstAmount#
        Dim SGstAmount#
        Dim IGstAmount#
        Dim FloodCessTotAmt#
        Dim QtyCompCessTotAmt#
        Dim CessTotAmount#
        Dim BillQtyDisc#, dblIIrateDiscAmt#
        Dim AgentcommTotal#
        Try
            Dim dblOpeningNet As Double
            dblOpeningNet = 0
            ' Every bill total is reset before the loops. So when the item list is empty and the
            ' method leaves early, these totals read zero, while BillAmt keeps its earlier value.
            AgentCommAmount = 0
            GrossAmt = 0
            SalesItemDiscountTot = 0
            RateDiscountTot = 0
            GrossValueTot = 0
            NetValueTot = 0
            ItemDiscountTotal = 0
            Taxable = 0
            NonTaxable = 0
            TaxAmt = 0
            CGSTTotal = 0
            SGSTTotal = 0
            IGSTTotal = 0
            CessAmountTot = 0
            FloodCessTot = 0
            QtyCompCessAmount = 0
            NetAmount = 0
            ' The bill counts as intrastate only when the application's state equals the bill's
            ' StateID. Later passes read this flag to put GST into CGST/SGST halves or into IGST.
            If DCSApp.stateID = StateID Then
                INTERSTATE = "INTRASTATE"
            Else
                INTERSTATE = "INTERSTATE"
            End If

            BillQtyDisc = 0
            dblIIrateDiscAmt = 0
            bil2 = 0
            bil3 = 0
            ' bili collects item net amounts. It starts from a zero opening value, and the second
            ' pass sets it back to zero before building the final net.
            bili = dblOpeningNet
RST1:
            ' Filter.Categories holds a comma-joined list, and each category is matched with
            ' commas on both sides. For example ",A,B," matches category B but not AB. When an
            ' item is removed, the scan starts again at RST1 because RemoveAt shifts the later
            ' indices and the For bound was fixed when the loop began. Items that stay get the
            ' bill's MaxID and an item master id resolved from code, batch and stock id.
            For cmd = 0 To SalesItems.Count - 1
                If Filter.Categories <> "" Then
                    If Filter.Categories.Contains("," & SalesItems(cmd).Category & ",") = False Then
                        SalesItems.RemoveAt(cmd)
                        GoTo RST1
                    Else
                        SalesItems(cmd).MaxID = MaxID
                        SalesItems(cmd).itemid = getitemmasterID(SalesItems(cmd).ItemCode, SalesItems(cmd).BatchUnique, SalesItems(cmd).ItemStockID)
                    End If
                Else
                    SalesItems(cmd).MaxID = MaxID
                    SalesItems(cmd).itemid = getitemmasterID(SalesItems(cmd).ItemCode, SalesItems(cmd).BatchUnique, SalesItems(cmd).ItemStockID)
                End If
            Next
            ' With no items left after filtering, nothing more is calculated.
            If SalesItems.Count <= 0 Then Exit Sub
            If SalesItems.Count > 1 Then

            End If
            ' The first pass finds each item's provisional values. Its taxable and non-taxable
            ' sums, and bili, are replaced in the second pass. Only bilg, the gross, discount and
            ' quantity totals carry forward.
            For cmd = 0 To SalesItems.Count - 1
                If Filter.blnReduceFromRate = True Then
                    ' The reduced rate is written back to the item's Rate, so it becomes the
                    ' starting rate for anything that later reads that field.
                    SalesItems(cmd).Rate = SalesItems(cmd).Rate - ((SalesItems(cmd).Rate * Filter.RateDiscountPercentage) / 100)
                End If
                dblIrate = Val(SalesItems(cmd).Rate)
                dblItemQty = Val(SalesItems(cmd).Qty)
                ' Adds billed and free quantity into one total. For example, 10 sold plus 2 free
                ' adds 12.
                BillQtyDisc = BillQtyDisc + dblItemQty + Val(SalesItems(cmd).Free)

                SalesItems(cmd).SlNo = cmd + 1
                ' bilt collects the value at MRP of the billed quantity. Free units are not
                ' included.
                bilt = bilt + (dblItemQty * Val(SalesItems(cmd).MRP))
                dblIrateDiscAmt = Val(SalesItems(cmd).IrateDiscPer)
                ' Applies the item's rate-discount percentage. A rate of 100 with 10% gives 90.
                dblIRateAfterDiscount = dblIrate - ((dblIrate * dblIrateDiscAmt) / 100)

                dblITaxPercent = Val(SalesItems(cmd).TaxPer)
                dblICessPercent = Val(SalesItems(cmd).IcessPercent)
                dblIEDCessPercent = Val(SalesItems(cmd).IQtyCompCessPer)
                If (ParentVchtypeID = 1) Or (ParentVchtypeID = 3) Then dblIFloodCessPercent = Val(SalesItems(cmd).IFloodCessPer)
                ' For tax-inclusive rates, tax and cess are taken out of the discounted rate
                ' through GetRateExclusive. When blnKFCEExclusiveOfTax is set, the flood cess
                ' percentage is left out of what gets removed. Exclusive rates are used as they
                ' stand.
                If Val(SalesItems(cmd).RateInclusive) = 1 Then
                    If mytrans.blnKFCEExclusiveOfTax = True Then
                        dblRate = GetRateExclusive(Val(dblIRateAfterDiscount), Val(dblICessPercent + dblITaxPercent), 0, 0, 0, 0)
                    Else
                        dblRate = GetRateExclusive(Val(dblIRateAfterDiscount), Val(dblICessPercent + dblITaxPercent + dblIFloodCessPercent), 0, 0, 0, 0)
                    End If

                Else
                    dblRate = Val(dblIRateAfterDiscount)
                End If
                ' Gross is the exclusive rate times the billed quantity. For example, 90 × 2 gives
                ' 180. Free units carry no value here.
                dblIAmountBeforeTax = (dblRate * dblItemQty)
                SalesItems(cmd).GrossAmount = dblIAmountBeforeTax
                GrossAmtTot = GrossAmtTot + dblIAmountBeforeTax
                dblIAmount = (dblItemQty * dblRate)
                SalesItems(cmd).GrossValueAfterRateDiscount = dblIAmount

                ' The money value of the rate discount, qty × (original rate − discounted rate),
                ' replaces the percentage in IrateDiscPer. For example, 2 × (100 − 90) stores 20.
                dblIIrateDiscAmt = dblItemQty * (dblIrate - dblIRateAfterDiscount)
                SalesItems(cmd).IrateDiscPer = dblIIrateDiscAmt
                TotalItemDiscount = TotalItemDiscount + dblIIrateDiscAmt
                TotalSalesItemDiscount = TotalSalesItemDiscount + Val(dblIAmount)


                ' A positive item discount percentage takes priority and recomputes the amount.
                ' For example, 5% of 180 gives 9. Otherwise a fixed amount already on the item is
                ' kept, and with neither set the discount stays zero.
                SalesItems(cmd).ItemDiscount = 0
                If Val(SalesItems(cmd).ItemDiscountPer) > 0 Then
                    SalesItems(cmd).ItemDiscount = dblIAmount * Val(Val(SalesItems(cmd).ItemDiscountPer)) / 100
                    dblItemDiscountTot = dblItemDiscountTot + Val(SalesItems(cmd).ItemDiscount)
                ElseIf Val(SalesItems(cmd).ItemDiscount.ToString) > 0 Then
                    SalesItems(cmd).ItemDiscount = Val(SalesItems(cmd).ItemDiscount.ToString)
                    dblItemDiscountTot = dblItemDiscountTot + Val(SalesItems(cmd).ItemDiscount)
                End If
                dblIGrossValueAfterItemDiscount = dblIAmount - Val(SalesItems(cmd).ItemDiscount)
                ' bilg is the base for the bill-level discount: the sum of item values after item
                ' discounts.
                bilg = bilg + dblIGrossValueAfterItemDiscount

                dblIAmount1 = dblIGrossValueAfterItemDiscount

                ' A zero tax percentage makes the whole item value non-taxable, with no GST.
                If Val(SalesItems(cmd).TaxPer) > 0 Then
                    dblINonTaxableAmount = 0
                    dblIGstAmount = (dblIAmount1 * Val(Val(SalesItems(cmd).TaxPer))) / 100
                Else
                    dblIGstAmount = 0
                    dblINonTaxableAmount = dblIAmount1
                End If

                ' CalculationID chooses the tax treatment. Mode 0 books everything as non-taxable
                ' with no tax. Mode 1 splits taxable and non-taxable but records no tax yet. Mode
                ' 2 also records GST, split by the interstate flag.
                If CalculationID = 0 Then
                    SalesItems(cmd).ITaxableAmount = 0
                    SalesItems(cmd).InonTaxableAmount = dblIAmount1
                    SalesItems(cmd).TaxAmount = 0
                    SalesItems(cmd).CGSTTaxAmt = 0
                    SalesItems(cmd).SGSTTaxAmt = 0
                    SalesItems(cmd).IGSTTaxAmt = 0
                    SalesItems(cmd).CGSTTaxPer = 0
                    SalesItems(cmd).SGSTTaxPer = 0
                    SalesItems(cmd).IGSTTaxPer = 0
                ElseIf CalculationID = 1 Then
                    If Val(SalesItems(cmd).TaxPer) > 0 Then
                        SalesItems(cmd).ITaxableAmount = dblIAmount1
                        SalesItems(cmd).InonTaxableAmount = 0
                    Else
                        SalesItems(cmd).InonTaxableAmount = dblIAmount1
                        SalesItems(cmd).ITaxableAmount = 0
                    End If
                    SalesItems(cmd).CGSTTaxAmt = 0
                    SalesItems(cmd).SGSTTaxAmt = 0
                    SalesItems(cmd).IGSTTaxAmt = 0
                    SalesItems(cmd).CGSTTaxPer = 0
                    SalesItems(cmd).SGSTTaxPer = 0
                    SalesItems(cmd).IGSTTaxPer = 0
                ElseIf CalculationID = 2 Then
                    If Val(SalesItems(cmd).TaxPer) > 0 Then
                        SalesItems(cmd).ITaxableAmount = dblIAmount1
                        SalesItems(cmd).InonTaxableAmount = 0
                    Else
                        SalesItems(cmd).InonTaxableAmount = dblIAmount1
                        SalesItems(cmd).ITaxableAmount = 0
                    End If
                    SalesItems(cmd).TaxAmount = dblIGstAmount
                    If INTERSTATE.ToString = "INTERSTATE" Then
                        SalesItems(cmd).CGSTTaxAmt = 0
                        SalesItems(cmd).SGSTTaxAmt = 0
                        SalesItems(cmd).IGSTTaxAmt = dblIGstAmount
                        SalesItems(cmd).CGSTTaxPer = 0
                        SalesItems(cmd).SGSTTaxPer = 0
                        SalesItems(cmd).IGSTTaxPer = Val(SalesItems(cmd).TaxPer)
                    Else
                        ' For intrastate bills the GST is halved into CGST and SGST. For example,
                        ' 18% on 171 is 30.78, booked as 15.39 each at 9% each.
                        SalesItems(cmd).CGSTTaxAmt = Format(dblIGstAmount * 0.5, DCSApp.GBizAmtClc)
                        SalesItems(cmd).SGSTTaxAmt = Format(dblIGstAmount * 0.5, DCSApp.GBizAmtClc)
                        SalesItems(cmd).IGSTTaxAmt = 0
                        SalesItems(cmd).CGSTTaxPer = Val(SalesItems(cmd).TaxPer) * 0.5
                        SalesItems(cmd).SGSTTaxPer = Val(SalesItems(cmd).TaxPer) * 0.5
                        SalesItems(cmd).IGSTTaxPer = 0
                    End If
                End If
                ' Provisional taxable and non-taxable sums. They are set back to zero before the
                ' second pass rebuilds them.
                If Val(SalesItems(cmd).TaxPer) > 0 Then
                    bil2 = bil2 + dblIAmount1
                Else
                    bil3 = bil3 + dblIAmount1
                End If

                SalesItems(cmd).ITaxableAmount = Format(Val(SalesItems(cmd).ITaxableAmount), DCSApp.GBizAmt)

                SalesItems(cmd).GrossValueAfterRateDiscount = dblIAmount1
                dblIGstAmount = Format(Val(dblIGstAmount), DCSApp.GBizAmtClc)
                TaxAmount += Format(Val(dblIGstAmount), DCSApp.GBizAmtClc)
                ' This provisional net, item value plus GST, is overwritten in the second pass.
                SalesItems(cmd).INetAmount = dblIAmount1 + dblIGstAmount
                bili = Val(bili) + SalesItems(cmd).INetAmount
            Next
            ' If the bill discount was entered as an amount, its percentage is worked out against
            ' bilg. For example, 50 on a bilg of 1000 gives 5%. Otherwise the amount is worked out
            ' from the percentage, and it is zero when no percentage is set.
            If CBool(BlnBillDiscAmtEntry) = True Then
                DiscPer = 0
                If Val(SalesDiscount) > 0 Then
                    DiscPer = Format(Val(SalesDiscount) / bilg * 100, DCSApp.GBizAmtClc)
                End If
            Else
                SalesDiscount = 0
                If Val(DiscPer) > 0 Then SalesDiscount = Format((bilg * Val(DiscPer)) / 100, DCSApp.GBizAmtClc)
            End If
            ' bil1 is the bill-level amount that the second pass spreads across items. Here it is
            ' a local that nothing else assigns, so it stays zero.
            bil1 = Val(bil1)
            bili = 0
            bil2 = 0
            bil3 = 0
            dblIGstAmount = 0
            TaxAmount = 0
            dblIFloodCessAmount = 0
            Dim CalcRate#, GivenRate#, MrpRate#, MrpValDiff#
            bilj = Val(OtherExpense) - Val(CashDiscount) - Val(bil1)
            MrpValDiff = 0
            dblITaxableAmount = 0
            Dim BillCessAmt#
            Dim dblIRateIncTaxTot As Double
            Dim BillFloodCessamt#, BillQtyCessamt#
            Dim dblIFloodCessTotAmt As Double
            ' The second pass recomputes every item from its taxable or non-taxable value less its
            ' share of bil1. It then fills the bill totals.
            For cmd = 0 To SalesItems.Count - 1
                dblITaxPercent = Val(SalesItems(cmd).TaxPer)
                dblICessPercent = Val(SalesItems(cmd).IcessPercent)
                dblIEDCessPercent = Val(SalesItems(cmd).IQtyCompCessPer)
                dblIFloodCessPercent = Val(SalesItems(cmd).IFloodCessPer)
                SalesItems(cmd).SalesItemDiscount = 0
                dblIGrossValueAfterItemDiscount = Val(SalesItems(cmd).GrossValueAfterRateDiscount)
                ' Each item's share of bil1 is proportional to its value within bilg. The bilg > 0
                ' check avoids dividing by zero when every item value is zero.
                If bilg > 0 Then SalesItems(cmd).SalesItemDiscount = (bil1 / bilg * dblIGrossValueAfterItemDiscount)
                If Val(SalesItems(cmd).TaxPer) > 0 Then
                    dblITaxableAmount = Val(SalesItems(cmd).ITaxableAmount) - Val(SalesItems(cmd).SalesItemDiscount)
                    dblINonTaxableAmount = 0
                Else
                    dblINonTaxableAmount = Val(SalesItems(cmd).InonTaxableAmount) - Val(SalesItems(cmd).SalesItemDiscount)
                    dblITaxableAmount = 0
                End If
                SalesItems(cmd).ITaxableAmount = dblITaxableAmount
                SalesItems(cmd).InonTaxableAmount = dblINonTaxableAmount

                ' GST and the percentage cess are charged on the adjusted taxable amount. The
                ' quantity-based cess is per unit: 2 units at 1.5 gives 3.
                dblIGstAmount = (Val(SalesItems(cmd).ITaxableAmount) * Val(SalesItems(cmd).TaxPer)) / 100
                dblIEDCessAmount = (Val(SalesItems(cmd).ITaxableAmount) * Val(dblICessPercent)) / 100
                dblIQtyCompCessAmt = Val(SalesItems(cmd).Qty) * Val(dblIEDCessPercent)

                ' Flood cess is charged only in mode 2 and only for a party whose GSTIN is empty.
                ' Modes 0 and 1 set it to zero.
                If CalculationID = 2 Then
                    If PARTYGSTIN = "" Then
                        dblIFloodCessAmount = (Val(SalesItems(cmd).ITaxableAmount) * Val(dblIFloodCessPercent)) / 100
                    End If
                Else
                    dblIFloodCessAmount = 0
                End If
                SalesItems(cmd).IcessAmt = dblIEDCessAmount
                SalesItems(cmd).iFloodCessAmt = dblIFloodCessAmount
                BillFloodCessamt += dblIFloodCessAmount
                BillCessAmt = BillCessAmt + dblIEDCessAmount
                BillQtyCessamt += dblIQtyCompCessAmt

                ' Mode 0 clears the taxable amount and every GST figure. Cess amounts still go
                ' into the item's net below.
                If CalculationID = 0 Then
                    SalesItems(cmd).ITaxableAmount = 0
                    SalesItems(cmd).TaxAmount = 0
                    SalesItems(cmd).CGSTTaxAmt = 0
                    SalesItems(cmd).SGSTTaxAmt = 0
                    SalesItems(cmd).IGSTTaxAmt = 0
                ElseIf CalculationID = 1 Then
                    If Val(SalesItems(cmd).TaxPer) > 0 Then
                        SalesItems(cmd).ITaxableAmount = Val(SalesItems(cmd).ITaxableAmount)
                        SalesItems(cmd).InonTaxableAmount = 0
                    Else
                        SalesItems(cmd).InonTaxableAmount = Val(SalesItems(cmd).InonTaxableAmount)
                        SalesItems(cmd).ITaxableAmount = 0
                    End If
                    SalesItems(cmd).TaxAmount = dblIGstAmount
                    SalesItems(cmd).CGSTTaxAmt = 0
                    SalesItems(cmd).SGSTTaxAmt = 0
                    SalesItems(cmd).IGSTTaxAmt = 0
                ElseIf CalculationID = 2 Then
                    SalesItems(cmd).TaxAmount = dblIGstAmount
                    If Val(SalesItems(cmd).TaxPer) > 0 Then
                        SalesItems(cmd).ITaxableAmount = Val(SalesItems(cmd).ITaxableAmount)
                        SalesItems(cmd).InonTaxableAmount = 0
                    Else
                        SalesItems(cmd).InonTaxableAmount = Val(SalesItems(cmd).InonTaxableAmount)
                        SalesItems(cmd).ITaxableAmount = 0
                    End If
                    If INTERSTATE = "INTERSTATE" Then
                        SalesItems(cmd).CGSTTaxAmt = 0
                        SalesItems(cmd).SGSTTaxAmt = 0
                        SalesItems(cmd).IGSTTaxAmt = dblIGstAmount
                    Else
                        SalesItems(cmd).CGSTTaxAmt = dblIGstAmount * 0.5
                        SalesItems(cmd).SGSTTaxAmt = dblIGstAmount * 0.5
                        SalesItems(cmd).IGSTTaxAmt = 0
                    End If
                End If

                ' Running sums of the split GST over items already processed. They become
                ' CGSTTotal, SGSTTotal and IGSTTotal.
                IgstAmount = IgstAmount + Val(SalesItems(cmd).IGSTTaxAmt)
                SgstAmount = SgstAmount + Val(SalesItems(cmd).SGSTTaxAmt)
                CgstAmount = CgstAmount + Val(SalesItems(cmd).CGSTTaxAmt)

                ' In GST mode TaxAmount is rebuilt from the running split sums. In other modes it
                ' adds each item's GST rounded to the calculation format.
                If taxmode.ToString.ToUpper = "GST" Then
                    TaxAmount = FormatAmt(Val(TaxAmount) + Val(IgstAmount) + Val(SgstAmount) + Val(CgstAmount), DCSApp.GBizAmtClc)
                Else
                    TaxAmount = FormatAmt(Val(TaxAmount) + Val(Format(Val(dblIGstAmount), DCSApp.GBizAmtClc)), DCSApp.GBizAmtClc)
                End If
                bil2 = bil2 + Val(SalesItems(cmd).ITaxableAmount)
                bil3 = bil3 + Val(SalesItems(cmd).InonTaxableAmount)

                ' Item net is taxable plus non-taxable plus GST plus percentage cess, flood cess
                ' and quantity cess. For example, 171 + 30.78 with no cess gives 201.78.
                SalesItems(cmd).INetAmount = Format(Val(SalesItems(cmd).ITaxableAmount) + Val(SalesItems(cmd).InonTaxableAmount) + Val(SalesItems(cmd).TaxAmount) + Val(dblIEDCessAmount) + Val(dblIFloodCessAmount) + Val(dblIQtyCompCessAmt), DCSApp.GBizAmtClc)
                bili = Val(bili) + Val(SalesItems(cmd).INetAmount)
                dblItemQty = Val(SalesItems(cmd).Qty)


                'calculating qty free amount

                If Val(SalesItems(cmd).Free) > 0 Then
                    Dim FreeQtyAmount As Double
                    ' Values the free units at the per-unit net before tax. For example, (201.78 −
                    ' 30.78) / 2 = 85.5 per unit, so 1 free unit adds 85.5 to bil. This divides by
                    ' the billed quantity.
                    FreeQtyAmount = (Val(SalesItems(cmd).INetAmount) - Val(SalesItems(cmd).TaxAmount.ToString)) / dblItemQty
                    bil = bil + (FreeQtyAmount * Val(SalesItems(cmd).Free))
                End If

                SalesItems(cmd).ItemDiscount = Format(Val(SalesItems(cmd).ItemDiscount), DCSApp.GBizAmtClc)
                SalesItems(cmd).SalesItemDiscount = Format(Val(SalesItems(cmd).SalesItemDiscount), DCSApp.GBizAmtClc)
                SalesItems(cmd).ITaxableAmount = Format(Val(SalesItems(cmd).ITaxableAmount), DCSApp.GBizAmtClc)
                ' GrossAmount and GrossValueAfterRateDiscount end up equal to the rounded taxable
                ' amount, so for an untaxed item both are zero.
                SalesItems(cmd).GrossAmount = Format(Val(SalesItems(cmd).ITaxableAmount), DCSApp.GBizAmtClc)
                SalesItems(cmd).GrossValueAfterRateDiscount = Format(Val(SalesItems(cmd).ITaxableAmount), DCSApp.GBizAmtClc)
                SalesItems(cmd).TaxAmount = Format(Val(SalesItems(cmd).TaxAmount), DCSApp.GBizAmtClc)
                SalesItems(cmd).IGSTTaxAmt = Format(Val(SalesItems(cmd).IGSTTaxAmt), DCSApp.GBizAmtClc)
                SalesItems(cmd).SGSTTaxAmt = Format(Val(SalesItems(cmd).SGSTTaxAmt), DCSApp.GBizAmtClc)
                SalesItems(cmd).CGSTTaxAmt = Format(Val(SalesItems(cmd).CGSTTaxAmt), DCSApp.GBizAmtClc)
                SalesItems(cmd).INetAmount = Format(Val(SalesItems(cmd).INetAmount), DCSApp.GBizAmtClc)
                SalesItems(cmd).GrossValueAfterRateDiscount = Format(Val(SalesItems(cmd).GrossValueAfterRateDiscount), DCSApp.GBizAmtClc)
                SalesItems(cmd).InonTaxableAmount = Format(Val(SalesItems(cmd).InonTaxableAmount), DCSApp.GBizAmtClc)

                ' Item-level agent commission is a percentage of the rounded item net. This sum is
                ' used only in ITEM mode, or in BILL mode when no percentage follows "@".
                If Val(SalesItems(cmd).IAgentCommPercent) > 0 Then
                    AgentcommTotal = AgentcommTotal + ((Val(SalesItems(cmd).INetAmount) * Val(SalesItems(cmd).IAgentCommPercent)) / 100)
                End If
            Next


            ' The bill totals are rounded from the sums built in the second pass. NetAmount uses
            ' the bill amount format, and most other totals use the calculation format.
            NetAmount = Format(Val(Val(bili)), DCSApp.GBizAmt)
            GrossAmt = Format(Val(GrossAmtTot), DCSApp.GBizAmtClc)
            SalesItemDiscountTot = Format(Val(TotalSalesItemDiscount), DCSApp.GBizAmtClc)
            RateDiscountTot = Format(Val(TotalItemDiscount), DCSApp.GBizAmtClc)
            ItemDiscountTotal = Format(Val(dblItemDiscountTot), DCSApp.GBizAmtClc)
            Taxable = Format(Val(bil2), DCSApp.GBizAmtClc)
            NonTaxable = Format(Val(bil3), DCSApp.GBizAmtClc)
            TaxAmt = Format(Val(TaxAmount), DCSApp.GBizAmtClc)
            CGSTTotal = Format(Val(CgstAmount), DCSApp.GBizAmtClc)
            SGSTTotal = Format(Val(SgstAmount), DCSApp.GBizAmtClc)
            IGSTTotal = Format(Val(IgstAmount), DCSApp.GBizAmtClc)
            CessAmountTot = Format(Val(BillCessAmt), DCSApp.GBizAmtClc)
            QtyCompCessAmount = Format(Val(BillQtyCessamt), DCSApp.GBizAmtClc)
            FloodCessTot = Format(Val(BillFloodCessamt), DCSApp.GBizAmtClc)
            NetAmount = Format(Val(bili), DCSApp.GBizAmt)
            BillQtyDisc = Format(Val(BillQtyDisc), DCSApp.GBizQty)
            bilt = Format(Val(bilt), DCSApp.GBizAmt)
            ' The amount before round-off is net minus cash discount plus other expense. For
            ' example, 1000 − 20 + 5 = 985.
            Diff = Format(Val(bili) - Val(CashDiscount) + Val(OtherExpense), DCSApp.GBizAmtClc)
            dblBillAmt = Diff
            Diff = Format(Val(bili) - Val(CashDiscount) + Val(OtherExpense), DCSApp.GBizAmtClc)
            dblBillAmt = Diff
            ' Round-off mode 0 leaves the amount as is. Mode 4 adds a RoundOFF that was entered by
            ' hand. Any other mode lets RoundOffAmount round to the configured block and stores
            ' the difference in RoundOFF. For example, if 985.40 rounds to 985, RoundOFF becomes
            ' −0.40.
            If mytrans.IntRoundOffMode > 0 Then
                If mytrans.IntRoundOffMode = 4 Then
                    dblBillAmt = Diff + Val(RoundOFF)
                Else
                    Dim bi# = 0
                    bi = RoundOffAmount(Diff, mytrans.IntRoundOffMode, mytrans.DBLRoundOffBlock, 2)
                    RoundOFF = Format(bi - Val(Val(dblBillAmt)), DCSApp.GBizAmt)
                    dblBillAmt = bi
                End If
            End If
            dblBillAmt = Format(Val(dblBillAmt), DCSApp.GBizAmtClc)

            ' AgentCommMode "ITEM" uses the per-item sum and "NONE" gives zero. Any value
            ' containing "BILL" (matched case-insensitively) takes the percentage after "@" from
            ' the bill amount, so "BILL@2" on 985 gives 19.70.
            If AgentCommMode = "ITEM" Then
                AgentCommAmount = AgentcommTotal
            ElseIf AgentCommMode = "NONE" Then
                AgentCommAmount = 0
            ElseIf InStr(AgentCommMode, "BILL", CompareMethod.Text) > 0 Then
                Dim agntcomm As String() = Split(AgentCommMode, "@")
                If UBound(agntcomm) > 0 Then
                    AgentcommTotal = Val(dblBillAmt) * Val(agntcomm(1)) / 100
                End If
                AgentCommAmount = AgentcommTotal
            End If
            Dim Avgrate#
            Dim Avgrate1#
            Dim Avgrate2#
            Dim dblBillable#
            Dim dblQty#
            Dim dblFree#
            Dim Sep As Double
            Dim NRT As Double
            Dim Rate As Double
            Dim rateWithTax As Double
            Dim RateIncTax As Double
            Dim FreeQty As Double
            Dim dblTaxAmt As Double
            Dim TotalQty As Double
            Dim dblItemTotalQty As Double
            ' Bill-level charges that the third pass spreads into item cost rates: other expense
            ' less cash discount, plus round-off and extra charges.
            dblBillable = Val(OtherExpense) - Val(CashDiscount) + Val(RoundOFF) + Val(ExtraCharges)
            dblQty = 0
            Avgrate1 = 0
            Avgrate2 = 0
            ' The third pass sets each item's cost rate, with and without tax, from its final
            ' values.
            For cmd = 0 To SalesItems.Count - 1
                If IsDBNull(SalesItems(cmd).Qty) = True Then SalesItems(cmd).Qty = 0
                If IsDBNull(SalesItems(cmd).Free) = True Then SalesItems(cmd).Free = 0
                If IsDBNull(SalesItems(cmd).Qty) = True Then SalesItems(cmd).Qty = 0
                ' Despite the name, dblQty holds the item's value, taxable plus non-taxable, not a
                ' quantity.
                dblQty = Val(SalesItems(cmd).ITaxableAmount) + Val(SalesItems(cmd).InonTaxableAmount)
                Avgrate1 = 0
                Avgrate2 = 0
                Sep = 0
                dblItemTotalQty = Val(SalesItems(cmd).Qty) + Val(SalesItems(cmd).Free.ToString)
                If Val(SalesItems(cmd).Qty) <> 0 Then
                    ' Sep is the item's share of the bill-level charges per billed unit. For
                    ' example, charges of 10 on bil2 + bil3 of 1000, with an item value of 200
                    ' over 4 units, gives 10 / 1000 × 200 / 4 = 0.5.
                    Sep = dblBillable / (bil2 + bil3) * dblQty / Val(SalesItems(cmd).Qty)
                End If
                If dblQty <> 0 Then
                    If (Val(SalesItems(cmd).Qty) + Val(SalesItems(cmd).Free)) <> 0 Then
                        ' The value is averaged over billed plus free units. For example, 200 over
                        ' 4 + 1 units gives 40, which becomes 40.5 once Sep is added. The
                        ' tax-inclusive rate also adds the item's tax before averaging.
                        Avgrate1 = dblQty / (Val(SalesItems(cmd).Qty) + Val(SalesItems(cmd).Free))
                        Avgrate2 = (dblQty + Val(SalesItems(cmd).TaxAmount)) / (Val(SalesItems(cmd).Qty) + Val(SalesItems(cmd).Free))
                    Else
                        Avgrate1 = dblQty
                        Avgrate2 = dblQty + Val(SalesItems(cmd).TaxAmount)
                    End If
                End If
                Avgrate1 = Avgrate1 + Sep
                Avgrate2 = Avgrate2 + Sep
                SalesItems(cmd).CRate = Format(Avgrate1, DCSApp.GBizAmtClc)
                SalesItems(cmd).CRateTaxInclusive = Format(Avgrate2, DCSApp.GBizAmtClc)
                If Avgrate1 > 0 Then
                End If
                ' For the listed voucher types, the cost rates are replaced by the latest positive
                ' weighted average rates on or before the invoice date for the item's batch, when
                ' such a row exists. Single quotes in the batch key are doubled before going into
                ' the SQL text. Each item opens and then closes its own connection.
                Select Case ParentVchtypeID
                    Case 1, 3, 5, 12, 14, 16, 17, 20, 41, 44
                        Dim db As New sqlControl(DestinationConnectionString, True)
                        If Val(SalesItems(cmd).itemid) > 0 Then
                            db.Open("select WACrate,WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" & Format(InvDate, "dd/MMM/yyyy") & "' and batchunique =(select top 1 m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" & SalesItems(cmd).BatchUnique.Replace("'", "''") & "' or m.Unit2Batchunique ='" & SalesItems(cmd).BatchUnique.Replace("'", "''") & "' or m.Unit3BatchUnique = '" & SalesItems(cmd).BatchUnique.Replace("'", "''") & "' )  and Itemid = " & Val(SalesItems(cmd).itemid.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")
                            If Not db.eof Then
                                SalesItems(cmd).CRate = Format(db("WACrate"), DCSApp.GBizAmtClc)
                                SalesItems(cmd).CRateTaxInclusive = Format(db("WACrateTaxInclusive"), DCSApp.GBizAmtClc)
                            End If
                        End If
                        db.Close()
                        db.Dispose()
                End Select
                Dim mrpQtyDiff As Double = 0
                ' MRP gap: (MRP − rate) × (billed + free). For example, MRP 50 and rate 40 on 5
                ' units gives 50. It is counted only when the MRP is above the rate and the total
                ' quantity is positive.
                If Val(SalesItems(cmd).MRP) > Val(SalesItems(cmd).Rate) Then
                    mrpQtyDiff = (Val(SalesItems(cmd).MRP) * dblItemTotalQty) - (Val(SalesItems(cmd).Rate) * dblItemTotalQty)
                End If
                If dblItemTotalQty > 0 Then MrpValDiff += mrpQtyDiff
            Next
            TaxAmt = TaxAmount
            ' Item and bill discounts and cash discount are added to the MRP gap, and other
            ' expense is taken off.
            MrpValDiff = MrpValDiff + Val(ItemDiscountTotal) + Val(bil1) + Val(CashDiscount) - Val(OtherExpense)
            MrpValDiff = Format(Val(Val(MrpValDiff)), DCSApp.GBizAmtClc)
            ' A bill amount over 1,000,000,000 raises a notification and resets the amount to
            ' zero.
            If Val(dblBillAmt) > 1000000000 Then
                NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                dblBillAmt = "000"
            End If
            dblBillAmt = Format(dblBillAmt, DCSApp.GBizAmt)
            ' BillAmt is the final rounded amount in the bill amount format.
            BillAmt = dblBillAmt

        Catch ex As Exception
            ' Any exception stops the calculation at that point and is shown in a message box.
            ' Fields already updated keep their new values.
            MsgBox(ex.Message & " CALC Total", MsgBoxStyle.Information)
        End Try
    End Sub

End Class
