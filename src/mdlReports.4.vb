' Rebuilds four SQL Server reporting views over stored documents: a header-level Purchase view,
' plus item-level day book views for purchases, orders and sales. Each function runs the same
' steps in the same order. It looks the view name up in sys.views, drops the view if it is found,
' then runs a CREATE VIEW script, so calling it again does not fail with an already-exists error.
' If the create fails, the error is discarded and the view name is still returned. If the lookup
' or drop fails, a message box is shown and an empty string is returned. The three day book views
' expose mostly the same header, ledger, item master and tax columns.
Partial Module mdlReports

    ''' <summary>
    ''' Recreates the Purchase view, which has one row per purchase header. Each row is joined to
    ''' its tax mode, salesman, user, cost centre, state, agent, ledger and voucher type.
    ''' </summary>
    Public Function CreateAutoViewvwPurchase(Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim SQLC As New sqlControl
            Dim SQLQ As String
            ' The lookup and drop below use this name, and the CREATE VIEW script names
            ' [dbo].[Purchase], so the two must be changed together.
            Dim ViewName As String = "Purchase"
            SQLQ = ""
            Dim Sql As New sqlControl
            Sql = New sqlControl
            ' A row with Found = 1 comes back only when a view of this name exists. Otherwise
            ' RecordCount is 0 and nothing is dropped.
            Sql.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If Sql.RecordCount = 1 Then
                ' The drop must come before the create because CREATE VIEW fails when the name is
                ' already taken. An error here goes to the outer Catch, so the create is skipped.
                If CDbl(Sql("Found")) = 1 Then Sql.Execute("Drop View " & ViewName)
            End If

            Dim SqlA As New sqlControl
            ' Errors from the CREATE VIEW script, such as a column that no longer exists, are
            ' caught here and discarded. Control still reaches Return ViewName whether or not the
            ' view was created.
            Try
                ' OrderStatus is a constant empty string, so this view has the same column as the
                ' orders view. AnyWhere joins many text columns into one string with +, so under
                ' SQL Server's default setting a NULL in any part makes the whole value NULL.
                ' InvTime takes the last seven characters of BillTime converted with style 100.
                ' For a 19-character text, SUBSTRING starts at 13 and takes 7, giving a time like
                ' 10:30AM. Every join is INNER, so a purchase that lacks any referenced row is
                ' left out.
                SQLQ = "CREATE VIEW [dbo].[Purchase] AS SELECT       '' as OrderStatus,  s.InvId,isnull(s.VsInvDate,'') as VsInvDate, s.VchTypeID, s.CCID,
s.InvNo + s.RefNo + dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype 
when '' then 'Regular Sales' else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName +
dbo.tblAgent.AgentCode + s.MOP + s.Party + s.partyCode + s.PartyAddress + s.MobileNo + s.Email 
+ s.PartyGSTIN + dbo.tblLedger.Fax + dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate, s.AutoNum, 
s.Prefix, s.RefNo, s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7)
AS InvTime, s.BillTime, dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' 
else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, s.MOP, 
s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, dbo.tblLedger.Fax AS
TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,   dbo.tblStates.State, s.GSTType, s.CashDiscount 
AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, 
s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount, 
s.NonTaxable AS NonTaxable, s.DiscPer, s.ItemDiscountTotal AS ItemDiscountTotal, 
s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense, s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled, 
dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, 
dbo.tblTaxMode.TaxModeID, s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, 
s.SalesManID, dbo.tblVchType.ParentID, s.CounterID,                       
s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges,
s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, 
s.OrderDetails, s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration,
s.SortNumber,s.pricelistID  FROM           dbo.tblPurchase AS s INNER JOIN                      
dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN    
dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN     
dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN          
dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN              
dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN                
dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN             
dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN              
dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID  
 "
                Sql.Execute(SQLQ)
            Catch ex As Exception

            End Try
            ' This line runs both after a successful create and after a discarded create error.
            ' The caller gets an empty string only from the outer Catch.
            Return ViewName
        Catch ex As Exception
            ' Errors from the existence check or the drop end up here. They are shown to the user
            ' with the product name as the caption, and the function returns an empty string.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Recreates vwPurchaseDayBookDetailGST, which has one row per purchase item line. Each line is
    ''' joined to its header, state, item master, HSN code, manufacturer, voucher type, cost centre,
    ''' agent, tax mode, ledger and category.
    ''' </summary>
    Public Function CreateAutoViewvwPurchaseDayBookDetailGST(Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim SQLC As New sqlControl
            Dim SQLQ As String
            ' This name controls both the drop and the value returned to callers, so it must match
            ' the name inside the CREATE VIEW script below.
            Dim ViewName As String = "vwPurchaseDayBookDetailGST"
            SQLQ = ""
            Dim Sql As New sqlControl
            Sql = New sqlControl
            ' This is the same lookup-then-drop step as in CreateAutoViewvwPurchase. It runs on
            ' the same Sql object that later executes the create.
            Sql.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If Sql.RecordCount = 1 Then
                If CDbl(Sql("Found")) = 1 Then Sql.Execute("Drop View " & ViewName)
            End If

            Dim SqlA As New sqlControl
            Try
                ' srate1 and Srate use the same expression. If the line's srate1 is NULL or 0, the
                ' value comes from the first tblitemstock row with the same batchunique and
                ' itemid, and is NULL if no such row exists. BatchCode keeps the text before the
                ' first @: for B12@500, CHARINDEX returns 4, so LEFT takes 3 characters and gives
                ' B12. Without an @, the whole BatchUnique is used. CrateTaxinclusive reads NULL
                ' as 0. An empty billtype becomes Regular Sales, but NULL stays NULL because it
                ' matches no WHEN.
                SQLQ = "
CREATE VIEW [dbo].[vwPurchaseDayBookDetailGST]   as SELECT      ( case when isnull(hitem.srate1,0) = 0   
then (select top 1 srate1 from tblitemstock where tblitemstock.batchunique =HItem.batchunique and tblitemstock.itemid =HItem.itemid)  
else  hitem.srate1 end  ) as srate1,hitem.prate, H.InvId, H.InvNo, H.InvDate,isnull(H.VsInvDate,'') as VsInvDate   ,SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100),
LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblVchType.VchType, dbo.tblCostCentre.CCName, H.MOP, 
dbo.tblTaxMode.TaxMode, H.Party, dbo.tblLedger.LedgerName, dbo.tblLedger.LedgerCode, dbo.tblLedger.LedgerNameUnicode, 
dbo.tblLedger.LedgerAliasNameUnicode, H.Discount, H.TaxAmt, H.GrossAmt, H.Taxable,  H.NonTaxable, H.ItemDiscountTotal, 
H.RoundOff, H.DiscPer, H.PartyAddress, H.CashDiscount, H.NetAmount, H.RefNo, H.GSTType, H.ImplementingStateCode, H.StateID,
H.CGSTTotal, H.SGSTTotal, H.IGSTTotal, H.PartyGSTIN,  case H.billtype when '' then 'Regular Sales' else H.billtype end as BillType,
H.EffectiveDate, H.partyCode, H.MobileNo, H.Email, H.AgentCommAmount,dbo.tblAgent.AgentName,
dbo.tblAgent.AgentCode,dbo.tblLedger.Fax AS TAXNO, H.DeliveryDetails, H.DespatchDetails, 
H.TermsOfDelivery, H.FloodCessTot, H.CessAmountTot, H.QtyCompCessAmount, H.ExtraCharges,  
H.GiftVoucherAmount, H.DeliveryNoteDetails, H.OrderDetails, H.CustomerpointsSettled, H.BillAmt, 
dbo.tblItemMaster.ProductType, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer,
dbo.tblItemMaster.ItemCode,  dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Description, dbo.tblItemMaster.Rack,
dbo.tblItemMaster.Notes, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, dbo.tblItemMaster.UPC,
HItem.MRP, HItem.Qty,  HItem.Rate,   ( case when isnull(hitem.srate1,0) = 0   then (select top 1 srate1 from tblitemstock where tblitemstock.batchunique =HItem.batchunique and tblitemstock.itemid =HItem.itemid)    else  hitem.srate1 end  )   as Srate,isnull(HItem.CrateTaxInclusive , 0) as CrateTaxinclusive, HItem.BatchUnique, (CASE   WHEN HItem.BatchUnique LIKE '%@%' THEN LEFT(HItem.BatchUnique, Charindex('@', HItem.BatchUnique) - 1) ELSE HItem.BatchUnique  END ) as  BatchCode, HItem.Expiry, HItem.TaxPer, HItem.Free, HItem.Discount AS IBillDiscount, HItem.ItemDiscount, HItem.iCessOnTax, HItem.ItemDiscountPer, HItem.ITaxableAmount, HItem.INetAmount,  HItem.CGSTTaxPer, HItem.CGSTTaxAmt, HItem.SGSTTaxPer, HItem.SGSTTaxAmt, HItem.IGSTTaxPer, HItem.iRateDiscPer, HItem.iRateDiscount, HItem.IGSTTaxAmt, HItem.IQtyCompCessAmt, HItem.IcessAmt, HItem.IcessPercent, HItem.InonTaxableAmount, HItem.GrossAmount, HItem.iFloodCessPer, HItem.iFloodCessAmt, dbo.tblVchType.ParentID, H.UserID, H.AgentID, H.CCID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.CategoryID, dbo.tblManufacturer.MnfID, H.LedgerId, H.Cancelled, H.blnHold, H.TaxModeID, dbo.tblHSNCode.HSNCODE,dbo.tblHSNCode.TaxClassID, H.UserNarration, H.SalesManID, H.AutoNum, H.PriceListID, H.CounterID , dbo.tblStates.State, dbo.tblStates.StateCode,H.VchTypeID,H.OtherExpense, HItem.TaxAmount, HItem.ItemId, H.SystemName, dbo.tblLedger.AreaID       FROM                      dbo.tblPurchase  AS H INNER JOIN   dbo.tblPurchaseItem AS HItem  ON H.InvId = HItem.InvID INNER JOIN dbo.tblStates ON H.StateID = dbo.tblStates.StateId INNER JOIN   dbo.tblItemMaster ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN   dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID INNER JOIN  dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN  dbo.tblVchType ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN  dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID INNER JOIN  dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID INNER JOIN  dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN  dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID INNER JOIN  dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID 
"
                ' A create error is discarded by the Catch that follows. If the drop above
                ' succeeded, no view with this name remains.
                Sql.Execute(SQLQ)
            Catch ex As Exception

            End Try
            ' Returned whether or not the create succeeded. Callers get an empty string only when
            ' the lookup or drop fails.
            Return ViewName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Recreates vwOrdersDayBookDetailGST over tblOrder and tblOrderItem, with the same joins as
    ''' the purchase day book. Here srate1 is taken straight from the order line with no stock
    ''' fallback. The view has no MRP or BatchCode column and adds blnconverted and OrderStatus.
    ''' </summary>
    Public Function CreateAutoViewvwOrderDayBookDetailGST(Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim SQLC As New sqlControl
            Dim SQLQ As String
            ' The view is named vwOrdersDayBookDetailGST, with an s that the function name lacks.
            ' This value is used for the drop and returned to callers, so it must match the CREATE
            ' VIEW script.
            Dim ViewName As String = "vwOrdersDayBookDetailGST"
            SQLQ = ""
            Dim Sql As New sqlControl
            Sql = New sqlControl
            ' A view is dropped only when exactly one row comes back with Found equal to 1.
            Sql.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If Sql.RecordCount = 1 Then
                If CDbl(Sql("Found")) = 1 Then Sql.Execute("Drop View " & ViewName)
            End If

            Dim SqlA As New sqlControl
            Try
                ' blnconverted is reported with NULL read as 0. OrderStatus is Pending when that
                ' value is 0 and Processed for any other value, so 1 gives Processed. TAXNO is the
                ' ledger's Fax column. VsInvDate is NULL-replaced with an empty string, as in the
                ' other views. Because all joins are INNER, an order line whose item, HSN code,
                ' manufacturer, category, state, voucher type, cost centre, agent, tax mode or
                ' ledger row is missing does not appear.
                SQLQ = "CREATE VIEW [dbo].[vwOrdersDayBookDetailGST]   as SELECT       dbo.tblLedger.Fax AS TAXNO,hitem.srate1,hitem.prate,
H.InvId, H.InvNo, H.InvDate,ISNULL(H.VsInvDate,'') VsInvDate, SUBSTRING(CONVERT(Varchar(19), H.BillTime, 100), 
LEN(CONVERT(Varchar(19), H.BillTime, 100)) - 6, 7) AS BillTime, dbo.tblVchType.VchType, dbo.tblCostCentre.CCName, 
H.MOP,  dbo.tblTaxMode.TaxMode, H.Party, dbo.tblLedger.LedgerName, dbo.tblLedger.LedgerCode, dbo.tblLedger.LedgerNameUnicode,
dbo.tblLedger.LedgerAliasNameUnicode, H.Discount, H.TaxAmt, H.GrossAmt, H.Taxable,  H.NonTaxable, H.ItemDiscountTotal, 
H.RoundOff, H.DiscPer, H.PartyAddress, H.CashDiscount, H.NetAmount, H.RefNo, H.GSTType, H.ImplementingStateCode, H.StateID,
H.CGSTTotal, H.SGSTTotal, H.IGSTTotal, H.PartyGSTIN,  case h.billtype when '' then 'Regular Sales' else h.billtype 
end as BillType, H.EffectiveDate, H.partyCode, H.MobileNo, H.Email, H.AgentCommAmount, isnull(H.blnconverted ,0) as blnconverted ,
(case when isnull(H.blnconverted ,0) = 0 then 'Pending' else  'Processed' end ) as OrderStatus  ,H.DeliveryDetails,
H.DespatchDetails, H.TermsOfDelivery, H.FloodCessTot, H.CessAmountTot, H.QtyCompCessAmount, H.ExtraCharges, 
H.GiftVoucherAmount, H.DeliveryNoteDetails, H.OrderDetails, H.CustomerpointsSettled, H.BillAmt, 
dbo.tblItemMaster.ProductType, dbo.tblCategories.Category, dbo.tblManufacturer.MnfName as Manufacturer,
dbo.tblItemMaster.ItemCode,  dbo.tblItemMaster.ItemName, dbo.tblItemMaster.Description, 
dbo.tblItemMaster.Rack, dbo.tblItemMaster.Notes, dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode,
dbo.tblItemMaster.UPC, HItem.Qty,  HItem.Rate, HItem.BatchUnique, HItem.Expiry, HItem.TaxPer, HItem.Free,
HItem.Discount AS IBillDiscount, HItem.ItemDiscount, HItem.iCessOnTax, HItem.ItemDiscountPer, HItem.ITaxableAmount, 
HItem.INetAmount,  HItem.CGSTTaxPer, HItem.CGSTTaxAmt, HItem.SGSTTaxPer, HItem.SGSTTaxAmt, HItem.IGSTTaxPer,
HItem.iRateDiscPer, HItem.iRateDiscount, HItem.IGSTTaxAmt, HItem.IQtyCompCessAmt, HItem.IcessAmt, 
HItem.IcessPercent, HItem.InonTaxableAmount, HItem.GrossAmount, HItem.iFloodCessPer, HItem.iFloodCessAmt,
dbo.tblVchType.ParentID, H.UserID, H.AgentID, H.CCID, dbo.tblItemMaster.PGID, dbo.tblItemMaster.CategoryID,
dbo.tblManufacturer.MnfID, H.LedgerId, H.Cancelled, H.blnHold, H.TaxModeID, dbo.tblHSNCode.HSNCODE,
dbo.tblHSNCode.TaxClassID, H.UserNarration, H.SalesManID, H.AutoNum, H.PriceListID, H.CounterID , 
dbo.tblStates.State, dbo.tblStates.StateCode,H.VchTypeID,H.OtherExpense, HItem.TaxAmount, HItem.ItemId, 
H.SystemName, dbo.tblLedger.AreaID       FROM                    
dbo.tblOrder  AS H INNER JOIN   dbo.tblOrderItem AS HItem  ON H.InvId = HItem.InvID 
INNER JOIN dbo.tblStates ON H.StateID = dbo.tblStates.StateId INNER JOIN   dbo.tblItemMaster 
ON HItem.ItemId = dbo.tblItemMaster.ItemID INNER JOIN   dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID
INNER JOIN  dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN  dbo.tblVchType 
ON H.VchTypeID = dbo.tblVchType.VchTypeID INNER JOIN  dbo.tblCostCentre ON H.CCID = dbo.tblCostCentre.CCID
INNER JOIN  dbo.tblAgent ON H.AgentID = dbo.tblAgent.AgentID INNER JOIN  dbo.tblTaxMode ON H.TaxModeID = dbo.tblTaxMode.TaxModeID
INNER JOIN  dbo.tblLedger ON H.LedgerId = dbo.tblLedger.LID INNER JOIN  dbo.tblCategories 
ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID 
     "
                ' Any error from the script is swallowed below, and ViewName is still returned.
                Sql.Execute(SQLQ)
            Catch ex As Exception

            End Try
            Return ViewName
        Catch ex As Exception
            ' Reached only when the lookup or drop throws. The message box is shown and the empty
            ' string tells the caller no view name is available.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Recreates vwSalesDayBookDetailGST over tblSales and tblSalesItem, joining the same lookup
    ''' tables as the purchase day book.
    ''' </summary>
    Public Function CreateAutoViewvwSalesDayBookDetailGST(Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim SQLC As New sqlControl
            Dim SQLQ As String
            Dim ViewName As String = "vwSalesDayBookDetailGST"
            SQLQ = ""
            Dim Sql As New sqlControl
            Sql = New sqlControl
            ' A view is dropped only when exactly one row comes back with Found equal to 1.
            Sql.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If Sql.RecordCount = 1 Then
                If CDbl(Sql("Found")) = 1 Then Sql.Execute("Drop View " & ViewName)
            End If

            Dim SqlA As New sqlControl
            Try
                ' Srate here is simply the line's Rate, with no stock fallback, and Unit comes
                ' from the item line. BillTime keeps only the time part. For the 19-character
                ' style-100 text, SUBSTRING starts at 19 - 6 = 13 and takes 7 characters, such as
                ' 10:30AM; a one-digit hour comes out with a leading space. BatchCode and BillType
                ' follow the same rules as in vwPurchaseDayBookDetailGST.
                SQLQ = "CREATE VIEW [dbo].[vwSalesDayBookDetailGST] as 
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
 "
                ' An error in the script is discarded by the Catch below, so the caller cannot
                ' tell a failed create from a successful one.
                Sql.Execute(SQLQ)
            Catch ex As Exception

            End Try
            ' Returned on both success and a discarded create error.
            Return ViewName
        Catch ex As Exception
            ' Shown only for failures in the lookup or the drop. Returning an empty string lets
            ' the caller detect that no view name is available.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return ""
        End Try
    End Function

End Module
