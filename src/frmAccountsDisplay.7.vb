' Builds the columnar receipt-and-payment view and the trial-balance ledger rows on the form's
' shared dgvDetails grid. ReceiptPaymentColumnar rebuilds the grid's columns. It adds fixed text
' columns first, then one amount column for each active ledger in account groups 16 and 17, and
' tags each header with that ledger's LID. Every later section of that method places a value by
' matching a query row's LID against those header tags. The two trial-balance helpers need the
' grid to already have their named columns. Each writes into the grid's last row and then appends
' a fresh blank one, so the caller must leave an empty row at the end. Escape closes the form.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports InventoryBiz.frmAccountsDisplay

Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

#Region "ReceiptPaymentColumnar"
    ''' <summary>
    ''' FromDate and ToDate bound only the receipts, payments and closing sections. The opening
    ''' balance uses dtpfrom and the caption uses dtpto, so the pickers and the arguments should
    ''' agree.
    ''' </summary>
    Public Sub ReceiptPaymentColumnar(ByVal FromDate As Date, ByVal ToDate As Date)
        Dim Cell As DataGridViewTextBoxColumn
        dgvDetails.Columns.Clear()
        MStrDisplayType = "RECEIPTSPAYMENTSBANKCOLUMNAR"
        tgsDetailed.Visible = True
        lblCaption.Text = "Receipt and Payment Account Columnar as On " + Format(dtpto.Value, "dd/MMM/yyyy")
        ''''''''''''''''''''''''''''''''''''''''''''''''''ADD Fixed columns
        Cell = New DataGridViewTextBoxColumn()
        ' Receipt is column 0 and holds the row captions and the counterpart ledger names for both
        ' the receipt and payment sections. Every later per-ledger scan starts at index 1 and
        ' matches on header Tag.
        Cell.HeaderText = "Receipt"
        Cell.Name = "Receipt"
        Cell.ReadOnly = True
        Cell.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.SortMode = DataGridViewColumnSortMode.NotSortable
        Cell.DefaultCellStyle.BackColor = Color.LightSkyBlue
        Cell.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(Cell)

        Cell = New DataGridViewTextBoxColumn()
        Cell.HeaderText = "DrillDownID"
        Cell.Name = "DrillDownID"
        Cell.ReadOnly = True
        Cell.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.Visible = False
        Cell.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(Cell)

        Cell = New DataGridViewTextBoxColumn()
        Cell.HeaderText = "DrillDownType"
        Cell.Name = "DrillDownType"
        Cell.ReadOnly = True
        Cell.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.Visible = False
        dgvDetails.Columns.Add(Cell)

        Cell = New DataGridViewTextBoxColumn()
        Cell.HeaderText = "Nature"
        Cell.Name = "Nature"
        Cell.ReadOnly = True
        Cell.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvDetails.Columns("DrillDownType").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Cell.Visible = False
        dgvDetails.Columns.Add(Cell)

        Dim OpeningAmountD As Double = 0
        Dim OpeningAmountc As Double = 0
        Dim strFromaredate As String

        Dim con As New sqlControl
        Dim X As Long
        Dim z As Long
        Dim y As Integer

        ' Only LAliasName and LID from this query are used, to create the ledger columns in
        ' group-then-alias order. Its Balance value is ignored here.
        con.Open("SELECT     SUM(tblVoucher.AmountD) - SUM(tblVoucher.AmountC) AS Balance, tblLedger.LAliasName, tblLedger.AccountGroupID AS accgrpid, tblLedger.LID " _
                  & "FROM         tblVoucher INNER JOIN                       tblLedger ON tblVoucher.DrLID = tblLedger.LID AND tblVoucher.DrLID = tblLedger.LID " _
                  & " WHERE  tblledger.activestatus = 1 and    (tblVoucher.Optional = 0) AND  tblLedger.LID IN " _
                  & " (SELECT     LID FROM          tblLedger AS L2 " _
                  & " WHERE      AccountGroupID in( 16,17)) " _
                  & " AND (tblVoucher.VchTypeID = 1005) OR  (tblVoucher.Optional = 0) AND (tblLedger.LID in(SELECT     LID FROM          tblLedger AS L2 " _
                   & " WHERE      AccountGroupID in( 16,17)))  " _
                  & " GROUP BY tblLedger.LAliasName, tblLedger.AccountGroupID, tblLedger.LID ORDER BY accgrpid, tblLedger.LAliasName  ")

        While con.eof = False
            Cell = New DataGridViewTextBoxColumn()
            Cell.HeaderText = con("LAliasName")
            Cell.Name = con("LAliasName")
            ' The header Tag carries the ledger's LID, and each later fill loop relies on it to
            ' find a value's column. With four fixed columns at indexes 0 to 3, the second ledger
            ' returned here ends up at index 5.
            Cell.HeaderCell.Tag = con("LID")
            Cell.ReadOnly = True
            Cell.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Cell.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Cell.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDetails.Columns.Add(Cell)
            con.MoveNext()
        End While
        ' Dates are embedded in the SQL as day/abbreviated-month/four-digit-year text literals,
        ' and the same format is used for every date in this method.
        strFromaredate = Format(dtpfrom.Value, "dd/MMM/yyyy")
        ' Returns each column ledger's net debit-minus-credit balance from vouchers dated strictly
        ' before the from-date. These balances become the opening row.
        con.Open("SELECT     SUM(tblVoucher.AmountD) - SUM(tblVoucher.AmountC) AS Balance, tblLedger.LAliasName, tblLedger.AccountGroupID AS accgrpid, tblLedger.LID " _
                  & "FROM         tblVoucher INNER JOIN                       tblLedger ON tblVoucher.DrLID = tblLedger.LID AND tblVoucher.DrLID = tblLedger.LID " _
                  & " WHERE  tblledger.activestatus = 1 and    (tblVoucher.Optional = 0) AND  tblLedger.LID IN " _
                  & " (SELECT     LID FROM          tblLedger AS L2 " _
                  & " WHERE      AccountGroupID in( 16,17)) " _
                  & " AND (tblVoucher.VchTypeID = 1005) OR  (tblVoucher.Optional = 0) AND (tblLedger.LID in(SELECT     LID FROM " _
                  & " tblLedger AS L2 " _
                   & " WHERE      AccountGroupID in( 16,17))) AND (tblVoucher.Vchdate <'" & strFromaredate & "')  " _
                  & " GROUP BY tblLedger.LAliasName, tblLedger.AccountGroupID, tblLedger.LID ORDER BY accgrpid, tblLedger.LAliasName " + "SELECT     SUM(tblVoucher.AmountD) - SUM(tblVoucher.AmountC) AS Balance, tblLedger.LAliasName, tblLedger.AccountGroupID AS accgrpid, tblLedger.LID " _
                  & "FROM         tblVoucher INNER JOIN                       tblLedger ON tblVoucher.DrLID = tblLedger.LID AND tblVoucher.DrLID = tblLedger.LID " _
                  & " WHERE  tblledger.activestatus = 1 and    (tblVoucher.Optional = 0) AND  tblLedger.LID IN " _
                  & " (SELECT     LID FROM          tblLedger AS L2 " _
                  & " WHERE      AccountGroupID in( 16,17)) " _
                  & " AND (tblVoucher.VchTypeID = 1005) OR  (tblVoucher.Optional = 0) AND (tblLedger.LID in(SELECT     LID FROM " _
                  & " tblLedger AS L2 " _
                  & " WHERE      AccountGroupID in( 16,17))) AND (tblVoucher.Vchdate <'" & strFromaredate & "')  " _
                  & " GROUP BY tblLedger.LAliasName, tblLedger.AccountGroupID, tblLedger.LID ORDER BY accgrpid, tblLedger.LAliasName ")
        ' The opening row is styled with code 1, the same code used later for the closing row.
        dgvDetails.Rows.Add("Opening Balance")
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 1)
        ' For each balance, the loop scans the columns until a header Tag equals the row's LID.
        ' For example, LID 42 in the column at index 6 writes to cell (6, last row). These values
        ' are written raw, not formatted with GBizAmt.
        While con.eof = False
            For Y = 1 To dgvDetails.Columns.Count - 1
                If Val(con("Lid")) = Val(dgvDetails.Columns.Item(Y).HeaderCell.Tag) Then
                    dgvDetails.Item(Y, dgvDetails.Rows.Count - 1).Value = con("Balance")
                    Exit For
                End If
            Next
            con.MoveNext()
        End While

        Dim DG As DataGridView = dgvDetails


        ' STUFF over FOR XML PATH joins every active LID in groups 16 and 17 into one comma list
        ' and strips the leading comma. For example, ledgers 5 and 9 give "5,9".
        con.Open("SELECT Stuff((SELECT N',' +  Cast(LID as varchar(50))  FROM tblLedger " _
            & " WHERE tblledger.activestatus = 1 and     (AccountGroupID IN (16, 17)) FOR XML PATH(''),TYPE).value('text()[1]','nvarchar(max)'),1,1,N'') as LID ")
        Dim strLid As String = ""
        If con.eof = False Then
            ' Appending ",0" adds a zero entry to the IN list used below, so "5,9" becomes
            ' "5,9,0".
            strLid = con("LID") & ",0"
        End If

        ' Section header rows use style code 2, and the Payments header uses it too.
        DG.Rows.Add("Receipts")
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 2)




        X = 2

        ' Receipts are vouchers whose debit ledger is one of the column ledgers. The counterpart
        ' is the credit ledger, voucher type 1005 is excluded, and only dates within
        ' FromDate..ToDate count. Rows are grouped per counterpart and per column ledger, so a
        ' counterpart that paid into two column ledgers appears on two rows.
        con.Open("SELECT SUM(amountc) AS Amountc,SUM(amountd) AS Amountd, crlid as LID, tblledger.laliasname,AccountGroupID,tblVoucher.drLID" _
            & " From tblVoucher, tblledger" _
            & " Where tblledger.activestatus = 1 and  drLID  " _
            & " in(" & strLid & ") AND tblVoucher.VchTypeID<>1005 and tblVoucher.crlid = tblledger.lid" _
            & " and optional=0" _
            & " and Vchdate between '" & Format(FromDate, "dd/MMM/yyyy") & "' and '" & Format(ToDate, "dd/MMM/yyyy") & "'" _
            & " GROUP BY tblVoucher.drLID,crlid, tblledger.laliasname,Crlid,AccountGroupID having SUM(amountd) <>0 ORDER BY tblledger.laliasname, crlid ")
        While con.eof = False
            ' Skips counterparts that are themselves column ledgers (groups 16 and 17) and any
            ' ledger aliased "OPENING BALANCE". The And is not short-circuiting, so all three
            ' tests run on every row.
            If con("AccountgroupID") <> 16 And con("AccountgroupID") <> 17 And UCase(Trim(con("LAliasName"))) <> "OPENING BALANCE" Then
                If Val(con("AmountD")) <> 0 Then
                    ' The row is added only after the filters pass, so skipped receipts leave no
                    ' gap. The payment loop below adds its row before filtering, which leaves a
                    ' blank row for each skipped record.
                    DG.Rows.Add("")
                    DG.Item("Receipt", DG.Rows.Count - 1).Value = IIf(IsDBNull(con("LAliasName")), "", con("LAliasName"))
                    For Y = 1 To dgvDetails.Columns.Count - 1
                        If Val(con("DrLid")) = Val(dgvDetails.Columns.Item(Y).HeaderCell.Tag) Then
                            ' Amounts are formatted with the application's GBizAmt format string.
                            dgvDetails.Item(Y, dgvDetails.Rows.Count - 1).Value = Format(Val(con("AmountD")), DCSApp.GBizAmt)
                            Exit For
                        End If
                    Next
                End If
            End If
            con.MoveNext()
        End While
        y = DG.Rows.Count - 1

        ' Same join and date range as receipts, but this keeps groups whose credit total is
        ' nonzero and shows AmountC in the column ledger's cell.
        con.Open("SELECT SUM(amountc) AS Amountc,SUM(amountd) AS Amountd,  Crlid as  LID, tblledger.laliasname,AccountGroupID,tblVoucher.drLID" _
            & " From tblVoucher, tblledger" _
            & " Where tblledger.activestatus = 1 and  drLID in(" & strLid & ") AND tblVoucher.VchTypeID<>1005 and tblVoucher.crlid = tblledger.lid" _
            & " and optional=0" _
            & " and Vchdate between '" & Format(FromDate, "dd/MMM/yyyy") & "' and '" & Format(ToDate, "dd/MMM/yyyy") & "'" _
            & " GROUP BY  crlid, tblledger.laliasname,Crlid,AccountGroupID,tblVoucher.drLID  having Sum(AmountC)<>0" _
            & "ORDER BY tblledger.laliasname, crlid ")
        DG.Rows.Add("Payments")
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 2)

        While con.eof = False
            DG.Rows.Add("")
            If con("AccountgroupID") <> 16 And con("AccountgroupID") <> 17 And UCase(Trim(con("LAliasName"))) <> "OPENING BALANCE" Then
                If Val(con("AmountC")) <> 0 Then
                    DG.Item("Receipt", DG.Rows.Count - 1).Value = IIf(IsDBNull(con("LAliasName")), "", con("LAliasName"))
                    For Y = 1 To dgvDetails.Columns.Count - 1
                        If Val(con("DrLid")) = Val(dgvDetails.Columns.Item(Y).HeaderCell.Tag) Then
                            dgvDetails.Item(Y, dgvDetails.Rows.Count - 1).Value = Format(Val(con("Amountc")), DCSApp.GBizAmt)
                            Exit For
                        End If
                    Next
                End If
            End If

            con.MoveNext()
        End While
        DG.Rows.Add("")

        ' The closing balance uses the opening query's shape, with a cutoff of on or before ToDate
        ' instead of before the from-date.
        con.Open("SELECT     SUM(tblVoucher.AmountD) - SUM(tblVoucher.AmountC) AS Balance, tblLedger.LAliasName, tblLedger.AccountGroupID AS accgrpid, tblLedger.LID " _
               & "FROM  tblVoucher INNER JOIN   tblLedger ON tblVoucher.DrLID = tblLedger.LID AND tblVoucher.DrLID = tblLedger.LID " _
               & " WHERE  tblledger.activestatus = 1 and    (tblVoucher.Optional = 0) AND  tblLedger.LID IN " _
               & " (SELECT LID FROM  tblLedger AS L2 " _
               & " WHERE   AccountGroupID in( 16,17)) " _
                & " AND (tblVoucher.VchTypeID = 1005) OR  (tblVoucher.Optional = 0) AND (tblLedger.LID in(SELECT     LID FROM " _
                  & " tblLedger AS L2 " _
                  & " WHERE  AccountGroupID in( 16,17))) AND (tblVoucher.Vchdate <='" & Format(ToDate, "dd/MMM/yyyy") & "') " _
                  & " GROUP BY tblLedger.LAliasName, tblLedger.AccountGroupID, tblLedger.LID ORDER BY accgrpid, tblLedger.LAliasName ")

        DG.Rows.Add("")
        DG.Item("Receipt", DG.Rows.Count - 1).Value = "Closing Balance"
        StyleGridRow(dgvDetails, dgvDetails.Rows.Count - 1, 1)

        X = DG.Rows.Count - 1
        z = DG.Rows.Count - 1

        While con.eof = False
            ' Zero balances are skipped, so their closing cells stay blank. The opening row, by
            ' contrast, writes every returned balance, including zero.
            If Val(con("Balance")) <> 0 Then
                For Y = 1 To dgvDetails.Columns.Count - 1
                    If Val(con("Lid")) = Val(dgvDetails.Columns.Item(Y).HeaderCell.Tag) Then
                        dgvDetails.Item(Y, dgvDetails.Rows.Count - 1).Value = Format(Val(con("Balance")), DCSApp.GBizAmt)
                        Exit For
                    End If
                Next
            End If
            con.MoveNext()
        End While
        For X = 1 To DG.Rows.Count - 1
            If Val(DG.Item("Receipt", DG.Rows.Count - 1).Value) <> 0 Then
                OpeningAmountD = OpeningAmountD + Val(DG.Item("ReceiptAmt", DG.Rows.Count - 1).Value)
            End If
            If Val(DG.Item("Receipt", DG.Rows.Count - 1).Value) <> 0 Then
                OpeningAmountc = OpeningAmountc + Val(DG.Item("PaymentAmt", DG.Rows.Count - 1).Value)
            End If
        Next
        ' Only the local reference is released. The grid keeps its rows.
        DG = Nothing
    End Sub
#End Region
    ''' <summary>
    ''' Adds one row per ledger in the given account group whose net balance is nonzero. The grid
    ''' must already have Particulars, DebitSub, CreditSub, DrillDownID, Nature and DrillDownType
    ''' columns. MstrDatecriteria and strCCIDsql are spliced into the WHERE clause between the join
    ''' and "and optional", so each must be empty or start with its own AND.
    ''' </summary>
    Private Sub FillTrialBalanceLedger(ByVal AccountgroupID As Integer, ByVal dgv As DataGridView, ByVal StrSpacing As String, Optional ByVal AccountgroupNature As String = "")
        ' Any error, including a SQL failure, shows its description and leaves the sub. Rows
        ' already written stay in the grid.
        On Error GoTo L0
        Dim DG As DataGridView
        Dim Con As New sqlControl()
        ' Name is Lname alone when MobileNo is null, empty or '0', and "Lname-MobileNo" otherwise.
        ' HAVING round(...,4) drops ledgers whose balance rounds to zero at four decimals, such as
        ' 0.00004.
        Con.Open("Select LID,case when isnull(tblLedger.mobileno,'') ='' or isnull(tblLedger.mobileno,'') ='0' then Lname else  CONCAT(tblLedger.Lname, '-', tblLedger.MobileNo)end AS" & vbCrLf _
                & " Name,Sum(AmountD-Amountc) as Amount from tblVoucher,tblLedger " _
                & " where  tblVoucher.Drlid= tblLedger.LID " & MstrDatecriteria & strCCIDsql & " and optional = 0 and AccountgroupID=" & AccountgroupID _
                & " group By lAliasName,mobileno,tblLedger.LName,LID having round(Sum(AmountD-Amountc),4) <>0 order by lAliasName  " _
                & " ")
        DG = dgvDetails
        While Con.eof = False
            ' Writes into the current last row, which the caller left blank, with StrSpacing as
            ' the indent before the marker and the name lowercased.
            DG.Item("Particulars", DG.Rows.Count - 1).Value = StrSpacing & " ○ " & LCase(Con("Name"))
            DG.Item("Particulars", dgvDetails.Rows.Count - 1).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
            ' A positive balance goes to DebitSub and anything else goes to CreditSub as an
            ' absolute value. For example, -150 shows 150 under CreditSub.
            If Val(Con("Amount")) > 0 Then
                DG.Item("DebitSub", DG.Rows.Count - 1).Value = Format(Val(Con("Amount")), DCSApp.GBizAmt)
            Else
                DG.Item("CreditSub", DG.Rows.Count - 1).Value = Format(Math.Abs(Val(Con("Amount"))), DCSApp.GBizAmt)
            End If
            ' DrillDownID and Nature are set so the row can be drilled into as a ledger.
            ' DrillDownType is only filled when a nature was passed.
            DG.Item("DrillDownID", DG.Rows.Count - 1).Value = Con("LID")
            DG.Item("Nature", DG.Rows.Count - 1).Value = "LEDGER"
            If Trim(AccountgroupNature) <> "" Then
                DG.Item("DrillDownType", DG.Rows.Count - 1).Value = AccountgroupNature
            End If
            ' Leaves a fresh blank last row, ready for the next ledger or the caller's next entry.
            dgvDetails.Rows.Add("")
            Con.MoveNext()
        End While
        DG = Nothing
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Sub
        Resume
    End Sub
    ''' <summary>
    ''' Like FillTrialBalanceLedger, but it also shows opening and closing columns and ignores
    ''' MstrDatecriteria and strCCIDsql.
    ''' </summary>
    Private Sub FillTrialBalanceLedgerOpening(ByVal AccountgroupID As Integer, ByVal dgv As DataGridView, ByVal StrSpacing As String, Optional ByVal AccountgroupNature As String = "")
        On Error GoTo L0
        Dim DG As DataGridView
        Dim Con As New sqlControl()

        ' Three per-ledger sums are unioned and then added up per LID and Name. The first is dated
        ' before dtpfrom (opening), the second falls between dtpfrom and dtpto (the period), and
        ' the third is dated after dtpfrom with no upper bound. A ledger appears if any part is
        ' nonzero. The query has no ORDER BY, so row order is left to the server.
        Con.Open("    Select LID,Name,Sum(OpeningAmount) as OpeningAmount , Sum(Amount) as Amount , Sum(ClosingAmount) as ClosingAmount  from (" _
                 & "    Select LID,lAliasName as Name,Sum(AmountD-Amountc) as OpeningAmount , 0 as Amount , 0  as ClosingAmount  from tblVoucher,tblLedger " _
                 & " where  tblVoucher.Drlid= tblLedger.LID and vchdate< '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and optional = 0 and AccountgroupID=" & AccountgroupID _
                    & " group By lAliasName,LID having round(Sum(AmountD-Amountc),4) <>0  " _
                    & "    union all  " _
                    & "    Select LID,lAliasName as Name,0 as OpeningAmount ,Sum(AmountD-Amountc) as Amount , 0  as ClosingAmount from tblVoucher,tblLedger " _
                    & " where  tblVoucher.Drlid= tblLedger.LID and vchdate between '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpto.Value, "dd/MMM/yyyy") & "' and optional = 0 and AccountgroupID=" & AccountgroupID _
                    & " group By lAliasName,LID having round(Sum(AmountD-Amountc),4) <>0   " _
                    & "    Union all  " _
                    & "    Select LID,lAliasName as Name,0 as OpeningAmount ,0 as Amount, Sum(AmountD-Amountc) as ClosingAmount from tblVoucher,tblLedger " _
                    & " where  tblVoucher.Drlid= tblLedger.LID and vchdate > '" & Format(dtpfrom.Value, "dd/MMM/yyyy") & "' and optional = 0 and AccountgroupID=" & AccountgroupID _
                    & " group By lAliasName,LID having round(Sum(AmountD-Amountc),4) <>0  " _
                    & "  ) N group by N.LID,N.Name  ")
        DG = dgvDetails
        While Con.eof = False
            DG.Item("Particulars", DG.Rows.Count - 1).Value = StrSpacing & " ○ " & LCase(Con("Name"))
            DG.Item("Particulars", dgvDetails.Rows.Count - 1).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
            ' Here the period amount can be zero, for a ledger with only an opening balance. It
            ' then lands in CreditSub as a formatted zero.
            If Val(Con("Amount")) > 0 Then
                DG.Item("DebitSub", DG.Rows.Count - 1).Value = Format(Val(Con("Amount")), DCSApp.GBizAmt)
            Else
                DG.Item("CreditSub", DG.Rows.Count - 1).Value = Format(Math.Abs(Val(Con("Amount"))), DCSApp.GBizAmt)
            End If
            ' Shows the absolute value with "Dr" when positive and "Cr" otherwise. For example,
            ' -250 becomes 250 plus "Cr", and a zero opening also gets "Cr".
            DG.Item("Opening", DG.Rows.Count - 1).Value = Format(Math.Abs(Val(Con("OpeningAmount"))), DCSApp.GBizAmt) & IIf(Val(Con("OpeningAmount")) > 0, "Dr", "Cr")
            DG.Item("Closing", DG.Rows.Count - 1).Value = Format(Math.Abs(Val(Con("ClosingAmount"))), DCSApp.GBizAmt) & IIf(Val(Con("ClosingAmount")) > 0, "Dr", "Cr")
            DG.Item("DrillDownID", DG.Rows.Count - 1).Value = Con("LID")
            DG.Item("Nature", DG.Rows.Count - 1).Value = "LEDGER"
            If Trim(AccountgroupNature) <> "" Then
                DG.Item("DrillDownType", DG.Rows.Count - 1).Value = AccountgroupNature
            End If
            dgvDetails.Rows.Add("")
            Con.MoveNext()
        End While
        DG = Nothing
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Sub
        Resume
    End Sub

    ''' <summary>
    ''' The form's KeyDown only sees keys pressed in child controls when the form's KeyPreview is
    ''' enabled.
    ''' </summary>
    Private Sub frmAccountsDisplay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then Me.Close()
    End Sub
End Class
