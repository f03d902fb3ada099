' Plain data holder: transaction detail values as auto-properties, without validation or logic.
Namespace EInvoice

Public Class TranDtls

    Public Property TaxSch As String

    Public Property SupTyp As String

    Public Property IgstOnIntra As String
    ''' <summary>
    ''' Typed Object, so these two accept any value, including Nothing.
    ''' </summary>
    Public Property RegRev As Object
    Public Property EcmGstin As Object
End Class
End Namespace
