''' <summary>
''' A tblTaxClass row as carried in a voucher exported to JSON (under clsHSnCode.TaxClass).
''' </summary>
Public Class clstaxClass
    Public Property TaxClassID As Decimal
    Public Property TaxName As String
    Public Property RateInclusive As Decimal
    Public Property RateInclusivePurchase As Decimal
    Public Property blnCessOnTax As Decimal
    Public Property ActiveStatus As Decimal
    Public Property CompCessQty As Double
    Public Property CGSTTaxPer As Double
    Public Property SGSTTaxPer As Double
    Public Property IGSTTaxPer As Double
    Public Property CessPer As Double
    Public Property VAT As Double
    Public Property FloodCessPer As Double
    Public Property ExciseDutyPer As Double
End Class
