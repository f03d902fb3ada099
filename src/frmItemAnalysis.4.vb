' Loads the views of an item analysis form when one of its tabs is selected. The selection handler
' reads the chosen item id (held in txtsearch.Tag), the voucher type, the cost centre and the
' batch, and turns them into SQL filter fragments. It then fills the chart or grid that belongs to
' the selected tab. Chart tabs pass GraphGenerated a single string: a query followed by
' tilde-separated settings. Grid tabs fill a SQL template, open it through sqlControl and hand the
' bound data to FillReportManual while frmProgress shows status text. Clearing the search box sets
' Tag back to 0, and the item-dependent tabs then return without loading.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmItemAnalysis
    Inherits System.Windows.Forms.Form

#Region "Private"

#End Region

#Region "Fuctions and procedures"
    ''' <summary>
    ''' Builds every filter fragment first, then branches on the selected tab. Each fragment starts
    ''' with " and " so it can be appended directly after an existing WHERE clause. A fragment stays
    ''' empty when its combo shows "&lt;All&gt;" or has no selection.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        Dim xAddGodownWhare As String, xAddBatch As String, xAddVchtype As String, xSearchName As String
        Dim xAddGodownWhareP As String, xAddItem As String
        Dim xCostCentreID As String = ""
        xSearchName = ""

        xAddGodownWhare = ""
        xAddBatch = ""
        xAddVchtype = ""
        xAddGodownWhareP = ""
        xAddItem = ""
        ' A Tag of 0 means no item is chosen, so the item filters for both sales and purchase
        ' items stay empty. xSearchName receives the Tag value, not the typed text, and is later
        ' passed to spSalesVsPurchase.
        If Val(txtsearch.Tag) <> 0 Then
            xAddItem = " and tblsalesItem.ItemId =" & Val(txtsearch.Tag)
            xAddGodownWhareP = " and tblPurchaseItem.ItemId =" & Val(txtsearch.Tag)
            xSearchName = txtsearch.Tag
        End If

        ' "<All>" is the no-filter entry. The SelectedIndex check is needed because ItemData is
        ' indexed by SelectedIndex, which is -1 when nothing is selected.
        If Trim(cboVchtype.Text) <> "<All>" Then
            If cboVchtype.SelectedIndex >= 0 Then
                xAddVchtype = " and tblsales.vchtypeid =" & Trim(CStr(cboVchtype.ItemData(cboVchtype.SelectedIndex)))

            End If
        End If

        If Trim(cmbCostCentre.Text) <> "<All>" Then
            If cmbCostCentre.SelectedIndex >= 0 Then
                ' The cost centre id is also kept on its own in xCostCentreID, because the stored
                ' procedure on tab 1 takes it as a separate argument. It stays an empty string
                ' when all cost centres are chosen.
                xAddGodownWhare = " and tblsales.ccid=" & Trim(CStr(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)))
                xCostCentreID = Trim(CStr(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)))
            End If
        End If
        If Trim(cboBatch.Text) <> "<All>" Then
            If cboBatch.SelectedIndex >= 0 Then
                ' Single quotes in the batch name are doubled, so a batch such as O'B becomes
                ' 'O''B' and stays inside the SQL string literal.
                xAddBatch = " and tblsales.batchunique='" & Trim(cboBatch.SelectedItem.ToString).Replace("'", "''") & "'"
            End If
        End If

        Try
            cboGraphStyle.Visible = False
            If xAddGodownWhare Is Nothing Then xAddGodownWhare = ""
            If xAddGodownWhareP Is Nothing Then xAddGodownWhareP = ""

            Dim ConnectionString As String = ""
            ' Tab 0 is tested through TabControl1.SelectedIndex, while the later branches use
            ' e.TabPageIndex or e.TabPage.Name. Only the first matching branch runs.
            If TabControl1.SelectedIndex = 0 Then
                fillItemGrid(mItemID)

            ElseIf e.TabPageIndex = 1 Then
                cboGraphStyle.Visible = True
                Dim xFnDate As Date = DCSApp.FyStartDate
                Dim xToDate As Date = DCSApp.AppDate

                ' Caps the chart window at twelve months ending at the application date. For
                ' example, if the financial year started 15 months before AppDate, xFnDate is
                ' moved forward to AppDate minus 12 months.
                If DateDiff(DateInterval.Month, xFnDate, xToDate) > 12 Then xFnDate = DateAdd(DateInterval.Month, -12, xToDate)
                Dim scon As New sqlControl
                ' The procedure runs with the cost centre id and the item id text before the
                ' select below, which reads tblSalesVsPurchase. Both values are quoted, so an
                ' empty cost centre is passed as ''.
                scon.Execute("spSalesVsPurchase '" & xCostCentreID.ToString & "', '" & xSearchName.ToString.Replace("'", "''") & "'")
                ' The query labels rows by DATENAME month and orders them by date. The tilde
                ' segments that follow carry the value columns, the month label column, the value
                ' columns again, a title and the current cboGraphStyle text.
                ConnectionString = "Select DATENAME(month, vchdate) as Month, SalesAmt, PurchaseAmt FROM tblSalesVsPurchase WHERE VCHDATE BETWEEN '" & xFnDate & "' AND '" & xToDate & "' order by vchdate  ~SalesAmt,PurchaseAmt~month~SalesAmt,PurchaseAmt~Sales V Purchase~" & cboGraphStyle.Text.ToString
                GraphGenerated(Me.Chart1, ConnectionString, True, "", "")

            ElseIf e.TabPageIndex = 2 Then


                ' Without a selected item the supplier chart is not rebuilt, so whatever it showed
                ' before remains on screen.
                If Val(txtsearch.Tag) = 0 Then Exit Sub
                cboGraphStyle.Visible = True
                cboGraphStyle.Visible = True
                ' Averages Prate per Party for the item's purchases between the two pickers. The
                ' dates are written as dd-MMM-yyyy text inside the SQL.
                ConnectionString = "select  Party , avg(Prate) as Prate from tblPurchase, TblPurchaseItem  where tblPurchase.InvId = tblPurchaseItem.Invid and  itemId =" & txtsearch.Tag & " and invdate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "'  group by Party " & "~" & "Prate" & "~" & "Party" & "~" & "Prate" & "~" & "Supplier Report" & "~" & cboGraphStyle.Text.ToString
                GraphGenerated(Me.Graph3, ConnectionString, False, "", "")
            ElseIf e.TabPageIndex = 3 Then
                cboGraphStyle.Visible = True
                If Val(txtsearch.Tag) = 0 Then Exit Sub
                ' Profit percent is Sum(profit)/Sum(PurchaseValue)*100. For example, a profit of
                ' 25 on a purchase value of 200 gives 12.5. When the purchase value sums to 0, the
                ' divisor switches to Sum(Profit), so a non-zero profit gives exactly 100.
                ConnectionString = " " & _
                                    " Select  ItemName,Sum(profit)/(Case When Sum(PurchaseValue) = 0 Then Sum(Profit) Else Sum(PurchaseValue) End )*100 As profitPer from profitstatement where itemid =" & txtsearch.Tag & " And invdate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "'   group by ItemCode, ItemName order by ItemName " & "~" & "profitPer" & "~" & "ItemName" & "~" & "profitPer" & "~" & "Profit Report" & "~" & cboGraphStyle.Text.ToString
                GraphGenerated(Me.Graph4, ConnectionString, False, "", "")
            ElseIf e.TabPageIndex = 4 Then

                If Val(txtsearch.Tag) = 0 Then Exit Sub
                cboGraphStyle.Visible = True
                ' Sums sales Qty per invoice date for the selected item to chart its movement over
                ' the picker range.
                ConnectionString = "select  Invdate , sum(Qty) as Qty from tblsales, TblSAlesItem  where tblSAles.InvId = tblSAlesItem.Invid and  itemId =" & txtsearch.Tag & " and invdate between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpToDate.Value, "dd-MMM-yyyy") & "'  group by Invdate " & "~" & "Qty" & "~" & "Invdate" & "~" & "Qty" & "~" & "Item movement Report" & "~" & cboGraphStyle.Text.ToString
                GraphGenerated(Me.Graph5, ConnectionString, False, "", "")
            ElseIf e.TabPageIndex = 5 Then
                ' Passes the stored item id, the selected cost centre's ItemData and the batch
                ' text to fnWcrateFlow.
                fnWcrateFlow(mItemID, Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), cboBatch.Text)
            ElseIf e.TabPageIndex = 6 Then

                ' Stock as of the To picker comes from the view text that
                ' CreateAutoViewDateWiseOnlyStock returns, which is used as the FROM source.
                Dim xFnDate As Date = DCSApp.FyStartDate
                Dim xToDate As Date = dtpToDate.Value
                Dim ConnectionStringT As String = CreateAutoViewDateWiseOnlyStock(xToDate)
                Dim xAddFilter As String = " Where ItemID=" & Val(txtsearch.Tag) & " "
                ' Here the "<All>" test reads ItemName at SelectedIndex rather than the combo's
                ' Text property.
                If cmbCostCentre.ItemName(cmbCostCentre.SelectedIndex).ToString <> "<All>" Then
                    xAddFilter = xAddFilter & "  and CCID=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " "
                End If
                If cboBatch.ItemName(cboBatch.SelectedIndex).ToString <> "<All>" Then
                    xAddFilter = xAddFilter & "  and BaseBatch='" & cboBatch.SelectedItem.ToString.Replace("'", "''") & "' "
                End If
                ' xAddFilter carries the WHERE conditions and also the ORDER BY, so it is
                ' substituted for the <SQLGROUPBY> placeholder as a complete tail clause.
                xAddFilter = xAddFilter & "  order By ItemCode,ItemName"

                ' Column headings for Srate1 to Srate5 come from the first column of
                ' DCSApp.Pricelist rows 0 to 4. Srate1 also gets a value column, TotalQty *
                ' Srate1, named after the first price list with a "_Value" suffix.
                Dim xSqlSelect As String = " ItemCode,ItemName As ItemName, Department, BaseBatch , CostCentre ,TotalQty , Srate1 as [" & DCSApp.Pricelist(0, 0).ToString & "],TotalQty * Srate1 " & _
                                         " As [" & DCSApp.Pricelist(0, 0).ToString & "_Value] ,Srate2 as [" & DCSApp.Pricelist(1, 0).ToString & "],Srate3 as [" & DCSApp.Pricelist(2, 0).ToString & "]," & _
                                         "Srate4 as [" & DCSApp.Pricelist(3, 0).ToString & "],Srate5 as [" & DCSApp.Pricelist(4, 0).ToString & "], PurchaseRate,WeightedAverageCostRate,WeightedAverageCostRateWithTax, BaseBatchMRP "
                ' The template has two placeholders: <SQLFIELDS> for the column list and
                ' <SQLGROUPBY> for the filter and ordering tail.
                Dim xMainSq As String = "SELECT 'STOCK' as OpenType ,  ItemID,MNFID,PGID ,ProductType, <SQLFIELDS>  FROM  " & ConnectionStringT & " <SQLGROUPBY> "


                Dim xTotalFieldName As String = "TotalQty,Srate1,Srate2,Srate3,Srate4,Srate5,PurchaseRate,WeightedAverageCostRate,WeightedAverageCostRateWithTax"

                Dim xCaption As String = "Stock Qty"
                Dim xReportTitle As String = "Stock Qty Report"
                ' This list matches xTotalFieldName except for the extra BaseBatchMRP, which is
                ' named only as a row amount field.
                Dim xRowAmountField As String = "TotalQty,Srate1,Srate2,Srate3,Srate4,Srate5,PurchaseRate,WeightedAverageCostRate,WeightedAverageCostRateWithTax,BaseBatchMRP"
                Dim xColumnAmount As String = "0,0,0,0,0,200,200,200,100,100,100,100,130,100,100,100,100,100,100,150,100,100"
                Dim xSQLStmt As String = xMainSq.Replace("<SQLFIELDS>", xSqlSelect)

                xSQLStmt = Replace(xSQLStmt, "<SQLGROUPBY>", xAddFilter)
                xSQLStmt = xSQLStmt.Replace("<SQLFIELDS>", xSqlSelect)
                Dim xWhere As String = ""

                Dim xHeading As String = "Ledger"
                ' frmProgress is shown with a status before the query runs. DoEvents lets it
                ' repaint before the blocking database call.
                frmProgress.Show()
                frmProgress.lblStatus.Text = "Data fetch over . processing the data "
                Application.DoEvents()
                Dim xRow As New DataGridViewRow
                Dim xSqlConnection As New sqlControl
                xSqlConnection.Open(xSQLStmt)
                FillReportManual(dgvStockQtyReport, xRow, xTotalFieldName, xSqlConnection.bsData, xTotalFieldName, xRowAmountField, "", "", "", False)

                frmProgress.lblStatus.Text = "Data processed ready to show "
                Application.DoEvents()
                frmProgress.Visible = False
            ElseIf e.TabPageIndex = 7 Then
                Dim xFnDate As Date = DCSApp.FyStartDate
                Dim xToDate As Date = dtpToDate.Value
                If Val(txtsearch.Tag) = 0 Then Exit Sub
                ' Exits earlier when no item is chosen, because the batch history view is built
                ' from the item id itself.
                Dim ConnectionStringT As String = CreateAutoViewBatchCodeHistory(Val(txtsearch.Tag))
                Dim xAddFilter As String = " "
                xAddFilter = xAddFilter & "  order By ItemCode,ItemName"

                ' Status shows 'DeActive' when ActiveStatus is 0 and 'Active' for any other value.
                Dim xSqlSelect As String = " ItemCode,ItemName As ItemName, BatchUnique, PRate, MRP, case ActiveStatus when 0 then 'DeActive' else 'Active' end as Status "
                ' The constant columns 0 as MNFID, 0 as PGID and '' as ProductType give this
                ' result the same leading columns as the stock query above.
                Dim xMainSq As String = "SELECT 'STOCK' as OpenType ,  ItemID,0 as MNFID,0 as PGID ,'' as ProductType, <SQLFIELDS>  FROM  " & ConnectionStringT & " <SQLGROUPBY> "


                Dim xTotalFieldName As String = ""

                Dim xCaption As String = "Batch Status"
                Dim xReportTitle As String = "Batch Status"
                Dim xRowAmountField As String = "PRate,MRP"
                Dim xColumnAmount As String = "0,0,0,0,0,200,200,200,100,100,100"
                Dim xSQLStmt As String = xMainSq.Replace("<SQLFIELDS>", xSqlSelect)

                xSQLStmt = Replace(xSQLStmt, "<SQLGROUPBY>", xAddFilter)
                xSQLStmt = xSQLStmt.Replace("<SQLFIELDS>", xSqlSelect)
                Dim xWhere As String = ""

                Dim xHeading As String = "Ledger"
                frmProgress.Show()
                frmProgress.lblStatus.Text = "Data fetch over . processing the data "
                Application.DoEvents()
                Dim xRow As New DataGridViewRow
                Dim xSqlConnection As New sqlControl
                xSqlConnection.Open(xSQLStmt)
                FillReportManual(dgvBatchCodeHistory, xRow, xTotalFieldName, xSqlConnection.bsData, xTotalFieldName, xRowAmountField, "", "", "", False)

                frmProgress.lblStatus.Text = "Data processed ready to show "
                Application.DoEvents()
                frmProgress.Visible = False
            ElseIf e.TabPage.Name = tbpItemCustomerList.Name Then

                Dim xFnDate As Date = DCSApp.FyStartDate
                Dim xToDate As Date = dtpToDate.Value


                Dim xAddFilter As String = " Where ItemID=" & Val(txtsearch.Tag) & " "
                If cmbCostCentre.ItemName(cmbCostCentre.SelectedIndex).ToString <> "<All>" Then
                    xAddFilter = xAddFilter & "  and CCID=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " "
                End If
                If cboBatch.ItemName(cboBatch.SelectedIndex).ToString <> "<All>" Then
                    xAddFilter = xAddFilter & "  and BaseBatch='" & cboBatch.SelectedItem.ToString.Replace("'", "''") & "' "
                End If
                ' Grouping by LALiasName gives one total of InetAmount per customer alias for the
                ' item.
                xAddFilter = xAddFilter & " group by LALiasName order By LALiasName "

                Dim xSqlSelect As String = " LALiasName as Customer, sum(InetAmount)  as SalesAmt  "
                ' Sales with a null or zero LedgerID are joined to the ledger row whose LID is
                ' 100. Without this, those sales would drop out of the inner join.
                Dim xMainSq As String = "SELECT 'STOCK' as OpenType , 0 as ItemID,0 as MNFID,0 as PGID ,'' as ProductType, <SQLFIELDS> " & _
                              " FROM   tblsales inner Join tblLedger on case isnull(tblSales.LedgerID,0) when 0 then 100 else tblSales.LedgerID end = tblLedger.LID" & _
                              " inner join tblsalesitem  on tblsales.invid = tblsalesItem.Invid  <SQLGROUPBY> "


                Dim xTotalFieldName As String = "SalesAmt"

                Dim xCaption As String = "Item Customer Wise"
                Dim xReportTitle As String = "Item Customer Wise"
                Dim xRowAmountField As String = "SalesAmt"
                Dim xColumnAmount As String = "0,0,0,0,0,200,200,400"
                Dim xSQLStmt As String = xMainSq.Replace("<SQLFIELDS>", xSqlSelect)

                xSQLStmt = Replace(xSQLStmt, "<SQLGROUPBY>", xAddFilter)
                xSQLStmt = xSQLStmt.Replace("<SQLFIELDS>", xSqlSelect)
                Dim xWhere As String = ""

                Dim xHeading As String = "Ledger"
                frmProgress.Show()
                frmProgress.lblStatus.Text = "Data fetch over . processing the data "
                Application.DoEvents()
                Dim xRow As New DataGridViewRow
                Dim xSqlConnection As New sqlControl
                xSqlConnection.Open(xSQLStmt)
                FillReportManual(dgvItemCustomerList, xRow, xTotalFieldName, xSqlConnection.bsData, xTotalFieldName, xRowAmountField, "", "", "", False)

                frmProgress.lblStatus.Text = "Data processed ready to show "
                Application.DoEvents()
                frmProgress.Visible = False

            ElseIf e.TabPageIndex = 8 Then
                cboGraphStyle.Visible = True
                ' Charts daily sales totals for the picker range, limited by the cost centre and
                ' item fragments built at the top. Dates are concatenated using the Date type's
                ' default text conversion.
                ConnectionString = "select invdate ,sum(InetAmount)  as SalesAmt  from tblsales inner join tblsalesitem  on tblsales.invid = tblsalesItem.Invid  where InvDate between '" & dtpFromDate.Value & "' and '" & dtpToDate.Value & "' " & xAddGodownWhare & xAddItem & " group by Invdate ~SalesAmt~Invdate~SalesAmt~Sales V Purchase~" & cboGraphStyle.Text.ToString
                GraphGenerated(Me.Graph1, ConnectionString, False, "", "")
                ' The sales filters are upper-cased and TBLSALES is replaced with TBLPURCHASE, so
                ' " and tblsales.ccid=3" becomes " AND TBLPURCHASE.CCID=3". The item fragment
                ' already names tblPurchaseItem and passes through the Replace unchanged.
                ConnectionString = "Select Invdate , Sum(InetAmount) as PurchaseAmt from tblPurchase inner join tblPurchaseitem  on tblPurchase.invid = tblPurchaseitem.Invid  where InvDate between '" & dtpFromDate.Value & "' and '" & dtpToDate.Value & "' " & Replace(xAddGodownWhare.ToUpper, "TBLSALES", "TBLPURCHASE") & Replace(xAddGodownWhareP.ToUpper, "TBLSALES", "TBLPURCHASE") & " Group by Invdate~PurchaseAmt~Invdate~PurchaseAmt~Sales V Purchase~" & cboGraphStyle.Text.ToString
                GraphGenerated(Me.Graph2, ConnectionString, False, "", "")
            End If
        Catch ex As Exception
            ' Any failure in the selected branch is shown as a message box titled with the product
            ' name, and the tab is left as it was.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a per-InvDate union of sales and purchase BillAmt totals. Each half puts a summed 0
    ''' in the other side's column, so both halves have matching columns.
    ''' </summary>
    Private Sub bindsalechart(Optional ByVal s As Integer = 0)
        Try
            Dim Condition As String = ""

            ' With s = 1 the range comes from the two date pickers. Otherwise it runs from the
            ' first day of the current month to the current time. DATEADD(m, DATEDIFF(m, 0,
            ' GETDATE()), 0) truncates the current date to the month start.
            If s = 1 Then
                Condition = "select  InvDate AS Monthname,isnull(sum(BillAmt),0) as SalesAmt , Sum( 0) as PurchaseAmt from tblSales where InvDate between '" & dtpFromDate.Value & "' and '" & dtpToDate.Value & "' Group by InvDate" & _
                 " Union" & _
                 "   select InvDate AS Monthname,Sum( 0) as SalesAmt , isnull(sum(BillAmt),0) as PurchaseAmt  from tblPurchase where InvDate between '" & dtpFromDate.Value & "' and '" & dtpToDate.Value & "' Group by InvDate"
            Else
                Condition = "select  InvDate AS Monthname,isnull(sum(BillAmt),0) as SalesAmt , Sum( 0) as PurchaseAmt from tblSales where InvDate between (SELECT DATEADD(m, DATEDIFF(m, 0, GETDATE()), 0)) and (select getdate()) Group by InvDate " & _
            " Union" & _
           "  select InvDate AS Monthname,Sum( 0) as SalesAmt , isnull(sum(BillAmt),0) as PurchaseAmt   from tblpurchase where InvDate between (SELECT DATEADD(m, DATEDIFF(m, 0, GETDATE()), 0)) and (select getdate()) Group by InvDate"
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub btnShow_Click(sender As Object, e As EventArgs)
        ' Requests the picker-range variant of the sales chart query.
        bindsalechart(1)
    End Sub

    Private Sub btnSupplierShow_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub bindProfitchart(Optional ByVal s As Integer = 0)

    End Sub

    Public Sub bindItemMovemnt(Optional ByVal s As Integer = 0)

    End Sub

#End Region

    Private Sub txtsearch_LostFocus(sender As Object, e As EventArgs) Handles txtsearch.LostFocus
        textboxlostfocus(txtsearch)
    End Sub

    Private Sub txtsearch_TextChanged(sender As Object, e As EventArgs) Handles txtsearch.TextChanged
        ' Clearing the search text resets Tag to 0, which the tab handler reads as no item
        ' selected, and reloads the default grid.
        If txtsearch.Text = "" Then
            txtsearch.Tag = 0
            filldefaultgrid()
        End If
    End Sub
End Class
