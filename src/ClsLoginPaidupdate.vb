''' <summary>
''' Paid status of one device login, sent as JSON to the login service (frmsettings).
''' </summary>
Public Class ClsLoginPaidupdate
    Public Property paidstatus As Boolean
    Public Property paymentDate As String
    Public Property expiryDate As String
End Class
