' Saves a batch shift voucher. Permission and input are checked first, along with whether the new
' batch key already exists for the item. Inside a transaction the voucher row is then replaced,
' the stock row is updated and the item history is moved to the new key. Finally the save is
' logged and the window is reloaded. The handler depends on class state set elsewhere: the
' selected stock and item IDs and the old values stored in control Tags, the edit-mode and
' no-transaction flags, the master table name and the voucher type fields.
Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves a batch shift: the chosen stock batch takes the new batch code, MRP, rates and expiry.
    ''' The voucher row keeps the old and new values; the stock row and the stock history of the
    ''' old batch move to the new batch key. A shift opened for editing is rewritten in place.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim db As sqlControl = Nothing
        Try
            ' IIf chooses the update permission in edit mode and the new-entry permission
            ' otherwise.
            If CheckUserPermission(IIf(mblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchType, False, "") = False Then Exit Sub
            ' The Tags hold the selected stock row ID and item ID; a missing or zero value in
            ' either stops the save.
            If Val(txtSearch.Tag & "") <= 0 Or Val(txtItemName.Tag & "") <= 0 Then
                NotifyIcon("Batch Shifting", "Please select the batch to shift.", 5000)
                txtSearch.Focus()
                Exit Sub
            End If
            If Trim(txtBatchCode.Text) = "" Then
                NotifyIcon("Batch Shifting", "Please enter the new batch code.", 5000)
                txtBatchCode.Focus()
                Exit Sub
            End If
            If CheckBatchDuplicate() Then
                ' The text of the new-batch help label is shown as the balloon message.
                NotifyasBaloon("Batch Duplicated", lblNewBatchHelp.Text)
                txtBatchCode.Focus()
                Exit Sub
            End If
            Dim strNewUnique As String = getbatchunique(Trim(txtBatchCode.Text), Val(txtMRP.Text), dtpExpiryDate.Value)
            ' A result of "0" stops the save without any message here. An empty result falls back
            ' to the batch code with apostrophes removed, so AB'1 becomes AB1.
            If strNewUnique = "0" Then Exit Sub
            If strNewUnique = "" Then strNewUnique = Replace(Trim(txtBatchCode.Text), "'", "")
            Dim strOldUnique As String = lblOldBarcode.Tag & ""
            Dim lngStockID As Long = Val(txtSearch.Tag & "")
            Dim lngItemID As Long = Val(txtItemName.Tag & "")
            ' The check runs only when the key changes, and it excludes this stock row, so
            ' re-saving the same key always passes.
            If strNewUnique <> strOldUnique Then
                Dim chk As New sqlControl
                chk.AddParam("@BatchUnique", strNewUnique)
                chk.AddParam("@ItemID", lngItemID)
                chk.AddParam("@StockID", lngStockID)
                ' Looks for another stock row of the same item that already uses the new key.
                chk.Open("Select top 1 ItemStockID from tblItemStock where BatchUnique=@BatchUnique and ItemID=@ItemID and ItemStockID<>@StockID")
                If Not chk.eof Then
                    MsgBox("The item already has a batch " & strNewUnique & ".", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            db = New sqlControl
            ' When mblnNoStartTrans is set, this method never begins, commits or rolls back a
            ' transaction.
            If Not mblnNoStartTrans Then db.BeginTrans = True
            Dim lngInvID As Long
            ' In edit mode the old voucher row is deleted and re-inserted under the same InvID,
            ' which rewrites it in place. A new entry takes the next InvID and fills the voucher
            ' number when it is not positive or the numbering mode is 1 or lower.
            If mblnEditMode And Val(txtVchNo.Tag & "") > 0 Then
                lngInvID = Val(txtVchNo.Tag & "")
                db.AddParam("@InvID", lngInvID)
                db.Execute("Delete from " & StrMastertableName & " where InvId=@InvID")
            Else
                lngInvID = GetMaxID(StrMastertableName, "InvID", "", "")
                If Val(txtVchNo.Text) <= 0 Or mytrans.Numberingmode <= 1 Then fillVchNo()
            End If

            ' Parameters are added again before every Execute, because each statement below
            ' supplies its own full set.
            db.AddParam("@InvID", lngInvID)
            db.AddParam("@AutoNum", Val(txtVchNo.Text))
            db.AddParam("@Prefix", txtvchnoPrefix.Text)
            db.AddParam("@InvNo", txtvchnoPrefix.Text & txtVchNo.Text)
            db.AddParam("@InvDate", dtpVchDate.Value.Date)
            db.AddParam("@BillTime", dtpVchTime.Value)
            db.AddParam("@VchTypeID", MVchTypeID)
            db.AddParam("@CCID", cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
            db.AddParam("@SalesManID", cmbStaff.ItemData(cmbStaff.SelectedIndex))
            db.AddParam("@RefNo", txtRefNo.Text)
            db.AddParam("@Narration", txtNarration.Text)
            db.AddParam("@StockID", lngStockID)
            db.AddParam("@ItemID", lngItemID)
            db.AddParam("@Unit", cmbUnit.Text)
            db.AddParam("@GroupID", txtOldBarcode.Tag & "")
            db.AddParam("@BatchID", Val(txtBatchCode.Tag & ""))
            db.AddParam("@BatchUnique", strNewUnique)
            db.AddParam("@BatchCode", Trim(txtBatchCode.Text))
            db.AddParam("@MRP", Val(txtMRP.Text))
            db.AddParam("@Prate", Val(txtPrate.Text))
            db.AddParam("@Crate", Val(txtCrate.Text))
            db.AddParam("@S1", Val(txtSRate1.Text))
            db.AddParam("@S2", Val(txtSRate2.Text))
            db.AddParam("@S3", Val(txtSRate3.Text))
            db.AddParam("@S4", Val(txtSRate4.Text))
            db.AddParam("@S5", Val(txtSRate5.Text))
            db.AddParam("@Expiry", dtpExpiryDate.Value.Date)
            db.AddParam("@OldBatchUnique", strOldUnique)
            db.AddParam("@OldBatchCode", txtOldBarcode.Text)
            db.AddParam("@OldMRP", Val(txtOldMRP.Text))
            db.AddParam("@OldPrate", Val(txtOldPrate.Text))
            db.AddParam("@OldCrate", Val(txtOldCrate.Text))
            db.AddParam("@OldS1", Val(txtOldSRate1.Text))
            db.AddParam("@OldS2", Val(txtOldSRate2.Text))
            db.AddParam("@OldS3", Val(txtOldSRate3.Text))
            db.AddParam("@OldS4", Val(txtOldSRate4.Text))
            db.AddParam("@OldS5", Val(txtOldSRate5.Text))
            db.AddParam("@OldExpiry", dtpOldExpiry.Value.Date)
            db.AddParam("@UserID", Val(DCSApp.strUserID & ""))
            ' EffectiveDate is set to the voucher date, and BlnHold, Cancelled and PriceListID are
            ' stored as 0.
            db.Execute("Insert into " & StrMastertableName & " (InvId,AutoNum,Prefix,InvNo,InvDate,BillTime,VchTypeID,CCID,SalesManID,RefNo,UserNarration,EffectiveDate,BlnHold,Cancelled,PriceListID," &
                       "ItemStockID,ItemID,Unit,ItemStockGroupId,BatchID,BatchUnique,BatchCode,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Expirydate," &
                       "OldBatchUnique,OldBatchCode,OldMRP,OldPrate,OldCrate,OldSrate1,OldSrate2,OldSrate3,OldSrate4,OldSrate5,OldExpirydate,UserID) Values " &
                       "(@InvID,@AutoNum,@Prefix,@InvNo,@InvDate,@BillTime,@VchTypeID,@CCID,@SalesManID,@RefNo,@Narration,@InvDate,0,0,0," &
                       "@StockID,@ItemID,@Unit,@GroupID,@BatchID,@BatchUnique,@BatchCode,@MRP,@Prate,@Crate,@S1,@S2,@S3,@S4,@S5,@Expiry," &
                       "@OldBatchUnique,@OldBatchCode,@OldMRP,@OldPrate,@OldCrate,@OldS1,@OldS2,@OldS3,@OldS4,@OldS5,@OldExpiry,@UserID)")
            ' A failed insert throws, so the catch block rolls back before the stock row is
            ' changed.
            If db.RecordCount <= 0 Then Throw New Exception("Unable to save the batch shift. " & db.Exception)

            ' The stock row takes the new batch and rates.
            db.AddParam("@BatchUnique", strNewUnique)
            db.AddParam("@BatchCode", Trim(txtBatchCode.Text))
            db.AddParam("@MRP", Val(txtMRP.Text))
            db.AddParam("@Prate", Val(txtPrate.Text))
            db.AddParam("@Crate", Val(txtCrate.Text))
            db.AddParam("@S1", Val(txtSRate1.Text))
            db.AddParam("@S2", Val(txtSRate2.Text))
            db.AddParam("@S3", Val(txtSRate3.Text))
            db.AddParam("@S4", Val(txtSRate4.Text))
            db.AddParam("@S5", Val(txtSRate5.Text))
            db.AddParam("@Expiry", dtpExpiryDate.Value.Date)
            db.AddParam("@StockID", lngStockID)
            ' The existing stock row is updated in place by ItemStockID, so its quantity carries
            ' over under the new key.
            db.Execute("Update tblItemStock set BatchUnique=@BatchUnique,BatchCode=@BatchCode,MRP=@MRP,Prate=@Prate,Crate=@Crate,Srate1=@S1,Srate2=@S2,Srate3=@S3,Srate4=@S4,Srate5=@S5,Expirydate=@Expiry where ItemStockID=@StockID")
            ' The stock already held under the old batch key follows it.
            If strOldUnique <> "" And strOldUnique <> strNewUnique Then
                db.AddParam("@New", strNewUnique)
                db.AddParam("@Code", Trim(txtBatchCode.Text))
                db.AddParam("@Old", strOldUnique)
                db.AddParam("@ItemID", lngItemID)
                db.Execute("Update tblItemHistory set batchunique=@New,batchcode=@Code where batchunique=@Old and ItemId=@ItemID")
                db.AddParam("@New", strNewUnique)
                db.AddParam("@Old", strOldUnique)
                db.AddParam("@ItemID", lngItemID)
                db.Execute("Update tblItemHistory set BaseBatchUnique=@New where BaseBatchUnique=@Old and ItemId=@ItemID")
            End If
            ' The commit happens before the log entry, the notification and the window reload.
            If Not mblnNoStartTrans Then db.CommitTrans = True
            writeuserlog(IIf(mblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), IIf(mblnEditMode, "Update", "New"), "", txtOldBarcode.Text & " to " & txtBatchCode.Text, MVchTypeID, MParentVchTypeID, txtVchNo.Text, lngInvID, MVchType)
            NotifyIcon("Batch Shifting", "Batch " & txtOldBarcode.Text & " shifted to " & txtBatchCode.Text, 5000)
            LoadWindow(MVchType, False, -1, "", False, MVchTypeID, MParentVchTypeID, -1, False)
            ' The item search window is rebound only when its refresh flag is set.
            If BlnrefreshItemSearchWindow Then BindSubwindow()
        Catch ex As Exception
            ' The rollback runs only when this method started the transaction. Failures during
            ' validation happen before db exists and leave nothing to undo.
            If db IsNot Nothing AndAlso Not mblnNoStartTrans Then db.RollbackTrans = True
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
