' Recalculates the repacking grid in three passes over DGVItem and posts the totals to the summary
' control dgv and to lblBalance. The first pass turns rate and quantity into gross amounts and
' splits each row into taxable or non-taxable value according to the selected tax mode. The second
' pass reads that split back to work out tax, cess and the row total, and sums them into the
' summary. The third pass derives unit cost rates from the row totals, may replace them with a
' stored weighted-average rate from the database, and can recompute the percentage-based rate
' columns from them.
Partial Public Class frmRepacking
    Inherits Form

    ''' <summary>
    ''' The order of the passes matters. The second pass reads columns 23 and cNonTaxable as the
    ''' first pass left them, and the third pass reads them as the second pass left them. Any
    ''' exception is caught at the end, so the grid can be left partly updated.
    ''' </summary>
    Private Sub CALCTOTAL()
        Try
            ' Zeroes every summary slot this method fills, so no total from an earlier run
            ' survives. Slots 4 and 19 are reset here but never written later.
            dgv.SetValue(1, "00")
            dgv.SetValue(4, "00.00")
            dgv.SetValue(7, "0.00")
            dgv.SetValue(10, "0.00")
            dgv.SetValue(13, "0.00")
            dgv.SetValue(16, "0.00")
            dgv.SetValue(19, "0.00")
            dgv.SetValue(22, "0.00")
            dgv.SetValue(25, "0.00")
            dgv.SetValue(28, "0.00")
            dgv.SetValue(cCrate, "0.00")

            Dim dRate As Double = 0, dNetAmount As Double = 0, dBasicAmt As Double = 0
            Dim DtotalGrossAmt As Double = 0, dGrossAmt As Double = 0, DtotalNetvalueAftAllDis As Double = 0
            Dim DTotalNonTaxableAmount As Double = 0, DTotalTaxAmt As Double = 0, TotTaxIncludinVat As Double = 0
            Dim Decqty As Double = 0, dRateAftRdis As Double = 0
            Dim dNetv As Double = 0
            Dim dSumTaxAmt As Double = 0, dTotCDAmt As Double = 0
            Dim dcessQty As Double = 0, DtotalCompCess As Double = 0, DtotalCessPer As Double = 0, DtotalTaxCess As Double = 0
            Dim dTotTaxColAmt As Double = 0, dTotalNonTaxableAmountCapture As Double = 0, dblAddlDisc As Double = 0

            Dim dbltotalBasicAmount As Double = 0, dTotalBasicValue As Double = 0, dblTotalCessPer As Double = 0, dblTotalCessQty As Double = 0
            Dim dNetTotal As Double = 0, dblCompamt As Double = 0
            Dim dTaxableAmt As Double
            'find The total taxable amount and taxable amount ratewise

            dNetTotal = dblInetamount

            ' First pass. A row counts only if column 2 holds a value and the tag of that cell
            ' parses to a positive number. Rows that fail either test keep their old cell values.
            For rows As Integer = 0 To DGVItem.Rows.Count - 1
                If DGVItem.Item(2, rows).Value Is Nothing Then
                    Continue For
                End If

                If (Val(DGVItem.Item(2, rows).Tag.ToString())) <= 0 Then
                    Continue For
                End If

                ' A database null in column 9 would make the Val and ToString calls below give a
                ' wrong quantity, so it is replaced with 0 first.
                If IsDBNull(DGVItem.Item(9, rows).Value) Then DGVItem.Item(9, rows).Value = 0

                ' For this voucher type, the quantity is not taken as entered but derived as
                ' column 8 minus column 7. For example, 12 and 4 give 8.
                If MParentVchTypeID = 41 Then
                    DGVItem.Item(9, rows).Value = Val(DGVItem.Item(8, rows).Value) - Val(DGVItem.Item(7, rows).Value)
                Else

                End If
                dRateAftRdis = Val(DGVItem.Item(10, rows).Value.ToString)
                Decqty = Val(DGVItem.Item(9, rows).Value.ToString)
                ' Quantities from counted rows are summed here and end up in summary slot 1. The
                ' second pass does not reset this total.
                dblCompamt += Decqty
                ' Renumbers the rows from 1 on every recalculation, so the numbering stays
                ' consecutive after rows are added or removed.
                DGVItem.Item(0, rows).Value = rows + 1

                dBasicAmt = dRateAftRdis

                dblAddlDisc = Val(DGVItem.Item(24, rows).Value.ToString)
                dblTotalCessPer = Val(DGVItem.Item(cCCessPer, rows).Value.ToString)
                dblTotalCessQty = Val(DGVItem.Item(cCCompCessQty, rows).Value.ToString)

                ' Column 29 marks the rate as tax-inclusive if it reads "YES" in any case or
                ' parses to 1. Only then is the rate passed through GetRateExclusive, with the
                ' cess percent plus the column 24 percent. Otherwise the rate is used as it
                ' stands.
                If (DGVItem.Item(29, rows).Value.ToString.ToUpper = "YES") Or (Val(DGVItem.Item(29, rows).Value.ToString) = 1) Then
                    dNetAmount = mdlMain.GetRateExclusive(Val(dBasicAmt), Val(dblTotalCessPer + dblAddlDisc), 0, 0, 0, 0)
                Else
                    dNetAmount = Val(dBasicAmt)
                End If

                ' With a rate of 100 and a quantity of 5, the gross is 500. That value goes to
                ' column 22, to the gross total for slot 7, and to cGrossValueAfterRateDiscount.
                dGrossAmt = dNetAmount * Decqty
                DGVItem.Item(22, rows).Value = dGrossAmt
                DtotalGrossAmt += dGrossAmt
                dbltotalBasicAmount = Decqty * dNetAmount


                DGVItem.Item(cGrossValueAfterRateDiscount, rows).Value = dbltotalBasicAmount
                dTotalBasicValue += Val(dbltotalBasicAmount)


                dNetv = dbltotalBasicAmount

                DtotalNetvalueAftAllDis += dNetv


                dTotCDAmt = dNetv
                DGVItem.Item(cGrossValueAfterRateDiscount, rows).Value = (dTotCDAmt)

                ' A positive column 24 percent makes the row taxable. At 12% on 500, the tax is
                ' 60. A zero or negative percent makes the whole amount non-taxable.
                If Val(DGVItem.Item(24, rows).Value.ToString) > 0 Then
                    'Taxable amount
                    DTotalNonTaxableAmount = 0
                    DTotalTaxAmt = (dTotCDAmt) * Val(Val(DGVItem.Item(24, rows).Value.ToString)) / 100
                    TotTaxIncludinVat += dTotCDAmt
                Else
                    DTotalTaxAmt = 0
                    DTotalNonTaxableAmount = dTotCDAmt
                    dTotalNonTaxableAmountCapture += dTotCDAmt
                End If

                ' In tax mode 0, the whole amount is posted as non-taxable and all tax cells are
                ' cleared, whatever the row's percent is.
                If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 0 Then
                    DGVItem.Item(23, rows).Value = 0
                    DGVItem.Item(cNonTaxable, rows).Value = (dTotCDAmt)
                    DGVItem.Item(25, rows).Value = 0
                    DGVItem.Item(26, rows).Value = 0
                    DGVItem.Item(26, rows).Tag = 0

                ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then
                    If Val(DGVItem.Item(24, rows).Value.ToString) > 0 Then
                        DGVItem.Item(23, rows).Value = (dTotCDAmt)
                        DGVItem.Item(cNonTaxable, rows).Value = 0
                    Else
                        DGVItem.Item(cNonTaxable, rows).Value = (dTotCDAmt)
                        DGVItem.Item(23, rows).Value = 0
                    End If

                    DGVItem.Item(26, rows).Value = 0
                    DGVItem.Item(26, rows).Tag = 0

                ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then
                    ' In tax mode 2, the split is the same, and the tax is also written to columns
                    ' 25 and 26. The percent is kept in the tag of column 26.
                    If Val(DGVItem.Item(24, rows).Value.ToString) > 0 Then
                        DGVItem.Item(23, rows).Value = (dTotCDAmt)
                        DGVItem.Item(cNonTaxable, rows).Value = 0
                    Else
                        DGVItem.Item(cNonTaxable, rows).Value = (dTotCDAmt)
                        DGVItem.Item(23, rows).Value = 0
                    End If

                    DGVItem.Item(25, rows).Value = (DTotalTaxAmt)
                    DGVItem.Item(26, rows).Value = (DTotalTaxAmt)
                    DGVItem.Item(26, rows).Tag = Val(DGVItem.Item(24, rows).Value.ToString)

                End If

                dSumTaxAmt += DTotalTaxAmt
                DGVItem.Item(27, rows).Value = (dTotCDAmt + DTotalTaxAmt)
                ' The running total and the tax sums built in this pass are reset just below. Only
                ' the second pass feeds them to the summary.
                dNetTotal = Val(dNetTotal) + DGVItem.Item(27, rows).Value
            Next
            '#####'start second calculation
            dNetTotal = 0
            TotTaxIncludinVat = 0
            dTotalNonTaxableAmountCapture = 0
            DTotalTaxAmt = 0
            dSumTaxAmt = 0
            dTaxableAmt = 0
            ' Second pass. Unlike the first, it skips only rows whose column 2 is empty. A row
            ' whose tag failed the first test is still counted here, using whatever values its
            ' cells already hold.
            For rows As Integer = 0 To DGVItem.Rows.Count - 1
                If DGVItem.Item(2, rows).Value Is Nothing Then
                    Continue For
                End If
                '########Total tax calculation process

                dblAddlDisc = Val(DGVItem.Item(24, rows).Value.ToString)
                dblTotalCessPer = Val(DGVItem.Item(cCCessPer, rows).Value.ToString)
                dblTotalCessQty = Val(DGVItem.Item(cCCompCessQty, rows).Value.ToString)


                ' Taxable rows keep the column 23 value from the first pass, and the other rows
                ' keep the cNonTaxable value. The opposite cell is forced to 0, so each row
                ' carries its value in exactly one of the two.
                dNetv = Val(DGVItem.Item(cGrossValueAfterRateDiscount, rows).Value)
                If Val(DGVItem.Item(24, rows).Value.ToString) > 0 Then 'taxable amount
                    dTaxableAmt = Val(DGVItem.Item(23, rows).Value)
                    DTotalNonTaxableAmount = 0
                Else
                    DTotalNonTaxableAmount = Val(DGVItem.Item(cNonTaxable, rows).Value)
                    dTaxableAmt = 0
                End If

                DGVItem.Item(23, rows).Value = dTaxableAmt
                DGVItem.Item(cNonTaxable, rows).Value = DTotalNonTaxableAmount

                ' Tax is taken from column 23, not from the gross. Under tax mode 0, the first
                ' pass already zeroed column 23, so the tax comes out as 0.
                DTotalTaxAmt = Val(DGVItem.Item(23, rows).Value) * Val(DGVItem.Item(24, rows).Value) / 100
                ' Percentage cess is charged on the taxable value, so 1% of 500 gives 5. Quantity
                ' cess is the quantity times the per-unit amount, so 5 units at 2 give 10. Both
                ' are kept in cell tags for later use.
                dcessQty = Val(DGVItem.Item(23, rows).Value) * Val(dblTotalCessPer) / 100
                DtotalCompCess = Val(DGVItem.Item(9, rows).Value) * Val(dblTotalCessQty)
                DGVItem.Item(cCCessPer, rows).Tag = dcessQty
                DGVItem.Item(cCCompCessQty, rows).Tag = DtotalCompCess
                DtotalCessPer += dcessQty
                DtotalTaxCess += DtotalCompCess

                If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 0 Then
                    DGVItem.Item(23, rows).Value = 0
                    DGVItem.Item(25, rows).Value = 0
                    DGVItem.Item(26, rows).Value = 0

                ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then
                    ' In tax mode 1, the tax goes into column 25 only. Column 26 stays 0, so it
                    ' adds nothing to the total collected below.
                    If Val(DGVItem.Item(24, rows).Value.ToString) > 0 Then
                        DGVItem.Item(23, rows).Value = Val(DGVItem.Item(23, rows).Value)
                        DGVItem.Item(cNonTaxable, rows).Value = 0
                    Else
                        DGVItem.Item(cNonTaxable, rows).Value = Val(DGVItem.Item(cNonTaxable, rows).Value)
                        DGVItem.Item(23, rows).Value = 0
                    End If

                    DGVItem.Item(25, rows).Value = DTotalTaxAmt
                    DGVItem.Item(26, rows).Value = 0
                ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then
                    DGVItem.Item(25, rows).Value = DTotalTaxAmt
                    If Val(DGVItem.Item(24, rows).Value.ToString) > 0 Then
                        DGVItem.Item(23, rows).Value = Val(DGVItem.Item(23, rows).Value)
                        DGVItem.Item(cNonTaxable, rows).Value = 0
                    Else
                        DGVItem.Item(cNonTaxable, rows).Value = Val(DGVItem.Item(cNonTaxable, rows).Value)
                        DGVItem.Item(23, rows).Value = 0
                    End If
                    DGVItem.Item(26, rows).Value = (DTotalTaxAmt)

                End If

                dTotTaxColAmt += (Val(DGVItem.Item(26, rows).Value))
                dSumTaxAmt += DTotalTaxAmt
                'balance calculations
                TotTaxIncludinVat += Val(DGVItem.Item(23, rows).Value)
                ' These sums become the taxable and non-taxable summary totals. They are built
                ' from the cells after the tax-mode branch, so mode 0 counts nothing as taxable.
                dTotalNonTaxableAmountCapture += Val(DGVItem.Item(cNonTaxable, rows).Value)

                ' Row total = taxable + non-taxable + column 25 tax + both cess amounts. For the
                ' example above: 500 + 0 + 60 + 5 + 10 = 575. It is stored as a formatted string.
                DGVItem.Item(27, rows).Value = FormatAmt(Val(DGVItem.Item(23, rows).Value) _
                 + Val(DGVItem.Item(cNonTaxable, rows).Value) + Val(DGVItem.Item(25, rows).Value) _
                 + Val(dcessQty) + Val(DtotalCompCess))

                dNetTotal = Val(dNetTotal) + Val(DGVItem.Item(27, rows).Value)

                Decqty = Val(DGVItem.Item(9, rows).Value.ToString)

            Next

            ' Posts the totals at DCSApp.Gdecimal precision. The tax sum goes to both slot 16 and
            ' slot 22, and the net total is written to the cCrate slot twice.
            dgv.SetValue(cCrate, FormatAmt(Val(Val(dNetTotal)), DCSApp.Gdecimal))
            dgv.SetValue(7, FormatAmt(Val(DtotalGrossAmt), DCSApp.Gdecimal))
            dgv.SetValue(10, FormatAmt(Val(TotTaxIncludinVat), DCSApp.Gdecimal))
            dgv.SetValue(13, FormatAmt(Val(dTotalNonTaxableAmountCapture), DCSApp.Gdecimal))
            dgv.SetValue(16, FormatAmt(Val(dSumTaxAmt), DCSApp.Gdecimal))
            dgv.SetValue(22, FormatAmt(Val(dSumTaxAmt), DCSApp.Gdecimal))
            dgv.SetValue(25, FormatAmt(Val(DtotalCessPer), DCSApp.Gdecimal))
            dgv.SetValue(28, FormatAmt(Val(DtotalTaxCess), DCSApp.Gdecimal))
            dgv.SetValue(cCrate, FormatAmt(Val(Val(dNetTotal)), DCSApp.Gdecimal))
            dgv.SetValue(1, FormatAmt(Val(Val(dblCompamt)), DCSApp.Gdecimal))

            Dim dBalance As Double
            ' The balance is the net total with nothing subtracted. It is formatted once with the
            ' default precision and then again with DCSApp.GBizAmt.
            dBalance = FormatAmt(Val(dNetTotal) - Val(0))
            lblBalance.Text = dBalance
            lblBalance.Text = FormatAmt(Val(lblBalance.Text), DCSApp.GBizAmt)
            ' This shared flag on mytrans is set on every successful pass through this point.
            mytrans.blnShowSecondScreen = True
            Dim val111 As Double = 0
            Dim dqty As Double
            Dim rateWithTax As Double = 0
            Dim Ratior As Double = 0

            Dim dRatior As Double
            Dim dRateAddl As Double

            ' Third pass. It covers every row, with no check on column 2, and derives unit rates
            ' from the second-pass values.
            For rows As Integer = 0 To DGVItem.Rows.Count - 1
                val111 = Val(DGVItem.Item(23, rows).Value) + Val(DGVItem.Item(cNonTaxable, rows).Value)
                Ratior = 0
                rateWithTax = 0

                dRatior = 0
                dqty = Val(DGVItem.Item(9, rows).Value)

                ' Unit rate = (taxable + non-taxable) / quantity, and the rate with tax adds
                ' column 25 first. For example, 500 / 5 = 100 and (500 + 60) / 5 = 112. A row with
                ' no amount gets rates of 0.
                If val111 <> 0 Then Ratior = val111 / Val(DGVItem.Item(9, rows).Value)
                If val111 <> 0 Then rateWithTax = (val111 + Val(DGVItem.Item(25, rows).Value)) / Val(DGVItem.Item(9, rows).Value)


                Ratior += dRatior
                rateWithTax += dRatior

                ' Absolute values are stored, so a negative amount or quantity still yields a
                ' positive rate.
                DGVItem.Item(cCrate, rows).Value = Math.Abs(Ratior)
                DGVItem.Item(cCratewithtax, rows).Value = Math.Abs(rateWithTax)
                If Ratior > 0 Then

                End If

                ' For these parent voucher types, a row with a positive item id in column 28 may
                ' have its rates replaced by a stored weighted-average rate.
                Select Case mytrans.MParentVchTypeID
                    Case 1, 3, 5, 12, 14, 16, 17, 20, 41, 44
                        Dim cmd1 As New sqlControl
                        If DGVItem.Item(28, rows).Value IsNot Nothing Then
                            If Val(DGVItem.Item(28, rows).Value) > 0 Then
                                ' Looks for the most recent positive weighted-average rate dated
                                ' on or before the voucher date, for the batch in column 3 and the
                                ' item in column 28. Quotes in the batch value are doubled so the
                                ' text stays inside the SQL literals.
                                cmd1.Open("select WACrate,WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' and batchunique =(select top 1 m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" & DGVItem.Item(3, rows).Value.Replace("'", "''") & "' or m.Unit2Batchunique ='" & _
                                    DGVItem.Item(3, rows).Value.Replace("'", "''") & "' or m.Unit3BatchUnique = '" & DGVItem.Item(3, rows).Value.Replace("'", "''") & "' )  and Itemid = " & Val(DGVItem.Item(28, rows).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")
                                ' If no matching row is found, the rates computed above stay in
                                ' place.
                                If Not cmd1.eof() Then
                                    DGVItem.Item(cCrate, rows).Value = FormatAmt(cmd1("WACrate"), DCSApp.Gdecimal)
                                    DGVItem.Item(cCratewithtax, rows).Value = FormatAmt(cmd1("WACrateTaxInclusive"), DCSApp.Gdecimal)
                                End If
                            End If
                        End If
                End Select
                'end here

                If mytrans.BLNRECALCULATESalesRatesOnPercentage Then
                    ' The tag of column 12 selects which base rate the percentage columns apply
                    ' to. Each pair from (12,13) to (20,21) holds a percent followed by the rate
                    ' it produces, and a pair is recomputed only when its percent is positive.
                    Select Case Val(DGVItem.Item(12, rows).Tag)
                        ' Case 0 marks up column 10. For example, a base of 100 at 10% gives 110.
                        Case 0
                            'sales
                            If Val(DGVItem.Item(12, rows).Value) > 0 Then DGVItem.Item(13, rows).Value = Format(Val(DGVItem.Item(10, rows).Value) + (Val(DGVItem.Item(10, rows).Value) * Val(DGVItem.Item(12, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(14, rows).Value) > 0 Then DGVItem.Item(15, rows).Value = Format(Val(DGVItem.Item(10, rows).Value) + (Val(DGVItem.Item(10, rows).Value) * Val(DGVItem.Item(14, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(16, rows).Value) > 0 Then DGVItem.Item(17, rows).Value = Format(Val(DGVItem.Item(10, rows).Value) + (Val(DGVItem.Item(10, rows).Value) * Val(DGVItem.Item(16, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(18, rows).Value) > 0 Then DGVItem.Item(19, rows).Value = Format(Val(DGVItem.Item(10, rows).Value) + (Val(DGVItem.Item(10, rows).Value) * Val(DGVItem.Item(18, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(20, rows).Value) > 0 Then DGVItem.Item(21, rows).Value = Format(Val(DGVItem.Item(10, rows).Value) + (Val(DGVItem.Item(10, rows).Value) * Val(DGVItem.Item(20, rows).Value)) / 100, DCSApp.GBizAmtClc)
                        ' Case 3 marks up the cost rate just derived or looked up in cCrate.
                        Case 3
                            If Val(DGVItem.Item(12, rows).Value) > 0 Then DGVItem.Item(13, rows).Value = Format(Val(DGVItem.Item(cCrate, rows).Value) + (Val(DGVItem.Item(cCrate, rows).Value) * Val(DGVItem.Item(12, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(14, rows).Value) > 0 Then DGVItem.Item(15, rows).Value = Format(Val(DGVItem.Item(cCrate, rows).Value) + (Val(DGVItem.Item(cCrate, rows).Value) * Val(DGVItem.Item(14, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(16, rows).Value) > 0 Then DGVItem.Item(17, rows).Value = Format(Val(DGVItem.Item(cCrate, rows).Value) + (Val(DGVItem.Item(cCrate, rows).Value) * Val(DGVItem.Item(16, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(18, rows).Value) > 0 Then DGVItem.Item(19, rows).Value = Format(Val(DGVItem.Item(cCrate, rows).Value) + (Val(DGVItem.Item(cCrate, rows).Value) * Val(DGVItem.Item(18, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(20, rows).Value) > 0 Then DGVItem.Item(21, rows).Value = Format(Val(DGVItem.Item(cCrate, rows).Value) + (Val(DGVItem.Item(cCrate, rows).Value) * Val(DGVItem.Item(20, rows).Value)) / 100, DCSApp.GBizAmtClc)
                        ' Case 2 discounts from column 11 instead of marking up. For example, 100
                        ' at 10% gives 90.
                        Case 2
                            'purchase
                            If Val(DGVItem.Item(12, rows).Value) > 0 Then DGVItem.Item(13, rows).Value = Format(Val(DGVItem.Item(11, rows).Value) - (Val(DGVItem.Item(11, rows).Value) * Val(DGVItem.Item(12, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(14, rows).Value) > 0 Then DGVItem.Item(15, rows).Value = Format(Val(DGVItem.Item(11, rows).Value) - (Val(DGVItem.Item(11, rows).Value) * Val(DGVItem.Item(14, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(16, rows).Value) > 0 Then DGVItem.Item(17, rows).Value = Format(Val(DGVItem.Item(11, rows).Value) - (Val(DGVItem.Item(11, rows).Value) * Val(DGVItem.Item(16, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(18, rows).Value) > 0 Then DGVItem.Item(19, rows).Value = Format(Val(DGVItem.Item(11, rows).Value) - (Val(DGVItem.Item(11, rows).Value) * Val(DGVItem.Item(18, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(20, rows).Value) > 0 Then DGVItem.Item(21, rows).Value = Format(Val(DGVItem.Item(11, rows).Value) - (Val(DGVItem.Item(11, rows).Value) * Val(DGVItem.Item(20, rows).Value)) / 100, DCSApp.GBizAmtClc)
                        ' Case 1 marks up the tax-inclusive cost rate in cCratewithtax. A tag
                        ' outside 0–3 leaves all the pairs unchanged.
                        Case 1
                            If Val(DGVItem.Item(12, rows).Value) > 0 Then DGVItem.Item(13, rows).Value = Format(Val(DGVItem.Item(cCratewithtax, rows).Value) + (Val(DGVItem.Item(cCratewithtax, rows).Value) * Val(DGVItem.Item(12, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(14, rows).Value) > 0 Then DGVItem.Item(15, rows).Value = Format(Val(DGVItem.Item(cCratewithtax, rows).Value) + (Val(DGVItem.Item(cCratewithtax, rows).Value) * Val(DGVItem.Item(14, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(16, rows).Value) > 0 Then DGVItem.Item(17, rows).Value = Format(Val(DGVItem.Item(cCratewithtax, rows).Value) + (Val(DGVItem.Item(cCratewithtax, rows).Value) * Val(DGVItem.Item(16, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(18, rows).Value) > 0 Then DGVItem.Item(19, rows).Value = Format(Val(DGVItem.Item(cCratewithtax, rows).Value) + (Val(DGVItem.Item(cCratewithtax, rows).Value) * Val(DGVItem.Item(18, rows).Value)) / 100, DCSApp.GBizAmtClc)
                            If Val(DGVItem.Item(20, rows).Value) > 0 Then DGVItem.Item(21, rows).Value = Format(Val(DGVItem.Item(cCratewithtax, rows).Value) + (Val(DGVItem.Item(cCratewithtax, rows).Value) * Val(DGVItem.Item(20, rows).Value)) / 100, DCSApp.GBizAmtClc)
                    End Select
                End If

                dRateAddl = (Val(DGVItem.Item(11, rows).Value) * dqty) - (Val(DGVItem.Item(10, rows).Value) * dqty)

            Next

            ' A balance above 1,000,000,000 triggers a five-second notification and replaces the
            ' label with "000". The grid and the summary keep the large values.
            If Val(lblBalance.Text) > 1000000000 Then
                mdlMain.NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                lblBalance.Text = "000"

            End If
        Catch ex As Exception
            ' Any error in the three passes or the database lookup is only shown in a message box.
            ' Nothing is rolled back.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

End Class
