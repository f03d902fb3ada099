''' <summary>
''' Parent voucher types (tblVchType.ParentID) as the touch-screen window picks its tables and print
''' layouts. Delivery notes (5) and receipt notes (6) are stock journals, here debitnote and
''' Creditnote (receipt notes keep barcode layouts, as goods come in). Numbers from 2000 on have no
''' voucher type in the database.
''' </summary>
Public Enum InventoryVoucherTypes
    Sales = 1
    Purchase = 2
    SalesReturn = 3
    PurchaseReturn = 4
    debitnote = 5
    Creditnote = 6
    Receipt = 7
    Payment = 8
    Contra = 9
    Journal = 10
    Order = 14
    PurchaseOrder = 15
    ESale = 2601
    credit_pay = 2602
    OtherExpenses = 2603
    PackingSlip = 2604
    DeliveryNote = 2605
    Repair = 2606
    ProductionRecipe = 2607
    ProductionSlips = 2608
    OrderProcessing = 2609
    WOEstimates = 2610
    HireCharges = 2611
    Project = 2612
    ProjectDetails = 2613
End Enum
