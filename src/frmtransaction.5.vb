' Recalculates every item row of the transaction grid and the bill summary each time the entry
' changes, in three passes over DGVItem. The first pass turns rate, item discount and
' tax-inclusive pricing into each row's taxable amount, and its sum becomes the base for the bill
' discount. The second pass shares that bill discount out across the rows and recomputes tax, cess
' and the row net amounts; their sum then takes the cash discount, other expense and round-off.
' The third pass spreads those bill-level charges into per-unit cost columns. Data moves through
' the grid's cell values and Tags, the dgv summary slots, the form's text boxes and the mytrans
' settings, so each pass relies on cells written by the pass before it.
Imports InventoryBiz.mdlMain
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Math
Imports System.Web.Script.Serialization
Imports System.Drawing.Imaging

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnNoOfferChange skips the fillOffersTogrid call in the middle of the calculation, so
    ''' callers can recompute totals without applying offers to the grid again; the result lands in
    ''' the grid, the dgv summary, lblBalance and txtRoundOff.
    ''' </summary>
    Private Sub CALCTOTAL(Optional ByVal blnNoOfferChange As Boolean = False)
        Dim dblnettotal As Double
        Try
            ' The customer-facing second screen is cleared first and only refilled with the bill
            ' near the end, once a positive net total is known.
            If mytrans.blnShowSecondScreen = True Then
                ShowSecondScreen("CLEAR")
            End If
            ' Every summary slot is reset before anything is computed, so a total whose rows are
            ' all skipped by the loops shows zero instead of a stale figure from the previous
            ' calculation.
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
            dgv.SetValue(21, "B2CS")
            dgv.SetValue(cCGST, "00.00")
            dgv.SetValue(cItemID, "00.00")
            'check if valid state has been selected or not
            If cmbStateCode.SelectedIndex < 0 Then cmbStateCode.SelectedIndex = 0
            ' When the selected state code equals the application's own state ID, the bill is
            ' intrastate and tax is later split in half between two columns; otherwise the whole
            ' tax goes to column 21.
            If DCSApp.stateID = cmbStateCode.ItemData(cmbStateCode.SelectedIndex) Then
                dgv.SetValue(22, "INTRASTATE")
            Else
                dgv.SetValue(22, "INTERSTATE")
            End If
            ' A GST number of five or more characters makes the bill B2B. Otherwise only an
            ' interstate bill over 250000 becomes B2CL. This classification runs again at the end
            ' of the method against the final net total.
            If Val(Len(txtGSTNo.Text)) >= 5 Then
                dgv.SetValue(21, "GSTR1 B2B")
            Else
                If dgv.GetValue(22) = "INTERSTATE" And Val(dblnettotal) > 250000 Then
                    dgv.SetValue(21, "GSTR1 B2CL")
                Else
                    dgv.SetValue(21, "GSTR1 B2CS")
                End If
            End If
            Dim dblRate As Double = 0
            Dim dblDiscPercentage As Double = 0
            Dim dblItemWiseDiscAmt As Double = 0
            Dim dblTotalItemDisc As Double = 0
            Dim dblRateAfterDisc As Double = 0
            Dim dblRateAfterDiscExclusive As Double = 0
            Dim dblQty As Double = 0
            Dim dblMRPRateexclusive As Double = 0
            Dim dblgrossValue As Double = 0
            Dim dblAmount As Double = 0
            Dim dblItemWiseTaxableAmountItemDisc As Double = 0
            Dim dblAgentCommissionAmount As Double = 0
            Dim tmpQty As Double = 0
            Dim dblTaxableAmount As Double = 0
            Dim dblItemWiseNonTaxableAmount As Double = 0
            Dim dblInrTaxableAmount As Double = 0
            Dim dblInrNonTaxableAmount As Double = 0
            Dim dblInrTaxNonTaxableAmount As Double = 0
            Dim dblItemWiseTCSAmount As Double = 0
            Dim dblCessAmount As Double = 0
            Dim dblFloodAmount As Double = 0
            Dim dblCompCessAmount As Double = 0
            Dim dblAddCess As Double = 0
            Dim dblTotalCompCessAmount As Double = 0
            Dim dblTotalFloodCessAmount As Double = 0
            Dim dblItemWiseIgstAmount As Double = 0
            Dim dblItemWiseSgstAmount As Double = 0
            Dim dblItemWiseCgstAmount As Double = 0
            Dim dblOverAllTotalTaxableAmount As Double = 0
            Dim dblOverAllTotalNoneTaxableAmount As Double = 0
            Dim CCess As Double = 0
            Dim accessPercentage As Double = 0
            Dim dblFlood_per As Double = 0
            Dim accessAmount As Double = 0
            Dim DblAddItemDisc As Double = 0
            Dim dblNetAmount As Double = 0
            Dim dblTotalQty As Double = 0
            Dim dblOverAllTotalNoneFDTaxableAmount As Double
            ' dblNetAmount starts from the form-level dblInetamount, but this first-pass sum is
            ' only interim because it is reset to zero before the second pass.
            dblNetAmount = dblInetamount
            For i = 0 To DGVItem.Rows.Count - 1
                ' Empty cells are defaulted to 0 because later lines call .ToString on them, which
                ' would throw on Nothing.
                If DGVItem.Item(15, i).Value Is Nothing Then DGVItem.Item(15, i).Value = 0
                If DGVItem.Item(16, i).Value Is Nothing Then DGVItem.Item(16, i).Value = 0
                If DGVItem.Item(13, i).Value Is Nothing Then DGVItem.Item(13, i).Value = 0
                If DGVItem.Item(7, i).Value Is Nothing Then DGVItem.Item(7, i).Value = 0
                If DGVItem.Item(9, i).Value Is Nothing Then DGVItem.Item(9, i).Value = 0
                If DGVItem.Item(12, i).Value Is Nothing Then DGVItem.Item(12, i).Value = 0
                ' Only rows that have a value in column 2 and a positive Tag in column 1 are
                ' treated as real item lines; blank or partly entered rows add nothing to any
                ' total.
                If Not DGVItem.Item(2, i).Value Is Nothing And Val(DGVItem.Item(1, i).Tag) > 0 Then
                    If Val(DGVItem.Item(2, i).Tag.ToString) > 0 Then
                        If DGVItem.Item(12, i).Value Is Nothing Then DGVItem.Item(12, i).Value = 0
                        If DGVItem.Item(7, i).Value Is Nothing Then DGVItem.Item(7, i).Value = 0
                        If DGVItem.Item(8, i).Value Is Nothing Then DGVItem.Item(8, i).Value = 0
                        If DGVItem.Item(9, i).Value Is Nothing Then DGVItem.Item(9, i).Value = 0
                        If DGVItem.Item(13, i).Value Is Nothing Then DGVItem.Item(13, i).Value = 0
                        If IsDBNull(DGVItem.Item(12, i).Value) Then
                            DGVItem.Item(12, i).Value = 0
                        End If
                        If IsDBNull(DGVItem.Item(7, i).Value) Then
                            DGVItem.Item(7, i).Value = 0
                        End If
                        If IsDBNull(DGVItem.Item(8, i).Value) Then
                            DGVItem.Item(8, i).Value = 0
                        End If
                        If IsDBNull(DGVItem.Item(7, i).Value) Then
                            DGVItem.Item(7, i).Value = 0
                        End If
                        If IsDBNull(DGVItem.Item(9, i).Value) Then
                            DGVItem.Item(9, i).Value = 0
                        End If
                        If IsDBNull(DGVItem.Item(13, i).Value) Then
                            DGVItem.Item(13, i).Value = 0
                            DGVItem.Item(13, i).Tag = 0
                        End If
                        If DGVItem.Item(13, i).Value Is Nothing Then
                            DGVItem.Item(13, i).Value = 0
                            DGVItem.Item(13, i).Tag = 0
                        End If
                        ' For these parent voucher types, the rate in column 9 is copied into the
                        ' cPrate column before anything else uses it.
                        Select Case mytrans.MParentVchTypeID
                            Case 2, 6, 16, 90, 1005
                                DGVItem.Item(cPrate, i).Value = DGVItem.Item(9, i).Value
                        End Select

                        dblRate = Val(DGVItem.Item(9, i).Value.ToString)
                        dblQty = Val(DGVItem.Item(7, i).Value.ToString)
                        ' Total quantity counts both column 7 and column 8. Only column 7 is used
                        ' as the priced quantity below.
                        dblTotalQty = dblTotalQty + dblQty + Val(DGVItem.Item(8, i).Value.ToString)
                        ' Column 0 is renumbered on every recalculation, so serial numbers stay
                        ' consecutive after rows are removed.
                        DGVItem.Item(0, i).Value = i + 1
                        ' tmpQty adds up column 7 multiplied by column 12 for each row and is
                        ' shown later in the dgv cItemID slot.
                        tmpQty = tmpQty + dblQty * Val(DGVItem.Item(12, i).Value.ToString)


                        dblDiscPercentage = Val(DGVItem.Item(13, i).Value.ToString)
                        ' The rate discount percent in column 13 is taken off the unit rate, for
                        ' example rate 100 at 10% gives 90.
                        dblRateAfterDisc = dblRate - (dblRate * dblDiscPercentage / 100)
                        If DGVItem.Item(cCCessPer, i).Value Is Nothing Then DGVItem.Item(cCCessPer, i).Value = 0
                        If DGVItem.Item(cCCompCessQty, i).Value Is Nothing Then DGVItem.Item(cCCompCessQty, i).Value = 0
                        If DGVItem.Item(cRateinclusive, i).Value Is Nothing Then DGVItem.Item(cRateinclusive, i).Value = "YES"
                        CCess = Val(DGVItem.Item(19, i).Value.ToString)
                        accessPercentage = Val(DGVItem.Item(cCCessPer, i).Value.ToString)
                        accessAmount = Val(DGVItem.Item(cCCompCessQty, i).Value.ToString)
                        If DGVItem.Item(cFloodCessPer, i).Value Is Nothing Then DGVItem.Item(cFloodCessPer, i).Value = ""
                        ' The flood cess percent is read only for parent voucher types 1 and 3.
                        ' For other types dblFlood_per stays 0, so no flood cess is stripped or
                        ' charged.
                        If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 3 Then
                            dblFlood_per = Val(DGVItem.Item(cFloodCessPer, i).Value.ToString)
                        End If
                        ' A rate marked inclusive ("YES" or 1) is passed to GetRateExclusive with
                        ' the combined tax and cess percent to strip tax out of it. When
                        ' blnKFCEExclusiveOfTax is set, the flood cess percent is left out of that
                        ' combined figure. A rate that is not inclusive is used as it is.
                        If DGVItem.Item(cRateinclusive, i).Value.ToString.ToUpper = "YES" Or Val(DGVItem.Item(cRateinclusive, i).Value.ToString) = 1 Then
                            If mytrans.blnKFCEExclusiveOfTax Then
                                dblRateAfterDiscExclusive = GetRateExclusive(Val(dblRateAfterDisc), Val(accessPercentage + CCess), 0, 0, 0, 0)
                            Else
                                dblRateAfterDiscExclusive = GetRateExclusive(Val(dblRateAfterDisc), Val(accessPercentage + CCess + dblFlood_per), 0, 0, 0, 0)
                            End If
                        Else
                            dblRateAfterDiscExclusive = Val(dblRateAfterDisc)
                        End If

                        ' Column 14 and the cGrossValueAfterRateDiscount column both get quantity
                        ' times the exclusive rate at this point. Both are overwritten in the
                        ' second pass.
                        dblMRPRateexclusive = dblRateAfterDiscExclusive * dblQty
                        DGVItem.Item(14, i).Value = dblMRPRateexclusive
                        dblgrossValue = dblgrossValue + dblMRPRateexclusive
                        dblAmount = dblQty * dblRateAfterDiscExclusive
                        DGVItem.Item(cGrossValueAfterRateDiscount, i).Value = dblAmount
                        ' The rate discount in money is quantity times the per-unit difference,
                        ' for example 5 units at 100 less 10% gives 50. It is kept in column 13's
                        ' Tag, and its sum goes to summary slot 6.
                        dblItemWiseDiscAmt = dblQty * (dblRate - dblRateAfterDisc)
                        DGVItem.Item(13, i).Tag = dblItemWiseDiscAmt
                        dblTotalItemDisc = dblTotalItemDisc + dblItemWiseDiscAmt
                        dblItemWiseTaxableAmountItemDisc = dblItemWiseTaxableAmountItemDisc + Val(dblAmount)
                        ' These settings pick which of the item discount columns drives the other.
                        ' Zeroing column 15 makes the amount in 16 the input, and zeroing 16 makes
                        ' the percent in 15 the input.
                        If mytrans.BlnItemWiseAmtDisc = True Then
                            DGVItem.Item(15, i).Value = 0
                        End If
                        If mytrans.BlnItemWisePerDisc = True Then
                            DGVItem.Item(16, i).Value = 0
                        End If
                        'Item Wise Percentage Discount
                        If Val(DGVItem.Item(15, i).Value.ToString) > 0 Then
                            DGVItem.Item(16, i).Value = dblAmount * Val(Val(DGVItem.Item(15, i).Value.ToString)) / 100
                            DblAddItemDisc = DblAddItemDisc + Val(DGVItem.Item(16, i).Value)

                        ElseIf Val(DGVItem.Item(16, i).Value.ToString) > 0 Then
                            DGVItem.Item(15, i).Value = 0
                            DGVItem.Item(15, i).Value = Format(Val(DGVItem.Item(16, i).Value.ToString) * 100 / dblAmount, DCSApp.GBizAmtClc)
                            DGVItem.Item(16, i).Value = Val(DGVItem.Item(16, i).Value.ToString)
                            DblAddItemDisc = DblAddItemDisc + Val(DGVItem.Item(16, i).Value)
                        End If
                        ' The row's taxable amount is the gross less the item discount amount.
                        ' dblItemWiseNonTaxableAmount sums this over all rows, tax-bearing or not,
                        ' and later serves as the base for the bill discount.
                        dblTaxableAmount = dblAmount - Val(DGVItem.Item(16, i).Value)
                        dblItemWiseNonTaxableAmount = dblItemWiseNonTaxableAmount + dblTaxableAmount
                        dblInrTaxableAmount = dblTaxableAmount
                        ' A tax percent in column 19 above zero decides whether the row's value is
                        ' counted as taxable or as non-taxable. The tax here is taxable × percent
                        ' / 100, for example 90 at 18% gives 16.2.
                        If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                            dblInrNonTaxableAmount = 0
                            dblInrTaxNonTaxableAmount = dblInrTaxableAmount * Val(Val(DGVItem.Item(19, i).Value.ToString)) / 100
                        Else
                            dblInrTaxNonTaxableAmount = 0
                            dblInrNonTaxableAmount = dblInrTaxableAmount
                        End If
                        'Tax mode exempted
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.Exempt Then
                            DGVItem.Item(18, i).Value = 0
                            DGVItem.Item(cNonTaxable, i).Value = dblInrTaxableAmount
                            DGVItem.Item(20, i).Value = 0
                            DGVItem.Item(cCGST, i).Value = 0
                            DGVItem.Item(22, i).Value = 0
                            DGVItem.Item(21, i).Value = 0
                            DGVItem.Item(cCGST, i).Tag = 0
                            DGVItem.Item(22, i).Tag = 0
                            DGVItem.Item(21, i).Tag = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.NonTaxable Then
                            If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                                DGVItem.Item(18, i).Value = dblInrTaxableAmount
                                DGVItem.Item(cNonTaxable, i).Value = 0
                            Else
                                DGVItem.Item(cNonTaxable, i).Value = dblInrTaxableAmount
                                DGVItem.Item(18, i).Value = 0
                            End If
                            DGVItem.Item(cCGST, i).Value = 0
                            DGVItem.Item(22, i).Value = 0
                            DGVItem.Item(21, i).Value = 0
                            DGVItem.Item(cCGST, i).Tag = 0
                            DGVItem.Item(22, i).Tag = 0
                            DGVItem.Item(21, i).Tag = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.Taxable Then
                            If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                                DGVItem.Item(18, i).Value = dblInrTaxableAmount
                                DGVItem.Item(cNonTaxable, i).Value = 0
                            Else
                                DGVItem.Item(cNonTaxable, i).Value = dblInrTaxableAmount
                                DGVItem.Item(18, i).Value = 0
                            End If
                            DGVItem.Item(20, i).Value = dblInrTaxNonTaxableAmount
                            If dgv.GetValue(22).ToString = "INTERSTATE" Then
                                DGVItem.Item(cCGST, i).Value = 0
                                DGVItem.Item(22, i).Value = 0
                                DGVItem.Item(21, i).Value = dblInrTaxNonTaxableAmount
                                DGVItem.Item(cCGST, i).Tag = 0
                                DGVItem.Item(22, i).Tag = 0
                                DGVItem.Item(21, i).Tag = Val(DGVItem.Item(19, i).Value.ToString)
                            Else
                                DGVItem.Item(cCGST, i).Value = dblInrTaxNonTaxableAmount * 0.5
                                DGVItem.Item(22, i).Value = dblInrTaxNonTaxableAmount * 0.5
                                DGVItem.Item(21, i).Value = 0
                                DGVItem.Item(cCGST, i).Tag = Val(DGVItem.Item(19, i).Value.ToString) * 0.5
                                DGVItem.Item(22, i).Tag = Val(DGVItem.Item(19, i).Value.ToString) * 0.5
                                DGVItem.Item(21, i).Tag = 0
                            End If
                        End If
                        If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                            dblOverAllTotalTaxableAmount = dblOverAllTotalTaxableAmount + dblInrTaxableAmount
                        Else
                            dblOverAllTotalNoneTaxableAmount = dblOverAllTotalNoneTaxableAmount + dblInrTaxableAmount
                        End If

                        DGVItem.Item(18, i).Value = Val(DGVItem.Item(18, i).Value)
                        ' cGrossValueAfterRateDiscount now holds the row's taxable amount after
                        ' item discount. The second pass reads this cell as each row's share base
                        ' for the bill discount, so this write has to come first.
                        DGVItem.Item(cGrossValueAfterRateDiscount, i).Value = dblInrTaxableAmount
                        dblInrTaxNonTaxableAmount = Val(dblInrTaxNonTaxableAmount)
                        dblItemWiseTCSAmount = dblItemWiseTCSAmount + Val(dblInrTaxNonTaxableAmount)
                        DGVItem.Item(cNetAmount, i).Value = dblInrTaxableAmount + dblInrTaxNonTaxableAmount
                        dblNetAmount = Val(dblNetAmount) + DGVItem.Item(cNetAmount, i).Value
                    End If
                End If
            Next i
            ' With BlnBillDiscAmtEntry the typed amount drives the percent; otherwise the percent
            ' drives the amount. For example, 50 on a base of 1000 gives 5%, and 5% of 1000 gives
            ' 50. Both use the first-pass base.
            If mytrans.BlnBillDiscAmtEntry Then
                txtDiscper.Text = ""
                If Val(txtDiscAmount.Text) > 0 Then
                    txtDiscper.Text = Format((Val(txtDiscAmount.Text) / dblItemWiseNonTaxableAmount) * 100, DCSApp.GBizAmtClc)
                End If
            Else
                txtDiscAmount.Text = ""
                If Val(txtDiscper.Text) > 0 Then
                    txtDiscAmount.Text = Format(dblItemWiseNonTaxableAmount * Val(txtDiscper.Text) / 100, DCSApp.GBizAmtClc)
                End If
            End If
            Dim dblBillDisc As Double = Val(txtDiscAmount.Text)
            ' These accumulators are cleared because the second pass rebuilds net, taxable,
            ' non-taxable, tax and flood totals after the bill discount; the first-pass values
            ' were only interim.
            dblNetAmount = 0
            dblOverAllTotalTaxableAmount = 0
            dblOverAllTotalNoneTaxableAmount = 0
            dblInrTaxNonTaxableAmount = 0
            dblItemWiseTCSAmount = 0
            dblFloodAmount = 0
            'OFER STARTS HERE CHECK FOR ALL SCHME
            If mytrans.BLNAPPLYGIFTVOUCHER And Not blnNoOfferChange Then
                fillOffersTogrid("")
            End If
            Dim dblOfferAmountEX As Double = 0
            Dim dblTaxableAfterBillDisc As Double = 0
            For i = 0 To DGVItem.Rows.Count - 1
                If Not DGVItem.Item(2, i).Value Is Nothing And Val(DGVItem.Item(1, i).Tag) > 0 Then
                    CCess = Val(DGVItem.Item(19, i).Value.ToString)
                    accessPercentage = Val(DGVItem.Item(cCCessPer, i).Value.ToString)
                    accessAmount = Val(DGVItem.Item(cCCompCessQty, i).Value.ToString)
                    dblFlood_per = Val(DGVItem.Item(cFloodCessPer, i).Value.ToString)
                    DGVItem.Item(17, i).Value = 0
                    dblTaxableAmount = Val(DGVItem.Item(cGrossValueAfterRateDiscount, i).Value)
                    ' The bill discount is shared out in proportion to each row's
                    ' post-item-discount amount, for example 50 × 200 / 1000 = 10 for a row worth
                    ' 200. The guard leaves the share at 0 when the base is zero.
                    If dblItemWiseNonTaxableAmount > 0 Then
                        DGVItem.Item(17, i).Value = (dblBillDisc / dblItemWiseNonTaxableAmount) * dblTaxableAmount
                    End If
                    ' The row's share comes off column 18 when the item bears tax, and off
                    ' cNonTaxable otherwise. The other column is set to zero.
                    If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                        dblTaxableAfterBillDisc = Val(DGVItem.Item(18, i).Value) - Val(DGVItem.Item(17, i).Value)
                        dblInrNonTaxableAmount = 0
                    Else
                        dblInrNonTaxableAmount = Val(DGVItem.Item(cNonTaxable, i).Value) - Val(DGVItem.Item(17, i).Value)
                        dblTaxableAfterBillDisc = 0
                    End If
                    DGVItem.Item(18, i).Value = dblTaxableAfterBillDisc
                    DGVItem.Item(cNonTaxable, i).Value = dblInrNonTaxableAmount
                    ' Tax and percentage cess are charged on the discounted taxable amount.
                    ' Compensation cess is a fixed amount per unit of column 7, for example 10
                    ' units × 1.5 = 15.
                    dblInrTaxNonTaxableAmount = Val(DGVItem.Item(18, i).Value) * Val(DGVItem.Item(19, i).Value) / 100
                    dblCessAmount = Val(DGVItem.Item(18, i).Value) * Val(accessPercentage) / 100
                    dblCompCessAmount = Val(DGVItem.Item(7, i).Value) * Val(accessAmount)
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.Taxable Then
                        ' Flood cess is charged only in taxable mode and only when no GST number
                        ' is entered. Its amount is stored per row in cFloodCessAmt and added up
                        ' for summary slot 19.
                        If txtGSTNo.Text = "" Then dblFloodAmount = Val(DGVItem.Item(18, i).Value) * Val(dblFlood_per) / 100
                    Else
                        dblFloodAmount = 0
                    End If
                    ' The cess amounts are kept in the Tags of their percent and per-unit columns,
                    ' so the cell values still show the rates while the Tags carry the money.
                    DGVItem.Item(cCCessPer, i).Tag = dblCessAmount
                    DGVItem.Item(cCCompCessQty, i).Tag = dblCompCessAmount
                    DGVItem.Item(cFloodCessAmt, i).Value = dblFloodAmount
                    dblTotalFloodCessAmount = dblTotalFloodCessAmount + dblFloodAmount
                    dblAddCess = dblAddCess + dblCessAmount
                    dblTotalCompCessAmount = dblTotalCompCessAmount + dblCompCessAmount
                    'Tax mode exempted
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.Exempt Then
                        DGVItem.Item(18, i).Value = 0
                        DGVItem.Item(20, i).Value = 0
                        DGVItem.Item(cCGST, i).Value = 0
                        DGVItem.Item(22, i).Value = 0
                        DGVItem.Item(21, i).Value = 0
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.NonTaxable Then
                        If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                            DGVItem.Item(18, i).Value = Val(DGVItem.Item(18, i).Value)
                            DGVItem.Item(cNonTaxable, i).Value = 0
                        Else
                            DGVItem.Item(cNonTaxable, i).Value = Val(DGVItem.Item(cNonTaxable, i).Value)
                            DGVItem.Item(18, i).Value = 0
                        End If
                        DGVItem.Item(20, i).Value = dblInrTaxNonTaxableAmount
                        DGVItem.Item(cCGST, i).Value = 0
                        DGVItem.Item(22, i).Value = 0
                        DGVItem.Item(21, i).Value = 0
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.Taxable Then
                        DGVItem.Item(20, i).Value = dblInrTaxNonTaxableAmount
                        If Val(DGVItem.Item(19, i).Value.ToString) > 0 Then
                            DGVItem.Item(18, i).Value = Val(DGVItem.Item(18, i).Value)
                            DGVItem.Item(cNonTaxable, i).Value = 0
                        Else
                            DGVItem.Item(cNonTaxable, i).Value = Val(DGVItem.Item(cNonTaxable, i).Value)
                            DGVItem.Item(18, i).Value = 0
                        End If
                        If dgv.GetValue(22).ToString = "INTERSTATE" Then
                            DGVItem.Item(cCGST, i).Value = 0
                            DGVItem.Item(22, i).Value = 0
                            DGVItem.Item(21, i).Value = dblInrTaxNonTaxableAmount
                        Else
                            DGVItem.Item(cCGST, i).Value = dblInrTaxNonTaxableAmount * 0.5
                            DGVItem.Item(22, i).Value = dblInrTaxNonTaxableAmount * 0.5
                            DGVItem.Item(21, i).Value = 0
                        End If
                    End If
                    dblItemWiseIgstAmount = dblItemWiseIgstAmount + Val(DGVItem.Item(21, i).Value)
                    dblItemWiseSgstAmount = dblItemWiseSgstAmount + Val(DGVItem.Item(22, i).Value)
                    dblItemWiseCgstAmount = dblItemWiseCgstAmount + Val(DGVItem.Item(cCGST, i).Value)
                    ' When the tax mode text is "GST", the tax total is the sum of the three split
                    ' columns; for any other mode it is the tax computed directly for the row.
                    If ((cmbTaxMode.Text.ToString.ToUpper = "GST")) Then
                        dblItemWiseTCSAmount = Val(dblItemWiseTCSAmount) + Val(DGVItem.Item(21, i).Value) + Val(DGVItem.Item(22, i).Value) + Val(DGVItem.Item(cCGST, i).Value)
                    Else
                        dblItemWiseTCSAmount = Val(dblItemWiseTCSAmount) + Val(dblInrTaxNonTaxableAmount)
                    End If
                    dblOverAllTotalTaxableAmount = dblOverAllTotalTaxableAmount + Val(DGVItem.Item(18, i).Value)
                    dblOverAllTotalNoneTaxableAmount = dblOverAllTotalNoneTaxableAmount + Val(DGVItem.Item(cNonTaxable, i).Value)
                    ' The row net is the taxable and non-taxable values plus tax, percentage cess,
                    ' flood cess and compensation cess.
                    DGVItem.Item(cNetAmount, i).Value = Val(DGVItem.Item(18, i).Value) + Val(DGVItem.Item(cNonTaxable, i).Value) + Val(DGVItem.Item(20, i).Value) + Val(dblCessAmount) + Val(dblFloodAmount) + Val(dblCompCessAmount)
                    dblNetAmount = Val(dblNetAmount) + Val(DGVItem.Item(cNetAmount, i).Value)
                    dblQty = Val(DGVItem.Item(7, i).Value.ToString)
                    ' For rows with a column 8 quantity, the net excluding tax per priced unit,
                    ' times that quantity, is added to dblOverAllTotalNoneFDTaxableAmount.
                    If Val(DGVItem.Item(8, i).Value) > 0 Then
                        Dim dblRatePerUnit As Double = (Val(DGVItem.Item(cNetAmount, i).Value.ToString) - Val(DGVItem.Item(20, i).Value.ToString)) / dblQty
                        dblOverAllTotalNoneFDTaxableAmount = dblOverAllTotalNoneFDTaxableAmount + (dblRatePerUnit * Val(DGVItem.Item(8, i).Value))
                    End If
                    DGVItem.Item(16, i).Value = Format(Val(DGVItem.Item(16, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(17, i).Value = Format(Val(DGVItem.Item(17, i).Value), DCSApp.GBizAmtClc)
                    ' The Tag of column 18 keeps the taxable amount to six decimals before the
                    ' cell value is rounded for display.
                    DGVItem.Item(18, i).Tag = Format(Val(DGVItem.Item(18, i).Value), "#0.000000")
                    DGVItem.Item(18, i).Value = Format(Val(DGVItem.Item(18, i).Value), DCSApp.GBizAmtClc)
                    ' Column 14 and cGrossValueAfterRateDiscount are reset to the taxable plus
                    ' non-taxable value after the bill discount, replacing the first-pass figures.
                    DGVItem.Item(14, i).Value = Format(Val(DGVItem.Item(18, i).Value) + Val(DGVItem.Item(cNonTaxable, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(cGrossValueAfterRateDiscount, i).Value = Format(Val(DGVItem.Item(18, i).Value) + Val(DGVItem.Item(cNonTaxable, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(20, i).Value = Format(Val(DGVItem.Item(20, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(21, i).Value = Format(Val(DGVItem.Item(21, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(22, i).Value = Format(Val(DGVItem.Item(22, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(cCGST, i).Value = Format(Val(DGVItem.Item(cCGST, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(cNetAmount, i).Value = Format(Val(DGVItem.Item(cNetAmount, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(cGrossValueAfterRateDiscount, i).Value = Format(Val(DGVItem.Item(cGrossValueAfterRateDiscount, i).Value), DCSApp.GBizAmtClc)
                    DGVItem.Item(cNonTaxable, i).Value = Format(Val(DGVItem.Item(cNonTaxable, i).Value), DCSApp.GBizAmtClc)
                    ' Item-wise agent commission is the row net times the row's commission
                    ' percent. It is used only when the commission mode below is "ITEM".
                    If Val(DGVItem.Item(cAgentCommPer, i).Value) > 0 Then
                        dblAgentCommissionAmount = dblAgentCommissionAmount + Val(DGVItem.Item(cNetAmount, i).Value) * Val(DGVItem.Item(cAgentCommPer, i).Value) / 100
                    End If
                End If
            Next i
            dgv.SetValue(20, Format(Val(Val(dblNetAmount)), DCSApp.GBizAmt))
            dgv.SetValue(4, Format(Val(dblgrossValue), DCSApp.GBizAmtClc))
            dgv.SetValue(5, Format(Val(dblItemWiseTaxableAmountItemDisc), DCSApp.GBizAmtClc))
            dgv.SetValue(6, Format(Val(dblTotalItemDisc), DCSApp.GBizAmtClc))
            dgv.SetValue(9, Format(Val(DblAddItemDisc), DCSApp.GBizAmtClc))
            dgv.SetValue(10, Format(Val(dblOverAllTotalTaxableAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(11, Format(Val(dblOverAllTotalNoneTaxableAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(12, Format(Val(dblItemWiseTCSAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(16, Format(Val(dblItemWiseTCSAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(13, Format(Val(dblItemWiseCgstAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(14, Format(Val(dblItemWiseSgstAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(15, Format(Val(dblItemWiseIgstAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(17, Format(Val(dblAddCess), DCSApp.GBizAmtClc))
            dgv.SetValue(18, Format(Val(dblTotalCompCessAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(19, Format(Val(dblTotalFloodCessAmount), DCSApp.GBizAmtClc))
            dgv.SetValue(20, Format(Val(dblNetAmount), DCSApp.GBizAmt))
            dgv.SetValue(1, Format(Val(dblTotalQty), DCSApp.GBizQty))
            dgv.SetValue(cItemID, Format(Val(tmpQty), DCSApp.GBizAmt))
            Dim dblAfterCashDiscAndAgentComm As Double
            ' The bill net less the cash discount plus other expense is the amount that gets
            ' rounded, for example 1000 − 20 + 5 = 985.
            dblAfterCashDiscAndAgentComm = Format(Val(dblNetAmount) - Val(txtCashDiscount.Text) + Val(txtOtherExpense.Text), DCSApp.GBizAmtClc)
            dblnettotal = dblAfterCashDiscAndAgentComm
            dblAfterCashDiscAndAgentComm = Format(Val(dblNetAmount) - Val(txtCashDiscount.Text) + Val(txtOtherExpense.Text), DCSApp.GBizAmtClc)
            dblnettotal = dblAfterCashDiscAndAgentComm
            Dim tmpRoundOff As Double
            ' Round-off mode 0 leaves the total unrounded. Mode 4 adds whatever the user typed in
            ' txtRoundOff. Any other mode asks RoundOffAmount for the rounded total and writes the
            ' difference back into txtRoundOff, for example 984.60 rounded to 985 shows 0.40.
            If mytrans.IntRoundOffMode > 0 Then
                If Not mytrans.IntRoundOffMode = 4 Then
                    tmpRoundOff = 0
                    tmpRoundOff = RoundOffAmount(dblAfterCashDiscAndAgentComm, mytrans.IntRoundOffMode, mytrans.DBLRoundOffBlock, 2)
                    txtRoundOff.Text = Format(tmpRoundOff - Val(Val(dblnettotal)), DCSApp.GBizAmt)
                    dblnettotal = tmpRoundOff
                Else
                    dblnettotal = dblAfterCashDiscAndAgentComm + Val(txtRoundOff.Text)
                End If
            End If
            dblnettotal = Format(Val(dblnettotal), DCSApp.GBizAmtClc)
            ' The dgv slot read here holds the agent commission mode. "ITEM" uses the row-wise
            ' sum, "NONE" gives zero, and a value containing "BILL" takes the percent after "@" of
            ' the rounded net total, for example BILL@2 on 10000 gives 200.
            If dgv.GetValue(cNetAmount) = "ITEM" Then
                dgv.SetValue(2, dblAgentCommissionAmount)
            ElseIf dgv.GetValue(cNetAmount) = "NONE" Then
                dgv.SetValue(2, 0)
            ElseIf InStr(dgv.GetValue(cNetAmount), "BILL", CompareMethod.Text) > 0 Then
                Dim str() As String
                str = Split(dgv.GetValue(cNetAmount), "@")
                If UBound(str) > 0 Then
                    dblAgentCommissionAmount = Val(dblnettotal) * Val(str(1)) / 100
                End If
                dgv.SetValue(2, dblAgentCommissionAmount)
            End If

            If mytrans.blnShowSecondScreen = True Then
                'Show total in second screen
                If Val(dblnettotal) > 0 Then
                    ShowSecondScreen("BILL")
                End If
            End If

            ' This is the net of other expense, cash discount, round-off and cost allocation that
            ' the third pass spreads over the rows to get per-unit cost figures.
            Dim dblTotalOtherExpenseCashDiscround As Double = (Val(txtOtherExpense.Text) - Val(txtCashDiscount.Text) + Val(txtRoundOff.Text) + Val(txtCostAllocation.Text))
            Dim dblNetTaxableamount As Double = 0
            Dim dblOthercharg2 As Double = 0
            Dim dblCashDiscRoundInRatePerUnit As Double = 0
            Dim dblNetTotalQtyBil As Double
            Dim dblCashDiscounRoundRateperUnit As Double
            For i = 0 To DGVItem.Rows.Count - 1
                ' The third pass checks only column 2, without the column 1 Tag test used by the
                ' first two passes.
                If Not DGVItem.Item(2, i).Value Is Nothing Then

                    If IsDBNull(DGVItem.Item(7, i).Value) Then
                        DGVItem.Item(7, i).Value = 0
                    End If
                    If IsDBNull(DGVItem.Item(8, i).Value) Then
                        DGVItem.Item(8, i).Value = 0
                    End If
                    If IsDBNull(DGVItem.Item(7, i).Value) Then
                        DGVItem.Item(7, i).Value = 0
                    End If
                    ' Each row takes a share of the bill-level charges in proportion to its
                    ' taxable plus non-taxable value, divided by its column 7 quantity. For
                    ' example, a charge of 30 on total values of 1000 gives a row worth 200 a
                    ' share of 6, or 0.6 per unit over 10 units.
                    dblNetTaxableamount = Val(DGVItem.Item(18, i).Value) + Val(DGVItem.Item(cNonTaxable, i).Value)
                    dblOthercharg2 = 0
                    dblCashDiscRoundInRatePerUnit = 0
                    dblCashDiscounRoundRateperUnit = 0
                    If DGVItem.Item(7, i).Value Is Nothing Then DGVItem.Item(7, i).Value = ""
                    If DGVItem.Item(8, i).Value Is Nothing Then DGVItem.Item(8, i).Value = ""
                    dblNetTotalQtyBil = Val(DGVItem.Item(7, i).Value.ToString) + Val(DGVItem.Item(8, i).Value.ToString)
                    If Val(DGVItem.Item(7, i).Value) <> 0 Then
                        dblCashDiscounRoundRateperUnit = ((dblTotalOtherExpenseCashDiscround / (dblOverAllTotalTaxableAmount + dblOverAllTotalNoneTaxableAmount)) * dblNetTaxableamount) / Val(DGVItem.Item(7, i).Value)
                    End If
                    ' Column 10 gets the row value per unit across both quantity columns, and
                    ' column 11 the same with tax added. Both then get the per-unit charge share
                    ' added. When both quantities are zero, the full row value is used instead of
                    ' a per-unit figure.
                    If dblNetTaxableamount <> 0 Then
                        If Val(DGVItem.Item(7, i).Value) + Val(DGVItem.Item(8, i).Value) <> 0 Then
                            dblOthercharg2 = dblNetTaxableamount / (Val(DGVItem.Item(7, i).Value) + Val(DGVItem.Item(8, i).Value))

                            dblCashDiscRoundInRatePerUnit = (dblNetTaxableamount + Val(DGVItem.Item(20, i).Value)) / (Val(DGVItem.Item(7, i).Value) + Val(DGVItem.Item(8, i).Value))
                        Else
                            dblOthercharg2 = dblNetTaxableamount
                            dblCashDiscRoundInRatePerUnit = dblNetTaxableamount + Val(DGVItem.Item(20, i).Value)
                        End If
                    End If
                    dblOthercharg2 = dblOthercharg2 + dblCashDiscounRoundRateperUnit
                    dblCashDiscRoundInRatePerUnit = dblCashDiscRoundInRatePerUnit + dblCashDiscounRoundRateperUnit
                    DGVItem.Item(10, i).Value = Format(Val(dblOthercharg2), DCSApp.GBizAmtClc)
                    DGVItem.Item(11, i).Value = Format(Val(dblCashDiscRoundInRatePerUnit), DCSApp.GBizAmtClc)
                    ' For these parent voucher types, columns 10 and 11 are overwritten with the
                    ' latest positive weighted average rate, plain and tax-inclusive, recorded on
                    ' or before the voucher date for the row's batch. If no such rate is found,
                    ' the values worked out above stay.
                    Select Case mytrans.MParentVchTypeID
                        Case 1, 3, 5, 12, 14, 16, 17, 20, 41, 44
                            Dim rs As New sqlControl
                            If Not DGVItem.Item(cItemID, i).Value Is Nothing Then
                                If Val(DGVItem.Item(cItemID, i).Value) > 0 Then
                                    rs.Open("select WACrate,WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' and batchunique =(select top 1 m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or m.Unit2Batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or m.Unit3BatchUnique = '" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' )  and Itemid = " & Val(DGVItem.Item(cItemID, i).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")
                                    If Not rs.eof Then
                                        Dim dblConv As Double
                                        ' The average rate is per base unit, so a row in the
                                        ' second unit (Tag 1) is scaled by Unit2Conv, for example
                                        ' 10 × 12 = 120. A row in the third unit (Tag 2) is scaled
                                        ' by the product of the two Unit3Conv values.
                                        If DGVItem.Item(5, i).Tag = 1 Then
                                            dblConv = GetTableValue("tblitemstock", "Unit2Conv", " where Unitid = 1  and  (batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or Unit2Batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or Unit3BatchUnique = '" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' )  and Itemid = " & Val(DGVItem.Item(cItemID, i).Value.ToString).ToString)
                                            DGVItem.Item(10, i).Value = Format(Val(rs.Item("WACrate")) * Val(dblConv), DCSApp.GBizAmtClc)
                                            DGVItem.Item(11, i).Value = Format(Val(rs.Item("WACrateTaxInclusive")) * Val(dblConv), DCSApp.GBizAmtClc)
                                        ElseIf DGVItem.Item(5, i).Tag = 2 Then
                                            dblConv = GetTableValue("tblitemstock", "Unit3Conv", " where Unitid = 1  and (batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or Unit2Batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or Unit3BatchUnique = '" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' )  and Itemid = " & Val(DGVItem.Item(cItemID, i).Value.ToString).ToString)
                                            Dim dblConv1 As Double = GetTableValue("tblitemstock", "Unit3Conv", " where Unitid = 2  and (batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or Unit2Batchunique ='" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' or Unit3BatchUnique = '" & DGVItem.Item(3, i).Value.Replace("'", "''") & "' )  and Itemid = " & Val(DGVItem.Item(cItemID, i).Value.ToString).ToString)
                                            DGVItem.Item(10, i).Value = Format(Val(rs.Item("WACrate")) * Val(dblConv) * Val(dblConv1), DCSApp.GBizAmtClc)
                                            DGVItem.Item(11, i).Value = Format(Val(rs.Item("WACrateTaxInclusive")) * Val(dblConv) * Val(dblConv1), DCSApp.GBizAmtClc)
                                        Else
                                            DGVItem.Item(10, i).Value = Format(Val(rs.Item("WACrate")), DCSApp.GBizAmtClc)
                                            DGVItem.Item(11, i).Value = Format(Val(rs.Item("WACrateTaxInclusive")), DCSApp.GBizAmtClc)
                                        End If

                                    End If
                                End If
                            End If
                    End Select
                    Dim dblOfferQtyDisc As Double = 0
                    ' When column 12 exceeds the rate in column 9, the difference times the row's
                    ' total quantity is counted as offer savings, for example (120 − 100) × 3 =
                    ' 60.
                    If Val(DGVItem.Item(12, i).Value) > Val(DGVItem.Item(9, i).Value) Then
                        dblOfferQtyDisc = (Val(DGVItem.Item(12, i).Value)) * (dblNetTotalQtyBil) - (Val(DGVItem.Item(9, i).Value)) * (dblNetTotalQtyBil)
                    End If
                    If dblNetTotalQtyBil > 0 Then
                        dblOfferAmountEX = dblOfferAmountEX + dblOfferQtyDisc
                    End If
                End If
            Next i
            ' The savings shown in the dgv cCGST slot add the item, bill and cash discounts to the
            ' per-row savings and take off other expense.
            dblOfferAmountEX = dblOfferAmountEX + Val(txtItemDiscAmount.Text) + Val(txtDiscAmount.Text) + Val(txtCashDiscount.Text) - Val(txtOtherExpense.Text)
            dgv.SetValue(cCGST, Format(Val(Val(dblOfferAmountEX)), DCSApp.GBizAmtClc))

            ' A net total above 1000000000 triggers a tray notification, and the total is set to
            ' zero, so the balance shows 0.
            If Val(dblnettotal) > 1000000000 Then
                NotifyIcon("Sales Value Calculation", "Software is unable to calculate higher values than 100000000. Kindly limit the values or correct if given by mistake", 5000)
                dblnettotal = "000"
            End If
            lblBalance.Text = Format(Val(dblnettotal), DCSApp.GBizAmt)
            ' With offers switched on, the first bill-wise discount row belonging to an active
            ' offer whose dates include the voucher date is checked. If the balance exceeds its
            ' threshold, the user is told which cash discount percent applies.
            If mytrans.BLNAPPLYOFFER Then
                Dim sqloff As String
                sqloff = "select * from tblofferbillwisedisc where id in (select distinct id from tblOffer " & _
                                    " WHERE        ('" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' BETWEEN dbo.tblOffer.OfferStartDate AND dbo.tblOffer.OfferEndDate  and isnull(tblOffer.ActiveStatus,0)=1 ))   "

                Dim rsOff As New sqlControl
                rsOff.Open(sqloff)
                If Not rsOff.eof Then
                    If Convert.ToDouble(rsOff.Item("whenbillamtgreaterthan")) < Convert.ToDouble(lblBalance.Text) Then
                        NotifyIcon("OfferDetails", "cash discount of  ''" & rsOff.Item("cashdiscper") & " percent is applicable ", 5000)
                    End If
                End If

            End If

            ' The bill is classified again here because the B2CL test depends on the final net
            ' total, which was not known at the start.
            If Val(Len(txtGSTNo.Text)) >= 5 Then ' if gst no entered then it should be b2b
                dgv.SetValue(21, "GSTR1 B2B")
            Else
                If dgv.GetValue(22) = "INTERSTATE" And Val(dblnettotal) > 250000 Then
                    dgv.SetValue(21, "GSTR1 B2CL")
                Else
                    dgv.SetValue(21, "GSTR1 B2CS")
                End If
            End If
            ' The pole display shows the last added item with the new balance, and the title shows
            ' voucher type, edit or new mode and the prefixed voucher number.
            WriteToPoleDisplay(StrLastAddeddItemForPOleDisplay, "Amount :" & lblBalance.Text)
            Me.Text = CStr(mytrans.MVchType & "  [" & IIf(mytrans.BlnEditMode = True, "Edit Mode", "New Mode") & "]  Voucher No.: " & txtvchnoPrefix.Text.ToString & txtVchNo.Text.ToString)
            mecaption.Text = Me.Text
            ' Any recalculation marks the form as having unsaved changes.
            blnIsWindowDirty = True
        Catch ex As Exception

        End Try
    End Sub

End Class
