' Finds one stock row for the touch-entry item panel and loads its details into the item grid, the
' rate, quantity and discount boxes and the stock-on-hand label. FillItem1 searches by stock id
' first, then item id, then item code, then batch code. If an item code or batch code matches more
' than one row, it calls fillBatchSubWindow to show a picker and returns False. txtSearch_GotFocus
' sets the search label and gives the search and item-name Tags a default, because FillItem1 later
' stores the chosen ItemID and ItemStockID in those Tags.
Imports DCSCustomControls
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

#Region "FillItemscolumn "
    ''' <summary>
    ''' Returns True only when a row was found and loaded. It returns False when the batch picker
    ''' was shown, when no row matched, or after an error message was shown.
    ''' </summary>
    Private Function FillItem1(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String) As Boolean
        Try

            If (SearchStringItemCode & Itemstockid & ItemID & BatchCode.ToString = "") Then

            Else


                Dim sqlGetClass As New sqlControl
                ' The first key that is set decides the lookup. For example, with Itemstockid 42
                ' and ItemID 7, only the stock id is used. Doubling each single quote keeps a code
                ' such as O'Neil inside the quoted SQL literal.
                If Itemstockid > 0 Then
                    sqlGetClass.Open("Select * from vwstockQty where ItemstockID=" & Itemstockid & "")
                ElseIf ItemID > 0 Then
                    sqlGetClass.Open("Select * from vwstockQty where ItemID=" & ItemID & "")
                ElseIf SearchStringItemCode.Trim <> "" Then
                    sqlGetClass.Open("Select * from vwstockQty where ItemCode='" & SearchStringItemCode.ToString.Replace("'", "''") & "'")
                    ' Only the code-based lookups check for duplicates. Several batches with the
                    ' same code open the picker, and the rest of the fill is skipped.
                    If sqlGetClass.RecordCount > 1 Then
                        fillBatchSubWindow("", SearchStringItemCode.ToString)
                        Return False
                    End If
                ElseIf BatchCode.Trim <> "" Then
                    ' A batch code containing "@" is matched against BatchUnique. Any other batch
                    ' code is matched against BatchCode.
                    If InStr(BatchCode.ToString(), "@") > 0 Then
                        sqlGetClass.Open("Select * from vwstockQty where BatchUnique='" & BatchCode.ToString.Replace("'", "''") & "'")
                    Else
                        sqlGetClass.Open("Select * from vwstockQty where BatchCode='" & BatchCode.ToString.Replace("'", "''") & "'")
                    End If
                    If sqlGetClass.RecordCount > 1 Then
                        fillBatchSubWindow(BatchCode.ToString)
                        Return False
                    End If
                End If


                ' The grid is rebuilt in a fixed order: name, code, BatchUnique, expiry, an
                ' optional rate row, MRP, unit, tax, inclusive rate, CRATE, PRATE, UnitID, CessPer
                ' and ComCessQty. Each row holds display text in the first column and the raw
                ' value in the second.
                dgvItemMaster.Rows.Clear()
                Dim sqlGET As New sqlControl
                If sqlGetClass.eof = False Then
                    dgvItemMaster.Rows.Add(sqlGetClass("ItemName"), sqlGetClass("ItemName"))
                    dgvItemMaster.Rows.Add(sqlGetClass("Itemcode"), sqlGetClass("Itemcode"))
                    dgvItemMaster.Rows.Add(sqlGetClass("BatchUnique"), sqlGetClass("BatchUnique"))

                    ' The expiry row holds the short date only when the item tracks expiry
                    ' (BlnExpiry 1) and ExpiryDate parses as a date. Otherwise a fixed literal is
                    ' added, so the row count stays the same.
                    If Val(sqlGetClass("BlnExpiry")) = 1 And IsDate(sqlGetClass("ExpiryDate")) Then
                        dgvItemMaster.Rows.Add("Expiry" & FormatDateTime(sqlGetClass("ExpiryDate"), DateFormat.ShortDate), FormatDateTime(sqlGetClass("ExpiryDate"), DateFormat.ShortDate))
                    Else
                        dgvItemMaster.Rows.Add("20-Jun-2025", "20-Jun-2025")
                    End If
                    Dim MrpDiscountItem As Double = sqlGetClass("MRP")
                    ' Only sales-side and purchase-side voucher types add the rate row. Price-tag
                    ' types and all others skip it, so every later row moves up one place.
                    Select Case MParentVchTypeID
                        Case VchType.Sales, VchType.pos, VchType.DeliveryNote, VchType.SalesOrder, VchType.CustomerRequest

                            ' For normal items, the rate box takes the Srate column that matches
                            ' the selected price list (1 to 5). The grid rate row always records
                            ' Srate1. A price list outside 1 to 5 adds no rate row.
                            If sqlGetClass("batchmode") <> "BoardRate Product Single Barcode" Then


                                Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                    Case Is = 1
                                        txtRate.Text = sqlGetClass("Srate1").ToString

                                        dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGetClass("Srate1")), DCSApp.Gdecimal), Val(sqlGetClass("Srate1")))
                                    Case Is = 2
                                        txtRate.Text = sqlGetClass("Srate2")
                                        dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGetClass("Srate1")), DCSApp.Gdecimal), Val(sqlGetClass("Srate1")))
                                    Case Is = 3
                                        txtRate.Text = sqlGetClass("Srate3")
                                        dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGetClass("Srate1")), DCSApp.Gdecimal), Val(sqlGetClass("Srate1")))
                                    Case Is = 4
                                        txtRate.Text = sqlGetClass("Srate4")
                                        dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGetClass("Srate1")), DCSApp.Gdecimal), Val(sqlGetClass("Srate1")))
                                    Case Is = 5
                                        txtRate.Text = sqlGetClass("Srate5")
                                        dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGetClass("Srate1")), DCSApp.Gdecimal), Val(sqlGetClass("Srate1")))
                                End Select
                            ElseIf sqlGetClass("batchmode") = "BoardRate Product Single Barcode" Then
                                ' Board-rate items take their rates from the newest vwboardratenew
                                ' row for this batch in cost centre 1, ordered by invdate and then
                                ' invid, newest first. Each isnull turns a missing rate into 0.
                                ' The query returns nothing unless the item is active and its
                                ' batch mode starts with BoardRate Product.
                                Dim blnBoardRateProduct As Boolean = True
                                sqlGET.Open(" Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as UPAC ," _
                                      & " isnull((Select top 1 mrp from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as MRP," _
                                      & " isnull( (Select top 1 Srate1 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as SRATE1," _
                                      & "  isnull((Select top 1 Srate2 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as SRATE2, " _
                                      & "  isnull((Select top 1 Srate3 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE   and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as SRATE3," _
                                      & "  isnull((Select top 1 SRATE4 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as SRATE4," _
                                      & "  isnull((Select top 1 SRATE5 from vwboardratenew as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc, pit.invid desc ),0) as SRATE5" _
                                      & " from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId " _
                                      & " where tblitemmaster.ActiveStatus = 1 " _
                                      & " and tblItemMaster.BatchMode like 'BoardRate Product%'" _
                                      & " AND tblItemStock.ItemStockID = " & sqlGetClass("ItemStockID") & "")
                                ' If the board-rate query finds nothing, neither the rate box nor
                                ' the rate row is set.
                                If sqlGET.eof = False Then

                                    MrpDiscountItem = sqlGET("MRP")
                                    Select Case cmbPriceList.ItemData(cmbPriceList.SelectedIndex).ToString
                                        Case Is = 1
                                            txtRate.Text = sqlGET("Srate1").ToString

                                            dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGET("Srate1")), DCSApp.Gdecimal), Val(sqlGET("Srate1")))
                                        Case Is = 2
                                            txtRate.Text = sqlGET("Srate2")
                                            dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGET("Srate1")), DCSApp.Gdecimal), Val(sqlGET("Srate1")))
                                        Case Is = 3
                                            txtRate.Text = sqlGET("Srate3")
                                            dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGET("Srate1")), DCSApp.Gdecimal), Val(sqlGET("Srate1")))
                                        Case Is = 4
                                            txtRate.Text = sqlGET("Srate4")
                                            dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGET("Srate1")), DCSApp.Gdecimal), Val(sqlGET("Srate1")))
                                        Case Is = 5
                                            txtRate.Text = sqlGET("Srate5")
                                            dgvItemMaster.Rows.Add("SRate" & FormatAmt(Val(sqlGET("Srate1")), DCSApp.Gdecimal), Val(sqlGET("Srate1")))
                                    End Select
                                End If
                            End If
                        Case VchType.PurchaseInvoice, VchType.PurchaseOrder, VchType.PurchaseDebitNote, VchType.PurchaseReturn
                            ' Purchase vouchers fill the rate box with Prate and add a Prate row,
                            ' whatever the price list.
                            txtRate.Text = FormatAmt(Val(sqlGetClass("Prate").ToString), "")
                            dgvItemMaster.Rows.Add("Prate" & FormatAmt(Val(sqlGetClass("Prate")), DCSApp.Gdecimal), Val(sqlGetClass("Prate")))
                        Case VchType.ItemPriceTag, VchType.ItemPriceTagPurchase

                        Case Else

                    End Select

                    dgvItemMaster.Rows.Add("MRP" & FormatAmt(Val(sqlGetClass("MRP")), DCSApp.Gdecimal), Val(sqlGetClass("MRP")))
                    dgvItemMaster.Rows.Add("Unit " & sqlGetClass("Unit1"), sqlGetClass("Unit1"))
                    ' Tax mode 0 shows zero tax, 1 uses VAT, 2 uses IGSTTaxPer, and any other mode
                    ' shows NA with a value of 0.
                    If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 0 Then
                        dgvItemMaster.Rows.Add("Tax%" & 0, 0)
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then
                        dgvItemMaster.Rows.Add("Tax%" & FormatAmt(Val(Val(sqlGetClass("VAT"))), DCSApp.Gdecimal), sqlGetClass("VAT"))
                    ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 2 Then
                        dgvItemMaster.Rows.Add("Tax%" & FormatAmt(Val(Val(sqlGetClass("IGSTTaxPer"))), DCSApp.Gdecimal), sqlGetClass("IGSTTaxPer"))
                    Else
                        dgvItemMaster.Rows.Add("Tax%NA", 0)
                    End If
                    'Inclusive Taxrate 
                    Select Case mytrans.MParentVchTypeID
                        'selesvoucher,debit note
                        Case VchType.Sales, VchType.pos, VchType.DeliveryNote, VchType.SalesOrder, VchType.CustomerRequest, VchType.DebitNote
                            ' Sales-side vouchers and debit notes show the sales-inclusive rate
                            ' (SRI). Purchase, price-tag and all other types show the
                            ' purchase-inclusive rate (PRI).
                            dgvItemMaster.Rows.Add("SRI:" & FormatAmt(Val(Val(sqlGetClass("RateInclusive"))), DCSApp.Gdecimal), sqlGetClass("RateInclusive"))
                        Case VchType.PurchaseInvoice, VchType.PurchaseOrder, VchType.PurchaseDebitNote, VchType.PurchaseReturn, VchType.ItemPriceTagPurchase
                            dgvItemMaster.Rows.Add("PRI:" & FormatAmt(Val(Val(sqlGetClass("RateInclusivePurchase"))), DCSApp.Gdecimal), sqlGetClass("RateInclusivePurchase"))
                        Case Else
                            dgvItemMaster.Rows.Add("PRI:" & FormatAmt(Val(Val(sqlGetClass("RateInclusivePurchase"))), DCSApp.Gdecimal), sqlGetClass("RateInclusivePurchase"))

                    End Select

                    dgvItemMaster.Rows.Add("CRATE" & FormatAmt(Val(sqlGetClass("CRate")), DCSApp.Gdecimal), sqlGetClass("CRate"))
                    dgvItemMaster.Rows.Add("PRATE" & FormatAmt(Val(sqlGetClass("PRate")), DCSApp.Gdecimal), sqlGetClass("PRate"))
                    dgvItemMaster.Rows.Add("UnitID" & FormatAmt(Val(sqlGetClass("UNITID")), DCSApp.Gdecimal), sqlGetClass("UNITID"))
                    dgvItemMaster.Rows.Add("CessPer" & FormatAmt(Val(sqlGetClass("CessPer")), DCSApp.Gdecimal), sqlGetClass("CessPer"))
                    dgvItemMaster.Rows.Add("ComCessQty" & FormatAmt(Val(sqlGetClass("CompCessQty")), DCSApp.Gdecimal), sqlGetClass("CompCessQty"))

                    ' These row indexes assume the rate row is present. In that case rows 9 to 11
                    ' are CRATE, PRATE and UnitID. Without a rate row, the same indexes hide
                    ' PRATE, UnitID and CessPer.
                    dgvItemMaster.Rows.Item(11).Visible = False
                    dgvItemMaster.Rows.Item(10).Visible = False
                    dgvItemMaster.Rows.Item(9).Visible = False
                    ' The chosen row's identity is saved here: BatchUnique goes in the search box,
                    ' ItemID in the item-name Tag, ItemStockID in the search Tag and MRP in the
                    ' rate Tag.
                    txtSearch.Text = sqlGetClass("BATCHUNIQUE")


                    txtItemName.Tag = sqlGetClass("ItemID")
                    txtSearch.Tag = sqlGetClass("itemstockID")
                    txtRate.Tag = sqlGetClass("MRP")
                    ' The discount source depends on the setting: 0 clears the discount, 1, 2 and
                    ' 3 copy a discount column from the row, and any other value leaves the box as
                    ' it was. A DBNull column also leaves the box unchanged.
                    If mytrans.IntFillItemDiscountNonePMC = 0 Then
                        txtItemDiscPer.Text = 0
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 1 Then
                        If IsDBNull(sqlGetClass("IPGDiscPer")) = False Then txtItemDiscPer.Text = sqlGetClass("IPGDiscPer")
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 2 Then
                        If IsDBNull(sqlGetClass("ImanDiscPer")) = False Then txtItemDiscPer.Text = sqlGetClass("ImanDiscPer")
                    ElseIf mytrans.IntFillItemDiscountNonePMC = 3 Then
                        If IsDBNull(sqlGetClass("iCatDiscPer")) = False Then txtItemDiscPer.Text = sqlGetClass("iCatDiscPer")
                    End If
                    ' Quantity defaults to 1. It takes the weighing-machine reading only when the
                    ' machine is enabled and the reading is above zero.
                    If mytrans.WM_BlnWeighingMachineEnabled = True Then
                        If MdblWeighingmachineValue > 0 Then
                            TXTqTY.Text = MdblWeighingmachineValue
                        Else
                            TXTqTY.Text = 1
                        End If
                    Else
                        TXTqTY.Text = 1
                    End If
                    ' The label is first reset to a placeholder with Tag 0, so a row without a
                    ' quantity does not show the previous item's stock.
                    lblQoh.BackColor = Color.Black
                    lblQoh.ForeColor = Color.White
                    lblQoh.Text = "QOH :" & "##"
                    lblQoh.Tag = 0
                    If IsDBNull(sqlGetClass("Qty")) = False Then
                        ' Only product type 0 shows its formatted quantity and unit. Its Tag holds
                        ' the same formatted quantity. Other product types keep the placeholder
                        ' text and get a fixed Tag.
                        If Val(sqlGetClass("productTYpeID")) = 0 Then
                            lblQoh.Text = "QOH : " & Format(Val(sqlGetClass("Qty")), DCSApp.GBizQty) & " " & sqlGetClass("UnitNAme")
                            lblQoh.Tag = Format(Val(sqlGetClass("Qty")), DCSApp.GBizQty)
                        Else
                            lblQoh.Tag = 100000

                        End If
                    Else
                        lblQoh.Text = "QOH :" & "##"
                        lblQoh.Tag = lblQoh.Text
                    End If
                    ' With cost centres on, product type 0 ends up showing the value already in
                    ' the Tag. Other product types get a fixed value in both the text and the Tag.
                    If DCSApp.BlnCostCentre = True Then
                        If Val(sqlGetClass("productTYpeID")) = 0 Then
                            lblQoh.Text = getQtyCCIDwise(Val(Itemstockid), cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), 0)
                            lblQoh.Text = lblQoh.Tag
                        Else

                            lblQoh.Text = 1000000
                            lblQoh.Tag = 1000000

                        End If
                    End If
                    txtItemName.Text = sqlGetClass("ItemName")

                    ' The return value is set before calcItemAmount runs, so the amount is worked
                    ' out from the rate, quantity and discount just filled. Exit Function then
                    ' skips the final Return False.
                    FillItem1 = True
                    calcItemAmount()
                    Exit Function
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

