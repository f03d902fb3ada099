' Builds a customer or supplier outstanding-bills report in the table tblOutstandingReport,
' alongside a few small handlers for the report form. FillOutstanding recreates and clears that
' table and reads one result set that holds bill rows and receipt/payment rows per voucher. It
' walks that set in order, writing a header, bill lines, payment adjustments and total rows for
' each ledger, while a shared progress form shows how far it has got. GetLedgerBalance returns a
' debit-minus-credit sum for one ledger from tblVoucher. The remaining handlers tick or untick
' every item of a field grid or a checked list to follow a master checkbox.
Imports System.Data.SqlClient
Imports Google.Apis.Drive.v3.Data
Imports System.Security.Cryptography
Imports System.Object
Imports System.IO.Compression
Imports System.Runtime.CompilerServices
Imports DCSCustomControls

Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A SelectedLedgerID of zero or less reports every ledger in the group, and a positive value
    ''' limits the report to that ledger. ToDate is both the voucher cutoff and the reference date
    ''' for delay days. blnSupplier picks account group 11 instead of 10 and reverses the sign of
    ''' both amount formulas. CostCentre is pasted into both SQL branches as it stands, so it must
    ''' be empty or begin with its own " and ..." clause.
    ''' </summary>
    Public Sub FillOutstanding(SelectedLedgerID As Long, ToDate As Date, blnSupplier As Boolean, CostCentre As String)
        Dim cmd As New sqlControl
        Dim command As String = "OUTSTANDINGBILL"
        Dim sql As New sqlControl
        Dim strLedgerQuery As String = ""
        Dim strCostCentreQuery As String = ""
        strCostCentreQuery = CostCentre

        frmProgress.Show()
        frmProgress.prg.Value = 0
        Try
            cmd.ShowExceptionAutomatically = False
            ' Dropping and recreating the table restarts the identity column at 1, so row IDs
            ' follow insert order. The empty Catch ignores any failure here, and the Delete below
            ' still clears rows left in an existing table.
            cmd.Execute("Drop table tblOutstandingReport ")
            cmd.Execute("CREATE TABLE [dbo].[tblOutstandingReport](	[ID] [numeric](18, 0) identity(1,1) not NULL,	LID numeric null, [Invdate] [datetime] NULL,	[Particulars] [nvarchar](500) NULL,	[Vchtype] [nvarchar](500) NULL,	[vchtypeid] [nvarchar](500) NULL,	[VchNo] [nvarchar](500) NULL,	[DelayDays] [nvarchar](500) NULL,	[Amount] [nvarchar](500) NULL,	[Paid] [nvarchar](500) NULL,	[Balance] [nvarchar](500) NULL,	[lastTrDetails] [nvarchar](500) NULL) ON [PRIMARY]")
            cmd.ShowExceptionAutomatically = True
        Catch ex As Exception
        End Try

        Try
            ' The leading space and "and" let this be appended directly after the other WHERE
            ' conditions of both queries.
            If SelectedLedgerID > 0 Then strLedgerQuery = "  and dl.lid=" & SelectedLedgerID
            cmd.Execute("Delete from tblOutstandingreport")
            frmProgress.prg.Maximum = 110
            frmProgress.lblStatus.Text = "Loading Ledgers "
            frmProgress.prg.Value = 10
            Application.DoEvents()

            Dim LedgerIDSelected As String

            ' The list feeds the subquery on crlid, which adds groups 16 and 17 beside the chosen
            ' group. The outer condition dl.AccountGroupID = 10 or 11 still decides which ledgers
            ' appear.
            If blnSupplier = True Then
                LedgerIDSelected = "11,16,17"
            Else : LedgerIDSelected = "10,16,17"
            End If

            If blnSupplier = False Then

                ' In the customer branch, each voucher (ledger, date, type, number) becomes one
                ' row. 'Bills' rows are vouchers that are neither card payments nor of parent
                ' types 7 to 10, with Amount = credit minus debit. 'ReceiptsPayments' rows are
                ' card payments or parent types 7 to 10 (excluding parents 1 to 4), with Amount =
                ' debit minus credit. HAVING drops vouchers that net to zero. Ordering by ledger
                ' name, date, number and then QuerySortOrder puts a 'Bills' row ahead of a
                ' 'ReceiptsPayments' row with the same date and number, and the update in the loop
                ' depends on that order.
                sql.Open("Select 'Bills' as QuerySortOrder,dl.laliasname as DLedger,dl.AccountGroupID,dl.LID,vchno,vchdate,'' as usernarration,vchtype,tblvchtype.vchtypeid,dl.creditdays,dl.targetamt,
                    SUM(isnull(dbo.tblVoucher.AmountD, 0)) As AMOUNTD, SUM(isnull(DBO.TBLVOUCHER.AMOUNTC,0)) As AMOUNTC ,
	                Round(SUM(isnull(dbo.tblVoucher.AmountC, 0)),2) - round(SUM(isnull(DBO.TBLVOUCHER.AMOUNTD,0)),2) As Amount
                From tblledger As dl, tblAccountGroup, tblvoucher, tblvchtype
                Where ISNULL(tblAccountGroup.activestatus, 1) = 1 And tblvoucher.Optional = 0
	                And tblAccountGroup.AccountGroupID = dl.AccountGroupID And dl.AccountGroupID = 10
	                And tblvoucher.vchtypeid = tblvchtype.vchtypeid And dl.lid = tblvoucher.crlid and (dl.lid<>100 and dl.lid<>101) 
	                And tblvoucher.crlid in (select LID from tblLedger where AccountGroupID in (" & LedgerIDSelected & ")) 
	                And UserNarration <> 'CARDPAYMENT' and tblvchtype.ParentID not in (7,8,9,10) " & strLedgerQuery & strCostCentreQuery & " and vchdate <= '" & ToDate & "' 
                group by dl.laliasname, dl.AccountGroupID, dl.LID, vchdate, Vchtype, tblvchtype.vchtypeid, VchNo, dl.creditdays ,dl.targetamt
                having(SUM(isnull(dbo.tblVoucher.AmountC, 0)) - SUM(isnull(dbo.tblVoucher.AmountD, 0))) <> 0 
                union
                           Select 'ReceiptsPayments' as QuerySortOrder,dl.laliasname as DLedger,dl.AccountGroupID,dl.LID,vchno,vchdate,'' as usernarration,vchtype,tblvchtype.vchtypeid,dl.creditdays,dl.targetamt,
                    SUM(isnull(dbo.tblVoucher.AmountD, 0)) As AMOUNTD, SUM(isnull(DBO.TBLVOUCHER.AMOUNTC,0)) As AMOUNTC ,
	                Round(SUM(isnull(dbo.tblVoucher.AmountD, 0)),2) - round(SUM(isnull(DBO.TBLVOUCHER.AmountC,0)),2) As Amount
                From tblledger As dl, tblAccountGroup, tblvoucher, tblvchtype
                Where ISNULL(tblAccountGroup.activestatus, 1) = 1 And tblvoucher.Optional = 0
	                And tblAccountGroup.AccountGroupID = dl.AccountGroupID And dl.AccountGroupID = 10
	                And tblvoucher.vchtypeid = tblvchtype.vchtypeid And dl.lid = tblvoucher.crlid and (dl.lid<>100 and dl.lid<>101) 
	                And tblvoucher.crlid in (select LID from tblLedger where AccountGroupID in (" & LedgerIDSelected & ")) 
	                And (UserNarration = 'CARDPAYMENT' or tblvchtype.ParentID in (7,8,9,10)) AND  tblvchtype.ParentID NOT in (1,2,3,4) " & strLedgerQuery & strCostCentreQuery & " and vchdate <= '" & ToDate & "' 
                group by dl.laliasname, dl.AccountGroupID, dl.LID, vchdate, Vchtype, tblvchtype.vchtypeid, VchNo, dl.creditdays ,dl.targetamt
                having(SUM(isnull(dbo.tblVoucher.AmountD, 0)) - SUM(isnull(dbo.tblVoucher.AmountC, 0))) <> 0 
                order by dl.laliasname, vchdate, VchNo, QuerySortOrder")
            Else
                ' The supplier branch has the same shape on account group 11, with the sign of
                ' each Amount reversed compared with the customer branch.
                sql.Open("Select 'Bills' as QuerySortOrder,dl.laliasname as DLedger,dl.AccountGroupID,dl.LID,vchno,vchdate,'' as usernarration,vchtype,tblvchtype.vchtypeid,dl.creditdays,dl.targetamt,
                    SUM(isnull(dbo.tblVoucher.AmountD, 0)) As AMOUNTD, SUM(isnull(DBO.TBLVOUCHER.AMOUNTC,0)) As AMOUNTC ,
	                Round(SUM(isnull(dbo.tblVoucher.AmountD, 0)),2) - round(SUM(isnull(DBO.TBLVOUCHER.AMOUNTC,0)),2) As Amount
                From tblledger As dl, tblAccountGroup, tblvoucher, tblvchtype
                Where ISNULL(tblAccountGroup.activestatus, 1) = 1 And tblvoucher.Optional = 0
	                And tblAccountGroup.AccountGroupID = dl.AccountGroupID And dl.AccountGroupID = 11
	                And tblvoucher.vchtypeid = tblvchtype.vchtypeid And dl.lid = tblvoucher.crlid and (dl.lid<>100 and dl.lid<>101) 
	                And tblvoucher.crlid in (select LID from tblLedger where AccountGroupID in (" & LedgerIDSelected & ")) 
	                And UserNarration <> 'CARDPAYMENT' and tblvchtype.ParentID not in (7,8,9,10) " & strLedgerQuery & strCostCentreQuery & " and vchdate <= '" & ToDate & "' 
                group by dl.laliasname, dl.AccountGroupID, dl.LID, vchdate, Vchtype, tblvchtype.vchtypeid, VchNo, dl.creditdays ,dl.targetamt
                having(SUM(isnull(dbo.tblVoucher.AmountD, 0)) - SUM(isnull(dbo.tblVoucher.AmountC, 0))) <> 0 
                union
                           Select 'ReceiptsPayments' as QuerySortOrder,dl.laliasname as DLedger,dl.AccountGroupID,dl.LID,vchno,vchdate,'' as usernarration,vchtype,tblvchtype.vchtypeid,dl.creditdays,dl.targetamt,
                    SUM(isnull(dbo.tblVoucher.AmountD, 0)) As AMOUNTD, SUM(isnull(DBO.TBLVOUCHER.AMOUNTC,0)) As AMOUNTC ,
	                Round(SUM(isnull(dbo.tblVoucher.AmountC, 0)),2) - round(SUM(isnull(DBO.TBLVOUCHER.AmountD,0)),2) As Amount
                From tblledger As dl, tblAccountGroup, tblvoucher, tblvchtype
                Where ISNULL(tblAccountGroup.activestatus, 1) = 1 And tblvoucher.Optional = 0
	                And tblAccountGroup.AccountGroupID = dl.AccountGroupID And dl.AccountGroupID = 11
	                And tblvoucher.vchtypeid = tblvchtype.vchtypeid And dl.lid = tblvoucher.crlid and (dl.lid<>100 and dl.lid<>101) 
	                And tblvoucher.crlid in (select LID from tblLedger where AccountGroupID in (" & LedgerIDSelected & ")) 
	                And (UserNarration = 'CARDPAYMENT' or tblvchtype.ParentID in (7,8,9,10)) AND  tblvchtype.ParentID NOT in (1,2,3,4) " & strLedgerQuery & strCostCentreQuery & " and vchdate <= '" & ToDate & "' 
                group by dl.laliasname, dl.AccountGroupID, dl.LID, vchdate, Vchtype, tblvchtype.vchtypeid, VchNo, dl.creditdays ,dl.targetamt
                having(SUM(isnull(dbo.tblVoucher.AmountD, 0)) - SUM(isnull(dbo.tblVoucher.AmountC, 0))) <> 0 
                order by dl.laliasname, vchdate, VchNo, QuerySortOrder")
            End If
            ' The bar is rescaled to one step per result row, and the loop below advances it once
            ' per row.
            frmProgress.prg.Maximum = sql.RecordCount
            frmProgress.prg.Value = 0
            frmProgress.BringToFront()
            Application.DoEvents()

            ' These hold the running state for the current ledger. entryAmount sums its bill
            ' amounts, paidAmount sums its payment amounts, and balAmt is their difference.
            ' totalAmt gathers the closing balances of all ledgers for the grand total. LedgerId 0
            ' means no ledger has started yet.
            Dim LedgerId As Long = 0
            Dim LedgerBalance As Double = 0
            Dim entryAmount As Double = 0
            Dim paidAmount As Double = 0
            Dim balAmt As Double = 0
            Dim totalAmt As Double = 0

            While Not sql.eof
                If LedgerId <> sql("lid") Then
                    If LedgerId <> 0 Then
                        ' A ledger with a nonzero balance is closed with a dashed line, a Total
                        ' row (bills, payments, balance) and a double line. A ledger whose balance
                        ' is zero has all its rows deleted instead, and its balance is not added
                        ' to totalAmt.
                        If Not balAmt = 0 Then
                            ' The Paid cell of the dashed line has one more dash than its Amount
                            ' cell, and the double line likewise has one more "=". This keeps the
                            ' later "delete where amount = paid" from removing separator rows.
                            cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '--------------------------'," & LedgerId & " ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'---------------------------' ,'--------------------------' ,'--------------------------'  )")
                            cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Amount,Paid,Balance) values ('Total'," & LedgerId & ",'" & entryAmount & "','" & paidAmount & "','" & balAmt & "')")
                            cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '======================='," & LedgerId & " ,'=======================' ,'=======================' ,'=======================' ,'=======================' ,'=======================' ,'========================' ,'=======================' ,'======================='  )")
                            totalAmt = totalAmt + balAmt
                        Else
                            cmd.Execute("Delete from tblOutstandingreport where LID=" & LedgerId & "")
                        End If
                    End If

                    ' This writes the header row for the new ledger: its name with quotes doubled,
                    ' the credit days (blank when null) in DelayDays and the credit limit in
                    ' Amount. Its Paid stays null, so the amount = paid cleanup never matches it.
                    cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,DelayDays,Amount) 
                            values ('" & sql("dledger").Replace("'", "''") & "'," & sql("lid") & ",'Cr Days: " & IIf(IsDBNull(sql("creditdays")), "", (sql("creditdays"))) & "','Cr Limit: " & (sql("targetamt")) & "') ")
                    cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '--------------------------'," & sql("lid") & " ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'---------------------------' ,'--------------------------' ,'--------------------------'  )")
                    entryAmount = 0
                    paidAmount = 0
                    balAmt = 0
                    LedgerId = sql("lid")
                End If

                frmProgress.prg.Value = frmProgress.prg.Value + 1
                frmProgress.BringToFront()
                Application.DoEvents()

                strCostCentreQuery = CostCentre

                If sql("QuerySortOrder") = "Bills" Then

                    ' Delay days count whole days from the voucher date to ToDate, so a bill dated
                    ' 10 days before ToDate shows 10. Balance starts equal to Amount, and a
                    ' matching payment row later reduces it.
                    Dim Invdelday As Integer = DateDiff("d", sql("vchdate"), ToDate)
                    cmd.Execute("Insert into tblOutstandingreport (invdate,Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Balance) 
                            values ('" & sql("vchdate") & "','" & sql("dledger").Replace("'", "''") & "'," & sql("LID") & ",'" & SqlText(sql("vchtype")) & "' ,'" & SqlText(sql("vchtypeid")) & "','" & SqlText(sql("vchno")) & "','" & IIf(IsDBNull(Invdelday), "", (Invdelday)) & "','" & sql("amount") & "','" & sql("amount") & "') ")
                    entryAmount = entryAmount + sql("amount")
                    balAmt = entryAmount - paidAmount
                Else
                    Dim Invdelday As Integer = DateDiff("d", sql("vchdate"), ToDate)
                    paidAmount = paidAmount + sql("amount")
                    balAmt = entryAmount - paidAmount
                    ' A payment with the same date, ledger, voucher type ID and number as a bill
                    ' already written is applied to that bill row. Paid is set, and Balance, which
                    ' is stored as text, is cast to float and reduced. Example: a bill of 1000
                    ' followed by a matching payment of 400 leaves Paid 400 and Balance 600 on one
                    ' line.
                    cmd.Execute("update tblOutstandingreport set Paid = " & sql("amount") & " ,Balance =cast(Balance as float)-(" & sql("amount") & ")
                            where invdate='" & sql("vchdate") & "' and LID='" & sql("LID") & "' and vchtypeid='" & SqlText(sql("vchtypeid")) & "' and vchno='" & SqlText(sql("vchno")) & "' ")

                    ' When cmd.RecordCount shows that the update touched no row, the payment gets
                    ' its own line with no Amount and a negative Balance. For example, a receipt
                    ' of 250 shows Paid 250 and Balance -250.
                    If cmd.RecordCount <= 0 Then
                        cmd.Execute("Insert into tblOutstandingreport (invdate,Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Paid,Balance) 
                            values ('" & sql("vchdate") & "','" & sql("dledger").Replace("'", "''") & "'," & sql("LID") & ",'" & SqlText(sql("vchtype")) & "' ,'" & SqlText(sql("vchtypeid")) & "','" & SqlText(sql("vchno")) & "','" & IIf(IsDBNull(Invdelday), "", (Invdelday)) & "','" & sql("amount") & "','-" & sql("amount") & "') ")
                    End If
                End If

                ' Whenever the running balance reaches exactly zero, every row written so far for
                ' this ledger is deleted. Only the entries after the last point where bills and
                ' payments cancelled remain. Example: a bill of 500 and a receipt of 500 give
                ' balAmt 0 and clear the ledger, and a later bill of 200 is then written with
                ' balAmt 200.
                If LedgerId <> 0 Then
                    If balAmt = 0 Then cmd.Execute("Delete from tblOutstandingreport where LID=" & LedgerId & "")
                End If

                sql.MoveNext()
            End While

            ' The last ledger is closed here, because the ledger-change check only fires when a
            ' following ledger begins. First, rows whose Amount text equals their Paid text (fully
            ' settled bills) are removed, and VchNo is blanked for voucher type IDs '1005' and
            ' '0'. Unlike the close inside the loop, this Total is written even when balAmt is
            ' zero.
            If LedgerId <> 0 Then
                cmd.Execute("Delete from tblOutstandingreport where amount = paid")
                cmd.Execute("Update tblOutstandingreport Set VchNo='' Where VchtypeID = '1005' or VchtypeID = '0' ")
                cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '--------------------------'," & LedgerId & " ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'---------------------------' ,'--------------------------' ,'--------------------------'  )")
                totalAmt = totalAmt + balAmt
                cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Amount,Paid,Balance) values ('Total'," & LedgerId & ",'" & entryAmount & "','" & paidAmount & "','" & balAmt & "')")
                cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '=======================' ," & LedgerId & ",'=======================' ,'=======================' ,'=======================' ,'=======================' ,'=======================' ,'========================' ,'=======================' ,'======================='  )")
            End If

            ' The settled-row cleanup and blanking run again over the whole table. This pass can
            ' also remove the last ledger's Total row just inserted, when its bill and payment
            ' totals match as text, which happens when its balance is zero. Then the grand total
            ' of all closing balances is appended under Balance, tagged with the last ledger's
            ' LID.
            If LedgerId <> 0 Then
                cmd.Execute("Delete from tblOutstandingreport where amount = paid")
                cmd.Execute("Update tblOutstandingreport Set VchNo='' Where VchtypeID = '1005' or VchtypeID = '0' ")
                cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '--------------------------'," & LedgerId & " ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'--------------------------' ,'---------------------------' ,'--------------------------' ,'--------------------------'  )")
                cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Amount,Paid,Balance) values ('Total Amount'," & LedgerId & ",'','','" & totalAmt & "' )")
                cmd.Execute("Insert into tblOutstandingreport (Particulars,LID,Vchtype,vchtypeid,VchNo,DelayDays,Amount,Paid,Balance,lastTrDetails) values ( '=======================' ," & LedgerId & ",'=======================' ,'=======================' ,'=======================' ,'=======================' ,'=======================' ,'========================' ,'=======================' ,'======================='  )")

            End If
            sql.Close()
        Catch ex As Exception
            ' On any failure the progress form is closed and the method returns, and the rows
            ' already written stay in the table.
            frmProgress.Close()

            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal. Nothing or DBNull becomes an empty string,
    ''' and each ' is doubled, so it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function



    ''' <summary>
    ''' Returns Sum(AmountD) minus Sum(AmountC) over non-optional vouchers whose DrLid is the
    ''' ledger, or 0 when nothing matches. On an error the message is shown and the function
    ''' returns. VchtypeID, when given, is a comma-separated list of type IDs pasted into an IN
    ''' clause.
    ''' </summary>
    Public Function GetLedgerBalance(ByVal LedgerID As Long, ByVal AsOnDate As Date, Optional ByVal StartDate As Date = #12:00:00 AM#, Optional VchtypeID As String = "") As Double
        On Error GoTo Line1
        Dim sql As New sqlControl
        Dim str As String = ""
        Dim strVchtypeQuery As String = ""

        If Len(VchtypeID) > 0 Then
            ' Val reads only the leading number. So "3,5" passes as 3 and the whole list is used,
            ' while "" or "0" adds no filter.
            If Val(VchtypeID) > 0 Then
                strVchtypeQuery = " And vchTypeID In(" & VchtypeID & ") "
            End If
        End If

        ' The default StartDate is detected by finding "00" after the first character of its
        ' culture-formatted text, as in the year 0001 of the default value. Any StartDate whose
        ' text matches this way gets the plain "up to AsOnDate" filter. Otherwise AsOnDate is the
        ' lower bound and StartDate the upper bound of BETWEEN, so StartDate must be the later
        ' date for any rows to match.
        If InStr(1, StartDate.ToString(), "00") > 1 Then
            ' Dates are written inside quotes as a two-digit day, the abbreviated month name and a
            ' four-digit year.
            str = " And vchDate <='" & Format(AsOnDate, "dd/MMM/yyyy") & "'"
        Else
            str = " and vchDate between '" & Format(AsOnDate, "dd/MMM/yyyy") & "' and '" & Format(StartDate, "dd/MMM/yyyy") & "'"
        End If
        Dim strOptional As String = ""

        ' strOptional is empty here, so the WHERE clause effectively starts at Optional=0.
        sql.Open("Select Sum(AmountD)-Sum(AmountC) as Balance from tblVoucher where " & strOptional & " Optional=0  " & strVchtypeQuery & " and DrLid=" & LedgerID & str)
        If sql.eof = False Then
            ' SQL returns a null sum when no voucher matches, which leaves the result at its
            ' default of 0.
            If Not IsDBNull(sql("Balance")) Then GetLedgerBalance = Val(sql("Balance"))
        End If
        Exit Function
Line1:
        MsgBox(Err.Description, vbExclamation)
        Exit Function
        Resume
    End Function


    Private Sub chkReporFields_CheckedChanged(sender As Object, e As EventArgs) Handles chkReporFields.CheckedChanged
        Try
            ' Sets the View cell of each grid row that has a FieldName to the master checkbox's
            ' state. Rows with no FieldName value, such as a new-row placeholder, are left
            ' unchanged.
            For i = 0 To dgvFields.Rows.Count - 1
                If Not dgvFields.Item("FieldName", i).Value Is Nothing Then dgvFields.Item("View", i).Value = chkReporFields.Checked
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub rbtcsv_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub ChkState_CheckedChanged(sender As Object, e As EventArgs) Handles ChkState.CheckedChanged
        Try
            ' Ticks or unticks every state in LstState to match ChkState.
            If ChkState.Checked = True Then
                For i = 0 To LstState.Items.Count - 1
                    LstState.SetItemChecked(i, True)
                Next
            Else
                For i = 0 To LstState.Items.Count - 1
                    LstState.SetItemChecked(i, False)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub LstState1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub ChkGstType_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGstType.CheckedChanged
        Try
            ' Ticks or unticks every GST type in LstGstType to match ChkGstType.
            If ChkGstType.Checked = True Then
                For i = 0 To LstGstType.Items.Count - 1
                    LstGstType.SetItemChecked(i, True)
                Next
            Else
                For i = 0 To LstGstType.Items.Count - 1
                    LstGstType.SetItemChecked(i, False)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub LstCostCentre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstCostCentre.SelectedIndexChanged

    End Sub
End Class
