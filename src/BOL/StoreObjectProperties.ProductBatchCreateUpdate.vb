' Holds the field sets for creating and for updating store products in a batch, as two plain
' property classes nested in StoreObjectProperties with no methods. The create class gives most
' fields a starting value when an instance is built, including stock fields derived from
' StoreManageStock, so a caller sets only what differs. The update class leaves nearly every field
' unset and uses nullable types for many value fields, so an instance holds only what the caller
' assigns. Both classes start meta_data as an empty list, and the update class adds an error
' holder.
Namespace BOL
Partial Public Class StoreObjectProperties

#Region "Product"

    Partial Public Class ProductBatchCreate
        ''' <summary>
        ''' Property initializers run each time an instance is constructed, so every new
        ''' ProductBatchCreate starts with these values until the caller overwrites them.
        ''' </summary>
        Public Property id As Integer = 0
        Public Property name As String = ""
        Public Property slug As String = ""
        Public Property permalink As String = ""
        ''' <summary>
        ''' The string literal becomes a Date through Visual Basic's implicit conversion when the
        ''' instance is built, which needs Option Strict to be off; all four timestamp fields get
        ''' the same fixed moment.
        ''' </summary>
        Public Property date_created As Date = "2020-11-18T23:33:39"
        Public Property date_created_gmt As Date = "2020-11-18T23:33:39"
        Public Property date_modified As Date = "2020-11-18T23:33:39"
        Public Property date_modified_gmt As Date = "2020-11-18T23:33:39"
        Public Property type As String = "simple"
        Public Property status As String = "publish"
        Public Property featured As Boolean = False
        Public Property catalog_visibility As String = "visible"
        Public Property description As String = ""
        Public Property short_description As String = ""
        Public Property sku As String = ""
        Public Property price As String = "0"
        Public Property regular_price As String = "0"
        Public Property sale_price As String = ""
        ''' <summary>
        ''' The sale window dates are nullable with no initializer, so they stay Nothing unless
        ''' assigned.
        ''' </summary>
        Public Property date_on_sale_from As Date?
        Public Property date_on_sale_from_gmt As Date?
        Public Property date_on_sale_to As Date?
        Public Property date_on_sale_to_gmt As Date?
        Public Property price_html As String = ""
        Public Property on_sale As Boolean = False
        Public Property purchasable As Boolean = True
        Public Property total_sales As Integer = 0
        Public Property [virtual] As Boolean = False
        ''' <summary>
        ''' Unlike the other flags in this class, downloadable is nullable and starts as Nothing
        ''' rather than False.
        ''' </summary>
        Public Property downloadable As Boolean?
        ''' <summary>
        ''' Collection properties declared without New, such as downloads and the id lists, are
        ''' Nothing on a fresh instance, so code that adds to them must create the list first.
        ''' </summary>
        Public Property downloads As List(Of Downloads)
        Public Property download_limit As Integer = -1
        Public Property download_expiry As Integer = -1
        Public Property external_url As String = ""
        Public Property button_text As String = ""
        Public Property tax_status As String = "taxable"
        Public Property tax_class As String = ""
        ''' <summary>
        ''' StoreManageStock is read as each instance is constructed, so a change to it affects only
        ''' objects created afterwards.
        ''' </summary>
        Public Property manage_stock As Boolean = StoreManageStock
        ''' <summary>
        ''' Typed as Object with no initializer, so it starts as Nothing and can hold any value,
        ''' unlike the Integer? used for the same field in ProductBatchUpdate.
        ''' </summary>
        Public Property stock_quantity As Object
        ''' <summary>
        ''' Derived from the same StoreManageStock value as manage_stock: True gives "instock" and
        ''' False gives "outofstock", so a product created while StoreManageStock is False starts
        ''' out of stock.
        ''' </summary>
        Public Property stock_status As String = If(StoreManageStock = True, "instock", "outofstock")
        Public Property backorders As String = "no"
        Public Property backorders_allowed As Boolean = False
        Public Property backordered As Boolean = False
        Public Property sold_individually As Boolean = False
        Public Property weight As String = ""
        Public Property dimensions As Dimensions
        Public Property shipping_required As Boolean = True
        Public Property shipping_taxable As Boolean = True
        Public Property shipping_class As String = ""
        Public Property shipping_class_id As Integer = 0
        Public Property reviews_allowed As Boolean = True
        Public Property average_rating As String = "0"
        Public Property rating_count As Integer = 0
        Public Property related_ids As List(Of Integer)
        Public Property upsell_ids As List(Of Integer)
        Public Property cross_sell_ids As List(Of Integer)
        Public Property parent_id As Integer = 0
        Public Property purchase_note As String = ""
        Public Property categories As List(Of Categories)
        Public Property tags As List(Of Tags)
        Public Property images As List(Of Images)
        Public Property attributes As List(Of Attributes)
        Public Property default_attributes As List(Of Defaultattributes)
        Public Property variations As List(Of Integer)
        Public Property grouped_products As List(Of Integer)
        Public Property menu_order As Integer = 0
        ''' <summary>
        ''' As New gives every instance its own empty list, so items can be added without a null
        ''' check.
        ''' </summary>
        Public Property meta_data As New List(Of Metadata)
    End Class

    Partial Public Class ProductBatchUpdate
        ''' <summary>
        ''' Fields here have no initializers, so strings and lists start as Nothing and non-nullable
        ''' value types start at 0 or False.
        ''' </summary>
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property permalink As String
        ''' <summary>
        ''' Nullable value types stay Nothing until assigned, so a field that was never set can be
        ''' told apart from False or 0.
        ''' </summary>
        Public Property date_created As Date?
        Public Property date_created_gmt As Date?
        Public Property date_modified As Date?
        Public Property date_modified_gmt As Date?
        Public Property type As String
        Public Property status As String
        Public Property featured As Boolean?
        Public Property catalog_visibility As String
        Public Property description As String
        Public Property short_description As String
        Public Property sku As String
        Public Property price As String
        Public Property regular_price As String
        Public Property sale_price As String
        Public Property date_on_sale_from As Date?
        Public Property date_on_sale_from_gmt As Date?
        Public Property date_on_sale_to As Date?
        Public Property date_on_sale_to_gmt As Date?
        Public Property price_html As String
        ''' <summary>
        ''' This Boolean is not nullable, so an instance carries False unless the caller sets True;
        ''' virtual, downloadable, manage_stock and the backorder, shipping and sold_individually
        ''' flags behave the same way, as do rating_count and parent_id with 0.
        ''' </summary>
        Public Property on_sale As Boolean
        Public Property purchasable As Boolean
        Public Property total_sales As Integer?
        Public Property [virtual] As Boolean
        Public Property downloadable As Boolean
        Public Property downloads As List(Of Downloads)
        Public Property download_limit As Integer?
        Public Property download_expiry As Integer?
        Public Property external_url As String
        Public Property button_text As String
        Public Property tax_status As String
        Public Property tax_class As String
        Public Property manage_stock As Boolean
        ''' <summary>
        ''' Unlike the Object used in ProductBatchCreate, only whole numbers or Nothing fit here.
        ''' </summary>
        Public Property stock_quantity As Integer?
        Public Property stock_status As String
        Public Property backorders As String
        Public Property backorders_allowed As Boolean
        Public Property backordered As Boolean
        Public Property sold_individually As Boolean
        Public Property weight As String
        Public Property dimensions As Dimensions
        Public Property shipping_required As Boolean
        Public Property shipping_taxable As Boolean
        Public Property shipping_class As String
        Public Property shipping_class_id As Integer?
        Public Property reviews_allowed As Boolean?
        Public Property average_rating As String
        Public Property rating_count As Integer
        Public Property related_ids As List(Of Integer)
        Public Property upsell_ids As List(Of Integer)
        Public Property cross_sell_ids As List(Of Integer)
        Public Property parent_id As Integer
        Public Property purchase_note As String
        Public Property categories As List(Of Categories)
        Public Property tags As List(Of Tags)
        Public Property images As List(Of Images)
        Public Property attributes As List(Of Attributes)
        Public Property default_attributes As List(Of Defaultattributes)
        Public Property variations As List(Of Integer)
        Public Property grouped_products As List(Of Integer)
        Public Property menu_order As Integer?
        ''' <summary>
        ''' As in ProductBatchCreate, this list is created with the instance and starts empty, while
        ''' the other lists in this class start as Nothing.
        ''' </summary>
        Public Property meta_data As New List(Of Metadata)
        ''' <summary>
        ''' Starts as an empty ErrorDetails rather than Nothing, so the shop's error details can be
        ''' read without a null check unless something assigns Nothing.
        ''' The brackets are required because Error is a Visual Basic keyword.
        ''' </summary>
        Public Property [error] As New ErrorDetails
    End Class

#End Region

End Class
End Namespace
