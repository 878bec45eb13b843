' Calls the WooCommerce REST API to delete or update an order, read the store's reported version,
' and fetch a product's variations. Each method builds its URL from the site address, the API
' version segment and the key/secret pair, which travel as query-string parameters. Each call
' opens a fresh HttpClient. When the protocol value is "HTTPS", each method first switches the
' process-wide ServicePointManager to TLS 1.2 before sending. Failures become return values
' instead of exceptions: False, an empty string or Nothing, with exceptions passed to
' PublicFunction.GetError everywhere except the variations fetch.
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
Partial Public Class StoreObjectProperties

    ''' <summary>
    ''' Sends an HTTP DELETE to the order's endpoint and decides the result from the status code
    ''' alone: any 2xx status gives True, any other gives False.
    ''' </summary>
    Public Shared Async Function SyncDeleteOrder(IdOrder As String) As Task(Of Boolean)
        Try
            ' These ServicePointManager settings are global to the process, so they also apply to
            ' every later request, not only this one; for any other protocol value they are left
            ' unchanged.
            If SiteProtocol = "HTTPS" Then
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()

                Using response = Await client.DeleteAsync(SiteName & "/wp-json/wc/" & WoVer & "/orders/" & IdOrder & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If response.IsSuccessStatusCode Then
                        Dim responseBody = Await response.Content.ReadAsStringAsync()
                        Return True
                    Else
                        Return False
                    End If
                End Using

            End Using

        Catch ex As Exception
            ' Logs the message and stack trace under this class and method name, then turns the
            ' exception into False so callers only need to test the Boolean.
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "StoreObjectProperties", "SyncDeleteOrder")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sends an HTTP PUT to the same order endpoint the delete uses, with success judged only by
    ''' the status code.
    ''' </summary>
    Public Shared Async Function SyncUpdateOrder(IdOrder As String, NewStatus As OrderUpdateStatus) As Task(Of Boolean)
        Try
            If SiteProtocol = "HTTPS" Then
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()
                ' NewStatus is serialized whole as the JSON body, so its property names become the
                ' order fields the PUT changes; the explicit content type lets the API read the
                ' body as JSON.
                Using httpContent As HttpContent = New StringContent(JsonConvert.SerializeObject(NewStatus))
                    httpContent.Headers.ContentType = New MediaTypeHeaderValue("application/json")

                    Using response = Await client.PutAsync(
                                            New Uri(SiteName & "/wp-json/wc/" & WoVer & "/orders/" & IdOrder & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), httpContent)
                        If response.IsSuccessStatusCode Then
                            Dim responseBody = Await response.Content.ReadAsStringAsync()
                            Return True
                        Else
                            Return False
                        End If
                    End Using
                End Using
            End Using

        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "StoreObjectProperties", "SyncUpdateOrder")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' These parameters shadow the class-level site name, credentials, version and protocol, so the
    ''' caller can query a store with values other than the shared ones.
    ''' </summary>
    Public Shared Async Function SyncGetSettings(SiteName As String, WoUser As String, WoPass As String, WoVer As String, SiteProtocol As String) As Task(Of String)
        Try
            If SiteProtocol = "HTTPS" Then
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()

                Using response = Await client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/system_status/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If response.IsSuccessStatusCode Then
                        Dim responseBody = Await response.Content.ReadAsStringAsync()

                        Dim json = JObject.Parse(responseBody)
                        ' Reads environment.version from the system status JSON; if either
                        ' property is missing, the indexer yields Nothing and ToString throws,
                        ' which the Catch turns into an empty string.
                        Return json("environment")("version").ToString()

                    Else
                        ' On a non-success status, the request description, including its method
                        ' and URL, is shown in a message box before the method returns an empty
                        ' string.
                        MessageBox.Show(response.RequestMessage.ToString(), "خطا در اتصال به ووکامرس", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return ""
                    End If
                End Using
            End Using
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "StoreObjectProperties", "SyncGetSettings")
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Requests the variations list of the given product id and deserializes the body into
    ''' ProductVariationPropertiesUpdate.
    ''' </summary>
    Public Shared Async Function SyncGetProductTest(id As String) As Task(Of ProductVariationPropertiesUpdate)
        Try

            If SiteProtocol = "HTTPS" Then
                Net.ServicePointManager.Expect100Continue = True
                Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using client As New HttpClient()

                Using response = Await client.GetAsync(
                    SiteName & "/wp-json/wc/" & WoVer & "/products/" & id & "/variations/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If response.IsSuccessStatusCode Then
                        Dim responseBody = Await response.Content.ReadAsStringAsync()

                        Return JsonConvert.DeserializeObject(Of ProductVariationPropertiesUpdate)(responseBody)

                    End If
                End Using
            End Using
            ' Reached on a non-success status; callers must handle Nothing, which is also returned
            ' without logging when any exception occurs.
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class

End Namespace
