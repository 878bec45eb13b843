' Pushes product variation images, attribute batches, attribute term batches and customer roles to
' a remote site's REST endpoints. Each shared method follows the same path. It first sets
' process-wide ServicePointManager options when SiteProtocol equals "HTTPS". It then serializes
' its argument to JSON with Newtonsoft.Json, POSTs it, and either reports success or deserializes
' the reply. URLs are built from the shared SiteName and, for the product endpoints, WoVer, WoUser
' and WoPass, so these must hold values before any call. No method lets an exception escape:
' failures become False or Nothing.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Http
Imports Bytescout.BarCode
Imports ClosedXML
Imports Newtonsoft.Json

Namespace BOL
Partial Public Class StoreObjectProperties

    ''' <summary>
    ''' Sends the variation image batch for one product and returns True only when the status code
    ''' is in the 2xx range; the response body is not read.
    ''' </summary>
    Public Shared Async Function Sync_Product_Var_Image(productId As Integer, productVariationPropertiesImage As ProductVariationPropertiesBatchImage) As Threading.Tasks.Task(Of Boolean)
        Try
            ' The comparison is case-sensitive, so "https" skips this block. ServicePointManager
            ' settings are process-wide and stay in force for later requests made anywhere in the
            ' program. Assigning SecurityProtocol replaces the enabled protocols with TLS 1.2
            ' alone rather than adding it.
            If SiteProtocol = "HTTPS" Then
                System.Net.ServicePointManager.Expect100Continue = True
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                System.Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If
            ' A new HttpClient is made per call, and the nested Using blocks dispose the content
            ' and response before the method returns.
            Using _HttpClient As New HttpClient()
                'Using…content.Headers… for POST & PUT methods or other methods which having the body to send data
                Using content As HttpContent = New StringContent(JsonConvert.SerializeObject(productVariationPropertiesImage))
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    ' productId is concatenated as decimal text, so 42 gives
                    ' .../products/42/variations/batch/ followed by the key and secret query
                    ' parameters. A malformed SiteName makes New Uri throw, which the Catch turns
                    ' into False.
                    Using response = Await _HttpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/" & productId & "/variations/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Return True
                        Else
                            Return False
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Network failures, timeouts and URI errors all land here, so a caller sees the same
            ' False as for a rejected request.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Posts an attribute batch and returns the reply parsed into
    ''' ProductAttributePropertiesBatchResult. It returns Nothing on a non-success status or any
    ''' exception, so callers must check for Nothing before use.
    ''' </summary>
    Public Shared Async Function SyncAtr(_ProductAttributePropertiesbatch As ProductAttributePropertiesBatch) As Threading.Tasks.Task(Of ProductAttributePropertiesBatchResult)
        Try
            If SiteProtocol = "HTTPS" Then
                System.Net.ServicePointManager.Expect100Continue = True
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                System.Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using _HttpClient As New HttpClient()
                Dim httpRequestMessage As String = JsonConvert.SerializeObject(_ProductAttributePropertiesbatch)
                'Using…content.Headers… for POST & PUT methods or other methods which having the body to send data
                Using content As HttpContent = New StringContent(httpRequestMessage)
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    Using response = Await _HttpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/attributes/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim responseString = Await response.Content.ReadAsStringAsync()
                            ' DeserializeObject maps JSON properties onto the result type by name.
                            ' Fields absent from the reply keep their defaults, and an unparsable
                            ' body throws into the Catch.
                            Return JsonConvert.DeserializeObject(Of ProductAttributePropertiesBatchResult)(responseString)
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
    ''' The reply is parsed back into the same ProductAttributeTermPropertiesBatch type that was
    ''' sent, or Nothing on failure.
    ''' </summary>
    Public Shared Async Function SyncAtr_Term(IdAtr As String, _CategoryBatchName As ProductAttributeTermPropertiesBatch) As Threading.Tasks.Task(Of ProductAttributeTermPropertiesBatch)
        Try
            If SiteProtocol = "HTTPS" Then
                System.Net.ServicePointManager.Expect100Continue = True
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                System.Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using _HttpClient As New HttpClient()
                Dim httpRequestMessage As String = JsonConvert.SerializeObject(_CategoryBatchName)
                'Using…content.Headers… for POST & PUT methods or other methods which having the body to send data
                Using content As HttpContent = New StringContent(httpRequestMessage)
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    ' IdAtr is inserted into the path unchanged, so "3" yields
                    ' /products/attributes/3/terms/batch/ and selects the attribute whose terms
                    ' the batch changes.
                    Using response = Await _HttpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/attributes/" & IdAtr & "/terms/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim responseString = Await response.Content.ReadAsStringAsync()
                            Return JsonConvert.DeserializeObject(Of ProductAttributeTermPropertiesBatch)(responseString)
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
    ''' Posts one role and returns the reply parsed as CustomerRoles, or Nothing on a non-success
    ''' status or exception.
    ''' </summary>
    Public Shared Async Function SyncCustomer_Role(Role As CustomerRoles) As Threading.Tasks.Task(Of CustomerRoles)
        Try
            If SiteProtocol = "HTTPS" Then
                System.Net.ServicePointManager.Expect100Continue = True
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
                System.Net.ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using _HttpClient As New HttpClient()
                Dim httpRequestMessage As String = JsonConvert.SerializeObject(Role)
                'Using…content.Headers… for POST & PUT methods or other methods which having the body to send data
                Using content As HttpContent = New StringContent(httpRequestMessage)
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    ' Unlike the product endpoints, this URL carries no consumer key or secret and
                    ' does not use WoVer; only SiteName shapes it.
                    Using response = Await _HttpClient.PostAsync(New Uri(SiteName & "/wp-json/cyvovo/v1/roles/"), content)
                        If response.IsSuccessStatusCode Then
                            Dim responseString = Await response.Content.ReadAsStringAsync()
                            Return JsonConvert.DeserializeObject(Of CustomerRoles)(responseString)
                        Else
                            Return Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' An exception while sending or deserializing ends here, giving the same Nothing as a
            ' rejected request.
            Return Nothing
        End Try
    End Function

End Class
End Namespace
