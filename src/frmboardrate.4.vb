' Drives a board-rate voucher screen that resets its fields, loads per-machine export settings and
' writes item rates to a file. ClearControl returns every control to its defaults, takes the next
' voucher number, picks the machine model of the cost centre's latest voucher and reloads the
' display and grid. Choosing a machine model copies its query, path, file type, format and header
' flag from tblWMDetails into the advanced panel. The export button rewrites the query's filter,
' writes the file through createCSV and then calls ClearControl. The rs field, MblnEditMode and
' dtpVoucherdate.Tag are shared, and the Tag is how ClearControl passes the last rate date to
' datevalidation.
Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form

#Region " Variable "

#End Region
#Region "New Button Click"

    ''' <summary>
    ''' Clear the controls in a form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearControl()
        ' Any exception stops the reset at the failing step and only shows a message, so the
        ' controls after that step keep their old values.
        Try

            ' The cost centre goes back to its first item only when batch codes are on; every CCID
            ' query below uses whichever item is selected at this point.
            If DCSApp.blnBatchCode Then If cmbCostCentre.Items.Count > 0 Then cmbCostCentre.SelectedIndex = 0
            rs.Close()
            ' The voucher number comes from GetMaxID on tblBoardRateMaster.InvID, limited to InvID
            ' values under the given bound.
            txtVoucherNo.Text = GetMaxID("tblBoardRateMaster", "InvID", "InvID <99999999999999", "")
            txtsearch.Text = ""
            txtCsvPath.Text = ""
            txtAdvanceSql.Text = ""
            cboExportType.SelectedIndex = 0
            cboExcelFormat.SelectedIndex = 0
            ' txtAdvanceSql was emptied just above, so this default query is always loaded here;
            ' it returns at most 1000 rows from vwBoardRatePLU.
            If Trim(txtAdvanceSql.Text) = "" Then
                txtAdvanceSql.Text = "SELECT TOP (1000) [ItemID] " & _
         ",[ItemCode] " & _
         ",[ItemName] " & _
         ",[BatchUnique] " & _
         ",[PLUNumber] " & _
         ",[MRP] " & _
         ",[SRATE1] " & _
         ",[SRATE2] " & _
         ",[SRATE3] " & _
         ",[SRATE4]       ,[SRATE5]       ,[Unit]       ,[QOH]   FROM [vwBoardRatePLU] "
            End If

            ' Changing the date raises ValueChanged, which runs datevalidation. The time text adds
            ' the current hour and minute without zero padding, so 9:05 becomes "9:5".
            dtpVoucherdate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            dtpVchTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString

            ' The first model is set first so the combo has a selection even when no earlier
            ' voucher exists. Val turns an empty lookup into 0 before SelectItem.
            ' GetMechaneDetails then reloads the export settings for the model that ends up
            ' selected.
            If cmbMachineModel.Items.Count > 0 Then
                cmbMachineModel.SelectedIndex = 0
                cmbMachineModel.SelectItem(Val(GetTableValue("tblBoardRateMaster", "top 1 MachineModelId", " where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc , InvTime desc")))
                GetMechaneDetails()
            End If
            lblLastUpdate.Text = ""
            ' The label joins the latest voucher's date and time for this cost centre, using the
            ' same date-then-time descending order as the lookups around it.
            lblLastUpdate.Text = "Last Board Rate Updated on " & GetTableValue("tblBoardRateMaster", "top 1 cast(INvdate as datetime) +' ' + cast(Invtime as datetime) ", " where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc ,  InvTime  desc")

            ' The Tag keeps the latest voucher date, and datevalidation shows it in its warning
            ' only when IsDate accepts it.
            dtpVoucherdate.Tag = GetTableValue("tblBoardRateMaster", "top 1 INvdate", "where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc ,  InvTime  desc")
            ' A missing or non-time value from this lookup is swallowed so the reset goes on, and
            ' PrvTime keeps whatever it held before.
            Try
                PrvTime.Value = GetTableValue("tblBoardRateMaster", "top 1 InvTime", "where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc ,  InvTime  desc")

            Catch ex As Exception

            End Try
            tlpAdvanced.Visible = False

            ' The display list is loaded before the grid is rebuilt, and the grid gets an empty
            ' string as its argument.
            LoadDisplay()
            grid("")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
  
    ''' <summary>
    ''' Outside edit mode the date and time are first put back to the application date and the
    ''' current clock. The check then counts vouchers whose date and whose time are each later than
    ''' the form's values, so a later date with an earlier clock time is not counted. The "hh"
    ''' format gives a 12-hour time, so 14:30 is sent as "02:30:00".
    ''' </summary>
    Public Sub datevalidation()
        Try

            Dim rsChk As New sqlControl
            If Not MblnEditMode Then
                dtpVchTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString
                dtpVoucherdate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            End If
            rsChk.Open("select * from tblBoardRateMaster where InvDate>'" & dtpVoucherdate.ValueFormatted & "' and InvTime>'" & dtpVchTime.Value.ToString("hh:mm:ss") & "'")
            If rsChk.RecordCount > 0 Then
                If IsDate(dtpVoucherdate.Tag) Then
                    MsgBox("You already have a Rate updation on " & Format(CDate(dtpVoucherdate.Tag), "dd/MMM/yyyy") & ". if you change rates in voucher it will not get affected in current transactions", vbInformation)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' F5 runs the same handler as the Save button and F6 unlocks the query box. Escape first
    ''' closes the advanced panel if it is open and asks before closing the form only when the panel
    ''' is already hidden.
    ''' </summary>
    Private Sub frmBoardRate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            Call btnSave_Click(Me, e)
        End If
        If e.KeyCode = Keys.F6 Then
            txtAdvanceSql.Enabled = True
        End If
        If e.KeyCode = Keys.Escape Then
            If tlpAdvanced.Visible Then
                tlpAdvanced.Visible = False
            Else
                If MsgBox("Do you want to close", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                    MyBase.Dispose()
                End If
            End If

        End If
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dtpVoucherdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpVoucherdate.ValueChanged
        Call datevalidation()
    End Sub


    Private Sub cmbDisplayRatesFrom_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles cmbDisplayRatesFrom.ControlAdded

    End Sub

    ''' <summary>
    ''' On Error Resume Next covers a form with no active control. The grid is rebuilt only when the
    ''' user changed this combo directly, not when code set it.
    ''' </summary>
    Private Sub cmbDisplayRatesFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDisplayRatesFrom.SelectedIndexChanged
        On Error Resume Next
        If Me.ActiveControl.Name = cmbDisplayRatesFrom.Name Then
            grid(MblnEditMode)
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its own error dialog; the empty Try means bad
    ''' cell values pass with no message.
    ''' </summary>
    Private Sub dgvview_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvview.DataError
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Only double-clicks in column 2 react, and the item ID is taken from column 0 of the same
    ''' row.
    ''' </summary>
    Private Sub dgvview_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvview.CellContentDoubleClick
        Try
            If e.ColumnIndex = 2 Then
                frmItemMaster.Show()
                frmItemMaster.Loadwindow(True, Val(dgvview.Rows(e.RowIndex).Cells(0).Value))
                frmItemMaster.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the panel sizes it to half the grid and centres it on the form. Top is computed
    ''' before Height changes, so vertical centring uses the old height. For example, a 800 by 600
    ''' grid gives a 400 by 300 panel.
    ''' </summary>
    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        Try

            If tlpAdvanced.Visible Then
                tlpAdvanced.Visible = False
            Else
                tlpAdvanced.Visible = True

                tlpAdvanced.BringToFront()
                tlpAdvanced.Width = dgvview.Width / 2
                tlpAdvanced.Left = (Me.Width - tlpAdvanced.Width) / 2
                tlpAdvanced.Top = (Me.Height - tlpAdvanced.Height) / 2
                tlpAdvanced.Height = dgvview.Height / 2
                tlpAdvanced.BackColor = Color.Goldenrod
                LBLSETTINGScAPTION.BackColor = Color.DarkGray
                LBLSETTINGScAPTION.ForeColor = Color.AntiqueWhite
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Hides the settings panel, builds a default path if none is set, forces a stock filter into
    ''' the query, writes the file, resets the form and logs the export.
    ''' </summary>
    Private Sub BtnExportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportCSV.Click
        Try
            If tlpAdvanced.Visible Then tlpAdvanced.Visible = False

            Me.Cursor = Cursors.AppStarting
            If Trim(txtCsvPath.Text) = "" Then
                ' The file name is the model name with dots, slashes, dashes and spaces removed,
                ' so "AB-12 Pro" gives "C:\DCSData\AB12Pro.csv".
                Dim strFileName As String = Replace(Replace(Replace(Replace(Replace(cmbMachineModel.Text, ".", ""), "\", ""), "/", ""), "-", ""), " ", "") & ".csv"
                txtCsvPath.Text = "C:\DCSData\" & strFileName
            End If
            If Trim(txtAdvanceSql.Text) <> "" Then
                Dim str As String = txtAdvanceSql.Text
                Dim ret As String = str
                ' IndexOf is case-sensitive, so only a lowercase "where" is cut. For "SELECT ...
                ' FROM v where x=1" the result is "SELECT ... FROM v   where [BatchUnique] in
                ' (...)". An uppercase WHERE is kept, and the stock filter is added after it.
                Dim indx As Integer = str.IndexOf("where")

                If indx <> -1 Then
                    ret = str.Substring(0, indx)
                End If
                txtAdvanceSql.Text = ret
                Dim WhereCmd As String = ""
                WhereCmd = "  where [BatchUnique] in (select [BatchUnique] from tblItemStock where UnitID=0)"
                txtAdvanceSql.Text = txtAdvanceSql.Text & WhereCmd & "".Trim
            End If
            ' This item-master query is used only when the box is still empty, and it writes units
            ' as 1 for KG and 2 for everything else.
            If Trim(txtAdvanceSql.Text) = "" Then txtAdvanceSql.Text = "Select itemCode , ItemName ,  Case Upper(UnitName) When 'KG' then 1 else 2 end as Unit , PLUNo   from tblitemmaster inner Join tblUnit on tblitemmaster.UNITID =tblUnit.UnitID   where BatchMode like 'BoardRate%' and ActiveStatus = 1 "
            createCSV(txtAdvanceSql.Text, txtCsvPath.Text, "", IIf(chkSkipHeader.Checked, True, False))
            ' ClearControl runs after the file is written and resets the path and query boxes,
            ' reloading them from the selected model's settings.
            Call ClearControl()
            Dim Popup As New notifier
            Popup.shownotification("Board Rate Update", "Exported to csv file " & txtCsvPath.Text)
            writeuserlog(UserActivity.UpdateEntry, "Export CSV", "", "Exported BoardRate Item Details to CSV", 40, 40, "BoardRate", 0, "BOARDRATE")
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Enter reloads the model's settings the same way as GetMechaneDetails, but If() turns a null
    ''' file format or type into an empty string. When no row matches, the format box is blanked
    ''' instead of being set to its first item.
    ''' </summary>
    Private Sub cmbMachineModel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMachineModel.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                rs = New sqlControl
                If cmbMachineModel.Text <> "" Then
                    ' Single quotes in the model name are doubled so the name can sit inside the
                    ' SQL string literal.
                    rs.Open("select * from tblWMDetails where ModelName = '" & Replace(cmbMachineModel.Text, "'", "''") & "'")
                    If Not rs.eof Then
                        txtAdvanceSql.Text = rs("SqlQuery")
                        txtCsvPath.Text = rs("CSVPath")
                        cboExcelFormat.Text = If(rs("ExportFileFormat"), "")
                        cboExportType.Text = If(rs("ExportFileType"), "")
                        chkSkipHeader.Checked = IIf(Val(rs("BlnSkipHeader")) = 1, True, False)
                    Else
                        txtAdvanceSql.Text = ""
                        txtCsvPath.Text = ""
                        cboExcelFormat.Text = ""
                        cboExportType.SelectedIndex = 0
                        chkSkipHeader.Checked = False
                    End If
                Else
                    txtAdvanceSql.Text = ""
                    txtCsvPath.Text = ""
                    cboExcelFormat.Text = ""
                    cboExportType.SelectedIndex = 0
                    chkSkipHeader.Checked = False
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Every change of selected value reloads the settings, including changes made by code such as
    ''' ClearControl.
    ''' </summary>
    Private Sub cmbMachineModel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMachineModel.SelectedValueChanged
        GetMechaneDetails()
    End Sub
    Private Sub GetMechaneDetails()
        Try
            rs = New sqlControl
            ' An empty model name, or one with no row in tblWMDetails, resets the query, path,
            ' both export combos and the header flag to their defaults.
            If cmbMachineModel.Text <> "" Then
                rs.Open("select * from tblWMDetails where ModelName = '" & Replace(cmbMachineModel.Text, "'", "''") & "'")
                If Not rs.eof Then
                    txtAdvanceSql.Text = rs("SqlQuery")
                    txtCsvPath.Text = rs("CSVPath")
                    cboExportType.Text = rs("ExportFileType")
                    cboExcelFormat.Text = rs("ExportFileFormat")
                    chkSkipHeader.Checked = IIf(Val(rs("BlnSkipHeader")) = 1, True, False)

                Else
                    txtAdvanceSql.Text = ""
                    txtCsvPath.Text = ""
                    cboExportType.SelectedIndex = 0
                    cboExcelFormat.SelectedIndex = 0
                    chkSkipHeader.Checked = False
                End If
            Else
                txtAdvanceSql.Text = ""
                txtCsvPath.Text = ""
                cboExportType.SelectedIndex = 0
                cboExcelFormat.SelectedIndex = 0
                chkSkipHeader.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCsvFileBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCsvFileBrowse.Click
        Try
            Dim strPath As String = ""

            Dim objSaveFileDialog As New SaveFileDialog
            objSaveFileDialog.Title = "Select CSV Files Path"
            objSaveFileDialog.InitialDirectory = "C:\"
            ' The filter follows both combos. Any format other than "CSV (Comma delimited)" offers
            ' .txt when the type is CSV and .xls otherwise.
            If cboExportType.Text = "CSV" Then
                If cboExcelFormat.Text = "CSV (Comma delimited)" Then
                    objSaveFileDialog.Filter = "CSV files (*.csv)|*.csv"
                Else
                    objSaveFileDialog.Filter = "Text files (*.txt)|*.txt"
                End If
            Else
                If cboExcelFormat.Text = "CSV (Comma delimited)" Then
                    objSaveFileDialog.Filter = "CSV files (*.csv)|*.csv"
                Else
                    objSaveFileDialog.Filter = "Text (Tab delimited) (*.xls)|*.xls"
                End If
            End If
            objSaveFileDialog.FilterIndex = 1
            objSaveFileDialog.RestoreDirectory = True

            ' Cancelling the dialog leaves strPath empty, so the path box is cleared, not kept.
            If objSaveFileDialog.ShowDialog = DialogResult.OK Then
                strPath = objSaveFileDialog.FileName
            End If

            txtCsvPath.Text = strPath

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtAdvanceSql_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtAdvanceSql.GotFocus
        ' Unlike the query ClearControl loads, this default has no TOP limit, and it is filled in
        ' only when the box is blank on focus.
        If Trim(txtAdvanceSql.Text) = "" Then txtAdvanceSql.Text = "SELECT [ItemID] " & _
            ",[ItemCode] " & _
            ",[ItemName] " & _
            ",[BatchUnique] " & _
            ",[PLUNumber] " & _
            ",[MRP] " & _
            ",[SRATE1] " & _
            ",[SRATE2] " & _
            ",[SRATE3] " & _
            ",[SRATE4]       ,[SRATE5]       ,[Unit]       ,[QOH]   FROM [vwBoardRatePLU] "
    End Sub

    Private Sub btnSettingClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingClose.Click
        Try
            tlpAdvanced.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The handler leaves at once unless the user changed this combo, and a form with no active
    ''' control throws here and also leaves. After that it picks the cost centre's latest machine
    ''' model, recreates the PLU view for that centre, reloads the display and grid, and refreshes
    ''' the last-update label.
    ''' </summary>
    Private Sub cmbCostCentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCostCentre.SelectedIndexChanged
        Try
            If Me.ActiveControl.Name <> cmbCostCentre.Name Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            cmbMachineModel.SelectItem(Val(GetTableValue("tblBoardRateMaster", "top 1 MachineModelId", "where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc , InvTime desc")))
            Dim rscreate As New sqlControl
            CreatePLUView(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex))
            LoadDisplay()
            grid(MblnEditMode)
            lblLastUpdate.Text = ""
            lblLastUpdate.Text = "Last Board Rate Updated on " & GetTableValue("tblBoardRateMaster", "top 1 cast(INvdate as datetime) + ' ' + cast(Invtime as datetime)", "where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc ,  InvTime  desc")

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

End Class
