' Builds a per-workstation stock snapshot table for a date-wise stock report and returns its name,
' or an empty string when any step fails. It drops and recreates the scratch table, rebuilds the
' HSN-to-tax-class helper view, and can rewrite the base rates stored on item history. It then
' fills the table in one of two ways: with a single blank placeholder row, or with stock summed
' per item batch and cost centre up to the given date. The helper view and the MyStockHistoryNew
' view must both be recreated before the insert runs, because the insert reads from them. A final
' update then recomputes each row's value from quantity and average cost.
Imports System.Data.SqlClient
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAggregation
Imports DevExpress.Utils
Imports Google.Apis.Drive.v3.Data
Imports InventoryBiz.frmBatchStock
Imports Microsoft.Build.Framework
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic.ApplicationServices
Imports Tulpep.NotificationWindow
Imports System.Text.RegularExpressions
Partial Module mdlReports
    ''' <summary>
    ''' DtpDate is the cutoff date for stock movements. When blnAfterSelect is True, the history
    ''' update is skipped and only one zero-filled row is written, so the caller gets a table of the
    ''' right shape with no stock in it. When blnisOpening is True, an extra filter limits the rows
    ''' to those dated strictly before DtpDate, plus rows of voucher type 1005.
    ''' </summary>
    Public Function CreateAutoViewDateWiseStockCategory(ByVal DtpDate As Date, ByVal blnAfterSelect As Boolean, Optional ByVal blnisOpening As Boolean = False) As String

        Try

        Catch ex As Exception

        End Try
        ' From here on, any exception reaches the handler at the end, which shows a message and
        ' returns an empty string instead of a table name.
        Try
            ' cmd runs every drop, create, update and insert against the scratch table and the
            ' views.
            Dim cmd As New sqlControl
            Const tblName As String = "VWStockReport1"

            ' The computer name is appended so each workstation builds its own table without
            ' overwriting another's. For example, a computer named PC1 gets VWStockReport1_PC1.
            Dim tblName1 As String = "VWStockReport1_" & DCSApp.StrComputerNameForReports

            Dim strQuery As String = ""
            Dim sqlC1 = New sqlControl
            sqlC1 = New sqlControl
            ' A view and a table in the same schema cannot share a name, so a view left under the
            ' scratch name has to be dropped before the CREATE TABLE below.
            sqlC1.Open("select 1 as Found from sys.views where Name = '" & tblName1 & "'")
            If sqlC1.RecordCount = 1 Then
                If sqlC1.Item("Found") = 1 Then
                    sqlC1.Execute("Drop View " & tblName1)
                End If
            End If
            sqlC1 = New sqlControl
            ' CREATE VIEW fails when the view already exists, so the helper view is dropped here
            ' and recreated after the scratch table.
            sqlC1.Open("select 1 as Found from sys.views where Name = 'vwHsncodeTaxclass1'")
            If sqlC1.RecordCount = 1 Then
                If sqlC1.Item("Found") = 1 Then
                    sqlC1.Execute("Drop View vwHsncodeTaxclass1")
                End If
            End If
            sqlC1 = Nothing

            sqlC1 = New sqlControl

            sqlC1.ShowExceptionAutomatically = False
            Dim sqlC As sqlControl

            Dim blnDeleted As Boolean = False
            sqlC = New sqlControl

            ' A table already under the scratch name is dropped so the CREATE TABLE below can
            ' succeed.
            sqlC.Open("select 1 as Found from sys.tables where Name = '" & tblName1 & "'")
            If sqlC.RecordCount >= 1 Then
                If sqlC.Item("Found") = 1 Then
                    cmd.Execute("Drop table " & tblName1 & "")
                    blnDeleted = True
                End If
            End If

            ' Automatic exception display is turned off only around the two drops, since they fail
            ' whenever the object is already gone. It is switched back on before the CREATE TABLE.
            Try
                cmd.ShowExceptionAutomatically = False
                cmd.Execute("drop view " & tblName1 & " ")
                cmd.Execute("drop table " & tblName1 & " ")
                cmd.ShowExceptionAutomatically = True
                ' The insert below has no column list, so values land by position. Each SELECT
                ' that feeds this table must list its columns in exactly this order and count. A
                ' new column must be added at the same position here and in both SELECT branches.
                cmd.Execute("CREATE TABLE " & tblName1 & " (OpenType VARCHAR(200),  CID NUMERIC,departmentid NUMERIC,MNFID NUMERIC,PGID NUMERIC,ProductType  VARCHAR(500), department VARCHAR(500),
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
                    [vALUE]  FLOAT, [SValue] FLOAT,  [PVALUE]  FLOAT, ITEMSTOCKID NUMERIC, ExpiryDate DATETIME,unitconversion varchar(500),serialno1 varchar(500),serialno2 varchar(500),serialno3 varchar(500),Unit1Conv numeric,Unit2Conv numeric,Unit3Conv numeric,Unit2BatchUnique varchar(500),Unit3BatchUnique varchar(500) ) ")
                cmd.Execute("truncate table " & tblName1 & "")

            Catch ex As Exception
            End Try
            ' The view maps each HSN code to its tax class and exposes the IGST percentage as
            ' taxper. Because the join uses ISNULL(TaxClassID,0), an HSN code with no tax class
            ' matches only a tax class whose ID is 0. The main query joins this view with an inner
            ' join, so items whose HSN code finds no tax class are left out of the report.
            cmd.Execute("create  View vwHsncodeTaxclass1 as select hsnid  ,HSNCODE ,tblTaxClass.Taxclassid, IGSTTaxPer as Taxper   from tblhsncode inner join tblTaxClass on tblTaxClass.TaxClassID = isnull(tblHSNCode.TaxClassID,0) ")


            ' When real stock is being built, every item history row gets its BaseWACrate,
            ' BaseWACrateTaxInclusive and BASEMRP rewritten. Each CASE first takes TOP 1 from the
            ' joined rate rows ordered by VchDate descending. If that value is NULL, it takes TOP
            ' 1 ordered ascending instead. BASEMRP is a scalar subquery, so SQL Server raises an
            ' error if one base batch and item has more than one row in tblItemStockBaseRate.
            If blnAfterSelect = False Then
                cmd.Execute("UPDATE  
  TBLITEMHISTORY 
SET 
  BaseWACrate = (
    case when (
      SELECT 
        TOP (1)   WACrate from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    ) IS NULL then (
	select top(1) WACrate from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate asc
      
    ) else (
	select top(1) WACrate from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    
    ) end
  ), 
  BaseWACrateTaxInclusive = (
    case when (
	select top(1) WACrateTaxInclusive from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    
    ) IS NULL then (
    
	  select top(1) WACrateTaxInclusive from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate asc
    ) else (
	 select top(1) WACrateTaxInclusive from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    
    ) end
  ), 
  BASEMRP = (
    select 
      BASEMRP 
    from 
      tblItemStockBaseRate 
    where 
      tblItemStockBaseRate.BASEbatchunique = dbo.tblItemHistory.BaseBatchUnique 
      and itemid = dbo.tblItemHistory.itemId
  ) ")
            End If

            ' DISTINCT over constant values always yields exactly one row. All of its text and
            ' numeric columns are blank or zero.
            If blnAfterSelect = True Then
                strQuery = " Select DISTINCT 'Stock' as OpenType ,  0 as CID ,0 as departmentid,0 as MNFID,0 as PGID,'' as ProductType , '' as department,'' as mnfname,   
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
						 0 as Unit2BatchUnique,0 as Unit3BatchUnique"

            Else

                ' strdate is spliced into the join condition on tblitemstock, so it narrows the
                ' rows that the main query's own date cutoff already allows.
                Dim strdate As String = ""
                ' Take a row dated exactly DtpDate. The main query accepts it, since vchdate <=
                ' DtpDate. This filter then keeps it only if its vchtypeid is 1005. Rows dated
                ' after DtpDate are excluded by the main query whatever their type.
                If blnisOpening = True Then
                    strdate = " and ( ( vchdate < '" & DtpDate & "' and vchdate <> '" & DtpDate & "' ) or ( vchtypeid = 1005 ) ) "
                Else

                    strdate = " and MyStockHistory.vchdate < = '" & Format(DtpDate, "dd-MMM-yyyy") & "' " &
                                                                "									AND  producttype IN('StockItem','Stock Item',
                                                          'STOCK ITEM',
                                                          'STOCKITEM') "
                End If
                ' The drop sits in its own Try because the view may not exist yet. Without the
                ' drop, the CREATE VIEW below would fail on every run after the first.
                Try
                    cmd.Execute(" drop  View [dbo].[MyStockHistoryNew] ")

                Catch ex As Exception
                End Try
                ' The view returns only history rows whose blncancel is NULL or 0, and turns NULL
                ' piece totals into 0. It also computes BaseWACrate, BaseWACrateTaxInclusive and
                ' BASEMRP with the same subqueries as the update above. The main query reads these
                ' computed columns, not the stored ones.
                cmd.Execute("CREATE VIEW [dbo].[MyStockHistoryNew] AS 
SELECT 
  ID, 
  VchDate, 
  RefId, 
  ItemID, 
  QtyIN, 
  QtyOut, 
  BatchCode, 
  BatchUnique, 
  Expiry, 
  VchTypeID, 
  CCID, 
  Prate, 
  Srate, 
  CRate, 
  CRateTaxInclusive, 
  MRP, 
  GodownID, 
  STOCKHISID, 
  Slno, 
  CartonQtyIn, 
  PackQtyIn, 
  PieceQtyIn, 
  CartonQtyOut, 
  PackQtyOut, 
  PieceQtyOut, 
  ISNULL(TotalPieceQtyIn, 0) AS TotalPieceQtyIn, 
  ISNULL(TotalPieceQtyOut, 0) AS TotalPieceQtyOut, 
  BaseBatchUnique, 
  BaseBatchCrate, 
  BaseBatchCrateTaxInclusive, 
  Vchtype, 
  uNIQUEID, 
  (
    case when (
     SELECT 
        TOP (1)   WACrate from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    ) IS NULL then (
      select top(1) WACrate from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate asc
    ) else (
      select top(1) WACrate from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    ) end
  ) AS BaseWACrate, 
  (
    case when (
select top(1) WACrateTaxInclusive from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    ) IS NULL then (
      select top(1) WACrateTaxInclusive from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate asc
    ) else (
      select top(1) WACrateTaxInclusive from   tblStockAvgPerday  tblStockAvgPerday 
		inner join TBLITEMHISTORY  tblItemHistory on 
		tblStockAvgPerday.ItemID=tblItemHistory.ItemID
		 WHERE 
        (
          tblStockAvgPerday.BatchUnique = tblItemHistory.BaseBatchUnique
        ) 
		 and (
          tblStockAvgPerday.itemId = tblItemHistory.ItemId
        ) 
        and (
          tblStockAvgPerday.CCID = tblItemHistory.CCID
        ) 
        AND (
          tblStockAvgPerday.VchDate <= tblItemHistory.VchDate
        ) 
		ORDER BY 
        tblStockAvgPerday.VchDate DESC
    ) end
  ) AS BaseWACrateTaxInclusive, 
  (
    select 
      BASEMRP 
    from 
      tblItemStockBaseRate 
    where 
      tblItemStockBaseRate.BASEbatchunique = dbo.tblItemHistory.BaseBatchUnique 
      and itemid = dbo.tblItemHistory.itemId
  ) as BASEMRP 
FROM 
  dbo.tblItemHistory 
where 
  isnull(blncancel, 0) = 0 
")
                strQuery = ""



                ' The main query returns one row for each distinct group of stock row, batch, cost
                ' centre, supplier and item attributes. TotalQty is the sum of pieces in minus
                ' pieces out, rounded to 3 places. Each QTYUNIT column holds the result of
                ' dbo.Fnqtyconversion for that net quantity with a last argument of 0, 1 or 2,
                ' cast to text and followed by the unit name in brackets. A NULL unit name makes
                ' the whole concatenated string NULL.
                strQuery = "Select 
  DISTINCT 'Stock' as OpenType, 
  TblItemmaster.CategoryId as CID, 
  tbldepartment.departmentid as departmentid, 
  tblitemmaster.MNFID as MNFID, 
  tblitemmaster.PGID as PGID, 
  tblitemmaster.ProductType as ProductType, 
  tbldepartment.department, 
  mnfname, 
  TblItemmaster.ItemId, 
  ItemCode, 
  Itemname, 
  category, 
  vwHsncodeTaxclass1.TaxclassID, 
  taxper, 
  '1 ' + dbo.tblitemstock.unit3 + ' = ' + Cast(
    dbo.tblitemstock.unit3conv AS VARCHAR
  ) + ' ' + dbo.tblitemstock.unit2 AS UnitConve1, 
  '1 ' + dbo.tblitemstock.unit2 + ' = ' + Cast(
    dbo.tblitemstock.unit2conv AS VARCHAR
  ) + ' ' + dbo.tblitemstock.unit1 AS UnitConve2, 
  dbo.tblitemstock.unit3, 
  dbo.tblitemstock.unit2, 
  dbo.tblitemstock.unit1, 
  Cast(
    dbo.Fnqtyconversion(
      TblItemmaster.itemid, 
      basebatchunique, 
      round(
        sum(
          isnull(TotalPieceQtyIn, 0)
        ) - sum(
          isnull(totalPieceQtyOut, 0)
        ), 
        3
      ), 
      0
    ) AS VARCHAR
  ) + ' (' + dbo.tblitemstock.unit3 + ')' AS QTYUNIT1, 
  Cast(
    dbo.Fnqtyconversion(
      TblItemmaster.itemid, 
      basebatchunique, 
      round(
        sum(
          isnull(TotalPieceQtyIn, 0)
        ) - sum(
          isnull(totalPieceQtyOut, 0)
        ), 
        3
      ), 
      1
    ) AS VARCHAR
  ) + ' (' + dbo.tblitemstock.unit2 + ')' AS QTYUNIT2, 
  Cast(
    dbo.Fnqtyconversion(
      TblItemmaster.itemid, 
      basebatchunique, 
      round(
        sum(
          isnull(TotalPieceQtyIn, 0)
        ) - sum(
          isnull(totalPieceQtyOut, 0)
        ), 
        3
      ), 
      2
    ) AS VARCHAR
  ) + ' (' + dbo.tblitemstock.unit1 + ')' AS QTYUNIT3, 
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
  0 as MRPper, 
  basebatchunique as BaseBatch, 
  tblitemstock.batchcode, 
  mystockhistory.basebatchunique, 
  mystockhistory.batchunique, 
  tblItemStock.BatchCode as mbatchcode, 
  MyStockHistory.ccid, 
  CCName as CostCentre, 
  tblitemstock.prate as PurchaseRate, 
  tblitemstock.crate as CostRate, 
  BaseMRP as BaseBatchMRP, 
  ISNULL(
    dbo.tblLEDGER.LALIASNAME, '<NO SUPPLIER>'
  ) AS LALIASNAME, 
  round(
    sum(
      isnull(TotalPieceQtyIn, 0)
    ) - sum(
      isnull(totalPieceQtyOut, 0)
    ), 
    3
  ) as TotalQty, 
  (
    sum(
      round(
        isnull(TotalPieceQtyIn, 0), 
        3
      ) * round(
        Isnull(BaseWACrate, 0), 
        3
      )
    )
  )/(
    case when (
      sum(
        round(
          isnull(TotalPieceQtyIn, 0), 
          3
        )
      )
    )= 0 then 1 else (
      sum(
        round(
          isnull(TotalPieceQtyIn, 0), 
          3
        )
      )
    ) end
  ) AS WeightedAverageCostRate, 
  (
    sum(
      (
        round(
          isnull(TotalPieceQtyIn, 0), 
          3
        )
      ) * BaseWACratetaxinclusive
    )
  ) /(
    case sum(
      round(
        isnull(TotalPieceQtyIn, 0), 
        3
      )
    ) when 0 then 1 else sum(
      round(
        isnull(TotalPieceQtyIn, 0), 
        3
      )
    ) end
  ) as WeightedAverageCostRateWithTax, 
  (
    case when (
      round(
        sum(
          isnull(TotalPieceQtyIn, 0)
        ) - sum(
          isnull(totalPieceQtyOut, 0)
        ), 
        3
      ) = 0
    ) then 0 else sum(
      round(
        isnull(TotalPieceQtyIn, 0), 
        3
      ) * round(
        Isnull(BaseWACrate, 0), 
        3
      )
    ) - Sum(
      round(
        isnull(TotalPieceQtyOut, 0), 
        3
      ) * round(
        Isnull(BaseWACrate, 0), 
        3
      )
    ) end
  ) AS [vALUE], 
  isnull(
    sum(TotalPieceQtyIn * Srate1) - Sum(TotalPieceQtyOut * Srate1), 
    0
  ) as [SValue], 
  isnull(
    sum(
      TotalPieceQtyIn * tblitemstock.Prate
    ) - Sum(
      TotalPieceQtyOut * tblitemstock.Prate
    ), 
    0
  ) AS [PVALUE], 
  ITEMSTOCKID, 
  ExpiryDate, 
  unitconversion, 
  serialno1, 
  serialno2, 
  serialno3, 
  Unit1Conv, 
  Unit2Conv, 
  Unit3Conv, 
  Unit2BatchUnique, 
  Unit3BatchUnique 
from 
 MyStockHistoryNew  as MYSTOCKHISTORY 
  inner join tblitemmaster on isnull(tblitemmaster.activestatus, 1)= 1 
  and tblitemmaster.ItemId = MyStockHistory.ItemId 
  inner join vwHsncodeTaxclass1 on vwHsncodeTaxclass1.Hsnid = tblItemMaster.HSNID 
  inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid 
  inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId 
  and (
    MyStockHistory.basebatchunique = tblitemstock.batchunique 
    or MyStockHistory.batchunique = tblitemstock.batchunique 
    or MyStockHistory.batchcode = tblitemstock.batchunique
  ) 
  AND tblitemstock.activestatus = 1 
  and tblitemstock.uNITid = 0 
  and MyStockHistory.vchdate < = '" & Format(DtpDate, "dd-MMM-yyyy") & "' 
  AND producttype IN(
    'StockItem', 'Stock Item', 'STOCK ITEM', 
    'STOCKITEM'
  ) 
AND tblitemstock.activestatus=1 and tblitemstock.uNITid = 0  " & strdate & " 
  inner join tbldepartment on tbldepartment.departmentid = tblitemmaster.departmentid 
  inner join tblcategories as c on tblitemmaster.categoryid = c.categoryid 
  inner join tblmanufacturer as m on tblitemmaster.mnfid = m.mnfid 
  LEFT OUTER JOIN tblLedger ON tblledger.lid = tblitemstock.lastsupplierid 
WHERE 
  Isnull(tblitemmaster.activestatus, 1) = 1 
  AND tblitemstock.activestatus = 1 group by 
  ITEMSTOCKID, 
  ExpiryDate, 
  ISNULL(
    dbo.tblLEDGER.LALIASNAME, '<NO SUPPLIER>'
  ), 
  TblItemmaster.CategoryId, 
  tblitemmaster.MNFID, 
  tblitemmaster.PGID, 
  tblitemmaster.ProductType, 
  TblItemmaster.ItemId, 
  tbldepartment.department, 
  ItemCode, 
  Itemname, 
  vwHsncodeTaxclass1.TaxclassID, 
  taxper, 
  category, 
  Srate1, 
  Srate1, 
  Srate2, 
  Srate3, 
  Srate4, 
  Srate5, 
  tblItemstock.mrp, 
  BaseMRP, 
  basebatchunique, 
  tblitemstock.batchcode, 
  mnfname, 
  MyStockHistory.ccid, 
  CCName, 
  tbldepartment.departmentid, 
  tblitemstock.prate, 
  tblitemstock.unit1, 
  tblitemstock.unit2, 
  tblitemstock.unit3, 
  tblitemstock.unit2conv, 
  tblitemstock.unit3conv, 
  ROL, 
  mystockhistory.basebatchunique, 
  mystockhistory.batchunique, 
  tblitemstock.crate, 
  unitconversion, 
  serialno1, 
  serialno2, 
  serialno3, 
  Unit1Conv, 
  Unit2Conv, 
  Unit3Conv, 
  Unit2BatchUnique, 
  Unit3BatchUnique
"
            End If
            ' The strQuery from either branch is turned into a positional INSERT into the scratch
            ' table.
            strQuery = " insert into " & tblName1 & " " & strQuery
            cmd.Execute(strQuery)
            ' This overwrites the [vALUE] computed in the SELECT. Take 10 pieces in at rate 5 and
            ' 30 in at rate 7. WeightedAverageCostRate is (50 + 210) / 40 = 6.5. If 15 pieces went
            ' out, TotalQty is 25 and the value becomes 162.5. For the placeholder row, the value
            ' is 0.
            cmd.Execute("update " & tblName1 & " set [vALUE] = TotalQty * WeightedAverageCostRate ")
            ' The caller receives the workstation-specific table name and queries the snapshot
            ' from it.
            Return tblName1

        Catch ex As Exception
            ' The method name is appended to the message so the failing step can be traced. The
            ' empty return tells the caller that no usable table was built.
            MessageBox.Show(ex.Message & "createautoviewdatewisestockcategory", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try

    End Function

End Module
