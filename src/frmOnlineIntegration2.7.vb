' Holds one order's data with no logic of its own: identifiers, status, dates, money totals,
' customer, billing and shipping details, and its item, shipping, tax, fee, coupon and refund
' lines.
#Region "IMPORTS"
Imports InventoryBiz.frmItems
Imports System.Web.Script.Serialization
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Google.Apis.Drive.v3
Imports InventoryBiz.frmViewSOList
Imports System.Net.Http
Imports System.Security.Cryptography
#End Region

Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

#Region "CLASSES"
    Public Class clsorders
        Public Property id As Integer
        Public Property parent_id As Integer
        Public Property number As String
        Public Property order_key As String
        Public Property created_via As String
        Public Property version As String
        Public Property status As String
        Public Property currency As String
        ''' <summary>
        ''' Date is a value type, so a date that is never set reads as Date.MinValue rather than
        ''' Nothing.
        ''' </summary>
        Public Property date_created As Date
        Public Property date_created_gmt As Date
        Public Property date_modified As Date
        Public Property date_modified_gmt As Date
        ''' <summary>
        ''' Money amounts are kept as strings, so callers must convert them to a number before
        ''' adding or comparing them.
        ''' </summary>
        Public Property discount_total As String
        Public Property discount_tax As String
        Public Property shipping_total As String
        Public Property shipping_tax As String
        Public Property cart_tax As String
        Public Property total As String
        Public Property total_tax As String
        Public Property prices_include_tax As Boolean
        Public Property customer_id As Integer
        Public Property customer_ip_address As String
        Public Property customer_user_agent As String
        Public Property customer_note As String
        Public Property billing As Billing
        Public Property shipping As Shipping
        Public Property payment_method As String
        Public Property payment_method_title As String
        Public Property transaction_id As String
        ''' <summary>
        ''' These are typed as Object, so they can hold a date, text or Nothing, and callers must
        ''' check the type before using one.
        ''' </summary>
        Public Property date_paid As Object
        Public Property date_paid_gmt As Object
        Public Property date_completed As Object
        Public Property date_completed_gmt As Object
        Public Property cart_hash As String
        ''' <summary>
        ''' Unlike the other members, this is a field that starts as an empty list, so it reads as
        ''' Nothing only if something assigns Nothing to it.
        ''' </summary>
        Public line_items As New List(Of LineItem)
        Public Property tax_lines As Object()
        Public Property shipping_lines As ShippingLine()
        Public Property fee_lines As Object()
        Public Property coupon_lines As Object()
        Public Property refunds As Object()
        Public Property currency_symbol As String
    End Class
#End Region

End Class
