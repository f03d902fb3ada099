''' <summary>
''' Plain data holders for three kinds of record: item stock rows, manufacturers and categories.
''' None of them has behaviour beyond storing values. Each class has a parameterless constructor
''' that leaves every property at its type default. Each also has a constructor that copies every
''' argument into the property of the same name. Identifiers are mostly Decimal and rates and
''' quantities are Single. Nothing here checks that an ItemID or parent reference points to an
''' existing record.
''' </summary>
Public Class clsItemStock
    ''' <summary>
    ''' Row key, held as Decimal like the other ID fields; UnitID below is the exception and is
    ''' declared Single.
    ''' </summary>
    Public Property ItemStockID As Decimal
    Public Property BatchUnique As String
    Public Property BatchCode As String
    Public Property MRP As Single
    Public Property Prate As Single
    Public Property Crate As Single
    Public Property CRateTaxInclusive As Single
    ''' <summary>
    ''' Five sale-rate slots, each paired with the matching Srate*Per field. Nothing in the class
    ''' derives one from the other, so callers must keep each pair consistent.
    ''' </summary>
    Public Property Srate1 As Single
    Public Property Srate2 As Single
    Public Property Srate3 As Single
    Public Property Srate4 As Single
    Public Property Srate5 As Single
    Public Property Srate1Per As Single
    Public Property Srate2Per As Single
    Public Property Srate3Per As Single
    Public Property Srate4Per As Single
    Public Property Srate5Per As Single
    Public Property DiscMode As Decimal
    Public Property UnitConvID As Decimal
    Public Property UnitConversion As Single
    ''' <summary>
    ''' Expirydate is a non-nullable Date, so an unset expiry reads as Date.MinValue rather than
    ''' Nothing.
    ''' </summary>
    Public Property Expirydate As Date
    Public Property SerialNo1 As String
    Public Property SerialNo2 As String
    Public Property SerialNo3 As String
    Public Property ItemID As Decimal
    Public Property Qty As Single
    Public Property ActiveStatus As Decimal
    ''' <summary>
    ''' Being Single, UnitID holds whole numbers exactly only up to 16,777,216. For example,
    ''' 16,777,217 is stored as 16,777,216.
    ''' </summary>
    Public Property UnitID As Single
    ''' <summary>
    ''' Unit1Conv to Unit3Conv and Unit1 to Unit3 describe three unit levels. PieceQty, PackQty and
    ''' CartonQty are stored separately and are not computed here from Qty and these factors.
    ''' </summary>
    Public Property Unit1Conv As Single
    Public Property Unit2Conv As Single
    Public Property Unit3Conv As Single
    Public Property Unit2BatchUnique As String
    Public Property Unit3BatchUnique As String
    Public Property PieceQty As Single
    Public Property PackQty As Single
    Public Property CartonQty As Single
    Public Property Unit3 As String
    Public Property Unit2 As String
    Public Property Unit1 As String
    Public Property ItemStockGroupId As Decimal
    Public Property MRPPER As Single
    Public Property BatchID As Decimal
    Public Property LastSupplierID As Decimal
    Public Property lastInvDate As Date
    Public Property lastInvNo As String
    ''' <summary>
    ''' Leaves strings as Nothing, numbers as 0 and dates as Date.MinValue, for filling properties
    ''' one at a time or with an object initializer.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Parameter order differs from declaration order: CRateTaxInclusive comes last, not after
    ''' Crate. Positional callers must pass it at the end, and swapping neighbouring Single
    ''' arguments compiles without any error.
    ''' </summary>
    Public Sub New(ByVal ItemStockID As Decimal, ByVal BatchUnique As String, ByVal BatchCode As String, ByVal MRP As Single, ByVal Prate As Single, ByVal Crate As Single, ByVal Srate1 As Single, ByVal Srate2 As Single, ByVal Srate3 As Single, ByVal Srate4 As Single, ByVal Srate5 As Single, ByVal Srate1Per As Single, ByVal Srate2Per As Single, ByVal Srate3Per As Single, ByVal Srate4Per As Single, ByVal Srate5Per As Single, ByVal DiscMode As Decimal, ByVal UnitConvID As Decimal, ByVal UnitConversion As Single, ByVal Expirydate As Date, ByVal SerialNo1 As String, ByVal SerialNo2 As String, ByVal SerialNo3 As String, ByVal ItemID As Decimal, ByVal Qty As Single, ByVal ActiveStatus As Decimal, ByVal UnitID As Single, ByVal Unit1Conv As Single, ByVal Unit2Conv As Single, ByVal Unit3Conv As Single, ByVal Unit2BatchUnique As String, ByVal Unit3BatchUnique As String, ByVal PieceQty As Single, ByVal PackQty As Single, ByVal CartonQty As Single, ByVal Unit3 As String, ByVal Unit2 As String, ByVal Unit1 As String, ByVal ItemStockGroupId As Decimal, ByVal MRPPER As Single, ByVal BatchID As Decimal, ByVal LastSupplierID As Decimal, ByVal lastInvDate As Date, ByVal lastInvNo As String, ByVal CRateTaxInclusive As Single)
        Me.ItemStockID = ItemStockID
        Me.BatchUnique = BatchUnique
        Me.BatchCode = BatchCode
        Me.MRP = MRP
        Me.Prate = Prate
        Me.Crate = Crate
        Me.CRateTaxInclusive = CRateTaxInclusive
        Me.Srate1 = Srate1
        Me.Srate2 = Srate2
        Me.Srate3 = Srate3
        Me.Srate4 = Srate4
        Me.Srate5 = Srate5
        Me.Srate1Per = Srate1Per
        Me.Srate2Per = Srate2Per
        Me.Srate3Per = Srate3Per
        Me.Srate4Per = Srate4Per
        Me.Srate5Per = Srate5Per
        Me.DiscMode = DiscMode
        Me.UnitConvID = UnitConvID
        Me.UnitConversion = UnitConversion
        Me.Expirydate = Expirydate
        Me.SerialNo1 = SerialNo1
        Me.SerialNo2 = SerialNo2
        Me.SerialNo3 = SerialNo3
        Me.ItemID = ItemID
        Me.Qty = Qty
        Me.ActiveStatus = ActiveStatus
        Me.UnitID = UnitID
        Me.Unit1Conv = Unit1Conv
        Me.Unit2Conv = Unit2Conv
        Me.Unit3Conv = Unit3Conv
        Me.Unit2BatchUnique = Unit2BatchUnique
        Me.Unit3BatchUnique = Unit3BatchUnique
        Me.PieceQty = PieceQty
        Me.PackQty = PackQty
        Me.CartonQty = CartonQty
        Me.Unit3 = Unit3
        Me.Unit2 = Unit2
        Me.Unit1 = Unit1
        Me.ItemStockGroupId = ItemStockGroupId
        Me.MRPPER = MRPPER
        Me.BatchID = BatchID
        Me.LastSupplierID = LastSupplierID
        Me.lastInvDate = lastInvDate
        Me.lastInvNo = lastInvNo
    End Sub
