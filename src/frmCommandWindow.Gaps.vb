Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

#Region "Update database"
    ''' <summary>
    ''' Notes in the company register that this company's database has been brought up to the
    ''' running version of the program, and clears a pending update request. Run by "Update
    ''' database", which adds these register columns; a register without them is passed over.
    ''' </summary>
    Private Sub AppSQLUpdates()
        Dim rs As New sqlControl
        rs.ShowExceptionAutomatically = False
        rs.AddParam("@Version", Application.ProductVersion)
        rs.AddParam("@Date", Now)
        rs.AddParam("@CompanyCode", DCSApp.CompanyCode)
        rs.Execute("Update dcsStartup.dbo.tblCompany Set VersionUpdated=@Version, VersionUpdatedDate=@Date, VersionupdateRequest=0 Where CompanyCode=@CompanyCode")
    End Sub

    ''' <summary>
    ''' Gives every voucher type the general settings of its parent type that it lacks, per user
    ''' group (tblvchtypeGenSettings), so a type created before a setting existed reads it as its
    ''' parent does; then reloads the voucher types in memory.
    ''' </summary>
    Private Sub updateVchtypeSettings()
        Dim rs As New sqlControl
        rs.ShowExceptionAutomatically = False
        rs.AddParam("@UserID", Val(DCSApp.strUserID))
        rs.AddParam("@SystemName", DCSApp.StrComputerName)
        rs.AddParam("@Now", Now)
        rs.Execute("Insert Into tblvchtypeGenSettings (VchTypeID, SettingsName, SettingsDescription, BlnEnabled, UserID, UserID1, SystemName, LastUpdateDate, LastUpdateTime, changeData) " &
                   "Select v.VchTypeID, g.SettingsName, g.SettingsDescription, g.BlnEnabled, g.UserID, @UserID, @SystemName, @Now, @Now, 0 " &
                   "From tblVchType v Inner Join tblvchtypeGenSettings g On g.VchTypeID = v.ParentID " &
                   "Where v.VchTypeID <> v.ParentID And Not Exists (Select 1 From tblvchtypeGenSettings x Where x.VchTypeID = v.VchTypeID And x.UserID = g.UserID And x.SettingsName = g.SettingsName)")
        inittblvchtype()
    End Sub
#End Region

