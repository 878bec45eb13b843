' Prepares the web-settings form. On load it checks the user's rights for form code F304 and makes
' sure a company profile row exists, offering the profile dialog once if not. It then fills the
' language list, sort combo, settings and company info, and binds the home-page structure rows to
' DGV1. The form stays disabled with the progress picture visible while this runs. A helper asks a
' public service for the machine's external IP address.
Imports System.Data.SqlClient
Imports System.Net

Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    Private Sub FrmWebSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '**** دسترسی فرم ****
        Access_Form = Get_Access_Form("F304")
        ' "-1" skips both checks. An empty value means no rights were assigned, and a first
        ' character of 0 means access is blocked; either case closes the form.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        '**** دسترسی فرم ****
        Me.Enabled = False
        PicProccess.Visible = True
        If ExistsRowInCompanyProfile() <= 0 Then
            Using Com As New FrmCompanyProfile
                Com.ShowDialog()
            End Using
            ' If the count is still zero after the dialog closes, the form closes rather than
            ' running without company data.
            If ExistsRowInCompanyProfile() <= 0 Then
                Me.Close()
                Exit Sub
            End If
        End If

        Fill_ChkComLanguage()
        FillComboSortKala()
        GetInfo()

        GetCompanyInfo()
        PicProccess.Visible = False
        EnableBtnBanner()
        GethomeStructure()
        disable(True)
        Me.Enabled = True
        DGV1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
    End Sub
    Private Sub GethomeStructure()
        Try
            Dim _DataTable As DataTable
            _DataTable = New DataTable
            _DataTable.Clear()
            If _DataTable IsNot Nothing Then _DataTable.Dispose()
            ' The query adds a computed NameStructure column: a Persian label chosen by RowType,
            ' with unknown values falling back to the search-box label, plus a bracketed suffix
            ' for ContentType 1 to 8 and nothing otherwise. For example, RowType 3 with
            ' ContentType 8 gives the carousel label followed by the banner suffix. Rows come back
            ' in OrderIndex order.
            Dim _SqlDataAdapter As New SqlDataAdapter("SELECT * ,NameStructure = (CASE WHEN RowType = 0 THEN N'سرچ باکس' WHEN RowType = 1 THEN N'اسلایدر' WHEN RowType = 2 THEN N'دسته بندی' WHEN RowType = 3 THEN N'کاروسل' WHEN RowType = 4 THEN N'برند' WHEN RowType = 5 THEN N'لوگو' ELSE N'سرچ باکس' END ) + (CASE WHEN ContentType = 1 THEN N'  (دسته بندی اصلی)' WHEN ContentType = 2 THEN N'  (دسته بندی خاص)' WHEN ContentType = 3 THEN N'  (کالاهای پرفروش)' WHEN ContentType = 4 THEN N'  (بیشترین تخفیفات)' WHEN ContentType = 5 THEN N'  (محصولات جدید)' WHEN ContentType = 6 THEN N'  (کالاهای پیشنهادی)' WHEN ContentType =7 THEN N'  (کالاهای مورد علاقه)' WHEN ContentType = 8 THEN N'  (بنر)' ELSE N'' END) FROM tbl_homeStructure ORDER BY OrderIndex", ConectionBank)
            _SqlDataAdapter.Fill(_DataTable)
            ' With automatic columns off, only columns already defined on the grid display data.
            DGV1.AutoGenerateColumns = False
            DGV1.DataSource = _DataTable.DefaultView
            ' Runs the selection handler once so controls tied to the current row reflect the
            ' newly bound data.
            DGV1_SelectionChanged(Nothing, Nothing)
            For i = 0 To DGV1.Rows.Count - 1
                Dim row = DGV1.Rows(i)
                row.Height = 50
            Next
        Catch ex As Exception
            ' Errors go to GetError with the form and method names instead of being rethrown.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "GethomeStructure")
        End Try
    End Sub
    Private Sub Fill_ChkComLanguage()
        Try
            Dim dt As New DataTable
            dt.Columns.Add("Id", GetType(String))
            dt.Columns.Add("Nam", GetType(String))
            ' Id holds the language code, and Nam holds the displayed name.
            dt.Rows.Add(New Object() {"fa", "فارسی"})
            dt.Rows.Add(New Object() {"ku", "کردی"})
            dt.Rows.Add(New Object() {"ar", "عربی"})
            dt.Rows.Add(New Object() {"en", "انگلیسی"})
            ChkComLanguage.DropDownDataSource = dt

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "Fill_ChkComLanguage")
        End Try
    End Sub
    Private Function GetMyIP() As System.Net.IPAddress
        Try

            ' Any failure, such as no network or a reply that doesn't parse as an address, returns
            ' Nothing.
            Using downloadData = New WebClient()
                Return System.Net.IPAddress.Parse(System.Text.Encoding.ASCII.GetString(downloadData.DownloadData("https://api.ipify.org")))
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
