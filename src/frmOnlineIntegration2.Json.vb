''' <summary>
''' Shapes of the WooCommerce order and product JSON read by the online-store integration.
''' </summary>
Partial Class frmOnlineIntegration2
    ''' <summary>
    ''' Nested classes that Json.NET fills from the store's order JSON. The properties keep the
    ''' store's lower-case, underscored key spelling, so they bind without attributes. An order's
    ''' billing, shipping, line items and shipping lines arrive as these types, and SaveOrder in
    ''' frmOnlineSales copies them into tblOnlineOrder and tblOnlineOrderItem.
    ''' </summary>
    Public Class Billing
        Public Property first_name As String
        Public Property last_name As String
        Public Property company As String
        Public Property address_1 As String
        Public Property address_2 As String
        Public Property city As String
        Public Property state As String
        Public Property postcode As String
        Public Property country As String
        Public Property email As String
        Public Property phone As String
    End Class

    Public Class Shipping
        Public Property first_name As String
        Public Property last_name As String
        Public Property company As String
        Public Property address_1 As String
        Public Property address_2 As String
        Public Property city As String
        Public Property state As String
        Public Property postcode As String
        Public Property country As String
    End Class

    ''' <summary>
    ''' One product line of an order, stored as one tblOnlineOrderItem row.
    ''' </summary>
    Public Class LineItem
        Public Property product_id As Long
        Public Property variation_id As Long
        Public Property quantity As Integer
        Public Property sku As String
        ''' <summary>
        ''' The price arrives as text, and SaveOrder reads it with Val, so a missing or non-numeric
        ''' price is stored as 0.
        ''' </summary>
        Public Property price As String
        Public Property name As String
    End Class

    ''' <summary>
    ''' Only the first shipping line's title is read, as the order's shipping method.
    ''' </summary>
    Public Class ShippingLine
        Public Property method_title As String
    End Class

    Public Class i_Attribute
        Public Property [option] As String
    End Class
End Class