#Region "Window"
    Private Sub frmCommandWindow_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim objLanguage As New mylanguage
            objLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Voucher types of the maintenance buttons: the id as item data, the parent type as the string.
        loadcontrol(cboVchtype, "Select VchTypeID, VchType, ParentID From tblVchType Where ActiveStatus=1 Order By ParentID, VchType", False, False, False, False)
        If DCSApp.FyStartDate <> Date.MinValue Then dtpFrom.Value = DCSApp.FyStartDate
        If DCSApp.AppDate <> Date.MinValue Then dtpTo.Value = DCSApp.AppDate
        Me.KeyPreview = True
    End Sub

    ''' <summary>Escape closes the window; F5 runs the query analyser's statement.</summary>
    Private Sub frmCommandWindow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 And TabControl1.SelectedTab Is tpQueryAnalyser Then
            btnExecute.PerformClick()
        End If
    End Sub

    ''' <summary>A click on the tabs or a page puts the focus on the page's first control.</summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click, tpMaintanance.Click, tpAdvancedChecking.Click
        If TabControl1.SelectedTab Is tpQueryAnalyser Then
            txtQuery.Focus()
        ElseIf TabControl1.SelectedTab IsNot Nothing Then
            TabControl1.SelectedTab.SelectNextControl(TabControl1.SelectedTab, True, True, True, True)
        End If
    End Sub

    ''' <summary>Runs one maintenance statement (values bound to @p0...); a failure is shown and False returned.</summary>
    Private Function RunMaintenance(ByVal sql As String, ByVal ParamArray values() As Object) As Boolean
        Dim rs As New sqlControl
        rs.ShowExceptionAutomatically = False
        For i As Integer = 0 To values.Length - 1
            rs.AddParam("@p" & i, values(i))
        Next
        rs.Execute(sql)
        If rs.Exception <> "" Then
            MsgBox(rs.Exception, MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>The database named in "Prv Company" as a three-part-name prefix, or "" after a message.</summary>
    Private Function PreviousCompany() As String
        Dim strCode As String = txtCompanyCode.Text.Trim
        If strCode = "" Then
            MsgBox("Please enter the previous company code.", MsgBoxStyle.Exclamation)
            Return ""
        End If
        Return "[" & strCode.Replace("]", "]]") & "].dbo."
    End Function

    Private Function SelectedVchTypeID() As Long
        If cboVchtype.SelectedIndex < 0 Then
            MsgBox("Please select the voucher type.", MsgBoxStyle.Exclamation)
            Return 0
        End If
        Return cboVchtype.ItemData(cboVchtype.SelectedIndex)
    End Function

    ''' <summary>Quantities of batches and items from the stock history.</summary>
    Private Function StockFromHistory() As Boolean
        Return RunMaintenance("Update tblItemStock Set qty = isnull((Select sum(isnull(h.qtyin,0) - isnull(h.qtyout,0)) From tblItemHistory h Where h.ItemId = tblItemStock.ItemID And h.batchunique = tblItemStock.BatchUnique And isnull(h.blncancel,0) = 0),0)") AndAlso
               RunMaintenance("Update tblItemMaster Set Qty = isnull((Select sum(isnull(h.qtyin,0) - isnull(h.qtyout,0)) From tblItemHistory h Where h.ItemId = tblItemMaster.ItemID And isnull(h.blncancel,0) = 0),0)")
    End Function

    ''' <summary>Every listed ledger's current balance from its postings; returns how many.</summary>
    Private Function UpdateLedgerBalances(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Dim rs As New sqlControl
        For i As Integer = 0 To values.Length - 1
            rs.AddParam("@p" & i, values(i))
        Next
        rs.Open(sql)
        Dim sp As New sqlControl
        sp.ShowExceptionAutomatically = False
        Do While Not rs.eof
            sp.AddParam("@LID", rs(0))
            sp.Execute("Exec Sp_UpdateLedgerBalance @LID")
            rs.MoveNext()
            Application.DoEvents()
        Loop
        Return rs.RecordCount
    End Function
#End Region

#Region "Query analyser"
    ''' <summary>
    ''' Runs the selected text of the query box, or all of it. A statement that returns rows shows
    ''' them in the grid; any other reports the rows it touched.
    ''' </summary>
    Private Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        Try
            Dim strSql As String = IIf(txtQuery.SelectedText.Trim <> "", txtQuery.SelectedText, txtQuery.Text).ToString.Trim
            If strSql = "" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim rs As New sqlControl
            Dim first As String = strSql.Split(New Char() {" "c, ChrW(13), ChrW(10), ChrW(9), "("c}, StringSplitOptions.RemoveEmptyEntries)(0).ToUpper
            If first = "SELECT" Or first = "WITH" Or first = "EXEC" Or first = "EXECUTE" Or first = "SP_HELP" Then
                rs.Open(strSql)
                DvgData.DataSource = rs.sqlDT
                If rs.Exception = "" Then NotifyIcon("Query Analyser", rs.sqlDT.Rows.Count & " rows", 3000)
            Else
                rs.Execute(strSql)
                If rs.Exception = "" Then MsgBox(rs.RecordCount & " row(s) affected", MsgBoxStyle.Information)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtQuery.Text = ""
        DvgData.DataSource = Nothing
        txtQuery.Focus()
    End Sub

    ''' <summary>The two ready-made questions: rows per table, and tables by last change.</summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case 0
                txtQuery.Text = "SELECT t.name AS TableName, SUM(p.rows) AS [Rows] FROM sys.tables t INNER JOIN sys.partitions p ON p.object_id = t.object_id AND p.index_id IN (0,1) GROUP BY t.name ORDER BY t.name"
            Case 1
                txtQuery.Text = "SELECT name AS TableName, create_date, modify_date FROM sys.tables ORDER BY modify_date DESC"
            Case Else
                Exit Sub
        End Select
        btnExecute.PerformClick()
    End Sub

    ''' <summary>Saves the grid's rows as a spreadsheet (comma separated, with a heading row).</summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            Dim dt As DataTable = TryCast(DvgData.DataSource, DataTable)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MsgBox("There is no data to export.")
                Exit Sub
            End If
            Dim sf As New SaveFileDialog
            sf.Filter = "CSV (*.csv)|*.csv"
            sf.FileName = "Query" & Now.ToString("ddMMMyyyyHHmmss") & ".csv"
            If sf.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim q As Func(Of Object, String) = Function(v) """" & (v & "").ToString.Replace("""", """""") & """"
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(String.Join(",", dt.Columns.Cast(Of DataColumn).Select(Function(c) q(c.ColumnName))))
            For Each dr As DataRow In dt.Rows
                sb.AppendLine(String.Join(",", dr.ItemArray.Select(Function(v) q(v))))
            Next
            IO.File.WriteAllText(sf.FileName, sb.ToString)
            MsgBox("Exported to " & sf.FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>The grid's rows as a JSON file.</summary>
    Private Sub cmdJson_Click(sender As Object, e As EventArgs) Handles cmdJson.Click
        Try
            Dim dt As DataTable = TryCast(DvgData.DataSource, DataTable)
            If dt Is Nothing Then
                MsgBox("Run a query in the query analyser first.")
                Exit Sub
            End If
            Dim sf As New SaveFileDialog
            sf.Filter = "JSON (*.json)|*.json"
            sf.FileName = "Query" & Now.ToString("ddMMMyyyyHHmmss") & ".json"
            If sf.ShowDialog() <> DialogResult.OK Then Exit Sub
            IO.File.WriteAllText(sf.FileName, Newtonsoft.Json.JsonConvert.SerializeObject(dt, Newtonsoft.Json.Formatting.Indented))
            MsgBox("Exported to " & sf.FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>The server's consistency check of this database; its findings go to the grid.</summary>
    Private Sub btncheckdb_Click(sender As Object, e As EventArgs) Handles btncheckdb.Click
        Me.Cursor = Cursors.WaitCursor
        Dim rs As New sqlControl
        rs.Open("DBCC CHECKDB WITH NO_INFOMSGS, TABLERESULTS")
        DvgData.DataSource = rs.sqlDT
        Me.Cursor = Cursors.Default
        If rs.Exception = "" Then MsgBox(IIf(rs.sqlDT.Rows.Count = 0, "No consistency errors found.", rs.sqlDT.Rows.Count & " findings, listed in the Query Analyser."))
    End Sub

    ''' <summary>A SQL login that can only read this company's database.</summary>
    Private Sub btnReadOnly_Click(sender As Object, e As EventArgs) Handles btnReadOnly.Click
        If txtUserNameDB.Text.Trim = "" Or txtPasswordDB.Text = "" Then
            MsgBox("Please enter the user name and password.")
            Exit Sub
        End If
        If RunMaintenance("DECLARE @s nvarchar(max) = N'CREATE LOGIN ' + QUOTENAME(@p0) + N' WITH PASSWORD = ' + QUOTENAME(@p1, '''') + N', CHECK_POLICY = OFF'; EXEC (@s)", txtUserNameDB.Text.Trim, txtPasswordDB.Text) AndAlso
           RunMaintenance("DECLARE @s nvarchar(max) = N'CREATE USER ' + QUOTENAME(@p0) + N' FOR LOGIN ' + QUOTENAME(@p0); EXEC (@s)", txtUserNameDB.Text.Trim) AndAlso
           RunMaintenance("DECLARE @s nvarchar(max) = N'ALTER ROLE db_datareader ADD MEMBER ' + QUOTENAME(@p0); EXEC (@s)", txtUserNameDB.Text.Trim) Then
            MsgBox("Read only user " & txtUserNameDB.Text.Trim & " created.")
        End If
    End Sub
