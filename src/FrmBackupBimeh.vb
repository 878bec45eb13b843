' Exports the list whose id is typed in TxtIdlist from SQL Server into two .DBF tables in a folder
' the user picks: a single summary row into DSKKAR00.DBF and one row per person into DSKWOR00.DBF.
' BtnSave_Click checks the folder, then calls CreateDSKFFile and CreateDSWFile in that order. Each
' one copies a template file of the same name from the application folder over the target, fetches
' its rows through ExportDtToDBF, and inserts them with the Visual FoxPro OLE DB provider. Text
' fields pass through Unicode_To_IranSystem first, while codes, dates and amounts go in as they
' are. The export disables the form, each inserted row advances ProgBar, and BtnSave_Click turns
' the controls back on at the end.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ConvertWindowsPersianToDos
Imports System.Text

Public Class FrmBackupBimeh

    ''' <summary>
    ''' Starts the target folder at the root of drive C, so Save works without browsing as long as
    ''' that folder exists.
    ''' </summary>
    Private Sub FrmBackupBimeh_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TxtDir1.Text = "C:\"
    End Sub

    ''' <summary>
    ''' Runs the whole export: it validates the folder, writes both files, then reports which of
    ''' them failed, if any.
    ''' </summary>
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click

        Try


            Dim DSKStatus As Boolean = False
            Dim DSWStatus As Boolean = False

            ' Both checks return before anything is disabled or copied, so a bad folder leaves the
            ' form untouched.
            If String.IsNullOrEmpty(TxtDir1.Text) Then
                MessageBox.Show("لطفا مسیر ذخیره فایل را مشخص کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If My.Computer.FileSystem.DirectoryExists(TxtDir1.Text) = False Then
                MessageBox.Show("مسیر ذخیره سازی به درستی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The summary file is written before the per-person file, and the second is tried even
            ' when the first fails; each call disables the form again through ExportDtToDBF.
            DSKStatus = CreateDSKFFile(TxtDir1.Text)
            DSWStatus = CreateDSWFile(TxtDir1.Text)


            ' The four branches cover every combination of the two results. For example, DSKStatus
            ' False with DSWStatus True means only DSKKAR00 failed, so the user is told to retry
            ' that file.
            If (DSKStatus = True) And (DSWStatus = True) Then
                MessageBox.Show("ذخیره سازی فایل در مسیر  با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf (DSKStatus = False) And (DSWStatus = True) Then
                MessageBox.Show("ذخیره فایل لیست ماهانه کارگاه با مشکل مواجه شد ، مجددا تلاش کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf (DSKStatus = True) And (DSWStatus = False) Then
                MessageBox.Show("ذخیره فایل لیست ریزکارکرد با مشکل مواجه شد، مجددا تلاش کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("ذخیره هر دو فایل  با مشکل مواجه شد، مجددا تلاش کنید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            ' Re-enabling here is needed because the successful path through ExportDtToDBF leaves
            ' the form disabled and ProgBar visible.
            DisableOREnable_BTN(True)
        Catch ex As Exception
            ' Any exception from the message boxes or the create calls still re-enables the
            ' controls, so the form is never left locked after an error.
            DisableOREnable_BTN(True)
        End Try

    End Sub

    ''' <summary>
    ''' Builds and runs one of two SELECTs for list Idlist and returns the rows, or Nothing when
    ''' there are none or the query fails. kind 1 joins the list to its company for the summary row;
    ''' any other value also joins Item_Tamin and Define_PersonnelTamin for one row per person.
    ''' Every column is cast to a fixed width and aliased to the .DBF field names that the callers
    ''' read. As a side effect it disables the form and sets ProgBar for the rows that follow.
    ''' </summary>
    Private Function ExportDtToDBF(ByVal Idlist As Long, ByVal kind As Integer) As DataTable
        Try

            Dim ItemSERCH = ""

            ' Idlist is a Long, so concatenating it into the SQL can only add digits and an
            ' optional minus sign.
            If kind = 1 Then
                ' dsk_yy and dsk_mm take characters 3-4 and 6-7 of D_Date. A one-character
                ' ListNumber such as '7' becomes '07'. A NULL or empty Description becomes '0', a
                ' NULL RateBimeh becomes 0, and dsk_prate and dsk_bimh are always 0. Total_Mon
                ' fills both dsk_tmash and dsk_ttotl.
                ItemSERCH = "SELECT " & _
                                    "Cast(Define_CompanyTamin.CodeTamin AS NVARCHAR(10)) AS dsk_id " & _
                                    ",Cast(Define_CompanyTamin.NameCompany AS NVARCHAR(30)) AS dsk_name " & _
                                    ",Cast(Define_CompanyTamin.NameOwner AS NVARCHAR(30)) AS dsk_farm " & _
                                    ",Cast(Define_CompanyTamin.[Address] AS NVARCHAR(40)) AS dsk_adrs " & _
                                    ",Cast(Define_CompanyTamin.Kind AS NUMERIC(1)) AS dsk_kind " & _
                                    ",Cast(SUBSTRING(D_Date, 3, 2) AS NUMERIC(2)) AS dsk_yy " & _
                                    ",Cast(SUBSTRING(D_Date, 6, 2) AS NUMERIC(2)) AS dsk_mm " & _
                                    ",Cast(CASE WHEN len(List_Tamin.ListNumber) = 1 THEN '0' + List_Tamin.ListNumber ELSE List_Tamin.ListNumber END AS NVARCHAR(12)) AS dsk_listno " & _
                                    ",Cast(CASE WHEN List_Tamin.[Description] IS NULL THEN '0' WHEN List_Tamin.[Description] = N'' THEN '0' ELSE List_Tamin.[Description] END AS NVARCHAR(30)) AS dsk_disc " & _
                                    ",Cast(List_Tamin.ListPersonnel AS NUMERIC(5)) AS dsk_num " & _
                                    ",Cast(List_Tamin.Total_Day AS NUMERIC(6)) AS dsk_tdd " & _
                                    ",Cast(List_Tamin.Total_salaryDay AS NUMERIC(12)) AS dsk_trooz " & _
                                    ",Cast(List_Tamin.Total_salaryMonth AS NUMERIC(12)) AS dsk_tmah " & _
                                    ",Cast(List_Tamin.Total_BenefitMonth AS NUMERIC(12)) AS dsk_tmaz " & _
                                    ",Cast(List_Tamin.Total_Mon AS NUMERIC(12)) AS dsk_tmash " & _
                                    ",Cast(List_Tamin.Total_Mon AS NUMERIC(12)) AS dsk_ttotl " & _
                                    ",Cast(List_Tamin.personnelBimeh AS NUMERIC(12)) AS dsk_tbime " & _
                                    ",Cast(List_Tamin.OwnerBimeh AS NUMERIC(12)) AS dsk_tkoso " & _
                                    ",Cast(List_Tamin.InactionBimeh AS NUMERIC(12)) AS dsk_bic " & _
                                    ",isnull( Define_CompanyTamin.RateBimeh,0) As dsk_rate " & _
                                    ",dsk_prate=0 " & _
                                    ",dsk_bimh = 0 " & _
                                    ",Cast(Define_CompanyTamin.RadifPeyman AS NVARCHAR(3)) AS mon_pym " & _
                                    "FROM List_Tamin " & _
                                    "INNER JOIN Define_CompanyTamin ON Define_CompanyTamin.id = List_Tamin.IdCompany where List_Tamin.id=" & Idlist
            Else
                ' Here ListNumber is not zero-padded. Gender and Nationality map 1 and 0 to two
                ' texts, and any other value gets the same text as 1. Start and end dates lose
                ' their slashes, and NULL becomes an empty string. dsw_bdate keeps eight
                ' characters of birthDate from the third on, dsw_idate is always '0' and dsw_prate
                ' is always 0.
                ItemSERCH = "SELECT " & _
                                "Cast(Define_CompanyTamin.CodeTamin AS NVARCHAR(10)) AS dsw_id " & _
                                ",Cast(SUBSTRING(D_Date, 3, 2) AS NUMERIC(2)) AS dsw_yy " & _
                                ",Cast(SUBSTRING(D_Date, 6, 2) AS NUMERIC(2)) AS dsw_mm " & _
                                ",Cast(List_Tamin.ListNumber AS NVARCHAR(12)) AS dsw_listno " & _
                                ",Cast(Define_PersonnelTamin.CodeBimeh AS NVARCHAR(10)) AS dsw_id1 " & _
                                ",cast(Define_PersonnelTamin.FirstName AS NVARCHAR(60)) AS dsw_fname " & _
                                ",Cast(Define_PersonnelTamin.lastName AS NVARCHAR(60)) AS dsw_lname " & _
                                ",Cast(Define_PersonnelTamin.FatherName AS NVARCHAR(60)) AS dsw_dname " & _
                                ",Cast(Define_PersonnelTamin.NumberCode AS NVARCHAR(15)) AS dsw_idno " & _
                                ",Cast(Define_PersonnelTamin.birthPlace AS NVARCHAR(30)) AS dsw_idplc " & _
                                ",Cast('0' AS NVARCHAR(8)) AS dsw_idate " & _
                                ",Cast(substring(Define_PersonnelTamin.birthDate,3,8)AS NVARCHAR(8)) AS dsw_bdate " & _
                                ",( " & _
                                "CASE " & _
                                "WHEN gender = 1 " & _
                                "THEN N'مرد' " & _
                                "WHEN gender = 0 " & _
                                "THEN N'زن' " & _
                                "ELSE N'مرد' " & _
                                "END " & _
                                ") AS dsw_sex " & _
                                ",( " & _
                                "CASE " & _
                                "WHEN Nationality = 1 " & _
                                "THEN N'ایرانی' " & _
                                "WHEN Nationality = 0 " & _
                                "THEN N'غیر ایرانی' " & _
                                "ELSE N'ایرانی' " & _
                                "END " & _
                                ") AS dsw_nat " & _
                                ",Cast(Define_PersonnelTamin.NameJob AS NVARCHAR(50)) AS dsw_ocp " & _
                                ",Cast(REPLACE(isnull(Item_Tamin.StartDate, ''), '/', '') AS NVARCHAR(8)) AS dsw_sdate " & _
                                ",Cast(REPLACE(isnull(Item_Tamin.EndDate, ''), '/', '') AS NVARCHAR(8)) AS dsw_edate " & _
                                ",Cast(Item_Tamin.Total_Day AS NUMERIC(2)) AS dsw_dd " & _
                                ",Cast(Item_Tamin.salaryDay AS NUMERIC(12)) AS dsw_rooz " & _
                                ",Cast(Item_Tamin.salaryMonth AS NUMERIC(12)) AS dsw_mah " & _
                                ",Cast(Item_Tamin.BenefitMonth AS NUMERIC(12)) AS dsw_maz " & _
                                ",Cast(Item_Tamin.Total_Mon AS NUMERIC(12)) AS dsw_mash " & _
                                ",Cast(Item_Tamin.Total_Mon AS NUMERIC(12)) AS dsw_totl " & _
                                ",Cast(Item_Tamin.personnelBimeh AS NUMERIC(12)) AS dsw_bime " & _
                                ",dsw_prate = 0 " & _
                                ",Cast(Define_PersonnelTamin.CodeJob AS NVARCHAR(6)) AS dsw_job " & _
                                ",Cast(Define_PersonnelTamin.NationalCode AS NVARCHAR(10)) AS per_natcod " & _
                                "FROM List_Tamin " & _
                                "INNER JOIN Define_CompanyTamin ON Define_CompanyTamin.id = List_Tamin.IdCompany " & _
                                "INNER JOIN Item_Tamin ON Item_Tamin.Idlist = List_Tamin.id " & _
                                "INNER JOIN Define_PersonnelTamin ON Item_Tamin.PersonnelTaminId = Define_PersonnelTamin.id " & _
                                "WHERE Item_Tamin.Idlist=" & Idlist
            End If


            ' The form stays disabled until a caller or an error path calls
            ' DisableOREnable_BTN(True).
            Call DisableOREnable_BTN(False)


            ' Resetting the bar lets the second call start from zero after the first call has
            ' filled it.
            ProgBar.Value = 0

            Dim data As DataTable = New DataTable()

            ' The adapter opens and closes its own connection from DataSource, so nothing is held
            ' open after Fill.
            Using adapter As New SqlDataAdapter(ItemSERCH, DataSource)
                Call adapter.Fill(data)

            End Using



            ' An empty result re-enables the form here and returns Nothing, which the callers
            ' treat as failure.
            If data.Rows.Count = 0 Then
                MessageBox.Show("اطلاعاتی برای درج در فایل دی بی اف وجود ندارد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call DisableOREnable_BTN(True)
                Return Nothing

            End If



            ' The maximum equals the row count, so one ProgBar.Value += 1 per inserted row ends
            ' the bar exactly at full. For example, 12 person rows give Maximum 12, and the
            ' twelfth insert reaches 12.
            ProgBar.Maximum = data.Rows.Count

            Return data

        Catch ex As Exception
            Call DisableOREnable_BTN(True)
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBackupBimeh", "ExportDtToDBF")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' flag False disables the three buttons and the whole form and shows the progress bar; flag
    ''' True reverses all of it.
    ''' </summary>
    Private Sub DisableOREnable_BTN(ByVal flag As Boolean)
        BtnSave.Enabled = flag
        BtnCancel.Enabled = flag
        BtnBrows1.Enabled = flag
        ProgBar.Visible = Not flag
        Enabled = flag
    End Sub

    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog or choosing no path leaves TxtDir1 unchanged.
    ''' </summary>
    Private Sub BtnBrows1_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrows1.Click
        Using FolderBr As New FolderBrowserDialog

            Dim Result As DialogResult = FolderBr.ShowDialog()

            If Result = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            If FolderBr.SelectedPath = "" Then
                Exit Sub
            End If
            TxtDir1.Text = FolderBr.SelectedPath
        End Using
    End Sub


    ''' <summary>
    ''' Writes the one-row summary table. It copies the template, fetches the kind 1 row, converts
    ''' its fields and inserts them as a single record, returning True only when that insert
    ''' completes.
    ''' </summary>
    Private Function CreateDSKFFile(ByVal filepath1 As String) As String
        Try
            Dim Directory1 As String = filepath1

            Dim DsktableName As String = "DSKKAR00"
            Dim DsKName As String = DsktableName & ".DBF"
            ' The provider is opened on this copied file, so the template in the application
            ' folder is never written to.
            Dim DestinationPath As String = System.IO.Path.Combine(Directory1, DsKName)
            Dim strConnection As String = "Provider=VFPOLEDB.1; Data Source= " & Directory1

            Dim sourcePath As String = System.Windows.Forms.Application.StartupPath
            Dim SourceFile As String = System.IO.Path.Combine(sourcePath, DsKName)

            Try
                ' Overwrite is True, so each export replaces an earlier file of the same name in
                ' the target folder with a fresh copy of the template.
                System.IO.File.Copy(SourceFile, DestinationPath, True)
            Catch ex As Exception
                GetError("خطا در کپی فایل از مسیر برنامه به پوشه هدف" & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBackupBimeh", "CreateDSKFFile1")
                Return False
            End Try


            Dim dsk_num As Integer = 0
            Dim dsk_trooz As Double = 0
            Dim dsk_tmah As Double = 0
            Dim dsk_tmaz As Double = 0
            Dim dsk_tmash As Double = 0
            Dim DSK_TOTL As Double = 0
            Dim dsk_tbime As Double = 0
            Dim dsk_tkoso As Double = 0
            Dim dsk_bic As Double = 0
            Dim dsk_rate As Double = 0
            Dim dsk_prate As Double = 0
            Dim dsk_bimh As Double = 0


            ' A non-numeric TxtIdlist makes this CType throw, which the outer Catch reports before
            ' returning False.
            Dim dt As DataTable = ExportDtToDBF(CType(TxtIdlist.Text.Trim, Long), 1)

            ' This path is reached after ExportDtToDBF has already shown its own message or logged
            ' the error.
            If dt Is Nothing Then
                Call DisableOREnable_BTN(True)
                Return False
            End If

            dsk_num = Convert.ToInt32(dt.Rows(0).Item("DSK_TDD").ToString)
            ' dsk_trooz is a Double, like the other money totals, so large daily-wage totals fit.
            dsk_trooz = Convert.ToDouble(dt.Rows(0).Item("dsk_trooz").ToString)
            dsk_tmah = Convert.ToDouble(dt.Rows(0).Item("dsk_tmah").ToString)
            dsk_tmaz = Convert.ToDouble(dt.Rows(0).Item("dsk_tmaz").ToString)
            dsk_tmash = Convert.ToDouble(dt.Rows(0).Item("dsk_tmash").ToString)
            DSK_TOTL = Convert.ToDouble(dt.Rows(0).Item("dsk_ttotl").ToString)
            dsk_tbime = Convert.ToDouble(dt.Rows(0).Item("dsk_tbime").ToString)
            dsk_tkoso = Convert.ToDouble(dt.Rows(0).Item("dsk_tkoso").ToString)
            dsk_bic = Convert.ToDouble(dt.Rows(0).Item("dsk_bic").ToString)
            dsk_rate = Convert.ToDouble(dt.Rows(0).Item("dsk_rate").ToString)
            dsk_prate = Convert.ToDouble(dt.Rows(0).Item("dsk_prate").ToString)
            dsk_bimh = Convert.ToDouble(dt.Rows(0).Item("dsk_bimh").ToString)

            Dim DSK_FARM As String = dt.Rows(0).Item("DSK_FARM").ToString
            Dim DSK_ADRS As String = dt.Rows(0).Item("DSK_ADRS").ToString
            ' These CType conversions need the column values to be non-NULL, or they throw into
            ' the outer Catch.
            Dim DSK_KIND As Integer = CType(dt.Rows(0).Item("DSK_KIND"), Int32)
            Dim DSK_YY As Integer = CType(dt.Rows(0).Item("DSK_YY"), Int32)
            Dim DSK_MM As Integer = CType(dt.Rows(0).Item("DSK_MM"), Int32)
            Dim DSK_LISTNO As String = dt.Rows(0).Item("DSK_LISTNO").ToString
            Dim DskDis1 As String = dt.Rows(0).Item("dsk_disc").ToString
            Dim DSK_NAME As Integer = dt.Rows(0).Item("dsk_num").ToString

            Dim MON_PYM As String = dt.Rows(0).Item("MON_PYM").ToString


            ' The Data Source is the .DBF file itself, and the table is named after that file
            ' without its extension.
            Using connection As New OleDbConnection("Provider=VFPOLEDB.1;Data Source=" & DestinationPath)
                Using Cmd As New OleDbCommand
                    Cmd.Connection = connection
                    Call Cmd.Connection.Open()
                    ' With no column list, the provider fills the table's columns in order, and
                    ' OLE DB binds "?" parameters by position. The 23 AddWithValue calls below
                    ' must therefore keep both their count and their order matched to the
                    ' template's fields.
                    Cmd.CommandText = "Insert Into " & DsktableName & " " & "Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

                    Cmd.Parameters.AddWithValue("?", dt.Rows(0).Item("DSK_ID").ToString)

                    Dim DSK_NAME9 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                    ' Text fields go through Unicode_To_IranSystem, and the bytes it returns are
                    ' turned back into a string with Encoding.Default, the system ANSI code page.
                    ' Trim then removes any leading and trailing spaces from the result.
                    Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSK_NAME9.Unicode_To_IranSystem(dt.Rows(0).Item("DSK_NAME").ToString).ToArray()).Trim)


                    Dim DSK_FARM9 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                    Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSK_FARM9.Unicode_To_IranSystem(DSK_FARM).ToArray()).Trim)

                    Dim dsk_adrs1 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                    Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(dsk_adrs1.Unicode_To_IranSystem(DSK_ADRS).ToArray()).Trim)


                    ' Kind, year, month and list number are inserted without conversion.
                    Cmd.Parameters.AddWithValue("?", DSK_KIND)
                    Cmd.Parameters.AddWithValue("?", DSK_YY)
                    Cmd.Parameters.AddWithValue("?", DSK_MM)
                    Cmd.Parameters.AddWithValue("?", DSK_LISTNO)

                    Dim DskDis As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()

                    Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DskDis.Unicode_To_IranSystem(DskDis1).ToArray()).Trim)


                    Cmd.Parameters.AddWithValue("?", DSK_NAME)
                    Cmd.Parameters.AddWithValue("?", dsk_num)
                    Cmd.Parameters.AddWithValue("?", dsk_trooz)

                    Cmd.Parameters.AddWithValue("?", dsk_tmah)
                    Cmd.Parameters.AddWithValue("?", dsk_tmaz)
                    Cmd.Parameters.AddWithValue("?", dsk_tmash)
                    Cmd.Parameters.AddWithValue("?", DSK_TOTL)

                    Cmd.Parameters.AddWithValue("?", dsk_tbime)
                    Cmd.Parameters.AddWithValue("?", dsk_tkoso)
                    Cmd.Parameters.AddWithValue("?", dsk_bic)
                    Cmd.Parameters.AddWithValue("?", dsk_rate)
                    Cmd.Parameters.AddWithValue("?", dsk_prate)
                    Cmd.Parameters.AddWithValue("?", dsk_bimh)
                    Cmd.Parameters.AddWithValue("?", MON_PYM)


                    Cmd.CommandType = CommandType.Text
                    Cmd.ExecuteNonQuery()
                    ' Only one row is inserted here, matching the Maximum that ExportDtToDBF set
                    ' from this query's row count.
                    ProgBar.Value += 1
                End Using
            End Using
            ' Success requires both the copy and the insert; any failure in between goes to the
            ' Catch, is logged, and returns False.
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBackupBimeh", "CreateDSKFFile2")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Writes the per-person table. It copies the template, fetches the kind 2 rows, and inserts
    ''' one record for each row in query order, returning True after the last one.
    ''' </summary>
    Private Function CreateDSWFile(ByVal filepath1 As String) As String
        Try
            Dim Directory1 As String = filepath1

            Dim DswtableName As String = "DSKWOR00"
            Dim DswName As String = DswtableName & ".DBF"
            Dim DestinationPath As String = System.IO.Path.Combine(Directory1, DswName)
            Dim strConnection As String = "Provider=VFPOLEDB.1; Data Source= " & Directory1

            Dim sourcePath As String = System.Windows.Forms.Application.StartupPath
            Dim SourceFile As String = System.IO.Path.Combine(sourcePath, DswName)

            Try
                ' The copy happens before any data is read, so a failed export can still leave a
                ' fresh template in the target folder.
                System.IO.File.Copy(SourceFile, DestinationPath, True)
            Catch ex As Exception
                GetError("خطا در کپی فایل از مسیر برنامه به پوشه هدف" & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBackupBimeh", "CreateDSWFile1")
                Return False
            End Try


            ' The second ExportDtToDBF call resets ProgBar.Value to 0 and sets Maximum to the
            ' number of person rows.
            Dim dtt As DataTable = ExportDtToDBF(CType(TxtIdlist.Text.Trim, Long), 2)

            If dtt Is Nothing Then
                Call DisableOREnable_BTN(True)
                Return False
            End If



            ' The row values are assigned to typed variables by implicit conversion. A NULL in any
            ' of these columns throws, which ends the loop, logs the error and returns False, and
            ' rows already inserted stay in the file.
            For Each row As DataRow In dtt.Rows
                Dim DSW_ID As String = row("DSW_ID")
                Dim DSW_YY As Integer = row("DSW_YY")
                Dim dsw_mm As Integer = row("dsw_mm")
                Dim DSW_LISTNO As String = row("DSW_LISTNO")
                Dim DSW_ID1 As String = row("DSW_ID1")
                Dim DSW_FNAME1 As String = row("DSW_FNAME")
                Dim DSW_LNAME1 As String = row("DSW_LNAME")
                Dim DSW_DNAME1 As String = row("DSW_DNAME")
                Dim DSW_IDNO As String = row("DSW_IDNO")
                Dim DSW_IDPLC As String = row("DSW_IDPLC")
                ' The SQL already strips slashes from the start and end dates; removing them again
                ' here has no effect on those values.
                Dim DSW_IDATE As String = row("DSW_IDATE").Replace("/", "")
                Dim DSW_BDATE As String = row("DSW_BDATE").Replace("/", "")
                Dim DSW_SEX As String = row("DSW_SEX")
                Dim DSW_NAT1 As String = row("DSW_NAT")
                Dim DSW_OCP1 As String = row("DSW_OCP")
                Dim dsw_sdate As String = row("DSW_SDATE").Replace("/", "")
                Dim dsw_edate As String = row("DSW_EDATE").Replace("/", "")
                Dim DSW_DD As Integer = row("DSW_DD")
                Dim DSW_ROOZ As Double = Convert.ToDouble(row("DSW_ROOZ").ToString)
                Dim DSW_MAH As Double = Convert.ToDouble(row("DSW_MAH").ToString)
                Dim DSW_MAZ As Double = Convert.ToDouble(row("DSW_MAZ").ToString)
                Dim DSW_MASH As Double = Convert.ToDouble(row("DSW_MASH").ToString)
                Dim DSW_TOTL As Double = Convert.ToDouble(row("DSW_TOTL").ToString)
                Dim DSW_BIME As Double = Convert.ToDouble(row("DSW_BIME").ToString)
                Dim DSW_PRATE As Integer = Convert.ToInt32(row("DSW_PRATE").ToString)
                Dim DSW_JOB As String = row("DSW_JOB")
                Dim DSW_NATCOD As String = row("PER_NATCOD")


                ' A new connection and command are opened and disposed for each row, so every
                ' insert stands alone.
                Using connection As New OleDbConnection("Provider=VFPOLEDB.1;Data Source=" & DestinationPath)
                    Using Cmd As New OleDbCommand
                        Cmd.Connection = connection
                        Call Cmd.Connection.Open()
                        ' These 27 placeholders are bound by position to the 27 AddWithValue calls
                        ' below, in the template's column order.
                        Cmd.CommandText = "Insert Into " & DswtableName & " " & "Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                        Cmd.Parameters.Clear()

                        Cmd.Parameters.AddWithValue("?", DSW_ID)
                        Cmd.Parameters.AddWithValue("?", DSW_YY)
                        Cmd.Parameters.AddWithValue("?", dsw_mm)
                        Cmd.Parameters.AddWithValue("?", DSW_LISTNO)
                        Cmd.Parameters.AddWithValue("?", DSW_ID1)

                        Dim DSW_FNAME As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        ' Names, birthplace, sex, nationality and job use the same
                        ' Unicode_To_IranSystem and Encoding.Default round trip as the summary
                        ' file. Codes, dates and numbers go in unchanged.
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_FNAME.Unicode_To_IranSystem(DSW_FNAME1).ToArray()).Trim)

                        Dim DSW_LNAME As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_LNAME.Unicode_To_IranSystem(DSW_LNAME1).ToArray()).Trim)

                        Dim DSW_DNAME As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_DNAME.Unicode_To_IranSystem(DSW_DNAME1).ToArray()).Trim)

                        Cmd.Parameters.AddWithValue("?", DSW_IDNO)

                        Dim DSW_IDPLC1 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_IDPLC1.Unicode_To_IranSystem(DSW_IDPLC).ToArray()).Trim)

                        Cmd.Parameters.AddWithValue("?", DSW_IDATE)
                        Cmd.Parameters.AddWithValue("?", DSW_BDATE)

                        Dim DSW_SEX1 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_SEX1.Unicode_To_IranSystem(DSW_SEX).ToArray()).Trim)

                        Dim DSW_NAT11 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_NAT11.Unicode_To_IranSystem(DSW_NAT1).ToArray()).Trim)


                        Dim DSW_OCP11 As ConvertWindowsPersianToDos.WindowsPersianToDos = New ConvertWindowsPersianToDos.WindowsPersianToDos()
                        Cmd.Parameters.AddWithValue("?", Encoding.Default.GetString(DSW_OCP11.Unicode_To_IranSystem(DSW_OCP1).ToArray()).Trim)

                        Cmd.Parameters.AddWithValue("?", dsw_sdate)
                        Cmd.Parameters.AddWithValue("?", dsw_edate)
                        Cmd.Parameters.AddWithValue("?", DSW_DD)
                        Cmd.Parameters.AddWithValue("?", DSW_ROOZ)
                        Cmd.Parameters.AddWithValue("?", DSW_MAH)
                        Cmd.Parameters.AddWithValue("?", DSW_MAZ)
                        Cmd.Parameters.AddWithValue("?", DSW_MASH)
                        Cmd.Parameters.AddWithValue("?", DSW_TOTL)
                        Cmd.Parameters.AddWithValue("?", DSW_BIME)
                        ' DSW_PRATE is an Integer, while the amounts before it are Doubles.
                        Cmd.Parameters.AddWithValue("?", DSW_PRATE)

                        Cmd.Parameters.AddWithValue("?", DSW_JOB)
                        Cmd.Parameters.AddWithValue("?", DSW_NATCOD)

                        Cmd.CommandType = CommandType.Text
                        Cmd.ExecuteNonQuery()
                        ' Each successful insert moves the bar one step toward the Maximum set
                        ' from the person-row count.
                        ProgBar.Value += 1

                    End Using
                End Using
            Next


            ' This is reached only when every row has been inserted without an exception.
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmBackupBimeh", "CreateDSWFile2")
            Return False
        End Try
    End Function
End Class
