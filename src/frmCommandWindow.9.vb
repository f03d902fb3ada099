' Rebuilds the database's reporting, lookup and stock objects from inline T-SQL when btnViews is
' clicked. Each view, function or procedure is dropped by name and created again through one
' sqlControl instance. The statements run strictly in source order, and many objects read others
' built here: ProfitStatementWithOutCashDisc reads ProfitStatement, vwItemsForMobApp reads
' vwstockqty and VwStockQtyCCID, and OpeningStock, ProfitStatement and vwmsstock read
' MyStockHistory. The first part sits in a Try whose Catch restores the cursor and shows the
' exception text, and execution then continues through the rest of the method, which has no
' handler. The mdlReports builders run after the Sales views are rebuilt, and mdlMain.NotifyIcon
' runs last.
Partial Public Class frmCommandWindow
    Inherits Form

    ''' <summary>
    ''' Neither sender nor e is read. SQL Server checks a view against the objects it names when
    ''' CREATE VIEW runs, so a view can only be created here while the objects it reads already
    ''' exist. Procedures resolve names when they run instead. Moving a statement above or below
    ''' another can therefore change whether its CREATE succeeds, even where every object involved
    ''' is rebuilt somewhere in this method.
    ''' </summary>
    Private Sub btnViews_Click(sender As Object, e As EventArgs) Handles btnViews.Click
        ' A single sqlControl instance carries every statement in the method, both inside the Try
        ' and after End Try.
        Dim cn As New sqlControl
        ' Holds the SP_SearchTables text, which is assembled piece by piece further down; nothing
        ' else in the method uses it.
        Dim SQL As String
        Try

            ' Set once, before the first Execute, so the setting is already in force for every
            ' statement sent through this instance, including those after End Try.
            cn.ShowExceptionAutomatically = False
            ' The wait cursor is put back to Cursors.Default on both exits of the Try, before the
            ' statements after End Try start.
            Me.Cursor = Cursors.WaitCursor

            ' Every object in this method follows the same pattern of DROP first and then CREATE,
            ' because CREATE VIEW, FUNCTION and PROCEDURE fail on the server when an object of
            ' that name already exists. Dropping an object that does not exist raises a server
            ' error of its own, as on a database where the object was never created.
            cn.Execute(" drop view VwItemSubWindow")
            ' Grouping by ItemID and the other master columns, with a LEFT join to TBLITEMSTOCK,
            ' folds all of an item's stock batches into averages. Batches at PRate 10 and 14 show
            ' AvgPRate 12, and an item with no stock rows shows NULL averages. QOH copies the
            ' master Qty only when ProductTypeID is 0 and is 0 for any other type. Category is an
            ' inner join, so an item whose CategoryID has no category row is left out, while a
            ' missing manufacturer or product group only leaves those names NULL.
            cn.Execute(" CREATE VIEW [dbo].[VwItemSubWindow] AS SELECT   dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ActiveStatus, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.UPC, dbo.tblCategories.Category, dbo.tblProductGroup.PGName, dbo.tblManufacturer.MnfName, dbo.tblItemMaster.Description, dbo.tblItemMaster.Rack, avg(dbo.tblItemStock.PRate) as AvgPRate, avg(dbo.tblItemStock.SRate1) as AvgSRate1, avg(dbo.tblItemStock.MRP) as MRP, dbo.tblItemMaster.PLUNo,  CASE dbo.tblItemMaster.ProductTypeID WHEN 0 THEN dbo.tblItemMaster.Qty ELSE 0 END AS QOH, dbo.tblItemMaster.ProductType, dbo.tblItemMaster.ProductTypeID          FROM            dbo.tblItemMaster INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID LEFT OUTER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID LEFT OUTER JOIN dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID LEFT OUTER JOIN TBLITEMSTOCK ON TBLITEMMASTER.ITEMID=TBLITEMSTOCK.ITEMID group by dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ActiveStatus, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.UPC, dbo.tblCategories.Category, dbo.tblProductGroup.PGName, dbo.tblManufacturer.MnfName, dbo.tblItemMaster.Description, dbo.tblItemMaster.Rack, dbo.tblItemMaster.MRP, dbo.tblItemMaster.PLUNo, dbo.tblItemMaster.ProductTypeID , dbo.tblItemMaster.Qty , dbo.tblItemMaster.ProductType ")
            cn.Execute(" drop view vwPurchaseDayBookSummary")
            ' Produces one summary row per InvDate, voucher parent type, hold flag and prefix.
            ' InvNo shows the range of the group's AutoNum values: prefix 'PB' with AutoNum 101 to
            ' 130 gives 'PB - 101  -> 130', even when numbers in between are missing, because only
            ' MIN and MAX are used. Money columns are summed and rounded to three places. VAT
            ' repeats TaxAmt and Expr1 repeats Taxable. The view reads vWtempViewWithFilter, which
            ' has to exist when this CREATE runs.
            cn.Execute(" CREATE View [dbo].[vwPurchaseDayBookSummary]  AS SELECT      h.Prefix + ' - ' + CAST(MIN(h.AutoNum) AS varchar(50)) + '  -> ' + CAST(MAX(h.AutoNum) AS varchar(50)) AS InvNo  ,ROUND(SUM(GrossAmt), 3) AS GrossAmt, ROUND(SUM(ItemDiscountTotal), 3) AS ItemDiscount, ROUND(SUM(Discount), 3) AS Discount, ROUND(SUM(TaxAmt), 3) AS TaxAmt,   ROUND(SUM(TaxAmt), 3) AS VAT, ROUND(SUM(Taxable), 3) AS Taxable, ROUND(SUM(NonTaxable), 3) AS NonTaxable, ROUND(SUM(RoundOff), 3) AS RoundOff, ROUND(SUM(CashDiscount), 3) AS CashDiscount,   ROUND(SUM(CGSTTotal), 3) AS CGST, ROUND(SUM(SGSTTotal), 3) AS SGST, ROUND(SUM(IGSTTotal), 3) AS IGST,  ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot,sum(CessAmountTot) as CessAmountTot,sum(QtyCompCessAmount) as QtyCompCessAmount, ROUND(SUM(h.AgentCommAmount ), 3) AS AgentCommAmount,  ROUND(SUM(BillAmt), 3) AS BillAmt, ROUND(SUM(OtherExpense), 3) AS OtherExpense, ROUND(SUM(Taxable),   3) AS Expr1, InvDate AS Date ,V.ParentID,blnhold FROM            vWtempViewWithFilter AS h  INNER JOIN  dbo.tblVchType AS v ON h.VchTypeID = v.VchTypeID GROUP BY InvDate, v.ParentID,blnhold,h.Prefix")
            cn.Execute("DROP FUNCTION getCurrentBalance ")
            ' Returns a ledger's balance as the sum of amountd minus the sum of amountc over its
            ' tblVoucher rows with DrLID equal to @lid and optional equal to 0. Debits of 500 and
            ' 250 against a credit of 200 give 550. A ledger with no such rows returns NULL rather
            ' than 0, because SUM over no rows is NULL. A ledger whose rows all carry NULL credits
            ' also returns NULL.
            cn.Execute("CREATE FUNCTION getCurrentBalance(@lid decimal, @ccid as integer) 
                         RETURNS float  
                         AS 
                         begin 
                        	declare @balance float 
                            Select @balance = SUM(amountd)-SUM(amountc) from tblVoucher where DrLID=@lid and optional=0
                            return @balance  
                         End ")
            cn.Execute("DROP FUNCTION getCurrentBalanceCust ")
            ' Looks up the ledger's AccountGroupID first. For group 10 it leaves out rows whose
            ' DrLID equals CrLID. For any other group, and for a @lid missing from tblLedger, it
            ' sums every row of the ledger in VWLedgerWithOpeningCust. Example in group 10: a
            ' debit of 300 with DrLID equal to CrLID, a debit of 200 and a credit of 50 give 150,
            ' while another group would give 450. The result is NULL when no rows match.
            cn.Execute("CREATE FUNCTION [dbo].[getCurrentBalanceCust](@lid decimal, @ccid as integer) 
                         RETURNS float  
                         AS 
                         begin 
                        declare @balance float 
					   DECLARE @ACCID  INT
					    SELECT @ACCID =AccountGroupID   FROM tblLedger WHERE LID = @LID
						IF @ACCID = 10 
						BEGIN
					   Select @balance = SUM(AmountD)-SUM(AMOUNTC) from VWLedgerWithOpeningCust where DrLID=@lid 
							AND DrLID<>CrLID
						END
						ELSE
						BEGIN
					 Select @balance = SUM(AmountD)-SUM(AMOUNTC) from VWLedgerWithOpeningCust where DrLID=@lid 
							END 
                            return @balance    
                         End  ")
            cn.Execute("Drop  VIEW [dbo].[vwBoardRateNew]")
            ' Returns one row per board-rate detail line, carrying its header's invdate and CCID.
            ' Every entry is listed, old and new alike. VWBOARDRATE further down narrows the same
            ' two tables to the latest entry per item, batch and cost centre.
            cn.Execute("create View [dbo].[vwBoardRateNew] As Select A1.InvID, itemid, batchunique, ccid, invdate As Invdate, srate1, srate2, srate3, srate4, srate5, mrp   FROM   tblboardratemaster A1, tblboardratedetail B1  WHERE  A1.invid = B1.invid")

            cn.Execute("Drop  VIEW [dbo].[vwItemList]")
            ' Comma joins with every condition in WHERE act as inner joins across seven tables. An
            ' item appears only when it has a manufacturer, a department, a category, an HSN code
            ' with a tax class and at least one tblItemStock row. Each stock row gives its own
            ' line with that batch's MRP and rates, so an item with three batches appears three
            ' times. BlnExpiry reads 0 when it is NULL.
            cn.Execute("CREATE  VIEW [dbo].[vwItemList] As   Select tblitemmaster.ItemID, VAT, CGSTTaxPer,SGSTTaxPer,CessPer, Expirydate,RateInclusive,RateInclusivePurchase, ItemCodeUniCode,ItemNameUniCode,BatchMode, tblitemmaster.Description, isnull(BlnExpiry,0) as BlnExpiry, tblitemmaster.MNFID, mnfname, tbldepartment.departmentid, tblitemmaster.categoryID, ItemCode, ItemName, PGID, tbldepartment.department, Category, Manufacturer, Unit, HSNCODE, ROL, Rack, IGSTTaxPer, ProductType, PLUNo,
                                    tblItemStock.ActiveStatus As ActiveBatch, tblitemmaster.ActiveStatus As ActiveItem, BatchUnique, BatchCode,
                                    tblItemStock.MRP MRP, tblItemStock.Prate Prate, tblItemStock.Crate, tblItemStock.Srate1 Srate1, tblItemStock.Srate2 Srate2,
                                    tblItemStock.Srate3 Srate3,tblItemStock.Srate4 Srate4,tblItemStock.Srate5 Srate5 
                        from tblitemmaster, tblCategories, tblManufacturer, tblHSNCode, tblTaxClass, tblItemStock ,tbldepartment 
                        where tblManufacturer.mnfid = tblitemmaster.mnfid and tbldepartment.departmentid = tblitemmaster.departmentid and tblitemmaster.CategoryID = tblCategories.CategoryID and tblHSNCode.HSNID = tblItemMaster.HSNID 
                                and tblTaxClass.TaxClassID = tblHSNCode.TaxClassID and tblitemmaster.itemid = tblItemStock.ItemID ")
            cn.Execute("Drop  VIEW [dbo].[ProfitStatementWithOutCashDisc]")
            ' Regroups ProfitStatement per invoice, ledger, agent, user and cost centre.
            ' CashDiscount is a header value repeated on every item row of ProfitStatement, so AVG
            ' returns it once where SUM would multiply it. Example: three lines with sale values
            ' 400, 350 and 250, cash discount 30 on each row and purchase values summing to 700
            ' give SaleValue 1000, CashDiscount 30, SaleWithOutCashDiscValue 970 and Profit 270.
            ' ProfitStatement must exist when this CREATE runs; its own DROP and CREATE come later
            ' in the method.
            cn.Execute("CREATE  VIEW [dbo].[ProfitStatementWithOutCashDisc] As  Select LedgerID, AgentID, [ProfitStatement].UserID, tblledger.LAliasname As PartyCode, tblledger.LName As PartyName , tblledger.MobileNo As MobileNo , CCID, Vchtypeid, ParentID, InvNo, Invid, INVDATE, sum(SaleValue) As SaleValue , AVG(CashDiscount) As CashDiscount , sum(SaleValue) - AVG(CashDiscount) As SaleWithOutCashDiscValue , sum(PurchaseValue) As PurchaseValue , (sum(SaleValue) - AVG(CashDiscount)) - (Sum(PurchaseValue))  As Profit 			      from [ProfitStatement] inner join tblledger On tblledger.LID = ProfitStatement.LedgerID   group by LedgerID , AgentID, [ProfitStatement].UserID, tblledger.Lname, tblledger.Laliasname, tblledger.MobileNo, CCID, Vchtypeid, ParentID, InvNo, Invid, INVDATE   ")

            cn.Execute("Drop View vwbasebatchView")
            ' For each tblitemstock row, BasebatchUnique is the BatchUnique of the row in the same
            ' itemstockgroupId whose UnitId is 0. A group with rows for UnitId 0 (batch 'A') and
            ' UnitId 1 (batch 'A2') gives both rows BasebatchUnique 'A'. A group with no UnitId 0
            ' row yields NULL. A group with two such rows makes queries on this view fail, because
            ' the correlated subquery then returns more than one value.
            cn.Execute("create view vwbasebatchView As  Select H.itemid , H.Batchunique, itemstockid, (select R.batchunique from tblitemstock R where r.itemstockgroupId =h.itemstockgroupId And R.UnitId = 0 ) As BasebatchUnique   from tblitemstock H  ")
            ' The name is dropped both as a procedure and as a function, so whichever kind of
            ' object exists under it is gone before the CREATE FUNCTION below. The DROP for the
            ' kind that is absent raises a server error.
            cn.Execute("Drop procedure FNQTYCONVERSIONCCWISE")
            cn.Execute("Drop Function FNQTYCONVERSIONCCWISE")

            ' Converts @QTY using the conversion factors on the base row (UnitId 0) of the same
            ' stock group as @batchunique, with each NULL factor counting as 1. With Unit1Conv 1,
            ' Unit2Conv 12 and Unit3Conv 10, a @QTY of 240 returns 240 at @Level 0, 240 / (12 * 1)
            ' = 20 at @Level 1 and 240 / (10 * 12 * 1) = 2 at @Level 2. A @QTY of 0 returns 0. Any
            ' @Level other than 0, 1 or 2 also returns 0, since only those three levels copy a
            ' result into @QTYCONVERSION.
            cn.Execute("Create Function [dbo].[FNQTYCONVERSIONCCWISE] (@ItemID Numeric ,@batchunique VARCHAR(50), @QTY float , @Level Numeric )  RETURNS Float  As begin   Declare @QTYCONVERSION Float  Declare @UNITID INT  Declare @BaseUnit As Float  Declare @BoxUnit As Float   Declare @CArtonUnit As Float   Declare @ItemStockGroupId numeric  Declare @Piece  VARCHAR(50)  Declare @Pack VARCHAR(50)   Declare @Carton VARCHAR(50)  Declare @PIECEQty As Float  Declare @PACKQty As Float  Declare @CARTONQty As Float    Select  @UNITID = UNITID, @itemStockGroupId = itemStockGroupId  from tblitemstock where  batchunique = @batchunique And itemid = @itemid  Select   @Piece = Unit1 , @Pack = unit2 , @Carton = Unit3  ,@BaseUnit = isnull(Unit1Conv,1), @BoxUnit =isnull( Unit2Conv,1), @CArtonUnit =isnull(Unit3Conv,1) from tblitemstock where  itemid = @itemid And unitid =0 And ItemStockGroupId = @ItemStockGroupId  	 Set @CARTONQty = 0    Set @PACKQty = 0    Set @PIECEQty = 0   If @qty <> 0  	 begin    If @Level =2     begin  Select @CARTONQty = @QTY /( @CArtonUnit *@BoxUnit * @BaseUnit)   End  Else  If @Level  =1    begin    Select @PACKQty = @QTY /(@BoxUnit * @BaseUnit)    End   Else If @Level  =0    begin    Select @PIECEQty =@QTY   End   Else   begin    Select @PIECEQty =@QTY   End    	 End 	Set @QTYCONVERSION  = 0   If @Level = 2  begin  Set @QTYCONVERSION=@CARTONQty   End   If @Level = 1   begin   Set @QTYCONVERSION= @PACKQty  End  If @Level = 0   begin   Set @QTYCONVERSION=@PIECEQty   End   Return (@QTYCONVERSION)  End ")

            ' OpeningStock reads MyStockHistory, which is dropped and recreated near the end of
            ' this method. Procedures resolve table and view names when they run rather than when
            ' they are created, so this order does not stop the CREATE below.
            cn.Execute("Drop procedure OpeningStock")
            ' Returns the stock value through @TotalStockValue and also as a one-row result set.
            ' With @blnisOpening 1, only movements dated before @VchDate count, plus any movement
            ' of voucher type 1005. Otherwise, movements up to and including @VchDate count. For
            ' each item, base batch and cost centre of active base-unit stock items, value is
            ' pieces in times BaseWACrate minus pieces out times BaseWACrate, each factor rounded
            ' to three places: 10 in and 4 out at 2.5 give 15. Groups whose net quantity rounds to
            ' 0 are dropped. A non-empty @CCIDs keeps rows whose CCID, as text, equals it, so '3'
            ' keeps cost centre 3.
            cn.Execute("create procedure OpeningStock (@blnisOpening int ,@CCIDs Varchar(50), @VchDate datetime, @TotalStockValue Float OUTPUT) As   Begin    Set statistics time On    Set @TotalStockValue = 0     declare @TotalStockValueTaxInclusive Float  Set @TotalStockValueTaxInclusive = 0    If @blnisOpening = 1    begin   If @CCIDs = ''    	begin   Select @TotalStockValue = round(isnull(sum(M.[vALUE]),0) , 3) from ( Select DISTINCT   TblItemmaster.CategoryId as CID ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre ,  (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]  ,  (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACRateTaxInclusive,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACRateTaxInclusive,0),3)) end )  AS [vALUEInclusive]      from MyStockHistory inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and tblitemstock.activestatus = 1 and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0  AND ((mystockhistory.vchdate < @VchDate AND mystockhistory.vchdate <> @VchDate) or (mystockhistory.vchtypeid=1005)) and ProductType in('StockItem','STOCK ITEM','STOCKITEM')	group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique  ,MyStockHistory.ccid, CCName having  round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) <>0 ) M  	end     else  	begin   Select @TotalStockValue = round(isnull(sum(M.[vALUE]),0) , 3) from ( Select DISTINCT  TblItemmaster.CategoryId as CID ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre ,  (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]   ,  (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACRateTaxInclusive,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACRateTaxInclusive,0),3)) end )  AS [vALUEInclusive]      from MyStockHistory inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and tblitemstock.activestatus = 1 and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0  AND ((mystockhistory.vchdate < @VchDate AND mystockhistory.vchdate <> @VchDate) or (mystockhistory.vchtypeid=1005)) and ProductType in('StockItem','STOCK ITEM','STOCKITEM') and cast(MyStockHistory.CCID as Varchar(50))  in (@ccids)	group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique  ,MyStockHistory.ccid, CCName having  round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) <>0 ) M   	end   	end   else   	begin   	if @CCIDs = ''    	begin   		Select @TotalStockValue = round(isnull(sum(M.[vALUE]),0) , 3) from ( Select DISTINCT  TblItemmaster.CategoryId as CID ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre ,   (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]  ,   (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACRateTaxInclusive,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACRateTaxInclusive,0),3)) end )  AS [vALUEInclusive]     from MyStockHistory inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and tblitemstock.activestatus = 1 and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0  and MyStockHistory.vchdate <= @VchDate and ProductType in('StockItem','STOCK ITEM','STOCKITEM')	group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique  ,MyStockHistory.ccid, CCName having  round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) <>0 ) M    	end    else   	begin   	Select @TotalStockValue = round(isnull(sum(M.[vALUE]),0) , 3) from ( Select DISTINCT   TblItemmaster.CategoryId as CID ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre ,   (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]  ,   (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACRateTaxInclusive,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACRateTaxInclusive,0),3)) end )  AS [vALUEInclusive]    from MyStockHistory inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and tblitemstock.activestatus = 1 and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0  and MyStockHistory.vchdate <= @VchDate and ProductType in('StockItem','STOCK ITEM','STOCKITEM') and cast(MyStockHistory.CCID as Varchar(50))  in (@ccids)	group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique  ,MyStockHistory.ccid, CCName having  round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) <>0 ) M     end    end    select  @TotalStockValue as  N'@TotalStockValue'    end ")


            ' Totals Qty plus Free per invoice date and item across sales lines. Lines of 5 + 1
            ' and 3 + 0 for the same item and date give TOTALqTY 9. A line whose Qty or Free is
            ' NULL adds NULL, which SUM skips, so that line counts for nothing. Every sales
            ' invoice is included, whatever its voucher type and whatever its cancel or hold flag.
            cn.Execute("CREATE VIEW [dbo].[VWITEMQTYMONTHVIEW] AS SELECT dbo.tblSales.InvDate AS InvDate, dbo.tblSalesItem.ItemId, SUM(dbo.tblSalesItem.Qty + dbo.tblSalesItem.Free) AS TOTALqTY FROM dbo.tblSales INNER JOIN dbo.tblSalesItem ON dbo.tblSales.InvId = dbo.tblSalesItem.InvID GROUP BY dbo.tblSales.InvDate, dbo.tblSalesItem.ItemId")
            cn.Execute("Drop View AccVoucher")
            ' Returns one row per account voucher with its master names. AnyWhere joins many text
            ' columns into one search string; under SQL Server's default CONCAT_NULL_YIELDS_NULL
            ' setting, one NULL among them makes the whole string NULL. A blank billtype reads as
            ' 'Regular Sales'. InvTime keeps the last seven characters of BillTime in CONVERT
            ' style 100, which are the hh:mi and AM/PM part, such as ' 9:05AM' or '10:30PM'. All
            ' joins are inner, so a voucher missing its tax mode, salesman, user, cost centre,
            ' state, ledger or voucher type row is left out.
            cn.Execute("CREATE VIEW [dbo].[AccVoucher] AS   select dbo.tblAccVoucher.InvId, dbo.tblAccVoucher.VchTypeID, dbo.tblAccVoucher.CCID, dbo.tblCostCentre.CCID as Expr1,  dbo.tblAccVoucher.InvNo + dbo.tblAccVoucher.RefNo + dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case dbo.tblAccVoucher.billtype when '' then 'Regular Sales' else dbo.tblAccVoucher.billtype end + dbo.tblEmployee.Name + dbo.tblAccVoucher.Party + dbo.tblAccVoucher.partyCode + dbo.tblAccVoucher.PartyAddress + dbo.tblAccVoucher.MobileNo + dbo.tblAccVoucher.Email + dbo.tblAccVoucher.PartyGSTIN + dbo.tblLedger.Fax + dbo.tblCostCentre.CCName AS AnyWhere, dbo.tblAccVoucher.InvDate,AutoNum, dbo.tblAccVoucher.Prefix ,dbo.tblAccVoucher.RefNo, dbo.tblAccVoucher.InvNo, SUBSTRING(CONVERT(Varchar(19), dbo.tblAccVoucher.BillTime, 100), LEN(CONVERT(Varchar(19), dbo.tblAccVoucher.BillTime, 100)) - 6, 7) AS InvTime, dbo.tblAccVoucher.BillTime, dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case dbo.tblAccVoucher.billtype when '' then 'Regular Sales' else dbo.tblAccVoucher.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAccVoucher.Party, dbo.tblAccVoucher.partyCode, dbo.tblAccVoucher.DebitCredit, dbo.tblAccVoucher.AccLedgerID,  dbo.tblAccVoucher.PartyAddress, dbo.tblAccVoucher.TaxAmt AS VAT, dbo.tblAccVoucher.MobileNo, dbo.tblAccVoucher.Email, dbo.tblAccVoucher.PartyGSTIN,  dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, round(dbo.tblAccVoucher.GrossAmt,3)as GrossAmt,  round( dbo.tblAccVoucher.TaxAmt,3) as TaxAmt, dbo.tblStates.State, dbo.tblAccVoucher.GSTType,  round(dbo.tblAccVoucher.CashDiscount,3)as CashDiscount,round( dbo.tblAccVoucher.CGSTTotal,3) as CGSTTotal,  round(dbo.tblAccVoucher.SGSTTotal,3) as SGSTTotal,round(dbo.tblAccVoucher.IGSTTotal,3) as IGSTTotal, dbo.tblAccVoucher.EffectiveDate,   round(dbo.tblAccVoucher.Taxable,3) as Taxable, round(dbo.tblAccVoucher.cashDiscount,3) as Discount,round(dbo.tblAccVoucher.NonTaxable,3) as NonTaxable,   Round(dbo.tblAccVoucher.NetAmount,3) as NetAmount,  round( dbo.tblAccVoucher.BillAmt,3) as BillAmt, dbo.tblAccVoucher.Cancelled, dbo.tblEmployee.EmpID, dbo.tblStates.StateId,  dbo.tblTaxMode.TaxModeID, dbo.tblLedger.LID, dbo.tblAccVoucher.LedgerId, dbo.tblTaxMode.TaxMode,  dbo.tblUserMaster.UserID, SalesManID,  dbo.tblVchType.ParentID, dbo.tblAccVoucher.CounterID , dbo.tblAccVoucher.blnHold FROM dbo.tblAccVoucher  INNER JOIN dbo.tblTaxMode ON dbo.tblAccVoucher.TaxModeID = dbo.tblTaxMode.TaxModeID   INNER JOIN dbo.tblEmployee ON dbo.tblAccVoucher.SalesManID = dbo.tblEmployee.EmpID   INNER JOIN dbo.tblUserMaster ON dbo.tblAccVoucher.UserID = dbo.tblUserMaster.UserID   INNER JOIN dbo.tblCostCentre ON dbo.tblAccVoucher.CCID = dbo.tblCostCentre.CCID   INNER JOIN dbo.tblStates ON dbo.tblAccVoucher.StateID = dbo.tblStates.StateId   INNER JOIN dbo.tblLedger ON dbo.tblAccVoucher.LedgerId = dbo.tblLedger.LID   INNER JOIN  dbo.tblVchType ON dbo.tblAccVoucher.VchTypeID = dbo.tblVchType.VchTypeID ")

            cn.Execute(" DROP VIEW [dbo].[VwNegativeLedger] ")
            ' Balance per ledger is the sum of AmountD minus AmountC over tblVoucher rows where
            ' the ledger is DrLID. The RIGHT join keeps voucher rows whose DrLID has no ledger
            ' row; these group into a row with NULL ledger columns. DrCr is the text '-1' when the
            ' account group's nature is one of the six listed and '1' otherwise. For example, a
            ' Sales ledger with debits of 100 and credits of 400 shows Balance -300 and DrCr '-1'.
            cn.Execute(" CREATE VIEW [dbo].[VwNegativeLedger] AS SELECT        dbo.tblLedger.LAliasName, dbo.tblAccountGroup.AccountGroup, CASE WHEN tblAccountGroup.nature IN ('Capital', 'Current Liability', 'Direct Income', 'InDirect Income', 'LongTerm Liability', 'Sales')              THEN '-1' ELSE '1' END AS DrCr, SUM(dbo.tblVoucher.AmountD - dbo.tblVoucher.AmountC) AS Balance, dbo.tblLedger.LID    FROM            dbo.tblAccountGroup INNER JOIN                          dbo.tblLedger ON dbo.tblAccountGroup.AccountGroupID = dbo.tblLedger.AccountGroupID RIGHT OUTER JOIN    dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID   GROUP BY dbo.tblLedger.LAliasName, dbo.tblAccountGroup.AccountGroup, dbo.tblAccountGroup.Nature, dbo.tblLedger.LID ")

            cn.Execute(" DROP VIEW [dbo].[VwStockQtyCCID] ")
            ' QOH per item, batch, cost centre, expiry and MRP is piece quantity in minus piece
            ' quantity out over tblItemHistory, so 10 in and 3 out give 7. A row where either side
            ' is NULL contributes nothing, since its difference is NULL and SUM skips it.
            ' vwItemsForMobApp, created next, joins to this view.
            cn.Execute("CREATE VIEW [dbo].[VwStockQtyCCID] AS SELECT        ItemID, SUM(PieceQtyIn - PieceQtyOut) AS QOH, BatchUnique, BatchCode, CCID, Expiry, MRP             FROM dbo.tblItemHistory GROUP BY ItemID, BatchUnique, BatchCode, CCID, Expiry, MRP ")
            cn.Execute(" DROP VIEW [dbo].[vwItemsForMobApp] ")
            ' Gives one row per stock batch per cost centre: each vwstockqty row is matched with
            ' every VwStockQtyCCID row of the same item and batch. A batch held in two cost
            ' centres therefore appears twice, each with its own CCID and QOH. Srate1 is exposed
            ' as Srate and VAT as GSTPER, and FloodcessInclusive is the constant 1. vwstockqty is
            ' rebuilt later in this method, so this CREATE binds to the definition that exists at
            ' this point.
            cn.Execute(" CREATE VIEW [dbo].[vwItemsForMobApp] AS SELECT        dbo.vwstockqty.ItemID, dbo.vwstockqty.ItemCode, dbo.vwstockqty.ItemName, dbo.vwstockqty.CategoryID, dbo.vwstockqty.HSNCODE, dbo.vwstockqty.RateInclusivePurchase, dbo.vwstockqty.RateInclusive,  dbo.vwstockqty.TaxClassID, dbo.vwstockqty.MRP AS ItemMRP, dbo.vwstockqty.Srate1 AS Srate, dbo.vwstockqty.Prate, dbo.vwstockqty.IGSTTaxPer, dbo.vwstockqty.CessPer, dbo.vwstockqty.CompCessQty,  dbo.vwstockqty.CGSTTaxPer, dbo.vwstockqty.SGSTTaxPer, dbo.VwStockQtyCCID.CCID, dbo.VwStockQtyCCID.QOH, dbo.vwstockqty.MRP, dbo.vwstockqty.BatchUnique, dbo.vwstockqty.BatchCode, dbo.vwstockqty.ItemStockID,  dbo.vwstockqty.Crate,  dbo.vwstockqty.CRateTaxInclusive, dbo.vwstockqty.ActiveStatus, dbo.vwstockqty.VAT AS GSTPER , dbo.vwstockqty.FloodCessPer AS FloodCessPer, 1 AS FloodcessInclusive   FROM            dbo.vwstockqty INNER JOIN dbo.VwStockQtyCCID ON dbo.vwstockqty.ItemID = dbo.VwStockQtyCCID.ItemID AND dbo.vwstockqty.BatchUnique = dbo.VwStockQtyCCID.BatchUnique ")

            cn.Execute(" Drop view  VwMSSales")
            ' Starts from tblMobileSyncStatus rows with tablename 'Sales' and syncStatus 1 and
            ' attaches the matching invoice by RefID and VchtypeId through the RIGHT OUTER JOIN.
            ' Because blnHold = 0 sits in that join condition, a sync row that points at a held or
            ' missing invoice is still listed, with NULL invoice columns. cashpaid and cardpaid
            ' treat each NULL part as 0, so CashPaid 100 with CashAmount NULL gives 100. Discount
            ' adds three columns without ISNULL, so one NULL part makes it NULL. A blank billtype
            ' reads 'Regular Sales'.
            cn.Execute("create view  [dbo].[VwMSSales] as 
                        select tblMobileSyncStatus.ActionDate, tblMobileSyncStatus.logindetailsid_sync_done, tblMobileSyncStatus.UniqueId  , tblMobileSyncStatus.Action , tblMobileSyncStatus.Tablename , tblMobileSyncStatus.Status , 
                        tblMobileSyncStatus.refid, tblMobileSyncStatus.vchtypeid, tblsales.InvID ,Invdate , InvNo,  '' as ordertablename,blnhold ,
                        tblVchType.ParentID as parentvchtypeid,(Select vchtype from tblvchtype as v where v.vchtypeid=tblVchType.ParentID) as parentvchtype, 
                        mop,tblsales.ccid,ccname,salesmanid,Discount+ItemDiscountTotal+CashDiscount as Discount , isnull(CashPaid,0)+isnull(CashAmount,0) as cashpaid, isnull(CardPaid,0)+isnull(CardAmount,0) as cardpaid, 
                        tblledger1.Laliasname as CustomerName, name as SalesMan,tblVchType.ParentID as ParentID,  tblVchType.VchType as VchTYpe,
	                        case isnull(tblledger2.LID,0) when 0 then '' else tblledger2.LAliasName end as bankname  ,CouponsNotes, CreditAmount, WalletsAmount, CouponsAmount, ChequeAmount, BankTransferAmount, 
                        tblarea.Area as Area,
                        tblsales.Cancelled as Cancelled ,BillAmt ,  TaxMode,GSTType,case billtype when '' then 'Regular Sales' else billtype end as BillType,
                        tblledger1.Emailaddress as Email,tblledger1.MobileNo as MobileNo,tblledger1.LID 
                        from tblsales left join tblLedger as tblledger1 on tblLedger1.Lid =tblsales.LedgerId  
	                        left join tblCashDeskdetails on tblCashDeskdetails.VchTypeID = tblSales.VchTypeID and tblCashDeskdetails.InvID = tblSales.InvId
	                        left join tblledger as tblledger2 on tblCashDeskdetails.BankTransferLID = tblledger2.LID 
	                        left join tblemployee  on tblemployee.EMPID = tblsales.salesmanid   
	                        left join tblCostCentre   on tblCostCentre.CCID = tblsales.CCID   
	                        left join tblarea on tblarea.AreaId = tblLedger1.AreaId   
	                        left join tbltaxmode on tbltaxmode.Taxmodeid = tblsales.TaxmodeId   
	                        right outer join tblMobileSyncStatus   on tblMobileSyncStatus.RefID = tblsales.InviD and tblMobileSyncStatus.VchtypeId = tblsales.VchTypeId    and tblsales.blnHold = 0   left join tblVchType on tblVchType.VchTypeID=tblMobileSyncStatus.VchTypeID  where tblMobileSyncStatus.tablename ='Sales' and tblMobileSyncStatus.syncStatus = 1   ")

            cn.Execute(" drop View VwMSPurchase")
            ' Uses the same column list and joins as VwMSSales, applied to tblPurchase under the
            ' alias tblsales so the select list can stay identical. Only sync rows with tablename
            ' 'Purchase' and syncStatus 1 are kept. SalesMan and CustomerName then hold the
            ' purchase's employee and party.
            cn.Execute("create view  [dbo].[VwMSPurchase] as 
                        select tblMobileSyncStatus.ActionDate, tblMobileSyncStatus.logindetailsid_sync_done, tblMobileSyncStatus.UniqueId  , tblMobileSyncStatus.Action , tblMobileSyncStatus.Tablename , tblMobileSyncStatus.Status , 
                        tblMobileSyncStatus.refid, tblMobileSyncStatus.vchtypeid, tblsales.InvID ,Invdate , InvNo,  '' as ordertablename,blnhold ,
                        tblVchType.ParentID as parentvchtypeid,(Select vchtype from tblvchtype as v where v.vchtypeid=tblVchType.ParentID) as parentvchtype, 
                        mop,tblsales.ccid,ccname,salesmanid,Discount+ItemDiscountTotal+CashDiscount as Discount , isnull(CashPaid,0)+isnull(CashAmount,0) as cashpaid, isnull(CardPaid,0)+isnull(CardAmount,0) as cardpaid, 
                        tblledger1.Laliasname as CustomerName, name as SalesMan,tblVchType.ParentID as ParentID,  tblVchType.VchType as VchTYpe,
	                        case isnull(tblledger2.LID,0) when 0 then '' else tblledger2.LAliasName end as bankname  ,CouponsNotes, CreditAmount, WalletsAmount, CouponsAmount, ChequeAmount, BankTransferAmount, 
                        tblarea.Area as Area,
                        tblsales.Cancelled as Cancelled ,BillAmt ,  TaxMode,GSTType,case billtype when '' then 'Regular Sales' else billtype end as BillType,
                        tblledger1.Emailaddress as Email,tblledger1.MobileNo as MobileNo,tblledger1.LID 
                        from tblPurchase as tblsales left join tblLedger as tblledger1 on tblLedger1.Lid =tblsales.LedgerId  
	                        left join tblCashDeskdetails on tblCashDeskdetails.VchTypeID = tblSales.VchTypeID and tblCashDeskdetails.InvID = tblSales.InvId
	                        left join tblledger as tblledger2 on tblCashDeskdetails.BankTransferLID = tblledger2.LID 
	                        left join tblemployee  on tblemployee.EMPID = tblsales.salesmanid   
	                        left join tblCostCentre   on tblCostCentre.CCID = tblsales.CCID   
	                        left join tblarea on tblarea.AreaId = tblLedger1.AreaId   
	                        left join tbltaxmode on tbltaxmode.Taxmodeid = tblsales.TaxmodeId   
	                        right outer join tblMobileSyncStatus   on tblMobileSyncStatus.RefID = tblsales.InviD and tblMobileSyncStatus.VchtypeId = tblsales.VchTypeId    and tblsales.blnHold = 0   left join tblVchType on tblVchType.VchTypeID=tblMobileSyncStatus.VchTypeID   where tblMobileSyncStatus.tablename ='Purchase' and tblMobileSyncStatus.syncStatus = 1   ")

            cn.Execute(" Drop View VwMSStockJournal")
            ' Uses the same shape again over tblstockjournal, keeping sync rows with tablename
            ' 'StockJournal'. The held-invoice rule and the NULL handling match VwMSSales.
            cn.Execute("CREATE VIEW VwMSStockJournal
                        AS
                          select tblMobileSyncStatus.ActionDate, tblMobileSyncStatus.logindetailsid_sync_done, tblMobileSyncStatus.UniqueId  , tblMobileSyncStatus.Action , tblMobileSyncStatus.Tablename , tblMobileSyncStatus.Status , 
                                tblMobileSyncStatus.refid, tblMobileSyncStatus.vchtypeid, tblsales.InvID ,Invdate , InvNo,  '' as ordertablename,blnhold ,
                                tblVchType.ParentID as parentvchtypeid,(Select vchtype from tblvchtype as v where v.vchtypeid=tblVchType.ParentID) as parentvchtype, 
                                mop,tblsales.ccid,ccname,salesmanid,Discount+ItemDiscountTotal+CashDiscount as Discount , isnull(CashPaid,0)+isnull(CashAmount,0) as cashpaid, isnull(CardPaid,0)+isnull(CardAmount,0) as cardpaid, 
                                tblledger1.Laliasname as CustomerName, name as SalesMan,tblVchType.ParentID as ParentID,  tblVchType.VchType as VchTYpe,
	                                case isnull(tblledger2.LID,0) when 0 then '' else tblledger2.LAliasName end as bankname  ,CouponsNotes, CreditAmount, WalletsAmount, CouponsAmount, ChequeAmount, BankTransferAmount, 
                                tblarea.Area as Area,
                                tblsales.Cancelled as Cancelled ,BillAmt ,  TaxMode,GSTType,case billtype when '' then 'Regular Sales' else billtype end as BillType,
                                tblledger1.Emailaddress as Email,tblledger1.MobileNo as MobileNo,tblledger1.LID 
                        from tblstockjournal as tblsales left join tblLedger as tblledger1 on tblLedger1.Lid =tblsales.LedgerId  
	                        left join tblCashDeskdetails on tblCashDeskdetails.VchTypeID = tblSales.VchTypeID and tblCashDeskdetails.InvID = tblSales.InvId
	                        left join tblledger as tblledger2 on tblCashDeskdetails.BankTransferLID = tblledger2.LID 
	                        left join tblemployee  on tblemployee.EMPID = tblsales.salesmanid   
	                        left join tblCostCentre   on tblCostCentre.CCID = tblsales.CCID   
	                        left join tblarea on tblarea.AreaId = tblLedger1.AreaId   
	                        left join tbltaxmode on tbltaxmode.Taxmodeid = tblsales.TaxmodeId   
	                        right outer join tblMobileSyncStatus   on tblMobileSyncStatus.RefID = tblsales.InviD 
		                        and tblMobileSyncStatus.VchtypeId = tblsales.VchTypeId    and tblsales.blnHold = 0   
                            left join tblVchType on tblVchType.VchTypeID=tblMobileSyncStatus.VchTypeID 
                            WHERE  tblmobilesyncstatus.tablename = 'StockJournal' AND tblmobilesyncstatus.syncstatus = 1 ")
            cn.Execute("dROP view VwMSOrder")
            ' Uses the same shape over tblOrder for sync rows with tablename 'Order'. Its column
            ' list matches the other three VwMS document views column for column.
            cn.Execute("create VIEW VwMSOrder
                        AS
                            select tblMobileSyncStatus.ActionDate, tblMobileSyncStatus.logindetailsid_sync_done, tblMobileSyncStatus.UniqueId  , tblMobileSyncStatus.Action , tblMobileSyncStatus.Tablename , tblMobileSyncStatus.Status , 
                                tblMobileSyncStatus.refid, tblMobileSyncStatus.vchtypeid, tblsales.InvID ,Invdate , InvNo,  '' as ordertablename,blnhold ,
                                tblVchType.ParentID as parentvchtypeid,(Select vchtype from tblvchtype as v where v.vchtypeid=tblVchType.ParentID) as parentvchtype, 
                                mop,tblsales.ccid,ccname,salesmanid,Discount+ItemDiscountTotal+CashDiscount as Discount , isnull(CashPaid,0)+isnull(CashAmount,0) as cashpaid, isnull(CardPaid,0)+isnull(CardAmount,0) as cardpaid, 
                                tblledger1.Laliasname as CustomerName, name as SalesMan,tblVchType.ParentID as ParentID,  tblVchType.VchType as VchTYpe,
	                                case isnull(tblledger2.LID,0) when 0 then '' else tblledger2.LAliasName end as bankname  ,CouponsNotes, CreditAmount, WalletsAmount, CouponsAmount, ChequeAmount, BankTransferAmount, 
                                tblarea.Area as Area,
                                tblsales.Cancelled as Cancelled ,BillAmt ,  TaxMode,GSTType,case billtype when '' then 'Regular Sales' else billtype end as BillType,
                                tblledger1.Emailaddress as Email,tblledger1.MobileNo as MobileNo,tblledger1.LID 
                        from tblOrder as tblsales left join tblLedger as tblledger1 on tblLedger1.Lid =tblsales.LedgerId  
	                        left join tblCashDeskdetails on tblCashDeskdetails.VchTypeID = tblSales.VchTypeID and tblCashDeskdetails.InvID = tblSales.InvId
	                        left join tblledger as tblledger2 on tblCashDeskdetails.BankTransferLID = tblledger2.LID 
	                        left join tblemployee  on tblemployee.EMPID = tblsales.salesmanid   
	                        left join tblCostCentre   on tblCostCentre.CCID = tblsales.CCID   
	                        left join tblarea on tblarea.AreaId = tblLedger1.AreaId   
	                        left join tbltaxmode on tbltaxmode.Taxmodeid = tblsales.TaxmodeId   
	                        right outer join tblMobileSyncStatus   on tblMobileSyncStatus.RefID = tblsales.InviD 
		                        and tblMobileSyncStatus.VchtypeId = tblsales.VchTypeId    and tblsales.blnHold = 0   
                            left join tblVchType on tblVchType.VchTypeID=tblMobileSyncStatus.VchTypeID 
                            WHERE  tblmobilesyncstatus.tablename = 'Order' AND tblmobilesyncstatus.syncstatus = 1 ")
            cn.Execute("drop View VwMSAAnalysis ")
            ' Builds one row per InvDate and label. ParentID 1, 3, 2 and 4 are labelled 'Sales',
            ' 'SalesReturn', 'Purchase' and 'PurchaseReturn'. 'Receipt', 'Payment', 'Contra' and
            ' 'Journal' come from tblAccVoucher with VchTypeID 7 to 10. Within each document
            ' group, one branch per MOP puts its bill total in its own column with zeros
            ' elsewhere, a fourth branch counts bills, and the outer SUM per date merges them.
            ' CASH bills of 500 and 300 plus one CREDIT bill of 200 on one date give CASH 800,
            ' CREDIT 200, MIXED 0 and TotalInv 3. Account vouchers put their whole total in CASH.
            cn.Execute("create View VwMSAAnalysis as select Invdate , VchType , CASH ,CREDIT, MIXED , TotalInv from (  select Invdate ,'Sales' as VchType , Sum(CASH)  as CASH , Sum(CREDIT) as CREDIT,Sum(MIXED) as MIXED ,Sum(TotalInv) as TotalInv  from (  Select Invdate ,'Sales' as VchType , Sum(BillAmt) as CASH ,0 as CREDIT,0 as MIXED ,0 as TotalInv  from tblsales , tblvchtype  Where isnull(cancelled,0) = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 1   and MOP = 'CASH'   group by Invdate   union Select Invdate ,'Sales' as VchType ,0 as CASH ,Sum(BillAmt) as CREDIT,0 as MIXED ,0 as TotalInv  from tblsales  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 1   and MOP = 'CREDIT'   group by Invdate   union Select Invdate ,'Sales' as VchType ,0 as CASH ,0 as CREDIT,Sum(BillAmt) as MIXED ,0 as TotalInv  from tblsales  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 1   and MOP = 'MIXED'   group by Invdate   union Select Invdate ,'Sales' as VchType ,0 as CASH ,0 as CREDIT,0 as MIXED , Count(*) as TotalInv  from tblsales   , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 1      group by Invdate   ) M group by M.Invdate  union select Invdate ,'SalesReturn' as VchType , Sum(CASH)  as CASH , Sum(CREDIT) as CREDIT,Sum(MIXED) as MIXED ,Sum(TotalInv) as TotalInv  from (  Select Invdate ,'SalesReturn' as VchType , Sum(BillAmt) as CASH ,0 as CREDIT,0 as MIXED ,0 as TotalInv  from tblsales , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 3   and MOP = 'CASH'   group by Invdate   union Select Invdate ,'SalesReturn' as VchType ,0 as CASH ,Sum(BillAmt) as CREDIT,0 as MIXED ,0 as TotalInv  from tblsales  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 3   and MOP = 'CREDIT'   group by Invdate   union Select Invdate ,'SalesReturn' as VchType ,0 as CASH ,0 as CREDIT,Sum(BillAmt) as MIXED ,0 as TotalInv  from tblsales  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID= 3   and MOP = 'MIXED'   group by Invdate   union Select Invdate ,'SalesReturn' as VchType ,0 as CASH ,0 as CREDIT,0 as MIXED , Count(*) as TotalInv  from tblsales   , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblsales.Vchtypeid and  tblvchtype.ParentID=3      group by Invdate   ) M group by Invdate   union select Invdate ,'Purchase' as VchType , Sum(CASH)  as CASH , Sum(CREDIT) as CREDIT,Sum(MIXED) as MIXED ,Sum(TotalInv) as TotalInv  from (  Select Invdate ,'Purchase' as VchType , Sum(BillAmt) as CASH ,0 as CREDIT,0 as MIXED ,0 as TotalInv  from tblPurchase , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID= 2   and MOP = 'CASH'   group by Invdate   union Select Invdate ,'Purchase' as VchType ,0 as CASH ,Sum(BillAmt) as CREDIT,0 as MIXED ,0 as TotalInv  from tblPurchase  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID= 2   and MOP = 'CREDIT'   group by Invdate   union Select Invdate ,'Purchase' as VchType ,0 as CASH ,0 as CREDIT,Sum(BillAmt) as MIXED ,0 as TotalInv  from tblPurchase  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID= 2   and MOP = 'MIXED'   group by Invdate   union Select Invdate ,'Purchase' as VchType ,0 as CASH ,0 as CREDIT,0 as MIXED , Count(*) as TotalInv  from tblPurchase   , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID=2      group by Invdate   ) M group by Invdate   union select Invdate ,'PurchaseReturn' as VchType , Sum(CASH)  as CASH , Sum(CREDIT) as CREDIT,Sum(MIXED) as MIXED ,Sum(TotalInv) as TotalInv  from (  Select Invdate ,'PurchaseReturn' as VchType , Sum(BillAmt) as CASH ,0 as CREDIT,0 as MIXED ,0 as TotalInv  from tblPurchase , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID= 4   and MOP = 'CASH'   group by Invdate   union Select Invdate ,'PurchaseReturn' as VchType ,0 as CASH ,Sum(BillAmt) as CREDIT,0 as MIXED ,0 as TotalInv  from tblPurchase  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID= 4   and MOP = 'CREDIT'   group by Invdate  union Select Invdate ,'PurchaseReturn' as VchType ,0 as CASH ,0 as CREDIT,Sum(BillAmt) as MIXED ,0 as TotalInv  from tblPurchase  , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID= 4   and MOP = 'MIXED'   group by Invdate   union Select Invdate ,'PurchaseReturn' as VchType ,0 as CASH ,0 as CREDIT,0 as MIXED , Count(*) as TotalInv  from tblPurchase   , tblvchtype  Where cancelled = 0 and BlnHold = 0  and tblvchtype.Vchtypeid =tblPurchase.Vchtypeid and  tblvchtype.ParentID=4      group by Invdate   ) M group by Invdate   union select Invdate ,'Receipt' as VchType ,Sum(BillAmt) as CASH , 0 as CREDIT,0 as MIXED ,Count(*) as TotalInv  from tblAccVoucher where VchTypeID = 7 and Cancelled = 0 and BlnHold = 0   group by Invdate   union select  Invdate ,'Payment' as VchType ,Sum(BillAmt) as CASH , 0 as CREDIT,0 as MIXED , Count(*) as TotalInv  from tblAccVoucher where VchTypeID = 8 and Cancelled = 0 and BlnHold = 0   group by Invdate   union select  Invdate ,'Contra' as VchType ,Sum(BillAmt) as CASH ,  0 as CREDIT,0 as MIXED ,Count(*) as TotalInv  from tblAccVoucher where VchTypeID = 9 and Cancelled = 0 and BlnHold = 0   group by Invdate   union select  Invdate ,'Journal' as VchType ,Sum(BillAmt) as CASH , 0 as CREDIT,0 as MIXED , Count(*) as TotalInv  from tblAccVoucher where VchTypeID = 10 and Cancelled = 0 and BlnHold = 0   group by Invdate  ) k ")
            cn.Execute(" Drop view VwMSStock")
            ' Gives stock per item, base batch and cost centre from MyStockHistory rows dated up
            ' to the moment of the query. Each result is repeated for every syncstatus 1 row of
            ' that item in tblmobilesyncstatus. TotalQty is pieces in minus pieces out, and Value
            ' is the same quantities times BaseWACrate. For example, 10 in and 4 out at 2.5 give
            ' TotalQty 6, Value 15 and WeightedAverageCostRate 15 / 6 = 2.5. When the rounded net
            ' quantity is 0 the divisor becomes 1, so the rate equals the remaining value. Only
            ' base-unit stock rows whose activestatus is 1 or NULL are joined.
            cn.Execute("create view vwmsstock as SELECT DISTINCT tblmobilesyncstatus.actiondate,
                                        tblmobilesyncstatus.logindetailsid_sync_done,
                                        tblmobilesyncstatus.uniqueid,
                                        tblitemmaster.categoryid                       AS CID,
                                        tblitemmaster.mnfid                            AS MNFID,
                                        mnfname                                        AS Manufacturer,
                                        category,
                                        tblitemmaster.itemid,mystockhistory.BaseBatchUnique,
                                        itemcode,
                                        itemname,ProductType,
                                        mystockhistory.ccid,
                                        ccname                                         AS CostCentre,
										Sum(mystockhistory.totalpieceqtyin) - Sum(mystockhistory.totalpieceqtyout) as TotalQty, 
										Sum(mystockhistory.totalpieceqtyin *
                                                       mystockhistory.basewacrate) - Sum(
                                                                      mystockhistory.totalpieceqtyout *
                                                                      mystockhistory.basewacrate) AS
                                                       Value, 
										(sum(round(isnull(TotalPieceQtyIn,0),3) *  round(Isnull(BaseWACrate,0),3)) - 
											Sum(round(isnull(TotalPieceQtyout,0),3) * round(Isnull(BaseWACrate,0),3))) / 
												(case when (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3)))=0 then 1 else (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3))) end) as WeightedAverageCostRate, 
                                        tblitemmaster.rol
                        FROM   mystockhistory
                               INNER JOIN tblitemmaster
                                       ON tblitemmaster.itemid = mystockhistory.itemid and vchdate < = Getdate() 
                               INNER JOIN tblmanufacturer
                                       ON tblitemmaster.mnfid = tblmanufacturer.mnfid
                               INNER JOIN tblcategories
                                       ON tblitemmaster.categoryid = tblcategories.categoryid
                               INNER JOIN tblcostcentre
                                       ON tblcostcentre.ccid = mystockhistory.ccid
                               INNER JOIN tblitemstock
                                       ON tblitemstock.itemid = mystockhistory.itemid and MyStockHistory.BaseBatchUnique=tblItemStock.BatchUnique 
                                          AND tblitemstock.unitid = 0 and isnull(tblitemstock.activestatus,1)=1 
                               INNER JOIN tblmobilesyncstatus
                                       ON tblmobilesyncstatus.itemid = mystockhistory.itemid
                  AND tblmobilesyncstatus.syncstatus = 1 
				  GROUP BY tblmobilesyncstatus.actiondate,tblmobilesyncstatus.logindetailsid_sync_done,
						tblmobilesyncstatus.uniqueid,tblitemmaster.categoryid,tblitemmaster.mnfid,mnfname,category,tblitemmaster.itemid,
						mystockhistory.BaseBatchUnique,itemcode,itemname,ProductType,mystockhistory.ccid,ccname,tblitemmaster.rol ")
            cn.Execute("dROP view VwMSUserActivity")
            ' Counts today's tblUserLog rows per user for each of five actions. Each inner branch
            ' counts one action and fills the other four columns with 0, and the outer SUM per
            ' user merges them. A user with three 'Insert' rows and one 'Print' row today gets
            ' Insert 3, Print 1 and 0 elsewhere. Dates are compared as dd-MM-yyyy text, and a
            ' BETWEEN with the same value at both ends amounts to equality with today's text.
            ' Users with no logged action today do not appear.
            cn.Execute("create view VwMSUserActivity as Select UserName,getdate() as date,  Sum ([Delete]) As [Delete], Sum ([Insert]) As [Insert], Sum ([Update]) As [Update], Sum ([Cancel]) As [Cancel], Sum ([Print]) As [Print] from (   Select username ,format(getdate(),'dd-MM-yyyy') as date,  count(Action)  as [Delete], 0  as [Insert], 0  as [Update],  0  as [Cancel] , 0  as [Print] from tblUserLog M0  where format(Dateof,'dd-MM-yyyy') between format(getdate(),'dd-MM-yyyy') and format(getdate(),'dd-MM-yyyy') and Action ='Delete' group by username   Union   Select username ,format(getdate(),'dd-MM-yyyy') as date,  0  as [Delete], count(Action)  as [Insert], 0  as [Update],  0  as [Cancel] , 0  as [Print] from tblUserLog M1  where format(Dateof,'dd-MM-yyyy') between format(getdate(),'dd-MM-yyyy') and format(getdate(),'dd-MM-yyyy') and Action ='Insert' group by username               Union    Select username ,format(getdate(),'dd-MM-yyyy') as date,  0  as [Delete], 0  as [Insert], count(Action)  as [Update],  0  as [Cancel] , 0  as [Print] from tblUserLog M2  where format(Dateof,'dd-MM-yyyy') between format(getdate(),'dd-MM-yyyy') and format(getdate(),'dd-MM-yyyy') and Action ='Update' group by username               Union    Select username , format(getdate(),'dd-MM-yyyy') as date, 0  as [Delete], 0  as [Insert], 0 as [Update] ,  count(Action)  as [Cancel] , 0  as [Print] from tblUserLog M2  where  format(Dateof,'dd-MM-yyyy') between format(getdate(),'dd-MM-yyyy') and format(getdate(),'dd-MM-yyyy') and Action ='Cancel' group by username               Union    Select username ,format(getdate(),'dd-MM-yyyy') as date,  0  as [Delete], 0  as [Insert], 0  as [Update],  0  as [Cancel] , count(Action) as [Print]  from tblUserLog M2  where format(Dateof,'dd-MM-yyyy') between format(getdate(),'dd-MM-yyyy') and format(getdate(),'dd-MM-yyyy') and Action ='Print' group by username     ) as N group by N.UserName ")
            ' Runs only when every statement above it in the Try has finished without an
            ' exception. The two customer-point views created next have no DROP before them.
            AppSettingsManage("VIEWUPDATE", True, 5)
            ' Offer lines of TypeID 'ItemWise' hold an item ID in ItemCategoryID, which is matched
            ' against tblItemStock.ItemID. Each such offer line is therefore repeated once per
            ' stock batch of that item, with the batch's BatchUnique and ItemStockID. All joins
            ' are inner, so an offer line whose item has no stock rows does not appear.
            cn.Execute("  CREATE VIEW [dbo].[vWCustomerPointItemWise] AS SELECT        dbo.tblOffer.OfferName, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.ItemStockID, dbo.tblOffer.blnSaleCateWise, dbo.tblItemStock.ItemID, dbo.tblOfferCumilativeItems.SalesValue, dbo.tblOfferCumilativeItems.SaleQty, dbo.tblOfferCumilativeItems.PointPerSaleValueQty, dbo.tblOfferCumilativeItems.TypeID FROM            dbo.tblOffer INNER JOIN                          dbo.tblOfferCumilativeItems ON dbo.tblOffer.ID = dbo.tblOfferCumilativeItems.ID INNER JOIN                          dbo.tblItemStock ON dbo.tblOfferCumilativeItems.ItemCategoryID = dbo.tblItemStock.ItemID WHERE        (dbo.tblOfferCumilativeItems.TypeID = 'ItemWise') ")
            ' For TypeID 'CategoryWise', ItemCategoryID is matched against the category, and
            ' through it against every item and stock batch in that category. This gives one row
            ' per batch per offer line, together with the offer's start and end dates. The RIGHT
            ' joins keep an offer line whose category has no stocked items, with NULL stock
            ' columns. The WHERE on TypeID removes any offer that has no line at all.
            cn.Execute("  CREATE VIEW [dbo].[vWCustomerPointCategoryWise] AS SELECT        dbo.tblOffer.OfferName, dbo.tblItemStock.BatchUnique, dbo.tblItemStock.ItemStockID, dbo.tblOffer.blnSaleCateWise, dbo.tblItemStock.ItemID, dbo.tblOfferCumilativeItems.SalesValue, dbo.tblOfferCumilativeItems.SaleQty,             dbo.tblOfferCumilativeItems.PointPerSaleValueQty, dbo.tblOfferCumilativeItems.TypeID, dbo.tblOffer.ID, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate FROM            dbo.tblItemMaster INNER JOIN                          dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN                         dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID RIGHT OUTER JOIN                          dbo.tblOfferCumilativeItems ON dbo.tblCategories.CategoryID = dbo.tblOfferCumilativeItems.ItemCategoryID RIGHT OUTER JOIN                          dbo.tblOffer ON dbo.tblOfferCumilativeItems.ID = dbo.tblOffer.ID WHERE        (dbo.tblOfferCumilativeItems.TypeID = 'CategoryWise') ")

            cn.Execute(" Drop FUNCTION [dbo].[GetDateOnly] ")
            ' An empty @Ddate gives the current server date. Any other text is converted to date
            ' implicitly, so text that SQL Server cannot read as a date raises a conversion error
            ' when the function is called.
            cn.Execute(" Create FUNCTION [dbo].[GetDateOnly] (@Ddate Varchar(50))  RETURNS Date  AS  BEGIN   declare @DateOnly as Date  if @Ddate  = '' or  @Ddate  =Null  begin  set @DateOnly = getdate()  End  Else  begin  set  @DateOnly =@Ddate  End  RETURN (@DateOnly)  End ")

            cn.Execute("Drop PROCEDURE  [dbo].[fnInsertUserLog] ")
            ' Writes one tblUserLog row from the parameters and adds the user's name, looked up by
            ' @UserId; the name stays NULL when no tblUserMaster row matches. DateOf gets the full
            ' current date and time. Timeof gets CONVERT style 114 cut to eight characters,
            ' hh:mi:ss, so 14:07:33.120 becomes '14:07:33'. That text is stored as a time of day
            ' on SQL Server's base date, without the milliseconds.
            cn.Execute("Create PROCEDURE  [dbo].[fnInsertUserLog] (@NewData Varchar(500), @OldData Varchar(500), @Action varchar(500), @ActionDescription varchar(500) , @VchtypeId Int , @parentVchtypeId int , @UniqueFiledValue varchar(100)  , @RefId int , @UserId int , @SystemName varchar(100) , @WindowName Varchar(100) )  AS    BEGIN    Declare @Username varchar(50)  Declare @DateOf DateTime  Declare @Timeof DateTime   Set @DateOf = CONVERT (datetime, GETDATE())  Set @Timeof = CONVERT(VARCHAR(8),getdate(),114)  select @Username = username from tbluserMaster where userID = @UserId  Insert into tbluserLog (NewData,OldData,DateOf,Timeof,[Action],ActionDescription,VchtypeId , parentVchtypeId,UniqueFiledValue,RefId,UserId , SystemName,WindowName,Username) values (@NewData,@OldData,@DateOf,@Timeof,@Action,@ActionDescription,@VchtypeId , @parentVchtypeId,@UniqueFiledValue,@RefId,@UserId , @SystemName,@WindowName,@Username)     end ")

            cn.Execute("Drop PROCEDURE  [dbo].[Sp_ResetOrderQtyPurchase]")
            ' Undoes the effect of Sp_SetOrderQtyPurchase for one purchase. It reads the
            ' purchase's converted-order link and acts only when ConvertedparentVchTypeId is 14 or
            ' 15. The linked order is first marked blnConverted 0, then each purchase line's Qty
            ' is added back to the order line with the same ItemId and BatchUnique, so BalQty 2
            ' becomes 10 when 8 is added back. Because it reads the current tblPurchaseItem rows,
            ' it must run before those lines are changed or deleted if their quantities are to be
            ' restored.
            cn.Execute("Create PROCEDURE  [dbo].[Sp_ResetOrderQtyPurchase] (@InvID int ,@VchTypeID int)  AS   BEGIN  Declare @TotalBalQty float   Declare @InvIds varchar (50)   Declare @ConvertedparentVchTypeId int   Declare @ConvertedVchTypeId int   Declare @parentVchTypeId int     Declare @ItemId int    Declare @BatchUnique varchar(50)  Declare  @QTY  float  Declare @SlNo int  Declare @OrderparentVchTypeId int  Declare @OrderInvId int  Declare @OrderVchTypeId int  select   @OrderInvId = ConvertedVchNo,  @OrderVchTypeId = ConvertedVchTypeId, @OrderparentVchTypeId = ConvertedparentVchTypeId  from tblPurchase where Invid = @invid and VchtypeId = @vchtypeid  if @OrderparentVchTypeId = 14 or @OrderparentVchTypeId = 15 begin   if  @OrderInvId  <> '' and @OrderVchTypeId <> ''    begin    Update tblorder set blnConverted = 0   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId    DECLARE cursorName     CURSOR FAST_FORWARD FOR  SELECT  distinct itemid,BatchUnique,Qty  FROM  tblPurchaseItem  where InvId =@Invid  OPEN cursorName   FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique, @QTY     WHILE ( @@FETCH_STATUS = 0 )     BEGIN     Update tblorderItem set BalQty = isnull(BalQty,0) + isnull(@QTY, 0)  where InvID = @OrderInvId  and ItemId = @ItemId and  BatchUnique=@BatchUnique   FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique ,@QTY   END      CLOSE cursorName    DEALLOCATE cursorName   end  end   end  ")
            cn.Execute("Drop PROCEDURE  [dbo].[Sp_SetOrderQtyPurchase]")
            ' Subtracts each purchase line's Qty from the linked order line's BalQty, treating
            ' NULL as 0, then totals BalQty over the whole order. A total of 0 or less marks the
            ' order blnConverted 1, and anything above marks it 0. An order line at 10 with a
            ' purchase of 4 leaves 6 and blnConverted 0; a purchase of 10 leaves 0 and sets it to
            ' 1. Lines are read with DISTINCT on item, batch and Qty, so two identical purchase
            ' lines are applied once. It acts only for linked parent types 14 and 15.
            cn.Execute("Create  PROCEDURE  [dbo].[Sp_SetOrderQtyPurchase] (@InvID int ,@VchTypeID int)  AS  BEGIN Declare @TotalBalQty float Declare @InvIds varchar (50) Declare @ConvertedparentVchTypeId int Declare @ConvertedVchTypeId int Declare @parentVchTypeId int   Declare @ItemId int  Declare @BatchUnique varchar(50) Declare  @QTY  float Declare @SlNo int Declare @OrderparentVchTypeId int Declare @OrderInvId int Declare @OrderVchTypeId int select   @OrderInvId = ConvertedVchNo,  @OrderVchTypeId = ConvertedVchTypeId, @OrderparentVchTypeId = ConvertedparentVchTypeId  from tblPurchase where Invid = @invid and VchtypeId = @vchtypeid   if @OrderparentVchTypeId = 14 or @OrderparentVchTypeId = 15 begin if  @OrderInvId  <> '' and @OrderVchTypeId <> ''  begin  begin DECLARE cursorName   CURSOR FAST_FORWARD FOR  SELECT  distinct itemid,BatchUnique,Qty  FROM  tblPurchaseItem where InvId =@Invid OPEN cursorName FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique, @QTY   WHILE ( @@FETCH_STATUS = 0 )    BEGIN     Update tblorderItem set BalQty = isnull(BalQty,0) - isnull(@QTY, 0)  where InvID = @OrderInvId  and ItemId = @ItemId and  BatchUnique=@BatchUnique FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique ,@QTY  END     CLOSE cursorName  DEALLOCATE cursorName select @TotalBalQty = Sum(Isnull(BalQty , 0 ))   from tblOrderItem  where InvID = @OrderInvId if @totalBalQty < = 0 begin Update tblorder set blnConverted = 1   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId  end else begin Update tblorder set blnConverted = 0   where InvId = @OrderInvId and VchTypeId= @OrderVchTypeId end end end End  end")
            cn.Execute("Drop PROCEDURE  [dbo].[Sp_SetOrderQtyDeliveryNote]")
            ' Follows the same steps as Sp_SetOrderQtyPurchase, driven by tblStockJournal and
            ' tblStockJournalItem. The stock journal's converted-order link decides which order's
            ' lines lose the journal quantities. The order's blnConverted then follows its
            ' remaining BalQty total.
            cn.Execute("Create  PROCEDURE  [dbo].[Sp_SetOrderQtyDeliveryNote] (@InvID int ,@VchTypeID int)  AS      BEGIN     Declare @TotalBalQty float     Declare @InvIds varchar (50)     Declare @ConvertedparentVchTypeId int     Declare @ConvertedVchTypeId int     Declare @parentVchTypeId int       Declare @ItemId int      Declare @BatchUnique varchar(50)     Declare  @QTY  float    Declare @SlNo int    Declare @OrderparentVchTypeId int    Declare @OrderInvId int    Declare @OrderVchTypeId int    select   @OrderInvId = ConvertedVchNo,  @OrderVchTypeId = ConvertedVchTypeId, @OrderparentVchTypeId = ConvertedparentVchTypeId  from tblStockJournal where Invid = @invid and VchtypeId = @vchtypeid    if @OrderparentVchTypeId = 14 or @OrderparentVchTypeId = 15      begin     if  @OrderInvId  <> '' and @OrderVchTypeId <> ''      begin      begin    DECLARE cursorName       CURSOR FAST_FORWARD FOR  SELECT  distinct itemid,BatchUnique,Qty  FROM  tblStockJournalItem  where InvId =@Invid    OPEN cursorName     FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique, @QTY       WHILE ( @@FETCH_STATUS = 0 )        BEGIN     Update tblorderItem set BalQty = isnull(BalQty,0) - isnull(@QTY, 0)  where InvID = @OrderInvId  and ItemId = @ItemId and  BatchUnique=@BatchUnique     FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique ,@QTY      END         CLOSE cursorName      DEALLOCATE cursorName    select @TotalBalQty = Sum(Isnull(BalQty , 0 ))   from tblOrderItem  where InvID = @OrderInvId     if @totalBalQty < = 0     begin    Update tblorder set blnConverted = 1   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId      end    else    begin    Update tblorder set blnConverted = 0   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId     end     end    end     End      end")
            cn.Execute("Drop PROCEDURE  [dbo].[Sp_ReSetOrderQtyDeliveryNote]")
            ' Reverses Sp_SetOrderQtyDeliveryNote by marking the linked order blnConverted 0 and
            ' adding each tblStockJournalItem quantity back to the matching order line. It must
            ' run while the journal's lines still hold the quantities that were subtracted.
            cn.Execute("Create PROCEDURE  [dbo].[Sp_ReSetOrderQtyDeliveryNote] (@InvID int ,@VchTypeID int)  AS        BEGIN       Declare @TotalBalQty float        Declare @InvIds varchar (50)        Declare @ConvertedparentVchTypeId int        Declare @ConvertedVchTypeId int        Declare @parentVchTypeId int          Declare @ItemId int         Declare @BatchUnique varchar(50)       Declare  @QTY  float       Declare @SlNo int       Declare @OrderparentVchTypeId int       Declare @OrderInvId int       Declare @OrderVchTypeId int       select   @OrderInvId = ConvertedVchNo,  @OrderVchTypeId = ConvertedVchTypeId, @OrderparentVchTypeId = ConvertedparentVchTypeId  from tblStockJournal where Invid = @invid and VchtypeId = @vchtypeid       if @OrderparentVchTypeId = 14 or @OrderparentVchTypeId = 15         begin        if  @OrderInvId  <> '' and @OrderVchTypeId <> ''         begin         Update tblorder set blnConverted = 0   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId         DECLARE cursorName          CURSOR FAST_FORWARD FOR  SELECT  distinct itemid,BatchUnique,Qty  FROM  tblStockJournalItem  where InvId =@Invid       OPEN cursorName        FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique, @QTY          WHILE ( @@FETCH_STATUS = 0 )          BEGIN          Update tblorderItem set BalQty = isnull(BalQty,0) + isnull(@QTY, 0)  where InvID = @OrderInvId  and ItemId = @ItemId and  BatchUnique=@BatchUnique        FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique ,@QTY        END           CLOSE cursorName         DEALLOCATE cursorName        end       end        end  ")
            cn.Execute("Drop PROCEDURE  [dbo].[Sp_ResetOrderQty]")
            ' Sales counterpart of the reset procedures, reading the order link and the line
            ' quantities from tblsales and tblsalesItem. It sets blnConverted to 0 without
            ' recomputing the order total.
            cn.Execute("Create PROCEDURE  [dbo].[Sp_ResetOrderQty] (@InvID int ,@VchTypeID int)  AS        BEGIN       Declare @TotalBalQty float        Declare @InvIds varchar (50)        Declare @ConvertedparentVchTypeId int        Declare @ConvertedVchTypeId int        Declare @parentVchTypeId int          Declare @ItemId int         Declare @BatchUnique varchar(50)       Declare  @QTY  float       Declare @SlNo int       Declare @OrderparentVchTypeId int       Declare @OrderInvId int       Declare @OrderVchTypeId int       select   @OrderInvId = ConvertedVchNo,  @OrderVchTypeId = ConvertedVchTypeId, @OrderparentVchTypeId = ConvertedparentVchTypeId  from tblsales where Invid = @invid and VchtypeId = @vchtypeid       if @OrderparentVchTypeId = 14 or @OrderparentVchTypeId = 15         begin        if  @OrderInvId  <> '' and @OrderVchTypeId <> ''         begin         Update tblorder set blnConverted = 0   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId         DECLARE cursorName          CURSOR FAST_FORWARD FOR  SELECT  distinct itemid,BatchUnique,Qty  FROM  tblsalesItem  where InvId =@Invid       OPEN cursorName        FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique, @QTY          WHILE ( @@FETCH_STATUS = 0 )          BEGIN          Update tblorderItem set BalQty = isnull(BalQty,0) + isnull(@QTY, 0)  where InvID = @OrderInvId  and ItemId = @ItemId and  BatchUnique=@BatchUnique        FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique ,@QTY        END           CLOSE cursorName         DEALLOCATE cursorName        end       end        end  ")
            cn.Execute("Drop PROCEDURE  [dbo].[Sp_SetOrderQty]")
            ' Sales counterpart of the set procedures. Each sales line's quantity comes off the
            ' linked order line's BalQty, and the order is marked converted only when its whole
            ' BalQty total reaches 0 or below. With two order lines at 5 each, a sale of 5 against
            ' one of them leaves a total of 5 and blnConverted 0.
            cn.Execute("Create  PROCEDURE  [dbo].[Sp_SetOrderQty] (@InvID int ,@VchTypeID int)  AS      BEGIN     Declare @TotalBalQty float     Declare @InvIds varchar (50)     Declare @ConvertedparentVchTypeId int     Declare @ConvertedVchTypeId int     Declare @parentVchTypeId int       Declare @ItemId int      Declare @BatchUnique varchar(50)     Declare  @QTY  float    Declare @SlNo int    Declare @OrderparentVchTypeId int    Declare @OrderInvId int    Declare @OrderVchTypeId int    select   @OrderInvId = ConvertedVchNo,  @OrderVchTypeId = ConvertedVchTypeId, @OrderparentVchTypeId = ConvertedparentVchTypeId  from tblsales where Invid = @invid and VchtypeId = @vchtypeid    if @OrderparentVchTypeId = 14 or @OrderparentVchTypeId = 15      begin     if  @OrderInvId  <> '' and @OrderVchTypeId <> ''      begin      begin    DECLARE cursorName       CURSOR FAST_FORWARD FOR  SELECT  distinct itemid,BatchUnique,Qty  FROM  tblsalesItem  where InvId =@Invid    OPEN cursorName     FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique, @QTY       WHILE ( @@FETCH_STATUS = 0 )        BEGIN     Update tblorderItem set BalQty = isnull(BalQty,0) - isnull(@QTY, 0)  where InvID = @OrderInvId  and ItemId = @ItemId and  BatchUnique=@BatchUnique     FETCH NEXT FROM cursorName INTO  @ItemId ,@BatchUnique ,@QTY      END         CLOSE cursorName      DEALLOCATE cursorName    select @TotalBalQty = Sum(Isnull(BalQty , 0 ))   from tblOrderItem  where InvID = @OrderInvId     if @totalBalQty < = 0     begin    Update tblorder set blnConverted = 1   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId      end    else    begin    Update tblorder set blnConverted = 0   where InvId = @OrderInvId and  VchTypeId= @OrderVchTypeId     end     end    end     End      end")

            cn.Execute("drop procedure sp_DeleteTranItems")
            ' Deletes the live item lines of one voucher, choosing the item table by @ParentID.
            ' Values 1, 3, 44 and 18 use tblsalesitem, 2 and 4 use tblpurchaseitem, 20 uses
            ' tblrepackingitem, and 5, 6, 1005 and 16 use tblstockjournalitem; any other value
            ' deletes nothing. Only lines whose blndelete is 0 or NULL are touched. For the sales
            ' group it first deletes the tblitemhistory row that matches the line's voucher type,
            ' invoice, item, batch, serial number and line ID. The SELECT inside that loop returns
            ' one result set per line to the caller.
            cn.Execute("create PROCEDURE [dbo].[Sp_deletetranitems] @InvID    INT,                                           @ParentID AS INT
    AS
    DECLARE @Inv AS INT    DECLARE @ItemID AS INT    DECLARE @SlnO AS INT    DECLARE @blnDel AS INT    DECLARE @BatchUnique AS varchar(500)    DECLARE @VchtypeID AS INT
	DECLARE @batchcode AS VARCHAR(500)   DECLARE @id AS INT   
	IF ( @ParentID = 1          OR @ParentID = 3          OR @ParentID = 44          OR @ParentID = 18 )
      BEGIN
          DECLARE cursorname1 CURSOR fast_forward FOR
            SELECT DISTINCT ID, batchcode,tblsalesitem.invid,tblsalesitem.itemid, tblsalesitem.slno,Isnull(tblsalesitem.blndelete, 0),tblsalesitem.BatchUnique,tblsales.vchtypeid  FROM   tblsalesitem, tblsales WHERE  tblsalesitem.invid = tblsales.invid and tblsales.invid = @InvID AND Isnull(tblsalesitem.blndelete, 0) = 0
          OPEN cursorname1
          FETCH next FROM cursorname1 INTO @id, @batchcode, @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
          WHILE ( @@FETCH_STATUS = 0 )
            BEGIN
				--EXEC Sp_deleteitemstock @Itemid, @slno, @inv, @ParentID, @VchtypeID
                --a trigger is working in tblitemhistory inspite of this sp

				SELECT @id, @batchcode, @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID

				DELETE FROM tblitemhistory
              WHERE  vchtypeid = @VchtypeID
                     AND refid = @InV
                     AND itemid = @ItemId
                     AND batchcode = @batchcode
                     AND batchunique = @batchunique
                     AND slno = @SlNo
                     AND uniqueid = @id

				DELETE FROM tblsalesitem                WHERE  invid = @inv                       AND itemid = @Itemid                       AND slno = @slno                       AND Isnull(blndelete, 0) = 0           
               
			    FETCH next FROM cursorname1 INTO @id, @batchcode, @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
            END
          CLOSE cursorname1
          DEALLOCATE cursorname1
      END
    IF ( @ParentID = 2          OR @ParentID = 4 )      BEGIN
          DECLARE cursorname1 CURSOR fast_forward FOR
            SELECT DISTINCT tblpurchaseitem.invid,tblpurchaseitem.itemid,tblpurchaseitem.slno,Isnull(tblpurchaseitem.blndelete, 0),tblpurchaseitem.BatchUnique,tblpurchase.vchtypeid  FROM   tblpurchaseitem , tblpurchase  WHERE  tblpurchaseitem.invid = tblpurchase.invid AND tblpurchaseitem.invid = @InvID AND Isnull(tblpurchaseitem.blndelete, 0) = 0
          OPEN cursorname1
          FETCH next FROM cursorname1 INTO @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
          WHILE ( @@FETCH_STATUS = 0 )
            BEGIN
				--EXEC Sp_deleteitemstock @Itemid, @slno, @inv, @ParentID, @VchtypeID
                DELETE FROM tblpurchaseitem                WHERE  invid = @inv                       AND itemid = @Itemid                       AND slno = @slno                       AND Isnull(blndelete, 0) = @blnDel
                FETCH next FROM cursorname1 INTO @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
            END
          CLOSE cursorname1
          DEALLOCATE cursorname1
      END
    IF ( @ParentID = 20 )
      BEGIN
          DECLARE cursorname1 CURSOR fast_forward FOR
            SELECT DISTINCT tblrepackingitem.invid,tblrepackingitem.itemid,tblrepackingitem.slno,Isnull(tblrepackingitem.blndelete, 0), tblrepackingitem.BatchUnique, tblrepacking.vchtypeid            FROM   tblrepackingitem , tblrepacking             WHERE  tblrepackingitem.invid = tblrepacking.invid AND tblrepackingitem.invid = @InvID  AND Isnull(tblrepackingitem.blndelete, 0) = 0
          OPEN cursorname1
          FETCH next FROM cursorname1 INTO @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
          WHILE ( @@FETCH_STATUS = 0 )
            BEGIN
                --EXEC Sp_deleteitemstock @Itemid, @slno, @inv, @ParentID, @VchtypeID
                DELETE FROM tblrepackingitem  WHERE  invid = @inv AND itemid = @Itemid AND slno = @slno AND Isnull(blndelete, 0) = @blnDel
                FETCH next FROM cursorname1 INTO @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
            END
          CLOSE cursorname1
          DEALLOCATE cursorname1
      END
    IF ( @ParentID = 5          OR @ParentID = 6          OR @ParentID = 1005          OR @ParentID = 16 )
      BEGIN
          DECLARE cursorname1 CURSOR fast_forward FOR
            SELECT DISTINCT tblstockjournalitem.invid,                            tblstockjournalitem.itemid,                            tblstockjournalitem.slno,                            Isnull(tblstockjournalitem.blndelete, 0), tblstockjournalitem.BatchUnique, tblstockjournal.vchtypeid            FROM   tblstockjournalitem , tblstockjournal            WHERE  tblstockjournalitem.invid=tblstockjournal.invid AND tblstockjournalitem.invid = @InvID                   AND Isnull(tblstockjournalitem.blndelete, 0) = 0
          OPEN cursorname1
          FETCH next FROM cursorname1 INTO @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
          WHILE ( @@FETCH_STATUS = 0 )
            BEGIN
                --EXEC Sp_deleteitemstock @Itemid, @slno, @inv, @ParentID, @VchtypeID
                DELETE FROM tblstockjournalitem                WHERE  invid = @inv                       AND itemid = @Itemid                       AND slno = @slno                       AND Isnull(blndelete, 0) = @blnDel
                FETCH next FROM cursorname1 INTO @InV, @ItemId, @SlnO, @blnDel, @BatchUnique, @VchtypeID
            END
          CLOSE cursorname1
          DEALLOCATE cursorname1
      END ")
            ' Dropping ProfitStatement leaves ProfitStatementWithOutCashDisc in place. That view
            ' names its columns explicitly and reads whichever ProfitStatement definition exists
            ' when it is queried.
            cn.Execute(" Drop View ProfitStatement ")
            ' Returns one row per sales item line of ParentID 1 invoices that are neither
            ' cancelled nor held, joined to its MyStockHistory movement by invoice, item, voucher
            ' type and line ID. SaleValue is taxable plus non-taxable amount. PurchaseValue is
            ' BaseWACrate times the movement's pieces in plus out, so a line sold at 100 with 10
            ' pieces out at WAC 6 gives PurchaseValue 60 and profit 40. A missing movement gives
            ' PurchaseValue 0. BaseBatchCrateWithTax adds TaxPer percent to the batch cost, so 50
            ' at 18 gives 59. A NULL amount on a line makes SaleValue 0.
            cn.Execute("create  VIEW [dbo].[ProfitStatement] AS Select DISTINCT  dbo.tblUnit.UnitName, dbo.tblSales.InvDate, dbo.MyStockHistory.STOCKHISID, dbo.tblSales.LedgerId, ISNULL(dbo.tblSalesItem.ITaxableAmount + dbo.tblSalesItem.InonTaxableAmount, 0) AS SaleValue, ISNULL(dbo.tblSalesItem.ITaxableAmount + dbo.tblSalesItem.InonTaxableAmount+dbo.tblSalesItem.TaxAmount, 0) AS SaleValueWithTax,                         ISNULL(dbo.MyStockHistory.BaseWACrate * (dbo.MyStockHistory.TotalPieceQtyOut + dbo.MyStockHistory.TotalPieceQtyIn), 0) AS PurchaseValue, ISNULL(dbo.MyStockHistory.BaseWACRateTaxInclusive * (dbo.MyStockHistory.TotalPieceQtyOut + dbo.MyStockHistory.TotalPieceQtyIn), 0) AS PurchaseValueInclusive,                          ISNULL(dbo.tblSalesItem.ITaxableAmount + dbo.tblSalesItem.InonTaxableAmount, 0) - ISNULL(dbo.MyStockHistory.BaseWACrate * (dbo.MyStockHistory.TotalPieceQtyOut + dbo.MyStockHistory.TotalPieceQtyIn), 0) AS profit, ISNULL(dbo.tblSalesItem.ITaxableAmount + dbo.tblSalesItem.InonTaxableAmount, 0) - ISNULL(dbo.MyStockHistory.BaseWACRateTaxInclusive * (dbo.MyStockHistory.TotalPieceQtyOut + dbo.MyStockHistory.TotalPieceQtyIn), 0) AS profitInclusive,                          dbo.tblSales.AgentID, dbo.tblSales.UserID, dbo.tblSales.CashDiscount, dbo.tblSalesItem.ItemDiscount, dbo.tblSalesItem.Discount, dbo.tblSales.BillAmt, dbo.tblSales.BillTime, dbo.tblSales.partyCode, dbo.tblSales.MobileNo,                          dbo.tblSales.CCID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.CategoryID, dbo.tblItemMaster.MNFID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.ItemID, dbo.tblSales.VchTypeID,                          dbo.tblSales.InvNo, dbo.tblSales.InvId, dbo.tblSalesItem.Qty, dbo.MyStockHistory.BaseBatchCrate, dbo.tblSalesItem.TaxPer,                          dbo.MyStockHistory.BaseBatchCrate + dbo.MyStockHistory.BaseBatchCrate * dbo.tblSalesItem.TaxPer / 100 AS BaseBatchCrateWithTax,             ISNULL(dbo.tblSalesItem.ITaxableAmount + dbo.tblSalesItem.TaxAmount + dbo.tblSalesItem.InonTaxableAmount, 0) - ISNULL((dbo.MyStockHistory.BaseBatchCrate + dbo.MyStockHistory.BaseBatchCrate * dbo.tblSalesItem.TaxPer / 100) * (dbo.MyStockHistory.TotalPieceQtyOut + dbo.MyStockHistory.TotalPieceQtyIn), 0) AS profitWithTax,                          (dbo.MyStockHistory.BaseBatchCrate + dbo.MyStockHistory.BaseBatchCrate * dbo.tblSalesItem.TaxPer / 100) * dbo.tblSalesItem.Qty AS BaseBatchCrateWithTaxVAlue, dbo.tblItemMaster.ProductType,             dbo.tblVchType.ParentID FROM            dbo.tblSalesItem INNER JOIN                          dbo.tblSales ON dbo.tblSalesItem.InvID = dbo.tblSales.InvId LEFT OUTER JOIN                          dbo.MyStockHistory ON dbo.tblSales.InvId = dbo.MyStockHistory.RefId AND dbo.tblSalesItem.ItemId = dbo.MyStockHistory.ItemID AND dbo.tblSales.VchTypeID = dbo.MyStockHistory.VchTypeID AND                          dbo.tblSalesItem.Id = dbo.MyStockHistory.uNIQUEID INNER JOIN                          dbo.tblItemMaster ON dbo.tblSalesItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN                          dbo.tblUnit ON dbo.tblUnit.UnitID=dbo.tblItemMaster.UnitID INNER JOIN                          dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVchType.ParentID = 1) AND (dbo.tblSales.Cancelled = 0) AND (dbo.tblSales.blnHold = 0)")


            cn.Execute("Drop View VwLedgerbalance ")
            ' Returns one row per ledger; the LEFT joins keep ledgers that have no account group,
            ' area or state. CurrentBalance is taken as a stored column and is not recomputed from
            ' vouchers here. AnyWhere concatenates code, name, address, phone and fax into one
            ' search string. Under the default CONCAT_NULL_YIELDS_NULL setting, that string is
            ' NULL when any of those parts is NULL.
            cn.Execute("CREATE VIEW [dbo].[VwLedgerBalance] AS SELECT        tblLedger.LID as LedgerID , tblLedger.LedgerCode, tblLedger.LedgerName, tblLedger.LedgerAliasNameUnicode, tblLedger.LedgerNameUnicode, tblLedger.ContactPerson, tblAccountGroup.AccountGroup,  tblLedger.Address, tblLedger.Phone, tblLedger.Fax, tblArea.Area, tblLedger.AccountGroupID, CurrentBalance, tblLedger.MobileNo, tblLedger.EmailAddress, tblLedger.ActiveStatus, tblStates.StateCode,tblStates.State, tblLedger.StateID,tblLedger.HSNCODE, tblLedger.CGSTTaxPer, tblLedger.SGSTTaxPer, tblLedger.IGSTTaxPer, tblLedger.IGSTTaxPer as TaxPer, tblLedger.LedgerCode + tblLedger.LedgerName + tblLedger.Address + tblLedger.Phone + tblLedger.Fax AS AnyWhere  FROM            tblLedger LEFT OUTER JOIN  tblAccountGroup ON tblLedger.AccountGroupID = tblAccountGroup.AccountGroupID LEFT OUTER JOIN tblArea ON tblLedger.AreaID = tblArea.AreaID LEFT OUTER JOIN tblStates ON tblLedger.StateID = tblStates.StateId")

            cn.Execute("drop view vwsmartSearch ")
            cn.Execute("alter table tblitembatch add BatchID numeric")
            cn.Execute("drop view VWitemAnalysis")
            ' Stacks the voucher type, invoice ID and invoice number of four document tables with
            ' UNION ALL, so every row of each table appears and nothing is merged. The same InvId
            ' can occur in more than one table, so a row is identified by VchtypeId together with
            ' Invid.
            cn.Execute("create view [dbo].[VWitemAnalysis] as select * from  (select VchtypeId , VchType, Invid , Invno from tblsales union all select VchtypeId , VchType, Invid , Invno from tblPurchase union all select VchtypeId , VchType, Invid , Invno from tblStockJournal union all select VchtypeId , VchType, Invid , Invno from tblRepacking ) as m")
            cn.Execute("drop view vwsmartSearch ")
            ' Returns one row per active stock batch of an active item. APRate is the purchase
            ' rate including tax: with RateInclusivePurchase 1 it is Prate rounded to three
            ' places, otherwise Prate plus IGSTTaxPer percent, so 100 at 18 gives 118. The WHERE
            ' on tblItemStock.ActiveStatus leaves out items that have no stock row. The inner
            ' joins to tblManufacturer and tblProductGroup leave out items that lack either. Rates
            ' and quantities are cast to text, with Qty rounded to two places.
            cn.Execute("CREATE VIEW vwsmartSearch AS  SELECT        tblItemMaster.ItemCode, tblItemMaster.ItemName, tblItemStock.BatchUnique, tblItemMaster.ItemCodeUniCode, tblItemMaster.ItemNameUniCode, tblItemMaster.PLUNo, tblItemStock.Unit1 AS Unit, tblItemMaster.UPC, CAST(tblItemStock.MRP AS Nvarchar(50)) AS MRP, CAST(tblItemStock.Srate1 AS Nvarchar(50))  AS Srate1, CAST(tblItemStock.Srate2 AS Nvarchar(50)) AS Srate2,  CAST(tblItemStock.Srate3 AS Nvarchar(50)) AS Srate3,  CAST(tblItemStock.Srate4 AS Nvarchar(50)) AS Srate4,  CAST(tblItemStock.Srate5 AS Nvarchar(50)) AS Srate5,  tblItemStock.SerialNo2, tblItemStock.SerialNo3, CAST( round(ISNULL(tblItemStock.Qty, 0),2) AS Nvarchar(50)) AS Qty, CAST( round(tblItemStock.Crate,3) AS Nvarchar(50)) AS Crate,  CAST(round(tblItemStock.Prate,3)  AS Nvarchar(50)) AS Prate, tblItemStock.Expirydate, tblItemStock.UnitID, tblItemStock.PieceQty, tblItemStock.PackQty, tblItemStock.CartonQty, ISNULL(tblItemStock.Unit1, 'NOS') AS Unit1,   tblItemStock.Unit2, tblItemStock.Unit3, tblItemMaster.ItemID, tblItemStock.ItemStockID, case when RateInclusivePurchase=1 then round(prate,3) else round(prate+(prate*IGSTTaxPer/100),3) end as APRate, dbo.tblItemMaster.Description, dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes , tblTaxClass_1.CGSTTaxPer, tblTaxClass_1.SGSTTaxPer, tblTaxClass_1.IGSTTaxPer, tblTaxClass_1.RateInclusivePurchase, dbo.tblManufacturer.MnfName  as Manufacturer,dbo.tblProductGroup.PGName as ProductGroup   FROM            tblItemStock RIGHT OUTER JOIN   tblItemMaster ON tblItemStock.ItemID = tblItemMaster.ItemID LEFT OUTER JOIN  tblTaxClass AS tblTaxClass_1 INNER JOIN tblHSNCode ON tblTaxClass_1.TaxClassID = tblHSNCode.TaxClassID ON tblItemMaster.HSNID = tblHSNCode.HSNID inner join tblManufacturer  on tblManufacturer.MnfID  = tblItemMaster.Manufacturer    inner join tblProductGroup on tblProductGroup.PGID = tblItemMaster.PGID  WHERE        (tblItemMaster.ActiveStatus = 1) AND (tblItemStock.ActiveStatus = 1) ")
            cn.Execute("drop view vwsmartSearchPurchase ")
            cn.Execute("CREATE VIEW vwSmartSearchPurchase AS SELECT        dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, ISNULL(dbo.tblItemStock.BatchUnique, 'NORATES') AS BatchUnique, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.PLUNo, ISNULL(dbo.tblItemStock.Unit1, 'NOS') AS Unit, dbo.tblItemMaster.UPC, CAST(CONVERT(numeric(18, 3), ISNULL(dbo.tblItemStock.MRP, 0)) AS Nvarchar(50)) AS MRP, CAST(CONVERT(numeric(18, 3),  ISNULL(dbo.tblItemStock.Srate1, 0)) AS Nvarchar(50)) AS Srate1, CAST(CONVERT(numeric(18, 3), ISNULL(dbo.tblItemStock.Srate2, 0)) AS Nvarchar(50)) AS Srate2, dbo.tblItemMaster.Rack, dbo.tblItemStock.SerialNo2,   dbo.tblItemStock.SerialNo3, CAST(CONVERT(numeric(18, 3), ISNULL(dbo.tblItemStock.Qty, 0)) AS Nvarchar(50)) AS Qty, CAST(CONVERT(numeric(18, 3), ISNULL(dbo.tblItemStock.Crate, 0)) AS Nvarchar(50)) AS Crate, CAST(CONVERT(numeric(18, 3), ISNULL(dbo.tblItemStock.Prate, 0)) AS Nvarchar(50)) AS Prate, ISNULL(dbo.tblItemStock.Expirydate, '1-Jan-2030') AS Expirydate, dbo.tblItemStock.UnitID, dbo.tblItemStock.PieceQty,  dbo.tblItemStock.PackQty, dbo.tblItemStock.CartonQty, ISNULL(dbo.tblItemStock.Unit1, 'NOS') AS Unit1, dbo.tblItemStock.Unit2, dbo.tblItemStock.Unit3, dbo.tblItemMaster.ItemID, ISNULL(dbo.tblItemStock.ItemStockID, 0)  AS ItemStockID FROM            dbo.tblItemMaster LEFT OUTER JOIN  dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID, dbo.tblItemMaster.Description, dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes WHERE        (dbo.tblItemMaster.ActiveStatus = 1) AND (ISNULL(dbo.tblItemStock.ActiveStatus, 1) = 1)  ")
            cn.Execute(" drop view Purchase ")
            ' Returns one row per purchase with its master names, with the salesmanid employee
            ' exposed as PurchaseMan. All seven joins are inner, so a purchase missing its tax
            ' mode, employee, user, cost centre, state, agent or ledger row is left out. AnyWhere
            ' concatenates the bill's text fields for searching and becomes NULL when any part is
            ' NULL under the default CONCAT_NULL_YIELDS_NULL setting. A blank billtype reads
            ' 'Regular Sales'.
            cn.Execute("CREATE VIEW [dbo].[Purchase] AS SELECT        tblPurchase.InvId, tblPurchase.VchTypeID, tblPurchase.CCID, tblCostCentre.CCID AS Expr1,  tblPurchase.InvNo +tblPurchase.RefNo + tblUserMaster.UserName + tblStates.StateCode + case tblPurchase.billtype when '' then 'Regular Sales' else tblPurchase.billtype end + tblEmployee.Name + tblAgent.AgentName + tblAgent.AgentCode + tblPurchase.MOP + tblPurchase.Party + tblPurchase.partyCode + tblPurchase.PartyAddress + tblPurchase.MobileNo + tblPurchase.Email + tblPurchase.PartyGSTIN + tblLedger.Fax + tblCostCentre.CCName AS AnyWhere, tblPurchase.InvDate, tblPurchase.RefNo, tblPurchase.InvNo, tblPurchase.BillTime, tblUserMaster.UserName,tblPurchase.SystemName as SystemName  , tblStates.StateCode, case tblPurchase.billtype when '' then 'Regular Sales' else tblPurchase.billtype end as BillType, tblEmployee.Name AS PurchaseMan,  tblAgent.AgentName, tblAgent.AgentCode, tblPurchase.MOP, tblPurchase.Party, tblPurchase.partyCode, tblPurchase.PartyAddress, tblPurchase.MobileNo, tblPurchase.Email, tblPurchase.PartyGSTIN,                          tblLedger.Fax AS TAXNO, tblCostCentre.CCName, tblPurchase.GrossAmt, tblPurchase.TaxAmt, tblStates.State, tblPurchase.GSTType, tblPurchase.CashDiscount, tblPurchase.CGSTTotal,             tblPurchase.SGSTTotal, tblPurchase.IGSTTotal, tblPurchase.EffectiveDate, tblPurchase.Taxable, tblPurchase.Discount, tblPurchase.NonTaxable, tblPurchase.DiscPer, tblPurchase.ItemDiscountTotal,            tblPurchase.RoundOff, tblPurchase.OtherExpense, tblPurchase.NetAmount, tblPurchase.BillAmt, tblPurchase.Cancelled, tblEmployee.EmpID, tblStates.StateId, tblAgent.AgentID, tblTaxMode.TaxModeID, tblLedger.LID, tblPurchase.LedgerId, tblTaxMode.TaxMode, tblUserMaster.UserID FROM            tblPurchase INNER JOIN                          tblTaxMode ON tblPurchase.TaxModeID = tblTaxMode.TaxModeID INNER JOIN                          tblEmployee ON tblPurchase.salesmanid = tblEmployee.EmpID INNER JOIN                          tblUserMaster ON tblPurchase.UserID = tblUserMaster.UserID INNER JOIN                          tblCostCentre ON tblPurchase.CCID = tblCostCentre.CCID INNER JOIN  tblStates ON tblPurchase.StateID = tblStates.StateId INNER JOIN  tblAgent ON tblPurchase.AgentID = tblAgent.AgentID INNER JOIN tblLedger ON tblPurchase.LedgerId = tblLedger.LID ")
            cn.Execute("drop view Stockjournal ")
            ' Returns one row per stock journal with its master names and voucher type. ParentID
            ' comes from the tblvchtype join, and invtime is an empty literal. The joins to tax
            ' mode, employee, user, cost centre, state, agent, voucher type and ledger are inner,
            ' so a journal missing any of them is not listed. AnyWhere builds the same
            ' concatenated search string as the Purchase view.
            cn.Execute("CREATE VIEW [Stockjournal] AS SELECT '' as invtime ,  tblvchtype.ParentID ,    blnhold, SortNumber,   UserNarration,DeliveryDetails,DespatchDetails,TermsOfDelivery,OrderDetails,DeliveryNoteDetails ,tblvchtype.vchtype ,   tblStockjournal.InvId, tblStockjournal.VchTypeID, tblStockjournal.CCID, tblCostCentre.CCID AS Expr1,  tblStockjournal.InvNo +tblStockjournal.RefNo + tblUserMaster.UserName + tblStates.StateCode + case tblStockjournal.billtype when '' then 'Regular Sales' else tblStockjournal.billtype end + tblEmployee.Name + tblAgent.AgentName + tblAgent.AgentCode + tblStockjournal.MOP + tblStockjournal.Party + tblStockjournal.partyCode + tblStockjournal.PartyAddress + tblStockjournal.MobileNo + tblStockjournal.Email + tblStockjournal.PartyGSTIN + tblLedger.Fax + tblCostCentre.CCName AS AnyWhere,  tblStockjournal.InvDate, tblStockjournal.RefNo, tblStockjournal.InvNo, tblStockjournal.BillTime,tblStockjournal.SystemName as SystemName ,  tblUserMaster.UserName, tblStates.StateCode, case tblStockjournal.billtype when '' then 'Regular Sales' else tblStockjournal.billtype end as BillType,  tblEmployee.Name AS StockjournalMan,  tblAgent.AgentName, tblAgent.AgentCode, tblStockjournal.MOP, tblStockjournal.Party,  tblStockjournal.partyCode, tblStockjournal.PartyAddress, tblStockjournal.MobileNo, tblStockjournal.Email, tblStockjournal.PartyGSTIN, tblLedger.Fax AS TAXNO, tblCostCentre.CCName, tblStockjournal.GrossAmt, tblStockjournal.TaxAmt, tblStates.State, tblStockjournal.GSTType, tblStockjournal.CashDiscount, tblStockjournal.CGSTTotal,  tblStockjournal.SGSTTotal,  tblStockjournal.IGSTTotal, tblStockjournal.EffectiveDate, tblStockjournal.Taxable, tblStockjournal.Discount,  tblStockjournal.NonTaxable, tblStockjournal.DiscPer, tblStockjournal.ItemDiscountTotal,  tblStockjournal.RoundOff,  tblStockjournal.OtherExpense, tblStockjournal.NetAmount, tblStockjournal.BillAmt, tblStockjournal.Cancelled,  tblEmployee.EmpID, tblStates.StateId, tblAgent.AgentID,            tblTaxMode.TaxModeID, tblLedger.LID,  tblStockjournal.LedgerId, tblTaxMode.TaxMode, tblUserMaster.UserID ,FloodCessTot,CessAmountTot,QtyCompCessAmount,ExtraCharges,GiftVoucherAmount  FROM            tblStockjournal INNER JOIN tblTaxMode ON tblStockjournal.TaxModeID = tblTaxMode.TaxModeID   INNER JOIN tblEmployee ON tblStockjournal.salesmanid = tblEmployee.EmpID  INNER JOIN tblUserMaster ON tblStockjournal.UserID = tblUserMaster.UserID  INNER JOIN tblCostCentre ON tblStockjournal.CCID = tblCostCentre.CCID  INNER JOIN tblStates ON tblStockjournal.StateID = tblStates.StateId   INNER JOIN  tblAgent ON tblStockjournal.AgentID = tblAgent.AgentID  inner join tblvchtype on tblvchtype.vchtypeid = tblstockjournal.vchtypeid INNER JOIN   tblLedger ON tblStockjournal.LedgerId = tblLedger.LID")
            cn.Execute("drop view StockjournalItem ")
            ' Returns one row per stock journal line, joined to its header, item, manufacturer,
            ' category and product group. All joins are inner, so a line whose item lacks any of
            ' those masters is left out.
            cn.Execute("CREATE VIEW [dbo].[StockjournalItem] AS SELECT tblItemMaster.ItemName, tblItemMaster.CategoryID, tblStockJournal.InvId, tblStockJournal.InvNo, tblStockJournal.InvDate, tblStockJournal.MOP,tblStockjournal.SystemName as SystemName, tblStockJournal.GrossAmt,tblStockJournal.BillAmt, tblStockJournal.Cancelled, tblStockJournal.OtherExpense, tblStockJournal.CGSTTotal, tblStockJournal.SGSTTotal, tblStockJournal.IGSTTotal, tblStockJournal.StateID,tblStockJournal.CCID, tblStockJournal.VchTypeID, tblStockJournal.DiscPer, tblStockJournal.SalesManID, tblStockJournalItem.ItemId, tblStockJournalItem.InvID AS Expr1, tblStockJournalItem.Batch,tblStockJournalItem.TaxPer, tblStockJournalItem.TaxAmount, tblStockJournalItem.Discount, tblStockJournalItem.MRP, tblStockJournalItem.SlNo, tblStockJournalItem.Prate, tblStockJournalItem.Free, tblStockJournalItem.ItemDiscount, tblStockJournalItem.BatchCode, tblStockJournalItem.iCessOnTax, tblStockJournalItem.INetAmount, tblStockJournalItem.CGSTTaxPer, tblStockJournalItem.CGSTTaxAmt,tblStockJournalItem.SGSTTaxPer, tblStockJournalItem.SGSTTaxAmt, tblStockJournalItem.IGSTTaxPer, tblStockJournalItem.IGSTTaxAmt, tblItemMaster.ItemID AS Expr2, tblItemMaster.ItemCode,tblItemmaster.MNFID, tblItemMaster.ProductType, tblItemMaster.ProductTypeID, tblItemMaster.LedgerID, tblItemMaster.UNITID, tblManufacturer.MnfID, tblManufacturer.MnfName,tblCategories.CategoryID AS Expr3, tblCategories.Category, tblProductGroup.PGID, tblProductGroup.PGName,tblStockJournalItem.PRate,tblStockJournalItem..SRate, tblStockJournalItem.Qty, tblStockJournalItem.Unit, tblItemMaster.ActiveStatus FROM            tblStockJournal INNER JOIN  tblStockJournalItem ON tblStockJournal.InvId = tblStockJournalItem.InvID INNER JOIN tblItemMaster ON tblStockJournalItem.ItemId = tblItemMaster.ItemID INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID INNER JOIN tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID INNER JOIN tblProductGroup ON tblItemMaster.PGID = tblProductGroup.PGID")

            ' Reached only when no statement in the Try has raised an exception.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On an exception, the statements between the failing one and End Try are skipped. The
            ' handler restores the cursor, shows only the message text and does not rethrow, so
            ' execution continues after End Try.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

        ' From here to the end nothing is inside a Try. An exception from any of these statements
        ' leaves the method at that point, and the objects after it are not rebuilt.
        cn.Execute("drop view Sales ")
        ' Returns one row per sales invoice with its master names. The nine inner joins leave out
        ' an invoice missing its tax mode, salesman, user, cost centre, state, agent, ledger or
        ' voucher type. InvTime keeps the hh:mi and AM/PM part of BillTime in the same way as
        ' AccVoucher. OrderStatus is a fixed empty column.
        cn.Execute("CREATE VIEW [dbo].[Sales] AS SELECT       '' as OrderStatus,  s.InvId, s.VchTypeID, s.CCID, s.InvNo + s.RefNo +
dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype when '' then 'Regular Sales' 
else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName + dbo.tblAgent.AgentCode + s.MOP
+ s.Party + s.partyCode + s.PartyAddress + s.MobileNo + s.Email + s.PartyGSTIN + dbo.tblLedger.Fax 
+ dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate,IsNull(s.VsInvDate,'') VsInvDate, s.AutoNum, s.Prefix, s.RefNo, 
s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS InvTime, 
s.BillTime, dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' 
else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, 
s.MOP,  s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, 
dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,   dbo.tblStates.State, s.GSTType,
s.CashDiscount AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, 
s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount,    s.NonTaxable AS NonTaxable, s.DiscPer,
s.ItemDiscountTotal AS ItemDiscountTotal, s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense,
s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled,                       
dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, dbo.tblTaxMode.TaxModeID,
s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, s.SalesManID, dbo.tblVchType.ParentID, s.CounterID,
s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges,
s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, s.OrderDetails, 
s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration, s.SortNumber,s.pricelistID
FROM           dbo.tblSales AS s INNER JOIN                         
dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN         
dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN           
dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN          
dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN             
dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN               
dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN               
dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN                
dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID     ")

        cn.Execute("DROP VIEW [dbo].[vwSalesDayBookDetailGST]")
        ' Returns one row per sales item line with header, party, item and tax details. BatchCode
        ' is the part of BatchUnique before its first '@', so 'B12@5' gives 'B12', and a value
        ' without '@' is used whole. The BillTime column holds only the hh:mi and AM/PM text.
        ' Every join is inner, so a line whose item lacks an HSN code, manufacturer or category,
        ' or whose invoice lacks any linked master, is left out.
        cn.Execute("CREATE VIEW [dbo].[vwSalesDayBookDetailGST] as 
SELECT 
  hitem.srate1, 
  hitem.prate, 
  H.InvId, 
  H.InvNo, 
  H.InvDate,
  IsNull(H.VsInvDate,'') VsInvDate,
  SUBSTRING(
    CONVERT(
      Varchar(19), 
      H.BillTime, 
      100
    ), 
    LEN(
      CONVERT(
        Varchar(19), 
        H.BillTime, 
        100
      )
    ) -6, 
    7
  ) AS BillTime, 
  dbo.tblVchType.VchType, 
  dbo.tblCostCentre.CCName, 
  H.MOP, 
  dbo.tblTaxMode.TaxMode, 
  H.Party, 
  dbo.tblLedger.Fax AS TAXNO, 
  dbo.tblLedger.LedgerName, 
  dbo.tblLedger.LedgerCode, 
  dbo.tblLedger.LedgerNameUnicode, 
  dbo.tblLedger.LedgerAliasNameUnicode, 
  H.Discount, 
  H.TaxAmt, 
  H.GrossAmt, 
  H.Taxable, 
  H.NonTaxable, 
  H.ItemDiscountTotal, 
  H.RoundOff, 
  H.DiscPer, 
  H.PartyAddress, 
  H.CashDiscount, 
  H.NetAmount, 
  H.RefNo, 
  H.GSTType, 
  H.ImplementingStateCode, 
  H.StateID, 
  H.CGSTTotal, 
  H.SGSTTotal, 
  H.IGSTTotal, 
  H.PartyGSTIN, 
  case H.billtype when '' then 'Regular Sales' else H.billtype end as BillType, 
  H.EffectiveDate, 
  H.partyCode, 
  H.MobileNo, 
  H.Email, 
  H.AgentCommAmount, 
  dbo.tblAgent.AgentName, 
  dbo.tblAgent.AgentCode, 
  H.DeliveryDetails, 
  H.DespatchDetails, 
  H.TermsOfDelivery, 
  H.FloodCessTot, 
  H.CessAmountTot, 
  H.QtyCompCessAmount, 
  H.ExtraCharges, 
  H.GiftVoucherAmount, 
  H.DeliveryNoteDetails, 
  H.OrderDetails, 
  H.CustomerpointsSettled, 
  H.BillAmt, 
  dbo.tblItemMaster.ProductType, 
  dbo.tblCategories.Category, 
  dbo.tblManufacturer.MnfName as Manufacturer, 
  dbo.tblItemMaster.ItemCode, 
  dbo.tblItemMaster.ItemName, 
  dbo.tblItemMaster.Description, 
  dbo.tblItemMaster.Rack, 
  dbo.tblItemMaster.Notes, 
  dbo.tblItemMaster.ItemNameUniCode, 
  dbo.tblItemMaster.ItemCodeUniCode, 
  dbo.tblItemMaster.UPC, 
  HItem.MRP, 
  HItem.Qty, 
  HItem.Rate, 
  HItem.Rate as Srate, 
  HItem.BatchUnique, 
  (
    CASE WHEN HItem.BatchUnique LIKE '%@%' THEN LEFT(
      HItem.BatchUnique, 
      Charindex('@', HItem.BatchUnique) -1
    ) ELSE HItem.BatchUnique END
  ) as BatchCode, 
  HItem.Expiry, 
  HItem.TaxPer, 
  HItem.Free, 
  HItem.Discount AS IBillDiscount, 
  HItem.ItemDiscount, 
  HItem.iCessOnTax, 
  HItem.ItemDiscountPer, 
  HItem.ITaxableAmount, 
  HItem.INetAmount, 
  HItem.CGSTTaxPer, 
  HItem.CGSTTaxAmt, 
  HItem.SGSTTaxPer, 
  HItem.SGSTTaxAmt, 
  HItem.IGSTTaxPer, 
  HItem.iRateDiscPer, 
  HItem.iRateDiscount, 
  HItem.IGSTTaxAmt, 
  HItem.IQtyCompCessAmt, 
  HItem.IcessAmt, 
  HItem.IcessPercent, 
  HItem.InonTaxableAmount, 
  HItem.GrossAmount, 
  HItem.iFloodCessPer, 
  HItem.iFloodCessAmt, 
  dbo.tblVchType.ParentID, 
  H.UserID, 
  H.AgentID, 
  H.CCID, 
  dbo.tblItemMaster.PGID, 
  dbo.tblItemMaster.CategoryID, 
  HItem.Unit as Unit, 
  dbo.tblManufacturer.MnfID, 
  H.LedgerId, 
  H.Cancelled, 
  H.blnHold, 
  H.TaxModeID, 
  dbo.tblHSNCode.HSNCODE, 
  dbo.tblHSNCode.TaxClassID, 
  H.UserNarration, 
  H.SalesManID, 
  H.AutoNum, 
  H.PriceListID, 
  H.CounterID, 
  dbo.tblStates.State, 
  dbo.tblStates.StateCode, 
  H.VchTypeID, 
  H.OtherExpense, 
  HItem.TaxAmount, 
  HItem.ItemId, 
  H.SystemName, 
  dbo.tblLedger.AreaID 
FROM 
  dbo.tblSales AS H 
  INNER JOIN dbo.tblSalesItem AS HItem ON H.InvId = HItem.InvID 
  INNER JOIN dbo.tblStates ON H.StateID = dbo.tblStates.StateId 
  INNER JOIN dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID 
  INNER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID 
  INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID 
  INNER JOIN dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID 
  INNER JOIN dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID 
  INNER JOIN dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID 
  INNER JOIN dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID 
  INNER JOIN dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID 
  INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID
 ")

        ' Called only after Sales and vwSalesDayBookDetailGST have been recreated, passing
        ' Date.MinValue; both mdlReports calls run outside any handler.
        mdlReports.CreateAutoViewvwSales(Date.MinValue)
        mdlReports.CreateAutoViewvwSalesDayBookDetailGST(Date.MinValue)

        CreatingReportViews()
        cn.Execute("drop view VwUnitMaster ")
        ' Lists each unit's names as rows with ID 0, 1 and 2. The default name always appears,
        ' while the first and second alternate names appear only when they hold a non-blank value.
        ' A unit 'PCS' with AlterUnitName 'BOX' and a blank Alter2UnitName gives two rows, (0,
        ' 'PCS') and (1, 'BOX'), both carrying its UNITID.
        cn.Execute(" create VIEW [dbo].[VwUnitMaster] AS SELECT   0 as ID  ,[DefaultUnitName] as UnitName,UNITID FROM [tblUnit]          union SELECT   1 as ID  ,[AlterUnitName],UNITID FROM [tblUnit] where AlterUnitName<>''         union SELECT   2 as ID  ,[Alter2UnitName],UNITID FROM [tblUnit] where Alter2UnitName<>'' ")
        cn.Execute(" DROP VIEW [dbo].[vwstockqty]")
        ' Returns one row per stock batch, plus one row with NULL stock columns for an item that
        ' has no stock rows, because tblitemmaster is the preserved side of the RIGHT join. The
        ' tax class and HSN code are joined as a pair, so an HSN code without its tax class leaves
        ' both NULL. StockActiveStatus reads 1 when the stock status is NULL. APRate follows the
        ' same rule as in vwsmartSearch. PRateValue and SRateValue are the batch quantity times
        ' Prate and Srate1, so 12 at 8.5 gives 102.
        cn.Execute("CREATE VIEW [vwstockqty]
AS
(
SELECT           0                        AS BatchID,
                 dbo.tblitemmaster.unitid AS ItemUnitID,
                 tblitemmaster.mrp        AS ItemMRP,
                 tblitemmaster.minrate    AS MinRate,
                 tblitemmaster.maxrate    AS MaxRate,
                 tblitemmaster.categoryid,
                 batchmode,
                 tblhsncode.hsnid,
                 tblhsncode.demohsnid,
                 tblitemmaster.producttypeid,
                 tblitemmaster.itemid,
                 tblitemmaster.itemname,
                 tblitemmaster.itemcode,
                 tblitemmaster.itemnameunicode,
                 tblitemmaster.itemcodeunicode,
                 tblitemmaster.unit AS UnitName,
                 tblitemstock.itemstockid,
                 tblitemstock.prate,
                 tblitemstock.mrp,
                 tblitemstock.crate,
                 tblitemstock.cratetaxinclusive,
                 tblitemstock.srate1,
                 tblitemstock.srate2,
                 tblitemstock.srate3,
                 tblitemstock.srate4,
                 tblitemstock.srate5,
                 tblitemstock.expirydate,
                 tblitemstock.qty,
                 tblitemmaster.activestatus,
                 tblitemstock.srate1per,
                 tblitemstock.srate2per,
                 tblitemstock.srate3per,
                 tblitemstock.srate4per,
                 tblitemstock.srate5per,
                 tblitemstock.discmode,
                 tblitemmaster.qty AS ItemQOH,
                 tblitemmaster.blnexpiry,
                 tblitemstock.batchunique,
                 tblitemstock.batchcode,
                 tblitemstock.unitid,
                 tblitemstock.pieceqty,
                 tblitemstock.packqty,
                 tblitemstock.cartonqty,
                 tblitemstock.unit1,
                 tblTaxClass_1.floodcessper,
                 tblTaxClass_1.taxclassid,
                 tblTaxClass_1.taxname,
                 tblTaxClass_1.rateinclusivepurchase,
                 tblTaxClass_1.rateinclusive,
                 tblTaxClass_1.blncessontax,
                 tblTaxClass_1.activestatus AS Expr1,
                 tblTaxClass_1.compcessqty,
                 tblTaxClass_1.cgsttaxper,
                 tblTaxClass_1.sgsttaxper,
                 tblTaxClass_1.igsttaxper,
                 tblTaxClass_1.cessper,
                 tblTaxClass_1.vat,
                 tblhsncode.hsncode,
                 tblitemstock.unit2,
                 tblitemstock.unit3,
                 tblitemstock.qty * tblitemstock.prate  AS PRateValue,
                 tblitemstock.qty * tblitemstock.srate1 AS SRateValue,
                 tblitemmaster.mnfid,
                 tblitemmaster.pgid,
                 tblitemmaster.producttype,
                 tblitemmaster.icatdiscper,
                 tblitemmaster.ipgdiscper,
                 Isnull(tblitemstock.activestatus, 1)   AS StockActiveStatus,
                 Isnull(tblhsncode.slabtaxstring, '')   AS slabtaxString,
                 Isnull(tblhsncode.blnslabsystem, 0)    AS blnSlabSystem,
                 Isnull(dbo.tblhsncode.nooftaxclass, 0) AS NoofTaxClass,
                 dbo.tblitemmaster.agentcommper,
                 dbo.tblitemmaster.coolie,
                 dbo.tblitemmaster.imandiscper,
                 CASE
                                  WHEN rateinclusivepurchase = 1 THEN Round(prate, 3)
                                  ELSE Round( prate + (prate * igsttaxper / 100), 3 )
                 END AS APRate
FROM             tblitemstock
RIGHT OUTER JOIN tblitemmaster
ON               tblitemstock.itemid = tblitemmaster.itemid
LEFT OUTER JOIN  tbltaxclass AS tblTaxClass_1
INNER JOIN       tblhsncode
ON               tblTaxClass_1.taxclassid = tblhsncode.taxclassid
ON               tblitemmaster.hsnid = tblhsncode.hsnid
)")

        cn.Execute("drop view vwstockhistoryqty ")
        ' Carries nearly the same columns as vwstockqty, plus each batch's history totals per cost
        ' centre: piece, pack, carton and total piece quantities in minus out, with NULL treated
        ' as 0. History is matched to the stock row by batchunique alone. A batch with 10 pieces
        ' in and 4 out in cost centre 1 and 5 in at cost centre 2 gives two rows, with
        ' iTotalPieceQty 6 and 5. A stock row without history gives one row with NULL ccid and
        ' sums of 0.
        cn.Execute("CREATE VIEW [dbo].[vwstockhistoryqty] AS   SELECT distinct 0                                      AS BatchID,
         dbo.tblitemmaster.unitid               AS ItemUnitID,
         tblitemmaster.mrp                      AS ItemMRP,
         tblitemmaster.categoryid,
         batchmode,
         tblhsncode.hsnid,
         tblhsncode.demohsnid,
         tblitemmaster.producttypeid,
         tblitemmaster.itemid,
         tblitemmaster.itemname,
         tblitemmaster.itemcode,
         tblitemmaster.itemnameunicode,
         tblitemmaster.itemcodeunicode,
         tblitemmaster.unit                     AS UnitName,
         tblitemstock.itemstockid,
         tblitemstock.prate,
         tblitemstock.mrp,
         tblitemstock.crate,
         tblItemStock.CrateTaxInclusive,
         tblitemstock.srate1,
         tblitemstock.srate2,
         tblitemstock.srate3,
         tblitemstock.srate4,
         tblitemstock.srate5,
         tblitemstock.expirydate,
         tblitemstock.qty,
         tblitemmaster.activestatus,
         tblitemstock.srate1per,
         tblitemstock.srate2per,
         tblitemstock.srate3per,
         tblitemstock.srate4per,
         tblitemstock.srate5per,
         tblitemstock.discmode,
         tblitemmaster.qty                      AS ItemQOH,
         tblitemmaster.blnexpiry,
         tblitemstock.batchunique,
         tblitemstock.batchcode,
         tblitemstock.unitid,
         tblitemstock.pieceqty,
         tblitemstock.packqty,
         tblitemstock.cartonqty,
		 tblitemstock.unit1,
         tblTaxClass_1.floodcessper,
         tblTaxClass_1.taxclassid,
         tblTaxClass_1.taxname,
         tblTaxClass_1.rateinclusivepurchase,
         tblTaxClass_1.rateinclusive,
         tblTaxClass_1.blncessontax,
         tblTaxClass_1.activestatus             AS Expr1,
         tblTaxClass_1.compcessqty,
         tblTaxClass_1.cgsttaxper,
         tblTaxClass_1.sgsttaxper,
         tblTaxClass_1.igsttaxper,
         tblTaxClass_1.cessper,
         tblTaxClass_1.vat,
         tblhsncode.hsncode,
         tblitemstock.unit2,
         tblitemstock.unit3,
         tblitemstock.qty * tblitemstock.prate  AS PRateValue,
         tblitemstock.qty * tblitemstock.srate1 AS SRateValue,
         tblitemmaster.mnfid,
         tblitemmaster.pgid,
         tblitemmaster.producttype,
         tblitemmaster.icatdiscper,
         tblitemmaster.ipgdiscper,
         Isnull(tblitemstock.activestatus, 1)   AS StockActiveStatus,
         Isnull(tblhsncode.slabtaxstring, '')   AS slabtaxString,
         Isnull(tblhsncode.blnslabsystem, 0)    AS blnSlabSystem,
         Isnull(dbo.tblhsncode.nooftaxclass, 0) AS NoofTaxClass,
         dbo.tblitemmaster.agentcommper,
         dbo.tblitemmaster.coolie,
         dbo.tblitemmaster.imandiscper,
		 tblitemhistory.ccid,
         sum(isnull(tblitemhistory.pieceqtyin,0)-isnull(tblitemhistory.pieceqtyout,0)) as iPieceQty,
         sum(isnull(tblitemhistory.packqtyin,0)-isnull(tblitemhistory.packqtyout,0)) as iPackQty,
         sum(isnull(tblitemhistory.cartonqtyin,0)-isnull(tblitemhistory.cartonqtyout,0)) as iCartonQty,
         sum(isnull(tblitemhistory.totalpieceqtyin,0)-isnull(tblitemhistory.totalpieceqtyout,0)) as iTotalPieceQty 
  FROM   tblitemhistory RIGHT OUTER JOIN tblitemstock on tblitemhistory.batchunique=tblitemstock.batchunique 
         RIGHT OUTER JOIN tblitemmaster
                       ON tblitemstock.itemid = tblitemmaster.itemid
         LEFT OUTER JOIN tbltaxclass AS tblTaxClass_1
                         INNER JOIN tblhsncode
                                 ON tblTaxClass_1.taxclassid =
                                    tblhsncode.taxclassid
                      ON tblitemmaster.hsnid = tblhsncode.hsnid 
group by 
         dbo.tblitemmaster.unitid               ,
         tblitemmaster.mrp                      ,
         tblitemmaster.categoryid,
         batchmode,
         tblhsncode.hsnid,
         tblhsncode.demohsnid,
         tblitemmaster.producttypeid,
         tblitemmaster.itemid,
         tblitemmaster.itemname,
         tblitemmaster.itemcode,
         tblitemmaster.itemnameunicode,
         tblitemmaster.itemcodeunicode,
         tblitemmaster.unit                     ,
         tblitemstock.itemstockid,
         tblitemstock.prate,
         tblitemstock.mrp,
         tblitemstock.crate,
         tblItemStock.CrateTaxInclusive,
         tblitemstock.srate1,
         tblitemstock.srate2,
         tblitemstock.srate3,
         tblitemstock.srate4,
         tblitemstock.srate5,
         tblitemstock.expirydate,
         tblitemstock.qty,
         tblitemmaster.activestatus,
         tblitemstock.srate1per,
         tblitemstock.srate2per,
         tblitemstock.srate3per,
         tblitemstock.srate4per,
         tblitemstock.srate5per,
         tblitemstock.discmode,
         tblitemmaster.qty                      ,
         tblitemmaster.blnexpiry,
         tblitemstock.batchunique,
         tblitemstock.batchcode,
         tblitemstock.unitid,
         tblitemstock.pieceqty,
         tblitemstock.packqty,
         tblitemstock.cartonqty,
		 tblitemstock.unit1,
         tblTaxClass_1.floodcessper,
         tblTaxClass_1.taxclassid,
         tblTaxClass_1.taxname,
         tblTaxClass_1.rateinclusivepurchase,
         tblTaxClass_1.rateinclusive,
         tblTaxClass_1.blncessontax,
         tblTaxClass_1.activestatus             ,
         tblTaxClass_1.compcessqty,
         tblTaxClass_1.cgsttaxper,
         tblTaxClass_1.sgsttaxper,
         tblTaxClass_1.igsttaxper,
         tblTaxClass_1.cessper,
         tblTaxClass_1.vat,
         tblhsncode.hsncode,
         tblitemstock.unit2,
         tblitemstock.unit3,
         tblitemstock.qty * tblitemstock.prate  ,
         tblitemstock.qty * tblitemstock.srate1 ,
         tblitemmaster.mnfid,
         tblitemmaster.pgid,
         tblitemmaster.producttype,
         tblitemmaster.icatdiscper,
         tblitemmaster.ipgdiscper,
         Isnull(tblitemstock.activestatus, 1)   ,
         Isnull(tblhsncode.slabtaxstring, '')   ,
         Isnull(tblhsncode.blnslabsystem, 0)    ,
         Isnull(dbo.tblhsncode.nooftaxclass, 0) ,
         dbo.tblitemmaster.agentcommper,
         dbo.tblitemmaster.coolie,
         dbo.tblitemmaster.imandiscper,
		 tblitemhistory.ccid 
")

        ' Creates the search scratch table with nullable columns and no DROP before it. The two
        ' ALTERs that follow add WindowName and widen FieldName to 2000 characters, so a table
        ' that already existed ends with the same columns as a newly created one.
        cn.Execute("CREATE TABLE [dbo].[tblTempAnywhere]([SearchString] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[UniqueID] [numeric](18, 0) NULL,[VchTypeID] [numeric](18, 0) NULL,[FieldName] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,	[tablename] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]")

        cn.Execute("alter table tblTempAnywhere add WindowName Nvarchar(100)")
        cn.Execute("alter table tblTempAnywhere alter column FieldName Nvarchar(2000)")

        ' SP_SearchTables is dropped and then rebuilt from the text assembled in SQL below.
        cn.Execute("DROP PROCEDURE SP_SearchTables ")
        ' The procedure body is concatenated piece by piece, each piece followed by vbCrLf, so the
        ' stored text keeps one line per piece. The string is sent only once it is complete.
        SQL = ""
        ' Takes a comma list of table name patterns and a comma list of search values. It also
        ' takes a switch that prints the generated statements instead of running them, schema name
        ' patterns that default to '%', and an optional collation name.
        SQL = " CREATE PROCEDURE SP_SearchTables  " & vbCrLf
        SQL = SQL & "  @Tablenames VARCHAR(500)  " & vbCrLf
        SQL = SQL & " ,@SearchStr NVARCHAR(500)  " & vbCrLf
        SQL = SQL & " ,@GenerateSQLOnly Bit = 0  " & vbCrLf
        SQL = SQL & " ,@SchemaNames VARCHAR(500) ='%'  " & vbCrLf
        SQL = SQL & " ,@SearchCollation SYSNAME = ''  " & vbCrLf
        SQL = SQL & " AS  " & vbCrLf
        SQL = SQL & "      DECLARE @MatchFound BIT  " & vbCrLf
        SQL = SQL & "      SELECT @MatchFound = 0  " & vbCrLf
        SQL = SQL & "      DECLARE @CheckTableNames Table  " & vbCrLf
        SQL = SQL & "     (  " & vbCrLf
        SQL = SQL & "     Schemaname sysname  " & vbCrLf
        SQL = SQL & "     ,Tablename sysname  " & vbCrLf
        SQL = SQL & "     )  " & vbCrLf
        SQL = SQL & "     DECLARE @SearchStringTbl TABLE  " & vbCrLf
        SQL = SQL & "     (  " & vbCrLf
        SQL = SQL & "     SearchString VARCHAR(500)  " & vbCrLf
        SQL = SQL & "     )  " & vbCrLf
        SQL = SQL & "      DECLARE @SQLTbl TABLE  " & vbCrLf
        SQL = SQL & "     (  " & vbCrLf
        SQL = SQL & "      Tablename        SYSNAME  " & vbCrLf
        SQL = SQL & "     ,WHEREClause    NVARCHAR(MAX)  " & vbCrLf
        SQL = SQL & "     ,SQLStatement   NVARCHAR(MAX)  " & vbCrLf
        SQL = SQL & "     ,Execstatus        BIT   " & vbCrLf
        SQL = SQL & "     )  " & vbCrLf
        SQL = SQL & "     DECLARE @SQL NVARCHAR(MAX)  " & vbCrLf
        SQL = SQL & "     DECLARE @TableParamSQL VARCHAR(MAX)  " & vbCrLf
        SQL = SQL & "     DECLARE @SchemaParamSQL VARCHAR(MAX)  " & vbCrLf
        SQL = SQL & "     DECLARE @TblSQL VARCHAR(MAX)  " & vbCrLf
        SQL = SQL & "     DECLARE @tmpTblname sysname  " & vbCrLf
        SQL = SQL & "     DECLARE @ErrMsg NVARCHAR(MAX)  " & vbCrLf
        ' A blank table list or schema list becomes '%', which the LIKE matching below turns into
        ' every table or every schema.
        SQL = SQL & "     IF LTRIM(RTRIM(@Tablenames)) = ''  " & vbCrLf
        SQL = SQL & "     BEGIN  " & vbCrLf
        SQL = SQL & "          SELECT @Tablenames = '%'  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        SQL = SQL & "     IF LTRIM(RTRIM(@SchemaNames)) =''  " & vbCrLf
        SQL = SQL & "     BEGIN  " & vbCrLf
        SQL = SQL & "         SELECT @SchemaNames = '%'  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        SQL = SQL & "      IF CHARINDEX(',',@Tablenames) > 0   " & vbCrLf
        ' A comma list becomes a UNION of literal rows: 'tblSales,tblPurchase' turns into SELECT
        ' 'tblSales'as TblName UNION SELECT 'tblPurchase'. A single name gives a single SELECT.
        ' Schema names get the same treatment.
        SQL = SQL & "         SELECT @TableParamSQL = 'SELECT ''' + REPLACE(@Tablenames,',','''as TblName UNION SELECT ''') + ''''  " & vbCrLf
        SQL = SQL & "     ELSE  " & vbCrLf
        SQL = SQL & "         SELECT @TableParamSQL = 'SELECT ''' + @Tablenames + ''' as TblName '  " & vbCrLf
        SQL = SQL & "     IF CHARINDEX(',',@SchemaNames) > 0   " & vbCrLf
        SQL = SQL & "         SELECT @SchemaParamSQL = 'SELECT ''' + REPLACE(@SchemaNames,',','''as SchemaName UNION SELECT ''') + ''''  " & vbCrLf
        SQL = SQL & "     ELSE  " & vbCrLf
        SQL = SQL & "         SELECT @SchemaParamSQL = 'SELECT ''' + @SchemaNames + ''' as SchemaName '  " & vbCrLf
        ' Matches sys.tables against those rows with LIKE, so each entry is a pattern. For
        ' example, 'tbl%' selects every table whose name begins with tbl, in any schema matching
        ' the schema patterns.
        SQL = SQL & "         SELECT @TblSQL = 'SELECT SCh.NAME,T.NAME  " & vbCrLf
        SQL = SQL & "                             FROM SYS.TABLES T  " & vbCrLf
        SQL = SQL & "                             JOIN SYS.SCHEMAS SCh  " & vbCrLf
        SQL = SQL & "                                ON SCh.SCHEMA_ID = T.SCHEMA_ID  " & vbCrLf
        SQL = SQL & "                             JOIN (' + @TableParamSQL + ') tblsrc  " & vbCrLf
        SQL = SQL & "                              ON T.name LIKE tblsrc.tblname   " & vbCrLf
        SQL = SQL & "                             JOIN (' + @SchemaParamSQL + ') schemasrc  " & vbCrLf
        SQL = SQL & "                              ON SCh.name LIKE schemasrc.SchemaName'   " & vbCrLf
        SQL = SQL & "      INSERT INTO @CheckTableNames  " & vbCrLf
        SQL = SQL & "         (Schemaname,Tablename)  " & vbCrLf
        SQL = SQL & "         EXEC(@TblSQL)  " & vbCrLf
        ' When no table matches, the procedure prints a message and returns without a result set.
        SQL = SQL & "      IF NOT EXISTS(SELECT 1 FROM @CheckTableNames)  " & vbCrLf
        SQL = SQL & "     BEGIN     " & vbCrLf
        SQL = SQL & "         SELECT @ErrMsg = 'No tables are found in this database ' + DB_NAME() + ' for the specified filter'  " & vbCrLf
        SQL = SQL & "         PRINT @ErrMsg  " & vbCrLf
        SQL = SQL & "         RETURN  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        ' A non-blank collation must appear in sys.fn_helpcollations(), compared
        ' case-insensitively; otherwise the procedure prints a message and returns.
        SQL = SQL & "      IF LTRIM(RTRIM(@SearchCollation)) <> ''  " & vbCrLf
        SQL = SQL & "     BEGIN  " & vbCrLf
        SQL = SQL & "         IF NOT EXISTS (  " & vbCrLf
        SQL = SQL & "                     SELECT 1 FROM SYS.fn_helpcollations()  " & vbCrLf
        SQL = SQL & "                     WHERE UPPER(NAME) = UPPER(@SearchCollation)  " & vbCrLf
        SQL = SQL & "                  )  " & vbCrLf
        SQL = SQL & "         BEGIN   " & vbCrLf
        SQL = SQL & "                 SELECT @ErrMsg = 'Invalid Collation (' + @SearchCollation + ').Please specify a valid collation or specify Blank to work with Default Collation.'  " & vbCrLf
        SQL = SQL & "                 PRINT @ErrMsg  " & vbCrLf
        SQL = SQL & "                 RETURN  " & vbCrLf
        SQL = SQL & "         END  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        ' A blank search string makes the procedure print a message and return.
        SQL = SQL & "      IF LTRIM(RTRIM(@SearchStr)) =''  " & vbCrLf
        SQL = SQL & "     BEGIN  " & vbCrLf
        SQL = SQL & "          SELECT @ErrMsg = 'Please specify the search string in @SearchStr Parameter'  " & vbCrLf
        SQL = SQL & "         PRINT @ErrMsg  " & vbCrLf
        SQL = SQL & "         RETURN  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        SQL = SQL & "     ELSE  " & vbCrLf
        SQL = SQL & "     BEGIN   " & vbCrLf
        ' A doubled comma stands for a literal comma inside one value. 'a,,b' becomes
        ' 'a#DOUBLECOMMA#b', a single value later restored to 'a,b'. 'a,,,b' first becomes
        ' 'a,#DOUBLECOMMA#b' and so splits into 'a' and ',b'. The triple form is replaced first so
        ' the double-comma rule does not consume part of it.
        SQL = SQL & "         SELECT @SearchStr = REPLACE(@SearchStr,',,,',',#DOUBLECOMMA#')  " & vbCrLf
        SQL = SQL & "         SELECT @SearchStr = REPLACE(@SearchStr,',,','#DOUBLECOMMA#')  " & vbCrLf
        ' Quotes are doubled so that a value such as O'Neil stays inside the N'...' literal of the
        ' dynamic SELECT that splits the list.
        SQL = SQL & "         SELECT @SearchStr = REPLACE(@SearchStr,'''','''''')  " & vbCrLf
        ' Splits on the remaining commas into a UNION of N'' literals and runs it to fill
        ' @SearchStringTbl, one row per value.
        SQL = SQL & "          SELECT @SQL = 'SELECT N''' + REPLACE(@SearchStr,',','''as SearchString UNION SELECT ''') + ''''  " & vbCrLf
        SQL = SQL & "   INSERT INTO @SearchStringTbl  " & vbCrLf
        SQL = SQL & "         (SearchString)  " & vbCrLf
        SQL = SQL & "         EXEC(@SQL)  " & vbCrLf
        SQL = SQL & "          UPDATE @SearchStringTbl  " & vbCrLf
        SQL = SQL & "            SET SearchString = REPLACE(SearchString ,'#DOUBLECOMMA#',',')  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        SQL = SQL & "      INSERT INTO @SQLTbl  " & vbCrLf
        SQL = SQL & "     ( Tablename,WHEREClause)  " & vbCrLf
        SQL = SQL & "     SELECT QUOTENAME(SCh.name) + '.' + QUOTENAME(ST.NAME),  " & vbCrLf
        SQL = SQL & "             (  " & vbCrLf
        ' For each table, every char, varchar, nchar, nvarchar or text column is paired with every
        ' search value as "[Column] LIKE N'value' OR " plus a line feed, and FOR XML PATH('')
        ' joins these in column order. Two text columns and two values give four terms. Values are
        ' matched with LIKE, so a value without wildcards finds only whole-field matches. Quotes
        ' are doubled again here because the table holds the plain text once the splitting SELECT
        ' has run.
        SQL = SQL & "                 SELECT '[' + SC.Name + ']' + ' LIKE N''' + REPLACE(SearchSTR.SearchString,'''','''''') + ''' OR ' + CHAR(10)  " & vbCrLf
        SQL = SQL & "                   FROM SYS.columns SC  " & vbCrLf
        SQL = SQL & "                   JOIN SYS.types STy  " & vbCrLf
        SQL = SQL & "                     ON STy.system_type_id = SC.system_type_id  " & vbCrLf
        SQL = SQL & "                    AND STy.user_type_id =SC.user_type_id  " & vbCrLf
        SQL = SQL & "                   CROSS JOIN @SearchStringTbl SearchSTR  " & vbCrLf
        SQL = SQL & "                  WHERE STY.name in ('varchar','char','nvarchar','nchar','text')  " & vbCrLf
        SQL = SQL & "                    AND SC.object_id = ST.object_id  " & vbCrLf
        SQL = SQL & "                  ORDER BY SC.name  " & vbCrLf
        SQL = SQL & "                 FOR XML PATH('')  " & vbCrLf
        SQL = SQL & "             )  " & vbCrLf
        SQL = SQL & "       FROM  SYS.tables ST  " & vbCrLf
        SQL = SQL & "       JOIN @CheckTableNames chktbls  " & vbCrLf
        SQL = SQL & "         ON chktbls.Tablename = ST.name   " & vbCrLf
        SQL = SQL & "       JOIN SYS.schemas SCh  " & vbCrLf
        SQL = SQL & "         ON ST.schema_id = SCh.schema_id  " & vbCrLf
        SQL = SQL & "        AND Sch.name        = chktbls.Schemaname  " & vbCrLf
        ' SearchTMP itself is never searched, since it is the scratch table that each search
        ' writes into.
        SQL = SQL & "      WHERE ST.name <> 'SearchTMP'  " & vbCrLf
        SQL = SQL & "       GROUP BY ST.object_id, QUOTENAME(SCh.name) + '.' +  QUOTENAME(ST.NAME) ;  " & vbCrLf
        SQL = SQL & "       UPDATE @SQLTbl  " & vbCrLf
        ' Each WHERE clause ends in ' OR ' plus a line feed, which is five characters. The
        ' substring removes them before the clause is appended to SELECT * INTO SearchTMP.
        SQL = SQL & "          SET SQLStatement = 'SELECT * INTO SearchTMP FROM ' + Tablename + ' WHERE ' + substring(WHEREClause,1,len(WHEREClause)-5)       " & vbCrLf
        ' A table with no text columns gets a NULL WHERE clause, and therefore a NULL statement,
        ' and is removed here.
        SQL = SQL & "       DELETE FROM @SQLTbl  " & vbCrLf
        SQL = SQL & "        WHERE WHEREClause IS NULL  " & vbCrLf
        ' Processes one pending table per pass. TOP 1 has no ORDER BY, so the order in which
        ' tables are searched is not fixed.
        SQL = SQL & "     WHILE EXISTS (SELECT 1 FROM @SQLTbl WHERE ISNULL(Execstatus ,0) = 0)  " & vbCrLf
        SQL = SQL & "     BEGIN  " & vbCrLf
        SQL = SQL & "  SELECT TOP 1 @tmpTblname = Tablename , @SQL = SQLStatement  " & vbCrLf
        SQL = SQL & "           FROM @SQLTbl   " & vbCrLf
        SQL = SQL & "          WHERE ISNULL(Execstatus ,0) = 0  " & vbCrLf
        SQL = SQL & "          IF LTRIM(RTRIM(@SearchCollation)) <> ''  " & vbCrLf
        SQL = SQL & "          BEGIN  " & vbCrLf
        ' The collation is appended once, at the end of the statement, after its last LIKE term.
        SQL = SQL & "             SELECT @SQL = @SQL + CHAR(13) + ' COLLATE ' + @SearchCollation  " & vbCrLf
        SQL = SQL & "          END   " & vbCrLf
        SQL = SQL & "          IF @GenerateSQLOnly = 0  " & vbCrLf
        SQL = SQL & "          BEGIN  " & vbCrLf
        ' SELECT INTO needs a target table that does not exist yet, so the previous table's
        ' SearchTMP is dropped before each run.
        SQL = SQL & "              IF OBJECT_ID('SearchTMP','U') IS NOT NULL  " & vbCrLf
        SQL = SQL & "                 DROP TABLE SearchTMP      " & vbCrLf
        SQL = SQL & "             EXEC (@SQL)  " & vbCrLf
        ' A table with at least one matching row returns its own result set, with the source table
        ' name as the first column, and the search is then marked as having found something.
        SQL = SQL & "             IF EXISTS(SELECT 1 FROM SearchTMP)  " & vbCrLf
        SQL = SQL & "             BEGIN  " & vbCrLf
        SQL = SQL & "                 SELECT Tablename=@tmpTblname,* FROM SearchTMP  " & vbCrLf
        SQL = SQL & "                 SELECT @MatchFound = 1  " & vbCrLf
        SQL = SQL & "             END  " & vbCrLf
        SQL = SQL & "          END  " & vbCrLf
        SQL = SQL & "          ELSE  " & vbCrLf
        SQL = SQL & "          BEGIN  " & vbCrLf
        ' With @GenerateSQLOnly set, nothing runs. Each statement is printed under its table name
        ' with 'INTO SearchTMP' removed, which leaves a plain SELECT.
        SQL = SQL & "              PRINT REPLICATE('-',100)  " & vbCrLf
        SQL = SQL & "              PRINT @tmpTblname  " & vbCrLf
        SQL = SQL & "              PRINT REPLICATE('-',100)  " & vbCrLf
        SQL = SQL & "              PRINT replace(@SQL,'INTO SearchTMP','')  " & vbCrLf
        SQL = SQL & "          END  " & vbCrLf
        ' Marks the table as done so the WHILE loop moves on; the loop ends once every remaining
        ' table is marked.
        SQL = SQL & "          UPDATE @SQLTbl  " & vbCrLf
        SQL = SQL & "             SET Execstatus = 1  " & vbCrLf
        SQL = SQL & "           WHERE Tablename = @tmpTblname  " & vbCrLf
        SQL = SQL & "     END  " & vbCrLf
        ' @MatchFound stays 0 when nothing matched or when SQL was only generated, and in that
        ' case the no-match message is printed.
        SQL = SQL & "     IF @MatchFound = 0   " & vbCrLf
        SQL = SQL & "     BEGIN  " & vbCrLf
        SQL = SQL & "         SELECT @ErrMsg = 'No Matches are found in this database ' + DB_NAME() + ' for the specified filter'  " & vbCrLf
        SQL = SQL & "         PRINT @ErrMsg  " & vbCrLf
        SQL = SQL & "         RETURN  " & vbCrLf
        SQL = SQL & "     END      "
        ' CREATE PROCEDURE must be the only statement in its batch, which holds because the
        ' assembled string contains nothing else.
        cn.Execute(SQL)
        cn.Execute("DROP VIEW [VWBOARDRATE] ")
        ' Picks the latest board rate per item, batch and cost centre. M finds the greatest
        ' invdate plus invtime, combined as datetimes, for each key. N lists every entry with the
        ' same combined value, and joining the two on key and time keeps only the rates of the
        ' newest entry. Entries at 09:00 and 14:00 for one key give the 14:00 rates. Two entries
        ' with exactly the same date and time both appear.
        cn.Execute("Create VIEW [dbo].[VWBOARDRATE] AS SELECT   m.ItemId,m.BatchUnique,M.CCID,M.Invdate as Invdate ,N.Srate1,N.Srate2,N.Srate3,N.Srate4,N.Srate5,N.MrP from (  (  select   B1.itemid,B1.BatchUnique,A1.CCID as CCID, max((CAST(a1.invdate AS DATETIME) + CAST(a1.invtime AS DATETIME))) as Invdate , NULL as Srate1 , NULL  as Srate2 , NULL  as Srate3 , NULL  As Srate4, NULL as Srate5 , NULL As Mrp  from tblBoardRateMaster A1, tblBoardRatedETAIL B1 where A1.Invid = B1.invid group by B1.itemid,B1.BatchUnique,A1.CCID)  M  inner join   (select  b2.ItemID as ItemId,B2.BatchUnique, A2.CCiD as CCID ,(CAST(A2.invdate AS DATETIME) + CAST(A2.invtime AS DATETIME)) as Invdate ,B2.Srate1  , B2.Srate2,B2.Srate3,B2.Srate4,B2.Srate5, B2.MRP from  tblBoardRateMaster A2 ,  tblBoardRatedETAIL B2 where A2.Invid = B2.invid )  N on M.Invdate = N.Invdate and M.ItemId = N.ItemId and M.CCID= N.CCID and M.BatchUnique = N.BatchUnique)")

        cn.Execute("Drop FUNCTION [dbo].[FNGETWACRATE] ")
        ' Returns the WACrate of the latest tblStockAvgPerday entry for the item, batch and cost
        ' centre dated on or before @Vchdate. The variable is set to 0 first, and a SELECT that
        ' finds no row leaves it unchanged, so a date before the first entry returns 0. With
        ' entries at 40 and later 42, a date between them returns 40.
        cn.Execute("Create FUNCTION [dbo].[FNGETWACRATE] (@ItemID Numeric ,@batchunique VARCHAR(50),@CCID Numeric ,@Vchdate Datetime  )  RETURNS Float  as   begin    declare @WACrateRt as Float   set @WACrateRt = 0     SELECT TOP (1)  @WACrateRt = WACrate   FROM   dbo.tblStockAvgPerday   WHERE  (BatchUnique = @batchunique) and (itemId =@ItemID)  and (CCID=@CCID) AND (VchDate <= @Vchdate)   ORDER BY VchDate DESC     return (@WACrateRt)     end ")

        cn.Execute("Drop FUNCTION [dbo].[FNGETWACRateTaxInclusive] ")
        ' Performs the same lookup as FNGETWACRATE over WACRateTaxInclusive: the latest per-day
        ' value on or before @Vchdate, or 0 when there is none.
        cn.Execute("Create FUNCTION [dbo].[FNGETWACRateTaxInclusive] (@ItemID Numeric ,@batchunique VARCHAR(50),@CCID Numeric ,@Vchdate Datetime  )  RETURNS Float  as   begin    declare @WACRateTaxInclusiveRt as Float   set @WACRateTaxInclusiveRt = 0     SELECT TOP (1)  @WACRateTaxInclusiveRt = WACRateTaxInclusive   FROM   dbo.tblStockAvgPerday   WHERE  (BatchUnique = @batchunique) and (itemId =@ItemID)  and (CCID=@CCID) AND (VchDate <= @Vchdate)   ORDER BY VchDate DESC     return (@WACRateTaxInclusiveRt)     end ")

        cn.Execute(" drop VIEW [dbo].[MyStockHistory] ")
        ' Gives each history row the average cost of its base batch, item and cost centre from
        ' tblStockAvgPerday. That is the latest entry dated on or before the movement or, when
        ' none exists, the earliest entry dated on or after it. With entries on day 5 at 40 and
        ' day 9 at 42, movements on days 3, 7 and 10 get 40, 40 and 42. The tax-inclusive rate
        ' follows the same rule. Cancelled rows are excluded and NULL piece totals read as 0.
        ' BASEMRP comes from tblItemStockBaseRate, and the query fails if a batch has two such
        ' rows.
        cn.Execute(" CREATE VIEW [dbo].[MyStockHistory]  AS SELECT        ID, VchDate, RefId, ItemID, QtyIN, QtyOut, BatchCode, BatchUnique, Expiry, VchTypeID, CCID, Prate, Srate, CRate, CRateTaxInclusive, MRP, GodownID, STOCKHISID, Slno, CartonQtyIn, PackQtyIn, PieceQtyIn, CartonQtyOut, PackQtyOut,   PieceQtyOut, ISNULL(TotalPieceQtyIn, 0) AS TotalPieceQtyIn, ISNULL(TotalPieceQtyOut, 0) AS TotalPieceQtyOut, BaseBatchUnique, BaseBatchCrate, BaseBatchCrateTaxInclusive, Vchtype,uNIQUEID ,   
                    (case when (SELECT        TOP (1) WACrate               FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC) IS NULL  then  (SELECT        TOP (1) WACrate               FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate >= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate asc )  else  (SELECT        TOP (1) WACrate              FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC)  end ) AS BaseWACrate ,
                    (case when (SELECT        TOP (1) WACrateTaxInclusive   FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC) IS NULL  then  (SELECT        TOP (1) WACrateTaxInclusive   FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate >= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate asc )  else  (SELECT        TOP (1) WACrateTaxInclusive  FROM            dbo.tblStockAvgPerday   WHERE        (dbo.tblStockAvgPerday.BatchUnique = dbo.tblItemHistory.BaseBatchUnique) and (dbo.tblStockAvgPerday.itemId =dbo.tblItemHistory.ItemId)  and (dbo.tblStockAvgPerday.CCID=dbo.tblItemHistory.CCID) AND (dbo.tblStockAvgPerday.VchDate <= dbo.tblItemHistory.VchDate)   ORDER BY dbo.tblStockAvgPerday.VchDate DESC)  end ) AS BaseWACrateTaxInclusive,
                    ( select  BASEMRP from tblItemStockBaseRate where  tblItemStockBaseRate.BASEbatchunique =  dbo.tblItemHistory.BaseBatchUnique and itemid =  dbo.tblItemHistory.itemId ) as  BASEMRP FROM            dbo.tblItemHistory  where isnull(blncancel,0) = 0  ")

        cn.Execute("drop FUNCTION [dbo].[GetTaxPer] ")
        ' Returns the IGSTTaxPer of the item's HSN detail with the latest EffectiveDate on or
        ' before @EffDate. An HSN code at 12 that later changes to 18 therefore returns 12 for a
        ' date before the change. The value starts at 0 and stays 0 when the item is inactive, has
        ' no HSN code or has no detail in effect yet.
        cn.Execute("create FUNCTION [dbo].[GetTaxPer] (@ItemID Numeric ,@EffDate datetime)  RETURNS Float  as    begin  declare @TaxPer as Float   SET  @TaxPer = 0    select top 1 @TaxPer = t.IGSTTaxPer from tblitemmaster I left join tblHSNCode H on h.HSNID = i.HSNID  inner join tblHSNCodeDetail D on D.hsnid = h.hsnid inner join tbltaxclass t on t.TaxClassID = d.TaxClassID  where i.itemid =@ItemID  and D.EffectiveDate < =@EffDate and I.ActiveStatus = 1   order by d.EffectiveDate desc    return (@TaxPer)       End ")

        cn.Execute("drop FUNCTION [dbo].[GetTaxPerSlab] ")
        ' Performs the same lookup as GetTaxPer but returns the detail's slabtaxstring, and an
        ' empty string when no detail applies.
        cn.Execute("create FUNCTION [dbo].[GetTaxPerSlab] (@ItemID Numeric ,@EffDate datetime)  RETURNS varchar(100)  as    begin  declare @slabstring as varchar(100)   SET  @slabstring = ''    select top 1 @slabstring = d.slabtaxstring from tblitemmaster I left join tblHSNCode H on h.HSNID = i.HSNID  inner join tblHSNCodeDetail D on D.hsnid = h.hsnid inner join tbltaxclass t on t.TaxClassID = d.TaxClassID  where i.itemid =@ItemID  and D.EffectiveDate < =@EffDate and I.ActiveStatus = 1   order by d.EffectiveDate desc    return (@slabstring)       End ")

        cn.Execute("Drop PROCEDURE  [dbo].[CheckIntegrityofInvAmount]")
        ' Compares an invoice's line total, its header NetAmount and its cash-type ledger
        ' postings, allowing a gap of up to 1. @TableName picks the table pair. AccAmount sums
        ' debit minus credit on voucher lines for the listed ledgers, flags and groups, ignoring
        ' the listed narrations. Under 'Accounts' or 'Both', a line total of 1000.40, a NetAmount
        ' of 1000.00 and postings of 999.90 pass, since both gaps are at most 1; postings of
        ' 998.00 fail with @Correct 0. The result is also returned as a one-row result set.
        cn.Execute("create PROCEDURE  [dbo].[CheckIntegrityofInvAmount] (@InvID int ,@VchTypeID int,@TableName Varchar(50), @CheckType Varchar(50), @Correct int OUTPUT )  AS  BEGIN      declare @TotalAmount float   declare @INVAmount Float   Declare @AccAmount Float  Declare @StockQty  Float Declare @InvQty Float  Declare @NetAmount  Float  Set @Correct = 1   if @TableName = 'Sale'   begin    select @TotalAmount =Isnull(round( abs(sum(INetAmount)),2),0) from  tblsalesitem where invid = @Invid      Select @InvAmount = Isnull(round(Sum(abs(BillAmt)),2),0) from tblsales where invid = @InvID  and Vchtypeid = @VchTypeID    select @InvQty = round(sum(abs(Isnull(qty,0)))+ Sum(abs(isnull(Free, 0))) ,3) from  tblsalesitem where invid = @Invid    Select @NetAmount = Isnull(round(Sum(abs(NetAmount)),2),0) from tblsales where invid = @InvID  and Vchtypeid = @VchTypeID    end  if @TableName = 'Purchase'   begin    select @TotalAmount = Isnull(round( abs(sum(INetAmount)),2),0) from  tblPurchaseitem where invid = @Invid      Select @InvAmount = Isnull(round( Sum(BillAmt),2),0) from tblPurchase where invid = @InvID  and Vchtypeid = @VchTypeID      select @InvQty = round( sum(Isnull(qty,0))+ Sum(isnull(Free, 0)),3) from  tblPurchaseitem where invid = @Invid      Select @NetAmount = Isnull(round( Sum(NetAmount ),2),0) from tblPurchase where invid = @InvID  and Vchtypeid = @VchTypeID  end  if @TableName = 'Order'   begin    select @TotalAmount = Isnull(round(abs(sum(INetAmount)),2),0) from  tblOrderitem where invid = @Invid      Select @InvAmount = Isnull(round(Sum(BillAmt),2),0) from tblOrder where invid = @InvID  and Vchtypeid = @VchTypeID     select @InvQty = round(sum(Isnull(qty,0))+ Sum(isnull(Free, 0)) ,3)from  tblOrderitem where invid = @Invid     Select @NetAmount = Isnull(round(Sum(NetAmount),2),0) from tblOrder where invid = @InvID  and Vchtypeid = @VchTypeID     end  if @TableName = 'Notes'   begin    select @TotalAmount = Isnull(round(abs(sum(INetAmount)),2),0) from  tblStockJournalitem where invid = @Invid      Select @InvAmount = Isnull(round(Sum(BillAmt),2),0) from tblStockJournal where invid = @InvID  and Vchtypeid = @VchTypeID      select @InvQty = round(sum(Isnull(qty,0))+ Sum(isnull(Free, 0)),3) from  tblStockJournalitem where invid = @Invid     Select @NetAmount = Isnull(round(Sum(NetAmount),2),0) from tblStockJournal where invid = @InvID  and Vchtypeid = @VchTypeID    end  if @TableName = 'Accounts'   begin    select @TotalAmount = Isnull(round(abs(sum(INetAmount)),2),0) from  tblAccVoucherItem where invid = @Invid      Select @InvAmount = Isnull(round(Sum(BillAmt) ,2),0)from tblAccVoucher where invid = @InvID  and Vchtypeid = @VchTypeID     Select @NetAmount =Isnull(round( Sum(NetAmount ),2),0) from tblAccVoucher where invid = @InvID  and Vchtypeid = @VchTypeID    end     Select @AccAmount = Isnull(round(Sum(AmountD)-Sum(amountc),2),0) from tblvoucher, tblledger where tblvoucher.drlid=tblledger.lid and (lid=3 or lid=4 or lid=100 or lid=101 or isnull(blnBank,0)=1 or isnull(blnWallet,0)=1 or isnull(blnCoupon,0)=1 or AccountGroupID in (10,11)) and refid = @invId and VchtypeId = @VchTypeID  and  UserNarration not in ( 'CREDITPAYMENT','CARDPAYMENT','ROUNDOFF', 'CARDPAYMENT'  , 'QUICKRECEIPT','AGENTCOMMISSION','AGENTCOMMISSION','CASHDISCOUNT','OTHEREXPENSE','EXTRA COST')  if @checkType = 'Integrity' begin if(abs(@TotalAmount) <> abs(@NetAmount))  begin if ( abs(@AccAmount) - abs(@TotalAmount) ) > 1 or (  abs(@TotalAmount) - abs(@AccAmount) ) > 1    begin    set @Correct = 0   end   else   begin   set @Correct = 1   end   end  else begin set @Correct = 1   end  end     if @CheckType = 'Accounts' or  @CheckType = 'Both' begin if(abs(@TotalAmount) = abs(@NetAmount))   begin   if(abs(@AccAmount) = abs(@TotalAmount))   begin    set @Correct = 1   end    else   begin  if ( abs(@AccAmount) - abs(@TotalAmount) ) > 1 or (  abs(@TotalAmount) - abs(@AccAmount) ) > 1    begin    set @Correct = 0   end   else   begin   set @Correct = 1   end   end   end  else   if  ( abs(@TotalAmount) - abs(@NetAmount) ) > 1 or (  abs(@NetAmount) - abs(@TotalAmount) ) > 1    begin   set @Correct = 0  end   else   begin    if(abs(@AccAmount) = abs(@TotalAmount))      begin  set @Correct = 1   end   else   begin    if ( abs(@AccAmount) - abs(@TotalAmount) ) > 1 or (  abs(@TotalAmount) - abs(@AccAmount) ) > 1   begin    set @Correct = 0    end    else    begin   set @Correct = 1   end   end  end   end if @CheckType = 'Stock' or  @CheckType = 'Both' begin      Select @StockQty = round(Sum(abs(Isnull(Qtyin,0))) + Sum(abs(Isnull(QtyOut,0))),3)  from tblItemHistory where refid = @invid and blncancel=0 and vchtypeId = @vchtypeid if  @Correct = 1  Begin if(abs(@StockQty) = abs(@InvQty))  begin   set @Correct = 1   End  else    Begin    if ( @StockQty - @InvQty ) < 1 or (  @InvQty - @StockQty ) < 1    Begin set @Correct = 1   End  Else begin   set @Correct = 0  end    End  End     end SELECT  @Correct  AS N'@Correct'  END ")

        cn.Execute("Drop  PROCEDURE  [dbo].[CheckIntegrityonDelete]")
        ' Returns 1 only when no rows are left for the invoice. Any remaining row in the item
        ' table, the header table, live tblItemHistory, tblvoucher or tblvoucherMaster gives 0.
        ' Counts that a branch does not set stay NULL and never compare greater than 0, so an
        ' unrecognised @TableName returns 1. The value is returned both in @Correct and as a
        ' one-row result set.
        cn.Execute("cREATE  PROCEDURE  [dbo].[CheckIntegrityonDelete] (@InvID int ,@VchTypeID int,@TableName Varchar(50),@Correct int OUTPUT )  AS   BEGIN      declare @recordCountMaster int  declare @recordCountItem int  declare @recordCountHistory int  declare @recordCountAccount int  declare @recordCountVoucherMaster int  if @TableName = 'Sale'   begin    select @recordCountItem= count(*) from tblsalesitem where invid = @Invid    Select @recordCountMaster= count(*) from tblsales where invid = @InvID  and Vchtypeid = @VchTypeID   Select @recordCountHistory= count(*) from tblItemHistory where refid = @InvID  and Vchtypeid = @VchTypeID and isnull(blncancel , 0) = 0    select @recordCountAccount= count(*) from tblvoucher where refid = @invId and VchtypeId = @VchTypeID   select @recordCountVoucherMaster= count(*) from tblvoucherMaster where refid = @invId and VchtypeId = @VchTypeID  end   if @TableName = 'Purchase'    begin    select @recordCountItem= count(*) from tblPurchaseitem where invid = @Invid      Select @recordCountMaster= count(*) from tblPurchase where invid = @InvID  and Vchtypeid = @VchTypeID     Select @recordCountHistory= count(*) from tblItemHistory where refid = @InvID  and Vchtypeid = @VchTypeID and isnull(blncancel , 0) = 0  select @recordCountAccount= count(*) from tblvoucher where refid = @invId and VchtypeId = @VchTypeID   select @recordCountVoucherMaster= count(*) from tblvoucherMaster where refid = @invId and VchtypeId = @VchTypeID   end    if @TableName = 'Order'   begin      Select @recordCountItem= count(*) from tblOrderitem where invid = @Invid       Select @recordCountMaster= count(*) from tblOrder where invid = @InvID  and Vchtypeid = @VchTypeID   Select @recordCountHistory= count(*) from tblitemHistory where refid = @InvID  and Vchtypeid = @VchTypeID and isnull(blncancel , 0) = 0   select @recordCountAccount= count(*) from tblvoucher where Refid = @invId and VchtypeId = @VchTypeID    select @recordCountVoucherMaster= count(*) from tblvoucherMaster where refid = @invId and VchtypeId = @VchTypeID    end    if @TableName = 'Notes'   begin    select @recordCountItem= count(*) from tblStockJournalitem where invid = @Invid      Select @recordCountMaster= count(*) from tblStockJournal where invid = @InvID  and Vchtypeid = @VchTypeID   Select @recordCountHistory= count(*) from tblitemHistory where refid = @InvID  and Vchtypeid = @VchTypeID and isnull(blncancel , 0) = 0   select @recordCountAccount= count(*) from tblvoucher where RefId = @invId and VchtypeId = @VchTypeID    select @recordCountVoucherMaster= count(*) from tblvoucherMaster where refid = @invId and VchtypeId = @VchTypeID    end   if @TableName = 'Accounts'   begin   select @recordCountItem= count(*) from tblAccVoucherItem where invid = @InvID      select @recordCountAccount= count(*) from tblAccVoucher where invid = @InvID  and Vchtypeid = @VchTypeID  select @recordCountAccount= count(*) from tblvoucher where RefId = @invId and VchtypeId = @VchTypeID    select @recordCountVoucherMaster= count(*) from tblvoucherMaster where refid = @invId and VchtypeId = @VchTypeID    end   if @recordCountItem > 0  or @recordCountMaster > 0 or @recordCountHistory > 0 or @recordCountAccount > 0  or @recordCountVoucherMaster > 0  begin  set @Correct = 0  end  else  begin  set @Correct = 1  end  SELECT  @Correct  AS N'@Correct'    END ")

        cn.Execute("Drop View VwChequeRegister ")
        ' Returns one row per voucher line of parent types 7 to 10 that has a non-blank cheque
        ' number. The credit ledger name comes from the header's ACCLedgerID and the debit ledger
        ' name from the line's LId, both through subqueries that give NULL when the ledger is
        ' missing. The joins to voucher type, state and cost centre are inner. AnyWhere is NULL
        ' when any of its concatenated parts is NULL under the default setting.
        cn.Execute("Create View [dbo].[VwChequeRegister] as select tblAccVoucher.InvId as Id , tblAccVoucher.VchTypeId, ParentId, InvDate As [Inv Date], ChequeDate As [Cheque Date] , Invno As [Inv no] , tblAccVoucher.CCID, CCNAME As Costcentre , tblVchtype.VchType, (Select LName from tblledger where  tblledger.LID = tblAccVoucher.ACCLedgerID  ) As [Credit ledger] , (Select LName from tblledger where  tblledger.LID = tblAccVoucherItem.LId) As [Debit ledger] , TaxAmt, Grossamt, BillAmt As [Bill amount],Cancelled ,Status,Chequeno As [Cheque no],BankName As [Bank name],tblAccVoucher.UserNarration As [User narration] ,  CAST( InvNo  As VARCHAR(50))+CAST(CCNAME As VARCHAR(50))+CAST(ChequeNo As VARCHAR(50))+CAST(BankName As VARCHAR(50))+cast(tblAccVoucher.UserNarration As Varchar(500)) + cast( (Select LName from tblledger where  tblledger.LID = tblAccVoucher.ACCLedgerID  ) As Varchar(500)) + cast( (Select LName from tblledger where  tblledger.LID = tblAccVoucherItem.LId) As Varchar(500) ) As AnyWhere from  tblAccVoucher, tblAccVoucherItem , Tblvchtype ,tblStates , tblCostCentre   where tblAccVoucher.VchtYpeid = Tblvchtype.VchTyPeId And tblAccVoucher.Invid = tblAccVoucherItem.invid  And tblAccVoucher.cciD = tblCostCentre.CCID And tblstates.StateId = tblAccVoucher.stateID    And ParentId In (7,8,9,10) And ChequeNo <> '' ")
        ' Runs last, once every statement after End Try has completed, whether or not the Try
        ' block ended in its Catch.
        mdlMain.NotifyIcon("Views Creation", "Database is Upgraded for Views", 5000)
    End Sub
End Class
