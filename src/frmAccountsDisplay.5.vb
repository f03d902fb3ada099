' Builds two accounting reports in the form's dgvDetails grid, each time clearing and recreating
' the grid's columns before adding rows. FillIncomeExpenditureAcc appends four account-group
' sections through FillAccountGroupTB, sums each section's rows from a remembered start index, and
' carries the section nets into a final surplus or deficit row. FillFundFlow runs two voucher and
' ledger queries through sqlControl for the date range, lists per-ledger sources and applications,
' and ends with their difference as the working capital line. Both create hidden DrillDownID,
' DrillDownType and Nature columns beside the visible ones and make the tgsDetailed toggle
' visible. Any runtime error jumps to a handler that shows Err.Description in a message box.
Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out a nine-column grid and appends four sections in a fixed order: direct income,
    ''' purchases (direct expense), indirect expense, indirect income. Each section's total is taken
    ''' over the rows from index i2 to the end, so i2 must be set to the row count before that
    ''' section's heading is added. The section nets then feed a final row whose label depends on
    ''' the sign of the combined figure.
    ''' </summary>
    Sub FillIncomeExpenditureAcc(ByVal FromDate As Date, ByVal ToDate As Date)
        ' On any runtime error, control jumps to Err_Handler, which shows the message and leaves
        ' the rows already added in the grid.
        On Error GoTo Err_Handler
        Dim strCaptionText As String
        dgvDetails.Columns.Clear()
        Dim txtCol1 As New DataGridViewTextBoxColumn
        tgsDetailed.Visible = True
        ' The caption takes its dates from the dtpfrom and dtpto pickers, formatted as
        ' day/abbreviated month/year.
        strCaptionText = "Income and Expenditure Account between " & Format(dtpfrom.Value, "dd/MMM/yyyy") & "  and " & Format(dtpto.Value, "dd/MMM/yyyy")
        lblCaption.Text = strCaptionText
        txtCol1.HeaderText = "Particulars"
        txtCol1.Name = "Particulars"
        txtCol1.ReadOnly = True
        txtCol1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        txtCol1.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol1.SortMode = DataGridViewColumnSortMode.NotSortable
        txtCol1.DefaultCellStyle.BackColor = Color.LightSkyBlue
        dgvDetails.Columns.Add(txtCol1)


        ' DebitSub and CreditSub hold per-ledger figures and are hidden unless tgsDetailed is
        ' checked. DebitGroupTotal and CreditGroupTotal are the columns the section sums below
        ' read.
        Dim txtCol2 As New DataGridViewTextBoxColumn
        txtCol2.HeaderText = "Ledger"
        txtCol2.Name = "DebitSub"
        txtCol2.ReadOnly = True
        txtCol2.SortMode = DataGridViewColumnSortMode.NotSortable
        txtCol2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        txtCol2.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dgvDetails.Columns.Add(txtCol2)

        Dim txtCol4 As New DataGridViewTextBoxColumn
        txtCol4.HeaderText = "Expense"
        txtCol4.Name = "DebitGroupTotal"
        txtCol4.ReadOnly = True
        txtCol4.SortMode = DataGridViewColumnSortMode.NotSortable
        txtCol4.DefaultCellStyle.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
        txtCol4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        txtCol4.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dgvDetails.Columns.Add(txtCol4)


        Dim txtCol5 As New DataGridViewTextBoxColumn
        txtCol5.HeaderText = "Ledger"
        txtCol5.Name = "CreditSub"
        txtCol5.SortMode = DataGridViewColumnSortMode.NotSortable
        txtCol5.ReadOnly = True
        txtCol5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        txtCol5.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dgvDetails.Columns.Add(txtCol5)

        Dim txtCol6 As New DataGridViewTextBoxColumn
        txtCol6.HeaderText = "Income"
        txtCol6.Name = "CreditGroupTotal"
        txtCol6.SortMode = DataGridViewColumnSortMode.NotSortable
        txtCol6.ReadOnly = True
        txtCol6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        txtCol6.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
        txtCol6.DefaultCellStyle.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
        dgvDetails.Columns.Add(txtCol6)

        Dim txtCol7 As New DataGridViewTextBoxColumn
        txtCol7.HeaderText = "Total Summary"
        txtCol7.Name = "Balance"
        txtCol7.ReadOnly = True
        txtCol7.SortMode = DataGridViewColumnSortMode.NotSortable
        txtCol7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        txtCol7.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
        txtCol7.DefaultCellStyle.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
        dgvDetails.Columns.Add(txtCol7)


        ' The last three columns are hidden, so rows can carry drill-down keys and a nature value
        ' without showing them.
        Dim txtCol9 As New DataGridViewTextBoxColumn
        txtCol9.HeaderText = "DrillDownID"
        txtCol9.Name = "DrillDownID"
        txtCol9.ReadOnly = True
        txtCol9.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol9.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol9.Visible = False
        dgvDetails.Columns.Add(txtCol9)

        Dim txtCol10 As New DataGridViewTextBoxColumn
        txtCol10.HeaderText = "DrillDownType"
        txtCol10.Name = "DrillDownType"
        txtCol10.ReadOnly = True
        txtCol10.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol10.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol10.Visible = False
        dgvDetails.Columns.Add(txtCol10)

        Dim txtCol11 As New DataGridViewTextBoxColumn
        txtCol11.HeaderText = "Nature"
        txtCol11.Name = "Nature"
        txtCol11.ReadOnly = True
        txtCol11.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol10.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        txtCol11.Visible = False
        dgvDetails.Columns.Add(txtCol11)

        ' The toggle's state at build time decides whether the two Ledger columns show; changing
        ' the toggle afterwards does not alter this grid until the report is rebuilt.
        If tgsDetailed.Checked = False Then
            txtCol5.Visible = False
            txtCol2.Visible = False
        Else
            txtCol5.Visible = True
            txtCol2.Visible = True
        End If

        Dim mCmd As New sqlControl
        Dim Mcmdtemp As New sqlControl
        ' Moves the settings grid's current cell to its fourth row, first column. This throws if
        ' that grid has fewer than four rows, and the handler turns that into a message box.
        dgvSettings.CurrentCell = dgvSettings.Rows(3).Cells(0)

        Dim dblTotalInc As Double
        Dim dblTotalExp As Double
        Dim dblTotalNet As Double
        Dim dblGrossTotal As Double
        Dim i1 As Integer = 0
        Dim i2 As Integer = 0
        ' Each section starts with a heading row whose first cell is "==" until the Particulars
        ' text overwrites it. A further "==" row follows before FillAccountGroupTB appends the
        ' group's rows.
        dgvDetails.Rows.Add("==")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "i) Direct Income"
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 1)
        dgvDetails.Rows.Add("==")
        Call FillAccountGroupTB(7, True, "Direct Income", False, False)

        ' i2 is still 0 here, so the loop covers every row including the headings. Val turns empty
        ' or non-numeric cells into 0, so those rows add nothing. dblTotalInc accumulates the
        ' column headed Expense and dblTotalExp the column headed Income.
        For i1 = i2 To dgvDetails.Rows.Count - 1
            dblTotalInc = dblTotalInc + Val(dgvDetails.Item("DebitGroupTotal", i1).Value)
            dblTotalExp = dblTotalExp + Val(dgvDetails.Item("CreditGroupTotal", i1).Value)
        Next

        dgvDetails.Rows.Add("")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "Direct Income Total"
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 2)

        ' The direct income total is the Income-column sum minus the Expense-column sum, e.g. 1500
        ' - 500 = 1000, and it is kept in dblTotalNet.
        dgvDetails.Item("Balance", dgvDetails.Rows.Count - 1).Value = dblTotalExp - dblTotalInc


        dblTotalNet = dblTotalExp - dblTotalInc
        Dim dblTotNet As Double
        ' Records where the purchases section begins, so its sum ignores the direct income rows
        ' above.
        i2 = dgvDetails.Rows.Count

        dgvDetails.Rows.Add("==")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "ii) Purchases"
        StyleGridCell(dgvDetails, "Particulars", dgvDetails.Rows.Count - 1, 1)
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 1)
        dgvDetails.Rows.Add("==")
        dgvDetails.Rows.Add("==")
        ' The purchases section is summed in the opposite sense: Expense-column total minus
        ' Income-column total, kept in dblTotNet.
        Call FillAccountGroupTB(6, True, "Direct Expense", False, False)
        dblTotalInc = 0
        dblTotalExp = 0
        For i1 = i2 To dgvDetails.Rows.Count - 1
            dblTotalInc = dblTotalInc + Val(dgvDetails.Item("DebitGroupTotal", i1).Value)
            dblTotalExp = dblTotalExp + Val(dgvDetails.Item("CreditGroupTotal", i1).Value)
        Next
        dgvDetails.Rows.Add("")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "Direct Expense Total"
        dgvDetails.Item("Balance", dgvDetails.Rows.Count - 1).Value = dblTotalInc - dblTotalExp
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 2)

        dblTotNet = dblTotalInc - dblTotalExp
        i2 = dgvDetails.Rows.Count
        ' The gross result is the direct income net minus the direct expense net; with 1000 and
        ' 600, dblGrossTotal is 400. It must be taken here because the indirect expense section
        ' overwrites dblTotNet.
        dblGrossTotal = dblTotalNet - dblTotNet
        i2 = dgvDetails.Rows.Count
        dgvDetails.Rows.Add("==")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "III) InDirect Expense"
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 1)
        dgvDetails.Rows.Add("==")
        Call FillAccountGroupTB(9, True, "InDirect Expense", False, False)
        dblTotalInc = 0
        dblTotalExp = 0
        ' Same sum for the indirect expense group; its Expense-minus-Income figure replaces
        ' dblTotNet.
        For i1 = i2 To dgvDetails.Rows.Count - 1
            dblTotalInc = dblTotalInc + Val(dgvDetails.Item("DebitGroupTotal", i1).Value)
            dblTotalExp = dblTotalExp + Val(dgvDetails.Item("CreditGroupTotal", i1).Value)
        Next

        dgvDetails.Rows.Add("")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "InDirect Expense Total"
        dgvDetails.Item("Balance", dgvDetails.Rows.Count - 1).Value = dblTotalInc - dblTotalExp
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 2)
        dblTotNet = dblTotalInc - dblTotalExp
        i2 = dgvDetails.Rows.Count

        dgvDetails.Rows.Add("==")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "IV) InDirect Income"
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 1)
        dgvDetails.Rows.Add("==")
        Call FillAccountGroupTB(1, True, "InDirect Income", False, False)
        dblTotalInc = 0
        dblTotalExp = 0

        ' Indirect income is also taken as Expense column minus Income column and replaces
        ' dblTotalNet. That variable is free to reuse because the direct income net is already
        ' folded into dblGrossTotal.
        For i1 = i2 To dgvDetails.Rows.Count - 1
            dblTotalInc = dblTotalInc + Val(dgvDetails.Item("DebitGroupTotal", i1).Value)
            dblTotalExp = dblTotalExp + Val(dgvDetails.Item("CreditGroupTotal", i1).Value)
        Next
        dgvDetails.Rows.Add("")
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "InDirect Income Total"
        dgvDetails.Item("Balance", dgvDetails.Rows.Count - 1).Value = dblTotalInc - dblTotalExp
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 2)
        dblTotalNet = dblTotalInc - dblTotalExp
        i2 = dgvDetails.Rows.Count
        ' Blank row that the final result is written into.
        dgvDetails.Rows.Add("")

        Dim nTotal As Double
        ' The final figure combines the last two section nets with the gross result: gross 400,
        ' indirect income figure 100 and indirect expense figure 250 give 100 - 250 + 400 = 250,
        ' labelled as excess of income. A result of exactly 0 falls to the expense label because
        ' the test is strictly greater than zero.
        nTotal = dblTotalNet - dblTotNet + dblGrossTotal
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = IIf((nTotal > 0), "Excess of Income over Expense", "Excess of Expense over Income")
        dgvDetails.Item("Balance", dgvDetails.Rows.Count - 1).Value = nTotal
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 3)
        ' Columns are fitted to the grid width and the shared account grid style is applied only
        ' after all rows exist; an error earlier skips both.
        dgvDetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Dim myStyle As New WindowStyles()
        myStyle.GridDefaultsStyleAccounts(dgvDetails)
        Exit Sub
Err_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Builds a fund flow statement for the given range: a source list from one query, an
    ''' application list from a second, and their difference as the working capital line. The date
    ''' pickers are set to the parameters so the form reflects the range shown.
    ''' </summary>
    Sub FillFundFlow(ByVal FromDate As Date, ByVal ToDate As Date)
        On Error GoTo Err_Handler
        Dim mCmd As New sqlControl
        dgvDetails.Columns.Clear()
        Dim i As Long
        tgsDetailed.Visible = True
        lblCaption.Text = "Fund Flow Statement : " & Format(FromDate, "dd/MMM/yyyy") & " to " & Format(ToDate, "dd/MMM/yyyy")

        With dgvDetails
            dtpfrom.Value = FromDate
            dtpto.Value = ToDate
            ' Marks the form as showing the fund flow view in MStrDisplayType.
            MStrDisplayType = "FundFlow"
            Dim txtCol1 As New DataGridViewTextBoxColumn
            txtCol1.HeaderText = "Particulars"
            txtCol1.Name = "Particulars"
            txtCol1.ReadOnly = True
            txtCol1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            txtCol1.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol1.SortMode = DataGridViewColumnSortMode.NotSortable
            txtCol1.DefaultCellStyle.BackColor = Color.LightSkyBlue
            txtCol1.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(txtCol1)

            ' Only SubTotal and Amount carry figures. Individual ledger amounts go in SubTotal;
            ' section totals and the final difference go in Amount.
            Dim txtCol6 As New DataGridViewTextBoxColumn
            txtCol6.HeaderText = "SubTotal"
            txtCol6.Name = "SubTotal"
            txtCol6.ReadOnly = True
            txtCol6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            txtCol6.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            txtCol6.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(txtCol6)

            Dim txtCol4 As New DataGridViewTextBoxColumn
            txtCol4.HeaderText = "Amount"
            txtCol4.Name = "Amount"
            txtCol4.ReadOnly = True
            txtCol4.DefaultCellStyle.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
            txtCol4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            txtCol4.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            txtCol4.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(txtCol4)

            Dim txtCol9 As New DataGridViewTextBoxColumn
            txtCol9.HeaderText = "DrillDownID"
            txtCol9.Name = "DrillDownID"
            txtCol9.ReadOnly = True
            txtCol9.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol9.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol9.Visible = False
            txtCol9.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(txtCol9)

            Dim txtCol10 As New DataGridViewTextBoxColumn
            txtCol10.HeaderText = "DrillDownType"
            txtCol10.Name = "DrillDownType"
            txtCol10.ReadOnly = True
            txtCol10.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol10.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol10.Visible = False
            dgvDetails.Columns.Add(txtCol10)

            Dim txtCol11 As New DataGridViewTextBoxColumn
            txtCol11.HeaderText = "Nature"
            txtCol11.Name = "Nature"
            txtCol11.ReadOnly = True
            txtCol11.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol10.HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            txtCol11.Visible = False
            dgvDetails.Columns.Add(txtCol11)

            ' Rows are filled by writing into the current last row and then adding a fresh empty
            ' one, so each loop leaves one empty row at the bottom.
            .Rows.Add("")
            .Item("Particulars", .Rows.Count - 1).Value = "Source OF Fund"
            .Rows.Add("")
            Dim decSubTotal As Double = 0
            Dim decTotal As Double = 0
            i = 0
            ' Sums debit minus credit per active credit-side ledger, for vouchers dated in the
            ' range whose debit ledger is an active ledger in an active account group 16 or 17.
            ' Lines with zero debit are ignored. Dates are embedded as dd/MMM/yyyy text, so the
            ' database must accept that literal format.
            mCmd.Open("SELECT DISTINCT   sum(v.AmountD - v.AmountC) AS balance,lc.LAliasName as LAliasNameC,Lc.LID " & _
                  " FROM  tblledger AS l,tblLedger as LC,  tblvoucher As v " & _
                   " WHERE  LC.activestatus=1 AND VCHDATE  between '" & Format(FromDate, "dd/MMM/yyyy") & "'  and  '" & Format(ToDate, "dd/MMM/yyyy") & "' and v.Drlid = l.LID and  v.Crlid =lc.LID and  v.Drlid in(select LID from tblAccountGroup,tblLedger where tblAccountgroup.ACTIVESTATUS=1 and tblLedger.activestatus=1 and TblLedger.Accountgroupid=Tblaccountgroup.Accountgroupid and TblLedger.AccountGroupID in(16,17)) And v.AmountD <> 0 " & _
                   "group by lc.LAliasName,Lc.LID " & _
                   "order by lc.LAliasName")
            Do Until mCmd.eof
                ' Ledgers netting to zero are skipped and get no row.
                If mCmd("Balance") = 0 Then
                Else
                    .Item("Particulars", .Rows.Count - 1).Value = mCmd("lAliasNamec")
                    .Item("SubTotal", .Rows.Count - 1).Value = Format(Val(mCmd("Balance")), DCSApp.GBizAmt)
                    .Item("DrillDownID", .Rows.Count - 1).Value = mCmd("LID")
                    ' The running total adds each value after formatting it with GBizAmt and
                    ' reading it back with Val. It therefore sums the figures as formatted rather
                    ' than the raw balances.
                    decSubTotal = decSubTotal + Val(Format(Val(mCmd("Balance")), DCSApp.GBizAmt))
                    .Rows.Add("")
                End If
                mCmd.MoveNext()
            Loop
            ' The empty row left by the loop receives the underline that separates the list from
            ' its total.
            .Item("Particulars", .Rows.Count - 1).Value = "____________________________________-"

            .Rows.Add("")
            .Item("Particulars", .Rows.Count - 1).Value = "Total Fund Inflow"
            .Item("Amount", .Rows.Count - 1).Value = Format(decSubTotal, DCSApp.GBizAmt)

            ' A single string argument fills only the first cell, so the whole underline text,
            ' tabs included, lands in Particulars.
            .Rows.Add("________________________________________________________________________________________________________________________________" & vbTab & "________________________________________________" & vbTab & "________________________________")
            .Rows.Add("")

            .Rows.Add("Application Of Funds")
            .Rows.Add("")
            i = .Rows.Count - 1
            Dim Iscash As Boolean = False
            ' Same pattern with credit minus debit, matching vouchers whose credit ledger is the
            ' listed ledger and whose debit ledger is in group 16 or 17. Lines with zero credit
            ' are ignored.
            mCmd.Open("SELECT DISTINCT   sum(v.AmountC - v.Amountd) AS balance,lc.LAliasName as LAliasNameC,Lc.LID " & _
                  " FROM  tblledger AS l,tblLedger as LC,  tblvoucher As v " & _
                   " WHERE  LC.activestatus=1 and VCHDATE between '" & Format(FromDate, "dd/MMM/yyyy") & "'  and  '" & Format(ToDate, "dd/MMM/yyyy") & "' and v.Crlid = l.LID and  v.Crlid =lc.LID and  v.Drlid in(select LID from tblAccountGroup,tblLedger where tblAccountgroup.ACTIVESTATUS=1 and tblLedger.activestatus=1 and TblLedger.Accountgroupid=Tblaccountgroup.Accountgroupid and TblLedger.AccountGroupID in(16,17)) And v.AmountC <> 0 " & _
                   "group by lc.LAliasName,Lc.LID " & _
                   "order by lc.LAliasName")
            Do Until mCmd.eof
                If mCmd("Balance") = 0 Then
                Else
                    .Item("Particulars", .Rows.Count - 1).Value = mCmd("lAliasNamec")
                    ' Absolute values are shown and totalled, so application amounts and decTotal
                    ' are never negative, whatever sign the query returns.
                    .Item("SubTotal", .Rows.Count - 1).Value = Format(Math.Abs(Val(mCmd("Balance"))), DCSApp.GBizAmt)
                    .Item("DrillDownID", .Rows.Count - 1).Value = mCmd("LID")
                    decTotal = decTotal + Val(Format(Math.Abs((Val(mCmd("Balance")))), DCSApp.GBizAmt))
                    .Rows.Add("")
                End If
                mCmd.MoveNext()
            Loop

            ' Unlike the source section, the empty row left by the loop is kept, and the total
            ' goes in a new row below it.
            .Rows.Add("")
            .Item("Particulars", .Rows.Count - 1).Value = "Total Application of Fund"
            .Item("Amount", .Rows.Count - 1).Value = Format(decTotal, DCSApp.GBizAmt)
            .Rows.Add("")
            .Rows.Add("")
            ' The difference is inflow minus application. With 5000 - 3000 = 2000 the row is
            ' labelled as an increase; with 3000 - 5000 it shows -2000 under the release label. A
            ' difference of exactly 0 also takes the release label.
            .Item("Particulars", .Rows.Count - 1).Value = IIf((decSubTotal - decTotal > 0), "Increase of Working Capital", "Release of Working Capital")
            .Item("Amount", .Rows.Count - 1).Value = Format(decSubTotal - decTotal, DCSApp.GBizAmt)
            .Rows.Add(" ")
            .Rows.Add(" ")

        End With
        Exit Sub
Err_Handler:
        ' Errors from the queries or from grid access land here; rows already added stay in the
        ' grid.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

End Class
