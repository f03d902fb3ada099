' Prepares the reporting console for one report family. LoadReports takes a report type and a
' parent id, stores them in form fields, and rebuilds the report tree, the voucher-type list and,
' for accounts, the ledger combo to match. The cost-centre list and the ledger combo are filled by
' loadcontrol from database queries, and their Tag is set to "Loaded" so later calls can skip the
' query. Feature flags on DCSApp and SoftwareFEatures decide which tree nodes are added, or
' whether a report family is set up at all. Several cases hand tree building to AddReportNodes.
' Any exception is shown to the user in a message box and is not raised.
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call this each time the report family changes; it stores mstrDataTableName, mReportType and
    ''' mstrParentID as form-level state. Nothing clears the tree or the voucher list before the
    ''' Select Case, so a ReportType with no matching case leaves both as they were. A case whose
    ''' feature flag is off also leaves the tree unchanged.
    ''' </summary>
    Public Function LoadReports(ByVal ReportType As String, ByVal ParentID As Integer) As Object
        Try
            ' This starts equal to the requested type. Many later cases overwrite it with the
            ' table family they query: "SalesReturn" becomes "Sales" and "PhysicalStock" becomes
            ' "StockJournal", while Stock, Sales and Purchase keep the raw type.
            mstrDataTableName = ReportType
            mReportType = ReportType
            mstrParentID = ParentID
            ' The title is set before the Select Case, so it shows the requested type and not the
            ' overridden name. For example, LoadReports("PurchaseReturn", …) titles the window
            ' "Reporting Console[PurchaseReturn]", while mstrDataTableName ends as "Purchase".
            Text = "Reporting Console[" & mstrDataTableName & "]"
            ' The execution date pickers start hidden for every type, and no case in this method
            ' shows them again.
            lblExecutionFrom.Visible = False
            lblExecutionTo.Visible = False
            dtpExecutionFrom.Visible = False
            dtpExecutionTo.Visible = False
            ' SetFilterOrder receives mReportType, the raw requested type, not the table name some
            ' cases assign later.
            SetFilterOrder(mReportType)
            ' The cost-centre list is filled only while its Tag is not "Loaded". Once the Tag is
            ' set below, later calls on the same form keep the existing items and skip the query.
            If LstCostCentre.Tag <> "Loaded" Then
                If DCSApp.BlnCostCentre = True Then
                    ' An empty GLCOSTCENTERIDS lists every cost centre. Otherwise its text is
                    ' pasted straight into an IN clause, so it must be a comma-separated id list:
                    ' "2,5" yields "where ccid in (2,5)". Both branches order the rows by name.
                    If GLCOSTCENTERIDS = "" Then
                        loadcontrol(LstCostCentre, "Select CCID,CCName from tblCostCentre order by CCName", False, False, True, False)
                    Else
                        loadcontrol(LstCostCentre, "Select CCID,CCName from tblCostCentre where ccid in (" & GLCOSTCENTERIDS & ") order by CCName", False, False, True, False)
                    End If
                    LstCostCentre.Tag = "Loaded"
                Else
                    ' Without cost-centre support, any existing items are replaced by a single
                    ' "Main" entry with id 0.
                    LstCostCentre.Items.Clear()
                    LstCostCentre.AddItem("Main", 0, "")
                    LstCostCentre.Tag = "Loaded"
                End If
            End If


            ' Column widths are reset on every call, which undoes any layout an earlier report
            ' type left. tlpDate is made visible here, and only the Stock case hides it again.
            tlpmain.ColumnStyles(0).Width = 200
            tlpmain.ColumnStyles(1).Width = 126
            tlpmain.ColumnStyles(2).Width = 82
            tlpDate.Visible = True
            Select Case ReportType
                ' Stock hides the date panel and rebuilds the tree from scratch. It loads no
                ' voucher types, so LstVchType keeps whatever an earlier call put there.
                Case "Stock"
                    lblcaption.Text = "Stock Reports"
                    tlpDate.Visible = False
                    trvReports.Nodes.Clear()
                    ' This uses TreeNodeCollection.Add(key, text). Many nodes share the key "Stock
                    ' Value Report", so only their text tells them apart, and a lookup by that key
                    ' finds only the first. The first three nodes pass no image indices and take
                    ' the tree's default image.
                    trvReports.Nodes.Add("Stock Value Report", "Current Stock Value Report")
                    trvReports.Nodes.Add("Stock Value Report", "Current Stock Value Report HSNWise")
                    trvReports.Nodes.Add("Stock Value Report", "Current Stock Value SupplierWise")
                    trvReports.Nodes.Add("Stock Value Report", "Stock Value Based on Srate", 0, 1)
                    trvReports.Nodes.Add("Stock Consolidated Report", "Stock Consolidated Report", 0, 1)
                    trvReports.Nodes.Add("Item List Report", "Item List Report", 0, 1)
                    trvReports.Nodes.Add("Stock Qty Report", "Stock Qty Report", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Stock Value Report With Unit", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Opening Stock Report", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Stock Value Report Category Wise WAC Rate", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Stock Value Report Category Wise", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Stock Value Report Manufacturer Wise", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Stock Value Report Item Wise", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Negative Stock", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Negative Stock PRate", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "Zero Qty Stock", 0, 1)
                    trvReports.Nodes.Add("Stock Value Report", "ROL Stock", 0, 1)
                    ' Like the first three nodes, the aging node is added without image indices.
                    trvReports.Nodes.Add("Stock Aging Report", "Stock Aging Report")
                    ' The expiry report is appended last, and only when DCSApp.BlnExpiry is set.
                    If DCSApp.BlnExpiry = True Then
                        trvReports.Nodes.Add("Stock Value Report", "Expiry Report", 0, 1)
                    End If
                    ' Nodes(0) always exists here because the earlier nodes are added
                    ' unconditionally.
                    trvReports.SelectedNode = trvReports.Nodes(0)
                    ' Only the from date moves, to the financial year start; the to date keeps its
                    ' current value.
                    dtpFromDate.Value = DCSApp.FyStartDate
                Case "Sales" 'Sales
                    lblcaption.Text = "Sales Reports"
                    ' Both view builders run with the current to date, and MStrInstantView keeps
                    ' only the string returned by the second call.
                    MStrInstantView = CreateAutoViewvwSalesDayBookDetailGST(dtpToDate.ValueFormatted)
                    MStrInstantView = CreateAutoViewvwSales(dtpToDate.ValueFormatted)
                    ' This lists voucher types under parent 1. The self-join compares each type's
                    ' name with its parent's name: the row named like the parent shows plainly,
                    ' and every other child gets the prefix "  >  ". For a parent "X", the list
                    ' shows "X" and then "  >  Y".
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=1  ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    trvReports.Nodes.Clear()
                    trvReports.Nodes.Add("Sales Day Book", "Sales Day Book", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales Daybook Detail", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales Detail", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book ", "Sales Summary", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book ", "Sales And Return", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales Item Wise", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales Category Wise", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales Manufacturer Wise", 0, 1)
                    ' The two HSN tax-split reports appear only when IntTaxmodeNONEVATGST is 1 or
                    ' 2, and the bill-type report only when it is 2. Any other value omits all
                    ' three.
                    If DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1 Then
                        trvReports.Nodes.Add("Sales Day Book", "HSNCODE Wise TaxSplit", 0, 1)
                        trvReports.Nodes.Add("Sales Day Book", "HSNCODE Wise TaxSplit Without Unit", 0, 1)
                    End If
                    trvReports.Nodes.Add("Sales Day Book", "Sales MOP Wise", 0, 1)
                    If DCSApp.IntTaxmodeNONEVATGST = 2 Then
                        trvReports.Nodes.Add("Sales Day Book", "Sales BillType Wise", 0, 1)
                    End If

                    ' The agent, cost-centre, state and customer-offer reports each depend on a
                    ' setting, so the index of every later node varies with configuration.
                    If DCSApp.blnAgent = True Then
                        trvReports.Nodes.Add("Sales Day Book", "Sales Agent Wise", 0, 1)

                    End If
                    trvReports.Nodes.Add("Sales Day Book", "Sales SalesStaff Wise", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales User Wise", 0, 1)
                    If DCSApp.BlnCostCentre Then trvReports.Nodes.Add("Sales Day Book", "Sales CostCentre Wise", 0, 1)
                    If DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1 Then
                        trvReports.Nodes.Add("Sales Day Book", "Sales State Wise", 0, 1)

                    End If
                    trvReports.Nodes.Add("Sales Day Book", "Sales Customer Wise", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Customer wise Outstanding", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales Cash Desk", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Daily Sales Report", 0, 1)
                    trvReports.Nodes.Add("Sales Day Book", "Sales On Hold", 0, 1)
                    ' With customer offers enabled, three point reports are added, and one of them
                    ' uses its own "Points Ledger" key.
                    If DCSApp.blnCustomerOffers = True Then
                        trvReports.Nodes.Add("Points Ledger", "Points Ledger", 0, 1)
                        trvReports.Nodes.Add("Sales Day Book", "Customer Wise total Point Details", 0, 1)
                        trvReports.Nodes.Add("Sales Day Book", "Details of Customer Point", 0, 1)
                    End If
                    trvReports.Nodes.Add("Sales Day Book", "B2B Sales Day Book", 0, 1)
                    ' Nodes(0) is always "Sales Day Book", because it is added first and
                    ' unconditionally.
                    trvReports.SelectedNode = trvReports.Nodes(0)
                Case "Purchase"
                    ' This follows the Sales pattern in the opposite order, so MStrInstantView
                    ' keeps the purchase day-book-detail view string.
                    MStrInstantView = CreateAutoViewvwPurchase(dtpToDate.ValueFormatted)
                    MStrInstantView = CreateAutoViewvwPurchaseDayBookDetailGST(dtpToDate.ValueFormatted)
                    lblcaption.Text = "Purchase Reports"
                    ' Purchase voucher types sit under parent 2 and use the same indentation query
                    ' as Sales.
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=2 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    trvReports.Nodes.Clear()
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase Day Book", 0, 1)
                    trvReports.Nodes.Add("Purchase DayBook ", "Purchase Detail", 0, 1)
                    trvReports.Nodes.Add("Purchase DayBook ", "Purchase Daybook Detail", 0, 1)
                    trvReports.Nodes.Add("Purchase DayBook", "Purchase Summary", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase Item Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase Category Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase Manufacturer Wise", 0, 1)
                    ' Unlike Sales, the HSN, bill-type and state reports are added here whatever
                    ' the tax mode.
                    trvReports.Nodes.Add("Purchase Day Book", "HSNCODE Wise TaxSplit", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase MOP Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase BillType Wise", 0, 1)
                    If DCSApp.blnAgent = True Then
                        trvReports.Nodes.Add("Purchase Day Book", "Purchase Agent Wise", 0, 1)

                    End If
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase SalesStaff Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase User Wise", 0, 1)
                    If DCSApp.BlnCostCentre Then trvReports.Nodes.Add("Purchase Day Book", "Purchase CostCentre Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase State Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase Supplier Wise", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Supplier wise Outstanding", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase On Hold", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "B2B Purchase Day Book", 0, 1)
                    trvReports.Nodes.Add("Purchase Day Book", "Purchase Day Book with Salesvalue", 0, 1)
                    trvReports.SelectedNode = trvReports.Nodes(0)
                    ' This repeats the hiding done at the start of the method, so the execution
                    ' pickers stay hidden either way.
                    lblExecutionFrom.Visible = False
                    lblExecutionTo.Visible = False
                    dtpExecutionFrom.Visible = False
                    dtpExecutionTo.Visible = False
                ' Quotations use the Sales table family with voucher types under parent 18.
                ' AddReportNodes builds the tree from the given label, and this case sets no
                ' caption.
                Case "Quotation" 'Sales
                    mstrDataTableName = "Sales"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=18 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    AddReportNodes("Quotation")
                ' Returns map to their base table family, with voucher parent 3 for sales returns
                ' and parent 4 for purchase returns in the next case.
                Case "SalesReturn"
                    mstrDataTableName = "Sales"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=3 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    AddReportNodes("Sales Return")
                Case "PurchaseReturn"
                    mstrDataTableName = "Purchase"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=4 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    AddReportNodes("Purchase Return")
                ' Delivery and receipt notes both use StockJournal with voucher parent 5, so they
                ' get the same voucher list. If SoftwareFEatures.OrderDeliveryNoteproces is off,
                ' the voucher list is still reloaded but the tree keeps its previous nodes.
                Case "DeliveryNote"
                    mstrDataTableName = "StockJournal"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=5 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    If (SoftwareFEatures.OrderDeliveryNoteproces) Then
                        AddReportNodes("Delivery Note")
                    End If
                ' Physical stock also uses StockJournal, with voucher parent 41, and no feature
                ' flag gates it.
                Case "PhysicalStock"
                    mstrDataTableName = "StockJournal"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=41 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    AddReportNodes("Physical Stock")
                Case "ReceiptNote"
                    mstrDataTableName = "StockJournal"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=5 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                    If (SoftwareFEatures.OrderDeliveryNoteproces) Then

                        AddReportNodes("Receipt Note")
                    End If
                ' Sales orders build their instant views before loading the parent 14 voucher
                ' types, and MStrInstantView keeps the order day-book-detail result.
                Case "SalesOrder"
                    mstrDataTableName = "SalesOrder"
                    MStrInstantView = CreateAutoViewvwSalesOrder(dtpToDate.ValueFormatted)
                    MStrInstantView = CreateAutoViewvwOrderDayBookDetailGST(dtpToDate.Value)
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=14 ORDER BY tblVchType.VchTypeID", False, False, False, False)

                    If (SoftwareFEatures.OrderDeliveryNoteproces) Then
                        AddReportNodes("Sales Order")
                    End If
                ' Purchase orders load the parent 15 voucher types and build no instant view.
                Case "PurchaseOrder"
                    mstrDataTableName = "PurchaseOrder"
                    loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=15 ORDER BY tblVchType.VchTypeID", False, False, False, False)

                    If (SoftwareFEatures.OrderDeliveryNoteproces) Then
                        AddReportNodes("Purchase Order")
                    End If
                ' Accounts setup runs only when SoftwareFEatures.FinancialAccounts is set.
                ' Otherwise nothing below changes, and mstrDataTableName stays "AccountsReports".
                Case "AccountsReports"
                    If SoftwareFEatures.FinancialAccounts = True Then
                        mstrDataTableName = "Accounts"
                        lblExecutionFrom.Visible = False
                        lblExecutionTo.Visible = False
                        dtpExecutionFrom.Visible = False
                        dtpExecutionTo.Visible = False
                        ' Voucher types from the four parents 7, 8, 9 and 10 appear together in
                        ' one list.
                        loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID in(7,8,9,10) ORDER BY tblVchType.VchTypeID", False, False, False, False)
                        trvReports.Nodes.Clear()
                        trvReports.Nodes.Add("Ledger", "Ledger", 0, 1)
                        trvReports.Nodes.Add("Ledger Details", "Ledger Details", 0, 1)
                        trvReports.Nodes.Add("AccountGroup Wise Ledger Balance", "AccountGroup Wise Ledger Balance", 0, 1)
                        trvReports.Nodes.Add("Receipt Payment Daybook", "Receipt Payment Daybook", 0, 1)
                        trvReports.Nodes.Add("Accounts Summary", "Accounts Summary", 0, 1)
                        trvReports.Nodes.Add("HSNCODE Wise TaxSplit(Accounts)", "HSNCODE Wise TaxSplit(Accounts)", 0, 1)
                        trvReports.Nodes.Add("Accounts BillType Wise", "Accounts BillType Wise", 0, 1)
                        trvReports.Nodes.Add("Accounts SalesStaff Wise", "Accounts SalesStaff Wise", 0, 1)
                        ' The VAT report is added only for tax mode 1.
                        If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                            trvReports.Nodes.Add("VAT Report", "VAT Report", 0, 1)
                        End If

                        Dim strCondition As String

                        ' lblcaption still holds the caption from the previous call, because this
                        ' case overwrites it only further down. After Sales, the ledgers are
                        ' limited to account group 10; after Purchase, to group 11. Both of those
                        ' drop LIDs 100 and 101, and any other caption lists every active ledger.
                        If lblcaption.Text = "Sales Reports" Then
                            strCondition = "where  AccountGroupID in(10)  and LID <> 101 and LID <> 100 and  activestatus=1  "

                        ElseIf lblcaption.Text = "Purchase Reports" Then
                            strCondition = "where  AccountGroupID in(11)  and LID <> 101 and LID <> 100  and  activestatus=1  "
                        Else
                            strCondition = "where  activestatus=1 "
                        End If


                        ' The ledger combo reloads when it is not yet loaded or when the previous
                        ' caption was Sales or Purchase. For example, Sales followed by Accounts
                        ' loads the group 10 list and sets the caption to Accounts Reports. A
                        ' second Accounts call then skips the reload, so the group 10 list stays.
                        If (cmbLedger.Tag <> "Loaded" Or (lblcaption.Text = "Sales Reports" Or lblcaption.Text = "Purchase Reports")) Then

                            cmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
                            cmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                            ' Each row shows the ledger name, or name-mobile when MobileNo is
                            ' neither null, empty nor "0". A name "ABC" with mobile "12345"
                            ' displays as "ABC-12345".
                            loadcontrol(cmbLedger, "SELECT LID,case when isnull(mobileno,'') ='' or isnull(mobileno,'') ='0' then Lname else  CONCAT(Lname, '-', MobileNo)end AS LaliasName , Lname FROM tblledger " & strCondition & "  order  by LName", False, False, False, False)

                            ' Marking the combo here lets the Tag test above skip this query on
                            ' later Accounts calls.
                            cmbLedger.Tag = "Loaded"

                            ' The autocomplete settings are applied again once the items are in
                            ' place.
                            cmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
                            cmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend


                        End If
                        ' The caption changes only after the ledger filter has been chosen. If it
                        ' were set earlier, the filter would always take the every-active-ledger
                        ' branch, and the reload test would depend on the Tag alone.
                        trvReports.SelectedNode = trvReports.Nodes(0)
                        lblcaption.Text = "Accounts Reports"
                        dtpFromDate.Value = DCSApp.FyStartDate
                    End If
                ' Analysis reuses the Sales voucher types under parent 1 and, like Accounts,
                ' requires FinancialAccounts.
                Case "AnalysisReports"
                    If SoftwareFEatures.FinancialAccounts = True Then
                        mstrDataTableName = "Analysis"
                        loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=1 ORDER BY tblVchType.VchTypeID", False, False, False, False)

                        trvReports.Nodes.Clear()
                        ' Each analysis node uses its own text as its key, unlike the Stock and
                        ' Sales nodes, which share keys.
                        trvReports.Nodes.Add("Daily Profit Statement", "Daily Profit Statement", 0, 1)
                        trvReports.Nodes.Add("Daily Profit Statement With Tax", "Daily Profit Statement With Tax", 0, 1)
                        trvReports.Nodes.Add("Daily Profit Statement BillWise", "Daily Profit Statement BillWise", 0, 1)
                        trvReports.Nodes.Add("salesman incentive BillWise", "salesman incentive BillWise", 0, 1)
                        trvReports.Nodes.Add("ItemWise Profit Statement", "ItemWise Profit Statement", 0, 1)
                        trvReports.Nodes.Add("CategoryWise Profit Statement", "CategoryWise Profit Statement", 0, 1)
                        trvReports.Nodes.Add("ManufactureWise Profit Statement", "ManufactureWise Profit Statement", 0, 1)
                        ' The agent profit statement appears only when DCSApp.blnAgent is set,
                        ' which shifts the position of every node after it.
                        If DCSApp.blnAgent Then
                            trvReports.Nodes.Add("AgentWise Profit Statement", "AgentWise Profit Statement", 0, 1)
                        End If

                        trvReports.Nodes.Add("UserWise Profit Statement", "UserWise Profit Statement", 0, 1)
                        trvReports.Nodes.Add("Fast Moving Item", "Fast Moving Item", 0, 1)
                        trvReports.Nodes.Add("Slow Moving Item", "Slow Moving Item", 0, 1)
                        trvReports.Nodes.Add("High Volume Sales Items", "High Volume Sales Items", 0, 1)
                        trvReports.Nodes.Add("Low Volume Sales Items", "Low Volume Sales Items", 0, 1)
                        trvReports.Nodes.Add("Bill wise Loyalty Profit Report", "Bill wise Loyalty Profit Report", 0, 1)
                        trvReports.Nodes.Add("Customer wise Analysis", "Customer wise Analysis", 0, 1)
                        trvReports.Nodes.Add("Supplier wise Analysis", "Supplier wise Analysis", 0, 1)
                        trvReports.Nodes.Add("Offer Report DayWise", "Offer Report DayWise", 0, 1)
                        trvReports.Nodes.Add("Proit Statement ItemWise", "Proit Statement ItemWise", 0, 1)
                        trvReports.Nodes.Add("Monthly Summary", "Monthly Summary", 0, 1)
                        trvReports.Nodes.Add("Daily Summary", "Daily Summary", 0, 1)


                        trvReports.SelectedNode = trvReports.Nodes(0)
                        lblcaption.Text = "Analysis Reports"
                    End If

                ' Repacking depends on the same order/delivery flag. It loads the parent 20
                ' voucher types and resets the from date to the financial year start.
                Case "Repacking"
                    If (SoftwareFEatures.OrderDeliveryNoteproces) Then
                        mstrDataTableName = "Repacking"
                        loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=20 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                        trvReports.Nodes.Clear()
                        trvReports.Nodes.Add("Repacking Day Book", "Repacking Day Book", 0, 1)
                        trvReports.Nodes.Add("Repacking Day Book", "Repacking Details", 0, 1)
                        trvReports.Nodes.Add("Repacking Day Book", "Repacking Summary", 0, 1)
                        trvReports.Nodes.Add("Repacking Day Book", "Repacking Itemwise", 0, 1)
                        trvReports.SelectedNode = trvReports.Nodes(0)
                        lblcaption.Text = "Repacking Reports"
                        dtpFromDate.Value = DCSApp.FyStartDate
                    End If

                ' Stock transfer depends on SoftwareFEatures.BlnCostCentre, not the DCSApp flag
                ' used for the cost-centre list above, and it loads the parent 16 voucher types.
                Case "StockTransferReports"
                    If SoftwareFEatures.BlnCostCentre Then
                        mstrDataTableName = "StockTransfer"
                        loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID  WHERE tblVchType.ParentID=16 ORDER BY tblVchType.VchTypeID", False, False, False, False)
                        trvReports.Nodes.Clear()
                        trvReports.Nodes.Add("Stock Transfer Day Book", "Stock Transfer Day Book", 0, 1)
                        trvReports.Nodes.Add("Stock Transfer Details", "Stock Transfer Details", 0, 1)
                        trvReports.Nodes.Add("Stock Transfer Itemwise", "Stock Transfer Itemwise", 0, 1)
                        trvReports.SelectedNode = trvReports.Nodes(0)
                        lblcaption.Text = "Stock Transfer Reports"
                        dtpFromDate.Value = DCSApp.FyStartDate
                    End If

            End Select
        Catch ex As Exception
            ' A failure in any query or control stops the remaining setup and is shown with the
            ' product name as the title. Steps already run keep their effects, and the exception
            ' does not reach the caller.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function
End Class
