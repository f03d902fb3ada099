' Presents a menu grid of twelve accounting statements and fills a detail grid with the statement
' the user picks, filtered by a date range and the cost centres that are checked. Clicking a
' statement sets default dates and a dirty flag, and the date pickers, cost-centre list and
' detailed toggle also raise that flag; RefreshAccountingVoucher does nothing unless the flag is
' set, then builds shared SQL fragments for cost centre and dates, dispatches to the matching fill
' routine and clears the flag. On load the form also rebuilds a per-computer stock view that
' OpeningClosingStock queries. Double-clicking a detail row drills down, either into a voucher
' form or into a new instance of this same form showing a ledger or account group for the same
' period.
Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    Private Sub frmAccountsDisplay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dgvSettings.ColumnCount = 1
        Me.Icon = frmMDIParent.Icon
        dgvSettings.ColumnHeadersHeight = 4

        ' Splits the grid height, less a 20-pixel margin, evenly over the twelve menu rows added
        ' below, e.g. a height of 260 gives Int(240 / 12) = 20 pixels per row.
        Dim RowHeight As Integer = Int(Val(dgvSettings.Height - 20) / 12)

        ' Fills the cost-centre checklist with CCID as the item data and CCName as the text,
        ' sorted by name; RefreshAccountingVoucher later reads the checked ids from it.
        loadcontrol(LstCostCentre, "Select CCID,CCName from tblCostCentre order by CCName", False, False, True, False)

        ' Each label added here must match, after upper-casing and removing spaces, one of the
        ' Case keys in RefreshAccountingVoucher, e.g. "Profit & Loss Acc" becomes
        ' "PROFIT&LOSSACC".
        Dim i As Integer = dgvSettings.Rows.Add("Day Book")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        ' Rows.Count - 2 is the row just added only because AllowUserToAddRows is still on at this
        ' point and the blank new-row placeholder sits last; it is turned off only after all
        ' twelve rows exist.
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Cash Book")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Trial Balance")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Profit & Loss Acc")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Balance Sheet")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Receipts & Payments")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Receipts & Payments Bank")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Income & Expenditure Acc")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Cash Flow")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Fund Flow")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Ratio Analysis")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight
        i = dgvSettings.Rows.Add("Negative Ledger")
        dgvSettings.Rows(i).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = RowHeight

        dgvSettings.RowHeadersVisible = False
        dgvSettings.Columns(0).Width = dgvSettings.Width - 5
        ' Removes the placeholder row once the menu is complete, so the grid holds just the twelve
        ' statements.
        dgvSettings.AllowUserToAddRows = False
        dgvSettings.BackColor = My.Settings.MyContrastColor
        dgvSettings.BackgroundColor = My.Settings.MyContrastColor
        dgvSettings.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        tlpMain.BackColor = Me.BackColor
        ' Overrides the contrast background set a few lines above, so the empty area of the menu
        ' grid matches the form behind it.
        dgvSettings.BackgroundColor = tlpMain.BackColor

        dgvSettings.EnableHeadersVisualStyles = False
        dgvSettings.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        With dgvSettings.DefaultCellStyle
            .ForeColor = Color.Black
            .BackColor = My.Settings.MyContrastColor
            .SelectionForeColor = Color.Black
            .SelectionBackColor = Color.WhiteSmoke
        End With

        Dim ws As New WindowStyles
        ws.changewindowColor(Me)
        ws.GridDefaultsStyleAccounts(dgvDetails)

        InitVchtypes()

        dtpfrom.Value = DCSApp.FyStartDate
        ' Formatting the application date to a day-month-year string and assigning it back leaves
        ' the picker without a time of day.
        dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
        dtpfrom.MinDate = DCSApp.FyStartDate
        ' The upper bound is one day past the financial year end, so the last day of the year can
        ' still be chosen.
        dtpfrom.MaxDate = Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy")
        dtpto.MinDate = DCSApp.FyStartDate
        dtpto.MaxDate = Format(DateAdd(DateInterval.Day, 1, DCSApp.FyEndDate), "dd/MMM/yyyy")
        lblCaption.BackColor = My.Settings.MyTitlebarColor
        lblCaption.Font = New Font(My.Settings.FontName, 14, FontStyle.Italic)

        ' Rebuilt on every load so the stock view reflects current stock history before any
        ' statement reads it; its returned name is not used here.
        Call CreateAutoViewCurrentStock()

    End Sub
    ''' <summary>
    ''' Runs the selected statement for the current date range and cost-centre filter, storing the
    ''' filter pieces in the shared fields mstrCCIDsql and MstrDatecriteria that the fill routines
    ''' read.
    ''' </summary>
    Sub RefreshAccountingVoucher(ByVal StatementName As String)

        ' Skips the rebuild when nothing has changed since the last refresh; clicks, date changes,
        ' cost-centre changes and the detailed toggle set this flag.
        If MBlnIswindowDirty = False Then Exit Sub
        Me.Cursor = Cursors.AppStarting

        Try
            ' Returns the checked cost-centre ids as one string; when none are checked it is empty
            ' and no cost-centre filter is applied.
            Dim strCheckedCCIDs As String = LstCostCentre.GetCheckedItemdata()

            If strCheckedCCIDs <> "" Then
                ' Wrapping the id list in parentheses turns it into an SQL IN list, e.g. "3,7"
                ' becomes "and CCID in(3,7)" appended to the statement queries.
                strCheckedCCIDs = "(" & strCheckedCCIDs & ")"
                mstrCCIDsql = "and CCID in" & strCheckedCCIDs

                ' The caption text is only set here when at least one cost centre is checked.
                strcostCentrestring = "CostCentre: " & LstCostCentre.GetCheckedItemString()

            Else
                mstrCCIDsql = ""

            End If

            ' A balance sheet always runs from the financial year start, so the from date is
            ' forced there and locked; setting it raises ValueChanged, which marks the window
            ' dirty again, but the flag is cleared at the end of this method.
            If StatementName.ToUpper.Replace(" ", "") = "BALANCESHEET" Then
                dtpfrom.Value = DCSApp.FyStartDate
                dtpfrom.Enabled = False
            Else
                dtpfrom.Enabled = True
            End If

            ' When the range starts on the financial year start, the lower bound is moved back one
            ' day so vouchers dated the day before that start also fall inside the BETWEEN range.
            If dtpfrom.Value = DCSApp.FyStartDate Then

                MstrDatecriteria = "and vchdate between '" & Format(dtpfrom.Value.AddDays(-1), "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "'"

            Else
                MstrDatecriteria = "and vchdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "'"

            End If
        Catch ex As Exception

        End Try

        ' Lets the busy cursor paint before the fill routine runs.
        Application.DoEvents()

        ' Statement names are compared upper-cased with spaces removed, so both grid labels like
        ' "Receipts & Payments Bank" (giving "RECEIPTS&PAYMENTSBANK") and longer names like
        ' "Receipts Payments Account" reach the same routine.
        Select Case StatementName.ToUpper.Replace(" ", "")

            Case "RECEIPTSPAYMENTSACCOUNT", "RECEIPTS&PAYMENTS"
                ReceiptPayment(dtpfrom.Value, dtpto.Value)
            Case "TRIALBALANCE"
                If dtpfrom.Value = DCSApp.FyStartDate Then
                    Trialbalance()
                Else
                    Trialbalance()
                End If

            Case "DAYBOOK"
                If tgsDetailed.Checked = False Then
                    DayBook()
                Else
                    DayBook()
                End If
            Case "CASHBOOK"
                CashBook()

            Case "BALANCESHEET"
                BalanceSheet()

            Case "PROFIT&LOSSACC", "PROFITANDLOSSACCOUNT"
                ' The routine receives this variable by argument; its value is not read again in
                ' this method.
                Dim CurrentNetProfit As Double = 0
                ProfitAndLossAccount(CurrentNetProfit)
            Case "FillNegativeLedger".ToUpper, "NegativeLedger".ToUpper
                FillNegativeLedger()

            Case "CashFlow".ToUpper
                FillCashFlow(dtpfrom.Value, dtpto.Value)

            Case "FundFlow".ToUpper
                FillFundFlow(dtpfrom.Value, dtpto.Value)
            Case "RECEIPTSPAYMENTSACCOUNT".ToUpper.Replace(" ", "")
                ReceiptPayment(dtpfrom.Value, dtpto.Value)

            Case "RECEIPTSPAYMENTSBANKCOLUMNAR".ToUpper.Replace(" ", ""),
                "RECEIPTS & PAYMENTS BANK".ToString.Replace(" ", "")
                ReceiptPaymentColumnar(dtpfrom.Value, dtpto.Value)
            Case "Income & Expenditure Acc".ToUpper.Replace(" ", ""), "INCOMEANDEXPENDITUREACCOUNT"
                FillIncomeExpenditureAcc(dtpfrom.Value, dtpto.Value)
            Case "RATIOANALYSIS"
                FillRatioz(dtpfrom.Value, dtpto.Value)

            ' Ledger is not one of the menu labels; it runs for the ledger id held in MLedgerID.
            Case "Ledger".ToUpper.Replace(" ", "")
                FillLedger(MLedgerID, dtpfrom.Value, dtpto.Value)
            Case Else
        End Select
        ' Stores the normalised name of the statement now displayed.
        MStrDisplayType = StatementName.ToUpper.Replace(" ", "")
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        ' Cleared last so that the date changes made earlier in this method do not leave the
        ' window marked as needing another refresh.
        MBlnIswindowDirty = False

    End Sub

    ''' <summary>
    ''' Marks the window dirty and presets a date range suited to the clicked statement: year start
    ''' to application date for receipts and payments, the application date alone for day and cash
    ''' books, and the whole financial year for the year-end statements. It does not itself run the
    ''' statement.
    ''' </summary>
    Private Sub dgvSettings_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSettings.CellContentClick
        MBlnIswindowDirty = True
        MStrDisplayType = Trim(dgvSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
        ' The detailed toggle is shown by default and hidden only for the receipts and payments
        ' statements.
        tgsDetailed.Visible = True
        Select Case MStrDisplayType.ToUpper.Replace(" ", "")
            Case "RECEIPTSPAYMENTSACCOUNT", "RECEIPTS&PAYMENTS"
                tgsDetailed.Visible = False
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")

            Case "TRIALBALANCE"
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.FyEndDate, "dd/MMM/yyyy")
            Case "DAYBOOK"
                dtpfrom.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
                dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            Case "CASHBOOK"
                dtpfrom.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
                dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            Case "BALANCESHEET"
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.FyEndDate, "dd/MMM/yyyy")

            Case "PROFIT&LOSSACC", "PROFITANDLOSSACCOUNT"
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.FyEndDate, "dd/MMM/yyyy")
            Case "FillNegativeLedger".ToUpper, "NegativeLedger".ToUpper
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.FyEndDate, "dd/MMM/yyyy")
            Case "CashFlow".ToUpper
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.FyEndDate, "dd/MMM/yyyy")
            Case "FundFlow".ToUpper
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.FyEndDate, "dd/MMM/yyyy")
            Case "Receipts Payments Account"
                tgsDetailed.Visible = False
            Case "Receipts Payments Bank Columnar"
                tgsDetailed.Visible = False
            Case "Income and Expenditure Account"
                dtpfrom.Value = DCSApp.FyStartDate
                dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")

            Case Else

        End Select
        MStrDisplayType = Trim(dgvSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
    End Sub
    ''' <summary>
    ''' Exports the detail grid to a CSV file titled with the current caption.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        exportGridToCSV(dgvDetails, lblCaption.Text, "", "", "")
    End Sub

    ''' <summary>
    ''' Recreates a view named per computer that holds the net stock quantity and value per item,
    ''' batch, cost centre and voucher date, and returns the view name, or an empty string if
    ''' creating it fails.
    ''' </summary>
    Private Function CreateAutoViewCurrentStock() As String
        Try
            Dim cnn As New sqlControl
            Dim SqlStmt As String
            Dim ViewName As String = "VWCurrentStockReport_" & DCSApp.StrComputerNameForReports
            SqlStmt = ""
            Dim SqlView As New sqlControl

            SqlView = New sqlControl
            ' An existing view of this name is dropped first, since CREATE VIEW fails when the
            ' name is already taken.
            SqlView.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If SqlView.RecordCount = 1 Then
                If SqlView("Found") = 1 Then
                    SqlView.Execute("Drop View " & ViewName)
                End If

            End If
            ' A table with the same name would also block the CREATE VIEW, so it is dropped as
            ' well; errors in this check are ignored and creation still proceeds.
            Try
                SqlView = New sqlControl
                SqlView.ShowExceptionAutomatically = False
                Try

                    Dim blnViewFound As Boolean
                    blnViewFound = False

                    SqlView = New sqlControl
                    SqlView.Open("select 1 as Found from sys.tables where Name = '" & ViewName & "'")
                    If SqlView.RecordCount >= 1 Then
                        If SqlView("Found") = 1 Then
                            cnn.Execute("Drop table " & ViewName & "")
                            blnViewFound = True
                        End If

                    End If

                    If blnViewFound = False Then
                    End If

                Catch ex As Exception

                End Try

            Catch ex As Exception

            End Try

            ' The weighted average rate is net value divided by net quantity, e.g. 10 in and 4 out
            ' at rate 5 gives quantity 6, value 50 - 20 = 30 and rate 30 / 6 = 5; a zero net
            ' quantity is divided by 1 instead, and the HAVING clause drops rows whose net
            ' quantity is zero.
            SqlStmt = " Create" & " View " & ViewName & " as " &
                      "Select DISTINCT MyStockHistory.vchdate,'Stock' as OpenType , " &
                     " TblItemmaster.CategoryId as CID ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType , " &
                      "  TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5, " &
                      "  basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre , sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)) as TotalQty  ,  (sum(isnull(TotalPieceQtyIn,0) * Isnull(BaseWACrate,0)) - Sum(isnull(TotalPieceQtyOut,0) * Isnull(BaseWACrate,0)))/(case when (sum(isnull(TotalPieceQtyIn,0)-isnull(TotalPieceQtyOut,0)))=0 then 1 else (sum(isnull(TotalPieceQtyIn,0)-isnull(TotalPieceQtyOut,0))) end) AS WeightedAverageCostRate, " &
                      "   sum(isnull(TotalPieceQtyIn,0) * Isnull(BaseWACrate,0)) - Sum(isnull(TotalPieceQtyOut,0) * Isnull(BaseWACrate,0))  AS [vALUE] " &
                      "    from MyStockHistory inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId" &
                      " inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid" &
                      " inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0 " &
                     vbTab & "group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType , " &
                      "  TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5, " &
                      "  basebatchunique  ,MyStockHistory.ccid, MyStockHistory.vchdate,CCName having sum(isnull(TotalPieceQtyIn,0)) - sum(isnull(totalPieceQtyOut,0)) <>0 "
            cnn.Execute(SqlStmt)
            Return ViewName
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds, but does not run, a query summing stock value from the per-computer view; StrDate is
    ''' appended as-is, so the caller supplies a complete condition starting with "and", such as a
    ''' voucher-date limit.
    ''' </summary>
    Private Function OpeningClosingStock(ByVal StrDate As String) As String
        On Error Resume Next
        OpeningClosingStock = ""
        Dim ViewName As String = "VWCurrentStockReport_" & DCSApp.StrComputerNameForReports

        Dim sqlstmt As String = "SELECT Sum([VALUE]) as TotalStockValue FROM  " & ViewName & "  where TotalQty <> 0  " & StrDate

        Return sqlstmt
    End Function

    ''' <summary>
    ''' Changing the detailed toggle only marks the window dirty once a statement has been chosen.
    ''' </summary>
    Private Sub tgsDetailed_CheckedChanged(sender As Object, e As EventArgs) Handles tgsDetailed.CheckedChanged
        On Error Resume Next
        If MStrDisplayType Is Nothing Then Exit Sub
        MBlnIswindowDirty = True

    End Sub

    Private Sub dtpfrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpfrom.LostFocus
        On Error Resume Next
        If Me.ActiveControl.Name = dtpfrom.Name Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Any change to the from date, including those made in code, marks the window as needing a
    ''' refresh.
    ''' </summary>
    Private Sub dtpfrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpfrom.ValueChanged
        MBlnIswindowDirty = True
    End Sub

    Private Sub dtpto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpto.LostFocus
        On Error Resume Next
        If Me.ActiveControl.Name = dtpto.Name Then
            Exit Sub
        End If

    End Sub

    Private Sub dtpto_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpto.ValueChanged
        MBlnIswindowDirty = True
    End Sub

    ''' <summary>
    ''' Checking or unchecking cost centres changes the filter, so the next refresh must rebuild.
    ''' </summary>
    Private Sub LstCostCentre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstCostCentre.SelectedIndexChanged
        MBlnIswindowDirty = True

    End Sub

    Private Sub dgvDetails_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetails.CellContentClick

    End Sub

    ''' <summary>
    ''' Reads the Nature, DrillDownID and DrillDownType columns of the double-clicked row and opens
    ''' the matching view; Val turns a blank or non-numeric id into 0. Any failure, including a
    ''' double-click on the header row where RowIndex is -1, ends in the notification below.
    ''' </summary>
    Private Sub dgvDetails_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetails.CellDoubleClick
        Try
            Dim Nature As String = dgvDetails("Nature", e.RowIndex).Value
            Dim VchTypeID As Integer = Val(dgvDetails("DrillDownID", e.RowIndex).Value)
            Dim DrillDownType As Integer = Val(dgvDetails("DrillDownType", e.RowIndex).Value)
            Dim ViewType As Integer = 0
            Select Case Nature.ToUpper
                Case "Opentrans".ToUpper
                    ' Opening transactions open a voucher through LoadForm, using the drill-down
                    ' id and drill-down type from the row.
                    LoadForm("NOIdea", True, VchTypeID, False, DrillDownType, 0, False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")

                Case "LEDGER"
                    ' A ledger row opens a second instance of this form, docked full size in the
                    ' MDI parent, for the ledger whose id is in DrillDownID.
                    Dim frm As New frmAccountsDisplay
                    frm.MdiParent = frmMDIParent
                    DockChildForm(frm, "full")
                    frm.Show()
                    frm.Focus()
                    ' Dates are copied only after Show, because Show raises the new form's Load,
                    ' which resets both pickers to their defaults and would overwrite values set
                    ' earlier.
                    frm.dtpfrom.Value = dtpfrom.Value
                    frm.dtpto.Value = dtpto.Value
                    frm.FillLedger(VchTypeID, dtpfrom.Value, dtpto.Value)

                Case "ACCOUNTGROUP"
                    Dim frm As New frmAccountsDisplay
                    frm.MdiParent = frmMDIParent
                    DockChildForm(frm, "full")
                    frm.Show()
                    frm.Visible = True
                    frm.dtpfrom.Value = dtpfrom.Value
                    frm.dtpto.Value = dtpto.Value
                    frm.Focus()
                    ' Account groups are opened in detailed mode before being filled for the group
                    ' id and the same date range.
                    frm.tgsDetailed.Checked = True
                    frm.FillAccountgroup(VchTypeID, dtpfrom.Value, dtpto.Value)

            End Select

        Catch ex As Exception
            NotifyIcon("Accounts Drill Down", "Sorry We are unable to Dill down this area", 5000)
        End Try

    End Sub
End Class
