' Edits the splash-screen settings kept in the DB_Info table: a logo image, a background choice
' and three custom texts. On load, GetInfo reads the stored values into the form and falls back to
' the current user's company image when no logo loads. The three text boxes then show gray
' placeholder text whenever they are empty. Saving runs SvaeLogo, which writes every value back to
' DB_Info, and only if that succeeds SaveLogoInPath, which reads the logo back from the database
' and exports it as a PNG under a catalog folder. The database methods share the ConectionBank
' connection, opening it when needed and closing it afterwards.
Imports System.IO
Public Class FrmSplash
    Private Sub PCImage_Click(sender As Object, e As EventArgs) Handles PCImage.Click
    End Sub

    ''' <summary>
    ''' Double-clicking the picture lets the user pick a new logo. A file above 800 KB is rejected,
    ''' and on success focus moves to the first text box.
    ''' </summary>
    Private Sub PCImage_DoubleClick(sender As Object, e As EventArgs) Handles PCImage.DoubleClick
        Try
            Dim _Open As New OpenFileDialog
            _Open.Filter = "Image Files (*.jpg;*.png)|*.gif;*.jpg;*.png;*.jpeg"
            _Open.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so nothing changes.
            If _Open.FileName = "" Then Exit Sub
            ' Size is in whole kilobytes after rounding. For example, 819,700 bytes gives 800.49,
            ' which rounds to 800 and is accepted, while 820,000 bytes gives 800.78, which rounds
            ' to 801 and is rejected.
            Dim _Size As Double = Math.Round(My.Computer.FileSystem.GetFileInfo(_Open.FileName).Length / 1024, 0)
            If _Size > 800 Then
                MessageBox.Show("حجم لوگوی  انتخابی باید از 800 کیلوبایت کمتر باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                _Open.Dispose()
                Exit Sub
            End If
            PCImage.Image = Image.FromFile(_Open.FileName)
            If PCImage.Image Is Nothing Then Exit Sub
            PCImage.SizeMode = PictureBoxSizeMode.StretchImage
            Me.TxtCustom1.Focus()
            _Open.Dispose()
        Catch ex As Exception
            ' Errors such as an unreadable image file are passed to GetError instead of being
            ' raised.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AddImageToPeople", "BtnSelectImage_Click")
        End Try
    End Sub

    ''' <summary>
    ''' GetInfo must run first so the placeholder checks below see the stored texts rather than the
    ''' designer defaults.
    ''' </summary>
    Private Sub FrmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetInfo()
        ' A box that is blank, whitespace-only or already holds its placeholder gets the
        ' placeholder in gray, and any real text is shown in black. Each box's Leave handler
        ' repeats the same rule.
        If Me.TxtCustom1.Text.Trim = "" Or String.IsNullOrEmpty(Me.TxtCustom1.Text) Or Me.TxtCustom1.Text = "متن سفارشی اول" Then
            Me.TxtCustom1.Text = "متن سفارشی اول"
            Me.TxtCustom1.ForeColor = Color.Gray
        Else
            Me.TxtCustom1.ForeColor = Color.Black
        End If
        If Me.TxtCustom2.Text.Trim = "" Or String.IsNullOrEmpty(Me.TxtCustom2.Text) Or Me.TxtCustom2.Text = "متن سفارشی دوم" Then
            Me.TxtCustom2.Text = "متن سفارشی دوم"
            Me.TxtCustom2.ForeColor = Color.Gray
        Else
            Me.TxtCustom2.ForeColor = Color.Black
        End If
        If Me.TxtCustom3.Text.Trim = "" Or String.IsNullOrEmpty(Me.TxtCustom3.Text) Or Me.TxtCustom3.Text = "متن سفارشی سوم" Then
            Me.TxtCustom3.Text = "متن سفارشی سوم"
            Me.TxtCustom3.ForeColor = Color.Gray
        Else
            Me.TxtCustom3.ForeColor = Color.Black
        End If
        Me.PCImage.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' Loads the splash settings from the first row of DB_Info into the controls, then tries the
    ''' company logo if no splash logo was loaded. Any failure closes the connection, logs the error
    ''' and closes the form.
    ''' </summary>
    Private Sub GetInfo()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Dim _Reader As SqlClient.SqlDataReader = Nothing
            Using _Cmd As New SqlClient.SqlCommand("select SplashLogo,SpalshBackGroundColor,SplashText1,SplashText2,SplashText3 from DB_Info", ConectionBank)
                _Reader = _Cmd.ExecuteReader
            End Using
            ' Only the first row is read. With no rows the controls keep their designer values.
            If _Reader.HasRows Then
                _Reader.Read()
                ' A NULL text becomes that box's placeholder, which the Load handler then shows in
                ' gray.
                Me.TxtCustom1.Text = If(_Reader("SplashText1") Is DBNull.Value, "متن سفارشی اول", _Reader("SplashText1"))
                Me.TxtCustom2.Text = If(_Reader("SplashText2") Is DBNull.Value, "متن سفارشی دوم", _Reader("SplashText2"))
                Me.TxtCustom3.Text = If(_Reader("SplashText3") Is DBNull.Value, "متن سفارشی سوم", _Reader("SplashText3"))
                ' This pairs with SvaeLogo: 0 or NULL selects the white background, and any other
                ' value, such as 1, selects the default one.
                If _Reader("SpalshBackGroundColor") Is DBNull.Value OrElse _Reader("SpalshBackGroundColor") = 0 Then
                    Me.RdoBackGroundwhite.Checked = True
                Else
                    Me.RdoBackGroundDefulte.Checked = True
                End If
                If Not _Reader("SplashLogo") Is DBNull.Value Then
                    Try
                        Dim _MS As New MemoryStream
                        Dim Imagebytes As Byte() = If(_Reader("SplashLogo") Is DBNull.Value, "", _Reader("SplashLogo"))
                        _MS = New MemoryStream(Imagebytes)
                        ' A logo that cannot be decoded is replaced by the TmpImage resource, so a
                        ' bad stored value does not leave the picture empty.
                        PCImage.Image = Image.FromStream(_MS)
                    Catch ex As Exception
                        PCImage.Image = My.Resources.TmpImage
                    End Try
                End If
            End If

            ' The reader is closed before the company query because both use ConectionBank, and a
            ' connection normally serves one open reader at a time.
            _Reader.Close()

            ' The picture is still empty when DB_Info had no rows or a NULL SplashLogo. In that
            ' case the current user's company image, matched on Id_User, is tried instead.
            If PCImage.Image Is Nothing Then
                Dim _ReaderCompany As SqlClient.SqlDataReader = Nothing
                Using _Cmd As New SqlClient.SqlCommand("SELECT TOP 1 CompanyImage FROM Define_Company WHERE IdUser=@IdUser", ConectionBank)
                    _Cmd.Parameters.AddWithValue("@IdUser", Id_User)
                    _ReaderCompany = _Cmd.ExecuteReader
                End Using
                If _ReaderCompany.HasRows Then
                    _ReaderCompany.Read()
                    Try
                        Dim _MS1 As New MemoryStream
                        Dim Imagebytes As Byte() = _ReaderCompany("CompanyImage")
                        _MS1 = New MemoryStream(Imagebytes)
                        PCImage.Image = System.Drawing.Image.FromStream(_MS1)
                    Catch ex As Exception
                        PCImage.Image = My.Resources.TmpImage
                    End Try
                End If
            End If

            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSplash", "GetInfo")
            ' A read failure closes the form from inside Load, so it is not left open showing
            ' incomplete values.
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Entering a box removes the placeholder so typing starts empty. Real text is selected so it
    ''' can be replaced at once.
    ''' </summary>
    Private Sub TxtCustom1_Enter(sender As Object, e As EventArgs) Handles TxtCustom1.Enter
        Me.TxtCustom1.ForeColor = Color.Black
        If Me.TxtCustom1.Text = "متن سفارشی اول" Then
            Me.TxtCustom1.Text = ""
        Else
            Me.TxtCustom1.SelectAll()
        End If
    End Sub

    Private Sub TxtCustom1_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCustom1.KeyDown
        ' Enter walks the boxes in order: 1 to 2, 2 to 3, and 3 to the Save button.
        If e.KeyCode = Keys.Enter Then Me.TxtCustom2.Focus()
    End Sub

    Private Sub TxtCustom1_Leave(sender As Object, e As EventArgs) Handles TxtCustom1.Leave
        If Me.TxtCustom1.Text.Trim = "" Or String.IsNullOrEmpty(Me.TxtCustom1.Text) Or Me.TxtCustom1.Text = "متن سفارشی اول" Then
            Me.TxtCustom1.Text = "متن سفارشی اول"
            Me.TxtCustom1.ForeColor = Color.Gray
        Else
            Me.TxtCustom1.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Txtname_TextChanged(sender As Object, e As EventArgs) Handles TxtCustom1.TextChanged

    End Sub

    Private Sub TxtCustom2_Enter(sender As Object, e As EventArgs) Handles TxtCustom2.Enter
        Me.TxtCustom2.ForeColor = Color.Black
        If Me.TxtCustom2.Text = "متن سفارشی دوم" Then
            Me.TxtCustom2.Text = ""
        Else
            Me.TxtCustom2.SelectAll()
        End If
    End Sub

    Private Sub TxtCustom2_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCustom2.KeyDown
        If e.KeyCode = Keys.Enter Then Me.TxtCustom3.Focus()
    End Sub

    Private Sub TxtCustom2_Leave(sender As Object, e As EventArgs) Handles TxtCustom2.Leave
        If Me.TxtCustom2.Text.Trim = "" Or String.IsNullOrEmpty(Me.TxtCustom2.Text) Or Me.TxtCustom2.Text = "متن سفارشی دوم" Then
            Me.TxtCustom2.Text = "متن سفارشی دوم"
            Me.TxtCustom2.ForeColor = Color.Gray
        Else
            Me.TxtCustom2.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TxtCustom3_Enter(sender As Object, e As EventArgs) Handles TxtCustom3.Enter
        Me.TxtCustom3.ForeColor = Color.Black
        If Me.TxtCustom3.Text = "متن سفارشی سوم" Then
            Me.TxtCustom3.Text = ""
        Else
            Me.TxtCustom3.SelectAll()
        End If
    End Sub

    Private Sub TxtCustom3_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCustom3.KeyDown
        If e.KeyCode = Keys.Enter Then Me.BtnSave.Focus()
    End Sub

    Private Sub TxtCustom3_Leave(sender As Object, e As EventArgs) Handles TxtCustom3.Leave
        If Me.TxtCustom3.Text.Trim = "" Or String.IsNullOrEmpty(Me.TxtCustom3.Text) Or Me.TxtCustom3.Text = "متن سفارشی سوم" Then
            Me.TxtCustom3.Text = "متن سفارشی سوم"
            Me.TxtCustom3.ForeColor = Color.Gray
        Else
            Me.TxtCustom3.ForeColor = Color.Black
        End If
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both steps must succeed before the form closes. If SvaeLogo fails, the export is not
    ''' attempted. Either failure shows the same retry message and keeps the form open.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If SvaeLogo() Then
            If SaveLogoInPath() Then
                MessageBox.Show("عملیات ذخیره سازی با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.Close()
            Else
                MessageBox.Show("عملیات ذخیره سازی با مشکل مواجه شد،مجددا تلاش کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("عملیات ذخیره سازی با مشکل مواجه شد،مجددا تلاش کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes the five splash fields back. The UPDATE has no WHERE clause, so it sets them on every
    ''' row of DB_Info. Returns False after logging if anything throws.
    ''' </summary>
    Private Function SvaeLogo() As Boolean
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using _Cmd As New SqlClient.SqlCommand(" update DB_Info set SplashLogo=@SplashLogo,SpalshBackGroundColor=@SpalshBackGroundColor,SplashText1=@SplashText1,SplashText2=@SplashText2,SplashText3=@SplashText3", ConectionBank)
                ' Placeholder text is stored as an empty string. On the next load it comes back as
                ' empty text, and the Load rule turns it into the placeholder again.
                _Cmd.Parameters.AddWithValue("@SplashText1", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(Me.TxtCustom1.Text.Trim) Or Me.TxtCustom1.Text.Trim = "متن سفارشی اول", "", Me.TxtCustom1.Text.Trim)
                _Cmd.Parameters.AddWithValue("@SplashText2", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(Me.TxtCustom2.Text.Trim) Or Me.TxtCustom2.Text.Trim = "متن سفارشی دوم", "", Me.TxtCustom2.Text.Trim)
                _Cmd.Parameters.AddWithValue("@SplashText3", SqlDbType.NVarChar).Value = If(String.IsNullOrEmpty(Me.TxtCustom3.Text.Trim) Or Me.TxtCustom3.Text.Trim = "متن سفارشی سوم", "", Me.TxtCustom3.Text.Trim)
                ' The white radio button is saved as 0 and anything else as 1, the values GetInfo
                ' reads back.
                _Cmd.Parameters.AddWithValue("@SpalshBackGroundColor", SqlDbType.BigInt).Value = If(Me.RdoBackGroundwhite.Checked = True, 0, 1)
                ' With no picture, the TmpImage resource is shown and stored as JPEG. A chosen or
                ' loaded picture is stored as PNG.
                If PCImage.Image Is Nothing Then
                    Dim _MS As New IO.MemoryStream
                    PCImage.Image = My.Resources.TmpImage
                    PCImage.Image.Save(_MS, Imaging.ImageFormat.Jpeg)
                    Dim InBox As Byte() = _MS.GetBuffer()
                    _Cmd.Parameters.AddWithValue("@SplashLogo", SqlDbType.VarBinary).Value = InBox
                Else
                    Dim _MS As New MemoryStream
                    PCImage.Image.Save(_MS, System.Drawing.Imaging.ImageFormat.Png)
                    Dim _ByteImage As Byte() = _MS.GetBuffer()
                    _Cmd.Parameters.AddWithValue("@SplashLogo", SqlDbType.VarBinary).Value = _ByteImage
                End If
                _Cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSplash", "SvaeLogo")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Holds the last bitmap made by ByteToImage, or Nothing after a failed conversion.
    ''' </summary>
    Dim ImgTemp As Image
    ''' <summary>
    ''' Exports the stored logo to base\images\database name\Banner\SplashLogo.png, but only on a
    ''' machine that AreYouServerExit accepts. The base path comes from DB_Info or, when that is
    ''' empty, from a folder dialog whose choice is saved back for next time.
    ''' </summary>
    Private Function SaveLogoInPath() As Boolean
        Try
            If Not AreYouServerExit() Then
                MessageBox.Show("عملیات ذخیره لوگو در مسیر فقط در سیستم سرور امکان پذیر است, ذخیره اطلاعات انجام شده است جهت ساخت تصاویر لوگو در مسیر در سیستم سرور اقدام فرمایید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Exit Function returns the default False, so after this notice BtnSave_Click also
                ' shows its failure message even though the database update already ran.
                Exit Function
            Else
                Dim BasePath As String = GetCatalogImagepath()
                ' GetCatalogImagepath returns Nothing when DB_Info has no rows. Because Nothing =
                ' "" is True in Visual Basic, that case also opens the dialog.
                If BasePath = "" Then
                    Dim fd As New FolderBrowserDialog
                    ' If the dialog is cancelled, BasePath stays empty and the Directory.Exists
                    ' check below reports the missing folder.
                    If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If fd.SelectedPath = "" Then Exit Function
                        BasePath = fd.SelectedPath
                        If Not SetCatalogImagepath(BasePath) Then Exit Function
                    End If
                    fd.Dispose()
                End If
                If Not Directory.Exists(BasePath) Then
                    MessageBox.Show("مسیر ذخیره سازی تصاویر وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Function
                End If
                ' Each level is created separately. For a base of D:\Cat and a database named
                ' Shop, the logo ends up in D:\Cat\images\Shop\Banner.
                If Not Directory.Exists(BasePath + "\images") Then Directory.CreateDirectory(BasePath + "\images")
                If Not Directory.Exists(BasePath + "\images\" + ConectionBank.Database.ToString) Then Directory.CreateDirectory(BasePath + "\images\" + ConectionBank.Database.ToString)
                If Not Directory.Exists(BasePath + "\images\" + ConectionBank.Database.ToString + "\Banner") Then Directory.CreateDirectory(BasePath + "\images\" + ConectionBank.Database.ToString + "\Banner")
                BasePath = BasePath + "\images\" + ConectionBank.Database.ToString + "\Banner"
                ' The form is disabled while the export runs. The no-row branch and the catch
                ' branch re-enable it, and on success the caller closes the form.
                Me.Enabled = False
                Dim _Tbl As New DataTable
                ' The logo is read back from the database through a separate adapter on
                ' DataSource, so the file matches what SvaeLogo stored.
                Dim _Adp As New SqlClient.SqlDataAdapter("select SplashLogo from DB_Info", DataSource)
                _Adp.Fill(_Tbl)
                If _Tbl.Rows.Count = 0 Then
                    MessageBox.Show("لوگویی برای ذخیره در مسیر انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Me.Enabled = True
                    Exit Function
                End If
                Dim TmpImage As Image = Nothing
                ' ByteToImage returns Nothing for bytes it cannot decode. In that case no file is
                ' written, but the method still returns True.
                TmpImage = ByteToImage(_Tbl.Rows(0).Item("SplashLogo"))
                If TmpImage IsNot Nothing Then
                    TmpImage.Save(BasePath + "\SplashLogo.png", System.Drawing.Imaging.ImageFormat.Png)
                End If
            End If
            Return True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSplash", "SaveLogoInPath")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Decodes bytes into an independent Bitmap copy, so the returned image stays usable after the
    ''' stream and the source image are disposed.
    ''' </summary>
    Private Function ByteToImage(ByVal _ImageByte As Byte()) As System.Drawing.Image
        Try
            Using _MS As New MemoryStream(_ImageByte)
                Using _Src As System.Drawing.Image = System.Drawing.Image.FromStream(_MS)
                    ImgTemp = New Bitmap(_Src)
                End Using
                Return ImgTemp
            End Using
        Catch ex As Exception
            ImgTemp = Nothing
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored catalog base path, an empty string for NULL, or an empty string after
    ''' logging an error. Finally closes the connection on every path.
    ''' </summary>
    Private Function GetCatalogImagepath() As String
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using _Cmd As New SqlClient.SqlCommand("Select top 1 isnull(CatalogImagePath,'') As CatalogImagePath From DB_Info", ConectionBank)
                Return _Cmd.ExecuteScalar
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSplash", "GetCatalogImagepath")
            Return ""
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Function
    ''' <summary>
    ''' Saves the chosen base path to every row of DB_Info and reports whether the update ran
    ''' without an exception.
    ''' </summary>
    Private Function SetCatalogImagepath(ByVal Path As String) As Boolean
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using _Cmd As New SqlClient.SqlCommand("Update DB_Info Set CatalogImagePath=@CatalogImagePath", ConectionBank)
                _Cmd.Parameters.AddWithValue("@CatalogImagePath", SqlDbType.NVarChar).Value = Path
                _Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmAppBanner", "SetCatalogImagepath")
            Return False
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Function

End Class
