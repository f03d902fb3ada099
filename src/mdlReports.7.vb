' Builds per-workstation stock report objects in SQL Server for a chosen date. Each function first
' drops and recreates the shared helper view vwHsncodeTaxclass, which links each HSN code to its
' tax class and IGST percentage and which the report queries join on, so it must exist before they
' run. CreateAutoViewDateWiseStock fills a table with one grouped row per stock batch and cost
' centre, holding quantities, weighted average cost rates and values.
' CreateAutoViewDateWiseStockCRate defines a view of per-item, per-batch totals. Both move
' frmProgress's bar and status label as they go and return the object's name.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Web.UI.WebControls
Imports BarcodeFree128
Imports InventoryBiz.clsReportHelper
Imports InventoryBiz.FrmPurchaseBill
Imports Microsoft.Reporting.WinForms
Imports PettyCashBiz
Imports PettyCashBiz.MainModule

Partial Module mdlReports
    ''' <summary>
    ''' Fills the computer-specific stock table and returns its name, or "" after showing an error.
    ''' The flags pick the path. If blnAfterSelect is False and isnew is True, the tblItemHistory
    ''' base rates are refreshed before the stock query runs. If blnAfterSelect is True and isnew is
    ''' False, a single placeholder row is inserted instead of real stock. In every other case the
    ''' full stock query runs, and blnisOpening picks its date filter.
    ''' </summary>
    Public Function CreateAutoViewDateWiseStock(ByVal DtpDate As Date, ByVal blnAfterSelect As Boolean, Optional blnisOpening As Boolean = False, Optional ByVal isnew As Boolean = False) As String
        Try
            Dim cnn As New sqlControl
            Dim qry As String
            ' The suffix from DCSApp.StrComputerNameForReports gives each workstation its own
            ' object. The same name has been used for both a view and a table, so the code below
            ' tries to drop both kinds.
            Dim ViewName As String = "VWStockReport_" & DCSApp.StrComputerNameForReports
            qry = ""
            Dim RS As New sqlControl
            RS = New sqlControl
            ' Checks sys.views first so that DROP VIEW runs only when a view with this name
            ' exists.
            RS.Open("select 1 as Found from sys.views where Name = '" + ViewName + "'")
            If RS.RecordCount = 1 Then
                If RS.Item("Found") = 1 Then
                    RS.Execute("Drop View " & ViewName)
                End If
            End If
            RS = New sqlControl
            RS.Open("select 1 as Found from sys.views where Name = 'vwHsncodeTaxclass'")
            If RS.RecordCount = 1 Then
                If RS.Item("Found") = 1 Then
                    RS.Execute("Drop View vwHsncodeTaxclass")

                End If

            End If
            RS = Nothing
            Try
                RS = New sqlControl
                ' Set to False before statements that are expected to fail when the object is
                ' absent. The surrounding Try blocks also absorb any exception from them.
                RS.ShowExceptionAutomatically = False
                Try
                    Dim flgDroped As Boolean = False
                    RS = New sqlControl
                    ' sys.tables is checked separately because the report object is now a table,
                    ' not a view.
                    RS.Open("select 1 as Found from sys.tables where Name = '" + ViewName + "'")

                    If RS.RecordCount >= 1 Then
                        If RS("Found") = 1 Then
                            cnn.Execute("Drop table " & ViewName & "")
                            flgDroped = True
                        End If
                    End If
                    If flgDroped = False Then
                    End If
                Catch ex As Exception

                End Try
            Catch ext As Exception

            End Try
            Try
                Try
                    cnn.ShowExceptionAutomatically = False
                    ' Either statement fails when no object of that kind exists. The empty Catch
                    ' absorbs the failure.
                    cnn.Execute("drop view " + ViewName + " ")
                    cnn.Execute("drop table " + ViewName + " ")
                    cnn.ShowExceptionAutomatically = True
                Catch ex As Exception

                End Try
                frmProgress.prg.Minimum = 0
                frmProgress.prg.Maximum = 100
                frmProgress.prg.Value = 20
                frmProgress.lblStatus.Text = "processing..."
                Try
                    cnn.Execute("CREATE TABLE " & ViewName & " (OpenType VARCHAR(200),  CID NUMERIC,departmentid NUMERIC,MNFID NUMERIC,PGID NUMERIC,ProductType  VARCHAR(500), department VARCHAR(500),
                    mnfname VARCHAR(500),   ItemId NUMERIC, ItemCode nVARCHAR(Max),Itemname nVARCHAR(Max),category VARCHAR(1000),TaxclassID  NUMERIC,taxper FLOAT,
                                   UnitConve1 VARCHAR(1000),
                    UnitConve2 VARCHAR(1000),
                                   unit3 VARCHAR(1000),
                                   unit2 VARCHAR(1000),
                                   unit1 VARCHAR(1000),
                                    QTYUNIT1 VARCHAR(1000),
                                    QTYUNIT2 VARCHAR(1000),
                                    QTYUNIT3 VARCHAR(1000),
                                   ROL FLOAT,Srate FLOAT,Srate1 FLOAT,Srate2 FLOAT,Srate3 FLOAT,Srate4 FLOAT,Srate5 FLOAT,MRP FLOAT,   Srate1per FLOAT,Srate2per FLOAT,Srate3per FLOAT,Srate4per FLOAT,Srate5per FLOAT,   MRPPer Float,  BaseBatch VARCHAR(500), 
                    batchcode VARCHAR(500),basebatchunique VARCHAR(500),batchunique VARCHAR(500),mbatchcode VARCHAR(500), ccid NUMERIC, CostCentre  VARCHAR(500),PurchaseRate FLOAT,CostRate Float,BaseBatchMRP FLOAT, 
                                   LALIASNAME VARCHAR(500), TotalQty  FLOAT, WeightedAverageCostRate FLOAT,   WeightedAverageCostRateWithTax FLOAT, 
                                   [vALUE]  FLOAT, [SValue] FLOAT,  [PVALUE]  FLOAT, ITEMSTOCKID NUMERIC, ExpiryDate DATETIME,unitconversion varchar(500),serialno1 varchar(500),serialno2 varchar(500),serialno3 varchar(500),Unit1Conv numeric,Unit2Conv numeric,Unit3Conv numeric,Unit2BatchUnique varchar(500),Unit3BatchUnique varchar(500) , HSNCODE varchar(100) , Unit varchar(100)) ")

                Catch ext As Exception
                End Try
                ' Removes rows left by an earlier run, because the table is reused when the CREATE
                ' above fails.
                cnn.Execute("truncate table " & ViewName & "")
            Catch ex As Exception
            End Try
            ' Inner join on isnull(TaxClassID,0). An HSN code with no tax class appears only if a
            ' tax class with ID 0 exists; otherwise it is left out. Items whose HSN code is left
            ' out still appear in the stock query, because it uses a left join, but with null tax
            ' columns.
            cnn.Execute("create  View vwHsncodeTaxclass as select hsnid  ,HSNCODE ,tblTaxClass.Taxclassid, IGSTTaxPer as Taxper   from tblhsncode inner join tblTaxClass on tblTaxClass.TaxClassID = isnull(tblHSNCode.TaxClassID,0) ")
            frmProgress.prg.Value = 0
            frmProgress.lblStatus.Text = "processing...40% completed"
            ' Rewrites the base rates on every tblItemHistory row (WHERE 1=1). For the same item,
            ' cost centre and base batch, each rate takes the tblStockAvgPerday rate of the latest
            ' date on or before the voucher date. If there is none, it takes the rate of the
            ' earliest date on or after it. Example: rates of 10 on the 1st and 12 on the 5th. A
            ' voucher on the 3rd gets 10, and a voucher on the last day of the previous month also
            ' gets 10 through the fallback. BASEMRP comes from tblItemStockBaseRate.
            If blnAfterSelect = False And isnew = True Then
                cnn.Execute("UPDATE TBLITEMHISTORY SET BaseWACrate = (case when (SELECT        TOP (1) WACrate               FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC) IS NULL  then  (SELECT        TOP (1) WACrate               FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate >= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate asc )  else  (SELECT        TOP (1) WACrate              FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC)  end ) ,
                        BaseWACrateTaxInclusive = (case when (SELECT        TOP (1) WACrateTaxInclusive   FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC) IS NULL  then  (SELECT        TOP (1) WACrateTaxInclusive   FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate >= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate asc )  else  (SELECT        TOP (1) WACrateTaxInclusive  FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC)  end ) ,
                        BASEMRP = ( select  BASEMRP from tblItemStockBaseRate where  tblItemStockBaseRate.BASEbatchunique =  dbo.tblItemHistory.BaseBatchUnique and itemid =  dbo.tblItemHistory.itemId ) WHERE 1=1")
            End If

            If blnAfterSelect = True And isnew = False Then
                ' A SELECT of constants with no FROM clause gives exactly one row, so the table
                ' ends up with one all-zero row. Its unit is 'None' and its HSNCODE is '0'. Every
                ' column lines up with the table layout.
                qry = " Select DISTINCT top 10 'Stock' as OpenType ,  0 as CID ,0 as departmentid,0 as MNFID,0 as PGID,'' as ProductType , '' as department,'' as mnfname,   
					0 as ItemId, '' as ItemCode ,'' as Itemname ,'' as category ,0 as TaxclassID,0 as taxper,
					'' AS UnitConve1,
                    '' AS UnitConve2,
                    '' as unit3,
                    '' as unit2,
                    '' as unit1,
                     '' AS QTYUNIT1,
                     '' AS QTYUNIT2,
                     '' AS QTYUNIT3,
                    0 as ROL,0 as SRate,0 as Srate1,0 as Srate2,0 as Srate3,0 as Srate4,0 as Srate5,0 as MRP, 
 	0 as SRate1Per,0 as SRate2Per,0 as SRate3Per,0 as SRate4Per,0 as SRate5Per,0 as MRPPer, 
'' as BaseBatch , '' as batchcode ,'' as basebatchunique,'' as batchunique,'' as mbatchcode, 0 as ccid, '' as CostCentre ,0 as PurchaseRate ,0 as CostRate,0 as BaseBatchMRP, 
                    '' AS LALIASNAME, 
                    0 as TotalQty  , 
                    0 AS WeightedAverageCostRate,   
                    0 as WeightedAverageCostRateWithTax, 
                    0  AS [vALUE] ,
                    0 as [SValue],  
                    0  AS [PVALUE] 
                    ,0 as ITEMSTOCKID , '' as ExpiryDate, 
'' as unitconversion, '' as serialno1, '' as serialno2, 
                         '' as serialno3, 0 as Unit1Conv,0 as Unit2Conv,0 as Unit3Conv, 
						 0 as Unit2BatchUnique,0 as Unit3BatchUnique,'0' as HSNCODE , 'None' as Unit"
            Else
                ' This text is placed in the ON clause of the tblitemstock left join. A history
                ' row that fails it gets a null tblitemstock.activestatus. The WHERE test
                ' activestatus = 1 then drops that row, so the condition ends up filtering history
                ' rows.
                Dim strAdditionalCondition As String = ""
                If blnisOpening Then
                    ' Opening mode keeps movements dated strictly before DtpDate, plus every
                    ' vchtypeid 1005 row whatever its date. The date is joined in through VB's
                    ' default Date-to-String conversion, while the other branch formats it as
                    ' dd-MMM-yyyy.
                    strAdditionalCondition = " and ( ( vchdate < '" & DtpDate & "' and vchdate <> '" & DtpDate & "' ) or ( vchtypeid = 1005 ) ) "
                Else
                    ' Keeps movements up to and including DtpDate, for any of the four
                    ' product-type spellings listed.
                    strAdditionalCondition = " and MyStockHistory.vchdate < = '" & Format(DtpDate, "dd-MMM-yyyy") & "' 									AND  producttype IN('StockItem','Stock Item',
                                                          'STOCK ITEM',
                                                          'STOCKITEM') "
                End If
                frmProgress.prg.Value = 60
                frmProgress.lblStatus.Text = "processing...60% completed"
                ' Groups the history per stock row, batch, cost centre and descriptive columns.
                ' Items count when activestatus is 1 or null. TotalQty is round(sum in - sum out,
                ' 3). WeightedAverageCostRate is sum(in × BaseWACrate) / sum(in), with the divisor
                ' set to 1 when the inward total is 0. Example: 10 in at 5 and 30 in at 7 gives
                ' (50 + 210) / 40 = 6.5. SValue and PVALUE are net quantity times Srate1 and
                ' Prate. UnitConve1 reads, for example, '1 BOX = 12 PCS' when unit3 is BOX,
                ' unit3conv is 12 and unit2 is PCS. A missing supplier shows as '<NO SUPPLIER>'.
                qry = "Select DISTINCT 'Stock' as OpenType ,  TblItemmaster.CategoryId as CID ,tbldepartment.departmentid as departmentid,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType , tbldepartment.department,mnfname,   TblItemmaster.ItemId, ItemCode ,Itemname ,category ,vwHsncodeTaxclass.TaxclassID,taxper,
                    '1 ' + dbo.tblitemstock.unit3 + ' = '
                    + Cast(dbo.tblitemstock.unit3conv AS VARCHAR)
                    + ' ' + dbo.tblitemstock.unit2 AS UnitConve1,
                    '1 ' + dbo.tblitemstock.unit2 + ' = '
                    + Cast(dbo.tblitemstock.unit2conv AS VARCHAR)
                    + ' ' + dbo.tblitemstock.unit1 AS UnitConve2,
                    dbo.tblitemstock.unit3,
                    dbo.tblitemstock.unit2,
                    dbo.tblitemstock.unit1,
                     Cast(dbo.Fnqtyconversion(TblItemmaster.itemid, basebatchunique , round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3), 0) AS 
                        VARCHAR)
                     + ' (' + dbo.tblitemstock.unit3 + ')'                               AS QTYUNIT1,
                     Cast(dbo.Fnqtyconversion(TblItemmaster.itemid, basebatchunique , round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3), 1) AS 
                        VARCHAR)
                     + ' (' + dbo.tblitemstock.unit2 + ')'                               AS QTYUNIT2,
                     Cast(dbo.Fnqtyconversion(TblItemmaster.itemid, basebatchunique , round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3), 2) AS 
                        VARCHAR)
                     + ' (' + dbo.tblitemstock.unit1 + ')'                               AS QTYUNIT3,
                    ROL,Srate1 as SRate,Srate1,Srate2,Srate3,Srate4,Srate5,tblItemstock.MRP,   0 as Srate1per ,0 as Srate2per ,0 as Srate3per ,0 as Srate4per ,0 as Srate5per ,0 as MRPper , basebatchunique as BaseBatch , tblitemstock.batchcode ,mystockhistory.basebatchunique,mystockhistory.batchunique,tblItemStock.BatchCode as mbatchcode,  MyStockHistory.ccid, CCName as CostCentre ,tblitemstock.prate as PurchaseRate,tblitemstock.crate as CostRate,BaseMRP as BaseBatchMRP, 
                    ISNULL(dbo.tblLEDGER.LALIASNAME,'<NO SUPPLIER>') AS LALIASNAME, 
                    round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) as TotalQty  , 
                    (sum(round(isnull(TotalPieceQtyIn,0),3) *  round(Isnull(BaseWACrate,0),3)) )/(case when (sum(round(isnull(TotalPieceQtyIn,0),3)))=0 then 1 else (sum(round(isnull(TotalPieceQtyIn,0),3))) end) AS WeightedAverageCostRate,   
                    (sum((round(isnull(TotalPieceQtyIn,0 ),3)) * BaseWACratetaxinclusive)) /(case sum(round(isnull(TotalPieceQtyIn,0 ),3)) when 0 then 1 else sum(round(isnull(TotalPieceQtyIn,0 ),3)) end ) as WeightedAverageCostRateWithTax, 
                    (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE] ,
                    isnull(sum(TotalPieceQtyIn * Srate1) - Sum(TotalPieceQtyOut * Srate1),0) as [SValue],  
                    isnull(sum(TotalPieceQtyIn * tblitemstock.Prate) - Sum(TotalPieceQtyOut * tblitemstock.Prate),0)  AS [PVALUE] 
                    ,ITEMSTOCKID, ExpiryDate,  unitconversion,serialno1,serialno2,serialno3,Unit1Conv,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique ,vwHsncodeTaxclass.Hsncode as HSNCODE,tblitemmaster.Unit  as Unit
                from MYSTOCKHISTORY inner join tblitemmaster on  isnull(tblitemmaster.activestatus,1)=1 and tblitemmaster.ItemId = MyStockHistory.ItemId   
                                left join vwHsncodeTaxclass on vwHsncodeTaxclass.Hsnid = tblItemMaster.HSNID   
                                left join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid 
                                left join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and (MyStockHistory.basebatchunique = tblitemstock.batchunique or MyStockHistory.batchunique = tblitemstock.batchunique or MyStockHistory.batchcode = tblitemstock.batchunique) AND tblitemstock.activestatus=1 and tblitemstock.uNITid = 0  " & strAdditionalCondition & " 
                                left join tbldepartment on tbldepartment.departmentid=tblitemmaster.departmentid  
                                left join tblcategories as c on tblitemmaster.categoryid=c.categoryid 
                                left join tblmanufacturer as m	on tblitemmaster.mnfid=m.mnfid  
                                LEFT OUTER JOIN tblLedger 
            		                ON tblledger.lid=tblitemstock.lastsupplierid    
                            WHERE  Isnull(tblitemmaster.activestatus, 1) = 1 AND tblitemstock.activestatus = 1   
                            group by  ITEMSTOCKID , ExpiryDate, ISNULL(dbo.tblLEDGER.LALIASNAME,'<NO SUPPLIER>'), TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType ,   TblItemmaster.ItemId, tbldepartment.department, ItemCode ,Itemname,vwHsncodeTaxclass.TaxclassID,taxper,category,Srate1,Srate1,Srate2,Srate3,Srate4,Srate5, tblItemstock.mrp,BaseMRP , basebatchunique,tblitemstock.batchcode , mnfname, MyStockHistory.ccid, CCName,tbldepartment.departmentid, tblitemstock.prate ,tblitemstock.unit1,tblitemstock.unit2,tblitemstock.unit3,tblitemstock.unit2conv,tblitemstock.unit3conv,ROL ,mystockhistory.basebatchunique,mystockhistory.batchunique,tblitemstock.crate ,unitconversion,serialno1,serialno2,serialno3,Unit1Conv,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,vwHsncodeTaxclass.Hsncode,tblitemmaster.Unit  "
            End If
            qry = " insert into " & ViewName & " " & qry
            cnn.Execute(qry)
            frmProgress.prg.Value = 80
            frmProgress.lblStatus.Text = "processing...80% completed"

            ' Overwrites the [vALUE] that the query computed with TotalQty ×
            ' WeightedAverageCostRate. Example: 20 × 6.5 gives 130. The placeholder row stays 0.
            cnn.Execute("update " & ViewName & " set [vALUE] = TotalQty * WeightedAverageCostRate ")
            frmProgress.prg.Value = 90
            frmProgress.lblStatus.Text = "processing...90% completed"
            frmProgress.prg.Value = 100

            ' The returned name refers to the table filled above.
            Return ViewName
        Catch ex As Exception
            ' The function name added to the message identifies where the error came from.
            ' Returning "" lets callers tell this outcome apart from a real table name.
            MessageBox.Show(ex.Message & "createautoviewdatewise", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return ""
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Defines a view named VWNegativeStockWithCRate plus the computer name, giving per-item,
    ''' per-batch stock as of DtpDate, and returns that name. On error it shows a message, and
    ''' because that path has no Return, the caller gets Nothing.
    ''' </summary>
    Public Function CreateAutoViewDateWiseStockCRate(ByVal DtpDate As Date, ByVal blnAfterSelect As Boolean, Optional blnisOpening As Boolean = False, Optional ByVal isnew As Boolean = False) As String
        Try
            Dim cnn As New sqlControl
            Dim qry As String
            Dim ViewName As String = "VWNegativeStockWithCRate" & DCSApp.StrComputerNameForReports
            qry = ""
            Dim RS As New sqlControl
            RS = New sqlControl
            ' DROP VIEW runs only when sys.views reports a view with this name.
            RS.Open("select 1 as Found from sys.views where Name = '" + ViewName + "'")
            If RS.RecordCount = 1 Then
                If RS.Item("Found") = 1 Then
                    RS.Execute("Drop View " & ViewName)
                End If
            End If

            RS = New sqlControl
            RS.Open("select 1 as Found from sys.views where Name = 'vwHsncodeTaxclass'")
            If RS.RecordCount = 1 Then
                If RS.Item("Found") = 1 Then
                    RS.Execute("Drop View vwHsncodeTaxclass")

                End If
            End If
            RS = Nothing

            Dim cnn1 As New sqlControl
            cnn1.ShowExceptionAutomatically = False
            cnn1.Execute("drop view " + ViewName + " ")
            cnn1.ShowExceptionAutomatically = True
            frmProgress.prg.Minimum = 0
            frmProgress.prg.Maximum = 100
            frmProgress.prg.Value = 20
            frmProgress.lblStatus.Text = "processing..."
            Dim cnn2 As New sqlControl
            cnn2.Execute("create  View vwHsncodeTaxclass as select hsnid  ,HSNCODE ,tblTaxClass.Taxclassid, IGSTTaxPer as Taxper   from tblhsncode inner join tblTaxClass on tblTaxClass.TaxClassID = isnull(tblHSNCode.TaxClassID,0) ")
            frmProgress.prg.Value = 0
            frmProgress.lblStatus.Text = "processing...40% completed"

            Dim cnn3 As New sqlControl


            ' Three nested levels. X lists detail rows through inner joins, so an item missing a
            ' department, category, manufacturer, HSN row, stock row or cost centre is left out. X
            ' is DISTINCT, so identical detail rows count once. The middle level groups by item
            ' and batch, and also by the in/out quantities and cost rate, giving net quantity and
            ' summed stock Qty per group. Y adds those net quantities up per item, batch, purchase
            ' rate and QTY.
            qry = "Create View " & ViewName & " as
