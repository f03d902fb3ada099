' Recalculates the amounts and tax columns of each row in the raw-item grid dgvItemRaw, then
' writes the totals into the summary grid dgv and the balance label. The first pass takes price,
' quantity and the tax-inclusive flag and works out each qualifying row's pre-tax amount. It puts
' that amount in the taxable column 11 or the non-taxable column 22, based on column 12 and the
' selected tax mode. The second pass reads those cells back to build tax, SGST and IGST figures
' and row totals. Per-row unit values are then derived, and the balance is checked against an
' upper limit.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    Private Sub CALCTOTALRaw()
        Try
            'for fast
            dgv.SetValue(2, "00")
            dgv.SetValue(5, "00.00")

            dgv.SetValue(8, "0.00")

            dgv.SetValue(11, "0.00")
            dgv.SetValue(14, "0.00")

            dgv.SetValue(17, "0.00")
            dgv.SetValue(20, "0.00")


            dgv.SetValue(23, "0.00")

            dgv.SetValue(26, "0.00")
            dgv.SetValue(29, "0.00")
            dgv.SetValue(cCratewithtax, "0.00")


            'Slow
            Dim VCostPrice As Double = 0
            Dim VBoxPrice As Double = 0
            Dim vItemPriceWithoutTax As Double = 0
            Dim vNewUnitprice As Double = 0
            Dim VGrossAmount As Double = 0
            Dim VGrossTotal As Double = 0
            Dim VBoxPriceTaxAmount As Double = 0
            Dim VTotalGrossAmount As Double = 0
            Dim vBoxWithouttax As Double = 0
            Dim vBoxLevelTotal As Double = 0
            Dim VNetamount As Double = 0
            Dim vBoxLevelTotalComp As Double = 0
            Dim vBoxLevelTaxAmount As Double = 0
            Dim vBoxTaxAmount As Double = 0
            Dim vNetBoxCessAmo As Double = 0
            Dim vBoxSGSTAmount As Double = 0
            Dim vPIeceIGSTAmount As Double = 0
            Dim browcgsttotal As Double = 0
            Dim vigstAmount As Double = 0
            Dim vBoxLeveltaxtotal As Double = 0
            Dim vNetTaxableAmount As Double = 0
            Dim vNetBoxPrice As Double = 0
            Dim vCgstPercent As Double = 0
            Dim vSgstPercent As Double = 0
            Dim vIgstPercent As Double = 0
            Dim vtotalcrates As Double = 0
            Dim totalquantity As Double = 0
            ' Seeding from dblInetamount has no effect on what is shown, because vtotalcrates is
            ' zeroed again after the first loop.
            vtotalcrates = dblInetamount

            ' First pass. A row counts only if column 2 has a value and the Tag on that cell is
            ' numerically positive. An empty column 2 skips the row before Tag is read.
            For i As Integer = 0 To dgvItemRaw.Rows.Count - 1

                If Not dgvItemRaw.Item(2, i).Value Is Nothing Then
                    If Val(dgvItemRaw.Item(2, i).Tag.ToString) > 0 Then
                        ' A DBNull quantity is replaced with 0 in the grid itself, so the later
                        ' ToString and Val calls in both passes read 0 instead of failing.
                        If IsDBNull(dgvItemRaw.Item(7, i).Value) Then dgvItemRaw.Item(7, i).Value = 0
                        VCostPrice = Val(dgvItemRaw.Item(8, i).Value.ToString)
                        vNewUnitprice = Val(dgvItemRaw.Item(7, i).Value.ToString)
                        ' Only rows that pass the Tag filter add to the quantity total shown in
                        ' summary cell 2.
                        totalquantity = totalquantity + vNewUnitprice
                        ' Each qualifying row gets its 1-based serial number. Skipped rows keep
                        ' their old value.
                        dgvItemRaw.Item(0, i).Value = i + 1

                        VBoxPrice = VCostPrice
                        vCgstPercent = Val(dgvItemRaw.Item(12, i).Value.ToString)
                        vSgstPercent = Val(dgvItemRaw.Item(23, i).Value.ToString)
                        vIgstPercent = Val(dgvItemRaw.Item(24, i).Value.ToString)

                        'Calculation changed to taxinclusive query Tax Included (Y/N) is another column there
                        If dgvItemRaw.Item(17, i).Value.ToString().ToUpper() = "YES" Or Val(dgvItemRaw.Item(17, i).Value.ToString()) = 1 Then
                            ' Column 17 marks a price as tax-inclusive if it holds "YES" (any
                            ' case) or a value of 1. Only the CGST plus SGST rates are passed to
                            ' GetRateExclusive to strip tax. Any other value uses the price as it
                            ' stands.
                            vItemPriceWithoutTax = GetRateExclusive(Val(VBoxPrice), Val(vSgstPercent + vCgstPercent), 0, 0, 0, 0)
                        Else
                            vItemPriceWithoutTax = Val(VBoxPrice)
                        End If

                        ' Example: a price of 100 (not inclusive) with quantity 2 gives 200 in
                        ' column 10, which is added to the gross total for summary cell 8.
                        VGrossAmount = vItemPriceWithoutTax * vNewUnitprice
                        dgvItemRaw.Item(10, i).Value = VGrossAmount
                        VGrossTotal = VGrossTotal + VGrossAmount

                        VBoxPriceTaxAmount = vNewUnitprice * vItemPriceWithoutTax
                        dgvItemRaw.Item(21, i).Value = VBoxPriceTaxAmount
                        VTotalGrossAmount = VTotalGrossAmount + Val(VBoxPriceTaxAmount)

                        ' Column 21 keeps the pre-tax row amount, and the second pass reads it
                        ' back as vBoxWithouttax.
                        vBoxWithouttax = VBoxPriceTaxAmount
                        vBoxLevelTotal = vBoxLevelTotal + vBoxWithouttax
                        vBoxLevelTotalComp = vBoxWithouttax
                        dgvItemRaw.Item(21, i).Value = vBoxLevelTotalComp
                        ' A positive rate in column 12 makes the row taxable, and its tax is
                        ' amount × rate / 100. For example, 200 at 9 gives 18. A zero or negative
                        ' rate gives no tax and counts the amount as non-taxable.
                        If Val(dgvItemRaw.Item(12, i).Value.ToString) > 0 Then
                            vBoxLevelTaxAmount = 0
                            vBoxTaxAmount = vBoxLevelTotalComp * Val(Val(dgvItemRaw.Item(12, i).Value.ToString)) / 100
                            vNetTaxableAmount = vNetTaxableAmount + vBoxLevelTotalComp
                        Else
                            vBoxTaxAmount = 0
                            vBoxLevelTaxAmount = vBoxLevelTotalComp
                            vNetBoxPrice = vNetBoxPrice + vBoxLevelTotalComp
                        End If

                        ' In tax mode 0, the whole amount goes to column 22 and column 11 is
                        ' zeroed. Because of this, the second pass later reads 0 for taxable rows.
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                            dgvItemRaw.Item(11, i).Value = 0
                            dgvItemRaw.Item(22, i).Value = vBoxLevelTotalComp
                            dgvItemRaw.Item(13, i).Value = 0
                            dgvItemRaw.Item(14, i).Value = 0
                            dgvItemRaw.Item(14, i).Tag = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                            ' Modes 1 and 2 place the amount in exactly one of columns 11 and 22
                            ' and zero the other. This split is what the second pass depends on.
                            If Val(dgvItemRaw.Item(12, i).Value.ToString) > 0 Then
                                dgvItemRaw.Item(11, i).Value = vBoxLevelTotalComp
                                dgvItemRaw.Item(22, i).Value = 0
                            Else
                                dgvItemRaw.Item(22, i).Value = vBoxLevelTotalComp
                                dgvItemRaw.Item(11, i).Value = 0
                            End If
                            dgvItemRaw.Item(14, i).Value = 0
                            dgvItemRaw.Item(14, i).Tag = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                            If Val(dgvItemRaw.Item(12, i).Value.ToString) > 0 Then
                                dgvItemRaw.Item(11, i).Value = vBoxLevelTotalComp
                                dgvItemRaw.Item(22, i).Value = 0
                            Else
                                dgvItemRaw.Item(22, i).Value = vBoxLevelTotalComp
                                dgvItemRaw.Item(11, i).Value = 0
                            End If
                            ' Only mode 2 writes the tax into columns 13 and 14 here. The rate is
                            ' stored in the Tag of column 14, and the other modes set that Tag to
                            ' 0.
                            dgvItemRaw.Item(13, i).Value = vBoxTaxAmount
                            dgvItemRaw.Item(14, i).Value = vBoxTaxAmount
                            dgvItemRaw.Item(14, i).Tag = Val(dgvItemRaw.Item(12, i).Value.ToString)
                        End If

                        vNetBoxCessAmo = vNetBoxCessAmo + vBoxTaxAmount
                        ' Column 15 gets a provisional row total (amount plus tax). The second
                        ' pass overwrites it.
                        dgvItemRaw.Item(15, i).Value = vBoxLevelTotalComp + vBoxTaxAmount
                        vtotalcrates = Val(vtotalcrates) + dgvItemRaw.Item(15, i).Value
                    End If
                End If
            Next
            ' Only the second pass's row totals reach cCratewithtax and the balance. The first
            ' pass's running totals are dropped here.
            vtotalcrates = 0
            '3. Box
            vNetTaxableAmount = 0
            vNetBoxPrice = 0
            vBoxTaxAmount = 0
            vNetBoxCessAmo = 0

            Dim vBoxCGSTAmount As Double = 0
            ' Second pass. Unlike the first pass, it needs only a non-empty column 2 and does not
            ' check the Tag, so rows skipped earlier are still processed using whatever columns
            ' 11, 22 and 7 already hold.
            For i As Integer = 0 To dgvItemRaw.Rows.Count - 1

                If Not dgvItemRaw.Item(2, i).Value Is Nothing Then

                    vCgstPercent = Val(dgvItemRaw.Item(12, i).Value.ToString)
                    vSgstPercent = Val(dgvItemRaw.Item(23, i).Value.ToString)
                    vIgstPercent = Val(dgvItemRaw.Item(24, i).Value.ToString)
                    vBoxWithouttax = Val(dgvItemRaw.Item(21, i).Value)

                    ' The taxable or non-taxable choice is made again from column 12, keeping the
                    ' value from the matching column and zeroing the other.
                    If Val(dgvItemRaw.Item(12, i).Value.ToString) > 0 Then
                        vBoxCGSTAmount = Val(dgvItemRaw.Item(11, i).Value)
                        vBoxLevelTaxAmount = 0
                    Else
                        vBoxLevelTaxAmount = Val(dgvItemRaw.Item(22, i).Value)
                        vBoxCGSTAmount = 0
                    End If

                    dgvItemRaw.Item(11, i).Value = vBoxCGSTAmount
                    dgvItemRaw.Item(22, i).Value = vBoxLevelTaxAmount

                    ' Tax and SGST are both computed on the taxable amount in column 11. Example:
                    ' 200 with column 12 at 9 and column 23 at 9 gives tax 18 and SGST 18.
                    vBoxTaxAmount = Val(dgvItemRaw.Item(11, i).Value) * Val(dgvItemRaw.Item(12, i).Value) / 100
                    vBoxSGSTAmount = Val(dgvItemRaw.Item(11, i).Value) * Val(vSgstPercent) / 100
                    vPIeceIGSTAmount = Val(dgvItemRaw.Item(7, i).Value) * Val(vIgstPercent)

                    ' The per-row SGST and IGST figures are stored in the Tags of columns 23 and
                    ' 24, leaving the cell values (the rates) unchanged.
                    dgvItemRaw.Item(23, i).Tag = vBoxSGSTAmount
                    dgvItemRaw.Item(24, i).Tag = vPIeceIGSTAmount
                    browcgsttotal = browcgsttotal + vBoxSGSTAmount
                    vigstAmount = vigstAmount + vPIeceIGSTAmount
                    ' Mode 0 zeroes the taxable and tax cells, so those rows add nothing to the
                    ' tax totals below.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                        dgvItemRaw.Item(11, i).Value = 0
                        dgvItemRaw.Item(13, i).Value = 0
                        dgvItemRaw.Item(14, i).Value = 0
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                        If Val(dgvItemRaw.Item(12, i).Value.ToString) > 0 Then
                            dgvItemRaw.Item(11, i).Value = Val(dgvItemRaw.Item(11, i).Value)
                            dgvItemRaw.Item(22, i).Value = 0
                        Else
                            dgvItemRaw.Item(22, i).Value = Val(dgvItemRaw.Item(22, i).Value)
                            dgvItemRaw.Item(11, i).Value = 0
                        End If

                        ' Mode 1 shows the tax in column 13 but keeps column 14 at 0. Mode 2 fills
                        ' both.
                        dgvItemRaw.Item(13, i).Value = vBoxTaxAmount
                        dgvItemRaw.Item(14, i).Value = 0
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                        dgvItemRaw.Item(13, i).Value = vBoxTaxAmount

                        If Val(dgvItemRaw.Item(12, i).Value.ToString) > 0 Then
                            dgvItemRaw.Item(11, i).Value = Val(dgvItemRaw.Item(11, i).Value)
                            dgvItemRaw.Item(22, i).Value = 0
                        Else
                            dgvItemRaw.Item(22, i).Value = Val(dgvItemRaw.Item(22, i).Value)
                            dgvItemRaw.Item(11, i).Value = 0
                        End If
                        dgvItemRaw.Item(14, i).Value = vBoxTaxAmount
                    End If

                    vBoxLeveltaxtotal = vBoxLeveltaxtotal + Val(dgvItemRaw.Item(14, i).Value)
                    vNetBoxCessAmo = vNetBoxCessAmo + vBoxTaxAmount
                    vNetTaxableAmount = vNetTaxableAmount + Val(dgvItemRaw.Item(11, i).Value)
                    vNetBoxPrice = vNetBoxPrice + Val(dgvItemRaw.Item(22, i).Value)
                    ' The row total adds taxable, non-taxable, column-13 tax, SGST and IGST, and
                    ' is formatted with an empty format argument. In mode 2 the example row totals
                    ' 200 + 0 + 18 + 18 plus its IGST figure.
                    dgvItemRaw.Item(15, i).Value = FormatAmt(Val(dgvItemRaw.Item(11, i).Value) + Val(dgvItemRaw.Item(22, i).Value) + Val(dgvItemRaw.Item(13, i).Value) + Val(vBoxSGSTAmount) + Val(vPIeceIGSTAmount), "")
                    vtotalcrates = Val(vtotalcrates) + Val(dgvItemRaw.Item(15, i).Value)

                    vNewUnitprice = Val(dgvItemRaw.Item(7, i).Value.ToString)
                End If
            Next


            ' Each summary cell is formatted to DCSApp.Gdecimal places. cCratewithtax is written
            ' twice with the same value.
            dgv.SetValue(cCratewithtax, FormatAmt(Val(Val(vtotalcrates)), DCSApp.Gdecimal))
            dgv.SetValue(8, FormatAmt(Val(VGrossTotal), DCSApp.Gdecimal))

            dgv.SetValue(11, FormatAmt(Val(vNetTaxableAmount), DCSApp.Gdecimal))
            dgv.SetValue(14, FormatAmt(Val(vNetBoxPrice), DCSApp.Gdecimal))
            ' The same tax total goes into both cell 17 and cell 23. Cells 26 and 29 receive the
            ' SGST and IGST sums.
            dgv.SetValue(17, FormatAmt(Val(vNetBoxCessAmo), DCSApp.Gdecimal))
            dgv.SetValue(23, FormatAmt(Val(vNetBoxCessAmo), DCSApp.Gdecimal))
            dgv.SetValue(26, FormatAmt(Val(browcgsttotal), DCSApp.Gdecimal))
            dgv.SetValue(29, FormatAmt(Val(vigstAmount), DCSApp.Gdecimal))
            dgv.SetValue(cCratewithtax, FormatAmt(Val(Val(vtotalcrates)), DCSApp.Gdecimal))
            dgv.SetValue(2, FormatAmt(Val(Val(totalquantity)), DCSApp.Gdecimal))
            Dim vbal As Double
            ' The balance is the grand row total, and it is reformatted to DCSApp.GBizAmt places
            ' for the label.
            vbal = FormatAmt(Val(vtotalcrates) - Val(0), "")
            lblBalance.Text = vbal
            lblBalance.Text = FormatAmt(Val(lblBalance.Text), DCSApp.GBizAmt)


            ' The flag is set on every run that gets this far, whatever the totals.
            mytrans.blnShowSecondScreen = True
            'ItemWisecalculation
            Dim vTaxableamount As Double = 0
            Dim vTax As Double = 0
            Dim vsalevalue As Double = 0
            ' Item-wise pass over every row, including rows with an empty column 2.
            For i As Integer = 0 To dgvItemRaw.Rows.Count - 1
                ' The row's pre-tax amount is whichever of columns 11 and 22 is non-zero. It is
                ' divided by quantity in column 7 to give a per-unit value.
                vTaxableamount = Val(dgvItemRaw.Item(11, i).Value) + Val(dgvItemRaw.Item(22, i).Value)
                vTax = 0
                vsalevalue = 0
                Dim vbrTax As Double = 0
                Dim vqty As Double = Val(dgvItemRaw.Item(7, i).Value)
                If vTaxableamount <> 0 Then
                    vTax = vTaxableamount / Val(dgvItemRaw.Item(7, i).Value)
                End If
                If vTaxableamount <> 0 Then
                    ' Example: an amount of 200 over quantity 2 gives 100 in column 19 and (200 +
                    ' 2) / 2 = 101 in column 20. Both are stored as absolute values.
                    vsalevalue = (vTaxableamount + Val(dgvItemRaw.Item(7, i).Value)) / Val(dgvItemRaw.Item(7, i).Value)
                End If

                vTax = vTax + vbrTax
                vsalevalue = vsalevalue + vbrTax
                dgvItemRaw.Item(19, i).Value = Math.Abs(vTax)
                dgvItemRaw.Item(20, i).Value = Math.Abs(vsalevalue)
                If vTax > 0 Then
                End If
                Dim vsaletaxsval As Double = (Val(dgvItemRaw.Item(9, i).Value) * vqty) - (Val(dgvItemRaw.Item(8, i).Value) * vqty)
            Next
            ' The comparison uses the formatted label text. A balance above 1000000000 raises a
            ' tray notice and replaces the label with "000".
            If Val(lblBalance.Text) > 1000000000 Then
                NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                lblBalance.Text = "000"
            End If
        Catch ex As Exception
            ' Any exception ends the recalculation and is shown as an information message box.
            ' Cells already written before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
