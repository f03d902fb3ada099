Namespace RazorPay
    ''' <summary>
    ''' Body of the payment-status request (frmOutstanding): the CD keys to ask about.
    ''' </summary>
    Public Class Root
        Public Property kx As List(Of RootItem)
    End Class
End Namespace
