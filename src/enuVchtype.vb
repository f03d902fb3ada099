''' <summary>
''' Parent voucher types (tblVchType.ParentID) as the inward voucher window picks the party list.
''' Numbers from 2000 on have no voucher type in the database.
''' </summary>
Public Enum enuVchtype
    Purchase = 2
    Credit_Note = 3
    Debit_Note = 4
    Receipt_Challan = 6
    Stock_Transfer_In = 16
    WholeSaleInvoice = 2501
    InterState_RECEIPT_CH = 2502
    Rejection_In = 2503
    Rejection_Out = 2504
End Enum
