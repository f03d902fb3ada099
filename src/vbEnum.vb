Namespace vbEnum
    ''' <summary>
    ''' Parent voucher types (tblVchType.ParentID) whose bills clsSalesDetails posts to accounts.
    ''' ImpPurchase (from 2000 on) has no voucher type in the database.
    ''' </summary>
    Public Enum ModuleTypeEnum
        TAXSALES = 1
        TAXPURCHASE = 2
        RETAILSALERETURN = 3
        TAXPURCHASERETURN = 4
        ImpPurchase = 2801
    End Enum
End Namespace
