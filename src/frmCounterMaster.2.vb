' Runs the open-and-close cycle of a cash counter for one system and user. Opening inserts a
' tblCounterMaster row with the issued amount and denominations. Closing updates that row with the
' received amount, software cash and excess or shortage, and clears its open flag. Picking a tree
' node or a user ledger passes the system name and user id to CheckCounterState, and picking an
' open counter in the grid loads its details and a printable summary. Form-level values such as
' MCounterID, MstrIssueDeno and MstrRecieptDeno carry state between these handlers, and
' FillCounterHistory redraws the history after each receipt save.
Partial Public Class frmCounterMaster
    Inherits System.Windows.Forms.Form


#Region "Function Declaration"
    ''' <summary>
    ''' Runs an INSERT when BlnOpen is True and an UPDATE when it is False, and returns True only
    ''' when sqlControl reports a RecordCount above zero. Single quotes in text values are doubled
    ''' so they stay inside the SQL string literals. On an exception a message box is shown and the
    ''' function keeps its default result of False.
    ''' </summary>
    Private Function SaveTotblCounterMaster(BlnOpen As Boolean) As Boolean
        Try
            Dim tmpCmd As sqlControl
            tmpCmd = New sqlControl
            If BlnOpen Then
                ' BLNOpen is always written as 1 here, because this branch runs only when BlnOpen
                ' is True. The date is sent as dd/MMM/yyyy text and the time as HH:mm:ss text.
                tmpCmd.Execute(" INSERT INTO [dbo].[tblCounterMaster]           ([SystemName],[UserID],[IssueDate] ,[IssueTime],[IssueAmount],[IssueDenominations] ,[BLNOpen],CCID,VchtypeID) VALUES('" & lblSystemName.Text.Replace("'", "''") & "'," & cbouserledger.ItemData(cbouserledger.SelectedIndex) & ",'" & Format(DtpIssueDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpIssueTime.Value, "HH:mm:ss") & "'," & Val(txtIssueamount.Text) & ",'" & Convert.ToString(Denomination.DenominationString).Replace("'", "''") & "'," & IIf(BlnOpen = True, 1, 0) & "," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "," & mytrans.MVchTypeID & ")")
            Else
                Dim Strqry As String
                ' The values held in mDblSWCach and mDblExcessShort after this call are the ones
                ' written into the update below.
                GetSoftwareBalanceAndExcessShortage(Val(txtCounterID.Text), Val(txtReceiptAmount.Text), mDblSWCach, mDblExcessShort)
                ' The row must match the system name, the user id and the counter id together, so
                ' a counter id that belongs to another system or user updates no row.
                Strqry = " update [tblCounterMaster]   set   ExcessShort=" & mDblExcessShort & ",SwCash=" & mDblSWCach & ", [ReceiptDate]='" & Format(dtpreceiptdate.Value, "dd/MMM/yyyy") & "',[ReceiptTime]='" & Format(dtpReceiptTime.Value, "HH:mm:ss") & "',ReceiptAmount=" & Val(txtReceiptAmount.Text) & ",[ReceiptDenominations] ='" & Convert.ToString(Denomination.DenominationString).Replace("'", "''") & "',[BLNOpen]=0 where [SystemName]='" & lblSystemName.Text.Replace("'", "''") & "' and UserID=" & cbouserledger.ItemData(cbouserledger.SelectedIndex) & " and CounterID = " & Val(txtCounterID.Text)
                tmpCmd.Execute(Strqry)
            End If
            If tmpCmd.RecordCount > 0 Then
                SaveTotblCounterMaster = True
                SaveTotblCounterMaster = True
            Else
                SaveTotblCounterMaster = False
                SaveTotblCounterMaster = False
            End If


        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Function
#End Region
#Region "Treeview"

    Private Sub trvMain_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvMain.AfterSelect
        Try
            ' The node text becomes the system name. The state is checked only when a user ledger
            ' is selected, because CheckCounterState needs both values.
            lblSystemName.Text = e.Node.Text
            If cbouserledger.SelectedIndex > -1 Then
                CheckCounterState(cbouserledger.ItemData(cbouserledger.SelectedIndex), lblSystemName.Text)
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try

    End Sub
