' Builds the dashboard's analysis and drill-down views from the sales, purchase, ledger and stock
' tables. FillAnalyseMe fills the analyser labels and charts for the form's mfromdate to MTodate
' range, and when tblSalesMerged exists it also fills a month-by-year sales grid and the top and
' dropped customer grids. The expiry and supplier buttons first switch tbDataDisplay to their tab.
' They then call a count routine, which sets a red badge label through a parameterised SqlCommand,
' and a fill routine, which loads a grid through loadcontrol and styles it with
' WindowStyles.GridDashBOard. Most queries splice the shared date fields into SQL text; only the
' count routines pass dates as typed parameters.
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions
Imports BarcodeFree
Imports DCSCustomControls.Resources

Partial Public Class frmDashBoard
    Inherits Form

    ''' <summary>
    ''' Runs a fixed series of queries on one sqlControl: new ledgers, sales from existing ledgers,
    ''' the 30-day average against today, and a 30-day chart. After that it checks for
    ''' tblSalesMerged and fills the three grids. Each Open replaces the previous result, so every
    ''' label reads its values straight after its own query.
    ''' </summary>
    Private Sub FillAnalyseMe()

        Try
            MstrDisplayType = "Bills On Hold"
            lblDisplayHeading.Text = "Bills On Hold"
            ' This one instance is reused for every query below, so a read must come before the
            ' next Open call.
            Dim systemdb As New sqlControl

            MstrDisplayType = "Analyse Me"
            lblAnalysisheading.Text = "Smart Business Analyser"
            ' Counts ledger accounts in account group 10 whose EntryDate, cast to a date, lies
            ' inside mfromdate..MTodate; the label calls these new customers.
            Dim str = " SELECT        COUNT(LID) AS Mycount             FROM dbo.tblLedger WHERE        (AccountGroupID = 10) AND (CONVERT(date, EntryDate, 102) BETWEEN '" & mfromdate & "' AND '" & MTodate & "')  "
            systemdb.Open(str)
            ' Val turns an empty or null count into 0, so a zero count takes the Else message.
            If Not systemdb.eof And Val(systemdb("Mycount")) > 0 Then
                LBLnEWcUSTOMER.Text = "You have Got " & systemdb("MyCount") & " new Customers. "
            Else
                LBLnEWcUSTOMER.Text = "Sorry You Couldn't get any New Customers. Plan Something new to attract New Customers"
            End If
            Dim mysql As String = ""


            ' The chart window starts seven days before mfromdate, e.g. a range from the 10th
            ' charts from the 3rd. Grouping by the raw EntryDate gives one bar per distinct
            ' EntryDate value.
            mysql = "SELECT        COUNT(LID) AS Mycount, EntryDate             FROM dbo.tblLedger WHERE        (AccountGroupID = 10) AND (CONVERT(date, EntryDate, 102) BETWEEN '" & DateAdd(DateInterval.Day, -7, mfromdate) & "' AND '" & MTodate & "') GROUP BY EntryDate"
            mdlGraph.FillGraph(ChartnewCustomers, mysql, "RangeColumn", "Date Wise new Customer", "EntryDate", "MyCount")

            ' Sums non-cancelled, non-held sales of voucher types whose ParentID is 1 inside the
            ' range. It keeps only ledgers whose EntryDate is outside the range, i.e. accounts
            ' created before or after it. Grouping by InvDate returns one row per invoice date,
            ' and the label reads the row current after Open.
            str = " SELECT        SUM(dbo.tblSales.BillAmt) AS BillAmt, dbo.tblVchType.ParentID, COUNT(dbo.tblSales.InvId) AS MyCount FROM            dbo.tblSales INNER JOIN dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblSales.Cancelled = 0) AND (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.InvDate BETWEEN '" & Format(mfromdate, "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "' ) AND  (dbo.tblSales.LedgerId IN (SELECT        LID FROM dbo.tblLedger WHERE        (CONVERT(date, EntryDate, 102) NOT BETWEEN '" & Format(mfromdate, "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "'))) GROUP BY dbo.tblVchType.ParentID, dbo.tblSales.InvDate HAVING        (dbo.tblVchType.ParentID = 1) "
            systemdb.Open(str)
            If Not systemdb.eof And Val(systemdb("Mycount")) > 0 Then
                lblrepeatCustomers.Text = "You have Got " & systemdb("MyCount") & " Sales Amounting Rs " & systemdb("BillAmt") & "  from Recurring Customers. "
            Else
                lblrepeatCustomers.Text = "Sorry You Couldn't get any Recurring Customers. Plan Something workout Schemes and SMS those to existing Customers"
            End If

            mysql = "SELECT        COUNT(LID) AS Mycount, EntryDate             FROM dbo.tblLedger WHERE        (AccountGroupID = 10) AND (CONVERT(date, EntryDate, 102) BETWEEN '" & DateAdd(DateInterval.Day, -7, mfromdate) & "' AND '" & MTodate & "') GROUP BY EntryDate"
            mdlGraph.FillGraph(chartRepeatcustomer, mysql, "RangeColumn", "Date Wise new Customer", "EntryDate", "MyCount")

            Dim AverageSaleValue As Double = 0


            ' The inner query totals sales per invoice date over the 30 days ending MTodate, and
            ' AVG averages those daily totals. Dates with no sales produce no row, so they do not
            ' pull the average down. Example: totals 1000, 2000 and 3000 on three dates give 2000.
            str = "SELECT        AVG(TotalBillAmt) AS TotalBillAmt FROM            (SELECT        SUM(dbo.tblSales.BillAmt) AS TotalBillAmt, dbo.tblSales.InvDate                           FROM            dbo.tblSales INNER JOIN                                                     dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID                           WHERE        (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.Cancelled = 0) AND (dbo.tblSales.InvDate BETWEEN '" & Format(MTodate.AddDays(-30), "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "')                           GROUP BY dbo.tblVchType.ParentID, dbo.tblSales.InvDate                           HAVING         (dbo.tblVchType.ParentID = 1)) AS derivedtbl_1"
            systemdb.Open(str)
            ' Format rounds to three decimals as text, which is then converted back into the
            ' Double; Val makes a null average 0.
            If Not systemdb.eof Then AverageSaleValue = Format(Val(systemdb("TotalBillAmt")), "#0.000")


            Dim TotalBillAmt As Double = 0
            ' Both bounds are MTodate, so this is the sales total for that single day only.
            str = "SELECT        SUM(dbo.tblSales.BillAmt) AS TotalBillAmt                           FROM            dbo.tblSales INNER JOIN                                                     dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID                           WHERE        (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.Cancelled = 0) AND (dbo.tblSales.InvDate BETWEEN '" & Format(MTodate, "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "')                           GROUP BY dbo.tblVchType.ParentID   HAVING         (dbo.tblVchType.ParentID = 1) "
            systemdb.Open(str)
            If Not systemdb.eof Then TotalBillAmt = Format(Val(systemdb("TotalBillAmt")), "#0.000")

            ' Example: average 2000 and today 1500 show a shortfall of 500.000. If today exceeds
            ' the average, the figure is negative.
            lblTodaysSales.Text = "You have a short of " & Format(AverageSaleValue - TotalBillAmt, "#0.000") & " bill on today compared to average Balance " & AverageSaleValue

            ' mstrCCIDsql is spliced between the date test and the next AND. It therefore has to
            ' be empty or a complete condition that starts with its own connector.
            mysql = "SELECT        dbo.tblSales.InvDate, SUM(dbo.tblSales.BillAmt) AS BillAmount  FROM            dbo.tblSales INNER JOIN dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID WHERE   (InvDate BETWEEN '" & Format(DateAdd(DateInterval.Day, -30, MTodate), "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "') " & mstrCCIDsql & " and     (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.Cancelled = 0) GROUP BY dbo.tblSales.InvDate, dbo.tblVchType.ParentID         HAVING(dbo.tblVchType.ParentID = 1)"
            mdlGraph.FillGraph(chartSales30Days, mysql, "RangeColumn", "Last 30 days Sales Graph", "InvDate", "BillAmount")

            ' Everything after this point needs tblSalesMerged; if the schema lists no such table,
            ' the method returns and the year and customer grids keep their old contents.
            systemdb.Open("SELECT *    FROM INFORMATION_SCHEMA.TABLES    WHERE TABLE_SCHEMA = 'dbo'   AND TABLE_NAME = 'tblSalesMerged'")
            If systemdb.eof() Then Exit Sub
            str = "Select        Month(invdate),year(invdate )              ,sum([BillAmt])         From [tblSalesMerged]   INNER Join                                                     dbo.tblVchType ON dbo.tblSalesmerged.VchTypeID = dbo.tblVchType.VchTypeID                           WHERE        (dbo.tblSalesmerged.blnHold = 0) And (dbo.tblSalesmerged.Cancelled = 0)                                 group by month(invdate ),year(invdate ) " & vbTab & "  Order by year(invdate ), month(invdate ) "
            ' Rebuilds the comparison grid from scratch: a month column plus three year columns
            ' whose headers are replaced by real years while rows are read.
            With dgvthisYearSalesVsLastYear
                .Columns.Clear()
                Dim dtmonth As New DataGridViewTextBoxColumn
                With dtmonth
                    .HeaderText = "Month"
                    .Name = "mymonth"
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.BackColor = Color.LightSkyBlue
                End With
                .Columns.Add(dtmonth)

                Dim dtyear1 As New DataGridViewTextBoxColumn
                With dtyear1
                    .HeaderText = "Year1"
                    .Name = "Year1"
                    .MinimumWidth = 100
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.BackColor = Color.LightSkyBlue
                End With
                .Columns.Add(dtyear1)

                Dim dtyear2 As New DataGridViewTextBoxColumn
                With dtyear2
                    .HeaderText = "Year2"
                    .Name = "Year2"
                    .MinimumWidth = 100
                    .ReadOnly = True
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.BackColor = Color.LightSkyBlue
                End With
                .Columns.Add(dtyear2)

                ' This variable holds the Year3 column, which takes any amount whose year matches
                ' neither the Year1 nor the Year2 header.
                Dim dtTotalWeight As New DataGridViewTextBoxColumn
                With dtTotalWeight
                    .HeaderText = "Year3"
                    .Name = "Year3"
                    .ReadOnly = True
                    .MinimumWidth = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.BackColor = Color.LightSkyBlue
                End With
                .Columns.Add(dtTotalWeight)



                dgvthisYearSalesVsLastYear.ColumnHeadersVisible = True
                Dim cGrid As New WindowStyles
                cGrid.GridDashBOard(dgvthisYearSalesVsLastYear)
                dgvthisYearSalesVsLastYear.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)


                str = "SELECT       month(invdate ) as MyMonth,year(invdate ) as MyYear     ,sum([BillAmt])   as BillAmt     FROM [tblSalesMerged] INNER JOIN                                                     dbo.tblVchType ON dbo.tblSalesmerged.VchTypeID = dbo.tblVchType.VchTypeID                           WHERE        (dbo.tblSalesmerged.blnHold = 0) AND (dbo.tblSalesmerged.Cancelled = 0)      group by month(invdate ),year(invdate ) " & vbTab & "  Order by year(invdate ), month(invdate )"
                systemdb.Open(str)
                ' The twelve month rows are added in calendar order, so month number n belongs to
                ' row index n - 1.
                .Rows.Add("January")
                .Rows.Add("February")
                .Rows.Add("March")
                .Rows.Add("April")
                .Rows.Add("May")
                .Rows.Add("June")
                .Rows.Add("July")
                .Rows.Add("August")
                .Rows.Add("September")
                .Rows.Add("October")
                .Rows.Add("November")
                .Rows.Add("December")
                ' Rows arrive ordered by year and then by month, so firstyear tracks the current
                ' year group. The first year seen becomes the Year1 header, and each later change
                ' of year rewrites the Year2 header. Example with 2023 and 2024 data: January 2023
                ' sets Year1 to 2023 and fills row 0 of Year1. January 2024 then sets Year2 to
                ' 2024 and fills row 0 of Year2.
                Dim firstyear As Integer = 0
                Do Until systemdb.eof
                    If firstyear = 0 Then
                        firstyear = systemdb("MyYear")
                        ' The header is set on the same column object that was added to the grid,
                        ' so the visible header changes at once. The comparisons below read it
                        ' back with Val.
                        dtyear1.HeaderText = systemdb("MyYear")
                    ElseIf firstyear = Val(systemdb("MyYear")) Then

                    Else
                        firstyear = systemdb("MyYear")
                        dtyear2.HeaderText = systemdb("MyYear")
                    End If
                    ' A linear search finds the row whose one-based position equals the month
                    ' number. Exit For stops after the single matching write.
                    For myrow = 1 To dgvthisYearSalesVsLastYear.Rows.Count - 1
                        If myrow = Val(systemdb("myMonth")) Then
                            If Val(systemdb("MyYear")) = Val(dtyear1.HeaderText) Then
                                ' Amounts are stored as text formatted with the application's
                                ' DCSApp.GBizAmt pattern.
                                .Item("Year1", myrow - 1).Value = Format(Val(systemdb("BillAmt")), DCSApp.GBizAmt)
                            ElseIf Val(systemdb("MyYear")) = Val(dtyear2.HeaderText) Then
                                .Item("Year2", myrow - 1).Value = Format(Val(systemdb("BillAmt")), DCSApp.GBizAmt)
                            Else
                                .Item("Year3", myrow - 1).Value = Format(Val(systemdb("BillAmt")), DCSApp.GBizAmt)
                            End If
                            Exit For
                        End If
                    Next
                    systemdb.MoveNext()
                Loop

                ' Returns the 100 parties with the highest total sales in tblSalesMerged. blnHold
                ' and Cancelled are in GROUP BY so that HAVING can filter on them. The correlated
                ' subquery gives each party's latest InvDate across every merged row, and the
                ' constant 0 supplies an ID column.
                str = "SELECT        TOP (100) 0 as ID, tblSalesMerged_1.Party, tblSalesMerged_1.MobileNo,  SUM(tblSalesMerged_1.BillAmt) AS SaleValue,                             (SELECT        MAX(InvDate) AS Expr1                               FROM            dbo.tblSalesMerged                                WHERE        (partyCode = tblSalesMerged_1.partyCode)) AS [LasttransDate],tblSalesMerged_1.partyCode FROM            dbo.tblSalesMerged AS tblSalesMerged_1 INNER JOIN                          dbo.tblVchType ON tblSalesMerged_1.VchTypeID = dbo.tblVchType.VchTypeID GROUP BY tblSalesMerged_1.Party, tblSalesMerged_1.MobileNo, tblSalesMerged_1.partyCode, dbo.tblVchType.ParentID, tblSalesMerged_1.blnHold, tblSalesMerged_1.Cancelled HAVING        (tblSalesMerged_1.Party <> '') AND (dbo.tblVchType.ParentID = 1) AND (tblSalesMerged_1.blnHold = 0) AND (tblSalesMerged_1.Cancelled = 0) ORDER BY SaleValue DESC"
                loadcontrol(dgvTopCustomers, str, False, False, True, True)
                dgvTopCustomers.ColumnHeadersVisible = True
                cGrid.GridDashBOard(dgvTopCustomers)
                dgvTopCustomers.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
                ' Dropped customers are parties whose latest invoice is earlier than one month
                ' before mfromdate; e.g. a range from 15 March uses 15 February as the cut-off.
                ' TOP 100 PERCENT returns every match, sorted by sales value and then by last
                ' date.
                str = "SELECT        TOP (100) PERCENT tblSalesMerged_1.Party, tblSalesMerged_1.MobileNo, tblSalesMerged_1.partyCode, SUM(tblSalesMerged_1.BillAmt) AS SaleValue,                              (SELECT        MAX(InvDate) AS Expr1                                FROM            dbo.tblSalesMerged                                WHERE        (partyCode = tblSalesMerged_1.partyCode)) AS [LasttransDate] FROM            dbo.tblSalesMerged AS tblSalesMerged_1 INNER JOIN                          dbo.tblVchType ON tblSalesMerged_1.VchTypeID = dbo.tblVchType.VchTypeID WHERE        ((SELECT        MAX(InvDate) AS Expr1                             FROM            dbo.tblSalesMerged AS tblSalesMerged_2                    WHERE        (partyCode = tblSalesMerged_1.partyCode)) < '" & mfromdate.AddMonths(-1) & "') GROUP BY tblSalesMerged_1.Party, tblSalesMerged_1.MobileNo, tblSalesMerged_1.partyCode, dbo.tblVchType.ParentID, tblSalesMerged_1.blnHold, tblSalesMerged_1.Cancelled HAVING        (tblSalesMerged_1.Party <> '') AND (dbo.tblVchType.ParentID = 1) AND (tblSalesMerged_1.blnHold = 0) AND (tblSalesMerged_1.Cancelled = 0) ORDER BY SaleValue DESC, [LasttransDate]"
                loadcontrol(dgvDroppedCustomers, str, False, False, True, True)
                dgvDroppedCustomers.ColumnHeadersVisible = True
                cGrid.GridDashBOard(dgvDroppedCustomers)
                dgvDroppedCustomers.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            End With

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnStockRequests_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStockRequests.Click

    End Sub
    ''' <summary>
    ''' Shows the expiry tab (index 6) and refreshes the red count badge before loading the detail
    ''' grid.
    ''' </summary>
    Private Sub btnItemExpired_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnItemExpired.Click
        Try
            tbDataDisplay.SelectedIndex = 6
            tbDataDisplay.Visible = True
            countexpiryitemshow()
            fillexpireditemshow()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub
    ''' <summary>
    ''' Lists stock batches of expiry-tracked items that still hold a non-zero quantity. The list is
    ''' sorted by expiry date and then item code.
    ''' </summary>
    Private Sub fillexpireditemshow()

        Try
            MstrDisplayType = "Expired Items"
            ' The first part keeps batches where DATEDIFF(day, MTodate, Expirydate) is under 60;
            ' e.g. MTodate 1 January and expiry 15 February give 45, so the batch is listed. The
            ' second part keeps batches whose expiry is on or before MTodate.
            Dim cmd As String = "Select  a.ItemCode,a.ItemName,b.BatchCode,b.Expirydate,b.ActiveStatus,b.Qty from tblItemMaster a,tblItemStock b where a.ItemID=b.ItemID and DATEDIFF(day, '" & MTodate & "', b.Expirydate) < 60 and a.blnExpiry=1 and b.qty <> 0 " & vbLf &
                                "                                 UNION ALL " & vbLf &
                                "                                 Select  a.ItemCode,a.ItemName,b.BatchCode,b.Expirydate,b.ActiveStatus,b.Qty from tblItemMaster a,tblItemStock b where a.ItemID=b.ItemID and '" & MTodate & "' >= b.Expirydate and a.blnExpiry=1 and b.qty <> 0 " & vbLf &
                                "                                 Order By b.Expirydate, a.ItemCode "
            loadcontrol(dgvExpiryItems, cmd, False, False, True, True)
            dgvExpiryItems.ColumnHeadersVisible = True
            Dim cGrid As New WindowStyles
            cGrid.GridDashBOard(dgvExpiryItems)
            dgvExpiryItems.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            tbDataDisplay.SelectedIndex = 6
        Catch ex As Exception

        End Try
    End Sub
    Private Function expriedItemgrid() As DataTable

    End Function
    ''' <summary>
    ''' Counts the same kind of batches as the expiry grid, but uses a window of under 62 days,
    ''' measured from DCSApp.AppDate rather than MTodate.
    ''' </summary>
    Private Sub countexpiryitemshow()
        ' Formatting to day-month-year text and converting back to Date drops any time of day
        ' before the value is used as the parameter.
        Dim nowdate As Date = Format(DCSApp.AppDate, "dd-MMM-yyyy")
        ' The database name is the current company code and the server comes from the
        ' SQLServerName setting, so counts follow whichever company is open.
        Dim connectionstr As String = "password=<password>;User ID=sa;Initial Catalog=" & DCSApp.CompanyCode & ";Data Source=" & My.Settings.SQLServerName

        Try ' will perform the following actions
            Dim dt As New DataTable
            Using con As New SqlConnection(connectionstr)
                con.Open()       ' open connection
                ' The date is passed as a typed SqlDbType.Date parameter, so it does not depend on
                ' how dates are written as text.
                Using cmd As New SqlCommand("select count(*) as Mycount from tblItemMaster a,tblItemStock b where a.ItemID=b.ItemID and DATEDIFF(day, @nowdate, b.Expirydate) < 62 and a.blnexpiry=1 and b.qty < > 0", con)
                    cmd.Parameters.Add("@nowdate", SqlDbType.Date).Value = nowdate
                    Dim adapter As New SqlDataAdapter(cmd)
                    adapter.Fill(dt)
                    ' COUNT(*) always returns exactly one row, so Rows(0) exists even when no
                    ' batch matches.
                    lblItemexpired.Text = dt.Rows(0)("Mycount").ToString()
                    lblItemexpired.BackColor = Color.Red
                    lblItemexpired.ForeColor = Color.Yellow
                    con.Close()
                End Using     ' close the connection
            End Using
        Catch ex As Exception ' display any connection error
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Counts purchase rows in mfromdate..MTodate that have a matching ledger. Each purchase counts
    ''' once, so a supplier with three purchases adds three.
    ''' </summary>
    Private Sub countsuppliervisited()
        nowdate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
        Dim connectionstr As String = "password=<password>;User ID=sa;Initial Catalog=" & DCSApp.CompanyCode & ";Data Source=" & My.Settings.SQLServerName

        Try ' will perform the following actions
            Dim dt As New DataTable
            Using con As New SqlConnection(connectionstr)
                con.Open()       ' open connection
                ' CAST to date drops the time part, so purchases at any time on either end date
                ' are included.
                Using cmd As New SqlCommand("select count(*) As totlcount from tblPurchase a, tblLedger b where a.LedgerId=b.LID And CAST( a.InvDate As Date ) between (@fromdate) and (@todate) ", con)
                    cmd.Parameters.Add("@fromdate", SqlDbType.Date).Value = mfromdate
                    cmd.Parameters.Add("@todate", SqlDbType.Date).Value = MTodate
                    Dim adapter As New SqlDataAdapter(cmd)
                    adapter.Fill(dt)
                    lblSuppliervisted.Text = dt.Rows(0)("totlcount").ToString()
                    lblSuppliervisted.BackColor = Color.Red
                    lblSuppliervisted.ForeColor = Color.Yellow
                    con.Close()
                End Using     ' close the connection
            End Using
        Catch ex As Exception ' display any connection error
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows tab 7, then refreshes the supplier count badge and loads the supplier list, chart and
    ''' footers.
    ''' </summary>
    Private Sub btnSupplierVisited_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSupplierVisited.Click
        Try
            tbDataDisplay.SelectedIndex = 7
            tbDataDisplay.Visible = True

            countsuppliervisited()
            fillvisitedsupplshow()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub
    Private Function suppliervisitGrid() As DataTable
        Try
            Dim cmd As String = "Select b.LName as Supplier, b.LAliasName, b.Address, b.Email, b.MobileNo, b.Area, b.Phone from tblPurchase a, tblLedger b where a.LedgerId=b.LID And CAST( a.InvDate As Date ) between cast('" & mfromdate & "' As Date) and cast('" & MTodate & "' As Date);"
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Loads the suppliers behind each purchase in the range into dgvDisplay, charts daily purchase
    ''' values and fills two footer totals. It finishes by selecting tab 2.
    ''' </summary>
    Private Sub fillvisitedsupplshow()

        Try
            MstrDisplayType = "Visited Suppliers"
            lblDisplayHeading.Text = "Suppliers Visited"
            ' There is one row per purchase, so a supplier appears once for every purchase in the
            ' range, sorted by invoice date.
            Dim cmd As String = "Select b.LName as SupplierCode, b.LAliasName as SupplierName, b.Address, b.Email, b.MobileNo, b.Area, b.Phone from tblPurchase a, tblLedger b where a.LedgerId=b.LID And a.InvDate between ('" & mfromdate & "') and ('" & MTodate & "') order by InvDate"
            loadcontrol(dgvDisplay, cmd, False, False, True, True)
            dgvDisplay.ColumnHeadersVisible = True
            Dim cGrid As New WindowStyles
            cGrid.GridDashBOard(dgvDisplay)
            dgvDisplay.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)

            ' Only voucher types whose ParentID is 2 are kept. The date test sits in the join
            ' condition, which for an inner join filters rows the same way a WHERE would.
            Dim Mystr As String = "SELECT        InvDate, SUM(BillAmt) AS Value FROM            dbo.tblPurchase INNER JOIN dbo.tblVchType ON dbo.tblPurchase.VchTypeID = dbo.tblVchType.VchTypeID and InvDate between ('" & mfromdate & "') and ('" & MTodate & "')  GROUP BY InvDate, ParentID  HAVING        (dbo.tblVchType.ParentID = 2)  order by invdate   "
            mdlGraph.FillGraph(chartDisplay, Mystr, "RangeColumn", "DateWise Supplier Visit", "InvDate", "Value")


            Dim SystemDB As New sqlControl
            ' Returns a single aggregate row with the number of purchases and their total BillAmt
            ' for the same range and voucher group.
            SystemDB.Open("SELECT        COUNT(dbo.tblPurchase.InvNo) AS Count, SUM(dbo.tblPurchase.BillAmt) AS Value FROM            dbo.tblPurchase INNER JOIN                          dbo.tblVchType ON dbo.tblPurchase.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVchType.ParentID = 2) and InvDate between ('" & mfromdate & "') and ('" & MTodate & "') ")

            ' All four footer pairs are blanked first so that text from a previously shown view
            ' does not remain; only pairs 3 and 4 are refilled here.
            lblFooter4.Text = ""
            txtFooter4.Text = ""
            lblFooter3.Text = ""
            txtFooter3.Text = ""
            lblFooter2.Text = ""
            txtFooter2.Text = ""
            lblFooter1.Text = ""
            txtFooter1.Text = ""
            lblFooter4.Text = "Total Purchase"
            txtFooter4.Text = SystemDB("Value")
            lblFooter3.Text = "Count"
            txtFooter3.Text = SystemDB("Count")
            tbDataDisplay.SelectedIndex = 2

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnsettings_Click(sender As Object, e As EventArgs)
    End Sub


End Class
