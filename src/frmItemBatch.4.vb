' Recomputes the derived prices on the batch form whenever a purchase rate changes: one method
' handles the unit rate boxes and the other the packet rate boxes. Each one first works out a
' tax-inclusive rate and a cost rate from the tax mode (0, 1 for VAT, 2 for IGST) and from
' blnRateInclusivePurchase. It then fills five selling rates from their percentage boxes, on the
' base chosen in a combo box. Finally it writes the cost-rate box again. Both methods read and
' write form controls directly, and both write to txtTaxInclusiveRate.
Option Strict Off
Option Explicit On
Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

   
    ''' <summary>
    ''' Derives the unit tax-inclusive rate, cost rate and selling rates 1–5 from txtPrate, the tax
    ''' mode and cmbPrate's selected base.
    ''' </summary>
    Private Sub calculateRate()
        Dim dblBatchPrate As Double = 0
        Dim dblBatchCrate As Double = 0
        Dim dblTaxPer As Double = 0

        ' For mode 0, or for any mode value not handled here, dblTaxPer stays 0.
        If (DCSApp.IntTaxmodeNONEVATGST = 1) Then  ''''VAT
            dblTaxPer = VATper
        ElseIf (DCSApp.IntTaxmodeNONEVATGST = 2) Then  ''''''IGST
            dblTaxPer = IGSTTaxPer
        End If
        ' An exception in this block is swallowed, so the selling-rate block below still runs with
        ' whatever values the locals hold at that point.
        Try
            If (DCSApp.IntTaxmodeNONEVATGST = 0) Then
                ' Without tax, the tax-inclusive rate and the cost rate are both just the typed
                ' purchase rate.
                dblBatchPrate = Val(txtPrate.Text)
                dblBatchCrate = Val(txtPrate.Text)
            ElseIf (DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1) Then
                If (blnRateInclusivePurchase = True) Then
                    ' If the typed rate already includes tax, GetRateExclusive strips the tax to
                    ' give the cost rate. Passing it through Format with GBizAmt and back to
                    ' Double (Option Strict Off) rounds it to the business amount format.
                    dblBatchCrate = Format(Val(mdlMain.GetRateExclusive(Val(txtPrate.Text), dblTaxPer, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    dblBatchPrate = Val(txtPrate.Text)
                Else
                    dblBatchCrate = Val(txtPrate.Text)
                    ' If the typed rate excludes tax, tax is added for the inclusive rate. For
                    ' example, 100 at 5% gives 105 inclusive and a cost of 100.
                    dblBatchPrate = Val(txtPrate.Text) + ((Val(txtPrate.Text) * dblTaxPer) / 100)
                End If
            End If
            ' If the mode is none of 0, 1 or 2, both locals stay 0 and both boxes show zero.
            txtTaxInclusiveRate.Text = Format(dblBatchPrate, DCSApp.GBizAmt)
            txtCrate.Text = Format(dblBatchCrate, DCSApp.GBizAmt)
        Catch ex As Exception

        End Try


        Try

            ' The selected index picks the base for the selling rates: 0 is the typed purchase
            ' rate, 1 the tax-inclusive rate, 2 the MRP with the percentage taken as a discount,
            ' and 3 the cost-rate box. Any other index, such as -1 when nothing is selected,
            ' leaves the selling rates untouched.
            Select Case cmbPrate.SelectedIndex
                Case 0
                    ' Only a positive percentage rewrites its selling rate. A blank, zero or
                    ' negative percentage keeps the existing value, so a rate typed by hand
                    ' survives. For example, a purchase rate of 200 at 10% gives 220.00.
                    If (Val(txtSRatePer1.Text) > 0) Then
                        txtSRate1.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRatePer1.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer2.Text) > 0) Then
                        txtSRate2.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRatePer2.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer3.Text) > 0) Then
                        txtSRate3.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRatePer3.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer4.Text) > 0) Then
                        txtSRate4.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRatePer4.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer5.Text) > 0) Then
                        txtSRate5.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRatePer5.Text)) / 100), "#0.00")
                    End If


                Case 3
                    If (Val(txtSRatePer1.Text) > 0) Then
                        ' Case 3 reads txtCrate.Text as set by the first Try block, so it depends
                        ' on that block having run first.
                        txtSRate1.Text = Format(Val(txtCrate.Text) + ((Val(txtCrate.Text) * Val(txtSRatePer1.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer2.Text) > 0) Then
                        txtSRate2.Text = Format(Val(txtCrate.Text) + ((Val(txtCrate.Text) * Val(txtSRatePer2.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer3.Text) > 0) Then
                        txtSRate3.Text = Format(Val(txtCrate.Text) + ((Val(txtCrate.Text) * Val(txtSRatePer3.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer4.Text) > 0) Then
                        txtSRate4.Text = Format(Val(txtCrate.Text) + ((Val(txtCrate.Text) * Val(txtSRatePer4.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer5.Text) > 0) Then
                        txtSRate5.Text = Format(Val(txtCrate.Text) + ((Val(txtCrate.Text) * Val(txtSRatePer5.Text)) / 100), "#0.00")
                    End If

                Case 2
                    If (Val(txtSRatePer1.Text) > 0) Then
                        ' Here the percentage is subtracted. For example, an MRP of 500 at 20%
                        ' gives 400.00.
                        txtSRate1.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRatePer1.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer2.Text) > 0) Then
                        txtSRate2.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRatePer2.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer3.Text) > 0) Then
                        txtSRate3.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRatePer3.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer4.Text) > 0) Then
                        txtSRate4.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRatePer4.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer5.Text) > 0) Then
                        txtSRate5.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRatePer5.Text)) / 100), "#0.00")
                    End If

                Case 1
                    If (Val(txtSRatePer1.Text) > 0) Then
                        ' Uses the local tax-inclusive value rather than a text box. Val converts
                        ' the Double through a string under Option Strict Off.
                        txtSRate1.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtSRatePer1.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer2.Text) > 0) Then
                        txtSRate2.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtSRatePer2.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer3.Text) > 0) Then
                        txtSRate3.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtSRatePer3.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer4.Text) > 0) Then
                        txtSRate4.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtSRatePer4.Text)) / 100), "#0.00")
                    End If

                    If (Val(txtSRatePer5.Text) > 0) Then
                        txtSRate5.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtSRatePer5.Text)) / 100), "#0.00")
                    End If
            End Select
            ' Rewrites the cost-rate box after the selling rates. In mode 0 and in exclusive entry
            ' it copies the raw purchase text, which replaces the formatted value written earlier.
            If (DCSApp.IntTaxmodeNONEVATGST = 0) Then
                txtCrate.Text = txtPrate.Text
            ElseIf (DCSApp.IntTaxmodeNONEVATGST = 1) Then
                If (blnRateInclusivePurchase = True) Then
                    txtCrate.Text = Format(Val(mdlMain.GetRateExclusive(Val(txtPrate.Text), VATper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                Else
                    txtCrate.Text = txtPrate.Text
                End If
            ElseIf (DCSApp.IntTaxmodeNONEVATGST = 2) Then
                If (blnRateInclusivePurchase = True) Then
                    txtCrate.Text = Format(Val(mdlMain.GetRateExclusive(Val(txtPrate.Text), IGSTTaxPer, 0, 0, 0, 0)), DCSApp.GBizAmt)
                Else
                    txtCrate.Text = txtPrate.Text
                End If
            End If
        Catch ex As Exception
            ' Errors from the selling-rate and cost-rate steps are shown as a warning box titled
            ' with the product name.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


    ''' <summary>
    ''' Packet version of calculateRate, driven by txtPacketPrate and cmbPacketPriceListPer. It
    ''' differs in two ways: every selling rate is rewritten whatever its percentage, and
    ''' txtPacketMRP is also derived from txtPacketPer.
    ''' </summary>
    Private Sub calculatePacketRate()
        Dim dblBatchPrate As Double = 0
        Dim dblBatchCrate As Double = 0
        Dim dblTaxPer As Double = 0
        ' The tax percentage is chosen exactly as in calculateRate, so dblTaxPer stays 0 for mode
        ' 0 and for unknown modes.
        If (DCSApp.IntTaxmodeNONEVATGST = 1) Then  ''''VAT
            dblTaxPer = VATper
        ElseIf (DCSApp.IntTaxmodeNONEVATGST = 2) Then  ''''''IGST
            dblTaxPer = IGSTTaxPer
        End If
        Try
            If (DCSApp.IntTaxmodeNONEVATGST = 0) Then
                dblBatchPrate = Val(txtPacketPrate.Text)
                dblBatchCrate = Val(txtPacketPrate.Text)
            ElseIf (DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1) Then
                If (blnRateInclusivePurchase = True) Then
                    ' Inclusive entry: the packet cost rate is the tax-stripped rate, rounded
                    ' through GBizAmt.
                    dblBatchCrate = Format(Val(mdlMain.GetRateExclusive(Val(txtPacketPrate.Text), dblTaxPer, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    dblBatchPrate = Val(txtPacketPrate.Text)
                Else
                    dblBatchCrate = Val(txtPacketPrate.Text)
                    ' Exclusive entry: tax is added to the packet rate, and the typed rate itself
                    ' becomes the cost.
                    dblBatchPrate = Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * dblTaxPer) / 100)
                End If
            End If
            ' Writes to the same tax-inclusive box as calculateRate, so that box shows the result
            ' of whichever method ran last.
            txtTaxInclusiveRate.Text = Format(dblBatchPrate, DCSApp.GBizAmt)
            txtPacketCrate.Text = Format(dblBatchCrate, DCSApp.GBizAmt)
        Catch ex As Exception

        End Try
        Try
            Select Case cmbPacketPriceListPer.SelectedIndex
                Case 0
                    ' There is no positive-percentage check here. A blank percentage gives Val("")
                    ' = 0, so the selling rate equals the base; for example, a packet rate of 50
                    ' gives 50.00.
                    txtPacketSrate1.Text = Format(Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * Val(txtPacketSrate1Per.Text)) / 100), "#0.00")

                    txtPacketSrate2.Text = Format(Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * Val(txtPacketSrate2Per.Text)) / 100), "#0.00")

                    txtPacketSrate3.Text = Format(Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * Val(txtPacketSrate3Per.Text)) / 100), "#0.00")

                    txtPacketSrate4.Text = Format(Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * Val(txtPacketSrate4Per.Text)) / 100), "#0.00")

                    txtPacketSrate5.Text = Format(Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * Val(txtPacketSrate5Per.Text)) / 100), "#0.00")

                    ' The packet MRP is recomputed only when txtPacketPer is nonzero, and a
                    ' negative value is applied as well.
                    If (Val(txtPacketPer.Text) <> 0) Then
                        txtPacketMRP.Text = Format(Val(txtPacketPrate.Text) + ((Val(txtPacketPrate.Text) * Val(txtPacketPer.Text)) / 100), "#0.00")
                    End If
                Case 3
                    ' Case 3 uses the packet cost box written by the first block as its base.
                    txtPacketSrate1.Text = Format(Val(txtPacketCrate.Text) + ((Val(txtPacketCrate.Text) * Val(txtPacketSrate1Per.Text)) / 100), "#0.00")

                    txtPacketSrate2.Text = Format(Val(txtPacketCrate.Text) + ((Val(txtPacketCrate.Text) * Val(txtPacketSrate2Per.Text)) / 100), "#0.00")

                    txtPacketSrate3.Text = Format(Val(txtPacketCrate.Text) + ((Val(txtPacketCrate.Text) * Val(txtPacketSrate3Per.Text)) / 100), "#0.00")

                    txtPacketSrate4.Text = Format(Val(txtPacketCrate.Text) + ((Val(txtPacketCrate.Text) * Val(txtPacketSrate4Per.Text)) / 100), "#0.00")

                    txtPacketSrate5.Text = Format(Val(txtPacketCrate.Text) + ((Val(txtPacketCrate.Text) * Val(txtPacketSrate5Per.Text)) / 100), "#0.00")

                    If (Val(txtPacketPer.Text) <> 0) Then
                        txtPacketMRP.Text = Format(Val(txtPacketCrate.Text) + ((Val(txtPacketCrate.Text) * Val(txtPacketPer.Text)) / 100), "#0.00")
                    End If

                Case 2
                    ' The selling rates are discounted from the packet MRP as it stands before the
                    ' MRP itself is changed below.
                    txtPacketSrate1.Text = Format(Val(txtPacketMRP.Text) - ((Val(txtPacketMRP.Text) * Val(txtPacketSrate1Per.Text)) / 100), "#0.00")

                    txtPacketSrate2.Text = Format(Val(txtPacketMRP.Text) - ((Val(txtPacketMRP.Text) * Val(txtPacketSrate2Per.Text)) / 100), "#0.00")

                    txtPacketSrate3.Text = Format(Val(txtPacketMRP.Text) - ((Val(txtPacketMRP.Text) * Val(txtPacketSrate3Per.Text)) / 100), "#0.00")

                    txtPacketSrate4.Text = Format(Val(txtPacketMRP.Text) - ((Val(txtPacketMRP.Text) * Val(txtPacketSrate4Per.Text)) / 100), "#0.00")

                    txtPacketSrate5.Text = Format(Val(txtPacketMRP.Text) - ((Val(txtPacketMRP.Text) * Val(txtPacketSrate5Per.Text)) / 100), "#0.00")

                    If (Val(txtPacketPer.Text) <> 0) Then
                        ' The MRP is reduced by txtPacketPer from its own current value, so each
                        ' call compounds. For example, 100 at 10% becomes 90, and the next call
                        ' makes it 81.
                        txtPacketMRP.Text = Format(Val(txtPacketMRP.Text) - ((Val(txtPacketMRP.Text) * Val(txtPacketPer.Text)) / 100), "#0.00")
                    End If
                Case 1
                    txtPacketSrate1.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtPacketSrate1Per.Text)) / 100), "#0.00")

                    txtPacketSrate2.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtPacketSrate2Per.Text)) / 100), "#0.00")

                    txtPacketSrate3.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtPacketSrate3Per.Text)) / 100), "#0.00")

                    txtPacketSrate4.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtPacketSrate4Per.Text)) / 100), "#0.00")

                    txtPacketSrate5.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtPacketSrate5Per.Text)) / 100), "#0.00")

                    If (Val(txtPacketPer.Text) <> 0) Then
                        ' The packet MRP is marked up from the tax-inclusive packet rate.
                        txtPacketMRP.Text = Format(Val(dblBatchPrate) + ((Val(dblBatchPrate) * Val(txtPacketPer.Text)) / 100), "#0.00")
                    End If
            End Select
            ' Rewrites the packet cost box on the same rules as the unit version, copying the raw
            ' packet text in mode 0 and in exclusive entry.
            If (DCSApp.IntTaxmodeNONEVATGST = 0) Then
                txtPacketCrate.Text = txtPacketPrate.Text
            ElseIf (DCSApp.IntTaxmodeNONEVATGST = 1) Then
                If (blnRateInclusivePurchase = True) Then
                    txtPacketCrate.Text = Format(Val(mdlMain.GetRateExclusive(Val(txtPacketPrate.Text), VATper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                Else
                    txtPacketCrate.Text = txtPacketPrate.Text
                End If
            ElseIf (DCSApp.IntTaxmodeNONEVATGST = 2) Then
                If (blnRateInclusivePurchase = True) Then
                    txtPacketCrate.Text = Format(Val(mdlMain.GetRateExclusive(Val(txtPacketPrate.Text), IGSTTaxPer, 0, 0, 0, 0)), DCSApp.GBizAmt)
                Else
                    txtPacketCrate.Text = txtPacketPrate.Text
                End If
            End If
        Catch ex As Exception
            ' Failures in the packet selling-rate and cost-rate steps are reported as a warning
            ' box.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

End Class
