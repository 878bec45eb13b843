' Defines the data shapes for batch create, update and delete calls on product names, product
' attributes and attribute terms, along with a stock-quantity record and the payload for creating
' a variation. Attribute and term request batches send full objects for create and update but bare
' integer ids for delete, while their result classes return delete entries as ProductBatchDelete
' objects. Property names are lowercase with underscores, so default Json.NET serialization writes
' them out unchanged as keys.
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Namespace BOL
Partial Public Class StoreObjectProperties

    Partial Public Class ProductBatchUpdateName
        Public Property tags As List(Of Tags)
        Public Property meta_data As List(Of Metadata)
    End Class

    ''' <summary>
    ''' Create and delete both use ProductBatchCreate and update uses ProductBatchUpdateName, so
    ''' delete entries here are full objects rather than the integer ids used by the attribute and
    ''' term batches.
    ''' </summary>
    Public Class ProductBatchName
        Public Property create As List(Of ProductBatchCreate)
        Public Property update As List(Of ProductBatchUpdateName)
        Public Property delete As List(Of ProductBatchCreate)
    End Class


#Region "Attributes/Terms/SimpleProduct/Variations"
    Public Class ProductQuantity
        Public Property id As Integer
        ''' <summary>
        ''' Nullable so a record can carry no quantity at all, and with default Json.NET settings an
        ''' unset value is written as null rather than 0.
        ''' </summary>
        Public Property stock_quantity As Integer?
    End Class

    Public Class ProductAttributeProperties
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property type As String
        Public Property order_by As String
        Public Property has_archives As Boolean

    End Class

    Public Class ProductAttributePropertiesBatch
        Public Property create As List(Of ProductAttributeProperties)
        Public Property update As List(Of ProductAttributeProperties)
        ''' <summary>
        ''' Only ids are sent for removal, and each list may be left Nothing when that operation is
        ''' not needed.
        ''' </summary>
        Public Property delete As List(Of Integer)
    End Class

    Public Class ProductAttributePropertiesBatchResult
        Public Property create As List(Of ProductAttributeProperties)
        Public Property update As List(Of ProductAttributeProperties)
        ''' <summary>
        ''' Deleted items come back as ProductBatchDelete objects, not the integer ids that were
        ''' sent.
        ''' </summary>
        Public Property delete As List(Of ProductBatchDelete)
    End Class


    Public Class ProductAttributeTermProperties
        Public Property id As Integer
        Public Property name As String
        Public Property slug As String
        Public Property description As String
        Public Property menu_order As Integer
        Public Property count As Integer
        ''' <summary>
        ''' These two names are PascalCase, unlike the rest of the class, so default serialization
        ''' writes their keys with that casing.
        ''' </summary>
        Public Property IsVahed As Boolean
        Public Property IdVahed As Integer
    End Class

    Public Class ProductAttributeTermPropertiesBatch
        Public Property create As List(Of ProductAttributeTermProperties)
        Public Property update As List(Of ProductAttributeTermProperties)
        Public Property delete As List(Of Integer)
    End Class

    Public Class ProductAttributeTermPropertiesBatchResult
        Public Property create As List(Of ProductAttributeTermProperties)
        Public Property update As List(Of ProductAttributeTermProperties)
        Public Property delete As List(Of ProductBatchDelete)
    End Class


    Partial Public Class ProductVariationPropertiesCreate
        Public Property date_created As DateTime?
        Public Property date_created_gmt As DateTime?
        Public Property date_modified As DateTime?
        Public Property date_modified_gmt As DateTime?
        Public Property description As String
        Public Property permalink As String
        Public Property sku As String
        Public Property price As String
        Public Property regular_price As String
        Public Property sale_price As String
        Public Property date_on_sale_from As DateTime?
        Public Property date_on_sale_from_gmt As DateTime?
        Public Property date_on_sale_to As DateTime?
        Public Property date_on_sale_to_gmt As DateTime?
        Public Property on_sale As Boolean

        ''' <summary>
        ''' A new variation starts as published, purchasable, taxable, in stock and without
        ''' backorders unless the caller changes these values.
        ''' </summary>
        Public Property status As String = "publish"
        Public Property purchasable As Boolean = True
        Public Property [virtual] As Boolean = False
        Public Property downloadable As Boolean = False
        Public Property downloads As List(Of ProducVariationDownloadsProperties)
        Public Property download_limit As Integer = -1
        Public Property download_expiry As Integer = -1
        Public Property tax_status As String = "taxable"
        Public Property tax_class As String
        Public Property manage_stock As String
        ''' <summary>
        ''' Integer is not nullable, so assigning Nothing stores 0 and a new variation always
        ''' serializes stock_quantity as 0, unlike the nullable field on ProductQuantity.
        ''' </summary>
        Public Property stock_quantity As Integer = Nothing
        Public Property stock_status As String = "instock"
        Public Property backorders As String = "no"
        Public Property backorders_allowed As Boolean = False
        Public Property backordered As Boolean = False

        ''' <summary>
        ''' Sets shipping_class_id to the string "0" and gives meta_data and error fresh empty
        ''' instances, so a newly built variation starts with those values set rather than Nothing.
        ''' </summary>
        Public Sub New()
            shipping_class_id = CStr(0)
            meta_data = New List(Of Metadata)
            [error] = New ErrorDetails
        End Sub

    End Class
#End Region


End Class
End Namespace
