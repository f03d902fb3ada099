''' <summary>
''' Parent voucher types (tblVchType.ParentID) that create no batch from the item line. Numbers
''' from 2000 on have no voucher type in the database.
''' </summary>
Public Enum enumParentVchType
    MaterialReceiptNote = 6
    Production = 20
    FixedAssetsProcessing = 2201
    Hiring = 2202
    Service = 2203
End Enum
