' Installs or removes SQL Server triggers that log changes to users, orders, ledgers, vouchers and
' item history into tblmobileSyncStatus. Each logged row is keyed by a table label plus, depending
' on the table, a reference id, a voucher type or an item id. The single method either drops and
' recreates five triggers and then adds and fills a flag column on tblItemHistory, or it only
' drops the same five triggers. Every trigger first works out whether the firing statement was an
' insert, update or delete. It then inserts a status row or restamps the matching one. All
' statements run in sequence on one sqlControl object under On Error Resume Next, so a failing
' statement is skipped and the next one still runs.
Imports System.Web.Script.Serialization

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pass True to install the sync triggers and False to remove them. Calling with True again
    ''' later is allowed, because each trigger is dropped just before it is recreated, and the
    ''' trigger bodies are rebuilt from the strings below each time.
    ''' </summary>
    Public Sub AddRemoveMobileSyncTriggersForBillingApp(blnadd As Boolean)

        ' Any error moves straight to the next statement. An example is dropping a trigger that
        ' does not exist yet on a fresh database. This lets the drop-then-create pairs work on
        ' both a first install and a reinstall, and it means the cursor reset at the end is still
        ' reached after a failure.
        On Error Resume Next

        ' One sqlControl object carries every statement, so the setting made on it next applies to
        ' the whole sequence.
        Dim NewConn As New sqlControl
        ' Set once, before the first Execute. Several of the calls below can fail in normal use:
        ' drops of absent triggers, and the ALTER on a database that already has the column.
        NewConn.ShowExceptionAutomatically = False
        ' The wait cursor stays up for the whole batch of drops and creates and is put back at the
        ' end of the method.
        Me.Cursor = Cursors.WaitCursor
        'Add triggers
        If blnadd = True Then
            ' CREATE TRIGGER fails when a trigger of that name already exists, so each create is
            ' preceded by a drop. On a first install the drop itself errors and is skipped.
            NewConn.Execute("drop trigger [dbo].[TrgMobileSyncStatusUser]")
            ' The user trigger keeps one row with TableName 'User' and no reference id. The first
            ' change to tblUserMaster inserts that row. Every later insert, update or delete
            ' restamps it as 'Changed' with the current date and time and blanks both sync_done
            ' columns. For example, two successive updates to users do not add a second 'User'
            ' row; the second one only refreshes the dates.
            NewConn.Execute("Create trigger [dbo].[TrgMobileSyncStatusUser] on [dbo].[tblUserMaster]  for insert , update, Delete  as  " & _
                    "  declare @rows as int  " & _
                    "  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'User'  " & _
                    "if @rows = 0  " & _
                    "  begin  " & _
                    "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,logindetailsid_sync_done,billapplogindetailsid_sync_done ) values ('User','Changed',getdate(),getdate(),'','')  " & _
                    "  end  " & _
                    "  else  " & _
                    "  begin  " & _
                    "Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done='' where TableName='User'  " & _
                    "end")

            ' The order, ledger, voucher and stock triggers all detect the action the same way.
            ' Rows in both inserted and deleted mean an update, rows only in inserted mean an
            ' insert, and rows only in deleted mean a delete. These give the labels '1Insert',
            ' '2Update' and '3Delete'. A statement that touches no rows leaves @Action null, so
            ' none of the IF branches that test it run.
            NewConn.Execute("drop trigger [TrgMobileSyncStatusOrder]")
            ' Only updates are merged: an existing row with label 'Order' and the same InvID,
            ' VchTypeId and '2Update' action is restamped instead of duplicated. Inserts and
            ' deletes always add a new row. So inserting order 50, editing it twice and deleting
            ' it leaves three rows for refid 50: '1Insert', one '2Update' and '3Delete'. When one
            ' statement touches several orders, the SELECT into variables keeps one row's values,
            ' so one order is recorded per statement.
            NewConn.Execute("create trigger [dbo].[TrgMobileSyncStatusOrder] on [dbo].[tblOrder]  for insert , update, Delete  as  " & _
                "  declare @rows as int  Declare @refId as Int  Declare @VchTypeID as Int " & _
                " DECLARE @Action as char(10)    " & _
                "            SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)  " & _
                "      AND EXISTS(SELECT * FROM DELETED)   " & _
                "      THEN '2Update'  " & _
                "   WHEN EXISTS(SELECT * FROM INSERTED)  " & _
                "     THEN '1Insert'  " & _
                "   WHEN EXISTS(SELECT * FROM DELETED)   " & _
                "      THEN '3Delete'     " & _
                "    END) " & _
                "  if @Action = '2Update' or @Action = '1Insert'" & _
                "    Begin" & _
                "    Select @refId = InvID , @VchTypeID = VchTypeId from Inserted    " & _
                "End" & _
                "  if @Action = '3Delete' " & _
                "    Begin" & _
                "    Select @refId = InvID , @VchTypeID = VchTypeId from DELETED    " & _
                "End" & _
                "  if @Action = '2Update' " & _
                "begin" & _
                "  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Order'  and refid = @refId and  VchTypeID = @VchTypeId and Action = @Action" & _
                "  " & _
                "if @rows = 0  " & _
                "  begin  " & _
                "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done ) values ('Order','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId ,1,'','')  " & _
                "  end  " & _
                "  else  " & _
                "  begin  " & _
                "Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(),SyncStatus= 1, logindetailsid_sync_done='', billapplogindetailsid_sync_done=''  where TableName='Order' and refid = @refId and  VchTypeID = @VchTypeId and Action = @Action " & _
                " end" & _
                " end " & _
                "if  @Action = '1Insert' or  @Action = '3Delete'    " & _
                "  begin  " & _
                "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done ) values ('Order','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId ,1,'','')  " & _
                " end")


            ' The ledger trigger below writes under the label 'Accounts', the same label the
            ' voucher trigger uses, so both feed the same set of status rows keyed by ledger id.
            NewConn.Execute("drop trigger [TrgMobileSyncStatusLedger]")
            ' Ledger changes are keyed only by Lid, and the Action written is always '2Update'
            ' whatever the real operation was. So deleting ledger 7 creates or restamps the single
            ' 'Accounts' row for refId 7 as an update, and SyncStatus is set back to 1 either way.
            ' When no rows were affected, @Lid stays null, the guard compares null and is not
            ' true, and nothing is written.
            NewConn.Execute("create trigger [dbo].[TrgMobileSyncStatusLedger] on [dbo].[tblLedger]  for insert , update, Delete  as " & _
                            "  declare @rows as int" & _
                            " declare @Lid as int " & _
                              "DECLARE @Action as char(10)" & _
                            "     " & _
                            "            SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)" & _
                            "      AND EXISTS(SELECT * FROM DELETED) " & _
                            "      THEN '2Update'" & _
                            "   WHEN EXISTS(SELECT * FROM INSERTED)" & _
                            "     THEN '1Insert'" & _
                            "   WHEN EXISTS(SELECT * FROM DELETED)" & _
                            "      THEN '3Delete'   " & _
                            "    END)" & _
                            "    " & _
                            "  if @Action = '2Update' or @Action = '1Insert'" & _
                            "    Begin" & _
                            "    Select @Lid = Lid from Inserted  " & _
                            "End" & _
                            "  if @Action = '3Delete'" & _
                            "    Begin" & _
                            "    Select @Lid = Lid from DELETED  " & _
                            "End" & _
                            "  if @lid <>''  or @lid <>0" & _
                            "  begin" & _
                            "  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@Lid " & _
                            "if @rows = 0" & _
                            "  begin " & _
                            "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@Lid,1,'','') " & _
                            "end " & _
                            "else " & _
                            "begin " & _
                            "Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', logindetailsid_sync_done='',billapplogindetailsid_sync_done=''    where TableName='Accounts' and refId =@Lid  end " & _
                            "End ")

            ' In the voucher trigger below, a statement that touches no rows leaves both ledger
            ' ids null, so neither of its two blocks writes anything.
            NewConn.Execute("drop trigger [TrgMobileSyncStatusVoucher]")
            ' A voucher change marks both of its ledgers, DrLid and CrLid, as 'Accounts' rows with
            ' Action '2Update'. This makes a ledger's status row change whenever a voucher posting
            ' to it changes. For example, a voucher with DrLid 12 and CrLid 30 creates or restamps
            ' two rows, refId 12 and refId 30. If both sides name the same ledger, the second
            ' block finds the row the first block just wrote and only updates it. Separate
            ' counters, @rows and @rows1, keep the two lookups apart.
            NewConn.Execute("create trigger [dbo].[TrgMobileSyncStatusVoucher] on [dbo].[tblVoucherMaster]  for insert , update, Delete  as" & _
                             "  declare @rows as int" & _
                              " declare @rows1 as int" & _
                            " Declare @CRLid as Int" & _
                            " Declare @DRLid as Int" & _
                            " DECLARE @Action as char(10)" & _
                            "     " & _
                            "            SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)" & _
                            "      AND EXISTS(SELECT * FROM DELETED) " & _
                            "      THEN '2Update'" & _
                            "   WHEN EXISTS(SELECT * FROM INSERTED)" & _
                            "     THEN '1Insert'" & _
                            "   WHEN EXISTS(SELECT * FROM DELETED)" & _
                            "      THEN '3Delete'   " & _
                            "    END)" & _
                            "    " & _
                            "  if @Action = '2Update' or @Action = '1Insert'" & _
                            "    Begin" & _
                            "    Select @DRLid = DrLid , @CRLid = CRLid from Inserted  " & _
                            "End" & _
                            "  if @Action = '3Delete'" & _
                            "    Begin" & _
                            "    Select @DRLid = DrLid , @CRLid = CRLid  from DELETED  " & _
                            "End" & _
                            "  if @drLid <>''or  @drLid <>0" & _
                            "  begin" & _
                            "  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@drLid " & _
                            "if @rows = 0" & _
                            "  begin " & _
                            "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@drLid,1,'','') " & _
                            "end " & _
                            "else " & _
                            "begin " & _
                            "Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', logindetailsid_sync_done='',billapplogindetailsid_sync_done=''    where TableName='Accounts' and refId =@drLid  end " & _
                            "End" & _
                            "  if @crLid <>'' or  @crLid <>0   " & _
                            " begin" & _
                            "  select  @rows1 = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@CrLid " & _
                            "if @rows1 = 0" & _
                            "  begin " & _
                            "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@crLid,1,'','') " & _
                            "end " & _
                            "else " & _
                            "begin " & _
                            "Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', logindetailsid_sync_done='',billapplogindetailsid_sync_done=''" & _
                            "   where TableName='Accounts' and refId =@crLid" & _
                            "  end " & _
                            " End ")
            'When a Stock Jaournal, Manufactoring Journal ,Rate Diff entry is made in the inventory then less entry wil be created in tblstockmaster but the tblItemHistory will have the entry
            NewConn.Execute("drop trigger [TrgMobileSyncStatusStock]")

            ' The parentid of the voucher type picks the label: 1 or 3 give 'Sales'; 2, 4 or 13
            ' give 'Purchase'; 1005, 16, 5, 6, 17, 41 or 20 give 'StockJournal'; any other parent
            ' gets no voucher row. Inserts and updates upsert by refID and VchTypeId; a repeat
            ' rewrites Action to '2Update'. The trigger runs after the delete, so '3Delete' is
            ' written only once no history lines remain. Removing one of three lines writes
            ' nothing for the voucher; removing the last line does. A non-zero ItemID also
            ' restamps its 'Stock' row. Each fragment ends with vbCrLf, so every embedded --
            ' comment stops at its own line.
            NewConn.Execute("CREATE trigger [dbo].[TrgMobileSyncStatusStock] on [dbo].[tblItemHistory]  after " &
                            " insert , update, Delete " &
                            " as  " & vbCrLf &
                            "                           declare @rows as int   " & vbCrLf &
                            "                           declare @rows1 as int " & vbCrLf &
                            "                           Declare @refId as Int " & vbCrLf &
                            "                         Declare @VchTypeID as Int " & vbCrLf &
                            "                         Declare @ItemID as Int " & vbCrLf &
                            "                         Declare @ParentID as Int " & vbCrLf &
                            "                         DECLARE @Action as char(10)          " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " declare @TransactionRows as int" & vbCrLf &
                            "                                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)  " & vbCrLf &
                            "                                AND EXISTS(SELECT * FROM DELETED)   " & vbCrLf &
                            "                                THEN '2Update'" & vbCrLf &
                            "                                WHEN EXISTS(SELECT * FROM INSERTED)  " & vbCrLf &
                            "                                THEN '1Insert'" & vbCrLf &
                            "                                WHEN EXISTS(SELECT * FROM DELETED)  " & vbCrLf &
                            "                                THEN '3Delete'" & vbCrLf &
                            "                         " & vbTab & "    END)  " & vbCrLf &
                            "                 if @Action = '2Update' or @Action = '1Insert'" & vbCrLf &
                            "                     begin " & vbCrLf &
                            "                      Select @refId = refID , @VchTypeID = VchTypeId, @ItemID =ItemID  from Inserted " & vbCrLf &
                            "                     End" & vbCrLf &
                            "                 if @Action = '3Delete'" & vbCrLf &
                            "                     begin " & vbCrLf &
                            "                 Select @refId = refID , @VchTypeID = VchTypeId, @ItemID =ItemID from DELETED " & vbCrLf &
                            "                     End " & vbCrLf &
                            "                Select @ParentID = parentid from tblvchtype  where vchtypeid =@vchtypeid " & vbCrLf &
                            vbTab & vbTab & vbTab & "If @ParentId = 1 or  @ParentId = 3 " & vbCrLf &
                            "            Begin " & vbCrLf &
                            "             if @Action = '2Update' or  @Action = '1Insert' " & vbCrLf &
                            "             Begin " & vbCrLf &
                            "                 select  @rows = count(*) from tblmobileSyncStatus where TableName ='Sales'  and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            "                     if @rows = 0  " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " begin " & vbCrLf &
                            "                 " & vbTab & vbTab & "   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('Sales','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'','') " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " End " & vbCrLf &
                            "                     Else " & vbCrLf &
                            "                         begin " & vbCrLf &
                            "                 " & vbTab & vbTab & vbTab & "Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='Sales' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            "                         End " & vbCrLf &
                            "                  End " & vbCrLf &
                            "                if  @Action = '3Delete' " & vbCrLf &
                            "                    Begin " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if @rows = 0  " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "begin " & vbCrLf &
                            "                 " & vbTab & vbTab & vbTab & "Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='Sales' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if @@ROWCOUNT <= 0 " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "BEGIN" & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('Sales','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'','') " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "END" & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "End " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & "End " & vbCrLf &
                            "            End " & vbCrLf &
                            vbTab & vbTab & vbTab & "If @ParentId = 2 or  @ParentId = 4 or  @ParentId = 13  " & vbCrLf &
                            "            Begin " & vbCrLf &
                            "             if @Action = '2Update' or  @Action = '1Insert' " & vbCrLf &
                            "             Begin " & vbCrLf &
                            "                 select  @rows = count(*) from tblmobileSyncStatus where TableName ='Purchase'  and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            "                     if @rows = 0  " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " begin " & vbCrLf &
                            "                 " & vbTab & vbTab & "   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('Purchase','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'','') " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " End " & vbCrLf &
                            "                     Else " & vbCrLf &
                            "                         begin " & vbCrLf &
                            "                 " & vbTab & vbTab & vbTab & "Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='Purchase' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            "                         End " & vbCrLf &
                            "                  End " & vbCrLf &
                            "                if  @Action = '3Delete' " & vbCrLf &
                            "                    Begin " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if @rows = 0  " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "begin " & vbCrLf &
                            "                 " & vbTab & vbTab & vbTab & "Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='Purchase' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if @@ROWCOUNT <= 0 " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "BEGIN" & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('Purchase','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'','') " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "END" & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "End " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & "End " & vbCrLf &
                            "            End " & vbCrLf &
                            vbTab & vbTab & vbTab & "If @ParentId = 1005 or  @ParentId = 16 or  @ParentId = 5 or  @ParentId = 6 or  @ParentId = 17 or  @ParentId = 41 or  @ParentId = 20 " & vbCrLf &
                            "            Begin " & vbCrLf &
                            "             if @Action = '2Update' or  @Action = '1Insert' " & vbCrLf &
                            "             Begin " & vbCrLf &
                            "                 select  @rows = count(*) from tblmobileSyncStatus where TableName ='StockJournal'  and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            "                     if @rows = 0  " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " begin " & vbCrLf &
                            "                 " & vbTab & vbTab & "   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('StockJournal','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'','') " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " End " & vbCrLf &
                            "                     Else " & vbCrLf &
                            "                         begin " & vbCrLf &
                            "                 " & vbTab & vbTab & vbTab & "Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='StockJournal' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            "                         End " & vbCrLf &
                            "                  End " & vbCrLf &
                            "                if  @Action = '3Delete' " & vbCrLf &
                            "                    Begin " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if @rows = 0  " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "begin " & vbCrLf &
                            "                 " & vbTab & vbTab & vbTab & "Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='StockJournal' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "if @@ROWCOUNT <= 0 " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "BEGIN" & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('StockJournal','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'','') " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "END" & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "End " & vbCrLf &
                            vbTab & vbTab & vbTab & vbTab & vbTab & "End " & vbCrLf &
                            "            End " & vbCrLf &
                            "                   if  @ItemId <> 0 and @ItemId <> ''  " & vbCrLf &
                            "                        Begin " & vbCrLf &
                            "                    select  @rows1 = count(*) from tblmobileSyncStatus where TableName = 'Stock'  and ItemId = @ItemId " & vbCrLf &
                            "                     if @rows1 = 0  " & vbCrLf &
                            "                     begin " & vbCrLf &
                            "                 " & vbTab & "   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, SyncStatus,Itemid,logindetailsid_sync_done,billapplogindetailsid_sync_done) values ('Stock','Changed',getdate(),getdate(), 1,@Itemid,'','') " & vbCrLf &
                            "                     End " & vbCrLf &
                            "                     Else " & vbCrLf &
                            "                         begin " & vbCrLf &
                            "                 " & vbTab & "   Update tblmobileSyncStatus set  Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='',billapplogindetailsid_sync_done=''  where TableName='Stock'  and ItemId = @Itemid " & vbCrLf &
                            "                         End " & vbCrLf &
                            "                       End ")


            ' Adds a numeric flag column to tblItemHistory. If the column already exists from an
            ' earlier install, the ALTER errors and is skipped, and the update below still runs.
            NewConn.Execute("Alter table tblItemHistory Add blnUpdateForMobileSync numeric")
            ' Sets the flag to 1 on every existing history row, on each install and not only the
            ' first. The stock trigger already exists at this point, so this update fires it once
            ' as '2Update'. With many rows updated, the variables take one row's values, so only
            ' one voucher and one item get a status row from this statement.
            NewConn.Execute("Update tblItemHistory Set blnUpdateForMobileSync = 1")

        Else
            ' Removal drops the same five triggers, each in its own statement, so a trigger that
            ' is already absent does not stop the others from being dropped. The flag column and
            ' any rows already written to tblmobileSyncStatus are left as they are.
            NewConn.Execute("drop trigger [TrgMobileSyncStatusOrder]")
            NewConn.Execute("drop trigger [TrgMobileSyncStatusLedger]")
            NewConn.Execute("drop trigger [TrgMobileSyncStatusVoucher]")
            NewConn.Execute("drop trigger [TrgMobileSyncStatusStock]")
            NewConn.Execute("drop trigger [TrgMobileSyncStatusUser]")
        End If
        ' Reached even after failed statements because of On Error Resume Next, so the wait cursor
        ' set at the start is cleared on both branches.
        Me.Cursor = Cursors.Default

    End Sub

End Class
