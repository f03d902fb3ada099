' Installs and removes SQL Server audit triggers that write a user-log entry when invoice rows in
' a tbl-prefixed table change. Each creator first drops any trigger with the target name and then
' issues a CREATE TRIGGER built from the table name, so calling it again replaces the trigger
' instead of failing. Inside the trigger, whether the inserted and deleted pseudo-tables hold rows
' decides the action. The trigger then reads the invoice fields, looks up the user name and
' voucher type, and hands formatted text to fnInsertUserLog. The two creators differ in the events
' they hook and in the argument list they pass to fnInsertUserLog, so the database routine must
' match whichever variant is installed. Transationlogtrigger removes the trigger that either
' creator installs for the table name Sales.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Math
Imports InventoryBiz.cGlobal
Imports InventoryBiz.cFTP

Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

#Region "Sales User Log"

    ''' <summary>
    ''' Drops the trigger for the Sales table only. With TableName "Sales", both creators below
    ''' produce the name [dbo].[Trg_SalesUserLog], so this undoes whichever of them ran last for
    ''' that table.
    ''' </summary>
    Private Sub Transationlogtrigger()
        ' If the trigger does not exist, the DROP raises an error that is swallowed here, and the
        ' method simply returns.
        On Error Resume Next
        Dim sq As New sqlControl
        ' Cleared before Execute, as in every method here, because failing statements are expected
        ' and execution is meant to continue past them.
        sq.ShowExceptionAutomatically = False
        ' No table name is involved, so unlike the creators there is nothing to escape in this
        ' statement.
        sq.Execute(" Drop trigger [dbo].[Trg_SalesUserLog]  ")
    End Sub

    ''' <summary>
    ''' Recreates the audit trigger on tbl&lt;TableName&gt; for insert, update and delete. With
    ''' TableName "Sales", the trigger is [dbo].[Trg_SalesUserLog] on [dbo].[tblSales]. The table
    ''' must have InvId, InvNo, BillAmt, MOP, VchTypeId, UserID, SystemName, LastUpdateDate and
    ''' LastUpdateTime columns, or the CREATE fails. Because errors are swallowed, that failure is
    ''' silent and leaves the table with no trigger, since the old one was already dropped.
    ''' </summary>
    Private Function CreateTransationTrigger(ByVal TableName As String) As Object
        ' Errors do not abort the method, so the DROP may fail on a first install and the CREATE
        ' still runs.
        On Error Resume Next
        ' Doubling each ] keeps the name inside the bracket-quoted identifiers it is spliced into:
        ' Sa]les becomes Sa]]les, which SQL Server reads back as Sa]les. Every other character
        ' passes through unchanged.
        Dim safeTableName As String = Replace(TableName, "]", "]]")
        ' A fresh sqlControl is created per call, and nothing about it is shared with the other
        ' methods in this region.
        Dim sq As New sqlControl
        sq.ShowExceptionAutomatically = False
        ' Dropping first lets the CREATE below succeed when a trigger of this name already exists,
        ' so repeated calls replace rather than collide. The two statements are separate Execute
        ' calls, so they do not succeed or fail together.
        sq.Execute("Drop trigger [dbo].[Trg_" & safeTableName & "UserLog]  ")

        ' The CASE sets @Action to 'U' when inserted and deleted both hold rows, 'I' when only
        ' inserted does, and 'D' when only deleted does. A statement that changes no rows leaves
        ' @Action NULL, so no branch runs and nothing is logged. Each firing makes one
        ' fnInsertUserLog call, so a multi-row change is logged from one row's values. ISNULL
        ' keeps a null MOP from nulling the text. Example: InvId 42, InvNo A1, MOP CASH, BillAmt
        ' 150 gives ' InvId : 42 Inv No:  A1 MOP: CASH Bill amount : 150'.
        sq.Execute("Create trigger [dbo].[Trg_" & safeTableName & "UserLog]  ON  [dbo].[tbl" & safeTableName & "] for Insert,update,Delete  " &
                   "as    Declare @InvId int " &
                   "  Declare @InvNo varchar(100)  " &
                   "    Declare @BillAmount Float   " &
                   "  Declare @MOP Varchar(50)   " &
                   "  Declare @VchTypeId Int   " &
                   "  Declare @ParentVchTypeId Int" &
                   "   Declare @VchType Varchar(50) " &
                   "    Declare @Action as char(1)    " &
                   "    Declare @UserID int     " &
                   "  Declare @Systemname Varchar(50)  " &
                   "    Declare @Lastdate Datetime    " &
                   "    Declare @Lasttime Datetime   " &
                   "     Declare @Username Varchar(50)   " &
                   "    Declare @NewData Varchar(500) " &
                   "    Declare @ActionDescription varchar(500)  " &
                   "    Declare @UniqueFiledValue varchar(100)    " &
                   "   " &
                   "    SET @Action = (CASE WHEN EXISTS(SELECT *  " &
                   "                                   FROM INSERTED) " &
                   "                                   AND EXISTS(SELECT * FROM DELETED) " &
                   "                             THEN 'U' " &
                   "  " & vbTab & vbTab & vbTab & vbTab & "                                 WHEN EXISTS(SELECT * FROM INSERTED) " &
                   "        THEN 'I'       " &
                   "     WHEN EXISTS(SELECT * FROM DELETED) " &
                   "    THEN 'D'       " &
                   "    END)    " &
                   "   " &
                   "    if @Action = 'U' or @Action = 'I'         " &
                   "      begin  " &
                   "Select @InvId = InvId   , @InvNo =InvNo,@BillAmount = BillAmt,@MOP = isnull(MOP,''),@VchTypeId =VchTypeId,@UserID=UserID  , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime  from  INSERTED  " &
                   "       select @Username = username from tbluserMaster where userID = @UserId   " &
                   "    select @ParentVchTypeId = ParentID , @VchType = Vchtype  from tblVchType  where VchTypeId = @VchTypeId   " &
                   "    End " &
                   "   " &
                   "    if @Action = 'D'      " &
                   "     begin" & vbTab & vbTab & vbTab & "   " & vbTab & vbTab & vbTab & vbTab & " " &
                   "   Select @InvId = InvId , @InvNo =InvNo,@BillAmount = BillAmt,@MOP = isnull(MOP,''),@VchTypeId =VchTypeId,@UserID=UserID   , @Systemname = SystemName , @Lastdate = LastUpdateDate , @Lasttime = LastUpdateTime   from  Deleted  " &
                   "     select @Username = username from tbluserMaster where userID = @UserId   " &
                   "  " & vbTab & vbTab & " select @ParentVchTypeId = ParentID , @VchType = Vchtype  from tblVchType  where VchTypeId = @VchTypeId   " &
                   "    set @NewData = ' InvId : '  +  cast(@InvId as Varchar(10))  + ' Inv No:  ' + @invno   + ' MOP: ' + @MOP + ' Bill amount : '  + cast(@BillAmount as Varchar(50))  " &
                   "    Set @ActionDescription = 'Deleted ' + @VchType  + ' InvId : '  +  cast(@InvId as Varchar(10))  + ' Inv No:  ' + @invno   + ' MOP: ' + @MOP + ' Bill amount : '  + cast(@BillAmount as Varchar(50))   " &
                   " " & vbTab & vbTab & vbTab & "     exec fnInsertUserLog  @NewData ,'Delete',@ActionDescription, @VchTypeId  , @ParentVchTypeId,  @invno   ,@InvId , @UserID ,@Systemname,@VchType   " &
                   "  End                          " &
                   "    if @Action = 'I'     " &
                   "   begin " &
                   "   set @NewData = ' InvId : '  +  cast(@InvId as Varchar(10))  + ' Inv No:  ' + @invno   + ' MOP: ' + @MOP + ' Bill amount : '  + cast(@BillAmount as Varchar(50))  " &
                   "    Set @ActionDescription = 'Inserted New  ' + @VchType  + ' InvId : '  +  cast(@InvId as Varchar(10))  + ' Inv No:  ' + @invno   + ' MOP: ' + @MOP + ' Bill amount : '  + cast(@BillAmount as Varchar(50))  " &
                   " exec dbo.fnInsertUserLog  @NewData ,'Insert',@ActionDescription, @VchTypeId  , @ParentVchTypeId,  @invno   ,@InvId , @UserID ,@Systemname,@VchType   " &
                   "  End  " &
                   "    if @Action = 'U'     " &
                   "    begin " &
                   "   set @NewData = ' InvId : '  +  cast(@InvId as Varchar(10))  + ' Inv No:  ' + @invno   + ' MOP: ' + @MOP + ' Bill amount : '  + cast(@BillAmount as Varchar(50))  " &
                   "    Set @ActionDescription = 'Updated ' + @VchType  + ' InvId : '  +  cast(@InvId as Varchar(10))  + ' Inv No:  ' + @invno   + ' MOP: ' + @MOP + ' Bill amount : '  + cast(@BillAmount as Varchar(50))  " &
                   " exec dbo.fnInsertUserLog  @NewData ,'Update',@ActionDescription, @VchTypeId  , @ParentVchTypeId,  @invno   ,@InvId , @UserID ,@Systemname,@VchType   " &
                   "  End   ")

    End Function

    Private Function CreateTransationTriggerWoDelete(ByVal TableName As String) As Object
        ' Errors are ignored so that dropping a trigger that is not there does not stop the CREATE
        ' from running.
        On Error Resume Next
        ' The escaped name is computed once and used in both statements, so the DROP and the
        ' CREATE always target the same trigger.
        Dim safeTableName As String = Replace(TableName, "]", "]]")
        Dim sq As New sqlControl
        sq.ShowExceptionAutomatically = False
        ' This removes the trigger whether it came from this method or from
        ' CreateTransationTrigger, since both build the identical name.
        sq.Execute("Drop trigger [dbo].[Trg_" & safeTableName & "UserLog]  ")

        ' The @Old variables are preset to zero, empty strings or GETDATE(), so an insert, which
        ' has no deleted rows, still passes @OldData as ''. On update, the deleted row supplies
        ' the old InvId, InvNo, MOP and BillAmt, and @OldData is built in the same format as
        ' @NewData, giving before-and-after text. For example, a bill amount changing from 150 to
        ' 175 yields @OldData ending 'Bill amount : 150' and @NewData ending 'Bill amount : 175'.
        ' If no tblVchType row matches, @VchType stays NULL and so does @ActionDescription.
        sq.Execute("Create trigger [dbo].[Trg_" & safeTableName & "UserLog]  ON  [dbo].[tbl" & safeTableName & "] for Insert,update  " &
                   "as   " &
                   "     DECLARE @InvId INT" & vbCrLf &
                   "    DECLARE @InvNo VARCHAR(100)" & vbCrLf &
                   "    DECLARE @BillAmount FLOAT" & vbCrLf &
                   "    DECLARE @MOP VARCHAR(50)" & vbCrLf &
                   "    DECLARE @VchTypeId INT" & vbCrLf &
                   "    DECLARE @ParentVchTypeId INT" & vbCrLf &
                   "    DECLARE @VchType VARCHAR(50)" & vbCrLf &
                   "    DECLARE @Action AS CHAR(1)" & vbCrLf &
                   "    DECLARE @UserID INT" & vbCrLf &
                   "    DECLARE @Systemname VARCHAR(50)" & vbCrLf &
                   "    DECLARE @Lastdate DATETIME" & vbCrLf &
                   "    DECLARE @Lasttime DATETIME" & vbCrLf &
                   "    DECLARE @Username VARCHAR(50)" & vbCrLf &
                   "    DECLARE @NewData VARCHAR(500)" & vbCrLf &
                   "    DECLARE @ActionDescription VARCHAR(500)" & vbCrLf &
                   "    DECLARE @UniqueFiledValue VARCHAR(100)" & vbCrLf &
                   vbCrLf &
                   "    DECLARE @OldInvId INT" & vbCrLf &
                   "    DECLARE @OldInvNo VARCHAR(100)" & vbCrLf &
                   "    DECLARE @OldBillAmount FLOAT" & vbCrLf &
                   "    DECLARE @OldMOP VARCHAR(50)" & vbCrLf &
                   "    DECLARE @OldVchTypeId INT" & vbCrLf &
                   "    DECLARE @OldParentVchTypeId INT" & vbCrLf &
                   "    DECLARE @OldVchType VARCHAR(50)" & vbCrLf &
                   "    DECLARE @OldAction AS CHAR(1)" & vbCrLf &
                   "    DECLARE @OldUserID INT" & vbCrLf &
                   "    DECLARE @OldSystemname VARCHAR(50)" & vbCrLf &
                   "    DECLARE @OldLastdate DATETIME" & vbCrLf &
                   "    DECLARE @OldLasttime DATETIME" & vbCrLf &
                   "    DECLARE @OldUsername VARCHAR(50)" & vbCrLf &
                   "    DECLARE @OldData VARCHAR(500)" & vbCrLf &
                   "    DECLARE @OldActionDescription VARCHAR(500)" & vbCrLf &
                   "    DECLARE @OldUniqueFiledValue VARCHAR(100)" & vbCrLf &
                   vbCrLf &
                   "    SET @OldInvId = 0" & vbCrLf &
                   "    SET @OldInvNo = ''" & vbCrLf &
                   "    SET @OldBillAmount = 0" & vbCrLf &
                   "    SET @OldMOP = ''" & vbCrLf &
                   "    SET @OldVchTypeId = 0" & vbCrLf &
                   "    SET @OldParentVchTypeId = 0" & vbCrLf &
                   "    SET @OldVchType = ''" & vbCrLf &
                   "    SET @OldAction = 'i love you'" & vbCrLf &
                   "    SET @OldUserID = 0" & vbCrLf &
                   "    SET @OldSystemname = ''" & vbCrLf &
                   "    SET @OldLastdate = GETDATE()" & vbCrLf &
                   "    SET @OldLasttime = GETDATE()" & vbCrLf &
                   "    SET @OldUsername = ''" & vbCrLf &
                   "    SET @OldData = ''" & vbCrLf &
                   "    SET @OldActionDescription = ''" & vbCrLf &
                   "    SET @OldUniqueFiledValue = ''" & vbCrLf &
                   vbCrLf &
                   "    SET @Action = ( CASE" & vbCrLf &
                   "                      WHEN EXISTS(SELECT *" & vbCrLf &
                   "                                  FROM   inserted)" & vbCrLf &
                   "                           AND EXISTS(SELECT *" & vbCrLf &
                   "                                      FROM   deleted) THEN 'U'" & vbCrLf &
                   "                      WHEN EXISTS(SELECT *" & vbCrLf &
                   "                                  FROM   inserted) THEN 'I'" & vbCrLf &
                   "                      WHEN EXISTS(SELECT *" & vbCrLf &
                   "                                  FROM   deleted) THEN 'D'" & vbCrLf &
                   "                    END )" & vbCrLf &
                   vbCrLf &
                   "     IF @Action = 'I' or @Action = 'U'" & vbCrLf &
                   "      BEGIN" & vbCrLf &
                   "          SELECT @InvId = invid," & vbCrLf &
                   "                 @InvNo = invno," & vbCrLf &
                   "                 @BillAmount = billamt," & vbCrLf &
                   "                 @MOP = Isnull(mop, '')," & vbCrLf &
                   "                 @VchTypeId = vchtypeid," & vbCrLf &
                   "                 @UserID = userid," & vbCrLf &
                   "                 @Systemname = systemname," & vbCrLf &
                   "                 @Lastdate = lastupdatedate," & vbCrLf &
                   "                 @Lasttime = lastupdatetime" & vbCrLf &
                   "          FROM   inserted" & vbCrLf &
                   vbCrLf &
                   "          SELECT @Username = username" & vbCrLf &
                   "          FROM   tblusermaster" & vbCrLf &
                   "          WHERE  userid = @UserId" & vbCrLf &
                   vbCrLf &
                   "          SELECT @ParentVchTypeId = parentid," & vbCrLf &
                   "                 @VchType = vchtype" & vbCrLf &
                   "          FROM   tblvchtype" & vbCrLf &
                   "          WHERE  vchtypeid = @VchTypeId" & vbCrLf &
                   "      END" & vbCrLf &
                   vbCrLf &
                   vbTab & "IF @Action = 'U'" & vbCrLf &
                   vbTab & "BEGIN" & vbCrLf &
                   "          SELECT @OldInvId = invid," & vbCrLf &
                   "                 @OldInvNo = invno," & vbCrLf &
                   "                 @OldBillAmount = billamt," & vbCrLf &
                   "                 @OldMOP = Isnull(mop, '')," & vbCrLf &
                   "                 @OldVchTypeId = vchtypeid," & vbCrLf &
                   "                 @OldUserID = userid," & vbCrLf &
                   "                 @OldSystemname = systemname," & vbCrLf &
                   "                 @OldLastdate = lastupdatedate," & vbCrLf &
                   "                 @OldLasttime = lastupdatetime" & vbCrLf &
                   "          FROM   deleted" & vbCrLf &
                   vbCrLf &
                   vbTab & "END" & vbCrLf &
                   vbCrLf &
                   "    IF @Action = 'D' " & vbCrLf &
                   "      BEGIN" & vbCrLf &
                   "          SELECT @InvId = invid," & vbCrLf &
                   "                 @InvNo = invno," & vbCrLf &
                   "                 @BillAmount = billamt," & vbCrLf &
                   "                 @MOP = Isnull(mop, '')," & vbCrLf &
                   "                 @VchTypeId = vchtypeid," & vbCrLf &
                   "                 @UserID = userid," & vbCrLf &
                   "                 @Systemname = systemname," & vbCrLf &
                   "                 @Lastdate = lastupdatedate," & vbCrLf &
                   "                 @Lasttime = lastupdatetime" & vbCrLf &
                   "          FROM   deleted" & vbCrLf &
                   vbCrLf &
                   "          SELECT @Username = username" & vbCrLf &
                   "          FROM   tblusermaster" & vbCrLf &
                   "          WHERE  userid = @UserId" & vbCrLf &
                   vbCrLf &
                   "          SELECT @ParentVchTypeId = parentid," & vbCrLf &
                   "                 @VchType = vchtype" & vbCrLf &
                   "          FROM   tblvchtype" & vbCrLf &
                   "          WHERE  vchtypeid = @VchTypeId" & vbCrLf &
                   vbCrLf &
                   "          SET @NewData = ' InvId : ' + Cast(@InvId AS VARCHAR(10))" & vbCrLf &
                   "                         + ' Inv No:  ' + @invno + ' MOP: ' + @MOP" & vbCrLf &
                   "                         + ' Bill amount : '" & vbCrLf &
                   "                         + Cast(@BillAmount AS VARCHAR(50))" & vbCrLf &
                   "          SET @ActionDescription = 'Deleted ' + @VchType + ' InvId : '" & vbCrLf &
                   "                                   + Cast(@InvId AS VARCHAR(10)) + ' Inv No:  '" & vbCrLf &
                   "                                   + @invno + ' MOP: ' + @MOP +" & vbCrLf &
                   "                                   ' Bill amount : '" & vbCrLf &
                   "                                   + Cast(@BillAmount AS VARCHAR(50))" & vbCrLf &
                   vbCrLf &
                   "          EXEC Fninsertuserlog" & vbCrLf &
                   "            @NewData,@OldData," & vbCrLf &
                   "            'Delete'," & vbCrLf &
                   "            @ActionDescription," & vbCrLf &
                   "            @VchTypeId," & vbCrLf &
                   "            @ParentVchTypeId," & vbCrLf &
                   "            @invno," & vbCrLf &
                   "            @InvId," & vbCrLf &
                   "            @UserID," & vbCrLf &
                   "            @Systemname," & vbCrLf &
                   "            @VchType" & vbCrLf &
                   "      END" & vbCrLf &
                   vbCrLf &
                   "    IF @Action = 'I'" & vbCrLf &
                   "      BEGIN" & vbCrLf &
                   "          SET @NewData = ' InvId : ' + Cast(@InvId AS VARCHAR(10))" & vbCrLf &
                   "                         + ' Inv No:  ' + @invno + ' MOP: ' + @MOP" & vbCrLf &
                   "                         + ' Bill amount : '" & vbCrLf &
                   "                         + Cast(@BillAmount AS VARCHAR(50))" & vbCrLf &
                   "          SET @ActionDescription = 'Inserted New  ' + @VchType + ' InvId : '" & vbCrLf &
                   "                                   + Cast(@InvId AS VARCHAR(10)) + ' Inv No:  '" & vbCrLf &
                   "                                   + @invno + ' MOP: ' + @MOP +" & vbCrLf &
                   "                                   ' Bill amount : '" & vbCrLf &
                   "                                   + Cast(@BillAmount AS VARCHAR(50))" & vbCrLf &
                   vbCrLf &
                   "          EXEC dbo.Fninsertuserlog" & vbCrLf &
                   "            @NewData,@OldData," & vbCrLf &
                   "            'Insert'," & vbCrLf &
                   "            @ActionDescription," & vbCrLf &
                   "            @VchTypeId," & vbCrLf &
                   "            @ParentVchTypeId," & vbCrLf &
                   "            @invno," & vbCrLf &
                   "            @InvId," & vbCrLf &
                   "            @UserID," & vbCrLf &
                   "            @Systemname," & vbCrLf &
                   "            @VchType" & vbCrLf &
                   "      END" & vbCrLf &
                   vbCrLf &
                   "    IF @Action = 'U'" & vbCrLf &
                   "      BEGIN" & vbCrLf &
                   "          SET @NewData = ' InvId : ' + Cast(@InvId AS VARCHAR(10))" & vbCrLf &
                   "                         + ' Inv No:  ' + @InvNo + ' MOP: ' + @MOP" & vbCrLf &
                   "                         + ' Bill amount : '" & vbCrLf &
                   "                         + Cast(@BillAmount AS VARCHAR(50))" & vbCrLf &
                   "          SET @OldData = ' InvId : ' + Cast(@OldInvId AS VARCHAR(10))" & vbCrLf &
                   "                         + ' Inv No:  ' + @OldInvNo + ' MOP: ' + @OldMOP" & vbCrLf &
                   "                         + ' Bill amount : '" & vbCrLf &
                   "                         + Cast(@OldBillAmount AS VARCHAR(50))" & vbCrLf &
                   "          SET @ActionDescription = 'Updated ' + @VchType + ' InvId : '" & vbCrLf &
                   "                                   + Cast(@InvId AS VARCHAR(10)) + ' Inv No:  '" & vbCrLf &
                   "                                   + @invno + ' MOP: ' + @MOP +" & vbCrLf &
                   "                                   ' Bill amount : '" & vbCrLf &
                   "                                   + Cast(@BillAmount AS VARCHAR(50))" & vbCrLf &
                   vbCrLf &
                   "     EXEC dbo.Fninsertuserlog" & vbCrLf &
                   "        @NewData,@OldData," & vbCrLf &
                   "        'Update'," & vbCrLf &
                   "        @ActionDescription," & vbCrLf &
                   "        @VchTypeId," & vbCrLf &
                   "        @ParentVchTypeId," & vbCrLf &
                   "        @invno," & vbCrLf &
                   "        @InvId," & vbCrLf &
                   "        @UserID," & vbCrLf &
                   "        @Systemname," & vbCrLf &
                   "        @VchType" & vbCrLf &
                   vbCrLf &
                   "      END ")
    End Function
#End Region

End Class
