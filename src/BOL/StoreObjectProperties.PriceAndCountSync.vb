' Pushes product updates to a WooCommerce store through its REST products/batch endpoint, and
' calls a cache-clearing route on the same site. Each method turns its batch object into JSON,
' posts it with a new HttpClient and parses the reply into a batch type. The store address, API
' version and key pair come from shared members of the class. A non-success status or any
' exception yields Nothing instead of an error, so callers must check the result.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
Partial Public Class StoreObjectProperties

    ''' <summary>
    ''' Sends a category batch and returns the store's reply, parsed into the same type that was
    ''' sent.
    ''' </summary>
    Public Shared Async Function _SyncProductCategoryR(_Product As ProductBatchProductCategoryR) As Task(Of ProductBatchProductCategoryR)
        Try
            If SiteProtocol = "HTTPS" Then
                ' ServicePointManager settings are process-wide, so they also apply to every
                ' connection the application opens afterwards; plain HTTP sites leave them
                ' unchanged.
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()
                Using content = New StringContent(JsonConvert.SerializeObject(_Product))
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")

                    ' The key pair is sent in the query string rather than in a header, and
                    ' SiteName is joined directly to the route, so a trailing slash on SiteName
                    ' would produce a double slash.
                    Using result = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If result.IsSuccessStatusCode Then
                            Dim resultString = Await result.Content.ReadAsStringAsync()
                            Return JsonConvert.DeserializeObject(Of ProductBatchProductCategoryR)(resultString)
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return Nothing

        End Try
        Return Nothing
    End Function
    Private Shared Async Function _SyncPriceAndCount(_Product As ProductBatchPriceAndCount) As Task(Of ProductBatch)
        Try
            ' Converting to a JObject, rather than serializing straight to text, lets fields be
            ' removed before sending.
            Dim _JsonObject As JObject = JObject.FromObject(_Product)
            If NotUpdateAttribute Then
                If _JsonObject("update") IsNot Nothing Then
                    ' Each entry in the update array loses its attributes and default_attributes
                    ' keys, so the store keeps its current attribute data while the other fields
                    ' change; any other top-level arrays are sent unchanged.
                    For Each i As JToken In _JsonObject("update")
                        CType(i, JObject).Remove("attributes")
                        CType(i, JObject).Remove("default_attributes")
                    Next
                End If
            End If
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()
                Using content = New StringContent(_JsonObject.ToString(Formatting.None))
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")

                    ' Both the response headers and the body read are awaited.
                    Using result = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If result.IsSuccessStatusCode Then
                            Dim resultString = Await result.Content.ReadAsStringAsync()
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(resultString)
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return Nothing

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Calls a custom site route without credentials and reads its plain-text body as a Boolean.
    ''' </summary>
    Private Shared Async Function Delete_Rolebased_Transient() As Task(Of Boolean)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()

                Using result = Await client.GetAsync(New Uri(SiteName & "/wp-json/CYVOVO/v1/delete_rolebased_transient"))
                    If result.IsSuccessStatusCode Then
                        Dim resultString = Await result.Content.ReadAsStringAsync()
                        ' CBool accepts bodies such as "true" or "False"; any other text throws,
                        ' and the Catch turns that into False.
                        Return CBool(resultString)
                    End If
                End Using

            End Using
        Catch ex As Exception
            ' Nothing converted to Boolean is False, so a failure and a false reply look the same
            ' to callers.
            Return Nothing

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Follows the same flow as the category sync but sends the price-and-count payload as is,
    ''' without removing attributes, and reads the reply as a ProductBatch.
    ''' </summary>
    Public Shared Async Function _SyncJustPriceAndCount(_Product As ProductBatchJustPriceAndCount) As Task(Of ProductBatch)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()
                Using content = New StringContent(JsonConvert.SerializeObject(_Product))
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")

                    Using result = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        ' A 4xx or 5xx reply skips reading the body and falls through to the final
                        ' Return Nothing.
                        If result.IsSuccessStatusCode Then
                            Dim resultString = Await result.Content.ReadAsStringAsync()
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(resultString)
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return Nothing

        End Try
        Return Nothing


    End Function

End Class
End Namespace
