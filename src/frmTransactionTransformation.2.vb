' Lists untransferred sales or purchase invoices in a grid and exports the rows the user checks to
' a JSON file. The refresh button queries by voucher type, date range and checked categories,
' binds the result, and adds a Boolean "Select" column as the grid's first column. The sync button
' reads those fixed column positions, builds a stock journal object for each checked row, and
' serializes the list to a timestamped .exim file under the ExportImport folder. The refresh
' button must therefore fill the grid before a sync has anything to export.
Imports Newtonsoft.Json

Partial Public Class frmTransactionTransformation
    Inherits System.Windows.Forms.Form

    Private Sub lstcompany_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Old columns are dropped so the rebind builds its columns from the new table's
            ' schema.
            dgvTransactions.Columns.Clear()
            chkSelectAll.Checked = False

            Dim catstr As String = ""
            ' An empty result means no category filter; otherwise the text is placed inside an IN
            ' (...) list.
            Dim catid As String = LstCategory.GetCheckedItemdata.ToString
            If catid = "" Then
            Else
                catstr = " and c.CategoryID in (" & catid & ") "
            End If
            ' An item data value of 1 reads tblSales, and any other value reads tblPurchase. Both
            ' keep only rows whose Transferred is null or 0 and whose date lies inclusively
            ' between the two pickers. Distinct collapses the repeats that the join to item rows
            ' produces.
            If Val(cboVchtype.ItemDataString(cboVchtype.SelectedIndex)) = 1 Then
                rsSourceTransactions.Open("Select Distinct s.InvID,v.VchtypeID,v.ParentID,InvNo,InvDate,v.Vchtype,BillAmt " &
                                "From tblSales as s, tblSalesItem as si, tblItemMaster as i, tblCategories as c, " &
                                "tblvchtype as v Where isnull(s.Transferred,0)=0 and i.itemid=si.itemid and i.categoryid=c.categoryid and s.invid=si.invid and v.vchtypeid=s.vchtypeid " & catstr &
                                " and v.vchtypeid=" & Val(cboVchtype.ItemData(cboVchtype.SelectedIndex)) & " and InvDate Between '" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' order by s.invid")

            Else

                rsSourceTransactions.Open("Select Distinct s.InvID,v.VchtypeID,v.ParentID,InvNo,InvDate,v.Vchtype,BillAmt " &
                                "From tblPurchase as s, tblSalesItem as si, tblItemMaster as i, tblCategories as c, " &
                                "tblvchtype as v Where isnull(s.Transferred,0)=0 and i.itemid=si.itemid and i.categoryid=c.categoryid and s.invid=si.invid and v.vchtypeid=s.vchtypeid " & catstr &
            " and v.vchtypeid=" & Val(cboVchtype.ItemData(cboVchtype.SelectedIndex)) & " and InvDate Between '" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' order by s.invid")

            End If

            ' Moving the column to ordinal 0 shifts the query columns to 1–7. btnSyncAll_Click
            ' reads InvID, VchtypeID and ParentID from positions 1–3.
            Dim column = New DataColumn("Select", Type.GetType("System.Boolean"))
            rsSourceTransactions.sqlDT.Columns.Add(column)
            column.SetOrdinal(0)

            dgvTransactions.DataSource = rsSourceTransactions.sqlDT
            dgvTransactions.Refresh()
            ' The three id columns are hidden, and the visible data columns are read-only, so only
            ' the checkbox can be edited.
            dgvTransactions.Columns(1).Visible = False
            dgvTransactions.Columns(2).Visible = False
            dgvTransactions.Columns(3).Visible = False
            dgvTransactions.Columns(4).ReadOnly = True
            dgvTransactions.Columns(5).ReadOnly = True
            dgvTransactions.Columns(6).ReadOnly = True
            dgvTransactions.Columns(7).ReadOnly = True
            ' For a grid 1000 pixels wide, the checkbox gets 50 pixels and the four visible
            ' columns get 100, 200, 350 and 250, which is 95% in total.
            Dim dgvWidth As Long = dgvTransactions.Width
            dgvTransactions.Columns(0).Width = CInt(dgvWidth * 0.05)
            dgvTransactions.Columns(4).Width = CInt(dgvWidth * 0.1)
            dgvTransactions.Columns(5).Width = CInt(dgvWidth * 0.2)
            dgvTransactions.Columns(6).Width = CInt(dgvWidth * 0.35)
            dgvTransactions.Columns(7).Width = CInt(dgvWidth * 0.25)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset here as well, so a failed query does not leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSyncAll_Click(sender As Object, e As EventArgs) Handles btnSyncAll.Click
        Try
            Dim ExportImportPath As String = Application.StartupPath & "\ExportImport"
            If Not IO.Directory.Exists(ExportImportPath) Then
                IO.Directory.CreateDirectory(ExportImportPath)
            End If
            Dim List As New List(Of clstransactionStockJournal)
            For R As Integer = 0 To dgvTransactions.RowCount - 1
                ' An unticked cell can hold Nothing or DBNull, so both are ruled out before the
                ' value is compared with True.
                If Not dgvTransactions.Item(0, R).Value Is Nothing AndAlso Not IsDBNull(dgvTransactions.Item(0, R).Value) AndAlso dgvTransactions.Item(0, R).Value = True Then
                    ' Val turns blank or non-numeric text into 0, so such a row still produces an
                    ' object with zero ids.
                    Dim oclstransaction As New clstransactionStockJournal(CLng(Val(dgvTransactions.Item(1, R).Value)), CLng(Val(dgvTransactions.Item(2, R).Value)), CLng(Val(dgvTransactions.Item(3, R).Value)))
                    List.Add(oclstransaction)
                End If
            Next
            ' When no row is checked, EXIM stays empty and no file is written, but "Done" is still
            ' shown.
            Dim EXIM As String = ""
            If List.Count > 0 Then
                EXIM = Newtonsoft.Json.JsonConvert.SerializeObject(List)
            End If
            If EXIM <> "" Then
                Dim objFileOperation As New mdlMain.ClsFileOperation
                ' The name is ddMMMyyyy followed by HHmmss, so two syncs within the same second
                ' produce the same file name.
                objFileOperation.FileOperation(ExportImportPath & "\" & Now.ToString("ddMMMyyyy") & Now.ToString("HHmmss") & ".exim", False, EXIM, False)
            End If

            MsgBox("Done")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