#End Region

#Region "Maintenance"
    Private Sub btnClearTransactions_Click(sender As Object, e As EventArgs) Handles btnClearTransactions.Click
        If MsgBox("All transactions of the company will be cleared. Do you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If ClearTransactions() Then MsgBox("Transactions cleared.")
    End Sub

    ''' <summary>The transactions, then the masters (items, batches, added ledgers and groups...).</summary>
    Private Sub btnClearAllData_Click(sender As Object, e As EventArgs) Handles btnClearAllData.Click
        If MsgBox("All transactions and masters of the company will be cleared. Do you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If MsgBox("This cannot be undone. Are you sure?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ClearTransactions()
        Me.Cursor = Cursors.WaitCursor
        mdlDataMigration.ClearCompanyData(New sqlControl, Sub(s, b) Debug.WriteLine(s))
        Me.Cursor = Cursors.Default
        MsgBox("All data cleared.")
    End Sub

    ''' <summary>The user-log triggers of the masters and those of sales and purchase.</summary>
    Private Sub btnTrigger_Click(sender As Object, e As EventArgs) Handles btnTrigger.Click
        Me.Cursor = Cursors.WaitCursor
        userlogtrigger()
        CreateTransationTrigger("Sales")
        CreateTransationTrigger("Purchase")
        Me.Cursor = Cursors.Default
        NotifyIcon("Trigger Creation", "User log triggers created", 5000)
    End Sub

    ''' <summary>The stored procedures the vouchers cannot work without (ids, stock).</summary>
    Private Sub btnCriticalupdate_Click(sender As Object, e As EventArgs) Handles btnCriticalupdate.Click
        BtnSp_Click()
        NotifyIcon("Critical Update", "Database is Upgraded for stored procedures", 5000)
    End Sub

    ''' <summary>The upgrade pieces outside "Update database": procedures, merged views, log triggers.</summary>
    Private Sub btnOldupdate_Click(sender As Object, e As EventArgs) Handles btnOldupdate.Click
        Me.Cursor = Cursors.WaitCursor
        BtnSp_Click()
        CReatePrevYrMergedViews()
        userlogtrigger()
        Me.Cursor = Cursors.Default
        MsgBox("DONE")
    End Sub

    ''' <summary>Every ledger's current balance from its postings (run by "Update database" too).</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cnt As Integer = UpdateLedgerBalances("Select LID From tblLedger")
        Me.Cursor = Cursors.Default
        NotifyIcon("Ledger Balance", cnt & " ledger balances updated", 5000)
    End Sub

    ''' <summary>Recalculates only the ledgers whose stored balance differs from their postings.</summary>
    Private Sub BtnAccCurBalance_Click(sender As Object, e As EventArgs) Handles BtnAccCurBalance.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cnt As Integer = UpdateLedgerBalances("Select l.LID From tblLedger l Where abs(isnull(l.CurrentBalance,0) - isnull((Select sum(isnull(v.AmountD,0)) - sum(isnull(v.AmountC,0)) From tblVoucher v Where v.drlid = l.LID and isnull(v.optional,0) = 0),0)) > 0.001")
        Me.Cursor = Cursors.Default
        MsgBox(cnt & " ledger balances corrected.")
    End Sub

    ''' <summary>A second ledger with an alias already in use gets its LID added to the alias.</summary>
    Private Sub btnUpdateLedger_Click(sender As Object, e As EventArgs) Handles btnUpdateLedger.Click
        If RunMaintenance("Update tblLedger Set LAliasName = LAliasName + '-' + CAST(CAST(LID AS int) AS varchar(20)) Where Exists (Select 1 From tblLedger d Where d.LAliasName = tblLedger.LAliasName And d.LID < tblLedger.LID)") Then
            MsgBox("Duplicate ledger aliases updated.")
        End If
    End Sub

    ''' <summary>Ledgers with no state get Maharashtra.</summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim stateID As Long = Val(GetTableValue("tblStates", "StateID", " Where State='Maharashtra'") & "")
        If stateID <= 0 Then stateID = 27
        If RunMaintenance("Update tblLedger Set StateID=@p0 Where isnull(StateID,0)=0", stateID) Then MsgBox("State updated.")
    End Sub

    ''' <summary>A batch without a code takes the code part of its batch key (before '@').</summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        If RunMaintenance("Update tblItemStock Set BatchCode = left(BatchUnique, charindex('@', BatchUnique + '@') - 1) Where isnull(BatchCode,'') = '' And isnull(BatchUnique,'') <> ''") Then
            MsgBox("Batch codes updated.")
        End If
    End Sub

    ''' <summary>The Arabic item names of items that have none, from the translator.</summary>
    Private Sub btnArbic_Click(sender As Object, e As EventArgs) Handles btnArbic.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim rs As New sqlControl
            rs.Open("Select ItemID, ItemName From tblItemMaster Where isnull(ItemNameUniCode,'') = ''")
            Dim cnt As Integer = 0
            Do While Not rs.eof
                Dim strArabic As String = TranslatorArabic.TranslateText(rs("ItemName") & "", "en|ar")
                If RunMaintenance("Update tblItemMaster Set ItemNameUniCode=@p0 Where ItemID=@p1", strArabic, rs("ItemID")) Then cnt += 1
                rs.MoveNext()
                Application.DoEvents()
            Loop
            Me.Cursor = Cursors.Default
            MsgBox(cnt & " item names converted.")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Each customer's point balance in the previous company, as an opening point entry here.</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim prv As String = PreviousCompany()
        If prv = "" Then Exit Sub
        If RunMaintenance("Delete From tblCCardLedger Where isnull(InvID,0) = 0") AndAlso
           RunMaintenance("Insert Into tblCCardLedger (OfferID, CustomerID, DrPoint, CrPoint, BillAmount, InvID, Invdate, CCID, VchTypeID) " &
                          "Select 0, l.LID, sum(isnull(p.DrPoint,0)) - sum(isnull(p.CrPoint,0)), 0, 0, 0, @p0, 1, 0 From " & prv & "tblCCardLedger p " &
                          "Inner Join " & prv & "tblLedger o On o.LID = p.CustomerID Inner Join tblLedger l On l.LAliasName = o.LAliasName " &
                          "Group By l.LID Having sum(isnull(p.DrPoint,0)) - sum(isnull(p.CrPoint,0)) <> 0", DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate)) Then
            MsgBox("Customer points updated.")
        End If
    End Sub

    ''' <summary>Every batch of an item takes the item's sales rate in the previous company.</summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim prv As String = PreviousCompany()
        If prv = "" Then Exit Sub
        If RunMaintenance("Update tblItemStock Set Srate1 = o.SRate From tblItemStock Inner Join tblItemMaster i On i.ItemID = tblItemStock.ItemID " &
                          "Inner Join " & prv & "tblItemMaster o On o.ItemCode = i.ItemCode Where isnull(o.SRate,0) <> 0") Then
            MsgBox("Sales rates updated.")
        End If
    End Sub

    ''' <summary>The stock of the previous company's batches as the opening stock of the same batches here.</summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim prv As String = PreviousCompany()
        If prv = "" Then Exit Sub
        If MsgBox("The opening stock will be replaced by the stock of " & txtCompanyCode.Text & ". Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If RunMaintenance("Delete From tblItemHistory Where vchtypeid = 1005") AndAlso
           RunMaintenance("Insert Into tblItemHistory (vchtype, VchDate, refid, ItemId, qtyin, qtyout, batchcode, batchunique, BaseBatchUnique, expiry, vchtypeid, CCID, prate, srate, mrp, crate, blncancel) " &
                          "Select 'Opening Stock', @p0, 0, s.ItemID, case when o.qty > 0 then o.qty else 0 end, case when o.qty < 0 then -o.qty else 0 end, s.BatchCode, s.BatchUnique, s.BatchUnique, s.Expirydate, 1005, 1, s.Prate, s.Srate1, s.MRP, s.Crate, 0 " &
                          "From " & prv & "tblItemStock o Inner Join " & prv & "tblItemMaster oi On oi.ItemID = o.ItemID Inner Join tblItemMaster i On i.ItemCode = oi.ItemCode " &
                          "Inner Join tblItemStock s On s.ItemID = i.ItemID And s.BatchUnique = o.BatchUnique Where isnull(o.qty,0) <> 0", DateAdd(DateInterval.Day, -1, DCSApp.FyStartDate)) AndAlso
           StockFromHistory() Then
            MsgBox("Stock migrated.")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Items with no stock and no movement, with their batches.</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If MsgBox("All items without stock and without transactions will be deleted. Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim strCond As String = "isnull(Qty,0) = 0 And ItemID Not In (Select ItemId From tblItemHistory Where ItemId Is Not Null)"
        If RunMaintenance("Delete From tblItemStock Where ItemID In (Select ItemID From tblItemMaster Where " & strCond & ")") AndAlso
           RunMaintenance("Delete From tblItemMaster Where " & strCond) Then
            MsgBox("Items without stock cleared.")
        End If
    End Sub

    ''' <summary>The Bikram Sambat date of the vouchers that have none.</summary>
    Private Sub cmdConvertToVSDate_Click(sender As Object, e As EventArgs) Handles cmdConvertToVSDate.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cnt As Integer = 0
        For Each strTable As String In {"tblSales", "tblPurchase"}
            Dim rs As New sqlControl
            rs.Open("Select InvId, InvDate From " & strTable & " Where isnull(VsInvDate,'') = '' And InvDate Is Not Null")
            Do While Not rs.eof
                If RunMaintenance("Update " & strTable & " Set VsInvDate=@p0 Where InvId=@p1", GetNepaliDateStringValue(CDate(rs("InvDate"))), rs("InvId")) Then cnt += 1
                rs.MoveNext()
            Loop
        Next
        Me.Cursor = Cursors.Default
        MsgBox(cnt & " vouchers converted.")
    End Sub

    ''' <summary>Every voucher, posting and stock movement moved to the main cost centre.</summary>
    Private Sub cmdConvertToMain_Click(sender As Object, e As EventArgs) Handles cmdConvertToMain.Click
        If MsgBox("All transactions will be moved to the main cost centre. Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim blnOK As Boolean = True
        For Each strTable As String In {"tblSales", "tblPurchase", "tblStockJournal", "tblVoucher", "tblItemHistory"}
            blnOK = RunMaintenance("Update " & strTable & " Set CCID = 1 Where isnull(CCID,0) <> 1") And blnOK
        Next
        If blnOK Then MsgBox("Converted to main cost centre.")
    End Sub

    ''' <summary>Sends a test value to the LED8 customer display on the port given.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim strPort As String = InputBox("Customer display port", "LED8 Test", "COM1")
        If strPort = "" Then Exit Sub
        Dim led As New LED8CustomerDisplay(strPort, 2400, IO.Ports.StopBits.One, 8, LED8CustomerDisplay.CustomerDispiayType.Price)
        led.DisplayData("8888.88")
    End Sub

    ''' <summary>The CARD bank ledger card payments post to; voucher types without a card ledger get it.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim lid As Long = Val(GetTableValue("tblLedger", "LID", " Where LName='CARD'") & "")
        If lid <= 0 Then
            lid = GetMaxID("tblLedger", "LID", "", "")
            If Not RunMaintenance("Insert Into tblLedger (LID, LName, LAliasName, GroupName, AccountGroupID, OpBalance, CurrentBalance, Type, ActiveStatus, Blnbank, EntryDate, StateID) " &
                                  "Values (@p0, 'CARD', 'CARD', 'BANK ACCOUNTS', 16, 0, 0, 'Debit (Customers, Assets)', 1, 1, @p1, 32)", lid, DCSApp.AppDate) Then Exit Sub
        End If
        If RunMaintenance("Update tblVchType Set DEFCARDBANKID=@p0 Where isnull(DEFCARDBANKID,0)=0", lid) Then MsgBox("Card MOP added.")
    End Sub

    ''' <summary>Sets up the mobile reporting register when missing and turns the company's stock sync on.</summary>
    Private Sub CMDMOBILEDB_Click(sender As Object, e As EventArgs) Handles CMDMOBILEDB.Click
        Try
            Dim rs As New sqlControl
            rs.ShowExceptionAutomatically = False
            rs.Open("Select count(*) as Cnt From dcsStartup.dbo.tblMobileReportingAppStatus")
            If rs.Exception <> "" Then FnFillMobileApp()
            rs.Execute("enable trigger TrgMobileSyncStatusStock on tblitemhistory")
            AppSettingsManage("blnStockDisable", True, "0")
            MsgBox("Connected.")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Advanced checking"
    ''' <summary>Batches without a cost rate take their purchase rate.</summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        If RunMaintenance("Update tblItemStock Set Crate = Prate Where isnull(Crate,0) = 0 And isnull(Prate,0) <> 0") Then MsgBox("Cost rates updated.")
    End Sub

    ''' <summary>The sales rate of each batch from the same batch in the previous company.</summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim prv As String = PreviousCompany()
        If prv = "" Then Exit Sub
        If RunMaintenance("Update tblItemStock Set Srate1 = o.Srate1 From tblItemStock Inner Join tblItemMaster i On i.ItemID = tblItemStock.ItemID " &
                          "Inner Join " & prv & "tblItemMaster oi On oi.ItemCode = i.ItemCode Inner Join " & prv & "tblItemStock o On o.ItemID = oi.ItemID And o.BatchUnique = tblItemStock.BatchUnique") Then
            MsgBox("Srate1 updated from the old company.")
        End If
    End Sub

    ''' <summary>The previous company's quotations (orders with the prefix given) that this company lacks.</summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim prv As String = PreviousCompany()
        If prv = "" Then Exit Sub
        If RunMaintenance("Insert Into tblOrder Select * From " & prv & "tblOrder o Where isnull(o.Prefix,'') = @p0 And Not Exists (Select 1 From tblOrder x Where x.InvID = o.InvID)", txtprefix.Text.Trim) AndAlso
           RunMaintenance("Insert Into tblOrderItem Select * From " & prv & "tblOrderItem oi Where oi.InvID In (Select InvID From " & prv & "tblOrder Where isnull(Prefix,'') = @p0) And Not Exists (Select 1 From tblOrderItem x Where x.InvID = oi.InvID)", txtprefix.Text.Trim) Then
            MsgBox("Previous year quotations fetched.")
        End If
    End Sub

    ''' <summary>PLU numbers of the items renumbered from the start given, in item order.</summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim lngStart As Long = Val(txtIndex.Text)
        If lngStart <= 0 Then
            MsgBox("Please enter the index start.")
            Exit Sub
        End If
        Dim rs As New sqlControl
        rs.Open("Select ItemID From tblItemMaster Order By ItemID")
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = Math.Max(rs.RecordCount, 1)
        Do While Not rs.eof
            RunMaintenance("Update tblItemMaster Set PLUNo=@p0 Where ItemID=@p1", CStr(lngStart + rs.CurrentRow), rs("ItemID"))
            If ProgressBar1.Value < ProgressBar1.Maximum Then ProgressBar1.Value += 1
            rs.MoveNext()
            Application.DoEvents()
        Loop
        MsgBox("Reindex completed.")
    End Sub

    ''' <summary>Item and batch quantities from the stock history, and the item's MRP where it has none.</summary>
    Private Sub btnresaveitem_Click(sender As Object, e As EventArgs) Handles btnresaveitem.Click
        Me.Cursor = Cursors.WaitCursor
        If StockFromHistory() AndAlso RunMaintenance("Update tblItemMaster Set MRP = (Select max(s.MRP) From tblItemStock s Where s.ItemID = tblItemMaster.ItemID) Where isnull(MRP,0) = 0") Then
            MsgBox("Items resaved.")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Flags the vouchers of the chosen type in the period (only those of customers when ticked)
    ''' and has the voucher window save them again, as for integrity failures.
    ''' </summary>
    Private Sub btnFullSave_Click(sender As Object, e As EventArgs) Handles btnFullSave.Click
        Dim vchTypeID As Long = SelectedVchTypeID()
        If vchTypeID <= 0 Then Exit Sub
        Dim strTable As String = IIf(Val(cboVchtype.ItemDataString(cboVchtype.SelectedIndex)) = 2, "tblPurchase", "tblSales")
        If RunMaintenance("Update " & strTable & " Set IntegrityStatus='Integrity Checking failed' Where VchTypeID=@p0 And InvDate Between @p1 And @p2" &
                          IIf(chkResaveCustomerOfferOnly.Checked, " And isnull(LedgerId,0) > 101", ""), vchTypeID, dtpFrom.Value.Date, dtpTo.Value.Date) Then
            Button7_Click(sender, e)
        End If
    End Sub

    ''' <summary>Every item marked changed for the mobile sync.</summary>
    Private Sub btnSyncAllStock_Click(sender As Object, e As EventArgs) Handles btnSyncAllStock.Click
        If RunMaintenance("Insert Into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action, VchTypeId, RefId, SyncStatus, ItemID) " &
                          "Select 'Stock', 'Changed', getdate(), getdate(), '2Update', 0, 0, 0, ItemID From tblItemMaster") Then MsgBox("All stock queued for sync.")
    End Sub

    ''' <summary>The sales of the period marked changed for the mobile sync, so they are uploaded again.</summary>
    Private Sub btnTra_Click(sender As Object, e As EventArgs) Handles btnTra.Click
        If RunMaintenance("Insert Into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action, VchTypeId, RefId, SyncStatus) " &
                          "Select 'Sales', 'Changed', getdate(), getdate(), '1Insert', VchTypeID, InvId, 0 From tblSales Where InvDate Between @p0 And @p1", dtpFrom.Value.Date, dtpTo.Value.Date) Then
            MsgBox("Transactions queued for upload.")
        End If
    End Sub

    ''' <summary>Sales gross amounts as the sum of their lines (a line without one: quantity by rate).</summary>
    Private Sub cmdGrossAmt_Click(sender As Object, e As EventArgs) Handles cmdGrossAmt.Click
        If RunMaintenance("Update tblSalesItem Set GrossAmount = isnull(Qty,0) * isnull(Rate,0) Where GrossAmount Is Null") AndAlso
           RunMaintenance("Update tblSales Set GrossAmt = isnull((Select sum(isnull(si.GrossAmount,0)) From tblSalesItem si Where si.invid = tblSales.InvId),0)") Then
            MsgBox("Gross amounts updated.")
        End If
    End Sub

    ''' <summary>
    ''' The cost columns ticked, on the voucher kinds ticked, set from the batch's present cost
    ''' (tblItemStock): cost rate, base cost rate and their tax-inclusive forms.
    ''' </summary>
    Private Sub btnCostUpdation_Click(sender As Object, e As EventArgs) Handles btnCostUpdation.Click
        Dim lines As New List(Of String)
        If chkSales.Checked Then lines.Add("tblSalesItem")
        If chkPurchase.Checked Then lines.Add("tblPurchaseItem")
        If chkStocktransfer.Checked Then lines.Add("tblStockJournalItem")
        Dim cols As New List(Of String())
        If chkCrate.Checked Then cols.Add({"CRate", "crate", "s.Crate"})
        If chkBaseCrate.Checked Then cols.Add({"BaseCRate", "basebatchcrate", "s.Crate"})
        If chkCRateTaxInclusive.Checked Then cols.Add({"CRateTaxInclusive", "cratetaxinclusive", "s.CRateTaxInclusive"})
        If chkBaseCrateTaxInclusive.Checked Then cols.Add({"BaseCrateTaxInclusive", "basebatchcratetaxinclusive", "s.CRateTaxInclusive"})
        If cols.Count = 0 Or (lines.Count = 0 And Not chkOpening.Checked) Then
            MsgBox("Please tick the rates and the vouchers to update.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim blnOK As Boolean = True
        For Each strTable As String In lines
            blnOK = RunMaintenance("Update " & strTable & " Set " & String.Join(", ", cols.Select(Function(c) c(0) & " = " & c(2))) & " From " & strTable &
                                   " Inner Join tblItemStock s On s.ItemID = " & strTable & ".ItemId And s.BatchUnique = " & strTable & ".BatchUnique") And blnOK
        Next
        If chkOpening.Checked Then
            blnOK = RunMaintenance("Update tblItemHistory Set " & String.Join(", ", cols.Select(Function(c) c(1) & " = " & c(2))) & " From tblItemHistory" &
                                   " Inner Join tblItemStock s On s.ItemID = tblItemHistory.ItemId And s.BatchUnique = tblItemHistory.batchunique Where tblItemHistory.vchtypeid = 1005") And blnOK
        End If
        Me.Cursor = Cursors.Default
        If blnOK Then MsgBox("Cost updated.")
    End Sub

    ''' <summary>Touch-screen sales lines whose batch key no batch has take the key of the item's batch of that code.</summary>
    Private Sub btnTouchBatchPatch_Click(sender As Object, e As EventArgs) Handles btnTouchBatchPatch.Click
        Dim fix As String = " Set BatchUnique = (Select max(s.BatchUnique) From tblItemStock s Where s.ItemID = {0}.ItemId And s.BatchCode = {0}.BatchCode) " &
                            "Where Not Exists (Select 1 From tblItemStock s Where s.ItemID = {0}.ItemId And s.BatchUnique = {0}.BatchUnique) " &
                            "And Exists (Select 1 From tblItemStock s Where s.ItemID = {0}.ItemId And s.BatchCode = {0}.BatchCode)"
        If RunMaintenance("Update tblSalesItem" & String.Format(fix, "tblSalesItem")) AndAlso
           RunMaintenance("Update tblItemHistory" & String.Format(fix, "tblItemHistory") & " And tblItemHistory.vchtypeid In (Select VchTypeID From tblVchType Where ParentID = 1)") Then
            MsgBox("Batch keys patched.")
        End If
    End Sub

    ''' <summary>The country list, one row per region the system knows.</summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ListCountries()
        MsgBox("Countries listed.")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If MsgBox("All stored images (items, employees, reports) will be deleted. Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If RunMaintenance("Delete From tblImageData") Then MsgBox("Image data deleted.")
    End Sub

    Private Sub BtnClearIntegrity_Click(sender As Object, e As EventArgs) Handles BtnClearIntegrity.Click
        If RunMaintenance("Update tblSales Set IntegrityStatus='' Where IntegrityStatus='Integrity Checking failed'") AndAlso
           RunMaintenance("Update tblPurchase Set IntegrityStatus='' Where IntegrityStatus='Integrity Checking failed'") Then
            MsgBox("Integrity checking cleared.")
        End If
    End Sub

    ''' <summary>The stock history's triggers on or off, as ticked.</summary>
    Private Sub btnEnableDisableTrigger_Click(sender As Object, e As EventArgs) Handles btnEnableDisableTrigger.Click
        If RunMaintenance(IIf(chkEnableTriger.Checked, "Enable", "Disable") & " Trigger ALL On tblItemHistory") Then
            MsgBox("Triggers " & IIf(chkEnableTriger.Checked, "enabled.", "disabled."))
        End If
    End Sub

    ''' <summary>Purchase lines point at the stock row of their batch again.</summary>
    Private Sub btncorrectstockidissue_Click(sender As Object, e As EventArgs) Handles btncorrectstockidissue.Click
        If RunMaintenance("Update tblPurchaseItem Set ItemStockID = s.ItemStockID From tblPurchaseItem Inner Join tblItemStock s On s.ItemID = tblPurchaseItem.ItemId And s.BatchUnique = tblPurchaseItem.BatchUnique " &
                          "Where isnull(tblPurchaseItem.ItemStockID,0) <> s.ItemStockID") Then MsgBox("Purchase entries corrected.")
    End Sub

    ''' <summary>A FlexPrint print format for every active voucher type that has none.</summary>
    Private Sub btnFlexpirnt_Click(sender As Object, e As EventArgs) Handles btnFlexpirnt.Click
        If RunMaintenance("Insert Into tblReportXML (ReportName, vchtypeID, isBarcode, BlnShowSerialNo, blnShowDescription, blnDontSplitItemToNextLine) " &
                          "Select 'FlexPrint', VchTypeID, 0, 0, 0, 0 From tblVchType v Where ActiveStatus = 1 And Not Exists (Select 1 From tblReportXML r Where r.vchtypeID = v.VchTypeID And r.ReportName = 'FlexPrint')") Then
            MsgBox("FlexPrint added to vouchers.")
        End If
    End Sub

    ''' <summary>The chosen voucher type no longer locks its MOP, tax mode, agent, price list, salesman or print.</summary>
    Private Sub btnUnlock_Click(sender As Object, e As EventArgs) Handles btnUnlock.Click
        Dim vchTypeID As Long = SelectedVchTypeID()
        If vchTypeID <= 0 Then Exit Sub
        If RunMaintenance("Update tblVchType Set BLNLOCKMOP=0, BLNLOCKTAXMODE=0, BLNLOCKAGENT=0, BLNLOCKPRICELIST=0, BLNLOCKSALESMAN=0, BLNLOCKPRINT=0, BLNLOCKPRINT2=0 Where VchTypeID=@p0", vchTypeID) Then
            MsgBox(cboVchtype.Text & " unlocked.")
        End If
    End Sub

    ''' <summary>The chosen voucher type's general settings back to those of its parent type.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim vchTypeID As Long = SelectedVchTypeID()
        If vchTypeID <= 0 Then Exit Sub
        If Val(cboVchtype.ItemDataString(cboVchtype.SelectedIndex)) = vchTypeID Then
            MsgBox("A main voucher type has no parent settings to reset to.")
            Exit Sub
        End If
        If RunMaintenance("Delete From tblvchtypeGenSettings Where VchTypeID=@p0", vchTypeID) Then
            updateVchtypeSettings()
            MsgBox(cboVchtype.Text & " settings reset.")
        End If
    End Sub

    ''' <summary>New batch codes start again from the year-and-month scheme.</summary>
    Private Sub btnBatchCodeReset_Click(sender As Object, e As EventArgs) Handles btnBatchCodeReset.Click
        AppSettingsManage("BatchcodePrefix", True, "<YEARMONTH>")
        DCSApp.StrbatchcodePrefix = "<YEARMONTH>"
        MsgBox("Batch code reset.")
    End Sub

    ''' <summary>The balances of every ledger the chosen voucher type posts to.</summary>
    Private Sub ResaveAccounts_Click(sender As Object, e As EventArgs) Handles ResaveAccounts.Click
        Dim vchTypeID As Long = SelectedVchTypeID()
        If vchTypeID <= 0 Then Exit Sub
        MsgBox(UpdateLedgerBalances("Select Distinct drlid From tblVoucher Where vchtypeid=@p0", vchTypeID) & " ledgers resaved.")
    End Sub

    Private Sub BtnStockPatch_Click(sender As Object, e As EventArgs) Handles BtnStockPatch.Click
        Me.Cursor = Cursors.WaitCursor
        If StockFromHistory() Then MsgBox("Stock updated.")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>The chosen voucher type's default print formats cleared.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim vchTypeID As Long = SelectedVchTypeID()
        If vchTypeID <= 0 Then Exit Sub
        If RunMaintenance("Update tblVchType Set DEFPRINTID=0, DEFPRINTID2=0, BLNLOCKPRINT=0, BLNLOCKPRINT2=0 Where VchTypeID=@p0", vchTypeID) Then
            MsgBox("Print settings of " & cboVchtype.Text & " cleared.")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Creates in a fresh company database the procedures, triggers, views and functions that
    ''' the maintenance buttons create; views are made twice, since some read views made after them.
    ''' </summary>
    Friend Sub CreateDatabaseObjects()
        BtnSp_Click()
        btnVoucher_Click(Me, EventArgs.Empty)
        cmdUpdateDatabase_Click(Me, EventArgs.Empty)
        btnViews_Click(Me, EventArgs.Empty)
        btnViews_Click(Me, EventArgs.Empty)
    End Sub

End Class
