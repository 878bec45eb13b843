Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
''' <summary>
''' Reads an order line's "taxes" (StoreObjectProperties.OrderLineItemsProperties.taxes, a list of
''' OrderTaxesProperties). The shop normally sends a list of tax objects, but a tax may also come
''' as a bare number or string; such a value becomes one item whose tax_total is that value. Null
''' stays Nothing.
''' </summary>
Public Class FlexibleTaxConverter
    Inherits JsonConverter

    Public Overrides Function CanConvert(objectType As Type) As Boolean
        Return objectType.IsGenericType AndAlso objectType.GetGenericTypeDefinition() Is GetType(List(Of ))
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim Token As JToken = JToken.Load(reader)
        If Token.Type = JTokenType.Null OrElse Token.Type = JTokenType.Undefined Then Return Nothing
        Dim ItemType As Type = objectType.GetGenericArguments()(0)
        Dim Taxes As IList = CType(Activator.CreateInstance(objectType), IList)
        If Token.Type = JTokenType.Array Then
            For Each Item As JToken In Token
                AddTax(Taxes, ItemType, Item, serializer)
            Next
        Else
            AddTax(Taxes, ItemType, Token, serializer)
        End If
        Return Taxes
    End Function

    Private Sub AddTax(Taxes As IList, ItemType As Type, Item As JToken, serializer As JsonSerializer)
        Select Case Item.Type
            Case JTokenType.Object
                Taxes.Add(Item.ToObject(ItemType, serializer))
            Case JTokenType.Integer, JTokenType.Float, JTokenType.String
                ' Numbers keep their JSON text (invariant), strings their content.
                Dim Value As String = If(Item.Type = JTokenType.String, Item.Value(Of String)(), Item.ToString(Formatting.None))
                If Value <> "" Then Taxes.Add(New JObject(New JProperty("tax_total", Value)).ToObject(ItemType, serializer))
        End Select
    End Sub

    Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
        serializer.Serialize(writer, value)
    End Sub
End Class
End Namespace
