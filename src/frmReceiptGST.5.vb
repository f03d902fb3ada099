' Receipt-entry form logic for GST lines: a party is chosen through its search box, and items or
' ledgers are looked up through a filtered pop-up grid. Each line is built in the entry boxes and
' written into the DGVItem grid by btnFill_Click, which keeps one blank row at the bottom for the
' next line. Grid clicks can delete a line or load it back into the entry boxes for editing. After
' each change to the grid, CALCTOTAL is called to recalculate the totals.
' GetOutstandingAmountFromSp works out a ledger's running balance from tblVoucher.
Imports InventoryBiz.mytrans
Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a ledger's balance (debits minus credits) as text, or an empty string if anything
    ''' throws. Ledgers found in account group 10 by the GetTableValue lookup get a date-bounded
    ''' balance built from three unioned parts. Any other ledger gets a simple all-time sum of its
    ''' debit-side vouchers. Both paths send the value through Format with DCSApp.GBizAmt before
    ''' returning it.
    ''' </summary>
    Private Function GetOutstandingAmountFromSp(ByVal strFromDate As Date, ByVal strToDate As Date, LID As Integer) As String
        Dim Con As sqlControl
        Try
            Dim OutStAmt As Double = 0
            Dim DrLedgerId As Integer = 0

            ' Val turns a missing or empty lookup result into 0, which sends control to the simple
            ' all-time query further down.
            DrLedgerId = Val(GetTableValue("tblLedger", " Distinct LID", "where AccountGroupID=10 and LID='" & LID & "'"))

            ' Each branch of the union yields a set of rows with AmountD and AmountC. The outer
            ' query sums AmountD - AmountC per DrLID. For example, an opening row of 500/200 plus
            ' a period row of 1000/0 gives 300 + 1000 = 1300.
            If DrLedgerId > 0 Then

                'this query can be replaced with tblVoucher by inserting default values of AccountGroupID, activestatus, empid, MainId, IDs, CRLId, UserNarration, Name
                Con.Open(" select Y.DrLID, isnull(Sum(Y.AmountD - Y.AmountC), 0) as OutStAmt from " & " " & vbCrLf &
                         " ( SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID," & vbCrLf &
                         "	    0 AS RefID,0 as CCID , 0 as mainid , '" & DrLedgerId & "'  as DrLID, 0 as CrLID , 1005 AS VchTypeID, " & vbCrLf &
                         "		0 AS column5, 'Opening' AS vchNo, '" & strFromDate & "' AS VchDate, 'OPENING' AS AccountGroup, " & vbCrLf &
                         "		'' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name," & vbCrLf &
                         "		 isnull(SUM(isnull(dbo.tblVoucher.AmountD, 0)), 0) As AmountD," & vbCrLf &
                         "		  isnull(SUM(isnull(dbo.tblVoucher.AmountC, 0)), 0) As AMOUNTC FROM        " & vbCrLf &
                         "		      dbo.tblLedger INNER JOIN      dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN " & vbCrLf &
                         "                dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE      " & " " & vbCrLf &
                         "				 (dbo.tblVoucher.DrLID = '" & DrLedgerId & "') And (dbo.tblVoucher.VchDate < '" & strFromDate & "') And tblVoucher.Optional = 0 " & vbCrLf &
                         "				  having(SUM(isnull(dbo.tblVoucher.AmountD, 0)) - SUM(isnull(dbo.tblVoucher.AmountC, 0))) <> 0" & vbCrLf &
                         "                 Union all" & vbCrLf &
                         "                 Select " &
                        "'Ledger'                               AS OpenType," & vbCrLf &
                        "       dbo.tblaccountgroup.accountgroupid," & vbCrLf &
                        "       dbo.tblaccountgroup.activestatus," & vbCrLf &
                        "       dbo.tblemployee.empid," & vbCrLf &
                        "       dbo.tblvoucher.refid," & vbCrLf &
                        "       dbo.tblvoucher.ccid," & vbCrLf &
                        "       0                                      As mainid," & vbCrLf &
                        "        '" & DrLedgerId & "'  drlid," & vbCrLf &
                        "        '" & DrLedgerId & "'  as crlid," & vbCrLf &
                        "       dbo.tblvoucher.vchtypeid," & vbCrLf &
                        "       0                                      As column5," & vbCrLf &
                        "       dbo.tblvoucher.vchno                   AS VoucherNo," & vbCrLf &
                        "       dbo.tblvoucher.vchdate                 As VoucherDate," & vbCrLf &
                        "       dbo.tblaccountgroup.accountgroup       AS AccountGroup," & vbCrLf &
                        "       tblledger.laliasname                   As LedgerName," & vbCrLf &
                        "       dbo.tblvchtype.vchtype                 AS VchType," & vbCrLf &
                        "          dbo.tblvoucher.mynarration           As UserNarration," & vbCrLf &
                        "       dbo.tblemployee.NAME                   AS NAME," & vbCrLf &
                        "       Sum(Isnull(dbo.tblvoucher.amountd, 0)) As AmountD," & vbCrLf &
                        "       Sum(Isnull(dbo.tblvoucher.amountc, 0)) As AMOUNTC" & vbCrLf &
                        "From dbo.tblaccountgroup" & vbCrLf &
                        "       INNER Join dbo.tblledger" & vbCrLf &
                        "               On dbo.tblaccountgroup.accountgroupid =" & vbCrLf &
                        "                  dbo.tblledger.accountgroupid" & vbCrLf &
                        "                    INNER Join dbo.tblvoucher" & vbCrLf &
                        "               On dbo.tblledger.lid = dbo.tblvoucher.crlid" & vbCrLf &
                        "       INNER Join dbo.tblvchtype" & vbCrLf &
                        "               On dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid" & vbCrLf &
                        "       Left OUTER JOIN dbo.tblemployee" & vbCrLf &
                    "                    On dbo.tblvoucher.salesmanid = dbo.tblemployee.empid" & vbCrLf &
                    "WHERE(dbo.tblvoucher.drlid = 1) And  dbo.tblvoucher.REFID In(Select DISTINCT  REFID FROM tblVoucher WHERE Drlid = '" & DrLedgerId & "'  And " & vbCrLf &
                    "vchdate BETWEEN '" & strFromDate & "' And '" & strToDate & "' )" & vbCrLf &
                    "                       And vchdate BETWEEN '" & strFromDate & "' And '" & strToDate & "'" & vbCrLf &
                    "                       And tblvoucher.optional = 0" & vbCrLf &
                    "                GROUP  BY dbo.tblaccountgroup.accountgroup," & vbCrLf &
                    "          tblledger.laliasname," & vbCrLf &
                    "          dbo.tblaccountgroup.accountgroupid," & vbCrLf &
                    "          dbo.tblvoucher.vchdate," & vbCrLf &
                    "          dbo.tblvoucher.vchno," & vbCrLf &
                    "          dbo.tblvoucher.refid," & vbCrLf &
                    "          dbo.tblvoucher.vchtypeid," & vbCrLf &
                    "          dbo.tblvchtype.vchtype," & vbCrLf &
                    "          dbo.tblvoucher.usernarration," & vbCrLf &
                    "          dbo.tblemployee.NAME," & vbCrLf &
                    "          dbo.tblaccountgroup.activestatus," & vbCrLf &
                    "          dbo.tblvoucher.drlid," & vbCrLf &
                    "          dbo.tblvoucher.crlid," & vbCrLf &
                    "          dbo.tblvchtype.vchtype," & vbCrLf &
                    "          dbo.tblemployee.empid," & vbCrLf &
                     "           dbo.tblvoucher.mynarration," & vbCrLf &
                    "          dbo.tblvoucher.ccid" & vbCrLf &
                    "HAVING(Sum(Isnull(dbo.tblvoucher.amountd, 0)) -" & vbCrLf &
                    "                Sum(Isnull(dbo.tblvoucher.amountc, 0))) <> 0" & vbCrLf &
                    "                 UNION ALL" & vbCrLf &
                    "Select" & vbCrLf &
                    "X.OpenType, X.AccountGroupID, X.ACTIVESTATUS, x.EmpID, x.RefID, x.CCID, x.mainid, x.DrLID, x.CrLID, x.VchTypeID, X.column5," & vbCrLf &
                    "X.VoucherNo, X.VoucherDate, x.AccountGroup, X.LedgerName, X.VchType," & vbCrLf &
                    "X.UserNarration, X.NAME, X.AmountD, X.AMOUNTC" & vbCrLf &
                    " FROM(SELECT 'Ledger'                               AS OpenType," & vbCrLf &
                    "       dbo.tblaccountgroup.accountgroupid," & vbCrLf &
                    "       dbo.tblaccountgroup.activestatus," & vbCrLf &
                    "       dbo.tblemployee.empid," & vbCrLf &
                    "       dbo.tblvoucher.refid," & vbCrLf &
                    "       dbo.tblvoucher.ccid," & vbCrLf &
                    "       0                                      As mainid," & vbCrLf &
                    "       dbo.tblvoucher.drlid," & vbCrLf &
                    "       dbo.tblvoucher.crlid," & vbCrLf &
                    "       dbo.tblvoucher.vchtypeid," & vbCrLf &
                    "       0                                      As column5," & vbCrLf &
                    "       dbo.tblvoucher.vchno                   AS VoucherNo," & vbCrLf &
                    "       dbo.tblvoucher.vchdate                 As VoucherDate," & vbCrLf &
                    "       dbo.tblaccountgroup.accountgroup       AS AccountGroup," & vbCrLf &
                    "       tblledger.laliasname                   As LedgerName," & vbCrLf &
                    "       dbo.tblvchtype.vchtype                 AS VchType," & vbCrLf &
                    "       dbo.tblvoucher.usernarration           As mynarration ," & vbCrLf &
                    "          dbo.tblvoucher.mynarration           AS UserNarration," & vbCrLf &
                    "       dbo.tblemployee.NAME                   As NAME," & vbCrLf &
                    "       Sum(Isnull(dbo.tblvoucher.amountd, 0)) As AmountD," & vbCrLf &
                    "       Sum(Isnull(dbo.tblvoucher.amountc, 0)) As AMOUNTC" & vbCrLf &
                    "From dbo.tblaccountgroup" & vbCrLf &
                    "       INNER Join dbo.tblledger" & vbCrLf &
                    "               On dbo.tblaccountgroup.accountgroupid =" & vbCrLf &
                    "                  dbo.tblledger.accountgroupid" & vbCrLf &
                    "                        INNER Join dbo.tblvoucher" & vbCrLf &
                    "               On dbo.tblledger.lid = dbo.tblvoucher.crlid" & vbCrLf &
                    "       INNER Join dbo.tblvchtype" & vbCrLf &
                    "               On dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid" & vbCrLf &
                    "       Left OUTER JOIN dbo.tblemployee" & vbCrLf &
                    "                    On dbo.tblvoucher.salesmanid = dbo.tblemployee.empid" & vbCrLf &
                    "WHERE        ISNULL(tblAccountGroup.activestatus, 1) = 1 And tblVoucher.Optional = 0 " & vbCrLf &
                    "And dbo.tblVoucher.DrLID ='" & DrLedgerId & "'  And vchdate BETWEEN '" & strFromDate & "'" & vbCrLf &
                    " And '" & strToDate & "'" & vbCrLf &
                    "                GROUP  BY dbo.tblaccountgroup.accountgroup," & vbCrLf &
                    "          tblledger.laliasname," & vbCrLf &
                    "          dbo.tblaccountgroup.accountgroupid," & vbCrLf &
                    "          dbo.tblvoucher.vchdate," & vbCrLf &
                    "          dbo.tblvoucher.vchno," & vbCrLf &
                    "          dbo.tblvoucher.refid," & vbCrLf &
                    "          dbo.tblvoucher.vchtypeid," & vbCrLf &
                    "          dbo.tblvchtype.vchtype," & vbCrLf &
                    "          dbo.tblvoucher.usernarration," & vbCrLf &
                    "          dbo.tblemployee.NAME," & vbCrLf &
                    "          dbo.tblaccountgroup.activestatus," & vbCrLf &
                    "          dbo.tblvoucher.drlid," & vbCrLf &
                    "          dbo.tblvoucher.crlid," & vbCrLf &
                    "          dbo.tblvchtype.vchtype," & vbCrLf &
                    "          dbo.tblemployee.empid," & vbCrLf &
                     "           dbo.tblvoucher.mynarration," & vbCrLf &
                    "          dbo.tblvoucher.ccid" & vbCrLf &
                    "HAVING(Sum(Isnull(dbo.tblvoucher.amountd, 0)) -" & vbCrLf &
                    "                Sum(Isnull(dbo.tblvoucher.amountc, 0))) <> 0 )" & vbCrLf &
                    "				AS X ) as Y" & vbCrLf &
                    "				group by Y.DrLID    ")


                ' With no result row, OutStAmt stays 0. Otherwise the summed value is formatted
                ' with the business amount pattern and stored back into the Double.
                If Con.eof = False Then OutStAmt = Format(Val(Con("OutStAmt")), DCSApp.GBizAmt)

                ' Returning here keeps the group-10 ledger from also running the all-time query
                ' below.
                Return OutStAmt
            End If

                ' This path has no date bounds: it sums every non-grouped voucher row whose DrLID
                ' is this ledger. Unlike the union above, it does not filter out Optional rows.
                Con.Open(" Select DrLID, isnull(SUM(amountd)-SUM(amountc),0) as OutStAmt from tblVoucher where DrLID='" & LID & "'" & vbCrLf &
                         "	group by DrLID ")


            If Con.eof = False Then OutStAmt = Format(Val(Con("OutStAmt")), DCSApp.GBizAmt)

            Return OutStAmt

        Catch ex As Exception
            ' Any failure, including a bad lookup or query, is reported to the caller as an empty
            ' string rather than a number.
            Return ""
        End Try
    End Function

    Private Sub txtSearch_LostFocus(sender As Object, e As EventArgs) Handles txtSearch.LostFocus

    End Sub
    ''' <summary>
    ''' Filters the pop-up search grid (dgvSubMenu via bsdata) to the typed text and shows the
    ''' search panel. It also makes sure a first row is selected, so keyboard picking has a target.
    ''' </summary>
    Private Sub ShowSubWindow(SearchString As String)

        ' When the grid has more than two columns, the first column is hidden both before and
        ' after filtering. Re-binding can make it visible again.
        If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False

        Try
            ' An empty search string resets the filter to match every row through the ANYWHERE
            ' column.
            If SearchString = "" Then bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
            If SearchString <> "" Then
                Dim ID = ""
                Dim LanguageID = ""

                If cboSearchType.SelectedIndex = 0 Then
                    ' Search type 0 matches the text anywhere inside the ANYWHERE column. Single
                    ' quotes are doubled for the filter expression, so O'Neil becomes O''Neil.
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", SearchString.ToString.Replace("'", "''")))
                Else
                    ' Any other search type uses the combo box text as the column name and matches
                    ' only values that start with the typed text.
                    bsdata.Filter(String.Format(cboSearchType.Text & "  like  '{0}%' ", SearchString.ToString.Replace("'", "''")))
                End If

                panelsearch.BringToFront()
                panelsearch.Visible = True
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect


                ' This sets column 2 to 300 pixels, which assumes the grid has at least three
                ' columns at this point.
                dgvSubMenu.Columns(2).Width = 300

                ' If the filter leaves no rows, the filter is reset to show everything instead of
                ' leaving an empty list on screen.
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    If dgvSubMenu.Rows.Count > 0 Then
                        dgvSubMenu.Rows(0).Selected = True
                    Else
                        bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
                        panelsearch.Visible = True
                    End If
                End If
                dgvSubMenu.Visible = True

                If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps TxtLNameSearch in step with the item search box and decides whether to refresh the
    ''' pop-up, based on the global smart-search mode. It clears the line-entry fields once the box
    ''' is emptied.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged


        ' Only non-empty text is copied across, so clearing the search box leaves TxtLNameSearch
        ' holding its last value.
        If txtSearch.Text <> "" Then
            TxtLNameSearch.Text = txtSearch.Text
        End If
        Dim txt As TextBox
        txt = sender
        ' Mode 0 refreshes the pop-up on every keystroke. Modes 1 and 2 refresh it only when it is
        ' already visible, and other modes never do.
        If mytrans.IntSmartSearchBehavourMode = 0 Then   'Enhanced Search
            ShowSubWindow(txt.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then 'Old Search and manual
            If dgvSubMenu.Visible = True Then
                ShowSubWindow(txt.Text)
            End If
        End If


        Try
            ' An empty search box means the current line is abandoned. The small grid is reset,
            ' and the ledger, quantity-on-hand, tags and amounts are blanked so the next
            ' btnFill_Click cannot reuse stale IDs.
            If txtSearch.Text.Length = 0 Then
                InitSmallGrid()
                txtLedgerName.Text = ""
                lblQoh.Text = 0
                txtSearch.Text = ""
                txtLedgerName.Tag = ""
                txtSearch.Tag = ""
                txtNetAmount.Text = ""
                txtAmount.Text = ""
            End If


            ' Places the caret after the last character so that further typing appends to the
            ' text.
            txtSearch.SelectionStart = txtSearch.Text.Length + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the amount box commits the line through btnFill_Click. Both values of
    ''' intEnterKeyBehavourMode lead to the same call.
    ''' </summary>
    Private Sub txtAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAmount.KeyDown
        Try

            If e.KeyCode = Windows.Forms.Keys.Enter Then

                If intEnterKeyBehavourMode = 6 Then
                    btnFill_Click(sender, e)
                Else

                    btnFill_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Recalculates the line amount on every keystroke, so partial input such as "1." is also
    ''' passed to calcItemAmount.
    ''' </summary>
    Private Sub txtAmount_TextChanged(sender As Object, e As EventArgs) Handles txtAmount.TextChanged
        ' On Error Resume Next
        calcItemAmount()
    End Sub

    ''' <summary>
    ''' Totals are recomputed after each validated cell edit, so the footer figures follow in-grid
    ''' changes as well as added lines.
    ''' </summary>
    Private Sub DGVItem_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellValidated
        ' On Error Resume Next
        CALCTOTAL()

    End Sub

    ''' <summary>
    ''' The grid's own key handling runs as well. For Enter, the grid's move to the next row is
    ''' countered by a queued Up, and Left then moves one cell back. IMENonconvert queues Up then
    ''' Right instead.
    ''' </summary>
    Private Sub DGVItem_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVItem.KeyDown
        If e.KeyCode = Keys.IMENonconvert Then
            SendKeys.Send("{up}")
            SendKeys.Send("{right}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.Send("{up}")
            SendKeys.Send("{left}")

        End If
    End Sub

    ''' <summary>
    ''' Handles the Delete and Edit action cells of a line.
    ''' </summary>
    Private Sub DGVItem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellClick
        Try
            ' Clicks on the last row (the blank entry row kept by AddRow) are ignored. For
            ' example, with 5 rows, only indices 0 to 3 are handled.
            If Val(DGVItem.Rows.Count - 2) < e.RowIndex Then Return
            Dim cellT As String = ""


            ' A DBNull cell is overwritten with 0, and cellT stays empty, so such a click does
            ' nothing else.
            If IsDBNull(DGVItem.CurrentCell.Value) = False Then
                cellT = DGVItem.CurrentCell.Value
            Else
                DGVItem.CurrentCell.Value = 0
            End If

            If cellT = "Delete" Then
                ' The row is removed before CALCTOTAL, so the totals leave out the deleted line.
                DGVItem.Rows.RemoveAt(e.RowIndex)
                CALCTOTAL()
            ElseIf cellT = "Edit" Then
                ' Edit copies the row's ledger name, quantity, amount, net amount and column 6
                ' value back into the entry controls, writing column 6 into dgvItemMaster cell (1,
                ' 3). The row itself stays in the grid.
                txtLedgerName.Text = DGVItem.Item(2, e.RowIndex).Value.ToString
                txtQty.Text = DGVItem.Item(3, e.RowIndex).Value.ToString
                txtAmount.Text = DGVItem.Item(4, e.RowIndex).Value.ToString
                txtNetAmount.Text = DGVItem.Item(cNetAmount, e.RowIndex).Value.ToString
                txtNetAmount.Text = DGVItem.Item(cNetAmount, e.RowIndex).Value.ToString
                dgvItemMaster.Item(1, 3).Value = DGVItem.Item(6, e.RowIndex).Value.ToString
                CALCTOTAL()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Appends an empty row shaped to DGVItem's columns. Every value and tag is set to an empty
    ''' string, so a later Val on column 1's tag reads 0 and the row is treated as free.
    ''' </summary>
    Private Sub AddRow()
        ' On Error Resume Next


        Dim row As New DataGridViewRow()
        row.CreateCells(DGVItem)


        For c = 0 To row.Cells.Count - 1
            row.Cells(c).Value = ""
            row.Cells(c).Tag = ""
        Next
        DGVItem.Rows.Add(row)


    End Sub

    ''' <summary>
    ''' Commits the entry boxes as a line in DGVItem. It writes into the bottom row when that row is
    ''' still free and appends a row otherwise, then adds a fresh blank row and returns focus to the
    ''' item search.
    ''' </summary>
    Private Sub btnFill_Click(sender As Object, e As EventArgs) Handles btnFill.Click

        Try

            ' A line needs a ledger name and an amount. A missing field is reported with a
            ' five-second notification and nothing is written.
            If txtLedgerName.Text.ToString = "" Then 'if ledgername is empty

                NotifyIcon("ButtonFill", "Please enter Item details.", 5000)
                Exit Sub
            End If

            If txtAmount.Text.ToString = "" Then
                NotifyIcon("ButtonFill", "Please enter Amount.", 5000)
                Exit Sub
            End If
            If DGVItem.Rows.Count = 0 Then AddRow()
            ' A non-zero tag in column 1 marks the bottom row as already holding a line, so a new
            ' row is added instead of overwriting it.
            If Val(DGVItem.Item(1, DGVItem.RowCount - 1).Tag) <> 0 Then AddRow()
            ' The serial number equals the row count. For example, with two filled rows plus the
            ' free bottom row, the new line gets serial 3.
            DGVItem.Item(0, DGVItem.Rows.Count - 1).Value = DGVItem.Rows.Count
            DGVItem.Item(1, DGVItem.Rows.Count - 1).Value = txtSearch.Text.ToString
            ' Column 1 keeps the search text as its value and the numeric item ID as its tag. A
            ' non-zero tag is what later marks this row as used.
            DGVItem.Item(1, DGVItem.Rows.Count - 1).Tag = Val(txtSearch.Tag)
            DGVItem.Item(2, DGVItem.Rows.Count - 1).Value = txtLedgerName.Text.ToString

            DGVItem.Item(2, DGVItem.Rows.Count - 1).Tag = txtLedgerName.Tag.ToString
            If txtLedgerName.Tag IsNot Nothing Then
                DGVItem.Item(2, DGVItem.Rows.Count - 1).Tag = txtLedgerName.Tag
            Else
                DGVItem.Item(2, DGVItem.Rows.Count - 1).Tag = 0
            End If

            DGVItem.Item(3, DGVItem.Rows.Count - 1).Value = Val(txtQty.Text)
            DGVItem.Item(4, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(txtAmount.Text), "")
            DGVItem.Item(5, DGVItem.Rows.Count - 1).Value = "dbltaxableValueAfterItemDiscount"
            ' Column 6 takes the value held in dgvItemMaster cell (1, 3), rounded to the
            ' application's decimal setting.
            DGVItem.Item(6, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(Val(dgvItemMaster.Item(1, 3).Value)), DCSApp.Gdecimal)
            DGVItem.Item(7, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(dbltaxAmount), DCSApp.Gdecimal)

            DGVItem.Item(8, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(9, DGVItem.Rows.Count - 1).Value = 0
            DGVItem.Item(cCGST, DGVItem.Rows.Count - 1).Value = 0

            DGVItem.Item(cNetAmount, DGVItem.Rows.Count - 1).Value = FormatAmt(Val(txtNetAmount.Text.ToString), DCSApp.Gdecimal)

            ' The ledger ID column receives the tag object itself, which may be an empty string
            ' after the search box was cleared.
            DGVItem.Item(CledgerID, DGVItem.Rows.Count - 1).Value = txtLedgerName.Tag

            txtSearch.Text = ""
            ' Quantity is reset to 1 for the next line, while the search text is cleared.
            txtQty.Text = 1

            CALCTOTAL()

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information)
        End Try
        Try
            ' Runs in its own Try, so a blank row is appended even if filling the line failed
            ' above. A failure here stops the focus and scrolling steps.
            AddRow()
        Catch

            MsgBox(Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End Try

        Try
            txtSearch.Focus()

            txtSearch.SelectionStart = txtSearch.Text.Length + 1
        Catch ex As Exception
        End Try


        Try
            DGVItem.ClearSelection()
            ' Scrolls to and selects the new blank last row. Errors are swallowed, for example
            ' when the grid is not yet showing.
            DGVItem.FirstDisplayedScrollingRowIndex = DGVItem.RowCount - 1
            DGVItem.Rows(DGVItem.RowCount - 1).Selected = True

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Centres the form in the MDI parent's client area, 30 pixels above the middle. For example, a
    ''' 1000x700 client area and an 800x500 form give left 100 and top 70. It then attaches the form
    ''' and applies the language captions.
    ''' </summary>
    Private Sub frmreceipt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetBounds((frmMDIParent.ClientSize.Width - Me.Width) / 2, (((frmMDIParent.ClientSize.Height - Me.Height) / 2) - 30), Me.Width, Me.Height)
        Me.MdiParent = frmMDIParent
        Me.Icon = frmMDIParent.Icon

        Dim MylanguageA As New mylanguage
        Try
            MylanguageA.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub


    Private Sub txtpartySearch_GotFocus(sender As Object, e As EventArgs) Handles txtpartySearch.GotFocus
        textboxgotfocus(txtpartySearch)
    End Sub
    ''' <summary>
    ''' Key handling for the party box. Enter (13) loads the party, F12 (123) opens the ledger
    ''' picker, F3 (114) is ignored, and F4 (115) opens the customer record.
    ''' </summary>
    Public Sub txtpartySearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtpartySearch.KeyDown
        If e.KeyCode = 13 Then

            ' A successful FillParty moves straight to item entry. Otherwise the mobile number box
            ' is offered, provided it is enabled and visible.
            If FillParty(txtpartySearch.Text.ToString, "") = True Then
                Me.txtSearch.Focus()
                Me.txtSearch.SelectionStart = txtSearch.Text.Length + 1
            Else

                If txtMobileNo.Enabled = True And txtMobileNo.Visible = True Then
                    txtMobileNo.Focus()
                Else

                    Me.txtSearch.Focus()
                    Me.txtSearch.SelectionStart = txtSearch.Text.Length + 1
                End If

            End If
        ElseIf e.KeyCode = 123 Then 'Show SubWindow
            ' The picker is given this text box and this form, so it can return the chosen party
            ' to them. SetFormType is called with "PARTY" only after those links are set.
            frmsubWindowLedger.Show()
            With frmsubWindowLedger
                .txtSearch.Text = ""
                .MdiParent = frmMDIParent
                Dim TempAccountGroupID As Integer = Val(txtpartySearch.Tag)
                .CONTROLPASSED = txtpartySearch
                .formpassedreceipt = Me
                If DCSApp.BlnCostCentre = True Then
                    ' With cost centres enabled, the picker is limited to the cost centre
                    ' currently selected in cmbCostCentre. Otherwise it gets 0.
                    .PassedCCID = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)

                Else
                    .PassedCCID = 0
                End If
            End With

            frmsubWindowLedger.SetFormType("", "PARTY", 0, "")

            frmsubWindowLedger.Focus()
            frmsubWindowLedger.txtSearch.Focus()
            frmsubWindowLedger.txtSearch.SelectionStart = txtSearch.Text.Length + 1
        ElseIf e.KeyCode = 114 Then
            Exit Sub
        Else
            ' F4 works only once a party's mobile record ID is stored in txtMobileNo.Tag. That ID
            ' is passed to LoadForm as the data source of the "Customer" window.
            If e.KeyCode = 115 And Val(txtMobileNo.Tag) > 0 Then

                Try
                    Dim strFormName As String = "Customer"
                    Dim blnShowFormcollection As Boolean = True
                    Dim lngDataSourceID As Long = Val(txtMobileNo.Tag)
                    Dim blnNewForm As Boolean = False
                    Dim lngVchTypeFromID As Long = 0
                    Dim lngVchTypeToID As Long = 0
                    Dim blnLock As Boolean = False
                    Dim blnLockEntry As Boolean = False
                    Dim blnLockEntryDate As Boolean = False

                    Dim strFrmName As String = ""
                    ' LoadForm returning False produces a message. Exceptions while opening the
                    ' window are swallowed.
                    If LoadForm(strFormName, blnShowFormcollection, lngDataSourceID, blnNewForm, lngVchTypeFromID, lngVchTypeToID, blnLock, blnLockEntry, Nothing, blnLockEntryDate, Nothing, strFrmName, Date.MinValue, Date.MinValue, "", 0, "") = False Then
                        MsgBox("Could not open window")
                    End If

                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the box's normal appearance through the shared lost-focus helper that pairs with
    ''' textboxgotfocus.
    ''' </summary>
    Private Sub txtpartySearch_LostFocus(sender As Object, e As EventArgs) Handles txtpartySearch.LostFocus
        textboxlostfocus(txtpartySearch)

    End Sub

    ''' <summary>
    ''' Emptying the party box clears the GST number and mobile number shown for the previous party.
    ''' The mobile number's tag is left as it was.
    ''' </summary>
    Private Sub txtpartySearch_TextChanged(sender As Object, e As EventArgs) Handles txtpartySearch.TextChanged
        Try
            If txtpartySearch.Text.Length = 0 Then
                txtGSTNo.Text = ""
                txtMobileNo.Text = ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub

End Class
