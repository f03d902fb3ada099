' Drives the dashboard form: a trackbar picks a reporting window that is held in mfromdate and
' MTodate, and the button handlers switch tabs and run the fill routines that read those two
' fields. Each fill routine builds a SQL string with the window and the mstrCCIDsql filter spliced
' in, runs it through sqlControl or loadcontrol, and pushes the results into text boxes, grids or
' charts via FillGraph. Because every query reads mfromdate and MTodate, the trackbar must have
' set them before any fill runs. Handlers mostly catch exceptions, either showing the message or
' discarding it.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmDashBoard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one line series per distinct category in the result, so the chart ends up with as
    ''' many series as there are distinct category values.
    ''' </summary>
    Private Sub SampleChart1()

        Dim mstrSql As String = ""
        mstrSql = "SELECT        TOP (100) PERCENT dbo.tblCategories.Category, MONTH(dbo.tblSales.InvDate) AS InvDate, COUNT(dbo.tblCategories.Category) AS profit FROM            dbo.tblSales INNER JOIN                          dbo.tblSalesItem ON dbo.tblSales.InvId = dbo.tblSalesItem.InvID INNER JOIN                          dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN                          dbo.tblItemMaster ON dbo.tblSalesItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN                          dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID GROUP BY dbo.tblCategories.Category, MONTH(dbo.tblSales.InvDate) ORDER BY InvDate, dbo.tblCategories.Category"

        ' Two branches joined by UNION: per-invoice totals of profit and of bill amount from
        ' ProfitStatement, restricted to voucher types whose ParentID is 1, are summed per InvDate
        ' and labelled 'Profit' or 'SalesValue'. The different labels keep the branches' rows
        ' apart during UNION's duplicate removal. Each branch is capped at 30 rows.
        mstrSql = "Select Top(30)  'Profit' as category,  " &
                  "  InvDate, SUM(pROfIT) AS Profit FROM            " &
                  "(SELECT DISTINCT TOP (100) PERCENT SUM(dbo.ProfitStatement.profit) AS pROfIT, dbo.ProfitStatement.InvNo, dbo.tblVchType.ParentID, dbo.ProfitStatement.InvDate" &
                  " FROM            dbo.ProfitStatement INNER JOIN " &
                  "                                                     dbo.tblVchType ON dbo.ProfitStatement.VchTypeID = dbo.tblVchType.VchTypeID" &
                  " GROUP BY dbo.ProfitStatement.InvNo, dbo.tblVchType.ParentID, dbo.ProfitStatement.InvDate " &
                  "HAVING         (dbo.tblVchType.ParentID = 1)) AS derivedtbl_1" &
                  " GROUP BY InvDate Union Select Top(30)  'SalesValue' as category,  " &
                  "  InvDate, SUM(pROfIT) AS Profit FROM            " &
                  "(SELECT DISTINCT TOP (100) PERCENT SUM(dbo.ProfitStatement.BillAmt) AS pROfIT, dbo.ProfitStatement.InvNo, dbo.tblVchType.ParentID, dbo.ProfitStatement.InvDate " &
                  " FROM            dbo.ProfitStatement INNER JOIN " &
                  "                                                    dbo.tblVchType ON dbo.ProfitStatement.VchTypeID = dbo.tblVchType.VchTypeID" &
                  "                           GROUP BY dbo.ProfitStatement.InvNo, dbo.tblVchType.ParentID, dbo.ProfitStatement.InvDate " &
                  "                          HAVING         (dbo.tblVchType.ParentID = 1)) AS derivedtbl_1" &
                  " GROUP BY InvDate " &
                  "ORDER BY category"
        ' The query is run once, and the LINQ queries below read the returned DataTable in memory.
        Dim mysql As New sqlControl
        mysql.Open(mstrSql)
        Dim dt As DataTable = mysql.sqlDT
        ' With the query above, this yields the two labels 'Profit' and 'SalesValue'. Distinct
        ' keeps series names unique, so the Series.Add below cannot meet a name that is already in
        ' use.
        Dim qbrcategoryList As List(Of String) = (From p In dt Select p.Field(Of String)("Category")).Distinct.ToList
        ' Drops the chart's single existing series only when exactly one is present. With any
        ' other count, no series is removed before new ones are added.
        If Chart1.Series.Count = 1 Then Chart1.Series.Remove(Chart1.Series(0))
        For Each cn As String In qbrcategoryList
            ' Rows for this category are ordered by InvDate so the line's points run in date
            ' order.
            Dim myProfit() As Integer = (From p In dt Where p.Field(Of String)("Category") = cn Order By p.Field(Of Integer)("InvDate") Select p.Field(Of Integer)("profit")).ToArray
            Dim myinvDate() As Integer = (From p In dt Where p.Field(Of String)("Category") = cn Order By p.Field(Of Date)("InvDate") Select p.Field(Of Integer)("profit")).ToArray
            ' Each series is named after its category, so the following Item(cn) lookups resolve
            ' to the series just added.
            Chart1.Series.Add(New Series(cn))
            Chart1.Series.Item(cn).IsValueShownAsLabel = True
            Chart1.Series.Item(cn).BorderWidth = 3
            Chart1.Series.Item(cn).ChartType = SeriesChartType.Line
            Chart1.Series.Item(cn).Points.DataBindXY(myProfit, myinvDate)
        Next
        Chart1.Legends(0).Enabled = True
    End Sub

    Private Sub FillUserActivity()
    End Sub
    ''' <summary>
    ''' Fills the statistics tab: a grid of transaction counts and totals for the selected window,
    ''' then a sales chart for the 20 days up to MTodate.
    ''' </summary>
    Public Sub FilltransactionStatistics()
        Try
            Dim mstrSql As String = ""
            ' Three UNIONed blocks tagged MyIndex 1 (sales), 2 (purchases) and 3 (account
            ' vouchers), each grouped by payment mode and parent voucher type name. Held or
            ' cancelled rows are excluded by the HAVING clauses. Ordering by MyIndex keeps sales
            ' first, purchases second and vouchers last in the grid. Vouchers have no payment mode
            ' or discount, so they report 'NA' and 0.
            mstrSql = "SELECT        TOP (100) PERCENT MyIndex, VchType, Nos, MOP, Discount, BillValue, LastBilled" &
                     " FROM            (SELECT        1 AS MyIndex, COUNT(*) AS Nos, SUM(dbo.tblSales.BillAmt) AS BillValue, dbo.tblSales.MOP, MAX(dbo.tblSales.BillTime) AS LastBilled, SUM(dbo.tblSales.Discount) AS Discount," &
                                " tblVchType_1.VchType" &
                                 " FROM            dbo.tblSales INNER JOIN dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN " &
                                 " dbo.tblVchType AS tblVchType_1 ON dbo.tblVchType.ParentID = tblVchType_1.VchTypeID" &
                     " where  (InvDate BETWEEN '" & Format(mfromdate, "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "') " & mstrCCIDsql &
                                     " GROUP BY dbo.tblSales.MOP, tblVchType_1.VchType, dbo.tblSales.Cancelled, dbo.tblSales.blnHold " &
                     "HAVING         (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.Cancelled = 0)" &
                     "UNION " &
                     " SELECT        2 AS MyIndex, COUNT(*) AS Nos, SUM(dbo.tblPurchase.BillAmt) AS BillValue, dbo.tblPurchase.MOP, MAX(dbo.tblPurchase.BillTime) AS LastBilled, SUM(dbo.tblPurchase.Discount) AS Discount," &
                     "         tblVchType_1.VchType" &
                     "                           FROM            dbo.tblPurchase INNER JOIN " &
                     " dbo.tblVchType AS tblVchType_3 ON dbo.tblPurchase.VchTypeID = tblVchType_3.VchTypeID INNER JOIN dbo.tblVchType AS tblVchType_1 ON tblVchType_3.ParentID = tblVchType_1.VchTypeID" &
                     " where  (InvDate BETWEEN '" & Format(mfromdate, "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "') " & mstrCCIDsql &
                                     " GROUP BY dbo.tblPurchase.MOP, tblVchType_1.VchType, dbo.tblPurchase.Cancelled, dbo.tblPurchase.blnHold HAVING        (dbo.tblPurchase.blnHold = 0) AND (dbo.tblPurchase.Cancelled = 0) " &
                     " UNION  " &
                     " SELECT        3 AS MyIndex, COUNT(*) AS Nos, SUM(dbo.tblAccVoucher.BillAmt) AS BillValue, 'NA' AS MOP, MAX(dbo.tblAccVoucher.BillTime) AS LastBilled, 0 AS Discount, tblVchType_1.VchType" &
                     " FROM            dbo.tblAccVoucher INNER JOIN dbo.tblVchType AS tblVchType_2 ON dbo.tblAccVoucher.VchTypeID = tblVchType_2.VchTypeID INNER JOIN dbo.tblVchType AS tblVchType_1 ON tblVchType_2.ParentID = tblVchType_1.VchTypeID   " &
                                 " where  (InvDate BETWEEN '" & Format(mfromdate, "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "')  " & " " & mstrCCIDsql & "   " &
                                 " GROUP BY tblVchType_1.VchType, dbo.tblAccVoucher.Cancelled, dbo.tblAccVoucher.blnHold HAVING        (dbo.tblAccVoucher.Cancelled = 0) AND (dbo.tblAccVoucher.blnHold = 0)) AS derivedtbl_1 " &
                               "        ORDER BY MyIndex"
            ' The same SQL string is passed to loadcontrol, which fills dgvtransStat.
            loadcontrol(dgvtransStat, mstrSql, False, False, False, True)

            dgvtransStat.ColumnHeadersVisible = True
            Dim mystyle As New WindowStyles
            mystyle.GridDashBOard(dgvtransStat)
            dgvtransStat.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            ' The window starts 20 days before MTodate and ends on MTodate, both ends inclusive
            ' under BETWEEN. The window is independent of mfromdate, and totals are summed per
            ' invoice date for ParentID 1 voucher types.
            mstrSql = "SELECT        dbo.tblSales.InvDate, SUM(dbo.tblSales.BillAmt) AS BillAmount " &
                      " FROM            dbo.tblSales INNER JOIN dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID" &
                      " WHERE   (InvDate BETWEEN '" & Format(DateAdd(DateInterval.Day, -20, MTodate), "dd/MMM/yyyy") & "' AND '" & Format(MTodate, "dd/MMM/yyyy") & "') " & mstrCCIDsql & " and     (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.Cancelled = 0) " &
                      "GROUP BY dbo.tblSales.InvDate, dbo.tblVchType.ParentID " &
                      "        HAVING(dbo.tblVchType.ParentID = 1)"
            ' InvDate supplies the X values and BillAmount the Y values of chartSales.
            FillGraph(chartSales, mstrSql, "RangeColumn", "Last 20 days Sales Graph", "InvDate", "BillAmount")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Maps trackbar positions 0 to 3 to today and to the last 7, 15 and 30 days, all ending at
    ''' DCSApp.AppDate. Any other position matches no case and leaves the dates and heading as they
    ''' were.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        Try
            Select Case TrackBar1.Value
                Case 0
                    lbldate.Text = "Todays DashBoard "
                    ' Both ends are the application date, formatted as day-month-year text.
                    mfromdate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                    MTodate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                Case 1
                    lbldate.Text = "Last 7 Days DashBoard "
                    ' Formatting then converting back with CDate drops any time part before
                    ' subtracting days. Here the start is 7 days before AppDate, so an inclusive
                    ' BETWEEN on these bounds covers 8 calendar days.
                    mfromdate = DateAdd(DateInterval.Day, -7, CDate(Format(DCSApp.AppDate, "dd-MMM-yyyy")))
                    MTodate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                Case 2
                    mfromdate = DateAdd(DateInterval.Day, -15, CDate(Format(DCSApp.AppDate, "dd-MMM-yyyy")))
                    MTodate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                    lbldate.Text = "Last 15 Days DashBoard "
                Case 3
                    mfromdate = DateAdd(DateInterval.Day, -30, CDate(Format(DCSApp.AppDate, "dd-MMM-yyyy")))
                    MTodate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                    lbldate.Text = "Last 30 Days DashBoard "
            End Select
            ' Shows the chosen window as start->end, using whatever text form the two fields
            ' convert to.
            lbldatePeriod.Text = mfromdate & "->" & MTodate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' SampleChart runs before the Try block, so an exception from it is not caught by this
    ''' handler's MsgBox.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        SampleChart()
        Try
            FillUserActivity()
            FillBankCashReceivablePayable()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Switches to the first tab and refreshes the sales graph and cash figures. The display type
    ''' is set to "Home" only if both fills return without throwing.
    ''' </summary>
    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles btnHome.Click
        Try
            tbDataDisplay.SelectedIndex = 0
            FillSalesGraph()
            fillcashInflowOutflow()
            MstrDisplayType = "Home"
            lblDisplayHeading.Text = MstrDisplayType
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try


    End Sub

    ''' <summary>
    ''' Computes cash position for account group 17 over the selected window. The opening balance is
    ''' debits minus credits before mfromdate, and the inflow and outflow are debit and credit sums
    ''' inside the window. The closing balance is derived from these three, then sale value and
    ''' profit come from ProfitStatement.
    ''' </summary>
    Private Sub fillcashInflowOutflow()
        Try
            Dim mysql As New sqlControl
            Dim mysql1 As New sqlControl
            Dim mysql2 As New sqlControl
            ' Defaults are set first so every box shows zero when a query returns no rows.
            txtCashInflow.Text = "0.000"
            txtCashOutflow.Text = "0.000"
            txtCashClosingBalance.Text = "0.000"
            txtCashOpBalance.Text = "0.000"
            txtSaleValue.Text = "0.000"
            txtProfitAmount.Text = "0.000"
            ' Vouchers are joined through their debit ledger (DrLID), and only non-optional
            ' entries count. AmountD sums as inflow and AmountC as outflow.
            mysql.Open("SELECT        dbo.tblAccountGroup.AccountGroup, SUM(dbo.tblVoucher.AmountD) AS CashInflow, SUM(dbo.tblVoucher.AmountC) AS cashOutFlow, dbo.tblAccountGroup.AccountGroupID" &
                                " FROM            dbo.tblVoucher INNER JOIN " &
                                "                        dbo.tblLedger ON dbo.tblVoucher.DrLID = dbo.tblLedger.LID INNER JOIN " &
                                "                         dbo.tblAccountGroup ON dbo.tblLedger.AccountGroupID = dbo.tblAccountGroup.AccountGroupID" &
                                " WHERE        ( optional=0 and dbo.tblVoucher.VchDate BETWEEN CONVERT(DATETIME, '" & mfromdate & "', 102) AND CONVERT(DATETIME, '" & MTodate & "', 102)) " & mstrCCIDsql &
                                " AND (dbo.tblAccountGroup.AccountGroupID = 17)" &
                                " GROUP BY dbo.tblAccountGroup.AccountGroup, dbo.tblAccountGroup.AccountGroupID")
            ' Same join and filters, but the date condition is strictly before mfromdate. That
            ' makes the result the balance carried into the window.
            mysql1.Open("SELECT        dbo.tblAccountGroup.AccountGroup, SUM(dbo.tblVoucher.AmountD) - SUM(dbo.tblVoucher.AmountC) AS OpeningCash, dbo.tblAccountGroup.AccountGroupID" &
                                " FROM            dbo.tblVoucher INNER JOIN " &
                                "                        dbo.tblLedger ON dbo.tblVoucher.DrLID = dbo.tblLedger.LID INNER JOIN " &
                                "                         dbo.tblAccountGroup ON dbo.tblLedger.AccountGroupID = dbo.tblAccountGroup.AccountGroupID" &
                                " WHERE        ( optional=0 and dbo.tblVoucher.VchDate < CONVERT(DATETIME, '" & mfromdate & "', 102) ) " & mstrCCIDsql &
                                " AND (dbo.tblAccountGroup.AccountGroupID = 17)" &
                                " GROUP BY dbo.tblAccountGroup.AccountGroup, dbo.tblAccountGroup.AccountGroupID")
            If Not mysql1.eof Then
                txtCashOpBalance.Text = FormatAmt(mysql1("OpeningCash"), "")
            End If
            If Not mysql.eof Then
                txtCashInflow.Text = FormatAmt(mysql("CashInflow"), "#0.00")
                txtCashOutflow.Text = FormatAmt(mysql("Cashoutflow"), "#0.00")
            End If
            ' Closing balance is opening plus inflow minus outflow, computed from the displayed
            ' text with Val. For example, opening 1000, inflow 500 and outflow 200 give 1300.
            txtCashClosingBalance.Text = Val(txtCashOpBalance.Text) + Val(txtCashInflow.Text) - Val(txtCashOutflow.Text)

            ' The first reader is closed before the same sqlControl instance is reused for the
            ' next query.
            mysql.Close()
            ' The query groups by InvDate, so each row holds one day's totals rather than a single
            ' total for the whole window. mstrCCIDsql is appended after the HAVING condition here,
            ' not after a WHERE.
            mysql.Open("  SELECT        SUM(BillAmt) AS BillAmt, SUM(profit) AS profit, InvDate" &
                                   " FROM dbo.ProfitStatement " &
                                   " GROUP BY InvDate " &
                                   "            HAVING InvDate  BETWEEN CONVERT(DATETIME, '" & mfromdate & "', 102) AND CONVERT(DATETIME, '" & MTodate & "', 102) " & mstrCCIDsql)


            If Not mysql.eof Then
                txtSaleValue.Text = FormatAmt(mysql("BillAmt"), "#0.00")
                txtProfitAmount.Text = FormatAmt(mysql("Profit"), "#0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches to the statistics tab and shows the AppStarting cursor while
    ''' FilltransactionStatistics runs. FilltransactionStatistics handles its own exceptions.
    ''' </summary>
    Private Sub ButStatistics_Click(sender As Object, e As EventArgs) Handles ButStatistics.Click
        Try
            tbDataDisplay.SelectedIndex = 1
            Me.Cursor = Cursors.AppStarting
            FilltransactionStatistics()
            MstrDisplayType = "Statistics"
            Me.Cursor = Cursors.Default
            lblDisplayHeading.Text = MstrDisplayType
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The heading copies whatever MstrDisplayType holds after Fillcheques returns, since this
    ''' handler does not set that field itself.
    ''' </summary>
    Private Sub btnCheques_Click(sender As Object, e As EventArgs) Handles btnCheques.Click
        Try
            Me.Cursor = Cursors.AppStarting
            Fillcheques()
            Me.Cursor = Cursors.Default
            lblDisplayHeading.Text = MstrDisplayType
        Catch ex As Exception

        End Try
    End Sub




    ''' <summary>
    ''' Fills the third tab with held sales bills and a per-user chart of their value, then shows
    ''' open order totals in the footer.
    ''' </summary>
    Private Sub FillBillsOnHold()
        Try
            MstrDisplayType = "Bills On Hold"
            lblDisplayHeading.Text = "Bills On Hold"

            ' Lists sales that are on hold, not cancelled, not converted (a null BlnConverted
            ' counts as 0) and of ParentID 1 voucher type within the window. Rows are sorted
            ' newest first by SortNumber. Date and time are cast to text for display.
            Dim mstrSql As String = " SELECT        TOP (100) PERCENT  dbo.tblUserMaster.UserName, CAST(tblSales.InvDate AS varchar(11)) AS InvDate, CONVERT(varchar,tblSales.BillTime,8) as BillTime, tblSales.BillAmt, tblSales.MobileNo, " &
                         "                         tblSales.partyCode, dbo.tblVchType.ParentID FROM            dbo.tblSales AS tblSales INNER JOIN " &
                         "                         dbo.tblUserMaster ON tblSales.UserID = dbo.tblUserMaster.UserID INNER JOIN " &
                         "                         dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (ISNULL(tblSales.BlnConverted, 0) = 0) AND (tblSales.Cancelled = 0) AND (tblSales.blnHold = 1) AND (tblSales.InvDate BETWEEN '" & mfromdate & "' AND '" & MTodate & "') AND (tblSales.blnHold = 1) AND (dbo.tblVchType.ParentID = 1) ORDER BY tblSales.SortNumber DESC"
            loadcontrol(dgvDisplay, mstrSql, False, False, True, True)

            dgvDisplay.ColumnHeadersVisible = True
            Dim mystyle As New WindowStyles
            mystyle.GridDashBOard(dgvDisplay)
            dgvDisplay.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            ' Uses the same filters as the grid query, but sums BillAmt per user for the chart.
            Dim mysql As String = "SELECT        TOP (100) PERCENT SUM(tblSales.BillAmt) AS Value, dbo.tblUserMaster.UserName FROM            dbo.tblSales AS tblSales INNER JOIN" &
                                  " dbo.tblUserMaster ON tblSales.UserID = dbo.tblUserMaster.UserID INNER JOIN   dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (ISNULL(tblSales.BlnConverted, 0) = 0) AND (tblSales.Cancelled = 0) AND (tblSales.blnHold = 1) AND (tblSales.InvDate BETWEEN '" & mfromdate & "' AND '" & MTodate & "') AND (tblSales.blnHold = 1) AND (dbo.tblVchType.ParentID = 1) GROUP BY dbo.tblUserMaster.UserName"
            FillGraph(chartDisplay, mysql, "RangeColumn", "User Wise bills on hold", "UserName", "Value")

            Dim mysql1 As New sqlControl
            ' Counts and totals orders of ParentID 14 voucher types that are not yet converted and
            ' whose EffectiveDate is on or after the application date. The selected window does
            ' not apply here.
            mysql1.Open("SELECT        COUNT(dbo.tblOrder.InvNo) AS Count, SUM(dbo.tblOrder.BillAmt) AS Value FROM            dbo.tblOrder INNER JOIN " &
                        "                         dbo.tblVchType ON dbo.tblOrder.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (ISNULL(dbo.tblOrder.BlnConverted, 0) = 0) AND (dbo.tblVchType.ParentID = 14) AND (dbo.tblOrder.EffectiveDate >= CONVERT(DATETIME, '" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "', 102))")

            ' All four footer pairs are cleared first; only footers 4 and 3 are refilled, so
            ' footers 1 and 2 stay blank on this view.
            lblFooter4.Text = ""
            txtFooter4.Text = ""

            lblFooter3.Text = ""
            txtFooter3.Text = ""


            lblFooter2.Text = ""
            txtFooter2.Text = ""

            lblFooter1.Text = ""
            txtFooter1.Text = ""

            lblFooter4.Text = "Total Order"
            ' Reads Value and Count from the order query's result.
            txtFooter4.Text = mysql1("Value")
            lblFooter3.Text = "Number Of Orders"
            txtFooter3.Text = mysql1("Count")
            tbDataDisplay.SelectedIndex = 2

        Catch ex As Exception

        End Try
    End Sub

End Class
