' Loads the settings, period and accounting lists that this transfer form works from, and builds
' the connection string for the tax-period database. It also numbers the transfer grid's rows,
' shows and exports (with ClosedXML) the lists of failed, cleanup-failed and transferred rows, and
' orders the transferred rows for deletion. CheckSettingToTaxPeriod inserts a settings row with
' StateEndAccounting=1 when none exists, and GetPrimInfo reads that row into IpAddress, DB and
' DbNameTaxPeriod. GetListPeriod, GetListAccounting and GetNewConnection read those fields, so
' GetPrimInfo has to run before them. Each database method opens ConectionBank only when it is not
' open and closes it again on both success and failure.
Imports ClosedXML.Excel

Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the counters, status text and optional start and end times for one transfer type;
    ''' StartTime and EndTime stay Nothing until they are assigned.
    ''' </summary>
    Public Class TransferInfo
        Public Property Type As Integer
        Public Property CountAll As Integer
        Public Property CountDone As Integer
        Public Property CountError As Integer
        Public Property Status As String
        Public Property StartTime As DateTime?
        Public Property EndTime As DateTime?
        Public Property LastMessage As String
    End Class

    ''' <summary>
    ''' Prepares DTDone-style rows for BtnDeleteAllSanad: a null or empty IsDelete becomes 0 so the
    ''' view filter "IsDelete = 0" includes the row, and DeletePriority is set from IdTypeSanad.
    ''' Within one D_Date the lower priority is processed first. For example, IdTypeSanad 30 gets 1
    ''' and IdTypeSanad 9 gets 7, so the type-30 row comes first. IdTypeSanad must hold a value that
    ''' CInt can convert.
    ''' </summary>
    Private Sub InitDeletePriority(ByRef Dt As DataTable)
        For Each row As DataRow In Dt.Rows
            If IsDBNull(row("IsDelete")) OrElse row("IsDelete").ToString = "" Then
                row("IsDelete") = 0
            End If
            Select Case CInt(row("IdTypeSanad"))
                Case 30
                    row("DeletePriority") = 1
                Case 12
                    row("DeletePriority") = 2
                Case 11
                    row("DeletePriority") = 3
                Case 1, 4
                    row("DeletePriority") = 4
                Case 29
                    row("DeletePriority") = 5
                Case 7, 27, 28
                    row("DeletePriority") = 6
                Case 9
                    row("DeletePriority") = 7
                Case 3
                    row("DeletePriority") = 8
                Case 0
                    row("DeletePriority") = 9
                Case 6
                    row("DeletePriority") = 10
                Case 8
                    row("DeletePriority") = 11
                Case 17
                    row("DeletePriority") = 12
                Case 10
                    row("DeletePriority") = 13
                Case 25
                    row("DeletePriority") = 31
                Case 26
                    row("DeletePriority") = 32
                ' Unlisted types get 30, which sorts them after every listed type except 25 (31)
                ' and 26 (32).
                Case Else
                    row("DeletePriority") = 30
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Clears dsP and refills it with the List_Period rows whose Id matches the argument and whose
    ''' NameEnglish equals DB, newest AutoId first. It then binds the rows to CmbPeriod, showing
    ''' PeriodName and keeping NameEnglish as the value. On failure it closes the connection and
    ''' reports through GetError, and CmbPeriod is not rebound.
    ''' </summary>
    Private Sub GetListPeriod(Id As Long)
        'CmbPeriod
        Try
            dsP.Clear()
            ' Parsed as (State = Open) = False, so Open is called only when the connection is not
            ' already open.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' Doubling "]" keeps the server name from IpAddress inside a single bracketed
            ' identifier for the four-part name.
            Using Cmd = New SqlClient.SqlCommand("SELECT  NameEnglish,PeriodName FROM  [" & Trim(IpAddress).Replace("]", "]]") & "].[Manage_Cyvovo].[dbo].List_Period WHERE (Id = " & Id & ") and NameEnglish=(@NameEnglish) ORDER BY AutoId DESC ", ConectionBank)
                ' If(DB, "") passes an empty string instead of Nothing, so the parameter always
                ' has a value.
                Cmd.Parameters.AddWithValue("@NameEnglish", If(DB, ""))
                dsP.Load(Cmd.ExecuteReader)
            End Using
            ' A state of 0 is ConnectionState.Closed, so the connection is closed whenever it is
            ' in any other state.
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If

            CmbPeriod.DataSource = dsP
            CmbPeriod.DisplayMember = "PeriodName"
            CmbPeriod.ValueMember = "NameEnglish"
        Catch ex As Exception
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "GetListPeriod")
        End Try
    End Sub
    ''' <summary>
    ''' Loads into dt the List_Accounting row whose Id equals the Id of one List_Period row matching
    ''' DB, then binds it to CmbAccount. TOP 1 has no ORDER BY, so when several period rows match,
    ''' any one of them may supply the Id. Errors close the connection and go to GetError.
    ''' </summary>
    Private Sub GetListAccounting()
        Try
            dt.Clear()
            Dim Constr As String = ConectionBank.ConnectionString.ToString
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()

            Using Cmd = New SqlClient.SqlCommand("SELECT  Id,NameFarsi FROM [" & Trim(IpAddress).Replace("]", "]]") & "].[Manage_Cyvovo].[dbo].[List_Accounting] where id=(select top 1 Id from [" & Trim(IpAddress).Replace("]", "]]") & "].[Manage_Cyvovo].[dbo].[List_Period] where NameEnglish=(@NameEnglish) )", ConectionBank)
                Cmd.Parameters.AddWithValue("@NameEnglish", If(DB, ""))
                ' A CommandTimeout of 0 lets the query wait without a time limit.
                Cmd.CommandTimeout = 0
                dt.Load(Cmd.ExecuteReader)
            End Using
            CmbAccount.DataSource = dt
            CmbAccount.DisplayMember = "NameFarsi"
            CmbAccount.ValueMember = "ID"
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "GetListAccounting")
        End Try
    End Sub
    ''' <summary>
    ''' Points NewConectionBankToTax at the tax-period database using IpAddress and DbNameTaxPeriod
    ''' from GetPrimInfo. ADO.NET refuses to change ConnectionString while a connection is open, so
    ''' this must run while it is closed.
    ''' </summary>
    Private Sub GetNewConnection()
        Dim Constr As String = ""
        Constr = SetDataSource(IpAddress.Trim(), DbNameTaxPeriod)
        NewConectionBankToTax.ConnectionString = Constr
    End Sub
    ''' <summary>
    ''' Builds a SQL Server connection string with MARS enabled and Connection Timeout=0, which
    ''' makes opening wait without a limit.
    ''' </summary>
    Private Function SetDataSource(ByVal server As String, ByVal period As String) As String
        Try
            Return "Data Source= " & server & ";Initial Catalog=" & period & _
                    ";MultipleActiveResultSets=true;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0;"

        Catch ex As Exception
            Return CType(0, String)
        End Try
    End Function
    ''' <summary>
    ''' Clears ds_U, reads the settings row marked StateEndAccounting=1 and copies its first row
    ''' into the shared IpAddress, DB, DbNameTaxPeriod, EditState and StCheckPic fields. DB and
    ''' DbNameTaxPeriod both come from DbName. When no row exists, Rows(0) throws, the catch reports
    ''' it through GetError, and the fields keep their earlier values.
    ''' </summary>
    Private Sub GetPrimInfo()
        Try
            ds_U.Clear()
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using Cmd = New SqlClient.SqlCommand("select Trim(IpAddress) as IpAddress, " &
                                                 "DbName,IpDb=('['+Trim(IpAddress) +'].['+DbName+']')," &
                                                 "EditState,StCheckPic from TransferToTaxSetting where StateEndAccounting=1", ConectionBank)
                ds_U.Load(Cmd.ExecuteReader)
            End Using
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
            IpAddress = ds_U.Rows(0)("IpAddress")
            DB = ds_U.Rows(0)("DbName")
            DbNameTaxPeriod = ds_U.Rows(0)("DbName")
            EditState = ds_U.Rows(0)("EditState")
            StCheckPic = ds_U.Rows(0)("StCheckPic")
        Catch ex As Exception
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "GetPrimInfo")
        End Try
    End Sub
    ''' <summary>
    ''' Makes sure a settings row with StateEndAccounting=1 exists and stores the count in
    ''' ExistsRowInsetting. A failure is not reported: it closes the connection and leaves
    ''' ExistsRowInsetting at 0.
    ''' </summary>
    Private Sub CheckSettingToTaxPeriod()
        Try
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            Using Cmdcm = New SqlClient.SqlCommand("select count(id) from TransferToTaxSetting where StateEndAccounting=1", ConectionBank)
                ExistsRowInsetting = Cmdcm.ExecuteScalar
            End Using
            Dim constr As String = ""
            Dim Instance As String = ""
            Dim DBName As String = ""
            constr = ConectionBank.ConnectionString.ToString
            ' Parsing expects the connection string to start with "Data Source=" (12 characters),
            ' followed by "Initial Catalog=" (16 characters). For example, "Data
            ' Source=.\SQL;Initial Catalog=Acc;..." gives Instance ".\SQL" and constr "Acc". A
            ' missing or differently spelled key shifts the offsets or throws.
            Dim arrconstr As String() = constr.Split(";")
            constr = arrconstr(1)
            Instance = arrconstr(0)
            constr = constr.Substring(16)
            Instance = Instance.Substring(12)
            ' An empty Data Source value is replaced by "." for the stored IpAddress.
            If Instance = "" Then Instance = "."
            ' Inserts only when the count is zero, so repeated calls do not add duplicate settings
            ' rows. The new row has EditState and StCheckPic set to 0 and DbName taken from
            ' DB_name.
            If ExistsRowInsetting = 0 Then
                Using IQ1 = New SqlClient.SqlCommand("insert into  TransferToTaxSetting(D_date ,IpAddress , DbName,EditState,StCheckPic,StateEndAccounting)" &
                                                    " Values(@D_date,@IpAddress,@DbName,0,0,1)", ConectionBank)
                    IQ1.Parameters.AddWithValue("@D_date", "" & GetDate(0))
                    IQ1.Parameters.AddWithValue("@IpAddress", Instance.Trim)
                    IQ1.Parameters.AddWithValue("@DbName", If(DB_name, ""))
                    IQ1.ExecuteNonQuery()
                End Using
            End If
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ExistsRowInsetting = 0
            If ConectionBank.State <> 0 Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Draws a header label and a 1-based row number near the grid's right edge for each painted
    ''' row. For example, RowIndex 0 is drawn as "1". The label is redrawn at y=6 on every row
    ''' paint.
    ''' </summary>
    Private Sub DGVTransfer_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGVTransfer.RowPostPaint

        If DGVTransfer.RowCount < 1000 Then
            Using B As New SolidBrush(DGVTransfer.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVTransfer.DefaultCellStyle.Font, B, DGVTransfer.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVTransfer.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGVTransfer.Size.Width - 40, e.RowBounds.Location.Y())
            End Using
        Else
            ' From 1000 rows on, the number moves 15 pixels further left (55 instead of 40) to fit
            ' the wider digit count.
            Using B As New SolidBrush(DGVTransfer.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVTransfer.DefaultCellStyle.Font, B, DGVTransfer.Size.Width - 40, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVTransfer.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGVTransfer.Size.Width - 55, e.RowBounds.Location.Y())
            End Using
        End If

    End Sub
    ''' <summary>
    ''' Has no As clause, so it returns Object, and callers assign it to DataTable variables.
    ''' Idkala, Type and Desc are the three columns that the list buttons fill for FrmErorrList.
    ''' </summary>
    Private Function CreatTableDtTemp()
        Dim Dt As New DataTable
        Dt.Columns.Add("Idkala", GetType(Long))
        Dt.Columns.Add("Type", GetType(String))
        Dt.Columns.Add("Desc", GetType(String))
        Return Dt
    End Function
    ''' <summary>
    ''' The Persian column captions become the header row of the exported worksheet, because
    ''' ExportToExcel adds the whole DataTable to the sheet.
    ''' </summary>
    Private Function CreateErrorExcelTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("شماره سند", GetType(Long))
        dt.Columns.Add("نوع سند", GetType(String))
        dt.Columns.Add("تاریخ", GetType(String))
        dt.Columns.Add("کاربر", GetType(String))
        dt.Columns.Add("طرف حساب", GetType(String))
        dt.Columns.Add("متن خطا", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' Does nothing when DTError is empty. Otherwise it copies AutoId, TypeSanad and ErrorText into
    ''' the three-column table and shows it in a modal FrmErorrList. Once the dialog closes, it
    ''' offers an Excel export of the wider table built from DTError. Any exception, such as a
    ''' missing source column, is shown in a message box.
    ''' </summary>
    Private Sub Btn_ListErorrTransfer_Click(sender As Object, e As EventArgs) Handles Btn_ListErorrTransfer.Click
        If DTError.Rows.Count = 0 Then Exit Sub
        Dim DtList As DataTable = CreatTableDtTemp()
        Try
            For Each rw As DataRow In DTError.Rows
                Dim row As DataRow = DtList.NewRow
                row("Idkala") = rw("AutoId")
                row("Type") = rw("TypeSanad")
                row("Desc") = rw("ErrorText")
                DtList.Rows.Add(row)
            Next
            If DtList.Rows.Count = 0 Then Exit Sub


            Using frm As New FrmErorrList
                frm.TxtFrom.Text = "لیست اسنادی که در مرحله انتقال به دوره مالیاتی در حالت دوره بستن به تاریخ با خطا مواجه شده است "
                frm.Text = "لیست خطاهای انتقال"
                ' With AutoGenerateColumns off, only the columns already defined on FrmErorrList's
                ' grid are displayed.
                frm.DGV.AutoGenerateColumns = False
                frm.DGV.DataSource = DtList
                frm.DGV.Columns.Item("Cln_Idkala").HeaderText = "شماره سند"
                frm.DGV.Columns.Item("Cln_Type").HeaderText = "نوع سند"
                frm.DGV.Columns.Item("Cln_Type").Visible = True
                frm.DGV.Columns.Item("Cln_Desc").HeaderText = " شرح خطای انتقال"
                frm.ShowDialog()
            End Using

            If MessageBox.Show("آیا مایل هستید لیست کامل خطاها را در قالب فایل Excel ذخیره کنید؟",
                               "خروجی Excel",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim excelTable As DataTable = GetErrorExcelTable(DTError)
                ExportToExcel(excelTable, "لیست خطاهای انتقال", "لیست خطاهای انتقال اسناد.xlsx")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps each source row into the Excel table. The source must have AutoId, TypeSanad, D_Date,
    ''' NameUser, PName and ErrorText columns, or the indexer throws. This also applies to DTDone,
    ''' which is exported through this same method.
    ''' </summary>
    Private Function GetErrorExcelTable(SourceTable As DataTable) As DataTable
        Dim dt As DataTable = CreateErrorExcelTable()

        For Each r As DataRow In SourceTable.Rows
            Dim row As DataRow = dt.NewRow()
            row("شماره سند") = r("AutoId")
            row("نوع سند") = r("TypeSanad")
            row("تاریخ") = r("D_Date")
            row("کاربر") = r("NameUser")
            row("طرف حساب") = r("PName")
            row("متن خطا") = r("ErrorText")
            dt.Rows.Add(row)
        Next

        Return dt
    End Function
    ''' <summary>
    ''' Exits with a notice when there is nothing to export and returns quietly if the save dialog
    ''' is cancelled. Otherwise it writes one right-to-left sheet and shows a success message only
    ''' after SaveAs completes. Any ClosedXML or file error is shown as an error message box.
    ''' </summary>
    Private Sub ExportToExcel(dt As DataTable,
                          SheetName As String,
                          DefaultFileName As String)
        Try
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MessageBox.Show("اطلاعاتی برای خروجی وجود ندارد.",
                                "توجه",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                Exit Sub
            End If

            Using sfd As New SaveFileDialog()
                sfd.Title = "ذخیره فایل Excel"
                sfd.Filter = "Excel Workbook (*.xlsx)|*.xlsx"
                sfd.FileName = DefaultFileName
                sfd.OverwritePrompt = True
                sfd.AddExtension = True
                sfd.DefaultExt = "xlsx"

                If sfd.ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If

                Using wb As New XLWorkbook()

                    ' Adding a DataTable makes ClosedXML write it as an Excel table, with the
                    ' captions in row 1 and the data starting in row 2.
                    Dim ws = wb.Worksheets.Add(dt, SheetName)
                    ws.RightToLeft = True
                    ws.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center

                    ws.Row(1).Style.Font.Bold = True
                    ws.Row(1).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center


                    ' Auto-fitting runs after the data is written so the widths match the actual
                    ' cell contents. Freezing row 1 keeps the captions visible while scrolling.
                    ws.Columns().AdjustToContents()
                    ws.SheetView.FreezeRows(1)

                    wb.SaveAs(sfd.FileName)
                End Using
            End Using

            MessageBox.Show("فایل اکسل با موفقیت ایجاد شد.",
                            "خروجی Excel",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message,
                            "خطا",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as the transfer-error list but reads DTError_deletion, and exports
    ''' under the cleanup sheet and file names.
    ''' </summary>
    Private Sub Btn_ListError_deletion_Click(sender As Object, e As EventArgs) Handles Btn_ListError_deletion.Click
        If DTError_deletion.Rows.Count = 0 Then Exit Sub
        Dim DtList As DataTable = CreatTableDtTemp()
        Try

            For Each rw As DataRow In DTError_deletion.Rows
                Dim row As DataRow = DtList.NewRow
                row("Idkala") = rw("AutoId")
                row("Type") = rw("TypeSanad")
                row("Desc") = rw("ErrorText")
                DtList.Rows.Add(row)
            Next
            If DtList.Rows.Count = 0 Then Exit Sub


            Using frm As New FrmErorrList
                frm.TxtFrom.Text = "لیست اسنادی که در مرحله انتقال به دوره مالیاتی در حالت دوره بستن به تاریخ با خطا مواجه شده است "
                frm.Text = "لیست خطاهای انتقال"
                frm.DGV.AutoGenerateColumns = False
                frm.DGV.DataSource = DtList
                frm.DGV.Columns.Item("Cln_Idkala").HeaderText = "شماره سند"
                frm.DGV.Columns.Item("Cln_Type").HeaderText = "نوع سند"
                frm.DGV.Columns.Item("Cln_Type").Visible = True
                frm.DGV.Columns.Item("Cln_Desc").HeaderText = " شرح خطای انتقال"
                frm.ShowDialog()
            End Using

            ' --- پرسش از کاربر برای خروجی اکسل ---
            If MessageBox.Show("آیا مایل هستید لیست کامل خطاها را در قالب فایل Excel ذخیره کنید؟",
                           "خروجی Excel",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim excelTable As DataTable = GetErrorExcelTable(DTError_deletion)
                ExportToExcel(excelTable, "لیست خطاهای پاکسازی", "لیست خطاهای پاکسازی اسناد.xlsx")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both Btn_ListDoneTransfer and Button5. The dialog shows DoneText, while the Excel
    ''' export goes through GetErrorExcelTable and therefore reads ErrorText.
    ''' </summary>
    Private Sub Btn_ListDoneTransfer_Click(sender As Object, e As EventArgs) Handles Btn_ListDoneTransfer.Click, Button5.Click
        If DTDone.Rows.Count = 0 Then Exit Sub
        Dim DtList As DataTable = CreatTableDtTemp()
        Try
            For Each rw As DataRow In DTDone.Rows
                Dim row As DataRow = DtList.NewRow
                row("Idkala") = rw("AutoId")
                row("Type") = rw("TypeSanad")
                row("Desc") = rw("DoneText")
                DtList.Rows.Add(row)
            Next
            If DtList.Rows.Count = 0 Then Exit Sub


            Using frm As New FrmErorrList
                frm.TxtFrom.Text = "لیست اسنادی که در مرحله انتقال به دوره مالیاتی در حالت دوره بستن به تاریخ با موفقیت منتقل شده اند "
                frm.Text = "لیست اسناد منتقل شده"
                frm.DGV.AutoGenerateColumns = False
                frm.DGV.DataSource = DtList
                frm.DGV.Columns.Item("Cln_Idkala").HeaderText = "شماره سند"
                frm.DGV.Columns.Item("Cln_Type").HeaderText = "نوع سند"
                frm.DGV.Columns.Item("Cln_Type").Visible = True
                frm.DGV.Columns.Item("Cln_Desc").HeaderText = " شرح انتقال"
                frm.ShowDialog()
            End Using

            If MessageBox.Show("آیا مایل هستید لیست موارد منتقل شده را در قالب فایل Excel ذخیره کنید؟",
               "خروجی Excel",
               MessageBoxButtons.YesNo,
               MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim excelTable As DataTable = GetErrorExcelTable(DTDone)
                ExportToExcel(excelTable, "لیست اسناد منتقل شده", "لیست اسناد منتقل شده.xlsx")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the transferred documents first and then the check states, and the check-state step
    ''' runs whenever DtDelete_ChkState has rows. The check-state step does not depend on DTDone
    ''' being non-empty or on the user's answer to the confirmation.
    ''' </summary>
    Private Sub BtnDeleteAllSanad_Click(sender As Object, e As EventArgs) Handles BtnDeleteAllSanad.Click
        If DTDone.Rows.Count > 0 Then
            ' Stopwatch.Start resumes from the current Elapsed value rather than resetting it.
            SW.Start()
            InitDeleteCount()
            If DTDone.Rows.Count > 0 Then InitDeletePriority(DTDone)
            ' Keeps only rows not yet deleted (IsDelete normalized above) and hands them to
            ' StartDelete newest D_Date first, then by ascending DeletePriority within each date.
            Dim dv As New DataView(DTDone)
            dv.RowFilter = "IsDelete = 0"
            dv.Sort = "D_Date DESC,DeletePriority ASC"
            If dv.Count = 0 Then
                MessageBox.Show("سندی برای حذف وجود ندارد و تمامی اسناد قبلا حذف شده اند", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else


                ' MessageBoxDefaultButton.Button2 makes No the default answer for this destructive
                ' step.
                If MessageBox.Show("آیا مایل به حذف اسناد انتقال داده شده در دوره  مبدا هستید ؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    LblShowSendSanad.Text = "در حال پاک سازی اسناد در دوره مبدا"
                    RichTextBox1.SelectionColor = Color.Purple
                    RichTextBox1.AppendText("ℹ شروع عملیات پاکسازی" & Environment.NewLine & Environment.NewLine)
                    StartDelete(dv)
                    RichTextBox1.SelectionColor = Color.Purple
                    RichTextBox1.AppendText("ℹ پایان عملیات پاکسازی" & Environment.NewLine & Environment.NewLine)
                    LblCount_InProcess.Text = "0"
                    LblShowSendSanad.Text = "پایان عملیات"
                End If
            End If
            SW.Stop()
            ' The escaped colons form a TimeSpan custom format; for example, 75 seconds shows as
            ' "00:01:15".
            LblTime.Text = SW.Elapsed.ToString("hh\:mm\:ss")

        End If

        If DtDelete_ChkState.Rows.Count > 0 Then
            ' Resets the progress cells on the first grid row whose Cln_Type is 31. With 12
            ' pending rows it shows "0 / 12". Exit For stops after that row.
            For Each row As DataGridViewRow In DGVTransfer.Rows
                If row.IsNewRow Then Continue For
                If CInt(row.Cells("Cln_Type").Value) = 31 Then
                    Dim TotalCount As Integer = DtDelete_ChkState.Rows.Count
                    row.Cells("Cln_DeleteTotal").Value = TotalCount
                    row.Cells("Cln_DeleteDone").Value = 0
                    row.Cells("Cln_DeleteCount").Value = "0 / " & TotalCount
                    Exit For
                End If
            Next
            LblShowSendSanad.Text = "در حال پاک سازی چک در دوره مبدا"
            RichTextBox1.SelectionColor = Color.Purple
            RichTextBox1.AppendText("ℹ شروع عملیات پاکسازی چک" & Environment.NewLine & Environment.NewLine)
            StartDelete_ChkState()
            RichTextBox1.SelectionColor = Color.Purple
            RichTextBox1.AppendText("ℹ پایان عملیات پاکسازی چک" & Environment.NewLine & Environment.NewLine)
            LblCount_InProcess.Text = "0"
            LblShowSendSanad.Text = "پایان عملیات"

        End If
    End Sub


End Class
