' Exports the result of an SQL query to a new, visible Excel workbook for data migration, with one
' routine for general tables and one for ledgers. Each routine records its type in the shared
' LedgerXlType field and prepares the migration columns. It then loads the query through
' sqlControl into a DataTable and builds a time-stamped file name under C:\GalbeDor. Next it asks
' before replacing a file of that name and writes a header row with the data rows beneath it.
' Progress and errors are reported through AddLog.
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form
#Region "Migration"


#Region "Excel Export"

    ''' <summary>
    ''' The export fills the sheet through Excel COM late binding, so a failure at any step falls to
    ''' the single Catch, which logs the error and shows it.
    ''' </summary>
    Private Async Function ExportToExcel(ByVal tableName As String, ByVal Query As String, protectedColNames As String, FKColNames As String, HideCols As String) As Task
        Try
            ' With an empty query, nothing is prepared, logged or opened.
            If Query = "" Then Exit Function
            ' Clears the "Ledger" value that ExportToExcelLedger leaves in this shared field
            ' before the column setup runs.
            LedgerXlType = ""
            AddMigrateDataColumns()
            Dim sqlContr As New sqlControl
            sqlContr.Open(Query)
            Dim dt As DataTable = sqlContr.sqlDT
            ' The name is the table name plus the short time with colons removed. For example,
            ' "Items" at 10:45 gives "Items1045", so two exports of one table in the same minute
            ' share a name.
            Dim xlFilePath As String = "C:\GalbeDor\" & tableName & Replace(TimeOfDay.ToShortTimeString, ":", "") & ".xlsx"
            If System.IO.File.Exists(xlFilePath) = True Then
                ' The second button (No) is the default. Declining logs the clash and ends the
                ' export without opening Excel.
                If MessageBox.Show("Do you want to replace from the existing file?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    System.IO.File.Delete(xlFilePath)
                    Await AddLog("Deleted existing excel file. " & xlFilePath, False)
                Else
                    Await AddLog("File already exists. " & xlFilePath, False)
                    Exit Function
                End If
            End If
            Dim xlApp, xlWB, xlWS
            ' The variables are untyped Objects, so every Excel call below is resolved at run
            ' time.
            xlApp = CreateObject("Excel.Application")
            xlApp.Visible = True
            xlWB = xlApp.Workbooks.Add
            xlWS = xlWB.ActiveSheet

            Dim j, EndRow As Integer

            Dim dtEx As DataTable = dt

            j = 0
            ' Headers go in row 6. For each record, EndRow is incremented before writing to EndRow
            ' + 1, so the first record lands in row 7.
            EndRow = 5
            For Each col As DataColumn In dtEx.Columns
                j = j + 1
                xlWS.Cells(6, j) = col.ColumnName
            Next
            For Each row As DataRow In dtEx.Rows
                EndRow = EndRow + 1
                j = 0
                For Each col As DataColumn In dtEx.Columns
                    j = j + 1
                    ' These flag columns are shown as text. A value whose Val is 1 becomes "Yes",
                    ' and anything else, including DBNull (Val of "" is 0), becomes "No".
                    If col.ColumnName = "BlnExpiry" Or col.ColumnName = "RateInclusive" Or col.ColumnName = "RateInclusivePurchase" Then

                        xlWS.Cells(EndRow + 1, j) = IIf(Val(row(col.ColumnName).ToString) = 1, "Yes", "No")
                    Else
                        ' DBNull values leave the cell empty rather than writing a placeholder.
                        If Not IsDBNull(row(col.ColumnName)) Then xlWS.Cells(EndRow + 1, j) = row(col.ColumnName)
                    End If

                    ' String.Contains does a substring match on the whole list. A column named
                    ' "Rate" matches if the list holds "RateInclusive".
                    If protectedColNames.Contains(col.ColumnName) Then
                        With xlWS.Cells(EndRow + 1, j)
                            .Interior.Color = Color.IndianRed
                        End With

                    End If
                    If protectedColNames.Contains(col.ColumnName) Then
                        With xlWS.Cells(EndRow + 1, j)
                            .Interior.Color = Color.DarkSeaGreen
                        End With

                    End If
                Next
            Next
            xlWS.Columns.AutoFit()
            Await AddLog("Excel migration completed. File : " & xlFilePath, False)
        Catch ex As Exception
            ' Any failure is logged with the error flag set and also shown in a message box.
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function



    ''' <summary>
    ''' This is the same layout as ExportToExcel, but it uses the ledger column setup and writes
    ''' every value as is, with no Yes/No conversion of flag columns.
    ''' </summary>
    Private Async Function ExportToExcelLedger(ByVal tableName As String, ByVal Query As String, protectedColNames As String, FKColNames As String, HideCols As String) As Task
        Try
            If Query = "" Then Exit Function
            LedgerXlType = ""
            ' Marks the shared field as a ledger export before AddMigrateDataColumnsLedger runs.
            LedgerXlType = "Ledger"
            AddMigrateDataColumnsLedger()
            Dim sqlContr As New sqlControl
            sqlContr.Open(Query)
            Dim dt As DataTable = sqlContr.sqlDT
            Dim xlFilePath As String = "C:\GalbeDor\" & tableName & Replace(TimeOfDay.ToShortTimeString, ":", "") & ".xlsx"
            If System.IO.File.Exists(xlFilePath) = True Then
                If MessageBox.Show("Do you want to replace from the existing file?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    System.IO.File.Delete(xlFilePath)
                    Await AddLog("Deleted existing excel file. " & xlFilePath, False)
                Else
                    Await AddLog("File already exists. " & xlFilePath, False)
                    Exit Function
                End If
            End If
            Dim xlApp, xlWB, xlWS
            xlApp = CreateObject("Excel.Application")
            xlApp.Visible = True
            xlWB = xlApp.Workbooks.Add
            xlWS = xlWB.ActiveSheet

            Dim j, EndRow As Integer

            Dim dtEx As DataTable = dt

            j = 0
            EndRow = 5
            For Each col As DataColumn In dtEx.Columns
                j = j + 1
                xlWS.Cells(6, j) = col.ColumnName
            Next
            For Each row As DataRow In dtEx.Rows
                EndRow = EndRow + 1
                j = 0
                For Each col As DataColumn In dtEx.Columns
                    j = j + 1
                    ' Ledger values are copied unchanged, and DBNull cells stay empty.
                    If Not IsDBNull(row(col.ColumnName)) Then xlWS.Cells(EndRow + 1, j) = row(col.ColumnName)
                    If protectedColNames.Contains(col.ColumnName) Then
                        With xlWS.Cells(EndRow + 1, j)
                            .Interior.Color = Color.IndianRed
                        End With

                    End If

                    If protectedColNames.Contains(col.ColumnName) Then
                        With xlWS.Cells(EndRow + 1, j)
                            .Interior.Color = Color.DarkSeaGreen
                        End With

                    End If
                Next
            Next
            xlWS.Columns.AutoFit()
            Await AddLog("Excel migration completed. File : " & xlFilePath, False)
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function



#End Region



#End Region


End Class
