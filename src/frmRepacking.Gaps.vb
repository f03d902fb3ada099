' Handles the repacking window's item search list, the raw-material and scrap entry tabs, saving,
' cancelling, deleting and paging vouchers, and printing them. A stock row reaches an entry tab
' through FillItemSide, or through the batch picker when a code matches several rows. The rows
' FillItemSide puts in that tab's detail grid are read later by position. SaveVoucher writes one
' header and then the lines of the finished, raw and scrap grids in that order, inside one
' transaction, and posts stock only for vouchers that are neither held nor cancelled. The voucher
' id kept in txtVchNo.Tag ties saving, deleting, paging and printing together; zero or blank means
' an unsaved voucher.
Imports System.IO
Imports DCSCustomControls
Imports Microsoft.Reporting.WinForms
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

#Region "Item search buttons"
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            ' Opens the item master in new-item mode with no item id, owned by this form so it can
            ' hand results back.
            LoadForm("ITEMMASTER", False, 0, False, 0, 0, False, False, Me, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnItemEdit_Click(sender As Object, e As EventArgs) Handles btnItemEdit.Click
        Try
            ' Nothing happens unless the list has rows and one is selected, so SelectedRows(0)
            ' below always exists.
            If dgvSubMenu.Rows.Count < 1 OrElse dgvSubMenu.SelectedRows.Count < 1 Then Exit Sub
            ' Column 0 of the search list is the stock id; the item master opens on its item.
            Dim lngitemStockID As Long = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value & "")
            ' The item id comes from the stock view, not the list, so the edit opens the item even
            ' when the list does not show its id.
            Dim itemid As Long = Val(GetTableValue("vwstockqty", "ItemID", "where ItemStockID=" & lngitemStockID) & "")
            ' The shared item details are filled before LoadForm runs, with the unit cleared to 0
            ' and the status to blank, so no values from an earlier item are left in them.
            myItemDetails.ItemStockID = lngitemStockID
            myItemDetails.ItemID = itemid
            myItemDetails.UnitID = 0
            myItemDetails.Status = ""
            ' True opens the item master on itemid rather than as a blank new item.
            LoadForm("ITEMMASTER", True, itemid, False, 0, 0, False, False, Me, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Try
            If dgvSubMenu.Rows.Count < 1 OrElse dgvSubMenu.SelectedRows.Count < 1 Then Exit Sub
            ' Column 0 of the list holds the stock id; Val turns a blank or non-numeric cell into
            ' 0.
            Dim ID As Long = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value & "")
            ' The item id is read from tblItemStock, which maps each stock row to its item.
            Dim ItemId As Long = Val(GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & ID) & "")
            ' The analysis window gets no owner form and the context text "Repacking".
            LoadForm("ITEMANALYSIS", True, ItemId, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "Repacking", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnBatchCreate_Click(sender As Object, e As EventArgs) Handles btnBatchCreate.Click
        Try
            If dgvSubMenu.Rows.Count < 1 OrElse dgvSubMenu.SelectedRows.Count < 1 Then Exit Sub
            ' The item group and the item both come from the selected stock row, which is looked
            ' up twice in tblItemStock.
            Dim stockid As Long = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value & "")
            Dim GroupID As Long = Val(GetTableValue("tblItemStock", "ItemStockGRoupID", "where ItemStockID=" & stockid) & "")
            Dim ItemID As Long = Val(GetTableValue("tblItemStock", "ItemID", "where ItemStockID=" & stockid) & "")
            ' The batch window is given the group and item before it opens, so it starts on the
            ' selected item.
            frmItemBatch.Loadwindow(True, GroupID, ItemID)
            ' ShowDialog blocks until the batch window closes, so the refresh below sees any batch
            ' just created.
            frmItemBatch.ShowDialog()
            ' Rebuilds the search list so new batches appear in it.
            BindSubwindow()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dgvSubMenu_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubMenu.CellDoubleClick
        Try
            ' The double-clicked stock row is searched in the entry box of the open tab.
            If e.RowIndex < 0 Then Exit Sub
            Dim stockid As Long = Val(dgvSubMenu.Rows(e.RowIndex).Cells(0).Value & "")
            ' A row without a positive stock id is skipped, so FillItem never searches on nothing.
            If stockid <= 0 Then Exit Sub
            ' The search panel is hidden before filling so the entry boxes are in view.
            panelsearch.Visible = False
            ' Only the stock id is passed, which makes the lookup exact and keeps the batch picker
            ' from opening.
            FillItem("", 0, stockid, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Batch picker for a code shared by several stock rows; column 1 is the stock id.</summary>
    Private Sub fillBatchSubWindow(ByVal BatchCode As String, Optional ByVal ItemCode As String = "")
        Try
            Dim db As New sqlControl
            ' Only rows that are active as an item and as a stock row are offered; the trailing
            ' "and" is completed by one of the two filters below.
            Dim strsql As String = "Select ItemCode,ItemStockID,ItemName,BatchCode,BatchUnique,MRP,Prate,Qty,ExpiryDate from vwstockQty where activestatus=1 and StockActiveStatus=1 and "
            ' A batch code, if given, wins over the item code; both are passed as the parameter
            ' @Code, never pasted into the SQL.
            If BatchCode <> "" Then
                db.AddParam("@Code", BatchCode)
                strsql &= "BatchCode=@Code"
            Else
                db.AddParam("@Code", ItemCode)
                strsql &= "ItemCode=@Code"
            End If
            ' Sorting by batch code lists the batches of one item together.
            db.Open(strsql & " order by BatchCode")
            DGVBatch.DataSource = db.sqlDT
            ' Column 1 is the second selected field, ItemStockID; it stays in the data behind the
            ' grid but is not shown.
            DGVBatch.Columns(1).Visible = False
            DGVBatch.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            ' The picker is as wide as the form less 20, at least 150 high or half the form's
            ' height, and centred. For an 800 by 600 form it is 780 by 300 at left 10, top 150.
            batchDisplay.Width = Me.Width - 20
            batchDisplay.Height = Math.Max(150, Me.Height \ 2)
            batchDisplay.Left = (Me.Width - batchDisplay.Width) / 2
            batchDisplay.Top = (Me.Height - batchDisplay.Height) / 2
            batchDisplay.Visible = True
            ' BringToFront and Focus put the picker over the entry tabs and let the keyboard move
            ' through its rows straight away.
            batchDisplay.BringToFront()
            DGVBatch.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

#Region "Raw material and scrap entry"
    ''' <summary>Puts a grid line's stock row back into the entry boxes of its tab.</summary>
    Private Sub RefilDGVItem(ByVal ItemStockID As Long)
        ' Zero or negative ids are ignored, so a blank grid line never clears the entry boxes.
        If ItemStockID > 0 Then FillItemMain("", 0, ItemStockID, "")
    End Sub

    Private Sub RefilDGVItemRaw(ByVal ItemStockID As Long)
        ' Same rule as RefilDGVItem, for the raw-material tab.
        If ItemStockID > 0 Then FillItemRaw("", 0, ItemStockID, "")
    End Sub

    Private Sub RefilDGVItemScrap(ByVal ItemStockID As Long)
        ' Same rule as RefilDGVItem, for the scrap tab.
        If ItemStockID > 0 Then FillItemScrap("", 0, ItemStockID, "")
    End Sub

    Private Function FillItemRaw(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String) As Boolean
        ' On success the raw tab's line amount is recalculated from the rate, quantity and tax
        ' just loaded; a failed lookup or an open batch picker leaves it untouched.
        If FillItemSide(SearchStringItemCode, ItemID, Itemstockid, BatchCode, dgvItemMasterRaw, txtSearchRaw, txtItemNameRaw, txtRateRaw, txtQtyRaw, lblQOHRaw, txtTaxPerRaw) Then
            calcItemAmountRaw()
            Return True
        End If
        Return False
    End Function

    Private Function FillItemScrap(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String) As Boolean
        ' Same as FillItemRaw, using the scrap tab's controls and its own amount calculation.
        If FillItemSide(SearchStringItemCode, ItemID, Itemstockid, BatchCode, dgvItemMasterScrap, txtSearchScrap, txtItemNameScrap, txtRateScrap, txtQtyScrap, lblQOHScrap, txtTaxPerScrap) Then
            calcItemAmountScrap()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Loads one stock row into the entry boxes of the raw-material or scrap tab and its detail grid,
    ''' with the rows in the order FillItemMain uses for repacking (name, code, batch, expiry, Prate,
    ''' MRP, unit, tax %, PRI, CRATE, PRATE, UnitID, cess, comp. cess, agent commission, coolie), which
    ''' btnFillRaw_Click and btnFillScrap_Click read by position.
    ''' </summary>
    Private Function FillItemSide(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String,
                                  ByVal grid As DataGridView, ByVal txtSearchX As TextBox, ByVal txtItemNameX As Control, ByVal txtRateX As Control, ByVal txtQtyX As Control,
                                  ByVal lblQOHX As Control, ByVal txtTaxPerX As Control) As Boolean
        Try
            Dim db As New sqlControl
            Dim strWhere As String
            ' The lookup key is chosen in this order: stock id, then item id, then item code, then
            ' batch code. Only the first one that is set is used.
            If Itemstockid > 0 Then
                db.AddParam("@Key", Itemstockid) : strWhere = "ItemStockID=@Key"
            ElseIf ItemID > 0 Then
                db.AddParam("@Key", ItemID) : strWhere = "ItemID=@Key"
            ElseIf SearchStringItemCode.Trim <> "" Then
                db.AddParam("@Key", SearchStringItemCode.Trim) : strWhere = "ItemCode=@Key"
            ElseIf BatchCode.Trim <> "" Then
                db.AddParam("@Key", BatchCode.Trim) : strWhere = "BatchCode=@Key"
            Else
                ' With no key at all, nothing is read and the tab keeps what it had.
                Return False
            End If
            ' Only active items with active stock rows are found; the key is always passed as the
            ' @Key parameter.
            db.Open("Select * from vwstockQty where activestatus=1 and StockActiveStatus=1 and " & strWhere)
            ' Several matches found without a stock id open the batch picker instead. For example,
            ' an item code held by three batches lists those three and returns False. The grid is
            ' not cleared on this path.
            If db.RecordCount > 1 And Itemstockid <= 0 Then
                ' The picker searches by batch code only when no item code was typed; otherwise it
                ' searches by item code.
                fillBatchSubWindow(IIf(SearchStringItemCode.Trim = "", BatchCode.Trim, ""), SearchStringItemCode.Trim)
                Return False
            End If
            ' The detail grid is cleared before the empty check, so a key with no match leaves it
            ' empty.
            grid.Rows.Clear()
            If db.eof Then Return False
            ' Column 0 holds the caption shown to the user, built as label plus formatted value;
            ' column 1 holds the raw value that other code reads.
            grid.ColumnCount = 2
            Dim dblTax As Double = 0
            ' The tax box's Tag is reset so a slab string from an earlier item does not stay on
            ' it.
            txtTaxPerX.Tag = ""
            Dim strMode As String = cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)
            ' In exempt mode the rate comes from the VAT column, in GST mode from the IGST column,
            ' and any other mode leaves it at 0.
            If strMode = TaxMode.TaxExempt Then
                dblTax = Val(db("VAT") & "")
            ElseIf strMode = TaxMode.GSTTax Then
                dblTax = Val(db("IGSTTaxPer") & "")
                ' Slab-taxed items take their rate from the slab string at the item's purchase
                ' rate, and the slab string is kept on the tax box's Tag.
                If Val(db("blnSlabSystem") & "") > 0 Then
                    txtTaxPerX.Tag = db("slabtaxString") & ""
                    dblTax = Val(getSlabbasedTaxRate(db("slabtaxString") & "", Val(db("Prate") & "")))
                End If
            End If
            Dim blnGST As Boolean = (strMode = TaxMode.GSTTax)
            ' The rows are added in a fixed order (index 0 name through index 15 coolie), and the
            ' raw and scrap fill buttons read them by that position.
            grid.Rows.Add(db("ItemName"), db("ItemName"))
            grid.Rows.Add(db("ItemCode"), db("ItemCode"))
            grid.Rows.Add(db("BatchUnique"), db("BatchUnique"))
            ' A stock row with no valid expiry still gets a row here, with an empty value, so
            ' every row after it keeps its index.
            If IsDate(db("ExpiryDate") & "") Then
                grid.Rows.Add("Expiry" & FormatDateTime(db("ExpiryDate"), DateFormat.ShortDate), FormatDateTime(db("ExpiryDate"), DateFormat.ShortDate))
            Else
                grid.Rows.Add("Expiry", "")
            End If
            grid.Rows.Add("Prate" & FormatAmt(Val(db("Prate") & ""), DCSApp.Gdecimal), Val(db("Prate") & ""))
            grid.Rows.Add("MRP" & FormatAmt(Val(db("MRP") & ""), DCSApp.Gdecimal), Val(db("MRP") & ""))
            grid.Rows.Add("Unit " & db("Unit1"), db("Unit1"))
            grid.Rows.Add("Tax%" & FormatAmt(dblTax, DCSApp.Gdecimal), dblTax)
            grid.Rows.Add("PRI:" & FormatAmt(Val(db("RateInclusivePurchase") & ""), DCSApp.Gdecimal), Val(db("RateInclusivePurchase") & ""))
            grid.Rows.Add("CRATE" & FormatAmt(Val(db("CRate") & ""), DCSApp.Gdecimal), Val(db("CRate") & ""))
            grid.Rows.Add("PRATE" & FormatAmt(Val(db("PRate") & ""), DCSApp.Gdecimal), Val(db("PRate") & ""))
            grid.Rows.Add("UnitID" & FormatAmt(Val(db("UNITID") & ""), DCSApp.Gdecimal), Val(db("UNITID") & ""))
            ' Cess and compensation cess apply only under GST; in other modes both rows hold 0.
            grid.Rows.Add("CessPer" & FormatAmt(IIf(blnGST, Val(db("CessPer") & ""), 0), DCSApp.Gdecimal), IIf(blnGST, Val(db("CessPer") & ""), 0))
            grid.Rows.Add("ComCessQty" & FormatAmt(IIf(blnGST, Val(db("CompCessQty") & ""), 0), DCSApp.Gdecimal), IIf(blnGST, Val(db("CompCessQty") & ""), 0))
            ' Agent commission and coolie are read from the item master with two separate lookups
            ' keyed on the row's ItemID.
            Dim dblAgent As Double = Val(GetTableValue("tblItemMaster", "agentcommper", "where ItemID=" & Val(db("ItemID") & "")) & "")
            Dim dblCoolie As Double = Val(GetTableValue("tblItemMaster", "Coolie", "where ItemID=" & Val(db("ItemID") & "")) & "")
            grid.Rows.Add("AgentCom:" & FormatAmt(dblAgent, DCSApp.Gdecimal), dblAgent)
            grid.Rows.Add("Coolie:" & FormatAmt(dblCoolie, DCSApp.Gdecimal), dblCoolie)
            ' Rows 9 to 11 (CRATE, PRATE, UnitID) are hidden from view but stay in the grid for
            ' reading by position.
            grid.Rows(9).Visible = False
            grid.Rows(10).Visible = False
            grid.Rows(11).Visible = False

            ' Quantity on hand is counted for the selected cost centre when cost centres are in
            ' use, and for cost centre 1 when they are not.
            If DCSApp.BlnCostCentre Then
                lblQOHX.Text = Format(Val(getQtyCCIDwise(Val(db("ItemStockID") & ""), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)), DCSApp.GBizAmtClc)
            Else
                lblQOHX.Text = Format(Val(getQtyCCIDwise(Val(db("ItemStockID") & ""), 1, 0)), DCSApp.GBizAmtClc)
            End If
            ' The entry boxes carry hidden ids in their Tags: the search box holds the stock id,
            ' the name box the item id, and the rate box the MRP.
            txtSearchX.Text = db("ItemCode") & ""
            txtSearchX.Tag = Val(db("ItemStockID") & "")
            txtItemNameX.Text = db("ItemName") & ""
            txtItemNameX.Tag = Val(db("ItemID") & "")
            txtRateX.Text = Format(Val(db("Prate") & ""), DCSApp.GBizAmt)
            txtRateX.Tag = Val(db("MRP") & "")
            ' The tax box shows the same rate as the Tax% row above.
            txtTaxPerX.Text = dblTax
            ' An empty or zero quantity becomes 1, so a freshly loaded line has an amount; a
            ' quantity already typed is kept.
            If Val(txtQtyX.Text) = 0 Then txtQtyX.Text = 1
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return False
    End Function
#End Region

#Region "Save, cancel, delete, navigation"
    ''' <summary>
    ''' Writes the voucher: the header in StrMastertableName and every filled line of the finished,
    ''' raw-material (repacking only) and scrap grids in StrDetailTableName, each line posted to stock
    ''' through Sp_InsertItemStock. An edited voucher is rewritten under its own id. holdType is
    ''' "Hold" or "Cancel" for a held or cancelled voucher, whose stock is not posted.
    ''' </summary>
    Private Function SaveToDatabase(ByVal holdType As String) As Task(Of Boolean)
        ' SaveVoucher runs to the end before this returns, so awaiting the task adds no
        ' concurrency.
        Return Task.FromResult(SaveVoucher(holdType))
    End Function

    Private Function SaveVoucher(ByVal holdType As String) As Boolean
        Dim db As New sqlControl
        Try
            ' A repacking voucher (parent type 20) whose finished grid has rows but no filled line
            ' gets this message, which names the missing finished item.
            If mytrans.MParentVchTypeID = 20 And DGVItem.RowCount > 0 AndAlso CountLines(DGVItem) = 0 Then
                MsgBox("Please enter the finished item.", MsgBoxStyle.Exclamation)
                Return False
            End If
            ' A voucher of any type with no filled finished line is refused.
            If CountLines(DGVItem) = 0 Then
                MsgBox("No items to save.", MsgBoxStyle.Exclamation)
                Return False
            End If
            Dim lngInvID As Long
            ' An edit rewrites the existing voucher only when the form is in edit mode and has a
            ' saved id; otherwise a new id is taken.
            Dim blnEdit As Boolean = mytrans.BlnEditMode And Val(txtVchNo.Tag & "") > 0
            ' When the caller already runs a transaction (mblnNoStartTrans), no new one is begun
            ' here, and the commit and rollback below are skipped too.
            If Not mblnNoStartTrans Then db.BeginTrans = True
            If blnEdit Then
                lngInvID = Val(txtVchNo.Tag & "")
                db.AddParam("@InvID", lngInvID)
                ' The old header, its lines and this voucher type's item history rows are deleted
                ' first, and are then inserted again under the same InvID.
                db.Execute("Delete from " & StrMastertableName & " where InvId=@InvID")
                db.AddParam("@InvID", lngInvID)
                db.Execute("Delete from " & StrDetailTableName & " where InvID=@InvID")
                db.AddParam("@InvID", lngInvID)
                db.AddParam("@VchTypeID", mytrans.MVchTypeID)
                db.Execute("Delete from tblitemhistory where RefID=@InvID and vchtypeID=@VchTypeID")
            Else
                ' A new voucher gets the next id from the header table.
                lngInvID = GetMaxID(StrMastertableName, "InvID", "", "")
                ' The voucher number is filled automatically when numbering mode is 0 or 1, or
                ' when no positive number was typed.
                If mytrans.Numberingmode <= 1 Or Val(txtVchNo.Text) <= 0 Then fillVchNo()
            End If
            ' The id is written back to the Tag before the lines are saved, so later steps and a
            ' repeat save see this voucher as saved.
            txtVchNo.Tag = lngInvID
            ' A "Hold" save sets blnHold to 1. A "Cancel" save, or a voucher already marked
            ' cancelled, sets Cancelled to 1.
            Dim lngHold As Integer = IIf(holdType = "Hold", 1, 0)
            Dim lngCancel As Integer = IIf(holdType = "Cancel" Or mblnCancelled, 1, 0)

            db.AddParam("@InvID", lngInvID)
            db.AddParam("@AutoNum", Val(txtVchNo.Text))
            db.AddParam("@Prefix", txtvchnoPrefix.Text)
            db.AddParam("@InvNo", txtvchnoPrefix.Text & txtVchNo.Text)
            db.AddParam("@InvDate", dtpVchDate.Value.Date)
            db.AddParam("@BillTime", dtpVchTime.Value)
            db.AddParam("@VchTypeID", mytrans.MVchTypeID)
            db.AddParam("@CCID", cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
            db.AddParam("@TaxModeID", cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex))
            db.AddParam("@SalesManID", cmbStaff.ItemData(cmbStaff.SelectedIndex))
            db.AddParam("@RefNo", txtRefNo.Text)
            db.AddParam("@Narration", txtNarration.Text)
            db.AddParam("@Hold", lngHold)
            db.AddParam("@Cancelled", lngCancel)
            db.AddParam("@UserID", Val(DCSApp.strUserID & ""))
            db.AddParam("@SystemName", DCSApp.StrComputerName & "")
            db.AddParam("@GrossAmt", Val(dgv.GetValue(LinkIDs.GrossAmt) & ""))
            db.AddParam("@TaxAmt", Val(dgv.GetValue(LinkIDs.TaxAmount) & ""))
            db.AddParam("@Taxable", Val(dgv.GetValue(LinkIDs.TaxableAmount) & ""))
            db.AddParam("@NonTaxable", Val(dgv.GetValue(LinkIDs.NonTaxableAmount) & ""))
            db.AddParam("@GST", Val(dgv.GetValue(LinkIDs.GST) & ""))
            db.AddParam("@NetAmount", Val(dgv.GetValue(LinkIDs.NetAmount) & ""))
            db.AddParam("@BillAmt", Val(lblBalance.Text))
            Dim strCols As String = "InvId,AutoNum,Prefix,InvNo,InvDate,BillTime,VchTypeID,CCID,TaxModeID,SalesManID,RefNo,UserNarration,EffectiveDate,blnHold,Cancelled,UserID,SystemName,MOP,PriceListID,GrossAmt,TaxAmt,Taxable,NonTaxable,NetAmount,BillAmt"
            ' EffectiveDate reuses the voucher date; MOP is saved as an empty string and
            ' PriceListID as 0.
            Dim strVals As String = "@InvID,@AutoNum,@Prefix,@InvNo,@InvDate,@BillTime,@VchTypeID,@CCID,@TaxModeID,@SalesManID,@RefNo,@Narration,@InvDate,@Hold,@Cancelled,@UserID,@SystemName,'',0,@GrossAmt,@TaxAmt,@Taxable,@NonTaxable,@NetAmount,@BillAmt"
            ' Repacking vouchers also store raw-material and scrap totals and write the tax total
            ' to GSTTotal; other types write it to IGSTTotal.
            If mytrans.MParentVchTypeID = 20 Then
                db.AddParam("@GrossAmtRaw", Val(dgv.GetValue(LinkIDs.GrossAmtRaw) & ""))
                db.AddParam("@TaxableRaw", Val(dgv.GetValue(LinkIDs.TaxableAmountRaw) & ""))
                db.AddParam("@NonTaxableRaw", Val(dgv.GetValue(LinkIDs.NonTaxableAmountRaw) & ""))
                db.AddParam("@GSTRaw", Val(dgv.GetValue(LinkIDs.GSTRaw) & ""))
                db.AddParam("@NetAmountRaw", Val(dgv.GetValue(LinkIDs.NetAmountRaw) & ""))
                db.AddParam("@GrossAmtScrap", Val(dgv.GetValue(LinkIDs.GrossAmtScrap) & ""))
                db.AddParam("@TaxableScrap", Val(dgv.GetValue(LinkIDs.TaxableAmountScrap) & ""))
                db.AddParam("@NonTaxableScrap", Val(dgv.GetValue(LinkIDs.NonTaxableAmountScrap) & ""))
                db.AddParam("@GSTScrap", Val(dgv.GetValue(LinkIDs.GSTScrap) & ""))
                db.AddParam("@NetAmountScrap", Val(dgv.GetValue(LinkIDs.NetAmountScrap) & ""))
                strCols &= ",GSTTotal,GrossAmtraw,Taxableraw,NonTaxableraw,GSTTotalraw,NetAmountraw,GrossAmtScrap,TaxableScrap,NonTaxableScrap,GSTTotalScrap,NetAmountScrap"
                strVals &= ",@GST,@GrossAmtRaw,@TaxableRaw,@NonTaxableRaw,@GSTRaw,@NetAmountRaw,@GrossAmtScrap,@TaxableScrap,@NonTaxableScrap,@GSTScrap,@NetAmountScrap"
            Else
                strCols &= ",IGSTTotal"
                strVals &= ",@GST"
            End If
            db.Execute("Insert into " & StrMastertableName & " (" & strCols & ") Values (" & strVals & ")")
            ' An insert that reports no affected rows is treated as a failure; the exception
            ' reaches the Catch, which rolls the transaction back.
            If db.RecordCount <= 0 Then Throw New Exception("Unable to save the voucher. " & db.Exception)

            Dim intSlNo As Integer = 0
            ' Stock is posted only for a voucher that is neither held nor cancelled.
            Dim blnPost As Boolean = (lngHold = 0 And lngCancel = 0)
            ' intSlNo is passed by reference, so serial numbers run on across grids. Two finished
            ' lines get 1 and 2, and three raw lines then get 3, 4 and 5.
            SaveGridLines(db, lngInvID, DGVItem, 0, intSlNo, blnPost)
            If mytrans.MParentVchTypeID = 20 Then
                SaveGridLines(db, lngInvID, dgvItemRaw, 1, intSlNo, blnPost)
                ' The scrap grid is saved only when the voucher type shows scrap; raw lines are
                ' always saved for repacking.
                If mytrans.blnshowscrap Then SaveGridLines(db, lngInvID, dgvItemScrap, 2, intSlNo, blnPost)
            End If
            If Not mblnNoStartTrans Then db.CommitTrans = True
            ' The user log records whether this was an update or a new entry.
            writeuserlog(IIf(blnEdit, UserActivity.UpdateEntry, UserActivity.new_Entry), IIf(blnEdit, "Update", "New"), "", txtvchnoPrefix.Text & txtVchNo.Text, mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, lngInvID, mytrans.MVchType)
            NotifyIcon(mytrans.MVchType, "Voucher " & txtvchnoPrefix.Text & txtVchNo.Text & " saved", 3000)
            Return True
        Catch ex As Exception
            ' Any failure in a header or line insert undoes the whole voucher, including the
            ' deletes done for an edit.
            If Not mblnNoStartTrans Then db.RollbackTrans = True
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function

    ''' <summary>Filled lines of a grid: those whose code cell carries a stock id.</summary>
    Private Function CountLines(ByVal grid As DataGridView) As Integer
        Dim n As Integer = 0
        For i As Integer = 0 To grid.RowCount - 1
            ' A line counts only when column 1's Tag holds a positive stock id; a line typed in
            ' but not loaded from stock is not counted.
            If Val(grid.Item(1, i).Tag & "") > 0 Then n += 1
        Next
        Return n
    End Function

    ''' <summary>
    ''' Inserts the filled lines of one grid. intItemType 0 is the finished (or only) grid, 1 raw
    ''' material and 2 scrap; the raw and scrap grids share one column layout.
    ''' </summary>
    Private Sub SaveGridLines(ByVal db As sqlControl, ByVal lngInvID As Long, ByVal grid As DataGridView, ByVal intItemType As Integer, ByRef intSlNo As Integer, ByVal blnPost As Boolean)
        For i As Integer = 0 To grid.RowCount - 1
            Dim lngStockID As Long = Val(grid.Item(1, i).Tag & "")
            ' Unfilled lines are skipped and use no serial number.
            If lngStockID <= 0 Then Continue For
            intSlNo += 1
            Dim strBatchUnique As String = grid.Item(3, i).Value & ""
            Dim strExpiry As String = grid.Item(4, i).Value & ""
            db.AddParam("@InvID", lngInvID)
            db.AddParam("@SlNo", intSlNo)
            db.AddParam("@ItemStockID", lngStockID)
            db.AddParam("@BatchUnique", strBatchUnique)
            db.AddParam("@BatchCode", GetbatchCodefrombatchMRP(strBatchUnique))
            ' A blank or invalid expiry is saved as a fixed far-future date.
            db.AddParam("@Expiry", IIf(IsDate(strExpiry), CDate(IIf(IsDate(strExpiry), strExpiry, Date.Today)), New Date(2050, 1, 1)))
            db.AddParam("@UnitId", Val(grid.Item(5, i).Tag & ""))
            db.AddParam("@Unit", grid.Item(5, i).Value & "")
            db.AddParam("@SerialNos", grid.Item(6, i).Value & "")
            ' The shared part of the column list: BaseCRate is written to both BaseCRate and
            ' CRate, and blndelete is always 1.
            Dim strCols As String = "InvID,SlNo,ItemStockID,BatchUnique,BatchCode,Expiry,UnitId,Unit,SerialNos,ItemId,Qty,Rate,MRP,ITaxableAmount,INonTaxableAmount,TaxPer,TaxAmount,INetAmount,RateInclusive,Prate,BaseCRate,BaseCRateTaxInclusive,CRate,IcessPercent,IcessAmt,IQtyCompCessPer,blndelete"
            Dim strVals As String = "@InvID,@SlNo,@ItemStockID,@BatchUnique,@BatchCode,@Expiry,@UnitId,@Unit,@SerialNos,@ItemId,@Qty,@Rate,@MRP,@Taxable,@NonTaxable,@TaxPer,@TaxAmount,@NetAmount,@RateInclusive,@Prate,@BaseCRate,@BaseCRateIncl,@BaseCRate,@CessPer,@CessAmt,@CompCessPer,1"
            If intItemType = 0 Then
                db.AddParam("@ItemId", Val(grid.Item(cItemID, i).Value & ""))
                db.AddParam("@Qty", Val(grid.Item(cQty, i).Value & ""))
                db.AddParam("@Rate", Val(grid.Item(cRate, i).Value & ""))
                db.AddParam("@MRP", Val(grid.Item(cMRP, i).Value & ""))
                db.AddParam("@Taxable", Val(grid.Item(ctaxable, i).Value & ""))
                db.AddParam("@NonTaxable", Val(grid.Item(cNonTaxable, i).Value & ""))
                db.AddParam("@TaxPer", Val(grid.Item(ctaxPer, i).Value & ""))
                db.AddParam("@TaxAmount", Val(grid.Item(ctax, i).Value & ""))
                db.AddParam("@NetAmount", Val(grid.Item(cNetAmount, i).Value & ""))
                db.AddParam("@RateInclusive", Val(grid.Item(cRateinclusive, i).Value & ""))
                db.AddParam("@Prate", Val(grid.Item(cPrate, i).Value & ""))
                db.AddParam("@BaseCRate", Val(grid.Item(cCrate, i).Value & ""))
                db.AddParam("@BaseCRateIncl", Val(grid.Item(cCratewithtax, i).Value & ""))
                db.AddParam("@CessPer", Val(grid.Item(cCCessPer, i).Value & ""))
                ' The cess percentage is the value of the cess cell and the cess amount is kept in
                ' that cell's Tag.
                db.AddParam("@CessAmt", Val(grid.Item(cCCessPer, i).Tag & ""))
                db.AddParam("@CompCessPer", Val(grid.Item(cCCompCessQty, i).Value & ""))
                db.AddParam("@DiscMode", Val(grid.Item(cSRate1Per, i).Tag & ""))
                db.AddParam("@S1P", Val(grid.Item(cSRate1Per, i).Value & ""))
                db.AddParam("@S2P", Val(grid.Item(cSRate2Per, i).Value & ""))
                db.AddParam("@S3P", Val(grid.Item(cSRate3Per, i).Value & ""))
                db.AddParam("@S4P", Val(grid.Item(cSRate4Per, i).Value & ""))
                db.AddParam("@S5P", Val(grid.Item(cSRate5Per, i).Value & ""))
                db.AddParam("@S1", Val(grid.Item(cSRate1, i).Value & ""))
                db.AddParam("@S2", Val(grid.Item(cSRate2, i).Value & ""))
                db.AddParam("@S3", Val(grid.Item(cSRate3, i).Value & ""))
                db.AddParam("@S4", Val(grid.Item(cSRate4, i).Value & ""))
                db.AddParam("@S5", Val(grid.Item(cSRate5, i).Value & ""))
                ' The GST cell keeps the amount as its value and the rate in its Tag.
                db.AddParam("@GSTAmt", Val(grid.Item(cGSTTaxPer, i).Value & ""))
                db.AddParam("@GSTPer", Val(grid.Item(cGSTTaxPer, i).Tag & ""))
                strCols &= ",DiscMode,Srate1per,Srate2per,Srate3per,Srate4per,Srate5per,SRate1,SRate2,SRate3,SRate4,SRate5"
                strVals &= ",@DiscMode,@S1P,@S2P,@S3P,@S4P,@S5P,@S1,@S2,@S3,@S4,@S5"
                ' Repacking finished lines also carry the group item and item type 0; other
                ' voucher types store IGST columns plus entered and stock quantity.
                If mytrans.MParentVchTypeID = 20 Then
                    db.AddParam("@GroupItemID", Val(grid.Item(cGroupItemID, i).Value & ""))
                    strCols &= ",GSTTaxPer,GSTTaxAmt,GroupItemID,intItemType"
                    strVals &= ",@GSTPer,@GSTAmt,@GroupItemID,0"
                Else
                    db.AddParam("@EnteredQty", Val(grid.Item(cEnteredQty, i).Value & ""))
                    db.AddParam("@StockQty", Val(grid.Item(cStockQty, i).Value & ""))
                    strCols &= ",IGSTTaxPer,IGSTTaxAmt,EnteredQty,StockQty"
                    strVals &= ",@GSTPer,@GSTAmt,@EnteredQty,@StockQty"
                End If
            Else
                ' Raw and scrap lines read the same raw-material column set; only the item type
                ' saved with them differs.
                db.AddParam("@ItemId", Val(grid.Item(cRawItemID, i).Value & ""))
                db.AddParam("@Qty", Val(grid.Item(cRawQty, i).Value & ""))
                db.AddParam("@Rate", Val(grid.Item(cRawRate, i).Value & ""))
                db.AddParam("@MRP", Val(grid.Item(cRawMRP, i).Value & ""))
                db.AddParam("@Taxable", Val(grid.Item(cRawtaxable, i).Value & ""))
                db.AddParam("@NonTaxable", Val(grid.Item(cRawNonTaxable, i).Value & ""))
                db.AddParam("@TaxPer", Val(grid.Item(cRawtaxPer, i).Value & ""))
                db.AddParam("@TaxAmount", Val(grid.Item(cRawtax, i).Value & ""))
                db.AddParam("@NetAmount", Val(grid.Item(cRawNetAmount, i).Value & ""))
                db.AddParam("@RateInclusive", Val(grid.Item(cRawRateinclusive, i).Value & ""))
                db.AddParam("@Prate", Val(grid.Item(cRawPrate, i).Value & ""))
                db.AddParam("@BaseCRate", Val(grid.Item(cRawCrate, i).Value & ""))
                db.AddParam("@BaseCRateIncl", Val(grid.Item(cRawCrateWithTax, i).Value & ""))
                db.AddParam("@CessPer", Val(grid.Item(cRawCCessPer, i).Value & ""))
                db.AddParam("@CessAmt", Val(grid.Item(cRawCCessPer, i).Tag & ""))
                db.AddParam("@CompCessPer", Val(grid.Item(cRawCCompCessQty, i).Value & ""))
                db.AddParam("@GSTAmt", Val(grid.Item(cRawGSTTaxPer, i).Value & ""))
                db.AddParam("@GSTPer", Val(grid.Item(cRawGSTTaxPer, i).Tag & ""))
                db.AddParam("@ItemType", intItemType)
                strCols &= ",GSTTaxPer,GSTTaxAmt,intItemType"
                strVals &= ",@GSTPer,@GSTAmt,@ItemType"
                ' Raw lines also record the finished stock row they go into. Its stock id, item id
                ' and group item id sit in three adjacent columns starting at
                ' cRawFinishedItemStockID.
                If intItemType = 1 Then
                    db.AddParam("@FinishedStockID", Val(grid.Item(cRawFinishedItemStockID, i).Value & ""))
                    db.AddParam("@FinishedItemID", Val(grid.Item(cRawFinishedItemStockID + 1, i).Value & ""))
                    db.AddParam("@GroupItemID", Val(grid.Item(cRawFinishedItemStockID + 2, i).Value & ""))
                    strCols &= ",FinishedItemStockID,FinishedItemID,GroupItemID"
                    strVals &= ",@FinishedStockID,@FinishedItemID,@GroupItemID"
                End If
            End If
            db.Execute("Insert into " & StrDetailTableName & " (" & strCols & ") Values (" & strVals & ")")
            ' A line that fails to insert raises an error naming the item in column 2, which rolls
            ' back the whole voucher.
            If db.RecordCount <= 0 Then Throw New Exception("Unable to save " & grid.Item(2, i).Value & ". " & db.Exception)
            If blnPost Then
                Dim lngItemID As Long = IIf(intItemType = 0, Val(grid.Item(cItemID, i).Value & ""), Val(grid.Item(cRawItemID, i).Value & ""))
                ' Each posted line passes its item id, serial number, voucher id and parent
                ' voucher type to the stock procedure. Serial numbers follow the same order as the
                ' inserts, so the procedure can match each call to its line.
                db.Execute("exec Sp_InsertItemStock " & lngItemID & "," & intSlNo & ", " & lngInvID & "," & Val(mytrans.MParentVchTypeID))
            End If
        Next
    End Sub

    Private Async Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Only an opened, saved voucher can be cancelled.
            If Not mytrans.BlnEditMode Then
                NotifyIcon("Voucher Cancel", "Please open a voucher to Cancel", 5000)
                Exit Sub
            End If
            If Not btnCancel.Enabled Then Exit Sub
            ' Cancelling needs the cancel permission for this voucher type.
            If CheckUserPermission(UserActivity.CancelEntry, MVchTypeID & "Key", False, "") = False Then Exit Sub
            If MsgBox("Are you sure you want to cancel this Voucher", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' The voucher is rewritten as cancelled, which leaves its stock unposted.
            If Await SaveToDatabase("Cancel") Then
                NotifyIcon("Voucher Cancel", "Voucher cancelled", 5000)
                ' After cancelling, the form reloads as a blank new voucher.
                LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' Deleting needs edit mode and a saved voucher id.
            If Not mytrans.BlnEditMode Or Val(txtVchNo.Tag & "") <= 0 Then
                NotifyIcon("Voucher Delete", "Please open a voucher to delete", 5000)
                Exit Sub
            End If
            If CheckUserPermission(UserActivity.Delete_Entry, MVchTypeID & "Key", False, "") = False Then Exit Sub
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            If MsgBox("Are you sure you want to delete this voucher", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
            If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) Then
                writeuserlog(UserActivity.Delete_Entry, "DELETED", "", txtVchNo.Text & " Deleted manually", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, Val(txtVchNo.Tag), mytrans.MVchType)
                ' After a delete the form reloads as a blank new voucher and then shows a
                ' confirmation.
                LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
                NotifyIcon("Voucher Delete", "Transaction Deleted ", 5000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Opens the next (BLNUP) or previous voucher of this type by voucher number.</summary>
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try
            ' Only a new voucher with a non-zero balance asks before moving away; an opened
            ' voucher is left without asking.
            If mytrans.BlnEditMode = False And Val(lblBalance.Text) <> 0 Then
                If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
            End If
            Dim invid As Long = Val(txtVchNo.Tag & "")
            ' Paging is by the voucher number (AutoNum) of the current id within the same voucher
            ' type, not by InvID. With numbers 5, 7 and 9 and the current at 7, up opens 9 and
            ' down opens 5.
            Dim AutoNum As Double = Val(GetTableValue(StrMastertableName, "AutoNum", "where InvID=" & invid) & "")
            Dim q As New sqlControl
            q.AddParam("@VchTypeID", mytrans.MVchTypeID)
            q.AddParam("@AutoNum", AutoNum)
            If BLNUP Then
                If invid = 0 Then
                    ' From an unsaved voucher (id 0) the "and 1=0" filter returns no row, so
                    ' paging up goes to the not-found branch and loads a new voucher.
                    q.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=@VchTypeID and 1=0")
                Else
                    q.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=@VchTypeID and AutoNum>@AutoNum order by AutoNum asc")
                End If
            Else
                If invid = 0 Then
                    ' From an unsaved voucher, paging down opens the highest-numbered voucher.
                    q.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=@VchTypeID order by AutoNum desc")
                Else
                    q.Open("Select top 1 InvID from " & StrMastertableName & " where VchTypeID=@VchTypeID and AutoNum<@AutoNum order by AutoNum desc")
                End If
            End If
            If Not q.eof Then
                LoadWindow(MVchType, True, Val(q("InvID") & ""), "", False, MVchTypeID, MParentVchTypeID, -1, False)
            Else
                ' Past the highest voucher, paging up loads a new one. Past the lowest, paging
                ' down only shows a message and stays.
                NotifyIcon(mytrans.MVchType, IIf(BLNUP, "No higher vouchers found. Loading new voucher", "No lower vouchers found"), 5000)
                If BLNUP Then LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Paging the other way from btnPrevious_Click.
        UPDOWNINVOICES(True)
    End Sub
#End Region

#Region "Print"
    ''' <summary>
    ''' Prints the open voucher with the report of the chosen print scheme, asking per copy when the
    ''' voucher type wants confirmation.
    ''' </summary>
    Private Async Function ShowWindowsPrint(ByVal BlnTestPrint As Boolean) As Task
        Try
            Dim blnNewTemplate As Boolean = False
            Dim strTemplate As String = "C:\DCSData\Report1.rdlc"
            Dim ReportName As String = cmbPrintScheme1.Text
            Dim q As New sqlControl
            q.AddParam("@VchTypeID", mytrans.MVchTypeID)
            q.AddParam("@Name", ReportName)
            ' The report layout is stored as XML under the voucher type and print scheme name.
            q.Open("Select ReportData from tblreportxml where vchtypeid=@VchTypeID and reportname=@Name")
            Dim strXml As String = ""
            If Not q.eof Then strXml = q("ReportData") & ""
            ' A scheme without saved XML is marked for the designer, so a layout can be built for
            ' it.
            If strXml = "" Then
                blnNewTemplate = True
            Else
                ' Saved XML is written to the template file for the viewer to load, replacing what
                ' was there.
                File.WriteAllText(strTemplate, strXml)
            End If
            ' As in the purchase window: printing follows the voucher type's print settings; a test
            ' print always prints.
            If Not (mytrans.BLNPRINTCONFIRMATION Or mytrans.BLNPRINTIMMEDIATELY Or BlnTestPrint Or mytrans.BLNSHOWPREVIEW) Then Exit Function
            ' At least one copy is printed, even when the copy count is 0.
            Dim intCopies As Integer = Math.Max(1, mytrans.IntPrintCopies)
            For i As Integer = 1 To intCopies
                ' When more than one copy is set and confirmation is on, each copy is asked about
                ' separately and a No skips only that copy.
                If intCopies > 1 And mytrans.BLNPRINTCONFIRMATION Then
                    If MsgBox("Do you want to print Copy [" & i & "]", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Continue For
                End If
                ' The loop index goes in as the copy number, which PrintBill turns into a copy
                ' label.
                Await PrintBill(blnNewTemplate, strTemplate, ReportName, BlnTestPrint, "Printer", "", i)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Report of the open voucher: the finished, raw and scrap lines with the voucher header as
    ''' parameters. It opens the report designer for a scheme without a template, otherwise the
    ''' viewer, which prints or exports to strOutputFile.
    ''' </summary>
    Private Async Function PrintBill(ByVal blnOpenDesigner As Boolean, ByVal FileName As String, ByVal ReportName As String, ByVal blnTestPrint As Boolean, Optional ByVal strExportType As String = "Printer", Optional ByVal strOutputFile As String = "", Optional ByVal PrintCopy As Integer = 1) As Task
        Try
            ' Only a saved voucher can be printed, because the lines are read back from the
            ' database by its id.
            If Val(txtVchNo.Tag & "") <= 0 Then
                MsgBox("Please open a saved voucher to print", MsgBoxStyle.Critical)
                Exit Function
            End If
            ' The lines are joined to the item master for code and name and sorted by serial
            ' number, which keeps the save order: finished, then raw, then scrap.
            Dim strSQL As String = "SELECT s.SlNo, s.intItemType, i.ItemCode, i.ItemName, s.BatchUnique, s.Expiry, s.Unit, s.Qty, s.Rate, s.MRP, s.TaxPer, s.TaxAmount, s.ITaxableAmount, s.INetAmount, s.InvID FROM " & StrDetailTableName & " AS s INNER JOIN tblItemMaster AS i ON s.ItemId = i.ItemID WHERE s.InvID = " & Val(txtVchNo.Tag) & " ORDER BY s.SlNo"
            ' Other voucher types have no intItemType column, so a constant 0 takes its place and
            ' the report still gets the same columns.
            If mytrans.MParentVchTypeID <> 20 Then strSQL = strSQL.Replace("s.intItemType, ", "0 as intItemType, ")
            Dim prm As New List(Of ReportParameter)
            prm.Add(New ReportParameter("CompanyName", DCSApp.CompanyName & ""))
            prm.Add(New ReportParameter("CompanyAddress", DCSApp.Address & ""))
            prm.Add(New ReportParameter("ReportName", mytrans.MVchType & ""))
            prm.Add(New ReportParameter("InvNo", txtvchnoPrefix.Text & txtVchNo.Text))
            prm.Add(New ReportParameter("InvDate", dtpVchDate.Text))
            prm.Add(New ReportParameter("Costcentre", cmbCostCentre.Text))
            prm.Add(New ReportParameter("Taxmode", cmbTaxMode.Text))
            prm.Add(New ReportParameter("SalesMan", cmbStaff.Text))
            prm.Add(New ReportParameter("RefNo", txtRefNo.Text))
            prm.Add(New ReportParameter("UserNarration", txtNarration.Text))
            ' The totals are read from the totals panel on screen, not from the saved header.
            prm.Add(New ReportParameter("GrossAmt", FormatAmt(Val(dgv.GetValue(LinkIDs.GrossAmt) & ""), DCSApp.GBizAmt)))
            prm.Add(New ReportParameter("NetAmount", FormatAmt(Val(dgv.GetValue(LinkIDs.NetAmount) & ""), DCSApp.GBizAmt)))
            prm.Add(New ReportParameter("NetAmountRaw", FormatAmt(Val(dgv.GetValue(LinkIDs.NetAmountRaw) & ""), DCSApp.GBizAmt)))
            prm.Add(New ReportParameter("NetAmountScrap", FormatAmt(Val(dgv.GetValue(LinkIDs.NetAmountScrap) & ""), DCSApp.GBizAmt)))
            prm.Add(New ReportParameter("BillAmt", lblBalance.Text))
            prm.Add(New ReportParameter("UserName", DCSApp.UserName & ""))
            ' The copy number is held between 1 and 3 before labelling: 1 is Original, 2
            ' Duplicate, and 3 or more Triplicate; 0 becomes Original.
            prm.Add(New ReportParameter("PrintCopy", Choose(Math.Min(Math.Max(PrintCopy, 1), 3), "Original", "Duplicate", "Triplicate").ToString))
            If blnOpenDesigner Then
                Dim rd As New frmReportDesigner
                rd.Show()
                ' The designer gets the query, the parameters and the finished grid's row count.
                Await rd.LoadWindow(strSQL, "Repacking", mytrans.MVchTypeID, ReportName, True, prm, "", DGVItem.Rows.Count)
                rd.Focus()
            Else
                Dim q As New sqlControl
                q.Open(strSQL)
                Dim rv As New frmReportViewer
                ' The viewer renders locally from the query's rows and opens as a full-size docked
                ' child of the main window.
                rv.rpt.ProcessingMode = ProcessingMode.Local
                rv.MdiParent = frmMDIParent
                DockChildForm(rv, "full")
                rv.Show()
                Dim rpt As LocalReport = rv.LoadReport(FileName, ReportName, q, "Repacking", mytrans.MVchTypeID, prm, mytrans.BLNPRINTCONFIRMATION, mytrans.BLNPRINTIMMEDIATELY, mytrans.BLNSHOWPREVIEW, blnTestPrint, DGVItem.Rows.Count)
                rv.Focus()
                If strExportType = "Printer" Then
                    ' With the Printer target it prints only when the voucher type prints
                    ' immediately; otherwise the report just stays open in the viewer.
                    If mytrans.BLNPRINTIMMEDIATELY Then rv.PrintReport()
                ElseIf strOutputFile <> "" Then
                    ' Any other export type is written to the output file, but only when a file
                    ' name is given.
                    rv.ExportToFile(strOutputFile, strExportType)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
#End Region

#Region "Other handlers"
    Private Sub frmRepacking_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' The search panel sits 90 below the height of the main table's first row, spans the
            ' form less 30, and is at least 100 high. With a 60-high first row and an 800 by 600
            ' form it is placed at top 150, 770 wide and 429 high.
            panelsearch.Top = Val(tlpmaintable.RowStyles(0).Height) + 90
            panelsearch.Width = Me.Width - 30
            panelsearch.Height = Math.Max(100, (Me.Height * 0.7) - Val(tlpmaintable.RowStyles(0).Height) + 69)
            panelsearch.Left = 10
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TableLayoutPanelDCS1_MouseClick(sender As Object, e As MouseEventArgs) Handles TableLayoutPanelDCS1.MouseClick
        ' A click on this panel closes the held-vouchers panel.
        panelHold.Visible = False
    End Sub

    Private Sub btngrid_Click(sender As Object, e As EventArgs) Handles btngrid.Click
        Try
            frmGrid.Show()
            ' The finished-items grid is handed to the grid window for display.
            frmGrid.showgrid(DGVItem)
            frmGrid.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmbTaxMode_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTaxMode.KeyDown
        ' Keys are handled by the shared key handler.
        mdlMain.KeyDownCode(e)
    End Sub

    ''' <summary>
    ''' A tax mode chosen by the user re-rates the finished lines already entered: no tax, the VAT
    ''' rate, or the GST rate of the item.
    ''' </summary>
    Private Sub cmbTaxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaxMode.SelectedIndexChanged
        Try
            ' Runs only when the user is on the combo, so setting the tax mode in code does not
            ' re-rate the lines.
            If Me.ActiveControl IsNot cmbTaxMode Then Exit Sub
            Dim strMode As String = cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)
            Dim q As New sqlControl
            For i As Integer = 0 To DGVItem.RowCount - 1
                ' Lines without an item id are skipped.
                If Val(DGVItem.Item(cItemID, i).Value & "") <= 0 Then Continue For
                q.AddParam("@ItemID", Val(DGVItem.Item(cItemID, i).Value & ""))
                ' Rates are read from the first stock view row of the item.
                q.Open("Select VAT,IGSTTaxPer,CessPer,CompCessQty from vwstockqty where ItemID=@ItemID")
                If q.eof Then Continue For
                ' Exempt mode takes the VAT rate and clears cess; GST mode takes the IGST rate,
                ' cess and compensation cess; any other mode sets all three to 0.
                If strMode = TaxMode.TaxExempt Then
                    DGVItem.Item(ctaxPer, i).Value = FormatAmt(Val(q("VAT") & ""), DCSApp.Gdecimal)
                    DGVItem.Item(cCCessPer, i).Value = 0
                    DGVItem.Item(cCCompCessQty, i).Value = 0
                ElseIf strMode = TaxMode.GSTTax Then
                    DGVItem.Item(ctaxPer, i).Value = FormatAmt(Val(q("IGSTTaxPer") & ""), DCSApp.Gdecimal)
                    DGVItem.Item(cCCessPer, i).Value = FormatAmt(Val(q("CessPer") & ""), DCSApp.Gdecimal)
                    DGVItem.Item(cCCompCessQty, i).Value = FormatAmt(Val(q("CompCessQty") & ""), DCSApp.Gdecimal)
                Else
                    DGVItem.Item(ctaxPer, i).Value = 0
                    DGVItem.Item(cCCessPer, i).Value = 0
                    DGVItem.Item(cCCompCessQty, i).Value = 0
                End If
            Next
            ' Totals are recalculated once after every line has been re-rated.
            CALCTOTAL()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dgvItemMaster_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItemMaster.CellContentClick

    End Sub

    Private Sub txtNarration_TextChanged(sender As Object, e As EventArgs) Handles txtNarration.TextChanged

    End Sub

    Private Sub txtSearch_EnabledChanged(sender As Object, e As EventArgs) Handles txtSearch.EnabledChanged

    End Sub

    Private Sub txtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtSearch.GotFocus
        Try
            ' Unset Tags become 0 before the box gets focus.
            If txtItemName.Tag Is Nothing Then txtItemName.Tag = 0
            If txtSearch.Tag Is Nothing Then txtSearch.Tag = 0
            textboxgotfocus(txtSearch)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Rates 2 to 5 follow their percentages as rate 1 does in txtSrate1Per_TextChanged.</summary>
    Private Sub txtSrateNPer_TextChanged(sender As Object, e As EventArgs) Handles txtSrate2Per.TextChanged, txtSrate3Per.TextChanged, txtSrate4Per.TextChanged, txtSrate5Per.TextChanged
        Try
            ' Only text typed by the user recalculates a rate; text set in code is ignored.
            If Me.ActiveControl IsNot sender Then Exit Sub
            Dim pers() As Control = {txtSrate2Per, txtSrate3Per, txtSrate4Per, txtSrate5Per}
            Dim rates() As Control = {txtSrate2, txtSrate3, txtSrate4, txtSrate5}
            ' The sender's position picks the matching rate box, so txtSrate3Per (index 1) fills
            ' txtSrate3.
            Dim i As Integer = Array.IndexOf(pers, sender)
            Dim dblPer As Double = Val(pers(i).Text)
            ' A zero or blank percentage leaves the rate as it was.
            If i >= 0 And dblPer > 0 Then
                ' The base is chosen by the calculation mode kept in rate 1's percentage box Tag.
                Select Case Val(txtSrate1Per.Tag & "")
                    Case DiscMode.CalculatedOnMRP
                        ' On MRP mode the percentage is added to the rate box. A rate of 100 at
                        ' 10% gives 110.
                        rates(i).Text = Format(Val(txtrate.Text) + Val(txtrate.Text) * dblPer / 100, DCSApp.GBizAmtClc)
                    Case DiscMode.CalculatedOnRate
                        ' On Rate mode the base is the item rate with tax included
                        ' (calcItemAmount(True)); TaxExclRate mode uses calcItemAmount(False)
                        ' instead.
                        Dim ItemRate As Double = calcItemAmount(True)
                        rates(i).Text = Format(ItemRate + ItemRate * dblPer / 100, DCSApp.GBizAmtClc)
                    Case DiscMode.CalculatedOnSRate1
                        ' On SRate1 mode the percentage is taken off the MRP. An MRP of 200 at 10%
                        ' gives 180.
                        rates(i).Text = Val(txtMRP.Text) - (Val(txtMRP.Text) * dblPer / 100)
                    Case DiscMode.CalculatedOnTaxExclRate
                        Dim ItemRate As Double = calcItemAmount(False)
                        rates(i).Text = Format(ItemRate + ItemRate * dblPer / 100, DCSApp.GBizAmtClc)
                End Select
            End If
            ' The rate limits are applied after every change, including a zero percentage.
            RestrictRates()
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
