' Synchronises product tags and reads products and product totals through the shop's REST API
' under /wp-json/wc/, building every URL from the shared settings SiteName and WoVer and passing
' WoUser and WoPass as the consumer_key and consumer_secret query parameters. Each method follows
' the same path: it adjusts ServicePointManager when SiteProtocol is "HTTPS", opens a new
' HttpClient, sends one request (or one per page), and deserializes the JSON reply. Failures come
' back as Nothing rather than as exceptions, so callers must check for Nothing.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
Partial Public Class StoreObjectProperties

    ''' <summary>
    ''' Sends one batch request for tags and returns the server's batch result, or Nothing when the
    ''' status code is not a success or anything throws.
    ''' </summary>
    Public Shared Async Function SyncTag(_ProductTagPropertiesBatch As ProductTagPropertiesBatch) As Task(Of ProductTagPropertiesBatchResult)


        Try

            Dim newProductObject As JObject = JObject.FromObject(_ProductTagPropertiesBatch)

            If Not newProductObject("create") Is Nothing Then
                ' Only the entries under "create" are changed; any other part of the batch is sent
                ' exactly as serialized.
                For Each p In newProductObject("create")

                    ' Stripping "id" from each entry to be created means the JSON sent for those
                    ' entries carries no id field.
                    CType(p, JObject).Remove("id")

                Next
            End If

            ' ServicePointManager settings are process-wide, so this also pins TLS 1.2 and the
            ' connection limit for every later request the application makes, not just this one.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using Client = New Net.Http.HttpClient
                Using Content = New Net.Http.StringContent(JsonConvert.SerializeObject(newProductObject))
                    Content.Headers.ContentType = New Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    Using postResponse = Await Client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/tags/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), Content)
                        If postResponse.IsSuccessStatusCode Then
                            Dim Contentstring As String = Await postResponse.Content.ReadAsStringAsync()
                            Return JsonConvert.DeserializeObject(Of ProductTagPropertiesBatchResult)(Contentstring)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Unlike the other methods, a failure here is also shown to the user before Nothing is
            ' returned.
            MessageBox.Show(ex.Message)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Reads the whole product list page by page and returns the combined list, or Nothing if any
    ''' page fails, discarding the pages already gathered.
    ''' </summary>
    Public Shared Async Function SyncGetProductList(PackedSize As Integer) As Task(Of List(Of Product))
        Dim result As New List(Of Product)
        Dim Outresult As New List(Of Product)
        Dim OutPage = 1
        Dim [exIt] As Boolean = True
        If SiteProtocol = "HTTPS" Then
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        End If
        Try
            ' The loop ends only when a page comes back empty, so the last request always returns
            ' no products.
            While [exIt]
                Using Client = New Net.Http.HttpClient
                    Using getResponse = Await Client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/products/?per_page=" & PackedSize & "&page=" & OutPage & "&consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                        If getResponse.IsSuccessStatusCode Then
                            Dim Contentstring As String = Await getResponse.Content.ReadAsStringAsync()
                            result = JsonConvert.DeserializeObject(Of List(Of Product))(Contentstring)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using

                ' Example: with 45 products and PackedSize 20, pages 1 to 3 return 20, 20 and 5
                ' items, page 4 returns none, and 45 products are returned after four requests.
                If result.Count > 0 Then
                    Outresult.AddRange(result)
                    OutPage += 1
                Else
                    [exIt] = False
                End If
            End While

        Catch ex As Exception
            ' Unlike SyncTag, errors here are swallowed silently and reported only as Nothing.
            Return Nothing
        Finally
            result = Nothing
            [exIt] = Nothing
            OutPage = Nothing
        End Try

        Return Outresult

    End Function

    ''' <summary>
    ''' Reads a single page so the caller controls paging; a page past the end yields an empty list
    ''' rather than Nothing.
    ''' </summary>
    Public Shared Async Function SyncGetProductList(PackedSize As Integer, Page As Integer) As Task(Of List(Of Product))
        If SiteProtocol = "HTTPS" Then
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        End If
        Try
            Using Client = New Net.Http.HttpClient
                Using getResponse = Await Client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/products/?per_page=" & PackedSize & "&page=" & Page & "&consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If getResponse.IsSuccessStatusCode Then
                        Dim Contentstring As String = Await getResponse.Content.ReadAsStringAsync()
                        Return JsonConvert.DeserializeObject(Of List(Of Product))(Contentstring)
                    End If
                End Using

            End Using
            ' Reached only when the status code is not a success.
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches the product totals report as a list, returning Nothing on a failed status or any
    ''' exception.
    ''' </summary>
    Public Shared Async Function SyncGetProducCount() As Task(Of List(Of ProductsTotalsProperties))

        If SiteProtocol = "HTTPS" Then
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        End If

        Try
            Using Client = New Net.Http.HttpClient
                Using getResponse = Await Client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/reports/products/totals/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If getResponse.IsSuccessStatusCode Then
                        Return JsonConvert.DeserializeObject(Of List(Of ProductsTotalsProperties))(Await getResponse.Content.ReadAsStringAsync())
                    End If
                End Using
            End Using
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
End Namespace
