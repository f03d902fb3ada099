''' <summary>
''' Plain data holder for one item master record: public auto-properties and two constructors, with
''' no validation or computation, so any range checks belong to the code that fills it.
''' </summary>
Public Class clsItemMaster
    Public Property ItemID As Decimal
    Public Property ItemCode As String
    Public Property ItemName As String
    ''' <summary>
    ''' ItemStock, ItemStock2 and ItemStock3 are independent references of the same type, and the
    ''' full constructor fills only ItemStock.
    ''' </summary>
    Public Property ItemStock As clsItemStock
    Public Property ItemStock2 As clsItemStock
    Public Property ItemStock3 As clsItemStock
    Public Property Category As clsCategories
    Public Property Description As String
    Public Property MRP As Decimal
    Public Property ROL As Single
    Public Property Rack As String

    Public Property Manufacturer As clsManufacturer
    ''' <summary>
    ''' ActiveStatus here and BlnExpiry below are Decimal rather than Boolean, so callers test them
    ''' by numeric value.
    ''' </summary>
    Public Property ActiveStatus As Decimal
    Public Property IntLocal As Integer
    Public Property ProductType As String
    Public Property ProductTypeID As Single
    Public Property LedgerID As Decimal
    Public Property UNIT As clsUnit
    Public Property Notes As String
    Public Property agentCommPer As Single
    Public Property Coolie As Integer
    Public Property FinishedGoodID As Integer
    Public Property MinRate As Single
    Public Property MaxRate As Single
    Public Property PLUNo As String
    Public Property HSNID As Decimal
    ''' <summary>
    ''' HSNID holds a key value while HSN holds an object reference; they are separate properties
    ''' and nothing in this class keeps them in step.
    ''' </summary>
    Public Property HSN As clsHSnCode
    Public Property iCatDiscPer As Single
    Public Property IPGDiscPer As Single
    Public Property ImanDiscPer As Single
    Public Property ItemNameUniCode As String
    Public Property Minqty As Single
    Public Property MNFID As Decimal
    Public Property PGID As Decimal
    Public Property ItemCodeUniCode As String
    Public Property UPC As String
    Public Property BatchMode As String
    Public Property BlnExpiry As Decimal
    Public Property Qty As Single
    Public Property MaxQty As Single
    Public Property IntNoOrWeight As Decimal
    Public Property SystemName As String
    Public Property UserID As Decimal
    ''' <summary>
    ''' The last update is kept as two DateTime properties; each carries both a date part and a time
    ''' part, so which part matters is up to the code that sets them.
    ''' </summary>
    Public Property LastUpdateDate As DateTime
    Public Property LastUpdateTime As DateTime
    ''' <summary>
    ''' Leaves every property at its default: Nothing for String and class-typed properties, zero
    ''' for numeric ones and DateTime.MinValue for the two update fields, so it suits object
    ''' initializers or setting properties one at a time.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Copies each argument straight into the matching property with no checks; VB names ignore
    ''' case, so parameters such as Unit hide properties such as UNIT, which is why every assignment
    ''' needs Me. to reach the property.
    ''' </summary>
    Public Sub New(ItemID As Decimal, ItemCode As String, ItemName As String, CategoryID As Decimal, Description As String, Unit As clsUnit,
                   MRP As Decimal, ROL As Single, Rack As String, Manufacturer As clsManufacturer, ActiveStatus As Decimal, IntLocal As Integer,
                   ProductType As String, ProductTypeID As Single, LedgerID As Decimal, UNITID As Decimal, Notes As String, agentCommPer As Single,
                   BlnExpiry As Integer, Coolie As Integer, FinishedGoodID As Integer, MinRate As Single, MaxRate As Single, PLUNo As String,
                   HSNID As Decimal, iCatDiscPer As Single, IPGDiscPer As Single, ImanDiscPer As Single, ItemNameUniCode As String, Minqty As Single,
                   MNFID As Decimal, PGID As Decimal, ItemCodeUniCode As String, UPC As String, BatchMode As String, Qty As Single, MaxQty As Single,
                   IntNoOrWeight As Decimal, SystemName As String, UserID As Decimal, LastUpdateDate As DateTime, LastUpdateTime As DateTime,
                   ItemStock As clsItemStock)
        Me.ItemID = ItemID
        Me.ItemCode = ItemCode
        Me.ItemName = ItemName
        Me.Category = Category
        Me.Description = Description
        Me.UNIT = Unit
        Me.MRP = MRP
        Me.ROL = ROL
        Me.Rack = Rack
        Me.Manufacturer = Manufacturer
        Me.ActiveStatus = ActiveStatus
        Me.IntLocal = IntLocal
        Me.ProductType = ProductType
        Me.ProductTypeID = ProductTypeID
        Me.LedgerID = LedgerID
        Me.ItemStock = ItemStock
        Me.Notes = Notes
        Me.agentCommPer = agentCommPer
        ' The Integer argument widens to the Decimal property without loss.
        Me.BlnExpiry = BlnExpiry
        Me.Coolie = Coolie
        Me.FinishedGoodID = FinishedGoodID
        Me.MinRate = MinRate
        Me.MaxRate = MaxRate
        Me.PLUNo = PLUNo
        Me.HSNID = HSNID
        Me.iCatDiscPer = iCatDiscPer
        Me.IPGDiscPer = IPGDiscPer
        Me.ImanDiscPer = ImanDiscPer
        Me.ItemNameUniCode = ItemNameUniCode
        Me.Minqty = Minqty
        Me.MNFID = MNFID
        Me.PGID = PGID
        Me.ItemCodeUniCode = ItemCodeUniCode
        Me.UPC = UPC
        Me.BatchMode = BatchMode
        Me.BlnExpiry = BlnExpiry
        Me.Qty = Qty
        Me.MaxQty = MaxQty
        Me.IntNoOrWeight = IntNoOrWeight
        Me.SystemName = SystemName
        Me.UserID = UserID
        Me.LastUpdateDate = LastUpdateDate
        Me.LastUpdateTime = LastUpdateTime
    End Sub
End Class
