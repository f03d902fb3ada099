' Rebuilds the reporting views of the SQL Server database by dropping and recreating them through
' one sqlControl instance, one group of views per entry in a fixed list of names. The single
' routine maps each name to a base table to read (strViewFor) and a stem for the view names to
' write (strTypeFor), then picks a branch that issues the matching CREATE VIEW texts. Each drop
' sits in its own Try so a missing view is ignored, while a failed create ends the whole run in
' the outer handler. Some views select from views created earlier in the same branch, so statement
' order within a branch matters.
Imports System.ComponentModel
Imports Google.Apis.Drive.v3
Imports System.Xml.Serialization

Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Imports System.Math
Imports System.Security.Cryptography
Imports System.Windows.Forms.DataVisualization.Charting
Imports BarcodeFree.BarcodeControl
Imports System.Net.NetworkInformation
Imports System.Net.Mail
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.Script.Serialization
Imports System.Net.WebRequestMethods


Partial Public Class frmCommandWindow
    Inherits Form

#Region "Upgradation"

    ''' <summary>
    ''' Takes no arguments and returns nothing; its effects are on the database schema, plus a call
    ''' to mdlMain.NotifyIcon at the end. Every view is dropped before it is created, so a second
    ''' run on an upgraded database leaves the same set of views, and a first run on a database with
    ''' none of them also works. Each CREATE succeeds only if the underlying tables (tblSales,
    ''' tblOrder, tblAccVoucher, tblStockJournal, tblrepacking and their item tables) have every
    ''' column the view text names; one missing column makes that create fail.
    ''' </summary>
    Private Sub CreatingReportViews()
        ' The outer Try wraps the whole loop. An exception from any CREATE VIEW, which is not
        ' guarded the way the drops are, lands in the empty handler at the end. The remaining
        ' names in the list are then skipped, views already rebuilt stay as they are, the view
        ' dropped just before the failing create stays missing, and no notification is shown. The
        ' caller gets no sign of the failure.
        Try
            ' One sqlControl serves every drop and create in the method, so the setting made on it
            ' just below holds for all of them.
            Dim sql As New sqlControl
            ' strViewFor is spliced into base table names as "dbo.tbl" & strViewFor, and into the
            ' alias of the second subquery of the older day book summaries. For example,
            ' "StockJournal" gives dbo.tblStockJournal and the alias StockJournal_1; "Order" gives
            ' dbo.tblOrder.
            Dim strViewFor As String
            ' strTypeFor is spliced into the names of the views being written: the header view
            ' itself, strTypeFor & "Item", and "vw" & strTypeFor followed by "Filter",
            ' "DayBookSummary", "DayBookDetailGST" or "SalesAndReturn", depending on the branch.
            ' "Repacking" gives RepackingItem and vwRepackingFilter; "Orders" gives OrdersItem and
            ' vwOrdersDayBookSummary.
            Dim strTypeFor As String
            ' The order of this array is the order of the rebuild. "SalesOrder" and
            ' "PurchaseOrder" both map to the same table and the same view names, so the Orders
            ' views are built on the first of them and then dropped and built again with identical
            ' text on the second; the end state is what one pass gives. "Accounts" has a branch of
            ' its own that uses neither mapped variable.
            Dim strTables() As String = {"Sales", "Purchase", "Ordenal", "SalesOrder", "PurchaseOrder", "Accounts", "Repacking", "StockTransfer"}
            ' Set before the first Execute so that it is in force for every drop and create issued
            ' below.
            sql.ShowExceptionAutomatically = False

            ' UBound returns the last index, 7 for these eight names, so i runs from 0 through 7
            ' and each name is handled once, in array order.
            For i = 0 To UBound(strTables)
                ' The Accounts views read tblAccVoucher and tblAccVoucherItem with literal names;
                ' strViewFor and strTypeFor are assigned only in the Else branch and are not used
                ' here.
                If strTables(i) = "Accounts" Then

                    ' Each DROP VIEW is wrapped in its own Try with an empty Catch so that a view
                    ' that does not exist yet, as on a first run, does not stop the rebuild. The
                    ' same pattern precedes every create below.
                    Try
                        ' The drop is needed because CREATE VIEW fails when a view of that name
                        ' already exists; without it, a second run would reach the outer handler
                        ' at the first create and rebuild nothing.
                        sql.Execute("drop view VWACCOUNTS")
                    Catch ex As Exception

                    End Try
                    ' VWACCOUNTS returns one row per voucher header, joined to employee, user,
                    ' cost centre, state, ledger, voucher type and tax mode. Every join is INNER,
                    ' so a voucher whose SalesManID, UserID, CCID, StateID, LedgerId, VchTypeID or
                    ' TaxModeID has no matching master row is left out. BillType shows 'Regular
                    ' Sales' where billtype is an empty string; a NULL billtype does not match the
                    ' WHEN '' arm of the simple CASE and stays NULL. TaxAmt appears twice, as VAT
                    ' and as TaxAmt, with the same value.
                    sql.Execute("CREATE VIEW [dbo].[VWACCOUNTS] AS SELECT        dbo.tblCostCentre.CCID AS Expr1, dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, dbo.tblEmployee.Name AS SalesMan, dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, dbo.tblStates.State, 
                         dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblTaxMode.TaxModeID, dbo.tblLedger.LID, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, dbo.tblVchType.ParentID, 
                         dbo.tblAccVoucher.InvId, dbo.tblAccVoucher.InvNo, 
                         dbo.tblAccVoucher.Prefix, dbo.tblAccVoucher.InvDate, dbo.tblAccVoucher.VchType, dbo.tblAccVoucher.DebitCredit, dbo.tblAccVoucher.ACCLedgerID, dbo.tblAccVoucher.LedgerId, dbo.tblAccVoucher.GrossAmt, 
                         
                         dbo.tblAccVoucher.TaxAmt as VAT,dbo.tblAccVoucher.BlnHold as BlnHold, dbo.tblAccVoucher.TaxAmt as TaxAmt, dbo.tblAccVoucher.BillAmt, dbo.tblAccVoucher.Cancelled, dbo.tblAccVoucher.SalesManID, dbo.tblAccVoucher.Taxable, dbo.tblAccVoucher.NonTaxable, dbo.tblAccVoucher.VchTypeID, 
                         dbo.tblAccVoucher.CCID, dbo.tblAccVoucher.PartyAddress, dbo.tblAccVoucher.NetAmount, dbo.tblAccVoucher.BillTime AS INVTIME, dbo.tblAccVoucher.StateID AS Expr2, dbo.tblAccVoucher.GSTType,isnull(dbo.tblAccVoucher.SystemName,'') as Systemname, dbo.tblAccVoucher.CGSTTotal, 
                         
                         dbo.tblAccVoucher.SGSTTotal, dbo.tblAccVoucher.IGSTTotal, case dbo.tblAccVoucher.billtype when '' then 'Regular Sales' else dbo.tblAccVoucher.billtype end as BillType, dbo.tblAccVoucher.EffectiveDate, dbo.tblAccVoucher.MobileNo, dbo.tblAccVoucher.Email, dbo.tblAccVoucher.TaxType, 
                         dbo.tblAccVoucher.QtyTotal, dbo.tblAccVoucher.REconciled, dbo.tblAccVoucher.Status, dbo.tblAccVoucher.ChequeNo, dbo.tblAccVoucher.BankName, dbo.tblAccVoucher.PartyGSTIN, dbo.tblAccVoucher.TaxModeID AS Expr3, 
                         dbo.tblAccVoucher.Party
FROM            dbo.tblAccVoucher INNER JOIN 
                                               dbo.tblEmployee ON dbo.tblAccVoucher.SalesManID = dbo.tblEmployee.EmpID INNER JOIN
                         dbo.tblUserMaster ON dbo.tblAccVoucher.UserID = dbo.tblUserMaster.UserID INNER JOIN
                         dbo.tblCostCentre ON dbo.tblAccVoucher.CCID = dbo.tblCostCentre.CCID INNER JOIN
                         dbo.tblStates ON dbo.tblAccVoucher.StateID = dbo.tblStates.StateId INNER JOIN
                         dbo.tblLedger ON dbo.tblAccVoucher.LedgerId = dbo.tblLedger.LID INNER JOIN
                         dbo.tblVchType ON dbo.tblAccVoucher.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN
                         dbo.tblTaxMode ON dbo.tblAccVoucher.TaxModeID = dbo.tblTaxMode.TaxModeID")

                    ' VWACCOUNTSDETAIL does not select from VWACCOUNTS, so the order of these two
                    ' rebuilds could change, but each drop must still come before its own create.
                    Try
                        sql.Execute("drop view VWACCOUNTSDETAIL")
                    Catch ex As Exception

                    End Try
                    ' VWACCOUNTSDETAIL gives one row per voucher item line, joining
                    ' tblAccVoucherItem on InvId. AccLedgerName and LedgerName come from
                    ' correlated subqueries on tblledger, keyed by the header's ACCLedgerID and
                    ' the item's LID, so each row names both ledgers. tblHSNCode is the only LEFT
                    ' OUTER JOIN: a ledger with no HSN match keeps its rows, with HSNCODE, HSNID
                    ' and TaxClassID NULL. A voucher lacking a state, ledger or voucher type row
                    ' is dropped by the INNER joins. Item tax amounts are renamed CGST, SGST and
                    ' IGST, and INetAmount is renamed NetAmount.
                    sql.Execute("CREATE VIEW [dbo].[VWACCOUNTSDETAIL] AS 
 SELECT        dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, dbo.tblVchType.ParentID, dbo.tblAccVoucher.InvId, dbo.tblAccVoucher.InvNo, dbo.tblAccVoucher.Prefix, dbo.tblAccVoucher.InvDate, dbo.tblAccVoucher.DebitCredit, 
                         dbo.tblAccVoucher.ACCLedgerID, isnull(dbo.tblAccVoucher.SystemName , '' ) as Systemname, (select LName from tblledger O where o.Lid =tblAccVoucher.ACCLedgerID ) as AccLedgerName  ,  dbo.tblAccVoucher.TaxModeID, 
                         (select LName from tblledger n where n.Lid =tblAccVoucherItem.LID ) as LedgerName  , dbo.tblAccVoucher.LedgerId, dbo.tblAccVoucher.Party, dbo.tblAccVoucher.TaxAmt, dbo.tblAccVoucher.GrossAmt, dbo.tblAccVoucher.BillAmt, 
                         dbo.tblAccVoucher.Cancelled, dbo.tblAccVoucher.SalesManID, dbo.tblAccVoucher.Taxable, dbo.tblAccVoucher.NonTaxable, dbo.tblAccVoucher.VchTypeID, dbo.tblAccVoucher.CCID, dbo.tblAccVoucher.PartyAddress, 
                         dbo.tblAccVoucher.UserID,dbo.tblAccVoucher.BlnHold as BlnHold, dbo.tblAccVoucher.CashDiscount, dbo.tblAccVoucher.BillTime, dbo.tblAccVoucher.StateID, dbo.tblAccVoucher.GSTType, dbo.tblAccVoucher.CGSTTotal, 
                         dbo.tblAccVoucher.SGSTTotal, dbo.tblAccVoucher.IGSTTotal, dbo.tblAccVoucher.PartyGSTIN, case dbo.tblAccVoucher.billtype when '' then 'Regular Sales' else dbo.tblAccVoucher.billtype end as BillType, dbo.tblAccVoucher.EffectiveDate, 
                         dbo.tblAccVoucher.MobileNo, dbo.tblAccVoucher.Email, dbo.tblAccVoucher.QtyTotal, dbo.tblAccVoucher.Status, dbo.tblAccVoucher.ChequeNo, dbo.tblAccVoucher.BankName, dbo.tblLedger.LName, dbo.tblLedger.LAliasName, dbo.tblAccVoucherItem.Qty, dbo.tblAccVoucherItem.TaxPer, 
                         dbo.tblAccVoucherItem.TaxAmount, dbo.tblAccVoucherItem.CGSTTaxAmt AS CGST, dbo.tblAccVoucherItem.SGSTTaxAmt AS SGST, dbo.tblAccVoucherItem.IGSTTaxAmt AS IGST, dbo.tblAccVoucherItem.INetAmount AS NetAmount, 
                         dbo.tblStates.State, dbo.tblHSNCode.HSNID, dbo.tblAccVoucherItem.CGSTTaxPer, dbo.tblAccVoucherItem.SGSTTaxPer, dbo.tblAccVoucherItem.IGSTTaxPer
FROM            dbo.tblAccVoucher INNER JOIN 
                         dbo.tblVchType ON dbo.tblAccVoucher.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN 
                         dbo.tblAccVoucherItem ON dbo.tblAccVoucher.InvId = dbo.tblAccVoucherItem.InvID INNER JOIN
                         dbo.tblLedger ON dbo.tblAccVoucher.LedgerId = dbo.tblLedger.LID INNER JOIN
                         dbo.tblStates ON dbo.tblAccVoucher.StateID = dbo.tblStates.StateId LEFT OUTER JOIN
                         dbo.tblHSNCode ON dbo.tblLedger.HSNID = dbo.tblHSNCode.HSNID")

                    ' VWACCOUNTSSUMMARY reads only tblAccVoucher and tblVchType, so it does not
                    ' depend on the two views just rebuilt.
                    Try
                        sql.Execute("drop view VWACCOUNTSSUMMARY")
                    Catch ex As Exception

                    End Try

                    ' Aggregates vouchers per InvDate, ParentID and voucher type, summing each
                    ' money column and rounding to three decimals. InvNo is a range. The first
                    ' subquery groups that day's vouchers of the same type by AutoNum and Prefix.
                    ' Inside a group holding a single AutoNum, MIN(AutoNum) is that AutoNum, so
                    ' HAVING keeps every group, and TOP (1) with ORDER BY AutoNum picks the
                    ' lowest. The second subquery, with DESC, picks the highest. With prefix "J"
                    ' and AutoNums 4, 5 and 9 on one date, InvNo is "J4-J9".
                    sql.Execute("CREATE VIEW [dbo].[VWACCOUNTSSUMMARY] AS 
Select  v.VchType, h.InvDate As Date, 
                            (SELECT        TOP (1) Prefix + CAST(AutoNum AS varchar(10)) AS Expr1 
                               From dbo.tblAccVoucher 
                               Where (InvDate = h.InvDate) And (VchTypeID = h.VchTypeID) 
                               Group By AutoNum, Prefix 
                               HAVING(AutoNum = MIN(AutoNum)) 
                        ORDER BY AutoNum) + '-' + 
                             (SELECT        TOP (1) Prefix + CAST(AutoNum AS varchar(10)) AS Expr1 
                               From dbo.tblAccVoucher AS tblAccVoucher_1 
                               Where (InvDate = h.InvDate) And (VchTypeID = h.VchTypeID) 
                               Group By AutoNum, Prefix 
                               HAVING(AutoNum = MAX(AutoNum)) 
                        ORDER BY AutoNum DESC) AS InvNo, ROUND(SUM(h.GrossAmt), 3) AS GrossAmt, ROUND(SUM(h.TaxAmt), 3) AS TaxAmt, ROUND(SUM(h.TaxAmt), 3) AS VAT, ROUND(SUM(h.Taxable), 3) AS Taxable, 
                          ROUND(SUM(h.NonTaxable), 3) As NonTaxable, ROUND(SUM(h.CashDiscount), 3) As CashDiscount, ROUND(SUM(h.CGSTTotal), 3) As CGST, ROUND(SUM(h.SGSTTotal), 3) As SGST, ROUND(SUM(h.IGSTTotal), 3) As IGST, 
                          ROUND(SUM(h.BillAmt), 3) As BillAmt, ROUND(SUM(h.Taxable), 3) As Expr1, v.ParentID 
From dbo.tblAccVoucher AS h INNER Join 
              dbo.tblVchType AS v ON h.VchTypeID = v.VchTypeID 
Group By h.InvDate, v.ParentID, h.VchTypeID, v.VchType ")
                    Try
                        sql.Execute("drop view vwAccountsFilter")
                    Catch ex As Exception

                    End Try

                    ' vwAccountsFilter reads tblAccVoucher alone with no joins, so unlike
                    ' VWACCOUNTS it keeps vouchers whose related master rows are missing. It
                    ' carries ids, dates, flags, SystemName and LedgerId, with the same 'Regular
                    ' Sales' mapping for an empty billtype.
                    sql.Execute("CREATE VIEW [dbo].[vwAccountsFilter]  AS SELECT        InvId,debitcredit, TaxModeID, Cancelled, SalesManID, VchTypeID, CCID, UserID, StateID, EffectiveDate, InvDate ,case dbo.tblAccVoucher.billtype when '' then 'Regular Sales' else dbo.tblAccVoucher.billtype end as Billtype, GSTType,SystemName,LedgerId FROM dbo.tblAccVoucher     ")


                Else

                    ' Maps each list name to a base table (strViewFor) and a view-name stem
                    ' (strTypeFor). SalesOrder and PurchaseOrder both read tblOrder and write the
                    ' Orders views. StockTransfer reads tblStockJournal but keeps StockTransfer as
                    ' its stem. Every other name is used unchanged for both; "Ordenal", for
                    ' example, reads tblOrdenal and writes Ordenal, OrdenalItem and the vwOrdenal
                    ' views.
                    If strTables(i) = "Order" Or strTables(i) = "SalesOrder" Or strTables(i) = "PurchaseOrder" Then
                        strViewFor = "Order"
                        strTypeFor = "Orders"
                    ElseIf strTables(i) = "StockTransfer" Then
                        ' Here the table and the stem differ, so the branches below test
                        ' strTypeFor, not strViewFor, to choose the StockTransfer texts.
                        strViewFor = "StockJournal"
                        strTypeFor = strTables(i)
                    Else
                        ' Default mapping. Sales reads dbo.tblSales and writes Sales, SalesItem,
                        ' vwSalesDayBookDetailGST, vwSalesDayBookSummary and
                        ' vwSalesSalesAndReturn.
                        strViewFor = strTables(i)
                        strTypeFor = strTables(i)
                    End If
                    ' The branches test strTypeFor in this order: "Repacking", then
                    ' "StockTransfer", then "Orders", then "StockJournal". Any other stem falls to
                    ' the general branch, where "Sales" and "Purchase" get their own item views
                    ' and every other stem gets a shared item text. With this array, Sales,
                    ' Purchase and Ordenal reach the general branch.
                    If strTypeFor = "Repacking" Then

                        Try
                            ' The dropped name is built from strTypeFor, which here equals the
                            ' literal [Repacking] in the create that follows. If one of them is
                            ' renamed, the other must change with it, or the create will find the
                            ' old view still present and fail.
                            sql.Execute("drop view " & strTypeFor & " ")
                        Catch ex As Exception

                        End Try

                        ' Repacking gives one row per tblrepacking header with user, salesman,
                        ' cost centre, tax mode and voucher type. Money columns are rounded to
                        ' three decimals, and RoundOff is 0 when NULL. OrderStatus is the constant
                        ' '', so that, like each per-table header and item view built here, it
                        ' exposes an OrderStatus column. AnyWhere concatenates invoice number,
                        ' reference, user, salesman, MOP and cost centre into one string. Under
                        ' SQL Server's default concatenation setting, one NULL part makes the
                        ' whole AnyWhere NULL. EffectiveDate is simply InvDate.
                        sql.Execute("Create VIEW [dbo].[Repacking] AS  select '' as OrderStatus, dbo.tblrepacking.InvId, dbo.tblrepacking.VchTypeID, dbo.tblrepacking.CCID, dbo.tblCostCentre.CCID as Expr1, dbo.tblrepacking.InvNo + dbo.tblrepacking.RefNo + dbo.tblUserMaster.UserName + 
                        dbo.tblEmployee.Name + dbo.tblrepacking.MOP +  dbo.tblCostCentre.CCName AS AnyWhere,dbo.tblrepacking.InvDate,AutoNum, dbo.tblrepacking.Prefix ,dbo.tblrepacking.RefNo, dbo.tblrepacking.InvNo, SUBSTRING(CONVERT(Varchar(19), dbo.tblrepacking.BillTime, 100), 
                        LEN(CONVERT(Varchar(19), dbo.tblrepacking.BillTime, 100)) - 6, 7) AS InvTime, dbo.tblrepacking.BillTime, dbo.tblUserMaster.UserName,   dbo.tblEmployee.Name AS SalesMan, isnull(dbo.tblrepacking.MOP,'') as MOP ,isnull(dbo.tblrepacking.Systemname,'') as Systemname ,  dbo.tblrepacking.TaxAmt AS VAT,   dbo.tblCostCentre.CCName, 
                        round(dbo.tblrepacking.GrossAmt,3)as GrossAmt,round( dbo.tblrepacking.TaxAmt,3) as TaxAmt,  dbo.tblrepacking.InvDate as EffectiveDate, round(dbo.tblrepacking.Taxable,3) as Taxable,  round(dbo.tblrepacking.NonTaxable,3) as NonTaxable,  round(isnull(dbo.tblrepacking.RoundOff,0),3) as RoundOff, Round(dbo.tblrepacking.NetAmount,3) as NetAmount, 
                        round( dbo.tblrepacking.BillAmt,3) as BillAmt, dbo.tblrepacking.Cancelled, dbo.tblEmployee.EmpID,dbo.tblTaxMode.TaxModeID,dbo.tblTaxMode.TaxMode,
 dbo.tblUserMaster.UserID, SalesManID, dbo.tblVchType.ParentID, dbo.tblrepacking.blnHold
FROM  dbo.tblrepacking INNER JOIN
 dbo.tblTaxMode ON dbo.tblrepacking.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN
 dbo.tblEmployee ON dbo.tblrepacking.SalesManID = dbo.tblEmployee.EmpID  INNER JOIN
 dbo.tblUserMaster ON dbo.tblrepacking.UserID = dbo.tblUserMaster.UserID INNER JOIN
 dbo.tblCostCentre ON dbo.tblrepacking.CCID = dbo.tblCostCentre.CCID   INNER JOIN
  dbo.tblVchType ON dbo.tblrepacking.VchTypeID = dbo.tblVchType.VchTypeID")

                        ' Appending "Item" to strTypeFor gives RepackingItem, which matches the
                        ' literal name in the create below.
                        Try
                            sql.Execute("drop view " & strTypeFor & "Item ")
                        Catch ex As Exception

                        End Try

                        ' RepackingItem gives one row per item line, joined to item, manufacturer,
                        ' category, product group, HSN code and voucher type; a line whose item
                        ' lacks any of these masters drops out. For lines with intItemType = 1,
                        ' ItemAmount, Taxable, VAT, NetAmount and TaxAmount read 0, so sums over
                        ' these columns count only the other lines, while Qty and Rate still show.
                        ' BillTime is only the clock part: CONVERT style 100 yields 19 characters
                        ' ending in the time, and SUBSTRING from LEN - 6 for 7 characters takes
                        ' that tail. A text ending "10:45AM" yields "10:45AM", and a one-digit
                        ' hour gives " 3:07PM".
                        sql.Execute("Create VIEW [dbo].[RepackingItem] AS  SELECT
         '' as OrderStatus, dbo.tblrepacking.InvDate, SUBSTRING(CONVERT(Varchar(19), dbo.tblrepacking.BillTime, 100), LEN(CONVERT(Varchar(19), dbo.tblrepacking.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblrepacking.InvNo, 
                         dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName,  dbo.tblrepackingItem.Qty , dbo.tblrepackingItem.Rate, 
 (case when tblrepackingItem.intItemType = 1 then 0 else dbo.tblrepackingItem.Qty * dbo.tblrepackingItem.Rate end )  AS ItemAmount, dbo.tblrepackingItem.TaxPer,(case when tblrepackingItem.intItemType = 1 then 0 else
 round(dbo.tblrepackingItem.ITaxableAmount,3) end )   AS Taxable, (case when tblrepackingItem.intItemType = 1 then 0 else  round( dbo.tblrepackingItem.TaxAmount,3) end ) AS VAT,(case when tblrepackingItem.intItemType = 1 then 0 else round( dbo.tblrepackingItem.INetAmount,3) end ) AS NetAmount, dbo.tblrepacking.InvId,   dbo.tblrepacking.MOP,
 isnull(dbo.tblrepacking.Systemname,'') as Systemname, dbo.tblrepacking.TaxModeID,  dbo.tblrepacking.Cancelled, dbo.tblrepacking.SalesManID,dbo.tblItemMaster.PLUNo,  dbo.tblProductGroup.PGName,  
    
                         dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, dbo.tblrepacking.VchTypeID, dbo.tblrepacking.CCID, dbo.tblrepacking.UserID,	  dbo.tblrepacking.InvDate as EffectiveDate, 
                                          
                        dbo.tblItemMaster.ItemID, dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID, dbo.tblrepackingItem.IcessAmt, dbo.tblrepackingItem.IQtyCompCessAmt, 
       dbo.tblItemMaster.PGID, 
                                           dbo.tblItemMaster.HSNID, dbo.tblItemMaster.ProductType,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE,  (case when tblrepackingItem.intItemType = 1 then 0 else   dbo.tblrepackingItem.TaxAmount end ) as TaxAmount, dbo.tblVchType.ParentID, dbo.tblrepacking.blnhold	   FROM           
  dbo.tblrepacking INNER JOIN
                         dbo.tblrepackingItem ON dbo.tblrepacking.InvId = dbo.tblrepackingItem.InvID INNER JOIN
                         dbo.tblItemMaster 	   ON dbo.tblrepackingItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN
                         dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 	                           dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN                       			   	     dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN  
                   dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID 				     INNER JOIN 
                         dbo.tblVchType ON dbo.tblrepacking.VchTypeID = dbo.tblVchType.VchTypeID")

                        ' With this stem the name is vwRepackingFilter.
                        Try
                            sql.Execute("drop view vw" & strTypeFor & "Filter ")
                        Catch ex As Exception

                        End Try
                        ' The filter view is a thin projection of the header table with no joins,
                        ' so it lists every header row, including those the Repacking view drops
                        ' for missing masters. EffectiveDate is InvDate again. The table comes
                        ' from strViewFor, so the view follows any change to the Repacking
                        ' mapping.
                        sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "Filter]  AS SELECT        InvId, MOP, TaxModeID, Cancelled, SalesManID, VchTypeID, CCID, UserID, systemName, 
 invdate as  EffectiveDate, InvDate FROM dbo.tbl" & strViewFor & "     ")

                        Try
                            sql.Execute("drop view vw" & strTypeFor & "DayBookSummary ")
                        Catch ex As Exception

                        End Try

                        ' Sums per InvDate, ParentID and blnhold, rounded to three decimals; NULL
                        ' RoundOff counts as 0, and Expr1 repeats the rounded Taxable sum. In
                        ' InvNo, the prefix and number are joined with no space, and a '-'
                        ' separates the two ends of the range. The subqueries filter only on
                        ' InvDate, so the range spans every row of that date, and each group of
                        ' that date shows the same InvNo. For example, prefix "R" with AutoNums 7,
                        ' 8 and 9 gives "R7-R9". An unqualified InvDate inside a subquery binds to
                        ' that subquery's own table, and h.InvDate binds to the outer row.
                        sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookSummary]  AS SELECT        (SELECT        TOP (1) Prefix + CAST(AutoNum AS varchar(10)) AS Expr1 
                         FROM dbo.tbl" & strViewFor & "
                         WHERE(InvDate = h.InvDate)  
                        GROUP BY AutoNum, Prefix
                         HAVING(AutoNum = MIN(AutoNum)) 
                         ORDER BY AutoNum) + '-' + 
                        (SELECT        TOP (1) Prefix + CAST(AutoNum AS varchar(10)) AS Expr1
                        FROM            dbo.tbl" & strViewFor & " AS " & strViewFor & "_1
 WHERE(InvDate = h.InvDate)
        GROUP BY AutoNum, Prefix
HAVING(AutoNum = MAX(AutoNum))
ORDER BY AutoNum DESC) AS InvNo
            ,ROUND(SUM(GrossAmt), 3) AS GrossAmt, ROUND(SUM(TaxAmt), 3) AS TaxAmt,  
         ROUND(SUM(TaxAmt), 3) AS VAT ,

          ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot, ROUND(SUM(h.AgentCommAmount )
                         , 3) AS AgentCommAmount, ROUND(SUM(Taxable), 3) AS Taxable, ROUND(SUM(NonTaxable), 3) AS NonTaxable, ROUND(SUM(isnull(RoundOff,0)), 3) AS RoundOff, 
          ROUND(SUM(BillAmt), 3) AS BillAmt, 
         ROUND(SUM(Taxable),  3) AS Expr1, InvDate AS Date ,ParentID,blnhold
FROM            dbo.tbl" & strViewFor & " AS h 
 INNER JOIN  dbo.tblVchType AS v
 ON h.VchTypeID = v.VchTypeID
GROUP BY InvDate, v.ParentID,blnhold 
")

                        Try
                            sql.Execute("drop view vw" & strTypeFor & "DayBookDetailGST ")
                        Catch ex As Exception

                        End Try

                        ' Groups header and item columns, so two lines of one invoice merge only
                        ' when every grouped column is equal; their Qty and the item tax and cess
                        ' sums are then added together and rounded to three decimals. TypeofItem
                        ' maps intItemType 0 or NULL to 'Finished', 1 to 'Raw Material' and any
                        ' other value to 'Scrap'. For type 1, TaxableAmount, TaxAmount, cessAmount
                        ' and NetAmount read 0. HItem.IntItemType is in the GROUP BY, which lets
                        ' the CASE expressions test it outside an aggregate.
                        sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookDetailGST]   AS SELECT  
      dbo.tblLedger.Fax AS TAXNO,hitem.srate1,hitem.prate,H.InvId, H.VchTypeID, H.InvNo, H.InvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime,
 
                         H.MOP, H.Systemname as Systemname , H.TaxModeID, 
 ROUND(H.GrossAmt, 3) AS GrossAmt,    
  ROUND(H.Taxable, 
                         3) AS Taxable, ROUND(H.NonTaxable, 3) AS NonTaxable, H.SalesManID, H.Cancelled, ROUND(H.BillAmt, 3) AS BillAmt,  
 ROUND(H.TaxAmt, 3) AS TaxAmt, ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot, (H.Invdate) as EffectiveDate, ROUND(H.RoundOff, 3) AS RoundOff, dbo.tblItemMaster.HSNID, dbo.tblHSNCode.HSNCODE, SUM(HItem.Qty) AS Qty, 
  (case when HItem.intItemType = 1 then 0 else ROUND(SUM(HItem.ITaxableAmount), 3) end )  AS TaxableAmount, HItem.TaxPer,
(case when HItem.intItemType = 1 then 0 else ROUND(SUM(HItem.TaxAmount), 3) end )  AS TaxAmount,   
 HItem.IcessPercent AS CessPercent, (case when HItem.intItemType = 1 then 0 else
ROUND(SUM(HItem.IcessAmt), 3) end )  AS cessAmount ,
 HItem.IfloodCessAmt  ,

 ROUND(SUM(HItem.IQtyCompCessAmt), 3) AS CompCessQty, 
 (case when HItem.intItemType = 1 then 0 else HItem.INetAmount end )  
 AS NetAmount,
                         dbo.tblItemMaster.ProductType,(case when isnull(HItem.intItemType, 0) =0 then 'Finished' 
                              when isnull(HItem.intItemType, 0) =1 then  'Raw Material' 
                           else 'Scrap'
end)as TypeofItem, 
 dbo.tblItemMaster.Itemid,dbo.tblItemMaster.ItemName,dbo.tblItemMaster.ItemCode,dbo.tblManufacturer.MnfName AS Manufacturer, H.UserID, H.CCID, 
 dbo.tblItemMaster.PGID ,categoryId ,tblManufacturer.MnfID as MnfID, H.RefNo,dbo.tblVchType.ParentID,H.blnhold 
 FROM    
 dbo.tbl" & strViewFor & " as   H     INNER JOIN
 dbo.tbl" & strViewFor & "Item as HItem
 ON    H.InvId = HItem.InvID INNER JOIN
 dbo.tblItemMaster ON 
 HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN 
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID
 INNER JOIN  dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID 
 INNER JOIN

 dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID

 
 GROUP BY H.InvId, H.VchTypeID, H.InvNo, H.InvDate, H.BillTime, 
  H.MOP,H.Systemname, 
H.TaxModeID, H.GrossAmt,  
              H.Taxable, H.NonTaxable,
 H.SalesManID, 
 H.Cancelled, H.BillAmt, H.TaxAmt, H.invdate,  
 H.RoundOff, dbo.tblItemMaster.HSNID, dbo.tblHSNCode.HSNCODE, 
  HItem.TaxPer, HItem.TaxAmount, 
 HItem.IcessPercent, HItem.IcessAmt, HItem.IQtyCompCessAmt, HItem.IfloodCessAmt, 
 HItem.INetAmount, dbo.tblItemMaster.ProductType, 
  dbo.tblManufacturer.MnfName, 
 H.UserID, 
  H.CCID, dbo.tblItemMaster.PGID,HItem.IntItemType ,
  dbo.tblItemMaster.Itemid, dbo.tblItemMaster.ItemName, categoryId ,tblManufacturer.MnfID ,dbo.tblItemMaster.ItemCode, H.RefNo,
 dbo.tblVchType.ParentID,blnhold
")
                    Else
                        ' Stock transfers read tblStockJournal through strViewFor, but every view
                        ' name here uses the StockTransfer stem.
                        If strTypeFor = "StockTransfer" Then

                            Try
                                sql.Execute("drop view " & strTypeFor & " ")
                            Catch ex As Exception

                            End Try

                            ' StockTransfer joins tblCostCentre twice: on CCID for the source name
                            ' CCName, and, as tblCostCentre_1, on DestCCID for DestCCName and
                            ' Expr2. Both joins are INNER, so a transfer whose destination centre
                            ' row is missing is not listed. The other columns follow the Repacking
                            ' header view, including the '' OrderStatus, the AnyWhere search
                            ' string, the three-decimal rounding and RoundOff read as 0 when NULL.
                            sql.Execute(" Create VIEW [dbo].[StockTransfer] AS  SELECT        '' as OrderStatus, dbo.tblStockJournal.InvId, dbo.tblStockJournal.VchTypeID, dbo.tblStockJournal.CCID, dbo.tblStockJournal.InvNo + dbo.tblStockJournal.RefNo + dbo.tblUserMaster.UserName + 
                         dbo.tblEmployee.Name + dbo.tblStockJournal.MOP +  dbo.tblCostCentre.CCName AS AnyWhere, dbo.tblStockJournal.InvDate, 
                         dbo.tblStockJournal.AutoNum, dbo.tblStockJournal.Prefix, dbo.tblStockJournal.RefNo, dbo.tblStockJournal.InvNo, SUBSTRING(CONVERT(Varchar(19), dbo.tblStockJournal.BillTime, 100), LEN(CONVERT(Varchar(19), 
                         dbo.tblStockJournal.BillTime, 100)) - 6, 7) AS InvTime, dbo.tblStockJournal.BillTime, 
                         dbo.tblUserMaster.UserName, dbo.tblEmployee.Name AS SalesMan, ISNULL(dbo.tblStockJournal.MOP, '') AS MOP, 
                         ISNULL(dbo.tblStockJournal.SystemName, '') AS Systemname, dbo.tblStockJournal.TaxAmt AS VAT, dbo.tblCostCentre.CCName, ROUND(dbo.tblStockJournal.GrossAmt, 3) AS GrossAmt, ROUND(dbo.tblStockJournal.TaxAmt, 3) 
                         AS TaxAmt, dbo.tblStockJournal.InvDate AS EffectiveDate, ROUND(dbo.tblStockJournal.Taxable, 3) AS Taxable, ROUND(dbo.tblStockJournal.NonTaxable, 3) AS NonTaxable, ROUND(ISNULL(dbo.tblStockJournal.RoundOff, 0), 3) 
                         AS RoundOff, ROUND(dbo.tblStockJournal.NetAmount, 3) AS NetAmount, ROUND(dbo.tblStockJournal.BillAmt, 3) AS BillAmt, dbo.tblStockJournal.Cancelled, dbo.tblEmployee.EmpID, dbo.tblTaxMode.TaxModeID, 
                         dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, dbo.tblStockJournal.SalesManID, dbo.tblVchType.ParentID, dbo.tblStockJournal.blnHold, tblCostCentre_1.CCID AS Expr2, tblCostCentre_1.CCName AS DestCCName
FROM            dbo.tblStockJournal INNER JOIN 
                        dbo.tblTaxMode ON dbo.tblStockJournal.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN 
                         dbo.tblEmployee ON dbo.tblStockJournal.SalesManID = dbo.tblEmployee.EmpID INNER JOIN
                         dbo.tblUserMaster ON dbo.tblStockJournal.UserID = dbo.tblUserMaster.UserID INNER JOIN 
                         dbo.tblCostCentre ON dbo.tblStockJournal.CCID = dbo.tblCostCentre.CCID INNER JOIN
                         dbo.tblVchType ON dbo.tblStockJournal.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN
                         dbo.tblCostCentre AS tblCostCentre_1 ON dbo.tblStockJournal.DestCCID = tblCostCentre_1.CCID 
 ")

                            Try
                                sql.Execute("drop view " & strTypeFor & "Item ")
                            Catch ex As Exception

                            End Try

                            ' StockTransferItem lists each journal item line with its header's
                            ' GSTTYPE and STATEID, which the Repacking item view does not carry,
                            ' plus the line Unit. There is no intItemType test here. ItemAmount is
                            ' always Qty * Rate, so 4 units at 25.5 give 102, and Taxable, VAT and
                            ' NetAmount are the line amounts rounded to three decimals.
                            sql.Execute("Create VIEW [dbo].[StockTransferItem] AS  SELECT        '' as OrderStatus, dbo.tblstockJournal.InvDate, SUBSTRING(CONVERT(Varchar(19), dbo.tblstockJournal.BillTime, 100), LEN(CONVERT(Varchar(19), dbo.tblstockJournal.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblstockJournal.InvNo,  
 dbo.tblStockJournal.GSTTYPE , 
 dbo.tblStockJournal.STATEID, 
 dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblstockJournalItem.Qty, dbo.tblstockJournalItem.Rate,  
 dbo.tblstockJournalItem.Qty * dbo.tblstockJournalItem.Rate AS ItemAmount, dbo.tblstockJournalItem.TaxPer,round(dbo.tblstockJournalItem.ITaxableAmount,3) AS Taxable, 
 round( dbo.tblstockJournalItem.TaxAmount,3) AS VAT,round( dbo.tblstockJournalItem.INetAmount,3) AS NetAmount, dbo.tblstockJournal.InvId,  
 dbo.tblstockJournal.MOP, isnull(dbo.tblstockJournal.Systemname,'') as Systemname, dbo.tblstockJournal.TaxModeID, 
 dbo.tblstockJournal.Cancelled, dbo.tblstockJournal.SalesManID,dbo.tblItemMaster.PLUNo, 
 dbo.tblProductGroup.PGName,   
  dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, dbo.tblstockJournal.VchTypeID, dbo.tblstockJournal.CCID, dbo.tblstockJournal.UserID,	  dbo.tblstockJournal.InvDate as EffectiveDate,                         
          dbo.tblItemMaster.ItemID, dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID,  dbo.tblstockJournalItem.Unit , dbo.tblstockJournalItem.IcessAmt, dbo.tblstockJournalItem.IQtyCompCessAmt, 
       dbo.tblItemMaster.PGID,                
                          dbo.tblItemMaster.HSNID, dbo.tblItemMaster.ProductType,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, dbo.tblstockJournalItem.TaxAmount, dbo.tblVchType.ParentID, dbo.tblstockJournal.blnhold	   FROM           
  dbo.tblstockJournal INNER JOIN
                         dbo.tblstockJournalItem ON dbo.tblstockJournal.InvId = dbo.tblstockJournalItem.InvID INNER JOIN
                         dbo.tblItemMaster 	   ON dbo.tblstockJournalItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN
                         dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 	                           dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN                       			   	     dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN  
                   dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID 				     INNER JOIN 
                         dbo.tblVchType ON dbo.tblstockJournal.VchTypeID = dbo.tblVchType.VchTypeID")

                            Try
                                sql.Execute("drop view vw" & strTypeFor & "Filter ")
                            Catch ex As Exception

                            End Try
                            ' Same projection as the Repacking filter view, over tblStockJournal
                            ' and named vwStockTransferFilter.
                            sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "Filter]  AS SELECT        InvId, MOP, TaxModeID, Cancelled, SalesManID, VchTypeID, CCID, UserID, systemName, 
 invdate as  EffectiveDate, InvDate
FROM           dbo.tbl" & strViewFor & "     ")

                            Try
                                sql.Execute("drop view vw" & strTypeFor & "DayBookSummary ")
                            Catch ex As Exception

                            End Try

                            ' Same summary text as for Repacking, now over tblStockJournal, with
                            ' StockJournal_1 as the alias in the second subquery. That alias, and
                            ' the unaliased table in the first subquery, keep the inner InvDate
                            ' apart from the outer h.InvDate, which is what makes each range
                            ' follow the outer row's date.
                            sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookSummary]  AS SELECT        (SELECT        TOP (1) Prefix + CAST(AutoNum AS varchar(10)) AS Expr1 
                         FROM dbo.tbl" & strViewFor & "
                         WHERE(InvDate = h.InvDate)  
                        GROUP BY AutoNum, Prefix
                         HAVING(AutoNum = MIN(AutoNum)) 
                         ORDER BY AutoNum) + '-' + 
                        (SELECT        TOP (1) Prefix + CAST(AutoNum AS varchar(10)) AS Expr1
                        FROM            dbo.tbl" & strViewFor & " AS " & strViewFor & "_1
 WHERE(InvDate = h.InvDate)
        GROUP BY AutoNum, Prefix
HAVING(AutoNum = MAX(AutoNum))
ORDER BY AutoNum DESC) AS InvNo
            ,ROUND(SUM(GrossAmt), 3) AS GrossAmt, ROUND(SUM(TaxAmt), 3) AS TaxAmt,  
         ROUND(SUM(TaxAmt), 3) AS VAT ,

          ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot, ROUND(SUM(h.AgentCommAmount )
                         , 3) AS AgentCommAmount, ROUND(SUM(Taxable), 3) AS Taxable, ROUND(SUM(NonTaxable), 3) AS NonTaxable, ROUND(SUM(isnull(RoundOff,0)), 3) AS RoundOff, 
          ROUND(SUM(BillAmt), 3) AS BillAmt, 
         ROUND(SUM(Taxable),  3) AS Expr1, InvDate AS Date ,ParentID,blnhold
FROM            dbo.tbl" & strViewFor & " AS h 
 INNER JOIN  dbo.tblVchType AS v
 ON h.VchTypeID = v.VchTypeID
GROUP BY InvDate, v.ParentID,blnhold 
")

                            Try
                                sql.Execute("drop view vw" & strTypeFor & "DayBookDetailGST ")
                            Catch ex As Exception

                            End Try

                            ' Reads tblStockJournal and tblStockJournalItem by literal name, not
                            ' through strViewFor. It groups per invoice and per item tax values,
                            ' summing Qty and the taxable, tax, cess and quantity-based cess
                            ' amounts, each rounded to three decimals. The double join on
                            ' tblCostCentre adds both source and destination names. The INNER join
                            ' on tblProductGroup adds no columns, but it still drops lines whose
                            ' item has no product group. srate1 and prate are in both SELECT and
                            ' GROUP BY, so lines that differ only in those rates stay as separate
                            ' rows.
                            sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookDetailGST] AS 
   SELECT   
    hitem.srate1,hitem.prate, H.InvId, H.VchTypeID, H.InvNo, H.InvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime,
 H.MOP, H.SystemName, 
 H.TaxModeID, ROUND(H.GrossAmt, 3)  
 AS GrossAmt,
   ROUND(H.Taxable, 3) AS Taxable, ROUND(H.NonTaxable, 3) AS NonTaxable, H.SalesManID, H.Cancelled, ROUND(H.BillAmt, 3) AS BillAmt, ROUND(H.TaxAmt, 3) AS TaxAmt, 
  ROUND(SUM(H.FloodCessTot), 3) 

 AS FloodCessTot, 
H.InvDate AS EffectiveDate, ROUND(H.RoundOff, 3) AS RoundOff, dbo.tblItemMaster.HSNID, dbo.tblHSNCode.HSNCODE, SUM(HItem.Qty) AS Qty, ROUND(SUM(HItem.ITaxableAmount), 3) AS TaxableAmount,   
 HItem.TaxPer, 
  ROUND(SUM(HItem.TaxAmount), 3) AS TaxAmount, HItem.IcessPercent AS CessPercent, 
  ROUND(SUM(HItem.IcessAmt), 3) AS cessAmount,
HItem.iFloodCessAmt,

 ROUND(SUM(HItem.IQtyCompCessAmt), 3) 
 AS CompCessQty, HItem.INetAmount AS NetAmount, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemCode, dbo.tblManufacturer.MnfName AS Manufacturer, H.UserID, H.CCID, 
 dbo.tblItemMaster.CategoryID, dbo.tblManufacturer.MnfID,dbo.tblItemMaster.ProductType, H.RefNo, dbo.tblVchType.ParentID, H.blnHold,dbo.tblHSNCode.TaxClassID,
 dbo.tblItemMaster.PGID, dbo.tblCostCentre.CCName, tblCostCentre_1.CCName AS DestCCName  
 FROM            dbo.tblStockJournal AS H INNER JOIN 
                         dbo.tblStockJournalItem AS HItem ON H.InvId = HItem.InvID INNER JOIN
                         dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN
                         dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
                         dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN
                         dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN
                         dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
                         dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID INNER JOIN
                         dbo.tblCostCentre AS tblCostCentre_1 ON H.DestCCID = tblCostCentre_1.CCID     
 GROUP BY  hitem.srate1,hitem.prate,H.InvId, H.VchTypeID, H.InvNo, H.InvDate, H.BillTime, H.MOP, H.SystemName, H.TaxModeID, H.GrossAmt, H.Taxable, H.NonTaxable, H.SalesManID, H.Cancelled, H.BillAmt, H.TaxAmt, H.InvDate, H.RoundOff, 
 dbo.tblItemMaster.HSNID, dbo.tblHSNCode.HSNCODE, HItem.TaxPer, HItem.TaxAmount, HItem.IcessPercent, HItem.IcessAmt, HItem.IQtyCompCessAmt, HItem.iFloodCessAmt, HItem.INetAmount, dbo.tblItemMaster.ProductType,  
                        dbo.tblManufacturer.MnfName, H.UserID, H.CCID, 
 dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemName, 
 dbo.tblItemMaster.CategoryID, dbo.tblManufacturer.MnfID, dbo.tblItemMaster.ItemCode, H.RefNo, 
 dbo.tblVchType.ParentID, H.blnHold, dbo.tblCostCentre.CCName, tblCostCentre_1.CCName,dbo.tblHSNCode.TaxClassID,
  dbo.tblItemMaster.PGID
")
                        Else
                            ' Reached for SalesOrder and PurchaseOrder, both reading tblOrder
                            ' through strViewFor.
                            If strTypeFor = "Orders" Then

                                ' With this array, the Orders stem is rebuilt twice per run, and
                                ' each pass starts with this drop.
                                Try
                                    sql.Execute("drop view " & strTypeFor & " ")
                                Catch ex As Exception

                                End Try

                                ' AnyWhere here spans many more fields: state code, bill type,
                                ' agent name and code, party, address, phone, email, GSTIN, the
                                ' ledger's Fax and the cost centre. One NULL among them makes
                                ' AnyWhere NULL under SQL Server's default concatenation rule.
                                ' blnconverted is returned as 0 when NULL. OrderStatus turns 0
                                ' into 'Pending' and any other value, such as 1, into 'Processed'.
                                ' Every join is INNER, so an order without a matching agent,
                                ' state, ledger or other master row is not shown.
                                sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "] AS  SELECT        s.InvId, s.VchTypeID, s.CCID, s.InvNo + s.RefNo + dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype when '' then 'Regular Sales' else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName + dbo.tblAgent.AgentCode + s.MOP + s.Party + s.partyCode + 
                         s.PartyAddress + s.MobileNo + s.Email + s.PartyGSTIN + dbo.tblLedger.Fax + dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate, s.AutoNum, s.Prefix, s.RefNo, s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), 
                         s.BillTime, 100)) - 6, 7) AS InvTime, s.BillTime, 
                         dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, s.MOP, 
 s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,  
 dbo.tblStates.State, s.GSTType, s.CashDiscount AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount,   
 s.NonTaxable AS NonTaxable, s.DiscPer, s.ItemDiscountTotal AS ItemDiscountTotal, isnull(s.blnconverted ,0) as blnconverted ,
 (case when isnull(s.blnconverted ,0) = 0 then 'Pending' else  'Processed' end ) as OrderStatus ,  s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense, s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled, 
                         dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, dbo.tblTaxMode.TaxModeID, s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, s.SalesManID, dbo.tblVchType.ParentID, s.CounterID, 
                         s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges, s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, s.OrderDetails, 
                         s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration, s.SortNumber,s.pricelistID 
FROM            dbo.tbl" & strViewFor & " AS s INNER JOIN 
                         dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN 
                         dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN 
                         dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN 
                         dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN 
                         dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN
                         dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN
                         dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN
                         dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID 
 ")

                                Try
                                    sql.Execute("drop view " & strTypeFor & "Item ")
                                Catch ex As Exception

                                End Try

                                ' One row per order line. It repeats the header's blnconverted and
                                ' OrderStatus derivation, so a query on this view alone can filter
                                ' by status. ItemAmount is Qty * Rate before discounts; the tax
                                ' columns are rounded to three decimals, and the line Discount
                                ' appears as iBillDiscount. The order tables are named without the
                                ' dbo prefix here, so they resolve through SQL Server's usual
                                ' lookup of unqualified names.
                                sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "Item] AS SELECT        s.InvDate, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS BillTime, s.InvNo, s.Party,case billtype when '' then 'Regular Sales' else billtype end as BillType, s.PartyGSTIN,  
                         isnull(s.blnconverted ,0) as blnconverted ,
(case when isnull(s.blnconverted ,0) = 0 then 'Pending' else  'Processed' end ) as OrderStatus ,                       
dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, sItem.Qty ,sItem.Free, sItem.Rate,  sItem.Qty * sItem.Rate 
                         AS ItemAmount, sItem.TaxPer,round(sItem.ITaxableAmount,3) AS ITaxableAmount,round( sItem.CGSTTaxAmt,3) AS CGSTTaxAmt,round( sItem.SGSTTaxAmt,3) AS SGSTTaxAmt,  round(sItem.IGSTTaxAmt,3) 
                         AS IGSTTaxAmt, sItem.IGSTTaxPer,round( sItem.TaxAmount,3) AS TaxAmount,round( sItem.INetAmount,3) AS iNetAmount, s.InvId, s.MOP, s.SystemName as SystemName, s.TaxModeID, 
 s.Cancelled, s.SalesManID,dbo.tblItemMaster.PLUNo, 
 dbo.tblProductGroup.PGName, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, s.VchTypeID, s.CCID, s.UserID, s.AgentID, s.StateID, s.EffectiveDate, sItem.ItemDiscount, s.LedgerId, s.GSTType, 
                         dbo.tblItemMaster.ItemID,dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID, sItem.Unit , sItem.IcessAmt, sItem.IQtyCompCessAmt,dbo.tblItemMaster.ProductType, dbo.tblItemMaster.PGID, 
                         dbo.tblItemMaster.HSNID,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, sItem.CGSTTaxPer, sItem.SGSTTaxPer, dbo.tblVchType.ParentID,s.blnhold,  round(sItem.iFloodCessAmt,3)  as iFloodCessAmt,  
 sItem.iFloodCessPer, round(sItem.GrossAmount,3) as GrossAmount,  
 round(sItem.InonTaxableAmount,3) as InonTaxableAmount,sItem.IcessPercent ,
   sItem.iRateDiscount, sItem.BatchUnique, 
 sItem.Discount as iBillDiscount    
 FROM    
  tbl" & strViewFor & "  as     s INNER JOIN
tbl" & strViewFor & "Item  as sItem 
 ON s.InvId = sItem.InvID INNER JOIN
 dbo.tblItemMaster ON sItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
                        dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN 
                        dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
 dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID")
                                Try
                                    sql.Execute("drop view vw" & strTypeFor & "DayBookDetailGST ")
                                Catch ex As Exception

                                End Try

                                ' One row per order line with header, ledger, item, state, agent,
                                ' tax mode and category columns. There is no GROUP BY, so nothing
                                ' is summed. blnconverted and OrderStatus follow the same rule as
                                ' the header view. TAXNO is the ledger's Fax, reachable here
                                ' because tblLedger is joined on LedgerId. An item without a
                                ' category, HSN or manufacturer row removes its lines.
                                sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookDetailGST]   as SELECT       
 dbo.tblLedger.Fax AS TAXNO,hitem.srate1,hitem.prate, H.InvId, H.InvNo, H.InvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblVchType.VchType, dbo.tblCostCentre.CCName, H.MOP, 
 dbo.tblTaxMode.TaxMode, H.Party, dbo.tblLedger.LedgerName, dbo.tblLedger.LedgerCode, 
                         dbo.tblLedger.LedgerNameUnicode, dbo.tblLedger.LedgerAliasNameUnicode, H.Discount, H.TaxAmt, H.GrossAmt, H.Taxable,  H.NonTaxable, H.ItemDiscountTotal, H.RoundOff, H.DiscPer, H.PartyAddress, H.CashDiscount, H.NetAmount, H.RefNo, 
                         H.GSTType, H.ImplementingStateCode, H.StateID, H.CGSTTotal, H.SGSTTotal, H.IGSTTotal, H.PartyGSTIN,  case h.billtype when '' then 'Regular Sales' else h.billtype end as BillType, H.EffectiveDate, H.partyCode, H.MobileNo, H.Email, H.AgentCommAmount,
                          isnull(H.blnconverted ,0) as blnconverted , 
(case when isnull(H.blnconverted ,0) = 0 then 'Pending' else  'Processed' end ) as OrderStatus  ,H.DeliveryDetails, H.DespatchDetails, H.TermsOfDelivery, 
H.FloodCessTot, H.CessAmountTot, H.QtyCompCessAmount, H.ExtraCharges,  H.GiftVoucherAmount, H.DeliveryNoteDetails, H.OrderDetails, H.CustomerpointsSettled, H.BillAmt, dbo.tblItemMaster.ProductType,  dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, dbo.tblItemMaster.ItemCode, 
 dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Description, 
 dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes, 
                         dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.UPC, 
 HItem.Qty, 
 HItem.Rate, HItem.BatchUnique, HItem.Expiry, HItem.TaxPer, HItem.Free, HItem.Discount AS IBillDiscount, HItem.ItemDiscount, HItem.iCessOnTax, HItem.ItemDiscountPer, HItem.ITaxableAmount, HItem.INetAmount, 
 HItem.CGSTTaxPer, HItem.CGSTTaxAmt, HItem.SGSTTaxPer, HItem.SGSTTaxAmt, HItem.IGSTTaxPer, HItem.iRateDiscPer, HItem.iRateDiscount, HItem.IGSTTaxAmt, HItem.IQtyCompCessAmt, HItem.IcessAmt, HItem.IcessPercent,
 HItem.InonTaxableAmount, HItem.GrossAmount, HItem.iFloodCessPer, HItem.iFloodCessAmt, dbo.tblVchType.ParentID, H.UserID, H.AgentID, H.CCID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.CategoryID, 
                                           dbo.tblManufacturer.MnfID, H.LedgerId, H.Cancelled, 
 H.blnHold, H.TaxModeID, dbo.tblHSNCode.HSNCODE,dbo.tblHSNCode.TaxClassID, H.UserNarration, H.SalesManID, H.AutoNum, H.PriceListID, H.CounterID , dbo.tblStates.State, dbo.tblStates.StateCode,H.VchTypeID,H.OtherExpense, HItem.TaxAmount, HItem.ItemId, H.SystemName, dbo.tblLedger.AreaID  
     FROM                     
 dbo.tbl" & strViewFor & "  AS H INNER JOIN  
 dbo.tbl" & strViewFor & "Item AS HItem 
 ON H.InvId = HItem.InvID INNER JOIN 
  dbo.tblStates ON H.StateID = dbo.tblStates.StateId INNER JOIN  
 dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN  
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN 
 dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
 dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN 
 dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID INNER JOIN
 dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID INNER JOIN
 dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN
 dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID INNER JOIN
 dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID  ")
                                ' The name is fixed rather than built from strTypeFor, so any stem
                                ' that reaches this branch rewrites the same view.
                                Try
                                    sql.Execute("DROP VIEW [dbo].[vWtempOrderViewWithFilter]")
                                Catch ex As Exception

                                End Try

                                ' An intermediate view that reads tblorder under the alias
                                ' tblsales and keeps only rows with cancelled = 0 and blnhold
                                ' equal to 0 or NULL. It must exist before the summary below is
                                ' created, because that summary selects from it. In the other
                                ' order, the summary's CREATE would fail on the missing object and
                                ' end the run in the outer handler.
                                sql.Execute("CREATE VIEW [dbo].[vWtempOrderViewWithFilter] AS SELECT    tblSales.VchtypeID, tblVchType.vchtype, isnull(blnconverted ,0) as blnconverted , (case when isnull(blnconverted ,0) = 0 then 'Pending' else  'Processed' end ) as OrderStatus, InvId, tblSales.InvNo, tblSales.AutoNum, tblSales.Prefix, InvDate,  MOP, LedgerId, 
             Party, Discount, TaxAmt, GrossAmt, BillAmt, Cancelled, OtherExpense, Taxable, NonTaxable, ItemDiscountTotal, RoundOff, SortNumber, DiscPer, CashDiscount, 
             NetAmount, CashPaid, CardPaid, CGSTTotal, GSTType, SGSTTotal As SGSTTotal, IGSTTotal, PartyGSTIN, case billtype when '' then 'Regular Sales' else billtype end as BillType,tblSales.ExtraCharges,CessAmountTot,QtyCompCessAmount,  FloodCessTot,blnHold, 
             QtyTotal, AgentCommAmount, TaxType, MobileNo             , dbo.tblVchType.ParentID
FROM       tblorder as tblsales INNER JOIN
             dbo.tblVchType ON tblsales.VchTypeID = dbo.tblVchType.VchTypeID 
 where cancelled=0 and isnull(blnhold,0)=0 ")

                                Try
                                    sql.Execute("drop view vw" & strTypeFor & "DayBookSummary ")
                                Catch ex As Exception

                                End Try

                                ' Groups the filtered orders by InvDate, ParentID, blnhold, Prefix
                                ' and OrderStatus, so a date holding both pending and processed
                                ' orders gives two rows. InvNo is built from the group's own MIN
                                ' and MAX AutoNum: prefix "SO" with numbers 12 to 30 gives "SO -
                                ' 12  -> 30". Held orders are already removed in the source view,
                                ' so blnhold is 0 or NULL in every group. CessAmountTot and
                                ' QtyCompCessAmount are summed without the three-decimal rounding
                                ' applied to the other totals.
                                sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookSummary]  AS SELECT 
     h.Prefix + ' - ' + CAST(MIN(h.AutoNum) AS varchar(50)) + '  -> ' + CAST(MAX(h.AutoNum) AS varchar(50)) AS InvNo
  
  ,ROUND(SUM(GrossAmt), 3) AS GrossAmt, ROUND(SUM(ItemDiscountTotal), 3) AS ItemDiscount, ROUND(SUM(Discount), 3) AS Discount, ROUND(SUM(TaxAmt), 3) AS TaxAmt,  
                         ROUND(SUM(TaxAmt), 3) AS VAT, ROUND(SUM(Taxable), 3) AS Taxable, ROUND(SUM(NonTaxable), 3) AS NonTaxable, ROUND(SUM(RoundOff), 3) AS RoundOff, ROUND(SUM(CashDiscount), 3) AS CashDiscount,  
                          ROUND(SUM(CGSTTotal), 3) AS CGST, ROUND(SUM(SGSTTotal), 3) AS SGST, ROUND(SUM(IGSTTotal), 3) AS IGST, 
 ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot,sum(CessAmountTot) as CessAmountTot,sum(QtyCompCessAmount) as QtyCompCessAmount, ROUND(SUM(h.AgentCommAmount ), 3) AS AgentCommAmount, 
 ROUND(SUM(BillAmt), 3) AS BillAmt, ROUND(SUM(OtherExpense), 3) AS OtherExpense, ROUND(SUM(Taxable),  3) AS Expr1, InvDate AS Date ,V.ParentID,blnhold, OrderStatus
FROM            vWtempOrderViewWithFilter AS h 
 INNER JOIN  dbo.tblVchType AS v
 ON h.VchTypeID = v.VchTypeID
GROUP BY InvDate, v.ParentID,blnhold,h.Prefix  , OrderStatus 
")

                            ElseIf strTypeFor = "StockJournal" Then
                                ' Taken when strTypeFor is "StockJournal". It writes the
                                ' StockJournal, StockJournalItem, vwStockJournalDayBookDetailGST,
                                ' vWtempViewWithFilter and vwStockJournalDayBookSummary views.
                                Try
                                    sql.Execute("drop view " & strTypeFor & " ")
                                Catch ex As Exception

                                End Try

                                ' Textually the same header as the general branch below, including
                                ' the '' OrderStatus, AnyWhere and the all-INNER joins. A change
                                ' to one of the two texts does not carry over to the other.
                                sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "] AS  SELECT       '' as OrderStatus,  s.InvId, s.VchTypeID, s.CCID, s.InvNo + s.RefNo + dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype when '' then 'Regular Sales' else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName + dbo.tblAgent.AgentCode + s.MOP + s.Party + s.partyCode + 
                         s.PartyAddress + s.MobileNo + s.Email + s.PartyGSTIN + dbo.tblLedger.Fax + dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate, s.AutoNum, s.Prefix, s.RefNo, s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), 
                         s.BillTime, 100)) - 6, 7) AS InvTime, s.BillTime, 
                         dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, s.MOP, 
 s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,  
 dbo.tblStates.State, s.GSTType, s.CashDiscount AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount,   
 s.NonTaxable AS NonTaxable, s.DiscPer, s.ItemDiscountTotal AS ItemDiscountTotal, s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense, s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled, 
                         dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, dbo.tblTaxMode.TaxModeID, s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, s.SalesManID, dbo.tblVchType.ParentID, s.CounterID, 
                         s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges, s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, s.OrderDetails, 
                         s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration, s.SortNumber,s.pricelistID 
