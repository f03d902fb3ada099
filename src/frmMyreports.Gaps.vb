' Builds and runs the reports picked in the tree of frmMyreports. GetReportDefinition turns the
' data group (mstrDataTableName) and the node text (strReportKey) into a ReportDefinition: which
' view builder to call, the source, default and summed fields, grouping, row filter, sort and how
' a row opens. Selecting a node sets the filter panels, and through SetFilterVisibility and
' BackgroundWorker1_DoWork the definition is built with blnAfterSelect True to list the source's
' columns in dgvFields. Show builds it again with blnAfterSelect False, assembles the SQL from the
' definition, the checked fields and the filter strings, and hands the result to the grid window,
' the plain-paper print or a CSV file.
Imports System.ComponentModel
Imports DCSCustomControls

Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

#Region "Report definitions"
    ''' <summary>
    ''' What one report of the tree reads and how: the table or view the view builders of
    ''' mdlReports made, the fields shown when none are chosen, the column rows are summed by, the
    ''' totals and the date column of the range. Message says why a report cannot be run.
    ''' </summary>
    Private Class ReportDefinition
        ''' <summary>
        ''' Table, view or derived table written after FROM in every query btnShow_Click builds, and
        ''' read with WHERE 1=0 by FillFieldList.
        ''' </summary>
        Public Source As String = ""
        Public DefaultFields As String = ""
        Public GroupBy As String = ""
        Public GroupCaption As String = ""
        ''' <summary>
        ''' Comma list of columns summed; btnShow_Click keeps only those among the shown fields.
        ''' </summary>
        Public SumFields As String = ""
        Public DateField As String = ""
        ''' <summary>
        ''' SQL added after WHERE 1=1, so each part starts with " and".
        ''' </summary>
        Public Condition As String = ""
        ''' <summary>
        ''' Holds its own " order by" and is appended as is.
        ''' </summary>
        Public OrderBy As String = ""
        ''' <summary>
        ''' Written as a literal into the OpenType column of each row.
        ''' </summary>
        Public OpenType As String = "None"
        ''' <summary>
        ''' SQL expressions, not values: they are selected as UniqueID and VchTypeID, so "0" gives
        ''' rows that point at no voucher.
        ''' </summary>
        Public UniqueField As String = "0"
        Public VchTypeField As String = "0"
        ''' <summary>
        ''' When set, btnShow_Click runs it unchanged, without the field list, date range or
        ''' filters.
        ''' </summary>
        Public FullQuery As String = ""
        ''' <summary>
        ''' A non-empty Message stops Show with that text.
        ''' </summary>
        Public Message As String = ""
    End Class

    ''' <summary>
    ''' Fields and sums of the bill-header reports; the sums are a subset of the fields, so they
    ''' survive the shown-field check in btnShow_Click.
    ''' </summary>
    Private Const BillFields As String = "InvNo,InvDate,Party,MOP,GrossAmt,Discount,TaxAmt,BillAmt"
    Private Const BillSums As String = "GrossAmt,Discount,TaxAmt,BillAmt"
    ''' <summary>
    ''' Fields and sums of the item-line reports.
    ''' </summary>
    Private Const ItemFields As String = "InvNo,InvDate,Party,ItemCode,ItemName,Qty,Rate,ITaxableAmount,TaxAmount,INetAmount"
    Private Const ItemSums As String = "Qty,ITaxableAmount,TaxAmount,INetAmount"
    ''' <summary>
    ''' Fields and sums of the stock reports; SQL Server matches names like vALUE regardless of
    ''' case.
    ''' </summary>
    Private Const StockFields As String = "ItemCode,Itemname,category,mnfname,CostCentre,TotalQty,WeightedAverageCostRate,vALUE"
    Private Const StockSums As String = "TotalQty,vALUE"

    ''' <summary>
    ''' The definition of the selected report. The view builders are called with blnAfterSelect
    ''' as given: True on a selection only lays out the table (for the field list), False (Show)
    ''' fills it for the dates chosen.
    ''' </summary>
    Private Function GetReportDefinition(ByVal blnAfterSelect As Boolean) As ReportDefinition
        Dim def As New ReportDefinition
        Dim key As String = strReportKey
        Dim keyU As String = key.ToUpper
        ' Report keys are matched uppercased with Contains, StartsWith, EndsWith or equality, so
        ' the order of the tests decides which branch wins.
        Select Case mstrDataTableName
            Case "Stock"
                def.DefaultFields = StockFields
                def.SumFields = StockSums
                If keyU.Contains("HSNWISE") Then
                    def.Source = CreateAutoViewCurrentStockhsnwise(dtpToDate.Value, blnAfterSelect)
                    def.GroupBy = "hsncode"
                ElseIf keyU.Contains("SUPPLIERWISE") Then
                    def.Source = CreateAutoViewCurrentStockSupplierwise(dtpToDate.Value, blnAfterSelect)
                    def.GroupBy = "LAliasName"
                ElseIf keyU = "STOCK VALUE BASED ON SRATE" Then
                    def.Source = CreateAutoViewWithSrate(dtpToDate.Value)
                    def.DefaultFields = "ItemCode,Itemname,Category,CostCentre,TotalQty,Srate,vALUE,Prate,PVALUE"
                    def.SumFields = "TotalQty,vALUE,PVALUE"
                ElseIf keyU = "STOCK AGING REPORT" Or keyU = "EXPIRY REPORT" Or keyU = "STOCK CONSOLIDATED REPORT" Then
                    def.Message = key & " is not available from this window."
                    Return def
                Else
                    ' The opening stock report is built at the From date with its last argument
                    ' True; every other report here uses the To date.
                    def.Source = CreateAutoViewDateWiseStock(IIf(keyU = "OPENING STOCK REPORT", dtpFromDate.Value, dtpToDate.Value), blnAfterSelect, keyU = "OPENING STOCK REPORT")
                    ' These tests are not exclusive; a later match overrides an earlier one, and
                    ' ITEM LIST REPORT also clears the sums.
                    If keyU.EndsWith("CATEGORY WISE") Or keyU.EndsWith("CATEGORY WISE WAC RATE") Then def.GroupBy = "category"
                    If keyU.EndsWith("MANUFACTURER WISE") Then def.GroupBy = "mnfname"
                    If keyU.EndsWith("ITEM WISE") Then def.GroupBy = "Itemname"
                    If keyU.StartsWith("NEGATIVE STOCK") Then def.Condition = " and TotalQty < 0"
                    If keyU = "ZERO QTY STOCK" Then def.Condition = " and TotalQty = 0"
                    If keyU = "ROL STOCK" Then def.Condition = " and TotalQty <= isnull(ROL,0)"
                    If keyU = "STOCK QTY REPORT" Then def.DefaultFields = "ItemCode,Itemname,category,CostCentre,TotalQty" : def.SumFields = "TotalQty"
                    If keyU = "ITEM LIST REPORT" Then def.DefaultFields = "ItemCode,Itemname,category,mnfname,MRP,Srate1" : def.SumFields = ""
                End If
                ' The stock tables keep the category as CID; the category filter asks for CategoryID.
                If def.Source <> "" Then def.Source = "(SELECT T.*, T.CID AS CategoryID FROM " & def.Source & " T) R"
                def.OpenType = "None"

            Case "Sales", "Purchase", "SalesOrder"
                ' Item-level keys read the day-book detail view, other keys the bill header:
                ' "SALES ITEM WISE" is detailed, "SALES MOP WISE" is not.
                Dim blnDetail As Boolean = keyU.EndsWith("ITEM WISE") Or keyU.EndsWith("CATEGORY WISE") Or keyU.EndsWith("MANUFACTURER WISE") Or
                                           keyU.StartsWith("HSNCODE WISE") Or keyU.EndsWith(" DETAIL") Or keyU.EndsWith("DAYBOOK DETAIL")
                Dim strHeader As String, strDetail As String
                Select Case mstrDataTableName
                    Case "Sales"
                        strHeader = "Sales" : strDetail = "vwSalesDayBookDetailGST"
                        ' For Sales and Purchase the builders run for their effect and the fixed
                        ' view names above are used; for SalesOrder the names the builders return
                        ' are used.
                        If blnDetail Then CreateAutoViewvwSalesDayBookDetailGST(dtpToDate.Value) Else CreateAutoViewvwSales(dtpToDate.Value)
                    Case "Purchase"
                        strHeader = "Purchase" : strDetail = "vwPurchaseDayBookDetailGST"
                        If blnDetail Then CreateAutoViewvwPurchaseDayBookDetailGST(dtpToDate.Value) Else CreateAutoViewvwPurchase(dtpToDate.Value)
                    Case Else
                        strHeader = CreateAutoViewvwSalesOrder(dtpToDate.Value) : strDetail = CreateAutoViewvwOrderDayBookDetailGST(dtpToDate.Value)
                End Select
                If keyU.EndsWith("WISE OUTSTANDING") Then
                    ' The outstanding table is filled only on Show; a selection lists the columns
                    ' the table already has.
                    If blnAfterSelect = False Then
                        Dim lngLedger As Long = 0
                        ' A negative ledger ID is raised to 0 before filling; the third argument
                        ' is True for purchases.
                        If cmbLedger.SelectedIndex >= 0 Then lngLedger = Math.Max(0, cmbLedger.ItemData(cmbLedger.SelectedIndex))
                        FillOutstanding(lngLedger, dtpToDate.Value, mstrDataTableName = "Purchase", strcostCentre)
                    End If
                    def.Source = "tblOutstandingReport"
                    def.DefaultFields = "Invdate,Particulars,Vchtype,VchNo,DelayDays,Amount,Paid,Balance"
                    def.OrderBy = " order by ID"
                    Return def
                End If
                If keyU = "DAILY SALES REPORT" Then
                    ' This report runs the query fnMakeSqlQuery builds for the To date, with no
                    ' field list or filters.
                    def.FullQuery = fnMakeSqlQuery("", dtpToDate.Value.Date)
                    Return def
                End If
                def.Source = IIf(blnDetail, strDetail, strHeader)
                def.DateField = "InvDate"
                Dim strParents As String = mstrParentID.ToString
                ' Parent 1 also takes parent 44; a key ending "AND RETURN" adds 3, so parent 1
                ' gives "1,44,3". With no parent above 0, no ParentID test is added.
                If mstrParentID = 1 Then strParents = "1,44"
                If keyU.EndsWith("AND RETURN") Then strParents &= ",3"
                If mstrParentID > 0 Then def.Condition = " and ParentID in (" & strParents & ")"
                ' Cancelled bills are always left out, and held bills are shown only for keys
                ' ending "ON HOLD", e.g. " and ParentID in (1,44) and isnull(Cancelled,0) = 0 and
                ' isnull(blnHold,0) = 0".
                def.Condition &= " and isnull(Cancelled,0) = 0 and isnull(blnHold,0) = " & IIf(keyU.EndsWith("ON HOLD"), "1", "0")
                If blnDetail Then
                    def.DefaultFields = ItemFields
                    def.SumFields = ItemSums
                    If keyU.EndsWith("ITEM WISE") Then def.GroupBy = "ItemName"
                    If keyU.EndsWith("CATEGORY WISE") Then def.GroupBy = "Category"
                    If keyU.EndsWith("MANUFACTURER WISE") Then def.GroupBy = "Manufacturer"
                    ' HSN grouping also sums the separate tax parts.
                    If keyU.StartsWith("HSNCODE WISE") Then
                        def.GroupBy = "HSNCODE"
                        def.SumFields = "Qty,ITaxableAmount,CGSTTaxAmt,SGSTTaxAmt,IGSTTaxAmt,TaxAmount,INetAmount"
                    End If
                Else
                    def.DefaultFields = BillFields
                    def.SumFields = BillSums
                    ' Each pair is tested and the last match wins; the leading space ties the
                    ' match to a whole word at the end of the key, and both customer and supplier
                    ' keys group by Party.
                    Dim groups As String(,) = {{" MOP WISE", "MOP"}, {" BILLTYPE WISE", "BillType"}, {" AGENT WISE", "AgentName"}, {" SALESSTAFF WISE", "SalesMan"},
                                               {" USER WISE", "UserName"}, {" COSTCENTRE WISE", "CCName"}, {" STATE WISE", "State"}, {" CUSTOMER WISE", "Party"}, {" SUPPLIER WISE", "Party"}}
                    For g As Integer = 0 To groups.GetUpperBound(0)
                        If keyU.EndsWith(groups(g, 0)) Then def.GroupBy = groups(g, 1)
                    Next
                    ' A summary key overrides any grouping above: one line per bill date, headed
                    ' "Date".
                    If keyU.EndsWith(" SUMMARY") Then
                        def.GroupBy = "InvDate"
                        def.GroupCaption = "Date"
                    End If
                    ' Bills open on a double-click; a grouped line opens the bills behind it.
                    def.OpenType = IIf(def.GroupBy = "", "VoucherOpen", IIf(mstrDataTableName = "Purchase", "PurchaseBillDetail", "SalesBillDetail"))
                    def.UniqueField = "InvId"
                    def.VchTypeField = "VchTypeID"
                End If
                ' Ungrouped rows run by date then bill; grouped rows by the group column.
                def.OrderBy = IIf(def.GroupBy = "", " order by InvDate, InvId", " order by " & def.GroupBy)

            Case "Accounts"
                Select Case keyU
                    Case "LEDGER", "LEDGER DETAILS"
                        Dim lngLedger As Long = 0
                        If cmbLedger.SelectedIndex >= 0 Then lngLedger = cmbLedger.ItemData(cmbLedger.SelectedIndex)
                        ' Show needs a ledger; a selection without one still builds the view with
                        ' ledger 0 so its fields can be listed.
                        If lngLedger <= 0 And blnAfterSelect = False Then
                            def.Message = "Please select a ledger."
                            Return def
                        End If
                        def.Source = CreateAutoViewLedgerwithopening(dtpFromDate.Value, dtpToDate.Value, lngLedger)
                        ' Rows are grouped per voucher and the net amount goes to one side:
                        ' AmountD 500 against AmountC 200 gives Debit 300 and Credit 0, the
                        ' reverse gives Credit 300; Opening rows get sortno 0, the rest 1.
                        def.FullQuery = "SELECT 'VoucherOpen' as OpenType, RefID as UniqueID, VchTypeID, case when vchno='Opening' then 0 else 1 end as sortno, 0 as column5, " &
                                        "VchNo as VoucherNo, VchDate as VoucherDate, VchType as VoucherType, UserNarration, " &
                                        "(case when Sum(AmountD)-Sum(AmountC) > 0 then Sum(AmountD)-Sum(AmountC) else 0 end) as Debit, " &
                                        "(case when Sum(AmountD)-Sum(AmountC) < 0 then Sum(AmountC)-Sum(AmountD) else 0 end) as Credit, " &
                                        GetBalanceQueryForLedgerReport() & " as Balance FROM " & def.Source &
                                        " group by RefID, VchTypeID, Vchno, VchDate, vchType, UserNarration ORDER BY VchDate, RefID, VchNo"
                        def.SumFields = "Debit,Credit"
                    Case "ACCOUNTGROUP WISE LEDGER BALANCE"
                        CreateViewAccountGroupWiseLedger()
                        def.Source = "vwAccountGroupWiseLedger"
                    Case Else
                        def.Message = key & " is not available from this window."
                End Select

            Case "Analysis"
                If keyU.StartsWith("DAILY PROFIT STATEMENT") Then
                    def.Source = CreateProfitView(dtpFromDate.Value, dtpToDate.Value)
                    def.SumFields = "SaleValue,PurchaseValue,Profit,BillAmt"
                    def.OpenType = "VoucherOpen"
                    def.UniqueField = "invid"
                    def.VchTypeField = "0"
                    def.OrderBy = " order by invdate, invid"
                Else
                    def.Message = key & " is not available from this window."
                End If

            Case Else
                def.Message = key & " is not available from this window."
        End Select
        ' A report whose builder gave no source and no full query, and no message, is stopped here
        ' rather than running a query with an empty FROM.
        If def.Source = "" And def.FullQuery = "" And def.Message = "" Then def.Message = "The data of " & key & " could not be prepared."
        Return def
    End Function

    ''' <summary>
    ''' Lists the columns of the selected report in dgvFields, checking the report's own fields or
    ''' the choice saved for it before (GetSetReportSettings).
    ''' </summary>
    Private Sub FillFieldList(ByVal def As ReportDefinition)
        dgvFields.Rows.Clear()
        ' Reports with only a FullQuery, such as the daily sales report, list no fields.
        If def.Source = "" Then Exit Sub
        Dim rs As New sqlControl
        ' Errors are not shown here; a failed read leaves sqlDT Nothing and an empty list.
        rs.ShowExceptionAutomatically = False
        ' WHERE 1=0 returns the columns and types without reading rows.
        rs.Open("SELECT * FROM " & def.Source & " WHERE 1=0")
        If rs.sqlDT Is Nothing Then Exit Sub
        Dim defaults As New List(Of String)(def.DefaultFields.ToUpper.Split(","c))
        For Each col As DataColumn In rs.sqlDT.Columns
            ' A grouped report lists only its group column and numeric columns, since other
            ' columns cannot be summed.
            If def.GroupBy <> "" AndAlso Not col.ColumnName.Equals(def.GroupBy, StringComparison.OrdinalIgnoreCase) AndAlso Not IsNumericColumn(col) Then Continue For
            Dim blnView As Boolean = defaults.Contains(col.ColumnName.ToUpper) Or def.DefaultFields = "" Or col.ColumnName.Equals(def.GroupBy, StringComparison.OrdinalIgnoreCase)
            ' A grouped report with sums ticks only the group column and the sum fields: for sales
            ' item-wise, ItemName and Qty are ticked while Rate is listed unticked.
            If def.GroupBy <> "" And def.SumFields <> "" Then blnView = col.ColumnName.Equals(def.GroupBy, StringComparison.OrdinalIgnoreCase) Or def.SumFields.ToUpper.Split(","c).Contains(col.ColumnName.ToUpper)
            ' Each field starts with the width 111.
            dgvFields.Rows.Add(blnView, col.ColumnName, col.ColumnName, 111)
        Next
        ' Runs after the rows exist so a saved choice can replace the defaults just set.
        GetSetReportSettings(False, strReportKey)
    End Sub

    Private Shared Function IsNumericColumn(ByVal col As DataColumn) As Boolean
        Select Case Type.GetTypeCode(col.DataType)
            ' Only these types count as numeric; Byte, the unsigned integers and text are treated
            ' as non-numeric.
            Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The filters a report offers follow from what its data holds: bill headers, item lines or
    ''' stock.
    ''' </summary>
    Private Sub SetFiltersForReport()
        Dim keyU As String = strReportKey.ToUpper
        Select Case mstrDataTableName
            Case "Stock"
                SetFilterVisibility(blncategory:=True, blnmanufacture:=True, blnTaxClass:=True, blnCostCentre:=True, blnitem:=True, blndepartment:=True)
            Case "Sales", "Purchase", "SalesOrder"
                ' These key tests mirror blnDetail in GetReportDefinition and must stay in step
                ' with it; the outstanding test comes first.
                If keyU.EndsWith("WISE OUTSTANDING") Then
                    SetFilterVisibility(blnCostCentre:=True, blnLedger:=True)
                ElseIf keyU.EndsWith("ITEM WISE") Or keyU.EndsWith("CATEGORY WISE") Or keyU.EndsWith("MANUFACTURER WISE") Or keyU.StartsWith("HSNCODE WISE") Or keyU.EndsWith(" DETAIL") Or keyU.EndsWith("DAYBOOK DETAIL") Then
                    SetFilterVisibility(blnmop:=True, blnagent:=True, blnsalesstaff:=True, blnUser:=True, blncategory:=True, blnmanufacture:=True, blnTaxClass:=True,
                                        blnTaxMode:=True, blnstate:=True, blnCostCentre:=True, blnvchType:=True, blnitem:=True, blnparty:=True, blnGSTType:=True, blnSystemName:=True)
                Else
                    SetFilterVisibility(blnmop:=True, blnbilltype:=True, blnagent:=True, blnsalesstaff:=True, blnUser:=True, blnTaxMode:=True, blnstate:=True,
                                        blnCostCentre:=True, blnvchType:=True, blnparty:=True, blnGSTType:=True, blnSystemName:=True, BlnPricelist:=True)
                End If
            Case "Accounts"
                ' Only the ledger reports show the ledger filter, and only the account-group
                ' report the account filter.
                SetFilterVisibility(blnLedger:=(keyU = "LEDGER" Or keyU = "LEDGER DETAILS"), blnAccount:=(keyU = "ACCOUNTGROUP WISE LEDGER BALANCE"))
            Case Else
                SetFilterVisibility(blnCostCentre:=True)
        End Select
    End Sub
