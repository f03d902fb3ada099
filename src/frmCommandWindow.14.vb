' Maintenance actions run from the command window: checking sales and purchase invoice amounts and
' listing the ones that fail, filling a base batch value in item history, creating ledgers for
' agents that have none, resaving integrity for one voucher type, and switching mobile sync off or
' on. Each handler reads with sqlControl.Open, walks the rows with eof and MoveNext, and writes
' with Execute on a separate sqlControl instance. Results appear in message boxes and in the
' DvgData grid. Enabling mobile sync rebuilds its tables and calls FnFillMobileApp before the
' trigger is turned back on.
Imports System.Data.SqlClient
Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every sale (parent 1) and purchase (parent 2) that is neither cancelled nor held,
    ''' newest invoice first, and flags each failure through IntegrityStatus. It then lists all
    ''' flagged rows of both tables. Nothing here clears an earlier flag, so the list can also hold
    ''' failures from earlier runs.
    ''' </summary>
    Private Sub btnIntegritycheck_Click(sender As Object, e As EventArgs) Handles btnIntegritycheck.Click
        Try
            Me.Cursor = Cursors.AppStarting
            Dim cntsale As New sqlControl
            Dim cntUpdateSale As New sqlControl
            Dim cntUpdatePurchase As New sqlControl
            ' The button is disabled and DoEvents lets the form repaint before the long loop
            ' starts, which also stops a second click from starting another run.
            btnIntegritycheck.Enabled = False
            Application.DoEvents()
            Dim strmessage As String = "Both"
            cntsale.Open("Select InvId , tblsales.vchtypeId , ParentID  from tblsales inner join tblvchtype on tblsales.vchtypeId = tblvchtype.vchtypeid  where parentid = 1  and cancelled = 0 and  blnHold=0  order by invid desc")
            If Not cntsale.eof() Then
                While Not cntsale.eof()
                    ' The row counter is shown as one-based progress, so the first of 250 invoices
                    ' reads "1/250".
                    btnIntegritycheck.Text = cntsale.CurrentRow + 1 & "/" & cntsale.RecordCount
                    Dim blnvalue = CheckIntegrityofInvAmount(Val(cntsale("invid")), Val(cntsale("VchTypeID")), Val(cntsale("ParentID")), strmessage)

                    ' A result of 0 means the amount check failed, and only those invoices are
                    ' marked. Passing invoices keep whatever status they already had.
                    If blnvalue = 0 Then
                        cntUpdateSale.Execute(" update tblsales set  IntegrityStatus='Integrity Checking failed' where INVID=" & Val(cntsale("invid")) & "")
                    End If
                    cntsale.MoveNext()
                End While
            End If

            ' The same reader is reused for purchases because the sales rows have all been read by
            ' this point.
            cntsale.Open("Select  InvId , tblPurchase.vchtypeId , ParentID  from tblPurchase inner join tblvchtype on tblPurchase.vchtypeId = tblvchtype.vchtypeid  where parentid = 2  and cancelled = 0 and  blnHold=0  order by invid desc")
            If Not cntsale.eof() Then
                While Not cntsale.eof()
                    btnIntegritycheck.Text = cntsale.CurrentRow + 1 & "/" & cntsale.RecordCount
                    Dim blnvalue = CheckIntegrityofInvAmount(Val(cntsale("invid")), Val(cntsale("VchTypeID")), Val(cntsale("ParentID")), strmessage)

                    If blnvalue = 0 Then
                        cntUpdatePurchase.Execute(" update tblPurchase set  IntegrityStatus='Integrity Checking failed' where INVID=" & Val(cntsale("invid")) & "")
                    End If
                    cntsale.MoveNext()
                End While
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim strSql As String = ""

            ' Both branches of the union share the same filters plus the failed status. Wrapping
            ' the union in derived table k lets one ORDER BY sort the combined rows by voucher
            ' type, date and number.
            strSql = "select InvId , Invno , format(Invdate ,'dd-MMM-yyyy') ,Vchtype,Billamt  from (Select tblPurchase.InvId , tblPurchase.Invno , Invdate , tblvchtype.Vchtype, Billamt   from tblPurchase inner join tblvchtype on tblPurchase.vchtypeId = tblvchtype.vchtypeid  where parentid = 2  and cancelled = 0 and  blnHold=0 and IntegrityStatus = 'Integrity Checking failed'  Union   Select tblsales.InvId , tblsales.Invno ,Invdate, tblvchtype.Vchtype , Billamt  from tblsales inner join tblvchtype on tblsales.vchtypeId = tblvchtype.vchtypeid  where parentid = 1  and cancelled = 0 and  blnHold=0 and IntegrityStatus = 'Integrity Checking failed' ) k order by vchtype ,  invdate,invno  "

            If strSql <> "" Then loadcontrol(DvgData, strSql, False, False, True, False)
            Dim cntCtr As Integer
            ' Each grid column is given a fixed width of 100 after loading.
            For cntCtr = 0 To DvgData.Columns.Count - 1
                DvgData.Columns(cntCtr).Width() = 100
            Next

            Me.Cursor = Cursors.Default
            btnIntegritycheck.Text = "Check Integrity"
            ' The message counts one row fewer than the grid holds, so a grid of 4 rows reports 3
            ' transactions. It then switches to tab index 3.
            If DvgData.Rows.Count > 1 Then
                MsgBox("hello there are " & DvgData.Rows.Count - 1 & " transactions lost integerity and you need to resave those vouchers on urgent basis ", MsgBoxStyle.Critical)
                TabControl1.SelectedIndex = 3
            End If
            MsgBox("Completed")
            btnIntegritycheck.Enabled = True
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The button and cursor are restored here because an exception skips the resets at the
            ' end of the Try block.
            btnIntegritycheck.Enabled = True
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' For each distinct item and batch in history that has no base batch, finds the stock group of
    ''' that batch and takes the BatchUnique of the group's row whose unitid is 0. That value is
    ''' written to every matching history row.
    ''' </summary>
    Private Sub BtnBaseBatchUnique_Click(sender As Object, e As EventArgs) Handles btnbaseBatchUnique.Click
        Try
            Dim cntItem As New sqlControl
            Dim cntMaxBatchUnique As New sqlControl
            Dim cntUpdate As New sqlControl
            Dim dblBaseBatchUnique As String = ""
            cntItem.Open("select distinct batchUnique , itemid  from tblItemHistory where BaseBatchUnique is  Null")
            If Not cntItem.eof() Then
                While Not cntItem.eof()
                    ' The inner select must return one ItemStockGroupId. If several stock rows
                    ' match, SQL Server raises an error, the catch shows it, and the remaining
                    ' pairs are not processed. Apostrophes are doubled so that batch values
                    ' containing quotes stay inside the literal.
                    cntMaxBatchUnique.Open("Select  BatchUnique  from tblItemStock K  where K.ItemStockGroupId =   ( Select ItemStockGroupId from tblItemStock where itemid = " & cntItem("itemId") & " And BatchUnique ='" & Replace(cntItem("batchUnique") & "", "'", "''") & "' ) and k.unitid = 0  ")

                    ' When the group has no unitid 0 row, the pair stays null and is read again on
                    ' the next run.
                    If Not cntMaxBatchUnique.eof() Then

                        cntUpdate.Execute("Update tblitemhistory set basebatchUnique = '" & Replace(cntMaxBatchUnique("BatchUnique") & "", "'", "''") & "' where  itemid = " & cntItem("itemId") & " And BatchUnique ='" & Replace(cntItem("batchUnique") & "", "'", "''") & "'")
                    End If
                    cntItem.MoveNext()
                End While
            End If

            MsgBox("Done")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' After a Yes answer, creates a ledger for each agent except AgentId 0 whose LID is null or 0.
    ''' The ledger's name and alias are both "Agent-" followed by the agent name, and the new LID is
    ''' written back to the agent.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim cntAgent As New sqlControl
        Dim cntLedger As New sqlControl
        Try
            If MsgBox("Do you want to Resave Agent ", MsgBoxStyle.YesNo) = vbYes Then
                cntAgent.Open("Select * from tblagent where AgentId <> 0 and Isnull(Lid ,0) = 0 ")
                Dim dblLid As Long
                Do While Not cntAgent.eof()
                    ' A new LID is fetched for each agent before that agent's insert.
                    dblLid = GetMaxID("tblledger", "LID", "", "")
                    cntLedger.Execute("Insert Into tblledger (lid, Lname, LaliasName, CreditDays, targetAmt, eMAILaDDRESS, PHONE, Mobileno, OpBalance, DiscPer, Fax, address, Blnbank, Type, ActiveStatus, DOB, BlnWallet, blnCoupon, TransComn, blnSMSWelcome, DLNO, TDS, AreaID, PLId, GroupName, AccountGroupId, BlnBillwise, LedgerNameUnicode, LedgerAliasNameUnicode, ContactPerson, StateId, HSNCODE, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, TaxParameter, HSNID, BankAccountNo, BankIFSCCode, BankNote, WhatsAppNo, Entrydate) values (" & dblLid & "  ,'Agent-" & Replace(cntAgent("AgentName") & "", "'", "''") & "','Agent-" & Replace(cntAgent("AgentName") & "", "'", "''") & "',0,0,'" & Replace(cntAgent("Email") & "", "'", "''") & "'," & cntAgent("Phone") & " ," & cntAgent("Phone") & ",0,0 ,'','" & Replace(cntAgent("address") & "", "'", "''") & "',0,'Credit (Suppliers, Liabilities)',1,'11-Sep-2018',0,0,0,0,'','0',1,1,'LEDGER','31',0,N'',N'','',32,'0-Not App',0,0,0,'DEFAULT',-1 , 0 , '', '',0,getdate())")
                    ' Linking the agent right after its insert means a rerun picks up only agents
                    ' that were not yet linked.
                    cntLedger.Execute("Update [tblAgent] set LID =  " & dblLid & " where AgentID = " & cntAgent("AgentId"))
                    cntAgent.MoveNext()
                Loop
            End If
            ' "Done" is shown even when the answer was No.
            MsgBox("Done")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The selected item's ItemDataString decides the target form: 1 or 3 goes to
            ' frmtransaction, 2 goes to frmInwardtransaction, and any other value does nothing.
            ' Each form receives the item's ItemData and this value.
            Select Case Val(cboVchtype.ItemDataString(Me.cboVchtype.SelectedIndex))

                Case 1, 3

                    frmtransaction.ResaveIntegrity(Val(cboVchtype.ItemData(Me.cboVchtype.SelectedIndex)), Val(Me.cboVchtype.ItemDataString(Me.cboVchtype.SelectedIndex)), False)
                Case 2

                    frmInwardtransaction.ResaveIntegrity(Val(cboVchtype.ItemData(Me.cboVchtype.SelectedIndex)), Val(Me.cboVchtype.ItemDataString(Me.cboVchtype.SelectedIndex)), False)
            End Select
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnDisableMobileSync_Click(sender As Object, e As EventArgs) Handles btnDisableMobileSync.Click
        Try
            Dim cntDisable As New sqlControl
            ' Errors are hidden both inside sqlControl and by the empty Catch, so a failure to
            ' disable the trigger goes unreported.
            cntDisable.ShowExceptionAutomatically = False
            cntDisable.Execute("disable trigger TrgMobileSyncStatusStock on tblitemhistory")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works against the DCSStartup catalog on the configured server rather than the company
    ''' database, and recreates tblMobileReportingAppStatus there.
    ''' </summary>
    Private Sub FnFillMobileApp()
        Dim cntItem As New sqlControl
        Dim strSourceString As String = "Data Source=" & My.Settings.SQLServerName & ";Initial Catalog=DCSStartup;User ID=sa;Password=YOUR_PASSWORD"
        Dim blnUpdate As Integer = 0
        Dim cntMobileAppSyncStatus As New sqlControl(strSourceString, True)
        ' The inner isnull turns null IDs into 0 and the outer one turns an empty table into 1.
        ' Only a table whose highest ID is 0 yields 0.
        cntMobileAppSyncStatus.Open("select  isnull(max(isnull(ID,0)),1)   as ID  from tblMobileReportingAppStatus")
        If Not cntMobileAppSyncStatus.eof() Then
            blnUpdate = cntMobileAppSyncStatus("ID")
        End If
        ' The table is dropped only when the query returned 0, and a failed drop is ignored.
        If blnUpdate = 0 Then
            Dim cntdelete As New sqlControl
            Try
                cntMobileAppSyncStatus.Execute("Drop TABLE [dbo].[tblMobileReportingAppStatus] ")
            Catch ex As Exception
            End Try
        End If
        ' The table is recreated with an identity ID as its clustered primary key.
        cntMobileAppSyncStatus.Execute("CREATE TABLE [dbo].[tblMobileReportingAppStatus](
	[ID] [numeric](18, 0) IDENTITY(1,1) NOT NULL,
	[MobileNo] [varchar](50) NULL,
	[CDKEY] [nvarchar](50) NULL,
	[StartDate] [datetime] NULL,
	[EndDate] [datetime] NULL,
	[PaymentRequestStatus] [numeric](18, 0) NULL,
	[PaymentRequestDate] [datetime] NULL,
	[StatusUpdatedDate] [datetime] NULL,
	[UserName] [nvarchar](50) NULL,
	[SytemName] [nvarchar](50) NULL,
	[ActiveStatus] [varchar](50) NULL,
 CONSTRAINT [PK_tblMobileReportingAppStatus] PRIMARY KEY CLUSTERED 
(
	[ID] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY]")
    End Sub
    ''' <summary>
    ''' Drops and recreates tblMobileSyncStatus, which empties it, then prepares the DCSStartup
    ''' table and stores a blnStockDisable setting of '0'. Any exception reaching the empty Catch
    ''' ends the remaining steps without a message.
    ''' </summary>
    Private Sub btnEnableMobileSync_Click(sender As Object, e As EventArgs) Handles btnEnableMobileSync.Click
        Try
            Dim cntDisable As New sqlControl
            cntDisable.Execute("drop TABLE [dbo].[tblMobileSyncStatus] ")
            cntDisable.Execute("CREATE TABLE [dbo].[tblMobileSyncStatus](
	[TableName] [varchar](50) NULL,
	[Status] [varchar](50) NULL,
	[ActionDate] [datetime] NULL,
	[ActionTime] [datetime] NULL,
	[Action] [nvarchar](50) NULL,
	[VchTypeId] [numeric](18, 0) NULL,
	[RefId] [numeric](18, 0) NULL,
	[SyncStatus] [numeric](18, 0) NULL,
	[UniqueID] [numeric](18, 0) IDENTITY(1,1) NOT NULL,
	[ItemID] [numeric](18, 0) NULL,
	[logindetailsid_sync_done] [varchar](max) NULL,
	[billingAppSyncStatus] [int]  NULL,
	[billapplogindetailsid_sync_done] [varchar](max) NULL,
	[billingAppStatus] [varchar](50) NULL,
	[CompanyCode] [varchar](50) NULL
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")

            FnFillMobileApp()
            ' A new settings row is inserted on every click rather than an existing one being
            ' updated.
            cntDisable.Execute(" insert into tblAppSettings (KeyName, valueName) values ('blnStockDisable','0')")
            MessageBox.Show("Done")
            ' Error display is turned off only for the trigger statement, which runs last, after
            ' the sync tables exist again.
            cntDisable.ShowExceptionAutomatically = False
            cntDisable.Execute("enable trigger TrgMobileSyncStatusStock on tblitemhistory")
        Catch ex As Exception
        End Try
    End Sub
End Class
