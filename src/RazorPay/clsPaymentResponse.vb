Namespace RazorPay
    ''' <summary>
    ''' One payment in the payment service's reply.
    ''' </summary>
    Public Class clsPaymentResponse
        Public Property payment_id As String
        Public Property updated_at As String
    End Class
End Namespace
