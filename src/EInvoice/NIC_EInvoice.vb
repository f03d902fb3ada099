' Plain property classes model an e-invoice as nested objects, with EInvoiceRoot holding one
' document, seller, buyer and value section plus a list of item lines. The root creates every
' section and the item list when it is built, so callers can fill nested properties straight away.
' The signed-JSON type at the end only re-exposes a base class under this namespace.
Imports System.Net.Http
Imports System.IO.File
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Namespace EInvoice

#Region "EInvoiceRoot"
    Public Class DocDtls
        Public Property Typ As String
        Public Property No As String
        Public Property Dt As String
    End Class

    Public Class SellerDtls
        Public Property Gstin As String
        Public Property LglNm As String
        ''' <summary>
        ''' TrdNm, Addr2, Ph and Em are Object rather than String, so they can be left as Nothing or
        ''' given any value.
        ''' </summary>
        Public Property TrdNm As Object
        Public Property Addr1 As String
        Public Property Addr2 As Object
        Public Property Loc As String
        ''' <summary>
        ''' Integer here while BuyerDtls.Pin is Long, so a value copied from buyer to seller must
        ''' fit Integer's range.
        ''' </summary>
        Public Property Pin As Integer
        Public Property Stcd As String
        Public Property Ph As Object
        Public Property Em As Object
    End Class

    Public Class BuyerDtls
        Public Property Gstin As String
        Public Property LglNm As String
        Public Property TrdNm As Object
        Public Property Pos As String
        Public Property Addr1 As String
        Public Property Addr2 As Object
        Public Property Loc As String
        Public Property Pin As Long
        Public Property Stcd As String
        Public Property Ph As Object
        Public Property Em As Object
    End Class

    Public Class ValDtls
        ''' <summary>
        ''' Every total is Decimal and starts at 0, so a field that is never set carries zero rather
        ''' than Nothing.
        ''' </summary>
        Public Property AssVal As Decimal
        Public Property IgstVal As Decimal
        Public Property CgstVal As Decimal
        Public Property SgstVal As Decimal
        Public Property CesVal As Decimal
        Public Property StCesVal As Decimal
        Public Property Discount As Decimal
        Public Property OthChrg As Decimal
        Public Property RndOffAmt As Decimal
        Public Property TotInvVal As Decimal
    End Class

    Public Class ItemList
        Public Property SlNo As String
        Public Property PrdDesc As String
        Public Property IsServc As String
        Public Property HsnCd As String
        ''' <summary>
        ''' Integer, so only whole quantities can be held here.
        ''' </summary>
        Public Property Qty As Integer
        Public Property Unit As String
        Public Property UnitPrice As Decimal
        Public Property TotAmt As Decimal
        Public Property Discount As Decimal
        Public Property PreTaxVal As Decimal
        Public Property AssAmt As Decimal
        Public Property GstRt As Decimal
        Public Property IgstAmt As Decimal
        Public Property CgstAmt As Decimal
        Public Property SgstAmt As Decimal
        Public Property CesRt As Decimal
        Public Property CesAmt As Decimal
        Public Property CesNonAdvlAmt As Decimal
        Public Property StateCesRt As Decimal
        Public Property StateCesAmt As Decimal
        Public Property StateCesNonAdvlAmt As Decimal
        Public Property OthChrg As Decimal
        Public Property TotItemVal As Decimal
    End Class

    Public Class EInvoiceRoot
        Public Property Version As String
        ''' <summary>
        ''' Created with New on construction, so root.SellerDtls.Gstin can be set at once; Version
        ''' is the only member that starts as Nothing.
        ''' </summary>
        Public Property TranDtls As New TranDtls
        Public Property DocDtls As New DocDtls
        Public Property SellerDtls As New SellerDtls
        Public Property BuyerDtls As New BuyerDtls
        Public Property ValDtls As New ValDtls
        ''' <summary>
        ''' Starts empty; the caller appends each line and sets its SlNo string itself.
        ''' </summary>
        Public Property ItemList As New List(Of ItemList)
    End Class

#End Region

    ''' <summary>
    ''' Adds no members of its own, so code here can name the base type as
    ''' EInvoice.EInvoiceSignedJSON.
    ''' </summary>
    Public Class EInvoiceSignedJSON : Inherits clsEInvoiceAPI.EInvoiceSignedJSON : End Class

End Namespace
