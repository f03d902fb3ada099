' A data-migration form that loads item, tax, batch and stock data into a staging table named
' MigrateData, then rebuilds the item master tables from it. Data enters in one of two ways: from
' an .xls sheet (read through OLE DB into the grid and through Excel automation into MigrateData),
' or from another company database on a chosen server. BTNsTEP1_Click then replaces MigrateData
' with the grid contents, and btnMigrate_Click clears the live tables and runs six creation steps
' in a fixed order. Each step stamps the IDs it generates back onto MigrateData for the later
' steps to use.
Imports System.IO
Imports System.Data.OleDb
Imports DCSCustomControls
Public Class frmdataImport
    ''' <summary>
    ''' Connection shared by every method that writes to the target database. Some methods open
    ''' their own local connection for reading, so they can walk one result set while cn executes
    ''' inserts and updates.
    ''' </summary>
    Dim cn As New sqlControl
    ''' <summary>
    ''' Setting SelectedIndex to 0 after the list is filled raises SelectedIndexChanged, so
    ''' CheckSelected hides the connection settings before the form is first shown. The company list
    ''' is reset first so the connection status reads as not connected.
    ''' </summary>
    Private Sub frmdataImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboMigrationTYpe.Items.Clear()
        cboMigrationTYpe.Items.Add(New MyList("ExcelMigration", 0, ""))
        cboMigrationTYpe.Items.Add(New MyList("IBIZ STD 5.4", 1, ""))
        cboMigrationTYpe.Items.Add(New MyList("IBIZ ERP 2.7", 3, ""))
        cboMigrationTYpe.Items.Add(New MyList("IBIZ PRO", 31, ""))
        cboMigrationTYpe.Items.Add(New MyList("IBIZ ERP 4.5", 33, ""))
        ClearCompany()
        cboMigrationTYpe.SelectedIndex = 0
        Try
            Dim lng As New mylanguage
            lng.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the current MigrateData rows to a new Excel workbook so the sheet can be used as a
    ''' template for import. The column list matches the 26 columns that ImportFromExcel and
    ''' BTNsTEP1_Click expect, in the same order.
    ''' </summary>
    Private Sub btnExceltemplate_Click(sender As Object, e As EventArgs) Handles btnExceltemplate.Click
        Try
            Dim Query As String = "", protectedColNames As String = "", strTitle As String = "", HideCols As String = ""
            Query = "SELECT ItemCode,ItemName,Category,MnfName,Description,BlnExpiry,PLUNo,HSNCODE,VAT,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,CessPer,BatchCode,Expirydate,RateInclusive,RateInclusivePurchase,QOH,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5 FROM migrateData ORDER BY ItemCode "
            protectedColNames = ",ItemCode,"
            HideCols = "ItemCode"
            strTitle = "ItemCode"
            ExportToExcel("migrateDATA", Query, protectedColNames, strTitle, strTitle)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first two migration types have an import path. Any other selection does nothing and
    ''' leaves the temporary-table button disabled. That button is re-enabled only when the chosen
    ''' import reports success, so BTNsTEP1_Click cannot run on a grid that failed to load.
    ''' </summary>
    Private Sub btnImortData_Click(sender As Object, e As EventArgs) Handles btnImortData.Click
        btnImportToTempTable.Enabled = False
        Select Case cboMigrationTYpe.SelectedIndex
            Case 0
                If ImportFromExcel() = True Then
                    btnImportToTempTable.Enabled = True
                End If
            Case 1
                If ImportFromStd54() = True Then
                    btnImportToTempTable.Enabled = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Picks an .xls file and hands it to ExcelMigration. If the dialog is cancelled, StrFilePath
    ''' stays empty, its extension is not ".xls", and the method warns and returns False. Any
    ''' exception is shown and also yields False.
    ''' </summary>
    Private Function ImportFromExcel() As Boolean
        Try
            Dim StrFilePath As String = ""
            Dim op1 As New OpenFileDialog
            op1.Title = "Select Application Configration Files Path"
            op1.InitialDirectory = "C:\"
            op1.Filter = "xls files (*.xls)|*.xls"
            op1.FilterIndex = 2
            op1.RestoreDirectory = True
            If op1.ShowDialog = Windows.Forms.DialogResult.OK Then
                StrFilePath = op1.FileName
            End If

            ' The extension check is case-insensitive, so "DATA.XLS" passes.
            If Path.GetExtension(StrFilePath).ToLower() <> ".xls" Then
                MessageBox.Show("Please select xls file for migration process", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            ExcelMigration(StrFilePath)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the item data straight from the selected company database into the grid, without going
    ''' through Excel. The query aliases each source field to one of the same 26 column names as
    ''' MigrateData, in the same order. Because of that, BTNsTEP1_Click can read the grid by column
    ''' index whichever source filled it.
    ''' </summary>
    Private Function ImportFromStd54() As Boolean

        Try
            ' A company must have been loaded by btnConnect_Click and then selected. Otherwise
            ' there is no catalog name to connect to.
            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            End If
            ' The catalog is the selected company's ItemDataString, which btnConnect_Click filled
            ' from the companycode column.
            Dim strConnString As String = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & cmbCompany.ItemDataString(cmbCompany.SelectedIndex) & ";User ID=sa;Password=CHANGE_ME"
            Dim Cn2 As New sqlControl(strConnString, True)
            ' The source has a single GST rate, which is split evenly: gstper 18 becomes CGST 9
            ' and SGST 9, with IGST 18. The two rate flags are turned into "Yes"/"No" text,
            ' because BTNsTEP1_Click converts exactly "Yes" back to 1. Every item also gets the
            ' same fixed expiry date and 'No' for BlnExpiry.
            Cn2.Open(" SELECT ItemCode,ItemName,isnull(Category,'') as Category,isnull(Manufacturer,'') as MnfName,isnull(Description,'') as Description,'No' AS BlnExpiry,isnull(PLUNo,tblitemmaster.itemid) as PLUNo,'' as " & _
                       "HSNCODE,isnull(gstper,0) as VAT,isnull(gstper,0)/2 as CGSTTaxPer,isnull(gstper,0)/2 as SGSTTaxPer,isnull(gstper,0) as IGSTTaxPer,isnull(itemcessper,0) as CessPer,isnull(BatchCode,'') as BatchCode,'31-Dec-2050' as Expirydate,case when isnull(RateInclusive,0)=1 then 'Yes' else 'No' end as RateInclusive,case when isnull(RateInclu" & _
                       "sivePurchase,0)=1 then 'Yes' else 'No' end as RateInclusivePurchase,isnull(Qty,0) as QOH,isnull(tblstock.MRP,0) as MRP," & vbTab & "isnull(tblstock.Prate,0) as Prate,isnull(Crate,0) as Crate,isnull(tblstock.srate,0) as Srate1,isnull(tblstock.srate,0) as Srate2,isnu" &
                       "ll(tblstock.MRP,0) as Srate3,isnull(tblstock.MRP,0) as Srate4,isnull(tblstock.MRP,0) as Srate5 FROM tblCategories , tblItemMaster left outer join tblstock on tblitemmaster.itemid=tblstock.itemid where tblItemMaster.CategoryID = tblCategories.CategoryID ORDER BY ItemCode ")
            dgvExcel.DataSource = Cn2.sqlDT
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the first sheet of the workbook through the Jet OLE DB provider. HDR=YES makes row 1
    ''' the column names. The rows are shown in dgvExcel, MigrateData is emptied, and the same file
    ''' is then parsed cell by cell through Excel automation into MigrateData.
    ''' </summary>
    Private Sub ExcelMigration(StrPath As String)
        Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strPath & ";Extended Properties=""Excel 8.0;HDR=YES"""
        Try

            Dim ExcelConnection As New OleDbConnection(strConn)
            ' The adapter opens and closes its own connection from the connection string. The
            ' sheet must be named Sheet1, or the select fails and the exception is shown.
            Dim Comm As New OleDbDataAdapter("select * from [Sheet1$]", strConn)
            Dim ExcelSet As DataSet
            Comm.TableMappings.Add("Table", "Net-informations.com")
            ExcelSet = New DataSet()
            Comm.Fill(ExcelSet)
            dgvExcel.DataSource = ExcelSet.Tables(0)
            ExcelConnection.Close()
            ' Emptying the staging table first means the following update-or-insert pass starts
            ' from nothing, so every keyed sheet row ends up inserted.
            cn.Execute("Delete from MigrateData")
            Dim Query As String = "", protectedColNames As String = "", strTitle As String = "", HideCols As String = ""
            Query = "SELECT ItemCode,ItemName,Category,MnfName,Description,BlnExpiry,PLUNo,HSNCODE,VAT,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,CessPer,BatchCode,Expirydate,RateInclusive,RateInclusivePurchase,QOH,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5 FROM migrateData ORDER BY ItemCode "
            protectedColNames = ",ItemCode,"
            HideCols = "ItemCode"
            strTitle = "ItemCode"
            ' HideCols ("ItemCode") is passed as PkUpdateField, which decides the key column.
            ' strTitle ("ItemCode") is passed as PKColNames, which excludes a decimal key from the
            ' column lists.
            ImportFromExcel(StrPath, "migratedata", Query, protectedColNames, strTitle, HideCols)
            MessageBox.Show("Imported your excel to table. confirm this data and click on  'Import Data to temporary Table'")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the workbook through Excel automation and writes each sheet row into the table named
    ''' in Query. For each row it builds both an UPDATE and an INSERT statement: the update is keyed
    ''' on ItemCode, and the insert runs only when the update reports no records. Column names and
    ''' their .NET types come from running Query itself, so the sheet columns must be in the same
    ''' order as the Query select list.
    ''' </summary>
    Private Sub ImportFromExcel(ByVal strpath As String, ByVal tableName As String, ByVal Query As String, ByVal protectedColNames As String, ByVal PKColNames As String, ByVal PkUpdateField As String)

        Try


            ' A blank query leaves nothing to map columns from, so the method returns before
            ' starting Excel.
            If Query.Trim() = "" Then Return
            Dim app
            app = CreateObject("Excel.Application")

            app.Visible = True
            Dim cn As New sqlControl
            cn.Open(Query)
            Dim dtSource As DataTable = cn.sqlDT
            Dim dtc As DataColumn
            Dim dr As DataRow
            Dim i As Long, workbook As Object, sheet As Object, r As Long, rowCount As Long, tempColName As String

            r = 0

            workbook = app.Workbooks.Open(strpath)
            sheet = workbook.Worksheets(1)
            Dim strInsertcommnd As String, Lname As String, sql As String

            strInsertcommnd = ""
            Dim tablename1 As String, tablename2 As String, sqlcolum As String, sqlvalue As String, sqlUpdate As String
            ' The table name and column list are cut out of the query text. For "SELECT
            ' ItemCode,...,Srate5 FROM migrateData ORDER BY ItemCode ", tablename1 is "
            ' migrateData " and tablename2 is " ItemCode,...,Srate5 ". The query must contain the
            ' upper-case words FROM and ORDER for these offsets to work.
            tablename1 = Query.Substring(Query.IndexOf("FROM") + 4, Query.IndexOf("ORDER") - Query.IndexOf("FROM") - 4)
            tablename2 = Query.Substring(6, Query.IndexOf("FROM") - 6)
            strInsertcommnd = "Insert into  " & tablename1 & tablename2 & " vALUES (<> )"
            Dim sqlSET As String
            sqlSET = ""
            ' A comma is prepended so the split leaves an empty element 0. Column names then sit
            ' at indexes 1 to 26, the same numbering Excel uses for sheet columns. Index 1 is "
            ' ItemCode" and index 26 is "Srate5 ", with their spaces kept.
            Dim arrColumns() As String = Split("," & tablename2, ",")
            Dim arrType() As String = Split("," + tablename2, ",")
            Dim strFields As String = ""
            Dim iCount As Integer = 1
            Dim PKCol As Integer = 0
            ' arrType is filled in the same 1-based order from the DataTable's column types. PKCol
            ' becomes the position of the column whose name matches PkUpdateField ignoring case: 1
            ' for ItemCode. If no name matches, PKCol stays 0.
            For Each dc As DataColumn In dtSource.Columns
                arrType(iCount) = dc.DataType.ToString
                strFields = strFields & dc.ColumnName & ","
                If PkUpdateField.ToUpper() = dc.ColumnName.ToUpper() Then
                    PKCol = iCount
                End If
                iCount += 1

            Next
            ' Drops the trailing comma: "ItemCode,ItemName," becomes "ItemCode,ItemName".
            strFields = strFields.Substring(0, Len(strFields) - 1)
            sqlcolum = ""
            sqlvalue = ""
            sqlUpdate = ""
            Dim fldValue As String = ""

            ' Starts at row 2 because row 1 holds the headers. The range covers every row of the
            ' sheet, but only rows with a value in the key column are turned into SQL.
            For I1 = 2 To sheet.Rows.Count()
                If sheet.Cells(I1, PKCol).value IsNot Nothing Then
                    For J1 = 1 To UBound(arrColumns)
                        ' An empty cell is overwritten in the open sheet with a single space, so
                        ' the ToString calls below never run on Nothing.
                        If sheet.Cells(I1, J1).value Is Nothing Then
                            sheet.Cells(I1, J1).value() = " "
                        End If
                        If PKCol = J1 Then
                            fldValue = sheet.Cells(I1, J1).value.ToString.Replace("'", "''")
                        End If
                        If UCase(arrType(J1)) = "SYSTEM.STRING" Or UCase(arrType(J1)) = "SYSTEM.DATETIME" Then
                            ' In the first column every space is removed, not just the ends, so
                            ' "AB 12" is stored as "AB12". Single quotes are doubled in every text
                            ' value so they stay inside the SQL literal.
                            If J1 = 1 Then
                                sqlcolum = sqlcolum & arrColumns(J1) & "='" & Replace(sheet.Cells(I1, J1).value.ToString, " ", "").Replace("'", "''") & "',"
                                sqlvalue = sqlvalue.ToString & "'" & Replace(sheet.Cells(I1, J1).value.ToString, " ", "").Replace("'", "''") & "',"
                            Else
                                sqlcolum = sqlcolum & arrColumns(J1) & "='" & sheet.Cells(I1, J1).value.ToString.Replace("'", "''") & "',"
                                sqlvalue = sqlvalue.ToString & "'" & sheet.Cells(I1, J1).value.ToString.Replace("'", "''") & "',"
                            End If
                        ElseIf UCase(arrType(J1)) = "SYSTEM.DECIMAL" Then
                            If PKColNames.ToUpper.Trim() <> arrColumns(J1).ToUpper().Trim() Then
                                ' Columns 6, 16 and 17 are BlnExpiry, RateInclusive and
                                ' RateInclusivePurchase, which hold Yes/No text. "Yes" is stored
                                ' as 1 and anything else as 0, the reverse of the mapping
                                ' ExportToExcel writes.
                                If J1 = 6 Or J1 = 16 Or J1 = 17 Then
                                    sqlcolum = sqlcolum & arrColumns(J1) & "=" & IIf(sheet.Cells(I1, J1).value = "Yes", 1, 0) & ","
                                    sqlvalue = sqlvalue & IIf(sheet.Cells(I1, J1).value = "Yes", 1, 0) & ","
                                Else
                                    ' Val reads the leading number of the text and gives 0 for
                                    ' text that does not start with a digit. For example, "12.5kg"
                                    ' becomes 12.5 and "abc" becomes 0.
                                    sqlcolum = sqlcolum & arrColumns(J1) & "=" & Val(sheet.Cells(I1, J1).value) & ","
                                    sqlvalue = sqlvalue & Val(sheet.Cells(I1, J1).value) & ","
                                End If
                            End If
                        ElseIf UCase(arrType(J1)) = "SYSTEM.BOOLEAN" Then
                            ' Any boolean cell other than the text FALSE (checked ignoring case)
                            ' counts as 1, including the single space written into empty cells.
                            sqlcolum = sqlcolum & arrColumns(J1) & "=" & Val(IIf(UCase(sheet.Cells(I1, J1).value) = "FALSE", 0, 1)) & ","
                            sqlvalue = sqlvalue & Val(IIf(sheet.Cells(I1, J1).value.ToString.ToUpper() = "FALSE", 0, 1)) & ","
                        Else
                            sqlcolum = sqlcolum & arrColumns(J1) & "=" & Val(sheet.Cells(I1, J1).value.ToString) & ","
                            sqlvalue = sqlvalue.ToString & Val(sheet.Cells(I1, J1).value.ToString) & ","
                        End If
                    Next

                    sqlvalue = sqlvalue.Substring(0, Len(sqlvalue) - 1)
                    sqlcolum = sqlcolum.Substring(0, Len(sqlcolum) - 1)
                    ' Double-quote characters are stripped from the values here, which also
                    ' removes the quote that the reset at the end of each row leaves in sqlvalue.
                    sql = "Insert into " & tablename1 & " (" & strFields & ") values (" & Replace(sqlvalue, """", "") & ")"
                    Dim sqlUp As String
                    sqlUp = "update  " & tablename1 & " set " & sqlcolum & " where ItemCode='" & fldValue & "'"
                    ' The update runs first, so a row whose ItemCode already exists is overwritten
                    ' rather than duplicated. The key value is taken from the PKCol cell before
                    ' spaces are removed, while the stored ItemCode has its spaces removed.
                    cn.Execute(sqlUp)
                    If cn.RecordCount = 0 Then
                        cn.Execute(sql)
                    End If
                    ' Resets both lists before the next row. The leading quote character in
                    ' sqlvalue is removed by the Replace when the next insert is built.
                    sqlvalue = """"
                    sqlcolum = ""
                End If
            Next


        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Writes the query result into a new visible Excel workbook. Row 6 holds the column names and
    ''' data starts on row 7: r starts at DATA_ROW_INDEX − 1 = 5, becomes 6 on the first row, and
    ''' the cell written is r + 1. The three flag columns are written as "Yes" when their value is 1
    ''' and "No" otherwise.
    ''' </summary>
    Private Sub ExportToExcel(ByVal tableName As String, ByVal Query As String, ByVal protectedColNames As String, ByVal FKColNames As String, ByVal HideCols As String)
        Try

            If Query = "" Then Return

            Dim cn As New sqlControl
            cn.Open(Query)
            Dim dtSource As DataTable = cn.sqlDT

            Const HEADER_ROW As Integer = 6
            Const DATA_ROW_INDEX As Integer = 6
            ' The file name uses the short time with its colons removed, so a time shown as 10:45
            ' AM gives a name such as migrateDATA1045 AM.xlsx. If that file already exists, the
            ' user must confirm deleting it, or the export stops.
            Dim Strfilepath As String = "C:\DCSSoftwares\" & tableName & Replace(TimeOfDay.ToShortTimeString, ":", "") & ".xlsx"
            If System.IO.File.Exists(Strfilepath) Then

                If System.Windows.Forms.MessageBox.Show("Do you want to replace from the existing file?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    System.IO.File.Delete(Strfilepath)
                Else
                    Return
                End If
            End If

            Dim app As Object, workbook As Object, sheet As Object, r As Integer
            app = CreateObject("Excel.Application")

            app.Visible = True
            workbook = app.Workbooks.Add
            sheet = workbook.ActiveSheet
            r = 0
            For Each dc As DataColumn In dtSource.Columns
                r = r + 1
                sheet.Cells(HEADER_ROW, r) = dc.ColumnName
            Next
            r = DATA_ROW_INDEX - 1
            Dim c As Integer
            For Each dr As DataRow In dtSource.Rows
                r = r + 1
                c = 0
                For Each dc As DataColumn In dtSource.Columns
                    c = c + 1
                    If dc.ColumnName = "BlnExpiry" Or dc.ColumnName = "RateInclusive" Or dc.ColumnName = "RateInclusivePurchase" Then
                        sheet.Cells(r + 1, c) = IIf(dr(dc.ColumnName) = 1, "Yes", "No")
                    Else
                        sheet.Cells(r + 1, c) = dr(dc.ColumnName)
                    End If

                    ' protectedColNames is ",ItemCode," with commas on both sides. Contains
                    ' therefore matches on a substring of that text, so only ItemCode cells are
                    ' coloured.
                    If protectedColNames.Contains(dc.ColumnName) Then
                        sheet.Cells(r + 1, c).Interior.Color = ColorTranslator.ToOle(Color.IndianRed)
                    End If

                    If protectedColNames.Contains(dc.ColumnName) Then
                        sheet.Cells(r + 1, c).Interior.Color = ColorTranslator.ToOle(Color.DarkSeaGreen)
                    End If

                Next
            Next
            sheet.Columns.AutoFit()
            Exit Sub


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Calls ReleaseComObject until the reference count reaches zero, so the runtime fully lets go
    ''' of the COM object. Any exception is ignored. Because o is passed ByVal, setting it to
    ''' Nothing clears only the parameter.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            While (Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the migration from MigrateData into the live tables. The step order matters because
    ''' each step writes IDs back onto MigrateData that later steps read. Categories, tax classes
    ''' and manufacturers come first. HSN codes need TaxClassID, the item master needs the category,
    ''' manufacturer, HSN and tax-class IDs, and batches need the ItemID set by the item master.
    ''' PB.Maximum of 6 matches the six steps, and DoEvents lets the label and bar repaint between
    ''' them.
    ''' </summary>
    Private Sub btnMigrate_Click(sender As Object, e As EventArgs) Handles btnMigrate.Click
        Try

            fnClearTransation()
            fnClearTransation()
            PB.Value = 0
            PB.Maximum = 6
            lblProcess.Text = "Category migrating."
            FnCrateCategory()
            Application.DoEvents()
            PB.Value = PB.Value + 1
            lblProcess.Text = "Taxclass migrating."
            FnCrateTaxClassID()
            Application.DoEvents()
            PB.Value = PB.Value + 1
            lblProcess.Text = "Manufacturer migrating."
            FnCrateManufacture()
            Application.DoEvents()
            PB.Value = PB.Value + 1
            lblProcess.Text = "HSNCODE migrating."
            FnCrateHSNCODE()
            Application.DoEvents()
            PB.Value = PB.Value + 1
            lblProcess.Text = "Item Master migrating."
            fnCreateItemMaster()
            Application.DoEvents()
            PB.Value = PB.Value + 1
            lblProcess.Text = "Batchcode migrating."
            FnCreateBatch()
            Application.DoEvents()
            PB.Value = PB.Value + 1
            lblProcess.Text = "Migration Done."
            Application.DoEvents()
            MessageBox.Show("DONE", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            writeuserlog(UserActivity.UpdateEntry, "Migration", "", "Datamigration has been done", 40, 40, "Data Migration", 0, "DataMigration")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Creates one category for each distinct Category value, after deleting every category with an
    ''' ID above 2. Each new CategoryID is written onto the MigrateData rows with that name, so the
    ''' item master step can pick it up.
    ''' </summary>
    Private Function FnCrateCategory()
        Dim cn1 As New sqlControl, SQL As String, CatID As Long
        Try
            cn1.Open("Select Distinct Category from Migratedata Order by Category")
            If cn1.RecordCount > 0 Then
                cn.Execute("delete from tblcategories where CategoryID > 2")
                Do While Not cn1.eof()
                    ' GetMaxID is called again on each pass, after the previous insert, so that
                    ' each category gets the ID it returns at that point.
                    CatID = GetMaxID("tblCategories", "CategoryID", "", "")
                    SQL = "Insert Into tblCategories (CategoryID,Category,CatDiscPer) values (" & CatID & ",'" & Replace(cn1("Category"), "'", "''") & "',0)"
                    cn.Execute(SQL)
                    cn.Execute("Update migratedata set CategoryId = " & CatID & " where Category = '" & Replace(cn1("Category"), "'", "''") & "'")
                    cn1.MoveNext()
                    lblProcess.Text = "Category " & cn1("category")
                    Application.DoEvents()
                Loop
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Creates one tax class for each distinct combination of VAT, cess and the two rate-inclusive
    ''' flags. The class name is the four values joined as text: VAT 18, cess 0 and flags 1 and 0
    ''' give a name like "18010". The new TaxClassId is written onto every MigrateData row with that
    ''' exact combination.
    ''' </summary>
    Private Function FnCrateTaxClassID()

        Dim cn1 As New sqlControl, SQL As String, CatID As Long, taxClass As String
        Try
            cn1.Open("Select Distinct Vat,CessPer, RateInclusive,RateInclusivePurchase from Migratedata")
            If cn1.RecordCount > 0 Then
                cn.Execute("delete from tblTaxClass where TaxClassId > 2")
                Do While Not cn1.eof()
                    CatID = GetMaxID("tblTaxClass", "TaxClassId", "", "")
                    taxClass = cn1("VAT") & cn1("CessPer") & cn1("RateInclusive") & cn1("RateInclusivePurchase")
                    SQL = "insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,ExciseDutyPer,CGSTTaxPer,SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty) values (" & CatID & ",'" & taxClass & "'," & cn1("RateInclusive") & "," & Val(cn1("vat")) & "," & cn1("rateInclusivePurchase") & ",0,0,0,0,0,0,1,0) "
                    cn.Execute(SQL)
                    ' The match is on all four values, so rows with the same VAT but different
                    ' flags get different tax classes.
                    cn.Execute("Update migratedata set taxClassId = " & CatID & " where VAT = " & cn1("VAT") & " and CessPer =" & cn1("CessPer") & " and  RateInclusive = " & cn1("RateInclusive") & " and RateInclusivePurchase= " & cn1("RateInclusivePurchase"))
                    cn1.MoveNext()
                Loop
            Else
                ' Reached only when the VAT-based query returns no rows. This branch groups the
                ' rows by the three GST split rates instead, and stores those rates in the new
                ' class in place of VAT.
                cn1.Open("Select Distinct CGSTTAXPER, SGSTTAXPER,IGSTTAXPER ,CessPer, RateInclusive,RateInclusivePurchase  from Migratedata")
                If cn1.RecordCount > 0 Then
                    cn.Execute("delete from tblTaxClass where TaxClassId > 2")
                    Do While Not cn1.eof()
                        CatID = GetMaxID("tblTaxClass", "TaxClassId", "", "")
                        taxClass = " & Rs!CGSTTAXPER & RS!SGSTTAXPER & Rs!IGSTTAXPER & Rs!CessPer & Rs!RateInclusive & Rs!RateInclusivePurchase & "
                        SQL = "insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,ExciseDutyPer,CGSTTaxPer,SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty) values (" & CatID & ",'" & taxClass & "'," & cn1("RateInclusive") & ",0," & cn1("rateInclusivePurchase") & _
                            ",0,0," & Val(cn1("CGSTTAXPER")) & "," & Val(cn1("SGSTTAXPER")) & "," & Val(cn1("IGSTTAXPER")) & ",0,1,0) "
                        cn.Execute(SQL)
                        cn.Execute("Update migratedata set taxClassId = " & CatID & " where CGSTTAXPER = " & cn1("CGSTTAXPER") & " and SGSTTAXPER =" & cn1("SGSTTAXPER") & " and IGSTTAXPER =" & cn1("IGSTTAXPER") & " and CessPer =" & cn1("CessPer") & " and RateInclusive = " & cn1("RateInclusive") & " and RateInclusivePurchase= " & cn1("RateInclusivePurchase"))
                        cn1.MoveNext()
                    Loop
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    ''' <summary>
    ''' Creates a manufacturer for each distinct MnfName, after removing every manufacturer with an
    ''' ID above 2, and stamps the new MNFID onto the matching MigrateData rows. Here the progress
    ''' label is set before MoveNext, so it shows the row just processed.
    ''' </summary>
    Private Function FnCrateManufacture()
        Dim cn1 As New sqlControl, SQL As String, MnfID As Long
        Try
            cn1.Open("Select Distinct MNFName from Migratedata order by MNFName")
            If cn1.RecordCount > 0 Then
                cn.Execute("delete from tblManufacturer where MnfId > 2")
                Do While Not cn1.eof()
                    MnfID = GetMaxID("tblManufacturer", "Mnfid", "", "")
                    SQL = "Insert Into tblManufacturer (mnfID,mnfName,DiscPer) values (" & MnfID & ",'" & Replace(cn1("MNFNAME"), "'", "''") & "',0)"
                    cn.Execute(SQL)
                    cn.Execute("Update migratedata set MNFID = " & MnfID & " where MNFNAme = '" & cn1("MNFName").Replace("'", "''") & "'")
                    lblProcess.Text = "Manufacturer " & cn1("MNFName")
                    Application.DoEvents()
                    cn1.MoveNext()
                Loop
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function


    ''' <summary>
    ''' Creates one HSN record for each distinct pair of HSN code and tax class, so the same code
    ''' under two tax classes becomes two records. HSNCodeUnique joins them with a space: code 1234
    ''' with tax class 7 gives "1234 7". This step depends on TaxClassID having been stamped by
    ''' FnCrateTaxClassID.
    ''' </summary>
    Private Function FnCrateHSNCODE()
        Dim cn1 As New sqlControl, SQL As String, MnfID As Long, HsnCodeName As String
        Try
            cn1.Open("Select Distinct HSNCODE ,TaxClassID  from Migratedata")
            If cn1.RecordCount > 0 Then
                cn.Execute("delete from TblHSNCODE where HSNID > 2")
                Do While Not cn1.eof()
                    MnfID = GetMaxID("TblHSNCODE", "HSNID", "", "")
                    HsnCodeName = cn1("HSNCODE") & " " & cn1("taxclassid")
                    SQL = "Insert Into tblHsnCode (HSNID,HsnCode,HsnDecription,TaxClassID,HSNCodeUnique,StockOrService) values (" & MnfID & ",'" & Replace(cn1("HSNCODE"), "'", "''") & "','" & Replace(cn1("HSNCODE"), "'", "''") & "'," & cn1("TaxClassId") & ",'" & Replace(HsnCodeName, "'", "''") & "','GOODS')"
                    cn.Execute(SQL)
                    cn.Execute("Update migratedata set HSNID = " & MnfID & " where HSNCODE = '" & Replace(cn1("HSNCODE"), "'", "''") & "'  and  TaxClassID = " & cn1("taxclassid"))
                    cn1.MoveNext()
                Loop
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one item for each distinct combination of code, name, manufacturer, HSN, category,
    ''' tax class and expiry flag. It then stamps the new ItemID onto the MigrateData rows that have
    ''' the same ItemCode and ItemName. Fields the staging table does not carry get fixed values:
    ''' product group 1, unit NONE, a stock item type, and the Batch With Multi MRP batch mode.
    ''' </summary>
    Private Function fnCreateItemMaster()
        Dim cn1 As New sqlControl, SQL As String, AllDayID As Long
        Try
            cn1.Open("Select Distinct ItemCode,ItemName,MnfId,HSNID,CategoryId,TaxClassId,BlnExpiry from Migratedata Order by ItemName")
            If cn1.RecordCount > 0 Then
                Do While Not cn1.eof()
                    AllDayID = GetMaxID("tblItemMaster", "ItemID", "", "")
                    ' Val turns a missing ID into 0, so an item whose category or manufacturer was
                    ' not matched still inserts, with 0 in that column.
                    SQL = "Insert Into tblItemMaster (ItemID,ItemCode,ItemName,Manufacturer,CategoryID,PGID,HSNID,Unit,UNITID,ROL,MinQty,MinRate,MaxRate,Rack,AgentCommPer,Coolie,PLUNO,ProductType,ProductTypeID,Description,ItemNameUniCode,ItemCodeUniCode,ActiveStatus,Notes,UPC,BatchMode,BlnExpiry,MNFID) values (" & AllDayID & ",'" & Replace(cn1("ItemCode"), "'", "''") & "','" & Replace(cn1("ItemName"), "'", "''") & "'," & Val(cn1("MnfId")) & "," & Val(cn1("categoryId")) & "," & "1," & Val(cn1("HSNID")) & ",'" & "NONE'," & "1,0,0,0,0,'' " & ",0,0,'','StockItem',0,'',N'',N'',1,'','','" & "Batch With Multi MRP'," & Val(cn1("BlnExpiry")) & ", " & Val(cn1("Mnfid")) & ")"
                    cn.Execute(SQL)
                    cn.Execute("Update migratedata set ItemId = " & AllDayID & " where ItemCode = '" & cn1("ItemCode").Replace("'", "''") & "'  and  ItemName ='" & cn1("IteMName").Replace("'", "''") & "'")
                    cn1.MoveNext()
                    lblProcess.Text = "Item :  " & cn1("ItemName").Replace("'", "''")
                    Application.DoEvents()
                Loop
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one stock batch for each distinct MigrateData row that has a non-blank batch code
    ''' and an ItemID above 0. Rows without a batch code create no stock record. A duplicate
    ''' BatchUnique shows the item named by isDuplicateBatchExists and ends the whole step, while
    ''' batches already inserted stay.
    ''' </summary>
    Private Function FnCreateBatch()

        Dim cn1 As New sqlControl, SQL As String, BatchId As Long, batchUnique As String, strMsg As String = ""
        Dim Param As String = ""
        Try
            cn1.Open("Select Distinct ItemID,BatchCode,Mrp,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Expirydate,QOH from Migratedata Order by BatchCode")
            If cn1.RecordCount > 0 Then
                Do While Not cn1.eof()
                    If Trim(cn1("batchcode")) <> "" And Val(cn1("ItemID")) > 0 Then

                        batchUnique = cn1("batchcode").Replace("'", "''") + "@" + Format(Val(cn1("MRP")), "#0.000")
                        If isDuplicateBatchExists(Trim(batchUnique), strMsg) Then
                            MessageBox.Show("Batchcode already Exist for item : " & strMsg, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Function
                        End If
                        BatchId = GetMaxID("tblItemStock", "ItemStockGroupId", "", "")
                        SQL = "INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,qTY)            VALUES( " & _
                           cn1("itemid") & ",'" & Replace(batchUnique, "'", "''") & "','" & Replace(cn1("BatchCode"), "'", "''") & "'," & Val(cn1("MRP")) & "," & Val(cn1("Prate")) & " ," & Val(cn1("Crate")) & "," & _
                           Val(cn1("Srate1")) & "," & Val(cn1("Srate2")) & "," & Val(cn1("Srate3")) & "," & Val(cn1("Srate4")) & "," & Val(cn1("Srate5")) & ",0,0,0,0,0,0 ,1 ,'" & CDate(cn1("Expirydate")) & "', " & _
                           "'' ,'' ,'' ,0,0,1,1,'','','NONE','','',1," & BatchId & "," & Val(0) & ")"

                        ' The error display is switched off on the shared connection from here on,
                        ' so later statements run through cn also skip it.
                        cn.ShowExceptionAutomatically = False
                        cn.Execute(SQL)
                    End If
                    cn1.MoveNext()
                    lblProcess.Text = "Item :  " & cn1("batchcode").Replace("'", "''")
                    Application.DoEvents()

                Loop
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    ''' <summary>
    ''' Formats an amount with the decimal count held in DCSApp.Gdecimal, using the fixed-point
    ''' format. With Gdecimal 2, 3.14159 becomes "3.14". If formatting throws, the unformatted
    ''' number is returned as text.
    ''' </summary>
    Public Function FormatAmt(ByVal myValue As Double, ByVal MyFormat As String) As String
        Try
            Return Format(Val(myValue), "f" & DCSApp.Gdecimal.ToString & "")
        Catch ex As Exception
            Return myValue
        End Try
    End Function
    ''' <summary>
    ''' Empties the transaction tables and stock, then the master tables, before a migration. Each
    ''' item table is cleared before its header table. Master tables keep their lowest IDs
    ''' (categories up to 2, tax classes up to 5, ledgers up to 100), so those starting rows survive
    ''' every migration. The item master is always emptied completely.
    ''' </summary>
    Private Function fnClearTransation()

        Try
            cn.Execute("Delete from tblSalesItem")
            cn.Execute("Delete from tblSales")
            cn.Execute("Delete from tblPurchaseItem")
            cn.Execute("Delete from tblPurchase")
            cn.Execute("Delete from tblPurchaseItem")
            cn.Execute("Delete from tblPurchase")
            cn.Execute("Delete from tblorderItem")
            cn.Execute("Delete from tblorder")
            cn.Execute("Delete from tblStockJournalItem")
            cn.Execute("Delete from tblStockJournal")
            cn.Execute("Delete from tblItemHistory")
            cn.Execute("update tblItemStock set qty=0")
            cn.Execute("delete from tblCashDeskdetails")
            cn.Execute("delete from tblUnit where UnitID>3")
            cn.Execute("delete from tblledger where LID>100")
            cn.Execute("delete from tblAccountGroup where AccountGroupID>100")
            cn.Execute("Delete from tblItemStock")
            cn.Execute("delete from tblManufacturer where mnfID>1 ")
            cn.Execute("delete from tblProductGroup where PGID>2")
            cn.Execute("delete from tblcategories where categoryID>2 ")
            cn.Execute("Delete from tblagent where agentID>1")
            cn.Execute("Delete from tblHSNCode where HSNid>2")
            cn.Execute("Delete from tblTaxClass where TaxClassID>5")
            cn.Execute("Delete from tblTaxMode where TaxModeID>4")
            cn.Execute("delete from tblItemMaster ")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function

    ''' <summary>
    ''' Copies every row of dgvExcel into MigrateData, replacing its previous contents. Cells are
    ''' read by position 0 to 25 in the MigrateData column order. After the copy, the grid is
    ''' reloaded from the table, so what is shown is what was stored.
    ''' </summary>
    Private Sub BTNsTEP1_Click(sender As Object, e As EventArgs) Handles btnImportToTempTable.Click

        Try

            Dim SQL As String = ""
            Dim expiryDate As String
            cn.Execute("Delete from MigrateData")
            For Each row As DataGridViewRow In dgvExcel.Rows
                ' Column 14 is Expirydate. A missing value or text that IsDate rejects is replaced
                ' with a fixed default date, so the insert always gets a date.
                If row.Cells.Item(14).Value Is Nothing Then
                    expiryDate = "01-Mar-2025"
                Else
                    expiryDate = row.Cells.Item(14).Value.ToString()
                End If

                If Not IsDate(expiryDate) Then
                    expiryDate = "01-Mar-2025"
                End If
                ' Rows with an empty ItemCode or ItemName are skipped. This includes the grid's
                ' blank new-row line, whose cells are converted to empty text before the
                ' comparison.
                If row.Cells.Item(0).Value.ToString() = "" Or row.Cells.Item(1).Value.ToString() = "" Then Continue For

                SQL = "Insert into migratedata (ItemCode,ItemName,Category,MnfName,Description,BlnExpiry,PLUNo,HSNCODE,VAT,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer," & _
                    "CessPer,BatchCode,Expirydate,RateInclusive,RateInclusivePurchase,QOH,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5) " & _
                    " values ('" & row.Cells.Item(0).Value.ToString.Replace("'", "''").ToString() & "','" & Replace(row.Cells.Item(1).Value.ToString(), "'", "''") & "','" & row.Cells.Item(2).Value.ToString.Replace("'", "''").ToString() & "','" & Replace(row.Cells.Item(3).Value.ToString(), "'", "''") & "','" & Replace(row.Cells.Item(4).Value.ToString(), "'", "''") & "',"
                ' Column 5 (BlnExpiry) and later columns 15 and 16 (the rate-inclusive flags)
                ' become 1 only for the text "Yes". The numeric columns go through Val, so blanks
                ' or text become 0.
                SQL = SQL & IIf(row.Cells.Item(5).Value.ToString.Replace("'", "''").ToString() = "Yes", 1, 0) & "," & Val(row.Cells.Item(6).Value.ToString()) & ",'" & Replace(row.Cells.Item(7).Value.ToString(), "'", "''") & "'," & Val(row.Cells.Item(8).Value.ToString()) & "," & Val(row.Cells.Item(9).Value.ToString()) & _
                                    "," & Val(row.Cells.Item(10).Value.ToString()) & "," & Val(row.Cells.Item(11).Value.ToString()) & "," & Val(row.Cells.Item(12).Value.ToString()) & ",'" & Trim(Replace(row.Cells.Item(13).Value.ToString(), "'", "''")) & "','" & expiryDate & "',"
                SQL = SQL & IIf(Trim(row.Cells.Item(15).Value.ToString.Replace("'", "''").ToString()) = "Yes", 1, 0) & "," & IIf(Trim(row.Cells.Item(16).Value.ToString.Replace("'", "''").ToString()) = "Yes", 1, 0) & "," & _
                    Val(row.Cells.Item(17).Value.ToString()) & "," & Val(row.Cells.Item(18).Value.ToString()) & "," & Val(row.Cells.Item(19).Value.ToString()) & "," & Val(row.Cells.Item(20).Value.ToString()) & "," & _
                    Val(row.Cells.Item(21).Value.ToString()) & "," & Val(row.Cells.Item(22).Value.ToString()) & "," & Val(row.Cells.Item(23).Value.ToString()) & "," & Val(row.Cells.Item(24).Value.ToString()) & "," & _
                    Val(row.Cells.Item(25).Value.ToString()) & ")"
                cn.Execute(SQL)
            Next
            loadcontrol(dgvExcel, "Select * from MigrateData", False, False, True, False)
            MessageBox.Show("Imported to temporary table", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim cn1 As New sqlControl
            Dim cn2 As New sqlControl

            cn1.Open("Select * from tblItemStock ")
            Do While Not cn1.eof()
                cn2.Execute(" update       dbo.tblItemStock " & _
                             " set BatchUnique = BatchCode + '@' + CAST(CONVERT(DECIMAL(20, 3), MRP) AS VARCHAR) " & _
                             " where ItemStockID =" & cn1("ItemStockID"))
                Button1.Text = cn1("ItemStockID")
                Application.DoEvents()
                cn1.MoveNext()
            Loop
            MsgBox("DONE")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)


        End Try
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        Try


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' On the second tab, the user can choose to load MigrateData into dgvMigrationTable. The other
    ''' tabs have no action.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        Try
            If TabControl1.SelectedIndex = 0 Then
            ElseIf e.TabPageIndex = 1 Then
                If MsgBox("Do you want to fill Migrate database values", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    loadcontrol(dgvMigrationTable, "Select * from MigrateData", False, False, True, False)
                    dgvMigrationTable.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                End If
            ElseIf e.TabPageIndex = 2 Then
            ElseIf e.TabPageIndex = 3 Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub cboMigrationTYpe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMigrationTYpe.SelectedIndexChanged
        CheckSelected()

    End Sub
    ''' <summary>
    ''' Type 0 (the Excel source) hides the server and company settings. Type 1 shows them and fills
    ''' in the configured SQL Server name. Any other type leaves the group's visibility as it was.
    ''' </summary>
    Private Sub CheckSelected()

        Select Case cboMigrationTYpe.SelectedIndex
            Case 0
                grpConnectionSettings.Visible = False
            Case 1
                grpConnectionSettings.Visible = True
                cmbServer.Text = DCSApp.SqlServerName

        End Select
    End Sub

    ''' <summary>
    ''' Any change to the server text clears the company list. This way a selected company always
    ''' belongs to the server shown when ImportFromStd54 builds its connection string.
    ''' </summary>
    Private Sub cmbServer_TextChanged(sender As Object, e As EventArgs) Handles cmbServer.TextChanged
        ClearCompany()
    End Sub

    ''' <summary>
    ''' Lists the companies on the chosen server that match the selected migration type's ItemData
    ''' and the entered client ID. The list is cleared first, so connecting again does not duplicate
    ''' entries. On failure the status stays at the not-connected state set by ClearCompany.
    ''' </summary>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Try
            ClearCompany()

            Dim strConnString As String = "Data Source=" & cmbServer.Text & ";Initial Catalog=DCSSTARTUP;User ID=sa;Password=CHANGE_ME"
            Dim cn2 As New sqlControl(strConnString, True)
            Dim I As Integer = 0
            cn2.Open("Select companyid,companycode,companyname From tblCompany where applicationid=" & Val(cboMigrationTYpe.ItemData(cboMigrationTYpe.SelectedIndex)) & " and clientid='" & txtClientID.Text.Replace("'", "''").ToString() & "'")
            Do While Not cn2.eof()
                ' Each entry keeps the company ID as its ItemData and the company code as its
                ' ItemDataString. ImportFromStd54 uses the code as the database name.
                cmbCompany.AddItem(cn2("companyname"), CInt(Val(cn2("companyid"))), cn2("companycode"), -1)
                cn2.MoveNext()
            Loop
            lblConnectionStatus.Text = "Connection established"
            lblConnectionStatus.BackColor = Color.Green
        Catch ex As Exception
            MsgBox("Connection could not be established to server. " & ex.Message)

        End Try
    End Sub

    Private Sub cmbServer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbServer.SelectedIndexChanged
        ClearCompany()
    End Sub

    ''' <summary>
    ''' Used on load and whenever the server changes or a connection is attempted. It empties the
    ''' company list and sets the status to red "Not Connected".
    ''' </summary>
    Private Sub ClearCompany()
        cmbCompany.Items.Clear()
        lblConnectionStatus.Text = "Not Connected"
        lblConnectionStatus.BackColor = Color.Red
    End Sub
End Class
