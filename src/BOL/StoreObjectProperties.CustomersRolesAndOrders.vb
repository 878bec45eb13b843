' Calls a WooCommerce-style REST API under SiteName to update one product, read one page of
' customers, send role changes to a custom batch route, and collect every order page by page. Each
' method creates its own HttpClient and converts bodies to and from JSON with Newtonsoft.Json.
' When SiteProtocol is "HTTPS", each method first changes ServicePointManager settings for the
' whole process. Failures are swallowed. The product and customer calls return Nothing, the role
' call returns False, and the order call logs through GetError and returns Nothing. WoVer, WoUser
' and WoPass feed the product, customer and order URLs, with the credentials sent in the query
' string.
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports ConvertWindowsPersianToDos.WinPerDosBase
Imports System.Drawing.Printing
Imports System.Net
Imports System.Web.Services.Protocols
Imports Bytescout.BarCode
Imports Bytescout.BarCode.Renderer
Imports System.Net.Http
Imports System.Web
Imports System.Security.Cryptography
Imports System.Math
Imports System.Net.Mail
Imports System.Net.Mime
Imports ClosedXML.Excel
Imports Newtonsoft.Json
Imports WordPressPCL.Utility
Imports System.Web.UI

Namespace BOL
Partial Public Class StoreObjectProperties
#Region "Async Functions"
    ''' <summary>
    ''' Returns the Product parsed from a 2xx reply to a POST of the serialized quantity data. A
    ''' failed status and a thrown exception both return Nothing, so callers cannot tell them apart.
    ''' </summary>
    Public Shared Async Function SyncUpdateProduct(_CategoryBatchName As ProductQuantity, Id As String) As Task(Of Product)
        Try
            ' These settings are shared by the whole process, so they also apply to connections
            ' made elsewhere. Setting SecurityProtocol to Tls12 replaces the allowed protocol list
            ' rather than adding to it.
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Dim serializedProduct = JsonConvert.SerializeObject(_CategoryBatchName)
                Using content As HttpContent = New StringContent(serializedProduct)
                    content.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    ' Id is joined into the path without encoding, so it must already be safe to
                    ' use in a URL.
                    Using _response As HttpResponseMessage = Await client.PostAsync(New Uri(SiteName & "/wp-json/wc/" & WoVer & "/products/" & Id & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass), content)
                        If _response.IsSuccessStatusCode Then
                            Dim responseContent = Await _response.Content.ReadAsStringAsync
                            Return JsonConvert.DeserializeObject(Of Product)(responseContent)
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
    ''' Fetches only the single page named by Page, of up to 50 customers with role=all. Callers
    ''' must do their own paging: an empty list means no more pages, and Nothing means failure.
    ''' </summary>
    Public Shared Async Function SyncGetCustomers(Page As String) As Task(Of List(Of CustomerProperties))
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Using _response As HttpResponseMessage = Await client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/customers/?per_page=50&page=" & Page & "&role=all&consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                    If _response.IsSuccessStatusCode Then
                        Dim responseContent = Await _response.Content.ReadAsStringAsync
                        Return JsonConvert.DeserializeObject(Of List(Of CustomerProperties))(responseContent)
                    Else
                        Return Nothing
                    End If
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other calls, this route gets no consumer key or secret in the URL. The reply body
    ''' is read but ignored, so the result reflects only the HTTP status.
    ''' </summary>
    Public Shared Async Function SyncUpdateRoles(_CustomerList As CustomersRolesUpdate) As Task(Of Boolean)
        Try
            If SiteProtocol = "HTTPS" Then
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ServicePointManager.DefaultConnectionLimit = 9999
            End If
            Using client As New HttpClient()
                Dim serializedOrder = JsonConvert.SerializeObject(_CustomerList)
                Using contentUpdate As HttpContent = New StringContent(serializedOrder)
                    contentUpdate.Headers.ContentType = New System.Net.Http.Headers.MediaTypeHeaderValue("application/json")
                    Using _responseUpdate As HttpResponseMessage = Await client.PostAsync(New Uri(SiteName & "/wp-json/cyvovo/v1/roles/batch"), contentUpdate)
                        If _responseUpdate.IsSuccessStatusCode Then
                            Dim responseContent = Await _responseUpdate.Content.ReadAsStringAsync
                            Return True
                        Else
                            Return False
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Async Function SyncGetOrder(After As String, Before As String, HasDate As Boolean) As Task(Of List(Of OrderProperties))
        Dim _OrderList As New List(Of OrderProperties)
        Dim _page As New List(Of OrderProperties)
        Dim p As Integer = 1
        Dim loop1 As Boolean = True
        Dim filterDate As String = ""
        If HasDate = True Then
            ' The date filter is built only when HasDate is True and DateType is False. In every
            ' other case filterDate stays empty and all orders are requested.
            If DateType = False Then
                Dim b As New Date
                b = ShamsiToMiladi(After)
                ' The "s" format gives the sortable form yyyy-MM-ddTHH:mm:ss, which goes into the
                ' after and before parameters.
                filterDate = "&after=" & b.ToString("s")
                b = New Date
                b = ShamsiToMiladi(Before)
                ' Adds 23:59:59 to the converted Before date. If the conversion yields midnight,
                ' orders from the whole last day are included.
                b = b.AddHours(23)
                b = b.AddMinutes(59)
                b = b.AddSeconds(59)
                filterDate &= "&before=" & b.ToString("s")
            End If
        End If
        If SiteProtocol = "HTTPS" Then
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        End If
        Try
            ' Paging stops only at the first empty page. A non-success status throws and is handled
            ' as an exception below, so no partial list is returned.
            Do Until loop1 = False
                Using client As New HttpClient()

                    Using _response As HttpResponseMessage = Await client.GetAsync(SiteName & "/wp-json/wc/" & WoVer & "/orders/?per_page=50&page=" & p & filterDate & "&consumer_key=" & WoUser & "&consumer_secret=" & WoPass)
                        If _response.IsSuccessStatusCode Then
                            Dim responseContent = Await _response.Content.ReadAsStringAsync
                            _page = (JsonConvert.DeserializeObject(Of List(Of OrderProperties))(responseContent))
                        Else
                            _response.EnsureSuccessStatusCode()
                        End If
                    End Using
                End Using
                ' For example, if page 1 returns 50 orders, page 2 returns 12 and page 3 is empty,
                ' the loop makes three requests and returns 62 orders.
                If _page.Count > 0 Then
                    _OrderList.AddRange(_page)
                    p += 1
                Else
                    loop1 = False
                End If
            Loop
            Return _OrderList
        Catch ex As Exception
            ' Logs the message and stack trace under this class and method name. Any orders
            ' gathered before the failure are discarded.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "StoreObjectProperties", "SyncGetOrder")
            Return Nothing
        Finally
            p = Nothing
            _page = Nothing
            loop1 = Nothing
        End Try
    End Function
#End Region
End Class
End Namespace
