''' <summary>
''' A device login record as the login service returns it (frmsettings reads its payment date).
''' </summary>
Public Class clsSalesLocalApp
    Public Property paymentDate As String
End Class
