' Lets the user bulk-edit board rates in a grid and save them. Save stores or refreshes the
' machine model's export settings, writes a board-rate master record and one detail row per grid
' row, and copies each row's MRP and SRATE1–5 into tblItemStock, all through rs between BeginTrans
' and a commit or rollback. The Save button handler guards against a search filter and a repeated
' voucher time, awaits Save, then logs the update and may export a CSV or tab-delimited file. The
' mouse-up handler copies MyFillValue down column 8 or 9.
Imports BarcodeFree

Imports MessagingToolkit.Barcode

Imports PJLControls



Imports DCSCustomControls

Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only when the mouse is released in column 8 or 9 and MyFillValue is not empty.
    ''' </summary>
    Private Sub dgvview_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvview.CellMouseUp
        Try
            If (e.ColumnIndex = 8 Or e.ColumnIndex = 9) And MyFillValue <> "" Then
                Dim k As Integer
                ' Fills every row from MyStartRow through the row where the mouse was released,
                ' inclusive. If MyStartRow is below the release row, the loop does not run and
                ' nothing is filled.
                For k = MyStartRow To e.RowIndex
                    dgvview.Item(e.ColumnIndex, k).Value = MyFillValue
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Async Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' Saving reads rows straight from dgvview, so the save is refused while a search
            ' filter is typed in.
            If txtsearch.Text.ToString <> "" Then MsgBox("Please clear search box before saving. ", MsgBoxStyle.Information) : Exit Sub
            If tlpAdvanced.Visible Then tlpAdvanced.Visible = False
            If dtpVoucherdate.Value = dtpVoucherdate.Value Then
                ' If the voucher time matches PrvTime to the second, the time is first reset to
                ' the application date plus the current hour and minute.
                If Format(PrvTime.Value, "HH:mm:ss") = Format(dtpVchTime.Value, "HH:mm:ss") Then
                    dtpVchTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString
                End If
                ' If the time still matches PrvTime after the reset, the save is abandoned and the
                ' user must wait for the clock to move on.
                If Format(PrvTime.Value, "HH:mm:ss") = Format(dtpVchTime.Value, "HH:mm:ss") Then
                    MessageBox.Show("Please wait for a Minitues already one entry in same time", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.AppStarting
            ' Save returns False on every failure after showing its own message, so this handler
            ' only reacts to success.
            Dim blnDataSaved As Boolean = Await Save()
            Me.Cursor = Cursors.Default
            If blnDataSaved Then
                Dim notifier As New notifier()
                notifier.shownotification("Board Rate Update", "Updated")
                writeuserlog(UserActivity.UpdateEntry, "Board Rate", "", "Board Rate has been updated successfully", 40, 40, "Board Rate", 0, "BOARDRATE")
                Dim NewSql As String
                Dim QueryPart As String
                Dim Ind As Integer
                ' The path must contain ".CSV", ".TXT" or ".XLS" anywhere, in any case, because of
                ' UCase. For example "rates.xlsx" passes because it contains ".XLS".
                If Trim(Me.txtCsvPath.Text) <> "" And (InStr(1, UCase(txtCsvPath.Text), ".CSV") > 0 Or InStr(1, UCase(txtCsvPath.Text), ".TXT") > 0 Or InStr(1, UCase(txtCsvPath.Text), ".XLS") > 0) Then
                    If Me.txtAdvanceSql.Text <> "" Then
                        'Creating CSV File
                        If Trim(Me.txtAdvanceSql.Text) <> "" Then
                            NewSql = Me.txtAdvanceSql.Text
                            QueryPart = NewSql
                            ' IndexOf is case-sensitive, so only a lowercase "where" is cut. For
                            ' example "SELECT ... FROM [vwBoardRatePLU] where QOH>0" becomes
                            ' "SELECT ... FROM [vwBoardRatePLU] ", and then the stock filter below
                            ' is appended.
                            Ind = NewSql.IndexOf("where")
                            If Ind <> -1 Then
                                QueryPart = NewSql.Substring(0, Ind)
                            End If
                            Me.txtAdvanceSql.Text = QueryPart
                            Dim sDisplayItemStock As String = ""
                            ' Replaces any earlier condition with a filter to batches that have a
                            ' UnitID=0 row in tblItemStock. The rewritten query stays in
                            ' txtAdvanceSql and is the one exported.
                            sDisplayItemStock = "  where [BatchUnique] in (select [BatchUnique] from tblItemStock where UnitID=0)"
                            Me.txtAdvanceSql.Text = Me.txtAdvanceSql.Text & sDisplayItemStock & "".Trim
                        End If
                        ' Tab-delimited output is used only for Excel with the text format; every
                        ' other choice goes to createCSV, which is told whether to skip the
                        ' header.
                        If Me.cboExportType.Text = "Excel" And Me.cboExcelFormat.Text = "Text (Tab delimited)" Then
                            createTabExcel(Me.txtAdvanceSql.Text, Me.txtCsvPath.Text, "")
                        Else
                            createCSV(Me.txtAdvanceSql.Text, Me.txtCsvPath.Text, "", IIf(Me.chkSkipHeader.Checked = True, True, False))
                        End If
                    End If
                End If
                ' The form is cleared only after a successful save, so a failed save leaves the
                ' user's edits in place.
                ClearControl()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Async Function Save() As Task(Of Boolean)
        Try
            Dim lDelCount As Long = 0
            Dim lInsCount As Long = 0
            Dim lAllCount As Long = 0

            ' An empty model falls back to "DEFAULTMACHINE", so the settings lookup and the
            ' default file name always have a key.
            If Me.cmbMachineModel.Text = "" Then Me.cmbMachineModel.Text = "DEFAULTMACHINE"
            If Trim(txtCsvPath.Text) = "" Then
                Dim tmpPath As String
                ' Dots, slashes, hyphens and spaces are stripped from the model name. For example
                ' "WM-2 X.1" becomes "WM2X1.csv", giving C:\DCSData\WM2X1.csv.
                tmpPath = Replace(Replace(Replace(Replace(Replace(Me.cmbMachineModel.Text, ".", ""), "\", ""), "/", ""), "-", ""), " ", "") & ".csv"
                txtCsvPath.Text = "C:\DCSData\" & tmpPath
            End If
            If Trim(Me.txtAdvanceSql.Text) = "" Then
                ' The default export query reads at most 1000 rows from vwBoardRatePLU.
                Me.txtAdvanceSql.Text = "SELECT TOP (1000) [ItemID] ,[ItemCode] ,[ItemName] ,[BatchUnique] ,[PLUNumber] ,[MRP] ,[SRATE1] ,[SRATE2] ,[SRATE3] ,[SRATE4]       ,[SRATE5]       ,[Unit]       ,[QOH]   FROM [vwBoardRatePLU] "
            End If

            ' Everything until CommitTrans or RollbackTrans runs inside one transaction on rs.
            rs.BeginTrans = True
            rs.Execute("Update  tblWMDetails set BlnSkipHeader=" & IIf(Me.chkSkipHeader.Checked = True, 1, 0) & ",  SqlQuery = '" & Replace(Me.txtAdvanceSql.Text, "'", "''") & "',CSVPath ='" & Replace(Me.txtCsvPath.Text, "'", "''") & "',ExportFileType='" & Replace(cboExportType.Text, "'", "''") & "' ,ExportFileFormat='" & Replace(Me.cboExcelFormat.Text, "'", "''") & "'  where ModelName ='" & Replace(Me.cmbMachineModel.Text, "'", "''") & "'")
            ' rs.RecordCount holds the rows touched by the last Execute. Zero means no settings
            ' row exists yet for this model, so one is inserted.
            lDelCount = rs.RecordCount
            If lDelCount = 0 Then
                rs.Execute("Insert into tblWMDetails (ModelName,SqlQuery,CSVPath,ExportFileType,ExportFileFormat,BlnSkipHeader) " & _
                    "values (" & "'" & Replace(Me.cmbMachineModel.Text, "'", "''") & "', '" & Replace(Me.txtAdvanceSql.Text, "'", "''") & "','" & Replace(Me.txtCsvPath.Text, "'", "''") & "','" & Replace(Me.cboExportType.Text, "'", "''") & "','" & Replace(cboExcelFormat.Text, "'", "''") & "'," & IIf(Me.chkSkipHeader.Checked = True, 1, 0) & ") ")
                ' The new settings row's ID is kept in txtAdvanceSql.Tag.
                txtAdvanceSql.Tag = Val(GetTableValue("tblWMDetails", "ID", "where ModelName ='" & Replace(Me.cmbMachineModel.Text, "'", "''") & "'"))
            End If
            Dim lInvID As Long
            Dim lModelID As Long
            If MblnEditMode Then
                lInvID = Val(txtVoucherNo.Tag)
                lModelID = Val(txtAdvanceSql.Tag)
                ' If the edited voucher carries no stored InvID, GetMaxID supplies one, and the
                ' update below then affects whatever row has that ID.
                If lInvID = 0 Then
                    lInvID = GetMaxID("tblBoardRateMaster", "InvID", "", "")
                End If
                rs.Execute("update tblBoardRateMaster set InvNo=" & Val(txtVoucherNo.Text) & _
                           ",InvDate='" & Format(dtpVoucherdate.Value, "dd/MMM/yyyy") & "',InvTime='" & Format(dtpVchTime.Value, "HH:mm:ss") & "',CCID=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & ",MachineModel='" & Replace(cmbMachineModel.Text, "'", "''") & "'," & _
        " MachineModelId = " & Val(cmbMachineModel.ItemData(cmbMachineModel.SelectedIndex)) & " , DisplayRate = " & Val(cmbDisplayRatesFrom.ItemData(cmbDisplayRatesFrom.SelectedIndex)) & " where InvId=" & lInvID)

                lInsCount = rs.RecordCount
                lAllCount += lInsCount
                ' Old detail rows are deleted only if the master update touched a row. The deleted
                ' count is added to the running total too.
                If lAllCount > 0 Then
                    rs.Execute("delete from tblBoardRateDetail where InvId=" & lInvID)
                    lInsCount = rs.RecordCount
                    lAllCount += lInsCount
                End If
                ' Zero here means neither the master update nor the delete changed anything, so
                ' the save stops. The transaction is left open.
                If lAllCount = 0 Then
                    MsgBox("No Data is Updated", MsgBoxStyle.Critical)
                    Return False
                End If
            Else
                lInvID = GetMaxID("tblBoardRateMaster", "InvID", "", "")
                ' In new mode the model ID is read back from tblWMDetails by model name, not taken
                ' from the combo's ItemData.
                lModelID = Val(GetTableValue("tblWMDetails", "ID", " Where ModelName = '" & Replace(cmbMachineModel.Text, "'", "''") & "'"))
                rs.Execute("insert into tblBoardRateMaster(InvID,InvNo,InvDate,InvTime,CCID,MachineModel,VchTypeID,MachineModelID,DisplayRate)" & _
                    "values(" & lInvID & "," & Val(txtVoucherNo.Text) & ",'" & Format(dtpVoucherdate.Value, "dd/MMM/yyyy") & "','" & Format(dtpVchTime.Value, "HH:mm:ss") & "'," & _
                    cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & ",'" & Replace(cmbMachineModel.Text, "'", "''") & "'," & Val(mytrans.MVchTypeID) & ", " & Val(lModelID) & "," & Val(cmbDisplayRatesFrom.ItemData(cmbDisplayRatesFrom.SelectedIndex)) & ")")
                lInsCount = rs.RecordCount
                lAllCount += lInsCount
                If lAllCount = 0 Then
                    MsgBox("Please Save again", MsgBoxStyle.Critical)
                    Return False
                End If
            End If
            Dim sc As New sqlControl
            If lAllCount > 0 Then
                Dim i As Integer
                ' The loop stops at RowCount - 2, so the grid's last row is never saved. ItemID
                ' and BatchUnique cells must hold values, or ToString on a null value throws and
                ' the catch rolls back.
                For i = 0 To dgvview.RowCount - 2
                    rs.Execute("insert into tblBoardRateDetail(InvID,ItemID,BatchUnique,MRP,Srate1,Srate2,Srate3,Srate4,Srate5)" & _
                        "values(" & lInvID & "," & Val(dgvview.Item("ItemID", i).Value.ToString) & ",'" & dgvview.Item("BatchUnique", i).Value.ToString.Replace("'", "''") & "'," & Val(dgvview.Item("MRP", i).Value) & "," & Val(dgvview.Item("Srate1", i).Value) & "," & Val(dgvview.Item("Srate2", i).Value) & "," & _
                        "" & Val(dgvview.Item("Srate3", i).Value) & "," & Val(dgvview.Item("Srate4", i).Value) & "," & Val(dgvview.Item("Srate5", i).Value) & ")")
                    ' The same rates are pushed into tblItemStock for the row's BatchUnique and
                    ' ItemID. This update runs through sc, not rs.
                    sc.Execute("   Update [dbo].[tblItemStock]" & _
                        "    SET        [MRP] =" & Val(dgvview.Item("MRP", i).Value) & ",[Srate1] =" & Val(dgvview.Item("Srate1", i).Value) & ",[Srate2] = " & Val(dgvview.Item("Srate2", i).Value) & ",[Srate3] = " & Val(dgvview.Item("Srate3", i).Value) & "   ,[Srate4] = " & Val(dgvview.Item("Srate4", i).Value) & " ,[Srate5] = " & Val(dgvview.Item("Srate5", i).Value) & "" & _
                        "   WHERE [BatchUnique] = '" & dgvview.Item("BatchUnique", i).Value.ToString.Replace("'", "''") & "' and [ItemID] = " & Val(dgvview.Item("ItemID", i).Value.ToString))
                    lInsCount = rs.RecordCount
                    lAllCount += lInsCount
                Next
            End If

            ' The commit depends on the running total of affected rows from the master and detail
            ' statements. With no affected rows, everything is rolled back.
            If lAllCount > 0 Then
                rs.CommitTrans = True
            Else
                rs.RollbackTrans = True
                MsgBox("No data Saved", MsgBoxStyle.Critical, My.Settings.MainProductName)
                Return False
            End If

            If lAllCount = 0 Then
                MsgBox("No data Saved", MsgBoxStyle.Critical, My.Settings.MainProductName)
                Return False
            End If
            Return True
        Catch ex As Exception
            ' On any exception the transaction on rs is rolled back if BeginTrans is set, and the
            ' error message is shown instead of being thrown.
            If rs.BeginTrans = True Then rs.RollbackTrans = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            Return False
        End Try

    End Function
End Class