FROM            dbo.tbl" & strViewFor & " AS s INNER JOIN 
                         dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN 
                         dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN 
                         dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN 
                         dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN 
                         dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN 
                         dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN 
                         dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN 
                         dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID 
 ")

                                Try
                                    sql.Execute("drop view " & strTypeFor & "Item ")
                                Catch ex As Exception

                                End Try

                                ' Besides Qty and Free, it adds EnteredQty and StockQty, each read
                                ' as 0 when NULL. The rest matches the other item views, with
                                ' ItemAmount = Qty * Rate and BatchUnique passed through unsplit.
                                sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "Item] AS SELECT       '' as OrderStatus,  s.InvDate, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS BillTime, s.InvNo, s.Party,case billtype when '' then 'Regular Sales' else billtype end as BillType, s.PartyGSTIN, 
                         dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, sItem.Qty ,sItem.Free, isnull(sItem.EnteredQty,0) as EnteredQty  ,isnull(sItem.StockQty ,0) as StockQty , sItem.Rate, 
 sItem.Qty * sItem.Rate AS ItemAmount, sItem.TaxPer,round(sItem.ITaxableAmount,3) AS ITaxableAmount,round( sItem.CGSTTaxAmt,3) AS CGSTTaxAmt,round( sItem.SGSTTaxAmt,3) AS SGSTTaxAmt,  round(sItem.IGSTTaxAmt,3) 
                         AS IGSTTaxAmt, sItem.IGSTTaxPer,round( sItem.TaxAmount,3) AS TaxAmount,round( sItem.INetAmount,3) AS iNetAmount, s.InvId, s.MOP, s.SystemName as SystemName, s.TaxModeID, 
 s.Cancelled, s.SalesManID,dbo.tblItemMaster.PLUNo, 
 dbo.tblProductGroup.PGName, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, s.VchTypeID, s.CCID, s.UserID, s.AgentID, s.StateID, s.EffectiveDate, sItem.ItemDiscount, s.LedgerId, s.GSTType, 
                         dbo.tblItemMaster.ItemID,dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID, sItem.Unit ,sItem.IcessAmt, sItem.IQtyCompCessAmt,dbo.tblItemMaster.ProductType, dbo.tblItemMaster.PGID, 
                         dbo.tblItemMaster.HSNID,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, sItem.CGSTTaxPer, sItem.SGSTTaxPer, dbo.tblVchType.ParentID,s.blnhold,  round(sItem.iFloodCessAmt,3)  as iFloodCessAmt,  
 sItem.iFloodCessPer, round(sItem.GrossAmount,3) as GrossAmount,  
 round(sItem.InonTaxableAmount,3) as InonTaxableAmount,sItem.IcessPercent ,
   sItem.iRateDiscount, sItem.BatchUnique, 
 sItem.Discount as iBillDiscount    
 FROM    
  tbl" & strViewFor & "  as     s INNER JOIN