#End Region

#Region "Grid View"

    Private Sub FillCounterHistory()
        Try
            ' The totals are reset first, so figures from an earlier search do not remain if the
            ' summary query fails or returns no row.
            txtTotalCashIssued.Text = "0000"
            txtCollectionasPersoftware.Text = "0000"
            txtActualCash.Text = "0000"
            txtShortorExcess.Text = "0000"
            Dim str As String = ""
            ' Index 0 of each filter combo means no filter, and a user whose ItemData is zero or
            ' less adds no filter either. For example, system POS1 with user id 5 yields " and
            ' tblCounterMaster.SystemName='POS1' and tblCounterMaster.userid=5".
            If cboSystem.SelectedIndex > 0 Then
                str = " and tblCounterMaster.SystemName='" & cboSystem.Text.Replace("'", "''") & "'"
            End If
            If cboUser.SelectedIndex > 0 Then
                If cboUser.ItemData(cboUser.SelectedIndex) > 0 Then
                    str = str & " and tblCounterMaster.userid=" & cboUser.ItemData(cboUser.SelectedIndex) & ""
                End If
            End If
            Try
                ' The columns are cleared so loadcontrol rebuilds them for this query. Errors in
                ' this block are swallowed so that the totals below are still computed.
                dgvCounterHistory.Columns.Clear()
                ' Lists up to 30 closed counters (blnopen=0) in the issue date range, newest
                ' first. Dates are cast to varchar(11), and times are cast to varchar(5) so that
                ' only hours and minutes show.
                loadcontrol(dgvCounterHistory, "SELECT        TOP (30) dbo.tblCounterMaster.CounterID, dbo.tblCounterMaster.SystemName, dbo.tblUserMaster.UserName, cast(dbo.tblCounterMaster.IssueDate as varchar(11))  as IssueDate,cast(cast(dbo.tblCounterMaster.IssueTime as time) as varchar(5)) as IssueTime," & FormatSQL(" dbo.tblCounterMaster.IssueAmount") & " as IssueAmount  ,cast(tblCounterMaster.ReceiptDate as varchar(11)) as ReceiptDate, cast(cast(tblCounterMaster.ReceiptTime as time) as varchar(5)) as ReceiptTime , " & FormatSQL(" dbo.tblCounterMaster.ReceiptAmount") & " as ReceiptAmount," & FormatSQL("SwCash") & " as SwCash , " & FormatSQL("ExcessShort") & " as  ExcessShort FROM            dbo.tblCounterMaster LEFT OUTER JOIN dbo.tblUserMaster ON dbo.tblCounterMaster.UserID = dbo.tblUserMaster.UserID  where blnopen=0 and issuedate between '" & dtpfrom.Value & "' and '" & dtpTo.Value & "' " & str & "  ORDER BY dbo.tblCounterMaster.IssueDate desc ", False, False, True, False)
            Catch ex As Exception
            End Try
            Dim tmpcmd As sqlControl
            tmpcmd = New sqlControl
            ' Uses the same filter without TOP, so the totals cover every matching closed counter,
            ' not just the 30 rows shown.
            tmpcmd.Open("SELECT        Sum(dbo.tblCounterMaster.IssueAmount) TotalCashIssued,  Sum(ReceiptAmount) as ActualCash,sum(SwCash) as CollectionasPersoftware,Sum(ExcessShort) as ShortorExcess FROM            dbo.tblCounterMaster LEFT OUTER JOIN dbo.tblUserMaster ON dbo.tblCounterMaster.UserID = dbo.tblUserMaster.UserID  where blnopen=0 and issuedate between '" & dtpfrom.Value & "' and '" & dtpTo.Value & "' " & str & "")
            If Not tmpcmd.eof Then
                ' Each sum is shown in the application's amount format, DCSApp.GBizAmt.
                txtTotalCashIssued.Text = Format(Val(tmpcmd("TotalCashIssued")), DCSApp.GBizAmt)
                txtCollectionasPersoftware.Text = Format(Val(tmpcmd("CollectionasPersoftware")), DCSApp.GBizAmt)
                txtActualCash.Text = Format(Val(tmpcmd("ActualCash")), DCSApp.GBizAmt)
                txtShortorExcess.Text = Format(Val(tmpcmd("ShortorExcess")), DCSApp.GBizAmt)
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
        Try
            ' The CounterID and SystemName columns are hidden but still exist in the grid.
            dgvCounterHistory.Columns(1).Visible = False
            dgvCounterHistory.Columns(0).Visible = False

            ' Lists up to 30 counters that are still open, labelling each with the system name and
            ' user name joined. Errors here are ignored without a message.
            loadcontrol(dgvOpenCounters, "SELECT TOP (30) dbo.tblCounterMaster.CounterID, dbo.tblCounterMaster.SystemName + ' ' + dbo.tblUserMaster.UserName AS System, cast(dbo.tblCounterMaster.IssueDate as varchar(11))  as IssueDate, cast(cast(dbo.tblCounterMaster.IssueTime as time) as varchar(5)) as IssueTime FROM            dbo.tblCounterMaster LEFT OUTER JOIN                          dbo.tblUserMaster ON dbo.tblCounterMaster.UserID = dbo.tblUserMaster.UserID          WHERE(dbo.tblCounterMaster.BLNOpen = 1) ORDER BY dbo.tblCounterMaster.IssueDate DESC ", False, False, True, False)
            dgvOpenCounters.Columns(1).Visible = False
            dgvOpenCounters.Columns(0).Visible = False
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Opening Denomination"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Passing the issue textbox as ctlpassed lets the denomination dialog write its total
            ' there, and MstrIssueDeno preloads the earlier breakdown.
            frmDenomination.ctlpassed = txtIssueamount
            frmDenomination.LoadDenomimation(MstrIssueDeno)
            frmDenomination.ShowDialog()
            frmDenomination.Left = 0
            frmDenomination.Top = 0
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' Targets the receipt amount textbox and the receipt denomination string in the same
            ' way as the issue button.
            frmDenomination.ctlpassed = txtReceiptAmount
            frmDenomination.ShowDialog()
            frmDenomination.LoadDenomimation(MstrRecieptDeno)
            frmDenomination.Left = 0
            frmDenomination.Top = 0
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region


    Private Sub cbouserledger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbouserledger.SelectedIndexChanged
        Try
            ' Unlike the tree handler, there is no SelectedIndex guard here, and any exception is
            ' shown in a message box.
            CheckCounterState(cbouserledger.ItemData(cbouserledger.SelectedIndex), lblSystemName.Text)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in this order: a zero amount needs confirmation, then a system name, a cost
    ''' centre and a user ledger must be present. After that it builds the print summary for
    ''' DCSApp.CounterID and saves the closing.
    ''' </summary>
    Private Sub btnSaveReceipt_Click(sender As Object, e As EventArgs) Handles btnSaveReceipt.Click
        Try
            ' A zero receipt amount is allowed if the user answers Yes.
            If Val(txtReceiptAmount.Text) = 0 Then
                If MsgBox("Amount not entered. Do you want to proceed", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    txtReceiptAmount.Focus()
                    Exit Sub
                End If
            End If
            If lblSystemName.Text = "" Then
                MsgBox("Select System Name", MsgBoxStyle.Critical)
                trvMain.Focus()
                Exit Sub
            End If
            If cmbCostCentre.SelectedIndex = -1 Then
                MsgBox("Select cost centre", MsgBoxStyle.Critical)
                cmbCostCentre.Focus()
                Exit Sub
            End If
            If cbouserledger.SelectedIndex = -1 Then
                MsgBox("Select user ledger ", MsgBoxStyle.Critical)
                cbouserledger.Focus()
                Exit Sub
            End If
            Dim TffQuery As String
            Dim dblamt, dblcmission As Double
            TffQuery = fnMakeSqlQuery(DCSApp.CounterID, DCSApp.AppDate)
            Dim StrPrint As String = GetUserDetailsOnMonth(TffQuery, dblamt, dblcmission)
            txtPrintData.Text = ""
            txtPrintData.Text = StrPrint
            txtPrintData.Font = New Font("Courier New", Convert.ToSingle(My.Settings.FontSize) + 3, FontStyle.Bold)
            txtPrintData.MyFont = New Font("Courier New", Convert.ToSingle(12), FontStyle.Bold)
            Dim tmpcmd As sqlControl
            tmpcmd = New sqlControl
            tmpcmd.Open(TffQuery)

            If SaveTotblCounterMaster(False) Then
                ShowMessage("Counter Management Activated", "Counter Closed / cash Collected from Counter. .", MsgBoxStyle.OkCancel)
                ' Val on both sides makes the comparison numeric. The application's current
                ' counter is reset to 0 only when it is the counter that was just closed.
                If Val(DCSApp.CounterID) = Val(MCounterID) Then
                    DCSApp.CounterID = 0
                End If
            End If
            ' The selected counter is cleared whether or not the save succeeded, so a counter must
            ' be picked again before another save.
            MCounterID = 0
            txtCounterID.Text = "#?"
            FillCounterHistory()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#Region "While executing the form from other forms."
    ''' <summary>
    ''' Resets the entry fields to the application date and sets the system name to this computer's
    ''' name. The current time is built as unpadded hours:minutes, so 9 hours 7 minutes gives "9:7".
    ''' </summary>
    Private Sub ClearData()
        Try
            lblSystemName.Text = ""
            txtCounterID.Text = "#?"
            txtReceiptAmount.Text = 0
            txtIssueamount.Text = 0
            Me.DtpIssueDate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            Me.dtpIssueTime.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString
            Me.dtpreceiptdate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            Me.dtpreceiptdate.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy") & "," & Now.TimeOfDay.Hours.ToString & ":" & Now.TimeOfDay.Minutes.ToString
            txtIssueamount.Text = 0
            txtReceiptAmount.Text = 0
            lblSystemName.Text = DCSApp.StrComputerName
            ' Clearing both denomination strings means the next denomination dialog starts with no
            ' breakdown.
            MstrIssueDeno = ""
            MstrRecieptDeno = ""
            ' The counter state is rechecked only if a user ledger is already selected.
            If cbouserledger.SelectedIndex > -1 Then
                CheckCounterState(cbouserledger.ItemData(cbouserledger.SelectedIndex), lblSystemName.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dgvOpenCounters_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOpenCounters.CellContentClick
        Try
            ' A click on the header row (RowIndex -1) is ignored.
            If e.RowIndex < 0 Then Exit Sub
            ClearData()
            ' The same cell value drives the detail load, MCounterID and the print query, so all
            ' three refer to the same counter.
            CounterDetails(Trim(dgvOpenCounters.Rows(e.RowIndex).Cells(1).Value))
            MCounterID = Trim(dgvOpenCounters.Rows(e.RowIndex).Cells(1).Value)
            Dim TffQuery As String
            Dim dblamt, dblcmission As Double
            TffQuery = fnMakeSqlQuery(Trim(dgvOpenCounters.Rows(e.RowIndex).Cells(1).Value), DCSApp.AppDate)
            Dim StrPrint As String = GetUserDetailsOnMonth(TffQuery, dblamt, dblcmission)
            txtPrintData.Text = ""
            txtPrintData.Text = StrPrint
            txtPrintData.Font = New Font("Courier New", Convert.ToSingle(My.Settings.FontSize) + 3, FontStyle.Bold)
            txtPrintData.MyFont = New Font("Courier New", Convert.ToSingle(12), FontStyle.Bold)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Does a linear, exact and case-sensitive string search of StrSpliInt and stops at the first
    ''' match. For example, with {"3","7"} and strId "7" it returns True at i = 1, and it returns
    ''' False when nothing matches.
    ''' </summary>
    Private Function checkTrueCondition(strId As String) As Boolean
        checkTrueCondition = False
        For i As Integer = 0 To UBound(StrSpliInt)
            If strId = StrSpliInt(i) Then
                checkTrueCondition = True
                Exit For
            End If
        Next
    End Function


#End Region

End Class
