Imports Newtonsoft
Imports Newtonsoft.Json
Namespace BOL
Partial Public Class StoreObjectProperties
    ''' <summary>
    ''' None of these properties carry a JsonProperty attribute, so Newtonsoft's default
    ''' serialization uses their names verbatim as JSON keys, and renaming one changes the key.
    ''' </summary>
    Public Class ProductBatchUpdatePriceAndCount
        Public Property totalsale As Boolean
        Public Property dk As Integer
        Public Property attributes As List(Of Attributes)
        Public Property default_attributes As List(Of Defaultattributes)

    End Class
    ''' <summary>
    ''' Unlike CategoryBatch, delete holds bare integers, so it serializes as an array of numbers
    ''' rather than an array of category objects.
    ''' </summary>
    Public Class CategoryBatchForDelete
        Public Property create As List(Of CategoryBatchCreate)
        Public Property update As List(Of CategoryBatchUpdate)
        Public Property delete As List(Of Integer)

    End Class
    Public Class CategoryBatch
        Public Property create As List(Of CategoryBatchCreate)
        Public Property update As List(Of CategoryBatchUpdate)
        Public Property delete As List(Of CategoryBatchCreate)

    End Class
    Public Class CategoryBatchCreate
        ''' <summary>
        ''' An unset Integer stays 0 and, under default serializer settings, is still written as 0
        ''' rather than omitted.
        ''' </summary>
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
    ''' Serializing an update writes only these four fields.
    ''' </summary>
    Public Class CategoryBatchUpdate
        Public Property id As Integer
        Public Property name As String
        Public Property parent As Integer
        Public Property description As String
    End Class
    ''' <summary>
    ''' Same properties as CategoryBatchCreate, so both yield the same JSON shape, but edits to one
    ''' don't carry over.
    ''' </summary>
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
    ''' Like CategoryBatchForDelete, delete takes integers, where ProductBatch uses
    ''' ProductBatchDelete objects.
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

End Class
End Namespace
