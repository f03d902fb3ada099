Namespace RazorPay
    Public Class RootItem
        Public Property CDKey As String
        Public Property UniqueID As Long
    End Class
End Namespace
