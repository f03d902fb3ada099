' Builds a ledger analysis window for one customer or supplier ledger, with a summary grid, charts
' and report grids spread over tab pages. Everything keys off the ledger id kept in
' txtCustomer.Tag, which loadwindow, FillParty or the F12 lookup sets. loadwindow first shows a
' zero-filled summary, then fillGrid reads the ledger's account group and chooses the sales-based
' or purchase-based summary. It also remembers that group for the chart title. Each tab page is
' filled lazily when selected, and the chart tabs pass a "~"-separated query-and-settings string
' to GraphGenerated, which binds it to a Chart control.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class frmCustomerAnalysis
    ''' <summary>
    ''' Account group of the loaded ledger, set by fillGrid and read by ChartAnalysis to choose the
    ''' "Customer" or "Supplier" title; it stays 0 until fillGrid finds the ledger row.
    ''' </summary>
    Private mAccountGroupID As Integer = 0
    ''' <summary>
    ''' Open type given to loadwindow; the F12 lookup passes it upper-cased to the ledger
    ''' sub-window.
    ''' </summary>
    Dim mstrOpenType As String = ""
    ''' <summary>
    ''' Entry point for showing a ledger: stores the id in txtCustomer.Tag, shows a placeholder
    ''' summary, loads the header totals, then lets fillGrid replace the placeholder with real
    ''' figures.
    ''' </summary>
    Sub loadwindow(CustomerID As Integer, Optional ByVal strOpenType As String = "")
        Try
            mstrOpenType = strOpenType
            txtCustomer.Tag = 0
            txtCustomer.Tag = CustomerID
            ' Placeholder grid with the same Particulars/Value layout the fill methods use, all
            ' values 0. It stays on screen when the ledger has no bills, because fillCustGrid and
            ' fillSupGrid only rebind the grid when their query returns a row.
            Dim dTable As DataTable = New DataTable()
            Dim particulars As DataColumn = New DataColumn("Particulars", GetType(String))
            Dim value As DataColumn = New DataColumn("Value", GetType(String))

            dTable.Columns.Add(particulars)
            dTable.Columns.Add(value)
            dTable.Rows.Add("Customer Cerated", 0)
            dTable.Rows.Add("Number of Bills", 0)
            dTable.Rows.Add("Value of Bills", 0)
            dTable.Rows.Add("Cash Discount Given", 0)
            dTable.Rows.Add("Item Discount", 0)
            dTable.Rows.Add("Bill Discount", 0)
            dTable.Rows.Add("Number of Items Purchased", 0)
            dTable.Rows.Add("Offers Availed", 0)
            dTable.Rows.Add("Number of points", 0)
            dTable.Rows.Add("Ledger Balance", 0)
            dTable.Rows.Add("Uncleared Balance", 0)
            dTable.Rows.Add("Last Purchase Date", 0)
            dTable.Rows.Add("Number of days since last Purchase", 0)
            dvgAnalysis.DataSource = dTable
            dvgAnalysis.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            ' Builds the greeting from the ledger name looked up by id before the totals are
            ' loaded.
            lblWelcome.Text = "Welcome to Analysis Statement of " & GetTableValue("tblLedger", "Lname", " Where LID = " & CustomerID)
            GetCustomerAnalysis(CustomerID)
            fillGrid(Val(txtCustomer.Tag))
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the eight header boxes (profit, sales, receipts, returns, each as amount and count)
    ''' with one grouped query per figure. Every box is reset to 0 first, so a query returning no
    ''' rows leaves 0 instead of the previous ledger's value.
    ''' </summary>
    Private Sub GetCustomerAnalysis(InCustomer As Integer)
        Try
            ' Id 0 means no ledger is selected; the boxes keep whatever they showed.
            If InCustomer = 0 Then Exit Sub
            ProfitAmt.Text = 0
            profitNo.Text = 0
            SalesAmt.Text = 0
            SalesNo.Text = 0

            ReceiptAmt.Text = 0
            ReceiptNo.Text = 0
            ReturnsAmt.Text = 0
            ReturnsNo.Text = 0
            Dim Sql As New sqlControl
            ' Sums ProfitStatement rows for this ledger. Grouping by ledger yields at most one
            ' row, so a single eof check is enough.
            Sql.Open("SELECT  sum(profit) as Profit , count(*) as Count  FROM [dbo].[ProfitStatement] inner join tblVchType on tblVchType.vchTypeid = ProfitStatement.VchTypeId where  Ledgerid = " & InCustomer & " group by Ledgerid ")
            If Not Sql.eof Then
                ProfitAmt.Text = Sql.Item("Profit")
                profitNo.Text = Sql.Item("Count")
            End If
            Sql.Close()
            ' Non-cancelled sales bills whose voucher type has parent 1; the same shape with
            ' parent 3 further down feeds the returns boxes.
            Sql.Open("  select sum(Billamt) as Amount , count(*) as Count  from tblsales inner join tblvchtype on tblvchtype.VchTypeID = tblsales.VchTypeId  where cancelled = 0  and ledgerId = " & InCustomer & "  and tblVchType.parentId = 1 group by Ledgerid  ")
            If Not Sql.eof Then
                SalesAmt.Text = Sql.Item("Amount")
                SalesNo.Text = Sql.Item("Count")
            End If
            Sql.Close()
            ' Receipt vouchers are matched on the debit ledger DrLId and voucher types with parent
            ' 7. The amount adds debit and credit columns row by row, so a voucher with 150 debit
            ' and 0 credit counts as 150.
            Sql.Open("  select sum(AmountD+AmountC) as Amount , count(*) as Count  from tblVoucher inner join tblvchtype on tblvchtype.VchTypeID = tblVoucher.VchTypeId  where  tblVoucher.DrLId = " & InCustomer & "  and tblVchType.parentId = 7 group by DrLId  ")
            If Not Sql.eof Then
                ReceiptAmt.Text = Sql.Item("Amount")
                ReceiptNo.Text = Sql.Item("Count")
            End If
            Sql.Close()
            Sql.Open("  select sum(Billamt) as Amount , count(*) as Count  from tblsales inner join tblvchtype on tblvchtype.VchTypeID = tblsales.VchTypeId  where cancelled = 0  and ledgerId = " & InCustomer & "  and tblVchType.parentId = 3 group by Ledgerid  ")
            If Not Sql.eof Then
                ReturnsAmt.Text = Sql.Item("Amount")
                ReturnsNo.Text = Sql.Item("Count")
            End If
            Sql.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Decides between customer and supplier layouts from the ledger's account group, also setting
    ''' the window caption. Unlike the other methods here, its Catch shows no message.
    ''' </summary>
    Sub fillGrid(ByVal LID As Integer)

        Try
            If LID = 0 Then Exit Sub

            Dim SQL As New sqlControl
            SQL.Open("Select accountgroupid from tblledger where lid=" & Val(LID))
            If SQL.RecordCount > 0 Then
                ' Kept in the field so that ChartAnalysis, which runs later from the tab handler,
                ' uses the same classification.
                mAccountGroupID = SQL.Item("accountgroupid")
                ' Group 10 gets the sales-based figures and the "Customer Analysis" caption; every
                ' other group gets the purchase-based figures.
                If SQL.Item("accountgroupid") = 10 Then
                    Text = "Customer Analysis"
                    fillCustGrid(Val(txtCustomer.Tag))
                Else
                    Text = "Supplier Analysis"
                    fillSupGrid(Val(txtCustomer.Tag))

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the summary grid from sales data for the ledger in txtCustomer.Tag. Two queries
    ''' run: one for loyalty points and one for bill statistics.
    ''' </summary>
    Sub fillCustGrid(ByVal Lid As Integer)
        Try
            Dim SQl As New sqlControl
            Dim sqlAculty As New sqlControl
            Dim SlsSQL As String = ""
            ' Sums card-ledger points per offer for this customer. Grouping is by offer, so a
            ' customer with entries under two offers gets two rows. The HAVING filters on the
            ' grouped customer id after grouping.
            sqlAculty.Open("SELECT SUM(dbo.tblCCardLedger.DrPoint - dbo.tblCCardLedger.CrPoint) AS points, dbo.tblOffer.TargetPoints, dbo.tblOffer.DiscountAmount, " _
                     & "dbo.tblOffer.WhatToDoOntarget, dbo.tblCCardLedger.CustomerID FROM            dbo.tblCCardLedger INNER JOIN" _
 & " dbo.tblOffer ON dbo.tblCCardLedger.OfferID = dbo.tblOffer.ID GROUP BY dbo.tblOffer.TargetPoints, dbo.tblOffer.DiscountAmount, " _
 & "dbo.tblOffer.WhatToDoOntarget, dbo.tblCCardLedger.OfferID, dbo.tblCCardLedger.CustomerID " _
 & (" HAVING dbo.tblCCardLedger.CustomerID = " & Val(Lid)))

            ' The inner query collapses sales lines to one row per invoice, so the outer Count(*)
            ' is the number of bills. For example, two invoices with three and two lines give two
            ' inner rows and NoBill = 2. The outer sums then add up the per-invoice totals.
            SlsSQL = "	Select LedgerId ,Count(*) as NoBill, sum(valueofBill) as valueofBill , Sum(CashDiscount) as CashDiscount , " _
                  & "Sum(ItemDiscount) as ItemDiscount, Sum(InvoiceDiscount) as InvoiceDiscount,Sum(NoofQty) as NoofQty , sum( OfferAvail) as OfferAvail, sum( Points ) as pOints , " _
                  & "(select Sum(AmountD) - Sum(AmountC) as LedgerBalance from tblvoucher where DrLid = " & Lid & " group by DrLid) as LedgerBalance," _
                  & "isnull ((	select Sum(AmountD) - Sum(AmountC) as Uncleared from tblvoucher where DrLid = " & Lid & " and Optional <> 0  group by DrLid),0 )  as Uncleared ," _
                  & "isnull((select max(Invdate) from tblsales  where cancelled = 0 and LedgerId = " & Lid & " group by LedgerId ),'') as LastPurchaseDate ," _
                  & "max(Invdate) as Invdate , datediff(day, max(Invdate) , '" & mdlMain.DCSApp.AppDate & "') as NofDays " _
                  & " from ( select LedgerId , S.invid , Invdate ,Count(*) as NoofBills ,   Sum(BillAmt) as valueofBill ,Sum(CashDiscount) as CashDiscount , Sum(ItemDiscountTotal) as ItemDiscount, Sum(S.Discount) as InvoiceDiscount,Sum(Qty) as NoofQty,0 as OfferAvail, 0 as Points " _
                  & " from tblsales S  inner join tblsalesitem D on D.Invid = S.invid   where cancelled = 0 and LedgerId = " & Lid & " group by Ledgerid , S.Invid, Invdate ) M group by Ledgerid"

            SQl.Open(SlsSQL)
            ' Without any non-cancelled bill the query returns no row and the grid keeps its
            ' previous data source.
            If SQl.RecordCount > 0 Then
                Dim dTable As DataTable = New DataTable()
                Dim particulars As DataColumn = New DataColumn("Particulars", GetType(String))
                Dim value As DataColumn = New DataColumn("Value", GetType(String))

                dTable.Columns.Add(particulars)
                dTable.Columns.Add(value)
                ' Row order and captions match the placeholder table in loadwindow, minus its
                ' first row.
                dTable.Rows.Add("Number of Bills", SQl.Item("NoBill"))
                dTable.Rows.Add("Value of Bills", SQl.Item("valueofBill"))
                dTable.Rows.Add("Cash Discount Given", SQl.Item("CashDiscount"))
                dTable.Rows.Add("Item Discount", SQl.Item("ItemDiscount"))
                dTable.Rows.Add("Bill Discount", SQl.Item("InvoiceDiscount"))
                dTable.Rows.Add("Number of Items Purchased", SQl.Item("NoofQty"))
                dTable.Rows.Add("Offers Availed", SQl.Item("OfferAvail"))
                ' Points come from the card-ledger query rather than the sales query, whose Points
                ' column is always 0.
                dTable.Rows.Add("Number of points", sqlAculty("Points"))
                dTable.Rows.Add("Ledger Balance", SQl.Item("LedgerBalance"))
                dTable.Rows.Add("Uncleared Balance", SQl.Item("Uncleared"))
                ' Invdate is the latest invoice date; it is converted with CDate and shown as
                ' day-month abbreviation-year.
                dTable.Rows.Add("Last Purchase Date", Format(CDate(SQl.Item("Invdate")), "dd-MMM-yyyy"))
                dTable.Rows.Add("Number of days since last Purchase", SQl.Item("Nofdays"))
                dvgAnalysis.DataSource = dTable
                dvgAnalysis.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Same summary as fillCustGrid, but drawn from purchase bills and purchase items. The result
    ''' goes into the same grid under the same captions.
    ''' </summary>
    Sub fillSupGrid(ByVal Lid As Integer)
        Try
            Dim SQl As New sqlControl
            Dim sqlAculty As New sqlControl
            Dim SlsSQL As String = ""
            ' Identical points query to fillCustGrid, keyed on the same ledger id.
            sqlAculty.Open("SELECT SUM(dbo.tblCCardLedger.DrPoint - dbo.tblCCardLedger.CrPoint) AS points, dbo.tblOffer.TargetPoints, dbo.tblOffer.DiscountAmount, " _
                     & "dbo.tblOffer.WhatToDoOntarget, dbo.tblCCardLedger.CustomerID FROM            dbo.tblCCardLedger INNER JOIN" _
 & " dbo.tblOffer ON dbo.tblCCardLedger.OfferID = dbo.tblOffer.ID GROUP BY dbo.tblOffer.TargetPoints, dbo.tblOffer.DiscountAmount, " _
 & "dbo.tblOffer.WhatToDoOntarget, dbo.tblCCardLedger.OfferID, dbo.tblCCardLedger.CustomerID " _
 & (" HAVING dbo.tblCCardLedger.CustomerID = " & Val(Lid)))

            ' Same per-invoice-then-per-ledger aggregation as the sales version, with tblpurchase
            ' and tblpurchaseitem in place of the sales tables. The balance subqueries still read
            ' tblvoucher by debit ledger.
            SlsSQL = "	Select LedgerId ,Count(*) as NoBill, sum(valueofBill) as valueofBill , Sum(CashDiscount) as CashDiscount , " _
                  & "Sum(ItemDiscount) as ItemDiscount, Sum(InvoiceDiscount) as InvoiceDiscount,Sum(NoofQty) as NoofQty , sum( OfferAvail) as OfferAvail, sum( Points ) as pOints , " _
                  & "(select Sum(AmountD) - Sum(AmountC) as LedgerBalance from tblvoucher where DrLid = " & Lid & " group by DrLid) as LedgerBalance," _
                  & "isnull ((	select Sum(AmountD) - Sum(AmountC) as Uncleared from tblvoucher where DrLid = " & Lid & " and Optional <> 0  group by DrLid),0 )  as Uncleared ," _
                  & "isnull((select max(Invdate) from tblpurchase  where cancelled = 0 and LedgerId = " & Lid & " group by LedgerId ),'') as LastPurchaseDate ," _
                  & "max(Invdate) as Invdate , datediff(day, max(Invdate) , '" & mdlMain.DCSApp.AppDate & "') as NofDays " _
                  & " from ( select LedgerId , S.invid , Invdate ,Count(*) as NoofBills ,   Sum(BillAmt) as valueofBill ,Sum(CashDiscount) as CashDiscount , Sum(ItemDiscountTotal) as ItemDiscount, Sum(S.Discount) as InvoiceDiscount,Sum(Qty) as NoofQty,0 as OfferAvail, 0 as Points " _
                  & " from tblpurchase S  inner join tblpurchaseitem D on D.Invid = S.invid   where cancelled = 0 and LedgerId = " & Lid & " group by Ledgerid , S.Invid, Invdate ) M group by Ledgerid"

            SQl.Open(SlsSQL)
            If SQl.RecordCount > 0 Then
                Dim dTable As DataTable = New DataTable()
                Dim particulars As DataColumn = New DataColumn("Particulars", GetType(String))
                Dim value As DataColumn = New DataColumn("Value", GetType(String))

                dTable.Columns.Add(particulars)
                dTable.Columns.Add(value)
                dTable.Rows.Add("Number of Bills", SQl.Item("NoBill"))
                dTable.Rows.Add("Value of Bills", SQl.Item("valueofBill"))
                dTable.Rows.Add("Cash Discount Given", SQl.Item("CashDiscount"))
                dTable.Rows.Add("Item Discount", SQl.Item("ItemDiscount"))
                dTable.Rows.Add("Bill Discount", SQl.Item("InvoiceDiscount"))
                dTable.Rows.Add("Number of Items Purchased", SQl.Item("NoofQty"))
                dTable.Rows.Add("Offers Availed", SQl.Item("OfferAvail"))
                dTable.Rows.Add("Number of points", sqlAculty("Points"))
                dTable.Rows.Add("Ledger Balance", SQl.Item("LedgerBalance"))
                dTable.Rows.Add("Uncleared Balance", SQl.Item("Uncleared"))
                dTable.Rows.Add("Last Purchase Date", Format(CDate(SQl.Item("Invdate")), "dd-MMM-yyyy"))
                dTable.Rows.Add("Number of days since last Purchase", SQl.Item("Nofdays"))
                dvgAnalysis.DataSource = dTable
                dvgAnalysis.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Loads each tab's content when it is selected, always for the ledger in txtCustomer.Tag.
    ''' Index 0 is the summary, 1 to 3 are charts, 4 the ledger statement for the current financial
    ''' year, 5 the voucher history, and 6 the mode-of-payment summary.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        Try
            Dim strSql = ""
            If e.TabPageIndex = 0 Then
                fillGrid(Val(txtCustomer.Tag))
            ElseIf e.TabPageIndex = 1 Then
                If cboGraphStyle.Items.Count > 0 Then
                    ' Setting a chart-style index raises cboGraphStyle_SelectedIndexChanged when
                    ' the index actually changes. Since this tab is already selected, that handler
                    ' draws the chart too, before the explicit call below draws it again.
                    cboGraphStyle.SelectedIndex = 22
                End If
                ChartAnalysis()
            ElseIf e.TabPageIndex = 2 Then
                If cboGraphStyle1.Items.Count > 0 Then
                    ' Same preset-then-draw pattern for the frequent-items chart on tab 2.
                    cboGraphStyle1.SelectedIndex = 13
                End If
                frequentlyPurchasedItem(Val(txtCustomer.Tag))
            ElseIf e.TabPageIndex = 3 Then
                If cboChart3Style.Items.Count > 0 Then
                    ' Preset for the month-wise chart. Its change handler draws the sales-only
                    ' month chart, and the call below then replaces it with the combined
                    ' sales-and-purchase version.
                    cboChart3Style.SelectedIndex = 17
                End If
                MonthWisePurchase(Val(txtCustomer.Tag))
            ElseIf e.TabPageIndex = 4 Then
                FillLedger(Val(txtCustomer.Tag), DCSApp.FyStartDate, DCSApp.FyEndDate)
            ElseIf e.TabPageIndex = 5 Then
                FillCustomerHistory(Val(txtCustomer.Tag))
            ElseIf e.TabPageIndex = 6 Then
                FillMOPSummary(Val(txtCustomer.Tag))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Charts daily sales totals for the current ledger on Chart1, in the style chosen in
    ''' cboGraphStyle.
    ''' </summary>
    Private Sub ChartAnalysis()
        Try
            If txtCustomer.Tag IsNot Nothing Then
                ' A Tag of 0 means no ledger is loaded, so nothing is drawn.
                If Val(txtCustomer.Tag) = 0 Then Exit Sub
            End If

            Dim strSql = ""
            Dim FieldName As String = ""
            Dim strTitle As String = ""
            ' Both branches chart SalesAmt; the account group only changes the title word.
            If mAccountGroupID = 10 Then
                FieldName = "SalesAmt"
                strTitle = "Customer"
            Else
                FieldName = "SalesAmt"
                strTitle = "Supplier"
            End If


            ' Each UNION ALL branch produces per-date rows that fill one measure and put 0 in the
            ' others. The outer GROUP BY then merges them into one row per date. For example, a
            ' date with a 500 sale and a 200 receipt becomes SalesAmt 500, ReceiptAmt 200. Sales
            ' (parent 1) and purchases (parent 2) both land in SalesAmt, so one query serves
            ' customers and suppliers.
            strSql = " select invdate ,sum (SalesAmt) as SalesAmt, sum(ProfitAmt)  as ProfitAmt ,  sum (ReceiptAmt) as ReceiptAmt , sum (ReturnAmt) as ReturnAmt from (	" _
                    & "SELECT  invdate , sum(profit) as ProfitAmt , 0 as SalesAmt , 0 as ReceiptAmt ,  0 as ReturnAmt    FROM [dbo].[ProfitStatement] inner join tblVchType on tblVchType.vchTypeid = ProfitStatement.VchTypeId where  Ledgerid =" & Val(txtCustomer.Tag) _
          & "  group by Invdate,Ledgerid " _
          & " union all " _
          & " select invdate , 0 as ProfitAmt, sum(Billamt) as SalesAmt , 0 as ReceiptAmt ,  0 as ReturnAmt  from tblsales inner join tblvchtype on tblvchtype.VchTypeID = tblsales.VchTypeId  where cancelled = 0  and ledgerId = " & Val(txtCustomer.Tag) _
          & "  and tblVchType.parentId = 1 group by Invdate,Ledgerid  " _
          & " union all " _
          & " select invdate , 0 as ProfitAmt, sum(Billamt) as SalesAmt , 0 as ReceiptAmt ,  0 as ReturnAmt  from tblpurchase inner join tblvchtype on tblvchtype.VchTypeID = tblpurchase.VchTypeId  where cancelled = 0  and ledgerId = " & Val(txtCustomer.Tag) _
          & "  and tblVchType.parentId = 2 group by Invdate,Ledgerid  " _
          & " union all " _
          & " select vchdate as invdate ,  0 as ProfitAmt, 0 as SalesAmt,  sum(AmountD) as ReceiptAmt, 0 as ReturnAmt  " _
          & "  from tblVoucher inner join tblvchtype on tblvchtype.VchTypeID = tblVoucher.VchTypeId  where  tblVoucher.DrLId = " & Val(txtCustomer.Tag) _
          & " and tblVchType.parentId = 7 group by vchdate,DrLId   " _
          & " union all " _
          & " select vchdate as invdate ,  0 as ProfitAmt, 0 as SalesAmt,  sum(AmountD) as ReceiptAmt, 0 as ReturnAmt  " _
          & "  from tblVoucher inner join tblvchtype on tblvchtype.VchTypeID = tblVoucher.VchTypeId  where  tblVoucher.DrLId = " & Val(txtCustomer.Tag) _
          & " and tblVchType.parentId = 8 group by vchdate,DrLId   " _
          & " union all " _
          & " select invdate ,  0 as ProfitAmt, 0 as SalesAmt ,0 as ReceiptAmt ,sum(Billamt) as ReturnAmt  from tblsales inner join tblvchtype on tblvchtype.VchTypeID = tblsales.VchTypeId  where cancelled = 0  and ledgerId = " & Val(txtCustomer.Tag) _
          & " and tblVchType.parentId = 3 group by Invdate,Ledgerid   " _
          & " union all " _
          & " select invdate ,  0 as ProfitAmt, 0 as SalesAmt ,0 as ReceiptAmt ,sum(Billamt) as ReturnAmt  from tblpurchase inner join tblvchtype on tblvchtype.VchTypeID = tblpurchase.VchTypeId  where cancelled = 0  and ledgerId = " & Val(txtCustomer.Tag) _
          & " and tblVchType.parentId = 4 group by Invdate,Ledgerid " _
          & ") m  group by m.Invdate  "

            ' Packs the settings GraphGenerated expects: query, series name, X column, Y column,
            ' title and chart-type name, in that order, separated by "~".
            strSql = strSql & "~" & FieldName & "~" & "Invdate" & "~" & FieldName & "~" & strTitle & " Analysis Sales" & "~" & cboGraphStyle.Text.ToString
            GraphGenerated(Chart1, strSql)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Binds a Chart from a packed string "query~series~xColumn~yColumn~title~chartType". Gr is
    ''' typed Object, so every member access is late-bound. The query text itself must not contain
    ''' "~", or the fields shift.
    ''' </summary>
    Sub GraphGenerated(ByVal Gr As Object, ByVal strgraphQry As String)

        Try

            Dim arrSplit As String() = Split(strgraphQry, "~")
            Dim sqlData As New sqlControl
            sqlData.Open(arrSplit(0))

            ' The data table from the query becomes the chart's data source before the series that
            ' reads its columns is created.
            Gr.DataSource = sqlData.sqlDT
            Gr.DataBind()
            Gr.BackColor = My.Settings.MyBGColor
            ' A chart is redrawn by dropping its single previous series and title and adding fresh
            ' ones. This only happens when exactly one exists.
            If Gr.series.count = 1 Then
                Gr.series.removeAt(0)
            End If
            If Gr.Titles.count = 1 Then
                Gr.Titles.removeAt(0)
            End If


            Gr.series.add(arrSplit(1))
            ' The X axis type is inferred from the X column name. "Invdate" contains DATE and
            ' becomes a date axis, a name containing TIME becomes a time axis, and "itemname" or
            ' "Month" fall through to strings.
            Gr.Series(arrSplit(1)).XValueMember = arrSplit(2)

            If InStr(1, UCase(arrSplit(2)), "DATE") > 0 Then
                Gr.Series(arrSplit(1)).XValueType = ChartValueType.Date
            ElseIf InStr(1, UCase(arrSplit(2)), "TIME") > 0 Then
                Gr.Series(arrSplit(1)).XValueType = ChartValueType.Time
            Else
                Gr.Series(arrSplit(1)).XValueType = ChartValueType.String
            End If


            Gr.Series(arrSplit(1)).YValueMembers = arrSplit(3)
            ' Y values are read as whole numbers, for amounts as well as counts.
            Gr.Series(arrSplit(1)).YValueType = ChartValueType.Int32
            Gr.ChartAreas("ChartArea1").BackColor = My.Settings.MyBGColor
            ' The chart-type text is parsed case-insensitively into SeriesChartType. An empty or
            ' unknown style name throws, and the Catch below shows that message.
            Gr.Series(arrSplit(1)).ChartType = System.Enum.Parse(GetType(SeriesChartType), arrSplit(5), True)
            Gr.Legends("Legend1").BackColor = My.Settings.MyBGColor
            ' The chart control's Name is replaced by the title text on every redraw.
            Gr.Name = arrSplit(4)
            Gr.Titles.Add("Title1")

            Gr.Titles("Title1").text = arrSplit(4)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Redraws the daily chart when its style changes, but only while tab 1 is showing, so
    ''' presetting the combo from other code paths does not query.
    ''' </summary>
    Private Sub cboGraphStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGraphStyle.SelectedIndexChanged
        Try
            Dim strSql = ""
            If TabControl1.SelectedIndex = 1 Then
                ChartAnalysis()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Shows per-month bill counts for the ledger in dgvTrans and draws a month chart on Chart3.
    ''' The filtering uses txtCustomer.Tag; the parameter is only checked for 0.
    ''' </summary>
    Private Sub MonthWisePurchase(strCustId As Integer)

        Try
            If Val(strCustId) = 0 Then Exit Sub
            Dim SQl As New sqlControl

            ' DateName groups by month name only, so March bills from different years are counted
            ' together. The grid query covers sales only.
            SQl.Open("select DateName(Month,Invdate) as [Month] , count(*) as [No of Purchase] from tblsales where LedgerId = " & Val(txtCustomer.Tag) & " and cancelled = 0   group by  DateName(Month,Invdate) ")
            If Not SQl.eof Then
                ' The grid is rebound only when rows exist; otherwise it keeps its earlier
                ' content.
                dgvTrans.DataSource = SQl.bsData
                dgvTrans.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If

            ' The chart query unions sales counts with purchase counts (the purchase table is
            ' aliased as tblsales). A month with both kinds yields two rows with the same X value.
            Dim strSql As String = "  select DateName(Month,Invdate) as [Month] , count(*) as Count from tblsales where LedgerId = " & Val(txtCustomer.Tag) & " and cancelled = 0   group by  DateName(Month,Invdate) 
                                      UNION ALL 
                                      select DateName(Month,Invdate) as [Month] , count(*) as Count from TBLPURCHASE AS tblsales where LedgerId = " & Val(txtCustomer.Tag) & " and cancelled = 0   group by  DateName(Month,Invdate) "
            strSql = strSql & "~" & "Month" & "~" & "Month" & "~" & "Count" & "~" & "Frequently Transacted" & "~" & cboChart3Style.Text.ToString
            GraphGenerated(Chart3, strSql)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Lists how often each active item appears on this ledger's sales and purchase lines, as a
    ''' grid and as a chart on Chart2. The count is of item lines, not quantities.
    ''' </summary>
    Private Sub frequentlyPurchasedItem(strCustId As Integer)

        Try
            If Val(strCustId) = 0 Then Exit Sub


            Dim SQl As New sqlControl

            ' Both halves group by item name. The ORDER BY applies to the whole UNION result,
            ' sorting by count descending.
            SQl.Open("select itemname , count(tblsalesitem.itemid) as [No of Times Items Purchased]  from tblsales inner join tblsalesitem on tblsales.Invid =tblsalesitem.Invid inner join tblitemmaster on tblitemmaster.ItemId =tblsalesitem.ItemId  where  tblsales.Ledgerid = " & strCustId & " and tblitemmaster.Activestatus = 1  group by itemname  
                    UNION ALL
                    Select itemname , count(tblsalesitem.itemid) As [No Of Times Items Purchased]  from TBLPURCHASE AS tblsales inner join TBLPURCHASEITEM AS tblsalesitem On tblsales.Invid =tblsalesitem.Invid inner join tblitemmaster On tblitemmaster.ItemId =tblsalesitem.ItemId  where  tblsales.Ledgerid = " & strCustId & " And tblitemmaster.Activestatus = 1  group by itemname  order by count(tblsalesitem.itemid)  desc ")
            If Not SQl.eof Then

                dvgFrequentItems.DataSource = SQl.bsData
                dvgFrequentItems.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If


            ' The chart query also groups by item id, so two items sharing a name stay separate
            ' points.
            Dim strSql As String = "select tblsalesitem.itemId ,itemname ,count(tblsalesitem.itemid) as Count  from tblsales inner join tblsalesitem on tblsales.Invid =tblsalesitem.Invid inner join tblitemmaster on tblitemmaster.ItemId =tblsalesitem.ItemId  where  tblsales.Ledgerid = " & Val(txtCustomer.Tag) & " and tblitemmaster.Activestatus = 1  group by itemname, tblsalesitem.itemid  
                          UNION ALL                          
                          select tblsalesitem.itemId ,itemname ,count(tblsalesitem.itemid) as Count  from TBLPURCHASE AS tblsales inner join TBLPURCHASEITEM AS tblsalesitem on tblsales.Invid = tblsalesitem.Invid inner join tblitemmaster on tblitemmaster.ItemId = tblsalesitem.ItemId  where  tblsales.Ledgerid = " & Val(txtCustomer.Tag) & " and tblitemmaster.Activestatus = 1  group by itemname, tblsalesitem.itemid  
                          order by count(tblsalesitem.itemid)  desc "

            strSql = strSql & "~" & "itemname" & "~" & "itemname" & "~" & "Count" & "~" & "Frequently Purchased Items" & "~" & cboGraphStyle1.Text.ToString
            GraphGenerated(Chart2, strSql)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Enter reloads the window for the ledger already held in Tag, provided the box also has text.
    ''' F12 opens the ledger lookup sub-window wired back to this form.
    ''' </summary>
    Private Sub txtCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCustomer.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtCustomer.Text <> "" And Val(txtCustomer.Tag) <> 0 Then
                    ' loadwindow already calls fillGrid, so the summary grid is filled twice on
                    ' Enter.
                    loadwindow(CType(txtCustomer.Tag, Integer))
                    fillGrid(Val(txtCustomer.Tag))
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                ' The sub-window receives the text box and this form, so it can write a chosen
                ' ledger back into them. Its location is assigned twice, and the second
                ' PointToScreen position is the one kept.
                frmsubWindowLedger.Show()
                With frmsubWindowLedger
                    .txtSearch.Text = ""
                    .MdiParent = frmMDIParent

                    .Location = PointToScreen(New Point(txtCustomer.Left, txtCustomer.Top + 190))
                    Dim RowIndex As Integer = Val(txtCustomer.Tag)
                    .CONTROLPASSED = txtCustomer
                    .formpassedCustomerAnalysis = Me
                    .PassedCCID = 0
                    .Location = PointToScreen(New Point(My.Settings.SubWindowleft + 220, My.Settings.SubWindowTop + 140))
                    .SetFormType("", mstrOpenType.ToUpper(), 0, "")

                End With
                ' Called after the open-type call inside the With block, so "PARTY" is the last
                ' form type the sub-window receives.
                frmsubWindowLedger.SetFormType("", "PARTY", 0, "")
                frmsubWindowLedger.Focus()
                frmsubWindowLedger.txtSearch.Focus()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds a ledger by mobile number or, failing that, by alias, and loads its name and id into
    ''' txtCustomer. It returns True when a row is found, and False on no match, on blank input or
    ''' after an error.
    ''' </summary>
    Public Function FillParty(SearchString As String, Optional MobileNUmber As String = "") As Boolean
        Dim sql As New sqlControl
        Try
            If Trim(SearchString + MobileNUmber) <> "" Then
                ' A non-empty mobile number takes priority and picks the first match ordered by
                ' alias; otherwise the alias must match exactly. Single quotes are doubled before
                ' being placed in the SQL text, and a null StateID is replaced by a fixed default.
                If MobileNUmber <> "" Then sql.Open("Select top 1 LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,isnull(StateID,32)As StateID from tblLedger where MobileNo='" & MobileNUmber.Replace("'", "''") & "' Order by LaliasName") Else sql.Open("Select LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,isnull(StateID,32)as StateID from tblLedger where LaliasName='" & SearchString.Replace("'", "''") & "'")
                If Not sql.eof Then
                    txtCustomer.Text = sql.Item("LName")
                    txtCustomer.Tag = sql.Item("LID")
                    ' Focus moves away from the text box once a ledger is resolved.
                    LabelDCS1.Focus()
                    Return True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Redraws the frequent-items chart when its style changes, but only while tab 2 is selected.
    ''' </summary>
    Private Sub cboGraphStyle1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGraphStyle1.SelectedIndexChanged

        Try
            If TabControl1.SelectedIndex = 2 Then
                frequentlyPurchasedItem(Val(txtCustomer.Tag))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' On a style change while tab 3 is showing, this first runs MonthWisePurchase, which draws the
    ''' combined chart. It then redraws Chart3 from sales counts alone, so the sales-only
    ''' "Frequently Sales" chart is what stays visible.
    ''' </summary>
    Private Sub cboChart3Style_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboChart3Style.SelectedIndexChanged
        Try
            If TabControl1.SelectedIndex = 3 Then
                MonthWisePurchase(Val(txtCustomer.Tag))
                Dim strSql As String = "  select DateName(Month,Invdate) as [Month] , count(*) as Count from tblsales where LedgerId = " & Val(txtCustomer.Tag) & " and cancelled = 0   group by  DateName(Month,Invdate) "
                strSql = strSql & "~" & "Month" & "~" & "Month" & "~" & "Count" & "~" & "Frequently Sales" & "~" & cboChart3Style.Text.ToString
                GraphGenerated(Chart3, strSql)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub frmCustomerAnalysis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form in the MDI parent's client area, 30 pixels above true centre. A
        ' 1000x700 client area and a 600x400 form give left 200 and top 120.
        Me.SetBounds((frmMDIParent.ClientSize.Width - Me.Width) / 2, ((frmMDIParent.ClientSize.Height - Me.Height) / 2) - 30, Me.Width, Me.Height)
        Me.MdiParent = frmMDIParent
        Me.Icon = frmMDIParent.Icon
        Dim CS As New WindowStyles
        CS.GridDefaultsStyle2(dvgAnalysis)

        ' Window setup happens before the Try, so only the language step has its error reported
        ' here.
        Dim objMylanguage As New mylanguage
        Try
            objMylanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the voucher behind a double-clicked history row.
    ''' </summary>
    Private Sub dgvCustomerHistory_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomerHistory.CellDoubleClick
        Try
            ' Row index -1 is the header row.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            ' Reads cells by position. This relies on the history query in FillCustomerHistory
            ' putting OpenType, UniqueID and VchTypeID first.
            Dim OpenType As String = dgvCustomerHistory.Rows(e.RowIndex).Cells(0).Value.ToString()
            Dim ID As Integer = Val(dgvCustomerHistory.Rows(e.RowIndex).Cells(1).Value.ToString())
            Dim vchTypeId As Integer = Val(dgvCustomerHistory.Rows(e.RowIndex).Cells(2).Value.ToString())
            Dim LID As Integer = 0
            Dim BillFormatMode As String = String.Empty
            Dim TranDateFormat As String = String.Empty

            Select Case OpenType.ToUpper
                Case "VoucherOpen".ToUpper
                    If vchTypeId > 0 Then
                        ' The value passed to LoadForm in the LID slot is the voucher type's
                        ' parent id, not a ledger id.
                        LID = GetTableValue("tblVchType", "ParentID", "where VchTypeID=" & vchTypeId)
                        mdlMain.LoadForm("", True, ID, False, vchTypeId, LID, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the customer history grid from a generated view for the ledger, ordered by voucher
    ''' type and date, with BillAmt totalled in a footer.
    ''' </summary>
    Public Sub FillCustomerHistory(ByVal LedgerID As Long)
        Try
            If Val(LedgerID) = 0 Then Exit Sub
            Dim strTableName As String = CreateAutoViewCustomerHistory(Val(LedgerID))
            Dim OrderBy As String = " Order By Vchtype,InvDate "
            Dim ShowHideColumns As String = " VchType,InvNo,InvDate,BillAmt "
            ' The five leading columns are fixed because the double-click handler reads the first
            ' three by index. The two placeholders are replaced below.
            Dim strsql = "SELECT 'VoucherOpen' as OpenType ,   InvID as UniqueID, VchTypeID,0 as sortno  ,0 as column5, <SQLFIELDS> FROM " & strTableName & " <SQLGROUPBY>"

            Dim ColumnsToTotal As String = "BillAmt" 'Coma separated
            Dim hideColumns = "BillAmt"
            Dim SummaryColumns = ""
            Dim FillFooter = True
            Dim ReportID = "CustomerHistory"
            Dim ReportTitle = "CustomerHistory"

            Dim FinalSql = strsql.Replace("<SQLFIELDS>", ShowHideColumns)
            FinalSql = Replace(FinalSql, "<SQLGROUPBY>", OrderBy)
            ' The first replacement already removed every <SQLFIELDS>, so this second call finds
            ' nothing.
            FinalSql = FinalSql.Replace("<SQLFIELDS>", ShowHideColumns)

            Dim FilterCondition = ""

            Dim ExtraMinusFields = "CustomerHistory"

            ' Shows the progress window and pumps messages so its status text paints before the
            ' query blocks the UI thread.
            frmProgress.Show()
            frmProgress.lblStatus.Text = "Data fetch over . processing the data "
            Application.DoEvents()

            Dim rowFooter As New DataGridViewRow
            Dim sql As New sqlControl
            sql.Open(FinalSql)
            ' ColumnsToTotal is passed in two argument positions, and the footer row and totals
            ' are produced by FillReportManual.
            Call FillReportManual(dgvCustomerHistory, rowFooter, ColumnsToTotal, sql.bsData, ColumnsToTotal, hideColumns, "", "", SummaryColumns, FillFooter)
            frmProgress.lblStatus.Text = "Data processed ready to show "
            Application.DoEvents()
            frmProgress.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the mode-of-payment grid from a generated view for the ledger, one row per MOP,
    ''' totalling the bill amount and each payment-type column.
    ''' </summary>
    Public Sub FillMOPSummary(ByVal LedgerID As Long)
        Try
            If Val(LedgerID) = 0 Then Exit Sub
            Dim strTableName As String = CreateAutoViewMOPSummary(Val(LedgerID))
            Dim OrderBy As String = " Order By MOP "
            Dim ShowHideColumns As String = " Vchtype,MOP,BillAmt,Cash,CardAmount,CreditAmount,WalletsAmount,CouponsAmount,ChequeAmount,BankTransferAmount  "
            ' MOP is used as the row's unique id and VchTypeID is fixed at 0. This keeps the
            ' leading column layout shared with the other report grids.
            Dim strsql = "SELECT 'VoucherOpen' as OpenType, MOP as UniqueID, 0 as VchTypeID, 0 as sortno, 0 as column5, <SQLFIELDS> FROM " & strTableName & " <SQLGROUPBY>"

            Dim ColumnsToTotal As String = "BillAmt,Cash,CardAmount,CreditAmount,WalletsAmount,CouponsAmount,ChequeAmount,BankTransferAmount" 'Coma separated
            Dim hideColumns = "BillAmt,Cash,CardAmount,CreditAmount,WalletsAmount,CouponsAmount,ChequeAmount,BankTransferAmount"
            Dim SummaryColumns = ""
            Dim FillFooter = True
            Dim ReportID = "MOPSummary"
            Dim ReportTitle = "MOPSummary"

            Dim FinalSql = strsql.Replace("<SQLFIELDS>", ShowHideColumns)
            FinalSql = Replace(FinalSql, "<SQLGROUPBY>", OrderBy)
            FinalSql = FinalSql.Replace("<SQLFIELDS>", ShowHideColumns)

            Dim FilterCondition = ""

            Dim ExtraMinusFields = "MOPSummary"

            frmProgress.Show()
            frmProgress.lblStatus.Text = "Data fetch over . processing the data "
            Application.DoEvents()

            Dim rowFooter As New DataGridViewRow
            Dim sql As New sqlControl
            sql.Open(FinalSql)
            Call FillReportManual(dgvMOPList, rowFooter, ColumnsToTotal, sql.bsData, ColumnsToTotal, hideColumns, "", "", SummaryColumns, FillFooter)
            frmProgress.lblStatus.Text = "Data processed ready to show "
            Application.DoEvents()
            frmProgress.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the ledger statement for the given date range, one row per voucher, with debit and
    ''' credit columns and a running balance expression.
    ''' </summary>
    Public Sub FillLedger(ByVal LedgerID As Long, ByVal FromDate As Date, ByVal Todate As Date)

        Try
            If Val(LedgerID) = 0 Then Exit Sub
            Dim strTableName = CreateAutoViewLedgerwithopening(FromDate, Todate, Val(LedgerID))
            ' Groups lines into one row per voucher. The HAVING keeps only vouchers whose net,
            ' rounded to one decimal, is non-zero in either direction. For example, debit 100.04
            ' against credit 100 nets 0.04, rounds to 0.0 and is dropped.
            Dim OrderBy As String = "group by RefID ,VchTypeID,Vchno,VchDate,vchType,UserNarration,Name  having  round(Sum(AmountD)-Sum(AmountC) , 1)>0 or round(Sum(Amountc)-Sum(Amountd) , 1)>0  ORDER BY VchDate,refid,VchNo"

            ' The net of each voucher goes to exactly one side: debit 300 and credit 500 give
            ' Credit 200 and Debit 0.
            Dim ShowHideColumns As String = "VchNo as VoucherNo,VchDate as VoucherDate,VchType as VoucherType,UserNarration as UserNarration,Name as EmployeeName, " _
            & "(case when Sum(AmountD)-Sum(AmountC) > 0 then  Sum(AmountD)-Sum(AmountC) else 0 end) as  Debit," _
            & "(case when Sum(AmountD)-Sum(AmountC) < 0 then Sum(AmountC) - Sum(AmountD) else 0 end) as  Credit , " _
            & " <BALANCEQRY> as Balance "
            ' The opening-balance row gets sortno 0 and all other rows 1.
            Dim strsql = "SELECT 'VoucherOpen' as OpenType ,   RefID as UniqueID, VchTypeID,case when vchno='Opening' then 0 else 1 end as sortno  ,0 as column5, <SQLFIELDS> FROM " & strTableName & " <SQLGROUPBY>"

            Dim ColumnsToTotal As String = "Debit,Credit" 'Coma separated
            Dim hideColumns = "Debit,Credit,Balance"
            Dim SummaryColumns = "Debit,Credit"
            Dim FillFooter = True
            Dim ReportID = "Accounts"
            Dim ReportTitle = "Ledger"

            Dim FinalSql = strsql.Replace("<SQLFIELDS>", ShowHideColumns)
            FinalSql = Replace(FinalSql, "<SQLGROUPBY>", OrderBy)
            FinalSql = FinalSql.Replace("<SQLFIELDS>", ShowHideColumns)
            ' The search string includes the leading space before the placeholder, so the whole
            ' token with its space is swapped for the balance expression.
            FinalSql = Replace(FinalSql, " <BALANCEQRY>", GetBalanceQueryForLedgerReport())

            Dim FilterCondition = ""
            Dim ExtraMinusFields = "Ledger"

            frmProgress.Show()
            frmProgress.lblStatus.Text = "Data fetch over . processing the data "
            Application.DoEvents()

            Dim rowFooter As New DataGridViewRow
            Dim sql As New sqlControl
            sql.Open(FinalSql)

            ' Debit and Credit are both totalled and summarised in the footer.
            Call FillReportManual(dgvDetails, rowFooter, ColumnsToTotal, sql.bsData, ColumnsToTotal, hideColumns, "", "", SummaryColumns, FillFooter)

            frmProgress.lblStatus.Text = "Data processed ready to show "
            Application.DoEvents()
            frmProgress.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub LabelDCS3_Click(sender As Object, e As EventArgs) Handles LabelDCS3.Click

    End Sub

    Private Sub txtCustomer_TextChanged(sender As Object, e As EventArgs) Handles txtCustomer.TextChanged

    End Sub
End Class
