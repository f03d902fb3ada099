''' <summary>
''' Parent voucher types (tblVchType.ParentID) as the sales window groups them into sales side
''' (rates from the price list) and purchase side (purchase rate). Numbers from 2000 on have no
''' voucher type in the database.
''' </summary>
Public Enum VoucherTypes
    Sales = 1
    Purchase = 2
    Purchase_RET = 4
    POS = 2101
    Delivery_Challan = 2102
    Rental = 2103
    Purchase_Porder = 2104
    Purchase_Direct = 2105
    Purchase_RR = 2106
    PurchasePOS = 2107
    Accounts_Retrun_Claim = 2108
    Subscription = 2109
End Enum