tbl" & strViewFor & "Item  as sItem 
 ON s.InvId = sItem.InvID INNER JOIN
 dbo.tblItemMaster ON sItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
                        dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN 
                        dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
 dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID")

                                Try
                                    sql.Execute("drop view vw" & strTypeFor & "DayBookDetailGST ")
                                Catch ex As Exception

                                End Try

                                ' Per-line detail with no grouping. It also carries EnteredQty and
                                ' StockQty, with the same NULL-to-0 rule as the item view.
                                sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookDetailGST]   as SELECT       dbo.tblLedger.Fax AS TAXNO,hitem.srate1,hitem.prate, H.InvId, H.InvNo, H.InvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblVchType.VchType, dbo.tblCostCentre.CCName, H.MOP, 
 dbo.tblTaxMode.TaxMode, H.Party, dbo.tblLedger.LedgerName, dbo.tblLedger.LedgerCode, 
                         dbo.tblLedger.LedgerNameUnicode, dbo.tblLedger.LedgerAliasNameUnicode, H.Discount, H.TaxAmt, H.GrossAmt, H.Taxable,  H.NonTaxable, H.ItemDiscountTotal, H.RoundOff, H.DiscPer, H.PartyAddress, H.CashDiscount, H.NetAmount, H.RefNo, 
                         H.GSTType, H.ImplementingStateCode, H.StateID, H.CGSTTotal, H.SGSTTotal, H.IGSTTotal, H.PartyGSTIN,  case H.billtype when '' then 'Regular Sales' else H.billtype end as BillType, H.EffectiveDate, H.partyCode, H.MobileNo, H.Email, H.AgentCommAmount, 
                         H.DeliveryDetails, H.DespatchDetails, H.TermsOfDelivery, H.FloodCessTot, H.CessAmountTot, H.QtyCompCessAmount, H.ExtraCharges,  H.GiftVoucherAmount, H.DeliveryNoteDetails, H.OrderDetails, H.CustomerpointsSettled,
                          H.BillAmt, dbo.tblItemMaster.ProductType,  dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, dbo.tblItemMaster.ItemCode, 
 dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Description, 
 dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes, 
                         dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.UPC, 
 HItem.Qty, isnull(HItem.EnteredQty,0) as EnteredQty  ,isnull(HItem.StockQty,0) as StockQty, 
 HItem.Rate, HItem.BatchUnique, HItem.Expiry, HItem.TaxPer, HItem.Free, HItem.Discount AS IBillDiscount, HItem.ItemDiscount, HItem.iCessOnTax, HItem.ItemDiscountPer, HItem.ITaxableAmount, HItem.INetAmount, 
 HItem.CGSTTaxPer, HItem.CGSTTaxAmt, HItem.SGSTTaxPer, HItem.SGSTTaxAmt, HItem.IGSTTaxPer, HItem.iRateDiscPer, HItem.iRateDiscount, HItem.IGSTTaxAmt, HItem.IQtyCompCessAmt, HItem.IcessAmt, HItem.IcessPercent,
 HItem.InonTaxableAmount, HItem.GrossAmount, HItem.iFloodCessPer, HItem.iFloodCessAmt, dbo.tblVchType.ParentID, H.UserID, H.AgentID, H.CCID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.CategoryID, 
                                           dbo.tblManufacturer.MnfID, H.LedgerId, H.Cancelled, 
 H.blnHold, H.TaxModeID, dbo.tblHSNCode.HSNCODE,dbo.tblHSNCode.TaxClassID, H.UserNarration, H.SalesManID, H.AutoNum, H.PriceListID, H.CounterID , dbo.tblStates.State, dbo.tblStates.StateCode,H.VchTypeID,H.OtherExpense, HItem.TaxAmount, HItem.ItemId, H.SystemName, dbo.tblLedger.AreaID  
     FROM                     
 dbo.tbl" & strViewFor & "  AS H INNER JOIN  
 dbo.tbl" & strViewFor & "Item AS HItem 
 ON H.InvId = HItem.InvID INNER JOIN 
  dbo.tblStates ON H.StateID = dbo.tblStates.StateId INNER JOIN  
 dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN  
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN 
 dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
 dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN 
 dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID INNER JOIN
 dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID INNER JOIN
 dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN
 dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID INNER JOIN
 dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID  ")
                                ' Same fixed name as the view the general branch writes, so
                                ' whichever branch runs last defines it.
                                Try
                                    sql.Execute("DROP VIEW [dbo].[vWtempViewWithFilter]")
                                Catch ex As Exception

                                End Try

                                ' Reads tblSales, keeps rows with cancelled = 0 and blnhold 0 or
                                ' NULL, and adds vsinvdate for the summary's grouping. The summary
                                ' just below selects from it, so it must be created first.
                                sql.Execute("CREATE VIEW [dbo].[vWtempViewWithFilter] AS SELECT    tblSales.VchtypeID, tblVchType.vchtype,  InvId, tblSales.InvNo, tblSales.AutoNum, tblSales.Prefix, InvDate,vsinvdate , 
             MOP, LedgerId, Party, Discount, TaxAmt, GrossAmt, BillAmt, Cancelled, OtherExpense, Taxable, NonTaxable, ItemDiscountTotal, RoundOff, SortNumber, DiscPer, CashDiscount, 
             NetAmount, CashPaid, CardPaid, CGSTTotal, GSTType, SGSTTotal, IGSTTotal, PartyGSTIN, case billtype when '' then 'Regular Sales' else billtype end as BillType,tblSales.ExtraCharges,CessAmountTot,QtyCompCessAmount,  FloodCessTot,blnHold, 
             QtyTotal, AgentCommAmount, TaxType, MobileNo             , dbo.tblVchType.ParentID
FROM       tblSales as tblSales INNER JOIN
             dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID 
 where cancelled=0 and isnull(blnhold,0)=0 ")

                                Try
                                    sql.Execute("drop view vw" & strTypeFor & "DayBookSummary ")
                                Catch ex As Exception

                                End Try

                                ' Groups the filtered rows by InvDate, ParentID, blnhold, Prefix
                                ' and vsinvdate, with VsInvDate returned through IsNull. InvNo
                                ' uses the same MIN/MAX format as the Orders summary: prefix "SJ"
                                ' with numbers 3 to 8 gives "SJ - 3  -> 8". Because vsinvdate is
                                ' grouped, one date splits into several rows when its rows hold
                                ' different vsinvdate values.
                                sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookSummary]  AS SELECT 
      h.Prefix + ' - ' + CAST(MIN(h.AutoNum) AS varchar(50)) + '  -> ' + CAST(MAX(h.AutoNum) AS varchar(50)) AS InvNo
 ,ROUND(SUM(GrossAmt), 3) AS GrossAmt, ROUND(SUM(ItemDiscountTotal), 3) AS ItemDiscount, ROUND(SUM(Discount), 3) AS Discount, ROUND(SUM(TaxAmt), 3) AS TaxAmt,  
                         ROUND(SUM(TaxAmt), 3) AS VAT, ROUND(SUM(Taxable), 3) AS Taxable, ROUND(SUM(NonTaxable), 3) AS NonTaxable, ROUND(SUM(RoundOff), 3) AS RoundOff, ROUND(SUM(CashDiscount), 3) AS CashDiscount,  
                          ROUND(SUM(CGSTTotal), 3) AS CGST, ROUND(SUM(SGSTTotal), 3) AS SGST, ROUND(SUM(IGSTTotal), 3) AS IGST, 
 ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot,sum(CessAmountTot) as CessAmountTot,sum(QtyCompCessAmount) as QtyCompCessAmount, ROUND(SUM(h.AgentCommAmount ), 3) AS AgentCommAmount, 
 ROUND(SUM(BillAmt), 3) AS BillAmt, ROUND(SUM(OtherExpense), 3) AS OtherExpense, ROUND(SUM(Taxable),  3) AS Expr1, InvDate AS Date ,IsNull(VsInvDate,'') VsInvDate , V.ParentID,blnhold
