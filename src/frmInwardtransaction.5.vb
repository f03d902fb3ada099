' Looks up one stock record from the vwstockQty view and loads it into the inward transaction
' entry controls. The lookup key is chosen in priority order: item stock ID, then item ID, then
' item code, then batch code. When an item code or batch code matches several stock rows, the
' batch picker opens and the method returns early, unless the call comes from the weighing
' machine. Otherwise the single record fills the unit, batch, rate, MRP, expiry, tax, cess and
' discount controls. It also fills a positional detail grid and sets txtSearch.Tag, which a later
' "<AutoBatch>" lookup reads back.
Partial Public Class frmInwardtransaction
    Inherits Form

    Private Function fillItemSub(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String, BlnFromWeighingMachine As Boolean, SearchbatchCode As String, Optional CalledFromBatchCode As Boolean = False) As Boolean
        Try
            ' Cleared for every item because only the slab-tax branch sets this Tag again, so a
            ' slab string from the previous item cannot carry over.
            txtTaxPer.Tag = ""
            ' SerchbatchMode is refilled only in the item-stock-ID branch, so for item-ID,
            ' item-code and batch-code lookups it stays blank at the MParentVchTypeID 2 check
            ' further down.
            SerchbatchMode = "" 'make it blank so that for the current transaction, batch mode check happens on the item on which you select batch number
            If SearchStringItemCode & Itemstockid.ToString() & ItemID.ToString() & BatchCode.ToString() <> "" Then
                If Itemstockid > 0 Then
                    ' A stock ID names one stock row, so no multiple-match check follows this
                    ' query, unlike the item-code and batch-code branches.
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemstockID=" & Itemstockid & "")
                    SerchbatchMode = rs("batchmode")
                ElseIf ItemID > 0 Then
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemID=" & ItemID & "")
                ElseIf SearchStringItemCode.Trim() <> "" Then
                    ' Single quotes are doubled before the code is placed inside the SQL string
                    ' literal.
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemCode='" & SearchStringItemCode.ToString().Replace("'", "''") & "'")
                    ' Several stock rows for one item code mean several batches. The user picks
                    ' one in the batch window, which takes over the fill, so the method stops
                    ' here.
                    If rs.RecordCount > 1 And BlnFromWeighingMachine = False Then
                        fillBatchSubWindow("", SearchStringItemCode.ToString())
                        Return True
                    End If
                ElseIf SearchbatchCode.Trim() <> "" Then
                    If CalledFromBatchCode = False Then
                        ' Shows the scanned batch code in the search box when a caller passes one
                        ' in directly. Near the end this text is replaced by the item code under
                        ' the same flag.
                        txtSearch.Text = SearchbatchCode.ToString
                    End If
                    ' A code containing "@" is matched against BatchUnique. Plain codes are
                    ' matched against BatchCode, which can match several stock rows.
                    If InStr(SearchbatchCode.ToString(), "@", CompareMethod.Text) > 0 Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and BatchUnique='" & SearchbatchCode.ToString().Replace("'", "''") & "'")
                    ElseIf InStr(SearchbatchCode.ToString(), "<AutoBatch>", CompareMethod.Text) > 0 Then
                        ' The "<AutoBatch>" entry has no batch code of its own, so the stock row
                        ' is taken from txtSearch.Tag. That value holds the itemstockID saved by
                        ' the previous successful fill.
                        rs.Open("Select top 1 * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemStockID=" & Val(txtSearch.Tag) & "")
                    Else
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and BatchCode='" & SearchbatchCode.ToString().Replace("'", "''") & "'")
                    End If
                    If rs.RecordCount > 1 And BlnFromWeighingMachine = False Then
                        ' Unlike the item-code branch, this early exit after opening the batch
                        ' window returns False.
                        fillBatchSubWindow(SearchbatchCode.ToString, "") ' from batch code
                        Return False
                    End If
                End If
                ' The grid is cleared even when no record is found, so stale detail rows never
                ' survive a failed lookup.
                dgvItemMaster.Rows.Clear()
                Dim sql As New sqlControl
                lblQoh.Text = ""
                If Not rs.eof Then
                    If Val(rs("DEMOHSNID") & "") > 0 Then
                        ' Only a warning: loading continues with the demo HSN in place.
                        MsgBox("This item is assigned with a demo hsn. " & rs("hsncode") & " Please correct hsncode")
                    End If
                    ' Quantity on hand is computed only when the product type is 0 and a specific
                    ' stock row was requested. It uses the selected cost centre when cost centres
                    ' are on, and cost centre 1 otherwise.
                    If Val(rs("productTYpeID")) = 0 And Itemstockid > 0 Then
                        lblQoh.Text = 0
                        If DCSApp.BlnCostCentre Then
                            lblQoh.Text = getQtyCCIDwise(Val(Itemstockid), cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), 0)
                        Else
                            lblQoh.Text = getQtyCCIDwise(Val(Itemstockid), 1, 0)
                        End If
                    End If

                    cmbUnit.Enabled = False ' disabling because we are adding a new workflow
                    ' Only units whose ID equals the item's ItemUnitID are loaded, so the item
                    ' count checked below decides which branch locks the rate fields.
                    loadcontrol(cmbUnit, " Select ID,UnitName from VwUnitMaster   where unitID=" & Val(rs("ItemUnitID")) & " Order by ID ", False, False, True, False)

                    ' Uses the record's UnitID value directly as the list index, not as item data.
                    cmbUnit.SelectedIndex = Val(rs("UnitID"))

                    Dim BlnExpiry As Boolean = Not Val(rs("BlnExpiry")) = 0
                    Dim StrUnitFilter As String = ""
                    cmbUnit.Enabled = False 'not required now since we are fetching data from item stobk table wheere it is being saved as core unit
                    txtMRP.Enabled = True

                    If BlnExpiry Then
                        dtpexpiry.Enabled = True
                    Else
                        dtpexpiry.Enabled = False
                    End If
                    txtSrate1.Enabled = True
                    txtSrate2.Enabled = True
                    txtSrate3.Enabled = True
                    txtSrate4.Enabled = True
                    txtSrate5.Enabled = True

                    txtSrate1Per.Enabled = True
                    txtSrate2Per.Enabled = True
                    txtSrate3Per.Enabled = True
                    txtSrate4Per.Enabled = True
                    txtSrate5Per.Enabled = True


                    Dim BlnDoNotMergeBatchRowDuringTransactionEntry As Boolean = False

                    ' One unit needs no extra filter on the batch list. With no units, a "NONE"
                    ' entry with data 0 is added so later ItemData(SelectedIndex) reads have an
                    ' entry to fall back on.
                    If cmbUnit.Items.Count = 1 Then
                        StrUnitFilter = ""
                        cmbUnit.Enabled = False

                    ElseIf cmbUnit.Items.Count = 0 Then
                        cmbUnit.AddItem("NONE", 0, "", 0)
                        cmbUnit.Enabled = False

                    Else
                        ' With several units, the batch query is narrowed to the selected unit.
                        ' MRP and all five sale rates and percentages are locked. The batch combo
                        ' is then disabled and shows only this record's batch.
                        If cmbUnit.SelectedIndex >= 0 Then
                            StrUnitFilter = " and unitid= " & cmbUnit.ItemData(cmbUnit.SelectedIndex)
                        End If
                        cmbUnit.Enabled = False 'can not change until new unit facility is given
                        txtMRP.Enabled = False
                        BlnDoNotMergeBatchRowDuringTransactionEntry = True
                        If BlnExpiry Then
                            dtpexpiry.Enabled = True
                        Else
                            dtpexpiry.Enabled = False
                        End If
                        txtSrate1.Enabled = False
                        txtSrate2.Enabled = False
                        txtSrate3.Enabled = False
                        txtSrate4.Enabled = False
                        txtSrate5.Enabled = False

                        txtSrate1Per.Enabled = False
                        txtSrate2Per.Enabled = False
                        txtSrate3Per.Enabled = False
                        txtSrate4Per.Enabled = False
                        txtSrate5Per.Enabled = False
                    End If

                    lblbatchMode.Text = rs("BatchMode")
                    If BlnDoNotMergeBatchRowDuringTransactionEntry = False Then
                        cboBatch.Enabled = True
                        If CalledFromBatchCode = False Then
                            ' When CalledFromBatchCode is True, this whole block is skipped, so
                            ' the batch combo keeps whatever the batch-code caller already put in
                            ' it.
                            loadcontrol(Me.cboBatch, "SELECT        ItemStockID, BatchUnique, UnitID         FROM dbo.vwstockqty WHERE    stockactivestatus=1 and    (ItemStockID > 0) and itemID=" & Val(rs("Itemid")) & StrUnitFilter & "   Order by BatchUnique", False, False, False, False)
                            ' Board-rate single-barcode items are tied to one batch, so the combo
                            ' is locked to the record's BatchUnique.
                            If lblbatchMode.Text.ToUpper() = "BoardRate Product Single Barcode".ToUpper Then
                                cboBatch.Enabled = False
                                cboBatch.Text = rs("BatchUnique")
                            Else
                                If lblbatchMode.Text.ToUpper() <> "BoardRate Product Single Barcode".ToUpper Then
                                    ' Adds an "<AutoBatch>" entry with data 0 and tags the combo
                                    ' as "ItemID-UnitID", so item 25 with unit data 3 gives
                                    ' "25-3". When the lookup came by item ID or code, the stock
                                    ' ID is 0, so the record's BatchUnique is shown as text
                                    ' instead.
                                    cboBatch.AddItem("<AutoBatch>", 0, "", 0)
                                    cboBatch.Tag = rs("ItemID") & "-" & cmbUnit.ItemData(cmbUnit.SelectedIndex)
                                    cboBatch.SelectItem(Itemstockid)
                                    If Itemstockid = 0 Then
                                        cboBatch.Text = rs("BatchUnique")
                                    End If
                                End If
                            End If

                        End If
                    Else
                        cboBatch.Enabled = False
                        cboBatch.Text = rs("BatchUnique")
                    End If
                    'Load dgv
                    dgvItemMaster.Rows.Add(rs("ItemName"), rs("ItemName"))
                    dgvItemMaster.Rows.Add(rs("Itemcode"), rs("Itemcode"))
                    ' These rates use the DCSApp.GBizAmt format, while the grid rows below use
                    ' DCSApp.Gdecimal.
                    txtSrate1Per.Text = Format(Val(rs("Srate1Per")), DCSApp.GBizAmt)
                    txtSrate2Per.Text = Format(Val(rs("Srate2Per")), DCSApp.GBizAmt)
                    txtSrate3Per.Text = Format(Val(rs("Srate3Per")), DCSApp.GBizAmt)
                    txtSrate4Per.Text = Format(Val(rs("Srate4Per")), DCSApp.GBizAmt)
                    txtSrate5Per.Text = Format(Val(rs("Srate5Per")), DCSApp.GBizAmt)
                    ' The discount mode rides on the first rate-percent box's Tag for code that
                    ' reads it later.
                    txtSrate1Per.Tag = rs("DiscMode")
                    txtSrate1.Text = Format(Val(rs("Srate1")), DCSApp.GBizAmt)
                    txtSrate2.Text = Format(Val(rs("Srate2")), DCSApp.GBizAmt)
                    txtSrate3.Text = Format(Val(rs("Srate3")), DCSApp.GBizAmt)
                    txtSrate4.Text = Format(Val(rs("Srate4")), DCSApp.GBizAmt)
                    txtSrate5.Text = Format(Val(rs("Srate5")), DCSApp.GBizAmt)
                    ' The purchase rate set here is overwritten for the purchase-side voucher
                    ' types in the Select below. The slab tax lookup further down reads this box.
                    txtrate.Text = Format(Val(rs("pRATE")), DCSApp.GBizAmt)
                    dgvItemMaster.Rows.Add(rs("BatchUnique"), rs("BatchUnique"))

                    ' Expiry is applied only when the item tracks expiry and the stored value
                    ' parses as a date. Otherwise the grid row and picker get a fixed literal and
                    ' the picker is locked.
                    If Val(rs("BlnExpiry")) = 1 And IsDate(rs("ExpiryDate")) = True Then
                        'permanently keep the expiry date enabled
                        If BlnDoNotMergeBatchRowDuringTransactionEntry = False Then
                            dtpexpiry.Enabled = True
                        End If
                        If rs("ExpiryDate") < dtpVchDate.Value Then
                        End If


                        ' The grid row text is "Expiry" joined directly to the short date, and its
                        ' value is the bare short date.
                        dgvItemMaster.Rows.Add("Expiry" & FormatDateTime(rs("ExpiryDate"), DateFormat.ShortDate), FormatDateTime(rs("ExpiryDate"), DateFormat.ShortDate))
                        dtpexpiry.Value = FormatDateTime(rs("ExpiryDate"), DateFormat.ShortDate)
                    Else
                        dgvItemMaster.Rows.Add("20-Jun-2025", "20-Jun-2025")
                        dtpexpiry.Value = "20-Jun-2025" 'if the expiry date is not maintained on item master, then set the value of datepicked control
                        dtpexpiry.Enabled = False
                    End If

                    ' MRP is kept in three places: txtMRP.Text, txtMRP.Tag and txtrate.Tag, which
                    ' is set near the end.
                    Dim MRP As Double = Val(rs("MRP"))
                    txtMRP.Text = MRP
                    txtMRP.Tag = MRP
                    Select Case MParentVchTypeID
                        ' For these parent voucher types, five extra sale-rate rows go into the
                        ' grid at rows 4 to 8. This shifts every later row down by five.
                        Case 2, 4, 5, 6, 90, 1005, 15, 16
                            txtrate.Text = FormatAmt(Val(rs("Prate").ToString), "")
                            dgvItemMaster.Rows.Add("Srate1" & FormatAmt(Val(rs("Srate1")), DCSApp.Gdecimal), Val(rs("Srate1")))
                            dgvItemMaster.Rows.Add("SRate2" & FormatAmt(Val(rs("Srate2")), DCSApp.Gdecimal), Val(rs("Srate2")))
                            dgvItemMaster.Rows.Add("SRate3" & FormatAmt(Val(rs("Srate3")), DCSApp.Gdecimal), Val(rs("Srate3")))
                            dgvItemMaster.Rows.Add("SRate4" & FormatAmt(Val(rs("Srate4")), DCSApp.Gdecimal), Val(rs("Srate4")))
                            dgvItemMaster.Rows.Add("SRate5" & FormatAmt(Val(rs("Srate5")), DCSApp.Gdecimal), Val(rs("Srate5")))
                        Case Else

                    End Select

                    If MParentVchTypeID = 2 Then
                        ' The rate lock applies only after a stock-ID lookup, because only that
                        ' branch filled SerchbatchMode.
                        If SerchbatchMode = "BoardRate Product Single Barcode" Then 'this condition is inserted so that if user is able to see prate if already boarded then user cannot change prate until reason of difference in prate selection is not known
                            txtSrate1.Enabled = False
                            txtSrate1Per.Enabled = False
                        Else
                            txtSrate1Per.Enabled = True
                            txtSrate1.Enabled = True
                        End If

                    End If

                    dgvItemMaster.Rows.Add("MRP" & FormatAmt(Val(MRP), DCSApp.Gdecimal), Val(MRP))
                    dgvItemMaster.Rows.Add("Unit " & rs("Unit1"), rs("Unit1"))

                    ' The tax mode's item data picks the rate source. 0 means no tax, 1 means the
                    ' VAT column, and 2 means IGSTTaxPer. Any other value behaves like 0.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                        txtTaxPer.Text = 0
                        dgvItemMaster.Rows.Add("Tax%NA", 0)
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                        txtTaxPer.Text = FormatAmt(Val(Val(rs("VAT"))), DCSApp.Gdecimal)
                        dgvItemMaster.Rows.Add("Tax%" & FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal), Val(txtTaxPer.Text))
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                        ' Items with more than one tax class get their rate from dbo.GetTaxPer for
                        ' the voucher date. The view's IGSTTaxPer is the fallback when that query
                        ' returns no row.
                        If Val(rs("NoofTaxClass")) > 1 Then
                            Dim sqtax As New sqlControl
                            sqtax.Open("Select itemID ,dbo.GetTaxPer(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyy") & "') as IGSTTaxPer from tblitemmaster where ItemID=" & rs("ItemID"))
                            If sqtax.eof = False Then
                                txtTaxPer.Text = FormatAmt(Val(Val(sqtax("IGSTTaxPer"))), DCSApp.Gdecimal)
                            Else
                                txtTaxPer.Text = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                            End If
                        Else
                            txtTaxPer.Text = FormatAmt(Val(Val(rs("IGSTTaxPer"))), DCSApp.Gdecimal)
                        End If

                        ' Slab items keep the raw slab string in the Tag. The rate shown comes
                        ' from getSlabbasedTaxRate applied to the current txtrate value, so it
                        ' follows the purchase rate loaded above.
                        If Val(rs("blnSlabSystem")) > 0 Then
                            txtTaxPer.Tag = rs("slabtaxString")
                            If Val(rs("NoofTaxClass")) > 1 Then
                                Dim sqltax As New sqlControl
                                sqltax.Open("Select itemID ,dbo.GetTaxPerSlab(" & Val(rs("ItemID")) & ",'" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "') as slabtaxString from tblitemmaster where ItemID=" & rs("ItemID"))
                                ' If this query returns no row, the Tag keeps the view's slab
                                ' string but the text keeps the plain IGST rate set earlier.
                                If Not sqltax.eof Then
                                    txtTaxPer.Tag = sqltax("slabtaxString")

                                    txtTaxPer.Text = Val(getSlabbasedTaxRate(sqltax("slabtaxString"), Val(txtrate.Text)))
                                End If
                            Else
                                txtTaxPer.Tag = rs("slabtaxString")
                                txtTaxPer.Text = Val(getSlabbasedTaxRate(rs("slabtaxString"), Val(txtrate.Text)))
                            End If
                        End If

                        dgvItemMaster.Rows.Add("Tax%" & FormatAmt(Val(txtTaxPer.Text), DCSApp.Gdecimal), Val(txtTaxPer.Text))
                    Else
                        dgvItemMaster.Rows.Add("Tax%NA", 0)
                        txtTaxPer.Text = 0
                    End If
                    ' Sale-side types show the sales rate-inclusive flag (SRI) and the rest show
                    ' the purchase flag (PRI). A stored 1 sets the combo to "Inclusive", and any
                    ' other value sets "Exclusive".
                    Select Case mytrans.MParentVchTypeID
                        Case 1, 3, 5, 14, 18
                            dgvItemMaster.Rows.Add("SRI:" & FormatAmt(Val(Val(rs("RateInclusive"))), DCSApp.Gdecimal), rs("RateInclusive"))
                            cboTaxInclusive.Text = IIf(Val(rs("RateInclusive")) = 1, "Inclusive", "Exclusive")
                        Case 2, 4, 6, 15, 16, 90, 1005
                            dgvItemMaster.Rows.Add("PRI:" & FormatAmt(Val(Val(rs("RateInclusivePurchase"))), DCSApp.Gdecimal), rs("RateInclusivePurchase"))
                            cboTaxInclusive.Text = IIf(Val(rs("RateInclusivePurchase")) = 1, "Inclusive", "Exclusive")
                        Case Else
                            dgvItemMaster.Rows.Add("PRI:" & FormatAmt(Val(Val(rs("RateInclusivePurchase"))), DCSApp.Gdecimal), rs("RateInclusivePurchase"))
                            cboTaxInclusive.Text = IIf(Val(rs("RateInclusivePurchase")) = 1, "Inclusive", "Exclusive")
                    End Select
                    dgvItemMaster.Rows.Add("CRATE" & FormatAmt(Val(rs("CRate")), DCSApp.Gdecimal), rs("CRate"))
                    dgvItemMaster.Rows.Add("PRATE" & FormatAmt(Val(rs("PRate")), DCSApp.Gdecimal), rs("PRate"))
                    dgvItemMaster.Rows.Add("UnitID" & FormatAmt(Val(rs("UNITID")), DCSApp.Gdecimal), rs("UNITID"))
                    ' Cess values are loaded only in tax mode 2. Other modes add zero rows so the
                    ' row count, and the hidden-row positions below, stay the same.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                        dgvItemMaster.Rows.Add("CessPer" & FormatAmt(Val(rs("CessPer")), DCSApp.Gdecimal), rs("CessPer"))
                        dgvItemMaster.Rows.Add("ComCessQty" & FormatAmt(Val(rs("CompCessQty")), DCSApp.Gdecimal), rs("CompCessQty"))
                    Else
                        dgvItemMaster.Rows.Add("CessPer:00", 0)
                        dgvItemMaster.Rows.Add("ComCessQty:00", 0)
                    End If

                    dgvItemMaster.Rows.Add("AgentCom:" & FormatAmt(Val(rs("agentCommPer")), DCSApp.Gdecimal), rs("agentCommPer"))
                    dgvItemMaster.Rows.Add("Coolie:" & FormatAmt(Val(rs("Coolie")), DCSApp.Gdecimal), rs("Coolie"))
                    ' Flood cess also needs the checkbox ticked. Otherwise a zero row keeps the
                    ' grid length unchanged.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 And chkApplyFloodCess.CheckState = CheckState.Checked Then
                        dgvItemMaster.Rows.Add("FloodCessPer:" & FormatAmt(Val(rs("FloodCessPer")), DCSApp.Gdecimal), rs("FloodCessPer"))
                    Else
                        dgvItemMaster.Rows.Add("FloodCessPer:" & FormatAmt(Val(0), DCSApp.Gdecimal), 0)
                    End If

                    'hiding rows from the grid since these are not to be used by client
                    dgvItemMaster.Rows(15).Visible = False
                    ' Rows are hidden by position. Without the five sale-rate rows, rows 13 to 15
                    ' are AgentCom, Coolie and FloodCessPer. With them, rows 13 to 15 are CRATE,
                    ' PRATE and UnitID.
                    dgvItemMaster.Rows(14).Visible = False
                    dgvItemMaster.Rows(13).Visible = False


                    If CalledFromBatchCode = False Then txtSearch.Text = rs("Itemcode")
                    txtItemName.Tag = Val(rs("ItemID"))
                    ' Saved here so a later "<AutoBatch>" lookup can reopen this exact stock row.
                    txtSearch.Tag = Val(rs("itemstockID"))
                    txtrate.Tag = Val(MRP)
                    ' The setting picks the discount source. 0 forces zero, while 1, 2 and 3 read
                    ' the IPG, Iman and iCat discount columns. A null column leaves the previous
                    ' discount text unchanged.
                    If mytrans.IntFillItemDiscountNonePMC = 0 Then
                        txtItemDiscPer.Text = 0

                    ElseIf mytrans.IntFillItemDiscountNonePMC = 1 Then
                        If Not IsDBNull(rs("IPGDiscPer")) Then
                            txtItemDiscPer.Text = rs("IPGDiscPer")
                        End If
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 2 Then
                        If Not IsDBNull(rs("ImanDiscPer")) Then
                            txtItemDiscPer.Text = rs("ImanDiscPer")
                        End If
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 3 Then
                        If Not IsDBNull(rs("iCatDiscPer")) Then
                            txtItemDiscPer.Text = rs("iCatDiscPer")
                        End If
                    End If
                    If BlnDoNotMergeBatchRowDuringTransactionEntry Then
                    End If
                Else
                    ' Zeroed tags mark that no item is loaded. A later "<AutoBatch>" lookup would
                    ' then query stock ID 0.
                    txtItemName.Tag = 0
                    txtSearch.Tag = 0
                End If
            End If
            ' The pole display is written with empty strings before the method returns True.
            WriteToPoleDisplay("", "") '22-05-21
            Return True
        Catch ex As Exception
        Finally
        End Try
    End Function

End Class
