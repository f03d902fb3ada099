' Checks the rows loaded into dgvExcel before migration and reports summary totals. The two
' validation functions contain the same logic. Each walks the grid in row order, flags cells
' containing "%" through MarkDuplicateRow, and flags back-to-back rows sharing item, batch and
' MRP. Each also counts items and batches and sums quantity and values, then logs one summary
' line. AddLog writes each message to dgvLog and, when the log file already exists, appends it
' through a StreamWriter kept in objStreamWriter across calls. Only consecutive rows are compared,
' so duplicate detection and counting depend on rows being grouped by item and then batch.
Imports Google.Apis.Drive.v3
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates and totals the grid, reporting progress through pbTemp and the final summary
    ''' through lblImportStatus and AddLog.
    ''' </summary>
    Private Async Function ValidateItemstd54() As Task
        ' Counters are Doubles so quantity and value sums can hold fractional amounts and
        ' concatenate straight into the status text.
        Dim TotalItems As Double = 0
        Dim TotalBatches As Double = 0
        Dim TotalQty As Double = 0
        Dim TotalMRPVal As Double = 0
        Dim TotalPrateVal As Double = 0
        Dim TotalCrateVal As Double = 0
        ' These hold the previous row's key for the consecutive comparisons below. They start
        ' empty, so the first row with an item code counts as a new item.
        Dim BatchCode As String = ""
        Dim ItemCode As String = ""
        Dim MRP As String = ""
        Try
            lblImportStatus.Text = "Verifying and Calculating Data"
            ' Lets the label repaint before the long loop blocks the UI thread.
            Application.DoEvents()
            Dim blnInvalid As Boolean = False
            For i = 0 To dgvExcel.Rows.Count - 1
                dgvExcel.Rows(i).Tag = ""
                ' The largest fraction is tested first, so the first match wins. With 100 rows,
                ' rows 0-19 leave the bar alone, 20-33 set 60 or 70, 34-49 set 80 and 50-99 set
                ' 90.
                If i >= dgvExcel.Rows.Count / 2 Then
                    pbTemp.Value = 90
                ElseIf i >= dgvExcel.Rows.Count / 3 Then
                    pbTemp.Value = 80
                ElseIf i >= dgvExcel.Rows.Count / 4 Then
                    pbTemp.Value = 70
                ElseIf i >= dgvExcel.Rows.Count / 5 Then
                    pbTemp.Value = 60
                End If
                Application.DoEvents()
                ' Scanning stops at the first "%" cell, so a row gets at most one "%" message.
                For j = 0 To dgvExcel.Columns.Count - 1
                    If dgvExcel(j, i).Value Is Nothing = False Then
                        If dgvExcel(j, i).Value.ToString.Contains("%") = True Then
                            blnInvalid = True
                            MarkDuplicateRow(i, "Invalid character % in column <" & dgvExcel.Columns(j).Name & "> item : '" & dgvExcel(j, i).Value.ToString & "' ; Row : " & i.ToString)
                            Exit For
                        End If
                    End If
                Next
                If dgvExcel("ItemCode", i).Value Is Nothing = False Then
                    If blnInvalid = False Then
                        ' ItemCode, BatchCode and MRP still hold the previous row here, so a match
                        ' means rows i-1 and i repeat the same key, and both rows are marked.
                        If ItemCode = dgvExcel("ItemCode", i).Value.ToString And BatchCode = dgvExcel("BatchCode", i).Value.ToString And MRP = dgvExcel("MRP", i).Value.ToString Then
                            MarkDuplicateRow(i - 1, "Duplicate item / batch / mrp ; ItemCode : " & dgvExcel("ItemCode", i - 1).Value.ToString & " ; BatchCode : " & dgvExcel("BatchCode", i - 1).Value.ToString & " ; MRP : " & dgvExcel("MRP", i - 1).Value.ToString)
                            MarkDuplicateRow(i, "Duplicate item / batch / mrp ; ItemCode : " & dgvExcel("ItemCode", i).Value.ToString & " ; BatchCode : " & dgvExcel("BatchCode", i).Value.ToString & " ; MRP : " & dgvExcel("MRP", i).Value.ToString)
                        End If
                    End If
                    ' MRP is refreshed on every row, while ItemCode and BatchCode only change when
                    ' a new item or batch begins.
                    MRP = dgvExcel("MRP", i).Value.ToString
                    ' Resetting BatchCode when the item changes makes the new item's first batch
                    ' count. For example, items A and B both using batch "B1" still give two
                    ' batches.
                    If ItemCode <> dgvExcel("ItemCode", i).Value Then
                        ItemCode = dgvExcel("ItemCode", i).Value
                        BatchCode = ""
                        TotalItems += 1
                    End If
                    ' And binds tighter than Or, so a batch is counted when it differs from the
                    ' previous batch of the same item, or whenever it is blank. Five blank-batch
                    ' rows therefore count five batches.
                    If BatchCode <> dgvExcel("BatchCode", i).Value.ToString And ItemCode = dgvExcel("ItemCode", i).Value.ToString Or dgvExcel("BatchCode", i).Value.ToString = "" Then
                        BatchCode = dgvExcel("BatchCode", i).Value.ToString
                        TotalBatches += 1
                    End If
                    ' Only DBNull is skipped. Val turns Nothing or non-numeric text into 0, and
                    ' reads "12abc" as 12.
                    If IsDBNull(dgvExcel("QOH", i).Value) = False Then
                        TotalQty = TotalQty + Val(dgvExcel("QOH", i).Value)
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False And IsDBNull(dgvExcel("MRP", i).Value) = False Then
                        ' Value sums are row quantity times rate, e.g. QOH 3 with MRP 12.5 adds
                        ' 37.5 to TotalMRPVal.
                        TotalMRPVal = TotalMRPVal + (Val(dgvExcel("QOH", i).Value) * Val(dgvExcel("MRP", i).Value))
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False And IsDBNull(dgvExcel("Prate", i).Value) = False Then
                        TotalPrateVal = TotalPrateVal + (Val(dgvExcel("QOH", i).Value) * Val(dgvExcel("Prate", i).Value))
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False And IsDBNull(dgvExcel("Crate", i).Value) = False Then
                        TotalCrateVal = TotalCrateVal + (Val(dgvExcel("QOH", i).Value) * Val(dgvExcel("Crate", i).Value))
                    End If
                End If
            Next
            pbTemp.Value = 100
            ' The summary replaces the progress text and becomes the log entry.
            lblImportStatus.Text = "Items : " & TotalItems & "; Batches : " & TotalBatches & "; Qty : " & TotalQty & "; MRPValue : " & TotalMRPVal & "; PRateValue : " & TotalPrateVal & "; CRateValue : " & TotalCrateVal
            Await AddLog(lblImportStatus.Text)
        Catch ex As Exception
            ' Visual Basic cannot Await inside a Catch block, so this log call is started without
            ' waiting for it to finish.
            AddLog(Err.Description, True)
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Runs the same checks, progress steps and totals as ValidateItemstd54 against dgvExcel.
    ''' </summary>
    Private Async Function ValidateItems() As Task
        Dim TotalItems As Double = 0
        Dim TotalBatches As Double = 0
        Dim TotalQty As Double = 0
        Dim TotalMRPVal As Double = 0
        Dim TotalPrateVal As Double = 0
        Dim TotalCrateVal As Double = 0
        Dim BatchCode As String = ""
        Dim ItemCode As String = ""
        Dim MRP As String = ""
        Try
            lblImportStatus.Text = "Verifying and Calculating Data"
            Application.DoEvents()
            Dim blnInvalid As Boolean = False
            For i = 0 To dgvExcel.Rows.Count - 1
                dgvExcel.Rows(i).Tag = ""
                If i >= dgvExcel.Rows.Count / 2 Then
                    pbTemp.Value = 90
                ElseIf i >= dgvExcel.Rows.Count / 3 Then
                    pbTemp.Value = 80
                ElseIf i >= dgvExcel.Rows.Count / 4 Then
                    pbTemp.Value = 70
                ElseIf i >= dgvExcel.Rows.Count / 5 Then
                    pbTemp.Value = 60
                End If
                Application.DoEvents()
                For j = 0 To dgvExcel.Columns.Count - 1
                    If dgvExcel(j, i).Value Is Nothing = False Then
                        If dgvExcel(j, i).Value.ToString.Contains("%") = True Then
                            blnInvalid = True
                            MarkDuplicateRow(i, "Invalid character % in column <" & dgvExcel.Columns(j).Name & "> item : '" & dgvExcel(j, i).Value.ToString & "' ; Row : " & i.ToString)
                            Exit For
                        End If
                    End If
                Next
                If dgvExcel("ItemCode", i).Value Is Nothing = False Then
                    If blnInvalid = False Then
                        If ItemCode = dgvExcel("ItemCode", i).Value.ToString And BatchCode = dgvExcel("BatchCode", i).Value.ToString And MRP = dgvExcel("MRP", i).Value.ToString Then
                            ' The earlier row of the repeated pair is marked with its own values,
                            ' then the current row with its values.
                            MarkDuplicateRow(i - 1, "Duplicate item / batch / mrp ; ItemCode : " & dgvExcel("ItemCode", i - 1).Value.ToString & " ; BatchCode : " & dgvExcel("BatchCode", i - 1).Value.ToString & " ; MRP : " & dgvExcel("MRP", i - 1).Value.ToString)
                            MarkDuplicateRow(i, "Duplicate item / batch / mrp ; ItemCode : " & dgvExcel("ItemCode", i).Value.ToString & " ; BatchCode : " & dgvExcel("BatchCode", i).Value.ToString & " ; MRP : " & dgvExcel("MRP", i).Value.ToString)
                        End If
                    End If
                    MRP = dgvExcel("MRP", i).Value.ToString
                    If ItemCode <> dgvExcel("ItemCode", i).Value Then
                        ItemCode = dgvExcel("ItemCode", i).Value
                        BatchCode = ""
                        TotalItems += 1
                    End If
                    If BatchCode <> dgvExcel("BatchCode", i).Value.ToString And ItemCode = dgvExcel("ItemCode", i).Value.ToString Or dgvExcel("BatchCode", i).Value.ToString = "" Then
                        BatchCode = dgvExcel("BatchCode", i).Value.ToString
                        TotalBatches += 1
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False Then
                        TotalQty = TotalQty + Val(dgvExcel("QOH", i).Value)
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False And IsDBNull(dgvExcel("MRP", i).Value) = False Then
                        TotalMRPVal = TotalMRPVal + (Val(dgvExcel("QOH", i).Value) * Val(dgvExcel("MRP", i).Value))
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False And IsDBNull(dgvExcel("Prate", i).Value) = False Then
                        TotalPrateVal = TotalPrateVal + (Val(dgvExcel("QOH", i).Value) * Val(dgvExcel("Prate", i).Value))
                    End If
                    If IsDBNull(dgvExcel("QOH", i).Value) = False And IsDBNull(dgvExcel("Crate", i).Value) = False Then
                        TotalCrateVal = TotalCrateVal + (Val(dgvExcel("QOH", i).Value) * Val(dgvExcel("Crate", i).Value))
                    End If
                End If
            Next
            ' The bar is set to 100 only after every row has been visited. An exception leaves it
            ' at its last step.
            pbTemp.Value = 100
            lblImportStatus.Text = "Items : " & TotalItems & "; Batches : " & TotalBatches & "; Qty : " & TotalQty & "; MRPValue : " & TotalMRPVal & "; PRateValue : " & TotalPrateVal & "; CRateValue : " & TotalCrateVal
            Await AddLog(lblImportStatus.Text)
        Catch ex As Exception
            ' Errors are both logged in red and shown in a message box, and the method then
            ' returns normally.
            AddLog(Err.Description, True)
            MsgBox(Err.Description)
        End Try
    End Function

    Private Async Function AddLog(ByVal strLog As String, Optional ByVal blnError As Boolean = False) As Task
        Try
            ' The date part comes from DCSApp.AppDate rather than the clock. The time uses "hh",
            ' which is a 12-hour value with no AM/PM marker.
            Dim strDateTime As String = Format(DCSApp.AppDate, "dd-MMM-yyyy").ToString + " " + Format(TimeOfDay, "hh:mm:ss").ToString
            ' The two columns are created on first use, so the grid needs no design-time columns.
            If dgvLog.ColumnCount < 2 Then
                dgvLog.ColumnCount = 2
            End If
            dgvLog.RowHeadersVisible = False
            dgvLog.Rows.Add(New Object() {strDateTime, strLog})
            dgvLog.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ' Keeps the newest entry in view.
            dgvLog.FirstDisplayedScrollingRowIndex = dgvLog.RowCount - 1
            If blnError = True Then
                ' Rows.Count - 2 targets the row just added only when the grid shows its trailing
                ' new-row placeholder as the last row.
                dgvLog(0, dgvLog.Rows.Count - 2).Style.BackColor = Color.Red
                dgvLog(1, dgvLog.Rows.Count - 2).Style.BackColor = Color.Red
            End If
            ' The file is never created here. Logging to disk happens only if LogFileName already
            ' exists, and the writer opens once in append mode and is then reused.
            If File.Exists(LogFileName) Then
                If objStreamWriter Is Nothing Then
                    objStreamWriter = New StreamWriter(LogFileName, True)
                End If
                If objStreamWriter Is Nothing = False Then
                    If blnError = True Then
                        Await objStreamWriter.WriteLineAsync("**********Error Line Starts***************")
                        ' WriteLineAsync adds its own line end after the appended
                        ' Environment.NewLine, leaving a blank line after each entry.
                        Await objStreamWriter.WriteLineAsync(strDateTime + "   " + strLog + Environment.NewLine)
                        Await objStreamWriter.WriteLineAsync("**********Error Line Ends***************")
                    Else
                        Await objStreamWriter.WriteLineAsync(strDateTime + "   " + strLog + Environment.NewLine)
                    End If
                End If
            End If
            ' Trimming removes index 1 rather than 0, so the very first entry stays while older
            ' later entries drop off.
            If dgvLog.Rows.Count > 100 Then
                dgvLog.Rows.RemoveAt(1)
            End If
        Catch ex As Exception
        End Try
    End Function

End Class