FROM            vWtempViewWithFilter AS h 
 INNER JOIN  dbo.tblVchType AS v
 ON h.VchTypeID = v.VchTypeID
GROUP BY InvDate, v.ParentID,blnhold,h.Prefix,vsinvdate ")
                            Else
                                ' General branch. With this array it is reached by Sales, Purchase
                                ' and Ordenal. It writes the header view for every stem, then an
                                ' item view and a detail day book chosen by stem, then the shared
                                ' filter view, the summary and the SalesAndReturn view.
                                Try
                                    sql.Execute("drop view " & strTypeFor & " ")
                                Catch ex As Exception

                                End Try

                                ' Header text identical to the StockJournal branch. dbo.tbl &
                                ' strViewFor supplies the table, so Sales reads tblSales, Purchase
                                ' reads tblPurchase and Ordenal reads tblOrdenal.
                                sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "] AS  SELECT       '' as OrderStatus,  s.InvId, s.VchTypeID, s.CCID, s.InvNo + s.RefNo + dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype when '' then 'Regular Sales' else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName + dbo.tblAgent.AgentCode + s.MOP + s.Party + s.partyCode + 
                         s.PartyAddress + s.MobileNo + s.Email + s.PartyGSTIN + dbo.tblLedger.Fax + dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate, s.AutoNum, s.Prefix, s.RefNo, s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), 
                         s.BillTime, 100)) - 6, 7) AS InvTime, s.BillTime, 
                         dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, s.MOP, 
 s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,  
 dbo.tblStates.State, s.GSTType, s.CashDiscount AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount,   
 s.NonTaxable AS NonTaxable, s.DiscPer, s.ItemDiscountTotal AS ItemDiscountTotal, s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense, s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled, 
                         dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, dbo.tblTaxMode.TaxModeID, s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, s.SalesManID, dbo.tblVchType.ParentID, s.CounterID, 
                         s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges, s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, s.OrderDetails, 
                         s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration, s.SortNumber,s.pricelistID 
