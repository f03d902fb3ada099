' Loads the first worksheet of an Excel file into the dgvExcel grid and marks grid rows as
' duplicates. ExcelMigration binds the sheet to the grid, and MarkDuplicateRow then marks a row by
' its index, so it depends on that binding. Both methods report problems through AddLog.
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    Private Async Function MarkDuplicateRow(i As Integer, Message As String) As Task
        ' The message is stored on the row's Tag, so it stays attached to that row after it is
        ' logged.
        dgvExcel.Rows.Item(i).Tag = Message
        Await AddLog(Message, True)
        Try
            For j As Integer = 0 To dgvExcel.Columns.Count - 1
                dgvExcel.Item(j, i).Style.BackColor = Color.Red
            Next
        Catch ex3 As Exception
            AddLog(ex3.Message, True)
        End Try
    End Function


    Private Async Function ExcelMigration(StrPath As String) As Task
        Try
            ' HDR=YES makes the first sheet row the column names, and IMEX=1 with
            ' ImportMixedTypes=Text reads mixed-type columns as text.
            Dim excelConnection As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & StrPath & ";Extended Properties='Excel 8.0;HDR=YES;IMEX=1;TypeGuessRows=0;ImportMixedTypes=Text'")

            'Sheet Name
            Dim data As OleDbDataAdapter = New OleDbDataAdapter("select  * from [Sheet1$]", excelConnection)
            data.TableMappings.Add("Table", "Net-informations.com")

            'DataSet Name
            Dim dataset As DataSet = New DataSet
            ' Fill opens the connection itself when it is closed.
            data.Fill(dataset)

            'Bind Data to DataGridView
            dgvExcel.DataSource = dataset.Tables(0)
            dgvExcel.Visible = True
            dgvExcel.Enabled = True
            MsgBox("Imported Items From Excel")
            excelConnection.Close()
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function
End Class
