' Shows one stored picture in a form sized to fit it, and can shrink the picture and write it
' back. On load, the query text in StrShowImage is run and only its first row is read. Depending
' on State_byteImage, that row's base64 text column or its binary column is decoded. A tick mark
' is then stamped in the corner and the form is resized. The optimise button scales large images
' down to 500 by 500, encodes them as base64 and updates the tbl_CustomerComment row whose id is
' TempId, so StrShowImage must be set before loading and TempId before saving.
Imports System
Imports System.Data
Imports System.Transactions
Imports System.Data.SqlClient
Imports System.IO

Public Class FrmShowPicture
    ''' <summary>
    ''' Row id used by the UPDATE in saveImage; loading does not use it.
    ''' </summary>
    Public TempId As Long

    Dim ImgTemp As Image
    ''' <summary>
    ''' SQL text run against DataSource on load; its first row must supply State_byteImage,
    ''' imageVisit and imageByte.
    ''' </summary>
    Public StrShowImage As String = ""

    Private Sub FrmShowPicture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim DataTableEqup As New DataTable
            Dim DataAdapterEqup As New SqlDataAdapter(StrShowImage, DataSource)
            DataAdapterEqup.Fill(DataTableEqup)
            DataAdapterEqup.Dispose()

            Me.PCImage.Image = Nothing
            ' A state of 0 selects the base64 text column, and any other value selects the binary
            ' column. An empty result throws at Rows(0), and the empty catch then ends loading
            ' with no picture and no resizing.
            If (DataTableEqup.Rows(0)("State_byteImage") = 0) Then
                If (DataTableEqup.Rows(0)("imageVisit") IsNot DBNull.Value) Then
                    If DataTableEqup.Rows(0)("imageVisit") <> "" Then
                        Me.PCImage.Image = StringToImage(DataTableEqup.Rows(0)("imageVisit"))
                    End If
                End If

            Else
                If (DataTableEqup.Rows(0)("imageByte") IsNot DBNull.Value) Then
                    If DataTableEqup.Rows(0)("imageByte") IsNot Nothing Then
                        Me.PCImage.Image = ByteToImage(DataTableEqup.Rows(0)("imageByte"))
                    End If
                End If
            End If

            If PCImage.Image IsNot Nothing Then
                Me.PCImage.SizeMode = PictureBoxSizeMode.StretchImage
                ' Drawing needs a Bitmap, so an image of another kind would throw here and also
                ' fall to the catch.
                Dim BmpTmp As Bitmap = PCImage.Image
                Dim MainB As Graphics = Graphics.FromImage(BmpTmp)

                MainB.DrawImage(My.Resources.tick_ON_30, New Point(0, 0))
                MainB.Dispose()
                PCImage.Image = BmpTmp
                ' Checked in order: if both sides are under 300, the box fits the image and the
                ' form gets a 200 pixel margin. If both are over 700, the form is only fixed at
                ' 700 wide by 680 high. Anything else, such as 800 wide by 600 high, fits the box
                ' and makes the form 810 by 610.
                If PCImage.Image.Height < 300 And PCImage.Image.Width < 300 Then
                    Me.PCImage.Height = PCImage.Image.Height
                    Me.PCImage.Width = PCImage.Image.Width
                    GroupBox2.Height = PCImage.Image.Height + 5
                    GroupBox2.Width = PCImage.Image.Width + 5
                    Me.Height = PCImage.Image.Height + 200
                    Me.Width = PCImage.Image.Width + 200

                ElseIf PCImage.Image.Height > 700 And PCImage.Image.Width > 700 Then
                    Me.Height = 680
                    Me.Width = 700

                Else
                    Me.PCImage.Height = PCImage.Image.Height
                    Me.PCImage.Width = PCImage.Image.Width
                    GroupBox2.Height = PCImage.Image.Height + 5
                    GroupBox2.Width = PCImage.Image.Width + 5
                    Me.Height = PCImage.Image.Height + 10
                    Me.Width = PCImage.Image.Width + 10
                End If

            End If

            Me.StartPosition = FormStartPosition.CenterScreen
        Catch ex As Exception
        End Try
    End Sub

    Function StringToImage(ByVal base64string As String) As Image
        Dim ms As New MemoryStream()
        Dim _String As String
        ' Spaces are turned back into '+' before decoding, since '+' is a base64 character and a
        ' space is not.
        _String = base64string.Replace(" ", "+")
        Dim _Bytes As Byte() = Convert.FromBase64String(_String)
        ms = New MemoryStream(_Bytes)
        ' The stream stays open because an image made by Image.FromStream reads from its stream
        ' for its whole life.
        StringToImage = Image.FromStream(ms)
    End Function
    Function ByteToImage(ByVal _ImageByte As Byte()) As Image
        Try
            Using ms As New MemoryStream(_ImageByte)
                Dim bIm As Image = Image.FromStream(ms)
                ' Copying into a new Bitmap detaches the result from the stream, so the stream and
                ' the first image can be disposed. Any decode failure returns Nothing instead.
                ByteToImage = New Bitmap(bIm)
                bIm.Dispose()

            End Using
        Catch ex As Exception
            ByteToImage = Nothing
            Return Nothing
        End Try
    End Function
    Private Sub BtnOptima_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOptima.Click
        Dim finalImage As Image = PCImage.Image
        ' Only images over 500 on both sides are reduced. For example, 1200 by 800 becomes exactly
        ' 500 by 500, because the aspect ratio is not kept.
        If PCImage.Image IsNot Nothing AndAlso (PCImage.Image.Height > 500 And PCImage.Image.Width > 500) Then
            Dim tempImage As Bitmap = reduce(finalImage, 500, 500)
            PCImage.Image = tempImage
            ' The old image is disposed only after the box already shows the new one.
            finalImage.Dispose()
            finalImage = tempImage
            If saveImage(finalImage) Then
                MessageBox.Show("بهنیه سازی با موفقیت انجام شد ", "کاربر گرامی", MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
                Me.Close()
            End If


        Else
            MessageBox.Show("تصویر مورد نظر بهینه است و امکان بهینه سازی مجدد وجود ندارد", "کاربر گرامی", _
               MessageBoxButtons.OK, _
               MessageBoxIcon.Information)
        End If

    End Sub

    Private Function reduce(ByVal img As Image, ByVal width As Integer, ByVal height As Integer) As Image
        ' Stretches the whole source into a new bitmap of the given size using bicubic
        ' interpolation.
        Dim sourceImage As Bitmap = New Bitmap(width, height)
        Dim graph As Graphics = Graphics.FromImage(sourceImage)
        graph.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        graph.DrawImage(img, 0, 0, width, height)
        graph.Dispose()
        Return sourceImage
    End Function

    Private Function saveImage(ByVal imageR As Image) As Boolean
        Try

            ' ConectionBank is shared, so it is opened only if closed and is closed again on both
            ' the success and failure paths.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using MyCommand As New SqlClient.SqlCommand("update tbl_CustomerComment set Image=@Image where id=@Id", ConectionBank)
                ' The column receives the base64 text of the image, not raw bytes.
                MyCommand.Parameters.AddWithValue("@Image", SqlDbType.Image).Value = ImageToString(imageR)
                MyCommand.Parameters.AddWithValue("@Id", TempId)
                MyCommand.ExecuteNonQuery()

                MyCommand.Parameters.Clear()
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Failures go to GetError and return False, so the form stays open.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmShowPicture", "SaveImage")
            Return False
        End Try
    End Function
    Public Function ImageToString(ByVal Img As Image)
        Dim converter As New ImageConverter()
        ' ImageConverter turns the image into encoded bytes, which are then base64 encoded.
        Dim imgBytes As Byte() = DirectCast(converter.ConvertTo(Img, GetType(Byte())), Byte())
        Return Convert.ToBase64String(imgBytes)
    End Function
End Class
