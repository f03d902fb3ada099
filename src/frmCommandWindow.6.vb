' Runs a one-off database upgrade from a button on the command window. A single click handler
' sends a long, fixed sequence of SQL through one sqlControl instance. The sequence adds columns,
' creates or recreates tables, views, a function, stored procedures and triggers, fills new
' columns with starting values, and adds constraints. The steps run strictly top to bottom, and
' several depend on that order: a column is added before it is updated, and an object is dropped
' before it is created again. On Error Resume Next lets the run continue past any line that
' raises. The handler ends by clicking Button10 and showing a DONE message.
Imports System.Data.Sql
Imports System.Data
Imports System.Data.SqlClient
Imports BarcodeFree
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports PJLControls.BarcodeDesigner
Imports PJLControls.BarcodeDesigner.Barcode
Imports DCSCustomControls.ComboBoxExtension
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports DCSCustomControls
Imports System.Data.OleDb
Imports ToggleSwitch
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports PJLControls
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Text

Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler for the update-database button. It takes no input from the form apart from
    ''' DCSApp values. Most statements below add or create something, so a second click meets
    ''' columns, tables and procedures that already exist. The only visible feedback is the wait
    ''' cursor and the closing message box. Nothing is returned, and the handler keeps no record of
    ''' which steps succeeded.
    ''' </summary>
    Private Sub cmdUpdateDatabase_Click(sender As Object, e As EventArgs) Handles cmdUpdateDatabase.Click
        ' On Error Resume Next covers the whole handler. When any line raises a runtime error,
        ' execution continues with the following line. One failed step therefore does not stop the
        ' remaining ones, and the cursor reset and message at the end are still reached.
        On Error Resume Next
        ' This one sqlControl instance carries every Execute and the ADMIN lookup below.
        ' LcrsChkExisting is the only other instance, and it is used just for the check on the
        ' per-computer report table.
        Dim lcrs As New sqlControl
        ' Set once, before the first Execute, so the setting applies to every statement this
        ' instance runs during the upgrade, including the procedure and trigger definitions
        ' further down.
        lcrs.ShowExceptionAutomatically = False
        ' The wait cursor stays on for the whole sequence. It is reset to the default only just
        ' before the closing message.
        Me.Cursor = Cursors.WaitCursor
        ' Redefines the existing tblUserMaster trigger so that any insert, update or delete on
        ' users marks the 'User' row of tblmobileSyncStatus as Changed. The trigger counts the
        ' rows for that table name. With none, it inserts a new row; otherwise it updates the
        ' existing one. In both cases it stamps the current date and time and clears
        ' logindetailsid_sync_done and billingAppSyncStatus. ALTER TRIGGER needs the trigger to
        ' exist already; it does not create it.
        lcrs.Execute("ALTER trigger [dbo].[TrgMobileSyncStatusUser] on [dbo].[tblUserMaster] " & _
 " for insert , update, Delete " & _
 " as  " & _
 " declare @rows as int  " & vbCrLf & _
 "select  @rows = count(*) from tblmobileSyncStatus where TableName = 'User'  " & _
 "if @rows = 0  " & _
 " begin" & vbCrLf & _
 "Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,logindetailsid_sync_done,billingAppSyncStatus )" & vbCrLf & _
 "values ('User','Changed',getdate(),getdate(),'',0) " & _
 " end " & _
 " else " & _
 " begin  " & vbCrLf & _
 "Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='', billingAppSyncStatus = 0 where TableName='User'  ")

        ' Adds SystemName to the startup database's reporting status table. This line must run
        ' before the next one, which fills the new column by copying the sytemname column of the
        ' same row.
        lcrs.Execute("alter table dcstartup.dbo.tblMobileReportingAppStatus add SystemName varchar(50) ")
        ' The update has no WHERE clause, so every row gets SystemName set from its own sytemname
        ' value, including rows where sytemname is NULL.
        lcrs.Execute("update dcstartup.dbo.tblMobileReportingAppStatus set SystemName =sytemname ")


        ' Query for the ADMIN user joined to its group through GroupID. The string is only built
        ' here; it is opened further down, after the per-computer table cleanup. UserLedgerID is
        ' wrapped in isnull, so a user without a ledger reads as 0.
        Dim strsql As String = "select g.ID as UsergroupID,isnull(u.UserLedgerID,0) as UserLedgerID, " & _
            "u.GroupID,u.pwd,u.status,G.groupname,g.accesslevel,u.username,U.UserID,u.costcentre,u.godown," & _
            "WorkingDays,Workfrom,WorkTo  from tblUserMaster as u,tblUserGroupMaster as g " & _
            "where g.ID= u.GroupID and u.username='ADMIN'"

        ' Report table names carry the computer name as a suffix, giving each workstation its own
        ' copy. Only this computer's VWCurrentStockReport table is touched here.
        Dim tblName As String = "VWCurrentStockReport_" & DCSApp.StrComputerNameForReports
        Dim LcrsChkExisting As New sqlControl
        ' The name is looked up in sys.tables, so only a real table matches. A view with the same
        ' name would not be found by this check and would not be dropped.
        LcrsChkExisting.Open("select 1 as Found from sys.tables where Name = '" & tblName & "'")
        ' Both checks must pass: at least one row came back, and its Found column is 1. With no
        ' matching table the query returns no rows, and the drop is skipped.
        If LcrsChkExisting.RecordCount >= 1 Then
            If LcrsChkExisting.Field("Found") = 1 Then
                ' The drop is issued through the same instance that ran the existence check. The
                ' main lcrs instance is left alone for the ADMIN query that follows.
                LcrsChkExisting.Execute("drop table " & tblName & " ")
            End If
        End If


        ' Opens the ADMIN query. Its result decides whether the stored password is rewritten
        ' below.
        lcrs.Open(strsql)

        ' eof is true, and the password step is skipped, when there is no ADMIN user. It is also
        ' skipped when that user's group row is missing, because the inner join then returns
        ' nothing.
        If Not lcrs.eof Then
            ' The stored value is upper-cased before the comparison, so 'admin', 'Admin' and
            ' 'ADMIN' all match. For example, a stored 'admin' becomes 'ADMIN', matches and is
            ' replaced below. Once the stored value is the EncryptData output, this test fails on
            ' later runs unless that output itself reads ADMIN when upper-cased.
            If lcrs.Field("pwd").ToUpper = "ADMIN" Then
                ' EncryptData receives the upper-cased password, so every matching spelling is
                ' written back as the same result.
                Dim strPWD As String = EncryptData(lcrs.Field("pwd").ToUpper)
                ' Writes the new value only to the row whose UserName is ADMIN.
                lcrs.Execute("update tblUserMaster set PWD='" & strPWD & "' where UserName='ADMIN'")

            End If
        End If

        ' These three calls run before the column additions below. Whatever they do happens
        ' against the schema as it stands at this point in the sequence.
        CReatePrevYrMergedViews()
        AppSQLUpdates()
        updateVchtypeSettings()


        ' Columns for tblCompany and tblClientRegn in the dcsStartup database. Three-part names
        ' point each statement at that database, whatever database lcrs is connected to. None of
        ' these columns has a default, so existing rows get NULL. Several are issued again further
        ' down; once a column exists, the repeat leaves it unchanged.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add TotalPendingBalance varchar(50) ")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add AMCCharges varchar(50) ")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add WarningStartDate    datetime")
        ' ActiveversionNo is added to tblCompany here and ACTIVEVERSIONNO to tblClientRegn just
        ' after. Both are issued again near the e-invoice changes further down.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add ActiveversionNo numeric ")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add ACTIVEVERSIONNO numeric ")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add BlockStartDate      datetime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add WarningMessage  varchar(250)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add BlockMessage    varchar(250)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add UnlockKey    varchar(50)")
        ' OutstandingAmt is a float on both startup tables, and OutstandingDetails below is
        ' varchar(max) text. This group of four is repeated in full later in the handler.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add OutstandingAmt    float")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add OutstandingAmt    float")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add OutstandingDetails    varchar(max)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add OutstandingDetails    varchar(max)")
        ' ReportUploadPaidStatus is numeric, while the paid, expiry and version dates near it are
        ' DateTime. Every one of them is nullable, so existing company rows start with NULL in
        ' each.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add ReportUploadPaidStatus  numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add ReportUploadPaidStatus  numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add ReportUploadPaidDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add VersionupdateRequestDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add VersionUpdated  varchar(50)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add ReportUploadPaidDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add ReportUploadExpiryDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add ReportUploadExpiryDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add VersionUpdatedDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add VersionUpdatedDate  DateTime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add varchar(50)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add varchar(50)  ")
        ' numeric(18, 0) holds whole numbers only, so VersionupdateRequest stores integer values
        ' on both startup tables.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add VersionupdateRequest  numeric(18, 0)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add VersionupdateRequest  numeric(18, 0)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.VersionupdateRequestDate add datetime")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.VersionupdateRequestDate add datetime")
        ' VSINVDATE is added to tblSaleRptB2BHDR here. That table is dropped and recreated without
        ' the column further down, which is why the same column is added once more right after the
        ' recreate.
        lcrs.Execute("ALTER TABLE tblSaleRptB2BHDR add VSINVDATE  DateTime")
        ' AppPwd is nvarchar(max) and nullable, so existing users keep NULL until something writes
        ' a value. The same statement is repeated twice more below.
        lcrs.Execute("alter table [dbo].[tblUserMaster] add AppPwd nvarchar(max) null")
        ' The column is NOT NULL with DEFAULT 0, so SQL Server fills every existing voucher type
        ' row with 0 as the column is added. No separate backfill update is needed.
        lcrs.Execute("alter table tblvchtype add DEFTAXINCLU int DEFAULT 0 Not null ")
        ' blnMRPRATE, changeData and RestrictRate are numeric(18, 0) and nullable with no default.
        ' Existing rows in each table start at NULL, and no backfill follows.
        lcrs.Execute("alter table tblvchtype add blnMRPRATE numeric(18, 0)")
        lcrs.Execute("alter table tblvchtypeGenSettings add changeData numeric(18, 0)")
        lcrs.Execute("alter table tblpurchaseitem add RestrictRate numeric(18, 0)")


        ' Picks the CD key to write into the startup company table. A server machine takes
        ' DCSApp.CDKEY, and any other machine takes DCSApp.serverCDKEY.
        Dim StrCDKEY As String = ""
        If DCSApp.blnServer Then
            StrCDKEY = DCSApp.CDKEY
        Else
            StrCDKEY = DCSApp.serverCDKEY
        End If
        ' Overwrites CDKEY on every tblCompany row with Application 101, except the row whose
        ' CompanyID is 101, which keeps its own key.
        lcrs.Execute("UPDATE dcsStartup.dbo.tblCompany Set CDKEY='" & StrCDKEY & "' WHERE Application=101 AND CompanyID<>101 ")


        ' Repeats the AppPwd addition from above. By this point the column exists, so the
        ' statement changes nothing.
        lcrs.Execute("alter table [dbo].[tblUserMaster] add AppPwd nvarchar(max) null")
        ' AppStatus is NOT NULL DEFAULT 0 on both tblSales and tblSalesItem, so every existing
        ' invoice and line reads 0. The stock trigger recreated below acts only on inserted lines
        ' with AppStatus 0. The sales posting procedure acts only when an invoice's AppStatus is
        ' above 0.
        lcrs.Execute("ALTER table TblSales Add AppStatus int DEFAULT 0 Not null")
        lcrs.Execute("ALTER table tblSalesItem Add AppStatus int DEFAULT 0 Not null")
        ' billingAppSyncStatus gets the same NOT NULL DEFAULT 0 treatment. It is one of the
        ' columns the user-master trigger at the top resets to 0 on every fire.
        lcrs.Execute("alter table [dbo].[tblMobileSyncStatus] add billingAppSyncStatus int DEFAULT 0 Not null")
        ' billapplogindetailsid_sync_done is varchar(MAX) and nullable, so existing sync rows
        ' start with NULL.
        lcrs.Execute("alter table [dbo].[tblMobileSyncStatus] add billapplogindetailsid_sync_done varchar(MAX)")
        ' Adds an IDENTITY column to tblAccVoucherItem. SQL Server numbers the existing rows as
        ' the column is added, starting at 1 and stepping by 1. A table can hold only one identity
        ' column, so this succeeds only where none exists yet.
        lcrs.Execute(" ALTER TABLE tblAccVoucherItem ADD ID Decimal(18, 0)  IDENTITY(1,1)")
        lcrs.Execute("alter table [dbo].[tblUserMaster] add AppPwd nvarchar(max) null")

        ' Bill-wise discount table: each row holds a bill-amount threshold with a cash discount
        ' percent and amount. Every column is nullable and no key is declared, so nothing prevents
        ' duplicate threshold rows.
        lcrs.Execute("CREATE TABLE [dbo].[tblofferbillwisedisc](" & vbCrLf & _
"	[id] [numeric](18, 0) NULL," & vbCrLf & _
"	[whenbillamtgreaterthan] [float] NULL," & vbCrLf & _
"	[CashDiscPer] [float] NULL," & vbCrLf & _
"	[CashDiscAmount] [float] NULL" & vbCrLf & _
")")

        ' Item counterpart of the bill-wise offer table. Each row ties a selling stock and item to
        ' a free quantity and a fixed rate for the WhenBillAmtGreaterThan threshold. No key or
        ' constraint is declared.
        lcrs.Execute("CREATE TABLE [dbo].[tblofferbillwiseitem](" & vbCrLf & _
"	[ID] [numeric](18, 0) NULL," & vbCrLf & _
"	[SellingStockID] [numeric](18, 0) NULL," & vbCrLf & _
"	[FreeQty] [float] NULL," & vbCrLf & _
"	[FixedRate] [float] NULL," & vbCrLf & _
"	[SellingItemId] [numeric](18, 0) NULL," & vbCrLf & _
"	[WhenBillAmtGreaterThan] [float] NULL" & vbCrLf & _
")")


        ' billingAppStatus and CompanyCode are nullable varchar columns on the sync status table,
        ' so existing rows get NULL.
        lcrs.Execute(" alter table [dbo].[tblMobileSyncStatus] add billingAppStatus varchar(50)")
        lcrs.Execute("alter table [dbo].[tblMobileSyncStatus] add CompanyCode varchar(50)")


        ' View of active voucher types that also have a row in tblvchtypeGenSettings. The inner
        ' join drops types with no settings row. The GROUP BY on both columns collapses the
        ' repeats that appear when one type has several settings rows.
        lcrs.Execute("create VIEW [dbo].[VwGetVchTYpe] " & vbCrLf & _
" AS ( " & vbCrLf & _
"	 SELECT  a.VchTypeID,   a.VchType FROM tblVchType a INNER JOIN tblvchtypeGenSettings b" & vbCrLf & _
"			 on a.VchTypeID=b.VchTypeID  where a.ActiveStatus = 1" & vbCrLf & _
"			 group by a.VchTypeID," & vbCrLf & _
"                              a.VchType" & vbCrLf & _
"			 	  )")

        ' Posts a sales invoice to tblVoucher only when its AppStatus is above 0, and then posts
        ' the highest InvId in tblSales in place of the one passed. The new voucher id is
        ' max(VChID)+1. A pair of rows moves Taxable between ledger 40 and either ledger 3 (CASH
        ' or any other mode) or the party's LedgerId (CREDIT). A cash discount adds a pair at
        ' @Vchid+1 against ledger 39. For each of the 5, 12, 18 and 28 rates with tax, StateID 32
        ' posts a CGST pair and an SGST pair, both carrying the CGST-column sum; any other state
        ' posts one IGST pair. Each tax pair first advances @Vchid.
        lcrs.Execute("CREATE  PROCEDURE [dbo].[Sp_SalesAppAccountPosting] " & _
"   	(   @Invid    AS INT )  " & vbCrLf & _
"AS " & vbCrLf & _
"    BEGIN " & vbCrLf & _
"    " & vbCrLf & _
"declare @AppStatus    AS INT" & vbCrLf & _
"declare @Mainid    AS INT" & vbCrLf & _
"declare @Vchid  AS INT" & vbCrLf & _
"declare @MOP  AS VARCHAR(Max)" & vbCrLf & _
"declare @DiscountStatus    AS INT" & vbCrLf & _
"declare @TaxAmount    AS INT" & vbCrLf & _
"declare @TotaltaxAmount5    AS float=0" & vbCrLf & _
"declare @TotaltaxAmount18    AS float=0" & vbCrLf & _
"declare @TotaltaxAmount12    AS float=0" & vbCrLf & _
"declare @TotaltaxAmount28    AS float=0" & vbCrLf & _
"	    " & vbCrLf & _
"declare @cgst2TaxID    AS INT" & vbCrLf & _
"declare @sgst2TaxID    AS INT" & vbCrLf & _
"declare @igst2TaxID    AS INT" & vbCrLf & _
"declare @cgst6TaxID    AS INT" & vbCrLf & _
"declare @sgst6TaxID    AS INT" & vbCrLf & _
"declare @igst6TaxID    AS INT	  " & vbCrLf & _
"declare @cgst9TaxID    AS INT" & vbCrLf & _
"declare @sgst9TaxID    AS INT" & vbCrLf & _
"declare @igst9TaxID    AS INT" & vbCrLf & _
"declare @cgst14TaxID    AS INT" & vbCrLf & _
"declare @sgst14TaxID    AS INT" & vbCrLf & _
"declare @igst14TaxID    AS INT" & vbCrLf & _
"declare @StateCode    AS INT" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"  set @AppStatus= (select   isnull(AppStatus,0)  from tblSales where InvId=@Invid)" & vbCrLf & _
"     if @AppStatus>0" & vbCrLf & _
"	begin" & vbCrLf & _
"set  @Invid= (select TOP(1)  Invid  from tblSales ORDER	By  InvId desc)" & vbCrLf & _
"set @Vchid=(select max(isnull(VChID,0)+1)  from tblVoucher)" & vbCrLf & _
"set @MainID=(select max(isnull(MainID,0)+1)     from tblVoucher )" & vbCrLf & _
"set @MOP =(select TOP(1)  MOP  from tblSales where InvId=@Invid)" & vbCrLf & _
"set @DiscountStatus =(select   isnull(CashDiscount,0)  from tblSales where InvId=@Invid)" & vbCrLf & _
"set @TaxAmount =(select   isnull(TaxAmt,0)  from tblSales where InvId=@Invid)" & vbCrLf & _
"set @StateCode=(select   isnull(StateID,0)  from tblSales where InvId=@Invid)" & vbCrLf & _
"set @cgst2TaxID=(select LID from tblledger where IGSTTaxPer = 2.5 and  TaxParameterType='SALES' and  TaxParameter ='TAXCGST')" & vbCrLf & _
"set @sgst2TaxID=(select LID from tblledger where IGSTTaxPer = 2.5 and  TaxParameterType='SALES' and  TaxParameter ='TAXSGST')" & vbCrLf & _
"set @igst2TaxID=(select LID from tblledger where IGSTTaxPer = 5 and  TaxParameterType='SALES' and  TaxParameter ='TAXIGST')" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"set @cgst6TaxID=(select LID from tblledger where IGSTTaxPer = 6 and  TaxParameterType='SALES' and  TaxParameter ='TAXCGST')" & vbCrLf & _
"set @sgst6TaxID=(select LID from tblledger where IGSTTaxPer = 6 and  TaxParameterType='SALES' and  TaxParameter ='TAXSGST')" & vbCrLf & _
"set @igst6TaxID=(select LID from tblledger where IGSTTaxPer = 12 and  TaxParameterType='SALES' and  TaxParameter ='TAXIGST')" & vbCrLf & _
"" & vbCrLf & _
"set @cgst9TaxID=(select LID from tblledger where IGSTTaxPer = 9 and  TaxParameterType='SALES' and  TaxParameter ='TAXCGST')" & vbCrLf & _
"set @sgst9TaxID=(select LID from tblledger where IGSTTaxPer = 9 and  TaxParameterType='SALES' and  TaxParameter ='TAXSGST')" & vbCrLf & _
"set @igst9TaxID=(select LID from tblledger where IGSTTaxPer = 18 and  TaxParameterType='SALES' and  TaxParameter ='TAXIGST')" & vbCrLf & _
"" & vbCrLf & _
"set @cgst14TaxID=(select LID from tblledger where IGSTTaxPer = 14 and  TaxParameterType='SALES' and  TaxParameter ='TAXCGST')" & vbCrLf & _
"set @sgst14TaxID=(select LID from tblledger where IGSTTaxPer = 14 and  TaxParameterType='SALES' and  TaxParameter ='TAXSGST')" & vbCrLf & _
"set @igst14TaxID=(select LID from tblledger where IGSTTaxPer = 28 and  TaxParameterType='SALES' and  TaxParameter ='TAXIGST')" & vbCrLf & _
"set @TotaltaxAmount5 =(SELECT sum(isnull(taxAmount,0)) from tblSalesItem where InvID=@Invid and TaxPer=5)" & vbCrLf & _
"--------------" & vbCrLf & _
"	if @StateCode=32" & vbCrLf & _
"	begin" & vbCrLf & _
"set @TotaltaxAmount5 =(SELECT sum(isnull(CGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=5)" & vbCrLf & _
"set @TotaltaxAmount18 =(SELECT sum(isnull(CGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=18)" & vbCrLf & _
"set @TotaltaxAmount12 =(SELECT sum(isnull(CGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=12)" & vbCrLf & _
"set @TotaltaxAmount28 =(SELECT sum(isnull(CGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=28)" & vbCrLf & _
"    end" & vbCrLf & _
"	else" & vbCrLf & _
"	begin" & vbCrLf & _
"set @TotaltaxAmount5 =(SELECT sum(isnull(IGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=5)" & vbCrLf & _
"set @TotaltaxAmount18 =(SELECT sum(isnull(IGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=18)" & vbCrLf & _
"set @TotaltaxAmount12 =(SELECT sum(isnull(IGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=12)" & vbCrLf & _
"set @TotaltaxAmount28 =(SELECT sum(isnull(IGSTTaxAmt,0)) from tblSalesItem where InvID=@Invid and TaxPer=28)" & vbCrLf & _
"	end" & vbCrLf & _
"		" & vbCrLf & _
"-------------" & vbCrLf & _
"begin" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,40,Case when MOP ='CASH' then 3  When  MOP='CREDIT' THEN LedgerId ELSE 3 END AS drlid," & vbCrLf & _
" @Invid,InvNo,0,Taxable,AgentID,SalesManID,UserNarration,0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid) " & vbCrLf & _
"" & vbCrLf & _
"  INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,Case when MOP ='CASH' then 3  When  MOP='CREDIT' THEN LedgerId ELSE 3 END AS drlid,40," & vbCrLf & _
" @Invid,InvNo,Taxable,0,AgentID,SalesManID,UserNarration,0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"  " & vbCrLf & _
"  if @DiscountStatus>0 " & vbCrLf & _
"" & vbCrLf & _
"   BEGIN" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid+1 ,InvDate,InvDate,Case when MOP ='CASH' then 3  When  MOP='CREDIT' THEN LedgerId ELSE 3 END AS drlid," & vbCrLf & _
"39, @Invid,InvNo,0,@DiscountStatus,AgentID,SalesManID,'CASHDISCOUNT',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid) " & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid+1 ,InvDate,InvDate,39,Case when MOP ='CASH' then 3  When  MOP='CREDIT' THEN LedgerId ELSE 3 END AS drlid," & vbCrLf & _
" @Invid,InvNo,@DiscountStatus,0,AgentID,SalesManID,'CASHDISCOUNT',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"   END " & vbCrLf & _
"  if @TaxAmount>0 " & vbCrLf & _
"" & vbCrLf & _
"   BEGIN" & vbCrLf & _
"   " & vbCrLf & vbCrLf & _
"	  ----5-----------" & vbCrLf & _
"if @TotaltaxAmount5>0 and @StateCode=32" & vbCrLf & _
"  begin " & vbCrLf & _
"   SET @Vchid = @Vchid+1" & vbCrLf & _
"      " & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid ,InvDate,InvDate,LedgerId,@cgst2TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount5,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@cgst2TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount5,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"  " & vbCrLf & _
"   SET @Vchid = @Vchid+1" & vbCrLf & _
"" & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     (select @Vchid ,InvDate,InvDate,LedgerId,@sgst2TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount5,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid,InvDate,InvDate,@sgst2TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount5,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"end " & vbCrLf & _
"   if @TotaltaxAmount5>0 and @StateCode<>32" & vbCrLf & _
"begin " & vbCrLf & _
" SET @Vchid = @Vchid+1" & vbCrLf & _
"" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid ,InvDate,InvDate,LedgerId,@igst2TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount5,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@igst2TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount5,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)  " & vbCrLf & _
"end" & vbCrLf & _
"" & vbCrLf & _
"-----------6" & vbCrLf & _
"if @TotaltaxAmount12>0 and @StateCode=32" & vbCrLf & _
"  begin" & vbCrLf & _
"   SET @Vchid = @Vchid+1     " & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,LedgerId,@cgst6TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount12,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid,InvDate,InvDate,@cgst6TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount12,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   SET @Vchid = @Vchid+1" & vbCrLf & _
"" & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid ,InvDate,InvDate,LedgerId,@sgst6TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount12,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@sgst6TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount12,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"end " & vbCrLf & _
"   if @TotaltaxAmount12>0 and @StateCode<>32" & vbCrLf & _
"begin " & vbCrLf & _
"" & vbCrLf & _
" SET @Vchid = @Vchid+1" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,LedgerId,@igst6TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount12,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@igst6TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount12,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)  " & vbCrLf & _
"end" & vbCrLf & _
"" & vbCrLf & _
"--------------" & vbCrLf & _
"" & vbCrLf & _
"------------------9---------------------" & vbCrLf & _
"" & vbCrLf & _
"if @TotaltaxAmount18>0 and @StateCode=32" & vbCrLf & _
"  begin " & vbCrLf & _
"   SET @Vchid = @Vchid+1    " & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid ,InvDate,InvDate,LedgerId,@cgst9TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount18,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@cgst9TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount18,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"   SET @Vchid = @Vchid+1" & vbCrLf & _
"" & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,LedgerId,@sgst9TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount18,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@sgst9TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount18,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"end " & vbCrLf & _
"   if @TotaltaxAmount18>0 and @StateCode<>32" & vbCrLf & _
"begin " & vbCrLf & _
" SET @Vchid = @Vchid+1" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,LedgerId,@igst9TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount18,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@igst9TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount18,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)  " & vbCrLf & _
"end" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"--------------------28---------------------" & vbCrLf & _
"" & vbCrLf & _
"if @TotaltaxAmount28>0 and @StateCode=32" & vbCrLf & _
"  begin    " & vbCrLf & _
"   SET @Vchid = @Vchid+1 " & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid ,InvDate,InvDate,LedgerId,@cgst14TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount28,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid,InvDate,InvDate,@cgst14TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount28,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   SET @Vchid = @Vchid+1" & vbCrLf & _
"    INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid ,InvDate,InvDate,LedgerId,@sgst14TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount28,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@sgst14TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount28,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   " & vbCrLf & _
"end" & vbCrLf & _
"if @TotaltaxAmount28>0 and @StateCode<>32" & vbCrLf & _
"begin " & vbCrLf & _
" SET @Vchid = @Vchid+1" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,LedgerId,@igst14TaxID," & vbCrLf & _
" @Invid,InvNo,@TotaltaxAmount28,0,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"   INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration)" & vbCrLf & _
"  " & vbCrLf & _
"  (select @Vchid ,InvDate,InvDate,@igst14TaxID,LedgerId," & vbCrLf & _
" @Invid,InvNo,0,@TotaltaxAmount28,AgentID,SalesManID,'',0,CurrencyID,0,1,CCID,''" & vbCrLf & _
"  from tblSales where InvId=@Invid)  " & vbCrLf & _
"end" & vbCrLf & _
" " & vbCrLf & _
"  " & vbCrLf & _
"" & vbCrLf & _
"----------------------------------------" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"   end" & vbCrLf & _
"   RETURN 1" & vbCrLf & _
"  end " & vbCrLf & _
" END" & vbCrLf & _
" END")

        ' Posts an account voucher from tblAccVoucher into tblVoucher. A grouped SELECT assigns
        ' the taxable total, the item ledger as @CreditID and ACCLedgerID as @DebitID. If that
        ' grouping yields several rows, the variables keep one row's values, not a total across
        ' rows. For 'Debit', the first row has drlid @CreditID and crlid @DebitID with the amount
        ' as credit; the second swaps both the ledgers and the side. 'Credit' reverses this. Any
        ' other DebitCredit, including NULL when no items exist, inserts nothing. Both rows share
        ' one new VChID, and 1 is returned.
        lcrs.Execute("CREATE  PROCEDURE [dbo].[Sp_ReceiptAccountPosting] (   @Invid    AS INT )  " & vbCrLf & _
"AS " & vbCrLf & _
"   BEGIN " & vbCrLf & _
"    " & vbCrLf & _
"" & vbCrLf & _
"declare @AppStatus    AS INT" & vbCrLf & _
"declare @Mainid    AS INT" & vbCrLf & _
"declare @Vchid  AS INT" & vbCrLf & _
"declare @MOP  AS VARCHAR(Max)" & vbCrLf & _
"" & vbCrLf & _
"declare @StateCode    AS INT" & vbCrLf & _
"" & vbCrLf & _
"   " & vbCrLf & _
"declare @TaxPer  AS  float=0" & vbCrLf & _
"declare @TaxAmount as float=0  " & vbCrLf & _
"declare @ITaxableAmount as float=0" & vbCrLf & _
"declare @INetAmount as float=0" & vbCrLf & _
"declare @CGSTTaxPer as float=0" & vbCrLf & _
"declare @CGSTTaxAmt as float=0" & vbCrLf & _
"declare @SGSTTaxPer as float=0" & vbCrLf & _
"declare @SGSTTaxAmt as float=0" & vbCrLf & _
"" & vbCrLf & _
"declare @IGSTTaxPer as float=0" & vbCrLf & _
"declare @IGSTTaxAmt as float=0" & vbCrLf & _
"declare @CreditID as int=0" & vbCrLf & _
"declare @DebitID as int=0" & vbCrLf & _
"declare @DebitLedger as varchar(max)" & vbCrLf & _
"declare @Creditledger as varchar(max)" & vbCrLf & _
"" & vbCrLf & _
"declare @InvDate as datetime" & vbCrLf & _
"DECLARE @DebitCredit AS VARCHAR(50)" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
" SELECT        TOP (100) PERCENT  @TaxPer=tblAccVoucherItem.TaxPer, @TaxAmount = SUM(tblAccVoucherItem.TaxAmount) ," & vbCrLf & _
" @ITaxableAmount = SUM(tblAccVoucherItem.ITaxableAmount) ,@INetAmount= SUM(tblAccVoucherItem.INetAmount) ," & vbCrLf & _
"  @CGSTTaxPer = tblAccVoucherItem.CGSTTaxPer, @CGSTTaxAmt=SUM(tblAccVoucherItem.CGSTTaxAmt)  , @SGSTTaxPer=tblAccVoucherItem.SGSTTaxPer," & vbCrLf & _
"   @SGSTTaxAmt = SUM(tblAccVoucherItem.SGSTTaxAmt) , @IGSTTaxPer=tblAccVoucherItem.IGSTTaxPer ," & vbCrLf & _
"    @IGSTTaxAmt=SUM(tblAccVoucherItem.IGSTTaxAmt) " & vbCrLf & _
", @CreditID=tblAccVoucherItem.LID , @DebitID= tblAccVoucher.ACCLedgerID , @DebitLedger=tblLedger_1.LAliasName" & vbCrLf & _
"	 , @Creditledger=dbo.tblLedger.LAliasName,@DebitCredit=tblAccVoucher.DebitCredit  FROM           " & vbCrLf & _
"	  dbo.tblAccVoucherItem AS tblAccVoucherItem INNER JOIN dbo.tblAccVoucher AS tblAccVoucher ON" & vbCrLf & _
"	   tblAccVoucherItem.InvID = tblAccVoucher.InvId INNER JOIN  dbo.tblLedger AS tblLedger_1 ON " & vbCrLf & _
"	   tblAccVoucher.ACCLedgerID = tblLedger_1.LID INNER JOIN  dbo.tblLedger ON tblAccVoucherItem.LID " & vbCrLf & _
"	   = dbo.tblLedger.LID  WHERE(tblAccVoucherItem.InvID = @Invid) GROUP BY tblAccVoucherItem.TaxPer, " & vbCrLf & _
"	   tblAccVoucherItem.SGSTTaxPer, tblAccVoucherItem.IGSTTaxPer, tblAccVoucherItem.CGSTTaxPer, " & vbCrLf & _
"	   tblAccVoucherItem.LID, tblAccVoucher.ACCLedgerID, tblLedger_1.LAliasName,  dbo.tblLedger.LAliasName ,tblAccVoucher.DebitCredit" & vbCrLf & _
"	   --ORDER BY @IGSTTaxAmt " & vbCrLf & _
"set @Vchid=(select max(isnull(VChID,0)+1)  from tblVoucher)" & vbCrLf & _
"set @MainID=(select max(isnull(MainID,0)+1)     from tblVoucher )" & vbCrLf & _
"" & vbCrLf & _
"set @StateCode=(select   isnull(StateID,0)  from tblAccVoucher where InvId=@Invid)" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"--set  @Invid= (select TOP(1)  Invid  from tblSales ORDER	By  InvId desc)" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"-------------" & vbCrLf & _
"begin" & vbCrLf & _
"--select top(2) * from tblVoucher where refid=194 order by MainID desc" & vbCrLf & _
"--SELECT        TOP (100) PERCENT tblAccVoucherItem.TaxPer, SUM(tblAccVoucherItem.TaxAmount) AS TaxAmount," & vbCrLf & _
"-- SUM(tblAccVoucherItem.ITaxableAmount) AS ITaxableAmount, SUM(tblAccVoucherItem.INetAmount) AS INetAmount," & vbCrLf & _
"--  tblAccVoucherItem.CGSTTaxPer, SUM(tblAccVoucherItem.CGSTTaxAmt) AS CGSTTaxAmt, tblAccVoucherItem.SGSTTaxPer," & vbCrLf & _
"--   SUM(tblAccVoucherItem.SGSTTaxAmt) AS SGSTTaxAmt, tblAccVoucherItem.IGSTTaxPer, SUM(tblAccVoucherItem.IGSTTaxAmt)" & vbCrLf & _
"--    AS IGSTTaxAmt, tblAccVoucherItem.LID AS CreditID, tblAccVoucher.ACCLedgerID AS DebitID, tblLedger_1.LAliasName" & vbCrLf & _
"--	 AS DebitLedger, dbo.tblLedger.LAliasName AS Creditledger FROM           " & vbCrLf & _
"--	  dbo.tblAccVoucherItem AS tblAccVoucherItem INNER JOIN dbo.tblAccVoucher AS tblAccVoucher ON" & vbCrLf & _
"--	   tblAccVoucherItem.InvID = tblAccVoucher.InvId INNER JOIN  dbo.tblLedger AS tblLedger_1 ON " & vbCrLf & _
"--	   tblAccVoucher.ACCLedgerID = tblLedger_1.LID INNER JOIN  dbo.tblLedger ON tblAccVoucherItem.LID " & vbCrLf & _
"--	   = dbo.tblLedger.LID  WHERE(tblAccVoucherItem.InvID = 194) GROUP BY tblAccVoucherItem.TaxPer, " & vbCrLf & _
"--	   tblAccVoucherItem.SGSTTaxPer, tblAccVoucherItem.IGSTTaxPer, tblAccVoucherItem.CGSTTaxPer, " & vbCrLf & _
"--	   tblAccVoucherItem.LID, tblAccVoucher.ACCLedgerID, tblLedger_1.LAliasName,  dbo.tblLedger.LAliasName " & vbCrLf & _
"--	   ORDER BY IGSTTaxAmt " & vbCrLf & _
"IF   @DebitCredit ='Debit' " & vbCrLf & _
"   BEGIN" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,@CreditID,@DebitID," & vbCrLf & _
" @Invid,InvNo,0,@ITaxableAmount,0,SalesManID,UserNarration,0,CurrencyID,0,VchTypeID,CCID,InvNo" & vbCrLf & _
"  from tblAccVoucher where InvId=@Invid) " & vbCrLf & _
"" & vbCrLf & _
"  INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
"(select @Vchid,InvDate,InvDate,@DebitID,@CreditID," & vbCrLf & _
" @Invid,InvNo,@ITaxableAmount,0,0,SalesManID,UserNarration,0,CurrencyID,0,VchTypeID,CCID,InvNo" & vbCrLf & _
"  from tblAccVoucher where InvId=@Invid)" & vbCrLf & _
"   --RETURN 1" & vbCrLf & _
"    " & vbCrLf & _
" end  " & vbCrLf & _
" IF   @DebitCredit ='Credit' " & vbCrLf & _
"   BEGIN" & vbCrLf & _
" INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
" (select @Vchid,InvDate,InvDate,@DebitID,@CreditID," & vbCrLf & _
" @Invid,InvNo,0,@ITaxableAmount,0,SalesManID,UserNarration,0,CurrencyID,0,VchTypeID,CCID,InvNo" & vbCrLf & _
"  from tblAccVoucher where InvId=@Invid) " & vbCrLf & _
"" & vbCrLf & _
"  INSERT INTO tblvoucher (vchid, VchDate, vchtime, drlid, crlid, RefID, VchNo, AmountD, AmountC, AgentID, " & vbCrLf & _
" SalesmanID, usernarration, optional, currencyID, Conversion, vchtypeID, CCID, mynarration) " & vbCrLf & _
"     " & vbCrLf & _
"(select @Vchid,InvDate,InvDate,@CreditID,@DebitID," & vbCrLf & _
" @Invid,InvNo,@ITaxableAmount,0,0,SalesManID,UserNarration,0,CurrencyID,0,VchTypeID,CCID,InvNo" & vbCrLf & _
"  from tblAccVoucher where InvId=@Invid)" & vbCrLf & _
"   --RETURN 1" & vbCrLf & _
"    " & vbCrLf & _
" end  " & vbCrLf & _
"RETURN 1" & vbCrLf & _
"" & vbCrLf & _
" " & vbCrLf & _
" END" & vbCrLf & _
" END")
        ' Rebuilds one ledger's row in TblLedgerCustBalance. For a ledger in group 10 or 11, the
        ' balance sums AmountD minus AmountC over three parts: vouchers debiting it before a fixed
        ' start date; vouchers with drlid 1 whose RefID also occurs among its vouchers in the
        ' period; and its own debit vouchers up to now. Every part carries @LedgerId as DrLID, so
        ' the final GROUP BY gives one row. Other ledgers get a plain total over every voucher
        ' with that DrLID. When nothing matches, the delete still runs but no row is inserted.
        lcrs.Execute("CREATE  PROCEDURE [dbo].[Sp_getCustBalApp]   (   " & vbCrLf & _
"                                               @LedgerId as INT                                  " & vbCrLf & _
"                                        " & vbCrLf & _
"										" & vbCrLf & _
"									" & vbCrLf & _
"                                          ) " & vbCrLf & _
"AS " & vbCrLf & _
"  BEGIN" & vbCrLf & _
"  " & vbCrLf & _
"    declare   @VchDateFrmDate       AS DATETIME" & vbCrLf & _
"	declare   @VchDateToDate       AS DATETIME" & vbCrLf & _
"--declare @outsatndingamt as decimal(18,2)  " & vbCrLf & _
"	   set @VchDateFrmDate ='2020-06-24T00:00:00' " & vbCrLf & _
"	   set @VchDateToDate = getdate()" & vbCrLf & _
"	   " & vbCrLf & _
"" & vbCrLf & _
"	                                        " & vbCrLf & _
"   if @LedgerId in (select  Distinct LID from tblLedger where AccountGroupID in (10,11)) " & vbCrLf & _
"			  BEGIN" & vbCrLf & _
"			" & vbCrLf & _
"  	    delete from TblLedgerCustBalance where Lid=@LedgerId" & vbCrLf & _
"			 insert into  TblLedgerCustBalance " & vbCrLf & _
"select @LedgerId, isnull(Sum(Y.AmountD-Y.AmountC),0) from " & vbCrLf & _
" " & vbCrLf & _
" ( SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID," & vbCrLf & _
"	    0 AS RefID,0 as CCID , 0 as mainid , @LedgerId  as DrLID, 0 as CrLID , 1005 AS VchTypeID, " & vbCrLf & _
"		0 AS column5, 'Opening' AS vchNo, @VchDateFrmDate AS VchDate, 'OPENING' AS AccountGroup, " & vbCrLf & _
"		'' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name," & vbCrLf & _
"		 isnull( SUM(isnull(dbo.tblVoucher.AmountD,0)),0) AS AmountD," & vbCrLf & _
"		  isnull(SUM(isnull(dbo.tblVoucher.AmountC,0)),0) AS AMOUNTC FROM        " & vbCrLf & _
"		      dbo.tblLedger INNER JOIN      dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN " & vbCrLf & _
"			    dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE       " & vbCrLf & _
"				 (dbo.tblVoucher.DrLID = @LedgerId) AND (dbo.tblVoucher.VchDate < @VchDateFrmDate) and tblVoucher.Optional = 0 " & vbCrLf & _
"				  having  (SUM(isnull(dbo.tblVoucher.AmountD,0))-SUM(isnull(dbo.tblVoucher.AmountC,0))) <> 0" & vbCrLf & _
"                 Union all" & vbCrLf & _
"                 SELECT 'Ledger'                               AS OpenType," & vbCrLf & _
"       dbo.tblaccountgroup.accountgroupid," & vbCrLf & _
"       dbo.tblaccountgroup.activestatus," & vbCrLf & _
"       dbo.tblemployee.empid," & vbCrLf & _
"       dbo.tblvoucher.refid," & vbCrLf & _
"       dbo.tblvoucher.ccid," & vbCrLf & _
"       0                                      AS mainid," & vbCrLf & _
"        @LedgerId  drlid," & vbCrLf & _
"        @LedgerId  as crlid," & vbCrLf & _
"       dbo.tblvoucher.vchtypeid," & vbCrLf & _
"       0                                      AS column5," & vbCrLf & _
"       dbo.tblvoucher.vchno                   AS VoucherNo," & vbCrLf & _
"       dbo.tblvoucher.vchdate                 AS VoucherDate," & vbCrLf & _
"       dbo.tblaccountgroup.accountgroup       AS AccountGroup," & vbCrLf & _
"       tblledger.laliasname                   AS LedgerName," & vbCrLf & _
"       dbo.tblvchtype.vchtype                 AS VchType,     " & vbCrLf & _
"	      dbo.tblvoucher.mynarration           AS UserNarration," & vbCrLf & _
"       dbo.tblemployee.NAME                   AS NAME," & vbCrLf & _
"       Sum(Isnull(dbo.tblvoucher.amountd, 0)) AS AmountD," & vbCrLf & _
"       Sum(Isnull(dbo.tblvoucher.amountc, 0)) AS AMOUNTC" & vbCrLf & _
"FROM   dbo.tblaccountgroup" & vbCrLf & _
"       INNER JOIN dbo.tblledger" & vbCrLf & _
"               ON dbo.tblaccountgroup.accountgroupid =" & vbCrLf & _
"                  dbo.tblledger.accountgroupid" & vbCrLf & _
"       INNER JOIN dbo.tblvoucher" & vbCrLf & _
"               ON dbo.tblledger.lid = dbo.tblvoucher.crlid" & vbCrLf & _
"       INNER JOIN dbo.tblvchtype" & vbCrLf & _
"               ON dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid" & vbCrLf & _
"       LEFT OUTER JOIN dbo.tblemployee" & vbCrLf & _
"                    ON dbo.tblvoucher.salesmanid = dbo.tblemployee.empid" & vbCrLf & _
"WHERE  ( dbo.tblvoucher.drlid = 1 ) AND  dbo.tblvoucher.REFID IN(SELECT DISTINCT  REFID FROM tblVoucher WHERE Drlid = @LedgerId  AND " & vbCrLf & _
"vchdate BETWEEN @VchDateFrmDate AND @VchDateToDate )" & vbCrLf & _
"                       AND vchdate BETWEEN @VchDateFrmDate AND @VchDateToDate" & vbCrLf & _
"                       AND tblvoucher.optional = 0" & vbCrLf & _
"                GROUP  BY dbo.tblaccountgroup.accountgroup," & vbCrLf & _
"          tblledger.laliasname," & vbCrLf & _
"          dbo.tblaccountgroup.accountgroupid," & vbCrLf & _
"          dbo.tblvoucher.vchdate," & vbCrLf & _
"          dbo.tblvoucher.vchno," & vbCrLf & _
"          dbo.tblvoucher.refid," & vbCrLf & _
"          dbo.tblvoucher.vchtypeid," & vbCrLf & _
"          dbo.tblvchtype.vchtype," & vbCrLf & _
"          dbo.tblvoucher.usernarration," & vbCrLf & _
"          dbo.tblemployee.NAME," & vbCrLf & _
"          dbo.tblaccountgroup.activestatus," & vbCrLf & _
"          dbo.tblvoucher.drlid," & vbCrLf & _
"          dbo.tblvoucher.crlid," & vbCrLf & _
"          dbo.tblvchtype .vchtype," & vbCrLf & _
"          dbo.tblemployee.empid," & vbCrLf & _
"		   dbo.tblvoucher.mynarration   ," & vbCrLf & _
"          dbo.tblvoucher.ccid" & vbCrLf & _
"HAVING ( Sum(Isnull(dbo.tblvoucher.amountd, 0)) -" & vbCrLf & _
"                Sum(Isnull(dbo.tblvoucher.amountc, 0)) ) <> 0" & vbCrLf & _
"                 UNION ALL" & vbCrLf & _
"Select " & vbCrLf & _
"X.OpenType,X.AccountGroupID,X.ACTIVESTATUS,x.EmpID,x.RefID,x.CCID,x.mainid,x.DrLID,x.CrLID,x.VchTypeID,X.column5," & vbCrLf & _
"X.VoucherNo,X.VoucherDate,x.AccountGroup,X.LedgerName,X.VchType," & vbCrLf & _
"X.UserNarration,X.NAME,X.AmountD,X.AMOUNTC" & vbCrLf & _
" FROM (SELECT 'Ledger'                               AS OpenType," & vbCrLf & _
"       dbo.tblaccountgroup.accountgroupid," & vbCrLf & _
"       dbo.tblaccountgroup.activestatus," & vbCrLf & _
"       dbo.tblemployee.empid," & vbCrLf & _
"       dbo.tblvoucher.refid," & vbCrLf & _
"       dbo.tblvoucher.ccid," & vbCrLf & _
"       0                                      AS mainid," & vbCrLf & _
"       dbo.tblvoucher.drlid," & vbCrLf & _
"       dbo.tblvoucher.crlid," & vbCrLf & _
"       dbo.tblvoucher.vchtypeid," & vbCrLf & _
"       0                                      AS column5," & vbCrLf & _
"       dbo.tblvoucher.vchno                   AS VoucherNo," & vbCrLf & _
"       dbo.tblvoucher.vchdate                 AS VoucherDate," & vbCrLf & _
"       dbo.tblaccountgroup.accountgroup       AS AccountGroup," & vbCrLf & _
"       tblledger.laliasname                   AS LedgerName," & vbCrLf & _
"       dbo.tblvchtype.vchtype                 AS VchType," & vbCrLf & _
"       dbo.tblvoucher.usernarration           AS mynarration ," & vbCrLf & _
"	      dbo.tblvoucher.mynarration           AS UserNarration," & vbCrLf & _
"       dbo.tblemployee.NAME                   AS NAME," & vbCrLf & _
"       Sum(Isnull(dbo.tblvoucher.amountd, 0)) AS AmountD," & vbCrLf & _
"       Sum(Isnull(dbo.tblvoucher.amountc, 0)) AS AMOUNTC" & vbCrLf & _
"FROM   dbo.tblaccountgroup" & vbCrLf & _
"       INNER JOIN dbo.tblledger" & vbCrLf & _
"               ON dbo.tblaccountgroup.accountgroupid =" & vbCrLf & _
"                  dbo.tblledger.accountgroupid" & vbCrLf & _
"       INNER JOIN dbo.tblvoucher" & vbCrLf & _
"               ON dbo.tblledger.lid = dbo.tblvoucher.crlid" & vbCrLf & _
"       INNER JOIN dbo.tblvchtype" & vbCrLf & _
"               ON dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid" & vbCrLf & _
"       LEFT OUTER JOIN dbo.tblemployee" & vbCrLf & _
"                    ON dbo.tblvoucher.salesmanid = dbo.tblemployee.empid" & vbCrLf & _
"WHERE        ISNULL(tblAccountGroup.activestatus,1) = 1 and tblVoucher.Optional = 0 " & vbCrLf & _
"AND dbo.tblVoucher.DrLID =@LedgerId  AND vchdate BETWEEN @VchDateFrmDate" & vbCrLf & _
" AND @VchDateToDate" & vbCrLf & _
"                GROUP  BY dbo.tblaccountgroup.accountgroup," & vbCrLf & _
"          tblledger.laliasname," & vbCrLf & _
"          dbo.tblaccountgroup.accountgroupid," & vbCrLf & _
"          dbo.tblvoucher.vchdate," & vbCrLf & _
"          dbo.tblvoucher.vchno," & vbCrLf & _
"          dbo.tblvoucher.refid," & vbCrLf & _
"          dbo.tblvoucher.vchtypeid," & vbCrLf & _
"          dbo.tblvchtype.vchtype," & vbCrLf & _
"          dbo.tblvoucher.usernarration," & vbCrLf & _
"          dbo.tblemployee.NAME," & vbCrLf & _
"          dbo.tblaccountgroup.activestatus," & vbCrLf & _
"          dbo.tblvoucher.drlid," & vbCrLf & _
"          dbo.tblvoucher.crlid," & vbCrLf & _
"          dbo.tblvchtype .vchtype," & vbCrLf & _
"          dbo.tblemployee.empid," & vbCrLf & _
"		   dbo.tblvoucher.mynarration   ," & vbCrLf & _
"          dbo.tblvoucher.ccid" & vbCrLf & _
"HAVING ( Sum(Isnull(dbo.tblvoucher.amountd, 0)) -" & vbCrLf & _
"                Sum(Isnull(dbo.tblvoucher.amountc, 0)) ) <> 0 )" & vbCrLf & _
"				AS X ) as Y" & vbCrLf & _
"				group by Y.DrLID         " & vbCrLf & _
"           	 END" & vbCrLf & _
"			 else if @LedgerId in (select  Distinct LID from tblLedger where AccountGroupID<>10) " & vbCrLf & _
"			 BEGIN" & vbCrLf & _
"			 	    delete from TblLedgerCustBalance where Lid=@LedgerId" & vbCrLf & _
"			 insert into  TblLedgerCustBalance " & vbCrLf & _
"			 --delete from TblLedgerCustBalance where Lid=@LedgerId" & vbCrLf & _
"			 --insert into  TblLedgerCustBalance" & vbCrLf & _
"   Select @LedgerId, isnull(SUM(amountd)-SUM(amountc),0) from tblVoucher where DrLID=@LedgerId" & vbCrLf & _
"	group by DrLID" & vbCrLf & _
"	END" & vbCrLf & _
"	" & vbCrLf & _
"	" & vbCrLf & _
"	END	" & vbCrLf & _
"")

        ' Writes one tblitemhistory row for the given invoice and item. It reads the line from
        ' tblSalesItem and otherwise runs the same steps as the trigger below. stockhisid is
        ' max+1. Qty plus free is scaled by UNITID (1: ×box×base, 2: ×carton×box×base), then split
        ' into whole cartons, packs and pieces. With base 1, box 10, carton 12 and 135 pieces:
        ' 135/120 gives 1 carton, 15/10 gives 1 pack, and 5 pieces remain. A negative in-quantity
        ' becomes a positive out-quantity, and the reverse. For a cancelled invoice, matching rows
        ' get blncancel 1 instead.
        lcrs.Execute("CREATE PROCEDURE [dbo].[Sp_TrgInsertstock] ( @INVID  AS INT ,@itemid as INT)  " & vbCrLf & _
"  AS" & vbCrLf & _
"   BEGIN " & vbCrLf & _
"   " & vbCrLf & _
"declare @AppStatus    AS INT" & vbCrLf & _
"declare @Mainid    AS INT" & vbCrLf & _
"declare @Vchid  AS INT" & vbCrLf & _
"declare @MOP  AS VARCHAR(Max)" & vbCrLf & _
"declare @DiscountStatus    AS INT" & vbCrLf & _
"declare @TaxAmount    AS INT" & vbCrLf & _
"declare @TotaltaxAmount5    AS float=0" & vbCrLf & _
"declare @TotaltaxAmount18    AS float=0" & vbCrLf & _
"declare @TotaltaxAmount12    AS float=0" & vbCrLf & _
"declare @TotaltaxAmount28    AS float=0" & vbCrLf & _
"	    " & vbCrLf & _
"declare @cgst2TaxID    AS INT" & vbCrLf & _
"declare @sgst2TaxID    AS INT" & vbCrLf & _
"declare @igst2TaxID    AS INT" & vbCrLf & _
"declare @cgst6TaxID    AS INT" & vbCrLf & _
"declare @sgst6TaxID    AS INT" & vbCrLf & _
"declare @igst6TaxID    AS INT	  " & vbCrLf & _
"declare @cgst9TaxID    AS INT" & vbCrLf & _
"declare @sgst9TaxID    AS INT" & vbCrLf & _
"declare @igst9TaxID    AS INT" & vbCrLf & _
"declare @cgst14TaxID    AS INT" & vbCrLf & _
"declare @sgst14TaxID    AS INT" & vbCrLf & _
"declare @igst14TaxID    AS INT" & vbCrLf & _
"declare @StateCode    AS INT" & vbCrLf & _
"" & vbCrLf & _
"    --DECLARE @itemid NUMERIC" & vbCrLf & _
"    DECLARE @VCHTYPEID INT" & vbCrLf & _
"    DECLARE @VCHTYPE VARCHAR(50)" & vbCrLf & _
"    DECLARE @BATCHUNIQUE VARCHAR(50)" & vbCrLf & _
"    DECLARE @COUNT INT" & vbCrLf & _
"    DECLARE @CCID INT" & vbCrLf & _
"    DECLARE @Maxid INT" & vbCrLf & _
"    DECLARE @id INT" & vbCrLf & _
"    DECLARE @vchdate DATETIME" & vbCrLf & _
"    DECLARE @refid INT" & vbCrLf & _
"    DECLARE @QTYIN FLOAT" & vbCrLf & _
"    DECLARE @QTYout FLOAT" & vbCrLf & _
"    DECLARE @blnQtyin AS INT" & vbCrLf & _
"    DECLARE @batchcode VARCHAR(50)" & vbCrLf & _
"    DECLARE @Expiry DATETIME" & vbCrLf & _
"    DECLARE @Prate FLOAT" & vbCrLf & _
"    DECLARE @Srate FLOAT" & vbCrLf & _
"    DECLARE @Crate FLOAT" & vbCrLf & _
"    DECLARE @CRateTaxInclusive FLOAT" & vbCrLf & _
"    DECLARE @MRP FLOAT" & vbCrLf & _
"    DECLARE @blnStockInsert INT" & vbCrLf & _
"    DECLARE @OnHold FLOAT" & vbCrLf & _
"    DECLARE @Cancel INT" & vbCrLf & _
"    DECLARE @SlNo INT" & vbCrLf & _
"    DECLARE @UNITID INT" & vbCrLf & _
"    DECLARE @BaseUnit AS FLOAT" & vbCrLf & _
"    DECLARE @BoxUnit AS FLOAT" & vbCrLf & _
"    DECLARE @CArtonUnit AS FLOAT" & vbCrLf & _
"    DECLARE @PIECEQty AS INT" & vbCrLf & _
"    DECLARE @PACKQty AS INT" & vbCrLf & _
"    DECLARE @CARTONQty AS INT" & vbCrLf & _
"    DECLARE @ItemStockGroupId NUMERIC" & vbCrLf & _
"    DECLARE @QTY FLOAT" & vbCrLf & _
"    DECLARE @TPieceQTY FLOAT" & vbCrLf & _
"    DECLARE @TotalPieceQTYIn FLOAT" & vbCrLf & _
"    DECLARE @TotalPieceQTYOut FLOAT" & vbCrLf & _
"    DECLARE @CartonQtyIn AS INT" & vbCrLf & _
"    DECLARE @PackQtyIn AS INT" & vbCrLf & _
"    DECLARE @PieceQtyIn AS INT" & vbCrLf & _
"    DECLARE @CartonQtyOut AS INT" & vbCrLf & _
"    DECLARE @PackQtyOut AS INT" & vbCrLf & _
"    DECLARE @PieceQtyOut AS INT" & vbCrLf & _
"    DECLARE @BaseBatchUnique VARCHAR(50)" & vbCrLf & _
"    DECLARE @BaseCrate FLOAT" & vbCrLf & _
"    DECLARE @BaseCRateTaxInclusive FLOAT" & vbCrLf & _
"" & vbCrLf & _
"    SET @Cancel = 0" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @maxid = Isnull(Max(stockhisid), 0)" & vbCrLf & _
"    FROM   tblitemhistory" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @maxid = @maxid + 1" & vbCrLf & _
"" & vbCrLf & _
"    SET @OnHold = 0" & vbCrLf & _
"    SET @COUNT=0" & vbCrLf & _
"    SET @blnStockInsert = 0" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @BATCHUNIQUE = batchunique," & vbCrLf & _
"           @INVID = invid," & vbCrLf & _
"           @blnQtyin = blnqtyin," & vbCrLf & _
"           @SlNo = slno," & vbCrLf & _
"           @itemid = itemid," & vbCrLf & _
"           @ID = id" & vbCrLf & _
"    FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @Cancel = cancelled," & vbCrLf & _
"           @VCHTYPEID = vchtypeid," & vbCrLf & _
"           @VCHTYPE = vchtype," & vbCrLf & _
"           @CCID = ccid," & vbCrLf & _
"           @vchdate = invdate," & vbCrLf & _
"           @refid = invid," & vbCrLf & _
"           @OnHold = blnhold," & vbCrLf & _
"           @blnStockInsert = blnstockinsert" & vbCrLf & _
"    FROM   tblsales" & vbCrLf & _
"    WHERE  invid = @INVID " & vbCrLf & _
"" & vbCrLf & _
"    SELECT @UNITID = unitid," & vbCrLf & _
"           @itemStockGroupId = itemstockgroupid" & vbCrLf & _
"    FROM   tblitemstock" & vbCrLf & _
"    WHERE  batchunique = @batchunique" & vbCrLf & _
"           AND itemid = @itemid" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @Crate = Isnull(crate, 0)," & vbCrLf & _
"           @CRateTaxInclusive = Isnull(cratetaxinclusive, 0)," & vbCrLf & _
"           @BaseBatchUnique = batchunique," & vbCrLf & _
"           @BaseUnit = unit1conv," & vbCrLf & _
"           @BoxUnit = unit2conv," & vbCrLf & _
"           @CArtonUnit = unit3conv" & vbCrLf & _
"    FROM   tblitemstock" & vbCrLf & _
"    WHERE  itemid = @itemid" & vbCrLf & _
"           AND unitid = 0" & vbCrLf & _
"           AND itemstockgroupid = @ItemStockGroupId" & vbCrLf & _
"" & vbCrLf & _
"    IF @blnStockInsert = 0" & vbCrLf & _
"      BEGIN" & vbCrLf & _
"          IF @blnqtyin = 1" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYIN = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"               FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"            END" & vbCrLf & _
"          ELSE" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYOUT = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"               FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"            END" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @itemid = itemid" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Expiry = expiry" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @prate = Isnull(prate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @srate = Isnull(rate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @MRP = Isnull(mrp, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Crate = Isnull(crate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @CRateTaxInclusive = Isnull(cratetaxinclusive, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCrate = Isnull(basecrate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCRateTaxInclusive = Isnull(basecratetaxinclusive, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @batchcode = batchcode" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          BEGIN" & vbCrLf & _
"              IF @cancel = 0" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    SET @CARTONQty = 0" & vbCrLf & _
"                    SET @PACKQty = 0" & vbCrLf & _
"                    SET @PIECEQty = 0" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @TPieceQTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    IF @unitid = 0" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 2" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @CARTONQty = @QTY / ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PACKQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                 @CArtonUnit * @BoxUnit" & vbCrLf & _
"                                                 *" & vbCrLf & _
"                                                 @BaseUnit ) ) ) /" & vbCrLf & _
"                                             ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PIECEQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                  @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                  @BaseUnit ) ) ) -" & vbCrLf & _
"                                              ( @packqty * @BoxUnit * @BaseUnit" & vbCrLf & _
"                                              )" & vbCrLf & _
"" & vbCrLf & _
"                    SET @CartonQtyIn = 0" & vbCrLf & _
"                    SET @PackQtyIn = 0" & vbCrLf & _
"                    SET @PieceQtyIn = 0" & vbCrLf & _
"                    SET @CartonQtyOut = 0" & vbCrLf & _
"                    SET @PackQtyOut = 0" & vbCrLf & _
"                    SET @PieceQtyOut = 0" & vbCrLf & _
"" & vbCrLf & _
"                    IF @blnqtyin = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyIn = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyIn = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyIn = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYIn = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"                    ELSE" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyOut = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyOut = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyOut = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYOut = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"					  " & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN" & vbCrLf & _
"					if @QTYIN < 0 AND isnull(@QTYOUT,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYOUT = abs(@QTYIN)" & vbCrLf & _
"						  set @QTYIN = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYIn < 0 AND isnull(@TotalPieceQTYOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYOut = abs(@TotalPieceQTYIn)" & vbCrLf & _
"						  set @TotalPieceQTYIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyIn < 0 AND isnull(@PieceQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyOut = abs(@PieceQtyIn)" & vbCrLf & _
"						  set @PieceQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyIn < 0 AND isnull(@PackQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyOut = abs(@PackQtyIn)" & vbCrLf & _
"						  set @PackQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyIn < 0 AND isnull(@CartonQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyOut = abs(@CartonQtyIn)" & vbCrLf & _
"						  set @CartonQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"" & vbCrLf & _
"					if @QTYOUT < 0 AND isnull(@QTYIN,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYIN = abs(@QTYOUT)" & vbCrLf & _
"						  set @QTYOUT = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYOut < 0 AND isnull(@TotalPieceQTYIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYIn = abs(@TotalPieceQTYOut )" & vbCrLf & _
"						  set @TotalPieceQTYOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyOut < 0 AND isnull(@PieceQtyIn ,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyIn = abs(@PieceQtyOut)" & vbCrLf & _
"						  set @PieceQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyOut < 0 AND isnull(@PackQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyIn = abs(@PackQtyOut)" & vbCrLf & _
"						  set @PackQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyOut < 0 AND isnull(@CartonQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyIn = abs(@CartonQtyOut)" & vbCrLf & _
"						  set @CartonQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN ENDS" & vbCrLf & _
"" & vbCrLf & _
"					  select @CartonQtyIn, @CartonQtyOut, @PackQtyIn, @PackQtyOut, @PieceQtyIn, @PieceQtyOut, @TotalPieceQTYIn, @TotalPieceQTYOut, @QTYIN, @QTYOUT" & vbCrLf & _
"" & vbCrLf & _
"                    INSERT INTO tblitemhistory" & vbCrLf & _
"                                (vchtype," & vbCrLf & _
"                                 vchdate," & vbCrLf & _
"                                 refid," & vbCrLf & _
"                                 itemid," & vbCrLf & _
"                                 qtyout," & vbCrLf & _
"                                 qtyin," & vbCrLf & _
"                                 batchcode," & vbCrLf & _
"                                 batchunique," & vbCrLf & _
"                                 expiry," & vbCrLf & _
"                                 vchtypeid," & vbCrLf & _
"                                 ccid," & vbCrLf & _
"                                 prate," & vbCrLf & _
"                                 srate," & vbCrLf & _
"                                 mrp," & vbCrLf & _
"                                 crate," & vbCrLf & _
"                                 cratetaxinclusive," & vbCrLf & _
"                                 stockhisid," & vbCrLf & _
"                                 slno," & vbCrLf & _
"                                 cartonqtyin," & vbCrLf & _
"                                 packqtyin," & vbCrLf & _
"                                 pieceqtyin," & vbCrLf & _
"                                 cartonqtyout," & vbCrLf & _
"                                 packqtyout," & vbCrLf & _
"                                 pieceqtyout," & vbCrLf & _
"                                 totalpieceqtyin," & vbCrLf & _
"                                 totalpieceqtyout," & vbCrLf & _
"                                 basebatchunique," & vbCrLf & _
"                                 basebatchcrate," & vbCrLf & _
"                                 basebatchcratetaxinclusive," & vbCrLf & _
"                                 blncancel," & vbCrLf & _
"                                 uniqueid)" & vbCrLf & _
"                    VALUES     (@vchtype," & vbCrLf & _
"                                @vchdate," & vbCrLf & _
"                                @refid," & vbCrLf & _
"                                @itemid," & vbCrLf & _
"                                @QTYOUT," & vbCrLf & _
"                                @QtyIN," & vbCrLf & _
"                                @batchcode," & vbCrLf & _
"                                @batchunique," & vbCrLf & _
"                                @Expiry," & vbCrLf & _
"                                @VchTypeid," & vbCrLf & _
"                                @CCID," & vbCrLf & _
"                                @Prate," & vbCrLf & _
"                                @Srate," & vbCrLf & _
"                                @MRP," & vbCrLf & _
"                                @crate," & vbCrLf & _
"                                @CRateTaxInclusive," & vbCrLf & _
"                                @maxid," & vbCrLf & _
"                                @SlNo," & vbCrLf & _
"                                @CartonQtyIn," & vbCrLf & _
"                                @PackQtyIn," & vbCrLf & _
"                                @PieceQtyIn," & vbCrLf & _
"                                @CartonQtyOut," & vbCrLf & _
"                                @PackQtyOut," & vbCrLf & _
"                                @PieceQtyOut," & vbCrLf & _
"                                @TotalPieceQTYIn," & vbCrLf & _
"                                @TotalPieceQTYOut," & vbCrLf & _
"                                @BaseBatchUnique," & vbCrLf & _
"                                @BaseCrate," & vbCrLf & _
"                                @BaseCRateTaxInclusive," & vbCrLf & _
"                                1," & vbCrLf & _
"                                @ID)" & vbCrLf & _
"                END" & vbCrLf & _
"              ELSE" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    UPDATE tblitemhistory" & vbCrLf & _
"                    SET    blncancel = 1" & vbCrLf & _
"                    WHERE  vchtypeid = @VCHTYPEID" & vbCrLf & _
"                           AND refid = @refid" & vbCrLf & _
"                           AND itemid = @itemid" & vbCrLf & _
"                           AND batchcode = @batchcode" & vbCrLf & _
"                           AND batchunique = @batchunique" & vbCrLf & _
"                           AND slno = @SlNo" & vbCrLf & _
"                           AND uniqueid = @ID" & vbCrLf & _
"                END" & vbCrLf & _
"          END" & vbCrLf & _
"      END" & vbCrLf & _
"" & vbCrLf & _
"    IF @blnStockInsert = 1" & vbCrLf & _
"      BEGIN" & vbCrLf & _
"          IF @blnqtyin = 1" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYIN = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"               FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"            END" & vbCrLf & _
"          ELSE" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYOUT = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"               FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"            END" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @itemid = itemid" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Expiry = expiry" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @prate = Isnull(prate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @srate = Isnull(rate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @MRP = Isnull(mrp, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Crate = Isnull(crate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @CRateTaxInclusive = Isnull(cratetaxinclusive, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCrate = Isnull(basecrate, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCRateTaxInclusive = Isnull(basecratetaxinclusive, 0)" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @batchcode = batchcode" & vbCrLf & _
"         FROM   tblSalesItem where invid=@INVID AND  itemid=@itemid" & vbCrLf & _
"" & vbCrLf & _
"          BEGIN" & vbCrLf & _
"              IF @cancel = 0" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    SET @CARTONQty = 0" & vbCrLf & _
"                    SET @PACKQty = 0" & vbCrLf & _
"                    SET @PIECEQty = 0" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @TPieceQTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    IF @unitid = 0" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 2" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @CARTONQty = @QTY / ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PACKQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                 @CArtonUnit * @BoxUnit" & vbCrLf & _
"                                                 *" & vbCrLf & _
"                                                 @BaseUnit ) ) ) /" & vbCrLf & _
"                                             ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PIECEQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                  @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                  @BaseUnit ) ) ) -" & vbCrLf & _
"                                              ( @packqty * @BoxUnit * @BaseUnit" & vbCrLf & _
"                                              )" & vbCrLf & _
"" & vbCrLf & _
"                    SET @CartonQtyIn = 0" & vbCrLf & _
"                    SET @PackQtyIn = 0" & vbCrLf & _
"                    SET @PieceQtyIn = 0" & vbCrLf & _
"                    SET @CartonQtyOut = 0" & vbCrLf & _
"                    SET @PackQtyOut = 0" & vbCrLf & _
"                    SET @PieceQtyOut = 0" & vbCrLf & _
"" & vbCrLf & _
"                    IF @blnqtyin = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyIn = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyIn = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyIn = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYIn = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"                    ELSE" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyOut = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyOut = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyOut = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYOut = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN" & vbCrLf & _
"					if @QTYIN < 0 AND isnull(@QTYOUT,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYOUT = abs(@QTYIN)" & vbCrLf & _
"						  set @QTYIN = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYIn < 0 AND isnull(@TotalPieceQTYOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYOut = abs(@TotalPieceQTYIn)" & vbCrLf & _
"						  set @TotalPieceQTYIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyIn < 0 AND isnull(@PieceQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyOut = abs(@PieceQtyIn)" & vbCrLf & _
"						  set @PieceQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyIn < 0 AND isnull(@PackQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyOut = abs(@PackQtyIn)" & vbCrLf & _
"						  set @PackQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyIn < 0 AND isnull(@CartonQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyOut = abs(@CartonQtyIn)" & vbCrLf & _
"						  set @CartonQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"" & vbCrLf & _
"					if @QTYOUT < 0 AND isnull(@QTYIN,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYIN = abs(@QTYOUT)" & vbCrLf & _
"						  set @QTYOUT = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYOut < 0 AND isnull(@TotalPieceQTYIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYIn = abs(@TotalPieceQTYOut )" & vbCrLf & _
"						  set @TotalPieceQTYOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyOut < 0 AND isnull(@PieceQtyIn ,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyIn = abs(@PieceQtyOut)" & vbCrLf & _
"						  set @PieceQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyOut < 0 AND isnull(@PackQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyIn = abs(@PackQtyOut)" & vbCrLf & _
"						  set @PackQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyOut < 0 AND isnull(@CartonQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyIn = abs(@CartonQtyOut)" & vbCrLf & _
"						  set @CartonQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN ENDS" & vbCrLf & _
"" & vbCrLf & _
"                    INSERT INTO tblitemhistory" & vbCrLf & _
"                                (vchtype," & vbCrLf & _
"                                 vchdate," & vbCrLf & _
"                                 refid," & vbCrLf & _
"                                 itemid," & vbCrLf & _
"                                 qtyout," & vbCrLf & _
"                                 qtyin," & vbCrLf & _
"                                 batchcode," & vbCrLf & _
"                                 batchunique," & vbCrLf & _
"                                 expiry," & vbCrLf & _
"                                 vchtypeid," & vbCrLf & _
"                                 ccid," & vbCrLf & _
"                                 prate," & vbCrLf & _
"                                 srate," & vbCrLf & _
"                                 mrp," & vbCrLf & _
"                                 crate," & vbCrLf & _
"                                 cratetaxinclusive," & vbCrLf & _
"                                 stockhisid," & vbCrLf & _
"                                 slno," & vbCrLf & _
"                                 cartonqtyin," & vbCrLf & _
"                                 packqtyin," & vbCrLf & _
"                                 pieceqtyin," & vbCrLf & _
"                                 cartonqtyout," & vbCrLf & _
"                                 packqtyout," & vbCrLf & _
"                                 pieceqtyout," & vbCrLf & _
"                                 totalpieceqtyin," & vbCrLf & _
"                                 totalpieceqtyout," & vbCrLf & _
"                                 basebatchunique," & vbCrLf & _
"                                 basebatchcrate," & vbCrLf & _
"                                 basebatchcratetaxinclusive," & vbCrLf & _
"                                 blncancel," & vbCrLf & _
"                                 uniqueid)" & vbCrLf & _
"                    VALUES     (@vchtype," & vbCrLf & _
"                                @vchdate," & vbCrLf & _
"                                @refid," & vbCrLf & _
"                                @itemid," & vbCrLf & _
"                                @QTYOUT," & vbCrLf & _
"                                @QtyIN," & vbCrLf & _
"                                @batchcode," & vbCrLf & _
"                                @batchunique," & vbCrLf & _
"                                @Expiry," & vbCrLf & _
"                                @VchTypeid," & vbCrLf & _
"                                @CCID," & vbCrLf & _
"                                @Prate," & vbCrLf & _
"                                @Srate," & vbCrLf & _
"                                @MRP," & vbCrLf & _
"                                @crate," & vbCrLf & _
"                                @CRateTaxInclusive," & vbCrLf & _
"                                @maxid," & vbCrLf & _
"                                @SlNo," & vbCrLf & _
"                                @CartonQtyIn," & vbCrLf & _
"                                @PackQtyIn," & vbCrLf & _
"                                @PieceQtyIn," & vbCrLf & _
"                                @CartonQtyOut," & vbCrLf & _
"                                @PackQtyOut," & vbCrLf & _
"                                @PieceQtyOut," & vbCrLf & _
"                                @TotalPieceQTYIn," & vbCrLf & _
"                                @TotalPieceQTYOut," & vbCrLf & _
"                                @BaseBatchUnique," & vbCrLf & _
"                                @BaseCrate," & vbCrLf & _
"                                @BaseCRateTaxInclusive," & vbCrLf & _
"                                0," & vbCrLf & _
"                                @ID)" & vbCrLf & _
"                END" & vbCrLf & _
"              ELSE" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    UPDATE tblitemhistory" & vbCrLf & _
"                    SET    blncancel = 1" & vbCrLf & _
"                    WHERE  vchtypeid = @VCHTYPEID" & vbCrLf & _
"                           AND refid = @refid" & vbCrLf & _
"                           AND itemid = @itemid" & vbCrLf & _
"                           AND batchcode = @batchcode" & vbCrLf & _
"                           AND batchunique = @batchunique" & vbCrLf & _
"                           AND slno = @SlNo" & vbCrLf & _
"                           AND uniqueid = @ID" & vbCrLf & _
"                END" & vbCrLf & _
"          END" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
" END" & vbCrLf & _
"   END")

        ' The trigger is dropped first because CREATE TRIGGER does not replace an existing one. If
        ' it is already absent, nothing is dropped, and the CREATE below still follows.
        lcrs.Execute("drop trigger TrgInsertstock")

        ' AFTER INSERT trigger on tblSalesItem that writes a stock history row for a new sales
        ' line. @AppStatus is 0 when any inserted row has AppStatus 0, and NULL otherwise, so
        ' lines inserted with a nonzero AppStatus skip the whole body. Every other value is read
        ' from inserted without a filter, so a multi-row insert takes one row's values and writes
        ' a single history row. When blnStockInsert is 0 the row is written with blncancel 1; when
        ' it is 1, with blncancel 0. The first branch also returns the computed quantities as a
        ' result set.
        lcrs.Execute("CREATE TRIGGER  [dbo].[TrgInsertstock]" & vbCrLf & _
"ON [dbo].[tblSalesItem] " & vbCrLf & _
"after INSERT" & vbCrLf & _
"AS" & vbCrLf & _
"    DECLARE @INVID INT" & vbCrLf & _
"    DECLARE @ITEMID NUMERIC" & vbCrLf & _
"    DECLARE @VCHTYPEID INT" & vbCrLf & _
"    DECLARE @VCHTYPE VARCHAR(50)" & vbCrLf & _
"    DECLARE @BATCHUNIQUE VARCHAR(50)" & vbCrLf & _
"    DECLARE @COUNT INT" & vbCrLf & _
"    DECLARE @CCID INT" & vbCrLf & _
"    DECLARE @Maxid INT" & vbCrLf & _
"    DECLARE @id INT" & vbCrLf & _
"    DECLARE @vchdate DATETIME" & vbCrLf & _
"    DECLARE @refid INT" & vbCrLf & _
"    DECLARE @QTYIN FLOAT" & vbCrLf & _
"    DECLARE @QTYout FLOAT" & vbCrLf & _
"    DECLARE @blnQtyin AS INT" & vbCrLf & _
"    DECLARE @batchcode VARCHAR(50)" & vbCrLf & _
"    DECLARE @Expiry DATETIME" & vbCrLf & _
"    DECLARE @Prate FLOAT" & vbCrLf & _
"    DECLARE @Srate FLOAT" & vbCrLf & _
"    DECLARE @Crate FLOAT" & vbCrLf & _
"    DECLARE @CRateTaxInclusive FLOAT" & vbCrLf & _
"    DECLARE @MRP FLOAT" & vbCrLf & _
"    DECLARE @blnStockInsert INT" & vbCrLf & _
"    DECLARE @OnHold FLOAT" & vbCrLf & _
"    DECLARE @Cancel INT" & vbCrLf & _
"    DECLARE @SlNo INT" & vbCrLf & _
"    DECLARE @UNITID INT" & vbCrLf & _
"    DECLARE @BaseUnit AS FLOAT" & vbCrLf & _
"    DECLARE @BoxUnit AS FLOAT" & vbCrLf & _
"    DECLARE @CArtonUnit AS FLOAT" & vbCrLf & _
"    DECLARE @PIECEQty AS INT" & vbCrLf & _
"    DECLARE @PACKQty AS INT" & vbCrLf & _
"    DECLARE @CARTONQty AS INT" & vbCrLf & _
"    DECLARE @ItemStockGroupId NUMERIC" & vbCrLf & _
"    DECLARE @QTY FLOAT" & vbCrLf & _
"    DECLARE @TPieceQTY FLOAT" & vbCrLf & _
"    DECLARE @TotalPieceQTYIn FLOAT" & vbCrLf & _
"    DECLARE @TotalPieceQTYOut FLOAT" & vbCrLf & _
"    DECLARE @CartonQtyIn AS INT" & vbCrLf & _
"    DECLARE @PackQtyIn AS INT" & vbCrLf & _
"    DECLARE @PieceQtyIn AS INT" & vbCrLf & _
"    DECLARE @CartonQtyOut AS INT" & vbCrLf & _
"    DECLARE @PackQtyOut AS INT" & vbCrLf & _
"    DECLARE @PieceQtyOut AS INT" & vbCrLf & _
"    DECLARE @BaseBatchUnique VARCHAR(50)" & vbCrLf & _
"    DECLARE @BaseCrate FLOAT" & vbCrLf & _
"    DECLARE @BaseCRateTaxInclusive FLOAT" & vbCrLf & _
"	 DECLARE @AppStatus INT" & vbCrLf & _
"" & vbCrLf & _
"    SET @Cancel = 0" & vbCrLf & _
"" & vbCrLf & _
"	SET @AppStatus=(SELECT TOP(1) isnull(AppStatus,0)  FROM   inserted WHERE AppStatus=0 ORDER BY ID DESC)" & vbCrLf & _
"" & vbCrLf & _
"	If @AppStatus= 0" & vbCrLf & _
"      Begin" & vbCrLf & _
"         " & vbCrLf & _
"     " & vbCrLf & _
"" & vbCrLf & _
"    SELECT @maxid = Isnull(Max(stockhisid), 0)" & vbCrLf & _
"    FROM   tblitemhistory" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @maxid = @maxid + 1" & vbCrLf & _
"" & vbCrLf & _
"    SET @OnHold = 0" & vbCrLf & _
"    SET @COUNT=0" & vbCrLf & _
"    SET @blnStockInsert = 0" & vbCrLf & _
"	" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"	" & vbCrLf & _
"	 BEGIN" & vbCrLf & _
"    SELECT @BATCHUNIQUE = batchunique," & vbCrLf & _
"           @INVID = invid," & vbCrLf & _
"           @blnQtyin = blnqtyin," & vbCrLf & _
"           @SlNo = slno," & vbCrLf & _
"           @itemid = itemid," & vbCrLf & _
"           @ID = id" & vbCrLf & _
"    FROM   inserted where @AppStatus=0" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @Cancel = cancelled," & vbCrLf & _
"           @VCHTYPEID = vchtypeid," & vbCrLf & _
"           @VCHTYPE = vchtype," & vbCrLf & _
"           @CCID = ccid," & vbCrLf & _
"           @vchdate = invdate," & vbCrLf & _
"           @refid = invid," & vbCrLf & _
"           @OnHold = blnhold," & vbCrLf & _
"           @blnStockInsert = blnstockinsert" & vbCrLf & _
"    FROM   tblsales" & vbCrLf & _
"    WHERE  invid = @INVID and @AppStatus=0" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @UNITID = unitid," & vbCrLf & _
"           @itemStockGroupId = itemstockgroupid" & vbCrLf & _
"    FROM   tblitemstock" & vbCrLf & _
"    WHERE  batchunique = @batchunique" & vbCrLf & _
"           AND itemid = @itemid" & vbCrLf & _
"" & vbCrLf & _
"    SELECT @Crate = Isnull(crate, 0)," & vbCrLf & _
"           @CRateTaxInclusive = Isnull(cratetaxinclusive, 0)," & vbCrLf & _
"           @BaseBatchUnique = batchunique," & vbCrLf & _
"           @BaseUnit = unit1conv," & vbCrLf & _
"           @BoxUnit = unit2conv," & vbCrLf & _
"           @CArtonUnit = unit3conv" & vbCrLf & _
"    FROM   tblitemstock" & vbCrLf & _
"    WHERE  itemid = @itemid" & vbCrLf & _
"           AND unitid = 0" & vbCrLf & _
"           AND itemstockgroupid = @ItemStockGroupId" & vbCrLf & _
"" & vbCrLf & _
"    IF @blnStockInsert = 0" & vbCrLf & _
"      BEGIN" & vbCrLf & _
"          IF @blnqtyin = 1" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYIN = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"                FROM   inserted" & vbCrLf & _
"            END" & vbCrLf & _
"          ELSE" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYOUT = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"                FROM   inserted" & vbCrLf & _
"            END" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @ITEMID = itemid" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Expiry = expiry" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @prate = Isnull(prate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @srate = Isnull(rate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @MRP = Isnull(mrp, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Crate = Isnull(crate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @CRateTaxInclusive = Isnull(cratetaxinclusive, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCrate = Isnull(basecrate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCRateTaxInclusive = Isnull(basecratetaxinclusive, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @batchcode = batchcode" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          BEGIN" & vbCrLf & _
"              IF @cancel = 0" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    SET @CARTONQty = 0" & vbCrLf & _
"                    SET @PACKQty = 0" & vbCrLf & _
"                    SET @PIECEQty = 0" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @TPieceQTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    IF @unitid = 0" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 2" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @CARTONQty = @QTY / ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PACKQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                 @CArtonUnit * @BoxUnit" & vbCrLf & _
"                                                 *" & vbCrLf & _
"                                                 @BaseUnit ) ) ) /" & vbCrLf & _
"                                             ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PIECEQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                  @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                  @BaseUnit ) ) ) -" & vbCrLf & _
"                                              ( @packqty * @BoxUnit * @BaseUnit" & vbCrLf & _
"                                              )" & vbCrLf & _
"" & vbCrLf & _
"                    SET @CartonQtyIn = 0" & vbCrLf & _
"                    SET @PackQtyIn = 0" & vbCrLf & _
"                    SET @PieceQtyIn = 0" & vbCrLf & _
"                    SET @CartonQtyOut = 0" & vbCrLf & _
"                    SET @PackQtyOut = 0" & vbCrLf & _
"                    SET @PieceQtyOut = 0" & vbCrLf & _
"" & vbCrLf & _
"                    IF @blnqtyin = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyIn = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyIn = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyIn = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYIn = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"                    ELSE" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyOut = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyOut = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyOut = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYOut = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"					  " & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN" & vbCrLf & _
"					if @QTYIN < 0 AND isnull(@QTYOUT,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYOUT = abs(@QTYIN)" & vbCrLf & _
"						  set @QTYIN = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYIn < 0 AND isnull(@TotalPieceQTYOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYOut = abs(@TotalPieceQTYIn)" & vbCrLf & _
"						  set @TotalPieceQTYIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyIn < 0 AND isnull(@PieceQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyOut = abs(@PieceQtyIn)" & vbCrLf & _
"						  set @PieceQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyIn < 0 AND isnull(@PackQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyOut = abs(@PackQtyIn)" & vbCrLf & _
"						  set @PackQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyIn < 0 AND isnull(@CartonQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyOut = abs(@CartonQtyIn)" & vbCrLf & _
"						  set @CartonQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"" & vbCrLf & _
"					if @QTYOUT < 0 AND isnull(@QTYIN,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYIN = abs(@QTYOUT)" & vbCrLf & _
"						  set @QTYOUT = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYOut < 0 AND isnull(@TotalPieceQTYIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYIn = abs(@TotalPieceQTYOut )" & vbCrLf & _
"						  set @TotalPieceQTYOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyOut < 0 AND isnull(@PieceQtyIn ,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyIn = abs(@PieceQtyOut)" & vbCrLf & _
"						  set @PieceQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyOut < 0 AND isnull(@PackQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyIn = abs(@PackQtyOut)" & vbCrLf & _
"						  set @PackQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyOut < 0 AND isnull(@CartonQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyIn = abs(@CartonQtyOut)" & vbCrLf & _
"						  set @CartonQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN ENDS" & vbCrLf & _
"" & vbCrLf & _
"					  select @CartonQtyIn, @CartonQtyOut, @PackQtyIn, @PackQtyOut, @PieceQtyIn, @PieceQtyOut, @TotalPieceQTYIn, @TotalPieceQTYOut, @QTYIN, @QTYOUT" & vbCrLf & _
"" & vbCrLf & _
"                    INSERT INTO tblitemhistory" & vbCrLf & _
"                                (vchtype," & vbCrLf & _
"                                 vchdate," & vbCrLf & _
"                                 refid," & vbCrLf & _
"                                 itemid," & vbCrLf & _
"                                 qtyout," & vbCrLf & _
"                                 qtyin," & vbCrLf & _
"                                 batchcode," & vbCrLf & _
"                                 batchunique," & vbCrLf & _
"                                 expiry," & vbCrLf & _
"                                 vchtypeid," & vbCrLf & _
"                                 ccid," & vbCrLf & _
"                                 prate," & vbCrLf & _
"                                 srate," & vbCrLf & _
"                                 mrp," & vbCrLf & _
"                                 crate," & vbCrLf & _
"                                 cratetaxinclusive," & vbCrLf & _
"                                 stockhisid," & vbCrLf & _
"                                 slno," & vbCrLf & _
"                                 cartonqtyin," & vbCrLf & _
"                                 packqtyin," & vbCrLf & _
"                                 pieceqtyin," & vbCrLf & _
"                                 cartonqtyout," & vbCrLf & _
"                                 packqtyout," & vbCrLf & _
"                                 pieceqtyout," & vbCrLf & _
"                                 totalpieceqtyin," & vbCrLf & _
"                                 totalpieceqtyout," & vbCrLf & _
"                                 basebatchunique," & vbCrLf & _
"                                 basebatchcrate," & vbCrLf & _
"                                 basebatchcratetaxinclusive," & vbCrLf & _
"                                 blncancel," & vbCrLf & _
"                                 uniqueid)" & vbCrLf & _
"                    VALUES     (@vchtype," & vbCrLf & _
"                                @vchdate," & vbCrLf & _
"                                @refid," & vbCrLf & _
"                                @itemid," & vbCrLf & _
"                                @QTYOUT," & vbCrLf & _
"                                @QtyIN," & vbCrLf & _
"                                @batchcode," & vbCrLf & _
"                                @batchunique," & vbCrLf & _
"                                @Expiry," & vbCrLf & _
"                                @VchTypeid," & vbCrLf & _
"                                @CCID," & vbCrLf & _
"                                @Prate," & vbCrLf & _
"                                @Srate," & vbCrLf & _
"                                @MRP," & vbCrLf & _
"                                @crate," & vbCrLf & _
"                                @CRateTaxInclusive," & vbCrLf & _
"                                @maxid," & vbCrLf & _
"                                @SlNo," & vbCrLf & _
"                                @CartonQtyIn," & vbCrLf & _
"                                @PackQtyIn," & vbCrLf & _
"                                @PieceQtyIn," & vbCrLf & _
"                                @CartonQtyOut," & vbCrLf & _
"                                @PackQtyOut," & vbCrLf & _
"                                @PieceQtyOut," & vbCrLf & _
"                                @TotalPieceQTYIn," & vbCrLf & _
"                                @TotalPieceQTYOut," & vbCrLf & _
"                                @BaseBatchUnique," & vbCrLf & _
"                                @BaseCrate," & vbCrLf & _
"                                @BaseCRateTaxInclusive," & vbCrLf & _
"                                1," & vbCrLf & _
"                                @ID)" & vbCrLf & _
"                END" & vbCrLf & _
"              ELSE" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    UPDATE tblitemhistory" & vbCrLf & _
"                    SET    blncancel = 1" & vbCrLf & _
"                    WHERE  vchtypeid = @VCHTYPEID" & vbCrLf & _
"                           AND refid = @refid" & vbCrLf & _
"                           AND itemid = @itemID" & vbCrLf & _
"                           AND batchcode = @batchcode" & vbCrLf & _
"                           AND batchunique = @batchunique" & vbCrLf & _
"                           AND slno = @SlNo" & vbCrLf & _
"                           AND uniqueid = @ID" & vbCrLf & _
"                END" & vbCrLf & _
"          END" & vbCrLf & _
"      END" & vbCrLf & _
"" & vbCrLf & _
"    IF @blnStockInsert = 1" & vbCrLf & _
"      BEGIN" & vbCrLf & _
"          IF @blnqtyin = 1" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYIN = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"                FROM   inserted" & vbCrLf & _
"            END" & vbCrLf & _
"          ELSE" & vbCrLf & _
"            BEGIN" & vbCrLf & _
"                SELECT @QTYOUT = Isnull(qty, 0) + Isnull(free, 0)," & vbCrLf & _
"                       @QTY = Isnull(qty, 0) + Isnull(free, 0)" & vbCrLf & _
"                FROM   inserted" & vbCrLf & _
"            END" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @ITEMID = itemid" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Expiry = expiry" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @prate = Isnull(prate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @srate = Isnull(rate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @MRP = Isnull(mrp, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @Crate = Isnull(crate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @CRateTaxInclusive = Isnull(cratetaxinclusive, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCrate = Isnull(basecrate, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @BaseCRateTaxInclusive = Isnull(basecratetaxinclusive, 0)" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          SELECT @batchcode = batchcode" & vbCrLf & _
"          FROM   inserted" & vbCrLf & _
"" & vbCrLf & _
"          BEGIN" & vbCrLf & _
"              IF @cancel = 0" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    SET @CARTONQty = 0" & vbCrLf & _
"                    SET @PACKQty = 0" & vbCrLf & _
"                    SET @PIECEQty = 0" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @TPieceQTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    IF @unitid = 0" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    IF @UNITID = 2" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @QTY = @QTY * ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @CARTONQty = @QTY / ( @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                 @BaseUnit" & vbCrLf & _
"                                               )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PACKQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                 @CArtonUnit * @BoxUnit" & vbCrLf & _
"                                                 *" & vbCrLf & _
"                                                 @BaseUnit ) ) ) /" & vbCrLf & _
"                                             ( @BoxUnit * @BaseUnit )" & vbCrLf & _
"" & vbCrLf & _
"                    SELECT @PIECEQty = ( @QTY - ( @CARTONQty * (" & vbCrLf & _
"                                                  @CArtonUnit * @BoxUnit *" & vbCrLf & _
"                                                  @BaseUnit ) ) ) -" & vbCrLf & _
"                                              ( @packqty * @BoxUnit * @BaseUnit" & vbCrLf & _
"                                              )" & vbCrLf & _
"" & vbCrLf & _
"                    SET @CartonQtyIn = 0" & vbCrLf & _
"                    SET @PackQtyIn = 0" & vbCrLf & _
"                    SET @PieceQtyIn = 0" & vbCrLf & _
"                    SET @CartonQtyOut = 0" & vbCrLf & _
"                    SET @PackQtyOut = 0" & vbCrLf & _
"                    SET @PieceQtyOut = 0" & vbCrLf & _
"" & vbCrLf & _
"                    IF @blnqtyin = 1" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyIn = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyIn = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyIn = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYIn = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"                    ELSE" & vbCrLf & _
"                      BEGIN" & vbCrLf & _
"                          SELECT @CartonQtyOut = @CARTONQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PackQtyOut = @PACKQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @PieceQtyOut = @PIECEQty" & vbCrLf & _
"" & vbCrLf & _
"                          SELECT @TotalPieceQTYOut = @QTY" & vbCrLf & _
"                      END" & vbCrLf & _
"" & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN" & vbCrLf & _
"					if @QTYIN < 0 AND isnull(@QTYOUT,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYOUT = abs(@QTYIN)" & vbCrLf & _
"						  set @QTYIN = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYIn < 0 AND isnull(@TotalPieceQTYOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYOut = abs(@TotalPieceQTYIn)" & vbCrLf & _
"						  set @TotalPieceQTYIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyIn < 0 AND isnull(@PieceQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyOut = abs(@PieceQtyIn)" & vbCrLf & _
"						  set @PieceQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyIn < 0 AND isnull(@PackQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyOut = abs(@PackQtyIn)" & vbCrLf & _
"						  set @PackQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyIn < 0 AND isnull(@CartonQtyOut,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyOut = abs(@CartonQtyIn)" & vbCrLf & _
"						  set @CartonQtyIn = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"" & vbCrLf & _
"					if @QTYOUT < 0 AND isnull(@QTYIN,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @QTYIN = abs(@QTYOUT)" & vbCrLf & _
"						  set @QTYOUT = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @TotalPieceQTYOut < 0 AND isnull(@TotalPieceQTYIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @TotalPieceQTYIn = abs(@TotalPieceQTYOut )" & vbCrLf & _
"						  set @TotalPieceQTYOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PieceQtyOut < 0 AND isnull(@PieceQtyIn ,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PieceQtyIn = abs(@PieceQtyOut)" & vbCrLf & _
"						  set @PieceQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @PackQtyOut < 0 AND isnull(@PackQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @PackQtyIn = abs(@PackQtyOut)" & vbCrLf & _
"						  set @PackQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"					if @CartonQtyOut < 0 AND isnull(@CartonQtyIn,0) = 0 " & vbCrLf & _
"					  BEGIN" & vbCrLf & _
"						  SELECT @CartonQtyIn = abs(@CartonQtyOut)" & vbCrLf & _
"						  set @CartonQtyOut = 0" & vbCrLf & _
"					  END" & vbCrLf & _
"--------------------NEW CODE TO ADJUST NEGATIVE TO QTY IN ENDS" & vbCrLf & _
"" & vbCrLf & _
"                    INSERT INTO tblitemhistory" & vbCrLf & _
"                                (vchtype," & vbCrLf & _
"                                 vchdate," & vbCrLf & _
"                                 refid," & vbCrLf & _
"                                 itemid," & vbCrLf & _
"                                 qtyout," & vbCrLf & _
"                                 qtyin," & vbCrLf & _
"                                 batchcode," & vbCrLf & _
"                                 batchunique," & vbCrLf & _
"                                 expiry," & vbCrLf & _
"                                 vchtypeid," & vbCrLf & _
"                                 ccid," & vbCrLf & _
"                                 prate," & vbCrLf & _
"                                 srate," & vbCrLf & _
"                                 mrp," & vbCrLf & _
"                                 crate," & vbCrLf & _
"                                 cratetaxinclusive," & vbCrLf & _
"                                 stockhisid," & vbCrLf & _
"                                 slno," & vbCrLf & _
"                                 cartonqtyin," & vbCrLf & _
"                                 packqtyin," & vbCrLf & _
"                                 pieceqtyin," & vbCrLf & _
"                                 cartonqtyout," & vbCrLf & _
"                                 packqtyout," & vbCrLf & _
"                                 pieceqtyout," & vbCrLf & _
"                                 totalpieceqtyin," & vbCrLf & _
"                                 totalpieceqtyout," & vbCrLf & _
"                                 basebatchunique," & vbCrLf & _
"                                 basebatchcrate," & vbCrLf & _
"                                 basebatchcratetaxinclusive," & vbCrLf & _
"                                 blncancel," & vbCrLf & _
"                                 uniqueid)" & vbCrLf & _
"                    VALUES     (@vchtype," & vbCrLf & _
"                                @vchdate," & vbCrLf & _
"                                @refid," & vbCrLf & _
"                                @itemid," & vbCrLf & _
"                                @QTYOUT," & vbCrLf & _
"                                @QtyIN," & vbCrLf & _
"                                @batchcode," & vbCrLf & _
"                                @batchunique," & vbCrLf & _
"                                @Expiry," & vbCrLf & _
"                                @VchTypeid," & vbCrLf & _
"                                @CCID," & vbCrLf & _
"                                @Prate," & vbCrLf & _
"                                @Srate," & vbCrLf & _
"                                @MRP," & vbCrLf & _
"                                @crate," & vbCrLf & _
"                                @CRateTaxInclusive," & vbCrLf & _
"                                @maxid," & vbCrLf & _
"                                @SlNo," & vbCrLf & _
"                                @CartonQtyIn," & vbCrLf & _
"                                @PackQtyIn," & vbCrLf & _
"                                @PieceQtyIn," & vbCrLf & _
"                                @CartonQtyOut," & vbCrLf & _
"                                @PackQtyOut," & vbCrLf & _
"                                @PieceQtyOut," & vbCrLf & _
"                                @TotalPieceQTYIn," & vbCrLf & _
"                                @TotalPieceQTYOut," & vbCrLf & _
"                                @BaseBatchUnique," & vbCrLf & _
"                                @BaseCrate," & vbCrLf & _
"                                @BaseCRateTaxInclusive," & vbCrLf & _
"                                0," & vbCrLf & _
"                                @ID)" & vbCrLf & _
"                END" & vbCrLf & _
"              ELSE" & vbCrLf & _
"                BEGIN" & vbCrLf & _
"                    UPDATE tblitemhistory" & vbCrLf & _
"                    SET    blncancel = 1" & vbCrLf & _
"                    WHERE  vchtypeid = @VCHTYPEID" & vbCrLf & _
"                           AND refid = @refid" & vbCrLf & _
"                           AND itemid = @itemID" & vbCrLf & _
"                           AND batchcode = @batchcode" & vbCrLf & _
"                           AND batchunique = @batchunique" & vbCrLf & _
"                           AND slno = @SlNo" & vbCrLf & _
"                           AND uniqueid = @ID" & vbCrLf & _
"                END" & vbCrLf & _
"          END" & vbCrLf & _
"      END" & vbCrLf & _
"	End" & vbCrLf & _
"	 End")


        ' Third issue of the same AppPwd addition. The column already exists by this point.
        lcrs.Execute("alter table [dbo].[tblUserMaster] add AppPwd nvarchar(max) null")
        ' CostCentreID on employees is added as nvarchar(MAX) text rather than as a number.
        lcrs.Execute("ALTER TABLE tblEmployee ADD CostCentreID nvarchar(MAX)")
        ' tblEinvoiceid holds a single bigint column; the next line puts the value 1 into it.
        lcrs.Execute("CREATE TABLE tblEinvoiceid(Einvoiceid bigint NULL) ")
        lcrs.Execute("insert into tblEinvoiceid values(1)")
        ' The Vs* date columns on sales, purchase, order, stock journal and account voucher
        ' headers are all nvarchar(MAX) text, not datetime. Any date stored there is a string
        ' whose format is set by whatever code writes it.
        lcrs.Execute("ALTER TABLE tblSales ADD VsInvDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblSales ADD VsEffectiveDate nvarchar(MAX)")
        ' APRATE on sales lines is a plain nullable FLOAT with no backfill, so existing lines read
        ' NULL.
        lcrs.Execute("ALTER TABLE tblSalesItem ADD APRATE FLOAT")
        ' Repeats of the ACTIVEVERSIONNO additions made near the top. With the columns in place,
        ' these leave both startup tables unchanged.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add ACTIVEVERSIONNO numeric ")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add ACTIVEVERSIONNO numeric ")

        ' VsInvDate for purchases; VsEffectiveDate and VsStockEffectiveDate for purchases follow a
        ' few lines further down, after the tblvchtype drops.
        lcrs.Execute("ALTER TABLE tblPurchase ADD VsInvDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblOrder ADD VsInvDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblOrder ADD VsEffectiveDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblStockJournal ADD VsInvDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblStockJournal ADD VsEffectiveDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblAccVoucher ADD VsInvDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblAccVoucher ADD VsChequeDate nvarchar(MAX)")
        ' The e-invoice URL, user name, password, credential and automatic-upload columns are
        ' dropped from tblvchtype here. The first four are added to tblCompanyMaster a few lines
        ' down. Nothing copies the old values across, so the company columns start as NULL.
        lcrs.Execute("alter table tblvchtype drop column einvoiceurl ")
        lcrs.Execute("alter table tblvchtype drop column einvoiceusername ")
        lcrs.Execute("alter table tblvchtype drop column einvoicepassword ")
        lcrs.Execute("alter table tblvchtype drop column einvoicecredential ")
        lcrs.Execute("alter table tblvchtype drop column EnableAutomaticEinvoiceupload ")
        lcrs.Execute("ALTER TABLE tblPurchase ADD VsEffectiveDate nvarchar(MAX)")
        lcrs.Execute("ALTER TABLE tblPurchase ADD VsStockEffectiveDate nvarchar(MAX)")

        ' blnDateFormatter is numeric and nullable. The next line switches it on only for the
        ' voucher type with id 1; every other type stays NULL.
        lcrs.Execute("Alter table tblVchType add blnDateFormatter numeric ")
        lcrs.Execute("update tblVchType set BlnDateFormatter=1 where VchTypeID='1' ")

        ' Company-level e-invoice settings. Einvoiceuploadtype is nvarchar(50), the URL, user name
        ' and password are nvarchar(100), and the credential is the widest at 700 characters.
        lcrs.Execute("ALTER TABLE tblCompanyMaster ADD Einvoiceuploadtype nvarchar(50)")
        lcrs.Execute("ALTER TABLE tblCompanyMaster ADD einvoiceurl nvarchar(100)")
        lcrs.Execute("ALTER TABLE tblCompanyMaster ADD einvoiceusername nvarchar(100)")
        lcrs.Execute("ALTER TABLE tblCompanyMaster ADD einvoicepassword nvarchar(100)")
        lcrs.Execute("ALTER TABLE tblCompanyMaster ADD einvoicecredential nvarchar(700)")


        ' Three nullable FLOAT columns on the stock history table. Existing rows keep NULL in
        ' BaseWACrate, BaseWACrateTaxInclusive and BASEMRP.
        lcrs.Execute("ALTER TABLE TBLITEMHISTORY ADD BaseWACrate FLOAT")
        lcrs.Execute("ALTER TABLE TBLITEMHISTORY ADD BaseWACrateTaxInclusive FLOAT")
        lcrs.Execute("ALTER TABLE TBLITEMHISTORY ADD BASEMRP FLOAT")
        ' The per-computer stock report name may exist as either a view or a table, so both drops
        ' are issued. Whichever kind is present is removed, and the other statement finds nothing
        ' to drop.
        lcrs.Execute("drop view VWStockReport_" & DCSApp.StrComputerNameForReports & " ")

        ' Removing the table here is what lets the CREATE TABLE with the same per-computer name
        ' succeed later in this handler.
        lcrs.Execute("drop table VWStockReport_" & DCSApp.StrComputerNameForReports & " ")
        ' Dropped first so the CREATE FUNCTION below can define it again from scratch.
        lcrs.Execute("DROP FUNCTION getCurrentBalanceCust ")
        ' Returns a ledger's balance as SUM(AmountD) minus SUM(AMOUNTC) over
        ' VWLedgerWithOpeningCust rows with that DrLID. For ledgers in account group 10, it also
        ' leaves out rows whose DrLID equals CrLID. With no matching rows both sums are NULL, so
        ' the result is NULL rather than 0. For example, debits of 500 and 200 against credits of
        ' 300 give 400.
        lcrs.Execute("CREATE FUNCTION [dbo].[getCurrentBalanceCust](@lid decimal, @ccid as integer) " & vbCrLf & _
                         "                         RETURNS float  " & vbCrLf & _
                         "                         AS " & vbCrLf & _
                         "                         begin " & vbCrLf & _
                        "                        declare @balance float " & vbCrLf & _
"					   DECLARE @ACCID  INT" & vbCrLf & _
"					    SELECT @ACCID =AccountGroupID   FROM tblLedger WHERE LID = @LID" & vbCrLf & _
"						IF @ACCID = 10 " & vbCrLf & _
"						BEGIN" & vbCrLf & _
"					   Select @balance = SUM(AmountD)-SUM(AMOUNTC) from VWLedgerWithOpeningCust where DrLID=@lid " & vbCrLf & _
"							AND DrLID<>CrLID" & vbCrLf & _
"						END" & vbCrLf & _
"						ELSE" & vbCrLf & _
"						BEGIN" & vbCrLf & _
"					 Select @balance = SUM(AmountD)-SUM(AMOUNTC) from VWLedgerWithOpeningCust where DrLID=@lid " & vbCrLf & _
"							END " & vbCrLf & _
                            "                            return @balance    " & vbCrLf & _
                         "                         End  ")

        ' Drops tblSaleRptB2BHDR whenever INFORMATION_SCHEMA lists it, then creates it again in
        ' the same batch. Every run therefore loses its rows and any columns added earlier, such
        ' as VSINVDATE. All columns are nullable, and no key is declared.
        lcrs.Execute("IF EXISTS " & vbCrLf & _
        "        (SELECT " & vbCrLf & _
        "             TABLE_NAME " & vbCrLf & _
        "         FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'tblSaleRptB2BHDR') " & vbCrLf & _
        "DROP TABLE tblSaleRptB2BHDR" & vbCrLf & _
        "CREATE TABLE [dbo].[tblSaleRptB2BHDR](" & vbCrLf & _
         "	[InvID] [numeric](18, 0) NULL," & vbCrLf & _
            "	[Prefix] [varchar](50) NULL," & vbCrLf & _
            "	[InvNo] [varchar](100) NULL," & vbCrLf & _
            "	[AutoNum] [numeric](18, 0) NULL," & vbCrLf & _
            "	[InvDate] [datetime] NULL," & vbCrLf & _
                              "    [stkDate] [datetime] NULL," & vbCrLf & _
            "	[GSTTYPE] [varchar](50) NULL," & vbCrLf & _
            "	[party] [varchar](100) NULL," & vbCrLf & _
            "	[PartyAddress] [nvarchar](Max) NULL," & vbCrLf & _
            "	[PartyGSTIN] [varchar](50) NULL," & vbCrLf & _
            "	[BillType] [varchar](50) NULL," & vbCrLf & _
            "	[StateID] [numeric](18, 0) NULL," & vbCrLf & _
            "	[Discount] [float] NULL," & vbCrLf & _
            "	[CashDiscount] [float] NULL," & vbCrLf & _
            "	[RoundOff] [float] NULL," & vbCrLf & _
            "	[GrossAmount] [float] NULL," & vbCrLf & _
            "	[Taxable] [float] NULL," & vbCrLf & _
            "	[NonTaxble] [float] NULL," & vbCrLf & _
            "	[TaxAmt] [float] NULL," & vbCrLf & _
            "	[CGSTTotal] [float] NULL," & vbCrLf & _
            "	[SGSTTotal] [float] NULL," & vbCrLf & _
            "	[IGSTTotal] [float] NULL," & vbCrLf & _
            "	[FloodCess] [float] NULL," & vbCrLf & _
            "	[CessAmount] [float] NULL," & vbCrLf & _
            "	[QtyCompCessAmount] [float] NULL," & vbCrLf & _
            "	[BillAmt] [float] NULL," & vbCrLf & _
            "	[OtherExpese] [float] NULL" & vbCrLf & _
            ") ON [PRIMARY] ")
        ' Dropped here and recreated a few lines below with CREATE, which does not replace an
        ' existing procedure.
        lcrs.Execute("drop PROCEDURE [dbo].[Sp_LedgerNewCustInsert] ")

        ' Adds back VSINVDATE, which the recreate just above removed. This line must stay after
        ' that CREATE TABLE.
        lcrs.Execute("ALTER TABLE tblSaleRptB2BHDR add VSINVDATE  DateTime")


        ' Resets one ledger's stored balance: deletes every row for @LedgerId from
        ' TblLedgerCustBalance and inserts one row with a balance of 0. Exactly one row for that
        ' ledger remains afterwards.
        lcrs.Execute("CREATE PROCEDURE [dbo].[Sp_LedgerNewCustInsert]    (                                                                                   " & vbCrLf & _
"                                         @VchDateFrmDate       AS DATETIME," & vbCrLf & _
"										  @VchDateToDate       AS DATETIME," & vbCrLf & _
"	                                          @LedgerId as INT    ) " & vbCrLf & _
"AS " & vbCrLf & _
"  BEGIN" & vbCrLf & _
"   delete from TblLedgerCustBalance where Lid=@LedgerId" & vbCrLf & _
"  		 insert into  TblLedgerCustBalance values (@LedgerId,0) 	" & vbCrLf & _
"	END		" & vbCrLf & _
"")

        ' Same drop-then-create pattern for the detail table that Sp_RptB2BDayBookB2B fills, so
        ' each run starts it empty. Its columns follow the order of the sums that procedure
        ' selects, which matters because that INSERT lists no column names.
        lcrs.Execute("IF EXISTS " & vbCrLf & _
       "        (SELECT " & vbCrLf & _
       "             TABLE_NAME " & vbCrLf & _
       "         FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'tblSaleRptB2BDTL') " & vbCrLf & _
       "DROP TABLE tblSaleRptB2BDTL" & vbCrLf & _
       "CREATE TABLE [dbo].[tblSaleRptB2BDTL]( " & vbCrLf & _
                             "	[InvId] [int] NULL," & vbCrLf & _
            "	[TaxPer] [float] NULL," & vbCrLf & _
            "	[TaxAmount] [float] NULL," & vbCrLf & _
            "	[CGSTTaxPer] [float] NULL," & vbCrLf & _
            "	[CGSTTaxAmt] [float] NULL," & vbCrLf & _
            "	[SGSTTaxPer] [float] NULL," & vbCrLf & _
            "	[SGSTTaxAmt] [float] NULL," & vbCrLf & _
            "	[IGSTTaxPer] [float] NULL," & vbCrLf & _
            "	[IGSTTaxAmt] [float] NULL," & vbCrLf & _
            "	[ITaxableAmount] [float] NULL," & vbCrLf & _
            "	[InonTaxableAmount] [float] NULL," & vbCrLf & _
            "	[IcessPercent] [float] NULL," & vbCrLf & _
            "	[IcessAmt] [float] NULL," & vbCrLf & _
            "	[iqtycompcessper] [float] NULL," & vbCrLf & _
            "	[IQtyCompCessAmt] [float] NULL," & vbCrLf & _
            "	[IFloodCessPer] [float] NULL," & vbCrLf & _
            "	[iFloodCessAmt] [float] NULL," & vbCrLf & _
            "[ItemDiscount] [float] NULL" & vbCrLf & _
            ") ON [PRIMARY]")

        ' Recreated empty on every run. The column names match those of the ledger rows built
        ' inside Sp_getCustBalApp, and Sp_CustomerBalance clears this table when it starts. DrLID,
        ' CrLID and both amounts are decimal(18, 2), so values are kept to two decimal places.
        lcrs.Execute("IF EXISTS " & vbCrLf & _
"        (SELECT " & vbCrLf & _
"             TABLE_NAME " & vbCrLf & _
"         FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'TblGetCustBalanceAll') " & vbCrLf & _
"DROP TABLE TblGetCustBalanceAll" & vbCrLf & _
"CREATE TABLE [dbo].[TblGetCustBalanceAll](" & vbCrLf & _
"	[OpenType] [varchar](50) NULL," & vbCrLf & _
"	[AccountGroupID] [int] NULL," & vbCrLf & _
"	[activestatus] [int] NULL," & vbCrLf & _
"	[EmpID] [int] NULL," & vbCrLf & _
"	[RefID] [int] NULL," & vbCrLf & _
"	[mainid] [int] NULL," & vbCrLf & _
"	[CCID] [int] NULL," & vbCrLf & _
"	[DrLID] [decimal](18, 2) NULL," & vbCrLf & _
"	[CrLID] [decimal](18, 2) NULL," & vbCrLf & _
"	[VchTypeID] [int] NULL," & vbCrLf & _
"	[column5] [int] NULL," & vbCrLf & _
"	[vchNo] [varchar](50) NULL," & vbCrLf & _
"	[VchDate] [datetime] NULL," & vbCrLf & _
"	[AccountGroup] [varchar](50) NULL," & vbCrLf & _
"	[LedgerName] [varchar](50) NULL," & vbCrLf & _
"	[vchType] [varchar](50) NULL," & vbCrLf & _
"	[UserNarration] [nvarchar](max) NULL," & vbCrLf & _
"	[Name] [nvarchar](max) NULL," & vbCrLf & _
"	[AmountD] [decimal](18, 2) NULL," & vbCrLf & _
"	[AMOUNTC] [decimal](18, 2) NULL" & vbCrLf & _
") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")
        ' TblCustBalance is recreated empty on each run and holds one LID and CurrentBalance pair
        ' per row. Sp_CustomerBalance also deletes its contents before looping.
        lcrs.Execute("IF EXISTS " & vbCrLf & _
"        (SELECT " & vbCrLf & _
"             TABLE_NAME " & vbCrLf & _
"         FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'TblCustBalance') " & vbCrLf & _
"DROP TABLE TblCustBalance" & vbCrLf & _
"CREATE TABLE [dbo].[TblCustBalance](" & vbCrLf & _
"	[LID] [int] NULL," & vbCrLf & _
"	[CurrentBalance] [decimal](18, 2) NULL" & vbCrLf & _
") ON [PRIMARY]" & vbCrLf & _
"")


        ' Dropped so the CREATE PROCEDURE right after can define it again.
        lcrs.Execute("drop PROCEDURE [dbo].[Sp_RptB2BDayBookB2B] ")

        ' For 'Sale', this empties tblSaleRptB2BDTL and walks a cursor over distinct (TaxPer,
        ' InvId) pairs of 'GSTR1 B2B' invoices. For each pair it inserts sums from non-cancelled,
        ' non-held lines dated within the range. The inner query groups by the per-line
        ' percentages. The outer query groups by rate and invoice and sums every column,
        ' percentages included. For example, two 18% lines with CGST 9 and cess 0 and 1 give two
        ' inner rows, so the stored CGSTTaxPer is 18. 'Purchase' first copies ledger addresses
        ' into tblPurchase.PartyAddress.
        lcrs.Execute("create PROCEDURE [dbo].[Sp_RptB2BDayBookB2B]   (@TypeAction    AS VARCHAR(50),                                                                                    " & vbCrLf & _
                                          "                                          @VchDateFrmDate       AS DATETIME," & vbCrLf & _
"										  @VchDateToDate       AS DATETIME," & vbCrLf & _
"										 " & vbCrLf & _
"										  @TableType    AS VARCHAR(100)" & vbCrLf & _
"										" & vbCrLf & _
                                          "                                          ) " & vbCrLf & _
"AS " & vbCrLf & _
"   BEGIN " & vbCrLf & _
"  declare  @GtTaxPer as decimal(18,2)," & vbCrLf & _
"    @InvID as int " & vbCrLf & _
"" & vbCrLf & _
"    if @TypeAction='Sale'" & vbCrLf & _
"	begin" & vbCrLf & _
"	" & vbCrLf & _
"	" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"  delete from tblSaleRptB2BDTL" & vbCrLf & _
"  DECLARE cursor_product CURSOR" & vbCrLf & _
"FOR" & vbCrLf & _
"  " & vbCrLf & _
" SELECT Distinct isnull(TaxPer,0) as TaxPer,H.InvId    FROM tblSales H  inner join tblSalesItem  D on H.InvId=D.InvID " & vbCrLf & _
" WHERE   isnull(GSTType,'')='GSTR1 B2B'  Order by TaxPer" & vbCrLf & _
"  OPEN cursor_product;" & vbCrLf & _
" FETCH NEXT FROM cursor_product INTO " & vbCrLf & _
"    @GtTaxPer," & vbCrLf & _
"	@InvID" & vbCrLf & _
"" & vbCrLf & _
" WHILE @@FETCH_STATUS = 0" & vbCrLf & _
"" & vbCrLf & _
"	BEGIN" & vbCrLf & _
"" & vbCrLf & _
"	insert into  tblSaleRptB2BDTL" & vbCrLf & _
"" & vbCrLf & _
"  	select distinct  TOP (100) Invid,taxper, sum(TaxAmount) TaxAmount,sum(cgsttaxper) cgsttaxper,sum(CGSTTaxAmt) CGSTTaxAmt,sum(sgsttaxper) sgsttaxper," & vbCrLf & _
"sum(SGSTTaxAmt) SGSTTaxAmt,sum(igsttaxper) as igsttaxper,sum(IGSTTaxAmt) as IGSTTaxAmt,sum(ITaxableAmount) ITaxableAmount," & vbCrLf & _
"sum(InonTaxableAmount) as InonTaxableAmount,sum(icesspercent) as icesspercent,sum(IcessAmt) as IcessAmt,sum(iqtycompcessper) as iqtycompcessper," & vbCrLf & _
"sum(IQtyCompCessAmt) as IQtyCompCessAmt,sum(ifloodcessper) as ifloodcessper,sum(iFloodCessAmt) as iFloodCessAmt,sum(ItemDiscount) as ItemDiscount" & vbCrLf & _
"from " & vbCrLf & _
"(" & vbCrLf & _
"SELECT  TOP (100) PERCENT tblSalesItem.Invid as Invid,  tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount," & vbCrLf & _
" tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, " & vbCrLf & _
" SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt," & vbCrLf & _
"  SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount,  SUM(tblSalesItem.InonTaxableAmount) AS InonTaxableAmount," & vbCrLf & _
"   IcessPercent, sum(IcessAmt) as IcessAmt, IQtyCompCessPer, sum(IQtyCompCessAmt) as IQtyCompCessAmt, IFloodCessPer," & vbCrLf & _
"    sum(iFloodCessAmt) as iFloodCessAmt,sum(isnull(tblSalesItem.ItemDiscount,0)) as ItemDiscount FROM   tblSalesItem INNER JOIN tblHSNCode INNER JOIN tblItemMaster " & vbCrLf & _
"	ON tblHSNCode.HSNID = tblItemMaster.HSNID ON tblSalesItem.ItemId = tblItemMaster.ItemID INNER JOIN   tblSales " & vbCrLf & _
"	ON tblSalesItem.InvID = tblSales.InvId  WHERE (Cancelled = 0) And (blnHold = 0) " & vbCrLf & _
"	    and (tblSales.invdate between @VchDateFrmDate and @VchDateToDate) " & vbCrLf & _
"	and TaxPer=@GtTaxPer and tblSalesItem.Invid=@InvID" & vbCrLf & _
"	 GROUP BY tblSalesItem.Invid, CCID,VchtypeID,tblSalesItem.TaxPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer," & vbCrLf & _
"	  tblSalesItem.IGSTTaxPer, IcessPercent, IQtyCompCessPer, IFloodCessPer ORDER BY tblSalesItem.TaxPer" & vbCrLf & _
"                              ) as a" & vbCrLf & _
"group by taxper,Invid" & vbCrLf & _
"" & vbCrLf & _
" FETCH NEXT FROM cursor_product INTO " & vbCrLf & _
"           @GtTaxPer," & vbCrLf & _
"	@InvID" & vbCrLf & _
"	end" & vbCrLf & _
"  END;" & vbCrLf & _
"" & vbCrLf & _
"  if @TypeAction='Purchase'" & vbCrLf & _
"  begin" & vbCrLf & _
"	" & vbCrLf & _
"	" & vbCrLf & _
" UPDATE I" & vbCrLf & _
"SET " & vbCrLf & _
"I.PartyAddress =H.Address" & vbCrLf & _
"from tblpurchase i inner join tblLedger" & vbCrLf & _
" H on I.partyCode=h.LedgerCode" & vbCrLf & _
"" & vbCrLf & _
"  delete from tblSaleRptB2BDTL" & vbCrLf & _
"  DECLARE cursor_product CURSOR" & vbCrLf & _
"FOR" & vbCrLf & _
"  " & vbCrLf & _
" SELECT Distinct isnull(TaxPer,0) as TaxPer,H.InvId    FROM  tblPurchase H  inner join tbl" & vbCrLf & _
"D on H.InvId=D.InvID " & vbCrLf & _
" WHERE TaxPer>0 and  isnull(GSTType,'')='GSTR1 B2B'  Order by TaxPer" & vbCrLf & _
"  OPEN cursor_product;" & vbCrLf & _
" FETCH NEXT FROM cursor_product INTO " & vbCrLf & _
"    @GtTaxPer," & vbCrLf & _
"	@InvID" & vbCrLf & _
"" & vbCrLf & _
" WHILE @@FETCH_STATUS = 0" & vbCrLf & _
"" & vbCrLf & _
"	BEGIN" & vbCrLf & _
"" & vbCrLf & _
"	insert into  tblSaleRptB2BDTL" & vbCrLf & _
"select distinct  TOP (100) Invid,taxper, sum(TaxAmount) TaxAmount,sum(cgsttaxper) cgsttaxper,sum(CGSTTaxAmt) CGSTTaxAmt,sum(sgsttaxper) sgsttaxper," & vbCrLf & _
"sum(SGSTTaxAmt) SGSTTaxAmt,sum(igsttaxper) as igsttaxper,sum(IGSTTaxAmt) as IGSTTaxAmt,sum(ITaxableAmount) ITaxableAmount," & vbCrLf & _
"sum(InonTaxableAmount) as InonTaxableAmount,sum(icesspercent) as icesspercent,sum(IcessAmt) as IcessAmt,sum(iqtycompcessper) as iqtycompcessper," & vbCrLf & _
"sum(IQtyCompCessAmt) as IQtyCompCessAmt,sum(ifloodcessper) as ifloodcessper,sum(iFloodCessAmt) as iFloodCessAmt,sum(ItemDiscount) as ItemDiscount" & vbCrLf & _
"from " & vbCrLf & _
"(" & vbCrLf & _
"SELECT  TOP (100) PERCENT tblSalesItem.Invid as Invid,  tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount," & vbCrLf & _
" tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, " & vbCrLf & _
" SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt," & vbCrLf & _
"  SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount,  SUM(tblSalesItem.InonTaxableAmount) AS InonTaxableAmount," & vbCrLf & _
"   IcessPercent, sum(IcessAmt) as IcessAmt, IQtyCompCessPer, sum(IQtyCompCessAmt) as IQtyCompCessAmt, IFloodCessPer," & vbCrLf & _
"    sum(iFloodCessAmt) as iFloodCessAmt,sum(isnull(tblSalesItem.ItemDiscount,0)) as ItemDiscount FROM  tblPurchaseItem tblSalesItem INNER JOIN tblHSNCode INNER JOIN tblItemMaster " & vbCrLf & _
"	ON tblHSNCode.HSNID = tblItemMaster.HSNID ON tblSalesItem.ItemId = tblItemMaster.ItemID INNER JOIN tblPurchase  tblSales " & vbCrLf & _
"	ON tblSalesItem.InvID = tblSales.InvId  WHERE (Cancelled = 0) And (blnHold = 0) " & vbCrLf & _
"	    and (tblSales.invdate between @VchDateFrmDate and @VchDateToDate) " & vbCrLf & _
"	and TaxPer=@GtTaxPer and tblSalesItem.Invid=@InvID" & vbCrLf & _
"	 GROUP BY tblSalesItem.Invid, CCID,VchtypeID,tblSalesItem.TaxPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer," & vbCrLf & _
"	  tblSalesItem.IGSTTaxPer, IcessPercent, IQtyCompCessPer, IFloodCessPer ORDER BY tblSalesItem.TaxPer" & vbCrLf & _
"                              ) as a" & vbCrLf & _
"group by taxper,Invid" & vbCrLf & _
"" & vbCrLf & _
" FETCH NEXT FROM cursor_product INTO " & vbCrLf & _
"           @GtTaxPer," & vbCrLf & _
"	@InvID" & vbCrLf & _
"	end" & vbCrLf & _
"  END;" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"CLOSE cursor_product;" & vbCrLf & _
"" & vbCrLf & _
"DEALLOCATE cursor_product;" & vbCrLf & _
"  END  ")


        ' Dropped so the CREATE PROCEDURE below can define it again.
        lcrs.Execute("drop PROCEDURE Sp_CustomerBalance ")


        ' Clears TblGetCustBalanceAll and TblCustBalance, then walks a cursor over the distinct
        ' LIDs in tblLedger and calls Sp_UpdateLedgerBalance. Inside the loop, the FETCH comes
        ' before the EXEC, so each call receives the id fetched in that same pass. @LID is
        ' declared varchar(100), so ids are passed to the called procedure as text.
        lcrs.Execute("CREATE PROCEDURE [dbo].[Sp_CustomerBalance]   (                                                                                   " & vbCrLf & _
                                          "                                          @VchDateFrmDate       AS DATETIME," & vbCrLf & _
"										  @VchDateToDate       AS DATETIME" & vbCrLf & _
"	-- @CCID as Int	" & vbCrLf & _
"										" & vbCrLf & _
                                          "                                          ) " & vbCrLf & _
"AS " & vbCrLf & _
"   BEGIN " & vbCrLf & _
"  declare   @LID    AS VARCHAR(100)" & vbCrLf & _
"" & vbCrLf & _
"	begin" & vbCrLf & _
"  delete from TblGetCustBalanceAll" & vbCrLf & _
"  DECLARE cursor_product CURSOR" & vbCrLf & _
"FOR" & vbCrLf & _
"	select Distinct LID from tblLedger " & vbCrLf & _
"	delete from TblCustBalance" & vbCrLf & _
"  OPEN cursor_product;" & vbCrLf & _
" FETCH NEXT FROM cursor_product INTO " & vbCrLf & _
"@LID" & vbCrLf & _
" WHILE @@FETCH_STATUS = 0" & vbCrLf & _
"" & vbCrLf & _
"	BEGIN" & vbCrLf & _
"	" & vbCrLf & _
" FETCH NEXT FROM cursor_product INTO " & vbCrLf & _
"	@LID" & vbCrLf & _
"	EXEC Sp_UpdateLedgerBalance @LID" & vbCrLf & _
"	end" & vbCrLf & _
"  END;" & vbCrLf & _
"CLOSE cursor_product;" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"DEALLOCATE cursor_product;" & vbCrLf & _
"  END   ")
        ' Dropped before the CREATE VIEW below, which fails when the view already exists.
        lcrs.Execute(" DROP VIEW [dbo].[vwstockqty]")

        ' Item stock view. The RIGHT OUTER JOIN keeps every item, even one with no tblitemstock
        ' row, whose stock columns are then NULL. Tax class and HSN are joined to each other
        ' first, then outer-joined on hsnid, so an item lacking either still appears. BatchID is
        ' always 0. PRateValue and SRateValue are qty times prate and srate1. APRate is prate
        ' rounded to 3 places when rateinclusivepurchase is 1; otherwise it is prate plus its IGST
        ' share. For example, prate 100 with igsttaxper 18 gives 118.000.
        lcrs.Execute("CREATE VIEW [vwstockqty]" & vbCrLf & _
"AS" & vbCrLf & _
"(" & vbCrLf & _
"SELECT           0                        AS BatchID," & vbCrLf & _
"                 dbo.tblitemmaster.unitid AS ItemUnitID," & vbCrLf & _
"                 tblitemmaster.mrp        AS ItemMRP," & vbCrLf & _
"                 tblitemmaster.minrate    AS MinRate," & vbCrLf & _
"                 tblitemmaster.maxrate    AS MaxRate," & vbCrLf & _
"                 tblitemmaster.categoryid," & vbCrLf & _
"                 batchmode," & vbCrLf & _
"                 tblhsncode.hsnid," & vbCrLf & _
"                 tblhsncode.demohsnid," & vbCrLf & _
"                 tblitemmaster.producttypeid," & vbCrLf & _
"                 tblitemmaster.itemid," & vbCrLf & _
"                 tblitemmaster.itemname," & vbCrLf & _
"                 tblitemmaster.itemcode," & vbCrLf & _
"                 tblitemmaster.itemnameunicode," & vbCrLf & _
"                 tblitemmaster.itemcodeunicode," & vbCrLf & _
"                 tblitemmaster.unit AS UnitName," & vbCrLf & _
"                 tblitemstock.itemstockid," & vbCrLf & _
"                 tblitemstock.prate," & vbCrLf & _
"                 tblitemstock.mrp," & vbCrLf & _
"                 tblitemstock.crate," & vbCrLf & _
"                 tblitemstock.cratetaxinclusive," & vbCrLf & _
"                 tblitemstock.srate1," & vbCrLf & _
"                 tblitemstock.srate2," & vbCrLf & _
"                 tblitemstock.srate3," & vbCrLf & _
"                 tblitemstock.srate4," & vbCrLf & _
"                 tblitemstock.srate5," & vbCrLf & _
"                 tblitemstock.expirydate," & vbCrLf & _
"                 tblitemstock.qty," & vbCrLf & _
"                 tblitemmaster.activestatus," & vbCrLf & _
"                 tblitemstock.srate1per," & vbCrLf & _
"                 tblitemstock.srate2per," & vbCrLf & _
"                 tblitemstock.srate3per," & vbCrLf & _
"                 tblitemstock.srate4per," & vbCrLf & _
"                 tblitemstock.srate5per," & vbCrLf & _
"                 tblitemstock.discmode," & vbCrLf & _
"                 tblitemmaster.qty AS ItemQOH," & vbCrLf & _
"                 tblitemmaster.blnexpiry," & vbCrLf & _
"                 tblitemstock.batchunique," & vbCrLf & _
"                 tblitemstock.batchcode," & vbCrLf & _
"                 tblitemstock.unitid," & vbCrLf & _
"                 tblitemstock.pieceqty," & vbCrLf & _
"                 tblitemstock.packqty," & vbCrLf & _
"                 tblitemstock.cartonqty," & vbCrLf & _
"                 tblitemstock.unit1," & vbCrLf & _
"                 tblTaxClass_1.floodcessper," & vbCrLf & _
"                 tblTaxClass_1.taxclassid," & vbCrLf & _
"                 tblTaxClass_1.taxname," & vbCrLf & _
"                 tblTaxClass_1.rateinclusivepurchase," & vbCrLf & _
"                 tblTaxClass_1.rateinclusive," & vbCrLf & _
"                 tblTaxClass_1.blncessontax," & vbCrLf & _
"                 tblTaxClass_1.activestatus AS Expr1," & vbCrLf & _
"                 tblTaxClass_1.compcessqty," & vbCrLf & _
"                 tblTaxClass_1.cgsttaxper," & vbCrLf & _
"                 tblTaxClass_1.sgsttaxper," & vbCrLf & _
"                 tblTaxClass_1.igsttaxper," & vbCrLf & _
"                 tblTaxClass_1.cessper," & vbCrLf & _
"                 tblTaxClass_1.vat," & vbCrLf & _
"                 tblhsncode.hsncode," & vbCrLf & _
"                 tblitemstock.unit2," & vbCrLf & _
"                 tblitemstock.unit3," & vbCrLf & _
"                 tblitemstock.qty * tblitemstock.prate  AS PRateValue," & vbCrLf & _
"                 tblitemstock.qty * tblitemstock.srate1 AS SRateValue," & vbCrLf & _
"                 tblitemmaster.mnfid," & vbCrLf & _
"                 tblitemmaster.pgid," & vbCrLf & _
"                 tblitemmaster.producttype," & vbCrLf & _
"                 tblitemmaster.icatdiscper," & vbCrLf & _
"                 tblitemmaster.ipgdiscper," & vbCrLf & _
"                 Isnull(tblitemstock.activestatus, 1)   AS StockActiveStatus," & vbCrLf & _
"                 Isnull(tblhsncode.slabtaxstring, '')   AS slabtaxString," & vbCrLf & _
"                 Isnull(tblhsncode.blnslabsystem, 0)    AS blnSlabSystem," & vbCrLf & _
"                 Isnull(dbo.tblhsncode.nooftaxclass, 0) AS NoofTaxClass," & vbCrLf & _
"                 dbo.tblitemmaster.agentcommper," & vbCrLf & _
"                 dbo.tblitemmaster.coolie," & vbCrLf & _
"                 dbo.tblitemmaster.imandiscper," & vbCrLf & _
"                 CASE" & vbCrLf & _
"                                  WHEN rateinclusivepurchase = 1 THEN Round(prate, 3)" & vbCrLf & _
"                                  ELSE Round( prate + (prate * igsttaxper / 100), 3 )" & vbCrLf & _
"                 END AS APRate" & vbCrLf & _
"FROM             tblitemstock" & vbCrLf & _
"RIGHT OUTER JOIN tblitemmaster" & vbCrLf & _
"ON               tblitemstock.itemid = tblitemmaster.itemid" & vbCrLf & _
"LEFT OUTER JOIN  tbltaxclass AS tblTaxClass_1" & vbCrLf & _
"INNER JOIN       tblhsncode" & vbCrLf & _
"ON               tblTaxClass_1.taxclassid = tblhsncode.taxclassid" & vbCrLf & _
"ON               tblitemmaster.hsnid = tblhsncode.hsnid" & vbCrLf & _
")")

        ' Recreates the per-computer stock report table dropped earlier. Every column is nullable,
        ' and no key is declared. QTYUNIT1 to QTYUNIT3 and the UnitConve columns are varchar,
        ' while Unit1Conv to Unit3Conv are numeric, so unit values appear both as text and as
        ' numbers.
        lcrs.Execute("CREATE TABLE VWStockReport_" & DCSApp.StrComputerNameForReports & " (OpenType VARCHAR(200),  CID NUMERIC,departmentid NUMERIC,MNFID NUMERIC,PGID NUMERIC,ProductType  VARCHAR(500), department VARCHAR(500)," & vbCrLf & _
                                "					mnfname VARCHAR(500),   ItemId NUMERIC, ItemCode nVARCHAR(Max),Itemname nVARCHAR(Max),category VARCHAR(1000),TaxclassID  NUMERIC,taxper FLOAT," & vbCrLf & _
                    "                    UnitConve1 VARCHAR(1000)," & vbCrLf & _
                                "					UnitConve2 VARCHAR(1000)," & vbCrLf & _
                    "                    unit3 VARCHAR(1000)," & vbCrLf & _
                    "                    unit2 VARCHAR(1000)," & vbCrLf & _
                    "                    unit1 VARCHAR(1000)," & vbCrLf & _
                     "                     QTYUNIT1 VARCHAR(1000)," & vbCrLf & _
                     "                     QTYUNIT2 VARCHAR(1000)," & vbCrLf & _
                     "                     QTYUNIT3 VARCHAR(1000)," & vbCrLf & _
                    "                    ROL FLOAT,Srate FLOAT,Srate1 FLOAT,Srate2 FLOAT,Srate3 FLOAT,Srate4 FLOAT,Srate5 FLOAT,MRP FLOAT,   Srate1per FLOAT,Srate2per FLOAT,Srate3per FLOAT,Srate4per FLOAT,Srate5per FLOAT,   MRPPer Float,  BaseBatch VARCHAR(500), " & vbCrLf & _
                                "					batchcode VARCHAR(500),basebatchunique VARCHAR(500),batchunique VARCHAR(500),mbatchcode VARCHAR(500), ccid NUMERIC, CostCentre  VARCHAR(500),PurchaseRate FLOAT,CostRate Float,BaseBatchMRP FLOAT, " & vbCrLf & _
                    "                    LALIASNAME VARCHAR(500), TotalQty  FLOAT, WeightedAverageCostRate FLOAT,   WeightedAverageCostRateWithTax FLOAT, " & vbCrLf & _
                    "                    [vALUE]  FLOAT, [SValue] FLOAT,  [PVALUE]  FLOAT, ITEMSTOCKID NUMERIC, ExpiryDate DATETIME,unitconversion varchar(500),serialno1 varchar(500),serialno2 varchar(500),serialno3 varchar(500),Unit1Conv numeric,Unit2Conv numeric,Unit3Conv numeric,Unit2BatchUnique varchar(500),Unit3BatchUnique varchar(500) ) ")

        ' Adds voucher type 1500, EwayBill, with sort order and parent id also 1500, an active
        ' status, fixed grid colour strings and a search column configuration string. Its counter
        ' texts match the ones the backfills near the end give to older types. Values are matched
        ' to the column list by position, so both lists must stay in the same order.
        lcrs.Execute("insert into tblVchType( VchTypeID, VchType, " & vbCrLf & _
"SortOrder, ActiveStatus, ParentID, Description,[NegativeBalance] ,[RoundOffBlock],SecondaryCCIDS," & vbCrLf & _
"[PrimaryCCIDS],DEFMOPID,[BLNLOCKMOP],[DEFTAXMODEID]," & vbCrLf & _
"[BLNLOCKTAXMODE],DEFAGENTID,BLNLOCKAGENT,DEFPRICELISTID,BLNLOCKPRICELIST," & vbCrLf & _
"DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, " & vbCrLf & _
"BLNLOCKPRINT, ColwidthStr, " & vbCrLf & _
"gridColor, DefaultGodownID, ActCFasCostLedger, " & vbCrLf & _
                         "                         ActCFasCostLedger4, gridHeaderColor,BLNUseForClientSync,Metatag,DefaultCriteria,criteriaconfig," & vbCrLf & _
"CounterOpen  ,CounterClosed,CounterBilling,DEFCARDBANKID,BillOnLoss" & vbCrLf & _
"" & vbCrLf & _
")" & vbCrLf & _
"Values(1500,'EwayBill',	" & vbCrLf & _
"1500,	1,	1500,	'EwayBill',0,0,0," & vbCrLf & _
"1,1,0,0," & vbCrLf & _
"1,1,0,0,1," & vbCrLf & _
"0,1,0," & vbCrLf & _
"0,0," & vbCrLf & _
"'16777215',0,0," & vbCrLf & _
"0,'16777215'," & vbCrLf & _
"0,'Ewaybill','Anywhere','False!ItemCode;True;1~ItemName;True;2~BatchUnique;True;3~ItemCodeUniCode;True;4~ItemNameUniCode;True;5~PLUNo;True;6~Unit;True;7~MRP;True;8~Srate1;True;9~Srate2;True;10~Rack;True;11~SerialNo2;True;12~SerialNo3;True;13~ExpiryDate;True;14~Qty;True;15~Crate;True;16~Prate;True;17~Anywhere;True;18~;;'," & vbCrLf & _
"'Counter Open Ready to Bill','Counter Closed','HI, Welcome Back Dear . Here is your Invoice summary',0,0" & vbCrLf & _
"" & vbCrLf & _
"	)")


        ' AutoNumRefNo is added as nullable numeric to the purchase, sales, stock journal, order
        ' and repacking headers. tblPurchase appears twice, and the second addition finds the
        ' column already there.
        lcrs.Execute("alter table tblPurchase add AutoNumRefNo numeric ")
        lcrs.Execute("alter table tblSales add AutoNumRefNo numeric ")
        lcrs.Execute("alter table tblStockJournal add AutoNumRefNo numeric ")
        lcrs.Execute("alter table tblOrder add AutoNumRefNo numeric ")
        lcrs.Execute("alter table tblRepacking add AutoNumRefNo numeric ")
        lcrs.Execute("alter table tblPurchase add AutoNumRefNo numeric ")
        lcrs.Execute("alter table tblPurchase set AutoNumRefNo = 0 where AutoNumRefNo is null ")
        lcrs.Execute("alter table tblSales set AutoNumRefNo = 0 where AutoNumRefNo is null ")
        lcrs.Execute("alter table tblStockJournal set AutoNumRefNo = 0 where AutoNumRefNo is null ")
        lcrs.Execute("alter table tblOrder set AutoNumRefNo = 0 where AutoNumRefNo is null ")
        lcrs.Execute("alter table tblRepacking set AutoNumRefNo = 0 where AutoNumRefNo is null ")
        lcrs.Execute("alter table tblPurchase set AutoNumRefNo = 0 where AutoNumRefNo is null ")

        ' AckNo, AckDt, Irn, SignedInvoice, SignedQRCode, Status, EwbNo, EwbDt, EwbValidTill and
        ' Remarks are added as varchar columns on sales. Date-like fields such as AckDt and EwbDt
        ' are text, not datetime. The same set is then added to the purchase, order, repacking and
        ' stock journal headers.
        lcrs.Execute("alter table tblSales add AckNo varchar(2000) ")
        lcrs.Execute("alter table tblSales add AckDt varchar(50) ")
        lcrs.Execute("alter table tblSales add Irn varchar(5000) ")
        lcrs.Execute("alter table tblSales add SignedInvoice varchar(MAX) ")
        lcrs.Execute("alter table tblSales add SignedQRCode varchar(MAX) ")
        lcrs.Execute("alter table tblSales add Status varchar(MAX) ")
        lcrs.Execute("alter table tblSales add EwbNo varchar(2000) ")
        lcrs.Execute("alter table tblSales add EwbDt varchar(50) ")
        lcrs.Execute("alter table tblSales add EwbValidTill varchar(500) ")
        lcrs.Execute("alter table tblSales add Remarks varchar(MAX) ")
        lcrs.Execute("alter table tblSales set AckNo = ''' where AckNo is null")
        lcrs.Execute("alter table tblSales set AckDt = ''' where AckDt is null")
        lcrs.Execute("alter table tblSales set Irn = ''' where Irn is null")
        lcrs.Execute("alter table tblSales set SignedInvoice = ''' where SignedInvoice is null")
        lcrs.Execute("alter table tblSales set SignedQRCode = ''' where SignedQRCode is null")
        lcrs.Execute("alter table tblSales set Status = ''' where Status is null")
        lcrs.Execute("alter table tblSales set EwbNo = ''' where EwbNo is null")
        lcrs.Execute("alter table tblSales set EwbDt = ''' where EwbDt is null")
        lcrs.Execute("alter table tblSales set EwbValidTill = ''' where EwbValidTill is null")
        lcrs.Execute("alter table tblSales set Remarks = ''' where Remarks is null")

        ' EInvoiceIRN is added, then set to an empty string wherever it is NULL, so every existing
        ' sales row ends with a non-NULL value. The same add-then-fill pair follows for purchase,
        ' order, repacking and stock journal.
        lcrs.Execute("alter table tblSales add EInvoiceIRN varchar(500) ")
        lcrs.Execute("update tblSales set EInvoiceIRN = '' WHERE EInvoiceIRN IS NULL")

        ' The same ten columns as on tblSales, now added to tblPurchase.
        lcrs.Execute("alter table tblPurchase add AckNo varchar(2000) ")
        lcrs.Execute("alter table tblPurchase add AckDt varchar(50) ")
        lcrs.Execute("alter table tblPurchase add Irn varchar(5000) ")
        lcrs.Execute("alter table tblPurchase add SignedInvoice varchar(MAX) ")
        lcrs.Execute("alter table tblPurchase add SignedQRCode varchar(MAX) ")
        lcrs.Execute("alter table tblPurchase add Status varchar(MAX) ")
        lcrs.Execute("alter table tblPurchase add EwbNo varchar(2000) ")
        lcrs.Execute("alter table tblPurchase add EwbDt varchar(50) ")
        lcrs.Execute("alter table tblPurchase add EwbValidTill varchar(500) ")
        lcrs.Execute("alter table tblPurchase add Remarks varchar(MAX) ")
        lcrs.Execute("alter table tblPurchase set AckNo = ''' where AckNo is null")
        lcrs.Execute("alter table tblPurchase set AckDt = ''' where AckDt is null")
        lcrs.Execute("alter table tblPurchase set Irn = ''' where Irn is null")
        lcrs.Execute("alter table tblPurchase set SignedInvoice = ''' where SignedInvoice is null")
        lcrs.Execute("alter table tblPurchase set SignedQRCode = ''' where SignedQRCode is null")
        lcrs.Execute("alter table tblPurchase set Status = ''' where Status is null")
        lcrs.Execute("alter table tblPurchase set EwbNo = ''' where EwbNo is null")
        lcrs.Execute("alter table tblPurchase set EwbDt = ''' where EwbDt is null")
        lcrs.Execute("alter table tblPurchase set EwbValidTill = ''' where EwbValidTill is null")
        lcrs.Execute("alter table tblPurchase set Remarks = ''' where Remarks is null")

        ' Purchase counterpart of the EInvoiceIRN add-and-fill pair. The update must follow the
        ' add, or it would refer to a missing column.
        lcrs.Execute("alter table tblPurchase add EInvoiceIRN varchar(500) ")
        lcrs.Execute("update tblPurchase set EInvoiceIRN = '' WHERE EInvoiceIRN IS NULL")

        ' The same column set for tblOrder headers.
        lcrs.Execute("alter table tblOrder add AckNo varchar(2000) ")
        lcrs.Execute("alter table tblOrder add AckDt varchar(50) ")
        lcrs.Execute("alter table tblOrder add Irn varchar(5000) ")
        lcrs.Execute("alter table tblOrder add SignedInvoice varchar(MAX) ")
        lcrs.Execute("alter table tblOrder add SignedQRCode varchar(MAX) ")
        lcrs.Execute("alter table tblOrder add Status varchar(MAX) ")
        lcrs.Execute("alter table tblOrder add EwbNo varchar(2000) ")
        lcrs.Execute("alter table tblOrder add EwbDt varchar(50) ")
        lcrs.Execute("alter table tblOrder add EwbValidTill varchar(500) ")
        lcrs.Execute("alter table tblOrder add Remarks varchar(MAX) ")
        lcrs.Execute("alter table tblOrder set AckNo = ''' where AckNo is null")
        lcrs.Execute("alter table tblOrder set AckDt = ''' where AckDt is null")
        lcrs.Execute("alter table tblOrder set Irn = ''' where Irn is null")
        lcrs.Execute("alter table tblOrder set SignedInvoice = ''' where SignedInvoice is null")
        lcrs.Execute("alter table tblOrder set SignedQRCode = ''' where SignedQRCode is null")
        lcrs.Execute("alter table tblOrder set Status = ''' where Status is null")
        lcrs.Execute("alter table tblOrder set EwbNo = ''' where EwbNo is null")
        lcrs.Execute("alter table tblOrder set EwbDt = ''' where EwbDt is null")
        lcrs.Execute("alter table tblOrder set EwbValidTill = ''' where EwbValidTill is null")
        lcrs.Execute("alter table tblOrder set Remarks = ''' where Remarks is null")

        lcrs.Execute("alter table tblOrder add EInvoiceIRN varchar(500) ")
        lcrs.Execute("update tblOrder set EInvoiceIRN = '' WHERE EInvoiceIRN IS NULL")

        ' The same column set for tblRepacking headers.
        lcrs.Execute("alter table tblRepacking add AckNo varchar(2000) ")
        lcrs.Execute("alter table tblRepacking add AckDt varchar(50) ")
        lcrs.Execute("alter table tblRepacking add Irn varchar(5000) ")
        lcrs.Execute("alter table tblRepacking add SignedInvoice varchar(MAX) ")
        lcrs.Execute("alter table tblRepacking add SignedQRCode varchar(MAX) ")
        lcrs.Execute("alter table tblRepacking add Status varchar(MAX) ")
        lcrs.Execute("alter table tblRepacking add EwbNo varchar(2000) ")
        lcrs.Execute("alter table tblRepacking add EwbDt varchar(50) ")
        lcrs.Execute("alter table tblRepacking add EwbValidTill varchar(500) ")
        lcrs.Execute("alter table tblRepacking add Remarks varchar(MAX) ")
        lcrs.Execute("alter table tblRepacking set AckNo = ''' where AckNo is null")
        lcrs.Execute("alter table tblRepacking set AckDt = ''' where AckDt is null")
        lcrs.Execute("alter table tblRepacking set Irn = ''' where Irn is null")
        lcrs.Execute("alter table tblRepacking set SignedInvoice = ''' where SignedInvoice is null")
        lcrs.Execute("alter table tblRepacking set SignedQRCode = ''' where SignedQRCode is null")
        lcrs.Execute("alter table tblRepacking set Status = ''' where Status is null")
        lcrs.Execute("alter table tblRepacking set EwbNo = ''' where EwbNo is null")
        lcrs.Execute("alter table tblRepacking set EwbDt = ''' where EwbDt is null")
        lcrs.Execute("alter table tblRepacking set EwbValidTill = ''' where EwbValidTill is null")
        lcrs.Execute("alter table tblRepacking set Remarks = ''' where Remarks is null")

        lcrs.Execute("alter table tblRepacking add EInvoiceIRN varchar(500) ")
        lcrs.Execute("update tblRepacking set EInvoiceIRN = '' WHERE EInvoiceIRN IS NULL")

        ' The same column set for tblStockJournal headers.
        lcrs.Execute("alter table tblStockJournal add AckNo varchar(2000) ")
        lcrs.Execute("alter table tblStockJournal add AckDt varchar(50) ")
        lcrs.Execute("alter table tblStockJournal add Irn varchar(5000) ")
        lcrs.Execute("alter table tblStockJournal add SignedInvoice varchar(MAX) ")
        lcrs.Execute("alter table tblStockJournal add SignedQRCode varchar(MAX) ")
        lcrs.Execute("alter table tblStockJournal add Status varchar(MAX) ")
        lcrs.Execute("alter table tblStockJournal add EwbNo varchar(2000) ")
        lcrs.Execute("alter table tblStockJournal add EwbDt varchar(50) ")
        lcrs.Execute("alter table tblStockJournal add EwbValidTill varchar(500) ")
        lcrs.Execute("alter table tblStockJournal add Remarks varchar(MAX) ")
        lcrs.Execute("alter table tblStockJournal set AckNo = ''' where AckNo is null")
        lcrs.Execute("alter table tblStockJournal set AckDt = ''' where AckDt is null")
        lcrs.Execute("alter table tblStockJournal set Irn = ''' where Irn is null")
        lcrs.Execute("alter table tblStockJournal set SignedInvoice = ''' where SignedInvoice is null")
        lcrs.Execute("alter table tblStockJournal set SignedQRCode = ''' where SignedQRCode is null")
        lcrs.Execute("alter table tblStockJournal set Status = ''' where Status is null")
        lcrs.Execute("alter table tblStockJournal set EwbNo = ''' where EwbNo is null")
        lcrs.Execute("alter table tblStockJournal set EwbDt = ''' where EwbDt is null")
        lcrs.Execute("alter table tblStockJournal set EwbValidTill = ''' where EwbValidTill is null")
        lcrs.Execute("alter table tblStockJournal set Remarks = ''' where Remarks is null")

        lcrs.Execute("alter table tblStockJournal add EInvoiceIRN varchar(500) ")
        lcrs.Execute("update tblStockJournal set EInvoiceIRN = '' WHERE EInvoiceIRN IS NULL")

        ' PinCode is added to ledgers, and every existing row is set to an empty string, so no
        ' ledger keeps NULL in that column.
        lcrs.Execute("alter table tblLedger add PinCode varchar(500) ")
        lcrs.Execute("update tblLedger set PinCode = '' WHERE PinCode IS NULL")

        ' Sets MessageBody to varchar(1000). If any stored message is longer, SQL Server rejects
        ' the change and the column keeps its old type. The next line replaces NULL bodies with an
        ' empty string.
        lcrs.Execute("alter table tblmessagingmaster alter column MessageBody varchar(1000) ")
        lcrs.Execute("update tblmessagingmaster set MessageBody = '' WHERE MessageBody IS NULL")

        ' KeralaBizLID on ledgers, KeralaBizID on orders and WebItemID on items are numeric
        ' columns set to 0 for existing rows, so those rows read 0 rather than NULL.
        lcrs.Execute("alter table tblLedger add KeralaBizLID Numeric")
        lcrs.Execute("update tblLedger set KeralaBizLID = 0 WHERE KeralaBizLID IS NULL")

        lcrs.Execute("alter table tblOrder add KeralaBizID Numeric")
        lcrs.Execute("update tblOrder set KeralaBizID = 0 WHERE KeralaBizID IS NULL")

        lcrs.Execute("alter table tblItemMaster add WebItemID Numeric")
        lcrs.Execute("update tblItemMaster set WebItemID = 0 WHERE WebItemID  IS NULL")

        ' Existing ledgers get MessagingType 'SMS'. Ledgers created later start with NULL, since
        ' the column has no default.
        lcrs.Execute("alter table tblLedger add MessagingType varchar(50)")
        lcrs.Execute("update tblLedger set MessagingType ='SMS' WHERE MessagingType  IS NULL")
        ' Online pricing fields on items. The backfills below copy the item's own mrp into
        ' onlinemrp, onlineprice, onlinewholesalePrice and onlineofferPrice, so all four start
        ' equal to mrp. Minimum quantity starts at 1 and rating at 5.
        lcrs.Execute("alter table tblItemMaster add onlinemrp float ")
        lcrs.Execute("alter table tblItemMaster add onlineprice float ")
        lcrs.Execute("alter table tblItemMaster add onlinewholesalePrice float ")
        lcrs.Execute("alter table tblItemMaster add onlineofferPrice float ")
        lcrs.Execute("alter table tblItemMaster add onlineofferStartOn datetime ")
        lcrs.Execute("alter table tblItemMaster add onlineofferExpOn datetime ")
        lcrs.Execute("alter table tblItemMaster add onlineminimumQuantity float ")
        lcrs.Execute("alter table tblItemMaster add onlinerating numeric ")
        lcrs.Execute("alter table tblItemMaster add onlinewarrantyterms varchar(max) ")
        lcrs.Execute("update tblItemMaster set onlinemrp=mrp where onlinemrp is null ")
        lcrs.Execute("update tblItemMaster set onlineprice=mrp where onlineprice is null ")
        lcrs.Execute("update tblItemMaster set onlinewholesalePrice=mrp where onlinewholesalePrice is null ")
        lcrs.Execute("update tblItemMaster set onlineofferPrice=mrp where onlineofferPrice is null ")
        lcrs.Execute("update tblItemMaster set onlineofferStartOn='' where onlineofferStartOn is null ")
        lcrs.Execute("update tblItemMaster set onlineofferExpOn='' where onlineofferExpOn is null ")
        lcrs.Execute("update tblItemMaster set onlineminimumQuantity=1 where onlineminimumQuantity is null ")
        lcrs.Execute("update tblItemMaster set onlinerating=5 where onlinerating is null ")
        lcrs.Execute("update tblItemMaster set onlinewarrantyterms='' where onlinewarrantyterms is null ")
        ' Adds logindetailsid_sync_done to tblMobileSyncStatus. The user-master trigger at the top
        ' writes this column every time it fires.
        lcrs.Execute("ALTER TABLE tblMobileSyncStatus add logindetailsid_sync_done varchar(max)")
        ' Turns two older product type spellings, 'STOCK ITEM' and 'STOCKITEM', into 'StockItem';
        ' any other value is left as it is.
        lcrs.Execute(" update tblItemMaster set ProductType='StockItem' where ProductType='STOCK ITEM' ")
        lcrs.Execute(" update tblItemMaster set ProductType='StockItem' where ProductType='STOCKITEM' ")

        ' Repeats four column additions already made near the top. With the columns in place,
        ' these change nothing.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add OutstandingAmt    float")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add OutstandingAmt    float")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add OutstandingDetails    varchar(max)")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add OutstandingDetails    varchar(max)")

        ' ReregistrationRequest, AMCRequest and PaymentRequest are added as nullable numeric on
        ' both startup tables, with no backfill.
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add ReregistrationRequest    numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add ReregistrationRequest    numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add AMCRequest    numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add AMCRequest    numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblCompany add PaymentRequest    numeric")
        lcrs.Execute("ALTER TABLE dcsStartup.dbo.tblClientRegn add PaymentRequest    numeric")


        ' StockEffectiveDate is added and copied from invdate where it is NULL, so on every
        ' existing purchase the stock date equals the invoice date. InTransit starts at 0. The
        ' same four steps follow for sales, stock journal and orders, and each update must come
        ' after the add of its column.
        lcrs.Execute("alter table tblPurchase add StockEffectiveDate datetime ")
        lcrs.Execute("update tblPurchase set StockEffectiveDate = invdate Where StockEffectiveDate is null ")
        lcrs.Execute("alter table tblPurchase add InTransit Numeric ")
        lcrs.Execute("update tblPurchase set InTransit = 0 where InTransit is null")

        ' Sales follow the same pattern: the stock date is taken from invdate, and InTransit is
        ' set to 0.
        lcrs.Execute("alter table tblSales add StockEffectiveDate datetime ")
        lcrs.Execute("update tblSales set StockEffectiveDate = invdate Where StockEffectiveDate is null ")
        lcrs.Execute("alter table tblSales add InTransit Numeric ")
        lcrs.Execute("update tblSales set InTransit = 0 where InTransit is null")

        ' Stock journal follows the same pattern.
        lcrs.Execute("alter table tblStockJournal add StockEffectiveDate datetime ")
        lcrs.Execute("update tblStockJournal set StockEffectiveDate = invdate Where StockEffectiveDate is null ")
        lcrs.Execute("alter table tblStockJournal add InTransit Numeric ")
        lcrs.Execute("update tblStockJournal set InTransit = 0 where InTransit is null")

        ' Orders follow the same pattern.
        lcrs.Execute("alter table tblOrder add StockEffectiveDate datetime ")
        lcrs.Execute("update tblOrder set StockEffectiveDate = invdate Where StockEffectiveDate is null ")
        lcrs.Execute("alter table tblOrder add InTransit Numeric ")
        lcrs.Execute("update tblOrder set InTransit = 0 where InTransit is null")

        ' LED8BPS, LED8databits, LED8Parity, LED8FlowControl, LED8StopBits and LED8PORT are added
        ' to tblDeviceConfig as varchar(50), and blnled8 as nullable numeric.
        lcrs.Execute("alter table tblDeviceConfig add LED8BPS varchar(50) ")
        lcrs.Execute("alter table tblDeviceConfig add LED8databits varchar(50) ")
        lcrs.Execute("alter table tblDeviceConfig add LED8Parity varchar(50) ")
        lcrs.Execute("alter table tblDeviceConfig add LED8FlowControl varchar(50) ")
        lcrs.Execute("alter table tblDeviceConfig add LED8StopBits varchar(50) ")
        lcrs.Execute("alter table tblDeviceConfig add LED8PORT varchar(50) ")
        lcrs.Execute("alter table tblDeviceConfig add blnled8 Numeric ")
        lcrs.Execute("update tblDeviceConfig set LED8BPS = '' where LED8BPS is null ")
        lcrs.Execute("update tblDeviceConfig add LED8databits = '' where LED8databits is null")
        lcrs.Execute("update tblDeviceConfig add LED8Parity = '' where LED8Parity is null")
        lcrs.Execute("update tblDeviceConfig add LED8FlowControl = '' where LED8FlowControl is null")
        lcrs.Execute("update tblDeviceConfig add LED8StopBits = '' where LED8StopBits is null")
        lcrs.Execute("update tblDeviceConfig add LED8PORT = '' where LED8PORT is null")
        lcrs.Execute("update tblDeviceConfig add blnled8 = 0 where blnled8 is null")


        ' Disables TRGDELETESTOCK on TBLSALESITEM, so deleting sales lines no longer fires it
        ' until it is enabled again.
        lcrs.Execute("DISABLE TRIGGER TBLSALESITEM.TRGDELETESTOCK ON TBLSALESITEM")

        ' User log columns: userName, ActionDescription of up to 5000 characters, and
        ' UniqueFiledValue, all nullable.
        lcrs.Execute("alter table tbluserlog add [userName] [varchar](50) NULL")
        lcrs.Execute("alter table tbluserlog add [ActionDescription] [varchar](5000) NULL")
        lcrs.Execute("alter table tbluserlog add [UniqueFiledValue] [varchar](50) NULL")

        ' DEFCARDBANKID and BillOnLoss are added as nullable numeric, and existing voucher types
        ' are set to 0 in both.
        lcrs.Execute(" Alter table tblVchType Add DEFCARDBANKID Numeric NULL")
        lcrs.Execute(" Update tblVchType Set DEFCARDBANKID = 0 Where DEFCARDBANKID is null")
        lcrs.Execute(" Alter table tblVchType Add BillOnLoss Numeric NULL")
        lcrs.Execute(" Update tblVchType Set BillOnLoss = 0 Where BillOnLoss is null")

        ' Outstanding report table. Every field apart from ID and Invdate, including the amounts
        ' and DelayDays, is nvarchar(50), so sorting or summing them needs a conversion first. No
        ' key is declared.
        lcrs.Execute("CREATE TABLE [dbo].[tblOutstandingReport](" & _
"	[ID] [numeric](18, 0) NULL," & _
"	[Invdate] [datetime] NULL," & _
"	[Particulars] [nvarchar](50) NULL," & _
"	[Vchtype] [nvarchar](50) NULL," & _
"	[vchtypeid] [nvarchar](50) NULL," & _
"	[VchNo] [nvarchar](50) NULL," & _
"	[DelayDays] [nvarchar](50) NULL," & _
"	[Amount] [nvarchar](50) NULL," & _
"	[Paid] [nvarchar](50) NULL," & _
"	[Balance] [nvarchar](50) NULL," & _
"	[lastTrDetails] [nvarchar](50) NULL" & _
") ON [PRIMARY]")

        ' KeyName on tblAppSettings is resized to varchar(1000).
        lcrs.Execute(" Alter table tblAppSettings Alter Column KeyName Varchar(1000)")

        ' SupplierID is added to stock history and filled by a correlated subquery. Each row takes
        ' the ledgerid of the purchase with the same vchtypeid whose invid equals the row's refid.
        ' Rows with no such purchase get NULL. If two purchases match one row, the subquery
        ' returns several values, and SQL Server rejects the whole UPDATE. With no WHERE clause,
        ' every run recomputes SupplierID for all history rows.
        lcrs.Execute(" Alter table tblitemhistory Add SupplierID Numeric NULL")
        lcrs.Execute(" Update tblitemhistory Set SupplierID = (Select ledgerid from tblpurchase where tblpurchase.vchtypeid=tblitemhistory.vchtypeid and tblitemhistory.refid=tblpurchase.invid)")

        ' Tax-inclusive cost columns: each is added as nullable Float, then copied from its plain
        ' counterpart (Crate or BaseCrate) where still NULL. Existing rows therefore start with
        ' the two values equal. The same add-then-copy pair repeats for purchase, sales, stock
        ' journal, repacking, history, stock and per-day average tables.
        lcrs.Execute(" Alter table tblOrderItem Add CrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblOrderItem Set CrateTaxInclusive = Crate Where CrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblOrderItem Add BaseCrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblOrderItem Set BaseCrateTaxInclusive = BaseCrate Where BaseCrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblPurchaseItem Add CrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblPurchaseItem Set CrateTaxInclusive = Crate Where CrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblPurchaseItem Add BaseCrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblPurchaseItem Set BaseCrateTaxInclusive = BaseCrate Where BaseCrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblSalesItem Add BaseCrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblSalesItem Set BaseCrateTaxInclusive = BaseCrate Where BaseCrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblStockJournalItem Add BaseCrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblStockJournalItem Set BaseCrateTaxInclusive = BaseCrate Where BaseCrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblRepackingItem Add BaseCrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblRepackingItem Set BaseCrateTaxInclusive = BaseCrate Where BaseCrateTaxInclusive is null")

        ' Stock history gets two such pairs: BaseBatchCrateTaxInclusive from BaseBatchCrate, and
        ' CrateTaxInclusive from Crate.
        lcrs.Execute(" Alter table tblItemHistory Add BaseBatchCrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblItemHistory Set BaseBatchCrateTaxInclusive = BaseBatchCrate Where BaseBatchCrateTaxInclusive is null")
        lcrs.Execute(" Alter table tblItemHistory Add CrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblItemHistory Set CrateTaxInclusive = Crate Where CrateTaxInclusive is null")

        lcrs.Execute(" Alter table tblItemStock Add CrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblItemStock Set CrateTaxInclusive = Crate Where CrateTaxInclusive is null")

        ' The per-day average table follows the same pattern, with WACrate as the source column.
        lcrs.Execute(" Alter table tblStockAvgPerday Add WACrateTaxInclusive Float NULL")
        lcrs.Execute(" Update tblStockAvgPerday Set WACrateTaxInclusive = WACrate Where WACrateTaxInclusive is null")

        ' Unlike the NULL backfills above, these two lines catch history rows where the
        ' tax-inclusive value is 0 and copy the plain value over it. A row whose plain value is
        ' also 0 stays at 0.
        lcrs.Execute(" Update tblitemhistory set basebatchcratetaxinclusive=basebatchcrate where basebatchcratetaxinclusive=0 ")
        lcrs.Execute(" update tblitemhistory set cratetaxinclusive=crate where cratetaxinclusive=0 ")

        ' Unique constraint on (BatchUnique, UnitID). Adding it fails if duplicate pairs already
        ' exist. Once it is in place, any insert or update that would create a duplicate pair is
        ' rejected. The next statement does the same for (itemstockgroupid, UnitID).
        lcrs.Execute("ALTER TABLE [dbo].[tblItemStock] ADD CONSTRAINT [IX_UniqueBatchUniqueUnitID] UNIQUE NONCLUSTERED (" & _
"	[BatchUnique], [UnitID] ASC " & _
" )")

        lcrs.Execute("ALTER TABLE [dbo].[tblItemStock] ADD CONSTRAINT [IX_UniqueitemstockgroupidUnitID] UNIQUE NONCLUSTERED (" & _
"	[itemstockgroupid], [UnitID] ASC " & _
" )")
        ' Allows at most one cash desk row per (InvID, VchtypeID) pair. If duplicates already
        ' exist, the constraint is not created.
        lcrs.Execute("alter table tblCashDeskDetails Add Constraint IX_tblCashDeskDetails  UNIQUE NONCLUSTERED (InvID ASC, VchtypeID Asc)")

        ' Counter table with a unique TableName, so each table name can have only one InvID row.
        lcrs.Execute("create table tblNextInvID(InvID numeric, TableName varchar(200), constraint ix_tblNextInvID UNIQUE NONCLUSTERED (TableName asc))")

        ' tblDepartment has a clustered primary key on DepartmentID. The lines that follow add a
        ' unique constraint on the name and insert the default row.
        lcrs.Execute("CREATE TABLE [dbo].[tblDepartment](" & _
"	[DepartmentID] [numeric](18, 0) Not NULL," & _
"	[Department] [varchar](50) NULL," & _
"	[Description] [varchar](100) NULL," & _
"	[SystemName] [varchar](50) NULL," & _
"	[UserID] [numeric](18, 0) NULL," & _
"	[LastUpdateDate] [datetime] NULL," & _
"	[LastUpdateTime] [datetime] NULL," & _
" CONSTRAINT [PK_tblDepartment] PRIMARY KEY CLUSTERED " & _
"(" & _
"	[DepartmentID] ASC" & _
")) On [PRIMARY]")

        ' Department names must be unique, and the '<DEFAULT>' row inserted next takes one of
        ' those names.
        lcrs.Execute("alter table tblDepartment Add Constraint IX_tblDepartment  UNIQUE NONCLUSTERED (Department ASC)")

        ' The default department gets id 1 and is inserted before items are pointed at it. On a
        ' later run, the primary key and the unique name both reject this row, so no second
        ' default is added.
        lcrs.Execute("Insert Into tblDepartment (DepartmentID, Department, Description) Values (1,'<DEFAULT>','')")

        ' Items with no department are assigned id 1, the '<DEFAULT>' row inserted just above.
        lcrs.Execute(" Alter table tblItemMaster Add DepartmentID Numeric NULL")
        lcrs.Execute(" Update tblItemMaster Set DepartmentID=1 Where DepartmentID Is NULL")

        ' DEMOHSNID is set to 0 for existing HSN codes. It is one of the columns that vwstockqty
        ' selects.
        lcrs.Execute(" Alter table tblHSNCode Add DEMOHSNID Numeric NULL")
        lcrs.Execute(" Update tblHSNCode Set DEMOHSNID=0 Where DEMOHSNID Is NULL")

        ' DiscMode is added as nullable Float to sales, purchase, stock journal and repacking
        ' lines, with no backfill.
        lcrs.Execute(" Alter table tblSalesItem Add DiscMode Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add DiscMode Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add DiscMode Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add DiscMode Float NULL")

        ' HSNCode is added as varchar(100) to the same four line tables, and existing lines keep
        ' NULL.
        lcrs.Execute(" Alter table tblSalesItem Add HSNCode [varchar](100)")
        lcrs.Execute(" Alter table tblPurchaseItem Add HSNCode [varchar](100)")
        lcrs.Execute(" Alter table tblStockjournalItem Add HSNCode [varchar](100)")
        lcrs.Execute(" Alter table tblRepackingItem Add HSNCode [varchar](100)")

        ' srate1per through srate5per, and then srate1 through srate5, are added to all five line
        ' tables, one statement per table per column. None is backfilled, so existing lines read
        ' NULL.
        lcrs.Execute(" Alter table tblSalesItem Add srate1per Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate1per Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate1per Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate1per Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate1per Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate2per Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate2per Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate2per Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate2per Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate2per Float NULL")


        lcrs.Execute(" Alter table tblSalesItem Add srate3per Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate3per Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate3per Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate3per Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate3per Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate4per Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate4per Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate4per Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate4per Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate4per Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate5per Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate5per Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate5per Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate5per Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate5per Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate1 Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate1 Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate1 Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate1 Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate1 Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate2 Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate2 Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate2 Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate2 Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate2 Float NULL")


        lcrs.Execute(" Alter table tblSalesItem Add srate3 Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate3 Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate3 Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate3 Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate3 Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate4 Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate4 Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate4 Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate4 Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate4 Float NULL")

        lcrs.Execute(" Alter table tblSalesItem Add srate5 Float NULL")
        lcrs.Execute(" Alter table tblPurchaseItem Add srate5 Float NULL")
        lcrs.Execute(" Alter table tblOrderItem Add srate5 Float NULL")
        lcrs.Execute(" Alter table tblStockjournalItem Add srate5 Float NULL")
        lcrs.Execute(" Alter table tblRepackingItem Add srate5 Float NULL")

        ''BEGIN POINTS SYSTEM TABLE CHANGE
        lcrs.Execute(" Alter table tblOffer Add PointsValue Float NULL")
        ' Points columns on tblOffer: PointsValue and MaxRedeemablePoints start at 0 for existing
        ' offers, and RedeemableCategoryID, which is varchar(2000) text, starts as an empty
        ' string.
        lcrs.Execute(" Update tblOffer SET PointsValue=0 WHERE PointsValue is null ")
        lcrs.Execute(" Alter table tblOffer Add RedeemableCategoryID Varchar(2000) NULL")
        lcrs.Execute(" Update tblOffer SET RedeemableCategoryID='' WHERE RedeemableCategoryID is null ")
        lcrs.Execute(" Alter table tblOffer add MaxRedeemablePoints Float Null")
        lcrs.Execute(" Update tblOffer SET MaxRedeemablePoints=0 WHERE MaxRedeemablePoints is null ")
        ' Restates MaxRedeemablePoints as nullable Float. That is the type the column was given
        ' two lines up, so its definition stays the same.
        lcrs.Execute(" Alter table tblOffer alter column MaxRedeemablePoints Float Null")

        ''END POINTS SYSTEM TABLE CHANGE

        lcrs.Execute(" Alter table tblVchtype Add CounterOpen Varchar(200) NULL")
        ' Counter messages get fixed default texts on existing voucher types. The CounterClosed
        ' default written here ends with a space that the EwayBill row inserted above does not
        ' have.
        lcrs.Execute(" Update tblVchtype SET CounterOpen='Counter Open Ready to Bill' WHERE CounterOpen is null ")

        lcrs.Execute(" Alter table tblVchtype Add CounterClosed Varchar(200) NULL")
        lcrs.Execute(" Update tblVchtype SET CounterClosed='Counter Closed ' WHERE CounterClosed is null ")

        lcrs.Execute(" Alter table tblVchtype Add CounterBilling Varchar(200) NULL")
        lcrs.Execute(" Update tblVchtype SET CounterBilling='HI, Welcome Back Dear . Here is your Invoice summary' WHERE CounterBilling is null ")

        ' blnDontSplitItemToNextLine is set to 0 for every existing report layout.
        lcrs.Execute(" Alter table tblReportXML add blnDontSplitItemToNextLine Numeric Null")
        lcrs.Execute(" Update tblReportXML SET blnDontSplitItemToNextLine=0 WHERE blnDontSplitItemToNextLine is null ")

        ' Sets the ledger name columns to new sizes: the unicode names to nvarchar(300), and LName
        ' and LAliasName to varchar(200). If any stored name is longer than the new size, SQL
        ' Server rejects that change.
        lcrs.Execute("alter table tblledger alter column LedgerNameUnicode nvarchar(300) ")
        lcrs.Execute("alter table tblledger alter column LedgerAliasNameUnicode nvarchar(300) ")
        lcrs.Execute("alter table tblledger alter column LName varchar(200) ")
        lcrs.Execute("alter table tblledger alter column LAliasName varchar(200) ")

        ' Raises Button10's Click event after every schema step above has been issued, so its
        ' handler runs as the last step of the upgrade.
        Button10.PerformClick()

        Me.Cursor = Cursors.Default

        ' MsgBoxStyle.Critical shows the critical icon even though the text only reports
        ' completion. The box is modal, so the handler finishes only when it is dismissed.
        MsgBox("DONE", MsgBoxStyle.Critical)
    End Sub

End Class
