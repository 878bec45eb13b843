' Loads a header and a footer image, stored as base64 text in the DB_Info table, and lets the user
' replace either one from a file and then save both or clear both. On load, GetImage decodes the
' two columns with StringToImage into the two picture boxes. Those boxes hold the state that
' saving and deleting act on. A chosen file passes a size check and an optional resize by reduce,
' and saving encodes both boxes with ImageToString into one update. Each database method opens the
' shared PublicFunction.ConectionBank when it is not open and closes it again on success and on
' failure.
Imports System.Data.SqlClient
Imports System.IO

Public Class Frmmobile_HeaderAndFooter

    Private Sub Frmmobile_HeaderAndFooter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetImage()
    End Sub
    Private Sub GetImage()
        Try
            ' VB evaluates this left to right as (State = Open) = False, so the connection is
            ' opened only when it is not already open.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                PublicFunction.ConectionBank.Open()
            End If
            Dim DRbank As SqlDataReader = Nothing
            Using CMDbank As New SqlCommand("select ImageHeader,ImageFooter from DB_Info", PublicFunction.ConectionBank)
                DRbank = CMDbank.ExecuteReader
            End Using
            ' Only the first returned row is used; with no rows, both picture boxes keep whatever
            ' they already hold.
            If DRbank.HasRows Then
                DRbank.Read()
                ' A NULL column clears its picture box, so a column emptied by DellBanner shows as
                ' no image after the reload in BtnDel_Click.
                If DRbank("ImageHeader") Is DBNull.Value = False Then
                    PCImageHeader.Image = StringToImage(DRbank("ImageHeader"))
                    PCImageHeader.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    PCImageHeader.Image = Nothing
                End If
                If DRbank("ImageFooter") Is DBNull.Value = False Then
                    PCImageFooter.Image = StringToImage(DRbank("ImageFooter"))
                    PCImageFooter.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    PCImageFooter.Image = Nothing
                End If
            End If
            ' The connection is closed here and in the catch block, so every later method finds it
            ' closed and opens it itself.
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then
                PublicFunction.ConectionBank.Close()
            End If
        Catch ex As Exception
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then
                PublicFunction.ConectionBank.Close()
            End If
            ' GetError records the message and stack trace, and the form closes, because it cannot
            ' be edited without the stored images.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frmmobile_HeaderAndFooter", "GetImage")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reverses ImageToString by turning base64 text back into an Image. An empty string or a
    ''' decode failure gives Nothing instead of an exception, which leaves the picture box empty.
    ''' </summary>
    Private Function StringToImage(base64string As String) As Image
        Try
            If base64string = "" Then
                Return Nothing
            End If
            Dim ms As New MemoryStream()
            ' Turns spaces back into '+' so that a base64 value whose '+' characters arrived as
            ' spaces still decodes.
            Dim ss As String = base64string.Replace(" ", "+")
            Dim data As Byte() = Convert.FromBase64String(ss)
            ms = New MemoryStream(data)
            Return Image.FromStream(ms)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAppBanner", "StringToImage")
            Return Nothing
        End Try
    End Function

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Close()

    End Sub

    Private Sub BtnImageHeader_Click(sender As Object, e As EventArgs) Handles BtnImageHeader.Click
        Try

            Dim opnDlg As New OpenFileDialog()

            opnDlg.Filter = "Image Files (*.jpg;*.png)|*.gif;*.jpg;*.png;*.jpeg"
            opnDlg.ShowDialog()
            If opnDlg.FileName = "" Then
                Return
            End If
            ' Converts the file length to kilobytes for the 800 KB limit. For example, 819,500
            ' bytes is 800.29 KB, which rounds to 800 and is accepted, while 820,000 bytes is
            ' 800.78 KB, which rounds to 801 and is rejected.
            Dim I As Double = My.Computer.FileSystem.GetFileInfo(opnDlg.FileName).Length / 1024

            If Math.Round(I, 0) > 800 Then
                MessageBox.Show("حجم تصویر هدر  انتخابی باید از 800 کیلوبایت کمتر باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                opnDlg.Dispose()
                opnDlg = Nothing
                Return
            End If

            ' The file is opened only to read its size and is disposed at once, which releases the
            ' file lock that Image.FromFile holds.
            Dim srcImg As Image = Image.FromFile(opnDlg.FileName)
            Dim srcWidth As Integer = srcImg.Width
            Dim srcHeight As Integer = srcImg.Height
            srcImg.Dispose()
            ' An image wider than 600 or taller than 400 pixels is offered a resize. A No answer
            ' returns and leaves the current header unchanged.
            If srcWidth > 600 Or srcHeight > 400 Then

                If MessageBox.Show("ابعاد تصویر انتخاب بیشتر از حد مجاز است برای استاندارد سازی ابعاد مایل اید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Return
                End If

                Dim newimg As Bitmap
                Dim oldimg As Image = Image.FromFile(opnDlg.FileName)
                ' The width is always set to 600, and the height drops to 400 or 300 or stays as
                ' it is. For example, 1200x900 becomes 600x400, 800x350 becomes 600x300, 900x250
                ' becomes 600x250, and 500x450 is widened to 600x400. The aspect ratio is not
                ' kept.
                If oldimg.Height > 400 Then
                    newimg = reduce(oldimg, 600, 400)
                ElseIf oldimg.Height > 300 Then
                    newimg = reduce(oldimg, 600, 300)
                Else
                    newimg = reduce(oldimg, 600, oldimg.Height)
                End If
                oldimg.Dispose()
                oldimg = newimg
                Dim stream As New MemoryStream()
                ' The resized bitmap is re-encoded as JPEG in memory and decoded again through
                ' byteArrayToImage, so the picture box gets a JPEG image whose source bitmap has
                ' already been disposed.
                oldimg.Save(stream, Drawing.Imaging.ImageFormat.Jpeg)
                Dim arr() As Byte = stream.GetBuffer()
                stream.Close()
                oldimg.Dispose()

                PCImageHeader.Image = byteArrayToImage(arr)
            Else
                PCImageHeader.Image = Image.FromFile(opnDlg.FileName)
            End If

            If PCImageHeader.Image Is Nothing Then Return
            opnDlg.Dispose()
            opnDlg = Nothing

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frmmobile_HeaderAndFooter", "BtnImageHeader_Click")
        End Try

    End Sub

    ''' <summary>
    ''' The MemoryStream stays open because an Image made by Image.FromStream needs its stream for
    ''' as long as the image is used.
    ''' </summary>
    Public Shared Function byteArrayToImage(byteArrayIn As Byte()) As Image
        Dim ms As MemoryStream = New MemoryStream(byteArrayIn)
        Return Image.FromStream(ms)
    End Function

    ''' <summary>
    ''' Draws the whole source stretched into a new bitmap of exactly width by height, using bicubic
    ''' interpolation. The caller owns the returned bitmap and the source image.
    ''' </summary>
    Private Function reduce(ByVal img As Image, ByVal width As Integer, ByVal height As Integer) As Image

        Dim bmp As New Bitmap(width, height)
        Dim graphic As Graphics = Graphics.FromImage(bmp)

        graphic.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
        graphic.DrawImage(img, 0, 0, width, height)
        graphic.Dispose()

        Return bmp
    End Function


    Private Sub PCImageHeader_DoubleClick(sender As Object, e As EventArgs) Handles PCImageHeader.DoubleClick
        ' Double-clicking the picture runs the same file picker as the button, but only while the
        ' button is enabled.
        If BtnImageHeader.Enabled = True Then BtnImageHeader_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Works the same way as BtnImageHeader_Click, with the same 800 KB limit and resize rules, but
    ''' fills the footer picture box.
    ''' </summary>
    Private Sub BtnImageFooter_Click(sender As Object, e As EventArgs) Handles BtnImageFooter.Click
        Try

            Dim opnDlg As New OpenFileDialog()

            opnDlg.Filter = "Image Files (*.jpg;*.png)|*.gif;*.jpg;*.png;*.jpeg"
            opnDlg.ShowDialog()
            If opnDlg.FileName = "" Then
                Return
            End If
            Dim I As Double = My.Computer.FileSystem.GetFileInfo(opnDlg.FileName).Length / 1024

            If Math.Round(I, 0) > 800 Then
                MessageBox.Show("حجم تصویر هدر  انتخابی باید از 800 کیلوبایت کمتر باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                opnDlg.Dispose()
                opnDlg = Nothing
                Return
            End If

            Dim srcImg As Image = Image.FromFile(opnDlg.FileName)
            Dim srcWidth As Integer = srcImg.Width
            Dim srcHeight As Integer = srcImg.Height
            srcImg.Dispose()
            If srcWidth > 600 Or srcHeight > 400 Then

                If MessageBox.Show("ابعاد تصویر انتخاب بیشتر از حد مجاز است برای استاندارد سازی ابعاد مایل اید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Return
                End If

                Dim newimg As Bitmap
                Dim oldimg As Image = Image.FromFile(opnDlg.FileName)
                ' Uses the same height branches as the header: above 400 becomes 400, 301 to 400
                ' becomes 300, and anything shorter keeps its height, always at a width of 600.
                If oldimg.Height > 400 Then
                    newimg = reduce(oldimg, 600, 400)
                ElseIf oldimg.Height > 300 Then
                    newimg = reduce(oldimg, 600, 300)
                Else
                    newimg = reduce(oldimg, 600, oldimg.Height)
                End If
                oldimg.Dispose()
                oldimg = newimg
                Dim stream As New MemoryStream()
                oldimg.Save(stream, Drawing.Imaging.ImageFormat.Jpeg)
                Dim arr() As Byte = stream.GetBuffer()
                stream.Close()
                oldimg.Dispose()

                PCImageFooter.Image = byteArrayToImage(arr)
            Else
                PCImageFooter.Image = Image.FromFile(opnDlg.FileName)
            End If

            If PCImageFooter.Image Is Nothing Then Return
            opnDlg.Dispose()
            opnDlg = Nothing

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frmmobile_HeaderAndFooter", "BtnImageHeader_Click")
        End Try
    End Sub

    Private Sub PCImageFooter_DoubleClick(sender As Object, e As EventArgs) Handles PCImageFooter.DoubleClick
        If BtnImageFooter.Enabled = True Then BtnImageFooter_Click(Nothing, Nothing)
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' With both images missing, nothing is saved. With only one missing, the user confirms,
        ' and a No answer closes the form without writing anything.
        If PCImageHeader.Image Is Nothing = True And PCImageFooter.Image Is Nothing = True Then
            MessageBox.Show("تصویری برای هدر و فوترانتخاب نشده است ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        ElseIf PCImageHeader.Image Is Nothing Then
            If MessageBox.Show("تصویری برای هدر انتخاب نشده است آیا برای ادامه مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Close()
                Return
            End If
        ElseIf PCImageFooter.Image Is Nothing Then
            If MessageBox.Show("تصویری برای فوتر انتخاب نشده است آیا برای ادامه مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Close()
                Return
            End If
        End If
        ' The form closes only after a successful write. On failure the error has already been
        ' logged and the form stays open.
        If SvaeHeaderAndFooter() Then
            MessageBox.Show("عملیات ذخیره سازی با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Writes both picture boxes as base64 text in a single update and returns False after logging
    ''' when the command fails.
    ''' </summary>
    Private Function SvaeHeaderAndFooter() As Boolean
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                PublicFunction.ConectionBank.Open()
            End If
            ' The update has no WHERE clause, so the same header and footer values go into each
            ' row of DB_Info.
            Using CMDInsert As New SqlClient.SqlCommand(" update DB_Info set ImageHeader=@ImageHeader,ImageFooter=@ImageFooter", PublicFunction.ConectionBank)
                ' The enum passed to AddWithValue is replaced at once by the assigned Value, so
                ' each parameter carries the base64 string that ImageToString returns.
                CMDInsert.Parameters.AddWithValue("@ImageHeader", SqlDbType.NVarChar).Value = ImageToString(PCImageHeader.Image)
                CMDInsert.Parameters.AddWithValue("@ImageFooter", SqlDbType.NVarChar).Value = ImageToString(PCImageFooter.Image)
                CMDInsert.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then
                PublicFunction.ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then
                PublicFunction.ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frmmobile_HeaderAndFooter",
                      "SvaeHeaderAndFooter")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Serializes the image to bytes with ImageConverter and then to base64, which is the text form
    ''' that StringToImage reads back.
    ''' </summary>
    Public Function ImageToString(Img As Image)
        Dim converter As New ImageConverter()
        Dim result As Byte() = CType(converter.ConvertTo(Img, GetType(Byte())), Byte())
        Return Convert.ToBase64String(result)
    End Function

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        ' With nothing shown, there is nothing to delete, so the method returns before asking for
        ' confirmation.
        If PCImageHeader.Image Is Nothing = True And PCImageFooter.Image Is Nothing = True Then
            MessageBox.Show("تصویری برای حذف هدر و فوتر وجود ندارد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        If MessageBox.Show("برای حذف هدر و فوتر انتخابی مطمئن هستید ؟", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' After the columns are set to NULL, GetImage reloads them, and its NULL branches
            ' clear both picture boxes.
            If DellBanner() Then
                GetImage()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets both image columns to NULL in one update and returns whether the command succeeded. It
    ''' uses the same open, close and log pattern as SvaeHeaderAndFooter.
    ''' </summary>
    Private Function DellBanner() As Boolean
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                PublicFunction.ConectionBank.Open()
            End If
            Using CMDInsert As New SqlClient.SqlCommand(" update DB_Info set ImageHeader=@ImageHeader,ImageFooter=@ImageFooter", PublicFunction.ConectionBank)
                ' DBNull.Value, and not an empty string, is written here, so GetImage reads these
                ' columns as NULL.
                CMDInsert.Parameters.AddWithValue("@ImageHeader", SqlDbType.NVarChar).Value = DBNull.Value
                CMDInsert.Parameters.AddWithValue("@ImageFooter", SqlDbType.NVarChar).Value = DBNull.Value
                CMDInsert.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then
                PublicFunction.ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then
                PublicFunction.ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frmmobile_HeaderAndFooter",
                      "SvaeHeaderAndFooter")
            Return False
        End Try

    End Function
End Class
