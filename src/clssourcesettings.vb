''' <summary>
''' The exporting company's settings sent with a voucher exported to JSON, so the importing side
''' can check they fit its own.
''' </summary>
Public Class clssourcesettings
    Public Property Blnarea As Boolean
    Public Property JsonCreatedSuccess As Boolean
    Public Property VersionNumber As String
    Public Property BlnCostCentre As Boolean
    Public Property BlnPriceList As Boolean
    Public Property BlnExpiry As Boolean
    Public Property IntTaxmodeNONEVATGST As Integer
    Public Property blnunit As Boolean
    Public Property FyStartDate As Date
    Public Property FyEndDate As Date
    Public Property IMPORTSTATUS As String
    Public Property blnBatchCode As Boolean
    Public Property VoucherType As String
    Public Property CompanyCode As String
    Public Property CompanyName As String
End Class
