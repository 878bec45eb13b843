' Manages app banners kept as base64 image text in the DefineAppBanner table, grouped by a numeric
' BannerType and ordered within each type by BannerOrder. On load it first moves the two image
' columns of DB_Info into that table when the table is empty, then fills the grid, the preview and
' the type list. Adding a banner resizes the chosen file to 700x300, searches for a JPEG quality
' that meets a size budget and previews the result; saving inserts it after the last banner of its
' type. The up and down buttons swap adjacent rows of the same type in the grid, then rewrite
' every BannerOrder from grid position in one transaction. The export button writes each banner as
' a JPEG file under a folder built from a stored root path.
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmAppBanner
    ''' <summary>
    ''' Resizes the image to 700x300, asks GetLevel for a JPEG quality, encodes at that quality and,
    ''' when the result is under 1,000,000 bytes, shows it in PicBox1 and returns True. Any
    ''' exception, a -1 level or an oversize result gives False and leaves the preview unchanged.
    ''' </summary>
    Private Function Imagecompression(ByVal img As Image) As Boolean
        Try
            Dim MemStream As New MemoryStream
            Dim i As Integer = 0
            ' The first resized copy is disposed as soon as the quality search ends, so a second
            ' identical copy is built for the final encode.
            Using Resized As New Bitmap(img, New Size(700, 300))
                i = GetLevel(Resized, 1, 90) ' تعیین میکنه که چند درصد از کیفیت عکس اولیه رو براش حفظ کنه
            End Using

            ' GetLevel returns -1 when its quality range has closed without a result.
            If i = -1 Then
                Return False
            End If
            Using Resized As New Bitmap(img, New Size(700, 300))
                MemStream = CompressAndSaveImage(Resized, i) ' متد اصلی فشرده کردن عکسو صدا میزنه و نهایتا یک مموری استریم برای ما برمیگردوند.
            End Using

            ' The stream stays open and undisposed here, which a Bitmap built from a stream needs
            ' for its whole lifetime. The 1,000,000-byte limit is checked on the encoded JPEG, not
            ' on the source file.
            If MemStream.Length < 1000000 Then
                PicBox1.Image = New Bitmap(MemStream)
                PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
                Return True
            Else
                Return False
            End If

        Catch
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Binary search over JPEG quality. It encodes at the midpoint of minquality and maxquality and
    ''' returns that midpoint once the encoded size is at most 153600 bytes; otherwise it searches
    ''' the lower half. Midpoints are Doubles converted to Long, which rounds to even: from 1 and 90
    ''' the midpoint 45.5 becomes 46, and a too-large result recurses with 1 and 46, whose midpoint
    ''' 23.5 becomes 24. Returns -1 when minquality is not below maxquality.
    ''' </summary>
    Public Function GetLevel(ByVal img As Image, ByVal minquality As Long, ByVal maxquality As Long) As Integer
        If minquality >= maxquality Then
            Return -1
        End If
        Dim quality As Long = (maxquality + minquality) / 2

        ' Each probe encodes the whole image again; only the stream length is used.
        Dim img2 As MemoryStream = CompressAndSaveImage(img, quality)
        If img2.Length <= 153600 Then
            Return (maxquality + minquality) / 2
        Else
            If img2.Length < 1024 Then
                Return GetLevel(img, (maxquality + minquality) / 2, maxquality)
            Else
                Return GetLevel(img, minquality, (maxquality + minquality) / 2)
            End If
        End If
    End Function
    Public Function CompressAndSaveImage(ByVal img As Image, ByVal quality As Long) As MemoryStream ' quality = Level of Quality in %
        'compressing logic
        Dim MemoryStream As New MemoryStream
        ' One encoder parameter, the JPEG quality, passed as a Long; GDI+ takes values from 0 to
        ' 100 for it.
        Dim codecParameters As New Imaging.EncoderParameters(1)
        codecParameters.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, quality)

        Dim jgpInfo As Imaging.ImageCodecInfo = GetCodecInfo("image/jpeg")
        ' After Save, Length is the encoded byte count, which is what GetLevel and
        ' Imagecompression compare.
        img.Save(MemoryStream, jgpInfo, codecParameters)
        Return MemoryStream
    End Function
    ''' <summary>
    ''' Linear search over the installed GDI+ encoders by MIME type. It throws
    ''' ArgumentOutOfRangeException when none matches, which reaches Imagecompression's Catch and
    ''' becomes False there.
    ''' </summary>
    Private Function GetCodecInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        Dim encoders() As Imaging.ImageCodecInfo
        encoders = Imaging.ImageCodecInfo.GetImageEncoders()
        For Each encoder As Imaging.ImageCodecInfo In encoders
            If encoder.MimeType = mimeType Then Return encoder
        Next
        Throw New ArgumentOutOfRangeException(String.Format("'{0}' not supported", mimeType))
    End Function
    ''' <summary>
    ''' Decodes a base64 banner string into an Image. An empty or Nothing string (VB compares
    ''' Nothing equal to "") returns Nothing. A decode failure is logged through
    ''' PublicFunction.GetError and also returns Nothing, so callers only need a Nothing check.
    ''' </summary>
    Public Function StringToImage(ByVal base64string As String) As Image
        Try

            If base64string = "" Then Return Nothing
            Dim G_Stream As New MemoryStream
            ' Spaces are turned into '+' before decoding, so a string whose plus signs became
            ' spaces still decodes; valid base64 contains no spaces.
            Dim ns As String = base64string.Replace(" ", "+")
            Dim Img() As Byte = Convert.FromBase64String(ns)

            ' The stream is not closed, since an Image read from a stream needs that stream for
            ' its lifetime.
            G_Stream = New MemoryStream(Img)

            Return Image.FromStream(G_Stream)
        Catch ex As Exception
            PublicFunction.GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "StringToImage")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object holding the base64 text of the bytes
    ''' ImageConverter produces for the image; SaveBanner receives it as a String.
    ''' </summary>
    Public Function ImageToString(ByVal Img As Image)

        Dim Converter As ImageConverter = New ImageConverter()
        Dim ImageTostr As Byte() = Converter.ConvertTo(Img, GetType(Byte()))
        Return Convert.ToBase64String(ImageTostr)

    End Function
    ''' <summary>
    ''' The migration must run before GetBanner so banners moved out of DB_Info appear in the first
    ''' grid fill.
    ''' </summary>
    Private Sub FrmAppBanner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToMultiBannr()
        GetBanner()
    End Sub
    ''' <summary>
    ''' Fills CmbTypeBaner with 1 up to one more than the highest BannerType, so every existing type
    ''' plus one new type can be picked. For example, types 1 and 3 in the table give a MAX of 3 and
    ''' items 1 to 4. An empty table gives only item 1, which is then preselected. Errors close the
    ''' connection and return silently.
    ''' </summary>
    Private Sub GetTypeBaner()
        Try
            CmbTypeBaner.Items.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim MaxBanner As Integer
            ' ISNULL turns the NULL MAX of an empty table into 0, so the result is at least 1.
            Using Cmd As New SqlClient.SqlCommand("select (isnull(max(BannerType),0) + 1) as maxBanner  from DefineAppBanner", ConectionBank)
                MaxBanner = Cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            For i = 1 To MaxBanner
                CmbTypeBaner.Items.Add(CObj(i))
            Next
            If MaxBanner = 1 Then CmbTypeBaner.SelectedIndex = 0

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Moves banners out of DB_Info only when DefineAppBanner has no rows. Each non-empty
    ''' ImageBaner1 or ImageBaner2 value becomes a row of type 1 or 2, with order 0 and an empty
    ''' link, and both columns are then set to NULL. Once any banner row exists the batch does
    ''' nothing, so repeated loads change nothing. Errors are swallowed after closing the
    ''' connection.
    ''' </summary>
    Private Sub ChangeToMultiBannr()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("if (Select Count(id) From DefineAppBanner) = 0 " & _
                                                  "BEGIN insert into DefineAppBanner (BannerImage,BannerLink,BannerOrder,BannerType)" & _
                                                  " Select ImageBaner1,'',0,1 From DB_Info Where DB_Info.ImageBaner1 is not null" & _
                                                  " And DB_Info.ImageBaner1 <> '' ;" & _
                                                  "insert into DefineAppBanner (BannerImage,BannerLink,BannerOrder,BannerType) Select " & _
                                                  "ImageBaner2,'',0,2 From DB_Info Where DB_Info.ImageBaner2 is not null And " & _
                                                  "DB_Info.ImageBaner2 <> '' ;" & _
                                                  "Update DB_Info set ImageBaner1=null,ImageBaner2=null end", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    Private Sub GetBanner()
        Try
            Dim dt As New DataTable
            dt.Clear()
            If dt IsNot Nothing Then dt.Dispose()
            ' SqlDataAdapter.Fill opens a closed connection itself and closes it again, so no
            ' explicit Open is needed. The ORDER BY groups rows by type and orders them inside
            ' each type, which EditList relies on when it renumbers by grid position.
            Dim da As New SqlDataAdapter("SELECT * FROM DefineAppBanner   order by BannerType, BannerOrder", ConectionBank)
            da.Fill(dt)
            DGV1.AutoGenerateColumns = False
            DGV1.DataSource = dt.DefaultView
            ' Called directly so the preview, link and type controls match the current row after
            ' rebinding.
            DGV1_SelectionChanged(Nothing, Nothing)
            ' Runs last so the type list reflects the rows just loaded.
            GetTypeBaner()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "GetBanner")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one banner row and reports success. On failure the connection is closed, the error
    ''' logged and False returned, so the caller stays in editing mode.
    ''' </summary>
    Private Function SaveBanner(ByVal BannerImage As String, ByVal BannerLink As String, ByVal BannerOrder As Integer, ByVal BannerType As Integer) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("insert into DefineAppBanner (BannerImage,BannerLink,BannerOrder,BannerType) values (@BannerImage,@BannerLink,@BannerOrder,@BannerType)", ConectionBank)
                ' AddWithValue takes its second argument as the value, and the .Value assignment
                ' then replaces it, so each parameter's SQL type is inferred from the assigned
                ' .NET value.
                Cmd.Parameters.AddWithValue("@BannerImage", SqlDbType.NVarChar).Value = BannerImage
                Cmd.Parameters.AddWithValue("@BannerLink", SqlDbType.NVarChar).Value = BannerLink
                Cmd.Parameters.AddWithValue("@BannerOrder", SqlDbType.Int).Value = BannerOrder
                Cmd.Parameters.AddWithValue("@BannerType", SqlDbType.Int).Value = BannerType
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "SvaeBaner")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Draws a heading text at the top near the right edge and each row's 1-based number 40 pixels
    ''' in from the grid's right edge, on top of the normal painting.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, (DGV1.Size.Width - 40), 5)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file, rejects files above about 1000 KB, compresses the image
    ''' into the preview and switches the buttons into editing mode, which only Save or Cancel
    ''' leaves.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd1.Click
        Try
            Dim opnf As OpenFileDialog = New OpenFileDialog()
            opnf.Filter = "Image Files (*.jpg;*.png)|*.gif;*.jpg;*.png;*.jpeg"
            opnf.ShowDialog()
            ' FileName stays empty when the dialog is cancelled.
            If opnf.FileName = "" Then Exit Sub
            ' Size is rounded to whole KB with banker's rounding before comparing. 1,024,000 bytes
            ' is exactly 1000 and passes; 1,024,600 bytes is 1000.6, rounds to 1001 and is
            ' rejected.
            If System.Math.Round(My.Computer.FileSystem.GetFileInfo(opnf.FileName).Length / 1024, 0) > 1000 Then
                MessageBox.Show("حجم عکس بیش از اندازه مجاز است , حجم عکس انتخابی باید کمتر از 1000 کیلوبایت باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                opnf.Dispose()
                Exit Sub
            End If

            ' Editing mode is entered only when this returns True.
            Dim Compressed As Boolean
            ' Image.FromFile keeps the file locked until the image is disposed, so the Using
            ' releases it right after compression; the preview holds its own Bitmap.
            Using SrcImage As Image = System.Drawing.Image.FromFile(opnf.FileName)
                Compressed = Imagecompression(SrcImage)
            End Using
            If Not Compressed Then
                MessageBox.Show("حجم بنر انتخابی باید از یک مگابایت کمتر باشد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                opnf.Dispose()
                Exit Sub
            End If
            TxtLink1.Text = ""
            TxtLink1.Enabled = True
            BtnAdd1.Enabled = False
            BtnSave1.Enabled = True
            BtnCancel1.Enabled = True
            BtnDel1.Enabled = False
            BtnSaveInPath.Enabled = False
            CmbTypeBaner.Enabled = True
            TxtLink1.Focus()

            opnf.Dispose()

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "BtnAdd.Click")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the image in PicBox1 with the trimmed link, under the type shown in CmbTypeBaner,
    ''' after the last banner of that type. A non-numeric type text makes CLng throw; the Catch logs
    ''' it and editing mode stays on.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave1.Click
        If PicBox1.Image Is Nothing Then
            MessageBox.Show("بنری برا ذخیره انتخاب نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If

        Try
            ' GetOrder runs before the insert, so the new row gets the highest existing order of
            ' its type plus one.
            If SaveBanner(ImageToString(PicBox1.Image), TxtLink1.Text.Trim, GetOrder(CLng(CmbTypeBaner.Text)), CLng(CmbTypeBaner.Text)) Then
                BtnAdd1.Enabled = True
                BtnDel1.Enabled = True
                BtnSave1.Enabled = False
                BtnCancel1.Enabled = False
                TxtLink1.Enabled = False
                BtnSaveInPath.Enabled = True
                CmbTypeBaner.Enabled = False
                ' Reloads the grid so the new row, its order and the extended type list appear.
                GetBanner()
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "BtnSave.Click")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the next BannerOrder for a type: the current MAX plus one, or 0 when the type has no
    ''' rows or the query fails. For example, orders 0, 1 and 2 give 3. TypeB is an Integer, so only
    ''' digits reach the concatenated SQL.
    ''' </summary>
    Function GetOrder(ByVal TypeB As Integer) As Integer
        Try
            Dim dt As New DataTable
            Using Da As New SqlDataAdapter("select max(BannerOrder) As maxBanner  from DefineAppBanner where BannerType=" & TypeB, ConectionBank)
                Da.Fill(dt)
            End Using

            ' MAX always yields exactly one row, holding DBNull when no banner has this type.
            If dt.Rows.Count > 0 And dt.Rows(0).Item("maxBanner") IsNot DBNull.Value Then Return (CType(dt.Rows(0).Item("maxBanner"), Long) + 1)
            Return 0
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Leaves editing mode without saving, clears the preview and link, and resets the selection
    ''' results to nothing selected.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnCancel1.Click
        BtnCancel1.Enabled = False
        BtnSave1.Enabled = False
        BtnAdd1.Enabled = True
        BtnDel1.Enabled = True
        TxtLink1.Text = ""
        TxtLink1.Enabled = True
        BtnSaveInPath.Enabled = True
        CmbTypeBaner.Enabled = True
        PicBox1.Image = Nothing
        BannerType_Selected = 0
        state_select = False

    End Sub
    Private Sub BtnCanManeger_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the current row's image, link and type. With no current row it clears the preview and
    ''' link but leaves the type text as it was.
    ''' </summary>
    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged
        Try
            If Not DGV1.CurrentRow Is Nothing Then
                PicBox1.Image = StringToImage(DGV1.CurrentRow.Cells("ClnImage1").Value)
                PicBox1.SizeMode = PictureBoxSizeMode.StretchImage
                TxtLink1.Text = DGV1.CurrentRow.Cells("ClnLink1").Value
                ' The type box follows the selected row, and BtnSave_Click reads its text as the
                ' type for a new banner.
                CmbTypeBaner.Text = DGV1.CurrentRow.Cells("ClnType1").Value
            Else
                PicBox1.Image = Nothing
                TxtLink1.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "DGV1.SelectionChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current row's banner by Id after confirmation and reloads on success. The
    ''' remaining rows keep their orders, so gaps can exist until EditList renumbers them.
    ''' </summary>
    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel1.Click
        If DGV1.CurrentRow Is Nothing Then
            MessageBox.Show("بنری برای حذف انتخاب نشده است ", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("برای حذف بنر انتخابی مطمئن هستید ؟", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If DellBanner(DGV1.CurrentRow.Cells("ClnId1").Value) Then
                GetBanner()

            End If

        End If
    End Sub
    ''' <summary>
    ''' Deletes one row by Id inside its own open and close. False means the error was already
    ''' logged.
    ''' </summary>
    Private Function DellBanner(ByVal BannerId As Long) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("Delete From DefineAppBanner Where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = BannerId
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "DellBanner")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Writes every banner to disk as root\images\database name\Banner\Banner_type_n.jpg. The root
    ''' comes from DB_Info, or is asked for once with a folder dialog and stored back there. The
    ''' form is disabled during the export and re-enabled on every exit after that point.
    ''' </summary>
    Private Sub BtnSaveInPath_Click(sender As Object, e As EventArgs) Handles BtnSaveInPath.Click
        Try
            ' When AreYouServerExit returns False, the user is told the export runs only on the
            ' server, and nothing is written.
            If Not AreYouServerExit() Then
                MessageBox.Show("عملیات ذخیره بنرها در مسیر فقط در سیستم سرور امکان پذیر است, ذخیره اطلاعات انجام شده است جهت ساخت تصاویر بنر در مسیر در سیستم سرور اقدام فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim ImagePath As String = GetCatalogImagepath()
            If ImagePath = "" Then
                Dim folderBrowser As New FolderBrowserDialog()
                ' If the dialog is cancelled, ImagePath stays empty and the Directory.Exists check
                ' below stops the export.
                If folderBrowser.ShowDialog() = DialogResult.OK Then
                    If folderBrowser.SelectedPath = "" Then Exit Sub
                    ImagePath = folderBrowser.SelectedPath
                    If Not SetCatalogImagepath(ImagePath) Then Exit Sub
                End If
                folderBrowser.Dispose()
            End If
            If Not Directory.Exists(ImagePath) Then
                MessageBox.Show("مسیر ذخیره سازی تصاویر وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            ' Each level is created separately if missing; the database name keeps the banners of
            ' different databases apart.
            If Not Directory.Exists(ImagePath & "\images") Then Directory.CreateDirectory(ImagePath & "\images")
            If Not Directory.Exists(ImagePath & "\images" & "\" & ConectionBank.Database.ToString) Then Directory.CreateDirectory(ImagePath & "\images" & "\" & ConectionBank.Database.ToString)
            If Not Directory.Exists(ImagePath & "\images" & "\" & ConectionBank.Database.ToString & "\" & "Banner") Then Directory.CreateDirectory(ImagePath & "\images" & "\" & ConectionBank.Database.ToString & "\" & "Banner")
            ImagePath = ImagePath & "\images" & "\" & ConectionBank.Database.ToString & "\" & "Banner"
            Me.Enabled = False
            Dim dt As New DataTable
            ' ROW_NUMBER starts at 1 within each slot and becomes the file name suffix, e.g.
            ' Banner_2_1.jpg and Banner_2_2.jpg. It is ordered by BannerOrder, so the number
            ' follows the order set in the grid.
            Dim da As New SqlDataAdapter("Select [BannerImage],[BannerType],[BannerNumber]=ROW_NUMBER() over (partition by BannerType Order By BannerOrder) From DefineAppBanner", DataSource)
            ' This adapter uses DataSource rather than ConectionBank.
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                MessageBox.Show("بنری برای ذخیره در مسیر انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.Enabled = True
                Exit Sub
            End If
            Dim bitmap As Image = Nothing
            For Each Row As DataRow In dt.Rows

                ' Rows whose image cannot be decoded give Nothing and are skipped, so a number can
                ' be missing from the file names. Save overwrites existing files of the same name.
                bitmap = StringToImage(Row("BannerImage"))
                If bitmap IsNot Nothing Then
                    bitmap.Save(ImagePath & "\Banner_" & Row("BannerType").ToString & "_" & Row("BannerNumber").ToString & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    bitmap.Dispose()
                End If
            Next
            MessageBox.Show("ذخیره سازی بنرها در مسیر با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "BtnSaveInPath_Click")
        End Try

    End Sub
    ''' <summary>
    ''' Reads the stored export root. ISNULL makes a NULL column come back as "". An empty DB_Info
    ''' makes ExecuteScalar return Nothing, which VB also treats as equal to "". The Finally closes
    ''' the connection even after the Return.
    ''' </summary>
    Private Function GetCatalogImagepath() As String
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("Select top 1 isnull(CatalogImagePath,'') As CatalogImagePath From DB_Info", ConectionBank)
                Return Cmd.ExecuteScalar
            End Using
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "GetCatalogImagepath")
            Return ""
        Finally
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Function
    ''' <summary>
    ''' Stores the path in every DB_Info row, since the UPDATE has no WHERE clause. On failure it
    ''' logs and returns False, which stops the export.
    ''' </summary>
    Private Function SetCatalogImagepath(ByVal Path As String) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("Update DB_Info Set CatalogImagePath=@CatalogImagePath", ConectionBank)
                Cmd.Parameters.AddWithValue("@CatalogImagePath", SqlDbType.NVarChar).Value = Path
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBanner", "SetCatalogImagepath")
            Return False
        Finally
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try

    End Function

    ''' <summary>
    ''' Moves the current banner one place up within its type. When the row above has the same type,
    ''' the two rows' grid values are swapped through AllRow, then EditList writes new orders for
    ''' all rows from grid position. Rows are never swapped across a type boundary, but EditList
    ''' still runs. If saving fails, the grid is reloaded; any exception, including having no
    ''' current row, is logged and also reloads.
    ''' </summary>
    Private Sub BtnUp_Click(sender As Object, e As EventArgs) Handles BtnUp.Click
        Try
            If DGV1.CurrentRow.Index <= 0 Then Exit Sub
            Me.Enabled = False
            ' ReDim to -1 gives an empty array; each ReDim Preserve to the current Length grows it
            ' by one, so index Length-2 holds the current row and Length-1 the row above.
            ReDim AllRow(-1)
            If DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value = DGV1.Item("ClnType1", DGV1.CurrentRow.Index - 1).Value Then

                ReDim Preserve AllRow(AllRow.Length)
                AllRow(AllRow.Length - 1).BannerId = DGV1.Item("ClnId1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).BannerLink = DGV1.Item("ClnLink1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).BannerType = DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).BannerOrder = DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).image = DGV1.Item("ClnImage1", DGV1.CurrentRow.Index).Value

                ReDim Preserve AllRow(AllRow.Length)
                AllRow(AllRow.Length - 1).BannerId = DGV1.Item("ClnId1", DGV1.CurrentRow.Index - 1).Value
                AllRow(AllRow.Length - 1).BannerLink = DGV1.Item("ClnLink1", DGV1.CurrentRow.Index - 1).Value
                AllRow(AllRow.Length - 1).BannerType = DGV1.Item("ClnType1", DGV1.CurrentRow.Index - 1).Value
                AllRow(AllRow.Length - 1).BannerOrder = DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index - 1).Value
                AllRow(AllRow.Length - 1).image = DGV1.Item("ClnImage1", DGV1.CurrentRow.Index - 1).Value

                ' The row above receives the current row's values, Id included, so the Id moves
                ' with the banner and EditList's positional orders follow it.
                DGV1.Item("ClnId1", DGV1.CurrentRow.Index - 1).Value = AllRow(AllRow.Length - 2).BannerId
                DGV1.Item("ClnLink1", DGV1.CurrentRow.Index - 1).Value = AllRow(AllRow.Length - 2).BannerLink
                DGV1.Item("ClnType1", DGV1.CurrentRow.Index - 1).Value = AllRow(AllRow.Length - 2).BannerType
                DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index - 1).Value = AllRow(AllRow.Length - 2).BannerOrder
                DGV1.Item("ClnImage1", DGV1.CurrentRow.Index - 1).Value = AllRow(AllRow.Length - 2).image

                DGV1.Item("ClnId1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerId
                DGV1.Item("ClnLink1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerLink
                DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerType
                DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerOrder
                DGV1.Item("ClnImage1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).image

                ' Selects the link cell of the row above, which now holds the moved banner.
                DGV1.Item("ClnLink1", DGV1.CurrentRow.Index - 1).Selected = True
                DGV1.Rows(DGV1.CurrentRow.Index).Selected = True

            End If

            If Not EditList() Then GetBanner()
            Me.Enabled = True
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBaner", "BtnUp_Click")
            Me.Enabled = True
            GetBanner()

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors BtnUp_Click, moving the current banner one place down; the last row cannot move.
    ''' </summary>
    Private Sub BtnDown_Click(sender As Object, e As EventArgs) Handles BtnDown.Click
        Try
            If DGV1.CurrentRow.Index >= DGV1.Rows.Count - 1 Then Exit Sub
            Me.Enabled = False
            ReDim AllRow(-1)
            If DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value = DGV1.Item("ClnType1", DGV1.CurrentRow.Index + 1).Value Then

                ReDim Preserve AllRow(AllRow.Length)
                AllRow(AllRow.Length - 1).BannerId = DGV1.Item("ClnId1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).BannerLink = DGV1.Item("ClnLink1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).BannerType = DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).BannerOrder = DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index).Value
                AllRow(AllRow.Length - 1).image = DGV1.Item("ClnImage1", DGV1.CurrentRow.Index).Value

                ReDim Preserve AllRow(AllRow.Length)
                AllRow(AllRow.Length - 1).BannerId = DGV1.Item("ClnId1", DGV1.CurrentRow.Index + 1).Value
                AllRow(AllRow.Length - 1).BannerLink = DGV1.Item("ClnLink1", DGV1.CurrentRow.Index + 1).Value
                AllRow(AllRow.Length - 1).BannerType = DGV1.Item("ClnType1", DGV1.CurrentRow.Index + 1).Value
                AllRow(AllRow.Length - 1).BannerOrder = DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index + 1).Value
                AllRow(AllRow.Length - 1).image = DGV1.Item("ClnImage1", DGV1.CurrentRow.Index + 1).Value

                ' The row below receives the current row's values and the current row receives
                ' those of the row below, Ids included.
                DGV1.Item("ClnId1", DGV1.CurrentRow.Index + 1).Value = AllRow(AllRow.Length - 2).BannerId
                DGV1.Item("ClnLink1", DGV1.CurrentRow.Index + 1).Value = AllRow(AllRow.Length - 2).BannerLink
                DGV1.Item("ClnType1", DGV1.CurrentRow.Index + 1).Value = AllRow(AllRow.Length - 2).BannerType
                DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index + 1).Value = AllRow(AllRow.Length - 2).BannerOrder
                DGV1.Item("ClnImage1", DGV1.CurrentRow.Index + 1).Value = AllRow(AllRow.Length - 2).image

                DGV1.Item("ClnId1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerId
                DGV1.Item("ClnLink1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerLink
                DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerType
                DGV1.Item("ClnOrder1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).BannerOrder
                DGV1.Item("ClnImage1", DGV1.CurrentRow.Index).Value = AllRow(AllRow.Length - 1).image

                DGV1.Item("ClnLink1", DGV1.CurrentRow.Index + 1).Selected = True
                DGV1.Rows(DGV1.CurrentRow.Index).Selected = True

            End If

            If Not EditList() Then GetBanner()
            Me.Enabled = True
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBaner", "BtnDown_Click")
            Me.Enabled = True
            GetBanner()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites all orders from the grid and reloads only when that succeeds.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs)
        Me.Enabled = False
        If EditList() Then
            GetBanner()
        End If
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Renumbers BannerOrder for every grid row inside one CommittableTransaction, so either all
    ''' rows get new orders or none do. Orders count from 0 and restart whenever a row's type
    ''' differs from the row before, which relies on GetBanner's sort keeping each type together.
    ''' For example, types 1, 1, 2, 2, 2 give orders 0, 1, 0, 1, 2. The grid's own order column is
    ''' ignored; only row position counts.
    ''' </summary>
    Private Function EditList() As Boolean
        Dim tarnsO As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' The connection must be open before it can enlist in the transaction.
            ConectionBank.EnlistTransaction(tarnsO)
            Dim ord As Integer = 0
            Using cmd As New SqlCommand("update DefineAppBanner set BannerOrder=@BannerOrder  where Id=@Id", ConectionBank)
                For i = 0 To DGV1.RowCount - 1
                    If i > 0 Then
                        If DGV1.Item("ClnType1", i).Value <> DGV1.Item("ClnType1", i - 1).Value Then
                            ord = 0
                        End If
                    End If
                    ' Parameters are added anew on each pass and cleared after executing, so the
                    ' single command is reused without duplicate names.
                    cmd.Parameters.AddWithValue("@BannerOrder", SqlDbType.BigInt).Value = ord

                    cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CType(DGV1.Item("ClnId1", i).Value, Long)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    ord += 1
                Next
            End Using
            tarnsO.Commit()
            tarnsO.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rollback discards every update already made in this pass.
            tarnsO.Rollback()
            tarnsO.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBaner", "EditList")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Holds one grid row's values while BtnUp_Click or BtnDown_Click swaps two rows.
    ''' </summary>
    Public Structure TmpRow
        Dim BannerId As Long
        Dim BannerLink As String
        Dim BannerType As Long
        Dim BannerOrder As Long
        Dim image As String
    End Structure
    ''' <summary>
    ''' Scratch array for those swaps, emptied at the start of each click.
    ''' </summary>
    Public AllRow() As TmpRow
    ''' <summary>
    ''' Selection results: state_select is True only after Btnselect_Click picks a row, and
    ''' BannerType_Selected then holds that row's type; BtnCancel_Click resets both.
    ''' </summary>
    Public state_select As Boolean = False
    Public BannerType_Selected As Long = 0

    ''' <summary>
    ''' Records the current row's type as the selection and closes the form; with an empty grid it
    ''' closes with state_select False. A missing current row makes CurrentRow throw, which is
    ''' logged and keeps the form open.
    ''' </summary>
    Private Sub Btnselect_Click(sender As Object, e As EventArgs) Handles Btnselect.Click
        Try
            If DGV1.RowCount <= 0 Then
                MessageBox.Show("بنری برای انتخاب وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                state_select = False
                Me.Close()
                Exit Sub
            End If
            BannerType_Selected = DGV1.Item("ClnType1", DGV1.CurrentRow.Index).Value
            state_select = True
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmAppBaner", "BtnSelect_Click")
        End Try
    End Sub
End Class
