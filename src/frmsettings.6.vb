' Switches mobile and cloud sync on and off in the local database, and decides whether a
' registered device may save its app settings. The cloud switch writes a status row for 'ACCRYPT'
' into tblMobileSyncStatus. AddRemoveMobileSyncTriggers installs or drops SQL Server triggers that
' log inserts, updates and deletes on users, orders, ledgers, vouchers and item history as rows in
' that same table. The three validation functions share one rule: a device created under 15 days
' ago or an installation under 180 days old passes, otherwise the grid row's paid status decides.
' A pass enables a save button, and each function also sets IsWebConnected. The remaining handlers
' show tooltips and let the user pick a backup folder.
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services
Imports Google.Apis.Auth.OAuth2
Imports System.IO
Imports MessagingToolkit.Barcode

Imports System.Security.Cryptography
Imports System.IO.Compression
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports System.Web.UI.WebControls
Imports DCSCustomControls

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records whether cloud sync is on by writing 'Started' or 'Stoped' into the ACCRYPT row of
    ''' tblMobileSyncStatus, taking the value from the tgsCloudSettings toggle.
    ''' </summary>
    Public Sub nexeraUpload()

        ' With Resume Next, a failing query is skipped, so the form is still re-enabled and the
        ' cursor restored at the end.
        On Error Resume Next
        ' The form stays disabled while the database is written, which stops the user from
        ' clicking again halfway through.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim p As Process = New Process()
        Dim rsmobilesync As sqlControl = New sqlControl()
        ' This read only decides between updating the existing ACCRYPT row and inserting a new
        ' one, so repeated toggling never adds duplicate ACCRYPT rows.
        rsmobilesync.Open("select TableName,status from tblMobileSyncStatus where TableName='ACCRYPT'")
        If tgsCloudSettings.Checked = True Then
            ' An existing row gets only its status changed. A missing row is created with the
            ' current date and time and billingAppSyncStatus 0.
            If Not rsmobilesync.eof Then
                rs.Execute("update tblMobileSyncStatus set status='Started' where TableName='ACCRYPT'")
            Else
                rs.Execute("Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,billingAppSyncStatus ) values ('ACCRYPT','Started',getdate(),getdate(),0)")
            End If

        Else
            If Not rsmobilesync.eof Then
                rs.Execute("update tblMobileSyncStatus set status='Stoped' where TableName='ACCRYPT'")
            Else
                rs.Execute("Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,billingAppSyncStatus ) values ('ACCRYPT','Stoped',getdate(),getdate(),0)")
            End If

        End If
        Me.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Returns True when the device in row rownum of dgvDevicesApp passes the trial rule, using
    ''' strartdateLocal as the installation date. On a pass it enables Button2.
    ''' </summary>
    Public Function ValidateMobileRegistrationSalesAppGlobal(rownum As Integer, strartdateLocal As String) As Boolean
        On Error GoTo L0
        ' This handler replaces the GoTo above, so any failing statement is skipped and execution
        ' carries on with the next one.
        On Error Resume Next
        Dim rs As New sqlControl

        ' Each early exit below returns this False.
        ValidateMobileRegistrationSalesAppGlobal = False
        If IsConnectionAvailable() Then

            ' In VB a String compared with Nothing is also equal when it is empty, so both an
            ' empty date and the text "null" mark the link as down and give False.
            If strartdateLocal = "null" Or strartdateLocal = Nothing Then
                IsWebConnected = False
                Exit Function
            End If

            ' If the text is not a valid date, Resume Next continues with d1 at its default
            ' minimum date. The 180-day test then fails and the paid status decides.
            Dim d1 As Date = CDate(strartdateLocal)

            IsWebConnected = True

            ' For example, with AppDate on day 200, a device created on day 190 (10 days) passes
            ' even if it was installed long ago. A device created on day 100 and installed on day
            ' 10 (190 days) falls through to the paid status check.
            If DateDiff(DateInterval.Day, DCSApp.DeviceCreatedDate, DCSApp.AppDate) < 15 Or DateDiff(DateInterval.Day, d1, DCSApp.AppDate) < 180 Then
                ValidateMobileRegistrationSalesAppGlobal = True
            Else
                ' 'Trial' keeps False and 'Paid' gives True. Any other status, or a failed cell
                ' read, leaves the False set earlier.
                If CStr(dgvDevicesApp("clmPaidStatus", rownum).Value) = "Trial" Then
                    ValidateMobileRegistrationSalesAppGlobal = False
                End If
                If CStr(dgvDevicesApp("clmPaidStatus", rownum).Value) = "Paid" Then
                    ValidateMobileRegistrationSalesAppGlobal = True
                End If
            End If
            ' The button is only ever enabled here, never disabled, so one earlier pass keeps it
            ' enabled.
            If ValidateMobileRegistrationSalesAppGlobal Then
                Me.Button2.Enabled = True
            End If
        End If
        Exit Function
