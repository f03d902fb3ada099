''' <summary>
''' Parent voucher types (tblVchType.ParentID) by which the sales window posts accounts. The numbers
''' are the parent ids of the database; purchasejournal has no voucher type of its own there.
''' </summary>
Public Enum eVchTypID
    Sales = 1
    Purchase = 2
    SalesReturn = 3
    PurchaseReturn = 4
    purchasejournal = 2001
End Enum
