' Installs SQL Server audit triggers that record inserts, updates and deletes on master tables as
' rows in tbluserLog. One method opens a sqlControl and, table by table, runs DROP TRIGGER and
' then CREATE TRIGGER as separate Execute calls, because CREATE TRIGGER must begin its own batch.
' On Error Resume Next carries the run past any failing statement, so triggers that do not yet
' exist on a fresh database do not stop it. Each trigger classifies the statement, reads one row's
' name, id, user, system name and update stamp, looks up the user name, and writes one log row
' tagged with fixed codes.
Imports System.Xml
Imports InventoryBiz.BusinessLogic
Imports System.Drawing.Printing

Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole set of audit triggers in one pass and reports nothing back to the caller.
    ''' Each table maps to a fixed code that is written to both VchtypeId and parentVchtypeId: item
    ''' 502, category 514, agent 501, area 521, account group 506, user master 512, cost centre 507,
    ''' currency 508, employee 503, group item 528, tax class and currency detail 505, pay
    ''' categories 511, HSN 516, ledger 504, 519 or 520, voucher type and its settings 510, user
    ''' group 513, unit 515, tax mode 526, manufacturer 518, product group 517, states 525,
    ''' messaging 527, offer 77. Changing a code here changes every future log row for that table.
    ''' </summary>
    Private Sub userlogtrigger()
        ' With this in force, an error in any Execute is swallowed and control moves on to the
        ' next statement. The first run against a database therefore completes even though every
        ' DROP TRIGGER fails, because none of the triggers exists yet. The same holds for a
        ' failing CREATE: its drop has already run, so that table is left with no audit trigger,
        ' and nothing signals it. After editing any trigger text, check the table's triggers in
        ' the database; this method does not report the failure.
        On Error Resume Next
        ' One instance sends all fifty statements below, two per trigger, in the order written;
        ' each is fixed text with no parameters. Each pair touches only its own trigger and table,
        ' so pairs can be reordered, added or removed without affecting the others. Inside a pair,
        ' however, the drop must stay ahead of the create.
        Dim SqlC As New sqlControl

        ' The flag is set once on the single instance, before the first Execute, so every drop and
        ' create below runs under it. No Execute result is read and nothing is checked after the
        ' last statement, so whether the method succeeded has to be confirmed by inspecting the
        ' triggers on each table in the database. Keep this line ahead of any statement added at
        ' the top of the method.
        SqlC.ShowExceptionAutomatically = False


        ' Each trigger is dropped before it is created because CREATE TRIGGER fails when a trigger
        ' of that name already exists; dropping first lets the method be rerun after the trigger
        ' text changes. Dropping removes only the trigger. Rows already in tbluserLog stay, and no
        ' existing rows of tblItemMaster are back-filled into the log when the trigger is
        ' recreated. On the very first run this statement errors and is skipped.
        SqlC.Execute("Drop Trigger Trg_ItemmasterUserLog")

        ' Declared FOR DELETE, so the server fires it after deletes on tblItemMaster. @Action
        ' comes from the two pseudo-tables: rows in both INSERTED and DELETED give 'U', rows only
        ' in INSERTED give 'I', and rows only in DELETED give 'D'. A statement touching no rows
        ' leaves @Action NULL, so no branch runs. Example: deleting item 'Green Tea', code 'GT01',
        ' id 55 logs NewData 'Green Tea', Action 'Delete', ActionDescription 'Deleted Item Green
        ' Tea', both codes 502, UniqueFiledValue 'GT01', RefId 55 and WindowName 'ItemMaster'.
        SqlC.Execute("Create trigger [dbo].[Trg_ItemmasterUserLog]  ON  [dbo].[tblItemMaster] for Delete  as  " _
                     & "Declare @ItemName Varchar(100)  " _
                     & "Declare @ItemId Int  " _
                     & "Declare @ItemCode varchar(50)  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int  " _
                     & "Declare @Systemname Varchar(50)  " _
                     & "Declare @Lastdate Datetime  " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)      " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                    AND EXISTS(SELECT * FROM DELETED)                                 THEN 'U' " _
                     & vbTab & vbTab & vbTab & "WHEN EXISTS(SELECT * FROM INSERTED)                                     THEN 'I'" _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & "                       WHEN EXISTS(SELECT * FROM DELETED)                               THEN 'D'           END) " _
                     & vbTab & "if @Action = 'U' or @Action = 'I'    " _
                     & vbTab & "begin" & vbTab & vbTab _
                     & " Select @ItemName = Itemname , @ItemCode = ItemCode , @ItemId = itemID ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & "end " _
                     & vbTab & "if @Action = 'D'     " _
                     & vbTab & "begin" & vbTab & vbTab _
                     & " Select @ItemName = Itemname , @ItemCode = ItemCode , @ItemId = itemID,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username)" _
                     & " values (@ItemName , @Lastdate ,@LastTime ,'Delete','Deleted Item ' + @Itemname , 502 , 502,@ItemCode,@ItemId , @UserID ,@Systemname,'ItemMaster' ,@Username )  " _
                     & vbTab & "end " _
                     & vbTab & "if @Action = 'I'  " _
                     & vbTab & "begin " _
                     & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username)" _
                     & " values (@ItemName , @Lastdate ,@LastTime  ,'Insert','Insert New Item ' + @Itemname ,502,502,@ItemCode,@ItemId , @UserID ,@Systemname,'ItemMaster',@Username)  " _
                     & vbTab & "end " _
                     & vbTab & "if @Action = 'U'  " _
                     & vbTab & "begin " _
                     & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username)" _
                     & " values (@ItemName ,  @Lastdate ,@LastTime ,'Update','Updated Item ' + @Itemname,502,502,@ItemCode,@ItemId  , @UserID ,@Systemname,'ItemMaster',@Username)  " _
                     & vbTab & "end ")

        ' The drop and the create must name the same trigger; here both use
        ' [dbo].[Trg_CategoryUserLog]. If one name is edited without the other, the old trigger is
        ' never removed. The create then fails on every run after the first, and the error is
        ' skipped without notice, so the old definition keeps running.
        SqlC.Execute("Drop trigger [dbo].[Trg_CategoryUserLog] ")

        ' Fires for inserts, updates and deletes on tblCategories. For 'I' and 'U' the values come
        ' from INSERTED, which is the new state of the row. For 'D' they come from DELETED, which
        ' is the removed row. Each firing writes one log row, even when the statement touched many
        ' rows: a SELECT that assigns variables over several rows leaves them holding the values
        ' of one of those rows. Example: renaming category id 7 to 'Spices' logs 'Update',
        ' 'Updated category Spices', codes 514, UniqueFiledValue 'Spices', RefId 7 and window
        ' 'Category'.
        SqlC.Execute("Create trigger [dbo].[Trg_CategoryUserLog]  ON  [dbo].tblCategories for Insert,update,Delete  as  " _
                     & "Declare @CategoryName Varchar(100)  " _
                     & "Declare @CategoryID Int  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int  " _
                     & "Declare @Systemname Varchar(50)  " _
                     & "Declare @Lastdate Datetime  " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)   " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)          AND EXISTS(SELECT * FROM DELETED)                            THEN 'U'        " _
                     & vbTab & "WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & "WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & " if @Action = 'U' or @Action = 'I'     " _
                     & "begin" & vbTab & vbTab & vbTab & " " _
                     & " Select @CategoryName = Category , @CategoryID  = categoryId" _
                     & " ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & " end " _
                     & " if @Action = 'D'     " _
                     & " begin" & vbTab & vbTab & vbTab & " " _
                     & " Select @CategoryName = Category , @CategoryID  = categoryId" _
                     & " ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@CategoryName , @Lastdate ,@LastTime ,'Delete','Deleted category ' + @CategoryName , 514 , 514,@CategoryName,@categoryId , @UserID ,@Systemname,'Category' ,@Username )  " _
                     & " end " _
                     & vbTab & "if @Action = 'I'  " _
                     & vbTab & "begin " _
                     & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId ," _
                     & " parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username)" _
                     & " values (@CategoryName , @Lastdate ,@LastTime  ,'Insert','Insert New category ' + @CategoryName" _
                     & " ,514,514,@CategoryName,@categoryId , @UserID ,@Systemname,'Category',@Username)  " _
                     & vbTab & "end " _
                     & vbTab & "if @Action = 'U'  " _
                     & vbTab & "begin " _
                     & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId ," _
                     & " parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username)" _
                     & " values (@CategoryName ,  @Lastdate ,@LastTime ,'Update','Updated category ' + @CategoryName" _
                     & ",514,514,@CategoryName,@categoryId  , @UserID ,@Systemname,'Category',@Username)  " _
                     & vbTab & "end ")

        ' Each DROP names only a trigger that this method itself creates. Any other trigger on
        ' tblAgent with a different name therefore stays in place and keeps firing beside the
        ' rebuilt one. Like the item trigger, the agent trigger logs a code column, AgentCode, as
        ' UniqueFiledValue rather than the name; most of the other triggers use the name or the
        ' numeric id there.
        SqlC.Execute("Drop trigger [dbo].[Trg_AgentUserLog]")

        ' Reads AgentName, AgentId and AgentCode plus the shared audit columns. DateOf and Timeof
        ' come from the row's own LastUpdateDate and LastUpdateTime, not from the server clock, so
        ' for a delete they hold the last time the row was saved before it was removed. Example:
        ' inserting agent 'North Desk', code 'AG9', id 14 logs 'Insert', 'Insert New Agent North
        ' Desk', codes 501, UniqueFiledValue 'AG9', RefId 14 and window 'Agent'. If AgentName is
        ' NULL, the + concatenation makes ActionDescription NULL under the default
        ' CONCAT_NULL_YIELDS_NULL setting.
        SqlC.Execute("Create trigger [dbo].[Trg_AgentUserLog]  ON  [dbo].tblAgent for Insert,update,Delete  as  " _
                     & "Declare @AgentName Varchar(100)  " _
                     & "Declare @AgentCode Varchar(100)  " _
                     & "Declare @AgentID Int  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int  " _
                     & "Declare @Systemname Varchar(50)  " _
                     & "Declare @Lastdate Datetime  " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)                      " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                  AND EXISTS(SELECT * FROM DELETED)                                                       THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & " WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & " WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @AgentName = AgentName , @AgentID  = AgentId ,@AgentCode  = AgentCode" _
                     & " ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @AgentName = AgentName , @AgentID  = AgentId ,@AgentCode  = AgentCode" _
                     & " ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId ," _
                     & " parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@AgentName , @Lastdate" _
                     & " ,@LastTime ,'Delete','Deleted Agent ' + @AgentName , 501 , 501,@AgentCode,@AgentId , @UserID ,@Systemname,'Agent' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog" _
                     & " (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId ," _
                     & " parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username)" _
                     & " values (@AgentName , @Lastdate ,@LastTime  ,'Insert','Insert New Agent ' + @AgentName" _
                     & " ,501,501,@AgentCode,@AgentId , @UserID ,@Systemname,'Agent',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog" _
                     & " (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId ," _
                     & " parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username)" _
                     & " values (@AgentName ,  @Lastdate ,@LastTime ,'Update','Updated Agent ' + @AgentName" _
                     & ",501,501,@AgentCode,@AgentId  , @UserID ,@Systemname,'Agent',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")


        ' Between this drop and the create that follows, no trigger exists on tblArea, so changes
        ' made to it in that moment are not logged. Running the method while users edit areas can
        ' therefore leave gaps in the log. Every table's drop and create are separated the same
        ' way, so the same holds table by table throughout the method.
        SqlC.Execute("Drop trigger [dbo].[Trg_AreaUserLog] ")
        ' Reads Area and AreaID. The area name goes into NewData and the description, while
        ' UniqueFiledValue and RefId both receive the numeric AreaID. Example: deleting area 'East
        ' Zone' with id 3 logs 'Delete', 'Deleted Area East Zone', codes 521, UniqueFiledValue 3,
        ' RefId 3 and window 'Area'. An update that changes several areas in one statement still
        ' yields a single 'Update' row, which carries the values of whichever INSERTED row the
        ' SELECT assigned last.
        SqlC.Execute("Create trigger [dbo].[Trg_AreaUserLog]  ON  [dbo].tblArea for Insert,update,Delete  as  " _
                     & "Declare @AreaName Varchar(100)  " _
                     & "Declare @AreaCode Varchar(100)  " _
                     & "Declare @AreaID Int  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int  " _
                     & "Declare @Systemname Varchar(50)  " _
                     & "Declare @Lastdate Datetime  " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)                     " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                      AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'    " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & " Select @AreaName = Area , @AreaID  = AreaID  ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin " _
                     & vbTab & vbTab & vbTab & " Select @AreaName = Area , @AreaID  = AreaID, @UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@AreaName , @Lastdate ,@LastTime ,'Delete','Deleted Area ' + @AreaName , 521 , 521,@AReaId,@AReaId , @UserID ,@Systemname,'Area' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@AreaName , @Lastdate ,@LastTime  ,'Insert','Insert New Area ' + @AreaName ,521,521,@AReaId,@AReaId , @UserID ,@Systemname,'Area',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@AreaName ,  @Lastdate ,@LastTime ,'Update','Updated Area ' + @AreaName,521,521,@AReaId,@AReaId  , @UserID ,@Systemname,'Area',@Username) " _
                     & vbTab & vbTab & vbTab & "end")
        ' A drop can fail for reasons other than a missing trigger, such as lack of permission.
        ' With errors ignored, the create that follows then fails too, because the old trigger is
        ' still there, and the old definition keeps running unchanged. The account group trigger
        ' reads AccountGroup, AccountGroupId and Nature from the changed row.
        SqlC.Execute("Drop trigger [dbo].[Trg_AccountGroupUserLog]  ")

        ' The trigger runs inside the transaction of the statement that fired it. An error in the
        ' log INSERT, such as a tbluserLog column being renamed, therefore makes the original
        ' change to tblAccountGroup fail as well. Example: updating account group 'Sundry
        ' Expenses' with id 21 logs 'Update', 'Updated Account Group Sundry Expenses', codes 506,
        ' UniqueFiledValue 21, RefId 21 and window 'AccountGroup'. For a delete, the same values
        ' come from DELETED and are written inside the 'D' block.
        SqlC.Execute("Create trigger [dbo].[Trg_AccountGroupUserLog]  ON  [dbo].tblAccountGroup for Insert,update,Delete  as  " _
                     & "Declare @AccountGroup Varchar(100)  " _
                     & "Declare @Nature Varchar(100)  " _
                     & "Declare @AccountGroupId Int  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int   " _
                     & "Declare @Systemname Varchar(50)   " _
                     & "Declare @Lastdate Datetime   " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)        " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                    AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'" _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'" _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)" _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'    " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " Select @AccountGroup = AccountGroup  " _
                     & ", @AccountGroupId  = AccountGroupId , @Nature = Nature   ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select  @AccountGroup = AccountGroup  , @AccountGroupId  = AccountGroupId , @Nature = Nature, @UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@AccountGroup , @Lastdate ,@LastTime ,'Delete','Deleted Account Group ' + @AccountGroup , 506 , 506,@AccountGroupID,@AccountGroupID , @UserID ,@Systemname,'AccountGroup' ,@Username ) " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@AccountGroup , @Lastdate ,@LastTime  ,'Insert','Insert New Account Group ' + @AccountGroup ,506,506,@AccountGroupID,@AccountGroupID , @UserID ,@Systemname,'AccountGroup',@Username) " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@AccountGroup ,  @Lastdate ,@LastTime ,'Update','Updated Account Group ' + @AccountGroup,506,506,@AccountGroupID,@AccountGroupID  , @UserID ,@Systemname,'AccountGroup',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")


        ' The next pair rebuilds the trigger on tblUserMaster, the same table that every other
        ' trigger queries for the user name. Its code 512 and WindowName 'Change Password' tag
        ' every insert, update and delete on the user table, not only changes to a password
        ' column. A report looking for password changes by that window name therefore also sees
        ' new and removed users.
        SqlC.Execute("Drop trigger [dbo].[Trg_UserPasswordUserLog] ")

        ' The column mapping here differs from the other triggers. The table's UserID column
        ' becomes @userNameId and goes to RefId, while its ID column is read into @UserID, used
        ' for the user-name lookup and written as the log's UserId. Example: updating a row with
        ' UserName 'clerk2', UserID 8 and ID 1 logs 'Update', 'Updated User Password  clerk2',
        ' codes 512, UniqueFiledValue 'clerk2', RefId 8 and UserId 1. Username is taken from
        ' whichever tbluserMaster row has userID 1.
        SqlC.Execute("Create trigger [dbo].[Trg_UserPasswordUserLog]  ON  [dbo].tblUserMaster for Insert,update,Delete  as  " _
                     & "Declare @UserChangeName Varchar(100)  " _
                     & "Declare @userNameId Int  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int  " _
                     & "Declare @Systemname Varchar(50)  " _
                     & "Declare @Lastdate Datetime  " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)        " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                     AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @UserChangeName = UserName   , @userNameId = UserID   ,@UserID =ID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @UserChangeName = UserName   , @userNameId = UserID, @UserID =ID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@UserChangeName , @Lastdate ,@LastTime ,'Delete','Deleted User Password change ' + @UserChangeName , 512 , 512,@UserChangeName,@userNameId , @UserID ,@Systemname,'Change Password' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@UserChangeName , @Lastdate ,@LastTime  ,'Insert','Insert New User Password ' + @UserChangeName ,512,512,@UserChangeName,@userNameId , @UserID ,@Systemname,'Change Password',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@UserChangeName ,  @Lastdate ,@LastTime ,'Update','Updated User Password  ' + @UserChangeName,512,512,@UserChangeName,@userNameId  , @UserID ,@Systemname,'Change Password',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")

        ' The trigger text names columns that tblcostcentre must have: CCNAME, CCID, UserID,
        ' SystemName, LastUpdateDate and LastUpdateTime. If any of them is renamed in the table
        ' without editing this text, the trigger raises an error when it fires. That error fails
        ' the statement that fired it.
        SqlC.Execute("Drop trigger [dbo].[Trg_CostCentreUserLog]")

        ' Logs CCNAME as the name and CCID as both UniqueFiledValue and RefId. The description
        ' wording differs by action: 'Deleted Cost Centre Name  ', 'Insert New Cost Center  ' and
        ' 'Updated Cost Center  '. Filters should therefore rely on [Action] and VchtypeId rather
        ' than on the description text. Example: inserting cost centre 'Branch A' with id 4 logs
        ' 'Insert', 'Insert New Cost Center  Branch A', codes 507, UniqueFiledValue 4, RefId 4 and
        ' window 'Cost Centre'.
        SqlC.Execute("Create trigger [dbo].[Trg_CostCentreUserLog]  ON  [dbo].tblcostcentre for Insert,update,Delete  as  " _
                     & "Declare @CostCentreName Varchar(100)  " _
                     & "Declare @CCId Int  " _
                     & "DECLARE @Action as char(1)   " _
                     & "Declare @UserID int  " _
                     & "Declare @Systemname Varchar(50)  " _
                     & "Declare @Lastdate Datetime  " _
                     & "Declare @Lasttime Datetime  " _
                     & "Declare @Username Varchar(50)             " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                       AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @CostCentreName = CCNAME   , @CCID = CCID ,@UserID = UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @CostCentreName = CCNAME   , @CCID = CCID,@UserID = UserID, @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@CostCentreName , @Lastdate ,@LastTime ,'Delete','Deleted Cost Centre Name  ' + @CostCentreName , 507 , 507,@ccid,@ccid , @UserID ,@Systemname,'Cost Centre' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@CostCentreName , @Lastdate ,@LastTime  ,'Insert','Insert New Cost Center  ' + @CostCentreName ,507,507,@ccid,@ccid , @UserID ,@Systemname,'Cost Centre',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@CostCentreName ,  @Lastdate ,@LastTime ,'Update','Updated Cost Center  ' + @CostCentreName,507,507,@ccid,@ccid  , @UserID ,@Systemname,'Cost Centre',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")

        ' Username and Systemname are declared Varchar(50), and the name variables Varchar(100).
        ' Assigning a longer value to a T-SQL variable cuts it to the declared length without an
        ' error, so long names reach the log shortened. The currency trigger takes its name from
        ' the FormalName column.
        SqlC.Execute("Drop trigger [dbo].[Trg_CurrencyUserLog]")

        ' Reads FormalName and CurrencyID and logs the id as both UniqueFiledValue and RefId.
        ' Example: deleting currency 'Euro' with id 2 logs NewData 'Euro', 'Delete', 'Deleted
        ' Currency   Euro', codes 508, UniqueFiledValue 2, RefId 2 and window 'Currency'. The user
        ' name is looked up only after the row values are read, because the lookup needs @UserId
        ' from the same SELECT.
        SqlC.Execute("Create trigger [dbo].[Trg_CurrencyUserLog]  ON  [dbo].tblCurrency for Insert,update,Delete  as  " _
                     & "Declare @CurrencyName Varchar(100)   " _
                     & "Declare @CurrencyId Int   " _
                     & "DECLARE @Action as char(1)    " _
                     & "Declare @UserID int   " _
                     & "Declare @Systemname Varchar(50)   " _
                     & "Declare @Lastdate Datetime   " _
                     & "Declare @Lasttime Datetime   " _
                     & "Declare @Username Varchar(50)             " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                      AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'  " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'  " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'      " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @CurrencyName = FormalName   , @CurrencyID = CurrencyID ,@UserID = UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED   " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @CurrencyName = FormalName   , @CurrencyID = CurrencyID ,@UserID = UserID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@CurrencyName , @Lastdate ,@LastTime ,'Delete','Deleted Currency   ' + @CurrencyName , 508 , 508,@CurrencyId,@CurrencyId , @UserID ,@Systemname,'Currency' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@CurrencyName , @Lastdate ,@LastTime  ,'Insert','Insert New Currency   ' + @CurrencyName ,508,508,@CurrencyId,@CurrencyId , @UserID ,@Systemname,'Currency',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@CurrencyName ,  @Lastdate ,@LastTime ,'Update','Updated Currency  ' + @CurrencyName,508,508,@CurrencyId ,@CurrencyId  , @UserID ,@Systemname,'Currency',@Username)  " _
                     & vbTab & vbTab & vbTab & "end")
        ' The log's UserId is whatever UserID the changed row carries, not the database login that
        ' ran the statement. An update that does not also set UserID is therefore logged under the
        ' previous editor. The employee trigger reads the name column and EmpID.
        SqlC.Execute("Drop trigger [dbo].[Trg_EmployeeUserLog]")

        ' Logs name as NewData and EmpID as both UniqueFiledValue and RefId. Example: updating
        ' employee 'R. Menon' with EmpID 17 logs 'Update', 'Updated Employee  R. Menon', codes
        ' 503, UniqueFiledValue 17, RefId 17 and window 'Employee'. For 'I' and 'U' the read block
        ' runs first and the matching insert block afterwards. For 'D', reading and inserting
        ' happen together inside the delete block.
        SqlC.Execute("Create trigger [dbo].[Trg_EmployeeUserLog]  ON  [dbo].tblemployee for Insert,update,Delete  as  " _
                     & "Declare @EmployeeName Varchar(100) " _
                     & vbTab & "Declare @EmployeeId Int " _
                     & vbTab & "DECLARE @Action as char(1)  " _
                     & vbTab & "Declare @UserID int " _
                     & vbTab & "Declare @Systemname Varchar(50) " _
                     & vbTab & "Declare @Lastdate Datetime " _
                     & vbTab & "Declare @Lasttime Datetime " _
                     & vbTab & "Declare @Username Varchar(50)          " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                    AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & " Select @EmployeeName = name   , @EmployeeId =EmpID ,@UserID = UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & "end " _
                     & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & " Select  @EmployeeName = name   , @EmployeeId =EmpID ,@UserID = UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@EmployeeName , @Lastdate ,@LastTime ,'Delete','Deleted Employee   ' + @EmployeeName , 503 , 503,@EmployeeId ,@EmployeeId , @UserID ,@Systemname,'Employee' ,@Username )  " _
                     & vbTab & vbTab & "end " _
                     & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & "begin " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@EmployeeName , @Lastdate ,@LastTime  ,'Insert','Insert New Employee   ' + @EmployeeName ,503,503,@EmployeeId,@EmployeeId , @UserID ,@Systemname,'Employee',@Username)  " _
                     & vbTab & vbTab & "end " _
                     & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & "begin " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@EmployeeName ,  @Lastdate ,@LastTime ,'Update','Updated Employee  ' + @EmployeeName,503,503,@EmployeeId ,@EmployeeId  , @UserID ,@Systemname,'Employee',@Username)  " _
                     & vbTab & vbTab & "end")

        ' Whitespace and tab characters inside these strings mean nothing to SQL Server. What
        ' matters is that a space or a vbTab separates tokens wherever two string pieces join,
        ' because a join with neither would glue, for example, a type name and the next Declare
        ' into one token. The group item trigger is the first one here that looks up names in
        ' another table.
        SqlC.Execute("Drop trigger [dbo].[Trg_GroupItemUserLog] ")

        ' Reads FinishedItemId, RawMaterialItemID and the row's own ID, then looks up both item
        ' names in tblitemmaster. If an id has no match, its name variable stays NULL, which makes
        ' NewData NULL. Example: a row with ID 3 linking finished item 40 'Cake' to raw item 12
        ' 'Flour' logs NewData 'Cake Flour', 'Insert New Group Item   Cake Flour', codes 528,
        ' UniqueFiledValue 40 and RefId 3. UniqueFiledValue holds the finished item id, and RefId
        ' holds the link row id.
        SqlC.Execute("create trigger [dbo].[Trg_GroupItemUserLog]  ON  [dbo].tblGroupItemMaster for Insert,update,Delete  as " _
                     & vbTab & "Declare @FinishedItemName Varchar(100)  " _
                     & vbTab & "Declare @FinishedItemId int " _
                     & vbTab & "Declare @RawItemId Int " _
                     & vbTab & "Declare @RawItemName Varchar(100) " _
                     & vbTab & "Declare @ID int " _
                     & vbTab & "Declare @Unit  Varchar(50) " _
                     & vbTab & "Declare @Action as char(1)  " _
                     & vbTab & "Declare @UserID int " _
                     & vbTab & "Declare @Systemname Varchar(50) " _
                     & vbTab & "Declare @Lastdate Datetime " _
                     & vbTab & "Declare @Lasttime Datetime " _
                     & vbTab & "Declare @Username Varchar(50)           " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                     AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @FinishedItemId = FinishedItemId   , @RawItemId =RawMaterialItemID ,@ID = ID  ,@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " select @FinishedItemName = ItemName from tblitemmaster where Itemid = @FinishedItemId " _
                     & vbTab & vbTab & vbTab & "  select @RawItemName = ItemName from tblitemmaster where Itemid = @RawItemId " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @FinishedItemId = FinishedItemId   , @RawItemId =RawMaterialItemID ,@ID = ID,@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "   select @FinishedItemName = ItemName from tblitemmaster where Itemid = @FinishedItemId " _
                     & vbTab & vbTab & vbTab & "    select @RawItemName = ItemName from tblitemmaster where Itemid = @RawItemId " _
                     & vbTab & vbTab & vbTab & " Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@FinishedItemName   + ' ' + @RawItemName  , @Lastdate ,@LastTime ,'Delete','Deleted Group Item   ' + @FinishedItemName   + ' ' + @RawItemName  , 528 , 528,@FinishedItemId ,@ID , @UserID ,@Systemname,'GroupItem' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@FinishedItemName   + ' ' + @RawItemName  , @Lastdate ,@LastTime  ,'Insert','Insert New Group Item   ' + @FinishedItemName   + ' ' + @RawItemName  ,528,528,@FinishedItemId,@ID , @UserID ,@Systemname,'GroupItem',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@FinishedItemName   + ' ' + @RawItemName  ,  @Lastdate ,@LastTime ,'Update','Updated Group Item  ' + @FinishedItemName   + ' ' + @RawItemName ,528,528,@FinishedItemId ,@ID  , @UserID ,@Systemname,'GroupItem',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")

        ' The tax class trigger builds one composite text value from several numeric columns. Its
        ' statement therefore contains CAST calls that turn each rate into a Varchar(10) before
        ' concatenating it.
        SqlC.Execute("Drop trigger [dbo].[Trg_TaxclassUserLog]")

        ' UniqueFiledValue is 'Tax class ' followed by the name and the four rates, each separated
        ' by a space. Example: TaxName 'GST5' with CGSTTaxPer 2.5, SGSTTaxPer 2.5, IGSTTaxPer 5,
        ' VAT 0 and id 9 logs NewData 'GST5', codes 505, UniqueFiledValue 'Tax class GST5 2.5 2.5
        ' 5 0', RefId 9 and window 'Taxclass'. If any rate or the name is NULL, the whole
        ' composite becomes NULL.
        SqlC.Execute("create trigger [dbo].[Trg_TaxclassUserLog]  ON  [dbo].tblTaxclass for Insert,update,Delete  as " _
                     & vbTab & "Declare @TaxClassName Varchar(100) " _
                     & vbTab & "Declare @TaxClassID int " _
                     & vbTab & "Declare @CGSTTaxPer Float " _
                     & vbTab & "Declare @SGSTTaxPer Float " _
                     & vbTab & "Declare @IGSTTaxPer Float " _
                     & vbTab & "Declare @VAT Float " _
                     & vbTab & "Declare @ID int " _
                     & vbTab & "Declare @Unit  Varchar(50) " _
                     & vbTab & "Declare @Action as char(1)  " _
                     & vbTab & "Declare @UserID int  " _
                     & vbTab & "Declare @Systemname Varchar(50)  " _
                     & vbTab & "Declare @Lastdate Datetime  " _
                     & vbTab & "Declare @Lasttime Datetime  " _
                     & vbTab & "Declare @Username Varchar(50)             " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                     AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'  " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'  " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @TaxClassName = TaxName   , @TaxClassID =TaxClassID ,@CGSTTaxPer=CGSTTaxPer,@SGSTTaxPer=SGSTTaxPer,@IGSTTaxPer=IGSTTaxPer,@VAT=VAT,@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'      " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @TaxClassName = TaxName   , @TaxClassID =TaxClassID ,@CGSTTaxPer=CGSTTaxPer,@SGSTTaxPer=SGSTTaxPer,@IGSTTaxPer=IGSTTaxPer,@VAT=VAT ,@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted   " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & "  Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@TaxClassName   , @Lastdate ,@LastTime ,'Delete','Deleted Tax class ' + @TaxClassName   , 505 , 505, 'Tax class ' + @TaxClassName   + ' ' + cast(@CGSTTaxPer as Varchar(10)) + ' ' +cast( @SGSTTaxPer as Varchar(10))  + ' ' + cast( @IGSTTaxPer as Varchar(10)) + ' ' + cast( @VAT as Varchar(10)) ,@taxclassID , @UserID ,@Systemname,'Taxclass' ,@Username )   " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'   " _
                     & vbTab & vbTab & vbTab & "begin          " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@TaxClassName   , @Lastdate ,@LastTime  ,'Insert','Insert New Tax Class ' + @TaxClassName    ,505,505,'Tax class ' + @TaxClassName   + ' ' + cast(@CGSTTaxPer as Varchar(10)) + ' ' +cast( @SGSTTaxPer as Varchar(10))  + ' ' + cast( @IGSTTaxPer as Varchar(10)) + ' ' + cast( @VAT as Varchar(10)),@TaxClassID , @UserID ,@Systemname,'Taxclass',@Username)   " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'   " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@TaxClassName    ,  @Lastdate ,@LastTime ,'Update','Updated Tax Class ' + @TaxClassName   ,505,505,'Tax class ' + @TaxClassName   + ' ' + cast(@CGSTTaxPer as Varchar(10)) + ' ' +cast( @SGSTTaxPer as Varchar(10))  + ' ' + cast( @IGSTTaxPer as Varchar(10)) + ' ' + cast( @VAT as Varchar(10)) ,@TaxClassID  , @UserID ,@Systemname,'Taxclass',@Username)   " _
                     & vbTab & vbTab & vbTab & "end  ")


        ' Currency detail rows share code 505 with the tax class rows above. Only WindowName
        ' ('CURRENCY EXCHANGE' against 'Taxclass') and the description text tell them apart, so a
        ' query selecting by VchtypeId 505 returns both kinds.
        SqlC.Execute("Drop trigger [dbo].[Trg_CurrencyDetailUserLog]")

        ' Reads CurrencyDetailID, CurrencyID, Conversion and VchDate, then looks up the currency's
        ' FormalName in tblCurrency. NewData joins the name and the detail id. Example: detail 12
        ' of currency 'Euro' gives NewData 'Euro 12', description 'Updated Currency details Euro'
        ' and RefId 12. UniqueFiledValue is 'Currency Details Euro ' followed by VchDate and
        ' Conversion, each cast to at most ten characters. If CurrencyID matches no currency, the
        ' name stays NULL and NewData becomes NULL.
        SqlC.Execute("create trigger [dbo].[Trg_CurrencyDetailUserLog]  ON  [dbo].tblCurrencyDetail for Insert,update,Delete  as " _
                     & vbTab & "Declare @CurrencyDetailID int  " _
                     & vbTab & "Declare @CurrencyID Int" _
                     & vbTab & "Declare @CurrencyName varchar(50) " _
                     & vbTab & "Declare @VchDate  Datetime " _
                     & vbTab & "Declare @Conversion  Float " _
                     & vbTab & "Declare @Action as char(1)  " _
                     & vbTab & "Declare @UserID int " _
                     & vbTab & "Declare @Systemname Varchar(50) " _
                     & vbTab & "Declare @Lastdate Datetime " _
                     & vbTab & "Declare @Lasttime Datetime " _
                     & vbTab & "Declare @Username Varchar(50)           " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                     AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @CurrencyDetailID = CurrencyDetailID   , @CurrencyID =CurrencyID ,@Conversion=Conversion, @VchDate = VchDate ,@UserID=UserID" _
                     & "  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " Select @CurrencyName=FormalName  from tblCurrency where CurrencyID = @CurrencyID " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @CurrencyDetailID = CurrencyDetailID   , @CurrencyID =CurrencyID ,@Conversion=Conversion, @VchDate = VchDate,@UserID=UserID  " _
                     & " , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "   Select @CurrencyName=FormalName  from tblCurrency where CurrencyID = @CurrencyID " _
                     & vbTab & vbTab & vbTab & "  Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@CurrencyName + ' ' + cast(@CurrencyDetailID as Varchar(10))  , @Lastdate ,@LastTime ,'Delete','Deleted Currency details  ' + @CurrencyName    , 505 , 505, 'Currency Details ' + @CurrencyName   + ' ' + cast(@vchDate as Varchar(10)) + ' ' +cast( @conversion as Varchar(10))   ,@CurrencyDetailID , @UserID ,@Systemname,'CURRENCY EXCHANGE' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@CurrencyName + ' ' + cast(@CurrencyDetailID as Varchar(10))   , @Lastdate ,@LastTime  ,'Insert','Insert New Currency details ' + @CurrencyName    ,505,505,'Currency Details ' + @CurrencyName   + ' ' + cast(@vchDate as Varchar(10)) + ' ' +cast( @conversion as Varchar(10)),@CurrencyDetailID , @UserID ,@Systemname,'CURRENCY EXCHANGE',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@CurrencyName + ' ' + cast(@CurrencyDetailID as Varchar(10))     ,  @Lastdate ,@LastTime ,'Update','Updated Currency details ' + @CurrencyName   ,505,505,'Currency Details ' + @CurrencyName   + ' ' + cast(@vchDate as Varchar(10)) + ' ' +cast( @conversion as Varchar(10)) ,@CurrencyDetailID  , @UserID ,@Systemname,'CURRENCY EXCHANGE',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")

        ' Row values reach the log only through these variables. Adding a field to the log
        ' therefore means editing the SELECT in both read blocks and all three INSERT statements,
        ' otherwise inserts, updates and deletes log different shapes.
        SqlC.Execute("Drop trigger [dbo].[Trg_PayCategoriesUserLog] ")

        ' NewData and the description append Remarks to Category after a space; if Remarks is
        ' NULL, both become NULL, while UniqueFiledValue, which holds Category alone, survives.
        ' Example: inserting category 'Daily Wage' with remarks 'casual' and id 6 logs NewData
        ' 'Daily Wage casual', 'Insert New Employee Category Daily Wage casual', codes 511,
        ' UniqueFiledValue 'Daily Wage', RefId 6 and window 'EMPLOYEECATEGORY'.
        SqlC.Execute("create trigger [dbo].[Trg_PayCategoriesUserLog]  ON  [dbo].tblPayCategories for Insert,update,Delete  as " _
                     & vbTab & "Declare @categoryId int " _
                     & vbTab & "Declare @Category varchar(50) " _
                     & vbTab & "Declare @Remarks varchar(50) " _
                     & vbTab & "Declare @Action as char(1)  " _
                     & vbTab & "Declare @UserID int " _
                     & vbTab & "Declare @Systemname Varchar(50) " _
                     & vbTab & "Declare @Lastdate Datetime " _
                     & vbTab & "Declare @Lasttime Datetime " _
                     & vbTab & "Declare @Username Varchar(50)           " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                     AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @categoryId = categoryId   , @Category =Category ,@Remarks=Remarks,@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select  @categoryId = categoryId   , @Category =Category ,@Remarks=Remarks,@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "    Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@Category + ' ' + @Remarks  , @Lastdate ,@LastTime ,'Delete','Deleted Employee Category  ' + @Category  + ' ' +  @Remarks   , 511 , 511,  @Category   ,@categoryId , @UserID ,@Systemname,'EMPLOYEECATEGORY' ,@Username )  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@Category + ' ' + @Remarks   , @Lastdate ,@LastTime  ,'Insert','Insert New Employee Category ' + @Category + ' ' +  @Remarks    ,511,511, @Category   ,@categoryId , @UserID ,@Systemname,'EMPLOYEECATEGORY',@Username)  " _
                     & vbTab & vbTab & vbTab & "end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'  " _
                     & vbTab & vbTab & vbTab & "begin         " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@Category + ' ' + @Remarks     ,  @Lastdate ,@LastTime ,'Update','Updated Employee Category ' + @Category + ' ' +  @Remarks   ,511,511, @Category   ,@categoryId  , @UserID ,@Systemname,'EMPLOYEECATEGORY',@Username)  " _
                     & vbTab & vbTab & vbTab & "end ")

        ' DateOf and Timeof are only as current as the application keeps LastUpdateDate and
        ' LastUpdateTime. An update that leaves those columns untouched is logged with the stamp
        ' of the previous save.
        SqlC.Execute("Drop trigger [dbo].[Trg_HSNCODEUserLog]")

        ' The description comes from the HSNDECRIPTION column, spelled that way in the table, and
        ' it is joined to HSNCODE for both NewData and the description. Example: deleting code
        ' '0902' with description 'Tea' and id 31 logs NewData '0902 Tea', 'Delete', 'Deleted
        ' HSNCODE DETAILS  0902 Tea', codes 516, UniqueFiledValue '0902', RefId 31 and window
        ' 'HSNCODE'.
        SqlC.Execute("create trigger [dbo].[Trg_HSNCODEUserLog]  ON  [dbo].tblhsncode for Insert,update,Delete  as " _
                     & vbTab & "Declare @HSNID int  " _
                     & vbTab & "Declare @HSNCODE varchar(50)  " _
                     & vbTab & "Declare @HSNDECR varchar(100)  " _
                     & vbTab & vbTab & "Declare @TaxclassID  Int " _
                     & vbTab & vbTab & vbTab & "Declare @StockOrService varchar(50)  " _
                     & vbTab & vbTab & "Declare @HSNCODEUnique varchar(50)  " _
                     & vbTab & "Declare @Action as char(1)   " _
                     & vbTab & "Declare @UserID int  " _
                     & vbTab & "Declare @Systemname Varchar(50)  " _
                     & vbTab & "Declare @Lastdate Datetime  " _
                     & vbTab & "Declare @Lasttime Datetime  " _
                     & vbTab & "Declare @Username Varchar(50)             " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                      AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'  " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'  " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'      " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @HSNID = HSNID   , @HSNCODE =HSNCODE ,@HSNDECR=HSNDECRIPTION,@TaxclassID=TaxclassID ,@StockOrService=StockOrService ,@HSNCODEUnique=HSNCODEUnique,@UserID=UserID" _
                     & "  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED   " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & " end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'      " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @HSNID = HSNID   , @HSNCODE =HSNCODE ,@HSNDECR=HSNDECRIPTION,@TaxclassID=TaxclassID ,@StockOrService=StockOrService ,@HSNCODEUnique=HSNCODEUnique,@UserID=UserID  " _
                     & " , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted   " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId  " _
                     & vbTab & vbTab & vbTab & "    Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@HSNCODE + ' ' + @HSNDECR  , @Lastdate ,@LastTime ,'Delete','Deleted HSNCODE DETAILS  ' + @HSNCODE  + ' ' +  @HSNDECR   , 516 , 516,  @HSNCODE   ,@HSNId , @UserID ,@Systemname,'HSNCODE' ,@Username )   " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'   " _
                     & vbTab & vbTab & vbTab & "begin          " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@HSNCODE + ' ' + @HSNDECR   , @Lastdate ,@LastTime  ,'Insert','Insert New HSNCODE DETAILS ' + @HSNCODE + ' ' +  @HSNDECR    ,516,516, @HSNCODE   ,@HSNId , @UserID ,@Systemname,'HSNCODE',@Username)   " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'   " _
                     & vbTab & vbTab & vbTab & "begin          " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@HSNCODE + ' ' + @HSNDECR     ,  @Lastdate ,@LastTime ,'Update','Updated HSNCODE DETAILS ' + @HSNCODE + ' ' +  @HSNDECR   ,516,516, @HSNCODE   ,@HSNId  , @UserID ,@Systemname,'HSNCODE',@Username)   " _
                     & vbTab & vbTab & vbTab & "end  ")
        ' The ledger trigger is declared FOR DELETE. It chooses its log code from the ledger's
        ' GroupName instead of a fixed constant, so one table's entries appear under three codes
        ' and three window names.
        SqlC.Execute("Drop trigger [dbo].[Trg_LedgerUserLog]")

        ' GroupName selects the codes: 'CUSTOMER' gives 519 and window 'CUSTOMER', 'SUPPLIER'
        ' gives 520 and window 'SUPPLIER', and any other value, NULL included, gives 504 and
        ' 'LEDGER'. The choice is written twice, once inside the delete block before its insert
        ' and once after it, ahead of the insert and update blocks. Example: deleting ledger 'Main
        ' Cash' with alias 'MC', group 'Cash' and id 90 logs NewData 'Main Cash MC', codes 504,
        ' UniqueFiledValue 'Main Cash', RefId 90 and window 'LEDGER'.
        SqlC.Execute("Create trigger [dbo].[Trg_LedgerUserLog]  ON  [dbo].tblledger for Delete  as " _
                     & vbTab & "Declare @LID int " _
                     & vbTab & "Declare @VchtypeID Int" _
                     & vbTab & "Declare @Vchtype varchar(50)" _
                     & vbTab & "Declare @LEDGERNAME varchar(100) " _
                     & vbTab & "Declare @LaliasName varchar(100) " _
                     & vbTab & "Declare @GroupName varchar(50) " _
                     & vbTab & "Declare @Action as char(1)  " _
                     & vbTab & "Declare @UserID int " _
                     & vbTab & "Declare @Systemname Varchar(50) " _
                     & vbTab & "Declare @Lastdate Datetime " _
                     & vbTab & "Declare @Lasttime Datetime " _
                     & vbTab & "Declare @Username Varchar(50)          " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                     AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @LID = LID   , @LEDGERNAME =LNAME ,@LaliasName=LaliasName,@GroupName=GroupName ,@UserID=UserID " _
                     & " , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & " end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'     " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @LID = LID   , @LEDGERNAME =LNAME ,@LaliasName=LaliasName" _
                     & ",@GroupName=GroupName ,@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate " _
                     & ", @Lasttime = LastUpdateTime   from  Deleted  " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "  if @GroupName = 'CUSTOMER'" _
                     & vbTab & vbTab & vbTab & "  begin " _
                     & vbTab & vbTab & vbTab & "   Set @VchtypeID = 519 " _
                     & vbTab & vbTab & vbTab & "   Set @Vchtype = 'CUSTOMER' " _
                     & vbTab & vbTab & vbTab & "  end " _
                     & vbTab & vbTab & vbTab & "  else if @GroupName = 'SUPPLIER' " _
                     & vbTab & vbTab & vbTab & "  begin " _
                     & vbTab & vbTab & vbTab & "    Set @VchtypeID = 520 " _
                     & vbTab & vbTab & vbTab & "     Set @Vchtype = 'SUPPLIER' " _
                     & vbTab & vbTab & vbTab & "  end " _
                     & vbTab & vbTab & vbTab & "  else " _
                     & vbTab & vbTab & vbTab & "   begin " _
                     & vbTab & vbTab & vbTab & "    Set @VchtypeID = 504 " _
                     & vbTab & vbTab & vbTab & vbTab & " Set @Vchtype = 'LEDGER' " _
                     & vbTab & vbTab & vbTab & "   end " _
                     & vbTab & vbTab & vbTab & "    Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) " _
                     & "values (@LEDGERNAME + ' ' + @LaliasName  , @Lastdate ,@LastTime ,'Delete','Deleted Ledger Details  ' + @LEDGERNAME  + ' ' +  @LaliasName   , @VchtypeID , @VchtypeID,  @LEDGERNAME   ,@LID , @UserID ,@Systemname,@Vchtype ,@Username )   " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & " if @GroupName = 'CUSTOMER'" _
                     & vbTab & vbTab & vbTab & "  begin " _
                     & vbTab & vbTab & vbTab & "   Set @VchtypeID = 519 " _
                     & vbTab & vbTab & vbTab & "   Set @Vchtype = 'CUSTOMER' " _
                     & vbTab & vbTab & vbTab & "  end " _
                     & vbTab & vbTab & vbTab & "  else if @GroupName = 'SUPPLIER' " _
                     & vbTab & vbTab & vbTab & "  begin " _
                     & vbTab & vbTab & vbTab & "    Set @VchtypeID = 520 " _
                     & vbTab & vbTab & vbTab & "     Set @Vchtype = 'SUPPLIER' " _
                     & vbTab & vbTab & vbTab & "  end " _
                     & vbTab & vbTab & vbTab & "  else " _
                     & vbTab & vbTab & vbTab & "   begin " _
                     & vbTab & vbTab & vbTab & "    Set @VchtypeID = 504 " _
                     & vbTab & vbTab & vbTab & vbTab & " Set @Vchtype = 'LEDGER' " _
                     & vbTab & vbTab & vbTab & "   end " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'  " _
                     & vbTab & vbTab & vbTab & "begin          " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@LEDGERNAME + ' ' + @LaliasName   , @Lastdate ,@LastTime  ,'Insert','Insert New Ledger Details" _
                     & " ' + @LEDGERNAME + ' ' +  @LaliasName    ,@VchtypeID,@VchtypeID, @LEDGERNAME   ,@LID , @UserID ,@Systemname,@Vchtype,@Username)   " _
                     & vbTab & vbTab & vbTab & "end  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'   " _
                     & vbTab & vbTab & vbTab & "begin          " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@LEDGERNAME + ' ' + " _
                     & "@LaliasName     ,  @Lastdate ,@LastTime ,'Update','Updated Ledger Details ' + @LEDGERNAME + ' ' +  @LaliasName   ,@VchtypeID,@VchtypeID, @LEDGERNAME   ,@LID  , @UserID ,@Systemname,@Vchtype,@Username)   " _
                     & vbTab & vbTab & vbTab & "end  ")


        ' The voucher type trigger and the settings trigger that follows both log under code 510
        ' and window 'VchType'. They are told apart by ActionDescription, where settings rows
        ' contain 'Vchtype General Settings', and by what UniqueFiledValue holds: a voucher type
        ' name here, a settings name there.
        SqlC.Execute("Drop trigger [dbo].[Trg_VchtypeUserLog] ")

        ' Reads VCHTYPEID, Vchtype and ParentID, and logs the Vchtype text as NewData and
        ' UniqueFiledValue with the id as RefId. Example: inserting voucher type 'Sales Return'
        ' with id 12 logs 'Insert', 'Insert New Vchtype   Sales Return', codes 510,
        ' UniqueFiledValue 'Sales Return', RefId 12 and window 'VchType'.
        SqlC.Execute("Create trigger [dbo].[Trg_VchtypeUserLog]  ON  [dbo].tblvchtype for Insert,update,Delete  as  " _
                     & vbTab & "Declare @VCHTYPEID int   " _
                     & vbTab & "Declare @ParentID int  " _
                     & vbTab & "Declare @Vchtype varchar(100)  " _
                     & vbTab & "Declare @Action as char(1)    " _
                     & vbTab & "Declare @UserID int   " _
                     & vbTab & "Declare @Systemname Varchar(50)   " _
                     & vbTab & "Declare @Lastdate Datetime   " _
                     & vbTab & "Declare @Lasttime Datetime   " _
                     & vbTab & "Declare @Username Varchar(50)              " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                       AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'   " _
                     & vbTab & vbTab & vbTab & vbTab & " WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'   " _
                     & vbTab & vbTab & vbTab & vbTab & "WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)  " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @VCHTYPEID = VCHTYPEID   , @Vchtype =Vchtype, @ParentID =ParentID" _
                     & ",@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED    " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & " end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select @VCHTYPEID = VCHTYPEID   , @Vchtype =Vchtype ,@ParentID =ParentID,@UserID=UserID" _
                     & "   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted    " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@Vchtype   , @Lastdate ,@LastTime ,'Delete','Deleted Vchtype   ' + @Vchtype    , 510, 510,  @Vchtype   ,@VchtypeID , @UserID ,@Systemname,'VchType' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@Vchtype    , @Lastdate ,@LastTime  ,'Insert','Insert New Vchtype   ' + @Vchtype" _
                     & "    , 510, 510,  @Vchtype   ,@VchtypeID , @UserID ,@Systemname,'VchType' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@Vchtype   ,  @Lastdate" _
                     & " ,@LastTime ,'Update','Updated Vchtype   ' + @Vchtype    , 510 , 510,  @Vchtype   ,@VchtypeID , @UserID ,@Systemname,'VchType' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   ")

        ' The settings table keeps its user in a column named UserID1, and the read blocks below
        ' assign @UserID from it. Any read block copied here from another trigger must keep
        ' UserID1, or the log's user and the Username lookup would come from a different column.
        SqlC.Execute("Drop trigger [dbo].[Trg_vchtypeGenSettingsUserLog]")

        ' RefId receives the voucher type id the setting belongs to, not an id of the settings row
        ' itself, so several settings of one voucher type share a RefId. Example: updating setting
        ' 'RoundOff' with description 'Round totals' for voucher type 12 logs NewData 'RoundOff',
        ' 'Updated  Vchtype General Settings   RoundOff Round totals', codes 510, UniqueFiledValue
        ' 'RoundOff' and RefId 12. A NULL description makes ActionDescription NULL.
        SqlC.Execute("Create trigger [dbo].[Trg_vchtypeGenSettingsUserLog]  ON  [dbo].tblvchtypeGenSettings for Insert,update,Delete  as  " _
                     & vbTab & "Declare @VCHTYPEID int   " _
                     & vbTab & "Declare @ParentID int  " _
                     & vbTab & "Declare @SettingsName varchar(100)  " _
                     & vbTab & "Declare @SettingsDescription varchar(100)  " _
                     & vbTab & "Declare @Action as char(1)    " _
                     & vbTab & "Declare @UserID int   " _
                     & vbTab & "Declare @Systemname Varchar(50)   " _
                     & vbTab & "Declare @Lastdate Datetime   " _
                     & vbTab & "Declare @Lasttime Datetime   " _
                     & vbTab & "Declare @Username Varchar(50)           " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                       AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'   " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'   " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @VCHTYPEID = VCHTYPEID   , @SettingsName =SettingsName, @SettingsDescription =SettingsDescription,@UserID=UserID1  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED    " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "  select @ParentID = ParentID from tblVchType  where VCHTYPEID = @VCHTYPEID   " _
                     & vbTab & vbTab & vbTab & " end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select  @VCHTYPEID = VCHTYPEID   , @SettingsName =SettingsName, @SettingsDescription =SettingsDescription,@UserID=UserID1   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted    " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "   select @ParentID = ParentID from tblVchType  where VCHTYPEID = @VCHTYPEID  " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId ," _
                     & " parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@SettingsName   , @Lastdate" _
                     & " ,@LastTime ,'Delete','Deleted Vchtype General Settings   ' + @SettingsName + ' ' +   @SettingsDescription " _
                     & ", 510 , 510,  @SettingsName   ,@VchtypeID , @UserID ,@Systemname,'VchType' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog " _
                     & "(NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) " _
                     & "values (@SettingsName    , @Lastdate ,@LastTime  ,'Insert','Insert New  Vchtype General Settings   ' + @SettingsName  + ' ' +   @SettingsDescription  , 510 , 510,  @SettingsName   ,@VchtypeID , @UserID ,@Systemname,'VchType' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action]," _
                     & "ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId ," _
                     & " SystemName,WindowName,Username) values (@SettingsName   ,  @Lastdate ,@LastTime ," _
                     & "'Update','Updated  Vchtype General Settings   ' + " _
                     & "@SettingsName + ' ' +   @SettingsDescription   , 510 , 510,  @SettingsName   ,@VchtypeID ," _
                     & " @UserID ,@Systemname,'VchType' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   ")


        ' The create below appends fixed literal text only. Nothing from the program's data is
        ' concatenated into any of these statements, so the SQL sent is the same on every run, and
        ' the triggers behave the same on every database the method is run against.
        SqlC.Execute("Drop trigger [dbo].[Trg_UserGroupUserLog] ")

        ' Reads ID and GroupName from the user group row. Example: inserting group 'Cashiers' with
        ' id 3 logs NewData 'Cashiers', 'Insert New  User Group    Cashiers' with the spacing kept
        ' from the literal, codes 513, UniqueFiledValue 'Cashiers', RefId 3 and window 'User
        ' Group'. Updates and deletes produce the same values with 'Updated  User Group    ' and
        ' 'Deleted User Group   ' as the prefix.
        SqlC.Execute("Create trigger [dbo].[Trg_UserGroupUserLog]  ON  [dbo].tblUserGroupMaster for Insert,update,Delete  as  " _
                     & vbTab & "Declare @ID int   " _
                     & vbTab & "Declare @GroupName varchar(100)  " _
                     & vbTab & "Declare @Action as char(1)    " _
                     & vbTab & "Declare @UserID int   " _
                     & vbTab & "Declare @Systemname Varchar(50)   " _
                     & vbTab & "Declare @Lastdate Datetime   " _
                     & vbTab & "Declare @Lasttime Datetime   " _
                     & vbTab & "Declare @Username Varchar(50)           " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                       AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'   " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'   " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @ID = ID   , @GroupName =GroupName,@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime " _
                     & " from  INSERTED    " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "  end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select   @ID = ID   , @GroupName =GroupName,@UserID=UserID   , @Systemname = SystemName" _
                     & " , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted    " _
                     & vbTab & vbTab & vbTab & "  select @Username = username" _
                     & " from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action]," _
                     & "ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) " _
                     & "values (@GroupName   , @Lastdate ,@LastTime ,'Delete','Deleted User Group   ' + " _
                     & "@GroupName , 513 , 513,  @GroupName   ,@ID , @UserID ,@Systemname,'User Group' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog " _
                     & "(NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) " _
                     & "values (@GroupName    , @Lastdate ,@LastTime  ,'Insert','Insert New  User Group    ' + " _
                     & "@GroupName   , 513 , 513,  @GroupName   ,@ID , @UserID ,@Systemname,'User Group' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog " _
                     & "(NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) " _
                     & "values (@GroupName   ,  @Lastdate ,@LastTime ,'Update'," _
                     & "'Updated  User Group    ' + @GroupName   , 513 , 513,  @GroupName   ,@ID , @UserID ,@Systemname,'User Group'" _
                     & " ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   ")

        ' In every trigger built here, parentVchtypeId is written with the same value as
        ' VchtypeId; for the unit trigger both are 515. The ledger trigger is no exception, since
        ' it passes its computed @VchtypeID to both columns.
        SqlC.Execute("Drop trigger [dbo].[Trg_unitUserLog] ")

        ' Reads UNITID and UNITNAME, and logs the name as NewData and UniqueFiledValue with the id
        ' as RefId. Example: deleting unit 'Kg' with id 1 logs 'Delete', 'Deleted Unit   Kg',
        ' codes 515, UniqueFiledValue 'Kg', RefId 1 and window 'Unit'. Several string pieces here
        ' begin mid-literal, such as the quote before 'Insert New Unit', so a join must not drop
        ' or double a quote character.
        SqlC.Execute("Create trigger [dbo].[Trg_unitUserLog]  ON  [dbo].tblunit for Insert,update,Delete  as  " _
                     & vbTab & "Declare @UNITID int     " _
                     & vbTab & "Declare @UNITNAME varchar(100)    " _
                     & vbTab & "Declare @Action as char(1)      " _
                     & vbTab & "Declare @UserID int     " _
                     & vbTab & "Declare @Systemname Varchar(50)     " _
                     & vbTab & "Declare @Lastdate Datetime     " _
                     & vbTab & "Declare @Lasttime Datetime     " _
                     & vbTab & "Declare @Username Varchar(50)              " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                          AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'     " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'     " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'         " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @UNITID = UNITID   , @UNITNAME =UNITNAME,@UserID=UserID" _
                     & "  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED" _
                     & "      " & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId     " _
                     & vbTab & vbTab & vbTab & "  end     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'         " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select   @UNITID = UNITID   , @UNITNAME =UNITNAME,@UserID=UserID   " _
                     & ", @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted      " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId     " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId," _
                     & "UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@UNITNAME   , @Lastdate ,@LastTime" _
                     & " ,'Delete','Deleted Unit   ' + @UNITNAME , 515 , 515,  @UNITNAME   ,@UNITID , @UserID ,@Systemname,'Unit' " _
                     & ",@Username )      " _
                     & vbTab & vbTab & vbTab & "end     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'      " _
                     & vbTab & vbTab & vbTab & "begin             " _
                     & vbTab & vbTab & "Insert into " _
                     & "tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue," _
                     & "RefId,UserId , SystemName,WindowName,Username) values (@UNITNAME    , @Lastdate ,@LastTime  ,'Insert','" _
                     & "Insert New Unit   ' + @UNITNAME   , 515 , 515,  @UNITNAME   ,@UNITID , @UserID ,@Systemname,'Unit' ,@Username )" _
                     & "      " & vbTab & vbTab & vbTab & "end     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'      " _
                     & vbTab & vbTab & vbTab & "begin             " _
                     & vbTab & vbTab & "Insert into tbluserLog (" _
                     & "NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId" _
                     & " , SystemName,WindowName,Username) values (@UNITNAME   ,  @Lastdate ,@LastTime ,'Update','Updated  Unit   " _
                     & "' + @UNITNAME   , 515 , 515,  @UNITNAME   ,@UNITID , @UserID ,@Systemname,'Unit' ,@Username )      " _
                     & vbTab & vbTab & vbTab & "end  ")

        ' The log's [Action] column receives a word, 'Insert', 'Update' or 'Delete'. The
        ' one-letter @Action code exists only inside the trigger to pick the branch, so a reader
        ' of tbluserLog filters on the words.
        SqlC.Execute("Drop trigger [dbo].[Trg_TaxModeUserLog] ")

        ' Reads TaxMode and TaxModeID. Example: updating tax mode 'Composite' with id 2 logs
        ' NewData 'Composite', 'Update', 'Updated  Taxmode   Composite', codes 526,
        ' UniqueFiledValue 'Composite', RefId 2 and window 'TaxMode'. For a delete the values come
        ' from DELETED, so the log keeps the name the row had just before removal.
        SqlC.Execute("Create trigger [dbo].[Trg_TaxModeUserLog]  ON  [dbo].tblTaxMode for Insert,update,Delete  as   " _
                     & vbTab & "Declare @TaxModeID int   " _
                     & vbTab & "Declare @TaxMode varchar(100) " _
                     & vbTab & "Declare @Action as char(1)    " _
                     & vbTab & "Declare @UserID int   " _
                     & vbTab & "Declare @Systemname Varchar(50)   " _
                     & vbTab & "Declare @Lastdate Datetime   " _
                     & vbTab & "Declare @Lasttime Datetime   " _
                     & vbTab & "Declare @Username Varchar(50)           " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                       AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'   " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'   " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " _
                     & vbTab & vbTab & vbTab & vbTab & " Select @TaxMode = TaxMode   , @TaxModeID =TaxModeID,@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  " _
                     & "from  INSERTED    " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "  end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'       " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select  @TaxMode = TaxMode   , @TaxModeID =TaxModeID,@UserID=UserID   " _
                     & ", @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted    " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId   " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@TaxMode   , @Lastdate ,@LastTime ,'Delete','Deleted Taxmode   ' + @TaxMode , 526 , 526,  @TaxMode   ,@TaxModeID , @UserID ,@Systemname,'TaxMode' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId," _
                     & "UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@TaxMode    , @Lastdate ,@LastTime  " _
                     & ",'Insert','Insert New Taxmode   ' + @TaxMode   , 526 , 526, " _
                     & " @TaxMode   ,@TaxModeID , @UserID ,@Systemname,'TaxMode' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end   " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'    " _
                     & vbTab & vbTab & vbTab & "begin           " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@TaxMode  " _
                     & " ,  @Lastdate ,@LastTime ,'Update','Updated  Taxmode   ' + " _
                     & "@TaxMode   , 526 , 526,  @TaxMode   ,@TaxModeID , @UserID ,@Systemname,'TaxMode' ,@Username )    " _
                     & vbTab & vbTab & vbTab & "end ")

        ' The log row is written by the database rather than by the program. Edits to
        ' tblManufacturer from any client, including direct SQL, are therefore logged, and the
        ' log's user, system and time fields are correct only if that client fills UserID,
        ' SystemName and the update stamp columns.
        SqlC.Execute("Drop trigger [dbo].[Trg_ManufacturerUserLog] ")

        ' Reads MnfID and MnfName. Example: inserting manufacturer 'Delta Foods' with id 11 logs
        ' NewData 'Delta Foods', 'Insert', 'Insert New Manufacturer   Delta Foods', codes 518,
        ' UniqueFiledValue 'Delta Foods', RefId 11 and window 'MANUFACTURER'. A delete logs the
        ' same values from DELETED with the 'Deleted Manufacturer   ' prefix.
        SqlC.Execute("Create trigger [dbo].[Trg_ManufacturerUserLog]  ON  [dbo].tblManufacturer for Insert,update,Delete  as   " _
                     & vbTab & "Declare @MnfID int    " _
                     & vbTab & "Declare @MnfName varchar(100)   " _
                     & vbTab & "Declare @Action as char(1)     " _
                     & vbTab & "Declare @UserID int    " _
                     & vbTab & "Declare @Systemname Varchar(50)    " _
                     & vbTab & "Declare @Lastdate Datetime    " _
                     & vbTab & "Declare @Lasttime Datetime    " _
                     & vbTab & "Declare @Username Varchar(50)            " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                        AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'    " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'    " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)    " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'        " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & " " _
                     & vbTab & vbTab & vbTab & " Select @MnfID = MnfID   , @MnfName =MnfName,@UserID=UserID  " _
                     & ", @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED     " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId    " _
                     & vbTab & vbTab & vbTab & "  end    " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'        " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "    " _
                     & vbTab & vbTab & vbTab & " Select  @MnfID = MnfID   , @MnfName =MnfName,@UserID=UserID " _
                     & "  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted" _
                     & "     " & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId    " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId" _
                     & ",UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@MnfName   , @Lastdate ,@LastTime" _
                     & " ,'Delete','Deleted Manufacturer   ' + @MnfName , 518 , 518,  @MnfName   ,@MnfId , @UserID " _
                     & ",@Systemname,'MANUFACTURER' ,@Username )     " _
                     & vbTab & vbTab & vbTab & "end    " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'     " _
                     & vbTab & vbTab & vbTab & "begin            " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData" _
                     & ",DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue," _
                     & "RefId,UserId , SystemName,WindowName,Username) values (@MnfName    , @Lastdate ,@LastTime " _
                     & " ,'Insert','Insert New Manufacturer   ' + @MnfName   , 518 , 518,  @MnfName   ,@MnfId" _
                     & " , @UserID ,@Systemname,'MANUFACTURER' ,@Username )     " _
                     & vbTab & vbTab & vbTab & "end    " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'     " _
                     & vbTab & vbTab & vbTab & "begin            " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData," _
                     & "DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue," _
                     & "RefId,UserId , SystemName,WindowName,Username) values (@MnfName   ,  @Lastdate" _
                     & " ,@LastTime ,'Update','Updated  Manufacturer   ' + @MnfName   , 518 , 518,  @MnfName  " _
                     & " ,@MnfId , @UserID ,@Systemname,'MANUFACTURER' ,@Username )     " _
                     & vbTab & vbTab & vbTab & "end  ")

        ' Once the method has run, the trigger definitions live in the database. Changing the text
        ' below has no effect on an existing database until the method runs against it again, and
        ' only then does the drop-and-create pair replace the stored definition.
        SqlC.Execute("Drop trigger [dbo].[Trg_ProductGroupUserLog]  ")

        ' Reads PGID and PGName. Example: deleting product group 'Beverages' with id 5 logs
        ' NewData 'Beverages', 'Delete', 'Deleted Product Group   Beverages', codes 517,
        ' UniqueFiledValue 'Beverages', RefId 5 and window 'ProductGroup'. Inserts and updates use
        ' the new row from INSERTED and the 'Insert New' and 'Updated' prefixes.
        SqlC.Execute("Create trigger [dbo].[Trg_ProductGroupUserLog]  ON  [dbo].tblProductGroup for Insert,update,Delete  as   " _
                     & vbTab & "Declare @PGID int      " _
                     & vbTab & "Declare @PGName varchar(100)   " _
                     & vbTab & "Declare @Action as char(1)       " _
                     & vbTab & "Declare @UserID int      " _
                     & vbTab & "Declare @Systemname Varchar(50)      " _
                     & vbTab & "Declare @Lastdate Datetime      " _
                     & vbTab & "Declare @Lasttime Datetime      " _
                     & vbTab & "Declare @Username Varchar(50)              " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                          AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'      " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'      " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'          " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select @PGID = PGID   , @PGName =PGName,@UserID=UserID  " _
                     & ", @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED" _
                     & "       " & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId      " _
                     & vbTab & vbTab & vbTab & "  end      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'          " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select @PGID = PGID   , @PGName =PGName,@UserID=UserID   " _
                     & ", @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  " _
                     & "Deleted       " & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId      " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@PGName   , " _
                     & "@Lastdate ,@LastTime ,'Delete','Deleted Product Group   ' + @PGName , 517 , 517,  @PGName   ," _
                     & "@PGID , @UserID ,@Systemname,'ProductGroup' ,@Username )       " _
                     & vbTab & vbTab & vbTab & "end      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'       " _
                     & vbTab & vbTab & vbTab & "begin              " _
                     & vbTab & vbTab & "Insert into tbluserLog (" _
                     & "NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId," _
                     & "UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@PGName    ," _
                     & " @Lastdate ,@LastTime  ,'Insert','Insert New Product Group   ' + @PGName   , " _
                     & "517 , 517,  @PGName   ,@PGID , @UserID ,@Systemname,'ProductGroup' ,@Username )       " _
                     & vbTab & vbTab & vbTab & "end      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'       " _
                     & vbTab & vbTab & vbTab & "begin              " _
                     & vbTab & vbTab & "Insert into tbluserLog" _
                     & " (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId" _
                     & ",UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@PGName   ,  " _
                     & "@Lastdate ,@LastTime ,'Update','Updated  Product Group   ' + @PGName   , 517 , 517" _
                     & ",  @PGName   ,@PGID , @UserID ,@Systemname,'ProductGroup' ,@Username )       " _
                     & vbTab & vbTab & vbTab & "end    ")

        ' The states trigger logs NewData as the state name followed by its code, but its
        ' description and UniqueFiledValue use the code alone. A NULL code therefore empties all
        ' three values, while a NULL name empties only NewData.
        SqlC.Execute("Drop trigger [dbo].[Trg_StatesUserLog] ")

        ' Reads StateID, StateCode and the [State] column, which is bracketed in the SELECT.
        ' Example: inserting state 'North Region' with code 'NR' and id 9 logs NewData 'North
        ' Region NR', 'Insert', 'Insert New State   NR', codes 525, UniqueFiledValue 'NR', RefId 9
        ' and window 'State'.
        SqlC.Execute("Create trigger [dbo].[Trg_StatesUserLog]  ON  [dbo].tblStates for Insert,update,Delete  as   " _
                     & vbTab & "Declare @StateID int   " _
                     & vbTab & "Declare @StateCode varchar(100)       " _
                     & vbTab & "Declare @State varchar(100)     " _
                     & vbTab & "Declare @Action as char(1)       " _
                     & vbTab & "Declare @UserID int      " _
                     & vbTab & "Declare @Systemname Varchar(50)      " _
                     & vbTab & "Declare @Lastdate Datetime      " _
                     & vbTab & "Declare @Lasttime Datetime      " _
                     & vbTab & "Declare @Username Varchar(50)              " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                          AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'      " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'      " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'          " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select @StateID = StateID   , @StateCode =StateCode,@State =[State],@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED       " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId      " _
                     & vbTab & vbTab & vbTab & "  end      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'   " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " _
                     & vbTab & vbTab & vbTab & " Select @StateID = StateID   , @StateCode =StateCode,@State =[State],@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted       " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId      " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@State + ' ' + @StateCode  , @Lastdate ,@LastTime ,'Delete','Deleted State   ' + @StateCode , 525 , 525,  @StateCode   ,@StateID , @UserID ,@Systemname,'State' ,@Username )       " _
                     & vbTab & vbTab & vbTab & "end      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'       " _
                     & vbTab & vbTab & vbTab & "begin              " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@State + ' ' + @StateCode     , @Lastdate ,@LastTime  ,'Insert','Insert New State   ' + @StateCode   , 525 , 525,  @StateCode   ,@StateID , @UserID ,@Systemname,'State' ,@Username )       " _
                     & vbTab & vbTab & vbTab & "end      " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'       " _
                     & vbTab & vbTab & vbTab & "begin              " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@State + ' ' + @StateCode    ,  @Lastdate ,@LastTime ,'Update','Updated  State   ' + @StateCode   , 525 , 525,  @StateCode   ,@StateID , @UserID ,@Systemname,'State' ,@Username )       " _
                     & vbTab & vbTab & vbTab & "end    ")





        ' If the UserID on the changed row matches no userID in tbluserMaster, the lookup SELECT
        ' assigns nothing and @Username keeps its initial NULL. The log row is then written with a
        ' NULL Username; the INSERT itself does not fail.
        SqlC.Execute("Drop trigger [dbo].[Trg_MessagingUserLog] ")

        ' Reads MessagingAppName and UniqueID. Example: updating messaging entry 'Branch Alerts'
        ' with UniqueID 2 logs NewData 'Branch Alerts', 'Update', 'Updated  Message Master
        ' Branch Alerts', codes 527, UniqueFiledValue 'Branch Alerts', RefId 2 and window
        ' 'MessagingMaster'.
        SqlC.Execute("Create trigger [dbo].[Trg_MessagingUserLog]  ON  [dbo].tblMessagingMaster for Insert,update,Delete  as  " _
                     & vbTab & "Declare @UniqueID int  " _
                     & vbTab & "Declare @MessagingAppName varchar(100)      " _
                     & vbTab & "Declare @Action as char(1)      " _
                     & vbTab & "Declare @UserID int     " _
                     & vbTab & "Declare @Systemname Varchar(50)     " _
                     & vbTab & "Declare @Lastdate Datetime     " _
                     & vbTab & "Declare @Lasttime Datetime     " _
                     & vbTab & "Declare @Username Varchar(50)             " _
                     & "SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)                                                                           AND EXISTS(SELECT * FROM DELETED)                                  THEN 'U'     " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I'     " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                           WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END)     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U' or @Action = 'I'         " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @MessagingAppName = MessagingAppName   , @UniqueID =UniqueID" _
                     & ",@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime " _
                     & " from  INSERTED      " _
                     & vbTab & vbTab & vbTab & " select @Username = username from tbluserMaster where userID = @UserId     " _
                     & vbTab & vbTab & vbTab & "  end     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'D'         " _
                     & vbTab & vbTab & vbTab & "begin" & vbTab & vbTab & vbTab & "   " & vbTab & "  " _
                     & vbTab & vbTab & vbTab & " Select @MessagingAppName = MessagingAppName   , @UniqueID =UniqueID" _
                     & ",@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime " _
                     & "  from  Deleted      " _
                     & vbTab & vbTab & vbTab & "  select @Username = username from tbluserMaster where userID = @UserId     " _
                     & vbTab & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId" _
                     & " , parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@MessagingAppName" _
                     & "  , @Lastdate ,@LastTime ,'Delete','Deleted Message Master   ' + @MessagingAppName , 527 , " _
                     & "527,  @MessagingAppName   ,@UniqueID , @UserID ,@Systemname,'MessagingMaster' ,@Username )      " _
                     & vbTab & vbTab & vbTab & "end     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'I'      " _
                     & vbTab & vbTab & vbTab & "begin             " _
                     & vbTab & vbTab & "Insert into tbluserLog" _
                     & " (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId," _
                     & "UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@MessagingAppName   " _
                     & "  , @Lastdate ,@LastTime  ,'Insert','Insert New Message Master   ' + @MessagingAppName   " _
                     & ", 527 , 527,  @MessagingAppName   ,@UniqueID , @UserID ,@Systemname,'MessagingMaster' " _
                     & ",@Username )      " _
                     & vbTab & vbTab & vbTab & "end     " _
                     & vbTab & vbTab & vbTab & "if @Action = 'U'      " _
                     & vbTab & vbTab & vbTab & "begin             " _
                     & vbTab & vbTab & "Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values" _
                     & " (@MessagingAppName    ,  @Lastdate ,@LastTime ,'Update','Updated  Message Master   '" _
                     & " + @MessagingAppName   , 527 , 527,  @MessagingAppName   ,@UniqueID , @UserID ," _
                     & "@Systemname,'MessagingMaster' ,@Username )      " _
                     & vbTab & vbTab & vbTab & "end   ")



        ' The offer trigger uses code 77, while every other trigger here uses a code of 501 or
        ' higher. A log filter on a range starting at 501 would therefore leave offer rows out.
        SqlC.Execute("Drop trigger [dbo].[Trg_OfferUserLog]")

        ' Reads OfferName and the ID column, and logs the id as both UniqueFiledValue and RefId.
        ' Example: deleting offer 'Festive Pack' with ID 4 logs NewData 'Festive Pack', 'Delete',
        ' 'Deleted Offer Festive Pack', codes 77, UniqueFiledValue 4, RefId 4 and window 'Offers'.
        ' This is the last statement the method sends. If it fails, tblOffer is left without the
        ' trigger and, like every other failure here, nothing is reported.
        SqlC.Execute("Create trigger [dbo].[Trg_OfferUserLog]  ON  [dbo].[tblOffer] for Insert,update,Delete  as  " _
                     & " Declare @OfferName Varchar(100)" _
                     & "  Declare @OfferID Int" _
                     & "  DECLARE @Action as char(1) " _
                     & "  Declare @UserID int  " _
                     & "  Declare @Systemname Varchar(50)" _
                     & "  Declare @Lastdate Datetime" _
                     & "  Declare @Lasttime Datetime" _
                     & "  Declare @Username Varchar(50)" _
                     & "                       SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)  " _
                     & "                                                                      AND EXISTS(SELECT * FROM DELETED)  " _
                     & "                                  " & vbTab & "THEN 'U' " _
                     & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab _
                     & "        " & vbTab & "WHEN EXISTS(SELECT * FROM INSERTED)          THEN 'I' " _
                     & vbTab & vbTab & vbTab & vbTab _
                     & "  " & vbTab & " WHEN EXISTS(SELECT * FROM DELETED)     THEN 'D'           END) " _
                     & vbTab & vbTab & "   if @Action = 'U' or @Action = 'I'  " _
                     & "  " & vbTab & vbTab & vbTab & "   begin" & vbTab & vbTab & vbTab & vbTab & "   Select @OfferName = OfferName , @OfferID  = ID" _
                     & "  ,@UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED" _
                     & "  " & vbTab & vbTab & vbTab & "    select @Username = username from tbluserMaster where userID = @UserId " _
                     & vbTab & vbTab & vbTab & "   end " _
                     & vbTab & vbTab & vbTab & "   if @Action = 'D'     " _
                     & vbTab & vbTab & "   begin " _
                     & vbTab & vbTab & vbTab & "    Select @OfferName = OfferName , @OfferId  = ID" _
                     & ", @UserID =userID , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime " _
                     & "  from  Deleted  " _
                     & vbTab & vbTab & vbTab & "      select @Username = username from tbluserMaster where userID = @UserId " _
                     & "  Insert into tbluserLog" _
                     & " (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId " _
                     & ", parentVchtypeId,UniqueFiledValue,RefId,UserId,SystemName,WindowName,Username) values (@OfferName" _
                     & " , @Lastdate ,@LastTime ,'Delete','Deleted Offer ' + @OfferName" _
                     & " , 77 , 77,@OfferID ,@OfferID , @UserID ,@Systemname,'Offers' ,@Username )" _
                     & "  " & vbTab & vbTab & vbTab & "    end " _
                     & vbTab & vbTab & vbTab & "   if @Action = 'I'" _
                     & "  " & vbTab & vbTab & "   begin         " _
                     & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@OfferName , @Lastdate ,@LastTime  ,'Insert','Insert New Offer ' + @OfferName" _
                     & " ,77,77,@OfferID,@OfferID , @UserID ,@Systemname,'Offers',@Username) " _
                     & " " & vbTab & vbTab & vbTab & "    end " _
                     & vbTab & vbTab & vbTab & "    if  @Action = 'U' " _
                     & " " & vbTab & vbTab & "    begin         " _
                     & vbTab & vbTab & "   Insert into tbluserLog (NewData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , " _
                     & "parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@OfferName " _
                     & " ,  @Lastdate" _
                     & " ,@LastTime ,'Update','Updated Offer ' + @OfferName" _
                     & ",77,77,@OfferID,@OfferID  , @UserID ,@Systemname,'Offers',@Username) " _
                     & vbTab & vbTab & vbTab & "    end  ")

    End Sub
End Class