FROM            dbo.tbl" & strViewFor & " AS s INNER JOIN 
                         dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN 
                         dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN 
                         dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN 
                         dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN 
                         dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN 
                         dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN 
                         dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN 
                         dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID 
 ")

                                ' Only the Sales stem gets this item and detail pair. Every other
                                ' general-branch stem reaches the Else, which creates the drop of
                                ' the item view in one place.
                                If strTypeFor = "Sales" Then

                                    Try
                                        sql.Execute("drop view " & strTypeFor & "Item ")
                                    Catch ex As Exception

                                    End Try

                                    ' Rate is exposed twice, as Rate and as srate, next to MRP, so
                                    ' a column named srate exists in this view as in the Purchase
                                    ' one, where it is filled from Srate1. BatchCode is the text
                                    ' of BatchUnique before the first '@': "B12@345" gives "B12",
                                    ' and a value with no '@' is returned whole.
                                    sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "Item] AS SELECT      '' as OrderStatus,   s.InvDate, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS BillTime, s.InvNo, s.Party,case billtype when '' then 'Regular Sales' else billtype end as BillType, s.PartyGSTIN, 
                         dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, sItem.Qty ,sItem.Free, sItem.Rate, sItem.Rate as srate ,  sItem.MRP, 
 sItem.Qty * sItem.Rate AS ItemAmount, sItem.TaxPer,round(sItem.ITaxableAmount,3) AS ITaxableAmount,round(sItem.CGSTTaxAmt, 3) AS CGSTTaxAmt,round(sItem.SGSTTaxAmt, 3) AS SGSTTaxAmt,  round(sItem.IGSTTaxAmt, 3) 
 AS IGSTTaxAmt, sItem.IGSTTaxPer,round( sItem.TaxAmount,3) AS TaxAmount,round( sItem.INetAmount,3) AS iNetAmount, s.InvId, s.MOP, s.SystemName as SystemName, s.TaxModeID, 
 s.Cancelled, s.SalesManID,dbo.tblItemMaster.PLUNo, 
 dbo.tblProductGroup.PGName, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, s.VchTypeID, s.CCID, s.UserID, s.AgentID, s.StateID, s.EffectiveDate, sItem.ItemDiscount, s.LedgerId, s.GSTType, 
                         dbo.tblItemMaster.ItemID,dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID, sItem.Unit  ,sItem.IcessAmt, sItem.IQtyCompCessAmt,dbo.tblItemMaster.ProductType, dbo.tblItemMaster.PGID, 
                         dbo.tblItemMaster.HSNID,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, sItem.CGSTTaxPer, sItem.SGSTTaxPer, dbo.tblVchType.ParentID,s.blnhold,  round(sItem.iFloodCessAmt,3)  as iFloodCessAmt,  
 sItem.iFloodCessPer, round(sItem.GrossAmount,3) as GrossAmount,  
 round(sItem.InonTaxableAmount,3) as InonTaxableAmount,sItem.IcessPercent ,
   sItem.iRateDiscount, sItem.BatchUnique,  
 (CASE
        WHEN sItem.BatchUnique LIKE '%@%' THEN LEFT(sItem.BatchUnique, Charindex('@', sItem.BatchUnique) - 1) 

         ELSE sItem.BatchUnique
        
      END
      ) as  BatchCode, sItem.Discount as iBillDiscount     
 FROM    
  tbl" & strViewFor & "  as     s INNER JOIN
