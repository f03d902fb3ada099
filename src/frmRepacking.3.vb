' Implements the item-entry side of the repacking form. FillItemMain looks up one stock row by
' stock id, item id, item code or batch code, optionally after parsing a weighing-machine barcode,
' and fills the rate, tax and MRP boxes plus a positional detail grid. RestrictRates then checks
' each selling rate against the purchase rate and MRP for the voucher date's tax class. Typing a
' percentage in txtSrate1Per recalculates txtSrate1 and re-runs RestrictRates. RestrictRates reads
' the item id that FillItemMain leaves in txtItemName.Tag, so a lookup must come first.
Imports BarcodeFree
Imports InventoryBiz.mdlMain
Imports InventoryBiz.mdlVouchertype

Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a stock row was found and the form was filled. It returns False when
    ''' nothing matched, when a batch picker was opened for several matches, or when an exception
    ''' was shown.
    ''' </summary>
    Private Function FillItemMain(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String) As Boolean
        Try
            Dim TempBatchCode As String = BatchCode
            Dim _QtyFromWeighingMchine As Double = 0
            Dim _RateFromWeighingMchine As Double = 0
            Dim _DefaultQtyFromWeighingMchine As Long = 1000
            Dim _BlnQtyExplicitSerach As Boolean = False
            ' When weighing-machine barcodes are on, the scanned code is split into a batch code
            ' plus the quantity and rate it may carry. A positive quantity marks the scan as
            ' explicit, so duplicate matches later load the first row instead of opening the
            ' picker.
            If mytrans.BLNEnableBarCodeWeighingMachine = False Then
                mytrans.StrBarCodeWeighingMachineValue = ""
            Else
                If myleft(Trim(BatchCode), 2) = myleft("", 2) Then
                Else
                    TempBatchCode = getBatchCodeFromWeighingMachine(Trim(BatchCode), _QtyFromWeighingMchine, _RateFromWeighingMchine, mytrans.StrBarCodeWeighingMachineValue, _DefaultQtyFromWeighingMchine)
                    If _QtyFromWeighingMchine > 0 Then
                        _BlnQtyExplicitSerach = True
                    End If
                End If
            End If

            ' Cleared first so an item without slab tax does not keep the slab string left by the
            ' previous item.
            txtTaxPer.Tag = ""
            Dim rsCC As sqlControl
            Dim strCCID As String = ""
            If cmbCostCentre.Enabled = True And cmbCostCentre.Visible = True Then
            End If
            Dim _mytag As String = SearchStringItemCode & Itemstockid.ToString & ItemID.ToString & BatchCode.ToString
            If _mytag = "" Then Exit Function
            ' Lookup priority: stock id, then item id, then item code, then batch code. rs is a
            ' form-level recordset that this method reuses.
            If Itemstockid > 0 Then
                rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemstockID=" & Itemstockid & strCCID & " ")
            Else
                If ItemID > 0 Then
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemID=" & ItemID & strCCID & "")
                ElseIf Not SearchStringItemCode.Trim = "" Then
                    ' Single quotes are doubled so that a code containing an apostrophe stays
                    ' inside the SQL string literal.
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemCode='" & Replace(SearchStringItemCode.ToString, "'", "''") & "' " & strCCID)
                    ' Several stock rows for one item code mean several batches. The user picks
                    ' one in the sub-window, and this call returns False without filling anything.
                    If rs.RecordCount > 1 And _BlnQtyExplicitSerach = False Then
                        fillBatchSubWindow("", SearchStringItemCode.ToString)
                        Return False
                    End If
                ElseIf Not TempBatchCode.Trim = "" Then
                    txtSearch.Text = TempBatchCode.ToString
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and BatchCode='" & Replace(TempBatchCode.ToString, "'", "''") & "' " & strCCID)
                    If rs.RecordCount > 1 And _BlnQtyExplicitSerach = False Then
                        fillBatchSubWindow(TempBatchCode.ToString, "")
                        Return False
                    End If
                End If
            End If
            ' Grid rows are positional. Rows 0 to 3 are always name, code, batch and expiry, and
            ' rows after that shift down by one when the Prate row below is added.
            dgvItemMaster.Rows.Clear()
            Dim rsRate As New sqlControl
            Dim isBlnRateChanged As Boolean = False

            If Not rs.eof Then
                lblQoh.Text = ""
                ' With cost centres, on-hand quantity is read for the selected centre's ItemData;
                ' otherwise centre 1 is used.
                If DCSApp.BlnCostCentre = True Then
                    lblQoh.Text = getQtyCCIDwise(Val(rs("itemstockid")), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
                Else
                    lblQoh.Text = getQtyCCIDwise(Val(rs("itemstockid")), 1, 0)
                End If
                lblQoh.Text = Format(Val(lblQoh.Text), DCSApp.GBizAmtClc)
                dgvItemMaster.Rows.Add(rs!ItemName, rs!ItemName)
                dgvItemMaster.Rows.Add(rs!Itemcode, rs!Itemcode)
                dgvItemMaster.Rows.Add(rs!BatchUnique, rs!BatchUnique)
                If Val(rs!BlnExpiry) = 1 And IsDate(rs!ExpiryDate) Then
                    dgvItemMaster.Rows.Add("Expiry" & FormatDateTime(rs!ExpiryDate, DateFormat.ShortDate), FormatDateTime(rs!ExpiryDate, DateFormat.ShortDate))
                Else
                    dgvItemMaster.Rows.Add("20-Jun-2025", "20-Jun-2025")
                End If
                Dim lMRP As Double = rs!MRP
                ' The extra Prate grid row is added only for parent voucher types 20 and 41. It
                ' pushes MRP from row 4 to row 5 and every later row down by one.
                Select Case MParentVchTypeID
                    Case 20, 41
                        txtrate.Text = FormatAmt(Val(rs!Prate.ToString), "")
                        dgvItemMaster.Rows.Add("Prate" & FormatAmt(Val(rs!Prate), DCSApp.Gdecimal), Val(rs!Prate))
                End Select
                txtrate.Text = FormatAmt(Val(rs!Prate.ToString), "")
                txtSrate1Per.Text = Format(Val(rs!Srate1Per), DCSApp.GBizAmt)

                txtSrate2Per.Text = Format(Val(rs!Srate2Per), DCSApp.GBizAmt)
                txtSrate3Per.Text = Format(Val(rs!Srate3Per), DCSApp.GBizAmt)
                txtSrate4Per.Text = Format(Val(rs!Srate4Per), DCSApp.GBizAmt)
                txtSrate5Per.Text = Format(Val(rs!Srate5Per), DCSApp.GBizAmt)
                ' The item's DiscMode is kept in the Tag so txtSrate1Per_TextChanged knows which
                ' base to apply the percentage to.
                txtSrate1Per.Tag = rs!DiscMode
                txtMRP.Text = Format(Val(lMRP), DCSApp.GBizAmt)
                txtSrate1.Text = Format(Val(rs!Srate1), DCSApp.GBizAmt)
                txtSrate2.Text = Format(Val(rs!Srate2), DCSApp.GBizAmt)
                txtSrate3.Text = Format(Val(rs!Srate3), DCSApp.GBizAmt)
                txtSrate4.Text = Format(Val(rs!Srate4), DCSApp.GBizAmt)
                txtSrate5.Text = Format(Val(rs!Srate5), DCSApp.GBizAmt)
                ' txtrate must hold the purchase rate before the GST branch, because the slab
                ' lookup below computes its tax percentage from this value.
                txtrate.Text = Format(Val(rs!pRATE), DCSApp.GBizAmt)
                dgvItemMaster.Rows.Add("MRP" & FormatAmt(Val(lMRP), DCSApp.Gdecimal), Val(lMRP))
                dgvItemMaster.Rows.Add("Unit " & rs!Unit1, rs!Unit1)
                If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.TaxNA Then
                    txtTaxPer.Text = 0
                    dgvItemMaster.Rows.Add("Tax%NA", 0)
                ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.TaxExempt Then
                    txtTaxPer.Text = FormatAmt(Val(Val(rs!VAT)), DCSApp.Gdecimal)
                    dgvItemMaster.Rows.Add("Tax%" & FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal), Val(txtTaxPer.Text))
                ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.GSTTax Then
                    Dim SlabtaxString As String
                    Dim rsItemTaxclass As sqlControl
                    ' An item with more than one tax class gets its percentage from dbo.GetTaxPer
                    ' for the voucher date. If that query returns no row, the view's IGSTTaxPer is
                    ' used instead.
                    If Val(rs!NoofTaxClass) > 1 Then
                        rsItemTaxclass = New sqlControl
                        rsItemTaxclass.Open("Select itemID ,dbo.GetTaxPer(" & Val(rs!ItemID) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as IGSTTaxPer from tblitemmaster where ItemID=" & rs!ItemID)
                        If rsItemTaxclass.eof = False Then
                            txtTaxPer.Text = FormatAmt(Val(Val(rsItemTaxclass!IGSTTaxPer)), DCSApp.Gdecimal)

                        Else
                            txtTaxPer.Text = FormatAmt(Val(Val(rs!IGSTTaxPer)), DCSApp.Gdecimal)
                        End If
                    Else
                        txtTaxPer.Text = FormatAmt(Val(Val(rs!IGSTTaxPer)), DCSApp.Gdecimal)
                    End If
                    ' For slab-system items, the slab string goes into txtTaxPer.Tag and the
                    ' percentage is chosen by getSlabbasedTaxRate from the current purchase rate.
                    ' It uses the date-specific slab string when the item has several tax classes.
                    If Val(rs!blnSlabSystem) > 0 Then
                        txtTaxPer.Tag = rs!slabtaxString
                        If Val(rs!NoofTaxClass) > 1 Then
                            rsItemTaxclass = New sqlControl
                            rsItemTaxclass.Open("Select itemID ,dbo.GetTaxPerSlab(" & Val(rs!ItemID) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as slabtaxString from tblitemmaster where ItemID=" & rs!ItemID)
                            If Not rsItemTaxclass.eof Then
                                txtTaxPer.Tag = rsItemTaxclass!slabtaxString
                                txtTaxPer.Text = Val(getSlabbasedTaxRate(rsItemTaxclass!slabtaxString, Val(txtrate.Text)))
                            End If
                        Else
                            txtTaxPer.Tag = rs!slabtaxString
                            txtTaxPer.Text = Val(getSlabbasedTaxRate(rs!slabtaxString, Val(txtrate.Text)))
                        End If

                    End If
                    dgvItemMaster.Rows.Add("Tax%" & FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal), Val(txtTaxPer.Text))
                Else
                    dgvItemMaster.Rows.Add("Tax%NA", 0)
                    txtTaxPer.Text = 0
                End If
                Select Case mytrans.MParentVchTypeID
                    Case 20
                        dgvItemMaster.Rows.Add("PRI:" & FormatAmt(Val(Val(rs!RateInclusivePurchase)), DCSApp.Gdecimal), rs!RateInclusivePurchase)

                    Case Else
                        dgvItemMaster.Rows.Add("PRI:" & FormatAmt(Val(Val(rs!RateInclusivePurchase)), DCSApp.Gdecimal), rs!RateInclusivePurchase)

                End Select

                dgvItemMaster.Rows.Add("CRATE" & FormatAmt(Val(rs!CRate), DCSApp.Gdecimal), rs!CRate)
                dgvItemMaster.Rows.Add("PRATE" & FormatAmt(Val(rs!PRate), DCSApp.Gdecimal), rs!PRate)
                dgvItemMaster.Rows.Add("UnitID" & FormatAmt(Val(rs!UNITID), DCSApp.Gdecimal), rs!UNITID)

                ' Cess rows are added in every mode, with zeros outside GST, so that row positions
                ' stay the same across tax modes.
                If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = TaxMode.GSTTax Then
                    dgvItemMaster.Rows.Add("CessPer" & FormatAmt(Val(rs!CessPer), DCSApp.Gdecimal), rs!CessPer)
                    dgvItemMaster.Rows.Add("ComCessQty" & FormatAmt(Val(rs!CompCessQty), DCSApp.Gdecimal), rs!CompCessQty)
                Else
                    dgvItemMaster.Rows.Add("CessPer:00", 0)
                    dgvItemMaster.Rows.Add("ComCessQty:00", 0)
                End If
                dgvItemMaster.Rows.Add("AgentCom:" & FormatAmt(Val(rs!agentCommPer), DCSApp.Gdecimal), rs!agentCommPer)
                dgvItemMaster.Rows.Add("Coolie:" & FormatAmt(Val(rs!Coolie), DCSApp.Gdecimal), rs!Coolie)
                ' Without the Prate row these hidden rows are PRATE, UnitID and CessPer. With the
                ' Prate row they are CRATE, PRATE and UnitID.
                dgvItemMaster.Rows(11).Visible = False
                dgvItemMaster.Rows(10).Visible = False
                dgvItemMaster.Rows(9).Visible = False
                txtSearch.Text = rs!Itemcode
                ' The item id kept here is the key RestrictRates uses for its tax-class query.
                ' txtSearch.Tag keeps the stock id and txtrate.Tag keeps the MRP.
                txtItemName.Tag = rs!ItemID
                txtSearch.Tag = rs!itemstockID
                txtrate.Tag = lMRP
                ' The default quantity of 1 is fully selected so that typing replaces it.
                txtQty.Text = 1
                txtQty.SelectionStart = 0
                txtQty.SelectionLength = txtQty.Text.Length

                txtItemName.Text = rs!ItemName


                ' Weighing-machine values are applied after the defaults so a scanned rate or
                ' quantity wins. A zero means the barcode carried none.
                If Not _RateFromWeighingMchine = 0 Then
                    txtrate.Text = _RateFromWeighingMchine
                End If
                If Not _QtyFromWeighingMchine = 0 Then
                    txtQty.Text = _QtyFromWeighingMchine
                    txtQty.SelectionStart = 0
                    txtQty.SelectionLength = txtQty.Text.Length

                End If

                ' Amounts are recomputed only after quantity and rate are final.
                calcItemAmount(True)
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Returns True when some selling rate breaks a rule, and highlights that box. It stops at the
    ''' first box that fails. It returns False when every visible rate passes, when no tax row is
    ''' found, when the item tag is not positive, or when an error was shown. This method only sets
    ''' the highlight colour and never restores it.
    ''' </summary>
    Private Function RestrictRates() As Boolean
        ''Check SRATE1 not less than rate;
        Try
            If txtItemName.Tag IsNot Nothing Then
                If Val(txtItemName.Tag) <= 0 Then
                    MsgBox("Please select an item properly to calculate rate restrictions.", MsgBoxStyle.Information)
                    Return False
                End If
            End If
            Dim _Rs1 As New sqlControl
            ' Picks the item's HSN tax class with the latest effective date on or before the
            ' voucher date. Its inclusive flags decide whether rates must be converted before they
            ' are compared.
            _Rs1.Open("select top 1  t.IGSTTaxPer, t.rateInClusive, t.RateInclusivePurchase  from " &
                           " tblitemmaster I left join tblHSNCode H on h.HSNID = i.HSNID " &
                           " inner join  tblHSNCodeDetail D on D.hsnid = h.hsnid " &
                           " inner join  tbltaxclass t on t.TaxClassID = d.TaxClassID " &
                           " Where  i.itemid = " & Val(txtItemName.Tag) & " and D.EffectiveDate <= '" & Format(dtpVchDate.Value, "dd-MMM-yyyy") & "'" &
                           " and I.ActiveStatus = 1  order by d.EffectiveDate desc ")
            Dim lRate As Double = Val(Me.txtrate.Text)
            Dim lsRate1 As Double = Val(Me.txtSrate1.Text)
            Dim lTAXPer As Double = 0
            If Not _Rs1.eof Then
                ' The tax percentage is used only once the detail grid has been filled by
                ' FillItemMain, which adds at least fifteen rows. Otherwise conversions run with
                ' zero tax.
                If Me.dgvItemMaster.Rows.Count > 8 Then
                    lTAXPer = Val(_Rs1!IGSTTaxPer)
                End If
                ' An inclusive purchase rate is converted to exclusive, so both sides of the
                ' comparison are on the same tax basis.
                If (Val(_Rs1!RateInclusivePurchase & "") > 0) Then
                    lRate = GetRateExclusive(Val(Me.txtrate.Text), lTAXPer, 0, 0, 0, 0)
                End If
                ' Srate1 is checked whether or not it is visible, while Srate2 to Srate5 are
                ' checked only when shown. Each rate fails if its exclusive value is below the
                ' exclusive purchase rate, or if its entered value exceeds the MRP.
                If Val(txtSrate1.Text) > 0 And Val(txtrate.Text) > 0 Then  'only when both the rates are more than 0
                    lsRate1 = Val(txtSrate1.Text)
                    If (Val(_Rs1!RateInclusive & "") > 0) Then
                        lsRate1 = GetRateExclusive(Val(txtSrate1.Text), lTAXPer, 0, 0, 0, 0)
                    End If
                    ' Example: purchase rate 100 and Srate1 95 with no inclusive flags gives 95 <
                    ' 100, so Srate1 turns red and True is returned. With Srate1 120 and MRP 110,
                    ' the MRP test fails instead.
                    If lsRate1 < lRate Then
                        txtSrate1.BackColor = Color.PaleVioletRed
                        Return True
                    ElseIf Val(txtSrate1.Text) > Val(txtMRP.Text) Then
                        txtSrate1.BackColor = Color.PaleVioletRed
                        Return True
                    End If
                End If
                If Val(txtSrate2.Text) > 0 And Val(txtrate.Text) > 0 And txtSrate2.Visible Then  'only when both the rates are more than 0
                    lsRate1 = Val(txtSrate2.Text)
                    If (Val(_Rs1!RateInclusive & "") > 0) Then
                        lsRate1 = GetRateExclusive(Val(txtSrate2.Text), lTAXPer, 0, 0, 0, 0)
                    End If
                    If lsRate1 < lRate Then
                        txtSrate2.BackColor = Color.PaleVioletRed
                        Return True
                    ElseIf Val(txtSrate2.Text) > Val(txtMRP.Text) Then
                        txtSrate2.BackColor = Color.PaleVioletRed
                        Return True
                    End If
                End If
                If Val(txtSrate3.Text) > 0 And Val(txtrate.Text) > 0 And txtSrate3.Visible Then  'only when both the rates are more than 0
                    lsRate1 = Val(txtSrate3.Text)
                    If (Val(_Rs1!RateInclusive & "") > 0) Then
                        lsRate1 = GetRateExclusive(Val(txtSrate3.Text), lTAXPer, 0, 0, 0, 0)
                    End If
                    If lsRate1 < lRate Then
                        txtSrate3.BackColor = Color.PaleVioletRed
                        Return True
                    ElseIf Val(txtSrate3.Text) > Val(txtMRP.Text) Then
                        txtSrate3.BackColor = Color.PaleVioletRed
                        Return True
                    End If
                End If
                If Val(txtSrate4.Text) > 0 And Val(txtrate.Text) > 0 And txtSrate4.Visible Then  'only when both the rates are more than 0

                    lsRate1 = Val(txtSrate4.Text)
                    If (Val(_Rs1!RateInclusive & "") > 0) Then
                        lsRate1 = GetRateExclusive(Val(txtSrate4.Text), lTAXPer, 0, 0, 0, 0)
                    End If
                    If lsRate1 < lRate Then
                        txtSrate4.BackColor = Color.PaleVioletRed
                        Return True
                    ElseIf Val(txtSrate4.Text) > Val(txtMRP.Text) Then
                        txtSrate4.BackColor = Color.PaleVioletRed
                        Return True
                    End If
                End If
                If Val(txtSrate5.Text) > 0 And Val(txtrate.Text) > 0 And txtSrate5.Visible Then  'only when both the rates are more than 0
                    lsRate1 = Val(txtSrate5.Text)
                    If (Val(_Rs1!RateInclusive & "") > 0) Then
                        lsRate1 = GetRateExclusive(Val(txtSrate5.Text), lTAXPer, 0, 0, 0, 0)
                    End If
                    If lsRate1 < lRate Then
                        txtSrate5.BackColor = Color.PaleVioletRed
                        Return True
                    ElseIf Val(txtSrate5.Text) > Val(txtMRP.Text) Then
                        txtSrate5.BackColor = Color.PaleVioletRed
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Acts only while the user is typing in this box. Programmatic updates, such as FillItemMain
    ''' setting the percentage, therefore do not rewrite Srate1. A missing ActiveControl ends in the
    ''' empty Catch.
    ''' </summary>
    Private Sub txtSrate1Per_TextChanged(sender As Object, e As EventArgs) Handles txtSrate1Per.TextChanged
        Try
            If Not Me.ActiveControl.Name = txtSrate1Per.Name Then Exit Sub
            If Val(txtSrate1Per.Text) > 0 Then
                ' The base for the percentage comes from the DiscMode that FillItemMain stored in
                ' the Tag.
                Select Case Val(txtSrate1Per.Tag)
                    ' This mode marks up the purchase rate: rate 100 with 10 percent gives 100 +
                    ' 100 × 10 / 100 = 110.
                    Case Is = DiscMode.CalculatedOnMRP
                        txtSrate1.Text = Format(Val(txtrate.Text) + (Val(txtrate.Text)) * Val(txtSrate1Per.Text) / 100, DCSApp.GBizAmtClc)
                    Case Is = DiscMode.CalculatedOnRate
                        ' Uses the value returned by calcItemAmount(True) as the base. The
                        ' tax-exclusive mode below passes False instead.
                        Dim ItemRate As Double = calcItemAmount(True)
                        txtSrate1.Text = Format(Val(ItemRate) + ((Val(ItemRate)) * Val(txtSrate1Per.Text) / 100), DCSApp.GBizAmtClc)
                    Case Is = DiscMode.CalculatedOnSRate1
                        ' This mode discounts from MRP: MRP 200 with 10 percent gives 200 - 20 =
                        ' 180, written unformatted.
                        txtSrate1.Text = Val(txtMRP.Text) - (Val(txtMRP.Text) * Val(txtSrate1Per.Text) / 100)
                    Case Is = DiscMode.CalculatedOnTaxExclRate
                        Dim ItemRate As Double = calcItemAmount(False)
                        txtSrate1.Text = Format(Val(ItemRate) + ((Val(ItemRate)) * Val(txtSrate1Per.Text) / 100), DCSApp.GBizAmtClc)

                End Select


            End If
            ' Rates are re-checked after every edit in this box, even when the percentage is zero.
            ' Errors from either step are swallowed silently.
            RestrictRates()
        Catch ex As Exception
        End Try
    End Sub

End Class
