''' <summary>
''' Parent voucher types (tblVchType.ParentID) as the touch-screen window reads item rates and
''' converts vouchers. Numbers from 2000 on have no voucher type in the database.
''' </summary>
Public Enum VchType
    Sales = 1
    Purchase = 2
    PurchaseInvoice = 2
    RtnSale = 3
    RtnPurchase = 4
    PurchaseReturn = 4
    DeliveryNote = 5
    SalesOrder = 14
    PurchaseOrder = 15
    RetailQuotation = 18
    PhysicalStock = 41
    OpeningStock = 1005
    pos = 2701
    CustomerRequest = 2702
    DebitNote = 2703
    PurchaseDebitNote = 2704
    ItemPriceTag = 2705
    ItemPriceTagPurchase = 2706
    RetailBill = 2707
    RetailPurchaseBill = 2708
    NotesOrJournal = 2709
    RetailNotesOrJournal = 2710
    RtnNotesOrJournal = 2711
    MaterialConversion = 2712
    Voucher = 2713
    HoldSaleBill = 2714
    ServiceInvoice = 2715
    RtnServiceInvoice = 2716
End Enum