L0:
        Exit Function
        Resume
    End Function

    ''' <summary>
    ''' Applies the same rule and date handling as ValidateMobileRegistrationSalesAppGlobal to row
    ''' rownum of dgvDevicesApp, but a pass enables btnSaveAppSettings instead of Button2.
    ''' </summary>
    Public Function ValidateMobileRegistrationSalesAppLocal(rownum As Integer, strartdateLocal As String) As Boolean
        On Error GoTo L0
        On Error Resume Next
        Dim rs As New sqlControl

        ValidateMobileRegistrationSalesAppLocal = False
        If IsConnectionAvailable() Then

            If strartdateLocal = "null" Or strartdateLocal = Nothing Then
                IsWebConnected = False
                Exit Function
            End If

            Dim d1 As Date = CDate(strartdateLocal)

            IsWebConnected = True

            If DateDiff(DateInterval.Day, DCSApp.DeviceCreatedDate, DCSApp.AppDate) < 15 Or DateDiff(DateInterval.Day, d1, DCSApp.AppDate) < 180 Then
                ValidateMobileRegistrationSalesAppLocal = True
            Else
                If CStr(dgvDevicesApp("clmPaidStatus", rownum).Value) = "Trial" Then
                    ValidateMobileRegistrationSalesAppLocal = False
                End If
                If CStr(dgvDevicesApp("clmPaidStatus", rownum).Value) = "Paid" Then
                    ValidateMobileRegistrationSalesAppLocal = True
                End If
            End If
            If ValidateMobileRegistrationSalesAppLocal Then
                btnSaveAppSettings.Enabled = True
            End If
        End If
        Exit Function
