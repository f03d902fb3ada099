' Looks up a single active stock batch by joining vwstockQty to tblItemStock and loads it into the
' form's search box, control tags and the dgvItemMaster grid. The lookup key is picked in a fixed
' priority: item stock id, then item id, then batch code (only when no item code is given), and
' otherwise item code. A batch code or item code that matches several rows is passed to
' fillBatchSubWindow instead of being loaded. The grid is rebuilt in a fixed row order, and some
' rows are later hidden by index, so that order matters.
Imports InventoryBiz.DCS_Class
Imports InventoryBiz.DCS_Class.mytrans
Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a row was found and the grid was filled. It returns False when
    ''' several rows matched, when nothing matched, or when an exception was caught.
    ''' </summary>
    Private Function FillItem(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, Itemstockid As Integer, ByVal BatchCode As String) As Boolean
        Try
            Dim mBatchCode = BatchCode
            Dim mSrateinclusive As Double = 0
            Dim mMRP As Double = 0
            Dim cnt As Long = 1000
            Dim mFalg As Boolean = False
            mytrans.StrBarCodeWeighingMachineValue = ""
            If SearchStringItemCode & Itemstockid.ToString & ItemID.ToString & BatchCode.ToString = "" Then Exit Function
            ' A positive Itemstockid takes precedence, so ItemID, BatchCode and
            ' SearchStringItemCode are ignored whenever it is set.
            If Itemstockid > 0 Then
                rs.Open("Select v.*,i.ItemStockGroupId,i.BatchID from vwstockQty as v, tblItemStock as i where i.itemstockid=v.itemstockid and v.activestatus =1 and v.StockActiveStatus=1 and v.ItemstockID=" & Itemstockid & "")
            ElseIf ItemID > 0 Then
                rs.Open("Select v.*,i.ItemStockGroupId,i.BatchID from vwstockQty as v, tblItemStock as i where i.itemstockid=v.itemstockid and v.activestatus =1 and v.StockActiveStatus=1 and v.ItemID=" & ItemID & "")
            ElseIf SearchStringItemCode.Trim = "" Then
                If BatchCode.Trim <> "" Then
                    txtSearch.Text = mBatchCode.ToString
                    rs.Open("Select v.*,i.ItemStockGroupId,i.BatchID from vwstockQty as v, tblItemStock as i where i.itemstockid=v.itemstockid and v.activestatus =1 and v.StockActiveStatus=1 and v.BatchCode='" & mBatchCode.ToString.Replace("'", "''") & "'")
                    ' Several batches share this code, so the user must pick one in the
                    ' sub-window; the function returns False without touching the grid.
                    If rs.RecordCount > 1 And mFalg = False Then
                        fillBatchSubWindow(mBatchCode.ToString, "")
                        Exit Function
                    End If
                End If
            Else
                rs.Open("Select v.*,i.ItemStockGroupId,i.BatchID from vwstockQty  as v, tblItemStock as i where i.itemstockid=v.itemstockid and v.activestatus =1 and v.StockActiveStatus=1 and v.ItemCode='" & SearchStringItemCode.ToString.Replace("'", "''") & "'")
                ' An item code with several batches is handled the same way, through
                ' fillBatchSubWindow, with the item code as its second argument.
                If rs.RecordCount > 1 And mFalg = False Then
                    fillBatchSubWindow("", SearchStringItemCode.ToString)
                    Exit Function
                End If
            End If
            ' The grid is cleared before rows are added, so the index positions used further down
            ' count from this item's first row.
            dgvItemMaster.Rows.Clear()
            Dim scnt As New sqlControl
            If Not rs.eof Then
                txtSearch.Text = rs("Itemcode")
                ' The Tag properties hold the ids of the loaded batch (stock id, group id, batch
                ' id) next to the displayed text.
                txtSearch.Tag = rs("itemstockID")
                dgvItemMaster.Rows.Add({rs("ItemName"), rs("ItemName")})
                dgvItemMaster.Rows.Add({rs("Itemcode"), rs("Itemcode")})
                dgvItemMaster.Rows.Add({rs("BatchUnique"), rs("BatchUnique")})
                Me.lblbatchMode.Text = rs.fields("BatchMode")
                Me.lblOldBarcode.Tag = rs("BatchUnique")
                Me.txtOldBarcode.Text = rs("Batchcode")
                Me.txtOldBarcode.Tag = rs("ItemStockGroupId")
                Me.txtBatchCode.Tag = rs("BatchID")

                ' The expiry row shows the real date only when BlnExpiry is 1 and ExpiryDate
                ' parses as a date.
                If Val(rs("BlnExpiry")) = 1 And IsDate(rs("ExpiryDate")) Then
                    dgvItemMaster.Rows.Add({"Expiry" & FormatDateTime(rs("ExpiryDate"), DateFormat.ShortDate), FormatDateTime(rs("ExpiryDate"), DateFormat.ShortDate)})
                Else
                    dgvItemMaster.Rows.Add({"20-Jun-2025", "20-Jun-2025"})
                End If
                ' The view's MRP is the default; board-rate items replace it below with their
                ' latest board MRP.
                Dim mrp_1 As Double = rs("MRP")
                ' Sales-type voucher types add a selling-rate row and purchase-type ones add a
                ' Prate row. Any other type adds no rate row, and neither does a board-rate item
                ' with no scnt row, which shifts every later row up by one.
                Select Case MParentVchTypeID
                    Case 1, 3, 5, 14, 88
                        If rs("batchmode") <> "BoardRate Product Single Barcode" Then
                            dgvItemMaster.Rows.Add({"SRate" & FormatAmt(Val(rs("Srate1")), DCSApp.Gdecimal), Val(rs("Srate1"))})
                        ElseIf rs("batchmode") = "BoardRate Product Single Barcode" Then
                            Dim blnq As Boolean = True
                            ' Each rate column is the most recent VWBOARDRATE entry (by invdate,
                            ' descending) for this batch in CCId 1, and isnull turns a missing
                            ' entry into 0.
                            scnt.Open(" Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as UPAC , isnull((Select top 1 mrp from VWBOARDRATE as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc ),0) as MRP, isnull( (Select top 1 Srate1 from VWBOARDRATE as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc ),0) as SRATE1,  isnull((Select top 1 Srate2 from VWBOARDRATE as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc ),0) as SRATE2,   isnull((Select top 1 Srate3 from VWBOARDRATE as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE   and pit.CCId = 1 order by pit.invdate desc ),0) as SRATE3,  isnull((Select top 1 SRATE4 from VWBOARDRATE as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc ),0) as SRATE4,  isnull((Select top 1 SRATE5 from VWBOARDRATE as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  and pit.CCId = 1 order by pit.invdate desc),0) as SRATE5 from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId  where tblitemmaster.ActiveStatus = 1  and tblItemMaster.BatchMode like 'BoardRate Product%' AND tblItemStock.ItemStockID = " & rs("ItemStockID"))
                            If Not scnt.eof Then
                                mrp_1 = scnt("MRP")
                                dgvItemMaster.Rows.Add({"SRate" & FormatAmt(Val(scnt("Srate1")), DCSApp.Gdecimal), Val(scnt("Srate1"))})
                            End If
                        End If
                    Case 2, 4, 6, 15, 1005
                        dgvItemMaster.Rows.Add({"Prate" & FormatAmt(Val(rs("Prate")), DCSApp.Gdecimal), Val(rs("Prate"))})
                    Case Else
                End Select

                ' Each row holds display text in the first cell and the raw value in the second.
                dgvItemMaster.Rows.Add({"MRP" & FormatAmt(Val(mrp_1), DCSApp.Gdecimal), Val(mrp_1)})
                dgvItemMaster.Rows.Add({"Unit " & rs("Unit1"), rs("Unit1")})
                dgvItemMaster.Rows.Add({"TaxPer", 0})
                Select Case MParentVchTypeID
                    Case 1, 3, 5, 14, 88
                        dgvItemMaster.Rows.Add({"SRI:" & FormatAmt(Val(Val(rs("RateInclusive"))), DCSApp.Gdecimal), rs("RateInclusive")})
                    Case 2, 4, 6, 15, 1005
                        dgvItemMaster.Rows.Add({"PRI:" & FormatAmt(Val(Val(rs("RateInclusivePurchase"))), DCSApp.Gdecimal), rs("RateInclusivePurchase")})
                    Case Else
                        dgvItemMaster.Rows.Add({"PRI:" & FormatAmt(Val(Val(rs("RateInclusivePurchase"))), DCSApp.Gdecimal), rs("RateInclusivePurchase")})
                End Select
                dgvItemMaster.Rows.Add({"CRATE" & FormatAmt(Val(rs("CRate")), DCSApp.Gdecimal), rs("CRate")})
                dgvItemMaster.Rows.Add({"PRATE" & FormatAmt(Val(rs("PRate")), DCSApp.Gdecimal), rs("PRate")})
                dgvItemMaster.Rows.Add({"UnitID" & FormatAmt(Val(rs("UNITID")), DCSApp.Gdecimal), rs("UNITID")})
                dgvItemMaster.Rows.Add({"CessPer", 0})
                dgvItemMaster.Rows.Add({"CompCessPer", 0})
                ' With a rate row present, the rows are name 0, code 1, batch 2, expiry 3, rate 4,
                ' MRP 5, unit 6, TaxPer 7, SRI/PRI 8 and CRATE 9, so rows 9 to 11 are CRATE, PRATE
                ' and UnitID. Without a rate row, the same indexes land on PRATE, UnitID and
                ' CessPer.
                dgvItemMaster.Rows(11).Visible = False
                dgvItemMaster.Rows(10).Visible = False
                dgvItemMaster.Rows(9).Visible = False
                ' The item name box is filled last, after the grid; its Tag keeps the ItemID.
                txtItemName.Tag = rs("ItemID")
                txtItemName.Text = rs("ItemName")

                Return True

            End If
        Catch ex As Exception
            ' Any error is only shown in a message box, and execution then falls through to Return
            ' False.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return False
    End Function

End Class
