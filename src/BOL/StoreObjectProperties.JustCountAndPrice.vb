' Three shared async functions send product batches to the same
' "/wp-json/wc/<WoVer>/products/batch/" route and parse the reply into a ProductBatch. Each one
' serializes its argument to JSON and posts it with the consumer key and secret in the query
' string. The site address, API version segment and credentials come from the shared members
' SiteName, WoVer, WoUser and WoPass, which must be set before any call. When SiteProtocol is
' "HTTPS", each call first changes process-wide ServicePointManager settings. The three bodies are
' identical apart from the parameter type, so a change to one usually belongs in all three.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Namespace BOL
Partial Public Class StoreObjectProperties

#Region "Import volume sync"
    ''' <summary>
    ''' The result is Nothing on a non-success status or on any exception, so callers cannot tell
    ''' which failure happened.
    ''' </summary>
    Public Shared Async Function _SyncJustCount(_Product As ProductBatchJustCount) As Task(Of ProductBatch)

        Try
            ' These ServicePointManager settings apply to every later connection in the process,
            ' not just this request.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            ' A new HttpClient is created and disposed on each call.
            Using _Client = New Net.Http.HttpClient

                Using c2 = New Net.Http.StringContent(JsonConvert.SerializeObject(_Product))

                    ' StringContent would otherwise send a text/plain content type; this replaces
                    ' it so the endpoint reads the body as JSON.
                    c2.Headers.ContentType = _
                                      New Net.Http.Headers.MediaTypeHeaderValue("application/json")

                    Using Response = Await _Client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), c2)
                        If Response.IsSuccessStatusCode = True Then
                            Dim newpost As String = Await Response.Content.ReadAsStringAsync
                            ' The reply is always parsed as ProductBatch, whatever type was sent.
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(newpost)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using

            End Using

        Catch aex As Exception
            ' The exception is discarded, so the caller only sees Nothing.
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Uses the same steps and endpoint as _SyncJustCount; only the serialized parameter type
    ''' differs.
    ''' </summary>
    Public Shared Async Function _SyncJustPrice(_Product As ProductBatchJustPrice) As Task(Of ProductBatch)

        Try

            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using _Client = New Net.Http.HttpClient

                Using c2 = New Net.Http.StringContent(JsonConvert.SerializeObject(_Product))

                    c2.Headers.ContentType = _
                                      New Net.Http.Headers.MediaTypeHeaderValue("application/json")

                    Using Response = Await _Client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), c2)
                        If Response.IsSuccessStatusCode = True Then
                            Dim newpost As String = Await Response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(newpost)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using

            End Using

        Catch aex As Exception
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Posts to the same batch route as the two functions above. Whatever this call does on the
    ''' server depends only on the contents of the ProductBatch passed in.
    ''' </summary>
    Public Shared Async Function _SyncProductDelete(_Product As ProductBatch) As Task(Of ProductBatch)

        Try

            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using _Client = New Net.Http.HttpClient

                Using c2 = New Net.Http.StringContent(JsonConvert.SerializeObject(_Product))

                    c2.Headers.ContentType = _
                                      New Net.Http.Headers.MediaTypeHeaderValue("application/json")

                    Using Response = Await _Client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), c2)
                        If Response.IsSuccessStatusCode = True Then
                            Dim newpost As String = Await Response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of ProductBatch)(newpost)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using

            End Using


        Catch aex As Exception
            ' As in the other two functions, any failure is reported only as Nothing.
            Return Nothing

        End Try


    End Function

#End Region


End Class
End Namespace
