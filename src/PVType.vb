''' <summary>
''' Parent voucher types (tblVchType.ParentID) as the inward voucher window picks its tables and
''' toolbar. Delivery notes (5) and receipt notes (6) are stock journals (tblStockJournal), so
''' they are InternalDebit and InternalCredit here. Numbers from 2000 on have no voucher type in
''' the database.
''' </summary>
Public Enum PVType
    Sales = 1
    Purchase = 2
    SalesReturn = 3
    PurchaseReturn = 4
    InternalDebit = 5
    InternalCredit = 6
    SalesOrder = 14
    PurchaseOrder = 15
    Quotation = 18
    ProductionProcess = 20
    PhysicalStock = 41
    OpeningStock = 1005
    DeliveryNotes = 2301
    ReceiptChallan = 2302
    DeliveryChallan = 2303
    ManufacturingRaw = 2304
    ManufacturingProcess = 2305
    Processing = 2306
    Jobbing_IN = 2307
    Jobbing_Out = 2308
    Sales_POS = 2309
    DamageStock = 2310
    RejectionOUT = 2311
End Enum