Select y.ItemID,y.ItemCode,y.ItemName,
y.MNFID,y.mnfName,y.CID,y.BaseBatch,y.MRP,y.ROL,y.SRate,Y.PurchaseRate,y.PGID,y.ProductType,y.department,sum(Y.TotalQty) as TotalQty,Y.QTY,Y.departmentid as DepartmentID from (
select x.ItemID,x.ItemCode,x.ItemName,
X.MNFID,X.mnfName,X.CID,round( X.CostRate,
        2) as CostRate 
,X.BaseBatch,X.MRP,X.ROL,X.SRate,X.PGID,X.ProductType,X.department,X.departmentid,
round(
    sum(
      isnull(x.TotalPieceQtyIn, 0)
    ) - sum(
      isnull(x.totalPieceQtyOut, 0)
    ), 
    3
  ) as TotalQty,round(
    sum(
     isnull(X.Qty,0)
    ), 
    3
  ) as QTY  ,X.Crate,
     round( X.CostRate,
        2) *round(
    sum(
     isnull(X.Qty,0)
    ), 
    3
  )   AS [vALUE] ,X.PurchaseRate from
(select distinct  tblItemMaster.ItemID, tblItemMaster.ItemCode,tblItemMaster.ItemName,
m.MnfName,c.CategoryID,c.Category,
 'Stock' as OpenType, 
  TblItemmaster.CategoryId as CID, 
  tbldepartment.departmentid as departmentid, 
  tblitemmaster.MNFID as MNFID, 
  tblitemmaster.PGID as PGID, 
  tblitemmaster.ProductType as ProductType, 
  tbldepartment.department, 
tblItemMaster.HSNID,vwHsncodeTaxclass.HSNCODE,vwHsncodeTaxclass.Taxclassid,vwHsncodeTaxclass.Taxper,
 '1 ' + tblitemstock.unit3 + ' = ' + Cast(
    tblitemstock.unit3conv AS VARCHAR
  ) + ' ' + tblitemstock.unit2 AS UnitConve1, 
  '1 ' + tblitemstock.unit2 + ' = ' + Cast(
    tblitemstock.unit2conv AS VARCHAR
  ) + ' ' + tblitemstock.unit1 AS UnitConve2,
  tblitemstock.unit3, 
  tblitemstock.unit2, 
  tblitemstock.unit1, 
  ROL, 
  Srate1 as SRate, 
  Srate1, 
  Srate2, 
  Srate3, 
  Srate4, 
  Srate5,
  tblItemstock.MRP, 
  0 as Srate1per, 
  0 as Srate2per, 
  0 as Srate3per, 
  0 as Srate4per, 
  0 as Srate5per, 
  0 as MRPper,basebatchunique as BaseBatch, 
  tblitemstock.batchcode, 
  mystockhistory.basebatchunique, 
  mystockhistory.batchunique, 
  tblItemStock.BatchCode as mbatchcode, 
  MyStockHistory.ccid, 
  CCName as CostCentre, 
  tblitemstock.prate as PurchaseRate, 
  MyStockHistory.crate as CostRate, 
  BaseMRP as BaseBatchMRP,
   ISNULL(
    dbo.tblLEDGER.LALIASNAME, '<NO SUPPLIER>'
  ) AS LALIASNAME,
 
 --   isnull(TotalPieceQtyIn, 0) as TotalPieceQtyIn , isnull(totalPieceQtyOut, 0)   as totalPieceQtyOut,
	
	 isnull(TotalPieceQtyIn, 0) TotalPieceQtyIn,isnull(totalPieceQtyOut, 0)   as totalPieceQtyOut,tblItemStock.Qty as Qty,tblitemStock.CRate
from tblItemMaster  tblItemMaster  
inner join tbldepartment on tbldepartment.departmentid = tblitemmaster.departmentid 
  inner join tblcategories as c on tblitemmaster.categoryid = c.categoryid 
  inner join tblmanufacturer as m on tblitemmaster.mnfid = m.mnfid 
  inner join vwHsncodeTaxclass on vwHsncodeTaxclass.Hsnid = tblItemMaster.HSNID 
  inner join tblitemstock tblitemstock on tblItemMaster.ItemID=tblitemstock.ItemID
  inner join MyStockHistory MyStockHistory on tblItemMaster.ItemID=MyStockHistory.ItemID
  inner join tblCostCentre tblCostCentre on MyStockHistory.CCID=tblCostCentre.CCid
  LEFT OUTER JOIN tblLedger ON tblledger.lid = tblitemstock.lastsupplierid 
  where tblItemMaster.ActiveStatus=1 and MyStockHistory.vchdate < =  '" & Format(DtpDate, "dd-MMM-yyyy") & "' 
  AND producttype IN(
    'StockItem', 'Stock Item', 'STOCK ITEM', 
    'STOCKITEM'
  ) 
    and (
    MyStockHistory.basebatchunique = tblitemstock.batchunique 
    or MyStockHistory.batchunique = tblitemstock.batchunique 
    or MyStockHistory.batchcode = tblitemstock.batchunique
  ) 
  AND tblitemstock.activestatus = 1 
  and tblitemstock.uNITid = 0 
   AND producttype IN(
    'StockItem', 'Stock Item', 'STOCK ITEM', 
    'STOCKITEM'
  ) 
   ) as X 
   --where  X.ItemID=61
   group by X.itemid,X.mnfName,X.CID,x.ItemCode,x.ItemName,X.TotalPieceQtyIn,X.totalPieceQtyOut,X.Crate,CostRate
  , X.MnfID,X.BaseBatch,X.MRP,X.ROL,X.SRate,X.PGID,X.ProductType,X.department,X.departmentid,X.PurchaseRate
   )
   As Y  group by y.ItemID,y.ItemCode,Y.departmentid,y.ItemName,y.MNFID,y.mnfName,y.CID,Y.PurchaseRate,y.BaseBatch,y.MRP,y.ROL,y.SRate,y.PGID,y.ProductType,y.department,Y.QTY"

            ' The date is written into the view definition as a literal. The view keeps reporting
            ' as of DtpDate until this function recreates it.
            cnn3.Execute(qry)


            ' These status steps have no work between them; they only bring the bar to 100.
            frmProgress.prg.Value = 80
            frmProgress.lblStatus.Text = "processing...80% completed"
            frmProgress.prg.Value = 90
            frmProgress.lblStatus.Text = "processing...90% completed"
            frmProgress.prg.Value = 100
            Return ViewName
        Catch ex As Exception
            ' The function name added to the message identifies where the error came from.
            MessageBox.Show(ex.Message & "createautoviewdatewisestockcrate", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
        End Try
    End Function

End Module
