' Sends product changes to the store's REST API and reads back the results, using connection
' settings (site address, API version, key, secret, protocol) shared across the class.
' _SyncProduct posts a create or update batch, optionally stripping attribute data first and
' cutting a script block out of the reply before parsing. _SyncProductForDelete posts a delete
' batch unchanged. _SyncProductForDelete1 looks up a product by SKU, then deletes the first match
' by its id. Every method catches all exceptions and reports failure as Nothing or False instead
' of throwing.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
Partial Public Class StoreObjectProperties



    ''' <summary>
    ''' Returns the server's parsed batch reply, or Nothing on a non-success status, an unparsable
    ''' reply or any exception.
    ''' </summary>
    Public Shared Async Function _SyncProduct(ByVal _Product As ProductBatch) As Task(Of ProductBatch)
        Try
            ' Converting to a JObject lets members be removed from the outgoing JSON without
            ' changing the caller's ProductBatch.
            Dim Props = JObject.FromObject(_Product)
            'Delete Attributes If NotUpdateAttribute
            If NotUpdateAttribute Then
                ' Each element of the update array loses attributes and default_attributes, so
                ' attribute values already on the store are not overwritten; other arrays are not
                ' touched.
                If Props("update") IsNot Nothing Then
                    For Each c In Props("update")
                        CType(c, JObject).Remove("attributes")
                        CType(c, JObject).Remove("default_attributes")
                    Next
                End If
            End If
            ' ServicePointManager settings are process-wide, so TLS 1.2 and the connection limit
            ' set here also apply to every later request in the process.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999

            End If
            Using client = New HttpClient
                Using content = New StringContent(Props.ToString(Formatting.None))
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    Using response = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim ApiResponse = Await response.Content.ReadAsStringAsync
                            ' Scanning runs only when both tags appear; the length check ensures
                            ' at least one full opening tag fits.
                            If ApiResponse.Contains("<script>") And ApiResponse.Contains("</script>") And ApiResponse.Length > 8 Then
                                Dim Script1 = -1
                                Dim Script2 = -1
                                ' The scan keeps the last opening tag seen before the first
                                ' closing tag, then stops. For "<script>x</script>{}", Script1 is
                                ' 0 and the closing tag starts at 9, so Script2 is 18; removing 18
                                ' characters leaves "{}".
                                For w = 0 To ApiResponse.Length - 1
                                    If ApiResponse(w) = "<" And ApiResponse(w + 1) = "s" And ApiResponse(w + 2) = "c" And ApiResponse(w + 3) = "r" And ApiResponse(w + 4) = "i" And ApiResponse(w + 5) = "p" And ApiResponse(w + 6) = "t" And ApiResponse(w + 7) = ">" Then
                                        Script1 = w
                                    ElseIf ApiResponse(w) = "<" And ApiResponse(w + 1) = "/" And ApiResponse(w + 2) = "s" And ApiResponse(w + 3) = "c" And ApiResponse(w + 4) = "r" And ApiResponse(w + 5) = "i" And ApiResponse(w + 6) = "p" And ApiResponse(w + 7) = "t" And ApiResponse(w + 8) = ">" Then
                                        Script2 = w + 9
                                        Exit For
                                    End If
                                Next
                                ' If a closing tag appears with no opening tag before it, Script1
                                ' stays -1 and the reply is parsed unchanged.
                                If Script1 <> -1 And Script2 <> -1 Then
                                    ApiResponse = ApiResponse.Remove(Script1, Script2 - Script1)
                                End If
                            End If
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(ApiResponse)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Serializes the delete batch directly, with no attribute stripping or script removal, and
    ''' parses the reply as a ProductBatch; any failure gives Nothing.
    ''' </summary>
    Public Shared Async Function _SyncProductForDelete(ByVal _CategoryBatch As ProductBatchForDelete) As Task(Of ProductBatch)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999

            End If
            Using client = New HttpClient
                Using content = New StringContent(JsonConvert.SerializeObject(_CategoryBatch))
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    Using response = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim ApiResponse = Await response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(ApiResponse)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Two-step delete: a GET filtered by a SKU equal to IdKala, then a DELETE of the first product
    ''' returned, by its id. Returns True only when a match exists and both requests succeed.
    ''' </summary>
    Public Shared Async Function _SyncProductForDelete1(ByVal IdKala As Integer) As Task(Of Boolean)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999

            End If
            Using client = New HttpClient
                Using response = Await client.GetAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/?sku=" & IdKala & "&consumer_key=" & WoUser & "&consumer_secret=" & WoPass))
                    If response.IsSuccessStatusCode Then
                        Dim ApiResponse = Await response.Content.ReadAsStringAsync
                        Dim ListKoopon = JsonConvert.DeserializeObject(Of List(Of Product))(ApiResponse)
                        ' An empty search result means no product has that SKU, reported as False.
                        If ListKoopon.Count > 0 Then
                            Using client1 = New HttpClient
                                ' Only the first match is deleted; any other products sharing the
                                ' SKU are left in place.
                                Using response1 = Await client1.DeleteAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/" & ListKoopon(0).id & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass))
                                    If response1.IsSuccessStatusCode Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                End Using
                            End Using
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try

    End Function
End Class

End Namespace
