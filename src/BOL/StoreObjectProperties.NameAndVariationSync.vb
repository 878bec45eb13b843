' Sends batch changes for product categories, products and product variations to the shop site's
' REST API under /wp-json/wc/, and turns each JSON reply back into a batch object. Each function
' serializes its argument and posts it to the site, using credentials and the address from the
' shared SiteName, WoVer, WoUser and WoPass values. It returns Nothing when the status is not a
' success or when anything throws, so callers must check for Nothing. When SiteProtocol is
' "HTTPS", each call first changes ServicePointManager settings, which apply to the whole process
' and stay in force for later requests.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace BOL
Partial Public Class StoreObjectProperties
#Region "BatchResult"

    ''' <summary>
    ''' Posts the category batch to products/categories/batch and returns the reply as a
    ''' CategoryBatchName. A non-success status or any exception, including a connection or parse
    ''' failure, yields Nothing, and no detail of the failure is kept.
    ''' </summary>
    Public Shared Async Function _SyncCategoryName(_CategoryBatchName As CategoryBatchName) As Task(Of CategoryBatchName)
        Try
            ' These settings must be in place before the request opens its connection. They apply
            ' to the whole process, not just this client.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ' Replaces the allowed protocol set with TLS 1.2 alone.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using httpClient = New HttpClient()
                Using content As HttpContent = New StringContent(JsonConvert.SerializeObject(_CategoryBatchName))
                    content.Headers.ContentType = New MediaTypeHeaderValue("application/json")
                    ' The consumer key and secret travel as query-string parameters, and WoVer
                    ' supplies the API version segment. For example, a value of v3 gives
                    ' .../wp-json/wc/v3/products/categories/batch/.
                    Using response = Await httpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/categories/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim result = Await response.Content.ReadAsStringAsync
                            ' The reply is parsed into the same type that was sent, so only fields
                            ' that type declares are kept.
                            Return JsonConvert.DeserializeObject(Of CategoryBatchName)(result)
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
    ''' Follows the same request pattern as _SyncCategoryName but posts to products/batch. It first
    ''' converts the batch to a JObject so that fields can be removed before sending.
    ''' </summary>
    Public Shared Async Function _SyncProductName(_CategoryBatchName As ProductBatchName) As Task(Of ProductBatchName)
        Try
            Dim jObject As JObject = JObject.FromObject(_CategoryBatchName)
            ' When NotUpdateAttribute is True, each entry in the update array loses its attributes
            ' and default_attributes keys, so those values are not sent. Create and delete entries
            ' are untouched, and the step is skipped if the batch has no update key.
            If NotUpdateAttribute Then
                If jObject("update") IsNot Nothing Then
                    For Each item As JToken In jObject("update")
                        ' CType expects each update entry to be a JSON object. Any other token
                        ' type throws, and the function then returns Nothing.
                        CType(item, JObject).Remove("attributes")
                        CType(item, JObject).Remove("default_attributes")
                    Next
                End If
            End If

            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using httpClient = New HttpClient()
                ' Sends compact JSON built from the edited JObject, not a fresh serialization of
                ' the original batch object.
                Using content As HttpContent = New StringContent(jObject.ToString(Formatting.None))
                    content.Headers.ContentType = New MediaTypeHeaderValue("application/json")
                    Using response = Await httpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim result = Await response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of ProductBatchName)(result)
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
    ''' Posts a variation batch for one parent product to products/{_ProductId}/variations/batch.
    ''' For example, product 42 gives .../products/42/variations/batch/.
    ''' </summary>
    Public Shared Async Function Sync_Product_Var(_ProductId As Integer, ByVal IdKala As Long, _ProductVariationProperties As ProductVariationPropertiesBatch) As Task(Of ProductVariationPropertiesBatchResult)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using httpClient = New HttpClient()
                ' Uses the default JsonConvert settings, so null properties are included unless
                ' the batch type's own attributes say otherwise.
                Dim _var = JsonConvert.SerializeObject(_ProductVariationProperties)
                Using content As HttpContent = New StringContent(_var)

                    content.Headers.ContentType = New MediaTypeHeaderValue("application/json")
                    Using response = Await httpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/" & _ProductId & "/variations/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim _varResult As String = Await response.Content.ReadAsStringAsync()
                            If _varResult.Contains("error") Then
                                Return JsonConvert.DeserializeObject(Of ProductVariationPropertiesBatchResult)(_varResult)
                            Else
                                Return JsonConvert.DeserializeObject(Of ProductVariationPropertiesBatchResult)(_varResult)
                            End If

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
    ''' Sends the same request as Sync_Product_Var to the same variations endpoint. Which variations
    ''' change or are removed depends only on the contents of the batch passed in.
    ''' </summary>
    Public Shared Async Function Sync_Product_Var_Deleted(_ProductId As Integer, ByVal IdKala As Long, _ProductVariationProperties As ProductVariationPropertiesBatch) As Task(Of ProductVariationPropertiesBatchResult)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If

            Using httpClient = New HttpClient()
                Dim _var = JsonConvert.SerializeObject(_ProductVariationProperties)
                Using content As HttpContent = New StringContent(_var)

                    content.Headers.ContentType = New MediaTypeHeaderValue("application/json")
                    ' The product id is joined straight into the path, so it must be the parent
                    ' product's id as the site knows it.
                    Using response = Await httpClient.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/" & _ProductId & "/variations/batch/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If response.IsSuccessStatusCode Then
                            Dim _varResult As String = Await response.Content.ReadAsStringAsync()
                            If _varResult.Contains("error") Then
                                Return JsonConvert.DeserializeObject(Of ProductVariationPropertiesBatchResult)(_varResult)
                            Else
                                Return JsonConvert.DeserializeObject(Of ProductVariationPropertiesBatchResult)(_varResult)
                            End If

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


#End Region

End Class
End Namespace
