' Part of the settings form that turns mobile-sync change tracking on or off, edits theme colours,
' picks backup folders and checks price-list names. AddRemoveMobileSyncTriggersForBillingAppold
' sends T-SQL through sqlControl to drop and recreate SQL Server triggers on the user, order,
' ledger, voucher and item-history tables. Each trigger upserts rows in tblmobileSyncStatus, keyed
' by a TableName label plus reference, voucher-type or item ids, resetting Status to 'Changed' and
' billapplogindetailsid_sync_done to an empty string. The colour labels share the frmColorPallete
' default instance: each hands it the current colour, shows it modally and reads the choice back.
' The other handlers fill a backup folder, unlock a toggle on double-click or validate a
' price-list grid cell.
Imports Google.Apis.Upload
Imports System.IO.Compression
Imports System.Runtime.InteropServices

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing True rebuilds every sync trigger and marks all item-history rows with the new flag
    ''' column; passing False only drops triggers. Each create is preceded by a drop of the same
    ''' name, so running it again replaces the triggers rather than failing on an existing object.
    ''' </summary>
    Public Sub AddRemoveMobileSyncTriggersForBillingAppold(ByVal blnadd As Boolean)
        ' Every Execute that raises an error is skipped and the next statement runs, so a drop of
        ' a trigger that does not exist yet, or an Alter on a column that already exists, does not
        ' stop the rest of the sequence.
        On Error Resume Next
        Dim sqlClsObj As New sqlControl
        ' Errors are left to On Error Resume Next rather than reported per statement; with several
        ' drops expected to fail on a first run, automatic reporting would interrupt the whole
        ' batch.
        sqlClsObj.ShowExceptionAutomatically = False
        Me.Cursor = Cursors.WaitCursor
        If blnadd = True Then
            sqlClsObj.Execute("drop trigger [dbo].[TrgMobileSyncStatusUser]")
            ' The user trigger keeps a single 'User' row: if none exists it inserts one, otherwise
            ' it updates the timestamps and clears billapplogindetailsid_sync_done, so any number
            ' of user edits leaves exactly that one pending marker.
            sqlClsObj.Execute("Create trigger [dbo].[TrgMobileSyncStatusUser] on [dbo].[tblUserMaster]  for insert , update, Delete  as   declare @rows as int   select  @rows = count(*) from tblmobileSyncStatus where TableName = 'User'  if @rows = 0   begin  Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,billapplogindetailsid_sync_done ) values ('User','Changed',getdate(),getdate(),'')  end  else  begin  Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done='' where TableName='User'  end")

            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusOrder]")
            ' The action is worked out from the pseudo-tables: rows in both INSERTED and DELETED
            ' mean '2Update', only INSERTED means '1Insert', only DELETED means '3Delete'. Updates
            ' are upserted per InvID, VchTypeId and action, while inserts and deletes always add a
            ' new row, so inserting and then deleting order 7 leaves two 'Order' rows for it.
            sqlClsObj.Execute("create trigger [dbo].[TrgMobileSyncStatusOrder] on [dbo].[tblOrder]  for insert , update, Delete  as   declare @rows as int   Declare @refId as Int  Declare @VchTypeID as Int  DECLARE @Action as char(10)                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)        AND EXISTS(SELECT * FROM DELETED)         THEN '2Update'     WHEN EXISTS(SELECT * FROM INSERTED)       THEN '1Insert'     WHEN EXISTS(SELECT * FROM DELETED)         THEN '3Delete' 	    END)   if @Action = '2Update' or @Action = '1Insert' begin  Select @refId = InvID , @VchTypeID = VchTypeId from Inserted  End if @Action = '3Delete' begin  Select @refId = InvID , @VchTypeID = VchTypeId from DELETED  End  if @Action = '2Update'   begin  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Order'  and refid = @refId and  VchTypeID = @VchTypeId and Action = @Action   if @rows = 0   begin  Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done ) values ('Order','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId ,1,'')  end  else  begin  Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(),SyncStatus= 1, billapplogindetailsid_sync_done='' where TableName='Order' and refid = @refId and  VchTypeID = @VchTypeId and Action = @Action  end end if  @Action = '1Insert' or  @Action = '3Delete'  begin  Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done ) values ('Order','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId ,1,'')  end")

            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusLedger]")
            ' Ledger changes of any kind are recorded under 'Accounts' with Action forced to
            ' '2Update', one row per Lid, so inserting, editing and deleting ledger 12 leaves a
            ' single row with RefId 12 and SyncStatus 1.
            sqlClsObj.Execute("create trigger [dbo].[TrgMobileSyncStatusLedger] on [dbo].[tblLedger]  for insert , update, Delete  as   declare @rows as int  declare @Lid as int   DECLARE @Action as char(10)                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)        AND EXISTS(SELECT * FROM DELETED)         THEN '2Update'     WHEN EXISTS(SELECT * FROM INSERTED)       THEN '1Insert'     WHEN EXISTS(SELECT * FROM DELETED)         THEN '3Delete' 	    END)   if @Action = '2Update' or @Action = '1Insert' begin  Select @Lid = Lid  from Inserted  End if @Action = '3Delete' begin  Select @Lid = Lid  from DELETED  End  if @lid <>''  or @lid <>0  begin  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@Lid if @rows = 0  begin Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,billapplogindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@Lid,1,'') end else begin Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', billapplogindetailsid_sync_done=''    where TableName='Accounts' and refId =@Lid  end End ")

            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusVoucher]")
            ' A voucher touches two accounts, so the debit and credit ledger ids are each upserted
            ' separately as 'Accounts' rows; @rows and @rows1 keep the two counts apart. A voucher
            ' with DrLid 3 and CRLid 9 marks both ledger 3 and ledger 9 as changed.
            sqlClsObj.Execute("create trigger [dbo].[TrgMobileSyncStatusVoucher] on [dbo].[tblVoucherMaster]  for insert , update, Delete  as   declare @rows as int  declare @rows1 as int  Declare @CRLid as Int  Declare @DRLid as Int  DECLARE @Action as char(10)                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)        AND EXISTS(SELECT * FROM DELETED)         THEN '2Update'     WHEN EXISTS(SELECT * FROM INSERTED)       THEN '1Insert'     WHEN EXISTS(SELECT * FROM DELETED)         THEN '3Delete' 	    END)   if @Action = '2Update' or @Action = '1Insert' begin  Select @DRLid = DrLid , @CRLid = CRLid from Inserted  End if @Action = '3Delete' begin  Select @DRLid = DrLid , @CRLid = CRLid  from DELETED  End  if @drLid <>''or  @drLid <>0   begin  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@drLid if @rows = 0  begin Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,billapplogindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@drLid,1,'') end else begin Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', billapplogindetailsid_sync_done=''    where TableName='Accounts' and refId =@drLid  end End  if @crLid <>'' or  @crLid <>0    begin  select  @rows1 = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@CrLid if @rows1 = 0  begin Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,billapplogindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@crLid,1,'') end else begin Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', billapplogindetailsid_sync_done=''    where TableName='Accounts' and refId =@crLid  end  End ")

            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusStockBillingApp]")
            ' The voucher type's parentid from tblvchtype picks the label: 1 or 3 gives 'Sales',
            ' 2, 4 or 13 gives 'Purchase', and 1005, 16, 5, 6, 17, 41 or 20 gives 'StockJournal'.
            ' Inserts and updates upsert per refID and VchTypeId, an existing row becoming
            ' '2Update'. A delete is recorded only after the last tblItemHistory line of that
            ' voucher is gone, updating the row or inserting one when @@ROWCOUNT shows no row was
            ' updated. Any non-zero ItemID also upserts a 'Stock' row keyed by ItemId.
            sqlClsObj.Execute("CREATE trigger [dbo].[TrgMobileSyncStatusStockBillingApp] on [dbo].[tblItemHistory]  after  insert , update, Delete  as  
                           declare @rows as int   
                           declare @rows1 as int 
                           Declare @refId as Int 
                         Declare @VchTypeID as Int 
                         Declare @ItemID as Int 
                         Declare @ParentID as Int 
                         DECLARE @Action as char(10)          
						 declare @TransactionRows as int
                                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)  
                                AND EXISTS(SELECT * FROM DELETED)   
                                THEN '2Update'
                                WHEN EXISTS(SELECT * FROM INSERTED)  
                                THEN '1Insert'
                                WHEN EXISTS(SELECT * FROM DELETED)  
                                THEN '3Delete'
                         	    END)  
                 if @Action = '2Update' or @Action = '1Insert'
                     begin 
                      Select @refId = refID , @VchTypeID = VchTypeId, @ItemID =ItemID  from Inserted 
                     End
                 if @Action = '3Delete'
                     begin 
                 Select @refId = refID , @VchTypeID = VchTypeId, @ItemID =ItemID from DELETED 
                     End 
                Select @ParentID = parentid from tblvchtype  where vchtypeid =@vchtypeid 
			If @ParentId = 1 or  @ParentId = 3 
            Begin 
             if @Action = '2Update' or  @Action = '1Insert' 
             Begin 
                 select  @rows = count(*) from tblmobileSyncStatus where TableName ='Sales'  and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                     if @rows = 0  
						 begin 
                 		   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done) values ('Sales','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
						 End 
                     Else 
                         begin 
                 			Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='Sales' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                         End 
                  End 
                if  @Action = '3Delete' 
                    Begin 
						select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId 
						if @rows = 0  
						begin 
                 			Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='Sales' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
							if @@ROWCOUNT <= 0 
							BEGIN
								Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done) values ('Sales','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
							END
						End 
					End 
            End 
			If @ParentId = 2 or  @ParentId = 4 or  @ParentId = 13  
            Begin 
             if @Action = '2Update' or  @Action = '1Insert' 
             Begin 
                 select  @rows = count(*) from tblmobileSyncStatus where TableName ='Purchase'  and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                     if @rows = 0  
						 begin 
                 		   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done) values ('Purchase','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
						 End 
                     Else 
                         begin 
                 			Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='Purchase' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                         End 
                  End 
                if  @Action = '3Delete' 
                    Begin 
						select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId 
						if @rows = 0  
						begin 
                 			Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='Purchase' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
							if @@ROWCOUNT <= 0 
							BEGIN
								Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done) values ('Purchase','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
							END
						End 
					End 
            End 
			If @ParentId = 1005 or  @ParentId = 16 or  @ParentId = 5 or  @ParentId = 6 or  @ParentId = 17 or  @ParentId = 41 or  @ParentId = 20 
            Begin 
             if @Action = '2Update' or  @Action = '1Insert' 
             Begin 
                 select  @rows = count(*) from tblmobileSyncStatus where TableName ='StockJournal'  and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                     if @rows = 0  
						 begin 
                 		   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done) values ('StockJournal','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
						 End 
                     Else 
                         begin 
                 			Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='StockJournal' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                         End 
                  End 
                if  @Action = '3Delete' 
                    Begin 
						select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId 
						if @rows = 0  
						begin 
                 			Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='StockJournal' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
							if @@ROWCOUNT <= 0 
							BEGIN
								Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,billapplogindetailsid_sync_done) values ('StockJournal','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
							END
						End 
					End 
            End 
                   if  @ItemId <> 0 and @ItemId <> ''  
                        Begin 
                    select  @rows1 = count(*) from tblmobileSyncStatus where TableName = 'Stock'  and ItemId = @ItemId 
                     if @rows1 = 0  
                     begin 
                 	   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, SyncStatus,Itemid,billapplogindetailsid_sync_done) values ('Stock','Changed',getdate(),getdate(), 1,@Itemid,'') 
                     End 
                     Else 
                         begin 
                 	   Update tblmobileSyncStatus set  Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), billapplogindetailsid_sync_done=''  where TableName='Stock'  and ItemId = @Itemid 
                         End 
                       End ")

            ' Adds the numeric column that the item-history rows are flagged with; on a database
            ' that already has it the Alter fails and is skipped by On Error Resume Next.
            sqlClsObj.Execute("Alter table tblItemHistory Add blnUpdateForMobileSync numeric")
            ' Runs even when the Alter was skipped, so every existing item-history row is set to 1
            ' each time the triggers are enabled.
            sqlClsObj.Execute("Update tblItemHistory Set blnUpdateForMobileSync = 1")


        Else
            ' The disable branch drops triggers by name and ignores failures, so calling it when
            ' the triggers are already gone has no visible effect.
            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusOrder]")
            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusLedger]")
            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusVoucher]")
            ' This name differs from the TrgMobileSyncStatusStockBillingApp trigger created in the
            ' enable branch, so the item-history trigger that branch installs is not among the
            ' ones dropped here.
            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusStock]")
            sqlClsObj.Execute("drop trigger [TrgMobileSyncStatusUser]")
        End If
    End Sub


    ''' <summary>
    ''' Lets the user choose the window background colour; the palette form gets the label's current
    ''' colour before it is shown.
    ''' </summary>
    Private Sub lblwindowBlackColor_Click(sender As Object, e As EventArgs) Handles lblwindowBlackColor.Click
        Try
            ' The palette form is the shared default instance, so the colour it holds when
            ' ShowDialog starts comes from this call and not from an earlier pick on another
            ' label.
            frmColorPallete.SHOWwITHcOLOR(lblwindowBlackColor.BackColor)
            frmColorPallete.ShowDialog()
            ' The label's BackColor is what the form keeps as the chosen colour; any exception,
            ' including one from the palette, is swallowed and the label keeps its old colour.
            lblwindowBlackColor.BackColor = frmColorPallete.MYColor.BackColor
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same pick-and-read-back flow as the window colour, applied to the contrast background label.
    ''' </summary>
    Private Sub lblContrastBackColor_Click(sender As Object, e As EventArgs) Handles lblContrastBackColor.Click
        Try
            frmColorPallete.SHOWwITHcOLOR(lblContrastBackColor.BackColor)
            frmColorPallete.ShowDialog()
            lblContrastBackColor.BackColor = frmColorPallete.MYColor.BackColor
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same palette flow for the title-bar colour label; its handler name differs from the control
    ''' name but the Handles clause binds it to lblTitleBarColor.
    ''' </summary>
    Private Sub lblTitleBar_Click(sender As Object, e As EventArgs) Handles lblTitleBarColor.Click
        Try
            frmColorPallete.SHOWwITHcOLOR(lblTitleBarColor.BackColor)
            frmColorPallete.ShowDialog()
            lblTitleBarColor.BackColor = frmColorPallete.MYColor.BackColor
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same palette flow for the button-hover colour label.
    ''' </summary>
    Private Sub lblButtonHover_Click(sender As Object, e As EventArgs) Handles lblButtonHover.Click
        Try
            frmColorPallete.SHOWwITHcOLOR(lblButtonHover.BackColor)
            frmColorPallete.ShowDialog()
            lblButtonHover.BackColor = frmColorPallete.MYColor.BackColor
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Restores the four colour labels to fixed defaults without opening the palette; the hover
    ''' colour is RGB 5, 240, 240.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        lblButtonHover.BackColor = Color.FromArgb(5, 240, 240)
        lblTitleBarColor.BackColor = Color.LightGray
        lblwindowBlackColor.BackColor = Color.White
        lblContrastBackColor.BackColor = Color.PowderBlue
    End Sub

    ''' <summary>
    ''' Fills txtBackupPath2 from a folder dialog; the text box, not the dialog, holds the chosen
    ''' path for later use.
    ''' </summary>
    Private Sub btnbrowsebackup2_Click(sender As Object, e As EventArgs) Handles btnbrowsebackup2.Click

        Try
            Dim brfolder As New FolderBrowserDialog
            ' An empty or whitespace-only path is replaced by a Backups folder under the
            ' application directory before the dialog opens, so if the program runs from C:\App
            ' the dialog starts at C:\App\Backups and the box keeps that value even if the user
            ' cancels.
            If Trim(txtBackupPath2.Text) = "" Then txtBackupPath2.Text = My.Application.Info.DirectoryPath.ToString() + "\Backups"
            ' Starting the dialog at the current text lets the user adjust an existing path
            ' instead of browsing from the root.
            brfolder.SelectedPath = txtBackupPath2.Text
            brfolder.ShowNewFolderButton = True
            ' Only OK overwrites the text box; Cancel leaves whatever path was already there,
            ' including the default filled in above.
            If brfolder.ShowDialog() = DialogResult.OK Then
                txtBackupPath2.Text = brfolder.SelectedPath
                Dim folder As Environment.SpecialFolder = brfolder.RootFolder
            End If
        Catch ex As Exception
            ' Dialog or path errors are shown to the user with the product name as the caption
            ' instead of being swallowed.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same folder-picking flow as the second backup path, writing into txtBackupPath3.
    ''' </summary>
    Private Sub btnbrowsebackup3_Click(sender As Object, e As EventArgs) Handles btnbrowsebackup3.Click
        Try
            Dim brfolder As New FolderBrowserDialog
            brfolder.ShowNewFolderButton = True
            ' An empty third path defaults to the application's Backups folder before browsing, as
            ' for the second path.
            If Trim(txtBackupPath3.Text) = "" Then txtBackupPath3.Text = My.Application.Info.DirectoryPath.ToString() + "\Backups"
            brfolder.SelectedPath = txtBackupPath3.Text
            If brfolder.ShowDialog() = DialogResult.OK Then
                txtBackupPath3.Text = brfolder.SelectedPath
                Dim folder As Environment.SpecialFolder = brfolder.RootFolder
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same folder-picking flow, writing into txtBackupPath4.
    ''' </summary>
    Private Sub btnbrowsebackup4_Click(sender As Object, e As EventArgs) Handles btnbrowsebackup4.Click
        Try
            Dim brfolder As New FolderBrowserDialog
            brfolder.ShowNewFolderButton = True
            ' An empty fourth path defaults to the application's Backups folder before browsing.
            If Trim(txtBackupPath4.Text) = "" Then txtBackupPath4.Text = My.Application.Info.DirectoryPath.ToString() + "\Backups"
            brfolder.SelectedPath = txtBackupPath4.Text
            If brfolder.ShowDialog() = DialogResult.OK Then
                txtBackupPath4.Text = brfolder.SelectedPath
                Dim folder As Environment.SpecialFolder = brfolder.RootFolder
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblBarcodeEnable_Click(sender As Object, e As EventArgs) Handles lblBarcodeEnable.Click

    End Sub

    ''' <summary>
    ''' Double-clicking the label is the only way shown here to enable the barcode toggle; nothing
    ''' in this part of the form disables it again.
    ''' </summary>
    Private Sub lblBarcodeEnable_DoubleClick(sender As Object, e As EventArgs) Handles lblBarcodeEnable.DoubleClick
        tgsBarCode.Enabled = True
    End Sub

    ''' <summary>
    ''' The notice is raised on every change, so switching the option off shows the same
    ''' language-pack reminder as switching it on.
    ''' </summary>
    Private Sub tgsUnicodeAutoConvert_CheckedChanged(sender As Object, e As EventArgs) Handles tgsUnicodeAutoConvert.CheckedChanged
        NotifyIcon("Language warning", "Please enable system language pack and google desktop translator ", 5000)
    End Sub

    Private Sub dgvSettings_CellBorderStyleChanged(sender As Object, e As EventArgs) Handles dgvSettings.CellBorderStyleChanged

    End Sub

    ''' <summary>
    ''' Double-clicking the expiry label enables the expiry toggle, the same unlock pattern as the
    ''' barcode label.
    ''' </summary>
    Private Sub lblExpiry_DoubleClick(sender As Object, e As EventArgs) Handles lblExpiry.DoubleClick
        tgsExpiry.Enabled = True
    End Sub

    Private Sub dgvPricelist_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPricelist.CellValidated

    End Sub

    ''' <summary>
    ''' Only column 1, the price-list name, is checked; each failed rule shows its own message and
    ''' sets e.Cancel, so the user stays in the cell until the name passes every rule.
    ''' </summary>
    Private Sub dgvPricelist_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvPricelist.CellValidating
        Try

            If e.ColumnIndex = 1 Then
                ' FormattedValue is typed Object, so Contains and Substring are resolved at run
                ' time against the string value.
                If e.FormattedValue.Contains(" ") Then
                    MsgBox("Space is not allowed for pricelist names.", MsgBoxStyle.Information)
                    e.Cancel = True
                End If

                ' An empty name makes Substring(0, 1) throw; the catch shows the exception text,
                ' and because e.Cancel is never set the empty value is accepted.
                Select Case e.FormattedValue.Substring(0, 1)
                    ' A name such as "1 price" fails both the space rule and this rule, so the
                    ' user sees two messages in turn.
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        MsgBox("Starting character cannot be a number.", MsgBoxStyle.Information)
                        e.Cancel = True
                End Select

                ' Each listed punctuation character is tested separately, so "rate-a.b" gives one
                ' message for the hyphen and another for the full stop; the underscore is also
                ' rejected.
                For Each cha As Char In {"~", "`", "!", "@", "#", "$", "%", "^", "&", "*", "(", ")", "-", "_", "+", "=", "[", "]", "{", "}", ":", ";", """", "'", "<", ">", ",", ".", "?", "/"}
                    If e.FormattedValue.Contains(cha) Then
                        MsgBox("Name should not contain special character " & cha & ".", MsgBoxStyle.Information)
                        e.Cancel = True
                    End If
                Next
            End If
        Catch ex As Exception
            ' Run-time errors from the string calls are reported but do not cancel the edit, so
            ' the cell keeps the typed value.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub cmbDefaultDatePeriodForReport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDefaultDatePeriodForReport.SelectedIndexChanged

    End Sub

    Private Sub lblEmail_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblNobileNumbers_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if wired up elsewhere; it shows frmVerify without
    ''' blocking, owned by this form.
    ''' </summary>
    Private Sub lblVerifyMobile_Click(sender As Object, e As EventArgs)
        Try
            ' Passing Me as owner keeps the verify window above the settings form; any exception
            ' while opening it is swallowed.
            frmVerify.Show(Me)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblVerifyEmail_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub dgvDevices_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub dgvDevices_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

End Class
