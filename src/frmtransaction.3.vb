' Looks up one stock row for a transaction line and copies its details into the entry controls and
' a side detail grid. fillItemSub picks the lookup key in priority order: stock id, then item id,
' then item code, then batch code. It reads the first row of the form-level rs and hands codes
' that match several rows to fillBatchSubWindow. From that row it sets quantity on hand, the rate
' by voucher type and price list (using the latest board rates for board-rate single-barcode
' items), tax percent by tax mode, the inclusive flag and the discount. Each value also goes into
' a fixed row of dgvItemMaster through AddToSubGrid after InitSmallGrid, so rows 0 to 20 each
' carry one fixed meaning.
Imports InventoryBiz.modControl
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Upload
Imports ZXing.Common
Imports DirectAds.QRCodeGenerator
Imports System.Drawing.Imaging

Partial Public Class frmtransaction
    Inherits Form

    ''' <summary>
    ''' Returns True when the item was filled or when an item code matched several rows and the
    ''' batch window was opened instead. Returns False when a batch code matched several rows, when
    ''' the item is expired, or when an exception was caught. The Catch block only shows a message
    ''' and falls off the end, so the function's default False comes back.
    ''' </summary>
    Private Function fillItemSub(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String, BlnFromWeighingMachine As Boolean, SearchbatchCode As String) As Boolean
        Try
            ' Cleared first so that a slab tax string from the previous item cannot stay attached
            ' when this item has no slab tax.
            txtTaxPer.Tag = ""
            Dim StrFilterAdditional As String = ""
            ' Outside import-only mode, the lookups see only active items with active stock rows.
            ' In import mode, inactive ones can be picked too.
            If mytrans.BLNImportOnly = False Then
                StrFilterAdditional = " activestatus =1 and StockActiveStatus=1 and "

            End If

            If SearchStringItemCode & Itemstockid.ToString & ItemID.ToString & BatchCode.ToString <> "" Then

                ' Only the first non-empty key is used. For example, Itemstockid 0 and ItemID 57
                ' query by ItemID and ignore any code passed.
                If Itemstockid > 0 Then
                    rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " ItemstockID=" & Itemstockid & "")
                ElseIf ItemID > 0 Then
                    rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " ItemID=" & ItemID & "")

                ElseIf SearchStringItemCode.Trim <> "" Then
                    ' Single quotes are doubled so that a code containing an apostrophe stays
                    ' inside the SQL string literal.
                    rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " ItemCode='" & SearchStringItemCode.ToString().Replace("'", "''") & "'")
                    ' One item code can have several batches, so the user chooses one in the batch
                    ' window. Weighing-machine input skips the choice and takes the first row.
                    If rs.RecordCount > 1 And BlnFromWeighingMachine = False Then
                        fillBatchSubWindow("", SearchStringItemCode.ToString())
                        Return True

                    End If
                ElseIf SearchbatchCode.Trim <> "" Then
                    ' The batch code is echoed into the search box before the query, so it is
                    ' shown even when the batch window takes over.
                    txtSearch.Text = SearchbatchCode.ToString()
                    rs.Open("Select * from vwstockQty where " & StrFilterAdditional & " BatchCode='" & SearchbatchCode.ToString().Replace("'", "''") & "'")
                    If rs.RecordCount > 1 And BlnFromWeighingMachine = False Then
                        fillBatchSubWindow(SearchbatchCode.ToString(), "")
                        Return False
                    End If


                End If


                ' The detail grid is rebuilt before any rows are written, so values from a
                ' previous item never remain in rows this call leaves unset.
                InitSmallGrid()

                Dim SqlBoardRate As New sqlControl
                lblQoh.Text = ""
                If Not rs.eof Then
                    ' Only a warning. The item is still filled, and parent voucher type Sales is
                    ' exempt.
                    If Val(rs("DEMOHSNID") & "") > 0 And mytrans.MParentVchTypeID <> VoucherTypes.Sales Then
                        MsgBox("This item is assigned with a demo hsn. " & rs("hsncode") & " Please correct hsncode")
                    End If
                    ' When the caller gave no stock id, the first row's id is taken, so the
                    ' quantity lookup below still has a key.
                    If Itemstockid = 0 Then
                        Itemstockid = Val(rs("Itemstockid"))
                    End If
                    ' Quantity on hand is computed only for rows with productTYpeID 0. It uses the
                    ' selected cost centre when cost centres are enabled, and cost centre 1
                    ' otherwise.
                    If Val(rs("productTYpeID")) = 0 And Itemstockid > 0 Then
                        lblQoh.Text = 0
                        If DCSApp.BlnCostCentre = True Then
                            lblQoh.Text = getQtyCCIDwise(CLng(Val(Itemstockid)), cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), 0)
                        Else
                            lblQoh.Text = getQtyCCIDwise(CLng(Val(Itemstockid)), 1, 0)
                        End If
                    End If
                    AddToSubGrid(0, rs("ItemName"), rs("ItemName"), True)
                    AddToSubGrid(1, rs("Itemcode"), rs("Itemcode"), True)
                    AddToSubGrid(2, rs("BatchUnique"), rs("BatchUnique"), True)

                    ' Parent voucher type 4 skips the expiry check and always gets the fixed date
                    ' literal in row 3.
                    Select Case mytrans.MParentVchTypeID
                        Case 4
                            AddToSubGrid(3, "20-Jun-2025", "20-Jun-2025", True)

                        Case Else
                            If mytrans.BlnAllowExpiredStock = False Then
                                ' An item blocks the transaction only when expiry tracking is on,
                                ' the stored expiry parses as a date, and that date is earlier
                                ' than the voucher date. An expiry equal to the voucher date still
                                ' passes and is shown in row 3.
                                If Val(rs("BlnExpiry")) = 1 And IsDate(rs("ExpiryDate")) Then
                                    If CDate(rs("ExpiryDate")) < dtpVchDate.Value Then
                                        ShowMessage("Expired  Item !", "This is an expired Item . You can't make a transaction it on or after " & rs("ExpiryDate"), MsgBoxStyle.OkCancel)
                                        Return False
                                    Else
                                        AddToSubGrid(3, "Expiry" & FormatDateTime(CDate(rs("ExpiryDate")), DateFormat.ShortDate), FormatDateTime(CDate(rs("ExpiryDate")), DateFormat.ShortDate), True)
                                    End If
                                Else

                                    AddToSubGrid(3, "20-Jun-2025", "20-Jun-2025", True)
                                End If
                            Else
                                AddToSubGrid(3, "20-Jun-2025", "20-Jun-2025", True)
                            End If
                    End Select
                    ' BS starts as the stock row's MRP, and board-rate items replace it with the
                    ' latest board MRP. It ends up in row 6 and in txtrate.Tag.
                    Dim BS As Double = Val(rs("MRP"))
                    'Handling Crate
                    temCrate = Val(rs("cratetaxinclusive"))
                    txtSrate2.Text = 0
                    txtSrate3.Text = 0
                    ' The second and third selling rates are always shown, whichever price list
                    ' drives txtrate.
                    txtSrate2.Text = Format(Val(rs("Srate2")), DCSApp.GBizAmt)
                    txtSrate3.Text = Format(Val(rs("Srate3")), DCSApp.GBizAmt)
                    btnBatchCreate.Visible = True
                    ' On selling vouchers, batches cannot be created from this screen and the rate
                    ' comes from the selected price list. Purchase-side vouchers take the purchase
                    ' rate instead.
                    Select Case MParentVchTypeID
                        Case VoucherTypes.Sales, VoucherTypes.POS, VoucherTypes.Delivery_Challan, VoucherTypes.Rental, VoucherTypes.Purchase_Porder
                            btnBatchCreate.Visible = False
                            If rs("batchmode") <> "BoardRate Product Single Barcode" Then
                                ' Price list values 1 to 5 pick Srate1 to Srate5, and 6 picks MRP.
                                ' Any other value leaves txtrate as it was and writes no row 4.
                                Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                    Case 1
                                        txtrate.Text = rs("Srate1").ToString
                                        AddToSubGrid(4, "SRate" & FormatAmt(Val(rs("Srate1")), DCSApp.Gdecimal), Val(rs("Srate1")), True)
                                    Case 2
                                        txtrate.Text = rs("Srate2")
                                        AddToSubGrid(4, "SRate" & FormatAmt(Val(rs("Srate2")), DCSApp.Gdecimal), Val(rs("Srate2")), True)
                                    Case 3
                                        txtrate.Text = rs("Srate3")
                                        AddToSubGrid(4, "SRate" & FormatAmt(Val(rs("Srate3")), DCSApp.Gdecimal), Val(rs("Srate3")), True)
                                    Case 4
                                        txtrate.Text = rs("Srate4")
                                        AddToSubGrid(4, "SRate" & FormatAmt(Val(rs("Srate4")), DCSApp.Gdecimal), Val(rs("Srate4")), True)
                                    Case 5
                                        txtrate.Text = rs("Srate5")
                                        AddToSubGrid(4, "SRate" & FormatAmt(Val(rs("Srate5")), DCSApp.Gdecimal), Val(rs("Srate5")), True)
                                    Case 6  'MRP
                                        txtrate.Text = rs("MRP")
                                        AddToSubGrid(4, "SRate" & FormatAmt(Val(rs("MRP")), DCSApp.Gdecimal), Val(rs("MRP")), True)
                                End Select
                                ' Overrides only the rate box with the purchase rate. Row 4 keeps
                                ' showing the selling rate chosen above.
                                If mytrans.BlnPrateAsRate Then
                                    txtrate.Text = FormatAmt(Val(rs("Prate").ToString), "")
                                End If
                            ElseIf rs("batchmode") = "BoardRate Product Single Barcode" Then
                                ' For each rate, takes the most recent board-rate entry for this
                                ' batch in the selected cost centre, newest invoice date first and
                                ' then highest invoice id. A missing entry reads as 0. The outer
                                ' filter also requires an active item whose batch mode starts with
                                ' "BoardRate Product".
                                Call SqlBoardRate.Open(" Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as UPAC , isnull((Select top 1 mrp from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by pit.invdate desc, pit.invid desc  ),0) as MRP, isnull( (Select top 1 Srate1 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "  order by pit.invdate desc, pit.invid desc  ),0) as SRATE1,  isnull((Select top 1 Srate2 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "  order by pit.invdate desc, pit.invid desc  ),0) as SRATE2,   isnull((Select top 1 Srate3 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE   and pit.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "  order by pit.invdate desc, pit.invid desc  ),0) as SRATE3,  isnull((Select top 1 SRATE4 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "  order by pit.invdate desc, pit.invid desc  ),0) as SRATE4,  isnull((Select top 1 SRATE5 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "  order by pit.invdate desc, pit.invid desc ),0) as SRATE5 from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId  where tblitemmaster.ActiveStatus = 1  and tblItemMaster.BatchMode like 'BoardRate Product%' AND tblItemStock.ItemStockID = " & rs("ItemStockID"))
                                ' With no board-rate row, BS keeps the stock MRP, and neither
                                ' txtrate nor row 4 is set.
                                If Not SqlBoardRate.eof Then
                                    BS = SqlBoardRate("MRP")
                                    ' seem to be lastest boardrate data.
                                    Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                        Case 1
                                            txtrate.Text = SqlBoardRate("Srate1").ToString
                                            AddToSubGrid(4, "SRate" & FormatAmt(Val(SqlBoardRate("Srate1")), DCSApp.Gdecimal), Val(SqlBoardRate("Srate1")), True)
                                        Case 2
                                            txtrate.Text = SqlBoardRate("Srate2")
                                            AddToSubGrid(4, "SRate" & FormatAmt(Val(SqlBoardRate("Srate2")), DCSApp.Gdecimal), Val(SqlBoardRate("Srate2")), True)
                                        Case 3
                                            txtrate.Text = SqlBoardRate("Srate3")
                                            AddToSubGrid(4, "SRate" & FormatAmt(Val(SqlBoardRate("Srate3")), DCSApp.Gdecimal), Val(SqlBoardRate("Srate3")), True)
                                        Case 4
                                            txtrate.Text = SqlBoardRate("Srate4")
                                            AddToSubGrid(4, "SRate" & FormatAmt(Val(SqlBoardRate("Srate4")), DCSApp.Gdecimal), Val(SqlBoardRate("Srate4")), True)
                                        Case 5
                                            txtrate.Text = SqlBoardRate("Srate5")
                                            AddToSubGrid(4, "SRate" & FormatAmt(Val(SqlBoardRate("Srate5")), DCSApp.Gdecimal), Val(SqlBoardRate("Srate5")), True)
                                        Case 6  'MRP
                                            txtrate.Text = SqlBoardRate("MRP")
                                            AddToSubGrid(4, "SRate" & FormatAmt(Val(SqlBoardRate("MRP")), DCSApp.Gdecimal), Val(SqlBoardRate("MRP")), True)
                                    End Select
                                End If
                            End If
                        Case VoucherTypes.Purchase, VoucherTypes.Purchase_Direct, VoucherTypes.Purchase_RR, VoucherTypes.Purchase_RET, VoucherTypes.PurchasePOS, VoucherTypes.Accounts_Retrun_Claim, VoucherTypes.Subscription
                            ' Purchase-type vouchers enter at the purchase rate, and row 4 shows
                            ' Srate1 for reference.
                            txtrate.Text = FormatAmt(Val(rs("Prate").ToString), "")
                            AddToSubGrid(4, "Srate" & FormatAmt(Val(rs("Srate1")), DCSApp.Gdecimal), Val(rs("Srate1")), True)
                    End Select
                    ' Row 5 shows the purchase rate with tax included. When the stored purchase
                    ' rate is not inclusive, IGST is added: PRate 100 with igsttaxper 18 gives 100
                    ' + 100*18/100 = 118.
                    If Val(rs("rateinclusivepurchase") & "") = 1 Then
                        AddToSubGrid(5, "ARATE" & FormatAmt(Val(rs("PRate")), DCSApp.Gdecimal), FormatAmt(Val(rs("PRate")), DCSApp.Gdecimal), True)
                    Else
                        AddToSubGrid(5, "ARATE" & FormatAmt(Val(rs("PRate")) + (Val(rs("PRate")) * Val(rs("igsttaxper"))) / 100, DCSApp.Gdecimal), FormatAmt(Val(rs("PRate")) + (Val(rs("PRate")) * Val(rs("igsttaxper"))) / 100, DCSApp.Gdecimal), True)
                    End If

                    AddToSubGrid(6, "MRP" & FormatAmt(Val(BS), DCSApp.Gdecimal), Val(BS), True)
                    AddToSubGrid(7, "Unit " & rs("Unit1"), rs("Unit1"), True)
                    ' Tax mode 0 means no tax, 1 takes the VAT column, and 2 takes IGST with
                    ' date-dependent and slab handling. Any other mode falls to the final branch
                    ' and behaves like 0.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                        txtTaxPer.Text = 0

                        AddToSubGrid(8, "Tax%NA", 0, True)
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                        txtTaxPer.Text = FormatAmt(Val(Val(rs("VAT"))), DCSApp.Gdecimal)

                        AddToSubGrid(8, "Tax%" & FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal), Val(txtTaxPer.Text), True)
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then

                        ' Items with more than one tax class get their percent from dbo.GetTaxPer
                        ' for the voucher date. The stored IGSTTaxPer is used when that query
                        ' returns no row.
                        If Val(rs("NoofTaxClass")) > 1 Then
                            Dim tamp1 As New sqlControl
                            tamp1.Open("Select itemID ,dbo.GetTaxPer(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as IGSTTaxPer from tblitemmaster where ItemID=" & rs("ItemID"))
                            If tamp1.eof = False Then
                                txtTaxPer.Text = FormatAmt(Val(Val(tamp1("IGSTTaxPer"))), DCSApp.Gdecimal)
                            Else
                                txtTaxPer.Text = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                            End If
                        Else
                            txtTaxPer.Text = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                        End If

                        ' Slab items keep their slab string in txtTaxPer.Tag and compute the
                        ' percent from the rate already in txtrate. That is why the rate is filled
                        ' before this block. Multi-class items fetch the slab string valid on the
                        ' voucher date.
                        If Val(rs("blnSlabSystem")) > 0 Then
                            txtTaxPer.Tag = rs("slabtaxString")
                            If Val(rs("NoofTaxClass")) > 1 Then
                                Dim tampSlab As New sqlControl
                                tampSlab.Open("Select itemID ,dbo.GetTaxPerSlab(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as slabtaxString from tblitemmaster where ItemID=" & rs("ItemID"))
                                ' When the dated slab query returns no row, the Tag keeps the
                                ' stock row's slab string but the percent stays the non-slab value
                                ' set above.
                                If Not tampSlab.eof Then
                                    txtTaxPer.Tag = tampSlab("slabtaxString")
                                    txtTaxPer.Text = Val(getSlabbasedTaxRate(tampSlab("slabtaxString"), Val(txtrate.Text)))
                                End If
                            Else
                                txtTaxPer.Tag = rs("slabtaxString")
                                txtTaxPer.Text = Val(getSlabbasedTaxRate(rs("slabtaxString"), Val(txtrate.Text)))
                            End If
                        Else
                            txtTaxPer.Tag = ""
                        End If

                        AddToSubGrid(8, "Tax%" & FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal), Val(txtTaxPer.Text), True)
                    Else
                        AddToSubGrid(8, "Tax%NA", 0, True)
                        txtTaxPer.Text = 0
                    End If

                    btnBatchCreate.Visible = True
                    Select Case mytrans.MParentVchTypeID
                        ' Row 9 and the inclusive combo follow the selling-side flag on selling
                        ' vouchers, and the purchase-side flag on every other voucher type.
                        Case VoucherTypes.Sales, VoucherTypes.POS, VoucherTypes.Delivery_Challan, VoucherTypes.Rental, VoucherTypes.Purchase_Porder
                            btnBatchCreate.Visible = False
                            AddToSubGrid(9, "SRI:" & FormatAmt(Val(Val(rs("RateInclusive"))), DCSApp.Gdecimal), rs("RateInclusive"), True)
                            cboTaxInclusive.Text = IIf(Val(rs("RateInclusive")) = 1, "Inclusive", "Exclusive")
                        Case VoucherTypes.Purchase, VoucherTypes.Purchase_Direct, VoucherTypes.Purchase_RR, VoucherTypes.Purchase_RET, VoucherTypes.PurchasePOS, VoucherTypes.Accounts_Retrun_Claim, VoucherTypes.Subscription
                            AddToSubGrid(9, "PRI:" & FormatAmt(Val(Val(rs("RateInclusivePurchase"))), DCSApp.Gdecimal), rs("RateInclusivePurchase"), True)
                            cboTaxInclusive.Text = IIf(Val(rs("RateInclusivePurchase")) = 1, "Inclusive", "Exclusive")
                        Case Else
                            AddToSubGrid(9, "PRI:" & FormatAmt(Val(Val(rs("RateInclusivePurchase"))), DCSApp.Gdecimal), rs("RateInclusivePurchase"), True)
                            cboTaxInclusive.Text = IIf(Val(rs("RateInclusivePurchase")) = 1, "Inclusive", "Exclusive")
                    End Select
                    AddToSubGrid(10, "CRATE" & FormatAmt(Val(rs("CRate")), DCSApp.Gdecimal), rs("CRate"), True)
                    AddToSubGrid(11, "PRATE" & FormatAmt(Val(rs("PRate")), DCSApp.Gdecimal), rs("PRate"), True)
                    AddToSubGrid(12, "UnitID" & FormatAmt(Val(rs("UNITID")), DCSApp.Gdecimal), rs("UNITID"), True)
                    'CessPer
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                        AddToSubGrid(13, "CessPer" & FormatAmt(Val(rs("CessPer")), DCSApp.Gdecimal), rs("CessPer"), True)
                        AddToSubGrid(14, "ComCessQty" & FormatAmt(Val(rs("CompCessQty")), DCSApp.Gdecimal), rs("CompCessQty"), True)
                    Else
                        AddToSubGrid(13, "CessPer:00", 0, False)
                        AddToSubGrid(14, "ComCessQty:00", 0, False)
                    End If
                    AddToSubGrid(15, "AgentCom:" & FormatAmt(Val(rs("agentCommPer")), DCSApp.Gdecimal), rs("agentCommPer"), True)
                    AddToSubGrid(16, "Coolie:" & FormatAmt(Val(rs("Coolie")), DCSApp.Gdecimal), rs("Coolie"), True)
                    ' Flood cess is taken from the item only on Sales or POS parent vouchers when
                    ' the GST number is shorter than 5 characters, state code 32 is selected and
                    ' tax mode is 2. Every other case stores 0.
                    If (mytrans.MParentVchTypeID = VoucherTypes.Sales Or mytrans.MParentVchTypeID = VoucherTypes.POS) And txtGSTNo.Text.Length < 5 And Val(cmbStateCode.ItemData(cmbStateCode.SelectedIndex)) = 32 And cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then    '32 keral
                        AddToSubGrid(17, "FloodCessPer:" & FormatAmt(Val(rs("FloodCessPer")), DCSApp.Gdecimal), rs("FloodCessPer"), True)
                    Else
                        AddToSubGrid(17, "FloodCessPer:" & FormatAmt(Val(0), DCSApp.Gdecimal), 0, True)
                    End If
                    ' Rewrites row 17 with False as the fourth argument when tax mode is not 2,
                    ' replacing what the branch above wrote.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) <> 2 Then
                        AddToSubGrid(17, "FloodCessPer:" & FormatAmt(Val(0), DCSApp.Gdecimal), 0, False)
                    End If
                    AddToSubGrid(18, "CategoryID:" & FormatAmt(Val(rs("CategoryID")), DCSApp.Gdecimal), Val(rs("CategoryID")), False)
                    AddToSubGrid(19, "MinRate:" & FormatAmt(Val(rs("MinRate")), DCSApp.Gdecimal), Val(rs("MinRate")), False)
                    AddToSubGrid(20, "MaxRate:" & FormatAmt(Val(rs("MaxRate")), DCSApp.Gdecimal), Val(rs("MaxRate")), False)
                    ' Rows 10 to 12 (CRate, PRate, UnitID) are shown, and row 18 (CategoryID) is
                    ' collapsed to zero height.
                    dgvItemMaster.Rows(12).Visible = True
                    dgvItemMaster.Rows(11).Visible = True
                    dgvItemMaster.Rows(10).Visible = True

                    dgvItemMaster.Rows(18).Height = 0

                    ' The Tags keep the chosen item id, stock id and MRP next to the displayed
                    ' name, code and rate.
                    txtItemName.Text = rs("ItemName")
                    txtSearch.Text = rs("Itemcode")
                    txtItemName.Tag = rs("ItemID")
                    txtSearch.Tag = rs("itemstockID")
                    txtrate.Tag = BS

                    ' Discount source: 0 clears it, 1 uses IPGDiscPer, 2 uses ImanDiscPer and 3
                    ' uses iCatDiscPer. In modes 1 to 3 a null value leaves the previous discount
                    ' text in place.
                    If mytrans.IntFillItemDiscountNonePMC = 0 Then
                        txtItemDiscPer.Text = 0
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 1 Then  'PMC based
                        If IsDBNull(rs("IPGDiscPer")) = False Then
                            txtItemDiscPer.Text = rs("IPGDiscPer")
                        End If
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 2 Then  'Item Master Based
                        If IsDBNull(rs("ImanDiscPer")) = False Then
                            txtItemDiscPer.Text = rs("ImanDiscPer")
                        End If
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 3 Then 'Category based
                        DCSApp.GetCatDisAmt = 0
                        ' Mode 3 also stores the category's own discount percent in
                        ' DCSApp.GetCatDisAmt, separately from the discount text set below. A
                        ' missing category gives 0 through Val.
                        DCSApp.GetCatDisAmt = Val(GetTableValue("tblCategories", "CatDiscPer", " Where CategoryID=" & Val(rs("CategoryID"))))
                        If IsDBNull(rs("iCatDiscPer")) = False Then
                            txtItemDiscPer.Text = rs("iCatDiscPer")
                        End If
                    End If
                End If
            End If
            ' Runs on every path that reaches the end, including when the query returned no row.
            ' The early returns for the batch window and expired items skip it.
            WriteToPoleDisplay("", "")
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & "FillItemSub", MsgBoxStyle.Critical)
        End Try
    End Function


End Class
