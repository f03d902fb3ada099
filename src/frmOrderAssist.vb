''' <summary>
''' Helps build a purchase order for one party by listing the items bought from it and suggesting
''' order quantities from sales history. SetWindow defines the item grid's named columns and
''' collapses the side panel. FillItems then loads the party's items and stores each ItemID in the
''' ItemCode cell's Tag, which the later sales queries read. btnApply_Click turns total sales
''' between the two date pickers into an average daily rate and an OrderQty per row, and clicking a
''' row opens the side panel with monthly sales and recent purchase rates. btnLoad_Click packs the
''' positive order quantities into gobjprint.OrderDetails and hides the form.
''' </summary>
Public Class frmOrderAssist

    ''' <summary>
    ''' Recomputes RequiredQty, OrderQty and AvgDailySales for every grid row from one sales query
    ''' per row, so run time grows with the row count.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Try
            ' The busy cursor and disabled button are shown first, and DoEvents lets them paint
            ' before the loop blocks the UI thread; the same three steps are undone on both the
            ' success and the error path.
            Me.Cursor = Cursors.AppStarting
            btnApply.Enabled = False
            Application.DoEvents()

            Dim cntrl As New sqlControl
            Dim row As Integer
            For row = 0 To dgvItem.Rows.Count - 1
                ' Sums the row's sales over the selected date range, keyed by the ItemID held in
                ' the ItemCode cell's Tag rather than by the displayed code.
                cntrl.Open(" SELECT SUM(totalQTY)AS Tqty FROM VWITEMQTYMONTHVIEW " &
                "where itemid = " & Val(dgvItem("ItemCode", row).Tag) & " and InvDate between '" & dtpFrom.Value & "' and '" & DtpTo.Value & "' GROUP BY ItemId ")
                ' With no sales rows for the item, all three computed cells are zeroed and the row
                ' is skipped, so no division is attempted.
                If cntrl.eof = True Then
                    dgvItem("RequiredQty", row).Value = 0
                    dgvItem("OrderQty", row).Value = 0
                    dgvItem("AvgDailySales", row).Value = 0
                    Continue For

                End If


                ' A NULL sum concatenated with "" becomes an empty string, which Val reads as 0,
                ' so NULL and zero totals are both treated as no sales.
                If Val(cntrl("TQty") & "") = 0 Then
                    dgvItem("RequiredQty", row).Value = 0
                    dgvItem("OrderQty", row).Value = 0
                    dgvItem("AvgDailySales", row).Value = 0
                    Continue For
                End If

                ' Average daily sales is total quantity divided by the whole days between the
                ' pickers; for example 360 units over 180 days gives 2 per day.
                Dim Avg As Double = Val(cntrl("TQty")) / Val(DateDiff(DateInterval.Day, dtpFrom.Value, DtpTo.Value))

                With dgvItem
                    ' When chkROL is checked, the row's ROL value becomes the required quantity,
                    ' and sales history is used only for the AvgDailySales cell.
                    If chkROL.Checked = True Then
                        dgvItem("RequiredQty", row).Value = Format(Val(dgvItem("ROL", row).Value), DCSApp.GBizAmt)

                        ' An order is suggested only when the required quantity exceeds QOH; the
                        ' shortfall, RequiredQty minus QOH, is passed through RoundOffAmount and
                        ' formatted with GBizQty.
                        If Val(dgvItem("RequiredQty", row).Value) > Val(dgvItem("QOH", row).Value) Then
                            dgvItem("OrderQty", row).Value = Format(Val(RoundOffAmount(dgvItem("RequiredQty", row).Value - dgvItem("QOH", row).Value, 2, 1, 0)), DCSApp.GBizQty)
                        Else
                            dgvItem("OrderQty", row).Value = 0
                        End If
                    Else
                        ' Otherwise the requirement is the daily average times the days in
                        ' txtDays; with Avg 2 and 60 days that is 120, and with QOH 50 the
                        ' shortfall of 70 goes to RoundOffAmount. CInt rounds halves to the
                        ' nearest even number, so 2.5 becomes 2.
                        dgvItem("RequiredQty", row).Value = CInt(Avg * Val(txtDays.Text))
                        If Val(dgvItem("RequiredQty", row).Value) > Val(dgvItem("QOH", row).Value) Then
                            dgvItem("OrderQty", row).Value = Format(Val(RoundOffAmount(dgvItem("RequiredQty", row).Value - dgvItem("QOH", row).Value, 3, 1, 0)), DCSApp.GBizQty)
                        Else
                            dgvItem("OrderQty", row).Value = 0
                        End If
                    End If

                    dgvItem("AvgDailySales", row).Value = Format(Val(RoundOffAmount(Avg, 2, 1, 0)), DCSApp.GBizQty)
                End With

            Next
            ' Appends one empty row after the loop on every successful run.
            dgvItem.Rows.Add(New Object() {""})
            Me.Cursor = Cursors.Default

            btnApply.Enabled = True
            Application.DoEvents()
        Catch ex As Exception
            ' Any failure during the loop is shown as a message box, and the cursor and button are
            ' restored so the form stays usable.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Me.Cursor = Cursors.Default
            btnApply.Enabled = True
            Application.DoEvents()
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the item grid's columns; the Name given to each column is the key FillItems,
    ''' btnApply_Click and btnLoad_Click use to address cells, so it must run before FillItems.
    ''' </summary>
    Public Sub SetWindow()
        ' Clears the previous result so that a hidden form reused without pressing Load leaves no
        ' stale order string.
        gobjprint.OrderDetails = ""
        Try
            dgvItem.Columns.Clear()
            Dim c0 As New DataGridViewTextBoxColumn
            c0.HeaderText = "ItemCode" : c0.DataPropertyName = "ItemCode" : c0.HeaderText = "ItemCode" : c0.Name = "ItemCode" : c0.ReadOnly = True : c0.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c0)
            Dim c1 As New DataGridViewTextBoxColumn
            c1.HeaderText = "ItemName" : c1.DataPropertyName = "ItemName" : c1.HeaderText = "ItemName" : c1.Name = "ItemName" : c1.ReadOnly = True : c1.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c1)
            Dim c2 As New DataGridViewTextBoxColumn
            c2.HeaderText = "UnitName" : c2.DataPropertyName = "UnitName" : c2.HeaderText = "UnitName" : c2.Name = "UnitName" : c2.ReadOnly = True : c2.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c2)

            Dim c7 As New DataGridViewTextBoxColumn
            c7.HeaderText = "MInQty" : c7.DataPropertyName = "MInQty" : c7.HeaderText = "MInQty" : c7.Name = "MInQty" : c7.ReadOnly = True : c7.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c7)
            Dim c8 As New DataGridViewTextBoxColumn
            c8.HeaderText = "MaxQty" : c8.DataPropertyName = "MaxQty" : c8.HeaderText = "MaxQty" : c8.Name = "MaxQty" : c8.ReadOnly = True : c8.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c8)
            Dim c9 As New DataGridViewTextBoxColumn
            c9.HeaderText = "QOH" : c9.DataPropertyName = "QOH" : c9.HeaderText = "QOH" : c9.Name = "QOH" : c9.ReadOnly = True : c9.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c9)
            Dim c3 As New DataGridViewTextBoxColumn
            c3.HeaderText = "ROL" : c3.DataPropertyName = "ROL" : c3.HeaderText = "ROL" : c3.Name = "ROL" : c3.ReadOnly = True : c3.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c3)

            Dim c7A As New DataGridViewTextBoxColumn
            c7A.HeaderText = "Rack" : c7A.DataPropertyName = "Rack" : c7A.HeaderText = "Rack" : c7A.Name = "Rack" : c7A.ReadOnly = True : c7A.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c7A)

            Dim c7B As New DataGridViewTextBoxColumn
            c7B.HeaderText = "RequiredQty" : c7B.DataPropertyName = "RequiredQty" : c7B.HeaderText = "RequiredQty" : c7B.Name = "RequiredQty" : c7B.ReadOnly = True : c7B.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c7B)

            Dim c7c As New DataGridViewTextBoxColumn
            c7c.HeaderText = "OrderQty" : c7c.DataPropertyName = "OrderQty" : c7c.HeaderText = "OrderQty" : c7c.Name = "OrderQty" : c7c.ReadOnly = True : c7c.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c7c)

            Dim c7d As New DataGridViewTextBoxColumn
            c7d.HeaderText = "AvgDailySales" : c7d.DataPropertyName = "AvgDailySales" : c7d.HeaderText = "AvgDailySales" : c7d.Name = "AvgDailySales" : c7d.ReadOnly = True : c7d.SortMode = DataGridViewColumnSortMode.NotSortable
            ' AvgDailySales is filled by btnApply_Click but kept hidden from the user.
            dgvItem.Columns.Add(c7d) : c7d.Visible = False

            Dim c7e As New DataGridViewTextBoxColumn
            c7e.HeaderText = "LowestPRate" : c7e.DataPropertyName = "LowestPRate" : c7e.HeaderText = "LowestPRate" : c7e.Name = "LowestPRate" : c7e.ReadOnly = True : c7e.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvItem.Columns.Add(c7e)

        Catch ex As Exception

        End Try
        ' Collapses the second column of tlpGrids to zero width; FillSalesSummary widens it to 300
        ' when a row with sales is clicked.
        Try
            Me.tlpGrids.ColumnStyles.Item(1).SizeType = SizeType.Absolute
            Me.tlpGrids.ColumnStyles.Item(1).Width = 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the items of the given ledger into the grid and resets the date range to the six
    ''' months before DCSApp.AppDate, with a 60-day horizon for btnApply_Click.
    ''' </summary>
    Public Sub FillItems(LedgerID As Long, PartyName As String)
        Try
            dgvItem.Rows.Clear()
            cmbParty.Text = PartyName
            ' The ledger id is kept in the combo's Tag, while the party name is only displayed.
            cmbParty.Tag = LedgerID
            DtpTo.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
            dtpFrom.Value = DateAdd(DateInterval.Month, -6, DCSApp.AppDate)
            txtDays.Text = 60
            Dim CntrL1 As New sqlControl
            ' The WHERE filter on tblPurchase.LedgerId keeps only item rows that have purchase
            ' lines for this ledger. Because the purchase quantity is a grouping column, one item
            ' can appear on several rows, one per distinct purchased quantity.
            CntrL1.Open("            SELECT       tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Unit, dbo.tblItemMaster.Qty, dbo.tblItemMaster.MaxQty, dbo.tblItemMaster.Minqty, dbo.tblItemMaster.ROL, dbo.tblItemMaster.Rack, tblPurchaseItem.qty as orderedqty, dbo.tblitemmaster.rol-tblPurchaseItem.qty-dbo.tblitemmaster.qty as RequiredQty,                           dbo.tblPurchase.Party, dbo.tblPurchase.LedgerId, MIN(dbo.tblPurchaseItem.Prate) AS MinPrate FROM            dbo.tblPurchase INNER JOIN                          dbo.tblPurchaseItem ON dbo.tblPurchase.InvId = dbo.tblPurchaseItem.InvID RIGHT OUTER JOIN                          dbo.tblItemMaster ON dbo.tblPurchaseItem.ItemId = dbo.tblItemMaster.ItemID             WHERE(dbo.tblItemMaster.ActiveStatus = 1) and dbo.tblPurchase.LedgerId=" & Val(LedgerID) & " GROUP BY dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Unit, dbo.tblItemMaster.Qty, dbo.tblItemMaster.MaxQty, dbo.tblItemMaster.Minqty, dbo.tblItemMaster.ROL, dbo.tblItemMaster.Rack, tblPurchaseitem.qty,             dbo.tblPurchase.Party, dbo.tblPurchase.LedgerId,tblItemMaster.ItemID        ")

            With dgvItem
                .Rows.Clear()
                While Not CntrL1.eof
                    .Rows.Add(New Object() {""})
                    dgvItem("Itemcode", .Rows.Count - 1).Value = CntrL1("Itemcode")
                    ' ItemID goes into the Tag of the ItemCode cell, where FillSalesSummary and
                    ' btnApply_Click read it for their queries and btnLoad_Click reads it for the
                    ' order string.
                    dgvItem("ItemCode", .Rows.Count - 1).Tag = CntrL1("ItemID")
                    dgvItem("ItemName", .Rows.Count - 1).Value = CntrL1("ItemName")
                    dgvItem("QOH", .Rows.Count - 1).Value = CntrL1("QTY")
                    dgvItem("MaxQty", .Rows.Count - 1).Value = CntrL1("MaxQty")
                    dgvItem("MinQty", .Rows.Count - 1).Value = CntrL1("MinQty")
                    dgvItem("ROL", .Rows.Count - 1).Value = CntrL1("ROL")
                    dgvItem("RACK", .Rows.Count - 1).Value = CntrL1("RACK")
                    ' The initial RequiredQty and OrderQty come straight from the query, ROL minus
                    ' purchased qty minus stock and the purchased qty, until btnApply_Click
                    ' overwrites them.
                    dgvItem("RequiredQty", .Rows.Count - 1).Value = CntrL1("requiredqty")
                    dgvItem("OrderQty", .Rows.Count - 1).Value = CntrL1("orderedqty")
                    dgvItem("AvgDailySales", .Rows.Count - 1).Value = 0
                    dgvItem("LowestPRate", .Rows.Count - 1).Value = CntrL1("MinPrate")
                    CntrL1.MoveNext()
                End While
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Closing only hides the form.
    ''' </summary>
    Private Sub frmOrderAssist_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
    End Sub

    Private Sub frmOrderAssist_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Me.Invalidated
    End Sub

    ''' <summary>
    ''' Applies the shared window colour scheme on load.
    ''' </summary>
    Private Sub frmOrderAssist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objwindows As New WindowStyles
        objwindows.changewindowColor(Me)
    End Sub

    ''' <summary>
    ''' Both this handler and dgvItem_CellClick call FillSalesSummary, so a click on cell content
    ''' can run the summary queries twice.
    ''' </summary>
    Private Sub dgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellContentClick
        FillSalesSummary(e.RowIndex)
    End Sub
    ''' <summary>
    ''' Fills the side panel for one item row: monthly sales totals in dgvSales and recent purchase
    ''' lines in dgvPrevRates. A header click passes RowIndex -1, which the grid indexer rejects,
    ''' and the error handler reports it.
    ''' </summary>
    Private Sub FillSalesSummary(RowIndex As Integer)

        On Error GoTo L0

        Dim cntrl As New sqlControl
        Dim SR As Integer
        lblSalesCaption.Text = ""
        lblSalesCaption.Text = dgvItem("ItemCode", RowIndex).Value

        cntrl.Open(
          " Select year(invdate) as YR, Month(Invdate) as Mn , sum(TotalQty) as TQty   from VWITEMQTYMONTHVIEW where itemid = " & Val(dgvItem("ItemCode", RowIndex).Tag) & " and invdate between '" & dtpFrom.Value & "' and '" & DtpTo.Value & "' group by year(invdate) ,month(invdate) order by year(invdate) ,month(invdate)")
        SR = 1
        ' The panel is opened before the emptiness check and collapsed again when the item has no
        ' sales in the range.
        Me.tlpGrids.ColumnStyles.Item(1).Width = 300
        If cntrl.eof = True Then
            Me.tlpGrids.ColumnStyles.Item(1).Width = 0
            NotifyIcon("Order Assist", "No Sales Between the Selected date.", 5000)
            Exit Sub
        End If
        cntrl.MoveFirst()


        dgvSales.Rows.Clear()
        While cntrl.eof = False
            With dgvSales
                .Rows.Add(New Object() {""})
                ' Each month label is rebuilt by parsing a day-1 date string from the month and
                ' year columns and formatting it as MMM/yyyy.
                .Item("Month", dgvSales.Rows.Count - 1).Value = Format(CDate("1/" & cntrl("mn") & "/" & cntrl("yr")), "MMM/yyyy")
                .Item("Sales", dgvSales.Rows.Count - 1).Value = IIf(IsDBNull(cntrl("TQty")) = True, 0, cntrl("TQty"))
            End With
            cntrl.MoveNext()
        End While

        ' Lists the latest ten percent of non-cancelled purchase lines for this item, newest
        ' first, with margin as MRP minus Prate and as a percentage of Prate.
        Dim PreStr As String = "SELECT        TOP (10) PERCENT tblPurchase.InvDate, tblPurchase.Party, tblPurchaseItem.Prate, tblPurchaseItem.MRP, tblPurchaseItem.CRate, tblPurchaseItem.Qty, 
                         tblPurchaseItem.Free, tblPurchaseItem.MRP - tblPurchaseItem.Prate AS Profit, (tblPurchaseItem.MRP - tblPurchaseItem.Prate) / tblPurchaseItem.Prate * 100 AS ProfitPercent
FROM            tblPurchase INNER JOIN
                         tblPurchaseItem ON tblPurchase.InvId = tblPurchaseItem.InvID INNER JOIN
                         tblItemMaster ON tblPurchaseItem.ItemId = tblItemMaster.ItemID
GROUP BY tblPurchase.Party, tblPurchaseItem.Prate, tblPurchaseItem.MRP, tblPurchaseItem.CRate, tblPurchaseItem.Qty, tblPurchaseItem.Free, tblItemMaster.ItemID,
         tblPurchaseItem.MRP-tblPurchaseItem.Prate, tblPurchase.InvDate, (tblPurchaseItem.MRP - tblPurchaseItem.Prate) / tblPurchaseItem.Prate * 100, tblPurchase.Cancelled
HAVING        (tblItemMaster.ItemID = " & Val(dgvItem("ItemCode", RowIndex).Tag) & ") AND (tblPurchase.Cancelled = 0)
ORDER BY tblPurchase.InvDate DESC"
        loadcontrol(dgvPrevRates, PreStr, False, False, True, False)
        Exit Sub
L0:     MsgBox(Err.Description)
        Exit Sub
        Resume
    End Sub

    Private Sub cmbParty_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbParty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub dgvSales_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSales.CellContentClick

    End Sub

    ''' <summary>
    ''' Builds the order string from rows with a positive OrderQty as "/ItemID=OrderQty" pairs; rows
    ''' with ItemIDs 12 and 40 and quantities 5 and 3 give "/12=5/40=3". The result is stored in
    ''' gobjprint.OrderDetails for the caller, and the form is hidden.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Try
            Dim strItemCode As String = ""
            Dim row As Integer
            For row = 0 To dgvItem.Rows.Count - 1
                ' Val turns the formatted quantity, or an empty cell, into a number, so zero and
                ' blank rows are left out.
                If Val(dgvItem("OrderQty", row).Value) > 0 Then
                    strItemCode = strItemCode & "/" & dgvItem("ItemCode", row).Tag & "=" & dgvItem("OrderQty", row).Value
                End If
            Next
            gobjprint.OrderDetails = strItemCode
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvItem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellClick
        FillSalesSummary(e.RowIndex)
    End Sub
End Class
