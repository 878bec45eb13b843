' Property containers describing a product variation for create, update, delete and batch
' requests, nested inside StoreObjectProperties. The update shape carries the full field set,
' including id, dates, pricing and stock, and starts with default values. The create shape carries
' only the descriptive fields shown here. The batch request groups create and update lists, and
' the batch result returns created and updated entries in the update shape alongside deleted ids.
Namespace BOL

    Partial Public Class StoreObjectProperties

        Partial Public Class ProductVariationPropertiesCreate
            ''' <summary>
            ''' Unlike the update shape, none of these fields has a default, so meta_data and error
            ''' stay Nothing until a caller assigns them.
            ''' </summary>
            Property weight As String
            Property dimensions As ProductVariationDimensionsProperties
            Property shipping_class As String
            Property shipping_class_id As String
            Property image As ProductVariationImageProperties
            Property attributes As List(Of ProductVariationAttributesProperties)
            ''' <summary>
            ''' Nullable so an unset order stays distinct from an order of 0.
            ''' </summary>
            Property menu_order As Integer?
            Property meta_data As List(Of Metadata)
            Property [error] As ErrorDetails
        End Class

        Public Class ProductVariationPropertiesUpdate
            ''' <summary>
            ''' Only the update shape carries an id, which says which existing variation an entry
            ''' refers to.
            ''' </summary>
            Property id As Integer
            Property date_created As Date?
            Property date_created_gmt As Date?
            Property date_modified As Date?
            Property date_modified_gmt As Date?
            Property description As String
            Property permalink As String
            Property sku As String
            Property price As String
            Property regular_price As String
            Property sale_price As String
            Property date_on_sale_from As Date?
            Property date_on_sale_from_gmt As Date?
            Property date_on_sale_to As Date?
            Property date_on_sale_to_gmt As Date?
            Property on_sale As Boolean
            ''' <summary>
            ''' These initializers mean a new instance already holds these values for any field the
            ''' caller never sets.
            ''' </summary>
            Property status As String = "publish"
            Property purchasable As Boolean = True
            Property [virtual] As Boolean = False
            Property downloadable As Boolean = False
            Property downloads As List(Of ProducVariationDownloadsProperties)
            Property download_limit As Integer = -1
            Property download_expiry As Integer = -1
            Property tax_status As String = "taxable"
            Property tax_class As String
            Property manage_stock As String
            Property stock_quantity As Integer = 0
            Property stock_status As String = "instock"
            Property backorders As String = "no"
            Property backorders_allowed As Boolean = False
            Property backordered As Boolean = False
            Property weight As String
            Property dimensions As ProductVariationDimensionsProperties
            Property shipping_class As String
            ''' <summary>
            ''' The integer 0 is converted implicitly, so a new instance holds the string "0".
            ''' </summary>
            Property shipping_class_id As String = 0
            Property image As ProductVariationImageProperties
            Property attributes As List(Of ProductVariationAttributesProperties)
            Property menu_order As Integer?
            ''' <summary>
            ''' As New gives every instance its own empty list and error object, so callers can add
            ''' to them without a Nothing check.
            ''' </summary>
            Property meta_data As New List(Of Metadata)
            Property [error] As New ErrorDetails
        End Class

        Public Class ProductVariationPropertiesDelete
            ''' <summary>
            ''' A delete entry needs nothing but the variation's id.
            ''' </summary>
            Property id As Integer
        End Class

        Public Class ProducVariationDownloadsProperties
            Property id As String
            Property name As String
            Property file As String
        End Class

        Public Class ProductVariationDimensionsProperties
            Property length As String
            Property width As String
            Property height As String
        End Class

        Public Class ProductVariationImageProperties
            Property id As Integer
            Property date_created As Date?
            Property date_created_gmt As Date?
            Property date_modified As Date?
            Property date_modified_gmt As Date?
            Property src As String
            Property name As String
            Property alt As String
        End Class

        Public Class ProductVariationAttributesProperties
            Property name As String
            Property [option] As String
        End Class

        '############################################################# batch variation

        Public Class ProductVariationPropertiesBatchResult
            ''' <summary>
            ''' Created entries are held in the update shape, which has room for the id and dates
            ''' the create shape lacks.
            ''' </summary>
            Property create As New List(Of ProductVariationPropertiesUpdate)
            Property update As New List(Of ProductVariationPropertiesUpdate)
            Property delete As New List(Of ProductVariationPropertiesDelete)
        End Class

        Partial Public Class ProductVariationPropertiesBatch
            ''' <summary>
            ''' Both lists start empty, so a batch with nothing to create or update still has
            ''' non-Nothing lists.
            ''' </summary>
            Property create As New List(Of ProductVariationPropertiesCreate)
            Property update As New List(Of ProductVariationPropertiesUpdate)
        End Class

    End Class

End Namespace
