' Builds and shows a closing summary for one counter session. Clicking a row in the history grid
' loads that counter and builds a single UNION query of labelled rows: login details, sales by
' payment mode, split-payment tenders, returns, cancellations, vouchers and cash balances.
' GetUserDetailsOnMonth turns the query into text, which is shown in txtPrintData. Each summary
' row is included only when checkTrueCondition returns False for its numeric code. The filter
' controls refill the history grid whenever they change, SetWindow stores the voucher type in
' mytrans, and the SMS button later reads that type to send the displayed text.
Imports DCSCustomControls

Partial Public Class frmCounterMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the summary query for one counter as an outer select over a derived table M, each
    ''' part contributing rows of (ID, TypeOfAmount, NoofInvoice, Amount), finally sorted by ID.
    ''' Every part casts its count and amount to varchar so all UNION branches have compatible
    ''' column types alongside the text rows. Because the parts are joined with UNION rather than
    ''' UNION ALL, identical rows collapse into one.
    ''' </summary>
    Private Function fnMakeSqlQuery(ByVal CurCounterid As Integer, ByVal CurDate As Date) As String
        Try
            Dim strQuery As String = ""
            ' Setting the return value first means an exception caught below makes the function
            ' return an empty string rather than Nothing.
            fnMakeSqlQuery = ""
            ' This opening branch leaves the derived table's parenthesis open; it is closed by the
            ' ") M" suffix appended near the end, so every optional part must be appended before
            ' that suffix.
            strQuery = "select m.TypeOfAmount ,m. NoofInvoice ,m. Amount from (select distinct 0 as ID , 'User Name:' as TypeOfAmount ,'' as NoofInvoice, tblUserMaster.UserName + '[' + tblcounterMaster.systemname + ']'  as  Amount  from tblcounterMaster inner join tblUserMaster on tblUserMaster.Userid =tblcounterMaster.UserId   where  tblcounterMaster.CounterId = " & CurCounterid & " "
            If checkTrueCondition(10000) = False Then
                ' Date style 106 gives day, abbreviated month and year separated by spaces; the
                ' replacements turn the spaces into hyphens and drop any commas.
                strQuery = strQuery & " Union  select 1 as ID , 'Login Date: ' as TypeOfAmount ,'' as NoofInvoice, REPLACE(REPLACE(CONVERT(VARCHAR,issueDate,106), ' ','-'), ',','') as Amount    from tblcounterMaster where CounterId = " & CurCounterid & " "
            End If

            If checkTrueCondition(10001) = False Then
                ' Login time is the earliest IssueTime and logout time the latest receiptTime,
                ' both shown in 12-hour AM/PM form. The opening cash row takes the textbox text
                ' with single quotes doubled so it stays a valid SQL literal. Because that row is
                ' selected from sales, it appears only when sales has at least one row; the outer
                ' UNION reduces the repeats to one.
                strQuery = strQuery & " Union  Select 2 as ID , 'Login Time: '  as TypeOfAmount ,'' as NoofInvoice,cast(CONVERT(varchar(8),CAST( Min(IssueTime) AS TIME),100) AS varchar(50)) as  Amount    from tblcounterMaster where CounterId = " & CurCounterid & "  Union Select 3 as ID , 'LogOut Time: '  as TypeOfAmount ,'' as NoofInvoice,cast(CONVERT(varchar(8),CAST( Max(receiptTime) AS TIME),100) AS varchar(50)) as  Amount   from tblcounterMaster where CounterId = " & CurCounterid & " union  Select 4 as ID , 'Opening Cash : '  as TypeOfAmount ,'' as NoofInvoice, '" & txtIssueamount.Text.Replace("'", "''") & "' as  Amount   from sales "
            End If

            If checkTrueCondition(10007) = False Then
                ' The four mode rows share one filter: not cancelled, not held, this counter,
                ' ParentId = 1, differing only in the MOP value. When no invoice matches, COUNT
                ' gives 0 and SUM gives NULL, so the amount cell is empty.
                strQuery = strQuery & " Union  select 8 as ID , 'Cash Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, Cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1 "
            End If
            If checkTrueCondition(10008) = False Then
                strQuery = strQuery & " Union  select 9 as ID , 'Credit Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt) AS varchar(50)) as Amount    from sales where MOP = 'CREDIT'  and Cancelled = 0 and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1 "
            End If
            If checkTrueCondition(10009) = False Then
                strQuery = strQuery & " Union  select 10 as ID , 'Card Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'CARD'  and Cancelled = 0 and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1 "
            End If

            If checkTrueCondition(10011) = False Then
                strQuery = strQuery & " Union  select 11 as ID , 'Mixed Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'Mixed'  and Cancelled = 0 and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1 "
            End If


            If checkTrueCondition(10010) = False Then
                ' The split-tender rows join tblsales to tblcashdeskdetails on both invid and
                ' vchtypeid. Each row counts the 'Mixed' invoices whose portion for that tender is
                ' non-zero and sums that portion, so one mixed invoice can be counted under
                ' several tenders.
                strQuery = strQuery & "  UNION SELECT 12     AS ID,
               'Cash'                              AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))        AS NoofInvoice,
               Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(cashamount, 0) <> 0"
            End If

            If checkTrueCondition(10012) = False Then
                strQuery = strQuery & "  UNION  SELECT 13      AS ID,
               'Card'                               AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))         AS NoofInvoice,
               Cast(Sum(cardamount) AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(cardamount, 0) <> 0"
            End If

            If checkTrueCondition(10013) = False Then
                strQuery = strQuery & "  UNION  SELECT 14    ID,
               'Wallets'                              AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))           AS NoofInvoice,
               Cast(Sum(walletsamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(walletsamount, 0) <> 0"
            End If

            If checkTrueCondition(10014) = False Then
                strQuery = strQuery & "  UNION   SELECT 15      AS ID,
               'Coupons'                              AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))           AS NoofInvoice,
               Cast(Sum(couponsamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(couponsamount, 0) <> 0"
            End If

            If checkTrueCondition(10015) = False Then
                strQuery = strQuery & "  UNION    SELECT 16        AS ID,
               'Credit'                              AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))          AS NoofInvoice,
               Cast(Sum(creditamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(creditamount, 0) <> 0"
            End If

            If checkTrueCondition(10015) = False Then
                strQuery = strQuery & "  UNION    SELECT 16        AS ID,
               'Credit'                              AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))          AS NoofInvoice,
               Cast(Sum(creditamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(creditamount, 0) <> 0"
            End If

            If checkTrueCondition(10016) = False Then
                strQuery = strQuery & "  UNION SELECT 17   AS ID,
               'Cheque'                              AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))          AS NoofInvoice,
               Cast(Sum(chequeamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(chequeamount, 0) <> 0"
            End If

            If checkTrueCondition(10017) = False Then
                strQuery = strQuery & "  UNION SELECT 18    AS ID,
               'Bank'                                      AS TypeOfAmount,
               Cast(Count(*)AS VARCHAR(50))                AS NoofInvoice,
               Cast(Sum(banktransferamount)AS VARCHAR(50)) AS Amount
        FROM   tblsales,
               tblcashdeskdetails
        WHERE  tblsales.invid = tblcashdeskdetails.invid
               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid
               AND cancelled = 0
               AND blnhold = 0
               AND mop = 'Mixed'
               AND counterid = " & CurCounterid & "
               AND tblsales.vchtypeid = 1
               AND Isnull(banktransferamount, 0) <> 0"
            End If

            If checkTrueCondition(10018) = False Then
                ' Return rows use the same filters as the sales rows above but with ParentId = 3.
                strQuery = strQuery & " Union  select  18 as ID , 'Cash Return' as TypeOfAmount, cast(COUNT(*)AS varchar(50)) as NoofInvoice, Cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =3 "
            End If
            If checkTrueCondition(10019) = False Then
                strQuery = strQuery & " Union  select  19 as ID , 'Credit Return' as TypeOfAmount, cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt) AS varchar(50)) as Amount    from sales where MOP = 'CREDIT'  and Cancelled = 0 and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =3 "
            End If
            If checkTrueCondition(10020) = False Then
                strQuery = strQuery & " Union  select  20 as ID , 'Mixed Return' as TypeOfAmount , cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'Mixed'  and Cancelled = 0 and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =3 "
            End If

            If checkTrueCondition(10021) = False Then
                ' Cancelled invoices are counted without the blnhold filter, unlike the other
                ' sales rows.
                strQuery = strQuery & " Union  select 21 as ID , 'Cancelled Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where  Cancelled = 1 and CounterId = " & CurCounterid & " and ParentId =1  "
            End If
            If checkTrueCondition(10022) = False Then
                ' Vouchers are joined to their items, so Amount is summed per item line and COUNT
                ' counts item lines, not voucher headers. VchTypeID 8 is labelled Payments here.
                strQuery = strQuery & " Union
                Select  23 As ID , 'Payments' as TypeOfAmount ,
   cast(COUNT(*)As varchar(50)) As NoofInvoice, cast(Sum(Amount)As varchar(50)) As Amount 
     From tblAccVoucher H inner Join
   tblAccVoucherItem I on H.InvId=i.InvID Where h.VchTypeID = 8
   And H.CounterID=" & CurCounterid & ""
            End If

            If checkTrueCondition(10023) = False Then
                strQuery = strQuery & " Union
                Select  23 As ID , 'Receipts' as TypeOfAmount ,
   cast(COUNT(*)As varchar(50)) As NoofInvoice, cast(Sum(Amount)As varchar(50)) As Amount 
     From tblAccVoucher H inner Join
   tblAccVoucherItem I on H.InvId=i.InvID Where h.VchTypeID = 7
   And H.CounterID=" & CurCounterid & ""
            End If

            If checkTrueCondition(10024) = False Then
                ' Total Sales sums ParentId = 1 bills of every payment mode, excluding cancelled
                ' and held ones.
                strQuery = strQuery & " Union    select 25 as ID  ,'Total Sales : '  as TypeOfAmount  ,'' as NoofInvoice ,cast(SUM(BillAmt) AS varchar(50))  AS Amount  from sales  where  sales.CounterId = " & CurCounterid & " and ParentId =1 and Cancelled = 0 and blnhold=0 "
            End If

            If checkTrueCondition(10025) = False Then
                ' Cash Balance is cash sales minus cash returns, computed by negating the return
                ' sum and adding both with UNION ALL. Example: 5000 in cash sales and 300 in cash
                ' returns give 4700. If there are no returns, that branch's SUM is NULL, and the
                ' outer SUM ignores it, giving 5000.
                Dim S1 As String = " Union   (select  26 as ID , 'Cash Balance : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(K.Amount)AS varchar(50)) as Amount  from (  select  26 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =3   union all select  26 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1  ) as  K) "
                strQuery = strQuery & S1
            End If

            If checkTrueCondition(10026) = False Then
                ' The software cash balance adds two more terms to the cash balance: the cash part
                ' of mixed invoices and the opening amount. The opening amount comes from
                ' Val(txtIssueamount.Text), so non-numeric text adds 0. Example: 4700 + 800 mixed
                ' cash + 1000 opening = 6500.
                Dim S2 As String = " Union   (select  27 as ID , 'S/W Cash Balance : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(W.Amount)AS varchar(50)) as Amount  from (  select  27 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =3   union all select  27 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1  union all  Select  27     As ID, 'Cash' AS TypeOfAmount, ''    AS NoofInvoice, Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount         FROM   tblsales,                tblcashdeskdetails         WHERE  tblsales.invid = tblcashdeskdetails.invid                AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid                AND cancelled = 0                AND blnhold = 0                AND mop = 'Mixed'                AND counterid = " & CurCounterid & "  AND tblsales.vchtypeid = 1                AND Isnull(cashamount, 0) <> 0     union all select  distinct 27 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice," & Val(txtIssueamount.Text) & " as Amount    from sales ) as  W) "
                strQuery = strQuery & S2
            End If

            If checkTrueCondition(10027) = False Then
                ' Val formats the counted cash as a number before it is quoted as text, so the row
                ' shows 0 for an empty or non-numeric box.
                strQuery = strQuery & " Union select distinct  28 as ID , 'Actual Cash ' as TypeOfAmount,'' as NoofInvoice,'" & Val(txtReceiptAmount.Text) & "' as Amount    from sales"
            End If

            If checkTrueCondition(10028) = False Then
                ' Excess/Shortage takes the same terms as the software cash balance and adds the
                ' counted cash negated. Example: with a software balance of 6500 and 6400 counted,
                ' the result is 100; counting 6600 gives -100.
                Dim S3 As String = " Union   (select  29 as ID , 'Excess/Shortage : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(D.Amount)AS varchar(50)) as Amount  from (  select  29 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =3   union all select  29 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & CurCounterid & " and ParentId =1   union all  Select  29     As ID, 'Cash' AS TypeOfAmount, ''    AS NoofInvoice, Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount         FROM   tblsales,                tblcashdeskdetails         WHERE  tblsales.invid = tblcashdeskdetails.invid                AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid                AND cancelled = 0                AND blnhold = 0                AND mop = 'Mixed'                AND counterid = " & CurCounterid & "  AND tblsales.vchtypeid = 1                AND Isnull(cashamount, 0) <> 0     union all select distinct  29 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice," & Val(txtIssueamount.Text) & " as Amount    from sales  union all select  distinct 29 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice," & Val(txtReceiptAmount.Text) & " * -1  as Amount    from sales ) as  D) "
                strQuery = strQuery & S3
            End If

            If strQuery <> "" Then
                ' Closes the derived table opened in the first branch and orders the rows by their
                ' ID column.
                strQuery = strQuery & ") M  order by M.ID "
            End If


            fnMakeSqlQuery = strQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Function

    ''' <summary>
    ''' Returns the software cash balance for a counter as a number: cash sales minus cash returns,
    ''' plus mixed-invoice cash, plus the stored IssueAmount from tblcounterMaster. It reads the
    ''' Amount column of the first row through Val and returns 0 when there are no rows or an error
    ''' is shown.
    ''' </summary>
    Private Function GetSoftwareBalance(ByVal IntCounterid As Integer) As Double
        Dim Mysql As sqlControl
        Try
            GetSoftwareBalance = 0
            Mysql.Open("select  23 as ID , 'S/W Cash Balance : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(W.Amount)AS varchar(50)) as Amount  from (  select  23 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & IntCounterid & " and ParentId =3   union all select  23 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & IntCounterid & " and ParentId =1  union all  Select  23     As ID, 'Cash' AS TypeOfAmount, ''    AS NoofInvoice, Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount         FROM   tblsales,                tblcashdeskdetails         WHERE  tblsales.invid = tblcashdeskdetails.invid                AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid                AND cancelled = 0                AND blnhold = 0                AND mop = 'Mixed'                AND counterid = " & Me.CounterID & "  AND tblsales.vchtypeid = 1                AND Isnull(cashamount, 0) <> 0     union all select  distinct 23 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,IssueAmount as Amount    from tblcounterMaster where counterId = " & IntCounterid & "  ) as  W)")
            If Mysql.RecordCount > 0 Then
                GetSoftwareBalance = Val(Mysql("Amount"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function


    Private Sub dgvCounterHistory_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCounterHistory.CellContentClick
        Try
            Dim strTextdisplay As String
            Dim dblTotalAmount, dblTotalQty As Double
            ' A negative row index means the header was clicked, so nothing is loaded.
            If e.RowIndex < 0 Then Exit Sub
            ClearData()
            ' Column 1 of the history grid holds the counter id, which is trimmed and used for the
            ' details, for MCounterID and for the summary query.
            CounterDetails(Trim(dgvCounterHistory.Rows(e.RowIndex).Cells(1).Value))
            MCounterID = Trim(dgvCounterHistory.Rows(e.RowIndex).Cells(1).Value)
            strTextdisplay = fnMakeSqlQuery(Trim(dgvCounterHistory.Rows(e.RowIndex).Cells(1).Value), Trim(dgvCounterHistory.Rows(e.RowIndex).Cells(4).Value))



            Dim strResult As String
            ' GetUserDetailsOnMonth receives the query text and fills the two totals by reference.
            ' Its returned string is what the SMS button later sends.
            strResult = GetUserDetailsOnMonth(strTextdisplay, dblTotalQty, dblTotalAmount)
            txtPrintData.Text = ""
            txtPrintData.Text = strResult

            ' A monospaced font keeps the summary's columns aligned on screen. The size comes from
            ' the FontSize setting plus 3, and the control's second font property is set to a
            ' fixed 12-point bold.
            txtPrintData.Font = New System.Drawing.Font("Courier New", Convert.ToSingle(My.Settings.FontSize) + 3, FontStyle.Bold)
            txtPrintData.MyFont = New System.Drawing.Font("Courier New", Convert.ToSingle(12), FontStyle.Bold)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Hides the form, loads the voucher-type settings into mytrans, and fills the cost-centre
    ''' combo. The On Error handler resumes at the statement after any failure, so an error in one
    ''' step still lets the later steps run.
    ''' </summary>
    Public Sub SetWindow(ByVal MVchTypeID)
        On Error GoTo L0
        Me.Visible = False
        mytrans.MVchTypeID = MVchTypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        ' The "where 1=1" lets strPrimaryCCIDS be appended as an extra condition, or be empty so
        ' that every cost centre is listed.
        loadcontrol(cmbCostCentre, "select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " Order by CCName", False, False, False, False)
        Exit Sub
L0:
        Resume Next
    End Sub
    ''' <summary>
    ''' Records the edit mode on mytrans and returns False for every call; none of the other
    ''' parameters are read.
    ''' </summary>
    Function LoadWindow(ByVal VchType As String, ByVal blnedit As Boolean, _
                    Optional ByVal refID As Long = -1, Optional ByVal AdnlRefNO As String = "", Optional ByVal blnSupressUserPermission As Boolean = False, _
                    Optional ByVal VchtypeID As Long = 1, Optional ByVal ParentVchTypeID As Long = 1, Optional ByVal ItemID As Integer = -1, Optional ByVal blnNoStartTrans As Boolean = False) As Boolean
        mytrans.BlnEditMode = blnedit
        If blnSupressUserPermission = False Then
        End If
        Return False
    End Function
    ''' <summary>
    ''' Any change to system, user or date range reloads the counter history grid, as the next three
    ''' handlers do too.
    ''' </summary>
    Private Sub cboSystem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSystem.SelectedIndexChanged
        FillCounterHistory()
    End Sub

    Private Sub cboUser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged
        FillCounterHistory()
    End Sub

    Private Sub dtpfrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpfrom.ValueChanged
        FillCounterHistory()
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        FillCounterHistory()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Only shows an informational message; no other action is taken.
        MsgBox("This is a customised feature. Extra charges applicable. Kindly contact vendor")
    End Sub

    ''' <summary>
    ''' Sends the current summary text through SendSMSWHATSAPP after two checks: a default SMS
    ''' sender must be configured for the voucher type in mytrans, and the prompt must not be left
    ''' empty. Every exit path, including errors, restores the default cursor.
    ''' </summary>
    Private Sub buttonSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSMS.Click
        Try
            Dim FromMailId As String = ""
            Dim FromMailPassword As String = ""
            Dim Towhatsapp As String = ""
            Dim FromSMSID As String = ""
            Dim strbody As String = ""
            Cursor = Cursors.WaitCursor
            ' GetEmailIDwithPassword fills the sender details through its ByRef arguments; only
            ' FromSMSID is checked afterwards.
            GetEmailIDwithPassword("SMS", mytrans.MVchTypeID, _
                                             Towhatsapp, FromMailId, FromMailPassword, "", FromSMSID)
            If FromSMSID = "" Then
                MessageBox.Show("Cant send SMS now .Default SMS is not set in this application.", "SalesSMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If
            If InputBox("Enter mobile number", "SMS to owners", "") = "" Then
                MessageBox.Show("Cant send SMS now .Enter a mobile no.", "Counter Closing SMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If

            strbody = txtPrintData.Text
            SendSMSWHATSAPP("SMS", strbody, "", "", "", "", "")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
End Class
