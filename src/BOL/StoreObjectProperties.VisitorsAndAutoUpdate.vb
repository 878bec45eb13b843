' Connects to the configured site over HTTP to fetch product categories, push a visitor list, and
' pull visitors back, and also runs a guarded store refresh. Each remote method first sets
' process-wide ServicePointManager options when SiteProtocol is "HTTPS", then opens a new
' HttpClient and reads the JSON body with Newtonsoft.Json. A non-success status or a thrown
' exception ends in Nothing or False, so callers must check the result. AutoUpdateStore uses the
' shared PublicFunction.StoreUpdatingTime flag so that a trigger arriving while a refresh is
' running is skipped.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Http

Namespace BOL
Partial Public Class StoreObjectProperties

    Public Shared Async Function SyncGetCategory() As Task(Of CategoryBatch)   'دریافت گروه های کالا از سایت وردپرس
        Try
            ' The comparison is case-sensitive, so "https" skips this block. The settings apply to
            ' the whole process, not just this client.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                ' This route authenticates with WoUser and WoPass as query parameters, while the
                ' visitor routes below send WpUser and WpPass as headers.
                Using response As HttpResponseMessage = Await client.GetAsync($"{SiteName}/wp-json/wc/{WoVer}/products/categories/?consumer_key={WoUser}&consumer_secret={WoPass}")
                    If (response.IsSuccessStatusCode) Then
                        Dim CategoryBatch As String = Await response.Content.ReadAsStringAsync
                        ' A body of literal null deserializes to Nothing, which looks the same to
                        ' the caller as a failed request.
                        Return JsonConvert.DeserializeObject(Of CategoryBatch)(CategoryBatch)
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
        ' Reached after a non-success status or any exception, since the Catch block is empty.
        Return Nothing
    End Function
    Public Shared Async Function SyncVisitors(_Visitors As List(Of VisitorItem)) As Task(Of Boolean)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            ' Wrapping the list makes the posted JSON an object holding the list under its
            ' visitors property, not a bare array.
            Dim syncRequest As New VisitorSyncRequest With {.visitors = _Visitors}

            Using client As New HttpClient
                client.DefaultRequestHeaders.Add("X-Cyvovo-Username", WpUser)
                client.DefaultRequestHeaders.Add("X-Cyvovo-Password", WpPass)
                Using _Content As HttpContent = New StringContent(JsonConvert.SerializeObject(syncRequest), System.Text.Encoding.UTF8, "application/json")
                    Using Response As HttpResponseMessage = Await client.PostAsync(New Uri($"{SiteName}/wp-json/cyvovo/v1/visitors/sync"), _Content)
                        If Response.IsSuccessStatusCode Then
                            Dim productResult As String = Await Response.Content.ReadAsStringAsync
                            Dim jsonObject As JObject = JsonConvert.DeserializeObject(Of JObject)(productResult)
                            If Not jsonObject Is Nothing Then
                                ' Returns True only when the reply has a "success" key whose value
                                ' converts to true. A missing key returns False. A value that
                                ' cannot convert throws, and the Catch then leads to False.
                                If Not jsonObject("success") Is Nothing AndAlso jsonObject("success").Value(Of Boolean)() Then
                                    Return True
                                Else
                                    Return False
                                End If
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    End Using
                End Using
            End Using

        Catch ex As Exception
        End Try
        ' Only thrown exceptions reach this line, because every other branch returns earlier.
        Return False
    End Function



    Public Shared Async Function SyncGetVisitors() As Task(Of VisitorGetResponse)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient
                client.DefaultRequestHeaders.Add("X-Cyvovo-Username", WpUser)
                client.DefaultRequestHeaders.Add("X-Cyvovo-Password", WpPass)
                Using Response As HttpResponseMessage = Await client.GetAsync(New Uri($"{SiteName}/wp-json/cyvovo/v1/visitors"))
                    If Response.IsSuccessStatusCode Then
                        Dim visitorsResult As String = Await Response.Content.ReadAsStringAsync
                        ' The caller gets Nothing both here, for a null body, and after a failed
                        ' request.
                        Return JsonConvert.DeserializeObject(Of VisitorGetResponse)(visitorsResult)
                    Else
                        Return Nothing
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Async Sub cannot be awaited, so callers start the refresh and continue without waiting. The
    ''' flag is cleared only after UpdatePriceAndCount completes.
    ''' </summary>
    Private Shared Async Sub AutoUpdateStore()
        If Not PublicFunction.StoreUpdatingTime Then
            PublicFunction.StoreUpdatingTime = True
            Await UpdatePriceAndCount(PublicFunction.StoreAutoUpdateAll, Nothing)
            PublicFunction.StoreUpdatingTime = False
        End If
    End Sub

End Class
End Namespace