L0:
        Exit Function
        Resume
    End Function


    ''' <summary>
    ''' Applies the same 15/180-day and paid-status rule to row rownum of dgvDevices. Here the
    ''' installation date is looked up on the online server by CDKEY instead of being passed in.
    ''' </summary>
    Public Function ValidateMobileRegistration(rownum As Integer) As Boolean
        On Error GoTo L0
        On Error Resume Next
        Dim rs As New sqlControl

        ValidateMobileRegistration = False
        If IsConnectionAvailable() Then
            Dim rs2 As New sqlControl
            Dim d1 As Date
            ' Opens a separate connection to the DCSONLINE catalog on the server named in
            ' My.Settings.OnlineServerName rather than to the local database.
            Dim rsDev As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<password>", True)
            ' A NULL installation date comes back as 01-Jan-1900, which is always far more than
            ' 180 days old, so such clients are judged by paid status alone. Doubling single
            ' quotes keeps a CDKEY containing an apostrophe inside the string literal.
            rsDev.Open("Select  isnull(installationdate,'01-Jan-1900') As installationdate From tblclientdetails Where 
            CDKEY  ='" & Replace(DCSApp.CDKEY, "'", "''") & "'")
            ' A CDKEY with no client row is treated as no web connection and returns False.
            If Not rsDev.eof Then

                d1 = CDate(rsDev.fields("installationdate").ToString)

                IsWebConnected = True

            Else
                IsWebConnected = False
                Exit Function

            End If
            ' For example, a device created 20 days ago on a client installed 30 days ago passes
            ' on the 180-day test even with a 'Trial' status.
            If DateDiff(DateInterval.Day, DCSApp.DeviceCreatedDate, DCSApp.AppDate) < 15 Or DateDiff(DateInterval.Day, d1, DCSApp.AppDate) < 180 Then
                ValidateMobileRegistration = True
            Else
                ' The paid status comes from dgvDevices here, not from dgvDevicesApp as in the two
                ' functions above.
                If CStr(dgvDevices("clmPaidStatus", rownum).Value) = "Trial" Then
                    ValidateMobileRegistration = False
                End If
                If CStr(dgvDevices("clmPaidStatus", rownum).Value) = "Paid" Then
                    ValidateMobileRegistration = True
                End If
            End If
            If ValidateMobileRegistration Then
                btnSaveAppSettings.Enabled = True
            End If
        End If
        Exit Function
L0:
        Exit Function
        Resume
    End Function

    Private Sub txtRegdMobNo_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtRegdMobNo_Validated(sender As Object, e As EventArgs)

    End Sub

    Private Sub lstMobiles_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCountry.SelectedIndexChanged

    End Sub

    Private Sub CmdClose_MouseHover(sender As Object, e As EventArgs) Handles CmdClose.MouseHover


        ' Each hover handler shows its hint next to the control being hovered.
        ToolTip1.Show("Click here to close the window", CmdClose)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to show the available offers of the customer", btnSave)
    End Sub

    Private Sub buttonCheckMObileRegistration_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.Show("Click here to show the available devices registered with this mobile number", buttonCheckMObileRegistration)
    End Sub

    Private Sub btnSaveAppSettings_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.Show("Click here to save mobile app settings", btnSaveAppSettings)
    End Sub

    Private Sub btCReateLanguage_MouseHover(sender As Object, e As EventArgs) Handles btCReateLanguage.MouseHover
        ToolTip1.Show("Click here to create the selected language file", btCReateLanguage)
    End Sub

    Private Sub BtnFont_MouseHover(sender As Object, e As EventArgs) Handles BtnFont.MouseHover
        ToolTip1.Show("Click here to change the font", BtnFont)
    End Sub

    Private Sub dgvSettings_CellStyleChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSettings.CellStyleChanged

    End Sub

    Private Sub dgvSettings_MouseHover(sender As Object, e As EventArgs) Handles dgvSettings.MouseHover

    End Sub

    ''' <summary>
    ''' Lets the user choose the first backup folder and writes the choice into txtBackupPath1.
    ''' </summary>
    Private Sub btnbrowsebackup1_Click(sender As Object, e As EventArgs) Handles btnbrowsebackup1.Click
        Try

            Dim folderdlg As New FolderBrowserDialog

            folderdlg.ShowNewFolderButton = True
            ' A blank path is first set to a Backups folder under the application directory, so
            ' the dialog opens there. That default stays in the box even if the dialog is
            ' cancelled.
            If Trim(txtBackupPath1.Text) = "" Then
                txtBackupPath1.Text = My.Application.Info.DirectoryPath.ToString & "\Backups"
            End If

            ' Rooting at My Computer lets the user browse any drive, and the current text
            ' preselects the starting folder.
            folderdlg.RootFolder = Environment.SpecialFolder.MyComputer
            folderdlg.SelectedPath = txtBackupPath1.Text
            ' Only OK overwrites the path; Cancel leaves the text as it was.
            If (folderdlg.ShowDialog() = DialogResult.OK) Then
                txtBackupPath1.Text = folderdlg.SelectedPath
                Dim root As Environment.SpecialFolder = folderdlg.RootFolder
            End If

        Catch ex As Exception
            ' Any dialog error is shown as an information message with the product name as
            ' caption, and the path text is left unchanged.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub dgvPricelist_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPricelist.CellClick

    End Sub

    Private Sub dgvPricelist_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPricelist.CellValueChanged

    End Sub

    Private Sub dgvPricelist_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvPricelist.ColumnHeaderMouseClick

    End Sub

    Private Sub tgsMultiCurrency_CheckedChanged(sender As Object, e As EventArgs) Handles tgsMultiCurrency.CheckedChanged




    End Sub
    ''' <summary>
    ''' When blnadd is True, rebuilds the five mobile sync triggers and marks every tblItemHistory
    ''' row. When it is False, drops the five triggers. Each statement runs independently, so one
    ''' failure does not stop the rest.
    ''' </summary>
    Public Sub AddRemoveMobileSyncTriggers(blnadd As Boolean)
        On Error Resume Next
        Dim rs As New sqlControl

        ' Automatic exception display is turned off so the expected failures, such as dropping a
        ' trigger that does not exist yet, stay quiet. Resume Next then moves on to the next
        ' statement.
        rs.ShowExceptionAutomatically = False
        Me.Cursor = Cursors.WaitCursor
        If blnadd Then
            ' Each trigger is dropped before it is created because CREATE TRIGGER fails when a
            ' trigger with that name already exists. On a first install the drop fails and is
            ' skipped.
            rs.Execute("drop trigger [dbo].[TrgMobileSyncStatusUser]")
            ' Any insert, update or delete on tblUserMaster keeps a single 'User' row marked
            ' 'Changed', with the time refreshed and logindetailsid_sync_done cleared.
            rs.Execute("Create trigger [dbo].[TrgMobileSyncStatusUser] on [dbo].[tblUserMaster]  for insert , update, Delete  as   declare @rows as int   select  @rows = count(*) from tblmobileSyncStatus where TableName = 'User' " &
                      " if @rows = 0  " &
                      " begin " &
                      " Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,logindetailsid_sync_done ) values ('User','Changed',getdate(),getdate(),'') " &
                      " end  else  begin " &
                      " Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done='' " &
                      "where TableName='User'  end")
            rs.Execute("drop trigger [TrgMobileSyncStatusOrder]")
            ' The action is found from the pseudo-tables: rows in both Inserted and Deleted mean
            ' '2Update', Inserted only means '1Insert', and Deleted only means '3Delete'. Updates
            ' upsert one 'Order' row per InvID, voucher type and action. Inserts and deletes
            ' always add a new row.
            rs.Execute("create trigger [dbo].[TrgMobileSyncStatusOrder] on [dbo].[tblOrder]  for insert , update, Delete  as   declare @rows as int   Declare @refId as Int  Declare @VchTypeID as Int " &
                " DECLARE @Action as char(10)                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)        AND EXISTS(SELECT * FROM DELETED)         THEN '2Update'     WHEN EXISTS(SELECT * FROM INSERTED)       THEN '1Insert'     WHEN EXISTS(SELECT * FROM DELETED)         THEN '3Delete' 	    END)   if @Action = '2Update' or @Action = '1Insert' begin " &
                " Select @refId = InvID , @VchTypeID = VchTypeId from Inserted  End if @Action = '3Delete' begin " &
                " Select @refId = InvID , @VchTypeID = VchTypeId from DELETED  End " &
                " if @Action = '2Update'   begin  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Order'  and refid = @refId and  VchTypeID = @VchTypeId and Action = @Action   if @rows = 0   begin  Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done ) values ('Order','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId ,1,'')  end  else  begin  Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate(),SyncStatus= 1, logindetailsid_sync_done='' where TableName='Order' and refid = @refId and  VchTypeID = @VchTypeId and Action = @Action  end end " &
                "if  @Action = '1Insert' or  @Action = '3Delete'  begin  Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done ) values ('Order','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId ,1,'')  end")
            rs.Execute("drop trigger [TrgMobileSyncStatusLedger]")
            ' Ledger changes upsert an 'Accounts' row keyed by Lid. The row is always stored with
            ' Action '2Update', whatever the real action was.
            rs.Execute("create trigger [dbo].[TrgMobileSyncStatusLedger] on [dbo].[tblLedger]  for insert , update, Delete  as   declare @rows as int  declare @Lid as int " &
                    "  DECLARE @Action as char(10)                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)        AND EXISTS(SELECT * FROM DELETED)         THEN '2Update'     WHEN EXISTS(SELECT * FROM INSERTED)       THEN '1Insert'     WHEN EXISTS(SELECT * FROM DELETED)         THEN '3Delete' 	    END)   if @Action = '2Update' or @Action = '1Insert' begin  Select @Lid = Lid  from Inserted  End if @Action = '3Delete' begin  Select @Lid = Lid  from DELETED  End  if @lid <>''  or @lid <>0  begin" &
                    "  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@Lid " &
                    "if @rows = 0  begin Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,logindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@Lid,1,'') end " &
                    "else begin Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', logindetailsid_sync_done=''    where TableName='Accounts' and refId =@Lid  end End ")
            rs.Execute("drop trigger [TrgMobileSyncStatusVoucher]")
            ' A voucher touches two accounts, so the debit ledger DrLid and the credit ledger
            ' CRLid each get their own 'Accounts' upsert, using the same pattern as the ledger
            ' trigger.
            rs.Execute("create trigger [dbo].[TrgMobileSyncStatusVoucher] on [dbo].[tblVoucherMaster]  for insert , update, Delete  as   declare @rows as int  declare @rows1 as int  Declare @CRLid as Int  Declare @DRLid as Int " &
                    " DECLARE @Action as char(10)                SET @Action = (CASE WHEN EXISTS(SELECT *  FROM INSERTED)        AND EXISTS(SELECT * FROM DELETED)         THEN '2Update'     WHEN EXISTS(SELECT * FROM INSERTED)       THEN '1Insert'     WHEN EXISTS(SELECT * FROM DELETED)         THEN '3Delete' 	    END)   if @Action = '2Update' or @Action = '1Insert' begin " &
                    " Select @DRLid = DrLid , @CRLid = CRLid from Inserted  End if @Action = '3Delete' begin  Select @DRLid = DrLid , @CRLid = CRLid  from DELETED  End  if @drLid <>''or  @drLid <>0   begin" &
                "  select  @rows = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@drLid if @rows = 0  begin Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,logindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@drLid,1,'') end " &
                "else begin Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', logindetailsid_sync_done=''    where TableName='Accounts' and refId =@drLid  end End" &
                "  if @crLid <>'' or  @crLid <>0    begin  select  @rows1 = count(*) from tblmobileSyncStatus where TableName = 'Accounts' and refId =@CrLid if @rows1 = 0  begin Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime,Action , RefId,SyncStatus,logindetailsid_sync_done ) values ('Accounts','Changed',getdate(),getdate(),'2Update',@crLid,1,'') end else begin Update tblmobileSyncStatus set  Status='Changed', ActionDate=getdate(), ActionTime=getdate() ,SyncStatus = 1 ,Action='2Update', logindetailsid_sync_done=''    where TableName='Accounts' and refId =@crLid  end  End ")
            rs.Execute("drop trigger [TrgMobileSyncStatusStock]")
            ' Item history rows are classed by the parent of their voucher type in tblvchtype:
            ' parents 1 and 3 go to 'Sales', parents 2, 4 and 13 go to 'Purchase', and parents
            ' 1005, 16, 5, 6, 17, 41 and 20 go to 'StockJournal'. On a delete, the document row is
            ' updated only once no tblItemHistory lines remain for that refID and voucher type,
            ' with an insert as fallback when @@ROWCOUNT shows nothing was updated. Separately,
            ' each non-zero ItemID upserts a 'Stock' row keyed by ItemId.
            rs.Execute("CREATE trigger [dbo].[TrgMobileSyncStatusStock] on [dbo].[tblItemHistory]  after  insert , update, Delete  as  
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
                 		   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done) values ('Sales','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
						 End 
                     Else 
                         begin 
                 			Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='Sales' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                         End 
                  End 
                if  @Action = '3Delete' 
                    Begin 
						select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId 
						if @rows = 0  
						begin 
                 			Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='Sales' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
							if @@ROWCOUNT <= 0 
							BEGIN
								Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done) values ('Sales','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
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
                 		   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done) values ('Purchase','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
						 End 
                     Else 
                         begin 
                 			Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='Purchase' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                         End 
                  End 
                if  @Action = '3Delete' 
                    Begin 
						select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId 
						if @rows = 0  
						begin 
                 			Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='Purchase' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
							if @@ROWCOUNT <= 0 
							BEGIN
								Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done) values ('Purchase','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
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
                 		   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done) values ('StockJournal','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
						 End 
                     Else 
                         begin 
                 			Update tblmobileSyncStatus set  Action = '2Update' , Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='StockJournal' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
                         End 
                  End 
                if  @Action = '3Delete' 
                    Begin 
						select  @rows = count(*) from tblItemHistory where RefId = @refId and  VchTypeID = @VchTypeId 
						if @rows = 0  
						begin 
                 			Update tblmobileSyncStatus set  Action = @Action, Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='StockJournal' and refid = @refId and  VchTypeID = @VchTypeId --and Action = @Action 
							if @@ROWCOUNT <= 0 
							BEGIN
								Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus,logindetailsid_sync_done) values ('StockJournal','Changed',getdate(),getdate(),@Action,@VchtypeId , @RefId , 1,'') 
							END
						End 
					End 
            End 
                   if  @ItemId <> 0 and @ItemId <> ''  
                        Begin 
                    select  @rows1 = count(*) from tblmobileSyncStatus where TableName = 'Stock'  and ItemId = @ItemId 
                     if @rows1 = 0  
                     begin 
                 	   Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, SyncStatus,Itemid,logindetailsid_sync_done) values ('Stock','Changed',getdate(),getdate(), 1,@Itemid,'') 
                     End 
                     Else 
                         begin 
                 	   Update tblmobileSyncStatus set  Status='Changed',SyncStatus = 1 ,  ActionDate=getdate(), ActionTime=getdate(), logindetailsid_sync_done=''  where TableName='Stock'  and ItemId = @Itemid 
                         End 
                       End ")
            ' Adding the column fails once it already exists, and that failure is skipped, so this
            ' step only takes effect on the first run.
            rs.Execute("Alter table tblItemHistory Add blnUpdateForMobileSync numeric")

            ' This update runs after the stock trigger is created, so it fires that trigger for
            ' tblItemHistory and marks the touched items and documents as changed.
            rs.Execute("Update tblItemHistory Set blnUpdateForMobileSync = 1")
        Else
            ' Turning sync off only drops the triggers. The blnUpdateForMobileSync column and any
            ' status rows already written stay in place.
            rs.Execute("drop trigger [TrgMobileSyncStatusOrder]")
            rs.Execute("drop trigger [TrgMobileSyncStatusLedger]")
            rs.Execute("drop trigger [TrgMobileSyncStatusVoucher]")
            rs.Execute("drop trigger [TrgMobileSyncStatusStock]")
            rs.Execute("drop trigger [TrgMobileSyncStatusUser]")
        End If


    End Sub




End Class
