' Builds SQL Server reporting objects for stock and profit reports through sqlControl: it drops
' any object with the target name and then recreates it from concatenated SQL. Two functions
' return the name of a newly created view. The consolidated stock report takes two calls in order:
' CreateAutoViewforConsolidated recreates an empty table, and FillValueForConsolidatedStock then
' fills that same table. The fill step stages rounded movement totals in the work table
' vwconstocksub and fills each quantity/value column pair with its own UPDATE matched on item id,
' showing progress in frmProgress. Report object names end with DCSApp.StrComputerNameForReports,
' but vwHsncodeTaxclass and vwconstocksub have fixed names.
Imports BL

Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

#Region "Create Auto View For Stock Report With Srate"
    ''' <summary>
    ''' Returns the name of a view holding net stock per item, batch and cost centre as of DtpDate,
    ''' valued at Srate1 and Prate. If any step throws, the message is shown and the function ends
    ''' without reaching Return, so the caller gets Nothing.
    ''' </summary>
    Public Function CreateAutoViewWithSrate(ByVal DtpDate As Date) As String
        Try
            Dim sql As New sqlControl

            Dim ViewName As String
            Dim strSQLToCreateView As String
            ' The suffix makes the name depend on DCSApp.StrComputerNameForReports, so different
            ' suffix values build separate views.
            ViewName = "VWStockReportWithSrate_" + DCSApp.StrComputerNameForReports
            strSQLToCreateView = ""

            Dim cmd As New sqlControl
            cmd = New sqlControl
            ' vwHsncodeTaxclass has a fixed name and is rebuilt on every call, because CREATE VIEW
            ' fails while a view with that name still exists.
            cmd.Open("select 1 as Found from sys.views where Name = 'vwHsncodeTaxclass'")
            If cmd.RecordCount = 1 Then
                If cmd("Found") = 1 Then
                    cmd.Execute("Drop View vwHsncodeTaxclass")
                End If
            End If
            cmd = Nothing

            cmd = New sqlControl
            ' The report view must also be dropped first, since its definition embeds DtpDate and
            ' has to be rebuilt for each date.
            cmd.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If cmd.RecordCount = 1 Then
                If cmd("Found") = 1 Then
                    cmd.Execute("Drop View " & ViewName)
                End If
            End If
            ' Maps each HSN row to its tax class and exposes IGSTTaxPer as Taxper. Because of
            ' isnull(TaxClassID,0), an HSN row without a tax class matches only a tax class whose
            ' id is 0. The stock view below joins this view, so this view has to be created first.
            sql.Execute("create  View vwHsncodeTaxclass as select hsnid  ,HSNCODE ,tblTaxClass.Taxclassid, IGSTTaxPer as Taxper   from tblhsncode inner join tblTaxClass on tblTaxClass.TaxClassID = isnull(tblHSNCode.TaxClassID,0) ")
            ' Groups rows by item, batch (basebatchunique) and cost centre. Only stock rows with
            ' UnitID 0 count, along with history rows whose Blncancel is null or 0 and whose
            ' vchdate is on or before DtpDate. DtpDate is inserted as text using VB's default
            ' Date-to-String conversion. The HAVING clause drops groups whose net quantity is
            ' zero. For example, 12 in and 5 out at Srate1 10 and Prate 8 gives TotalQty 7, vALUE
            ' 120-50 = 70 and PVALUE 96-40 = 56.
            strSQLToCreateView = " create View " & ViewName & " as  select DISTINCT 'Stock' as OpenType ,  TblItemmaster.CategoryId as CID ,tbldepartment.departmentid ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID, vwHsncodeTaxclass.TaxclassID,tblitemmaster.ProductType as ProductType ,tblcategories.Category , TblItemmaster.ItemId, TblItemmaster.ItemCode ,tbldepartment.department ,TblItemmaster.Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique as BaseBatch ,tblitemhistory.ccid, CCName as CostCentre, tblitemStock.Srate1 as Srate , tblitemstock.Prate as Prate, tblitemStock.Mrp as Mrp, taxper  ,sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0))  as TotalQty ,isnull(sum(TotalPieceQtyIn * tblitemstock.Srate1) - Sum(TotalPieceQtyOut * tblitemstock.Srate1),0)  AS [vALUE] ,isnull(sum(TotalPieceQtyIn * tblitemstock.Prate) - Sum(TotalPieceQtyOut * tblitemstock.Prate),0)  AS [PVALUE]   from tblitemhistory inner join tblitemmaster on  tblitemmaster.ItemId = tblitemhistory.ItemId inner join tblcategories on tblcategories.categoryID = tblitemmaster.categoryID inner join vwHsncodeTaxclass on vwHsncodeTaxclass.Hsnid = tblItemMaster.HSNID   inner join tblcostcentre on tblcostcentre.ccid = tblitemhistory.ccid inner join tblitemstock on tblitemstock.ItemId = tblitemhistory.ItemId and tblitemhistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0 and isnull(Blncancel , 0 ) = 0 and  vchdate <= '" & DtpDate & "' inner join tbldepartment on tbldepartment.departmentid = tblitemmaster.departmentid  where     isnull(tblitemmaster.activestatus,1)=1  and tblitemstock.activestatus=1  group by tbldepartment.departmentid ,tbldepartment.department, TblItemmaster.CategoryId  ,tblitemmaster.MNFID ,tblitemmaster.PGID ,tblitemmaster.ProductType  , tblcategories.Category ,TblItemmaster.ItemId, TblItemmaster.ItemCode ,TblItemmaster.Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5, taxper ,vwHsncodeTaxclass.taxclassID,  basebatchunique  ,tblitemhistory.ccid, CCName,tblitemStock.Srate1,tblitemStock.Mrp ,tblitemstock.Prate having sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)) <> 0 "
            sql.Execute(strSQLToCreateView)
            Return ViewName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Returns the name of a view with one row per invoice (invid, invdate, CCID) between frmdate
    ''' and toDate, both inclusive through BETWEEN. Failures show a message and return Nothing.
    ''' </summary>
    Public Function CreateProfitView(ByVal frmdate As Date, ByVal toDate As Date) As String
        Try
            Dim sql As New sqlControl

            Dim ViewName As String
            Dim strSQLToCreateView As String
            ' The name gets the same per-suffix ending as the stock view, and the view is dropped
            ' and recreated because the dates are written into its definition.
            ViewName = "VWProfitStatmentView_" + DCSApp.StrComputerNameForReports
            strSQLToCreateView = ""

            Dim cmd As New sqlControl
            cmd = New sqlControl
            cmd.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If cmd.RecordCount = 1 Then
                If cmd("Found") = 1 Then
                    cmd.Execute("Drop View " & ViewName)
                End If
            End If
            ' profitPer is profit divided by purchase value, times 100. For example, profit 20 on
            ' purchase 80 gives 25. When the purchase sum is 0, the divisor switches to the profit
            ' sum, so profit 20 gives 20/20*100 = 100. CashDiscount and BillAmt use avg instead of
            ' sum, so a value repeated on every row of an invoice counts once.
            strSQLToCreateView = " create View " & ViewName & " as   select invdate , invid  ,Sum(SaleValue) as SaleValue,Sum(PurchaseValue) as PurchaseValue,Sum(Profit) as Profit,Sum(profit)/( case when Sum(PurchaseValue)=0 then Sum(profit) else sum(PurchaseValue) end )*100 as profitPer,sum(Discount) as Discount,Sum(ItemDiscount) as ItemDiscount ,avg(CashDiscount) as CashDiscount ,avg(BillAmt) as BillAmt  from profitstatement  where invdate BETWEEN '" & frmdate & "' AND '" & toDate & "' group by invid , invdate ,CCID"
            sql.Execute(strSQLToCreateView)
            Return ViewName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function
#Region "Create Auto View For Consolidated stock report"

    ''' <summary>
    ''' Recreates the empty per-suffix table that FillValueForConsolidatedStock later fills. This is
    ''' a table, not a view, because the fill step updates its columns. It returns the table name,
    ''' or Nothing after showing an error.
    ''' </summary>
    Public Function CreateAutoViewforConsolidated(ByVal DtpfromDate As Date, ByVal DtpDate As Date) As String
        Try
            Dim sql As New sqlControl

            Dim ViewName As String
            Dim strSQLToCreateView As String
            ViewName = "VWStockReportConsolidated_" + DCSApp.StrComputerNameForReports
            strSQLToCreateView = ""

            Dim cmd As New sqlControl
            cmd = New sqlControl

            ' Existence is checked in sys.tables, not sys.views, because the object built here is
            ' a table.
            cmd.Open("select 1 as Found from sys.tables where Name = '" & ViewName & "'")
            If cmd.RecordCount = 1 Then
                If cmd("Found") = 1 Then
                    cmd.Execute("Drop table " & ViewName)
                End If
            End If


            ' Resets the progress bar before FillValueForConsolidatedStock sets its maximum and
            ' advances it.
            frmProgress.prg.Value = 0
            ' All measure columns are nullable floats. An item with no matching movement for a
            ' given UPDATE keeps NULL in that column pair, not 0.
            sql.Execute("CREATE TABLE [" & ViewName & "] ([ItemID] [numeric](18, 0) NULL ,[ItemName] [varchar](1000) NULL ,[itemcode] [varchar](1000) NULL ,[ProductGroup] [varchar](1000) NULL ,[ProductType] [varchar](1000) NULL ,[DepartmentID] [varchar](1000) NULL ,[PGID] [varchar](1000) NULL ,[CategoryID] [numeric](18, 0) NULL ,[SupplierID] [numeric](18, 0) NULL ,[Category] [varchar](1000) NULL ,[Manufacturer] [varchar](100) NULL ,[MnfID] [numeric](18, 0) NULL ,[BalanceQty] [float] NULL ,[BalanceValue] [float] NULL ,[OpeningQty] [float] NULL ,[OpeningValue] [float] NULL ,[SalesQty] [float] NULL ,[SalesValue] [float] NULL ,[PurchaseQty] [float] NULL ,[PurchaseValue] [float] NULL ,[SRetQty] [float] NULL ,[SRetValue] [float] NULL ,[PretQty] [float] NULL ,[PretValue] [float] NULL ,[RecNoteQty] [float] NULL ,[RecnoteVal] [float] NULL ,[DeliNoteQty] [float] NULL ,[DeliNoteVal] [float] NULL ,[OtherQtyIN] [float] NULL ,[OtherOUTVal] [float] NULL,[OtherINVal] [float] NULL,[OtherQtyOut] [float] NULL,vchtypeid int null)")
            Return ViewName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function