tbl" & strViewFor & "Item  as sItem 
 ON s.InvId = sItem.InvID INNER JOIN
 dbo.tblItemMaster ON sItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
                        dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN 
                        dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
 dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID")
                                    Try
                                        sql.Execute("drop view vw" & strTypeFor & "DayBookDetailGST ")
                                    Catch ex As Exception

                                    End Try

                                    ' One row per sales line with no grouping. It carries srate1
                                    ' and prate from the line, Rate again as Srate, the agent's
                                    ' name and code, the ledger's Fax as TAXNO, HItem.Unit as Unit
                                    ' and the same BatchCode rule as the item view.
                                    sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookDetailGST]   as SELECT      
  hitem.srate1,hitem.prate, H.InvId, H.InvNo, H.InvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblVchType.VchType, dbo.tblCostCentre.CCName, H.MOP, 
 dbo.tblTaxMode.TaxMode, H.Party,dbo.tblLedger.Fax AS TAXNO, dbo.tblLedger.LedgerName, dbo.tblLedger.LedgerCode, 
                         dbo.tblLedger.LedgerNameUnicode, dbo.tblLedger.LedgerAliasNameUnicode, H.Discount, H.TaxAmt, H.GrossAmt, H.Taxable,  H.NonTaxable, H.ItemDiscountTotal, H.RoundOff, H.DiscPer, H.PartyAddress, H.CashDiscount, H.NetAmount, H.RefNo, 
                         H.GSTType, H.ImplementingStateCode, H.StateID, H.CGSTTotal, H.SGSTTotal, H.IGSTTotal, H.PartyGSTIN,  case H.billtype when '' then 'Regular Sales' else H.billtype end as BillType, H.EffectiveDate, H.partyCode, H.MobileNo, H.Email, H.AgentCommAmount,dbo.tblAgent.AgentName,dbo.tblAgent.AgentCode ,
                         H.DeliveryDetails, H.DespatchDetails, H.TermsOfDelivery, H.FloodCessTot, H.CessAmountTot, H.QtyCompCessAmount, H.ExtraCharges,  H.GiftVoucherAmount, H.DeliveryNoteDetails, H.OrderDetails, H.CustomerpointsSettled,
                          H.BillAmt, dbo.tblItemMaster.ProductType,  dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, dbo.tblItemMaster.ItemCode, 
 dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Description, 
 dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes, 
                         dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.UPC, HItem.MRP, 
 HItem.Qty, 
 HItem.Rate,  HItem.Rate    as Srate, HItem.BatchUnique, (CASE
        WHEN HItem.BatchUnique LIKE '%@%' THEN LEFT(HItem.BatchUnique, Charindex('@', HItem.BatchUnique) - 1)
         ELSE HItem.BatchUnique
        
      END
      ) as  BatchCode, HItem.Expiry, HItem.TaxPer, HItem.Free, HItem.Discount AS IBillDiscount, HItem.ItemDiscount, HItem.iCessOnTax, HItem.ItemDiscountPer, HItem.ITaxableAmount, HItem.INetAmount, 
 HItem.CGSTTaxPer, HItem.CGSTTaxAmt, HItem.SGSTTaxPer, HItem.SGSTTaxAmt, HItem.IGSTTaxPer, HItem.iRateDiscPer, HItem.iRateDiscount, HItem.IGSTTaxAmt, HItem.IQtyCompCessAmt, HItem.IcessAmt, HItem.IcessPercent,
 HItem.InonTaxableAmount, HItem.GrossAmount, HItem.iFloodCessPer, HItem.iFloodCessAmt, dbo.tblVchType.ParentID, H.UserID, H.AgentID, H.CCID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.CategoryID, HItem.Unit as Unit, 
                                           dbo.tblManufacturer.MnfID, H.LedgerId, H.Cancelled, 
 H.blnHold, H.TaxModeID, dbo.tblHSNCode.HSNCODE,dbo.tblHSNCode.TaxClassID, H.UserNarration, H.SalesManID, H.AutoNum, H.PriceListID, H.CounterID , dbo.tblStates.State, dbo.tblStates.StateCode,H.VchTypeID,H.OtherExpense, HItem.TaxAmount, HItem.ItemId, H.SystemName, dbo.tblLedger.AreaID  
     FROM                     
 dbo.tbl" & strViewFor & "  AS H INNER JOIN  
 dbo.tbl" & strViewFor & "Item AS HItem 
 ON H.InvId = HItem.InvID INNER JOIN 
  dbo.tblStates ON H.StateID = dbo.tblStates.StateId INNER JOIN  
 dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN  
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN 
 dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
 dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN 
 dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID INNER JOIN
 dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID INNER JOIN
 dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN
 dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID INNER JOIN
 dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID  ")
                                Else
                                    ' One drop covers both item texts below, because the view name
                                    ' depends only on strTypeFor.
                                    Try
                                        sql.Execute("drop view " & strTypeFor & "Item ")
                                    Catch ex As Exception

                                    End Try
                                    ' Purchase adds RefNo, CrateTaxInclusive (0 when NULL), srate
                                    ' taken from Srate1, and two derived columns: salesgross = qty
                                    ' * srate1 and salesTax = salesgross * taxper / 100. For 10
                                    ' units with srate1 50 and taxper 12, salesgross is 500 and
                                    ' salesTax is 60. These value the line at srate1, while
                                    ' ItemAmount still uses the line Rate.
                                    If strTypeFor = "Purchase" Then
                                        sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "Item] AS SELECT       '' as OrderStatus, s.InvDate, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS BillTime, s.InvNo,s.RefNo, s.Party,case billtype when '' then 'Regular Sales' else billtype end as BillType, s.PartyGSTIN, 
                         dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, sItem.Qty ,sItem.Free, sItem.Rate,  sItem.Srate1 as srate , sItem.MRP, isnull(SItem.CrateTaxInclusive , 0)  as CrateTaxinclusive, 
 sItem.Qty * sItem.Rate AS ItemAmount, sItem.TaxPer,round(sItem.ITaxableAmount,3) AS ITaxableAmount,round( sItem.CGSTTaxAmt,3) AS CGSTTaxAmt,round( sItem.SGSTTaxAmt,3) AS SGSTTaxAmt,  round(sItem.IGSTTaxAmt,3) 
                         AS IGSTTaxAmt, sItem.IGSTTaxPer,round( sItem.TaxAmount,3) AS TaxAmount,round( sItem.INetAmount,3) AS iNetAmount, s.InvId, s.MOP, s.SystemName as SystemName, s.TaxModeID, 
 s.Cancelled, s.SalesManID,dbo.tblItemMaster.PLUNo, 
 dbo.tblProductGroup.PGName, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, s.VchTypeID, s.CCID, s.UserID, s.AgentID, s.StateID, s.EffectiveDate, sItem.ItemDiscount, s.LedgerId, s.GSTType, 
                         dbo.tblItemMaster.ItemID,dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID,sItem.Unit , sItem.IcessAmt, sItem.IQtyCompCessAmt,dbo.tblItemMaster.ProductType, dbo.tblItemMaster.PGID, 
                         dbo.tblItemMaster.HSNID,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, sItem.CGSTTaxPer, sItem.SGSTTaxPer, dbo.tblVchType.ParentID,s.blnhold,  round(sItem.iFloodCessAmt,3)  as iFloodCessAmt,  
 sItem.iFloodCessPer, round(sItem.GrossAmount,3) as GrossAmount,  
 round(sItem.InonTaxableAmount,3) as InonTaxableAmount,sItem.IcessPercent ,
   sItem.iRateDiscount, sItem.BatchUnique,  
 (CASE
        WHEN sItem.BatchUnique LIKE '%@%' THEN LEFT(sItem.BatchUnique, Charindex('@', sItem.BatchUnique) - 1) 

         ELSE sItem.BatchUnique
        
      END
      ) as  BatchCode, sItem.Discount as iBillDiscount,(sItem.qty * sItem.srate1) as salesgross, ((sItem.qty * sItem.srate1)*(taxper / 100)) as salesTax     
 FROM    
  tbl" & strViewFor & "  as     s INNER JOIN
