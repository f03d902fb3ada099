' Recalculates repacking amounts on the form. CALCTOTALScrap totals the scrap grid dgvItemScrap
' into per-row values and into the summary grid dgv. The three calcItemAmount functions price the
' item being entered for the main, scrap and raw sections, using a quantity box, a rate box and a
' two-column item-master grid. All three entry functions write one shared set of form fields
' (dblTaxPer, dblQty, DblRateExclusive, dblInetamount and others), so whichever ran last leaves
' its values there. Each entry function fills its net-amount box and then calls a grid-total
' routine. CALCTOTALScrap makes two passes over the scrap rows: the first splits each row's value
' into taxable or non-taxable by tax mode, and the second re-reads that split, adds tax and scrap
' charges, and builds the totals.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Summary cells are reset first, so any cell not written at the end (6 and 21) reads as zero,
    ''' and an exception partway through leaves zeros rather than stale totals.
    ''' </summary>
    Private Sub CALCTOTALScrap()
        Try
            dgv.SetValue(3, "00")
            dgv.SetValue(6, "00.00")
            dgv.SetValue(9, "0.00")
            dgv.SetValue(12, "0.00")
            dgv.SetValue(15, "0.00")
            dgv.SetValue(18, "0.00")
            dgv.SetValue(21, "0.00")
            dgv.SetValue(24, "0.00")
            dgv.SetValue(27, "0.00")
            dgv.SetValue(cPrate, "0.00")
            dgv.SetValue(cGrossValueAfterRateDiscount, "0.00")
            Dim dblFinalRate As Double = 0
            Dim dblRowRate As Double = 0
            Dim dblExclusiveRate As Double = 0
            Dim dblQty As Double = 0
            Dim dblBaseValue As Double = 0
            Dim dblBaseTotal As Double = 0
            Dim dblGrossValueBeforeturnover As Double = 0
            Dim dblGrossTotal As Double = 0
            Dim dblGrossValueafterturnover As Double = 0
            Dim dblFinalBaseTotal As Double = 0
            Dim dblNormalTotal As Double = 0
            Dim dblTaxValueForCal As Double = 0
            Dim dblScrapNormal As Double = 0
            Dim dblTax As Double = 0
            Dim dblScrapTotal As Double = 0
            Dim dblScrapTaxAmount As Double = 0
            Dim dblScrapAmount As Double = 0
            Dim dblScrapTotalTax As Double = 0
            Dim dblScrapTotalAmount As Double = 0
            Dim dblTotalTax As Double = 0
            Dim dblScrapTaxableValue As Double = 0
            Dim dblFinalMainTotal As Double = 0
            Dim ScrapTaxPer As Double = 0
            Dim dblScrapRate As Double = 0
            Dim dblScrapTax As Double = 0
            Dim dblNetAmountT As Double = 0
            Dim dblTotalQty As Double = 0

            ' Seeded with the net amount left by the last calcItemAmount variant, but this sum is
            ' discarded when the second loop resets it to zero.
            dblNetAmountT = Me.dblInetamount
            For i As Integer = 0 To dgvItemScrap.Rows.Count - 1
                ' Only rows with an item and a positive tag on column 2 are priced here; the
                ' second loop has no tag test and reworks every row that has an item.
                If dgvItemScrap(2, i).Value IsNot Nothing Then
                    If Val(dgvItemScrap(2, i).Tag.ToString) > 0 Then
                        ' A DBNull quantity is stored back as 0 so the ToString and the arithmetic
                        ' below see a number.
                        If IsDBNull(dgvItemScrap(7, i).Value) Then dgvItemScrap(7, i).Value = 0
                        dblFinalRate = Val(dgvItemScrap(8, i).Value.ToString)
                        dblQty = Val(dgvItemScrap(7, i).Value.ToString)
                        dblTotalQty += dblQty
                        dgvItemScrap(0, i).Value = i + 1
                        dblRowRate = dblFinalRate
                        ScrapTaxPer = Val(dgvItemScrap(12, i).Value.ToString)
                        dblScrapRate = Val(dgvItemScrap(23, i).Value.ToString)
                        dblScrapTax = Val(dgvItemScrap(24, i).Value.ToString)
                        ' Column 17 marks an inclusive rate with "YES" or 1; GetRateExclusive then
                        ' reduces the rate using the scrap rate percent (column 23) plus the tax
                        ' percent (column 12).
                        If dgvItemScrap(17, i).Value.ToString.ToUpper() = "YES" Or Val(dgvItemScrap(17, i).Value.ToString) = 1 Then
                            dblExclusiveRate = GetRateExclusive(Val(dblRowRate), Val(dblScrapRate + ScrapTaxPer), 0, 0, 0, 0)
                        Else
                            dblExclusiveRate = Val(dblRowRate)
                        End If
                        ' Example: an exclusive rate of 50 and a quantity of 10 give 500, stored
                        ' in column 10 and, below, in column 21.
                        dblBaseValue = dblExclusiveRate * dblQty

                        dgvItemScrap(10, i).Value = dblBaseValue
                        dblBaseTotal += dblBaseValue

                        dblGrossValueBeforeturnover = dblQty * dblExclusiveRate
                        dgvItemScrap(21, i).Value = dblGrossValueBeforeturnover
                        dblGrossTotal += Val(dblGrossValueBeforeturnover)

                        dblGrossValueafterturnover = dblGrossValueBeforeturnover
                        dblFinalBaseTotal += dblGrossValueafterturnover

                        dblTaxValueForCal = dblGrossValueafterturnover

                        dgvItemScrap(21, i).Value = dblTaxValueForCal
                        ' A positive tax percent in column 12 makes the row taxable; otherwise its
                        ' whole value counts as non-taxable. Continuing the example at 5 percent,
                        ' dblTax is 25.
                        If Val(dgvItemScrap(12, i).Value.ToString) > 0 Then
                            dblScrapNormal = 0
                            dblTax = dblTaxValueForCal * Val(Val(dgvItemScrap(12, i).Value.ToString)) / 100
                            dblScrapTaxableValue += dblTaxValueForCal
                        Else
                            dblTax = 0
                            dblScrapNormal = dblTaxValueForCal
                            dblFinalMainTotal += dblTaxValueForCal
                        End If


                        '========================================================================================
                        'Tax calculation by tax mode
                        '========================================================================================
                        If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = TaxMode.Nil Then
                            ' Nil mode puts the whole value in the non-taxable column 22 and
                            ' clears tax columns 13 and 14.
                            dgvItemScrap(11, i).Value = 0
                            dgvItemScrap(22, i).Value = dblTaxValueForCal
                            dgvItemScrap(13, i).Value = 0
                            dgvItemScrap(14, i).Value = 0
                            dgvItemScrap(14, i).Tag = 0
                        ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = TaxMode.State Then
                            ' State mode places the value in column 11 (taxable) or 22
                            ' (non-taxable) by tax percent, leaves column 13 as it is, and clears
                            ' column 14 and its tag.
                            If Val(dgvItemScrap(12, i).Value.ToString) > 0 Then
                                dgvItemScrap(11, i).Value = dblTaxValueForCal
                                dgvItemScrap(22, i).Value = 0
                            Else
                                dgvItemScrap(22, i).Value = dblTaxValueForCal
                                dgvItemScrap(11, i).Value = 0
                            End If
                            dgvItemScrap(14, i).Value = 0
                            dgvItemScrap(14, i).Tag = 0

                        ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = TaxMode.Local Then
                            ' Local mode splits the value the same way, writes the tax to both 13
                            ' and 14 (25 each in the example), and keeps the percent in column
                            ' 14's tag.
                            If Val(dgvItemScrap(12, i).Value.ToString) > 0 Then
                                dgvItemScrap(11, i).Value = dblTaxValueForCal
                                dgvItemScrap(22, i).Value = 0
                            Else
                                dgvItemScrap(22, i).Value = dblTaxValueForCal
                                dgvItemScrap(11, i).Value = 0
                            End If
                            dgvItemScrap(13, i).Value = dblTax
                            dgvItemScrap(14, i).Value = dblTax
                            dgvItemScrap(14, i).Tag = Val(dgvItemScrap(12, i).Value.ToString)
                        End If


                        dblScrapTotal += dblTax
                        ' Provisional row total (500 + 25 = 525 in the example); the second loop
                        ' overwrites it.
                        dgvItemScrap(15, i).Value = dblTaxValueForCal + dblTax
                        dblNetAmountT = Val(dblNetAmountT) + dgvItemScrap(15, i).Value
                    End If
                End If
            Next
            'Second loop
            dblNetAmountT = 0
            ' Totals are cleared so the second loop rebuilds them from the cells the first loop
            ' wrote.
            dblScrapTaxableValue = 0
            dblFinalMainTotal = 0
            dblTax = 0
            dblScrapTotal = 0
            Dim dblTaxableAmount As Double = 0
            For i As Integer = 0 To dgvItemScrap.Rows.Count - 1
                If dgvItemScrap(2, i).Value IsNot Nothing Then
                    ScrapTaxPer = Val(dgvItemScrap(12, i).Value.ToString)
                    dblScrapRate = Val(dgvItemScrap(23, i).Value.ToString)
                    dblScrapTax = Val(dgvItemScrap(24, i).Value.ToString)
                    dblGrossValueafterturnover = Val(dgvItemScrap(21, i).Value)

                    ' The taxable or non-taxable split is recovered from columns 11 and 22, so it
                    ' depends on the first loop having run. A row with a positive tax percent
                    ' keeps only its column 11 value, and any other row keeps only its column 22
                    ' value.
                    If Val(dgvItemScrap(12, i).Value.ToString) > 0 Then
                        dblTaxableAmount = Val(dgvItemScrap(11, i).Value)
                        dblScrapNormal = 0
                    Else
                        dblScrapNormal = Val(dgvItemScrap(22, i).Value)
                        dblTaxableAmount = 0
                    End If
                    dgvItemScrap(11, i).Value = dblTaxableAmount
                    dgvItemScrap(22, i).Value = dblScrapNormal

                    ' Three charges are derived here. Tax is the taxable amount at column 12's
                    ' percent, the scrap tax is the taxable amount at column 23's percent, and the
                    ' scrap amount is quantity times column 24's per-unit value. Example: taxable
                    ' 500 at 5 percent, column 23 at 1 and column 24 at 2 with quantity 10 give
                    ' 25, 5 and 20.
                    dblTax = Val(dgvItemScrap(11, i).Value) * Val(dgvItemScrap(12, i).Value) / 100
                    dblScrapTaxAmount = (Val(dgvItemScrap(11, i).Value) * Val(dblScrapRate)) / 100
                    dblScrapAmount = (Val(dgvItemScrap(7, i).Value) * Val(dblScrapTax))
                    ' The two scrap charges go into the tags of columns 23 and 24, so those cells
                    ' keep their percent and per-unit values for the next run.
                    dgvItemScrap(23, i).Tag = dblScrapTaxAmount
                    dgvItemScrap(24, i).Tag = dblScrapAmount

                    dblScrapTotalTax += dblScrapTaxAmount
                    dblScrapTotalAmount += dblScrapAmount

                    ' Nil mode zeroes columns 11, 13 and 14 only after dblTax and the scrap
                    ' charges were computed above, so those values still enter the totals and the
                    ' row total.
                    If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = TaxMode.Nil Then
                        dgvItemScrap(11, i).Value = 0
                        dgvItemScrap(13, i).Value = 0
                        dgvItemScrap(14, i).Value = 0
                    ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = TaxMode.State Then
                        ' State mode puts the tax in column 13 only and keeps column 14 at 0;
                        ' Local mode below puts it in both.
                        If Val(dgvItemScrap(12, i).Value.ToString) > 0 Then
                            dgvItemScrap(11, i).Value = Val(dgvItemScrap(11, i).Value)
                            dgvItemScrap(22, i).Value = 0
                        Else
                            dgvItemScrap(22, i).Value = Val(dgvItemScrap(22, i).Value)
                            dgvItemScrap(11, i).Value = 0
                        End If
                        dgvItemScrap(13, i).Value = dblTax
                        dgvItemScrap(14, i).Value = 0

                    ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = TaxMode.Local Then

                        dgvItemScrap(13, i).Value = dblTax
                        If Val(dgvItemScrap(12, i).Value.ToString) > 0 Then
                            dgvItemScrap(11, i).Value = Val(dgvItemScrap(11, i).Value)
                            dgvItemScrap(22, i).Value = 0
                        Else
                            dgvItemScrap(22, i).Value = Val(dgvItemScrap(22, i).Value)
                            dgvItemScrap(11, i).Value = 0
                        End If

                        dgvItemScrap(14, i).Value = dblTax
                    End If
                    dblTotalTax += Val(dgvItemScrap(14, i).Value)
                    ' dblScrapTotal adds dblTax in every mode. The taxable and non-taxable sums
                    ' come from columns 11 and 22 as the mode branch left them.
                    dblScrapTotal += dblTax
                    dblScrapTaxableValue += Val(dgvItemScrap(11, i).Value)
                    dblFinalMainTotal += Val(dgvItemScrap(22, i).Value)
                    ' The row total adds taxable, non-taxable, the column 13 tax and both scrap
                    ' charges: 500 + 0 + 25 + 5 + 20 = 550 in the example.
                    dgvItemScrap(15, i).Value = FormatAmt(Val(dgvItemScrap(11, i).Value) + Val(dgvItemScrap(22, i).Value) + Val(dgvItemScrap(13, i).Value) + Val(dblScrapTaxAmount) + Val(dblScrapAmount), "")

                    dblNetAmountT = Val(dblNetAmountT) + Val(dgvItemScrap(15, i).Value)
                    dblQty = Val(dgvItemScrap(7, i).Value.ToString)
                End If
            Next
            ' Summary cells: 3 holds the quantity from the first loop's tagged rows only, and 9
            ' the base total from that loop. 12 holds the taxable sum, 15 the non-taxable sum, 18
            ' and 24 both the tax total, 27 the scrap tax, cPrate the scrap amount and
            ' cGrossValueAfterRateDiscount the net.
            dgv.SetValue(cGrossValueAfterRateDiscount, FormatAmt(Val(Val(dblNetAmountT)), DCSApp.Gdecimal))
            dgv.SetValue(9, FormatAmt(Val(dblBaseTotal), DCSApp.Gdecimal))
            dgv.SetValue(12, FormatAmt(Val(dblScrapTaxableValue), DCSApp.Gdecimal))
            dgv.SetValue(15, FormatAmt(Val(dblFinalMainTotal), DCSApp.Gdecimal))
            dgv.SetValue(18, FormatAmt(Val(dblScrapTotal), DCSApp.Gdecimal))
            dgv.SetValue(24, FormatAmt(Val(dblScrapTotal), DCSApp.Gdecimal))
            dgv.SetValue(27, FormatAmt(Val(dblScrapTotalTax), DCSApp.Gdecimal))
            dgv.SetValue(cPrate, FormatAmt(Val(dblScrapTotalAmount), DCSApp.Gdecimal))
            dgv.SetValue(cGrossValueAfterRateDiscount, FormatAmt(Val(Val(dblNetAmountT)), DCSApp.Gdecimal))
            dgv.SetValue(3, FormatAmt(Val(Val(dblTotalQty)), DCSApp.Gdecimal))
            ' The balance is the net amount, formatted first with the default format and then with
            ' DCSApp.GBizAmt.
            Dim bizAmt As Double = FormatAmt(Val(dblNetAmountT) - Val(0), "")
            lblBalance.Text = bizAmt
            lblBalance.Text = FormatAmt(Val(lblBalance.Text), DCSApp.GBizAmt)
            mytrans.blnShowSecondScreen = True
            Dim dblAmt As Double = 0
            Dim dblNewRate As Double = 0
            Dim TaxPer As Double = 0
            ' A third pass over every row, including rows without an item, derives per-unit rates.
            ' Column 19 is (column 11 + column 22) / quantity, and column 20 adds the column 13
            ' tax before dividing: 500 / 10 = 50 and 525 / 10 = 52.5. Rows whose amount is 0 keep
            ' both at 0, and Math.Abs stores any negative result as positive.
            For i As Integer = 0 To dgvItemScrap.Rows.Count - 1
                dblAmt = Val(dgvItemScrap(11, i).Value) + Val(dgvItemScrap(22, i).Value)
                dblNewRate = 0
                TaxPer = 0
                Dim dblTtaxAmt As Double = 0
                Dim dblQtyT As Double = Val(dgvItemScrap(7, i).Value)
                If dblAmt <> 0 Then
                    dblNewRate = dblAmt / Val(dgvItemScrap(7, i).Value)
                End If
                If dblAmt <> 0 Then
                    TaxPer = (dblAmt + Val(dgvItemScrap(13, i).Value)) / Val(dgvItemScrap(7, i).Value)
                End If
                dblNewRate = dblNewRate + dblTtaxAmt
                TaxPer = TaxPer + dblTtaxAmt
                dgvItemScrap(19, i).Value = Math.Abs(dblNewRate)
                dgvItemScrap(20, i).Value = Math.Abs(TaxPer)
                Dim dgvTotal As Double = Val(dgvItemScrap(9, i).Value) * dblQtyT - Val(dgvItemScrap(8, i).Value) * dblQtyT
            Next
            ' A balance above 1,000,000,000 is reported through NotifyIcon and the label is reset
            ' to "000".
            If Val(lblBalance.Text) > 1000000000.0 Then
                NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                lblBalance.Text = "000"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Prices the main item from txtQty and txtrate, fills txtNetAmount and returns a per-unit
    ''' amount: tax-inclusive when blnInclusive is True, otherwise exclusive. Example: quantity 4,
    ''' exclusive rate 25 and tax 12 percent give taxable 100, tax 12 and net 112, so it returns 28
    ''' or 25.
    ''' </summary>
    Public Function calcItemAmount(Optional ByVal blnInclusive As Boolean = True) As Double
        calcItemAmount = 0
        Try
            calcItemAmount = 0
            ' The item-master grid needs at least 7 rows; otherwise 0 is returned and no field is
            ' touched.
            If dgvItemMaster.Rows.Count < 7 Then
                calcItemAmount = 0
                Exit Function
            End If
            ' Forces the item-master grid to two columns, label and value, before any cell is
            ' read.
            dgvItemMaster.ColumnCount = 2
            ' The tax percent is taken from row 7, column 1 only when there are more than 8 rows;
            ' otherwise dblTaxPer keeps whatever the previous calculation left.
            If dgvItemMaster.Rows.Count > 8 Then
                dblTaxPer = Val(dgvItemMaster(1, 7).Value)
            End If

            dblQty = Val(txtQty.Text)
            DblRate = Val(txtrate.Text)
            dblGrossValue = Val(txtQty.Text) * Val(txtrate.Text)
            DblRateAfterRDiscount = DblRate

            ' dblGrossValueExclusive is recomputed only further down, so this assignment takes the
            ' previous call's exclusive gross.
            dblGrossValueAfterRateDiscount = dblGrossValueExclusive

            ' A value of 1 in row 8, column 1 marks the rate as tax-inclusive, and
            ' GetRateExclusive reduces it by dblTaxPer.
            If Val(dgvItemMaster(1, 8).Value) = 1 Then
                DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
            Else
                DblRateExclusive = DblRateAfterRDiscount
            End If
            dblGrossValueExclusive = DblRateExclusive * dblQty
            dbltaxableValueAfterItemDiscount = dblGrossValueExclusive

            dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100

            dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount
            txtNetAmount.Text = FormatAmt(dblInetamount, "")
            Dim MRP As Double = DblRateExclusive
            ' With a slab code in the tag, the tax percent is looked up from the exclusive rate
            ' and written to row 7. The tax amount above already used the old percent, so the new
            ' one reaches dblTaxPer only on a later call.
            If txtTaxPer.Tag <> "" Then
                txtTaxPer.Text = getSlabbasedTaxRate(txtTaxPer.Tag.ToString, Val(MRP))
                dgvItemMaster(1, 7).Value = txtTaxPer.Text.ToString
                dgvItemMaster(0, 7).Value = "Tax%:" & txtTaxPer.Text.ToString
            End If

            ' With a quantity of 0, this Double division gives Infinity or NaN rather than raising
            ' an error.
            If blnInclusive Then
                calcItemAmount = dblInetamount / Val(txtQty.Text)
            Else
                calcItemAmount = dbltaxableValueAfterItemDiscount / Val(txtQty.Text)
            End If
            ' CALCTOTAL runs last, after the shared fields and txtNetAmount are set.
            CALCTOTAL()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    ''' <summary>
    ''' Applies the same pricing to the scrap entry controls and dgvItemMasterScrap and writes the
    ''' same shared fields. It has no per-unit result, always returns 0, and then hands on to
    ''' CALCTOTAL.
    ''' </summary>
    Public Function calcItemAmountScrap() As Integer
        calcItemAmountScrap = 0
        Try
            calcItemAmountScrap = 0
            If dgvItemMasterScrap.Rows.Count < 7 Then
                calcItemAmountScrap = 0
                Exit Function
            End If
            dgvItemMasterScrap.ColumnCount = 2
            If dgvItemMasterScrap.Rows.Count > 8 Then
                dblTaxPer = Val(dgvItemMasterScrap(1, 7).Value)
            End If

            dblQty = Val(txtQtyScrap.Text)
            DblRate = Val(txtRateScrap.Text)
            dblGrossValue = Val(txtQtyScrap.Text) * Val(txtRateScrap.Text)
            DblRateAfterRDiscount = DblRate

            dblGrossValueAfterRateDiscount = dblGrossValueExclusive

            If Val(dgvItemMasterScrap(1, 8).Value) = 1 Then
                DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
            Else
                DblRateExclusive = DblRateAfterRDiscount
            End If
            dblGrossValueExclusive = DblRateExclusive * dblQty
            dbltaxableValueAfterItemDiscount = dblGrossValueExclusive

            dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100

            dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount

            txtNetAmountScrap.Text = FormatAmt(dblInetamount, "")
            Dim MRP As Double = DblRateExclusive
            If txtTaxPerScrap.Tag <> "" Then
                txtTaxPerScrap.Text = getSlabbasedTaxRate(txtTaxPerScrap.Tag.ToString, Val(MRP))
                dgvItemMasterScrap(1, 7).Value = txtTaxPerScrap.Text.ToString
                dgvItemMasterScrap(0, 7).Value = "Tax%:" & txtTaxPerScrap.Text.ToString
            End If

            CALCTOTAL()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    ''' <summary>
    ''' Applies the same pricing to the raw entry controls and dgvItemMasterRaw, always returns 0,
    ''' and finishes with CALCTOTALRaw.
    ''' </summary>
    Public Function calcItemAmountRaw() As Integer
        calcItemAmountRaw = 0
        Try
            calcItemAmountRaw = 0
            If dgvItemMasterRaw.Rows.Count < 7 Then
                calcItemAmountRaw = 0
                Exit Function
            End If
            dgvItemMasterRaw.ColumnCount = 2
            If dgvItemMasterRaw.Rows.Count > 8 Then
                dblTaxPer = Val(dgvItemMasterRaw(1, 7).Value)
            End If

            dblQty = Val(txtQtyRaw.Text)
            DblRate = Val(txtRateRaw.Text)
            dblGrossValue = Val(txtQtyRaw.Text) * Val(txtRateRaw.Text)
            DblRateAfterRDiscount = DblRate

            dblGrossValueAfterRateDiscount = dblGrossValueExclusive

            If Val(dgvItemMasterRaw(1, 8).Value) = 1 Then
                DblRateExclusive = GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
            Else
                DblRateExclusive = DblRateAfterRDiscount
            End If
            dblGrossValueExclusive = DblRateExclusive * dblQty
            dbltaxableValueAfterItemDiscount = dblGrossValueExclusive

            dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100

            dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount

            txtNetAmountRaw.Text = FormatAmt(dblInetamount, "")
            Dim MRP As Double = DblRateExclusive
            If txtTaxPerRaw.Tag <> "" Then
                txtTaxPerRaw.Text = getSlabbasedTaxRate(txtTaxPerRaw.Tag.ToString, Val(MRP))
                dgvItemMasterRaw(1, 7).Value = txtTaxPerRaw.Text.ToString
                dgvItemMasterRaw(0, 7).Value = "Tax%:" & txtTaxPerRaw.Text.ToString
            End If

            CALCTOTALRaw()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
End Class
