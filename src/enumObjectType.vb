''' <summary>
''' Parent voucher types (tblVchType.ParentID) as the inward voucher window decides its stock and
''' integrity checks when saving. Opening stock (1005) is the stock journal this window saves.
''' Numbers from 2000 on have no voucher type in the database.
''' </summary>
Public Enum enumObjectType
    Sales = 1
    PurChase = 2
    CreditNote = 3
    DebitNote = 4
    DeliveryNote = 5
    ReceiptNote = 6
    Receipt = 7
    Payment = 8
    Journal = 10
    StockTransfer = 16
    Production = 20
    StockJournal = 1005
    ImportPurchase = 2401
    Jobwork = 2402
    BranchTransferOut = 2403
    BranchTransferIn = 2404
    ApplicationBanking = 2405
    POS = 2406
    ImportPOS = 2407
    ExportServices = 2408
    ReceiptofImportServices = 2409
End Enum
