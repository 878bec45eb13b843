Imports Newtonsoft
Imports Newtonsoft.Json
Namespace BOL
Partial Public Class StoreObjectProperties
    Public Class ProductBatchUpdatePriceAndCount
        Public Property totalsale As Boolean
        Public Property dk As Integer
        Public Property attributes As List(Of Attributes)
        Public Property default_attributes As List(Of Defaultattributes)

    End Class
    ''' <summary>
    ''' In this variant delete holds bare category ids, while CategoryBatch.delete holds whole
    ''' category objects, so pick the class whose delete shape the request needs.
    ''' </summary>
    Public Class CategoryBatchForDelete
        Public Property create As List(Of CategoryBatchCreate)
        Public Property update As List(Of CategoryBatchUpdate)
        Public Property delete As List(Of Integer)

    End Class
    Public Class CategoryBatch
        Public Property create As List(Of CategoryBatchCreate)
        Public Property update As List(Of CategoryBatchUpdate)
        ''' <summary>
        ''' Same element type as create, so each delete entry carries every category field, not only
        ''' its id.
        ''' </summary>
        Public Property delete As List(Of CategoryBatchCreate)

    End Class
    Public Class CategoryBatchCreate
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property parent As Integer
        Public Property description As String
        Public Property display As String
        Public Property image As List(Of Images)
        Public Property menu_order As Integer
        Public Property count As Integer
    End Class
    ''' <summary>
    ''' Integer fields can never be Nothing, so a parent that is left unset is still serialized, as
    ''' 0.
    ''' </summary>
    Public Class CategoryBatchUpdate
        Public Property id As Integer
        Public Property name As String
        Public Property parent As Integer
        Public Property description As String
    End Class
    Public Class category
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property parent As Integer
        Public Property description As String
        Public Property display As String
        Public Property image As List(Of Images)
        Public Property menu_order As Integer
        Public Property count As Integer

    End Class
    ''' <summary>
    ''' As with CategoryBatchForDelete, delete here is a list of plain product ids.
    ''' </summary>
    Public Class ProductBatchForDelete
        Public Property create As List(Of ProductBatchCreate)
        Public Property update As List(Of ProductBatchUpdate)
        Public Property delete As List(Of Integer)

    End Class
    Public Class ProductBatch
        Public Property create As List(Of ProductBatchCreate)
        Public Property update As List(Of ProductBatchUpdate)
        Public Property delete As List(Of ProductBatchDelete)

    End Class
    Public Class ProductBatchCreate
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property permalink As String
        ''' <summary>
        ''' Date is a value type, so these four fields hold Date.MinValue when unset and
        ''' Newtonsoft.Json still writes them out under default settings.
        ''' </summary>
        Public Property date_created As Date
        Public Property date_created_gmt As Date
        Public Property date_modified As Date
        Public Property date_modified_gmt As Date
        Public Property type As String
        Public Property status As String
        Public Property featured As Boolean
        Public Property catalog_visibility As String
        Public Property description As String
        Public Property short_description As String
        Public Property sku As String
        ''' <summary>
        ''' Prices are kept as strings, so number format and decimal separator are left to whoever
        ''' fills them.
        ''' </summary>
        Public Property price As String
        Public Property regular_price As String
        Public Property sale_price As String
        ''' <summary>
        ''' Nullable, unlike the creation dates, so an unset sale window serializes as null rather
        ''' than as a minimum date.
        ''' </summary>
        Public Property date_on_sale_from As Nullable(Of DateTime)
        Public Property date_on_sale_from_gmt As Nullable(Of DateTime)
        Public Property date_on_sale_to As Nullable(Of DateTime)
        Public Property date_on_sale_to_gmt As Nullable(Of DateTime)
        Public Property price_html As String
        Public Property on_sale As Boolean
        Public Property purchasable As Boolean
        Public Property total_sales As Integer
        Public Property [virtual] As Boolean
        ''' <summary>
        ''' The only nullable flag here; Nothing serializes as null rather than false.
        ''' </summary>
        Public Property downloadable As Nullable(Of Boolean)
        Public Property downloads As List(Of Downloads)
        Public Property download_limit As Integer
        Public Property download_expiry As Integer
        Public Property external_url As String
        Public Property button_text As String
        Public Property tax_status As String
        Public Property tax_class As String
        Public Property manage_stock As Boolean
        ''' <summary>
        ''' Typed as Object so it can hold a number or Nothing; Newtonsoft.Json writes Nothing as
        ''' null by default.
        ''' </summary>
        Public Property stock_quantity As Object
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
        Public Property shipping_class_id As Integer
        Public Property reviews_allowed As Boolean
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
        Public Property menu_order As Integer
        Public Property meta_data As List(Of Metadata)
    End Class

End Class
End Namespace
