' Drives a wizard that moves items, batches and ledgers from a spreadsheet, or from a company on a
' source server, into the current company. SetDefaultMigrationCellStyle stores the clicked type in
' mMigrationType, and MoveForward and MoveBackward step through the tabs: welcome, Excel or
' connection, import data, migrate. btnConnect_Click lists the source companies, and
' LoadDataFromCompany fetches rows into dgvExcel (batches into DgvStockItm), with ValidateItems
' checking spreadsheet rows. btnImportToTempTable_Click or btnMultipleExcel_Click stage the rows
' and set DCSApp.ExcelSeltype, which btnMigrate_Click reads to choose between the ledger path and
' the item path. AddLog records every step on screen and, when the log file exists, in that file.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmDataMigration1
    Inherits System.Windows.Forms.Form

#Region "Log"
    ''' <summary>
    ''' Adds a timestamped entry to the on-screen log (errors in red) and, when the log file exists,
    ''' appends it there too. Logging never throws to the caller.
    ''' </summary>
    Private Async Function AddLog(ByVal strLog As String, Optional ByVal blnError As Boolean = False) As Task
        Try
            ' The date is the application's working date (DCSApp.AppDate), not necessarily today,
            ' while the time comes from the clock. "hh" is the 12-hour hour with no AM/PM marker,
            ' so 01:05 and 13:05 both appear as 01:05.
            Dim strDateTime As String = Format(DCSApp.AppDate, "dd-MMM-yyyy") & " " & Format(TimeOfDay, "hh:mm:ss")
            ' The grid gets its two columns (time, text) on the first call, so the log needs no
            ' designer columns.
            If dgvLog.ColumnCount < 2 Then dgvLog.ColumnCount = 2
            dgvLog.RowHeadersVisible = False
            Dim r As Integer = dgvLog.Rows.Add(New Object() {strDateTime, strLog})
            dgvLog.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ' Scrolls to the new row so the latest entry stays in view.
            dgvLog.FirstDisplayedScrollingRowIndex = r
            If blnError Then
                dgvLog(0, r).Style.BackColor = Color.Red
                dgvLog(1, r).Style.BackColor = Color.Red
            End If
            ' The file is written only when it already exists; the Load handler creates it before
            ' the first entry. The writer is opened once in append mode and then reused through
            ' objStreamWriter.
            If File.Exists(LogFileName) Then
                If objStreamWriter Is Nothing Then objStreamWriter = New StreamWriter(LogFileName, True)
                If blnError Then Await objStreamWriter.WriteLineAsync("**********Error Line Starts***************")
                ' Appending Environment.NewLine before WriteLineAsync adds its own line end, so
                ' each entry is followed by a blank line in the file.
                Await objStreamWriter.WriteLineAsync(strDateTime & "   " & strLog & Environment.NewLine)
                If blnError Then Await objStreamWriter.WriteLineAsync("**********Error Line Ends***************")
            End If
            ' The first entry stays; above 100 rows the oldest after it goes.
            If dgvLog.Rows.Count > 100 Then dgvLog.Rows.RemoveAt(1)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>A grid row that fails validation: its reason on the Tag (the tooltip), red, logged.</summary>
    Private Sub MarkRow(ByVal i As Integer, ByVal Message As String)
        ' The Tag carries the reason for the row. ValidateItems and ValidateItemsERP54 reset every
        ' Tag to "" at the start of a pass, so the message always comes from the latest pass.
        dgvExcel.Rows(i).Tag = Message
        ' AddLog is not awaited. Its grid row is added before the call returns, while the file
        ' write may finish later.
        AddLog(Message, True)
        ' Every cell of the row is painted red, so the whole row stands out in the grid.
        For j As Integer = 0 To dgvExcel.Columns.Count - 1
            dgvExcel(j, i).Style.BackColor = Color.Red
        Next
    End Sub
#End Region

