Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
''' <summary>
''' Reads an order line's "taxes" (OrderLineItemsProperties.taxes). The shop normally sends a list
''' of tax objects, but a tax may also come as a bare number or string; such a value becomes one
''' OrderTaxesProperties whose tax_total is that value. Null stays Nothing.
''' </summary>
Public Class FlexibleTaxConverter
    Inherits JsonConverter

    Public Overrides Function CanConvert(objectType As Type) As Boolean
        Return objectType Is GetType(List(Of StoreObjectProperties.OrderTaxesProperties))
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim Token As JToken = JToken.Load(reader)
        If Token.Type = JTokenType.Null OrElse Token.Type = JTokenType.Undefined Then Return Nothing
        Dim Taxes As New List(Of StoreObjectProperties.OrderTaxesProperties)
        If Token.Type = JTokenType.Array Then
            For Each Item As JToken In Token
                AddTax(Taxes, Item, serializer)
            Next
        Else
            AddTax(Taxes, Token, serializer)
        End If
        Return Taxes
    End Function

    Private Sub AddTax(Taxes As List(Of StoreObjectProperties.OrderTaxesProperties), Item As JToken, serializer As JsonSerializer)
        Select Case Item.Type
            Case JTokenType.Object
                Taxes.Add(Item.ToObject(Of StoreObjectProperties.OrderTaxesProperties)(serializer))
            Case JTokenType.Integer, JTokenType.Float, JTokenType.String
                ' Numbers keep their JSON text (invariant), strings their content.
                Dim Value As String = If(Item.Type = JTokenType.String, Item.Value(Of String)(), Item.ToString(Formatting.None))
                If Value <> "" Then Taxes.Add(New StoreObjectProperties.OrderTaxesProperties With {.tax_total = Value})
        End Select
    End Sub

    Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
        serializer.Serialize(writer, value)
    End Sub
End Class
End Namespace
