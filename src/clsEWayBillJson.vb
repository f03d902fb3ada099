''' <summary>
''' Builds an e-way bill JSON document. BillLists holds BillList entries, and each entry carries its
''' supply type, from and to party addresses, tax totals, transport details and its own list of
''' itemlist rows. Every member is a public field, and each list is created up front, so a new
''' object starts with empty lists rather than Nothing.
''' </summary>
Public Class EWayBillJSONTags

    Public BillLists As New List(Of BillList)
End Class
Public Class BillList

    Public SupplyType As String
    Public SubSupplyType As Integer
    Public SubSupplydesc As String
    Public DocType As String
    Public DocNo As String
    Public DocDate As String
    Public FromGSTIN As String
    Public FromTrdName As String

    Public FromAddr1 As String
    Public FromAddr2 As String
    Public FromPlace As String
    Public FromPincode As Integer
    Public actFromStateCode As String
    Public fromStateCode As String
    Public toGstin As String
    Public ToTrdname As String
    Public toAddr1 As String
    Public toAddr2 As String
    Public toPlace As String
    Public toPincode As Integer
    ''' <summary>
    ''' actToStateCode and toStatecode are Integer, while their from-side matches (actFromStateCode,
    ''' fromStateCode) are String, so the two sides are filled with different types.
    ''' </summary>
    Public actToStateCode As Integer
    Public toStatecode As Integer
    Public transactionType As Integer
    Public DispatchfromGstin As String
    Public DispatchFromTradeName As String
    Public ShipToGstin As String
    Public ShipToTradeName As String
    Public OtherValue As Decimal
    Public totalValue As Decimal
    Public CGSTValue As Decimal
    Public SGSTValue As Decimal
    Public IGSTValue As Decimal
    Public CessValue As Decimal
    Public TotNonAdvolVal As Decimal
    Public totInvValue As Decimal
    Public transporterId As String
    Public transporterName As String
    Public transDocNo As String
    Public transMode As Integer
    ''' <summary>
    ''' tranDistance is a String, unlike the numeric pincodes and transMode, so callers must pass
    ''' the distance as text.
    ''' </summary>
    Public tranDistance As String
    Public transDocDate As String
    Public VehicleNo As String
    Public VehicleType As String
    Public mainHsnCode As Integer

    Public ItemList As New List(Of itemlist)
End Class

Public Class itemlist
    Public ItemNo As Integer
    Public ProductName As String
    Public ProductDesc As String
    Public HsnCode As Long
    Public quantity As Integer
    Public qtyUnit As String
    Public taxableAmout As Decimal
    Public sgstRate As Decimal
    Public cgstRate As Decimal
    Public igstRate As Decimal
    Public cessRate As Decimal
    Public cessNnAdvol As Decimal

End Class

''' <summary>
''' Has the same success, message and result envelope shape as EInvoiceResultJson, but without info.
''' result is created when the object is built.
''' </summary>
Public Class EwayfromirnResultJson
    Public Property success As String
    Public Property message As String
    Public Property result As New ewayfromirn

End Class
