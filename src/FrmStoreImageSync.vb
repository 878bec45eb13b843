' Fetches one WooCommerce product through the store's REST API and converts between images and
' JPEG byte arrays. The button handler requests a fixed product id and sends any exception, with
' its stack trace, to GetError.
Imports System.IO
Imports System.Data.OleDb
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports WordPressPCL
Imports WordPressPCL.Utility
Imports SADRLib
Imports Newtonsoft.Json.Linq

Partial Public Class FrmStoreImageSync
    Inherits Form


    Private Async Function byteArrayToImage(ByVal byteArrayIn As Byte()) As Task(Of Image)
        ' The stream is left open because an image made by Image.FromStream keeps reading from it.
        Dim ms As New MemoryStream(byteArrayIn)
        Return Image.FromStream(ms)
    End Function

    Private Async Function ImageToByte(ByVal Img As Image) As Task(Of Byte())
        ' Copying into a new Bitmap lets an image from any source format be re-encoded as JPEG.
        Using Bmp As New Bitmap(Img)
            Try
                Using memoryStream = New MemoryStream()
                    Bmp.Save(memoryStream, Imaging.ImageFormat.Jpeg)
                    Return memoryStream.ToArray()
                End Using
            Catch ex As Exception
            End Try


            ' Reached only when encoding throws, so callers get Nothing instead of an exception.
            Return Nothing
        End Using

    End Function

    Private Async Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try


            Dim Bc = Await GetProduct(90597)


        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreImageSync", "UpdateVariableProductImageR")
        End Try
    End Sub

    Private Async Function GetProduct(ByVal Id) As Task(Of BOL.StoreObjectProperties.ProductBatchCreate)


        If SiteProtocol = "HTTPS" Then
            'مخصوص سایت های دارای اس اس ال
            ServicePointManager.Expect100Continue = True
            ' ServicePointManager settings are process-wide, so they also apply to later
            ' connections.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        End If

        Using client As New HttpClient
            ' For id 90597 the path becomes SiteName plus /wp-json/wc/v3/products/90597/, with the
            ' key and secret as query parameters.
            Using response = Await client.GetAsync(New Uri(SiteName & "/wp-json/wc/v3/products/" & Id & "/?consumer_key=" & WoUser & "&consumer_secret=" & WoPass))
                If response.IsSuccessStatusCode Then

                    Dim strResult = Await response.Content.ReadAsStringAsync()

                    Return JsonConvert.DeserializeObject(Of BOL.StoreObjectProperties.ProductBatchCreate)(strResult)
                Else


                End If

            End Using

        End Using

        ' Reached on a non-success status.
        Return Nothing
    End Function


End Class
