' Fills the form's dgvDetails grid with two reports: a trial balance that walks an account-group
' tree from a given group downward, and a cash flow statement listing inflows and outflows by
' contra ledger. Both methods follow the same pattern: query through sqlControl, write into the
' grid's last row, then add a new empty row to become the next write target. The trial-balance
' method reads its date range from dtpfrom and dtpto. FillCashFlow sets those pickers from its
' arguments and uses the arguments directly in its SQL. FillCashFlow clears all grid columns, so
' the next trial-balance call rebuilds them through InitialiseGridforDrilling.
Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once the subtree has been written; on any error it shows the message and
    ''' returns the Boolean default, False. It recurses into each child group, so one first-level
    ''' call writes rows for the whole subtree, depth first.
    ''' </summary>
    Public Function FillAccountGroupTBOpening(ByVal AccountgroupID As Long, ByVal BlnFirstLevel As Boolean, Optional ByVal groupName As String = "",
                                                   Optional ByVal BlnTotaltype As Boolean = False, Optional ByVal FORCEDETAILEDVIEW As Boolean = False) As Boolean
        Dim RsTmp As sqlControl
        On Error GoTo PROC_ERR
        Dim RsSum As sqlControl
        Dim subCategory As String
        Dim SKIP As Boolean
        Me.Visible = True
        ' The code below writes to named columns such as Particulars, Opening and Closing, so they
        ' must exist first; an empty column set also occurs after FillCashFlow has run.
        If dgvDetails.Columns.Count = 0 Then InitialiseGridforDrilling()
        RsTmp = New sqlControl
        subCategory = ""
        ' strCCIDsql is a form-level field, so it is reset on every call; it stays empty when no
        ' cost centre is checked.
        strCCIDsql = ""
        If LstCostCentre.GetCheckedItemdata <> "" Then
            strCCIDsql = " and CCID IN(" & LstCostCentre.GetCheckedItemdata & ")  "
        End If
        ' At first level the group itself is fetched along with its direct children, so its own
        ' row and totals appear; recursive calls pass False and get only children.
        If BlnFirstLevel = True Then
            subCategory = " OR tblAccountgroup.AccountGroupID = " & AccountgroupID
        End If
        RsSum = New sqlControl
        ' Each branch of the union fills one of the three amount columns with Amountd-Amountc and
        ' puts zero in the other two. The outer SUM then folds them into one row per group.
        ' Opening counts vouchers before the from date, Amount counts from date to to date
        ' inclusive, and Closing counts vouchers before the to date. So a voucher dated exactly on
        ' the to date falls in Amount but not in Closing. Only rows with optional = 0 are counted.
        RsSum.Open(" select SUM(OpeningAmount) as OpeningAmount , SUM(Amount) as Amount , SUM(ClosingAmount) as ClosingAmount " & _
                   ",GroupName,ParentID,AccountGroupID,HID  from (  " &
                   "select Sum(Amountd-Amountc) as OpeningAmount, 0  as Amount, 0  as ClosingAmount, " &
                   " AccountGroup as GroupName,ParentID,tblAccountgroup.AccountGroupID,HID from tblVoucher,tblLedger,tblAccountgroup where  tblVoucher.DrLID = tblLedger.lid " &
                   " and optional = 0 And tblAccountgroup.Accountgroupid = tblLedger.Accountgroupid  " &
                   " and    vchdate <'" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and  " &
                   "(ParentID = " & AccountgroupID & subCategory & " ) " &
                   " group by AccountGroup,ParentID,tblAccountgroup.AccountGroupID,HID   " &
                   "  union   select 0 as OpeningAmount, Sum(Amountd-Amountc) as Amount, 0  as ClosingAmount, " &
                   "AccountGroup as GroupName,ParentID,tblAccountgroup.AccountGroupID,HID from tblVoucher,tblLedger,tblAccountgroup " & _
                   "where  tblVoucher.DrLID = tblLedger.lid " &
                   " and optional = 0 And tblAccountgroup.Accountgroupid = tblLedger.Accountgroupid  " &
                   " and    " &
                   "vchdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' and " & _
                   "(ParentID = " & AccountgroupID & subCategory & " )  " &
                   "group by AccountGroup,ParentID,tblAccountgroup.AccountGroupID,HID   " &
                   "   Union   " &
                   " select 0 as OpeningAmount, 0  as Amount, Sum(Amountd-Amountc) as ClosingAmount, " &
                   "AccountGroup as GroupName,ParentID,tblAccountgroup.AccountGroupID,HID from tblVoucher,tblLedger,tblAccountgroup where  tblVoucher.DrLID = tblLedger.lid " &
                   " and optional = 0 And tblAccountgroup.Accountgroupid = tblLedger.Accountgroupid  " &
                   " and   " &
                   "  vchdate < '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' and " &
                   "(ParentID = " & AccountgroupID & subCategory & " )  group by AccountGroup,ParentID,tblAccountgroup.AccountGroupID,HID  " &
                   ") N group by N.GroupName,N.ParentID,N.AccountGroupID,N.HID ")
        ' Groups come back ordered by the length of HID, then SortOrder, so shorter HIDs are
        ' listed first within one level.
        RsTmp.Open("select DISTINCT SortOrder,nature,TBLaCCOUNTgroup.accountGroup as GroupName,tblAccountgroup.AccountGroupID,HID,len(HID) from  " &
                   " tblAccountgroup   Where " &
                   "(ParentID = " & AccountgroupID & subCategory & " ) " &
                   " group by SortOrder,nature,TBLaCCOUNTgroup.accountGroup,ParentID,tblAccountgroup.AccountGroupID,HID,Len(HID) " &
                   "order by len(HID),SortOrder ")
        With dgvDetails
            ' A first-level group with no children and no row of its own: its name goes into the
            ' current row, and a blank row is added after it.
            If BlnFirstLevel = True And RsTmp.eof Then
                dgvDetails.Item("Particulars", .Rows.Count - 1).Value = groupName.ToUpper
                dgvDetails.Rows.Add("")
            Else
                ' This scan only checks whether the group itself is in the result set; if it is,
                ' the main loop writes its row, so no separate caption is written.
                If BlnFirstLevel = True And RsTmp.eof = False Then
                    While Not RsTmp.eof
                        If RsTmp!AccountgroupID = AccountgroupID Then
                            SKIP = True
                            Exit While
                        End If
                        RsTmp.MoveNext()
                    End While
                    If SKIP = False Then
                        dgvDetails.Item("Particulars", .Rows.Count - 1).Value = UCase(groupName)
                    End If
                End If
            End If
            ' Rewind after the scan above, which may have left the cursor mid-set or at eof.
            If RsTmp.RecordCount > 0 Then RsTmp.MoveFirst()
            While Not RsTmp.eof
                Visible = True
                With dgvDetails
                    ' Child rows are indented by one space per HID character; the group's own row
                    ' is not indented. For example, an HID of length 4 gives four leading spaces.
                    dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Value = IIf(RsTmp!AccountgroupID = AccountgroupID, "", Space(Len(RsTmp!HID))) & UCase(RsTmp!groupName)
                    dgvDetails.Item("Particulars", dgvDetails.Rows.Count - 1).Style.Font = New Font(My.Settings.FontName, 9, FontStyle.Bold)
                    dgvDetails.Item("DrillDownID", dgvDetails.Rows.Count - 1).Value = RsTmp!AccountgroupID 'LID
                    dgvDetails.Item("DrillDownType", dgvDetails.Rows.Count - 1).Value = "AccountGROUP"
                    dgvDetails.Item("Nature", dgvDetails.Rows.Count - 1).Value = "Accountgroup".ToUpper
                    ' RsSum is rewound before every Find, since an earlier Find may have left it
                    ' past the wanted row.
                    If RsSum.RecordCount > 0 Then RsSum.MoveFirst()
                    ' If no summed row matches this group, eof is set and the amount cells are
                    ' left empty.
                    RsSum.Find("AccountGroupID", RsTmp!AccountgroupID.ToString, True, False, -1)
                    If RsSum.eof = False Then
                        ' The magnitude is shown with a side suffix: a positive balance gets Dr,
                        ' and zero or negative gets Cr. For example, -250 shows as 250 formatted
                        ' by GBizAmt followed by Cr.
                        dgvDetails.Item("Opening", dgvDetails.Rows.Count - 1).Value = Format(Math.Abs(Val(RsSum!OpeningAmount)), DCSApp.GBizAmt) & IIf(Val(RsSum!OpeningAmount) > 0, "Dr", "Cr")
                        ' A positive period movement goes to DebitGroupTotal. A zero or negative
                        ' one goes to CreditGroupTotal as its absolute value, so only one of the
                        ' two is filled.
                        If Val(RsSum!Amount) > 0 Then
                            dgvDetails.Item("DebitGroupTotal", dgvDetails.Rows.Count - 1).Value = Format(Val(RsSum!Amount), DCSApp.GBizAmt)
                        Else
                            dgvDetails.Item("CreditGroupTotal", dgvDetails.Rows.Count - 1).Value = Format(Val(Math.Abs(Val(RsSum!Amount))), DCSApp.GBizAmt)
                        End If
                        dgvDetails.Item("Closing", dgvDetails.Rows.Count - 1).Value = Format(Math.Abs(Val(RsSum!ClosingAmount)), DCSApp.GBizAmt) & IIf(Val(RsSum!ClosingAmount) > 0, "Dr", "Cr")
                    End If
                    ' The new "--" row becomes the target for whatever is written next: ledger
                    ' rows, a child group, or the next sibling.
                    dgvDetails.Rows.Add("--")
                    If tgsDetailed.Checked = True Or FORCEDETAILEDVIEW = True Then
                        ' Ledger rows for this group are added below it when the Detailed toggle
                        ' is on or the caller forces it. They use the same indent as the group
                        ' row.
                        FillTrialBalanceLedgerOpening(CInt(RsTmp!AccountgroupID), dgvSettings, Space(Len(RsTmp!HID)), RsTmp!Nature)
                    End If
                    ' The recursive call does not pass FORCEDETAILEDVIEW, so deeper levels show
                    ' ledgers only when the toggle is checked. The group itself is excluded from
                    ' recursion to avoid calling itself forever.
                    If AccountgroupID <> RsTmp!AccountgroupID Then FillAccountGroupTBOpening(RsTmp!AccountgroupID, False)
                    RsTmp.MoveNext()
                End With
            End While
        End With
        FillAccountGroupTBOpening = True
        Exit Function
PROC_ERR:
        ' Rows written before the error stay in the grid.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Function
        Resume
    End Function

    ''' <summary>
    ''' Rebuilds the grid with its own column layout and fills it in three sections: inflow lines
    ''' with their total, outflow lines with their total, and the net of the two.
    ''' </summary>
    Public Sub FillCashFlow(ByVal FromDate As Date, ByVal ToDate As Date)

        On Error GoTo PROC_ERR
        Dim sqlcachFlow As sqlControl
        sqlcachFlow = New sqlControl

        ' Dropping all columns discards any trial-balance layout. The rest of the form can then
        ' check Columns.Count to know the grid must be rebuilt.
        dgvDetails.Columns.Clear()
        tgsDetailed.Visible = True

        lblCaption.Text = "Cash Flow Statement : " & Format(FromDate, "dd/MMM/yyyy") & " to " & Format(ToDate, "dd/MMM/yyyy")

        With dgvDetails

            ' The date pickers are set so they show the same range as the report caption.
            dtpfrom.Value = FromDate
            dtpto.Value = ToDate
            MStrDisplayType = "CashFlow"

            Dim ColParticulars As New DataGridViewTextBoxColumn
            ColParticulars.HeaderText = "Particulars"
            ColParticulars.Name = "Particulars"
            ColParticulars.ReadOnly = True
            ColParticulars.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColParticulars.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColParticulars.SortMode = DataGridViewColumnSortMode.NotSortable
            ColParticulars.DefaultCellStyle.BackColor = Color.LightSkyBlue
            ColParticulars.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(ColParticulars)

            Dim Colsubtotal As New DataGridViewTextBoxColumn
            Colsubtotal.HeaderText = "SubTotal"
            Colsubtotal.Name = "SubTotal"
            Colsubtotal.ReadOnly = True
            Colsubtotal.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colsubtotal.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Colsubtotal.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(Colsubtotal)

            Dim ColAmount As New DataGridViewTextBoxColumn
            ColAmount.HeaderText = "Amount"
            ColAmount.Name = "Amount"
            ColAmount.ReadOnly = True
            ColAmount.DefaultCellStyle.Font = New Font(My.Settings.FontName, My.Settings.FontSize, FontStyle.Bold)
            ColAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColAmount.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ColAmount.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(ColAmount)

            Dim ColDrillDownID As New DataGridViewTextBoxColumn
            ColDrillDownID.HeaderText = "DrillDownID"
            ColDrillDownID.Name = "DrillDownID"
            ColDrillDownID.ReadOnly = True
            ColDrillDownID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColDrillDownID.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColDrillDownID.Visible = False
            ColDrillDownID.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(ColDrillDownID)

            Dim ColDrillDownType As New DataGridViewTextBoxColumn
            ColDrillDownType.HeaderText = "DrillDownType"
            ColDrillDownType.Name = "DrillDownType"
            ColDrillDownType.ReadOnly = True
            ColDrillDownType.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColDrillDownType.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColDrillDownType.Visible = False
            dgvDetails.Columns.Add(ColDrillDownType)

            Dim ColNature As New DataGridViewTextBoxColumn
            ColNature.HeaderText = "Nature"
            ColNature.Name = "Nature"
            ColNature.ReadOnly = True
            ColNature.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColDrillDownType.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColNature.Visible = False
            dgvDetails.Columns.Add(ColNature)

            ' The grid's last row is always the one written to; each filled line adds a fresh
            ' empty row after itself.
            .Rows.Add("")
            dgvDetails.Item("Particulars", .Rows.Count - 1).Value = "IN FLOW"
            .Rows.Add("")

            Dim TotalInflow As Double = 0
            Dim TotalOutflow As Double = 0
            Dim CounterForNaviagtion As Long = 0

            ' Inflow: vouchers in the range whose debit ledger is in account group 17 under an
            ' active group, grouped by the credit-side ledger. Balance is the sum of AmountD -
            ' AmountC per contra ledger, and only voucher rows with nonzero AmountD are included.
            sqlcachFlow.Open("SELECT DISTINCT   sum(v.AmountD - v.AmountC) AS balance,lc.LAliasName as LAliasNameC,Lc.LID " &
                             " FROM " &
                             " tblledger AS l," &
                             "tblLedger as LC, " &
                             " tblvoucher As v " &
                             " WHERE " &
                             " VCHDATE  between '" & Format(FromDate, "dd/MMM/yyyy") & "'  and  '" & Format(ToDate, "dd/MMM/yyyy") & "' and v.Drlid = l.LID and  v.Crlid =lc.LID and  v.Drlid in" &
                             "(select LID from tblAccountGroup,tblLedger where tblAccountgroup.ACTIVESTATUS=1 and TblLedger.Accountgroupid=Tblaccountgroup.Accountgroupid and TblLedger.AccountGroupID=17)" &
                             " And" &
                             " v.AmountD <> 0 group by lc.LAliasName,Lc.LID order by lc.LAliasName")

            While Not sqlcachFlow.eof
                ' Contra ledgers whose balance nets to zero get no row.
                If sqlcachFlow!Balance <> 0 Then
                    dgvDetails.Item("Particulars", .Rows.Count - 1).Value = sqlcachFlow!lAliasNamec
                    dgvDetails.Item("SubTotal", .Rows.Count - 1).Value = Format(Val(sqlcachFlow!Balance), DCSApp.GBizAmt)
                    dgvDetails.Item("DrillDownID", .Rows.Count - 1).Value = sqlcachFlow!LID
                    ' The running total adds the value as formatted by GBizAmt and read back with
                    ' Val, not the raw balance.
                    TotalInflow = TotalInflow + Val(Format((Val(sqlcachFlow!Balance)), DCSApp.GBizAmt))
                    dgvDetails.Rows.Add("")
                End If
                sqlcachFlow.MoveNext()
            End While

            ' The separator goes into the empty row left by the loop, so no blank line appears
            ' between the last item and the underline.
            dgvDetails.Item("Particulars", .Rows.Count - 1).Value = "____________________________________-"
            .Rows.Add("")
            dgvDetails.Item("Particulars", .Rows.Count - 1).Value = "Total cash Inflow"
            dgvDetails.Item("Amount", .Rows.Count - 1).Value = Format(TotalInflow, DCSApp.GBizAmt)
            .Rows.Add("________________________________________________________________________________________________________________________________" & vbTab & "________________________________________________" & vbTab & "________________________________")

            ''OutFLOW CALCULATION
            .Rows.Add("")
            .Rows.Add("OUT FLOW")
            .Rows.Add("")

            CounterForNaviagtion = .Rows.Count - 1
            Dim Payment As Boolean = False

            ' Outflow: groups by the credit-side ledger with balance AmountC - AmountD, using the
            ' same debit-ledger filter as the inflow query, and includes only voucher rows with
            ' nonzero AmountC.
            sqlcachFlow.Open("SELECT DISTINCT   sum(v.AmountC - v.Amountd) AS balance,lc.LAliasName as LAliasNameC,Lc.LID " &
                             " FROM " &
                             " tblledger AS l," &
                             "tblLedger as LC, " &
                             " tblvoucher As v " &
                             " WHERE " &
                             " VCHDATE between '" & Format(FromDate, "dd/MMM/yyyy") & "'  and  '" & Format(ToDate, "dd/MMM/yyyy") & "' and v.Crlid = l.LID and  v.Crlid =lc.LID and  v.Drlid in" &
                             "(select LID from tblAccountGroup,tblLedger where tblAccountgroup.ACTIVESTATUS=1 and TblLedger.Accountgroupid=Tblaccountgroup.Accountgroupid and TblLedger.AccountGroupID=17)" &
                             " And" &
                             " v.AmountC <> 0 group by lc.LAliasName,Lc.LID order by lc.LAliasName")

            While Not sqlcachFlow.eof
                If sqlcachFlow!Balance <> 0 Then
                    dgvDetails.Item("Particulars", .Rows.Count - 1).Value = sqlcachFlow!lAliasNamec
                    ' The magnitude is displayed, and also added to the total, so outflow lines
                    ' and their total are always non-negative.
                    dgvDetails.Item("SubTotal", .Rows.Count - 1).Value = Format(Math.Abs(Val(sqlcachFlow!Balance)), DCSApp.GBizAmt)
                    dgvDetails.Item("DrillDownID", .Rows.Count - 1).Value = sqlcachFlow!LID
                    TotalOutflow = TotalOutflow + Val(Format(Math.Abs((Val(sqlcachFlow!Balance))), DCSApp.GBizAmt))
                    dgvDetails.Rows.Add("")
                End If
                sqlcachFlow.MoveNext()
            End While

            ' Unlike the inflow section, a new row is added before the total, leaving the loop's
            ' trailing empty row blank as a gap.
            dgvDetails.Rows.Add("")
            dgvDetails.Item("Particulars", .Rows.Count - 1).Value = "Total cash Outflow"
            dgvDetails.Item("Amount", .Rows.Count - 1).Value = Format(TotalOutflow, DCSApp.GBizAmt)

            dgvDetails.Rows.Add("")
            dgvDetails.Rows.Add("")
            dgvDetails.Item("Particulars", .Rows.Count - 1).Value = "Net Flow    Inflow - Outflow "
            ' Net is the two totals subtracted, so it can be negative. For example, 5,000 in and
            ' 3,200 out gives 1,800.
            dgvDetails.Item("Amount", .Rows.Count - 1).Value = Format(TotalInflow - TotalOutflow, DCSApp.GBizAmt)
            dgvDetails.Rows.Add(" ")
            dgvDetails.Rows.Add(" ")

        End With

        Exit Sub
PROC_ERR:
        ' On error the message is shown and the partly built statement stays in the grid.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Sub
        Resume
    End Sub
End Class