#Region "Wizard"
    ''' <summary>
    ''' Called before companies are listed and whenever the server text or the migration type
    ''' changes, so a company from an earlier server or type cannot stay selected.
    ''' </summary>
    Private Sub ClearCompany()
        cmbCompany.Items.Clear()
        cmbCompany.Text = ""
        lblConnectionStatus.Text = "Not Connected"
        picCompanyConnect.Image = My.Resources.DB_Disconnect
    End Sub

    ''' <summary>
    ''' Takes the migration type of the clicked row. A different type sends the wizard back to the
    ''' welcome tab, so its connection and import steps are taken again.
    ''' </summary>
    Private Async Function SetDefaultMigrationCellStyle() As Task
        ' With no selected cell the type becomes empty, which MoveForward and btnMigrate_Click
        ' both reject.
        If dgvMigrationType.SelectedCells.Count = 0 Then
            mMigrationType = ""
            Exit Function
        End If
        Dim selected As String = dgvMigrationType.SelectedCells(0).Value & ""
        ' Clicking the same type again leaves the wizard where it is; only a different type resets
        ' it to the welcome tab with Next enabled.
        If mMigrationType <> selected Then
            Await AddLog("Changed migration type", False)
            tabMigration.SelectedTab = tpgWelcome
            ClearCompany()
            btnPrevious.Enabled = False
            btnNext.Enabled = True
        End If
        mMigrationType = selected
    End Function

    ''' <summary>
    ''' One tab per call: welcome to Excel (spreadsheet) or connection (another company), either of
    ''' those to import data, and import data to migrate.
    ''' </summary>
    Private Async Function MoveForward() As Task
        ' An empty type is logged as an error and nothing moves.
        If mMigrationType = "" Then
            Await AddLog("Invalid migration type", True)
            MsgBox("Please select a valid migration type.", MsgBoxStyle.Critical)
            Exit Function
        End If
        If tabMigration.SelectedTab Is tpgWelcome Then
            Select Case mMigrationType
                Case "ExcelMigration"
                    tabMigration.SelectedTab = tpgExcel
                ' Every source-server type goes to the connection tab. The Dubai variant differs
                ' only later, in how it is fetched and how its batches are made.
                Case "IBIZ STD 5.4", "IBIZ ERP 2.7", "IBIZ PRO", "IBIZ ERP 4.5", "IBIZ STD 5.4 Dubai"
                    tabMigration.SelectedTab = tpgConnection
                ' Any other type stops here without a log entry.
                Case Else
                    MsgBox("Please select a valid migration type.", MsgBoxStyle.Critical)
                    Exit Function
            End Select
            Await AddLog("Chosen " & mMigrationType & " Migration", False)
        ElseIf tabMigration.SelectedTab Is tpgExcel Or tabMigration.SelectedTab Is tpgConnection Then
            ' The log names the file or the company the rows will come from.
            Await AddLog("Started Fetching Data From <" & IIf(mMigrationType = "ExcelMigration", txtExcelFile.Text, cmbCompany.Text) & ">", False)
            tabMigration.SelectedTab = tpgImportData
            btnImportData.Text = "Refresh Data From <" & IIf(mMigrationType = "ExcelMigration", "Excel", cmbCompany.Text) & ">"
            btnImportToTempTable.Visible = True
            ' Saving stays off until LoadDataFromCompany reports a successful fetch, which is what
            ' enables it.
            btnImportToTempTable.Enabled = False
            ' Next is already allowed when the temporary table holds rows from an earlier run. The
            ' label text is set by the Load handler, btnImportToTempTable_Click and
            ' btnMultipleExcel_Click, so earlier staging can be migrated without fetching again.
            btnNext.Enabled = lblTempMigration.Text.Contains("Data found in temporary table")
        ElseIf tabMigration.SelectedTab Is tpgImportData Then
            Await AddLog("Entered Importing Process", False)
            tabMigration.SelectedTab = tpgMigrate
            ' Next is off on the last tab; the migration itself starts from btnMigrate.
            btnNext.Enabled = False
        End If
        tabMigration.SelectedTab.Select()
    End Function

    ''' <summary>
    ''' Reverses MoveForward one tab per call: migrate goes to import data, import data goes to the
    ''' Excel or connection tab of the type, and either of those (or welcome itself) goes to
    ''' welcome.
    ''' </summary>
    Private Async Function MoveBackward() As Task
        If tabMigration.SelectedTab Is tpgMigrate Then
            tabMigration.SelectedTab = tpgImportData
        ElseIf tabMigration.SelectedTab Is tpgImportData Then
            tabMigration.SelectedTab = IIf(mMigrationType = "ExcelMigration", tpgExcel, tpgConnection)
        Else
            tabMigration.SelectedTab = tpgWelcome
        End If
        tabMigration.SelectedTab.Select()
        ' The first tab has no previous step, so the Previous button is switched off there.
        If tabMigration.SelectedTab Is tpgWelcome Then btnPrevious.Enabled = False
        Await AddLog("Moved back to " & tabMigration.SelectedTab.Text, False)
    End Function

    ''' <summary>
    ''' Fetches the rows of the chosen migration type into the validation grid, from the spreadsheet
    ''' or from the chosen company of the source server (read through OldCn with this program's
    ''' login).
    ''' </summary>
    Private Sub LoadDataFromCompany()
        Try
            btnImportToTempTable.Enabled = False
            Dim blnLoaded As Boolean = False
            If mMigrationType = "ExcelMigration" Then
                If txtExcelFile.Text.Trim = "" Then
                    MsgBox("Please choose the excel file to proceed.")
                    Exit Sub
                End If
                ' A fetch counts only if ImportFromExcel returns True and at least one row
                ' arrived. AndAlso skips the row count when the import fails, and an empty sheet
                ' leaves saving disabled.
                blnLoaded = ImportFromExcel() AndAlso dgvExcel.RowCount > 0
                ' Validation runs only when the sheet has ItemCode, BatchCode and MRP columns,
                ' because ValidateItems reads them by name. A sheet without them, such as a ledger
                ' sheet, is fetched without these checks.
                If blnLoaded AndAlso dgvExcel.Columns.Contains("ItemCode") AndAlso dgvExcel.Columns.Contains("BatchCode") AndAlso dgvExcel.Columns.Contains("MRP") Then ValidateItems()
            Else
                If cmbCompany.SelectedIndex < 0 Then
                    MsgBox("Please choose a company to proceed.")
                    Exit Sub
                End If
                ' The source connection copies this program's own connection settings and swaps
                ' only the server and the database, so the source server must accept the same
                ' login.
                Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
                csb.DataSource = cmbServer.Text
                ' The database name is the chosen entry's ItemDataString, stored when
                ' btnConnect_Click filled the list.
                csb.InitialCatalog = cmbCompany.ItemDataString(cmbCompany.SelectedIndex)
                OldConnectionString = csb.ConnectionString
                ' OldCn is replaced on every fetch, so the import functions always read the
                ' company chosen now.
                OldCn = New sqlControl(OldConnectionString, True)
                ' Both grids are cleared first, so a failed import cannot leave the previous
                ' company's rows behind to be staged.
                dgvExcel.DataSource = Nothing
                DgvStockItm.DataSource = Nothing
                ' A type missing from this list leaves blnLoaded False, so saving stays disabled.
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
            ' The fetched row count is logged only after a successful fetch.
            If blnLoaded Then AddLog(dgvExcel.RowCount & " rows fetched for " & mMigrationType, False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the chosen spreadsheet into the grid: a .csv file directly, other files through the Jet
    ''' provider's first sheet. The template's heading row (row 6) becomes the column names.
    ''' </summary>
    Private Function ExcelMigration(StrPath As String) As Task
        Try
            ' ReadSheet reads the file, then HeadingFixed turns the template's heading row into
            ' column names.
            dgvExcel.DataSource = mdlDataMigration.HeadingFixed(mdlDataMigration.ReadSheet(StrPath))
            ' The grid is shown and enabled only after the read succeeds; on an exception it is
            ' left as it was and a warning is shown.
            dgvExcel.Visible = True
            dgvExcel.Enabled = True
            AddLog("Imported " & dgvExcel.RowCount & " rows from " & StrPath, False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Nothing inside is awaited, so an already completed task is returned and callers can
        ' still await it.
        Return Task.CompletedTask
    End Function
#End Region

#Region "Validation"
    ''' <summary>
    ''' Checks the rows read (a '%' anywhere, an item/batch/MRP repeating the row before) and
    ''' totals items, batches, quantity and stock values at MRP, purchase and cost rate.
    ''' </summary>
    Private Async Function ValidateItems() As Task
        ' ItemCode, BatchCode and MRP hold the values of the previous row that has an item code.
        ' Duplicates are therefore found only between neighbouring rows, so a repeat separated by
        ' other rows goes unmarked.
        Dim TotalItems As Double = 0, TotalBatches As Double = 0, TotalQty As Double = 0
        Dim TotalMRPVal As Double = 0, TotalPrateVal As Double = 0, TotalCrateVal As Double = 0
        Dim ItemCode As String = "", BatchCode As String = "", MRP As String = ""
        Try
            lblImportStatus.Text = "Verifying and Calculating Data"
            Application.DoEvents()
            ' Rows.Count includes the placeholder new row when adding is allowed; the IsNewRow
            ' check skips it.
            For i As Integer = 0 To dgvExcel.Rows.Count - 1
                If dgvExcel.Rows(i).IsNewRow Then Continue For
                dgvExcel.Rows(i).Tag = ""
                ' The bar shows only two stages. The division is not rounded, so with 9 rows (4.5)
                ' rows 0 to 4 show 70 and rows 5 to 8 show 90.
                pbTemp.Value = IIf(i >= dgvExcel.Rows.Count / 2, 90, 70)
                Dim blnInvalid As Boolean = False
                ' The first cell containing '%' marks the row and ends the scan. The row is still
                ' counted in the totals below.
                For j As Integer = 0 To dgvExcel.Columns.Count - 1
                    If (dgvExcel(j, i).Value & "").ToString.Contains("%") Then
                        blnInvalid = True
                        MarkRow(i, "Invalid character % in column <" & dgvExcel.Columns(j).Name & "> item : '" & dgvExcel(j, i).Value.ToString & "' ; Row : " & i)
                        Exit For
                    End If
                Next
                Dim code As String = dgvExcel("ItemCode", i).Value & ""
                ' A row without an item code is neither counted nor compared, and it does not
                ' change the remembered previous values.
                If code = "" Then Continue For
                Dim batch As String = dgvExcel("BatchCode", i).Value & ""
                Dim rowMRP As String = dgvExcel("MRP", i).Value & ""
                ' A row already marked for '%' is not compared. Otherwise both rows are marked:
                ' for example, A/B1/50 followed by A/B1/50 turns both red, while A/B1/50 followed
                ' by A/B1/60 does not.
                If Not blnInvalid And code = ItemCode And batch = BatchCode And rowMRP = MRP Then
                    MarkRow(i - 1, "Duplicate item / batch / mrp ; ItemCode : " & code & " ; BatchCode : " & batch & " ; MRP : " & rowMRP)
                    MarkRow(i, "Duplicate item / batch / mrp ; ItemCode : " & code & " ; BatchCode : " & batch & " ; MRP : " & rowMRP)
                End If
                ' MRP is remembered for every row that has an item code, including rows marked for
                ' '%'.
                MRP = rowMRP
                ' A new item resets the remembered batch, so a batch code reused under another
                ' item counts again. Tracing A/B1, A/B1, A/B2, C/B1 gives Items 2 and Batches 3.
                If code <> ItemCode Then
                    ItemCode = code
                    BatchCode = ""
                    TotalItems += 1
                End If
                ' A blank batch code always counts as a new batch, so every row without a batch
                ' code adds one.
                If batch <> BatchCode Or batch = "" Then
                    BatchCode = batch
                    TotalBatches += 1
                End If
                ' Val returns 0 for empty or non-numeric text, so such a quantity adds nothing.
                ' For example, QOH 5 with MRP 20, Prate 15 and Crate 12 adds 5 to Qty, 100 to
                ' MRPValue, 75 to PRateValue and 60 to CRateValue.
                Dim qty As Double = Val(dgvExcel("QOH", i).Value & "")
                TotalQty += qty
                TotalMRPVal += qty * Val(rowMRP)
                TotalPrateVal += qty * Val(dgvExcel("Prate", i).Value & "")
                TotalCrateVal += qty * Val(dgvExcel("Crate", i).Value & "")
            Next
            pbTemp.Value = 100
            lblImportStatus.Text = "Items : " & TotalItems & "; Batches : " & TotalBatches & "; Qty : " & TotalQty & "; MRPValue : " & TotalMRPVal & "; PRateValue : " & TotalPrateVal & "; CRateValue : " & TotalCrateVal
            Await AddLog(lblImportStatus.Text)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>The PRO source reads a row per item and batch with its quantity.</summary>
    Private Async Function ValidateItemstd54Pro() As Task
        ' The same neighbouring-row rules apply, so PRO rows are expected ordered by item and
        ' batch.
        Await ValidateItems()
    End Function

    ''' <summary>
    ''' The ERP and STD 5.4 sources read one row per item here and their batches in the stock grid:
    ''' items are counted and checked, batches and stock values come from the stock grid.
    ''' </summary>
    Private Async Function ValidateItemsERP54() As Task
        Dim TotalItems As Double = 0, TotalBatches As Double = 0, TotalQty As Double = 0
        Dim TotalMRPVal As Double = 0, TotalPrateVal As Double = 0, TotalCrateVal As Double = 0
        Try
            lblImportStatus.Text = "Verifying and Calculating Data"
            Application.DoEvents()
            ' Codes are compared ignoring case, so "abc" and "ABC" are one item. The first
            ' occurrence is counted and every later one is marked.
            Dim codes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To dgvExcel.Rows.Count - 1
                If dgvExcel.Rows(i).IsNewRow Then Continue For
                dgvExcel.Rows(i).Tag = ""
                For j As Integer = 0 To dgvExcel.Columns.Count - 1
                    If (dgvExcel(j, i).Value & "").ToString.Contains("%") Then
                        MarkRow(i, "Invalid character % in column <" & dgvExcel.Columns(j).Name & "> item : '" & dgvExcel(j, i).Value.ToString & "' ; Row : " & i)
                        Exit For
                    End If
                Next
                Dim code As String = dgvExcel("ItemCode", i).Value & ""
                ' A row without a code is neither counted nor checked for repeats.
                If code = "" Then Continue For
                If codes.Add(code) Then
                    TotalItems += 1
                Else
                    MarkRow(i, "Duplicate item ; ItemCode : " & code)
                End If
            Next
            ' Each non-new row of the stock grid counts as one batch, with no repeat check. Values
            ' are quantity times the row's Mrp, Prate and Crate, each read with Val.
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
#End Region

#Region "Excel templates"
    ''' <summary>
    ''' Writes the query result to a new Excel sheet through COM, the heading on row 6 and the first
    ''' record on row 7; Yes/No for the flag columns, the listed columns coloured.
    ''' </summary>
    Private Sub ExportToExcel(ByVal tableName As String, ByVal Query As String, protectedColNames As String, FKColNames As String, HideCols As String)
        WriteExcelSheet(tableName, Query, protectedColNames, True)
    End Sub

    ''' <summary>As ExportToExcel, every value as it stands (no Yes/No columns).</summary>
    Private Sub ExportToExcelLedger(ByVal tableName As String, ByVal Query As String, protectedColNames As String, FKColNames As String, HideCols As String)
        WriteExcelSheet(tableName, Query, protectedColNames, False)
    End Sub

    Private Sub WriteExcelSheet(ByVal tableName As String, ByVal Query As String, protectedColNames As String, blnYesNo As Boolean)
        Try
            ' An empty query does nothing and writes no log entry.
            If Query = "" Then Exit Sub
            ' Records which kind of template was written last: "" for items and "Ledger" for
            ' ledgers.
            LedgerXlType = IIf(blnYesNo, "", "Ledger")
            Dim sqlContr As New sqlControl
            sqlContr.Open(Query)
            Dim dt As DataTable = sqlContr.sqlDT
            ' Excel is driven through late-bound COM, so no interop reference is needed. If Excel
            ' cannot be created, the exception is logged and shown below.
            Dim xlApp, xlWB, xlWS
            xlApp = CreateObject("Excel.Application")
            ' The workbook is shown before it is filled, so the user watches the rows arrive.
            xlApp.Visible = True
            xlWB = xlApp.Workbooks.Add
            xlWS = xlWB.ActiveSheet
            ' EndRow starts at the heading row 6 and is raised before each record, so the first
            ' record lands on row 7. Excel cells are 1-based, so j is raised before each use.
            Dim j As Integer = 0, EndRow As Integer = 6
            For Each col As DataColumn In dt.Columns
                j += 1
                xlWS.Cells(6, j) = col.ColumnName
            Next
            For Each row As DataRow In dt.Rows
                EndRow += 1
                j = 0
                For Each col As DataColumn In dt.Columns
                    j += 1
                    ' In the item template the flag columns become text: 1 gives "Yes", and any
                    ' other value, including empty (Val gives 0), gives "No".
                    If blnYesNo And (col.ColumnName = "BlnExpiry" Or col.ColumnName = "RateInclusive" Or col.ColumnName = "RateInclusivePurchase") Then
                        xlWS.Cells(EndRow, j) = IIf(Val(row(col.ColumnName).ToString) = 1, "Yes", "No")
                    ElseIf Not IsDBNull(row(col.ColumnName)) Then
                        xlWS.Cells(EndRow, j) = row(col.ColumnName)
                    End If
                    ' protectedColNames is tested as one string, so any column whose name appears
                    ' inside that text is coloured. Only data cells are coloured, never the
                    ' heading, and nothing is coloured when the query returns no rows.
                    If protectedColNames.Contains(col.ColumnName) Then xlWS.Cells(EndRow, j).Interior.Color = ColorTranslator.ToOle(Color.DarkSeaGreen)
                Next
            Next
            xlWS.Columns.AutoFit()
            AddLog("Excel template created for " & tableName, False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Handlers"
    Private Async Sub frmDataMigration1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The connections are created before anything else; cn is the one that staging and
            ' migration use.
            cn = New sqlControl
            OldCn = New sqlControl
            cn1 = New sqlControl
            ' A language or colour failure is shown, but loading carries on.
            Try
                Dim objLanguage As New mylanguage
                objLanguage.SetLanguageinForm(Me)
                Dim obj As New mdlMain.WindowStyles
                obj.changewindowColor(Me, tlpWelcome)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            mMigrationType = ""
            lblbanner1.Font = New Font("Segoe UI", 14.0F, FontStyle.Regular)
            lblbanner0.Font = New Font("Segoe UI", 16.0F, FontStyle.Regular)
            ' The log file is created before the first entry, so AddLog writes to the file from
            ' the start.
            CreateLogFile()
            Await AddLog("Migration Log Started", False)
            ' The migration types with the application ids of their company lists.
            dgvMigrationType.ColumnCount = 1
            dgvMigrationType.ColumnHeadersHeight = 4
            dgvMigrationType.RowHeadersVisible = False
            dgvMigrationType.AllowUserToAddRows = False
            ' The grid height less 20 is split over the six types. For example, a height of 320
            ' gives rows of 50.
            Dim RowHeightInt As Integer = CInt(Int(Val(dgvMigrationType.Height - 20) / 6))
            ' "IBIZ STD 5.4 Dubai" shares application id 1 with "IBIZ STD 5.4", so both list the
            ' same companies. ExcelMigration carries 0.
            For Each t As String() In {New String() {"ExcelMigration", "0"}, New String() {"IBIZ STD 5.4", "1"}, New String() {"IBIZ ERP 2.7", "3"},
                                       New String() {"IBIZ PRO", "31"}, New String() {"IBIZ ERP 4.5", "33"}, New String() {"IBIZ STD 5.4 Dubai", "1"}}
                Dim r As Integer = dgvMigrationType.Rows.Add(t(0))
                dgvMigrationType.Rows(r).Cells(0).Tag = t(1)
                dgvMigrationType.Rows(r).MinimumHeight = RowHeightInt
            Next
            dgvMigrationType.Columns(0).Width = dgvMigrationType.Width - 20
            dgvMigrationType.BackgroundColor = Me.BackColor
            dgvMigrationType.EnableHeadersVisualStyles = False
            With dgvMigrationType.DefaultCellStyle
                .ForeColor = Color.Black
                .BackColor = My.Settings.MyContrastColor
                .SelectionForeColor = Color.Black
                .SelectionBackColor = Color.WhiteSmoke
            End With
            ' Nothing is selected at start, so mMigrationType stays empty until the user clicks a
            ' type.
            dgvMigrationType.ClearSelection()
            ComboBoxDCS1.Text = "Select"
            cmbServer.Text = DCSApp.SqlServerName
            btnPrevious.Enabled = False
            lblTempMigration.Text = "No data found in temporary table. Please do fresh migration."
            btnOpenMigration.Enabled = False
            Dim cnNew As New sqlControl
            ' This check stays silent. If the count cannot be read, the label keeps the no-data
            ' text and opening stays disabled.
            cnNew.ShowExceptionAutomatically = False
            cnNew.Open("Select count(*) as RecCount From migratedata")
            ' Only a positive count sets the text that MoveForward looks for to allow Next on the
            ' import tab.
            If Not cnNew.eof AndAlso Val(cnNew("RecCount") & "") > 0 Then
                lblTempMigration.Text = "Data found in temporary table. Open temporary table and fill imported data."
                btnOpenMigration.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Lists the active companies of the chosen migration type and client on the source server.</summary>
    Private Async Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Try
            ' The list is cleared first, so a failed connection leaves no stale companies.
            ClearCompany()
            If dgvMigrationType.SelectedCells.Count = 0 Then
                MsgBox("Please select a valid migration type.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
            csb.DataSource = cmbServer.Text
            ' Companies are listed from the DCSSTARTUP database on the typed server, using this
            ' program's login.
            csb.InitialCatalog = "DCSSTARTUP"
            Dim st As New sqlControl(csb.ConnectionString, True)
            ' The application id comes from the Tag of the selected type's cell, set in the Load
            ' handler.
            st.AddParam("@ApplicationID", Val(dgvMigrationType.SelectedCells(0).Tag & ""))
            ' The client id goes as typed; only active companies with that client id and the
            ' type's application id are listed.
            st.AddParam("@ClientID", txtClientID.Text)
            st.Open("Select companyid,companycode,companyname From tblCompany where applicationid=@ApplicationID and active=1 and clientid=@ClientID")
            Do Until st.eof
                cmbCompany.AddItem(st("companyname"), Val(st("companyid")), st("companycode"))
                st.MoveNext()
            Loop
            ' The status depends only on sqlControl's exception text, so a query that finds no
            ' companies still reports the connection as established.
            If st.Exception = "" Then
                Await AddLog("Connection established. ", False)
                picServerConnect.Image = My.Resources.DB_Connect
                lblServerConnectionStatus.Text = "Connection established"
            Else
                Await AddLog("Server Not Connected. ", True)
                picServerConnect.Image = My.Resources.DB_Disconnect
                lblServerConnectionStatus.Text = "Server Not Connected"
            End If
        Catch ex As Exception
            AddLog("Connection could not be established to server. " & ex.Message, True)
            MsgBox("Connection could not be established to server. " & ex.Message)
        End Try
    End Sub

    Private Sub btnBrowseExcelFile_Click(sender As Object, e As EventArgs) Handles btnBrowseExcelFile.Click
        Dim op As New OpenFileDialog
        op.Title = "Select the migration file"
        op.Filter = "Spreadsheets (*.csv;*.xls)|*.csv;*.xls;*.xlsx|All files (*.*)|*.*"
        If op.ShowDialog() = DialogResult.OK Then
            txtExcelFile.Text = op.FileName
            AddLog("Chosen file " & op.FileName, False)
        End If
    End Sub

    ''' <summary>"Validate Data": saves the fetched rows to the temporary tables the migration reads.</summary>
    Private Sub btnImportToTempTable_Click(sender As Object, e As EventArgs) Handles btnImportToTempTable.Click
        Try
            ' Only a DataTable source can be saved; any other source gives Nothing and the "no
            ' data" message.
            Dim items As DataTable = TryCast(dgvExcel.DataSource, DataTable)
            If items Is Nothing OrElse items.Rows.Count = 0 Then
                MsgBox("There is no data to save. Please fetch the data first.")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The kind StageGrids returns is kept in DCSApp.ExcelSeltype; btnMigrate_Click takes
            ' the ledger path only when it is "Ledger".
            DCSApp.ExcelSeltype = mdlDataMigration.StageGrids(cn, items, TryCast(DgvStockItm.DataSource, DataTable), Sub(s, b) AddLog(s, b))
            lblImportStatus.Text = items.Rows.Count & " records saved to temporary table"
            lblTempMigration.Text = "Data found in temporary table. Open temporary table and fill imported data."
            btnOpenMigration.Enabled = True
            btnNext.Enabled = True
            Me.Cursor = Cursors.Default
            AddLog("Data saved to temporary table", False)
        Catch ex As Exception
            ' The cursor is restored on both paths, so a failed save does not leave the wait
            ' cursor.
            Me.Cursor = Cursors.Default
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The spreadsheets of a migration made of several files, each staged in the table its heading
    ''' names: items in MigrateData, batches in MigrateStkTmp, ledgers in MigrateDataLedger.
    ''' </summary>
    Private Sub btnMultipleExcel_Click(sender As Object, e As EventArgs) Handles btnMultipleExcel.Click
        Try
            If mMigrationType <> "ExcelMigration" Then
                MessageBox.Show("Please Select Excel Migration")
                Exit Sub
            End If
            ' An unchecked box does nothing, with no message; the same box also enables this
            ' button.
            If Not ChkAddExcel.Checked Then Exit Sub
            Dim op As New OpenFileDialog
            op.Title = "Select the migration files"
            op.Multiselect = True
            op.Filter = "Spreadsheets (*.csv;*.xls)|*.csv;*.xls;*.xlsx|All files (*.*)|*.*"
            If op.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim log As mdlDataMigration.MigrationLog = Sub(s, b) AddLog(s, b)
            ' Batches from an earlier run are removed from MigrateStkTmp before any file is
            ' staged.
            mdlDataMigration.EnsureStagingTables(cn, log)
            cn.Execute("Delete from MigrateStkTmp")
            Dim strTable As String = ""
            For Each strFile As String In op.FileNames
                Try
                    ' StageSheet returns the table it staged into. A failing file is logged with
                    ' its name and the remaining files carry on.
                    Dim staged As String = mdlDataMigration.StageSheet(cn, strFile, log, "MigrateData", "MigrateStkTmp", "MigrateDataLedger")
                    ' Batch files never become the table shown. Once an item file is staged,
                    ' MigrateData sticks; otherwise the latest staged table wins. For example,
                    ' ledger, item, ledger shows MigrateData.
                    If staged <> "MigrateStkTmp" And strTable <> "MigrateData" Then strTable = staged
                Catch ex As Exception
                    AddLog(ex.Message & " [" & strFile & "]", True)
                End Try
            Next
            ' If only batch files were staged, or every file failed, nothing is shown and the kind
            ' is left unchanged.
            If strTable = "" Then Exit Sub
            DCSApp.ExcelSeltype = IIf(strTable = "MigrateDataLedger", "Ledger", "Item")
            Dim rs As New sqlControl
            rs.Open("Select * from " & strTable)
            dgvExcel.DataSource = rs.sqlDT
            lblImportStatus.Text = "Loaded " & rs.RecordCount & " records from the files"
            If rs.RecordCount > 0 Then
                lblTempMigration.Text = "Data found in temporary table. Open temporary table and fill imported data."
                btnOpenMigration.Enabled = True
                btnNext.Enabled = True
            End If
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ChkAddExcel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAddExcel.CheckedChanged
        btnMultipleExcel.Enabled = ChkAddExcel.Checked
    End Sub

    Private Sub btnOpenMigration_Click(sender As Object, e As EventArgs) Handles btnOpenMigration.Click
        Try
            Dim rs As New sqlControl
            ' Reopening always reads MigrateData and sets the kind to "Item", so btnMigrate_Click
            ' then takes the item path.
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
        ' An index of -1 occurs when ClearCompany empties the list, and that case is ignored.
        If cmbCompany.SelectedIndex < 0 Then Exit Sub
        lblConnectionStatus.Text = "Selected " & cmbCompany.Text
        picCompanyConnect.Image = My.Resources.DB_Connect
        btnNext.Enabled = True
        AddLog("Chosen company " & cmbCompany.Text, False)
    End Sub

    Private Sub cmbServer_TextChanged(sender As Object, e As EventArgs) Handles cmbServer.TextChanged
        ' Every edit of the server text clears the company list, so Connect must be clicked again.
        ClearCompany()
    End Sub

    ''' <summary>
    ''' "Finalise Migration": clears the company unless amending (after asking), then moves the
    ''' staged ledgers, or the staged items with their masters and batches, into the company.
    ''' Batches come from the source company's stock (ERP, STD 5.4, PRO) or from the item rows
    ''' themselves (spreadsheet, Dubai).
    ''' </summary>
    Private Sub btnMigrate_Click(sender As Object, e As EventArgs) Handles btnMigrate.Click
        Try
            If mMigrationType = "" Then
                MsgBox("Please select a valid migration type.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            pbMigrate.Value = 0
            pbMigrate.Maximum = 100
            Dim log As mdlDataMigration.MigrationLog = Sub(s, b) AddLog(s, b)
            ' With amend on, nothing is cleared and the migrated rows join the company's data.
            ' With amend off, the user must confirm before everything is cleared.
            If Not tgsAmendData.Checked Then
                If MsgBox("All masters and transactions will be cleared from the company. Are you sure to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    ' A cancelled run fills the bar and returns without changing anything.
                    pbMigrate.Value = 100
                    MsgBox("You can change the option from the bottom left of the window and try again.")
                    Exit Sub
                End If
                lblMigrateStatus.Text = "Clearing Data"
                mdlDataMigration.ClearCompanyData(cn, log)
            End If
            pbMigrate.Value = 20
            ' The kind set at staging chooses the path: ledgers alone, or masters, items and
            ' batches.
            If DCSApp.ExcelSeltype = "Ledger" Then
                lblMigrateStatus.Text = "ledger Master migrating."
                Application.DoEvents()
                mdlDataMigration.CreateLedgers(cn, log, pbSubMigration)
                loadcontrol(dgvMigrationTable, "Select * from tblLedger order by LName", False, False, True, False)
            Else
                lblMigrateStatus.Text = "Cost centre migrating"
                mdlDataMigration.CreateCostCentres(cn, log)
                pbMigrate.Value = 30
                lblMigrateStatus.Text = "Unit, category and manufacturer migrating"
                mdlDataMigration.CreateUnitsCategoriesManufacturers(cn, log)
                pbMigrate.Value = 40
                lblMigrateStatus.Text = "Taxclass migrating."
                mdlDataMigration.CreateTaxClasses(cn, log)
                pbMigrate.Value = 50
                lblMigrateStatus.Text = "HSNCODE migrating."
                mdlDataMigration.CreateHsnCodesByTaxClass(cn, log)
                pbMigrate.Value = 60
                lblMigrateStatus.Text = "Item Master migrating."
                mdlDataMigration.CreateItems(cn, log, pbSubMigration)
                pbMigrate.Value = 70
                lblMigrateStatus.Text = "Batchcode migrating."
                ' Case Else covers the spreadsheet and Dubai types as well as any other type;
                ' their batches come from the staged item rows.
                Select Case mMigrationType
                    Case "IBIZ ERP 2.7", "IBIZ ERP 4.5", "IBIZ STD 5.4"
                        mdlDataMigration.CreateBatchesFromStock(cn, log, True, pbSubMigration)
                    Case "IBIZ PRO"
                        mdlDataMigration.CreateBatchesFromStock(cn, log, False, pbSubMigration)
                    Case Else
                        mdlDataMigration.CreateBatchesFromItems(cn, log, False, pbSubMigration)
                End Select
                ' The results grid shows the migrated table for the path taken.
                loadcontrol(dgvMigrationTable, "Select * from tblitemmaster order by itemcode", False, False, True, False)
            End If
            pbMigrate.Value = 100
            dgvMigrationTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            lblMigrateStatus.Text = "Migration completed"
            AddLog("Migration Completed.", False)
            MessageBox.Show("Migration Completed.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The user log entry is written only after the whole migration succeeds. An exception
            ' skips it and is shown below.
            writeuserlog(UserActivity.new_Entry, "DataMigration", "", "Migrated All Data", 0, 0, "DATAMIGRATION", 0, "DATAMIGRATION")
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

End Class
