''' <summary>
''' Bank reconciliation: the entries of a bank ledger (tblLedger.Blnbank = 1) in tblVoucher
''' (the rows whose DrLID is the bank: AmountD a deposit, AmountC a withdrawal) for a period, each
''' with the date the bank passed it. Entering a bank date and saving marks the entry Reconciled
''' with that ReconcileDate; clearing the date unmarks it. Below: the balance as per the books at
''' the To date, the deposits and withdrawals the bank had not passed by then, and the balance the
''' bank statement should show.
''' </summary>
Public Class frmbankReconciliation
    ''' <summary>
    ''' Grid column names shared by the grid setup, the edit handlers and the save loop; MainID is
    ''' hidden and carries the voucher key.
    ''' </summary>
    Private Const colMainID As String = "MainID"
    Private Const colBankDate As String = "BankDate"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Function Amt(ByVal Value As Double) As String
        ' Amounts use the business amount format, or two decimals when none is set.
        Return Format(Value, If(DCSApp.GBizAmt = "", "0.00", DCSApp.GBizAmt))
    End Function

    Private Sub frmbankReconciliation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)

            ' A year before 1900 counts as an unset date, and the period then runs from 1 January
            ' of this year to today.
            dtpFrom.Value = If(DCSApp.FyStartDate.Year < 1900, New Date(Date.Today.Year, 1, 1), DCSApp.FyStartDate)
            dtpTo.Value = If(DCSApp.AppDate.Year < 1900, Date.Today, DCSApp.AppDate)

            cmbBank.Items.Clear()
            Dim rs As New sqlControl
            rs.Open("Select LID,LName From tblLedger Where Blnbank=1 and activestatus=1 Order by LName")
            Do While Not rs.eof
                ' Each bank's LID is kept as item data and later passed as @BankID.
                cmbBank.AddItem(rs("LName").ToString(), rs("LID"), "")
                rs.MoveNext()
            Loop
            If cmbBank.Items.Count > 0 Then
                cmbBank.SelectedIndex = 0
            Else
                MsgBox("No bank ledger found. Mark a ledger as a bank ledger in the ledger master.", MsgBoxStyle.Information, My.Settings.MainProductName)
            End If

            With dgvEntries
                .Columns.Clear()
                .Columns.Add(colMainID, colMainID)
                .Columns(colMainID).Visible = False
                .Columns.Add("VchDate", "Date")
                .Columns.Add("VchNo", "Voucher No")
                .Columns.Add("Particulars", "Particulars")
                .Columns.Add("Narration", "Narration")
                .Columns.Add("Deposit", "Deposit")
                .Columns.Add("Withdrawal", "Withdrawal")
                .Columns.Add(colBankDate, "Bank Date")
                ' Only Bank Date can be edited; sorting is off, so rows stay in the query's date
                ' and MainID order.
                For Each c As DataGridViewColumn In .Columns
                    c.ReadOnly = c.Name <> colBankDate
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                .Columns("Particulars").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .Columns("Deposit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Withdrawal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(colBankDate).DefaultCellStyle.BackColor = My.Settings.MyContrastColor
            End With
            ' Setting SelectedIndex above fires cmbBank_SelectedIndexChanged before the grid has
            ' columns, and that handler skips it; the first list is filled here.
            If cmbBank.Items.Count > 0 Then ShowEntries()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub ShowEntries()
        Try
            If cmbBank.SelectedIndex < 0 Then Exit Sub
            Dim rs As New sqlControl
            ' Entries are the vouchers whose debit ledger is the bank, named by their credit
            ' ledger; Optional vouchers and rows with both amounts zero are left out.
            Dim sql As String = "Select V.MainID, V.VchDate, V.VchNo, isnull(L.LName,'') as Particulars, isnull(V.Mynarration,'') as Narration, isnull(V.AmountD,0) as AmountD, isnull(V.AmountC,0) as AmountC, V.ReconcileDate, isnull(V.Reconciled,0) as Reconciled" &
                " From tblVoucher V Left Join tblLedger L on L.LID = V.CrLID" &
                " Where V.DrLID = @BankID and V.VchDate >= @FromDate and V.VchDate < @ToDate and isnull(V.Optional,0) = 0 and (isnull(V.AmountD,0) <> 0 or isnull(V.AmountC,0) <> 0)"
            If chkUnreconciledOnly.Checked Then sql &= " and isnull(V.Reconciled,0) = 0"
            rs.AddParam("@BankID", cmbBank.ItemData(cmbBank.SelectedIndex))
            rs.AddParam("@FromDate", dtpFrom.Value.Date)
            ' The exclusive upper bound is the day after To, so vouchers at any time on the To
            ' date are included.
            rs.AddParam("@ToDate", dtpTo.Value.Date.AddDays(1))
            rs.Open(sql & " Order by V.VchDate, V.MainID")
            dgvEntries.Rows.Clear()
            Do While Not rs.eof
                Dim bankDate As String = ""
                ' A bank date shows only for an entry that is reconciled and has a date; otherwise
                ' the cell is blank.
                If Val(rs("Reconciled").ToString()) = 1 AndAlso Not IsDBNull(rs("ReconcileDate")) Then bankDate = Format(CDate(rs("ReconcileDate")), "dd/MMM/yyyy")
                ' A zero amount shows blank, so a row shows a deposit, a withdrawal or both.
                dgvEntries.Rows.Add(rs("MainID"), Format(CDate(rs("VchDate")), "dd/MMM/yyyy"), rs("VchNo").ToString(), rs("Particulars").ToString(), rs("Narration").ToString(),
                                    If(Val(rs("AmountD").ToString()) <> 0, Amt(Val(rs("AmountD").ToString())), ""),
                                    If(Val(rs("AmountC").ToString()) <> 0, Amt(Val(rs("AmountC").ToString())), ""), bankDate)
                rs.MoveNext()
            Loop
            ShowBalances()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    ''' <summary>Books balance at the To date, and what the bank had not passed by then.</summary>
    Private Sub ShowBalances()
        ' Balance sums every voucher up to the To date, with no From limit. An amount is
        ' outstanding if it is unreconciled or was reconciled after To. The bank figure removes
        ' outstanding deposits and adds back outstanding withdrawals: books of 10,000 Dr with
        ' 2,000 of deposits and 500 of withdrawals outstanding give 10,000 − 2,000 + 500 = 8,500
        ' Dr.
        Dim rs As New sqlControl
        rs.AddParam("@BankID", cmbBank.ItemData(cmbBank.SelectedIndex))
        rs.AddParam("@ToDate", dtpTo.Value.Date.AddDays(1))
        rs.Open("Select isnull(sum(isnull(AmountD,0) - isnull(AmountC,0)),0) as Balance," &
                " isnull(sum(case when isnull(Reconciled,0) = 0 or ReconcileDate >= @ToDate then isnull(AmountD,0) else 0 end),0) as Deposits," &
                " isnull(sum(case when isnull(Reconciled,0) = 0 or ReconcileDate >= @ToDate then isnull(AmountC,0) else 0 end),0) as Withdrawals" &
                " From tblVoucher Where DrLID = @BankID and VchDate < @ToDate and isnull(Optional,0) = 0")
        If rs.eof Then Exit Sub
        Dim books As Double = Val(rs("Balance").ToString())
        Dim deposits As Double = Val(rs("Deposits").ToString())
        Dim withdrawals As Double = Val(rs("Withdrawals").ToString())
        ' A negative result is shown as its size with Cr; a positive or zero result is shown with
        ' Dr.
        lblBooks.Text = Amt(Math.Abs(books)) & If(books >= 0, " Dr", " Cr")
        lblDeposits.Text = Amt(deposits)
        lblWithdrawals.Text = Amt(withdrawals)
        Dim bank As Double = books - deposits + withdrawals
        lblBankBalance.Text = Amt(Math.Abs(bank)) & If(bank >= 0, " Dr", " Cr")
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ShowEntries()
    End Sub

    Private Sub cmbBank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBank.SelectedIndexChanged
        If dgvEntries.Columns.Count > 0 Then ShowEntries()
    End Sub

    ''' <summary>A double click on an empty bank date puts in the voucher date.</summary>
    Private Sub dgvEntries_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEntries.CellDoubleClick
        ' Header clicks (row −1) and other columns are ignored, and a date already filled in is
        ' not replaced.
        If e.RowIndex < 0 OrElse dgvEntries.Columns(e.ColumnIndex).Name <> colBankDate Then Exit Sub
        If Trim(dgvEntries.Rows(e.RowIndex).Cells(colBankDate).Value & "") = "" Then
            dgvEntries.Rows(e.RowIndex).Cells(colBankDate).Value = dgvEntries.Rows(e.RowIndex).Cells("VchDate").Value
        End If
    End Sub

    Private Sub dgvEntries_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvEntries.CellValidating
        If dgvEntries.Columns(e.ColumnIndex).Name <> colBankDate Then Exit Sub
        Dim text As String = Trim(e.FormattedValue & "")
        ' A blank date is allowed and unmarks the entry on save; any other text must parse as a
        ' date, or the cell keeps focus.
        If text <> "" AndAlso Not IsDate(text) Then
            MsgBox("Enter the bank date as dd/MMM/yyyy", MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            e.Cancel = True
        End If
    End Sub

    Private Sub dgvEntries_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEntries.CellEndEdit
        If dgvEntries.Columns(e.ColumnIndex).Name <> colBankDate Then Exit Sub
        Dim text As String = Trim(dgvEntries.Rows(e.RowIndex).Cells(colBankDate).Value & "")
        ' Accepted dates are rewritten as dd/MMM/yyyy, the same form the grid loads.
        If text <> "" AndAlso IsDate(text) Then dgvEntries.Rows(e.RowIndex).Cells(colBankDate).Value = Format(CDate(text), "dd/MMM/yyyy")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' EndEdit commits a date still being typed, so it is included in the save.
            dgvEntries.EndEdit()
            Dim count As Integer = 0
            ' Every row shown is written, blank or not; with Unreconciled only checked, hidden
            ' rows are not touched.
            For Each r As DataGridViewRow In dgvEntries.Rows
                Dim text As String = Trim(r.Cells(colBankDate).Value & "")
                Dim rs As New sqlControl
                rs.AddParam("@MainID", r.Cells(colMainID).Value)
                If text <> "" AndAlso IsDate(text) Then
                    rs.AddParam("@ReconcileDate", CDate(text).Date)
                    rs.Execute("Update tblVoucher set Reconciled = 1, ReconcileDate = @ReconcileDate Where MainID = @MainID")
                Else
                    rs.Execute("Update tblVoucher set Reconciled = 0, ReconcileDate = NULL Where MainID = @MainID")
                End If
                ' The first failing update ends the save: rows before it stay written, and the
                ' log, notice and reload are skipped.
                If rs.Exception <> "" Then Exit Sub
                ' Rows with a bank date are counted for the log text.
                If text <> "" Then count += 1
            Next
            writeuserlog(UserActivity.UpdateEntry, cmbBank.Text, "", "Bank reconciliation of " & cmbBank.Text & " saved, " & count & " entries reconciled", 0, 0, cmbBank.Text, CInt(cmbBank.ItemData(cmbBank.SelectedIndex)), "BankReconciliation")
            NotifyIcon(My.Settings.MainProductName, "Bank reconciliation saved", 3000)
            ' Reloading shows saved dates in stored form and, with Unreconciled only checked,
            ' drops the entries just reconciled.
            ShowEntries()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
