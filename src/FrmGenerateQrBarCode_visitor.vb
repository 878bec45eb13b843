Imports System.Data.SqlClient
Imports System.Transactions
Imports System.Security.Cryptography
Imports Bytescout.BarCode
Imports System.IO
Imports System.Net

''' <summary>
''' Windows form that creates a QR login code for one user and device, shows it, and keeps the
''' matching row in tbl_deviceLoginQR. The caller must set type_user and TxtId before the form
''' loads, because Load converts TxtId with CLng and an empty value throws there.
''' </summary>
Public Class FrmGenerateQrBarCode_visitor
    ''' <summary>
    ''' Replaced with a fresh instance on each generation and disposed once the image has been
    ''' saved.
    ''' </summary>
    Dim barcode As New Bytescout.BarCode.Barcode
    ''' <summary>
    ''' Filled once during Load with the period rows for the current database name. BtnCreate and
    ''' SaveBarcode read only row 0, so when no row is found nothing is generated or saved.
    ''' </summary>
    Dim Dt_Period As New DataTable

    ''' <summary>
    ''' Read during Load and by every query below, where it is appended to the SQL text as a number.
    ''' </summary>
    Public type_user As Long
    ''' <summary>
    ''' Random token placed in the code and used as the image file name. Empty means
    ''' GenerateQrBarCode will make a new one.
    ''' </summary>
    Dim QRCode As String = ""
    ''' <summary>
    ''' Id of the stored row for this user and device, or 0 when there is none. A nonzero value
    ''' makes BtnCreate ask before replacing, and makes SaveBarcode delete that row first.
    ''' </summary>
    Dim old_Id As Long = 0
    Private Sub FrmGenerateQrBarCode_visitor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' An existing row is reloaded and its image regenerated with the same token. Otherwise the
        ' IP box starts from the most recent row of any user and falls back to the loopback
        ' address.
        If Chk_CountUserBarcode() Then
            GetInfo()
        Else
            old_Id = 0
            txtIP.Text = GetlastIp()
            If txtIP.Text = "" Then
                txtIP.Text = "127.0.0.1"
            End If
        End If
        GetList_Period()
        ' Runs on both paths. BtnCreate refuses to continue while this leaves the password box
        ' empty.
        TxtPass.Text = Getpassword_user(CLng(TxtId.Text), type_user)
    End Sub
    Private Function GetlastIp() As String
        Try
            Dim IpServer As String
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            ' ExecuteScalar returns Nothing on an empty table, and in VB Nothing compares equal to
            ' "", so the check below returns "". A DBNull Ip fails the String conversion and ends
            ' in the Catch, which also returns "".
            Using cmd As New SqlClient.SqlCommand("select top 1 Ip from tbl_deviceLoginQR order by id desc", ConectionBank)
                IpServer = cmd.ExecuteScalar
                cmd.Parameters.Clear()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            If IpServer <> "" Then
                Return IpServer
            Else
                Return ""
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            Return ""
        End Try
    End Function

    Sub GetInfo()
        Try
            Dim dt As New DataTable
            If (ConectionBank.State = ConnectionState.Open) Then
            Else
                ConectionBank.Open()
            End If
            ' Only the IMEI is a parameter; type_user and the CLng result are numbers appended to
            ' the text. There is no ORDER BY, so when several rows match, which one comes first is
            ' not fixed.
            Using cmd As New SqlCommand("select id,QRCode,DbName,Ip,Active,onceuse from tbl_deviceLoginQR where IMEI = @IMEI and  UserType=" & type_user & " and UserCode=" & CLng(TxtId.Text), ConectionBank)
                cmd.Parameters.AddWithValue("@IMEI", TxtIMEI.Text.Trim)
                dt.Load(cmd.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If

            ' Keeping QRCode from the row makes GenerateQrBarCode reuse the stored token, so the
            ' reloaded image matches what was saved.
            If dt.Rows.Count > 0 Then
                old_Id = CLng(dt.Rows(0)("Id"))
                QRCode = dt.Rows(0)("QRCode").ToString
                ' Implicit Boolean conversion. A NULL column throws here, and the Catch only
                ' closes the connection, leaving old_Id and QRCode already set from this row.
                ChkActive.Checked = dt.Rows(0)("Active")
                ChkOnceUse.Checked = dt.Rows(0)("onceuse")
                txtIP.Text = dt.Rows(0)("Ip").ToString

                GenerateQrBarCode(dt.Rows(0)("DbName").ToString, dt.Rows(0)("Ip").ToString)
            End If
            dt.Dispose()
        Catch ex As Exception
            If (ConectionBank.State = ConnectionState.Closed) Then
            Else
                ConectionBank.Close()
            End If
        End Try
    End Sub
    Private Function Chk_CountUserBarcode() As Boolean
        Try
            Dim Count_rec_user As Long
            If (ConectionBank.State = ConnectionState.Open) Then
            Else
                ConectionBank.Open()
            End If
            ' Same filter as GetInfo. Any error, including an empty TxtId, yields False, so Load
            ' treats the user as new.
            Using cmd As New SqlCommand("select count(Id) from tbl_deviceLoginQR where IMEI = @IMEI and  UserType=" & type_user & " and UserCode=" & CLng(TxtId.Text), ConectionBank)
                cmd.Parameters.AddWithValue("@IMEI", TxtIMEI.Text.Trim)
                Count_rec_user = cmd.ExecuteScalar
                cmd.Parameters.Clear()
            End Using
            If (ConectionBank.State = ConnectionState.Closed) Then
            Else
                ConectionBank.Close()
            End If

            If Count_rec_user > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            If (ConectionBank.State = ConnectionState.Closed) Then
            Else
                ConectionBank.Close()
            End If
            Return False
        End Try
    End Function
    Private Function GenerateQrBarCode(ByVal DbName As String, ByVal Ip As String) As Boolean
        Try
            barcode = New Barcode
            ' The highest correction level keeps the symbol readable while the decoration image
            ' covers part of it.
            barcode.Symbology = SymbologyType.QRCode
            barcode.Options.QRErrorCorrectionLevel = QRErrorCorrectionLevel.Highest
            If QRCode = "" Then
                QRCode = generateRandomString()
            End If

            barcode.Value = DbName & "," & Ip & "," & QRCode

            ' Images are grouped per database under a fixed web folder. CreateDirectory also
            ' builds any missing parent folders.
            Dim destinationPath As String = "C:\inetpub\wwwroot\images\QRCode\" & DbName
            If Not Directory.Exists(destinationPath) Then
                Directory.CreateDirectory(destinationPath)
            End If

            barcode.AddDecorationImage(".//CYVOVO.ico", 15)
            ' The JPG is an intermediate file. CuttingImage writes a PNG beside it, and the PNG is
            ' what the picture box shows.
            barcode.SaveImage(destinationPath & "\" & QRCode & ".jpg")

            ' Passes the path without an extension; CuttingImage appends .jpg and .png itself.
            CuttingImage(destinationPath & "\" & QRCode, QRCode)
            PicBoxQr.ImageLocation = destinationPath & "\" & QRCode & ".png"
            barcode.Dispose()
            Return True
        Catch ex As Exception
            ' Any failure, such as folder access or a missing decoration file, returns False so
            ' BtnCreate skips saving.
            barcode.Dispose()
            GetError(ex.Message, "FrmGenerateQrBarCode", "GenerateQrBarCode()")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Drops the bottom 20 pixel rows of the saved JPG and enlarges the rest 3.5 times. For
    ''' example, a 200x220 image gives a 200x200 source area drawn into a 700x700 PNG.
    ''' </summary>
    Private Function CuttingImage(ByVal fileName As String, ByVal barcode_value As String) As Boolean
        Dim g As Graphics
        Dim bitmapEnhanced As Bitmap
        Dim img As Bitmap
        Try
            img = Image.FromFile(fileName + ".jpg")
            Dim originalSize As New Drawing.SizeF(img.Width, img.Height - 20)

            If img Is Nothing Then
                Return False
            Else
                Dim srcRect As New RectangleF(0, 0, originalSize.Width, originalSize.Height)
                Dim destRect As New RectangleF(0, 0, (originalSize.Width * 3.5F), (originalSize.Height * 3.5F))

                ' -- Here: bitmapEnhanced = blank 32 bit bitmap with new size, g = graphics for this bitmap

                bitmapEnhanced = New Bitmap(CInt((originalSize.Width * 3.5F)), CInt((originalSize.Height * 3.5F)), Drawing.Imaging.PixelFormat.Format32bppArgb)
                g = Graphics.FromImage(bitmapEnhanced)

                ' -- Here: Source image (located starting at (0,0) with the size of origin) is drawn
                ' --       into destination image so that it fully covers it

                g.DrawImage(img, destRect, srcRect, GraphicsUnit.Pixel)

                ' -- Here: BitmapEnhanced is saved with the name of filename + ".png", format is PNG

                bitmapEnhanced.Save(fileName + ".png", Imaging.ImageFormat.Png)

                g.Dispose()
                bitmapEnhanced.Dispose()
                ' Image.FromFile keeps the JPG locked until this Dispose.
                img.Dispose()
                Return True
            End If
        Catch ex As Exception
            Try
                g.Dispose()
                bitmapEnhanced.Dispose()
            Catch ex1 As Exception

            End Try

            ' Failure is reported only through the return value, which GenerateQrBarCode does not
            ' check.
            Return False
        End Try
    End Function
    Private Function GetMyIP() As System.Net.IPAddress
        Try
            Using client = New Net.WebClient
                Return System.Net.IPAddress.Parse(System.Text.Encoding.ASCII.GetString(client.DownloadData("https//api.ipify.org")))
            End Using
        Catch
            Return Nothing ' no access or you're not connected.
        End Try
    End Function
    Sub GetList_Period()
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Dim Conection_string As String
            Conection_string = ConectionBank.ConnectionString.ToString
            Dim sb() As String
            ' The string is split on ";" and the second segment is taken, so the connection string
            ' must list the database second. Substring(16) then removes that segment's first 16
            ' characters, so a segment Initial Catalog=Acc1 becomes the lookup name Acc1.
            sb = Conection_string.Split(";")
            Conection_string = sb(1)


            Conection_string = Conection_string.Substring(16)
            ' The period list lives in another database, addressed by its full three-part name, so
            ' the query works from whichever database the connection opened.
            Using cmd As New SqlClient.SqlCommand("select Id as AccountingId,AutoId as PeriodId,NameEnglish as DbName  from [Manage_Cyvovo].[dbo].[List_Period] Where [NameEnglish]=@NameEnglish", ConectionBank)
                cmd.Parameters.AddWithValue("@NameEnglish", Conection_string)
                ' Load appends to the form-level table. This method runs once per form, so only
                ' one set of rows is ever present.
                Dt_Period.Load(cmd.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            If Dt_Period.Rows.Count > 0 Then

            End If
            Dt_Period.Dispose()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            GetError(ex.Message, "FrmGenerateQrBarCode_visitor", "GetList_Period")
        End Try
    End Sub
    Private Sub BtnCreate_Click(sender As System.Object, e As System.EventArgs) Handles BtnCreate.Click
        ' Checks run in order: server address, then password, then a confirmation when a stored
        ' row exists. Any failure exits before anything is written.
        If txtIP.Text.Trim = "" Then
            MessageBox.Show("لطفا آدرس سرور  را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If String.IsNullOrEmpty(TxtPass.Text) Then
            MessageBox.Show("پرسنل فاقد رمز عبور می باشد، لطفا ابتدا وارد بخش تعاریف شده و رمز عبور را تعیین کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If old_Id > 0 Then
            If MessageBox.Show("بارکد ایجادشده، ذخیره و جایگزین بارکد قبلی خواهد شد، مایل به انجام این کار هستید", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        ' Clearing the token forces a new random one, so a replaced code never reuses the old file
        ' name or value.
        QRCode = ""
        ' AndAlso skips generation when no period row was found, and saving happens only when the
        ' image was produced.
        If Dt_Period.Rows.Count > 0 AndAlso GenerateQrBarCode(Dt_Period.Rows(0)("DbName"), txtIP.Text.Trim) Then
            SaveBarcode()
        End If
    End Sub
    Private Function SaveBarcode() As Boolean
        ' The delete and the insert both run in this transaction, so a failed insert rolls back
        ' the delete and the old row stays.
        Dim transaction As New CommittableTransaction
        Try
            Dim DES As New DESCryptoServiceProvider
            Dim SEC As New Security
            ' SEC supplies the DES IV and key. The password is encrypted with them and stored as
            ' binary.
            DES.IV = SEC.Kiv
            DES.Key = SEC.Kkey

            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' Enlisting needs the open connection from the lines above.
            ConectionBank.EnlistTransaction(transaction)
            If old_Id > 0 Then
                Using cmd As New SqlClient.SqlCommand("DELETE FROM tbl_deviceLoginQR WHERE Id=@Id", ConectionBank)
                    cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = old_Id
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Using cmd As New SqlClient.SqlCommand("INSERT INTO tbl_deviceLoginQR (QRCode,UserCode,UserType,Password,IMEI,AccountingId,PeriodId,DbName,Ip,DeviceType,Active,OnceUse) VALUES(@QRCode,@UserCode,@UserType,@Password,@IMEI,@AccountingId,@PeriodId,@DbName,@Ip,@DeviceType,@Active,@OnceUse);SELECT @@IDENTITY", ConectionBank)
                cmd.Parameters.AddWithValue("@QRCode", SqlDbType.NVarChar).Value = QRCode.ToString
                cmd.Parameters.AddWithValue("@UserCode", SqlDbType.Int).Value = (CLng(TxtId.Text.Trim))
                cmd.Parameters.AddWithValue("@UserType", SqlDbType.Int).Value = (type_user)
                cmd.Parameters.AddWithValue("@Password", SqlDbType.VarBinary).Value = (SEC.StringEncrypt(TxtPass.Text.ToString, DES.CreateEncryptor))
                cmd.Parameters.AddWithValue("@IMEI", SqlDbType.NVarChar).Value = (TxtIMEI.Text.ToString)
                cmd.Parameters.AddWithValue("@AccountingId", SqlDbType.Int).Value = (CLng(Dt_Period.Rows(0)("AccountingId")))
                cmd.Parameters.AddWithValue("@PeriodId", SqlDbType.Int).Value = (CLng(Dt_Period.Rows(0)("PeriodId")))
                cmd.Parameters.AddWithValue("@DbName", SqlDbType.NVarChar).Value = (Dt_Period.Rows(0)("DbName").ToString)
                cmd.Parameters.AddWithValue("@Ip", SqlDbType.NVarChar).Value = (txtIP.Text.ToString)
                cmd.Parameters.AddWithValue("@DeviceType", SqlDbType.NVarChar).Value = "LordabexApp"
                ' Active and OnceUse come from the check boxes, which GetInfo fills from the
                ' stored row when there is one.
                cmd.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = (ChkActive.Checked)
                cmd.Parameters.AddWithValue("@OnceUse", SqlDbType.Bit).Value = (ChkOnceUse.Checked)
                ' SELECT @@IDENTITY returns the new row's id. Storing it in old_Id means another
                ' click on this form replaces this row instead of adding a second one.
                old_Id = cmd.ExecuteScalar
            End Using

            transaction.Commit()
            transaction.Dispose()

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            ' Undoes the delete as well, so the database stays as it was before the click.
            transaction.Rollback()
            transaction.Dispose()

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGenerateQrBarCode_visitor", "SaveBarcode")

            Return False
        End Try
    End Function

    Private Sub Btn_copy_Click(sender As System.Object, e As System.EventArgs) Handles Btn_copy.Click
        Try
            ' Copies only when the picture box holds an image, and any clipboard error is ignored.
            If PicBoxQr.Image IsNot Nothing Then
                Clipboard.SetImage(PicBoxQr.Image)
                MessageBox.Show("تصویر کپی شد", "کاربر گرامی ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A right-click on the code acts as a shortcut for the copy button.
    ''' </summary>
    Private Sub PicBoxQr_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PicBoxQr.MouseClick
        Try
            If e.Button = MouseButtons.Right Then
                Btn_copy_Click(Nothing, Nothing)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Esc closes the form, F2 generates and saves, and F3 copies. The form and the controls below
    ''' send KeyDown here, so the keys work while any of those controls has focus.
    ''' </summary>
    Private Sub getKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            BtnCreate_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            Btn_copy_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub FrmGenerateQrBarCode_visitor_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        getKey(e)
    End Sub


    Private Sub Txtname_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Txtname.KeyDown
        getKey(e)
    End Sub

    Private Sub txtIP_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtIP.KeyDown
        getKey(e)
    End Sub

    Private Sub BtnCreate_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnCreate.KeyDown
        getKey(e)
    End Sub

    Private Sub Btn_copy_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Btn_copy.KeyDown
        getKey(e)
    End Sub
End Class
