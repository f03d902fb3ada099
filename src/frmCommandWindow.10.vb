' Wipes the transaction history of an inventory database while keeping its item, stock and ledger
' rows. One method runs a fixed sequence of SQL statements through a single sqlControl. It empties
' the sales, purchase, order, voucher, stock journal, repacking and history tables, zeroes stock
' quantities and ledger balances, and resets the mobile sync status table. The wait cursor shows
' while it runs.
Imports InventoryBiz.modVoucher.vchType
Imports System.Data.SqlClient
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports InventoryBiz.DriveCS
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Newtonsoft.Json
Imports DCSCustomControls
Imports BarcodeFree
Imports ExcelBiz
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Drawing.Imaging
Partial Public Class frmCommandWindow
    Inherits Form

    ''' <summary>
    ''' Statements run one after another in the written order, and no result from any of them is
    ''' read back here.
    ''' </summary>
    Private Function ClearTransactions() As Boolean

        Dim cn As New sqlControl
        cn.ShowExceptionAutomatically = False
        Me.Cursor = Cursors.WaitCursor
        cn.Execute("TRUNCATE TABLE tblAndroidSales")
        cn.Execute("TRUNCATE TABLE  tblAndroidSalesItem")
        cn.Execute("TRUNCATE TABLE  tblorderandtest")
        cn.Execute("TRUNCATE TABLE  tblAccVoucher")
        cn.Execute("TRUNCATE TABLE  tblAccVoucherItem")
        cn.Execute("TRUNCATE TABLE  tblitemStockbaserate")
        cn.Execute("TRUNCATE TABLE  tblItemHistory")
        cn.Execute("TRUNCATE TABLE  tblSalesItem")
        cn.Execute("TRUNCATE TABLE  tblSales")
        cn.Execute("delete from  tblSales")
        cn.Execute("TRUNCATE TABLE  tblPurchaseItem")
        cn.Execute("TRUNCATE TABLE  tblPurchase")
        cn.Execute("delete from  tblPurchase") 'For imediate change
        cn.Execute("TRUNCATE TABLE  tblPurchaseItem")
        cn.Execute("TRUNCATE TABLE  tblPurchase")
        cn.Execute("TRUNCATE TABLE  tblorderItem")
        cn.Execute("TRUNCATE TABLE  tblorder")
        cn.Execute("delete from  tblOrder")
        cn.Execute("TRUNCATE TABLE  tblStockJournalItem")
        cn.Execute("TRUNCATE TABLE  tblStockJournal")
        cn.Execute("delete from  tblStockJournal")
        ' Item-stock rows stay in place. Only their qty, Pieceqty, Packqty and Cartonqty columns
        ' are set to 0, so each item still has a stock row afterwards.
        cn.Execute("update tblItemStock set qty=0")


        cn.Execute("update tblItemStock set Pieceqty=0")
        cn.Execute("update tblItemStock set Packqty=0")
        cn.Execute("update tblItemStock set Cartonqty=0")

        cn.Execute("TRUNCATE TABLE  tblCashDeskdetails")
        cn.Execute("TRUNCATE TABLE  tblAccVoucher")
        cn.Execute("TRUNCATE TABLE  tblAccVoucherItem")
        cn.Execute("TRUNCATE TABLE  tblBatchShift")
        cn.Execute("TRUNCATE TABLE  tblvoucher")
        cn.Execute("TRUNCATE TABLE  tblvoucher")
        ' Ledger rows stay as well, with their opening and current balances set to 0.
        cn.Execute("update tblledger set opbalance=0")
        cn.Execute("update tblledger set Currentbalance=0")
        cn.Execute("TRUNCATE TABLE  tblstockavgPerDay") 'added 15 june 2016
        cn.Execute("update tblledger set OpBalance=0") 'added 29 apr 2017
        cn.Execute("TRUNCATE TABLE  tblStockHistory")
        cn.Execute("update tblItemMaster set Qty=0 ")
        cn.Execute("TRUNCATE TABLE  tblBoardRateMaster")
        cn.Execute("TRUNCATE TABLE  tblBoardRateDetail")
        cn.Execute("TRUNCATE TABLE  tblCurrencyDetail")
        cn.Execute("TRUNCATE TABLE  tblccardledger")
        cn.Execute("TRUNCATE TABLE  tblrepackingItem")
        cn.Execute("TRUNCATE TABLE  tblrepacking")
        cn.Execute("Delete from  tblrepacking")

        'Added On 06 July 2023
        cn.Execute("delete from tblmobileSyncStatus where tableName<>'ACCRYPT'")
        cn.Execute("Insert into tblmobileSyncStatus (TableName, Status, ActionDate, ActionTime, Action ,VchTypeId,RefId,SyncStatus) values ('Clear All','Changed',getdate(),getdate(),'3Delete',0 ,0, 1) ")

        '**IBIZ
        cn.Execute("TRUNCATE TABLE  tblSalesItemPrv")
        ' The Prv-suffixed tables and the user log are emptied after the sync marker row has been
        ' written.
        cn.Execute("TRUNCATE TABLE  tblSalesPrv")
        cn.Execute("TRUNCATE TABLE  tbluserLog")

        cn.Execute("TRUNCATE TABLE  tblPurchaseItemPrv")
        cn.Execute("TRUNCATE TABLE  tblPurchasePrv")
        Me.Cursor = Cursors.Default

    ' True is returned whenever execution gets this far.
    Return True

    End Function

End Class
