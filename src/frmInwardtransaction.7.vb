' Recalculates an inward (purchase-style) voucher from its item grid DGVItem and writes the
' results both back into each row and into the summary grid dgv. The first row pass works out each
' row's discounted rate, gross value, rate discount, provisional taxable value and tax. A second
' pass spreads the bill discount over the rows in proportion to their value and recomputes tax,
' cess, the CGST/SGST or IGST split and the net amount. Totals then set the balance label, with
' round-off applied afterwards. A third pass derives landing rates and optional percentage-based
' sales rates, and adds up the MRP savings shown in the summary. The supply type
' (INTRASTATE/INTERSTATE) stored in dgv slot cSRate3Per is chosen first because both tax passes
' read it to decide how tax is split.
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    Private Sub CALCTOTAL()
        Dim CurRow As Int32
        Dim MThAmt As Double, MDisRwamt As Double, MCurrowDiscAmt As Double, MTotalRateDiscounts As Double, mAmt As Double, TPurchaseRate As Double
        Dim mTotalQty As Double, Mcurrowitemamount As Double, MTotAmtBeforeTax As Double, MGrossValueAftDisc As Double, TotAmtAftDisc As Double, mTotAgentCommAmt As Double
        Dim mrowtaxable As Double, MTotAftRateDisc As Double, mCuRrowTaxableValtmp As Double, mNontaxabletemp As Double, MTax As Double, MTotTax As Double
        Dim mcess As Double, mcessAmount As Double, mComp1cess As Double, mtotcess As Double, MTotStAMt As Double, mTotFloodCess As Double
        Dim MTotIGST As Double, MTotSGST As Double, MTotCGST As Double, MTotTaxable As Double, MTotNonTaxable As Double
        Dim mGSTPer As Double, mCurrowcess As Double, mFloodCess As Double, mPerCessAmt As Double, MTotRateDiscAmt As Double
        Dim mtnetamount As Double, MtotQtyForNetAmount As Double, MAltqty As Double
        Dim mBillDisc As Double, mTotFlatQty As Double
        Try
            ' Each summary slot is cleared before anything is recomputed, so a failure part-way
            ' leaves zeros rather than stale totals. Slot cSRate2 defaults to "B2CS" until the
            ' GSTR1 category is decided below.
            dgv.SetValue(1, "00")
            dgv.SetValue(2, "00")
            dgv.SetValue(3, "00.00")
            dgv.SetValue(4, "0.00")
            dgv.SetValue(5, "0.00")
            dgv.SetValue(6, "0.00")
            dgv.SetValue(7, "0.00")
            dgv.SetValue(8, "0.00")
            dgv.SetValue(9, "0.00")
            dgv.SetValue(10, "0.00")
            dgv.SetValue(11, "0.00")
            dgv.SetValue(12, "0.00")
            dgv.SetValue(13, "0.00")
            dgv.SetValue(14, "0.00")
            dgv.SetValue(15, "0.00")
            dgv.SetValue(16, "0.00")
            dgv.SetValue(17, "0.00")
            dgv.SetValue(19, "0.00")
            dgv.SetValue(18, "0.00")
            dgv.SetValue(20, "0.00")
            dgv.SetValue(cSRate2, "B2CS")
            dgv.SetValue(cSRate3, "00.00")
            dgv.SetValue(cSRate4, "00.00")
            ' The lookup on the next line uses SelectedIndex, so an empty selection is forced to
            ' the first state rather than indexing with -1.
            If cmbStateCode.SelectedIndex < 0 Then cmbStateCode.SelectedIndex = 0

            ' The supply type depends on whether the company's state ID matches the ItemData of
            ' the selected party state. Both tax passes later read this text from slot cSRate3Per
            ' to choose IGST (interstate) or an even CGST/SGST split (intrastate).
            If mdlMain.DCSApp.stateID = cmbStateCode.ItemData(cmbStateCode.SelectedIndex) Then
                dgv.SetValue(cSRate3Per, "INTRASTATE")
            Else
                dgv.SetValue(cSRate3Per, "INTERSTATE")
            End If
            ' The GSTR1 category is chosen in order. A GST number of five or more characters gives
            ' B2B. Otherwise an interstate supply with a balance above 250000 gives B2CL, and
            ' anything else gives B2CS. lblBalance is only recalculated near the end of this
            ' method, so this test sees the balance left by the previous run.
            If Val(Len(txtGSTNo.Text)) >= 5 Then
                dgv.SetValue(cSRate2, "GSTR1 B2B")
            ElseIf dgv.GetValue(cSRate3Per) = "INTERSTATE" And Val(lblBalance.Text) > 250000 Then
                dgv.SetValue(cSRate2, "GSTR1 B2CL")
            Else
                dgv.SetValue(cSRate2, "GSTR1 B2CS")
            End If

            ' Every accumulator is zeroed explicitly because the totals below are built with
            ' repeated additions within this call.
            MThAmt = 0
            MDisRwamt = 0
            MCurrowDiscAmt = 0
            MTotalRateDiscounts = 0
            mAmt = 0
            TPurchaseRate = 0
            mTotalQty = 0
            Mcurrowitemamount = 0
            MTotAmtBeforeTax = 0
            MGrossValueAftDisc = 0
            TotAmtAftDisc = 0
            mTotAgentCommAmt = 0
            mrowtaxable = 0
            MTotAftRateDisc = 0
            mCuRrowTaxableValtmp = 0
            mNontaxabletemp = 0
            MTax = 0
            MTotTax = 0
            mcess = 0
            mcessAmount = 0
            mComp1cess = 0
            mtotcess = 0
            MTotStAMt = 0
            mTotFloodCess = 0
            MTotIGST = 0
            MTotSGST = 0
            MTotCGST = 0
            MTotTaxable = 0
            MTotNonTaxable = 0
            mGSTPer = 0
            mCurrowcess = 0
            mFloodCess = 0
            mPerCessAmt = 0
            MTotRateDiscAmt = 0
            mtnetamount = 0
            MtotQtyForNetAmount = 0
            MAltqty = 0
            ' The first pass starts its running net from the field dblInetamount. That sum is only
            ' provisional: it is reset to zero before the second pass, which produces the net
            ' figure that reaches the summary.
            mtnetamount = dblInetamount
            Dim mTotalDiscAmount As Double, mItemlevelTaxableValue As Double
            Dim TotBalanceAmount As Double, mtotalOtherExp As Double, mRowValue As Double, mLandingRate As Double, mQtyWithFree As Double, mAllocPerUnit As Double

            ' The first pass handles only rows whose column 2 has a value and whose column 2 Tag
            ' parses to a positive number. Rows that fail either test contribute nothing to the
            ' totals.
            For CurRow = 0 To DGVItem.Rows.Count - 1
                If Not DGVItem.Item(2, CurRow).Value Is Nothing Then
                    If Val(DGVItem.Item(2, CurRow).Tag.ToString) > 0 Then
                        ' DBNull quantities in columns 8 and 9 are turned into 0 so that the Val
                        ' and ToString calls below get a number.
                        If IsDBNull(DGVItem.Item(8, CurRow).Value) Then DGVItem.Item(8, CurRow).Value = 0
                        If IsDBNull(DGVItem.Item(9, CurRow).Value) Then DGVItem.Item(9, CurRow).Value = 0
                        If IsDBNull(DGVItem.Item(8, CurRow).Value) Then DGVItem.Item(8, CurRow).Value = 0

                        ' When the voucher's parent type ID is 5, the base rate comes from column
                        ' 19; for every other type it comes from column 10. Column 19 is also one
                        ' of the sales-rate cells the third pass may rewrite.
                        If mytrans.MParentVchTypeID = 5 Then
                            MThAmt = Val(DGVItem.Item(19, CurRow).Value.ToString) 'PURCHASE RATE
                        Else
                            MThAmt = Val(DGVItem.Item(10, CurRow).Value.ToString)
                        End If

                        mTotalQty = Val(DGVItem.Item(8, CurRow).Value.ToString)
                        ' The quantity total shown in summary slot 1 counts column 8 plus column 9
                        ' for every row. MAltqty instead sums column 8 quantity times the cMRP
                        ' value.
                        MtotQtyForNetAmount = MtotQtyForNetAmount + mTotalQty + Val(DGVItem.Item(9, CurRow).Value)
                        MAltqty = MAltqty + mTotalQty * Val(DGVItem.Item(cMRP, CurRow).Value.ToString)
                        ' The serial number in column 0 follows the row's grid position (index +
                        ' 1), so rows are renumbered on every recalculation.
                        DGVItem.Item(0, CurRow).Value = CurRow + 1
                        MDisRwamt = Val(DGVItem.Item(11, CurRow).Value.ToString)
                        ' Column 11 is a percentage off the base rate. For example, a rate of 100
                        ' with 10 gives mAmt = 100 - 10 = 90.
                        mAmt = MThAmt - (MThAmt * MDisRwamt / 100) 'DISC AMT

                        mGSTPer = Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString)
                        mCurrowcess = Val(DGVItem.Item(cCCessPer, CurRow).Value.ToString)
                        mPerCessAmt = Val(DGVItem.Item(cCCompCessQty, CurRow).Value.ToString)
                        If DGVItem.Item(cFloodCessPer, CurRow).Value Is Nothing Then DGVItem.Item(cFloodCessPer, CurRow).Value = ""
                        ' The flood-cess percentage is read only while chkApplyFloodCess is
                        ' checked. Otherwise mFloodCess keeps its initial 0, so flood cess neither
                        ' changes the inclusive-rate conversion nor produces an amount.
                        If chkApplyFloodCess.CheckState = CheckState.Checked Then mFloodCess = Val(DGVItem.Item(cFloodCessPer, CurRow).Value.ToString)

                        ' A row counts as rate-inclusive when cRateinclusive holds "YES" (any
                        ' case) or 1. Such rows go through GetRateExclusive with the discounted
                        ' rate and the sum of cess, GST and flood-cess percentages. Other rows use
                        ' the discounted rate unchanged.
                        If DGVItem.Item(cRateinclusive, CurRow).Value.ToString.ToUpper = "YES" Or Val(DGVItem.Item(cRateinclusive, CurRow).Value.ToString) = 1 Then
                            TPurchaseRate = mdlMain.GetRateExclusive(Val(mAmt), Val(mCurrowcess + mGSTPer + mFloodCess), 0, 0, 0, 0)
                        Else
                            TPurchaseRate = Val(mAmt)
                        End If
                        ' With qty 5 at an exclusive rate of 90, the row amount is 450. It goes
                        ' into column 12 and into the pre-tax total shown in summary slot 4.
                        Mcurrowitemamount = TPurchaseRate * mTotalQty
                        DGVItem.Item(12, CurRow).Value = Mcurrowitemamount
                        MTotAmtBeforeTax = MTotAmtBeforeTax + Mcurrowitemamount
                        MGrossValueAftDisc = (mTotalQty * TPurchaseRate)
                        ' cGrossValueAfterRateDiscount briefly holds the gross value. It is
                        ' overwritten below with the value after the column 14 discount, which the
                        ' second pass uses as the basis for sharing out the bill discount.
                        DGVItem.Item(cGrossValueAfterRateDiscount, CurRow).Value = MGrossValueAftDisc
                        ' The row's saving from the column 11 percentage is qty times (base rate
                        ' minus discounted rate), e.g. 5 × (100 - 90) = 50. It is added to
                        ' MTotalRateDiscounts for summary slot 6.
                        MCurrowDiscAmt = mTotalQty * (MThAmt - mAmt)
                        MTotalRateDiscounts = MTotalRateDiscounts + MCurrowDiscAmt
                        TotAmtAftDisc = TotAmtAftDisc + Val(MGrossValueAftDisc)
                        'RATE DISCOUNTS
                        If Val(DGVItem.Item(13, CurRow).Value.ToString) > 0 Then
                            ' A positive percentage in column 13 takes priority and rewrites the
                            ' column 14 amount, e.g. 2% of 450 = 9. Only when column 13 is not
                            ' positive is a positive amount typed into column 14 kept as entered.
                            DGVItem.Item(14, CurRow).Value = (MGrossValueAftDisc * Val(DGVItem.Item(13, CurRow).Value.ToString)) / 100
                            MTotRateDiscAmt = MTotRateDiscAmt + Val(DGVItem.Item(14, CurRow).Value)
                        ElseIf Val(DGVItem.Item(14, CurRow).Value.ToString) > 0 Then
                            DGVItem.Item(14, CurRow).Value = Val(DGVItem.Item(14, CurRow).Value.ToString)
                            MTotRateDiscAmt = MTotRateDiscAmt + Val(DGVItem.Item(14, CurRow).Value)
                        End If
                        ' The row value after the column 14 discount is 450 - 9 = 441 in the
                        ' running example. MTotAftRateDisc sums these values and is the base for
                        ' the bill discount.
                        mrowtaxable = MGrossValueAftDisc - Val(DGVItem.Item(14, CurRow).Value)

                        MTotAftRateDisc = MTotAftRateDisc + mrowtaxable

                        mCuRrowTaxableValtmp = mrowtaxable

                        DGVItem.Item(cGrossValueAfterRateDiscount, CurRow).Value = mCuRrowTaxableValtmp
                        ' A row with a positive tax percentage is taxed on that value, e.g. 441 ×
                        ' 18 / 100 = 79.38. A row with zero or negative tax is counted as
                        ' non-taxable with zero tax.
                        If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                            mNontaxabletemp = 0
                            MTax = mCuRrowTaxableValtmp * Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) / 100
                            MTotTaxable = MTotTaxable + mCuRrowTaxableValtmp
                        Else
                            MTax = 0
                            mNontaxabletemp = mCuRrowTaxableValtmp
                            MTotNonTaxable = MTotNonTaxable + mCuRrowTaxableValtmp
                        End If
                        'gst code
                        If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                            mNontaxabletemp = 0
                            MTax = mCuRrowTaxableValtmp * Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) / 100
                            MTotTaxable = MTotTaxable + mCuRrowTaxableValtmp
                        Else
                            MTax = 0
                            mNontaxabletemp = mCuRrowTaxableValtmp
                            MTotNonTaxable = MTotNonTaxable + mCuRrowTaxableValtmp
                        End If

                        ' The tax mode comes from the ItemDataString of cmbTaxMode. Mode 0 moves
                        ' the whole row value to non-taxable and zeroes every tax cell and rate
                        ' Tag. Mode 1 splits taxable from non-taxable but leaves the GST cells at
                        ' zero. Mode 2 (GST) also fills the tax and its CGST/SGST/IGST breakdown.
                        If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 0 Then
                            DGVItem.Item(ctaxable, CurRow).Value = 0
                            DGVItem.Item(cNonTaxable, CurRow).Value = Format(mCuRrowTaxableValtmp, mdlMain.DCSApp.GBizAmt)
                            DGVItem.Item(ctax, CurRow).Value = 0
                            DGVItem.Item(cCGST, CurRow).Value = 0
                            DGVItem.Item(cSGST, CurRow).Value = 0
                            DGVItem.Item(cIGST, CurRow).Value = 0
                            ' The Tags of the CGST, SGST and IGST cells hold the rate percentage
                            ' that applies to each, while their Values hold the amounts. Here all
                            ' are zero because this mode carries no GST.
                            DGVItem.Item(cCGST, CurRow).Tag = 0
                            DGVItem.Item(cSGST, CurRow).Tag = 0
                            DGVItem.Item(cIGST, CurRow).Tag = 0
                        ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then
                            If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                                DGVItem.Item(ctaxable, CurRow).Value = Format(mCuRrowTaxableValtmp, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(cNonTaxable, CurRow).Value = 0
                            Else
                                DGVItem.Item(cNonTaxable, CurRow).Value = Format(mCuRrowTaxableValtmp, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(ctaxable, CurRow).Value = 0
                            End If

                            DGVItem.Item(cCGST, CurRow).Value = 0
                            DGVItem.Item(cSGST, CurRow).Value = 0
                            DGVItem.Item(cIGST, CurRow).Value = 0
                            DGVItem.Item(cCGST, CurRow).Tag = 0
                            DGVItem.Item(cSGST, CurRow).Tag = 0
                            DGVItem.Item(cIGST, CurRow).Tag = 0

                        ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then 'GST
                            If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                                DGVItem.Item(ctaxable, CurRow).Value = Format(mCuRrowTaxableValtmp, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(cNonTaxable, CurRow).Value = 0
                            Else
                                DGVItem.Item(cNonTaxable, CurRow).Value = Format(mCuRrowTaxableValtmp, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(ctaxable, CurRow).Value = 0
                            End If
                            ' In mode 2 the row tax goes into ctax. It is then split using the
                            ' supply type from the summary grid.
                            DGVItem.Item(ctax, CurRow).Value = MTax
                            ' For an interstate supply the whole tax is IGST, and the IGST Tag
                            ' gets the full rate, e.g. 18.
                            If dgv.GetValue(cSRate3Per).ToString = "INTERSTATE" Then
                                DGVItem.Item(cCGST, CurRow).Value = 0
                                DGVItem.Item(cSGST, CurRow).Value = 0
                                DGVItem.Item(cIGST, CurRow).Value = Format(MTax, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(cCGST, CurRow).Tag = 0
                                DGVItem.Item(cSGST, CurRow).Tag = 0
                                DGVItem.Item(cIGST, CurRow).Tag = Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString)
                            Else
                                ' For an intrastate supply the tax is halved between CGST and
                                ' SGST, e.g. 79.38 gives 39.69 each. The Tags get half the rate,
                                ' e.g. 9 and 9.
                                DGVItem.Item(cCGST, CurRow).Value = Format(MTax * 0.5, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(cSGST, CurRow).Value = Format(MTax * 0.5, mdlMain.DCSApp.GBizAmt)
                                DGVItem.Item(cIGST, CurRow).Value = 0
                                DGVItem.Item(cCGST, CurRow).Tag = Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) * 0.5
                                DGVItem.Item(cSGST, CurRow).Tag = Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) * 0.5
                                DGVItem.Item(cIGST, CurRow).Tag = 0
                            End If

                        End If
                        ' Assigning the string from Format back to a Double rounds MTax to the
                        ' GBizAmtClc pattern, so the provisional totals add rounded figures.
                        MTax = Format(Val(MTax), mdlMain.DCSApp.GBizAmtClc)
                        MTotTax = MTotTax + Format(Val(MTax), mdlMain.DCSApp.GBizAmtClc)
                        ' The provisional row net is the value after rate discount plus tax. The
                        ' second pass replaces it once the bill discount and cesses are applied.
                        DGVItem.Item(cNetAmount, CurRow).Value = mCuRrowTaxableValtmp + MTax
                        mtnetamount = Val(mtnetamount) + DGVItem.Item(cNetAmount, CurRow).Value
                    End If
                End If

            Next CurRow

            ' When BlnBillDiscAmtEntry is nonzero, the typed discount amount is the input and the
            ' percentage is derived from it. Otherwise the percentage is the input. For example,
            ' an amount of 44.1 against MTotAftRateDisc of 441 shows 10%, and 10% of 441 gives
            ' back 44.1. With no positive input, the derived box is left blank.
            If mytrans.BlnBillDiscAmtEntry <> 0 Then
                txtDiscper.Text = ""
                If Val(txtDiscAmount.Text) > 0 Then txtDiscper.Text = FormatAmt(Val(txtDiscAmount.Text) / MTotAftRateDisc * 100, mdlMain.DCSApp.Gdecimal)
            Else
                txtDiscAmount.Text = ""
                If Val(txtDiscper.Text) > 0 Then txtDiscAmount.Text = FormatAmt(MTotAftRateDisc * Val(txtDiscper.Text) / 100, mdlMain.DCSApp.Gdecimal)
            End If
            ' The bill discount amount, whichever way it was entered, is what the second pass
            ' shares out across the rows.
            mBillDisc = Val(txtDiscAmount.Text)

            'distributing total discount amount to item table based on bill disc %
            mtnetamount = 0
            MTotTaxable = 0
            MTotNonTaxable = 0
            MTax = 0
            MTotTax = 0
            mTotalDiscAmount = 0
            mItemlevelTaxableValue = 0
            Dim mtemptaxableval As Double
            ' Unlike the first and third passes, this pass only checks that column 2 has a value;
            ' it does not test the column 2 Tag.
            For CurRow = 0 To DGVItem.Rows.Count - 1
                If Not DGVItem.Item(2, CurRow).Value Is Nothing Then
                    mGSTPer = Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString)
                    mCurrowcess = Val(DGVItem.Item(cCCessPer, CurRow).Value.ToString)
                    mPerCessAmt = Val(DGVItem.Item(cCCompCessQty, CurRow).Value.ToString)
                    If chkApplyFloodCess.CheckState = CheckState.Checked Then mFloodCess = Val(DGVItem.Item(cFloodCessPer, CurRow).Value.ToString)

                    ' Column 15 holds the row's share of the bill discount. It is reset first so
                    ' that a zero MTotAftRateDisc leaves it at 0 instead of dividing by zero.
                    DGVItem.Item(15, CurRow).Value = 0

                    mrowtaxable = Val(DGVItem.Item(cGrossValueAfterRateDiscount, CurRow).Value)
                    ' The share is in proportion to the row's value after rate discount. Rows of
                    ' 441 and 159 with a 60 bill discount on a 600 total receive 44.1 and 15.9.
                    If MTotAftRateDisc > 0 Then DGVItem.Item(15, CurRow).Value = (mBillDisc / MTotAftRateDisc) * mrowtaxable

                    If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                        ' The discount share comes off the taxable or the non-taxable value
                        ' written by the first pass, depending on the row's tax percentage. The
                        ' other column is set to zero.
                        mItemlevelTaxableValue = Val(DGVItem.Item(ctaxable, CurRow).Value) - Val(DGVItem.Item(15, CurRow).Value)
                        mNontaxabletemp = 0
                    Else
                        mNontaxabletemp = Val(DGVItem.Item(cNonTaxable, CurRow).Value) - Val(DGVItem.Item(15, CurRow).Value)
                        mItemlevelTaxableValue = 0
                    End If
                    DGVItem.Item(ctaxable, CurRow).Value = mItemlevelTaxableValue
                    DGVItem.Item(cNonTaxable, CurRow).Value = mNontaxabletemp
                    ' Tax and percentage cess are both taken on the new taxable value. For
                    ' example, 396.9 at 18% is 71.442, and a 1% cess on it is 3.969.
                    MTax = Val(DGVItem.Item(ctaxable, CurRow).Value) * Val(DGVItem.Item(ctaxPer, CurRow).Value) / 100

                    mcess = Val(DGVItem.Item(ctaxable, CurRow).Value) * Val(mCurrowcess) / 100
                    ' The quantity-based cess is column 8 quantity times the per-unit amount in
                    ' cCCompCessQty. The result is kept in that cell's Tag and summed into summary
                    ' slot 18.
                    mComp1cess = Val(DGVItem.Item(8, CurRow).Value) * Val(mPerCessAmt)
                    ' Flood cess is the taxable value times the flood-cess percentage read
                    ' earlier. It is written to cFloodCessAmt and totalled into summary slot 19.
                    mcessAmount = Val(DGVItem.Item(ctaxable, CurRow).Value) * Val(mFloodCess) / 100

                    DGVItem.Item(cCCessPer, CurRow).Tag = mcess
                    DGVItem.Item(CcessAmt, CurRow).Value = mcess
                    DGVItem.Item(cCCompCessQty, CurRow).Tag = mComp1cess
                    DGVItem.Item(cFloodCessAmt, CurRow).Value = mcessAmount
                    mTotFloodCess = mTotFloodCess + mcessAmount
                    mtotcess = mtotcess + mcess
                    MTotStAMt = MTotStAMt + mComp1cess
                    ' The tax modes behave as in the first pass, except that mode 1 now also
                    ' writes the tax amount. In mode 0 the taxable, tax and GST cells are zeroed.
                    If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 0 Then
                        DGVItem.Item(ctaxable, CurRow).Value = 0
                        DGVItem.Item(ctax, CurRow).Value = 0
                        DGVItem.Item(cCGST, CurRow).Value = 0
                        DGVItem.Item(cSGST, CurRow).Value = 0
                        DGVItem.Item(cIGST, CurRow).Value = 0
                    ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then
                        If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                            DGVItem.Item(ctaxable, CurRow).Value = Val(DGVItem.Item(ctaxable, CurRow).Value)
                            DGVItem.Item(cNonTaxable, CurRow).Value = 0
                        Else
                            DGVItem.Item(cNonTaxable, CurRow).Value = Val(DGVItem.Item(cNonTaxable, CurRow).Value)
                            DGVItem.Item(ctaxable, CurRow).Value = 0
                        End If

                        DGVItem.Item(ctax, CurRow).Value = Format(MTax, mdlMain.DCSApp.GBizAmt)

                        DGVItem.Item(cCGST, CurRow).Value = 0
                        DGVItem.Item(cSGST, CurRow).Value = 0
                        DGVItem.Item(cIGST, CurRow).Value = 0
                    ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then
                        DGVItem.Item(ctax, CurRow).Value = Format(MTax, mdlMain.DCSApp.GBizAmt)
                        If Val(DGVItem.Item(ctaxPer, CurRow).Value.ToString) > 0 Then
                            DGVItem.Item(ctaxable, CurRow).Value = Val(DGVItem.Item(ctaxable, CurRow).Value)
                            DGVItem.Item(cNonTaxable, CurRow).Value = 0
                        Else
                            DGVItem.Item(cNonTaxable, CurRow).Value = Val(DGVItem.Item(cNonTaxable, CurRow).Value)
                            DGVItem.Item(ctaxable, CurRow).Value = 0
                        End If

                        ' The split repeats the first pass's rule on the discounted tax. The rate
                        ' Tags set earlier are not touched here.
                        If dgv.GetValue(cSRate3Per).ToString = "INTERSTATE" Then
                            DGVItem.Item(cCGST, CurRow).Value = 0
                            DGVItem.Item(cSGST, CurRow).Value = 0
                            DGVItem.Item(cIGST, CurRow).Value = Format(MTax, mdlMain.DCSApp.GBizAmt)
                        Else
                            DGVItem.Item(cCGST, CurRow).Value = Format(MTax * 0.5, mdlMain.DCSApp.GBizAmt)
                            DGVItem.Item(cSGST, CurRow).Value = Format(MTax * 0.5, mdlMain.DCSApp.GBizAmt)
                            DGVItem.Item(cIGST, CurRow).Value = 0
                        End If

                    End If

                    'gst code ends
                    MTotIGST = MTotIGST + Val(DGVItem.Item(cIGST, CurRow).Value)
                    MTotSGST = MTotSGST + Val(DGVItem.Item(cSGST, CurRow).Value)
                    MTotCGST = MTotCGST + Val(DGVItem.Item(cCGST, CurRow).Value)
                    ' The running tax total is rounded to GBizAmtClc after each row, so the
                    ' summary tax is a sum of rounded row taxes.
                    MTotTax = Format(Val(MTotTax) + Val(Format(Val(MTax), mdlMain.DCSApp.GBizAmtClc)), mdlMain.DCSApp.GBizAmtClc)
                    MTotTaxable = MTotTaxable + Val(DGVItem.Item(ctaxable, CurRow).Value)
                    MTotNonTaxable = MTotNonTaxable + Val(DGVItem.Item(cNonTaxable, CurRow).Value)
                    ' The row net is taxable + non-taxable + tax + percentage cess + flood cess +
                    ' quantity cess, formatted to four decimals. For example, 396.9 + 71.442 with
                    ' no cess gives 468.342.
                    DGVItem.Item(cNetAmount, CurRow).Value = FormatAmt(Val(DGVItem.Item(ctaxable, CurRow).Value) + Val(DGVItem.Item(cNonTaxable, CurRow).Value) + Val(DGVItem.Item(ctax, CurRow).Value) + Val(mcess) + Val(mcessAmount) + Val(mComp1cess), "0.0000")
                    mtnetamount = Val(mtnetamount) + Val(DGVItem.Item(cNetAmount, CurRow).Value)
                    mTotalQty = Val(DGVItem.Item(8, CurRow).Value.ToString)

                    ' For a row with a positive column 9 quantity, the per-unit value excluding
                    ' tax (net minus tax, divided by column 8 quantity) is multiplied by column 9.
                    ' The result is added to mTotFlatQty.
                    If Val(DGVItem.Item(9, CurRow).Value) > 0 Then
                        mtemptaxableval = (Val(DGVItem.Item(cNetAmount, CurRow).Value.ToString) - Val(DGVItem.Item(ctax, CurRow).Value.ToString)) / mTotalQty
                        mTotFlatQty = mTotFlatQty + mtemptaxableval * Val(DGVItem.Item(9, CurRow).Value)
                    End If

                    ' The discount, taxable, tax, GST, net and gross cells are rounded to
                    ' GBizAmtClc only after the totals above have read them. The ctaxable Tag
                    ' keeps a rounded copy of the taxable value.
                    DGVItem.Item(14, CurRow).Value = Format(Val(DGVItem.Item(14, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(15, CurRow).Value = Format(Val(DGVItem.Item(15, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(ctaxable, CurRow).Tag = Format(Val(DGVItem.Item(ctaxable, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)

                    DGVItem.Item(ctaxable, CurRow).Value = Format(Val(DGVItem.Item(ctaxable, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(ctax, CurRow).Value = Format(Val(DGVItem.Item(ctax, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(cIGST, CurRow).Value = Format(Val(DGVItem.Item(cIGST, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(cSGST, CurRow).Value = Format(Val(DGVItem.Item(cSGST, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)

                    DGVItem.Item(cCGST, CurRow).Value = Format(Val(DGVItem.Item(cCGST, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(cNetAmount, CurRow).Value = Format(Val(DGVItem.Item(cNetAmount, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(cNetAmount, CurRow).Value = Format(Val(DGVItem.Item(cNetAmount, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(cGrossValueAfterRateDiscount, CurRow).Value = Format(Val(DGVItem.Item(cGrossValueAfterRateDiscount, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    DGVItem.Item(cNonTaxable, CurRow).Value = Format(Val(DGVItem.Item(cNonTaxable, CurRow).Value), mdlMain.DCSApp.GBizAmtClc)
                    ' Item-level agent commission is the row net times the cAgentCommPer
                    ' percentage. It is collected for every row and is used only when the summary
                    ' commission mode is "ITEM".
                    If Val(DGVItem.Item(cAgentCommPer, CurRow).Value) > 0 Then mTotAgentCommAmt = mTotAgentCommAmt + (Val(DGVItem.Item(cNetAmount, CurRow).Value) * Val(DGVItem.Item(cAgentCommPer, CurRow).Value)) / 100

                End If
            Next CurRow

            Dim gusplit() As String
            ' Summary slot cSRate4Per selects how commission is figured. "ITEM" uses the row sum,
            ' "NONE" gives 0, and any text containing "BILL" takes the percentage after "@". For
            ' example, "BILL@2" on a balance of 50000 gives 1000. This balance is still the one
            ' from the previous run. Text without "@" leaves the item sum in place.
            If dgv.GetValue(cSRate4Per) = "ITEM" Then
                dgv.SetValue(2, mTotAgentCommAmt)
            ElseIf dgv.GetValue(cSRate4Per) = "NONE" Then
                dgv.SetValue(2, 0)
            ElseIf InStr(dgv.GetValue(cSRate4Per), "BILL", CompareMethod.Text) > 0 Then
                gusplit = Split(dgv.GetValue(cSRate4Per), "@")
                If UBound(gusplit) > 0 Then mTotAgentCommAmt = Val(lblBalance.Text) * Val(gusplit(1)) / 100
                dgv.SetValue(2, mTotAgentCommAmt)
            End If
            ' The formatted totals go into fixed summary slots in the Gdecimal pattern. The total
            ' tax is written to both slot 12 and slot 16.
            dgv.SetValue(20, FormatAmt(Val(Val(mtnetamount)), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(4, FormatAmt(Val(MTotAmtBeforeTax), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(5, FormatAmt(Val(TotAmtAftDisc), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(6, FormatAmt(Val(MTotalRateDiscounts), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(9, FormatAmt(Val(MTotRateDiscAmt), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(10, FormatAmt(Val(MTotTaxable), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(11, FormatAmt(Val(MTotNonTaxable), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(12, FormatAmt(Val(MTotTax), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(16, FormatAmt(Val(MTotTax), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(13, FormatAmt(Val(MTotCGST), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(14, FormatAmt(Val(MTotSGST), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(15, FormatAmt(Val(MTotIGST), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(17, FormatAmt(Val(mtotcess), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(18, FormatAmt(Val(MTotStAMt), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(19, FormatAmt(Val(mTotFloodCess), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(20, FormatAmt(Val(Val(mtnetamount)), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(1, FormatAmt(Val(Val(MtotQtyForNetAmount)), mdlMain.DCSApp.Gdecimal))
            dgv.SetValue(cSRate4, FormatAmt(Val(MAltqty), mdlMain.DCSApp.Gdecimal))

            TotBalanceAmount = FormatAmt(Val(mtnetamount) - Val(0) - Val(txtCashDiscount.Text) + Val(txtOtherExpense.Text), "")

            ' The balance is taxable + quantity cess + non-taxable + tax + percentage cess, minus
            ' cash discount, plus other expense. It is rounded to GBizAmtClc.
            TotBalanceAmount = FormatAmt(MTotTaxable + MTotStAMt + MTotNonTaxable + MTotTax + mtotcess - Val(txtCashDiscount.Text) + Val(txtOtherExpense.Text), mdlMain.DCSApp.GBizAmtClc)
            lblBalance.Text = TotBalanceAmount

            Dim MRoundOFFAmount As Double
            ' Round-off mode 0 keeps the balance as it is. Mode 4 treats txtRoundOff as a typed
            ' adjustment and adds it. Any other mode asks RoundOffAmount for the rounded figure
            ' using the round-off block, and stores the difference. For example, 468.34 returned
            ' as 468 gives a round-off of -0.34.
            If mytrans.IntRoundOffMode > 0 Then
                If mytrans.IntRoundOffMode = 4 Then
                    lblBalance.Text = TotBalanceAmount + Val(txtRoundOff.Text)
                Else
                    MRoundOFFAmount = 0
                    MRoundOFFAmount = RoundOffAmount(TotBalanceAmount, mytrans.IntRoundOffMode, mytrans.DBLRoundOffBlock, 2)
                    txtRoundOff.Text = FormatAmt(MRoundOFFAmount - Val(Val(lblBalance.Text)), "")

                    lblBalance.Text = MRoundOFFAmount
                End If
            End If

            lblBalance.Text = FormatAmt(Val(lblBalance.Text), "")
            ' The extra cost spread over stock is other expense minus cash discount plus round-off
            ' plus cost allocation. The third pass divides it among rows by their value.
            mtotalOtherExp = Val(txtOtherExpense.Text) - Val(txtCashDiscount.Text) + Val(txtRoundOff.Text) + Val(txtCostAllocation.Text)
            mRowValue = 0
            mLandingRate = 0
            ' The third pass uses the same row filter as the first (column 2 value present and Tag
            ' positive). It fills landing rates, can recalculate sales rates, and adds up the MRP
            ' savings.
            For CurRow = 0 To DGVItem.Rows.Count - 1
                If Not DGVItem.Item(2, CurRow).Value Is Nothing Then

                    If Val(DGVItem.Item(2, CurRow).Tag.ToString) > 0 Then

                        If IsDBNull(DGVItem.Item(8, CurRow).Value) Then DGVItem.Item(8, CurRow).Value = 0
                        If IsDBNull(DGVItem.Item(9, CurRow).Value) Then DGVItem.Item(9, CurRow).Value = 0
                        If IsDBNull(DGVItem.Item(8, CurRow).Value) Then DGVItem.Item(8, CurRow).Value = 0
                        If IsDBNull(DGVItem.Item(10, CurRow).Value) Then DGVItem.Item(10, CurRow).Value = 0

                        mRowValue = Val(DGVItem.Item(ctaxable, CurRow).Value) + Val(DGVItem.Item(cNonTaxable, CurRow).Value)
                        mLandingRate = 0
                        mAllocPerUnit = 0
                        mQtyWithFree = Val(DGVItem.Item(8, CurRow).Value) + Val(DGVItem.Item(9, CurRow).Value)
                        ' The per-unit share of extra cost is the row's fraction of taxable plus
                        ' non-taxable value, divided by its column 8 quantity. For example, 20 of
                        ' extra cost on a single row worth 396.9 with qty 5 gives 4 per unit.
                        If mQtyWithFree > 0 Then mAllocPerUnit = mtotalOtherExp / (MTotTaxable + MTotNonTaxable) * mRowValue / Val(DGVItem.Item(8, CurRow).Value)
                        Dim mLandingRateWithTax As Double = 0
                        If mRowValue <> 0 Then
                            ' The landing rate spreads the row value over paid plus column 9
                            ' quantity, with the extra-cost share added afterwards. For example,
                            ' 396.9 / 5 + 4 = 83.38, and with tax (396.9 + 71.442) / 5 + 4 =
                            ' 97.67. A row with zero value gets only the extra-cost share.
                            mLandingRate = mRowValue / (Val(DGVItem.Item(8, CurRow).Value) + Val(DGVItem.Item(9, CurRow).Value))
                            mLandingRateWithTax = (mRowValue + Val(DGVItem.Item(ctax, CurRow).Value)) / (Val(DGVItem.Item(8, CurRow).Value) + Val(DGVItem.Item(9, CurRow).Value))
                        End If
                        ' cPrate is refreshed from column 10 on every recalculation, so it follows
                        ' edits to the rate.
                        DGVItem.Item(cPrate, CurRow).Value = DGVItem.Item(10, CurRow).Value
                        mLandingRate = mLandingRate + mAllocPerUnit
                        mLandingRateWithTax = mLandingRateWithTax + mAllocPerUnit
                        DGVItem.Item(16, CurRow).Value = FormatAmt(mLandingRate, mdlMain.DCSApp.Gdecimal)
                        DGVItem.Item(17, CurRow).Value = FormatAmt(mLandingRateWithTax, mdlMain.DCSApp.Gdecimal)

                        Dim mMRPDiff As Double
                        ' When percentage-based sales rates are enabled, the column 18 Tag chooses
                        ' the base. 0 means the column 10 rate, 3 the landing rate in column 16, 1
                        ' the landing rate with tax in column 17, and 2 the MRP. Each sales rate
                        ' with a positive percentage is recalculated, and other tag values change
                        ' nothing.
                        If mytrans.BLNRECALCULATESalesRatesOnPercentage Then
                            Select Case Val(DGVItem.Item(18, CurRow).Tag)
                                Case 0
                                    ' A markup on the purchase rate: a rate of 100 with 20 in
                                    ' column 18 makes column 19 equal 120. The same formula fills
                                    ' cSRate2 to cSRate5 from their own percentage cells.
                                    If Val(DGVItem.Item(18, CurRow).Value) > 0 Then DGVItem.Item(19, CurRow).Value = Format(Val(DGVItem.Item(10, CurRow).Value) + Val(DGVItem.Item(10, CurRow).Value) * Val(DGVItem.Item(18, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(20, CurRow).Value) > 0 Then DGVItem.Item(cSRate2, CurRow).Value = Format(Val(DGVItem.Item(10, CurRow).Value) + Val(DGVItem.Item(10, CurRow).Value) * Val(DGVItem.Item(20, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate3Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate3, CurRow).Value = Format(Val(DGVItem.Item(10, CurRow).Value) + Val(DGVItem.Item(10, CurRow).Value) * Val(DGVItem.Item(cSRate3Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate4Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate4, CurRow).Value = Format(Val(DGVItem.Item(10, CurRow).Value) + Val(DGVItem.Item(10, CurRow).Value) * Val(DGVItem.Item(cSRate4Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate5Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate5, CurRow).Value = Format(Val(DGVItem.Item(10, CurRow).Value) + Val(DGVItem.Item(10, CurRow).Value) * Val(DGVItem.Item(cSRate5Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                Case 3
                                    If Val(DGVItem.Item(18, CurRow).Value) > 0 Then DGVItem.Item(19, CurRow).Value = Format(Val(DGVItem.Item(16, CurRow).Value) + Val(DGVItem.Item(16, CurRow).Value) * Val(DGVItem.Item(18, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(20, CurRow).Value) > 0 Then DGVItem.Item(cSRate2, CurRow).Value = Format(Val(DGVItem.Item(16, CurRow).Value) + Val(DGVItem.Item(16, CurRow).Value) * Val(DGVItem.Item(20, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate3Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate3, CurRow).Value = Format(Val(DGVItem.Item(16, CurRow).Value) + Val(DGVItem.Item(16, CurRow).Value) * Val(DGVItem.Item(cSRate3Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate4Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate4, CurRow).Value = Format(Val(DGVItem.Item(16, CurRow).Value) + Val(DGVItem.Item(16, CurRow).Value) * Val(DGVItem.Item(cSRate4Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate5Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate5, CurRow).Value = Format(Val(DGVItem.Item(16, CurRow).Value) + Val(DGVItem.Item(16, CurRow).Value) * Val(DGVItem.Item(cSRate5Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                Case 2
                                    ' Only the MRP base subtracts the percentage. An MRP of 150
                                    ' with 10 gives 150 - 15 = 135.
                                    If Val(DGVItem.Item(18, CurRow).Value) > 0 Then DGVItem.Item(19, CurRow).Value = Format(Val(DGVItem.Item(cMRP, CurRow).Value) - Val(DGVItem.Item(cMRP, CurRow).Value) * Val(DGVItem.Item(18, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(20, CurRow).Value) > 0 Then DGVItem.Item(cSRate2, CurRow).Value = Format(Val(DGVItem.Item(cMRP, CurRow).Value) - Val(DGVItem.Item(cMRP, CurRow).Value) * Val(DGVItem.Item(20, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate3Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate3, CurRow).Value = Format(Val(DGVItem.Item(cMRP, CurRow).Value) - Val(DGVItem.Item(cMRP, CurRow).Value) * Val(DGVItem.Item(cSRate3Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate4Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate4, CurRow).Value = Format(Val(DGVItem.Item(cMRP, CurRow).Value) - Val(DGVItem.Item(cMRP, CurRow).Value) * Val(DGVItem.Item(cSRate4Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate5Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate5, CurRow).Value = Format(Val(DGVItem.Item(cMRP, CurRow).Value) - Val(DGVItem.Item(cMRP, CurRow).Value) * Val(DGVItem.Item(cSRate5Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                Case 1
                                    If Val(DGVItem.Item(18, CurRow).Value) > 0 Then DGVItem.Item(19, CurRow).Value = Format(Val(DGVItem.Item(17, CurRow).Value) + Val(DGVItem.Item(17, CurRow).Value) * Val(DGVItem.Item(18, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(20, CurRow).Value) > 0 Then DGVItem.Item(cSRate2, CurRow).Value = Format(Val(DGVItem.Item(17, CurRow).Value) + Val(DGVItem.Item(17, CurRow).Value) * Val(DGVItem.Item(20, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate3Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate3, CurRow).Value = Format(Val(DGVItem.Item(17, CurRow).Value) + Val(DGVItem.Item(17, CurRow).Value) * Val(DGVItem.Item(cSRate3Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate4Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate4, CurRow).Value = Format(Val(DGVItem.Item(17, CurRow).Value) + Val(DGVItem.Item(17, CurRow).Value) * Val(DGVItem.Item(cSRate4Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                                    If Val(DGVItem.Item(cSRate5Per, CurRow).Value) > 0 Then DGVItem.Item(cSRate5, CurRow).Value = Format(Val(DGVItem.Item(17, CurRow).Value) + Val(DGVItem.Item(17, CurRow).Value) * Val(DGVItem.Item(cSRate5Per, CurRow).Value) / 100, mdlMain.DCSApp.GBizAmtClc)
                            End Select
                        End If
                        ' The MRP saving is (MRP minus column 10 rate) times paid plus column 9
                        ' quantity, e.g. (150 - 100) × 5 = 250. It is counted only when that
                        ' quantity is positive.
                        mMRPDiff = Val(DGVItem.Item(cMRP, CurRow).Value) * mQtyWithFree - Val(DGVItem.Item(10, CurRow).Value) * mQtyWithFree
                        If mQtyWithFree > 0 Then mTotalDiscAmount = mTotalDiscAmount + mMRPDiff

                    End If
                End If
            Next

            ' The discount total in summary slot cSRate3 adds the MRP savings to the item, bill
            ' and cash discounts, then subtracts other expense.
            mTotalDiscAmount = mTotalDiscAmount + Val(txtItemDiscAmount.Text) + Val(txtDiscAmount.Text) + Val(txtCashDiscount.Text) - Val(txtOtherExpense.Text)
            dgv.SetValue(cSRate3, FormatAmt(Val(Val(mTotalDiscAmount)), mdlMain.DCSApp.Gdecimal))

            ' A balance above 1000000000 raises a tray notification and resets the displayed
            ' balance to "000".
            If Val(lblBalance.Text) > 1000000000 Then
                mdlMain.NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                lblBalance.Text = "000"
            End If
            ' The pole display gets the last added item's text with the final balance.
            WriteToPoleDisplay(StrLastAddeddItemForPOleDisplay, "Amount :" & lblBalance.Text)

            ' The window caption shows the voucher type, edit or new mode, and the prefixed
            ' voucher number, and mecaption copies it.
            Text = mytrans.MVchType & "  [" & IIf(mytrans.BlnEditMode, "Edit Mode", "New Mode") & "]  Voucher No.: " & txtvchnoPrefix.Text.ToString & txtVchNo.Text.ToString
            mecaption.Text = Text

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
End Class
