' Plain nested data classes with no methods of their own: clsProductMain gathers one product's
' fields and holds an i_Dimensions plus lists of Category, clsExistingtags and i_Attribute, while
' clsProductForStock keeps only the id, the prices and the stock quantity. _Links pairs a Self and
' a Collection, each holding one href. No state is shared between instances and no call order is
' required.
Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form


    Partial Public Class clsNewcategory
        ''' <summary>
        ''' Holds only a label, a sort position and a count.
        ''' </summary>
        Property display As String
        Property menu_order As Integer
        Property count As Integer
    End Class
    Public Class Self
        Property href As String
    End Class
    Public Class Collection
        Property href As String
    End Class
    Public Class clsProductForStock
        Property id As Integer
        ''' <summary>
        ''' Prices are kept as strings, so they must be parsed before any comparison or arithmetic.
        ''' </summary>
        Property regular_price As String
        Property sale_price As String
        ''' <summary>
        ''' Declared as Object rather than Integer, so it may be Nothing or any type and needs
        ''' converting before use as a number.
        ''' </summary>
        Property stock_quantity As Object
    End Class
    Public Class clsProductMain
        Property id As Integer
        Property name As String
        Property slug As String
        Property date_created As Date
        Property date_created_gmt As Date
        Property date_modified As Date
        Property date_modified_gmt As Date
        Property type As String
        Property status As String
        Property featured As Boolean
        Property catalog_visibility As String
        Property description As String
        Property short_description As String
        Property sku As String
        Property regular_price As String
        Property sale_price As String
        ''' <summary>
        ''' The four sale-date fields are Object, unlike the Date fields above, so they can stay
        ''' Nothing when no sale period is set.
        ''' </summary>
        Property date_on_sale_from As Object
        Property date_on_sale_from_gmt As Object
        Property date_on_sale_to As Object
        Property date_on_sale_to_gmt As Object
        Property price_html As String
        Property on_sale As Boolean
        Property purchasable As Boolean
        Property total_sales As Integer
        Property [virtual] As Boolean
        Property downloadable As Boolean
        Property downloads As Object
        Property download_limit As Integer
        Property download_expiry As Integer
        Property external_url As String
        Property button_text As String
        Property tax_status As String
        Property tax_class As String
        Property manage_stock As Boolean
        Property stock_quantity As Object
        Property stock_status As String
        Property backorders As String
        Property backorders_allowed As Boolean
        Property backordered As Boolean
        Property sold_individually As Boolean
        Property weight As String
        ''' <summary>
        ''' Not initialized, so it is Nothing until assigned.
        ''' </summary>
        Property dimensions As i_Dimensions
        Property shipping_required As Boolean
        Property shipping_taxable As Boolean
        Property shipping_class As String
        Property shipping_class_id As Integer
        Property reviews_allowed As Boolean
        Property average_rating As String
        Property rating_count As Integer
        Property parent_id As Integer
        Property purchase_note As String
        ''' <summary>
        ''' These three are public fields created as empty lists with each instance, so they start
        ''' non-Nothing unless reassigned.
        ''' </summary>
        Public categories As New List(Of Category)
        Public tags As New List(Of clsExistingtags)
        Public attributes As New List(Of i_Attribute)
        Property variations As Object
        Property grouped_products As Object
        Property menu_order As Integer
        Property meta_data As Object

    End Class
    Public Class i_Dimensions
        Property length As String
        Property width As String
        Property height As String
    End Class
    Public Class _Links
        Property self As Self
        Property collection As Collection
    End Class
    ''' <summary>
    ''' These have the same shape as Self and Collection but are separate types, so they can't be
    ''' used in place of them.
    ''' </summary>
    Public Class Self_i
        Property href As String
    End Class
    Public Class Collection_i
        Property href As String
    End Class

    ''' <summary>
    ''' Carries only the category's id.
    ''' </summary>
    Public Class Category
        Property id As Integer

    End Class


End Class
