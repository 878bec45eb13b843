' Declares plain property bags that Newtonsoft.Json maps to and from JSON. The order part covers
' line items, taxes, shipping, fees, coupons, refunds and a status-only update. The product part
' covers tag batch requests and results, plus batch payloads whose update entries carry only a
' price, a stock count, or both. No type here holds logic; each serialized key is the property
' name as declared, because no name attributes are used.
Imports Newtonsoft.Json

Namespace BOL
Partial Public Class StoreObjectProperties
    Partial Public Class OrderLineItemsProperties

        Public Property name As String
        Public Property product_id As Integer
        Public Property variation_id As Integer
        Public Property quantity As Integer
        Public Property tax_class As String
        Public Property subtotal As String
        Public Property subtotal_tax As String
        Public Property total As String
        Public Property total_tax As String
        ''' <summary>
        ''' Newtonsoft reads and writes this list through FlexibleTaxConverter instead of its
        ''' default list handling, so the accepted JSON shapes for taxes are set by that converter.
        ''' Unlike the other taxes lists, this one and meta_data start as Nothing and stay Nothing
        ''' when the key is absent.
        ''' </summary>
        <JsonConverter(GetType(FlexibleTaxConverter))>
        Public Property taxes As List(Of OrderTaxesProperties)
        Public Property meta_data As List(Of OrderMetaDataProperties)
        Public Property sku As String
        Public Property price As String
    End Class
    ''' <summary>
    ''' Money amounts here, such as tax_total, are strings, so they pass through exactly as
    ''' received, with no numeric parsing or rounding.
    ''' </summary>
    Public Class OrderTaxesProperties
        Public Property id As Integer
        Public Property rate_code As String
        Public Property rate_id As String
        Public Property label As String
        Public Property compound As Boolean
        Public Property tax_total As String
        Public Property shipping_tax_total As String
        ''' <summary>
        ''' The initializer means that a missing or unset meta_data leaves an empty list rather than
        ''' Nothing, so callers can loop over it without a null check. The same holds for every
        ''' initialized list below.
        ''' </summary>
        Public Property meta_data As List(Of OrderMetaDataProperties) = New List(Of OrderMetaDataProperties)
    End Class
    Public Class OrderShippinglinesProperties
        Public Property id As Integer
        Public Property method_title As String
        Public Property method_id As String
        Public Property total As String
        Public Property total_tax As String
        Public Property taxes As List(Of OrderTaxesProperties) = New List(Of OrderTaxesProperties)
        Public Property meta_data As List(Of OrderMetaDataProperties) = New List(Of OrderMetaDataProperties)
    End Class
    Public Class OrderFeelinesProperties
        Public Property id As Integer
        Public Property name As String
        Public Property tax_class As String
        Public Property tax_status As String
        Public Property total As String
        Public Property total_tax As String
        Public Property taxes As List(Of OrderTaxesProperties) = New List(Of OrderTaxesProperties)
        Public Property meta_data As List(Of OrderMetaDataProperties) = New List(Of OrderMetaDataProperties)
    End Class
    Public Class OrderCouponlinesProperties
        Public Property id As Integer
        Public Property code As String
        Public Property discount As String
        Public Property discount_tax As String
        Public Property meta_data As List(Of OrderMetaDataProperties) = New List(Of OrderMetaDataProperties)
    End Class
    Public Class OrderRefundsProperties
        Public Property id As Integer
        Public Property reason As String
        Public Property total As String
    End Class
    Public Class OrderUpdateStatus
        Public Property status As String
    End Class
    Public Class ProductTagPropertiesCreate
        Public Property id As Integer
        Public Property name As String
        Public Property description As String
    End Class
    Public Class ProductTagPropertiesUpdate
        Public Property id As Integer
        Public Property name As String
        Public Property description As String
    End Class
    Public Class ProductTagPropertiesBatch
        ''' <summary>
        ''' Create entries have the same fields as update entries, so the id sent on a create is
        ''' simply its default of 0 unless it is set.
        ''' </summary>
        Public Property create As List(Of ProductTagPropertiesCreate)
        Public Property update As List(Of ProductTagPropertiesUpdate)
        ''' <summary>
        ''' A delete request lists only the integer ids of the tags to remove.
        ''' </summary>
        Public Property delete As List(Of Integer)
    End Class
    Public Class ProductTagPropertiesBatchResult
        Public Property create As List(Of ProductTagPropertiesCreate)
        Public Property update As List(Of ProductTagPropertiesUpdate)
        ''' <summary>
        ''' In the result, deleted tags come back as full objects with id, name and description, not
        ''' as bare ids.
        ''' </summary>
        Public Property delete As List(Of ProductTagPropertiesUpdate)
    End Class
    Public Class ProductBatchJustPriceAndCount
        Public Property create As List(Of ProductBatchCreate)
        Public Property update As List(Of ProductBatchJustUpdatePriceAndCount)
        Public Property delete As List(Of ProductBatchDelete)
    End Class
    ''' <summary>
    ''' An update entry limited to these fields means the serialized batch sends only the price and
    ''' stock count for each product id.
    ''' </summary>
    Public Class ProductBatchJustUpdatePriceAndCount
        Public Property id As Integer
        Public Property regular_price As String
        ''' <summary>
        ''' Integer properties are always serialized, so an unset stock_quantity goes out as 0
        ''' rather than being left out. The same applies to DGVIndex, which has no attribute that
        ''' excludes it.
        ''' </summary>
        Public Property stock_quantity As Integer
        Public Property DGVIndex As Integer
    End Class
    Public Class ProductBatchJustCount
        Public Property create As List(Of ProductBatchCreate)
        Public Property update As List(Of ProductBatchJustUpdateCount)
        Public Property delete As List(Of ProductBatchDelete)
    End Class
    Public Class ProductBatchJustUpdateCount
        Public Property id As Integer
        Public Property stock_quantity As Integer
        Public Property DGVIndex As Integer
    End Class
    ''' <summary>
    ''' Updates use ProductBatchJustUpdatePrice, while create and delete reuse the same entry types
    ''' as the other batch variants.
    ''' </summary>
    Public Class ProductBatchJustPrice
        Public Property create As List(Of ProductBatchCreate)
        Public Property update As List(Of ProductBatchJustUpdatePrice)
        Public Property delete As List(Of ProductBatchDelete)
    End Class

End Class
End Namespace
