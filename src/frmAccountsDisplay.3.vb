' Builds accounting reports in the dgvDetails grid. CashBook rebuilds the grid columns, works out
' an opening balance for ledger ID 3 and lists grouped voucher totals with a running balance.
' FillAccountgroup rebuilds a different column set, sets the shared filter fields mstrCCIDsql and
' MstrDatecriteria, then hands the rows over to FillAccountGroupTB. CashBook puts mstrCCIDsql into
' its query as it stands, so the cost-centre filter must already be set when it runs. Both
' routines finish by applying WindowStyles grid styling, and manageLeftPanel collapses or restores
' the settings column of tlpMain.
Imports System.Drawing.Printing
Imports InventoryBiz.mdlSplash
Imports System.Drawing.Imaging

Imports System.Data.OleDb
Imports System.Web


Imports System.Text.RegularExpressions
Imports InventoryBiz.EmailModule


Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid as a cash book for ledger ID 3 over the dtpfrom to dtpto range. The steps
    ''' run in a fixed order: columns, opening balance, the voucher query, data rows, a running
    ''' balance, then footer rows. Every cell is later addressed by column Name, so renaming a
    ''' column means changing every reference to it.
    ''' </summary>
    Private Sub CashBook()
        dgvDetails.Columns.Clear()
        tgsDetailed.Visible = True
        lblCaption.Text = "Cash Book between " & Format(dtpfrom.Value, "dd/MMM/yyyy") & "  and " & Format(dtpto.Value, "dd/MMM/yyyy")
        ' Needs dgvSettings to have at least one row, or indexing row 0 throws.
        dgvSettings.CurrentCell = dgvSettings.Rows(0).Cells(0)

        ' The visible columns come first. DrillDownID and DrillDownType are hidden and hold each
        ' row's refID and vchtypeID, and Nature tags data rows with "Opentrans".
        Dim dtc As DataGridViewTextBoxColumn
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Date"
            .Name = "Date"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.BackColor = Color.LightSkyBlue
        End With

        dgvDetails.Columns.Add(dtc)

        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Particulars"
            .Name = "Particulars"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.BackColor = Color.LightSkyBlue
        End With

        dgvDetails.Columns.Add(dtc)

        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Vchtype"
            .Name = "Vchtype"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "VchNo"
            .Name = "VchNo"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Narration"
            .Name = "Narration"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Debit"
            .Name = "DebitSub"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Credit"
            .Name = "CreditSub"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Balance"
            .Name = "Balance"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "DrillDownID"
            .Name = "DrillDownID"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "DrillDownType"
            .Name = "DrillDownType"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Nature"
            .Name = "Nature"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        dgvDetails.Columns.Add(dtc)

        ' bl and Cr are running sums of the debit and credit columns; all three start at zero.
        Dim bl, Cr, openingbalance As Double
        Dim mpappvoucherids As Integer
        ' The opening balance depends on where the from date sits against DCSApp.FyStartDate. If
        ' they are equal, only the GetLedgerBalance call with 1005 is used. If the from date is
        ' earlier, the balance up to the day before it is added to that call. If it is later, only
        ' the balance up to the day before is used. For example, a from date ten days after
        ' FyStartDate asks for the balance as at nine days after it.
        If dtpfrom.Value = DCSApp.FyStartDate Then
            openingbalance = openingbalance + GetLedgerBalance(3, dtpfrom.Value, Nothing, 1005)
        ElseIf dtpfrom.Value < DCSApp.FyStartDate Then
            openingbalance = GetLedgerBalance(3, DateAdd(DateInterval.Day, -1, dtpfrom.Value), Nothing, Replace(Replace(mpappvoucherids.ToString, "and vchtypeid in (", ""), ")", ""))
            openingbalance = openingbalance + GetLedgerBalance(3, DCSApp.FyStartDate, Nothing, 1005)
        ElseIf dtpfrom.Value > DCSApp.FyStartDate Then
            openingbalance = GetLedgerBalance(3, DateAdd(DateInterval.Day, -1, dtpfrom.Value), Nothing, Replace(Replace(mpappvoucherids, "and vchtypeid in (", ""), ")", ""))
        End If
        ' Only vouchers that debit ledger 3 are read, each joined to its credited ledger, with
        ' voucher type 1005 left out. BETWEEN includes both the from and to dates.
        Dim cn As New sqlControl
        ' Summary mode groups by account group. Detailed mode groups by ledger and aliases
        ' LAliasName and LID as AccountGroup and AccountGroupID, so the loop below reads the same
        ' field names in both modes.
        If tgsDetailed.Checked = False Then
            ' Ordering by date, time and voucher number puts the rows in sequence for the running
            ' balance worked out after the loop.
            cn.Open("SELECT        TOP (100) PERCENT dbo.tblAccountGroup.AccountGroup, dbo.tblVoucher.VchDate, dbo.tblVoucher.vchTime, dbo.tblVoucher.VchNo, " _
                     & "SUM(dbo.tblVoucher.AmountD) AS AmountD, SUM(dbo.tblVoucher.AmountC) AS AmountC, dbo.tblVoucher.RefID, dbo.tblVoucher.VchTypeID, " _
                     & "dbo.tblVchType.VchType, dbo.tblVoucher.mynarration,dbo.tblAccountGroup.AccountGroupID  " _
                     & "FROM            dbo.tblAccountGroup INNER JOIN " _
                     & "dbo.tblLedger ON dbo.tblAccountGroup.AccountGroupID = dbo.tblLedger.AccountGroupID INNER JOIN " _
                     & " dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.CrLID INNER JOIN " _
                     & "dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID " _
                     & "WHERE(dbo.tblVoucher.drLID = 3) " _
                     & " " & mstrCCIDsql & " AND VCHDATE BETWEEN  '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' " _
                     & "AND '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' and tblVoucher.vchtypeid not in(1005)  GROUP BY dbo.tblAccountGroup.AccountGroup, dbo.tblAccountGroup.AccountGroupID," _
                     & " dbo.tblVoucher.VchDate, dbo.tblVoucher.VchNo, dbo.tblVoucher.RefID, dbo.tblVoucher.vchTime, dbo.tblVoucher.VchTypeID, dbo.tblVchType.VchType, dbo.tblVoucher.mynarration   ORDER BY dbo.tblVoucher.VchDate, dbo.tblVoucher.vchTime, dbo.tblVoucher.VchNo ")
        Else
            cn.Open("SELECT        TOP (100) PERCENT dbo.tblLedger.LAliasName as AccountGroup, dbo.tblVoucher.VchDate, dbo.tblVoucher.vchTime, dbo.tblVoucher.VchNo, " _
                     & "SUM(dbo.tblVoucher.AmountD) AS AmountD, SUM(dbo.tblVoucher.AmountC) AS AmountC, dbo.tblVoucher.RefID, dbo.tblVoucher.VchTypeID, " _
                     & "dbo.tblVchType.VchType, dbo.tblVoucher.mynarration,dbo.tblLedger.LID as AccountGroupID  " _
                     & "FROM            dbo.tblAccountGroup INNER JOIN " _
                     & "dbo.tblLedger ON dbo.tblAccountGroup.AccountGroupID = dbo.tblLedger.AccountGroupID INNER JOIN " _
                     & " dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.CrLID INNER JOIN " _
                     & "dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID " _
                     & "WHERE(dbo.tblVoucher.drLID = 3) " _
                     & " " & mstrCCIDsql & " AND VCHDATE BETWEEN  '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' " _
                     & "AND '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' and tblVoucher.vchtypeid not in(1005)  GROUP BY dbo.tblLedger.LAliasName , dbo.tblLedger.LID ," _
                     & " dbo.tblVoucher.VchDate, dbo.tblVoucher.VchNo, dbo.tblVoucher.RefID, dbo.tblVoucher.vchTime, dbo.tblVoucher.VchTypeID, dbo.tblVchType.VchType, dbo.tblVoucher.mynarration   ORDER BY dbo.tblVoucher.VchDate, dbo.tblVoucher.vchTime, dbo.tblVoucher.VchNo ")
        End If
        Dim debittotal As Double
        Dim credittotal As Double
        With dgvDetails
            .Rows.Add("")
            .Item("Date", .Rows.Count - 1).Value = Format(dtpfrom.Value, "dd/MMM/yyyy")
            .Item("Particulars", .Rows.Count - 1).Value = "Opening Balance Of Cash"
            ' A positive opening balance goes on the debit side. Zero or a negative balance goes
            ' on the credit side as an absolute value, so -250 shows as Credit 250 and zero shows
            ' as a credit of 0.
            If (openingbalance > 0) Then
                .Item("DebitSub", .Rows.Count - 1).Value = Format(Val(Math.Abs(openingbalance)), DCSApp.GBizAmt)
                debittotal = debittotal + Val(.Item("DebitSub", .Rows.Count - 1).Value)
            Else
                .Item("CreditSub", .Rows.Count - 1).Value = Format(Val(Math.Abs(openingbalance)), DCSApp.GBizAmt)
                credittotal = credittotal + Val(.Item("CreditSub", .Rows.Count - 1).Value)
            End If

            ' Reads the open result forward one record at a time until eof; the field names must
            ' match the aliases in the SELECT.
            While Not cn.eof
                ' Rows with AccountGroupID 17 are skipped. In detailed mode this field carries the
                ' ledger ID, so the same test then applies to ledger 17.
                If Val(cn("AccountgroupID")) <> 17 Then
                    .Rows.Add("")
                    .Item("Date", .Rows.Count - 1).Value = cn("VchDate")
                    .Item("Particulars", .Rows.Count - 1).Value = cn("AccountGroup")
                    .Item("Vchtype", .Rows.Count - 1).Value = cn("Vchtype")
                    .Item("VchNo", .Rows.Count - 1).Value = cn("Vchno")
                    .Item("Narration", .Rows.Count - 1).Value = cn("mynarration")
                    ' Both sides are written for every voucher row, so a row with only a debit
                    ' still shows a formatted zero credit.
                    .Item("DebitSub", .Rows.Count - 1).Value = Format(Val(cn("AmountD")), DCSApp.GBizAmt)
                    .Item("CreditSub", .Rows.Count - 1).Value = Format(Val(cn("AmountC")), DCSApp.GBizAmt)
                    .Item("DrillDownID", .Rows.Count - 1).Value = cn("refID")
                    .Item("DrillDownType", .Rows.Count - 1).Value = cn("vchtypeID")
                    .Item("Nature", .Rows.Count - 1).Value = "Opentrans"
                End If
                cn.MoveNext()
            End While
        End With
        Dim i As Integer
        i = 0
        ' The loop covers the opening row and every data row, and runs before any footer row is
        ' added, so footers never enter the balance. The balance is cumulative debit minus credit,
        ' marked Dr when positive and Cr otherwise. For example, opening Debit 1000, then a row
        ' with Credit 300, gives 1000 Dr and then 700 Dr.
        For i = 0 To dgvDetails.Rows.Count - 1
            bl = bl + Val(dgvDetails.Item("DebitSub", i).Value)
            Cr = Cr + Val(dgvDetails.Item("CreditSub", i).Value)
            dgvDetails.Item("Balance", i).Value = Format(bl - Cr, DCSApp.GBizAmt) & IIf(Val(bl - Cr) > 0, " Dr", " Cr")
        Next
        ' The footer is four rows: a separator, the raw column totals bl and Cr, a separator, and
        ' the closing balance.
        dgvDetails.Rows.Add("")
        dgvDetails.Item("DebitSub", dgvDetails.Rows.Count - 1).Value = "============="
        dgvDetails.Item("CreditSub", dgvDetails.Rows.Count - 1).Value = "============="
        dgvDetails.Rows.Add("")
        dgvDetails.Item("DebitSub", dgvDetails.Rows.Count - 1).Value = bl
        dgvDetails.Item("CreditSub", dgvDetails.Rows.Count - 1).Value = Cr

        dgvDetails.Rows.Add("")
        dgvDetails.Item("DebitSub", dgvDetails.Rows.Count - 1).Value = "============="
        dgvDetails.Item("CreditSub", dgvDetails.Rows.Count - 1).Value = "============="

        dgvDetails.Rows.Add("")
        ' The closing balance goes on the side given by its sign; bl 1500 and Cr 1800 give Credit
        ' 300. A zero result falls to the credit side.
        If Val(bl - Cr) > 0 Then
            dgvDetails.Item("DebitSub", dgvDetails.Rows.Count - 1).Value = Val(bl - Cr)
        Else
            dgvDetails.Item("CreditSub", dgvDetails.Rows.Count - 1).Value = Math.Abs(Val(bl - Cr))
        End If
        dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = "Closing cash Balance"

        ' Fill mode is set only after all rows exist, and the shared style is applied last so it
        ' covers the finished grid.
        dgvDetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        Dim SpecialStyle As New WindowStyles
        SpecialStyle.GridDefaultsStyleAccounts(dgvDetails)
    End Sub

    ''' <summary>
    ''' Returns the comma-separated ItemData of the checked items. When nothing is checked it
    ''' returns every item's ItemData instead, so callers can build an IN list either way. Any
    ''' exception returns an empty string.
    ''' </summary>
    Private Function getcheckeditemdataSpecial(ByVal Lst As DCSCustomControls.CheckedListBoxDCS) As String
        Try
            Dim tmp As String
            tmp = Lst.GetCheckedItemdata
            If tmp = "" Then
                Dim i As Integer = 0
                ' Each value is put in front of the earlier ones, so the list comes out reversed,
                ' with a trailing comma that myleft then drops. Items with data 4, 7 and 9 give
                ' "9,7,4," and then "9,7,4".
                For i = 0 To Lst.Items.Count - 1
                    tmp = Lst.ItemData(i) & "," & tmp
                Next
                tmp = myleft(tmp, tmp.Length - 1)
            End If
            Return tmp
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Shows an account group breakdown in the grid, with sub-amount and bold group-total columns
    ''' on each side. The date range comes from dtpfrom and dtpto. The cost-centre and date filter
    ''' fields are set before FillAccountGroupTB is called, and the settings panel is hidden
    ''' afterwards.
    ''' </summary>
    Sub FillAccountgroup(ByVal AccountgroupID As Long, ByVal fromdate As DateTime, ByVal todate As Date)

        dgvDetails.Columns.Clear()
        tgsDetailed.Visible = True
        Dim dtc As DataGridViewTextBoxColumn
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Particulars"
            .Name = "Particulars"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.BackColor = Color.LightSkyBlue
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "DebitSub"
            .Name = "DebitSub"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Debit"
            .Name = "DebitGroupTotal"
            .ReadOnly = True
            ' Group-total columns use a bold version of the font in My.Settings, which sets them
            ' apart from the sub-amount columns.
            .DefaultCellStyle.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "CreditSub"
            .Name = "CreditSub"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Credit"
            .Name = "CreditGroupTotal"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
        End With

        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "DrillDownID"
            .Name = "DrillDownID"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "DrillDownType"
            .Name = "DrillDownType"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        dgvDetails.Columns.Add(dtc)
        dtc = New DataGridViewTextBoxColumn
        With dtc
            .HeaderText = "Nature"
            .Name = "Nature"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
        End With
        dgvDetails.Columns.Add(dtc)

        ' tgsDetailed is forced on, so the Else branch always runs. Columns 1 and 3 are DebitSub
        ' and CreditSub only because of the order in which the columns were added above.
        tgsDetailed.Checked = True
        If tgsDetailed.Checked = False Then
            dgvDetails.Columns(3).Visible = False
            dgvDetails.Columns(1).Visible = False
        Else
            dgvDetails.Columns(3).Visible = True
            dgvDetails.Columns(1).Visible = True
        End If

        ' Checked cost centres become an "and CCID in(...)" clause in mstrCCIDsql, and no
        ' selection clears it. strcostCentrestring is only assigned when something is checked, so
        ' it otherwise keeps its earlier value.
        Dim strCCID As String
        strCCID = LstCostCentre.GetCheckedItemdata

        If strCCID <> "" Then
            mstrCCIDsql = "and CCID in(" & strCCID & ")"
            strcostCentrestring = "CostCentre: " & LstCostCentre.GetCheckedItemString
        Else
            mstrCCIDsql = ""
        End If

        MstrDatecriteria = "and vchdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "'"
        ' The dates are compared as formatted strings, so the time of day is ignored. When the
        ' from date is FyStartDate, the lower bound moves back one day; otherwise the range is
        ' dtpfrom to dtpto as shown.
        If Format(dtpfrom.Value, "dd/MMM/yyyy") = Format(DCSApp.FyStartDate, "dd/MMM/yyyy") Then
            MstrDatecriteria = "and vchdate between '" & Format(DateAdd(DateInterval.Day, -1, dtpfrom.Value), "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "'"
        Else
            MstrDatecriteria = "and vchdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "'"
        End If

        ' A "--" row is added before FillAccountGroupTB runs, so it becomes the first row of the
        ' grid.
        dgvDetails.Rows.Add("--")

        ' mstrCCIDsql and MstrDatecriteria are assigned above, before this call.
        Call FillAccountGroupTB(AccountgroupID, True, "AccountGroup", False, True)

        dgvDetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Dim SpecialStyle As New WindowStyles
        SpecialStyle.GridDefaultsStyleAccounts(dgvDetails)

        Call manageLeftPanel(True)
    End Sub

    ''' <summary>
    ''' Uses an Absolute size type in both branches, so Width is a pixel count. Width 0 collapses
    ''' the first tlpMain column and 185 restores it, and dgvSettings is hidden or shown along with
    ''' it.
    ''' </summary>
    Private Sub manageLeftPanel(blnHideLeftPanel As Boolean)
        If blnHideLeftPanel Then
            tlpMain.ColumnStyles.Item(0).SizeType = SizeType.Absolute
            tlpMain.ColumnStyles.Item(0).Width = 0
            dgvSettings.Visible = False
        Else
            tlpMain.ColumnStyles.Item(0).SizeType = SizeType.Absolute
            tlpMain.ColumnStyles.Item(0).Width = 185
            dgvSettings.Visible = True
        End If
    End Sub

End Class
