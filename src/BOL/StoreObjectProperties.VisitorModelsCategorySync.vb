' Defines small data classes for price-only updates, product totals, system-status tool replies
' and visitor sync, plus three shared async calls to the store's REST API. Each call sets
' process-wide ServicePointManager options when SiteProtocol is "HTTPS" and builds its URL from
' the shared SiteName, WoVer, WoUser and WoPass. It then sends one request through a new
' HttpClient and deserializes the reply. Failures come back as False or Nothing rather than as
' exceptions, so callers must check the result.
Imports Bytescout.BarCode
Imports BCSApi.waveApi
Imports System.Linq
Imports System.Net
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Namespace BOL
Partial Public Class StoreObjectProperties

    Public Class ProductBatchJustUpdatePrice
        Public Property id As Integer
        Public Property regular_price As String
        Public Property DGVIndex As Integer
    End Class
    Public Class ProductsTotalsProperties
        Public Property slug As String
        Public Property name As String
        Public Property total As String
    End Class
    ''' <summary>
    ''' Shape of a system-status tool reply; clear_transients reads only success from it.
    ''' </summary>
    Public Class Systemstatustoolproperties
        Public Property id As String
        Public Property name As String
        Public Property action As String
        Public Property description As String
        Public Property success As Boolean
        Public Property message As String
        Public Property confirm As Boolean
    End Class

    ' کلاس مربوط به همگام‌سازی بازدیدکنندگان: درخواست [id, name]
    Public Class VisitorItem
        Public Property id As Integer
        Public Property name As String
    End Class

    Public Class VisitorSyncRequest
        Public Property visitors As List(Of VisitorItem)
    End Class

    ''' <summary>
    ''' JSON is matched by property name, so visitor_id and visitor_name must match the server's
    ''' reply keys, which differ from the id and name used in VisitorItem.
    ''' </summary>
    Public Class VisitorGetResponse
        Public Property success As Boolean
        Public Property visitors As List(Of VisitorItemResponse)
    End Class

    Public Class VisitorItemResponse
        Public Property visitor_id As Integer
        Public Property visitor_name As String
    End Class


    ''' <summary>
    ''' True only means the clear-transients tool answered with a success status and reported success.
    ''' Any exception, network errors included, gives False.
    ''' </summary>
    Public Shared Async Function clear_transients() As Task(Of Boolean)
        Try
            ' ServicePointManager settings are global to the process and stay in effect after this
            ' call; for any other SiteProtocol value, whatever settings are already in place
            ' apply.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                ' Sends a PUT with an empty body. The credentials go as query parameters joined
                ' without encoding, so their values must already be URL-safe.
                Using response As HttpResponseMessage = Await client.PutAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/system_status/tools/clear_transients" & "?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), New StringContent(String.Empty))
                    If response.IsSuccessStatusCode Then
                        Dim json As String = Await response.Content.ReadAsStringAsync
                        ' Parsing runs before the result is returned, so a body that is not a JSON
                        ' tool reply throws and ends in False.
                        Dim data = JsonConvert.DeserializeObject(Of Systemstatustoolproperties)(json)
                        ' A body that deserializes to Nothing, such as the literal null, also
                        ' gives False.
                        Return data IsNot Nothing AndAlso data.success
                    Else
                        Return False
                    End If
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Serializes the batch unchanged and posts it to the category batch endpoint. On a success
    ''' status it returns the parsed reply. A non-success status or any exception, including a parse
    ''' error, gives Nothing.
    ''' </summary>
    Public Shared Async Function _SyncCategoryForDelete(_CategoryBatch As CategoryBatchForDelete) As Task(Of CategoryBatch)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Using content As HttpContent = New StringContent(JsonConvert.SerializeObject(_CategoryBatch))
                    content.Headers.ContentType = New Headers.MediaTypeHeaderValue("application/json")
                    Using response As HttpResponseMessage = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/categories/batch/" & "?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim json As String = Await response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of CategoryBatch)(json)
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

    Public Shared Async Function _SyncCategory(_CategoryBatch As CategoryBatch) As Task(Of CategoryBatch)
        Try
            ' The batch is turned into a JObject so keys can be removed before sending; the
            ' removals act on this JObject, not on _CategoryBatch.
            Dim _jCategoryBatch As JObject = JObject.FromObject(_CategoryBatch)
            ' The IsNot Nothing check covers a missing key. Each create entry is cast to JObject,
            ' so an entry that is not a JSON object throws, and the method returns Nothing.
            If _jCategoryBatch("create") IsNot Nothing Then
                ' Iterate through the "create" array
                For Each itm In _jCategoryBatch("create")
                    ' Remove the "id" key from each item
                    DirectCast(itm, JObject).Remove("id")
                Next
            End If

            ' Only create entries lose their id; any other lists in the batch are sent with their
            ' ids intact.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                ' Formatting.None sends compact JSON; the body carries the same keys as the
                ' serialized batch minus the removed ids.
                Using content As HttpContent = New StringContent(_jCategoryBatch.ToString(Newtonsoft.Json.Formatting.None))
                    content.Headers.ContentType = New Headers.MediaTypeHeaderValue("application/json")
                    Using response As HttpResponseMessage = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/categories/batch/" & "?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        ' Same result rule as _SyncCategoryForDelete: the parsed CategoryBatch on
                        ' a success status, Nothing otherwise.
                        If response.IsSuccessStatusCode Then
                            Dim json As String = Await response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of CategoryBatch)(json)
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

End Class
End Namespace
