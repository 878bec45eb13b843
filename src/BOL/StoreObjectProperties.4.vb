Imports System.Drawing

Namespace BOL
Partial Public Class StoreObjectProperties

#Region "product"

    Partial Class ProductBatchUpdate
        ''' <summary>
        ''' Nullable members such as this date can stay Nothing, so a field left unset carries no
        ''' value, unlike a plain Date, which would hold its default.
        ''' </summary>
        Property date_created_gmt As Date?
        Property date_modified As Date?
        Property date_modified_gmt As Date?
        Property type As String
        Property status As String
        Property featured As Boolean?
        Property catalog_visibility As String
        Property description As String
        Property short_description As String
        Property sku As String
        Property price As String
        Property regular_price As String
        Property sale_price As String
        Property date_on_sale_from As Date?
        Property date_on_sale_from_gmt As Date?
        Property date_on_sale_to As Date?
        Property date_on_sale_to_gmt As Date?
        Property price_html As String
        ''' <summary>
        ''' Plain Boolean members like this one can never be Nothing, so an unset value reads as
        ''' False rather than absent.
        ''' </summary>
        Property on_sale As Boolean
        Property purchasable As Boolean
        Property total_sales As Integer?
        Property [virtual] As Boolean
        Property downloadable As Boolean
        Property downloads As List(Of Downloads)
        Property download_limit As Integer?
        Property download_expiry As Integer?
        Property external_url As String
        Property button_text As String
        Property tax_status As String
        Property tax_class As String
        Property manage_stock As Boolean
        Property stock_quantity As Integer?
        Property stock_status As String
        Property backorders As String
        Property backorders_allowed As Boolean
        Property backordered As Boolean
        Property sold_individually As Boolean
        Property weight As String
        Property dimensions As Dimensions
        Property shipping_required As Boolean
        Property shipping_taxable As Boolean
        Property shipping_class As String
        Property shipping_class_id As Integer?
        Property reviews_allowed As Boolean?
        Property average_rating As String
        ''' <summary>
        ''' A plain Integer, so an unset count reads as 0, the same as a real zero.
        ''' </summary>
        Property rating_count As Integer
        Property related_ids As List(Of Integer)
        Property upsell_ids As List(Of Integer)
        Property cross_sell_ids As List(Of Integer)
        Property parent_id As Integer
        Property purchase_note As String
        Property categories As List(Of Categories)
        Property tags As List(Of Tags)
        Property images As List(Of Images)
        Property attributes As List(Of Attributes)
        Property default_attributes As List(Of Defaultattributes)
        Property variations As List(Of Integer)
        Property grouped_products As List(Of Integer)
        Property menu_order As Integer?
        Property meta_data As List(Of Metadata)

        ''' <summary>
        ''' The brackets are required because Error is a Visual Basic keyword.
        ''' </summary>
        Property [error] As ErrorDetails
    End Class

    Class ErrorDetails
        ''' <summary>
        ''' Empty-string defaults keep code and message from being Nothing when a reply omits them.
        ''' </summary>
        Property code As String = ""
        Property message As String = ""
    End Class

    Class ProductBatchDelete
        Property id As Integer
    End Class

    Partial Class Product
        ''' <summary>
        ''' An unset id reads as 0, since Integer is not nullable here.
        ''' </summary>
        Property id As Integer
        Property name As String
        Property slug As String
        Property permalink As String
        Property date_created As Date?
        Property date_created_gmt As Date?
        Property date_modified As Date?
        Property date_modified_gmt As Date?
        Property type As String
    End Class

#End Region

End Class

End Namespace