#End Region
    ''' <summary>
    ''' Opens the batch picker over the item grid. It lists every active batch of an active item
    ''' that matches the batch code, or the item code when the batch code is empty.
    ''' </summary>
    Private Sub fillBatchSubWindow(ByVal BatchCode As String, Optional ItemCode As String = "")
        Try
            Dim sqlGetClass As New sqlControl
            Dim sql As String = ""
            Dim or0qty As String = ""

            ' When the setting that hides zero-stock rows is on, only rows with Qty above zero are
            ' listed.
            If mytrans.BlnHideZeroQtyFromVirtuaSearch = True Then

                or0qty = " and Qty>0 "
            End If
            If BatchCode <> "" Then
                sql = " SELECT ItemStockID,ItemCode,ItemName,BatchCode,Unit1,ExpiryDate,MRP,Qty FROM vwstockqty  where activestatus =1 and StockActiveStatus=1 and BatchCode='" & BatchCode.Replace("'", "''") & "'" & or0qty
            Else
                sql = " SELECT ItemStockID,ItemCode,ItemName,BatchCode,Unit1,ExpiryDate,MRP,Qty FROM vwstockqty   where activestatus =1 and StockActiveStatus=1 and ItemCode='" & ItemCode.Replace("'", "''") & "'" & or0qty
            End If
            sqlGetClass.Open(sql)
            ' The grid is bound to the query result. Column 1 (ItemCode) is hidden.
            DGVBatch.DataSource = (sqlGetClass.bsData)
            DGVBatch.Columns(1).Visible = False

            ' The panel is as wide as the item grid plus ctax and as tall as the item grid.
            batchDisplay.Width = dgvItem.Width + ctax
            batchDisplay.Height = dgvItem.Height

            Dim btn As New DataGridViewButtonColumn()
            btn.HeaderText = "Enter"
            btn.Width = 48
            btn.Name = "ButtonColumn"
            btn.UseColumnTextForButtonValue = True
            btn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            btn.FlatStyle = FlatStyle.Standard
            btn.CellTemplate.Style.BackColor = Color.Red
            btn.Text = "Enter"

            ' Tag "1" marks that the Enter button column is already in the grid, so repeated calls
            ' do not add it again. Index 8 places it after the eight selected columns.
            If DGVBatch.Tag <> "1" Then
                DGVBatch.Columns.Insert(8, btn)
            End If
            DGVBatch.Tag = "1"
            DGVBatch.AutoResizeColumns(Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells)
            DGVBatch.Focus()
            ' The row template's minimum height is set from cNetAmount.
            With DGVBatch.RowTemplate
                .MinimumHeight = cNetAmount
            End With
            DGVBatch.Columns(1).Visible = False
            ' The panel is placed at the top-left corner and brought to the front, and focus goes
            ' to the grid so the user can pick a row at once.
            batchDisplay.Left = 0
            batchDisplay.Top = 0
            batchDisplay.Visible = True
            batchDisplay.BringToFront()
            DGVBatch.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        Try
            ' When the batch-code toggle is on, the label names the active search field: BatchCode
            ' if the application uses batch codes, ItemCode if it does not. Errors in this block
            ' are ignored.
            If btnBatchCode.Checked = True Then
                If DCSApp.blnBatchCode = True Then
                    lblActiveSearh.Text = "BatchCode"
                Else
                    lblActiveSearh.Text = "ItemCode"
                End If


            End If

        Catch ex As Exception
        End Try
        Try
            ' Nothing in either Tag becomes 0, so code that reads the item or stock id from these
            ' Tags gets 0 when no item is loaded yet.
            If txtItemName.Tag Is Nothing Then txtItemName.Tag = 0
            If txtSearch.Tag Is Nothing Then txtSearch.Tag = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
