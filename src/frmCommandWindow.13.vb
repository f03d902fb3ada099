' Upgrades the application's SQL Server database from buttons on a command form, each click
' handler running a fixed series of schema or data statements through a new sqlControl and then
' restoring the cursor and showing a tray notification. The voucher handler rebuilds tblVoucher's
' layout and recreates two stored procedures that write each voucher as a debit row and a credit
' row. The stock handler recomputes item quantities from item history. The account handler resets
' specific ledgers and account groups, fixes HSN slab fields and rebuilds the group hierarchy
' strings, then touches every HSN detail row through FillMaxEffectiveTax. Each handler builds its
' own sqlControl, so none of them depends on another having run first.
Imports System.Data.SqlClient
Imports BarcodeFree.Win32.API

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Net.Mail

Imports System.Security.Cryptography
Imports DCS_InventoryBiz.DCS

Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Brings tblVoucher and its two insert procedures to one fixed shape, and is meant to be run
    ''' on databases in different states. Each statement either creates something missing or changes
    ''' something that may already exist, and the steps are ordered so that later ones can rely on
    ''' earlier ones having run.
    ''' </summary>
    Private Sub btnVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoucher.Click
        ' With On Error Resume Next, a statement that fails (a constraint or procedure that is not
        ' there yet, a table that already exists) does not stop the rest, so the whole sequence
        ' runs whatever state the database is in.
        On Error Resume Next
        Dim sqlCon As New sqlControl
        sqlCon.ShowExceptionAutomatically = False

        Me.Cursor = Cursors.WaitCursor

        ' The two named default constraints are dropped before the CREATE TABLE and re-added under
        ' the same names further down. On an existing table, this lets the ADD CONSTRAINT lines
        ' succeed instead of clashing with defaults that already carry those names.
        sqlCon.Execute(" ALTER TABLE [dbo].[tblVoucher] DROP CONSTRAINT [DF__tblVouche__UserN__0C50D423] ")
        sqlCon.Execute("ALTER TABLE [dbo].[tblVoucher] DROP CONSTRAINT [DF__tblVouche__SortO__0B5CAFEA]")

        ' On a database that already has tblVoucher this CREATE fails and is skipped, and the
        ' ALTER statements that follow bring the existing table to the same columns. On a new
        ' database it creates the table with a Narration column that is dropped again two
        ' statements later.
        sqlCon.Execute("CREATE TABLE [dbo].[tblVoucher](" & _
        vbTab & "[MainID] [numeric](18, 0) IDENTITY(1,1) NOT NULL," & _
        vbTab & "[VchID] [numeric](18, 0) NULL," & _
        vbTab & "[VchDate] [datetime] NULL," & _
        vbTab & "[vchTime] [datetime] NULL," & _
        vbTab & "[DrLID] [numeric](18, 0) NULL," & _
        vbTab & "[CrLID] [numeric](18, 0) NULL," & _
        vbTab & "[RefID] [numeric](18, 0) NULL," & _
        vbTab & "[Narration] [varchar](500) NULL," & _
        vbTab & "[AmountD] [float] NULL," & _
        vbTab & "[AmountC] [float] NULL," & _
        vbTab & "[AgentID] [numeric](18, 0) NULL," & _
        vbTab & "[SalesManID] [numeric](9, 0) NULL," & _
        vbTab & "[SortOrder] [numeric](18, 0) NULL," & _
        vbTab & "[UserNarration] [varchar](200) NULL," & _
        vbTab & "[Optional] [numeric](18, 0) NULL," & _
        vbTab & "[Reconciled] [numeric](18, 0) NULL," & _
        vbTab & "[ReconcileDate] [datetime] NULL," & _
        vbTab & "[CurrencyID] [numeric](18, 0) NULL," & _
        vbTab & "[Conversion] [float] NULL," & _
        vbTab & "[VchTypeID] [numeric](8, 0) NULL," & _
        vbTab & "[CCID] [numeric](8, 0) NULL) ON [PRIMARY] ")
        ' Once these defaults are in place, inserts that leave out SortOrder get '1' and inserts
        ' that leave out UserNarration get an empty string. Neither procedure below supplies
        ' SortOrder, so their rows always take this default.
        sqlCon.Execute("ALTER TABLE [dbo].[tblVoucher] ADD  CONSTRAINT [DF__tblVouche__SortO__0B5CAFEA]  DEFAULT ('1') FOR [SortOrder]")
        sqlCon.Execute("ALTER TABLE [dbo].[tblVoucher] ADD  CONSTRAINT [DF__tblVouche__UserN__0C50D423]  DEFAULT ('') FOR [UserNarration]")
        ' Narration is removed and VchNo is added in its place. Both procedures below still accept
        ' a @Narration parameter, but they write it into VchNo.
        sqlCon.Execute("alter table tblVoucher Drop Column Narration")
        sqlCon.Execute("alter table tblVoucher add VchNo Varchar(500)")

        ' Mynarration must exist before the backfill UPDATE below and before Sp_voucherinsert
        ' writes to it. It is declared varchar(5000), while the procedure parameter that fills it
        ' is varchar(500).
        sqlCon.Execute(" alter table tblvoucher add Mynarration varchar(5000)")
        ' CREATE PROCEDURE fails when a procedure of that name already exists, so the old one is
        ' dropped first. On a database that never had it, the drop fails and is skipped.
        sqlCon.Execute("Drop Procedure [SP_VoucherInsert]")

        ' The procedure chooses its work from @TypeAction. 'Insert' adds a voucher pair. 'Update'
        ' deletes every row matching @VchTypeID and @RefID and then adds a new pair. Any other
        ' value only performs that delete. In the adding branches the @VchID passed in is
        ' replaced: the SELECT only sets @@ROWCOUNT (and also returns its rows to the caller),
        ' giving 1 on an empty table and otherwise MAX(vchid)+1. For example, with existing VchIDs
        ' 7 and 12 both new rows get 13. The first row debits @DrLID with AmountD=@AmountD and
        ' AmountC=0. The second swaps the ledgers and puts the amount in AmountC. Afterwards each
        ' ledger's currentbalance is recalculated as SUM(amountd)-SUM(amountc) over the rows where
        ' it is DrLID, rounded to 2 places. Because every pair lists each ledger once as DrLID,
        ' both sides are counted: a ledger with rows of 100 debit and 40 credit ends at 60. Every
        ' branch sets @ActionDone to 1 before it is returned.
        sqlCon.Execute("CREATE PROCEDURE [dbo].[Sp_voucherinsert] (@TypeAction    AS VARCHAR(50), " & vbCrLf & _
                                          "@VchTypeID     AS INT, " & vbCrLf & _
                                          "@CCID          AS INT, " & vbCrLf & _
                                          "@VchID         AS INT, " & vbCrLf & _
                                          "@VchDate       AS DATETIME, " & vbCrLf & _
                                          "@VchTime       AS DATETIME, " & vbCrLf & _
                                          "@DrLID         AS INT, " & vbCrLf & _
                                          "@CrLID         AS INT, " & vbCrLf & _
                                          "@RefID         AS INT, " & vbCrLf & _
                                          "@Narration     AS VARCHAR(500), " & vbCrLf & _
                                          "@AmountD       AS FLOAT, " & vbCrLf & _
                                          "@AgentID       AS INT, " & vbCrLf & _
                                          "@SalesManID    AS INT, " & vbCrLf & _
                                          "@UserNarration AS VARCHAR(500), " & vbCrLf & _
                                          "@Optional      AS INT, " & vbCrLf & _
                                          "@CurrencyID    AS INT, " & vbCrLf & _
                                          "@Conversion    AS FLOAT, @MyNarration as varchar(500)) " & vbCrLf & _
"AS " & vbCrLf & _
  "BEGIN " & vbCrLf & _
      "DECLARE @ActionDone AS INT " & vbCrLf & _
      vbCrLf & _
      "SET @ActionDone = 0 " & vbCrLf & _
      vbCrLf & _
      "IF @TypeAction = 'Insert' " & vbCrLf & _
        "BEGIN " & vbCrLf & _
            "SELECT vchid " & vbCrLf & _
            "FROM   tblvoucher " & vbCrLf & _
            vbCrLf & _
            "IF @@rowcount = 0 " & vbCrLf & _
              "BEGIN " & vbCrLf & _
                  "SET @vchid = 1 " & vbCrLf & _
              "END " & vbCrLf & _
            "ELSE " & vbCrLf & _
              "BEGIN " & vbCrLf & _
                  "SELECT @vchid = Max(Isnull(vchid, 0)) + 1 " & vbCrLf & _
                  "FROM   tblvoucher " & vbCrLf & _
              "END " & vbCrLf & _
            vbCrLf & _
            "INSERT INTO tblvoucher " & vbCrLf & _
                        "(vchid, " & vbCrLf & _
                         "vchdate, " & vbCrLf & _
                         "vchtime, " & vbCrLf & _
                         "drlid, " & vbCrLf & _
                         "crlid, " & vbCrLf & _
                         "refid, " & vbCrLf & _
                         "vchno, " & vbCrLf & _
                         "amountd, " & vbCrLf & _
                         "amountc, " & vbCrLf & _
                         "agentid, " & vbCrLf & _
                         "salesmanid, " & vbCrLf & _
                         "usernarration, " & vbCrLf & _
                         "optional, " & vbCrLf & _
                         "currencyid, " & vbCrLf & _
                         "conversion, " & vbCrLf & _
                         "vchtypeid, " & vbCrLf & _
                         "ccid, mynarration) " & vbCrLf & _
            "VALUES     (@VchID, " & vbCrLf & _
                        "@Vchdate, " & vbCrLf & _
                        "@VchTime, " & vbCrLf & _
                        "@DrLId, " & vbCrLf & _
                        "@CrLID, " & vbCrLf & _
                        "@RefID, " & vbCrLf & _
                        "@Narration, " & vbCrLf & _
                        "@AmountD, " & vbCrLf & _
                        "0, " & vbCrLf & _
                        "@AgentID, " & vbCrLf & _
                        "@SalesManID, " & vbCrLf & _
                        "@USerNarration, " & vbCrLf & _
                        "@Optional, " & vbCrLf & _
                        "@CurrencyID, " & vbCrLf & _
                        "@Conversion, " & vbCrLf & _
                        "@VchTypeID, " & vbCrLf & _
                        "@CCID, @mynarration) " & vbCrLf & _
            vbCrLf & _
            "INSERT INTO tblvoucher " & vbCrLf & _
                        "(vchid, " & vbCrLf & _
                         "vchdate, " & vbCrLf & _
                         "vchtime, " & vbCrLf & _
                         "drlid, " & vbCrLf & _
                         "crlid, " & vbCrLf & _
                         "refid, " & vbCrLf & _
                         "vchno, " & vbCrLf & _
                         "amountd, " & vbCrLf & _
                         "amountc, " & vbCrLf & _
                         "agentid, " & vbCrLf & _
                         "salesmanid, " & vbCrLf & _
                         "usernarration, " & vbCrLf & _
                         "optional, " & vbCrLf & _
                         "currencyid, " & vbCrLf & _
                         "conversion, " & vbCrLf & _
                         "vchtypeid, " & vbCrLf & _
                         "ccid, mynarration) " & vbCrLf & _
            "VALUES     (@VchID, " & vbCrLf & _
                        "@Vchdate, " & vbCrLf & _
                        "@VchTime, " & vbCrLf & _
                        "@CrLID, " & vbCrLf & _
                        "@DrLId, " & vbCrLf & _
                        "@RefID, " & vbCrLf & _
                        "@Narration, " & vbCrLf & _
                        "0, " & vbCrLf & _
                        "@AmountD, " & vbCrLf & _
                        "@AgentID, " & vbCrLf & _
                        "@SalesManID, " & vbCrLf & _
                        "@USerNarration, " & vbCrLf & _
                        "@Optional, " & vbCrLf & _
                        "@CurrencyID, " & vbCrLf & _
                        "@Conversion, " & vbCrLf & _
                        "@VchTypeID, " & vbCrLf & _
                        "@CCID, @mynarration) " & vbCrLf & _
            vbCrLf & _
            "SET @ActionDone = 1 " & vbCrLf & _
        "END " & vbCrLf & _
      "ELSE IF @TypeAction = 'Update' " & vbCrLf & _
        "BEGIN " & vbCrLf & _
            "DELETE FROM tblvoucher " & vbCrLf & _
            "WHERE  vchtypeid = @VchTypeID " & vbCrLf & _
                   "AND refid = @RefId " & vbCrLf & _
            vbCrLf & _
            "SELECT vchid " & vbCrLf & _
            "FROM   tblvoucher " & vbCrLf & _
            vbCrLf & _
            "IF @@rowcount = 0 " & vbCrLf & _
              "BEGIN " & vbCrLf & _
                  "SET @vchid = 1 " & vbCrLf & _
              "END " & vbCrLf & _
            "ELSE " & vbCrLf & _
              "BEGIN " & vbCrLf & _
                  "SELECT @vchid = Max(Isnull(vchid, 0)) + 1 " & vbCrLf & _
                  "FROM   tblvoucher " & vbCrLf & _
              "END " & vbCrLf & _
            vbCrLf & _
            "INSERT INTO tblvoucher " & vbCrLf & _
                        "(vchid, " & vbCrLf & _
                         "vchdate, " & vbCrLf & _
                         "vchtime, " & vbCrLf & _
                         "drlid, " & vbCrLf & _
                         "crlid, " & vbCrLf & _
                         "refid, " & vbCrLf & _
                         "vchno, " & vbCrLf & _
                         "amountd, " & vbCrLf & _
                         "amountc, " & vbCrLf & _
                         "agentid, " & vbCrLf & _
                         "salesmanid, " & vbCrLf & _
                         "usernarration, " & vbCrLf & _
                         "optional, " & vbCrLf & _
                         "currencyid, " & vbCrLf & _
                         "conversion, " & vbCrLf & _
                         "vchtypeid, " & vbCrLf & _
                         "ccid, mynarration) " & vbCrLf & _
            "VALUES     (@VchID, " & vbCrLf & _
                        "@Vchdate, " & vbCrLf & _
                        "@VchTime, " & vbCrLf & _
                        "@DrLId, " & vbCrLf & _
                        "@CrLID, " & vbCrLf & _
                        "@RefID, " & vbCrLf & _
                        "@Narration, " & vbCrLf & _
                        "@AmountD, " & vbCrLf & _
                        "0, " & vbCrLf & _
                        "@AgentID, " & vbCrLf & _
                        "@SalesManID, " & vbCrLf & _
                        "@USerNarration, " & vbCrLf & _
                        "@Optional, " & vbCrLf & _
                        "@CurrencyID, " & vbCrLf & _
                        "@Conversion, " & vbCrLf & _
                        "@VchTypeID, " & vbCrLf & _
                        "@CCID, @mynarration) " & vbCrLf & _
            vbCrLf & _
            "INSERT INTO tblvoucher " & vbCrLf & _
                        "(vchid, " & vbCrLf & _
                         "vchdate, " & vbCrLf & _
                         "vchtime, " & vbCrLf & _
                         "drlid, " & vbCrLf & _
                         "crlid, " & vbCrLf & _
                         "refid, " & vbCrLf & _
                         "vchno, " & vbCrLf & _
                         "amountd, " & vbCrLf & _
                         "amountc, " & vbCrLf & _
                         "agentid, " & vbCrLf & _
                         "salesmanid, " & vbCrLf & _
                         "usernarration, " & vbCrLf & _
                         "optional, " & vbCrLf & _
                         "currencyid, " & vbCrLf & _
                         "conversion, " & vbCrLf & _
                         "vchtypeid, " & vbCrLf & _
                         "ccid, mynarration) " & vbCrLf & _
            "VALUES     (@VchID, " & vbCrLf & _
                        "@Vchdate, " & vbCrLf & _
                        "@VchTime, " & vbCrLf & _
                        "@CrLID, " & vbCrLf & _
                        "@DrLId, " & vbCrLf & _
                        "@RefID, " & vbCrLf & _
                        "@Narration, " & vbCrLf & _
                        "0, " & vbCrLf & _
                        "@AmountD, " & vbCrLf & _
                        "@AgentID, " & vbCrLf & _
                        "@SalesManID, " & vbCrLf & _
                        "@USerNarration, " & vbCrLf & _
                        "@Optional, " & vbCrLf & _
                        "@CurrencyID, " & vbCrLf & _
                        "@Conversion, " & vbCrLf & _
                        "@VchTypeID, " & vbCrLf & _
                        "@CCID, @mynarration) " & vbCrLf & _
            vbCrLf & _
            "SET @ActionDone = 1 " & vbCrLf & _
        "END " & vbCrLf & _
      "ELSE " & vbCrLf & _
        "BEGIN " & vbCrLf & _
            "DELETE FROM tblvoucher " & vbCrLf & _
            "WHERE  vchtypeid = @VchTypeID " & vbCrLf & _
                   "AND refid = @RefId " & vbCrLf & _
            vbCrLf & _
            "SET @ActionDone = 1 " & vbCrLf & _
        "END " & vbCrLf & _
      vbCrLf & _
      vbCrLf & _
      "UPDATE tblledger " & vbCrLf & _
      "SET    currentbalance = Round((SELECT Sum(Isnull(amountd, 0)) - " & vbCrLf & _
            "Sum(Isnull(amountc, 0)) " & vbCrLf & _
                                     "FROM   tblvoucher " & vbCrLf & _
                                     "WHERE  drlid = @CrLID), 2) " & vbCrLf & _
      "WHERE  lid = @CrLID " & vbCrLf & _
      vbCrLf & _
      "UPDATE tblledger " & vbCrLf & _
      "SET    currentbalance = Round((SELECT Sum(Isnull(amountd, 0)) - " & vbCrLf & _
            "Sum(Isnull(amountc, 0)) " & vbCrLf & _
                                     "FROM   tblvoucher " & vbCrLf & _
                                     "WHERE  drlid = @DrLID), 2) " & vbCrLf & _
      "WHERE  lid = @DrLID " & vbCrLf & _
      vbCrLf & _
      "RETURN ( @ActionDone ) " & vbCrLf & _
  "END ")


        ' Copies UserNarration into the new Mynarration column for rows that do not have one yet,
        ' leaving out the listed system values and empty strings. Rows whose UserNarration is NULL
        ' are not copied either, because NOT IN against a NULL value is never true. Running the
        ' handler again does not overwrite Mynarration values that are already filled.
        sqlCon.Execute("Update tblVoucher set Mynarration=UserNarration where Mynarration Is  NULL And " & _
            "UserNarration Not in('EXTRA COST','AGENTCOMMISSION','CASHDISCOUNT','OTHEREXPENSE','ROUNDOFF','CARDPAYMENT','','Opening')")


        ' The drop comes first for the same reason as above, so that the CREATE that follows can
        ' succeed on a database that already has this procedure.
        sqlCon.Execute("Drop Procedure SPVoucherHandling")
        ' Works the same way as Sp_voucherinsert for the Insert, Update and delete-only branches,
        ' including the MAX(vchId)+1 numbering and the swapped debit/credit pair. It takes no
        ' MyNarration parameter, leaves Mynarration unset and does not recalculate tblledger
        ' balances. The pieces are joined with spaces rather than line breaks, which T-SQL accepts
        ' as statement separators.
        sqlCon.Execute("Create Procedure SPVoucherHandling (@TypeAction as Varchar(50) , @VchTypeID as Int , @CCID as int, @VchID as Int , @VchDate as Datetime ,@VchTime as DateTime ,@DrLID as Int ,@CrLID as Int ,@RefID as int ," & _
                            " @Narration AS Varchar(500) , " & _
                            " @AmountD As float , @AgentID as Int , @SalesManID as Int , " & _
                            " @UserNarration as Varchar(500), " & _
                            " @Optional as  Int ,@CurrencyID as Int , @Conversion as float  ) AS  " & _
                            " BEGIN " & _
                            " declare @ActionDone as Int " & _
                            " set @ActionDone = 0  " & _
                            " if @TypeAction = 'Insert' " & _
                            " BEGIN" & _
                            " Select vchId from tblVoucher" & _
                            " if @@rowcount =  0 " & _
                            " Begin " & _
                            " Set @vchid = 1" & _
                            " End " & _
                            " else" & _
                            " Begin " & _
                            " Select @vchid=max(isnull(vchId,0))+1 from tblVoucher " & _
                            " End " & _
                            " insert into  tblvoucher (VchID,VchDate,vchTime,DrLID,CrLID,RefID,VchNo,AmountD,AmountC,AgentID,SalesManID,UserNarration,Optional,CurrencyID,Conversion,VchTypeID,CCID  )values(@VchID,@Vchdate,@VchTime,@DrLId,@CrLID,@RefID,@Narration,@AmountD,0,@AgentID,@SalesManID,@USerNarration,@Optional,@CurrencyID,@Conversion,@VchTypeID,@CCID) " & _
                            vbTab & "  insert into  tblvoucher (VchID,VchDate,vchTime,DrLID,CrLID,RefID,VchNo,AmountD,AmountC,AgentID,SalesManID,UserNarration,Optional,CurrencyID,Conversion,VchTypeID,CCID )values(@VchID,@Vchdate,@VchTime,@CrLID,@DrLId,@RefID,@Narration,0,@AmountD,@AgentID,@SalesManID,@USerNarration,@Optional,@CurrencyID,@Conversion,@VchTypeID,@CCID)" & _
                            " set  @ActionDone = 1 " & _
                            " End " & _
                            " else if @TypeAction = 'Update'  " & _
                            " begin " & _
                            " delete  from tblvoucher where VchTypeID = @VchTypeID and RefID = @RefId" & _
                            " Select vchId from tblVoucher" & _
                            " if @@rowcount =  0 " & _
                            " Begin " & _
                            " Set @vchid = 1" & _
                            " End " & _
                            " else" & _
                            " Begin " & _
                            " Select @vchid=max(isnull(vchId,0))+1 from tblVoucher " & _
                            " End " & _
                            " insert into  tblvoucher (VchID,VchDate,vchTime,DrLID,CrLID,RefID,VchNo,AmountD,AmountC,AgentID,SalesManID,UserNarration,Optional,CurrencyID,Conversion,VchTypeID,CCID )values(@VchID,@Vchdate,@VchTime,@DrLId,@CrLID,@RefID,@Narration,@AmountD,0,@AgentID,@SalesManID,@USerNarration,@Optional,@CurrencyID,@Conversion,@VchTypeID,@CCID)  " & _
                            " insert into  tblvoucher (VchID,VchDate,vchTime,DrLID,CrLID,RefID,VchNo,AmountD,AmountC,AgentID,SalesManID,UserNarration,Optional,CurrencyID,Conversion,VchTypeID,CCID " & vbTab & ")values(@VchID,@Vchdate,@VchTime,@CrLID,@DrLId,@RefID,@Narration,0,@AmountD,@AgentID,@SalesManID,@USerNarration,@Optional,@CurrencyID,@Conversion,@VchTypeID,@CCID) " & _
                            " set   @ActionDone = 1  " & _
                            " End " & _
                            " else " & _
                            " begin" & _
                            " delete  from tblvoucher where VchTypeID = @VchTypeID and RefID = @RefId  " & _
                            " set   @ActionDone = 1 " & _
                            " End " & _
                            " Return (@ActionDone)  " & _
                            " End ")
        ' Under On Error Resume Next this line is reached even when statements above failed, so
        ' the wait cursor is always cleared.
        Me.Cursor = Cursors.Default

        ' No statement result is checked above, so this notification appears whether or not the
        ' upgrade steps succeeded.
        NotifyIcon("Voucher Updation", "Database is Upgraded for Vouchers", 5000)
    End Sub

    ''' <summary>
    ''' Resets every tblitemstock.Qty from the movement history. This handler has no On Error
    ''' statement, so how a failure is handled depends on the sqlControl settings alone.
    ''' </summary>
    Private Sub btnStockQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStockQty.Click
        Dim sqlCon As New sqlControl
        sqlCon.ShowExceptionAutomatically = False

        Me.Cursor = Cursors.WaitCursor
        ' For each stock row, the correlated subquery adds up QtyIn minus QtyOut (NULLs count as
        ' 0) over the history rows with the same ItemId and BatchUnique, leaving out rows whose
        ' blncancel is nonzero. Because both grouping columns are fixed by the correlation, GROUP
        ' BY yields at most one group. For example, in 10, out 3 and a cancelled in of 5 give Qty
        ' = 7. A stock row with no matching history gets NULL, because the subquery returns no
        ' row. The UPDATE has no WHERE clause, so every stock row is rewritten.
        sqlCon.Execute("Update tblitemstock set Qty = (Select sum(isnull(QTYin,0) -isnull(QTYOut,0)) from tblitemHistory  where " & _
                                                    "tblitemHistory.ItemId =tblitemstock.ItemId  and  tblitemHistory.BatchUnique = tblitemstock.BatchUnique and isnull(tblitemHistory.blncancel, 0) = 0 " & _
                                                    " group by ItemId,BatchUnique ) ")
        Me.Cursor = Cursors.Default
        NotifyIcon("Stock Updation", "Database is Upgraded for Stock Updation", 5000)

    End Sub

    ''' <summary>
    ''' Resets a fixed set of ledgers and account groups to known rows, normalises the HSN slab
    ''' fields and rewrites the account group hierarchy, in the order the statements appear.
    ''' </summary>
    Private Sub cmdAccRestructure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccRestructure.Click
        Dim sqlCon As New sqlControl
        sqlCon.ShowExceptionAutomatically = False

        Me.Cursor = Cursors.WaitCursor

        ' The listed ledger ids are deleted first. Ids 38 to 43 are among them, so the inserts
        ' below recreate those ledgers with fixed column values instead of colliding with existing
        ' rows.
        sqlCon.Execute(" Delete  from tblledger where lid in(15,13,14,16,35,36,37,38,39,40,41,42,43,44)")
        sqlCon.Execute(" dELETE FROM TBLACCOUNTGROUP WHERE AccountGroupID IN(19,14)")
        ' Every insert gives the full column list, so the positions line up with the values. Here
        ' lid 4 is placed in AccountGroupId 16, which the hierarchy updates below put under group
        ' 2.
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (4,'BANK','BANK',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',1,'02-Aug-2018',0,0,0,0,'','0',1,1,'LEDGER','16',0,N'',N'','',32,'',0,0,0,'DEFAULT') ")
        ' Ledgers 38 and 39 differ only in name and AccountGroupId (9 and 7). Both carry StateId
        ' 35 and TaxParameter 'DEFAULT'.
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (38,'CashDiscount Paid','CashDiscount Paid',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',1,'06-Jul-2018',0,0,0,0,'','0',1,1,'LEDGER','9',0,N'',N'','',35,'',0,0,0,'DEFAULT')")
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (39,'CashDiscount Received','CashDiscount Received',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',1,'06-Jul-2018',0,0,0,0,'','0',1,1,'LEDGER','7',0,N'',N'','',35,'',0,0,0,'DEFAULT')")

        ' NULL flags are set to 0 first, so the next statement also clears SlabTaxString on rows
        ' whose flag was NULL. Running the two statements in the opposite order would miss those
        ' rows.
        sqlCon.Execute("Update tblhsncodeDetail set BlnSlabSystem = 0  where BlnSlabSystem is Null")
        sqlCon.Execute("Update tblhsncodeDetail set SlabTaxString = ''  where BlnSlabSystem = 0")

        ' The four ledgers 40 to 43 share StateId 40 and TaxParameter 'EXCEMPTED' and differ in
        ' AccountGroupId (13, 27, 12, 28). Ledger 41 is inserted with ActiveStatus 0 and an empty
        ' TDS, unlike the other three.
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (40,'EXCEMPTED SALES','EXCEMPTED SALES',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',1,'07-Jul-2018',0,0,0,0,'','0',1,1,'LEDGER','13',0,N'',N'','',40,'',0,0,0,'EXCEMPTED')")
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (41,'EXCEMPTED SALES RETURN','EXCEMPTED SALES RETURN',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',0,'06-Feb-2017',0,0,0,0,'','',1,1,'LEDGER','27',0,N'',N'','',40,'',0,0,0,'EXCEMPTED')")
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (42,'EXCEMPTED PURCHASE','EXCEMPTED PURCHASE',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',1,'07-Jul-2018',0,0,0,0,'','0',1,1,'LEDGER','12',0,N'',N'','',40,'',0,0,0,'EXCEMPTED')")
        sqlCon.Execute(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter) values (43,'EXCEMPTED PURCHASE RETURN','EXCEMPTED PURCHASE RETURN',0,0,'','','',0,0 ,'','',0,'Debit (Customers, Assets)',1,'07-Jul-2018',0,0,0,0,'','0',1,1,'LEDGER','28',0,N'',N'','',40,'',0,0,0,'EXCEMPTED')")
        ' Runs after the slab fields are normalised and the exempted ledgers exist, and before the
        ' group hierarchy is rewritten.
        PopulatingHSNCODETax()

        ' HID stores a group's ancestor chain between commas, parent first and ending at root 0.
        ' Top-level groups get ParentID 0 and ',0,'. A group under 2 gets ParentID 2 and ',2,0,'.
        ' For example, group 16 becomes ',2,0,'. Only one level below the roots is written here,
        ' and groups not listed in these statements keep their current values.
        sqlCon.Execute(" update tblAccountGroup set ParentID = 0 , HID = ',0,' where AccountGroupID in (1,2,3,4,5,6,7,8,9,24)")
        sqlCon.Execute("update tblAccountGroup set ParentID = 2 , HID = ',2,0,' where AccountGroupID in (10,16,17)")
        sqlCon.Execute("update tblAccountGroup set ParentID = 3 , HID = ',3,0,' where AccountGroupID in (11,15)")
        sqlCon.Execute("update tblAccountGroup set ParentID = 5 , HID = ',5,0,' where AccountGroupID in (30)")
        sqlCon.Execute("update tblAccountGroup set ParentID = 6 , HID = ',6,0,' where AccountGroupID in (12,28,31,32)")
        sqlCon.Execute("update tblAccountGroup set ParentID = 7 , HID = ',7,0,' where AccountGroupID in (13,27)")
        sqlCon.Execute("update tblAccountGroup set ParentID = 9 , HID = ',9,0,' where AccountGroupID in (20)")

        ' Called last, after the HSN detail rows have been normalised above, so every row it
        ' touches already has its final slab values.
        FillMaxEffectiveTax()
        Me.Cursor = Cursors.Default

        NotifyIcon("Account Restructure", "Database is Upgraded for Accounts", 5000)
    End Sub

    ''' <summary>
    ''' Walks every tblhsncodeDetail row and issues one UPDATE per row keyed by HSNID, assigning
    ''' Taxclass its own current value. Any exception ends the loop at that row without a message,
    ''' and rows after it are not touched. An empty table gives no updates.
    ''' </summary>
    Private Sub FillMaxEffectiveTax()
        Try
            Dim Sq As New sqlControl
            Dim sql As String = ""
            Dim sqlTaxHsnCode As New sqlControl

            Dim sqlTaxSearch As New sqlControl
            ' sqlTaxSearch holds the result set and its current row, while Sq issues the updates,
            ' so the reading position is kept separate from the statements run for each row.
            sqlTaxSearch.Open("Select * from tblhsncodeDetail")
            While Not sqlTaxSearch.eof
                ' HSNID is concatenated straight into the SQL text. For example, HSNID 25 gives
                ' "... where HSNID = 25", and the trailing empty string adds nothing.
                sql = "Update tblhsncodeDetail set Taxclass = Taxclass where HSNID = " & sqlTaxSearch("HSNID") & ""


                Sq.Execute(sql)
                ' MoveNext comes after the update so that each row is handled once, and the loop
                ' ends when eof becomes true.
                sqlTaxSearch.MoveNext()

            End While
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