#End Region

#Region "Tree and Show"
    Private Sub trvReports_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvReports.AfterSelect
        Try
            If e.Node Is Nothing Then Exit Sub
            ' The node text is both the key matched in GetReportDefinition and the name saved with
            ' the field choice.
            strReportKey = e.Node.Text
            strReportname = e.Node.Text
            ' SetFilterVisibility lays out the report's data through BackgroundWorker1_DoWork.
            SetFiltersForReport()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the data of the selected report (the view builders with blnAfterSelect True) and
    ''' lists its fields. SetFilterVisibility calls it on the window's thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            ' With nothing selected there is nothing to lay out.
            If trvReports.SelectedNode Is Nothing OrElse strReportKey = "" Then Exit Sub
            Dim def As ReportDefinition = GetReportDefinition(True)
            ' The grid is filled on the window's thread because it touches dgvFields.
            If Me.InvokeRequired Then
                Me.Invoke(Sub() FillFieldList(def))
            Else
                FillFieldList(def)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the selected report for the dates and filters chosen: its data is built by the view
    ''' builders, the fields checked in dgvFields are read (summed by the report's column for
    ''' grouped reports) and the result goes to the grid window, the plain-paper print or a CSV
    ''' file, as the report type asks.
    ''' </summary>
    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Try
            If trvReports.SelectedNode Is Nothing Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' The key is read again from the selected node, so Show uses the current selection.
            strReportKey = trvReports.SelectedNode.Text
            strReportname = strReportKey
            ' Runs before the definition so the filter and caption strings used below reflect the
            ' current ticks.
            initializeQueryConditions()
            Dim def As ReportDefinition = GetReportDefinition(False)
            ' The cursor is restored before any message is shown.
            Me.Cursor = Cursors.Default
            If def.Message <> "" Then
                MessageBox.Show(def.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            strFromDate = dtpFromDate.ValueFormatted
            strTodate = dtpToDate.ValueFormatted
            Dim strDateFilter As String = ""
            ' Only reports with a date column are limited to the range, as " and InvDate between
            ' 'from' and 'to'" in the pickers' formatted values.
            If def.DateField <> "" Then strDateFilter = " and " & def.DateField & " between '" & strFromDate & "' and '" & strTodate & "'"

            ' The fields checked in the field list, in their order, with their widths.
            Dim lstFields As New List(Of String)
            ' The five zeros cover OpenType, UniqueID, VchTypeID, sortno and column5; two ticked
            ' fields of widths 111 and 80 give "0,0,0,0,0,111,80".
            Dim strWidths As String = "0,0,0,0,0"
            For Each row As DataGridViewRow In dgvFields.Rows
                ' The grid's empty new row has no field name and is skipped.
                If row.Cells("FieldName").Value Is Nothing Then Continue For
                ' An unset View cell counts as unticked.
                If CBool(IIf(row.Cells("View").Value Is Nothing, False, row.Cells("View").Value)) Then
                    lstFields.Add(row.Cells("FieldName").Value.ToString)
                    strWidths &= "," & Val(row.Cells("FieldWidth").Value & "")
                End If
            Next
            ' With nothing ticked, the default fields are used and the widths dropped.
            If lstFields.Count = 0 And def.DefaultFields <> "" Then
                lstFields.AddRange(def.DefaultFields.Split(","c))
                strWidths = ""
            End If
            ' The current choice is stored under the report key after it has been read.
            GetSetReportSettings(True, strReportKey)

            Dim sumFields As New List(Of String)
            For Each f As String In def.SumFields.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                ' With SumFields "GrossAmt,Discount,TaxAmt,BillAmt" and only InvNo and BillAmt
                ' shown, only BillAmt is summed; with no fields at all, every sum is kept.
                If lstFields.Count = 0 OrElse lstFields.Exists(Function(x) x.Equals(f, StringComparison.OrdinalIgnoreCase)) Then sumFields.Add(f)
            Next
            SqlSumFields = String.Join(",", sumFields)

            If def.FullQuery <> "" Then
                sqlQuery = def.FullQuery
                strWidths = ""
            ElseIf def.GroupBy <> "" Then
                Dim strGroupAs As String = IIf(def.GroupCaption = "", def.GroupBy, def.GroupCaption)
                ' Grouping by MOP with BillAmt shown gives "MOP AS [MOP], sum(BillAmt) AS
                ' [BillAmt]"; a summary heads the InvDate column "Date".
                StrFields = def.GroupBy & " AS [" & strGroupAs & "]"
                For Each f As String In sumFields
                    StrFields &= ", sum(" & f & ") AS [" & f & "]"
                Next
                StrGroupBy = " group by " & def.GroupBy
                ' A grouped line stands for several bills, so its UniqueID and VchTypeID are 0.
                sqlQuery = "SELECT '" & def.OpenType & "' as OpenType, 0 as UniqueID, 0 as VchTypeID, 0 as sortno, 0 as column5, " & StrFields &
                           " FROM " & def.Source & " WHERE 1=1 " & def.Condition & strDateFilter & StrFilter & StrGroupBy & def.OrderBy
                strWidths = ""
            Else
                ' Ticked InvNo and BillAmt become "[InvNo],[BillAmt]"; with no fields every column
                ' is read.
                StrFields = IIf(lstFields.Count = 0, "*", "[" & String.Join("],[", lstFields) & "]")
                StrGroupBy = ""
                sqlQuery = "SELECT '" & def.OpenType & "' as OpenType, " & def.UniqueField & " as UniqueID, " & def.VchTypeField & " as VchTypeID, 0 as sortno, 0 as column5, " & StrFields &
                           " FROM " & def.Source & " WHERE 1=1 " & def.Condition & strDateFilter & StrFilter & def.OrderBy
            End If

            ' Caption of the dates and active filters shown with the printed or displayed report.
            Dim strCriteria As String = "From " & strFromDate & " To " & strTodate & " " & strBillTypestring & strMOPstring & strAgentstring & strSalesStaffstring &
                                        strUserstring & strcategorystring & strmanufacturerstring & strProductGroupstring & strProductTypestring & strTaxTypestring &
                                        strTaxModestring & strStatestring & strcostCentrestring & strVchTypestring & strItemNamestring & strPartyNamestring &
                                        strGSTTypestring & strAccountsstring & strAreastring & strSystemNamestring & strPriceliststring & strOrderstatusNameString & strDepartmentString
            sqlGraph1 = ""
            GettingGraph1Style(strReportKey, sqlGraph1)
            ' The graph query's "<Filter>" marker takes the same WHERE as the report, without
            ' grouping.
            sqlGraph1 = sqlGraph1.Replace("<Filter>", " WHERE 1=1 " & def.Condition & strDateFilter & StrFilter)

            Select Case cboReportType.Text.ToUpper
                Case "PLAINPAPER"
                    MakeReportToPlainPaper(sqlQuery, strCriteria)
                Case "CSV"
                    MakeReportToCsv(sqlQuery, strReportKey, SqlSumFields)
                Case Else
                    Dim frm As New frmreportDisplay
                    frm.MdiParent = frmMDIParent
                    DockChildForm(frm, "full")
                    frm.Show()
                    frm.ShowReport(sqlQuery, sqlGraph1, "", "", "", "", strReportKey, 0, SqlSumFields, SqlSumFields, strWidths, "", " where 1=1 " & def.Condition & StrFilter,
                                   strDateFilter, "", False, def.Source, strCriteria, False, dtpFromDate.Value, dtpToDate.Value)
                    frm.Focus()
            End Select
            ' After a run the data counts as built for the current To date.
            MblnDateChange = False
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the field list (the fifth column of the window).
    ''' </summary>
    Private Sub btnAdvanced_Click(sender As Object, e As EventArgs) Handles btnAdvanced.Click
        ' The fifth column of tlpmain holds the field list; width 0 hides it.
        If tlpmain.ColumnStyles(4).Width = 0 Then
            tlpmain.ColumnStyles(4).Width = 260
        Else
            tlpmain.ColumnStyles(4).Width = 0
        End If
    End Sub
#End Region

#Region "Filters and dates"
    Private Sub ChkArea_CheckedChanged(sender As Object, e As EventArgs) Handles ChkArea.CheckedChanged
        ' Each all-box ticks or unticks every item of its list.
        SetCheckedUncheckedListBox(LstArea, ChkArea.Checked)
    End Sub

    Private Sub chkAccountGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccountGroup.CheckedChanged
        SetCheckedUncheckedListBox(LstAccountGroup, chkAccountGroup.Checked)
    End Sub

    Private Sub chkComputer_CheckedChanged(sender As Object, e As EventArgs) Handles chkComputer.CheckedChanged
        SetCheckedUncheckedListBox(lstComputer, chkComputer.Checked)
    End Sub

    Private Sub chkDepartment_CheckedChanged(sender As Object, e As EventArgs) Handles chkDepartment.CheckedChanged
        SetCheckedUncheckedListBox(lstDepartment, chkDepartment.Checked)
    End Sub

    Private Sub chkOrderstatus_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrderstatus.CheckedChanged
        SetCheckedUncheckedListBox(lstOrderStatus, chkOrderstatus.Checked)
    End Sub

    Private Sub chkPricelist_CheckedChanged(sender As Object, e As EventArgs) Handles chkPricelist.CheckedChanged
        SetCheckedUncheckedListBox(lstPriceList, chkPricelist.Checked)
    End Sub

    ''' <summary>
    ''' The ledger list of the ledger reports offers the ledgers of the account groups ticked
    ''' (all ledgers when none is).
    ''' </summary>
    Private Sub LstAccountGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstAccountGroup.SelectedIndexChanged
        Try
            ' The ledger list is refilled only while the ledger panel shows.
            If Not tlpLedger.Visible Then Exit Sub
            Dim strGroups As String = LstAccountGroup.GetCheckedItemdata
            ' A ledger with a mobile number other than empty or "0" is listed as "Lname-MobileNo";
            ' others by name alone.
            loadcontrol(cmbLedger, "SELECT LID,case when isnull(mobileno,'') ='' or isnull(mobileno,'') ='0' then Lname else  CONCAT(Lname, '-', MobileNo)end AS LaliasName , Lname FROM tblledger where activestatus=1 " &
                        IIf(strGroups = "", "", " and AccountGroupID in (" & strGroups & ")") & " order by LName", False, False, False, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub LstVchType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstVchType.SelectedIndexChanged, lstTaxClass.SelectedIndexChanged
        ' The ticks are read when the report is shown (initializeQueryConditions), as for the
        ' cost centres.
    End Sub

    Private Sub PeriodChanged(sender As Object, e As EventArgs) Handles RdbMonth.CheckedChanged, rdbLastMonth.CheckedChanged, rdbToday.CheckedChanged, rdbWeek.CheckedChanged, rdbYear.CheckedChanged
        ' Only the button being checked sets the dates.
        If DirectCast(sender, RadioButton).Checked Then setdefaultdates()
    End Sub

    Private Sub dtpToDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpToDate.ValueChanged
        ' The report data is built up to the To date, so Show builds it again.
        MblnDateChange = True
    End Sub

    Private Sub bsDatePicker1_DateChanged(sender As Object, e As BSDateLibrary.DateChangedEventArgs) Handles bsDatePicker1.DateChanged
        ' A picked date sets dtpFromDate from its EngDate; an empty pick leaves it.
        If e.Value IsNot Nothing Then dtpFromDate.Value = e.Value.EngDate
    End Sub

    Private Sub BsDatePicker2_DateChanged(sender As Object, e As BSDateLibrary.DateChangedEventArgs) Handles BsDatePicker2.DateChanged
        ' Same for the To date, which also sets MblnDateChange through its ValueChanged.
        If e.Value IsNot Nothing Then dtpToDate.Value = e.Value.EngDate
    End Sub

    Private Sub txtParty_TextChanged(sender As Object, e As EventArgs) Handles txtParty.TextChanged
        ' Cleared text drops the party picked before.
        If txtParty.Text = "" Then txtParty.Tag = 0
    End Sub

    Private Sub cmbLedger_MouseUp(sender As Object, e As MouseEventArgs) Handles cmbLedger.MouseUp
        ' Typing after a click replaces the ledger name rather than adding to it.
        cmbLedger.SelectAll()
    End Sub

    Private Sub dgvFields_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvFields.ColumnHeaderMouseClick
        ' A click on the View header shows or hides every field, as the Report Fields box does.
        If e.ColumnIndex <> dgvFields.Columns("View").Index Then Exit Sub
        ' A pending tick in the grid is committed before the toggle.
        dgvFields.EndEdit()
        chkReporFields.Checked = Not chkReporFields.Checked
    End Sub

    Private Sub dgvFields_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvFields.DataError
        ' A width typed as text is put back rather than raising the grid's error dialog.
        e.ThrowException = False
        e.Cancel = True
    End Sub
#End Region

#Region "List search"
    Private Function SearchList(ByVal category As SearchCategory) As CheckedListBoxDCS
        ' Every value not listed, Department included, maps to the department list.
        Select Case category
            Case SearchCategory.Category : Return LstCategory
            Case SearchCategory.Manufacturer : Return LstManufacturer
            Case SearchCategory.ProductGroup : Return LstProductgroup
            Case SearchCategory.ProductType : Return LstProductType
            Case SearchCategory.TaxClass : Return lstTaxClass
            Case SearchCategory.SystemName : Return lstComputer
            Case SearchCategory.CostCentre : Return LstCostCentre
            Case SearchCategory.State : Return LstState
            Case Else : Return lstDepartment
        End Select
    End Function

    ''' <summary>
    ''' Brings the first item of the list that holds the typed text into view and selects it.
    ''' </summary>
    Private Sub FindInList(ByVal category As SearchCategory, ByVal text As String)
        Dim lst As CheckedListBoxDCS = SearchList(category)
        If text.Trim = "" Then Exit Sub
        For i As Integer = 0 To lst.Items.Count - 1
            ' The first item holding the text, in any case, is selected and scrolled to the top;
            ' blank text leaves the selection as it was.
            If lst.ItemName(i).IndexOf(text.Trim, StringComparison.OrdinalIgnoreCase) >= 0 Then
                lst.SelectedIndex = i
                lst.TopIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter ticks or unticks the item found, Down moves into the list.
    ''' </summary>
    Private Sub SearchKeyDown(ByVal category As SearchCategory, ByVal e As KeyEventArgs)
        Dim lst As CheckedListBoxDCS = SearchList(category)
        ' Enter with nothing selected does nothing here; SuppressKeyPress keeps the key from
        ' reaching the text box.
        If e.KeyCode = Keys.Enter AndAlso lst.SelectedIndex >= 0 Then
            lst.SetItemChecked(lst.SelectedIndex, Not lst.GetItemChecked(lst.SelectedIndex))
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Down Then
            lst.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each search box is paired with its list through SearchCategory for both typing and keys.
    ''' </summary>
    Private Sub txtCategorySearch_TextChanged(sender As Object, e As EventArgs) Handles txtCategorySearch.TextChanged
        FindInList(SearchCategory.Category, txtCategorySearch.Text)
    End Sub
    Private Sub txtCategorySearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCategorySearch.KeyDown
        SearchKeyDown(SearchCategory.Category, e)
    End Sub
    Private Sub txtManufacturerSearch_TextChanged(sender As Object, e As EventArgs) Handles txtManufacturerSearch.TextChanged
        FindInList(SearchCategory.Manufacturer, txtManufacturerSearch.Text)
    End Sub
    Private Sub txtManufacturerSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtManufacturerSearch.KeyDown
        SearchKeyDown(SearchCategory.Manufacturer, e)
    End Sub
    Private Sub txtProductGroupSearch_TextChanged(sender As Object, e As EventArgs) Handles txtProductGroupSearch.TextChanged
        FindInList(SearchCategory.ProductGroup, txtProductGroupSearch.Text)
    End Sub
    Private Sub txtProductGroupSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProductGroupSearch.KeyDown
        SearchKeyDown(SearchCategory.ProductGroup, e)
    End Sub
    Private Sub txtProductTypeSearch_TextChanged(sender As Object, e As EventArgs) Handles txtProductTypeSearch.TextChanged
        FindInList(SearchCategory.ProductType, txtProductTypeSearch.Text)
    End Sub
    Private Sub txtProductTypeSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProductTypeSearch.KeyDown
        SearchKeyDown(SearchCategory.ProductType, e)
    End Sub
    Private Sub txtTaxClassSearch_TextChanged(sender As Object, e As EventArgs) Handles txtTaxClassSearch.TextChanged
        FindInList(SearchCategory.TaxClass, txtTaxClassSearch.Text)
    End Sub
    Private Sub txtTaxClassSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTaxClassSearch.KeyDown
        SearchKeyDown(SearchCategory.TaxClass, e)
    End Sub
    Private Sub txtComputerSearch_TextChanged(sender As Object, e As EventArgs) Handles txtComputerSearch.TextChanged
        FindInList(SearchCategory.SystemName, txtComputerSearch.Text)
    End Sub
    Private Sub txtComputerSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtComputerSearch.KeyDown
        SearchKeyDown(SearchCategory.SystemName, e)
    End Sub
    Private Sub txtCostCentreSearch_TextChanged(sender As Object, e As EventArgs) Handles txtCostCentreSearch.TextChanged
        FindInList(SearchCategory.CostCentre, txtCostCentreSearch.Text)
    End Sub
    Private Sub txtCostCentreSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCostCentreSearch.KeyDown
        SearchKeyDown(SearchCategory.CostCentre, e)
    End Sub
    Private Sub txtStateSearch_TextChanged(sender As Object, e As EventArgs) Handles txtStateSearch.TextChanged
        FindInList(SearchCategory.State, txtStateSearch.Text)
    End Sub
    Private Sub txtStateSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtStateSearch.KeyDown
        SearchKeyDown(SearchCategory.State, e)
    End Sub
    Private Sub txtDepartmentSearch_TextChanged(sender As Object, e As EventArgs) Handles txtDepartmentSearch.TextChanged
        FindInList(SearchCategory.Department, txtDepartmentSearch.Text)
    End Sub
    Private Sub txtDepartmentSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDepartmentSearch.KeyDown
        SearchKeyDown(SearchCategory.Department, e)
    End Sub
#End Region

End Class