#End Region
#Region "Fill Value For Consolidated Stock Report"

    ''' <summary>
    ''' Fills the table from CreateAutoViewforConsolidated for the period DtpfromDate to DtptoDate.
    ''' CCIDstring is pasted into a join condition, so it must be empty or start with "and". Any
    ''' exception is swallowed without a message, and the function has no Return.
    ''' </summary>
    Public Function FillValueForConsolidatedStock(ByVal DtpfromDate As Date, DtptoDate As Date, ByVal CCIDstring As String) As String
        Try
            Dim sql As New sqlControl
            Dim Strsql As String = ""
            Dim ViewName As String
            ' This must build the same name as CreateAutoViewforConsolidated, or the inserts and
            ' updates below target a different table.
            ViewName = "VWStockReportConsolidated_" + DCSApp.StrComputerNameForReports
            frmProgress.Show()
            frmProgress.prg.Value = 0
            ' The maximum of 110 matches the eleven steps of 10, from 10 to 110, reported below.
            ' The DoEvents calls let the progress form repaint between long statements.
            frmProgress.prg.Maximum = 110
            frmProgress.lblStatus.Text = "Loading Items "
            frmProgress.prg.Value = 10
            Application.DoEvents()
            ' The drop fails when the work table does not exist yet. Automatic exception display
            ' is switched off around it, and the error is ignored.
            Try
                sql.ShowExceptionAutomatically = False
                sql.Execute(" drop table [vwconstocksub]")
                sql.ShowExceptionAutomatically = True

                Application.DoEvents()
            Catch ex As Exception
            End Try

            ' If the table already exists because the drop failed, the create error is ignored and
            ' the delete below empties the old table.
            Try
                sql.Execute(" create table [vwconstocksub](Itemid numeric, ccid numeric, VchDate datetime, vchtypeid numeric, BaseWrate float, totalqtyin float, totalqtyout float) ")
                Application.DoEvents()
            Catch ex As Exception


            End Try

            ' Clears both tables so that rows from an earlier run cannot add to this run's totals.
            Try
                sql.Execute(" delete From [vwconstocksub]")
                Application.DoEvents()
                sql.Execute("DELETE FROM " & ViewName)
                Application.DoEvents()
            Catch ex As Exception


            End Try

            ' Adds one row per active item that appears in mystockhistory. The comma joins with
            ' tblCategories and tblManufacturer, together with the WHERE conditions, drop items
            ' with no matching category or manufacturer. DISTINCT removes the repeats from many
            ' history rows for the same item. vchtypeid is set to 0.
            sql.Execute(" insert into " & ViewName & "([itemid], [itemname], [itemcode], [categoryid], [category], [manufacturer], [mnfid],[ProductGroup],[ProductType],DepartmentID,vchtypeid) " & vbCrLf & _
"                        Select distinct tblItemMaster.[itemid],[itemname],[itemcode],[tblItemMaster].[CategoryID],[category],mnfname as manufacturer,[tblItemMaster].[MNFID],PGName as ProductGroup,ProductType,tblDepartment.Department,0 " & vbCrLf & _
"                        From tblCategories, tblManufacturer, mystockhistory " & vbCrLf & _
"                        left outer join tblItemMaster on mystockhistory.itemid=tblItemMaster.itemid " & vbCrLf & _
"                        left outer join tblProductGroup on tblProductGroup.PGID=tblItemMaster.PGID " & vbCrLf & _
"                        left outer join tblDepartment on tblDepartment.DepartmentID=tblItemMaster.DepartmentID " & vbCrLf & _
"                        Where tblItemMaster.CategoryID = tblCategories.CategoryID And tblManufacturer.MnfID = tblItemMaster.MNFID and isnull(tblitemmaster.activestatus,1)=1 ")
            Application.DoEvents()
            ' The second delete makes sure the work table is empty right before it is filled.
            sql.Execute(" delete From [vwconstocksub]")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading Items "
            frmProgress.prg.Value = 20
            Application.DoEvents()

            ' Stages movements up to DtptoDate, with in and out quantities summed per item, cost
            ' centre, date, voucher type and weighted rate rounded to 3 places. Later steps
            ' multiply quantity by this rate. Only stock rows with UnitID 0 are joined, and items
            ' and stock must be active or null.
            sql.Execute(" insert into [vwconstocksub] (Itemid , ccid, VchDate, vchtypeid, TotalQtyIn, totalqtyout, BaseWrate) Select DISTINCT  dbo.tblItemMaster.ItemID," & _
"dbo.MyStockHistory.CCID, " & _
"dbo.MyStockHistory.VchDate, dbo.MyStockHistory.VchTypeID,	" & _
"ROUND(SUM(ISNULL(dbo.MyStockHistory.TotalPieceQtyIn, 0)), 3) As TotalQtyIn, round(SUM(ISNULL(dbo.MyStockHistory.TotalPieceQtyOut, 0)), 3) As totalqtyout, " & _
"round(Isnull(BaseWACrate, 0), 3) As BaseWrate " & _
"From dbo.MyStockHistory LEFT Join dbo.tblItemMaster ON dbo.tblItemMaster.ItemID = dbo.MyStockHistory.ItemID " & _
"	INNER Join dbo.tblItemStock ON dbo.tblItemStock.ItemID = dbo.MyStockHistory.ItemID " & _
"		And dbo.MyStockHistory.BaseBatchUnique = dbo.tblItemStock.BatchUnique And dbo.tblItemStock.UnitID = 0 " & _
"		And dbo.MyStockHistory.VchDate <= '" & DtptoDate & "'  " & CCIDstring & " and isnull(tblitemmaster.activestatus,1)=1 and isnull(tblitemstock.activestatus,1)=1 " & _
"GROUP BY dbo.tblItemMaster.ItemID, dbo.MyStockHistory.CCID, dbo.MyStockHistory.VchDate, dbo.MyStockHistory.VchTypeID, " & _
"round(Isnull(BaseWACrate, 0), 3) ")

            Application.DoEvents()


            frmProgress.lblStatus.Text = "Loading balance "
            frmProgress.prg.Value = 30
            Application.DoEvents()
            ' Balance is net quantity up to DtptoDate; the staging insert already applied that
            ' same limit. Value is (in × rate) − (out × rate), but it is forced to 0 when the
            ' rounded net quantity is 0. For example, 10 in at 5 and 4 out at 5 gives qty 6, value
            ' 30. 10 in at 5 and 10 out at 6 gives qty 0, value 0 instead of −10.
            sql.Execute(" Update " & ViewName & " set " & _
              ViewName & ".BalanceQty = x.TotalQty," & _
              ViewName & ".BalanceValue = x.vALUE" & _
                 "                From(select Itemid , sum(TotalQtyIn) - sum(totalqtyout) As TotalQty , (CASE WHEN (round(SUM(isnull(TotalQtyIn, 0)) - SUM(isnull(totalqtyout, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(TotalQtyIn, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' Group BY Itemid  ) x" & vbCrLf & _
                "Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading opening "
            frmProgress.prg.Value = 40
            Application.DoEvents()
            ' Opening uses only voucher type 1005 and has no date filter, so every staged 1005 row
            ' up to DtptoDate counts, whatever DtpfromDate is.
            sql.Execute(" Update " & ViewName & " set " & _
            ViewName & ".openingqty = x.TotalQty," & _
            ViewName & ".openingvalue = x.vALUE" & _
             "                            From(select Itemid , sum(TotalQtyIn) - sum(totalqtyout) As TotalQty , (CASE WHEN (round(SUM(isnull(TotalQtyIn, 0)) - SUM(isnull(totalqtyout, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(TotalQtyIn, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where ([vwconstocksub].vchtypeid=1005) " & _
            " Group BY Itemid  ) x " & _
             "  Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading sales "
            frmProgress.prg.Value = 50
            Application.DoEvents()

            ' Sales-type rows (tblVchType parentid 1) within the period are computed as out minus
            ' in, so outward movement gives a positive quantity. For example, 8 out and 1 in at
            ' rate 2 gives qty 7, value 14.
            sql.Execute(" Update " & ViewName & " set " & _
              ViewName & ".salesqty = x.TotalQty," & _
              ViewName & ".salesvalue = x.vALUE" & _
                 "                From(select Itemid , sum(totalqtyout) - sum(totalqtyin) As TotalQty , (CASE WHEN (round(SUM(isnull(totalqtyout, 0)) - SUM(isnull(totalqtyin, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyin, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' " & _
                    " and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "' and vchtypeid in (select vchtypeid from tblVchType where parentid = 1) Group BY Itemid  ) x" & vbCrLf & _
                "Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading purchase return"
            frmProgress.prg.Value = 60
            Application.DoEvents()
            ' Purchase returns (parentid 4) also reduce stock, so they use the same out-minus-in
            ' sign as sales.
            sql.Execute(" Update " & ViewName & " set " & _
              ViewName & ".pretqty = x.TotalQty," & _
             ViewName & ".pretvalue = x.vALUE" & _
                 "                From(select Itemid , sum(totalqtyout) - sum(totalqtyin) As TotalQty , (CASE WHEN (round(SUM(isnull(totalqtyout, 0)) - SUM(isnull(totalqtyin, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyin, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' " & _
                     "                    and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "' and vchtypeid in (select vchtypeid from tblVchType where parentid = 4) Group BY Itemid  ) x" & vbCrLf & _
                "Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading delivery note "
            frmProgress.prg.Value = 70
            Application.DoEvents()
            ' Delivery notes (parentid 5) are outward documents and use out minus in.
            sql.Execute(" Update " & ViewName & " set " & _
              ViewName & ".delinoteqty = x.TotalQty," & _
              ViewName & ".delinoteval = x.vALUE" & _
                "                From(select Itemid , sum(totalqtyout) - sum(totalqtyin) As TotalQty , (CASE WHEN (round(SUM(isnull(totalqtyout, 0)) - SUM(isnull(totalqtyin, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyin, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "'  and vchtypeid in (select vchtypeid from tblVchType where parentid = 5) Group BY Itemid  ) x" & vbCrLf & _
                "Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading purchase "
            frmProgress.prg.Value = 80
            Application.DoEvents()
            ' Purchases (parentid 2) add stock, so the sign flips to in minus out, with the same
            ' zero-quantity rule for the value.
            sql.Execute(" Update " & ViewName & " set " & _
               ViewName & ".purchaseqty = x.TotalQty," & _
               ViewName & ".purchasevalue = x.vALUE" & _
               "                From(select Itemid , sum(TotalQtyIn) - sum(totalqtyout) As TotalQty , (CASE WHEN (round(SUM(isnull(TotalQtyIn, 0)) - SUM(isnull(totalqtyout, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(TotalQtyIn, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "'  and vchtypeid in (select vchtypeid from tblVchType where parentid = 2) Group BY Itemid  ) x" & vbCrLf & _
               "Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading sales return "
            frmProgress.prg.Value = 90
            Application.DoEvents()
            ' Sales returns (parentid 3) bring stock back and use in minus out.
            sql.Execute(" Update " & ViewName & " set " & _
            ViewName & ".sretqty = x.TotalQty," & _
            ViewName & ".sretvalue = x.vALUE" & _
             "                From(select Itemid , sum(TotalQtyIn) - sum(totalqtyout) As TotalQty , (CASE WHEN (round(SUM(isnull(TotalQtyIn, 0)) - SUM(isnull(totalqtyout, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(TotalQtyIn, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "'  and vchtypeid in (select vchtypeid from tblVchType where parentid = 3) Group BY Itemid  ) x" & vbCrLf & _
            "Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            frmProgress.lblStatus.Text = "Loading receipt note "
            frmProgress.prg.Value = 100
            Application.DoEvents()

            ' Receipt notes (parentid 6) use in minus out. This is the last step that shares the
            ' zero-net-quantity rule.
            sql.Execute(" Update " & ViewName & " set " & _
         ViewName & ".recnoteqty = x.TotalQty," & _
         ViewName & ".recnoteval = x.vALUE" & _
          "                From(select Itemid , sum(TotalQtyIn) - sum(totalqtyout) As TotalQty , (CASE WHEN (round(SUM(isnull(TotalQtyIn, 0)) - SUM(isnull(totalqtyout, 0)), 3)) = 0 Then 0 Else SUM(round(isnull(TotalQtyIn, 0), 3) * round(Isnull(BaseWrate, 0), 3)) - SUM(round(isnull(totalqtyout, 0), 3) * round(Isnull(BaseWrate, 0), 3)) End) As vALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "'  and vchtypeid in (select vchtypeid from tblVchType where parentid = 6) Group BY Itemid  ) x" & vbCrLf & _
         "Where x.Itemid = " & ViewName & ".itemid")
            frmProgress.lblStatus.Text = "Other balance "
            frmProgress.prg.Value = 110
            Application.DoEvents()
            ' Movement from any voucher type whose parent is outside the groups above and not 1005
            ' is kept as separate in and out totals, with no netting and no zero rule. For
            ' example, 3 in at 4 and 1 out at 4 gives 3/12 and 1/4.
            sql.Execute(" Update " & ViewName & " set " & _
             ViewName & ".[OtherQtyIN] = x.TotalQtyIn," & _
             ViewName & ".[OtherINVal] = x.TotalInvALUE," & _
             ViewName & ".[otherqtyout] = x.TotalQtyOut," & _
             ViewName & ".[otheroutval] = x.TotalOutvALUE" & _
   "                From(select Itemid , sum(totalqtyin) As TotalQtyIn , sum(totalQtyIn * BaseWrate) As TotalInvALUE, sum(totalqtyout) As TotalQtyOut , sum(totalqtyout * BaseWrate) as TotalOutvALUE from [vwconstocksub] where [vwconstocksub].VchDate <= '" & Format(DtptoDate, "dd-MMM-yyyy") & "' and  [vwconstocksub].VchDate >= '" & Format(DtpfromDate, "dd-MMM-yyyy") & "'  and vchtypeid in (select vchtypeid from tblVchType where parentid not in (1,2,3,4,5,6,1005)) Group BY Itemid  ) x" & _
"                Where x.Itemid = " & ViewName & ".itemid")
            Application.DoEvents()
            ' Each item takes the lastSupplierID of its stock row with the latest lastInvDate.
            ' Items with no stock row get NULL here.
            sql.Execute("Update   " & ViewName & " set supplierID=(Select top 1 lastSupplierID from tblItemStock where tblItemStock.ItemID=" & ViewName & ".ItemID Order by lastInvDate desc)")
            ' Supplier ids that are NULL or 0 after the previous step are replaced with the fixed
            ' value 100.
            sql.Execute("Update   " & ViewName & " set supplierID=100 where isnull(supplierID,0)=0 ")

        Catch ex As Exception

        End Try


    End Function
#End Region

End Class
