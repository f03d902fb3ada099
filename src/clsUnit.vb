''' <summary>
''' A tblUnit row (unit and its conversions) as carried in a voucher exported to JSON.
''' </summary>
Public Class clsUnit
    Public Property UnitID As Decimal
    Public Property UnitName As String
    Public Property NoOfUnit As Decimal
    Public Property DefaultUnitName As String
    Public Property DefaultUnitConv As Double
    Public Property AlterUnitName As String
    Public Property AlterUnitConv As Double
    Public Property Alter2UnitName As String
    Public Property Alter2UnitConv As Double
End Class
