Imports InventoryBiz.DataManager
Imports INVAPP.CtlDates
Imports System.Data.SqlClient
Partial Public Class frmMyreports
    Inherits Form


    Private Function fnMakeSqlQuery(ByVal Counterid As String, ByVal CurDate As Date) As String
        Try
            fnMakeSqlQuery = ""
            Dim SqlQuery As String = ""
            SqlQuery = "select m.TypeOfAmount ,m. NoofInvoice ,m. Amount from ("
            SqlQuery = SqlQuery & "select 1 as ID , 'Date of Sales :" & CurDate & "' as TypeOfAmount ,'' as NoofInvoice,  ''  as Amount   from sales  "


            SqlQuery = SqlQuery & " union Select  8 As ID , 'Cash Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, Cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 " & Counterid & " and ParentId =1 and Invdate = '" & CurDate & "' "
            SqlQuery = SqlQuery & " Union  select 9 as ID , 'Credit Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt) AS varchar(50)) as Amount    from sales where MOP = 'CREDIT'  and Cancelled = 0 and blnhold=0 " & Counterid & " and ParentId =1 and Invdate = '" & CurDate & "' "
            SqlQuery = SqlQuery & " Union  select 10 as ID , 'Card Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'CARD'  and Cancelled = 0 and blnhold=0 " & Counterid & " and ParentId =1 and Invdate = '" & CurDate & "' "
            SqlQuery = SqlQuery & " Union  select 11 as ID , 'Mixed Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'Mixed'  and Cancelled = 0 and blnhold=0 " & Counterid & " and ParentId =1 and Invdate = '" & CurDate & "' "

            SqlQuery = SqlQuery & "  UNION SELECT 12     AS ID,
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
               " & Counterid & "
                and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(cashamount, 0) <> 0"
            SqlQuery = SqlQuery & "  UNION  SELECT 13      AS ID,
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
               " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(cardamount, 0) <> 0"
            SqlQuery = SqlQuery & "  UNION  SELECT 14    ID,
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
              " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(walletsamount, 0) <> 0"
            SqlQuery = SqlQuery & "  UNION   SELECT 15      AS ID,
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
              " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(couponsamount, 0) <> 0"
            SqlQuery = SqlQuery & "  UNION    SELECT 16        AS ID,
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
              " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(creditamount, 0) <> 0"
            SqlQuery = SqlQuery & "  UNION    SELECT 16        AS ID,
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
             " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(creditamount, 0) <> 0"

            SqlQuery = SqlQuery & "  UNION SELECT 17   AS ID,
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
             " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(chequeamount, 0) <> 0"
            SqlQuery = SqlQuery & "  UNION SELECT 18    AS ID,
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
              " & Counterid & "
 and tblsales.Invdate = '" & CurDate & "'
               AND tblsales.vchtypeid = 1
               AND Isnull(banktransferamount, 0) <> 0"


            SqlQuery = SqlQuery & " Union  select  18 as ID , 'Cash Return' as TypeOfAmount, cast(COUNT(*)AS varchar(50)) as NoofInvoice, Cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 " & Counterid & "  and sales.Invdate = '" & CurDate & "' and ParentId =3 "

            SqlQuery = SqlQuery & " Union  select  19 as ID , 'Credit Return' as TypeOfAmount, cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt) AS varchar(50)) as Amount    from sales where MOP = 'CREDIT'  and Cancelled = 0 and blnhold=0 " & Counterid & "  and sales.Invdate = '" & CurDate & "' and ParentId =3 "

            SqlQuery = SqlQuery & " Union  select  20 as ID , 'Mixed Return' as TypeOfAmount , cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where MOP = 'Mixed'  and Cancelled = 0 and blnhold=0 " & Counterid & "  and sales.Invdate = '" & CurDate & "' and ParentId =3 "

            SqlQuery = SqlQuery & " Union  select 21 as ID , 'Cancelled Sales' as TypeOfAmount ,cast(COUNT(*)AS varchar(50)) as NoofInvoice, cast(Sum(BillAmt)AS varchar(50)) as Amount    from sales where  Cancelled = 1 " & Counterid & "  and Invdate = '" & CurDate & "'  and sales.Invdate = '" & CurDate & "' and ParentId =1  "


            SqlQuery = SqlQuery & " Union
                Select  23 As ID , 'Payments' as TypeOfAmount ,
   cast(COUNT(*)As varchar(50)) As NoofInvoice, cast(Sum(Amount)As varchar(50)) As Amount 
     From tblAccVoucher H inner Join
   tblAccVoucherItem I on H.InvId=i.InvID Where h.VchTypeID = 8
   " & Counterid & "  and Invdate = '" & CurDate & "' "
            SqlQuery = SqlQuery & " Union
                Select  23 As ID , 'Receipts' as TypeOfAmount ,
   cast(COUNT(*)As varchar(50)) As NoofInvoice, cast(Sum(Amount)As varchar(50)) As Amount 
     From tblAccVoucher H inner Join
   tblAccVoucherItem I on H.InvId=i.InvID Where h.VchTypeID = 7
  " & Counterid & "  and Invdate = '" & CurDate & "'"


            SqlQuery = SqlQuery & " Union    select 25 as ID  ,'Total Sales : '  as TypeOfAmount  ,'' as NoofInvoice ,cast(SUM(BillAmt) AS varchar(50))  AS Amount  from sales  where   ParentId =1 " & Counterid & "  and sales.Invdate = '" & CurDate & "' and Cancelled = 0 and blnhold=0 "
            Dim S4 As String = " Union   (select  26 as ID , 'Cash Balance : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(K.Amount)AS varchar(50)) as Amount  from (  select  26 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 " & Counterid & "  and Invdate = '" & CurDate & "'and ParentId =3   union all select  26 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 " & Counterid & "  and Invdate = '" & CurDate & "'and ParentId =1  ) as  K) "
            SqlQuery += S4

            Dim S5 As String = " Union   (select  27 as ID , 'S/W Cash Balance : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(W.Amount)AS varchar(50)) as Amount  from (  select  27 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0  " & Counterid & "  and Invdate = '" & CurDate & "'and ParentId =3   union all select  27 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 " & Counterid & "  and Invdate = '" & CurDate & "' and ParentId =1  union all  Select  27     As ID, 'Cash' AS TypeOfAmount, ''    AS NoofInvoice, Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount         FROM   tblsales,                tblcashdeskdetails         WHERE  tblsales.invid = tblcashdeskdetails.invid                AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid                AND cancelled = 0                AND blnhold = 0                AND mop = 'Mixed' " & Counterid & "  and tblsales.Invdate = '" & CurDate & "' AND tblsales.vchtypeid = 1                AND Isnull(cashamount, 0) <> 0     union all select  distinct 27 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,'0' as Amount    from sales where  Invdate = '" & CurDate & "' ) as  W) "

            SqlQuery += S5

            If SqlQuery <> "" Then
                SqlQuery = SqlQuery & ") M  order by M.ID "
            End If
            fnMakeSqlQuery = SqlQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

    Private Sub lblcaption_Click(sender As Object, e As EventArgs) Handles lblcaption.Click

    End Sub
End Class
