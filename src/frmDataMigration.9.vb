' Imports rows from the first worksheet of an Excel workbook into a database table, updating rows
' that already exist and inserting the rest. ImportFromExcel starts Excel through late-bound COM
' and runs the given SELECT through sqlControl to learn each column's name and .NET type. For each
' worksheet row it builds both a SET list and a VALUES list. It tries the UPDATE first and INSERTs
' only when no row was affected, logging each outcome through AddLog. An exception outside the
' per-row block ends the import with no log entry.
Imports System.Runtime.InteropServices
Imports InventoryBiz.LocalSetting
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Partial Public Class frmDataMigration
    Inherits Form

    Private Async Function ImportFromExcel(strpath As String, tableName As String, Query As String, protectedColNames As String, PKColNames As String, PkUpdateField As String) As Task
        Try
            ' An empty or whitespace-only query does nothing.
            If Query.Trim <> "" Then
                Dim xlApp = CreateObject("Excel.Application")
                xlApp.Visible = True
                Dim sqlc As New sqlControl
                sqlc.Open(Query)
                Dim sqldt As DataTable = sqlc.sqlDT
                Dim itemid As Int64 = 0
                Dim xlWorkBooks = xlApp.Workbooks.Open(strpath)
                Dim xlWB = xlWorkBooks
                Dim xlWS = xlWB.Worksheets(1)
                Dim sql As String = ""
                ' The table name is the text between "FROM" and "ORDER", so both keywords must
                ' appear in uppercase and in that order. For "SELECT A,B FROM Items ORDER BY A"
                ' this gives " Items ", and the next line gives " A,B ".
                Dim TbName As String = Query.Substring(Query.IndexOf("FROM") + 4, Query.IndexOf("ORDER") - Query.IndexOf("FROM") - 4)
                Dim ColNames As String = Query.Substring(6, Query.IndexOf("FROM") - 6)
                sql = "Insert into  " & TbName & ColNames & " vALUES (<> )"
                Dim colsValues As String = ""
                ' The leading comma makes the array 1-based to match Excel column numbers. " A,B "
                ' becomes {"", " A", "B "}.
                Dim colNamesArr As String() = Split("," & ColNames, ",")
                ' Starts as a copy of the names and is then overwritten by position with the
                ' DataType names from the query result.
                Dim ColTypesArr As String() = Split("," & ColNames, ",")
                Dim autoCol = ""
                Dim itcnt As Int32 = 1
                Dim PkField = 0
                ' PkField becomes the 1-based position of the column whose name equals
                ' PkUpdateField, ignoring case. It stays 0 if no column matches.
                For Each col As DataColumn In sqldt.Columns
                    ColTypesArr(itcnt) = col.DataType.ToString
                    autoCol = autoCol & col.ColumnName & ","
                    If PkUpdateField.ToUpper = col.ColumnName.ToUpper Then
                        PkField = itcnt
                    End If
                    itcnt = itcnt + 1
                Next
                autoCol = autoCol.Substring(0, Len(autoCol) - 1)
                Dim insrtStr As String = ""
                Dim updStr As String = ""
                Dim insrtStrVal As String = ""
                Dim updStrVal As String = ""
                Dim ItemCode As String = ""
                ' Row 1 is headers. Rows.Count is the sheet's full row count, and rows with an
                ' empty key cell are skipped.
                For c = 2 To xlWS.Rows.Count
                    If xlWS.Cells(c, PkField).value Is Nothing Then
                        Continue For
                    End If
                    For cl As Int64 = 1 To UBound(colNamesArr)
                        If xlWS.Cells(c, cl).value Is Nothing Then
                            ' Empty cells are written back as a single space so the ToString calls
                            ' below always have a value.
                            xlWS.Cells(c, cl).value = " "
                        End If
                        If PkField = cl Then
                            ' Quotes are doubled because this value goes into the UPDATE's WHERE
                            ' clause.
                            ItemCode = xlWS.Cells(c, cl).value.ToString.Replace("'", "''")
                        End If
                        If UCase(ColTypesArr(cl)) = "SYSTEM.STRING" Or UCase(ColTypesArr(cl)) = "SYSTEM.DATETIME" Then
                            If cl = 1 Then
                                ' Only the first column has all spaces removed, e.g. "AB 12"
                                ' becomes "AB12". insrtStr collects "col='value'" pairs for the
                                ' SET clause, and updStr collects bare values for the INSERT.
                                insrtStr = insrtStr & colNamesArr(CInt(cl)) & "='" & Replace(xlWS.Cells(c, cl).value.ToString, " ", "").Replace("'", "''") & "',"
                                updStr = updStr.ToString & "'" & Replace(xlWS.Cells(c, cl).value.ToString, " ", "").Replace("'", "''") & "',"
                            Else
                                insrtStr = insrtStr & colNamesArr(CInt(cl)) & "='" & xlWS.Cells(c, cl).value.ToString.Replace("'", "''") & "',"
                                updStr = updStr.ToString & "'" & xlWS.Cells(c, cl).value.ToString.Replace("'", "''") & "',"
                            End If
                        ElseIf UCase(ColTypesArr(CInt(cl))) = "SYSTEM.DECIMAL" Then

                            ' A decimal column named in PKColNames is left out of both lists.
                            If PKColNames.ToUpper.Trim <> colNamesArr(CInt(cl)).ToUpper.Trim Then
                                ' Columns 6, 16 and 17 are read as Yes/No: "Yes" gives 1 and
                                ' anything else gives 0.
                                If cl = 6 Or cl = 16 Or cl = 17 Then

                                    insrtStr = insrtStr & colNamesArr(CInt(cl)) & "=" & IIf(xlWS.Cells(c, cl).value = "Yes", 1, 0) & ","
                                    updStr = updStr & IIf(xlWS.Cells(c, cl).value = "Yes", 1, 0) & ","
                                Else
                                    ' Val reads a leading number, so text or a blank " " gives 0.
                                    insrtStr = insrtStr & colNamesArr(CInt(cl)) & "=" & Val(xlWS.Cells(c, cl).value) & ","
                                    updStr = updStr & Val(xlWS.Cells(c, cl).value) & ","
                                End If

                            End If
                        ElseIf UCase(ColTypesArr(CInt(cl))) = "SYSTEM.BOOLEAN" Then
                            ' Only "FALSE", in any case, gives 0. A blank cell gives 1.
                            insrtStr = insrtStr & colNamesArr(CInt(cl)) & "=" & Val(IIf(UCase(xlWS.Cells(c, cl).value) = "FALSE", 0, 1)) & ","
                            updStr = updStr & Val(IIf(xlWS.Cells(c, cl).value.ToString.ToUpper = "FALSE", 0, 1)) & ","
                        Else
                            insrtStr = insrtStr & colNamesArr(CInt(cl)) & "=" & Val(xlWS.Cells(c, cl).value.ToString) & ","
                            updStr = updStr.ToString & Val(xlWS.Cells(c, cl).value.ToString) & ","
                        End If
                    Next
                    updStr = updStr.Substring(0, Len(updStr) - 1)
                    insrtStr = insrtStr.Substring(0, Len(insrtStr) - 1)

                    Try

                        insrtStrVal = "Insert into " & TbName & " (" & autoCol & ") values (" & Replace(updStr, """", "") & ")"
                        updStrVal = "update  " & TbName & " set " & insrtStr & " where ItemCode='" & ItemCode & "'"

                        ' The update is keyed on the ItemCode column. RecordCount 0 means no
                        ' match, so the row is inserted.
                        sqlc.Execute(updStrVal)
                        If sqlc.RecordCount = 0 Then
                            sqlc.Execute(insrtStrVal)
                            Await AddLog("Inserted new item from " & c & "-th row with details : " & Replace(updStr, """", ""), False)
                        Else
                            Await AddLog("updated item from " & c & "-th row with details : " & Replace(updStr, """", ""), False)
                        End If
                    Catch ex As Exception
                        AddLog("Insert / Update failed for item from " & c & "-th row with details : " & Replace(updStr, """", ""), False)
                    End Try
                    ' updStr is reset to one double-quote character, which the Replace calls above
                    ' strip before use.
                    updStr = """"
                    insrtStr = ""
                Next
            End If
        Catch ex As Exception
        End Try

    End Function

End Class
