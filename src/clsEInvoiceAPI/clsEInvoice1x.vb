' Defines the object shapes that are turned into JSON and read back from JSON for e-invoice calls.
' An invoice root is built from transaction, document, seller, buyer, value and item parts. A
' result envelope wraps the signed reply, which carries the acknowledgement, IRN, QR and e-way
' bill fields. Other classes are request bodies for cancelling an invoice or e-way bill, for
' making an e-way bill from an IRN, and for an access-token reply. Newtonsoft.Json uses property
' names as JSON keys by default, so spelling and casing here form the contract.
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports System.Windows.Forms

Namespace clsEInvoiceAPI

    ''' <summary>
    ''' These are invoice-level totals. An unset Decimal still goes out as 0 by default rather than
    ''' being left out, so callers must fill in every amount they mean to send.
    ''' </summary>
    Public Class ValDtls
        Public Property CgstVal As Decimal
        Public Property Discount As Decimal
        Public Property AssVal As Decimal
        Public Property OthChrg As Decimal
        Public Property IgstVal As Decimal
        Public Property RndOffAmt As Decimal
        Public Property CesVal As Decimal
        Public Property TotInvVal As Decimal
        Public Property TotInvValFc As Decimal
        Public Property StCesVal As Integer
        Public Property SgstVal As Integer
    End Class

    Public Class EwbDtls
        Public Property TransDocNo As String
        Public Property VehNo As String
        Public Property VehType As String
        Public Property TransId As String
        Public Property TransMode As String
        Public Property Distance As Decimal
    End Class

    ''' <summary>
    ''' Version starts as "1.1", and every nested part and ItemList are created when the object is
    ''' built. A fresh root therefore serializes with empty objects and an empty array instead of
    ''' nulls.
    ''' </summary>
    Public Class EInvoiceRoot
        Public Property Version As String = "1.1"
        Public Property TranDtls As New TranDtls
        Public Property DocDtls As New DocDtls
        Public Property SellerDtls As New SellerDtls
        Public Property BuyerDtls As New BuyerDtls
        Public Property ValDtls As New ValDtls
        Public Property ItemList As New List(Of ItemList)
    End Class

    Public Class EInvoiceSignedJSON


#Region "EInvoice1X"

        ''' <summary>
        ''' AckNo is a Long, but the date and validity fields are plain strings, kept exactly as
        ''' received with no date parsing.
        ''' </summary>
        Public Property AckNo As Long
        Public Property AckDt As String
        Public Property Irn As String
        Public Property SignedInvoice As String
        Public Property SignedQRCode As String
        Public Property Status As String
        Public Property EwbNo As String
        Public Property EwbDt As String
        Public Property EwbValidTill As String
        Public Property Remarks As String

#End Region

    End Class

    ''' <summary>
    ''' The reply envelope for a call. result is created when the object is built, so reading
    ''' result.Irn on a new instance does not hit Nothing.
    ''' </summary>
    Public Class EInvoiceResultJson
#Region "EInvoice1X"

        Public Property success As String
        Public Property message As String
        Public Property result As New EInvoiceSignedJSON
        Public Property info As String


#End Region

    End Class

    Public Class EInvoiceCancel
        Public Property Irn As String
        Public Property CnlRsn As String
        Public Property CnlRem As String
    End Class

    ''' <summary>
    ''' The keys here are camelCase (ewbNo, cancelRsnCode), unlike the PascalCase keys of
    ''' EInvoiceCancel, because each class's property names become its JSON keys.
    ''' </summary>
    Public Class EWBCancel
        Public Property ewbNo As String
        Public Property cancelRsnCode As String
        Public Property cancelRmrk As String
    End Class

    Public Class IRNtoEWB
        Public Property Irn As String
        Public Property TransId As String
        Public Property TransMode As String
        Public Property TransDocNo As String
        Public Property TransDocDt As String
        Public Property VehNo As String
        ''' <summary>
        ''' Distance is an Integer here but a Decimal in EwbDtls, so moving a value from one to the
        ''' other needs a conversion.
        ''' </summary>
        Public Property Distance As Integer
        Public Property VehType As String
        Public Property TransName As String
        ''' <summary>
        ''' ExpShipDtls is created when the object is built, so a request sends an empty object for
        ''' it even when no ship-to details are set.
        ''' </summary>
        Public Property ExpShipDtls As New ExpShipDtls

    End Class

    Public Class ExpShipDtls
        Public Property Addr1 As String
        Public Property Addr2 As String
        Public Property Loc As String
        Public Property Pin As Long
        Public Property Stcd As String
    End Class

    Public Class AccessToken
        Public Property access_token As String
        Public Property token_type As String
        ''' <summary>
        ''' expires_in is kept as a String, so any expiry arithmetic must first convert it to a
        ''' number.
        ''' </summary>
        Public Property expires_in As String
        Public Property scope As String
        Public Property jti As String
    End Class
    ' The invoice parts are those of namespace EInvoice (NIC schema), so both namespaces send the same JSON.
    Public Class TranDtls : Inherits EInvoice.TranDtls : End Class
    Public Class DocDtls : Inherits EInvoice.DocDtls : End Class
    Public Class SellerDtls : Inherits EInvoice.SellerDtls : End Class
    Public Class BuyerDtls : Inherits EInvoice.BuyerDtls : End Class
    Public Class ItemList : Inherits EInvoice.ItemList : End Class
End Namespace