tbl" & strViewFor & "Item  as sItem 
 ON s.InvId = sItem.InvID INNER JOIN
 dbo.tblItemMaster ON sItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
                        dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN 
                        dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
 dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID")
                                    Else

                                        ' Item view for general-branch stems other than Sales and
                                        ' Purchase, which is Ordenal with this array. It matches
                                        ' the Purchase text without RefNo, salesgross and
                                        ' salesTax.
                                        sql.Execute("CREATE VIEW [dbo].[" & strTypeFor & "Item] AS SELECT       '' as OrderStatus, s.InvDate, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS BillTime, s.InvNo, s.Party,case billtype when '' then 'Regular Sales' else billtype end as BillType, s.PartyGSTIN, 
                         dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, sItem.Qty ,sItem.Free, sItem.Rate,  sItem.Srate1 as srate , sItem.MRP, isnull(SItem.CrateTaxInclusive , 0)  as CrateTaxinclusive, 
 sItem.Qty * sItem.Rate AS ItemAmount, sItem.TaxPer,round(sItem.ITaxableAmount,3) AS ITaxableAmount,round( sItem.CGSTTaxAmt,3) AS CGSTTaxAmt,round( sItem.SGSTTaxAmt,3) AS SGSTTaxAmt,  round(sItem.IGSTTaxAmt,3) 
                         AS IGSTTaxAmt, sItem.IGSTTaxPer,round( sItem.TaxAmount,3) AS TaxAmount,round( sItem.INetAmount,3) AS iNetAmount, s.InvId, s.MOP, s.SystemName as SystemName, s.TaxModeID, 
 s.Cancelled, s.SalesManID,dbo.tblItemMaster.PLUNo, 
 dbo.tblProductGroup.PGName, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, s.VchTypeID, s.CCID, s.UserID, s.AgentID, s.StateID, s.EffectiveDate, sItem.ItemDiscount, s.LedgerId, s.GSTType, 
                         dbo.tblItemMaster.ItemID,dbo.tblCategories.CategoryID, dbo.tblManufacturer.MnfID,sItem.Unit , sItem.IcessAmt, sItem.IQtyCompCessAmt,dbo.tblItemMaster.ProductType, dbo.tblItemMaster.PGID, 
                         dbo.tblItemMaster.HSNID,dbo.tblHSNCode.TaxClassID, dbo.tblHSNCode.HSNCODE, sItem.CGSTTaxPer, sItem.SGSTTaxPer, dbo.tblVchType.ParentID,s.blnhold,  round(sItem.iFloodCessAmt,3)  as iFloodCessAmt,  
 sItem.iFloodCessPer, round(sItem.GrossAmount,3) as GrossAmount,  
 round(sItem.InonTaxableAmount,3) as InonTaxableAmount,sItem.IcessPercent ,
   sItem.iRateDiscount, sItem.BatchUnique,  
 (CASE
        WHEN sItem.BatchUnique LIKE '%@%' THEN LEFT(sItem.BatchUnique, Charindex('@', sItem.BatchUnique) - 1) 

         ELSE sItem.BatchUnique
        
      END
      ) as  BatchCode, sItem.Discount as iBillDiscount     
 FROM    
  tbl" & strViewFor & "  as     s INNER JOIN
tbl" & strViewFor & "Item  as sItem 
 ON s.InvId = sItem.InvID INNER JOIN
 dbo.tblItemMaster ON sItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
                        dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID INNER JOIN 
                        dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID INNER JOIN
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN
 dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID")
                                    End If
                                    Try
                                        sql.Execute("drop view vw" & strTypeFor & "DayBookDetailGST ")
                                    Catch ex As Exception

                                    End Try

                                    ' Detail day book for Purchase and the other non-Sales stems.
                                    ' srate1 and Srate take the line's srate1 when it is neither
                                    ' NULL nor 0; otherwise they take srate1 from tblitemstock for
                                    ' the same itemid and batchunique. A line with srate1 0 whose
                                    ' batch has a stock row at 75 shows 75. With several matching
                                    ' stock rows, TOP 1 without ORDER BY leaves the choice of row
                                    ' open; with none, the value is NULL.
                                    sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookDetailGST]   as SELECT     
            
