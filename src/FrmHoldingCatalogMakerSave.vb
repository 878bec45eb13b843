' Exports catalog images from one or more databases into a folder tree on disk while a progress
' bar tracks the work. When the form is shown, SaveCatalogInpath reads the root folder and image
' format from DB_Info over the shared PublicFunction.ConectionBank connection, asks the user for a
' folder when none is stored or it does not exist, and stores the choice with SetCatalogImagepath.
' For each entry of strDbName it clears old product and category images, then writes pending
' product, category and brand images and the company logo under images\<first part of the entry>.
' CatalogSaved is set only after every entry completes, and only then does the Shown handler run
' UpdateNewInsert.
Imports System.Data.SqlClient
Imports System.IO

Public Class FrmHoldingCatalogMakerSave
    ''' <summary>
    ''' Holds the image most recently decoded by ByteToImageForSave; it is Nothing after a failed
    ''' decode.
    ''' </summary>
    Dim ImgTemp As Image
    ''' <summary>
    ''' Equals the running count of finished steps, because mCountCatImg - (mCountCatImg - mCounter)
    ''' reduces to mCounter.
    ''' </summary>
    Dim ProgressValue As Integer = 0
    ''' <summary>
    ''' Set to True only after the loop over all entries finishes; every GoTo CloseForm and every
    ''' caught exception skips it, so UpdateNewInsert does not run in those cases.
    ''' </summary>
    Dim CatalogSaved As Boolean = False
    ''' <summary>
    ''' Comma-separated list that the caller sets before showing the form. Each entry is split on
    ''' "@": part 0 names the folder under images and is the second argument to
    ''' PublicFunction.SetDataSource, and part 1 is the first argument.
    ''' </summary>
    Public strDbName As String = ""


    ''----------------------------------------------------Form_Load
    Private Sub FrmHoldingCatalogMakerSave_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Shown fires once the dialog is visible, so the work below runs on the UI thread with the
    ''' form already painted. UpdateNewInsert runs only when SaveCatalogInpath finished every
    ''' entry, as recorded in CatalogSaved.
    ''' </summary>
    Private Sub FrmHoldingCatalogMakerSave_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Lets pending paint messages run so the form and its progress bar appear before the long
        ' export blocks the UI thread.
        Application.DoEvents()
        SaveCatalogInpath()
        If CatalogSaved Then UpdateNewInsert()
    End Sub


    ''' <summary>
    ''' Returns Nothing instead of throwing for a null array, an empty array or bytes that do not
    ''' decode, so callers can skip such rows. Image.FromStream needs its stream to stay open while
    ''' the image is in use, so the stream is not disposed here.
    ''' </summary>
    Private Function ByteToImageForSave(ByVal _ImageByte As Byte()) As Image
        Dim MS As New IO.MemoryStream
        Try
            MS = New IO.MemoryStream(_ImageByte)
            ImgTemp = Image.FromStream(MS)
            Return ImgTemp
        Catch ex As Exception
            ImgTemp = Nothing
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Swallows any error, so a missing or locked file is silently left alone.
    ''' </summary>
    Private Sub DeleteImageInpath(ByVal FileName As String)
        Try
            File.Delete(FileName)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs one pass per strDbName entry. The folder is resolved first, the count of expected steps
    ''' sets the progress maximum, old files are deleted, and then product, category, brand and
    ''' company images are written. A failure in one company logo is logged and the loop continues,
    ''' while any other exception ends the whole run.
    ''' </summary>
    Private Sub SaveCatalogInpath()
        Try
            ' An empty list stops the export before any dialog or query, and the form stays open.
            If strDbName.Length <= 0 Then
                MessageBox.Show("لطفا مسیر ذخیره سازی را انتخاب کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            For Each m As String In strDbName.Split(",")
                Dim Catalogimgpath As String = ""
                Dim CatalogImagesFormat As String = "jpg"
                ' The path is read again on every pass, so once the first pass stores a chosen
                ' folder through SetCatalogImagepath, later entries find it and are not prompted.
                ' A Nothing result from a failed read is treated like an empty setting.
                Dim dt As DataTable = GetCatalogImagepath()
                If dt Is Nothing Then
                    Catalogimgpath = ""
                    CatalogImagesFormat = "jpg"
                Else
                    If dt.Rows.Count = 0 Then
                        Catalogimgpath = ""
                        CatalogImagesFormat = "jpg"
                    Else
                        Catalogimgpath = dt.Rows(0)("CatalogImagePath")
                        CatalogImagesFormat = dt.Rows(0)("CatalogImagesFormat")
                    End If
                End If
                ' If the user cancels this dialog, the path stays empty and the Directory.Exists
                ' check below shows the error and offers a second dialog.
                If Catalogimgpath = "" Then
                    Using FD As New FolderBrowserDialog
                        If FD.ShowDialog() = DialogResult.OK Then
                            If FD.SelectedPath = "" Then GoTo CloseForm
                            Catalogimgpath = FD.SelectedPath
                            ' A failed save of the chosen folder ends the export without setting
                            ' CatalogSaved.
                            If SetCatalogImagepath(Catalogimgpath) = False Then GoTo CloseForm
                        End If
                    End Using
                End If
                If Directory.Exists(Catalogimgpath) = False Then
                    MessageBox.Show("مسیر ذخیره سازی تصاویر درست انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Using FD As New FolderBrowserDialog
                        If FD.ShowDialog() = DialogResult.OK Then
                            If FD.SelectedPath = "" Then GoTo CloseForm
                            Catalogimgpath = FD.SelectedPath
                            If SetCatalogImagepath(Catalogimgpath) = False Then GoTo CloseForm
                        End If
                    End Using
                    ' A second cancel or an invalid choice ends the run here.
                    If Directory.Exists(Catalogimgpath) = False Then GoTo CloseForm
                End If
                ' Builds images\<entry>\ with its Category, Banner and Brand subfolders, creating
                ' only those that are missing so existing content elsewhere is kept.
                If Directory.Exists(Catalogimgpath & "\images") = False Then
                    Directory.CreateDirectory(Catalogimgpath & "\images")
                End If
                If Directory.Exists(Catalogimgpath & "\images\" & m.Split("@")(0)) = False Then
                    Directory.CreateDirectory(Catalogimgpath & "\images\" & m.Split("@")(0))
                End If
                If Directory.Exists(Catalogimgpath & "\images\" & m.Split("@")(0) + "\Category") = False Then
                    Directory.CreateDirectory(Catalogimgpath & "\images\" & m.Split("@")(0) & "\Category")
                End If
                If Directory.Exists(Catalogimgpath & "\images\" & m.Split("@")(0) + "\Banner") = False Then
                    Directory.CreateDirectory(Catalogimgpath & "\images\" & m.Split("@")(0) & "\Banner")
                End If
                If Directory.Exists(Catalogimgpath & "\images\" & m.Split("@")(0) + "\Brand") = False Then
                    Directory.CreateDirectory(Catalogimgpath & "\images\" & m.Split("@")(0) & "\Brand")
                End If
                ' From here on the path points at this entry's own folder, and every file
                ' operation below stays inside it.
                Catalogimgpath = Catalogimgpath & "\images\" & m.Split("@")(0)
                'Fetching Count Of Images
                Dim mCounter As Integer = 0
                Dim mCountCatImg As Integer = 0
                Dim tblImages As New DataTable
                ' Product images to export are rows flagged as inserted or updated, ordered by
                ' IdKala and then Id, read through a connection built for this entry.
                Using sadapter As New SqlClient.SqlDataAdapter("select Id,IdKala,[Image],[ImageOrder] From CatalogKalaImage Where insertStat=1 Or UpdateStat=1 Order by IdKala,Id", PublicFunction.SetDataSource(m.Split("@")(1), m.Split("@")(0)))
                    sadapter.Fill(tblImages)
                End Using
                Dim tblImagesCategory As New DataTable
                ' Only the category and brand row counts are fetched here, to size the progress
                ' bar before the full rows are loaded.
                Using sadapter As New SqlClient.SqlDataAdapter(" Select [CategoryCount]=(SELECT Count(Id) FROM CatalogCategoryImage WHERE insertStat = 1 OR UpdateStat = 1)", PublicFunction.SetDataSource(m.Split("@")(1), m.Split("@")(0)))
                    sadapter.Fill(tblImagesCategory)
                End Using
                Dim tblImagesBrand As New DataTable
                Using sadapter As New SqlClient.SqlDataAdapter(" Select [BrandCount]=(SELECT Count(Id) FROM CatalogBrand WHERE insertStat = 1 OR UpdateStat = 1)", PublicFunction.SetDataSource(m.Split("@")(1), m.Split("@")(0)))
                    sadapter.Fill(tblImagesBrand)
                End Using
                ' Example: 10 product rows, 3 categories, 2 brands, 4 .jpg and 0 .png files give
                ' 10+3+2+(4+1)+(0+1) = 21. The steps counted below are 4 deletions, 1 folder
                ' reset, 10+3+2 saves, 20 in all, so the bar stays within its maximum.
                mCountCatImg = 1
                ' With no product rows the count starts at 1 instead of 0.
                If tblImages.Rows.Count > 0 Then mCountCatImg = tblImages.Rows.Count
                If tblImagesCategory.Rows.Count > 0 Then
                    mCountCatImg += tblImagesCategory.Rows(0)("CategoryCount")
                End If
                If tblImagesBrand.Rows.Count > 0 Then
                    mCountCatImg += tblImagesBrand.Rows(0)("BrandCount")
                End If
                ' Only top-level .jpg and .png files of the entry folder are listed; the Category,
                ' Banner and Brand subfolders are handled separately.
                Dim di As New IO.DirectoryInfo(Catalogimgpath)
                Dim aryFiJPG As IO.FileInfo() = di.GetFiles("*.jpg")
                Dim aryFiPng As IO.FileInfo() = di.GetFiles("*.png")
                mCountCatImg += aryFiJPG.Count + 1
                mCountCatImg += aryFiPng.Count + 1
                'Usage ProgressBar 
                ProgressValue = 0
                ProgressBar1.Value = 1
                ProgressBar1.Maximum = mCountCatImg
                Application.DoEvents()


                ' Every old product image is removed before the new set is written, so products no
                ' longer flagged leave no files behind.
                For Each fi As System.IO.FileInfo In aryFiJPG
                    fi.Delete()
                    mCounter += 1
                    ' The value is clamped to at least 1 to match the starting value set above.
                    ProgressValue = mCountCatImg - (mCountCatImg - mCounter)
                    ProgressBar1.Value = If(ProgressValue < 1, 1, ProgressValue)
                    Application.DoEvents()
                Next
                For Each fi As System.IO.FileInfo In aryFiPng
                    fi.Delete()
                    mCounter += 1
                    ProgressValue = mCountCatImg - (mCountCatImg - mCounter)
                    ProgressBar1.Value = If(ProgressValue < 1, 1, ProgressValue)
                    Application.DoEvents()
                Next
                ' Recursively deletes and recreates Category, clearing old category images. Brand
                ' and Banner are not cleared, so their files are only overwritten by name.
                Directory.Delete(Catalogimgpath + "\Category", True)
                If Directory.Exists(Catalogimgpath + "\Category") = False Then
                    Directory.CreateDirectory(Catalogimgpath + "\Category")
                End If
                ' Counts the Category reset as one progress step.
                mCounter += 1
                ProgressValue = mCountCatImg - (mCountCatImg - mCounter)
                ProgressBar1.Value = If(ProgressValue < 1, 1, ProgressValue)
                Application.DoEvents()
                Dim img As Image = Nothing
                For Each tr As DataRow In tblImages.Rows
                    ' TryCast gives Nothing for a DBNull column, and ByteToImageForSave returns
                    ' Nothing for that, so the row is skipped but still advances the progress.
                    img = ByteToImageForSave(TryCast(tr("Image"), Byte()))
                    If img IsNot Nothing Then
                        ' Files are named Img_<IdKala>_<ImageOrder>.jpg, and the encoder is PNG
                        ' when the stored format is "png" and JPEG for any other value.
                        img.Save(Catalogimgpath & "\Img_" & tr("IdKala").ToString & "_" & tr("ImageOrder").ToString & ".jpg", If(CatalogImagesFormat = "png", System.Drawing.Imaging.ImageFormat.Png, System.Drawing.Imaging.ImageFormat.Jpeg))
                        img.Dispose()
                    End If
                    mCounter += 1
                    ProgressValue = mCountCatImg - (mCountCatImg - mCounter)
                    ProgressBar1.Value = If(ProgressValue < 1, 1, ProgressValue)
                    Application.DoEvents()
                Next
                If tblImages IsNot Nothing Then tblImages.Dispose()
                If tblImagesCategory IsNot Nothing Then tblImagesCategory.Dispose()
                Dim tblImagesCategory1 As New DataTable
                ' Reads the category images and saves each as Category\Cat_<IdCategory>.jpg with
                ' the same encoder choice as the product images.
                Using sadapter As New SqlClient.SqlDataAdapter("SELECT IdCategory ,isnull([Image],'') As [Image] FROM CatalogCategoryImage WHERE insertStat = 1 OR UpdateStat = 1 ORDER BY IdCategory", PublicFunction.SetDataSource(m.Split("@")(1), m.Split("@")(0)))
                    sadapter.Fill(tblImagesCategory1)
                End Using
                If mCountCatImg = 0 And tblImagesCategory1.Rows.Count > 0 Then mCountCatImg = tblImagesCategory1.Rows.Count
                ' A row whose bytes fail to decode is skipped but still counts toward the
                ' progress.
                For Each tr As DataRow In tblImagesCategory1.Rows
                    img = ByteToImageForSave(tr("Image"))
                    If img IsNot Nothing Then
                        img.Save(Catalogimgpath & "\Category\Cat_" & tr("IdCategory").ToString & ".jpg", If(CatalogImagesFormat = "png", System.Drawing.Imaging.ImageFormat.Png, System.Drawing.Imaging.ImageFormat.Jpeg))
                        img.Dispose()
                    End If
                    mCounter += 1
                    ProgressValue = mCountCatImg - (mCountCatImg - mCounter)
                    ProgressBar1.Value = If(ProgressValue < 1, 1, ProgressValue)
                    Application.DoEvents()
                Next
                If tblImagesCategory1 IsNot Nothing Then tblImagesCategory1.Dispose()
                If tblImagesCategory IsNot Nothing Then tblImagesCategory.Dispose()
                If tblImagesBrand IsNot Nothing Then tblImagesBrand.Dispose()
                Dim tblImagesBrand1 As New DataTable
                ' Reads the brand images and saves each as Brand\Br_<Id>.jpg with the same encoder
                ' choice.
                Using sadapter As New SqlClient.SqlDataAdapter("SELECT Id ,isnull([Image],'') As [Image] FROM CatalogBrand WHERE insertStat = 1 OR UpdateStat = 1 ORDER BY Id", PublicFunction.SetDataSource(m.Split("@")(1), m.Split("@")(0)))
                    sadapter.Fill(tblImagesBrand1)
                End Using
                If mCountCatImg = 0 And tblImagesBrand1.Rows.Count > 0 Then mCountCatImg = tblImagesBrand1.Rows.Count
                For Each tr As DataRow In tblImagesBrand1.Rows
                    img = ByteToImageForSave(tr("Image"))
                    If img IsNot Nothing Then
                        img.Save(Catalogimgpath & "\Brand\Br_" & tr("Id").ToString & ".jpg", If(CatalogImagesFormat = "png", System.Drawing.Imaging.ImageFormat.Png, System.Drawing.Imaging.ImageFormat.Jpeg))
                        img.Dispose()
                    End If
                    mCounter += 1
                    ProgressValue = mCountCatImg - (mCountCatImg - mCounter)
                    ProgressBar1.Value = If(ProgressValue < 1, 1, ProgressValue)
                    Application.DoEvents()
                Next
                If tblImagesBrand1 IsNot Nothing Then tblImagesBrand1.Dispose()
                If tblImagesBrand IsNot Nothing Then tblImagesBrand.Dispose()
                ' Only the first Define_Company row is read, and its logo is always written as
                ' Banner\Companyicon.Png in PNG whatever the stored format.
                Dim tblImagesCompany As New DataTable
                Using sadapter As New SqlClient.SqlDataAdapter("Select top 1 CompanyImage From Define_Company", PublicFunction.SetDataSource(m.Split("@")(1), m.Split("@")(0)))
                    sadapter.Fill(tblImagesCompany)
                End Using

                If tblImagesCompany.Rows.Count > 0 Then
                    Try
                        Dim MS As New IO.MemoryStream
                        Dim ImageByte() As Byte = tblImagesCompany.Rows(0)("CompanyImage")
                        MS = New IO.MemoryStream(ImageByte)
                        img = Image.FromStream(MS)
                        img.Save(Catalogimgpath & "\Banner\Companyicon.Png", System.Drawing.Imaging.ImageFormat.Png)
                        img.Dispose()
                        If tblImagesCompany IsNot Nothing Then tblImagesCompany.Dispose()
                    Catch ex As Exception
                        ' Logging here keeps a bad logo from ending the export, so the next entry
                        ' still runs.
                        PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogMakerSave", "SaveCatalogInpath-CompanyImage")
                    End Try
                End If
            Next m
            ' Reached only when every entry finished, which lets the Shown handler call
            ' UpdateNewInsert.
            CatalogSaved = True
            Me.Close()
            Dim strMessage As String = "ذخیره سازی با موفقیت انجام شد"
            MessageBox.Show(strMessage, "کاربر", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
' Every early exit jumps here, skipping both the success flag and the success message.
CloseForm:
            Me.Close()
        Catch ex As Exception
            ' Any other failure is logged and closes the form with CatalogSaved still False.
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogMakerSave", "SaveCatalogInpath")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first DB_Info row, using isnull so a null path becomes empty and a null format
    ''' becomes jpg. Returns Nothing on error after logging it, and closes the shared connection
    ''' whatever the outcome.
    ''' </summary>
    Private Function GetCatalogImagepath() As DataTable
        Dim dt As New DataTable
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("Select top 1 isnull(CatalogImagePath,'') As CatalogImagePath,isnull(CatalogImagesFormat,'jpg') As CatalogImagesFormat From DB_Info", PublicFunction.ConectionBank)
                dt.Load(cmd.ExecuteReader)
            End Using
            Return dt
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogMakerSave", "GetCatalogImagepath")
            Return Nothing
        Finally
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Writes the path to CatalogImagePath on every DB_Info row, since the update has no filter,
    ''' and returns False after logging any error so callers can stop the export.
    ''' </summary>
    Private Function SetCatalogImagepath(ByVal Path As String) As Boolean
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("Update DB_Info Set CatalogImagePath=@CatalogImagePath", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@CatalogImagePath", SqlDbType.NVarChar).Value = Path
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogMakerSave", "SetCatalogImagepath")
            Return False
        Finally
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Clears the NewInsert flag on every CatalogKalaCategoryR row over the shared connection.
    ''' Errors are logged and not rethrown, so the Shown handler finishes either way.
    ''' </summary>
    Private Sub UpdateNewInsert()
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("Update CatalogKalaCategoryR Set NewInsert=0", PublicFunction.ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogMakerSave", "UpdateNewInsert")
        Finally
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets CatalogImagesFormat to png on every DB_Info row, which GetCatalogImagepath then returns
    ''' and which makes the save loops pick the PNG encoder. Errors are logged and swallowed.
    ''' </summary>
    Private Sub UpdateCatalogImagesFormat()
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("Update DB_Info Set CatalogImagesFormat='png'", PublicFunction.ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmCatalogMakerSave", "UpdateCatalogImagesFormat")
        Finally
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Sub

End Class
