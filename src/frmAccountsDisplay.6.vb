' Builds a receipt-and-payment statement in the dgvDetails grid from voucher and ledger tables
' queried through sqlControl. ReceiptPayment rebuilds the columns and then runs five queries in a
' fixed order on one reused sqlControl: opening balances of the ledgers in account groups 16 and
' 17, a list of those ledgers' IDs, receipts debited to them, payments credited from them, and
' closing balances. Receipts and balances are appended at the bottom of the grid. Payments are
' written into the Payment side from row 2 downward, beside the receipts. A final pass sums both
' amount columns into a totals row.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both dates are formatted as dd/MMM/yyyy and placed as literals in the SQL text. The method
    ''' rebuilds the whole grid on each call, starting by clearing its columns.
    ''' </summary>
    Public Sub ReceiptPayment(ByVal FromDate As Date, ByVal ToDate As Date)
        dgvDetails.Columns.Clear()
        Me.tgsDetailed.Visible = True
        ' The caption date is read from the dtpto picker, not from the ToDate argument.
        Me.lblCaption.Text = "Receipt and Payment Account as On " & VB.Format(dtpto.Value, "dd/MMM/yyyy")
        ' Receipt/ReceiptAmt form the left side and Payment/PaymentAmt the right side. Later code
        ' finds cells by these Name values, and the lowercase lookups such as "receipt" match
        ' because DataGridView column-name lookup ignores case.
        Dim DTRCol As New DataGridViewTextBoxColumn
        DTRCol.HeaderText = "Receipt"
        DTRCol.Name = "Receipt"
        DTRCol.ReadOnly = True
        DTRCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DTRCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' NotSortable stops header clicks from reordering rows, which would break the row-by-row
        ' pairing of receipts with payments.
        DTRCol.SortMode = DataGridViewColumnSortMode.NotSortable
        DTRCol.DefaultCellStyle.BackColor = System.Drawing.Color.LightSkyBlue
        DTRCol.SortMode = DataGridViewColumnSortMode.NotSortable

        dgvDetails.Columns.Add(DTRCol)

        Dim DCoa As New DataGridViewTextBoxColumn
        DCoa.HeaderText = "ReceiptAmt"
        DCoa.Name = "ReceiptAmt"
        DCoa.ReadOnly = True
        DCoa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DCoa.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight


        DCoa.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(DCoa)

        Dim CTRCol As New DataGridViewTextBoxColumn
        CTRCol.HeaderText = "Payment"
        CTRCol.Name = "Payment"
        CTRCol.ReadOnly = True
        CTRCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        CTRCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        CTRCol.SortMode = DataGridViewColumnSortMode.NotSortable
        CTRCol.DefaultCellStyle.BackColor = System.Drawing.Color.LightSkyBlue
        CTRCol.SortMode = DataGridViewColumnSortMode.NotSortable
        CTRCol.ReadOnly = True

        dgvDetails.Columns.Add(CTRCol)

        Dim Cca As New DataGridViewTextBoxColumn
        Cca.HeaderText = "PaymentAmt"
        Cca.Name = "PaymentAmt"
        Cca.ReadOnly = True
        Cca.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Cca.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight


        Cca.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(Cca)


        ' The three hidden columns are not filled by this method.
        Dim loc As New DataGridViewTextBoxColumn
        loc.HeaderText = "DrillDownID"
        loc.Name = "DrillDownID"
        loc.ReadOnly = True
        loc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        loc.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        loc.Visible = False
        loc.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(loc)

        Dim loc2 As New DataGridViewTextBoxColumn
        loc2.HeaderText = "DrillDownType"
        loc2.Name = "DrillDownType"
        loc2.ReadOnly = True
        loc2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        loc2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        loc2.Visible = False
        dgvDetails.Columns.Add(loc2)
        Dim Nat As New DataGridViewTextBoxColumn
        Nat.HeaderText = "Nature"
        Nat.Name = "Nature"
        Nat.ReadOnly = True
        Nat.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        loc2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Nat.Visible = False
        dgvDetails.Columns.Add(Nat)


        Dim CrToDrTotal As Double = 0
        Dim drToCrTotal As Double = 0

        Dim pos As Integer
        Dim selrowCount As Long
        Dim cnLedger As New sqlControl
        ' tgsDetailed, shown at the start, is hidden again here, so the method leaves it hidden.
        Me.tgsDetailed.Visible = False

        ' Balance is debits minus credits over vouchers whose debit ledger is in group 16 or 17.
        ' Because AND binds tighter than OR, a voucher counts if it is of type 1005 at any date,
        ' or if it is dated before FromDate. Each branch repeats the Optional and group filters.
        cnLedger.Open(" SELECT     SUM(tblVoucher.AmountD) - SUM(tblVoucher.AmountC) AS Balance, tblLedger.LAliasName, tblLedger.AccountGroupID AS accgrpid, tblLedger.LID " & _
                      "FROM         tblVoucher INNER JOIN" & _
                      "                       tblLedger ON tblVoucher.DrLID = tblLedger.LID AND" & _
                      " tblVoucher.DrLID = tblLedger.LID " & _
                      " WHERE     (tblVoucher.Optional = 0) AND " & _
                      " tblLedger.LID IN  " & _
                  "(SELECT     LID" & _
                  " FROM          tblLedger AS L2 " & _
                  " WHERE      AccountGroupID in( 16,17))  AND (tblVoucher.VchTypeID = 1005) OR " & _
                 " (tblVoucher.Optional = 0) AND (tblLedger.LID in(" & _
                  "SELECT     LID" & _
                  " FROM          tblLedger AS L2 " & _
                  " WHERE      AccountGroupID in( 16,17))) AND (tblVoucher.vchdate <'" & VB.Format(FromDate, "dd/MMM/yyyy") & "')  GROUP BY tblLedger.LAliasName, tblLedger.AccountGroupID, tblLedger.LID ORDER BY accgrpid, tblLedger.LAliasName ")
        With dgvDetails
            ' Row 0 holds the "Opening Balance" heading, so the first ledger lands in row 1.
            .Rows.Add("")
            .Item("Receipt", .Rows.Count - 1).Value = "Opening Balance"
            .Rows.Add("")
            ' Each record is written into the current last row and then a fresh blank row is
            ' added. The grid therefore always ends with an empty row, which the next section
            ' writes into.
            Do While Not cnLedger.eof()
                ' Groups 16 and 17 are handled identically. The query orders by group and then by
                ' alias, so group 16 ledgers are listed first.
                If Val(cnLedger("accgrpid")) = 16 Then
                    .Item("receipt", .Rows.Count - 1).Value = "    " & cnLedger.Item("LAliasName")
                    .Item("receiptAmt", .Rows.Count - 1).Value = VB.Format(Val(cnLedger.Item("Balance")), DCSApp.GBizAmt)
                    .Rows.Add("")
                ElseIf Val(cnLedger("accgrpid")) = 17 Then
                    .Item("receipt", .Rows.Count - 1).Value = "    " & cnLedger.Item("LAliasName")
                    .Item("receiptAmt", .Rows.Count - 1).Value = VB.Format(Val(cnLedger.Item("Balance")), DCSApp.GBizAmt)
                    .Rows.Add("")
                End If
                selrowCount = .Rows.Count - 1
                cnLedger.MoveNext()
            Loop
        End With

        ' STUFF with FOR XML PATH joins the LIDs of active group 16/17 ledgers into one comma
        ' string. For example, ledgers 3 and 8 give "3,8".
        cnLedger.Open("SELECT Stuff((SELECT N',' +  Cast(LID as varchar(50))  FROM tblLedger  WHERE tblledger.activestatus = 1 and     (AccountGroupID IN (16, 17)) FOR XML PATH(''),TYPE).value('text()[1]','nvarchar(max)'),1,1,N'') as LID ")
        Dim OpeningLID As String = ""
        If Not cnLedger.eof Then
            ' Appending ",0" turns "3,8" into "3,8,0", which is pasted into the IN lists of the
            ' next two queries.
            OpeningLID = cnLedger.Item("LID") & ",0"
        End If
        dgvDetails.Rows.Add("")
        ' Payments are placed from row index 2 onward, however many opening or receipt rows exist.
        pos = 2


        ' Receipts are vouchers debiting a listed ledger, dated inclusively between FromDate and
        ' ToDate, and not of type 1005 (those already count in the balances). They are grouped by
        ' the credited ledger. HAVING drops groups whose debit sum is zero.
        cnLedger.Open("SELECT SUM(amountc) AS Amountc,SUM(amountd) AS Amountd, crlid, tblledger.laliasname,AccountGroupID From tblVoucher, tblledger Where drLID in(" & OpeningLID & ") AND tblVoucher.VchTypeID<>1005 and tblVoucher.crlid = tblledger.lid and optional=0 and vchdate between '" & VB.Format(FromDate, "dd/MMM/yyyy") & _
                      "' and '" & VB.Format(ToDate, "dd/MMM/yyyy") & "'GROUP BY  crlid, tblledger.laliasname,Crlid,AccountGroupID having SUM(amountd) <>0 ORDER BY tblledger.laliasname, crlid ")
        With dgvDetails
            Do While Not cnLedger.eof
                ' Lines whose counter-ledger is itself in group 16 or 17, or whose alias reads
                ' "Opening Balance" in any case or spacing, are left out.
                If cnLedger.Item("AccountgroupID") <> 16 And cnLedger.Item("AccountgroupID") <> 17 And UCase(Trim(cnLedger.Item("LAliasName"))) <> "OPENING BALANCE" Then
                    If Val(cnLedger.Item("AmountD")) <> 0 Then
                        .Item("receipt", .Rows.Count - 1).Value = IIf(IsDBNull(cnLedger.Item("LAliasName")), "", cnLedger.Item("LAliasName"))
                        .Item("receiptAmt", .Rows.Count - 1).Value = VB.Format(Val(cnLedger.Item("AmountD")), DCSApp.GBizAmt)
                        .Rows.Add("")
                    End If
                End If
                cnLedger.MoveNext()
            Loop
            selrowCount = .Rows.Count - 1
        End With

        ' Payments mirror receipts, but they also group by Crlid. One debited ledger can therefore
        ' appear once per group 16/17 ledger it was paid from. For example, rent paid 500 from one
        ' ledger and 700 from another gives two rent lines.
        cnLedger.Open("SELECT SUM(amountc) AS Amountc,SUM(amountd) AS Amountd,  Drlid, tblledger.laliasname,AccountGroupID From tblVoucher, tblledger Where    CrLID in(" & OpeningLID & ") AND tblVoucher.VchTypeID<>1005 and tblVoucher.drlid = tblledger.lid and optional=0 and vchdate between '" & VB.Format(FromDate, "dd/MMM/yyyy") & _
         "' and '" & VB.Format(ToDate, "dd/MMM/yyyy") & "'GROUP BY  drlid, tblledger.laliasname,Crlid,AccountGroupID  having Sum(AmountD)<>0ORDER BY tblledger.laliasname, drlid ")
        With dgvDetails
            Do While Not cnLedger.eof
                ' Ensures row pos exists and is not the trailing blank row. For example, with
                ' Rows.Count 10 and pos 9, a row is added, giving 11. The check runs before the
                ' filter, so a skipped record may still add a row.
                If pos >= .Rows.Count - 1 Then
                    .Rows.Add("")
                End If
                If cnLedger.Item("AccountgroupID") <> 16 And cnLedger.Item("AccountgroupID") <> 17 And UCase(Trim(cnLedger.Item("LAliasName"))) <> "OPENING BALANCE" Then
                    If Val(cnLedger.Item("Amountd")) <> 0 Then
                        .Item("Payment", pos).Value = IIf(IsDBNull(cnLedger.Item("LAliasName")), "", cnLedger.Item("LAliasName"))
                        .Item("PaymentAmt", pos).Value = VB.Format(Val(cnLedger.Item("Amountd")), DCSApp.GBizAmt)


                        pos = pos + 1
                    End If
                End If
                cnLedger.MoveNext()
            Loop
        End With
        ' A new blank row places the Closing Balance heading below both the receipt and payment
        ' lists.
        dgvDetails.Rows.Add("")
        ' Same shape as the opening-balance query, but the date cutoff includes ToDate.
        cnLedger.Open("SELECT     SUM(tblVoucher.AmountD) - SUM(tblVoucher.AmountC) AS Balance, tblLedger.LAliasName, tblLedger.AccountGroupID AS accgrpid, tblLedger.LID " & _
                      "FROM  tblVoucher INNER JOIN   tblLedger ON tblVoucher.DrLID = tblLedger.LID AND" & _
                      " tblVoucher.DrLID = tblLedger.LID " & _
                      " WHERE  tblledger.activestatus = 1 and   " & _
                      " (tblVoucher.Optional = 0) AND " & _
                      " tblLedger.LID IN  " & _
                  "(SELECT LID" & _
                  " FROM  tblLedger AS L2 " & _
                  " WHERE   AccountGroupID in( 16,17)) " & _
                  " AND (tblVoucher.VchTypeID = 1005) OR " & _
                 " (tblVoucher.Optional = 0) AND (tblLedger.LID in(" & _
                  "SELECT     LID" & _
                  " FROM  tblLedger AS L2 " & _
                  " WHERE  AccountGroupID in( 16,17))) AND (tblVoucher.vchdate <='" & VB.Format(ToDate, "dd/MMM/yyyy") & "') " & _
                  " GROUP BY tblLedger.LAliasName, tblLedger.AccountGroupID, tblLedger.LID ORDER BY accgrpid, tblLedger.LAliasName ")
        With dgvDetails
            ' The closing heading and the balances below it go only in the Payment column, each
            ' added to the bottom of the grid.
            .Item("Payment", .Rows.Count - 1).Value = "Closing Balance"
            .Rows.Add("")
            pos = .Rows.Count - 1
            selrowCount = .Rows.Count - 1
            Do While Not cnLedger.eof()
                If Val(cnLedger("accgrpid")) = 16 Then
                    .Item("Payment", .Rows.Count - 1).Value = "    " & cnLedger.Item("LAliasName")
                    .Item("PaymentAmt", .Rows.Count - 1).Value = VB.Format(Val(cnLedger.Item("Balance")), DCSApp.GBizAmt)
                    .Rows.Add("")
                    pos = pos + 1
                ElseIf Val(cnLedger("accgrpid")) = 17 Then
                    .Item("Payment", .Rows.Count - 1).Value = "    " & cnLedger.Item("LAliasName")
                    .Item("PaymentAmt", .Rows.Count - 1).Value = VB.Format(Val(cnLedger.Item("Balance")), DCSApp.GBizAmt)
                    .Rows.Add("")
                    pos = pos + 1
                End If
                selrowCount = .Rows.Count - 1
                cnLedger.MoveNext()
            Loop
        End With
        Dim RTotal As Double
        Dim CTotal As Double
        With dgvDetails
            Dim Rno As Integer
            Rno = (.Rows.Count - 1)
            ' Summing starts at row 1 because row 0 is only a heading. Rows with a blank label are
            ' skipped. Heading rows such as "Closing Balance" carry no amount, and Val of an empty
            ' cell is 0.
            pos = 1
            Do While pos <= Rno
                If Trim(.Item("Receipt", pos).Value) <> "" Then
                    ' Val parses the displayed text and stops at the first character it cannot
                    ' read, so the total depends on how GBizAmt formats each amount.
                    RTotal = RTotal + Val(.Item("ReceiptAmt", pos).Value)
                End If
                If Trim(.Item("Payment", pos).Value) <> "" Then
                    CTotal = CTotal + Val(.Item("PaymentAmt", pos).Value)
                End If

                pos = pos + 1
            Loop
            ' The receipt total includes the opening balances and the payment total includes the
            ' closing balances, so the two figures show the two sides of the account. A final
            ' blank row follows.
            .Rows.Add("")
            .Item("Receipt", .Rows.Count - 1).Value = ""
            .Item("ReceiptAmt", .Rows.Count - 1).Value = VB.Format(RTotal, DCSApp.GBizAmt)
            .Item("Payment", .Rows.Count - 1).Value = ""
            .Item("PaymentAmt", .Rows.Count - 1).Value = VB.Format(CTotal, DCSApp.GBizAmt)
            .Rows.Add("")
        End With
    End Sub

End Class
