Imports System.Data.SqlClient

Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

#Region "Wizard"
    ''' <summary>
    ''' A new server or client empties the company list; the source company must be chosen again.
    ''' </summary>
    Private Function ClearCompany() As Task
        cmbCompany.Items.Clear()
        cmbCompany.Text = ""
        lblConnectionStatus.Text = "Not Connected"
        picCompanyConnect.Image = My.Resources.DB_Disconnect
        Return Task.CompletedTask
    End Function

    ''' <summary>
    ''' The reverse of MoveForward: migrate to import data, import data to the Excel or connection
    ''' step of the chosen type, and either of those to the welcome tab.
    ''' </summary>
    Private Async Function MoveBackward() As Task
        If tabMigration.SelectedTab Is tpgMigrate Then
            tabMigration.SelectedTab = tpgImportData
        ElseIf tabMigration.SelectedTab Is tpgImportData Then
            If mMigrationType = "ExcelMigration" Then
                tabMigration.SelectedTab = tpgExcel
            Else
                tabMigration.SelectedTab = tpgConnection
            End If
        Else
            tabMigration.SelectedTab = tpgWelcome
        End If
        tabMigration.SelectedTab.Select()
        If tabMigration.SelectedTab Is tpgWelcome Then btnPrevious.Enabled = False
        Await AddLog("Moved back to " & tabMigration.SelectedTab.Text, False)
    End Function

    ''' <summary>
    ''' Fetches the rows of the chosen migration type into the validation grid: a spreadsheet, or
    ''' the chosen company of the source server read through OldCn. A .csv file is read here; other
    ''' spreadsheets go through ImportFromExcel. Saving to the temporary table is offered only
    ''' after a fetch that worked.
    ''' </summary>
    Private Sub LoadDataFromCompany()
        Try
            btnImportToTempTable.Enabled = False
            Dim blnLoaded As Boolean = False
            If mMigrationType = "ExcelMigration" Then
                If txtExcelFile.Text.Trim = "" Then
                    MsgBox("Please choose the excel file to proceed.")
                ElseIf IO.Path.GetExtension(txtExcelFile.Text).ToLower = ".csv" Then
                    dgvExcel.DataSource = mdlDataMigration.HeadingFixed(mdlDataMigration.ReadSheet(txtExcelFile.Text))
                    blnLoaded = True
                Else
                    blnLoaded = ImportFromExcel()
                End If
                If blnLoaded AndAlso dgvExcel.Columns.Contains("ItemCode") AndAlso dgvExcel.Columns.Contains("BatchCode") AndAlso dgvExcel.Columns.Contains("MRP") Then ValidateItems()
            Else
                If cmbCompany.SelectedIndex < 0 Then
                    MsgBox("Please choose a company to proceed.")
                    Exit Sub
                End If
                ' The source company sits on the server typed above, reached with this program's login.
                Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
                csb.DataSource = cmbServer.Text
                csb.InitialCatalog = cmbCompany.ItemDataString(cmbCompany.SelectedIndex)
                OldConnectionString = csb.ConnectionString
                OldCn = New sqlControl(OldConnectionString, True)
                dgvExcel.DataSource = Nothing
                DgvStockItm.DataSource = Nothing
                Select Case mMigrationType
                    Case "IBIZ STD 5.4"
                        blnLoaded = ImportFromStd54()
                    Case "IBIZ STD 5.4 Dubai"
                        blnLoaded = ImportFromStd54Dubai()
                    Case "IBIZ ERP 2.7", "IBIZ ERP 4.5"
                        blnLoaded = ImportFromStdERP()
                    Case "IBIZ PRO"
                        blnLoaded = ImportFromPRO()
                End Select
            End If
            btnImportToTempTable.Enabled = blnLoaded
            If blnLoaded Then AddLog(dgvExcel.RowCount & " rows fetched for " & mMigrationType, False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The files of a migration made of several spreadsheets, each staged in the temporary table
    ''' its heading names (see mdlDataMigration.StageSheet); item rows then move to MigrateData and
    ''' ledger rows to MigrateDataLedger, where the migration reads them.
    ''' </summary>
    Private Sub ImportToTempTableExcelMultiple()
        Try
            Dim op As New OpenFileDialog
            op.Title = "Select the migration files"
            op.Multiselect = True
            op.Filter = "Spreadsheets (*.csv;*.xls)|*.csv;*.xls;*.xlsx|All files (*.*)|*.*"
            If op.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim log As mdlDataMigration.MigrationLog = Sub(s, b) AddLog(s, b)
            Dim blnItems As Boolean = False, blnLedgers As Boolean = False
            cn.Execute("Delete from MigrateStkTmp")
            For Each strFile As String In op.FileNames
                Try
                    Select Case mdlDataMigration.StageSheet(cn, strFile, log, "MigrateDataTmp", "MigrateStkTmp", "MigrateDataLedgerTmp")
                        Case "MigrateDataTmp" : blnItems = True
                        Case "MigrateDataLedgerTmp" : blnLedgers = True
                    End Select
                Catch ex As Exception
                    AddLog(ex.Message & " [" & strFile & "]", True)
                End Try
            Next
            If blnItems Then
                cn.Execute("Delete from MigrateData")
                fillmigratetable()
                DCSApp.ExcelSeltype = "Item"
            End If
            If blnLedgers Then
                mdlDataMigration.EnsureStagingTables(cn, log)
                cn.Execute("Delete from MigrateDataLedger")
                cn.Execute("Insert Into MigrateDataLedger (LName,LAliasName,GroupName,OpBalance,Address,Phone,Email,MobileNo,StateID,CurrentBalance,LedgerNameUnicode," &
                           "LedgerAliasNameUnicode,BankAccountNo,BankIFSCCode,StateCode,GSTNo) Select LName,LAliasName,GroupName,OpBalance,Address,Phone,Email,MobileNo," &
                           "StateID,CurrentBalance,LedgerNameUnicode,LedgerAliasNameUnicode,BankAccountNo,BankIFSCCode,StateCode,GSTNo From MigrateDataLedgerTmp")
                If Not blnItems Then DCSApp.ExcelSeltype = "Ledger"
            End If
            Dim rs As New sqlControl
            rs.Open(IIf(blnItems Or Not blnLedgers, "Select * from MigrateData", "Select * from MigrateDataLedger"))
            dgvExcel.DataSource = rs.sqlDT
            lblImportStatus.Text = "Loaded " & rs.RecordCount & " records from the files"
            If rs.RecordCount > 0 Then
                lblTempMigration.Text = "Data found in temporary table. Open temporary table and fill imported data."
                btnOpenMigration.Enabled = True
                btnNext.Enabled = True
            End If
            AddLog("Multiple file import completed", False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Validation"
    ''' <summary>
    ''' The ERP and STD 5.4 sources give one row per item here and their batches in the stock grid.
    ''' Items are counted and checked (a '%' anywhere, a repeated item code); batches, quantity and
    ''' stock values come from the stock grid.
    ''' </summary>
    Private Async Function ValidateItemsERP54() As Task
        Dim TotalItems As Double = 0, TotalBatches As Double = 0, TotalQty As Double = 0
        Dim TotalMRPVal As Double = 0, TotalPrateVal As Double = 0, TotalCrateVal As Double = 0
        Try
            lblImportStatus.Text = "Verifying and Calculating Data"
            Application.DoEvents()
            Dim codes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To dgvExcel.Rows.Count - 1
                If dgvExcel.Rows(i).IsNewRow Then Continue For
                dgvExcel.Rows(i).Tag = ""
                If i >= dgvExcel.Rows.Count / 2 Then pbTemp.Value = 80 Else pbTemp.Value = 60
                For j As Integer = 0 To dgvExcel.Columns.Count - 1
                    If (dgvExcel(j, i).Value & "").ToString.Contains("%") Then
                        Await MarkDuplicateRow(i, "Invalid character % in column <" & dgvExcel.Columns(j).Name & "> item : '" & dgvExcel(j, i).Value.ToString & "' ; Row : " & i.ToString)
                        Exit For
                    End If
                Next
                Dim code As String = (dgvExcel("ItemCode", i).Value & "").ToString
                If code = "" Then Continue For
                If codes.Add(code) Then
                    TotalItems += 1
                Else
                    Await MarkDuplicateRow(i, "Duplicate item ; ItemCode : " & code)
                End If
            Next
            For Each r As DataGridViewRow In DgvStockItm.Rows
                If r.IsNewRow Then Continue For
                Dim qty As Double = Val(r.Cells("Qty").Value & "")
                TotalBatches += 1
                TotalQty += qty
                TotalMRPVal += qty * Val(r.Cells("Mrp").Value & "")
                TotalPrateVal += qty * Val(r.Cells("Prate").Value & "")
                TotalCrateVal += qty * Val(r.Cells("Crate").Value & "")
            Next
            pbTemp.Value = 100
            lblImportStatus.Text = "Items : " & TotalItems & "; Batches : " & TotalBatches & "; Qty : " & TotalQty & "; MRPValue : " & TotalMRPVal & "; PRateValue : " & TotalPrateVal & "; CRateValue : " & TotalCrateVal
            Await AddLog(lblImportStatus.Text)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>The PRO source gives a row per item and batch with its quantity, as STD 5.4 does.</summary>
    Private Async Function ValidateItemstd54Pro() As Task
        Await ValidateItemstd54()
    End Function
#End Region

#Region "Migration steps"
    ''' <summary>Clears the company's transactions and the masters the migration refills.</summary>
    Private Sub fnClearTransation()
        mdlDataMigration.ClearCompanyData(cn, Sub(s, b) AddLog(s, b))
    End Sub

    Private Sub FnCreateCostCentre()
        mdlDataMigration.CreateCostCentres(cn, Sub(s, b) AddLog(s, b))
    End Sub

    Private Sub fnCreateLedgerMaster()
        mdlDataMigration.CreateLedgers(cn, Sub(s, b) AddLog(s, b), pbSubMigration)
    End Sub

    ''' <summary>The PRO edition never clears; its ledgers join or update those of the company.</summary>
    Private Sub fnCreateLedgerMasterPro()
        mdlDataMigration.CreateLedgers(cn, Sub(s, b) AddLog(s, b), pbSubMigration)
    End Sub

    Private Sub fnCreateItemMaster()
        mdlDataMigration.CreateItems(cn, Sub(s, b) AddLog(s, b), pbSubMigration)
    End Sub

    ''' <summary>The spreadsheet's items; the staged rows carry their own batch mode and unit.</summary>
    Private Sub fnCreateItemMasterPro()
        mdlDataMigration.CreateItems(cn, Sub(s, b) AddLog(s, b), pbSubMigration)
    End Sub

    ''' <summary>The spreadsheet's rows are the batches, each with its opening quantity.</summary>
    Private Sub FnCreateBatch()
        mdlDataMigration.CreateBatchesFromItems(cn, Sub(s, b) AddLog(s, b), False, pbSubMigration)
    End Sub

    ''' <summary>The ERP and STD 5.4 batches keep the batch key of the source company.</summary>
    Private Sub FnCreateBatchERP()
        mdlDataMigration.CreateBatchesFromStock(cn, Sub(s, b) AddLog(s, b), True, pbSubMigration)
    End Sub

    ''' <summary>The PRO batches are keyed by their code alone there, so the key is built here.</summary>
    Private Sub FnCreateBatchPro()
        mdlDataMigration.CreateBatchesFromStock(cn, Sub(s, b) AddLog(s, b), False, pbSubMigration)
    End Sub

    ''' <summary>PRO keeps the rates on the HSN code, so a code is kept once per tax class.</summary>
    Private Sub FnCrateHSNCODEpro()
        mdlDataMigration.CreateHsnCodesByTaxClass(cn, Sub(s, b) AddLog(s, b))
    End Sub

    ''' <summary>
    ''' The whole migration of the STD 5.4 Dubai source: confirmation and clearing unless amending,
    ''' the masters in the order of the other editions, the items, and the staged rows as batches
    ''' with their stock (this source reads a row per item and batch), then the migrated items.
    ''' </summary>
    Private Async Function MigrateFromTempTable54Dubai() As Task
        pbMigrate.Value = 0
        pbMigrate.Maximum = 100
        If Not tgsAmendData.Checked Then
            If MsgBox("All masters and transactions will be cleared from the company. Are you sure to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                pbMigrate.Value = 100
                MsgBox("You can change the option from the bottom left of the window and try again.")
                Exit Function
            End If
            lblMigrateStatus.Text = "Clearing Data"
            fnClearTransation()
            pbMigrate.Value = 10
        End If
        lblMigrateStatus.Text = "Cost centre migrating"
        FnCreateCostCentre()
        pbMigrate.Value = 20
        lblMigrateStatus.Text = "Unit migrating"
        Await FnCrateUnit()
        pbMigrate.Value = 30
        lblMigrateStatus.Text = "Category migrating"
        Await FnCrateCategory()
        pbMigrate.Value = 40
        lblMigrateStatus.Text = "Taxclass migrating."
        Await FnCrateTaxClassID()
        pbMigrate.Value = 50
        lblMigrateStatus.Text = "Manufacturer migrating."
        Await FnCrateManufacture()
        pbMigrate.Value = 60
        lblMigrateStatus.Text = "HSNCODE migrating."
        Await FnCrateHSNCODE()
        pbMigrate.Value = 70
        lblMigrateStatus.Text = "Item Master migrating."
        fnCreateItemMaster()
        pbMigrate.Value = 85
        lblMigrateStatus.Text = "Batchcode migrating."
        FnCreateBatch()
        pbMigrate.Value = 100
        lblMigrateStatus.Text = "Filling migrated data."
        Application.DoEvents()
        Dim rs As New sqlControl
        rs.Open("Select * from tblitemmaster order by itemcode")
        dgvMigrationTable.DataSource = rs.sqlDT
        dgvMigrationTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        lblMigrateStatus.Text = "Migration completed"
    End Function
#End Region

#Region "Handlers"
    Private Sub btnBrowseExcelFile_Click(sender As Object, e As EventArgs) Handles btnBrowseExcelFile.Click
        Dim op As New OpenFileDialog
        op.Title = "Select the migration file"
        op.Filter = "Spreadsheets (*.csv;*.xls)|*.csv;*.xls;*.xlsx|All files (*.*)|*.*"
        If op.ShowDialog() = DialogResult.OK Then
            txtExcelFile.Text = op.FileName
            AddLog("Chosen file " & op.FileName, False)
        End If
    End Sub

    ''' <summary>
    ''' "Validate Data": saves the fetched rows to the temporary tables the migration reads, and
    ''' notes whether items or ledgers were staged, which the migration step goes by.
    ''' </summary>
    Private Async Sub btnImportToTempTable_Click(sender As Object, e As EventArgs) Handles btnImportToTempTable.Click
        Try
            Dim items As DataTable = TryCast(dgvExcel.DataSource, DataTable)
            If items Is Nothing OrElse items.Rows.Count = 0 Then
                MsgBox("There is no data to save. Please fetch the data first.")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            lblImportStatus.Text = "Saving data to temporary table"
            If Not items.Columns.Contains("LName") Then Await AddMigrateDataColumns()
            DCSApp.ExcelSeltype = mdlDataMigration.StageGrids(cn, items, TryCast(DgvStockItm.DataSource, DataTable), Sub(s, b) AddLog(s, b))
            lblImportStatus.Text = items.Rows.Count & " records saved to temporary table"
            lblTempMigration.Text = "Data found in temporary table. Open temporary table and fill imported data."
            btnOpenMigration.Enabled = True
            btnNext.Enabled = True
            Me.Cursor = Cursors.Default
            Await AddLog("Data saved to temporary table", False)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Shows the rows left in the temporary table, so an earlier migration can go on.</summary>
    Private Sub btnOpenMigration_Click(sender As Object, e As EventArgs) Handles btnOpenMigration.Click
        Try
            Dim rs As New sqlControl
            rs.Open("Select * from MigrateData")
            dgvExcel.DataSource = rs.sqlDT
            DCSApp.ExcelSeltype = "Item"
            lblImportStatus.Text = "Loaded " & rs.RecordCount & " records from temporary table"
            btnNext.Enabled = rs.RecordCount > 0
            AddLog("Opened temporary table", False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCompany.SelectedIndexChanged
        If cmbCompany.SelectedIndex < 0 Then Exit Sub
        lblConnectionStatus.Text = "Selected " & cmbCompany.Text
        picCompanyConnect.Image = My.Resources.DB_Connect
        btnNext.Enabled = True
        AddLog("Chosen company " & cmbCompany.Text, False)
    End Sub

    Private Sub cmbServer_TextChanged(sender As Object, e As EventArgs) Handles cmbServer.TextChanged
        ClearCompany()
    End Sub
#End Region

End Class
