''' <summary>
''' Parent voucher types (tblVchType.ParentID) whose tax ledgers the sales window posts to
''' (TaxParameterType SALES, PURCHASE, SALESRETURN, PURCHASERETURN; exempt ledgers 40 to 43).
''' </summary>
Public Enum eVoucherType
    Sales = 1
    Purchase = 2
    SalesReturn = 3
    PurchaseReturn = 4
End Enum
