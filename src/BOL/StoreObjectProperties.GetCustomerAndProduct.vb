' Fetches WooCommerce REST resources for customers and products and deserializes the JSON with
' Json.NET. Each public method builds its URL from the shared SiteName, WoVer, WoUser and WoPass
' values, passes the consumer key and secret in the query string, and uses its own HttpClient. The
' single-item methods read one response. The list methods hand their URL to GetAllPages, which
' walks page numbers until a page comes back empty. Every public method turns an exception or a
' failed status into Nothing, so callers must check for it.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json

Namespace BOL

Partial Public Class StoreObjectProperties
    ''' <summary>
    ''' The attribute makes the debugger step over this method instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Shared Async Function SyncGetCustomer(ByVal Id As String) As Task(Of CustomerProperties)
        Try
            ' These ServicePointManager settings apply to the whole process, so they also affect
            ' every connection opened afterwards, not only this request.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Using Response = Await client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/customers/" & Id & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    ' On a non-success status the Using blocks close and the function ends without
                    ' a Return, so its result is Nothing, the same as when an exception is caught.
                    If Response.IsSuccessStatusCode Then
                        Dim responseContent = Await Response.Content.ReadAsStringAsync()
                        Return JsonConvert.DeserializeObject(Of CustomerProperties)(responseContent)
                    End If
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    <System.Diagnostics.DebuggerStepThrough()>
    Public Shared Async Function SyncGetAllCustomer() As Task(Of List(Of CustomerProperties))
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                ' Awaiting inside the Using keeps the client alive until every page has been read,
                ' and disposes it only after GetAllPages finishes.
                Return Await GetAllPages(Of CustomerProperties)(client, SiteName & "/wp-json/wc/" & WoVer & "/customers/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Product
    <System.Diagnostics.DebuggerStepThrough()>
    Public Shared Async Function SyncGetProduct(ByVal Id As String) As Task(Of Product)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Using Response = Await client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/products/" & Id & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If Response.IsSuccessStatusCode Then
                        Dim responseContent = Await Response.Content.ReadAsStringAsync()
                        Return JsonConvert.DeserializeObject(Of Product)(responseContent)
                    End If
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    <System.Diagnostics.DebuggerStepThrough()>
    Public Shared Async Function SyncGetProductVariations(ByVal _Pr As String) As Task(Of List(Of ProductVariationPropertiesUpdate))
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Return Await GetAllPages(Of ProductVariationPropertiesUpdate)(client, SiteName & "/wp-json/wc/" & WoVer & "/products/" & _Pr & "/variations/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Requests Url's pages one after another until the API returns an empty page, and returns
    ''' all their items. A failed page gives Nothing.
    ''' </summary>
    Private Shared Async Function GetAllPages(Of T)(ByVal client As HttpClient, ByVal Url As String) As Task(Of List(Of T))
        Dim allItems As New List(Of T)
        Dim page As Integer = 1
        Do
            ' Url already carries a query string, so the page number is appended with an
            ' ampersand.
            Using Response = Await client.GetAsync(Url & "&page=" & page)
                ' A failure on any page discards the pages already collected.
                If Not Response.IsSuccessStatusCode Then
                    Return Nothing
                End If
                Dim responseContent = Await Response.Content.ReadAsStringAsync()
                Dim pageItems = JsonConvert.DeserializeObject(Of List(Of T))(responseContent)
                ' For example, pages 1 and 2 with 10 items each, then an empty page 3, give 20
                ' items after three requests.
                If pageItems Is Nothing OrElse pageItems.Count = 0 Then
                    Return allItems
                End If
                allItems.AddRange(pageItems)
            End Using
            ' No page limit exists, so the loop ends only on an empty page, a failed status or an
            ' exception. An exception propagates to the calling method's Try, which returns
            ' Nothing.
            page += 1
        Loop
    End Function
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Product
End Class

End Namespace