(  case when  isnull(hitem.srate1,0) = 0
	 
then  (select  top 1   srate1 from tblitemstock where tblitemstock.batchunique =HItem.batchunique  and tblitemstock.itemid =HItem.itemid) 

	  else  hitem.srate1 end
 ) as srate1,hitem.prate, H.InvId, H.InvNo, H.InvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblVchType.VchType, dbo.tblCostCentre.CCName, H.MOP, 
 dbo.tblTaxMode.TaxMode, H.Party, dbo.tblLedger.LedgerName, dbo.tblLedger.LedgerCode, 
                         dbo.tblLedger.LedgerNameUnicode, dbo.tblLedger.LedgerAliasNameUnicode, H.Discount, H.TaxAmt, H.GrossAmt, H.Taxable,  H.NonTaxable, H.ItemDiscountTotal, H.RoundOff, H.DiscPer, H.PartyAddress, H.CashDiscount, H.NetAmount, H.RefNo, 
                         H.GSTType, H.ImplementingStateCode, H.StateID, H.CGSTTotal, H.SGSTTotal, H.IGSTTotal, H.PartyGSTIN,  case H.billtype when '' then 'Regular Sales' else H.billtype end as BillType, H.EffectiveDate, H.partyCode, H.MobileNo, H.Email, H.AgentCommAmount,dbo.tblAgent.AgentName,dbo.tblAgent.AgentCode,dbo.tblLedger.Fax AS TAXNO,
                          H.DeliveryDetails, H.DespatchDetails, H.TermsOfDelivery, H.FloodCessTot, H.CessAmountTot, H.QtyCompCessAmount, H.ExtraCharges,  H.GiftVoucherAmount, H.DeliveryNoteDetails, H.OrderDetails, H.CustomerpointsSettled,
                           H.BillAmt, dbo.tblItemMaster.ProductType,  dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer, dbo.tblItemMaster.ItemCode, 
 dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Description, 
 dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes, 
                         dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.UPC, HItem.MRP, 
 HItem.Qty, 
 HItem.Rate, 
  
( case when  isnull(hitem.srate1,0) = 0
	 
then  (select  top 1   srate1 from tblitemstock where tblitemstock.batchunique =HItem.batchunique  and tblitemstock.itemid =HItem.itemid) 

	  else  hitem.srate1 end
 )
  as Srate,isnull(HItem.CrateTaxInclusive , 0) as CrateTaxinclusive, HItem.BatchUnique, (CASE
        WHEN HItem.BatchUnique LIKE '%@%' THEN LEFT(HItem.BatchUnique, Charindex('@', HItem.BatchUnique) - 1)
         ELSE HItem.BatchUnique
        
      END
      ) as  BatchCode, HItem.Expiry, HItem.TaxPer, HItem.Free, HItem.Discount AS IBillDiscount, HItem.ItemDiscount, HItem.iCessOnTax, HItem.ItemDiscountPer, HItem.ITaxableAmount, HItem.INetAmount, 
 HItem.CGSTTaxPer, HItem.CGSTTaxAmt, HItem.SGSTTaxPer, HItem.SGSTTaxAmt, HItem.IGSTTaxPer, HItem.iRateDiscPer, HItem.iRateDiscount, HItem.IGSTTaxAmt, HItem.IQtyCompCessAmt, HItem.IcessAmt, HItem.IcessPercent,
 HItem.InonTaxableAmount, HItem.GrossAmount, HItem.iFloodCessPer, HItem.iFloodCessAmt, dbo.tblVchType.ParentID, H.UserID, H.AgentID, H.CCID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.CategoryID, 
                         dbo.tblManufacturer.MnfID, H.LedgerId, H.Cancelled, 
 H.blnHold, H.TaxModeID, dbo.tblHSNCode.HSNCODE,dbo.tblHSNCode.TaxClassID, H.UserNarration, H.SalesManID, H.AutoNum, H.PriceListID, H.CounterID , dbo.tblStates.State, dbo.tblStates.StateCode,H.VchTypeID,H.OtherExpense, HItem.TaxAmount, HItem.ItemId, H.SystemName, dbo.tblLedger.AreaID  
     FROM                     
 dbo.tbl" & strViewFor & "  AS H INNER JOIN  
 dbo.tbl" & strViewFor & "Item AS HItem 
 ON H.InvId = HItem.InvID INNER JOIN 
  dbo.tblStates ON H.StateID = dbo.tblStates.StateId INNER JOIN  
 dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN  
 dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN 
 dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN 
 dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN 
 dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID INNER JOIN
 dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID INNER JOIN
 dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN
 dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID INNER JOIN
 dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID  ")
                                End If
                                Try
                                    sql.Execute("DROP VIEW [dbo].[vWtempViewWithFilter]")
                                Catch ex As Exception

                                End Try

                                ' Rewritten once for each general-branch stem, always over
                                ' tblSales with cancelled = 0 and blnhold 0 or NULL. It must be
                                ' recreated before the summary below, which selects from it.
                                ' Dropping it first is allowed even while other views refer to it,
                                ' because those views are not schema-bound.
                                sql.Execute("CREATE VIEW [dbo].[vWtempViewWithFilter] AS SELECT    tblSales.VchtypeID, tblVchType.vchtype,  InvId, tblSales.InvNo, tblSales.AutoNum, tblSales.Prefix, InvDate,VsInvDate,  MOP, LedgerId, 
             Party, Discount, TaxAmt, GrossAmt, BillAmt, Cancelled, OtherExpense, Taxable, NonTaxable, ItemDiscountTotal, RoundOff, SortNumber, DiscPer, CashDiscount, 
             NetAmount, CashPaid, CardPaid, CGSTTotal, GSTType, SGSTTotal As SGSTTotal, IGSTTotal, PartyGSTIN, case billtype when '' then 'Regular Sales' else billtype end as BillType,tblSales.ExtraCharges,CessAmountTot,QtyCompCessAmount,  FloodCessTot,blnHold, 
             QtyTotal, AgentCommAmount, TaxType, MobileNo             , dbo.tblVchType.ParentID
FROM       tblSales as tblSales INNER JOIN
             dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID 
 where cancelled=0 and isnull(blnhold,0)=0 ")

                                Try
                                    sql.Execute("drop view vw" & strTypeFor & "DayBookSummary ")
                                Catch ex As Exception

                                End Try

                                ' Groups by InvDate, ParentID, blnhold, Prefix and VsInvDate, so
                                ' each prefix on a date gets its own row and range. Prefixes "A"
                                ' and "B" on one date give two rows, such as "A - 1  -> 9" and "B
                                ' - 1  -> 4". CessAmountTot and QtyCompCessAmount are summed
                                ' without rounding.
                                sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "DayBookSummary]  AS SELECT 
      h.Prefix + ' - ' + CAST(MIN(h.AutoNum) AS varchar(50)) + '  -> ' + CAST(MAX(h.AutoNum) AS varchar(50)) AS InvNo
  ,ROUND(SUM(GrossAmt), 3) AS GrossAmt, ROUND(SUM(ItemDiscountTotal), 3) AS ItemDiscount, ROUND(SUM(Discount), 3) AS Discount, ROUND(SUM(TaxAmt), 3) AS TaxAmt,  
                         ROUND(SUM(TaxAmt), 3) AS VAT, ROUND(SUM(Taxable), 3) AS Taxable, ROUND(SUM(NonTaxable), 3) AS NonTaxable, ROUND(SUM(RoundOff), 3) AS RoundOff, ROUND(SUM(CashDiscount), 3) AS CashDiscount,  
                          ROUND(SUM(CGSTTotal), 3) AS CGST, ROUND(SUM(SGSTTotal), 3) AS SGST, ROUND(SUM(IGSTTotal), 3) AS IGST, 
 ROUND(SUM(h.FloodCessTot), 3) AS FloodCessTot,sum(CessAmountTot) as CessAmountTot,sum(QtyCompCessAmount) as QtyCompCessAmount, ROUND(SUM(h.AgentCommAmount ), 3) AS AgentCommAmount, 
 ROUND(SUM(BillAmt), 3) AS BillAmt, ROUND(SUM(OtherExpense), 3) AS OtherExpense, ROUND(SUM(Taxable),  3) AS Expr1, InvDate AS Date ,IsNull(VsInvDate,'') VsInvDate,V.ParentID,blnhold
FROM            vWtempViewWithFilter AS h 
 INNER JOIN  dbo.tblVchType AS v
 ON h.VchTypeID = v.VchTypeID
GROUP BY InvDate, v.ParentID,blnhold,h.Prefix ,VsInvDate ")

                                ' The name nests the stem, e.g. vwSalesSalesAndReturn for Sales
                                ' and vwPurchaseSalesAndReturn for Purchase.
                                Try
                                    sql.Execute("drop view vw" & strTypeFor & "SalesAndReturn ")
                                Catch ex As Exception

                                End Try

                                ' Unions two aggregates per InvDate and VSInvDate over tblSales.
                                ' Vouchers whose type has ParentID 1 fill SalesCount and
                                ' BillAmount; those with ParentID 3 fill the second count and
                                ' amount. Column names come from the first SELECT, so the second
                                ' arm's OrderCount and OrderAmount land in ReturnCount and
                                ' ReturnAmount. A date with 5 ParentID-1 bills totalling 1000 and
                                ' 2 ParentID-3 bills totalling 200 yields two rows: (5, 0, 1000,
                                ' 0) and (0, 2, 0, 200). Cancelled rows are excluded by the join
                                ' condition itself.
                                sql.Execute("CREATE VIEW [dbo].[vw" & strTypeFor & "SalesAndReturn]  AS Select tblSales.InvDate As SalesDate,tblSales.VSInvDate As VSSalesDate, count(tblsales.invid) As SalesCount, 0 As ReturnCount, sum(tblSales.BillAmt) As BillAmount, 0 As ReturnAmount From tblSales INNER Join tblVchType On tblSales.VchTypeID = tblVchType.VchTypeID And ParentID=1 and cancelled = 0  Group By tblSales.InvDate,tblSales.VSInvDate 
 UNION Select tblSales.InvDate As SalesDate,tblSales.VSInvDate As VSSalesDate, 0 As SalesCount, COUNT(tblsales.invid) As OrderCount, 0 As BillAmount, sum(tblSales.BillAmt) As OrderAmount From tblSales INNER Join tblVchType On tblSales.VchTypeID = tblVchType.VchTypeID And ParentID=3 and cancelled = 0 Group By tblSales.InvDate,tblSales.VSInvDate")
                            End If
                        End If
                    End If
                End If
            Next
            ' Reached only when every name in the list has been handled without an exception; a
            ' failed CREATE skips this call through the outer handler, so the notice means the
            ' whole rebuild finished.
            mdlMain.NotifyIcon("Common view Update", "Database Is Upgraded For Report Views", 5000)

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
