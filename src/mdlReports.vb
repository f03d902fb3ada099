' Builds report output for the application's grids and SQL Server. FillReportManual copies a bound
' DataTable into a DataGridView row by row, blanking repeated group values, formatting amount
' columns and summing total columns into a separate totals row, then optionally adding a
' debit/credit balance row. The three CreateAutoView functions each drop and recreate a view whose
' name carries the per-computer suffix in DCSApp.StrComputerNameForReports, and return that view's
' name for later querying, or "" after showing a warning. GetBalanceQueryForLedgerReport returns a
' SQL column expression for a running Dr/Cr balance.
Imports System.Data.SqlClient
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Partial Module mdlReports

    ''' <summary>
    ''' Rebuilds DGVsearch from the DataTable behind dt1 and hands the totals row back through
    ''' MyTotalRow and the total field list through mTotalFields. The field-list arguments are
    ''' comma-separated column names matched case-insensitively. Any exception, such as a table with
    ''' fewer than five columns, is swallowed by the empty Catch and leaves the grid partly filled.
    ''' </summary>
    Public Sub FillReportManual(ByRef DGVsearch As DataGridView, ByRef MyTotalRow As DataGridViewRow, ByRef mTotalFields As String, dt1 As BindingSource, strTotalFields As String, strFormatFields As String, strColumnWidth As String, strDuplicateFields As String, StrCumilativesum As String, btnType As Boolean)
        mTotalFields = strTotalFields
        DGVsearch.DataSource = Nothing
        Try
            Dim mdt1 As DataTable
            ' The copy leaves the source table untouched, and the extra empty row goes through the
            ' loop below as a final data row of DBNull values.
            mdt1 = CType(dt1.DataSource, DataTable).Copy
            mdt1.Rows.Add()

            DGVsearch.Rows.Clear()
            DGVsearch.Columns.Clear()
            Dim ColumnWidth() As String
            ColumnWidth = strColumnWidth.Split(",")
            Dim col As New DataGridViewTextBoxColumn
            For i As Integer = 0 To mdt1.Columns.Count - 1
                col = New DataGridViewTextBoxColumn
                col.Name = mdt1.Columns(i).ColumnName

                col.HeaderText = mdt1.Columns(i).ColumnName
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.ValueType = mdt1.Columns(i).DataType
                ' Widths apply only when the list has at least two entries, so a single value or
                ' an empty string is ignored. For "0,0,120", columns 0 and 1 are hidden, column 2
                ' is 120 wide, and columns past the list keep their default width.
                If UBound(ColumnWidth) > 0 Then
                    If Not i > UBound(ColumnWidth) Then
                        If ColumnWidth(i) = 0 Then
                            col.Visible = False
                        Else
                            col.Width = ColumnWidth(i)
                        End If
                    End If

                End If
                ' Decimal and Double columns, plus the three named quantity columns, are
                ' right-aligned and shown with DCSApp.Gdecimal decimal places.
                If col.Name = "AlternateUnit2Qty" Or col.Name = "AlternateUnit1Qty" Or col.Name = "BaseUnitQty" Or col.ValueType.ToString = "System.Decimal" Or col.ValueType.ToString = "System.Float" Or col.ValueType.ToString = "System.float" Or col.ValueType.ToString = "System.Numeric" Or col.ValueType.ToString = "System.Double" Then
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.DefaultCellStyle.Format = "N" & mdlMain.DCSApp.Gdecimal.ToString
                End If
                DGVsearch.Columns.Add(col)
                System.Windows.Forms.Application.DoEvents()
            Next
            DGVsearch.ColumnHeadersVisible = True

            ' The first five columns are hidden whatever the width list says.
            DGVsearch.Columns(0).Visible = False
            DGVsearch.Columns(1).Visible = False
            DGVsearch.Columns(2).Visible = False
            DGVsearch.Columns(3).Visible = False
            DGVsearch.Columns(4).Visible = False
            ' Keeping the new-row placeholder means Rows(0) exists on the cleared grid, and it is
            ' cloned below as a template so each new row gets the grid's cells and styles.
            DGVsearch.AllowUserToAddRows = True
            Dim strCurrentgroupKey As String = ""
            Dim strPreviousGroupKey As String = ""
            Dim N As Long = mdt1.Rows.Count
            MyTotalRow = New DataGridViewRow
            ' The bar has 10 steps of headroom beyond the row count, and Counter starts at 1, so
            ' the last step shown is N + 1.
            frmProgress.prg.Maximum = N + 10
            frmProgress.lblStatus.Text = "Data Fetching progress. May Take Time... "
            MyTotalRow = DGVsearch.Rows(0).Clone
            Dim Counter As Long = 1
            Dim j As New DataGridViewRow
            For Each dt In mdt1.Rows
                j = New DataGridViewRow
                j = DGVsearch.Rows(0).Clone
                strCurrentgroupKey = ""
                For i As Integer = 0 To j.Cells.Count - 1
                    j.Cells(i).Value = dt.Item(i)

                    ' Values of the strDuplicateFields columns are concatenated into a key, which
                    ' identifies rows that belong to the same group.
                    If InStr("," & strDuplicateFields.ToUpper & ",", "," & mdt1.Columns(i).ColumnName.ToString.ToUpper & ",") > 0 Then
                        strCurrentgroupKey = strCurrentgroupKey & dt.Item(i)
                    End If

                Next
                ' When a row has the same key as the row before it, its group columns are blanked,
                ' along with any cell whose text contains "01-Jan-1900". The group's values then
                ' show only on its first row.
                If strCurrentgroupKey = strPreviousGroupKey Then
                    For i As Integer = 0 To j.Cells.Count - 1
                        If InStr("," & strDuplicateFields.ToUpper & ",", "," & mdt1.Columns(i).ColumnName.ToString.ToUpper & ",") > 0 Or InStr(1, j.Cells(i).Value.ToString, "01-Jan-1900") > 0 Then
                            j.Cells(i).Value = ""
                        End If

                    Next
                Else
                    strPreviousGroupKey = strCurrentgroupKey
                End If

                For i As Integer = 0 To j.Cells.Count - 1
                    If (InStr("," & mdt1.Columns(i).ColumnName.ToString.ToUpper & ",", ",TOTALQTY,")) > 0 Then
                    End If
                    ' Columns listed in strFormatFields are rewritten as strings in the
                    ' DCSApp.GBizAmt pattern. DBNull cells are skipped.
                    If InStr("," & strFormatFields.ToUpper & ",", "," & mdt1.Columns(i).ColumnName.ToString.ToUpper & ",") > 0 Then
                        If Not IsDBNull(j.Cells(i).Value) Then
                            If btnType Then
                                ' With btnType set, a last-column value such as "1500 Dr" has only
                                ' its number formatted, and the text after the first space is kept
                                ' as a suffix.
                                If i = j.Cells.Count - 1 And j.Cells(i).Value.ToString.Contains(" ") Then
                                    j.Cells(i).Value = Format(Val(Split(j.Cells(i).Value, " ")(0)), mdlMain.DCSApp.GBizAmt) & " " & Split(j.Cells(i).Value, " ")(1)
                                Else
                                    ' Separator lines made of "---" or "===" and "Cr Limit: " text
                                    ' are left as they are rather than being turned into a number
                                    ' by Val.
                                    If InStr(1, j.Cells(i).Value, "---") > 0 Or InStr(1, j.Cells(i).Value, "===") > 0 Or InStr(1, j.Cells(i).Value, "Cr Limit: ") > 0 Then
                                        j.Cells(i).Value = j.Cells(i).Value
                                    Else
                                        j.Cells(i).Value = Format(Val(j.Cells(i).Value), mdlMain.DCSApp.GBizAmt)
                                    End If
                                End If
                            Else
                                j.Cells(i).Value = Format(Val(j.Cells(i).Value), mdlMain.DCSApp.GBizAmt)
                            End If

                        End If
                    End If
                    ' Totals are summed with Val from the cell value as it stands after the
                    ' formatting step above.
                    If InStr("," & strTotalFields.ToUpper & ",", "," & mdt1.Columns(i).ColumnName.ToString.ToUpper & ",") > 0 Then
                        If Not IsDBNull(j.Cells(i).Value) Then
                            MyTotalRow.Cells(i).Value = Val(MyTotalRow.Cells(i).Value) + Val(j.Cells(i).Value)
                        End If
                    End If
                Next
                DGVsearch.Rows.Add(j)
                Counter += 1
                frmProgress.changeprgValue(Counter)
                frmProgress.lblStatus.Text = "Data Fetching progress. May Take Time... " & Counter.ToString & "/" & N.ToString
                System.Windows.Forms.Application.DoEvents()

            Next
            DGVsearch.AllowUserToResizeColumns = True


            ' When there are total fields, one blank spacer row is added, followed by the totals
            ' row formatted with GBizAmt.
            If strTotalFields = "" Then
            Else
                j = New DataGridViewRow
                j = DGVsearch.Rows(0).Clone
                For i As Integer = 0 To mdt1.Columns.Count - 1
                    j.Cells(i).Value = ""
                Next
                DGVsearch.Rows.Add(j)


                For i As Integer = 0 To MyTotalRow.Cells.Count - 1
                    If Not MyTotalRow.Cells(i).Value Is Nothing Then
                        MyTotalRow.Cells(i).Value = Format((MyTotalRow.Cells(i).Value), mdlMain.DCSApp.GBizAmt)
                    End If

                Next
                DGVsearch.Rows.Add(MyTotalRow)

                ' Rows.Count - 2 is the totals row, because the placeholder row stays last. Column
                ' 0 is not shaded.
                For colm As Integer = 1 To DGVsearch.Columns.Count - 1
                    DGVsearch(colm, DGVsearch.Rows.Count - 2).Style.BackColor = Color.LightGray
                Next


                ' With no cumulative columns, the grid scrolls to the end and the method stops
                ' here, so no balance row is added.
                If Len(StrCumilativesum) = 0 Then
                    DGVsearch.FirstDisplayedScrollingRowIndex = DGVsearch.Rows.Count - 1
                    Exit Sub
                End If

                j = New DataGridViewRow

            End If


            ' Lastrow is this newly added row. Lastrow - 1 is the totals row when totals were
            ' added, and otherwise the last data row.
            DGVsearch.Rows.Add()
            Dim Lastrow As Integer = DGVsearch.Rows.Count - 2
            Dim CumilColnum As Integer
            Dim CumilativeValue(100) As String
            Dim CumilIndex As Integer = 0
            Dim AmountDiff As Double
            If Not StrCumilativesum = "" Then
                ' The trailing comma makes the last entry empty, and the empty entry ends the
                ' column search for that pass.
                Dim str As String() = Split(StrCumilativesum & ",", ",")
                For i As Integer = 0 To UBound(str)
                    For cols As Integer = 0 To DGVsearch.Columns.Count - 1
                        If str(i).ToUpper = "" Then Exit For
                        If DGVsearch.Columns(cols).Name.ToUpper = str(i).ToUpper Then
                            ' Only the first matching column sets CumilColnum, which positions the
                            ' balance text. Values are stored from index 1 in list order.
                            If Val(CumilColnum) = 0 Then
                                CumilColnum = cols
                            End If
                            CumilIndex += 1
                            CumilativeValue(CumilIndex) = DGVsearch(cols, Lastrow - 1).Value
                            Exit For
                        End If
                    Next
                Next
                ' CumilativeValue is declared with 101 slots, so Count is always 101 and the first
                ' branch runs: the balance is the first listed column's value minus the second's.
                If CumilativeValue.Count > 0 Then
                    If CumilativeValue.Count > 1 Then
                        AmountDiff = Val(CumilativeValue(1)) - Val(CumilativeValue(2))
                    ElseIf CumilativeValue.Count = 1 Then
                        AmountDiff = Val(CumilativeValue(1))
                    End If
                Else
                    AmountDiff = 0
                End If
                If btnType Then
                    ' The amount goes two columns right of the first cumulative column, and its
                    ' label one column left of that, moving inward when the grid is narrower. For
                    ' example, with CumilColnum 6 and 10 columns, the label goes in column 7 and
                    ' the amount in column 8.
                    Dim PreviousCol As Integer = CumilColnum + 2
                    If CumilColnum + 2 < DGVsearch.Columns.Count Then
                        PreviousCol = CumilColnum + 2
                    ElseIf CumilColnum + 1 < DGVsearch.Columns.Count Then
                        PreviousCol = CumilColnum + 1
                    ElseIf CumilColnum < DGVsearch.Columns.Count Then
                        PreviousCol = CumilColnum
                    End If
                    ' A non-negative difference is shown as Dr and a negative one as its absolute
                    ' value with Cr. For debit 5000 and credit 3000 the row shows "2,000 Dr"-style
                    ' text, and 3000 against 5000 shows 2000 Cr.
                    If AmountDiff >= 0 And Lastrow > 0 Then
                        DGVsearch(PreviousCol - 1, Lastrow).Value = "Balance Amount : "
                        DGVsearch(PreviousCol, Lastrow).Value = Format((AmountDiff), mdlMain.DCSApp.GBizAmt) & " Dr"
                    Else
                        DGVsearch(PreviousCol - 1, Lastrow).Value = "Balance Amount : "
                        DGVsearch(PreviousCol, Lastrow).Value = Format((AmountDiff * -1), mdlMain.DCSApp.GBizAmt) & " Cr"
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Creates the per-computer stock view as of DtpDate and returns its name, or "" after showing
    ''' the error in a message box.
    ''' </summary>
    Public Function CreateAutoViewDateWiseOnlyStock(DtpDate As Date) As String
        Try
            Dim cntSqlcmd As New sqlControl
            Dim VWName As String = "VWStockReportOnlyStock_" & mdlMain.DCSApp.StrComputerNameForReports
            Dim query As String = ""
            Dim cmn As New sqlControl
            cmn = New sqlControl
            ' Any existing view with the same name is dropped first, because CREATE VIEW fails on
            ' a name that is already in use.
            cmn.Open("select 1 as Found from sys.views where Name = '" & VWName & "'")
            If cmn.RecordCount = 1 Then
                If cmn("Found") = 1 Then
                    cmn.Execute("Drop View " & VWName)
                End If
            End If
            ' The view groups stock history by item, batch, cost centre and rates, and covers only
            ' active items, base-unit stock rows (UnitId 0) and vouchers up to DtpDate. totalQTY
            ' is quantity in minus quantity out, each rounded to 3 places. The weighted average
            ' cost divides the sum of quantity-in times rate by the quantity in, and a zero
            ' quantity in divides by 1: 10 in at 5 and 30 in at 7 gives 260 / 40 = 6.5. Value is 0
            ' when the net quantity is 0.
            query = " create View " & VWName & " as " &
             " select DISTINCT 'Stock' as OpenType ,  TblItemmaster.CategoryId as CID ,tbldepartment.departmentid,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,  TblItemmaster.ItemId, ItemCode ,Itemname ,Isnull(Department,'') as Department,Srate1,Srate2,Srate3,Srate4,Srate5,basebatchunique as BaseBatch,tblitemstock.batchcode,tblitemhistory.CCID ,CCNAME as Costcentre ,  Sum(round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) - Sum( round(isnull(tblitemhistory.totalPieceQtyOut,0),3)) as totalQTY ,tblitemstock.prate as PurchaseRate ,(sum((round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) * round(tblitemhistory.basebatchcrate,2))) /(case sum(round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) when 0 then 1 else sum(round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) end ) as WeightedAverageCostRate ,(sum((round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) * tblitemhistory.basebatchcratetaxinclusive)) /(case sum(round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) when 0 then 1 else sum(round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) end ) as WeightedAverageCostRateWithTax, tblitemstock.Mrp as BASEBATCHmRP, (case when(Sum(round(isnull(tblitemhistory.TotalPieceQtyIn,0 ),3)) - Sum( round(isnull(tblitemhistory.totalPieceQtyOut,0),3))) = 0  then 0 else    Sum((round(Isnull(tblitemhistory.TotalPieceQtyIn,0),3) * Isnull(tblitemhistory.Prate,0))) - Sum((round(Isnull(tblitemhistory.TotalPieceQtyOut,0),3) *Isnull(tblitemhistory.Prate,0))) end ) as [Value] " &
             " from mystockhistory as tblitemhistory inner join tblItemStock  on tblitemhistory.ItemID = tblItemStock.ItemID and tblItemHistory.BaseBatchUnique = tblItemStock.BatchUnique  and tblItemStock.UnitId = 0 " &
             " inner join tblitemmaster on  tblitemmaster.ItemId = tblitemhistory.ItemId inner join tblcostcentre on tblcostcentre.ccid = tblitemhistory.ccid  AND tblitemstock.uNITid = 0 and tblitemhistory.vchdate < = '" & DtpDate & "' Left Outer Join tblDepartment On tblItemMaster.DepartmentID=tblDepartment.DepartmentID  Where isnull(tblitemmaster.activestatus,1)=1  and tblitemstock.activestatus=1 " &
             " Group By tblItemmaster.CategoryId, tbldepartment.departmentid, tblitemmaster.MNFID, tblitemmaster.PGID, tblitemmaster.ProductType, tblItemmaster.ItemId, ItemCode, Itemname, tbldepartment.department, basebatchunique,tblitemstock.batchcode, tblitemhistory.CCID, CCNAME, tblitemstock.prate, tblitemstock.mrp, Srate1,Srate2,Srate3,Srate4,Srate5 "

            ' The date is placed in the SQL text as its default string form, so the server must be
            ' able to parse that form.
            cntSqlcmd.Execute(query)
            Return VWName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Returns a T-SQL column expression, not a query. Each CASE pair reduces to the group's debit
    ''' minus credit, and the window sums that in VchDate, REFID, VchNo order, so the caller's query
    ''' must group by those columns. A positive running total is formatted with " Dr" and a zero or
    ''' negative one as its negation with " Cr". The format text comes from GBizAmt with each "#"
    ''' turned into the opening N' of a string literal and each "0" into "#", so a pattern such as
    ''' "#0.00" becomes N'#.##'. Values shaped as number, space, suffix are what FillReportManual's
    ''' btnType branch splits.
    ''' </summary>
    Public Function GetBalanceQueryForLedgerReport()
        Return " ( case when (SUM((case when Sum(AmountD)-Sum(AmountC) > 0 then  Sum(AmountD)-Sum(AmountC) else 0 end)-(case when Sum(AmountD)-Sum(AmountC) < 0 then Sum(AmountC) - Sum(AmountD) else 0 end))  OVER (ORDER BY VchDate,REFID,VchNo ROWS BETWEEN UNBOUNDED PRECEDING AND CURRENT ROW) ) > 0  then format( SUM((case when Sum(AmountD)-Sum(AmountC) > 0 then  Sum(AmountD)-Sum(AmountC) else 0 end)-(case when Sum(AmountD)-Sum(AmountC) < 0 then Sum(AmountC) - Sum(AmountD) else 0 end))  OVER (ORDER BY VchDate,REFID,VchNo ROWS BETWEEN UNBOUNDED PRECEDING AND CURRENT ROW) , " & Replace(Replace(DCSApp.GBizAmt, "#", "N'"), "0", "#") & "')  + ' Dr' else  format(SUM((case when Sum(AmountD)-Sum(AmountC) < 0 then Sum(AmountC) - Sum(AmountD) else 0 end)-(case when Sum(AmountD)-Sum(AmountC) > 0 then  Sum(AmountD)-Sum(AmountC) else 0 end))  OVER (ORDER BY VchDate,REFID,VchNo ROWS BETWEEN UNBOUNDED PRECEDING AND CURRENT ROW) , " & Replace(Replace(DCSApp.GBizAmt, "#", "N'"), "0", "#") & "')  + ' Cr' end  ) "
    End Function

    ''' <summary>
    ''' Recreates the per-computer customer history view for one ledger and returns its name, or ""
    ''' after showing the error.
    ''' </summary>
    Public Function CreateAutoViewCustomerHistory(LedgerID As Long)
        Try
            Dim cntSqlcmd As New sqlControl
            Dim VWName As String = "VWCustomerHistory_" & mdlMain.DCSApp.StrComputerNameForReports
            Dim query As String = ""
            Dim cmn As New sqlControl
            cmn = New sqlControl
            cmn.Open("select 1 as Found from sys.views where Name = '" & VWName & "' ")
            If cmn.RecordCount = 1 Then
                If cmn("Found") = 1 Then
                    cmn.Execute("Drop View " & VWName)
                End If
            End If
            cmn = Nothing
            ' The first three parts list the ledger's sales, purchase and stock journal invoices.
            ' The voucher part lists vouchers debited to the ledger with parent IDs 7 to 11, one
            ' row per voucher, with BillAmt as total debit minus total credit. UNION ALL keeps
            ' identical rows from different sources.
            query = "select invid,tblvchtype.VchType,tblvchtype.VchTypeID,InvNo,InvDate,BillAmt from tblsales, tblvchtype where tblsales.VchTypeID=tblvchtype.VchTypeID and LedgerId = " & Val(LedgerID) & " 
                            union all 
                            select invid,tblvchtype.VchType,tblvchtype.VchTypeID,InvNo,InvDate,BillAmt from tblPurchase, tblvchtype where tblPurchase.VchTypeID=tblvchtype.VchTypeID and LedgerId = " & Val(LedgerID) & "  
                            union all 
                            select invid,tblvchtype.VchType,tblvchtype.VchTypeID,InvNo,InvDate,BillAmt from tblStockJournal, tblvchtype where tblStockJournal.VchTypeID=tblvchtype.VchTypeID and LedgerId = " & Val(LedgerID) & " 
                            union all 
                            select VchID as invid,tblvchtype.VchType,tblvchtype.VchTypeID,vchno as InvNo,VchDate as InvDate,sum(amountd)-sum(amountc) as BillAmt from tblVoucher, tblvchtype where tblVoucher.VchTypeID=tblvchtype.VchTypeID and DrLID = " & Val(LedgerID) & " and Parentid in (7,8,9,10,11) group by VchID,tblvchtype.VchType,tblvchtype.VchTypeID,vchno,VchDate "
            query = " Create View " & VWName & " as " & query
            cntSqlcmd.Execute(query)

            Return VWName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Recreates the per-computer mode-of-payment summary view for one ledger's sales and
    ''' purchases, returning its name or "" after showing the error.
    ''' </summary>
    Public Function CreateAutoViewMOPSummary(LedgerID As Long)
        Try
            Dim cntSqlcmd As New sqlControl
            Dim VWName As String = "VWMOPSummary_" & mdlMain.DCSApp.StrComputerNameForReports
            Dim query As String = ""
            Dim cmn As New sqlControl
            cmn = New sqlControl
            cmn.Open("select 1 as Found from sys.views where Name = '" & VWName & "' ")
            If cmn.RecordCount = 1 Then
                If cmn("Found") = 1 Then
                    cmn.Execute("Drop View " & VWName)
                End If
            End If
            cmn = Nothing
            ' Rows are grouped by voucher type and MOP. For MOP cash, card or credit, the whole
            ' bill total goes into the matching column. The other columns come from the
            ' left-joined cash desk details and fall back to 0 when an invoice has none. UNION
            ' removes rows that are identical across the sales and purchase parts.
            query = "select tblVchtype.Vchtype,tblSales.MOP,SUM(TBLSALES.BillAmt) AS BillAmt,iif(tblSales.mop='cash',sum(tblsales.billamt),isnull(sum(CASH),0)) as Cash,
	                    iif(tblSales.mop='card',sum(tblsales.billamt),isnull(sum(CardAmount),0)) as CardAmount,
	                    iif(tblSales.mop='credit',sum(tblsales.billamt),isnull(sum(CreditAmount),0)) as CreditAmount,isnull(sum(WalletsAmount),0) as WalletsAmount,
	                    isnull(sum(CouponsAmount),0) as CouponsAmount,isnull(sum(ChequeAmount),0) as ChequeAmount,isnull(sum(BankTransferAmount),0) as BankTransferAmount  
                    from tblVchtype inner join tblsales on tblVchtype.vchtypeid=tblsales.vchtypeid left outer join tblCashDeskdetails on tblSales.InvId=tblCashDeskdetails.InvID 
                    where tblsales.ledgerid=" & Val(LedgerID) & "
                    group by tblVchtype.Vchtype,tblsales.MOP 
                    UNION
                    select tblVchtype.Vchtype,tblpurchase.MOP,SUM(tblpurchase.BillAmt) AS BillAmt,iif(tblpurchase.mop='cash',sum(tblpurchase.billamt),isnull(sum(CASH),0)) as Cash,
	                    iif(tblpurchase.mop='card',sum(tblpurchase.billamt),isnull(sum(CardAmount),0)) as CardAmount,
	                    iif(tblpurchase.mop='credit',sum(tblpurchase.billamt),isnull(sum(CreditAmount),0)) as CreditAmount,isnull(sum(WalletsAmount),0) as WalletsAmount,
	                    isnull(sum(CouponsAmount),0) as CouponsAmount,isnull(sum(ChequeAmount),0) as ChequeAmount,isnull(sum(BankTransferAmount),0) as BankTransferAmount  
                    from tblVchtype inner join tblpurchase on tblVchtype.vchtypeid=tblpurchase.vchtypeid left outer join tblCashDeskdetails on tblpurchase.InvId=tblCashDeskdetails.InvID 
                    where tblpurchase.ledgerid=" & Val(LedgerID) & "
                    group by tblVchtype.Vchtype,tblpurchase.MOP "
            query = " Create View " & VWName & " as " & query
            cntSqlcmd.Execute(query)

            Return VWName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function
End Module
