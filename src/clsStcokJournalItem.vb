' Holds one line-item record as a flat set of public read-write properties, with no calculation,
' validation or behaviour of its own. Quantities, rates, tax, cess, discount, selling-rate and
' profit figures sit side by side, and nothing here keeps them consistent with each other. Whoever
' fills the object must keep, for example, a taxable amount and its split tax amounts in step. An
' instance is either created empty and set property by property, or filled in one call through the
' long constructor, which copies each argument onto the property of the same name.
Imports InventoryBiz.DataManager
Public Class clsStcokJournalItem

#Region " Declarations "
    Public Property InvID As Decimal
    Public Property Item As clsItemMaster
    ''' <summary>
    ''' Most amounts and rates are Single, so values needing more than about seven significant
    ''' digits are rounded when stored here.
    ''' </summary>
    Public Property Qty As Single
    Public Property Rate As Single
    Public Property UnitId As Decimal
    Public Property Batch As String
    Public Property TaxPer As Single
    Public Property TaxAmount As Single
    Public Property Discount As Single
    Public Property MRP As Single
    Public Property SlNo As Decimal
    Public Property Prate As Single
    Public Property Free As Single
    Public Property SerialNos As String
    Public Property ItemDiscount As Single
    Public Property BatchCode As String
    Public Property iCessOnTax As Single
    ''' <summary>
    ''' Properties whose names start with bln or Bln are Decimal, except BlnOfferItem, which is
    ''' Single; callers compare them numerically, not as Boolean.
    ''' </summary>
    Public Property blnCessOnTax As Decimal
    ''' <summary>
    ''' Expiry is a DateTime value, so on an object built with the empty constructor it reads as
    ''' DateTime.MinValue, not Nothing.
    ''' </summary>
    Public Property Expiry As DateTime
    Public Property ItemDiscountPer As Single
    Public Property RateInclusive As Decimal
    Public Property ITaxableAmount As Single
    Public Property INetAmount As Single
    Public Property CGSTTaxPer As Single
    Public Property CGSTTaxAmt As Single
    Public Property SGSTTaxPer As Single
    Public Property SGSTTaxAmt As Single
    Public Property IGSTTaxPer As Single
    Public Property IGSTTaxAmt As Single
    Public Property iRateDiscPer As Single
    Public Property iRateDiscount As Single
    Public Property BatchUnique As String
    Public Property blnQtyIN As Decimal
    Public Property CRate As Single
    Public Property CRateTaxInclusive As Single
    Public Property Unit As String
    Public Property ItemStockID As Decimal
    Public Property IcessPercent As Single
    Public Property IcessAmt As Single
    Public Property IQtyCompCessPer As Single
    Public Property IQtyCompCessAmt As Single
    Public Property StockMRP As Single
    ''' <summary>
    ''' BaseCRate is taken positionally among the other constructor arguments, but its tax-inclusive
    ''' partner is not.
    ''' </summary>
    Public Property BaseCRate As Single '  current rate for settings BaseCrateTaxInclusive
    Public Property BaseCrateTaxInclusive As Single '  current rate for settings BaseCrateTaxInclusive
    Public Property InonTaxableAmount As Single
    Public Property IAgentCommPercent As Single
    Public Property BlnDelete As Decimal
    Public Property Id As Decimal

    Public Property StrOfferDetails As String
    ''' <summary>
    ''' Single, unlike the Decimal type of the other bln-style properties above.
    ''' </summary>
    Public Property BlnOfferItem As Single
    Public Property BalQty As Single
    Public Property EnteredQty As Single
    Public Property StockQty As Single
    Public Property GrossAmount As Single
    Public Property iFloodCessPer As Single
    Public Property iFloodCessAmt As Single

    Public Property DiscMode As Decimal
    Public Property Srate1Per As Single
    Public Property Srate2Per As Single
    Public Property Srate3Per As Single
    Public Property Srate4Per As Single
    Public Property Srate5Per As Single
    Public Property Srate1 As Single
    Public Property Srate2 As Single
    Public Property Srate3 As Single
    Public Property Srate4 As Single
    Public Property Srate5 As Single
    Public Property Costrate As Single
    Public Property CostValue As Single
    Public Property Profit As Single
    Public Property ProfitPer As Single

#End Region
    ''' <summary>
    ''' Leaves every property at its type default: 0 for the numeric properties, Nothing for the
    ''' String properties and Item, and DateTime.MinValue for Expiry.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Arguments are positional, and their order does not fully follow the property declarations.
    ''' BaseCrateTaxInclusive and CRateTaxInclusive come last, after ProfitPer, although their
    ''' properties are declared beside CRate and BaseCRate. Several neighbouring parameters share
    ''' the type Single, so a call that swaps two of them still compiles and silently stores each
    ''' value in the wrong property. When adding a property, append its parameter at the end so that
    ''' existing positional calls keep their meaning.
    ''' </summary>
    Public Sub New(ByVal InvID As Decimal, ByVal Item As clsItemMaster, ByVal Qty As Single, ByVal Rate As Single, ByVal UnitId As Decimal, ByVal Batch As String, ByVal TaxPer As Single, ByVal TaxAmount As Single, ByVal Discount As Single, ByVal MRP As Single, ByVal SlNo As Decimal, ByVal Prate As Single, ByVal Free As Single, ByVal SerialNos As String, ByVal ItemDiscount As Single, ByVal BatchCode As String, ByVal iCessOnTax As Single, ByVal blnCessOnTax As Decimal, ByVal Expiry As DateTime, ByVal ItemDiscountPer As Single, ByVal RateInclusive As Decimal, ByVal ITaxableAmount As Single, ByVal INetAmount As Single, ByVal CGSTTaxPer As Single, ByVal CGSTTaxAmt As Single, ByVal SGSTTaxPer As Single, ByVal SGSTTaxAmt As Single, ByVal IGSTTaxPer As Single, ByVal IGSTTaxAmt As Single, ByVal iRateDiscPer As Single, ByVal iRateDiscount As Single, ByVal BatchUnique As String, ByVal blnQtyIN As Decimal, ByVal CRate As Single, ByVal Unit As String, ByVal ItemStockID As Decimal, ByVal IcessPercent As Single, ByVal IcessAmt As Single, ByVal IQtyCompCessPer As Single, ByVal IQtyCompCessAmt As Single, ByVal StockMRP As Single, ByVal BaseCRate As Single, ByVal InonTaxableAmount As Single, ByVal IAgentCommPercent As Single, ByVal BlnDelete As Decimal, ByVal Id As Decimal, ByVal StrOfferDetails As String, ByVal BlnOfferItem As Single, ByVal BalQty As Single, ByVal EnteredQty As Single, ByVal StockQty As Single, ByVal GrossAmount As Single, ByVal iFloodCessPer As Single, ByVal iFloodCessAmt As Single, ByVal DiscMode As Decimal, ByVal Srate1Per As Single, ByVal Srate2Per As Single, ByVal Srate3Per As Single, ByVal Srate4Per As Single, ByVal Srate5Per As Single, ByVal Srate1 As Single, ByVal Srate2 As Single, ByVal Srate3 As Single, ByVal Srate4 As Single, ByVal Srate5 As Single, ByVal Costrate As Single, ByVal CostValue As Single, ByVal Profit As Single, ByVal ProfitPer As Single, ByVal BaseCrateTaxInclusive As Single, ByVal CRateTaxInclusive As Single)
        Me.InvID = InvID
        ' The argument is stored as given. A Nothing Item is accepted here, and nothing in this
        ' class checks for it.
        Me.Item = Item
        Me.Qty = Qty
        Me.Rate = Rate
        Me.UnitId = UnitId
        Me.Batch = Batch
        Me.TaxPer = TaxPer
        Me.TaxAmount = TaxAmount
        Me.Discount = Discount
        Me.MRP = MRP
        Me.SlNo = SlNo
        Me.Prate = Prate
        Me.Free = Free
        Me.SerialNos = SerialNos
        Me.ItemDiscount = ItemDiscount
        Me.BatchCode = BatchCode
        Me.iCessOnTax = iCessOnTax
        Me.blnCessOnTax = blnCessOnTax
        Me.Expiry = Expiry
        Me.ItemDiscountPer = ItemDiscountPer
        Me.RateInclusive = RateInclusive
        Me.ITaxableAmount = ITaxableAmount
        Me.INetAmount = INetAmount
        Me.CGSTTaxPer = CGSTTaxPer
        Me.CGSTTaxAmt = CGSTTaxAmt
        Me.SGSTTaxPer = SGSTTaxPer
        Me.SGSTTaxAmt = SGSTTaxAmt
        Me.IGSTTaxPer = IGSTTaxPer
        Me.IGSTTaxAmt = IGSTTaxAmt
        Me.iRateDiscPer = iRateDiscPer
        Me.iRateDiscount = iRateDiscount
        Me.BatchUnique = BatchUnique
        Me.blnQtyIN = blnQtyIN
        ' Sets CRate from its own argument, the 34th parameter.
        Me.CRate = CRate
        ' Sets CRateTaxInclusive from the very last parameter, not from the one that follows CRate
        ' in the argument list.
        Me.CRateTaxInclusive = CRateTaxInclusive
        Me.Unit = Unit
        Me.ItemStockID = ItemStockID
        Me.IcessPercent = IcessPercent
        Me.IcessAmt = IcessAmt
        Me.IQtyCompCessPer = IQtyCompCessPer
        Me.IQtyCompCessAmt = IQtyCompCessAmt
        Me.StockMRP = StockMRP
        Me.BaseCRate = BaseCRate
        ' Sets BaseCrateTaxInclusive from the second-to-last parameter. No value is derived from
        ' BaseCRate here, so the two can disagree unless the caller keeps them in step.
        Me.BaseCrateTaxInclusive = BaseCrateTaxInclusive
        Me.InonTaxableAmount = InonTaxableAmount
        Me.IAgentCommPercent = IAgentCommPercent
        Me.BlnDelete = BlnDelete
        Me.Id = Id
        Me.StrOfferDetails = StrOfferDetails
        Me.BlnOfferItem = BlnOfferItem
        Me.BalQty = BalQty
        Me.EnteredQty = EnteredQty
        Me.StockQty = StockQty
        Me.GrossAmount = GrossAmount
        Me.iFloodCessPer = iFloodCessPer
        Me.iFloodCessAmt = iFloodCessAmt
        ' DiscMode is stored as a plain Decimal, and nothing here ties it to ItemDiscount or
        ' ItemDiscountPer.
        Me.DiscMode = DiscMode
        Me.Srate1Per = Srate1Per
        Me.Srate2Per = Srate2Per
        Me.Srate3Per = Srate3Per
        Me.Srate4Per = Srate4Per
        Me.Srate5Per = Srate5Per
        Me.Srate1 = Srate1
        Me.Srate2 = Srate2
        Me.Srate3 = Srate3
        Me.Srate4 = Srate4
        Me.Srate5 = Srate5
        Me.Costrate = Costrate
        Me.CostValue = CostValue
        Me.Profit = Profit
        ' Profit and ProfitPer are taken as passed and are not worked out from CostValue or the
        ' rates.
        Me.ProfitPer = ProfitPer
    End Sub
End Class