End Class
Public Class clsManufacturer
    Public Property MnfID As Decimal
    Public Property MnfName As String
    Public Property DiscPer As Single
    Public Property SystemName As String
    Public Property UserID As Decimal
    ''' <summary>
    ''' LastUpdateDate and LastUpdateTime are both full Date values. The class neither combines them
    ''' nor keeps them in step.
    ''' </summary>
    Public Property LastUpdateDate As Date
    Public Property LastUpdateTime As Date
    ''' <summary>
    ''' Stored apart from MnfID; nothing in this class maps one to the other.
    ''' </summary>
    Public Property onlineMnfID As Decimal
    Public Sub New()

    End Sub
    ''' <summary>
    ''' onlineMnfID has no explicit ByVal, but Visual Basic passes by value by default, so it
    ''' behaves like the other arguments.
    ''' </summary>
    Public Sub New(ByVal MnfID As Decimal, ByVal MnfName As String, ByVal DiscPer As Single, ByVal SystemName As String, ByVal UserID As Decimal, ByVal LastUpdateDate As Date, ByVal LastUpdateTime As Date, onlineMnfID As Decimal)
        Me.MnfID = MnfID
        Me.MnfName = MnfName
        Me.DiscPer = DiscPer
        Me.SystemName = SystemName
        Me.UserID = UserID
        Me.LastUpdateDate = LastUpdateDate
        Me.LastUpdateTime = LastUpdateTime
        Me.onlineMnfID = onlineMnfID
    End Sub
End Class
Public Class clsCategories
    Public Property CategoryID As Decimal
    Public Property Category As String
    Public Property Remarks As String
    ''' <summary>
    ''' ParentID and HID are strings while CategoryID is Decimal. Matching a parent to another
    ''' category's CategoryID therefore needs a conversion.
    ''' </summary>
    Public Property ParentID As String
    Public Property HID As String
    Public Property CatDiscPer As Single
    Public Property SystemName As String
    Public Property UserID As Decimal
    Public Property LastUpdateDate As Date
    Public Property LastUpdateTime As Date
    Public Property OnlineCategoryID As Decimal
    Public Sub New()

    End Sub
    ''' <summary>
    ''' As with the manufacturer constructor, OnlineCategoryID is passed by value by default and
    ''' must be supplied last.
    ''' </summary>
    Public Sub New(ByVal CategoryID As Decimal, ByVal Category As String, ByVal Remarks As String, ByVal ParentID As String, ByVal HID As String, ByVal CatDiscPer As Single, ByVal SystemName As String, ByVal UserID As Decimal, ByVal LastUpdateDate As Date, ByVal LastUpdateTime As Date, OnlineCategoryID As Decimal)
        Me.CategoryID = CategoryID
        Me.Category = Category
        Me.Remarks = Remarks
        Me.ParentID = ParentID
        Me.HID = HID
        Me.CatDiscPer = CatDiscPer
        Me.SystemName = SystemName
        Me.UserID = UserID
        Me.LastUpdateDate = LastUpdateDate
        Me.LastUpdateTime = LastUpdateTime
        Me.OnlineCategoryID = OnlineCategoryID
    End Sub
End Class
