' Moves accounting documents into a new tax period and then offers to delete the moved documents
' and pending cheque records from the source period. Load prepares the grid, settings and lists,
' and Shown calls StartProcess, which runs StartTransfer, then StartDelete, then
' StartDelete_ChkState, with each delete step gated by a Yes answer. StartDelete walks a sorted
' view of DTDone and sends each row through DeleteSingleTransfer, which picks a delete routine by
' document type; UpdateStDel_SourceEndAccounting then records the deletion in the transfer list.
' Both delete loops share the grid counters kept by InitDeleteCount and UpdateAfterDelete, the
' second progress bar, the stopwatch SW and the ConectionBank connection.
Imports System.Data.SqlClient

Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each setup step that can fail on its own has its own Try, so a failed count or settings
    ''' dialog is reported and the rest of loading still runs. The outer Try reports anything else
    ''' under the name "Load".
    ''' </summary>
    Private Sub FrmTransferSanadEndAccounting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            ' The grid must exist before GetCountList and RefreshTransferGrid touch it.
            InitTransferGrid()
            ' A failed count is reported and keeps every row, and loading continues.
            Try
                GetCountList()

                ' RemoveEmptyRows runs only when First_Entry is set, and only if GetCountList did
                ' not throw.
                If First_Entry Then RemoveEmptyRows()
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "GetCountList")
            End Try


            RefreshTransferGrid()


            With DGVTransfer

                ' تنظیمات فونت و چیدمان
                .EnableHeadersVisualStyles = False
                ' 1. وسط‌چین کردن تیتر ستون‌ها
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' The header and cell styles apply only because EnableHeadersVisualStyles was
                ' turned off just above.
                .ColumnHeadersDefaultCellStyle.Font = New Font("B Nazanin", 10, FontStyle.Bold)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' 2. افزایش سایز سلول‌ها برای خوانایی بیشتر
                .RowTemplate.Height = 36
                .ColumnHeadersHeight = 38

            End With


            ' اطمینان از ثبت تنظیمات در دیتابیس
            CheckSettingToTaxPeriod()

            'نمایش تنظیمات انتقال به دوره مالی جدید
            Try
                ' The settings dialog is modal, so the rest of Load waits until the user closes
                ' it. An error here is reported and loading continues.
                Using Frm As New FrmSettingTransferToTaxPeriod With {.StateEndAccounting = 1}
                    Frm.ShowDialog()
                End Using
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "FrmSettingTransferToTaxPeriod")
            End Try


            'گرفتن اطلاعات عمومی و تنظیمات 
            GetPrimInfo()


            GetNewConnection()
            Dim DbNameTaxPeriodTemp As String = ConectionBank.ConnectionString.ToString
            Dim StrArr As String() = DbNameTaxPeriodTemp.Split(";")

            ' Get_Address keeps the trimmed IpAddress for later use.
            Get_Address = IpAddress.Trim

            'نمایش لیست دوره های مالی
            GetListAccounting()

            'نمایش دوره مالیاتی بعدی
            GetListPeriod(CmbAccount.SelectedValue)

            ' SelectionColor is set before each AppendText so that only the appended text takes
            ' the colour.
            RichTextBox1.SelectionColor = Color.DodgerBlue
            RichTextBox1.AppendText("ℹ در این بخش فقط اسنادی انتقال داده خواهند شد که تاریخ صدور آنها بعد از تاریخ بستن دروه مالی باشد" & Environment.NewLine & Environment.NewLine)
            RichTextBox1.SelectionColor = Color.DodgerBlue
            RichTextBox1.AppendText("ℹ در لیست بالا اگر یک نوع سند نمایش داده نشود با این معنی است که از این نوع سندی بعد از تاریخ دوره بستن، سندی ثبت نشده و برای جلوگیری از شلوغی  نمایش داده نمی شود" & Environment.NewLine & Environment.NewLine)

            ' The stopwatch starts at the end of Load and is stopped at the end of StartProcess,
            ' so the shown time includes the time the user spends on the confirmation dialogs.
            SW.Restart()
            LblTime.Text = SW.Elapsed.ToString("hh\:mm\:ss")

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "Load")
        End Try

    End Sub

    ''' <summary>
    ''' The whole run starts once the form is on screen, so the grid and log are visible while it
    ''' works. StartProcess catches its own errors, so Label4 is set even when a step failed.
    ''' </summary>
    Private Sub FrmTransferSanadEndAccounting_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        StartProcess()
        Label4.Text = "عملیات به پایان رسید"

    End Sub

    ''' <summary>
    ''' Transfer runs first, and deletion works only on what DTDone holds afterwards. Cheque cleanup
    ''' comes last and depends on the document-delete decision.
    ''' </summary>
    Private Sub StartProcess()
        Try
            GetTransferData()

            ' When DTTransfer has no rows, StartTransfer and the IP update are skipped, but DTDone
            ' is still checked for documents to delete.
            If DTTransfer.Rows.Count > 0 Then
                LblShowSendSanad.Text = "در حال انتقال اسناد"
                RichTextBox1.SelectionColor = Color.Purple
                RichTextBox1.AppendText("ℹ شروع عملیات انتقال به دوره مالیاتی جدید" & Environment.NewLine & Environment.NewLine)
                StartTransfer()


                'ذخیره آیپی  کاربر در جدول انتقال
                UpdateIpAddressTransfer(DbNameTaxPeriod)

                RichTextBox1.SelectionColor = Color.Purple
                RichTextBox1.AppendText("ℹ پایان عملیات انتقال به دوره مالیاتی جدید" & Environment.NewLine & Environment.NewLine)
            Else
                RichTextBox1.SelectionColor = Color.Purple
                RichTextBox1.AppendText("ℹ سندی برای انتقال وجود ندارد" & Environment.NewLine & Environment.NewLine)
                LblCount_InProcess.Text = "0"
            End If

            ' This flag turns True only when the user agrees to delete documents. It later decides
            ' whether cheque cleanup is offered.
            Dim BlnSuccessDeleteDocument As Boolean = False


            If DTDone.Rows.Count > 0 Then

                LblShowSendSanad.Text = "آماده حذف اسناد در مبدا"
                RichTextBox1.SelectionColor = Color.Blue
                RichTextBox1.AppendText("ℹ تعداد " & DTDone.Rows.Count & " عدد سند آماده پاکسازی می باشد" & Environment.NewLine & Environment.NewLine)
                RichTextBox1.SelectionColor = Color.RosyBrown
                RichTextBox1.AppendText("ℹ لطفا قبل از پاکسازی اطمینان حاصل کنید که اسناد  مالی بعد از تاریخ دوره بستن به دائم تبدیل نشده باشند " & Environment.NewLine & Environment.NewLine)

                ' The counters must be filled before any delete, because UpdateAfterDelete only
                ' adds to Cln_DeleteDone and reads Cln_DeleteTotal.
                InitDeleteCount()    'مقداردهی اولیه شمارنده حذف

                '#################################################### تعیین اولویت حذف ###########################################
                If DTDone.Rows.Count > 0 Then InitDeletePriority(DTDone)


                '************************************************************
                Dim View As New DataView(DTDone)

                ' The newest D_Date is deleted first; within one date, rows with a lower
                ' DeletePriority go first.
                View.Sort = "D_Date DESC,DeletePriority ASC"

                '************************************************************

                If MessageBox.Show("تعداد " & DTDone.Rows.Count & "  عدد سند انتقال داده شده آماده پاکسازی هستند. آیا مایل به پاکسازی  این  اسناد در دوره مبدا هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    BlnSuccessDeleteDocument = True
                    LblShowSendSanad.Text = "در حال پاک سازی اسناد در دوره مبدا"
                    RichTextBox1.SelectionColor = Color.Purple
                    RichTextBox1.AppendText("ℹ شروع عملیات پاکسازی" & Environment.NewLine & Environment.NewLine)
                    StartDelete(View)
                    RichTextBox1.SelectionColor = Color.Purple
                    RichTextBox1.AppendText("ℹ پایان عملیات پاکسازی" & Environment.NewLine & Environment.NewLine)
                    LblCount_InProcess.Text = "0"
                    LblShowSendSanad.Text = "پایان عملیات"
                End If
            End If

            ' Cheque cleanup is offered only after a confirmed document deletion, or when nothing
            ' was transferred. Declining the document delete also skips the cheques.
            If BlnSuccessDeleteDocument Or DTDone.Rows.Count = 0 Then

                If DtDelete_ChkState.Rows.Count > 0 Then
                    For Each Dgvr As DataGridViewRow In DGVTransfer.Rows
                        If Dgvr.IsNewRow Then Continue For
                        ' Type 31 is the grid row that carries the cheque counters. Its totals are
                        ' replaced with the cheque count, which overwrites the DTDone-based value
                        ' from InitDeleteCount, and UpdateAfterDelete(31, …) advances it later.
                        If CInt(Dgvr.Cells("Cln_Type").Value) = 31 Then
                            Dim TotalDel As Integer = DtDelete_ChkState.Rows.Count
                            Dgvr.Cells("Cln_DeleteTotal").Value = TotalDel
                            Dgvr.Cells("Cln_DeleteDone").Value = 0
                            Dgvr.Cells("Cln_DeleteCount").Value = "0" & " / " & TotalDel
                            Exit For
                        End If
                    Next
                    If MessageBox.Show("تعداد " & DtDelete_ChkState.Rows.Count & "  عدد چک نیاز به پاکسازی دارد. آیا مایل به پاکسازی  این  چک ها در دوره مبدا هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                        LblShowSendSanad.Text = "در حال پاک سازی چک در دوره مبدا"
                        RichTextBox1.SelectionColor = Color.Purple
                        RichTextBox1.AppendText("ℹ شروع عملیات پاکسازی چک" & Environment.NewLine & Environment.NewLine)
                        StartDelete_ChkState()
                        RichTextBox1.SelectionColor = Color.Purple
                        RichTextBox1.AppendText("ℹ پایان عملیات پاکسازی چک" & Environment.NewLine & Environment.NewLine)
                        LblCount_InProcess.Text = "0"
                        LblShowSendSanad.Text = "پایان عملیات"
                    End If
                End If
            End If

            SW.Stop()
            LblTime.Text = SW.Elapsed.ToString("hh\:mm\:ss")

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "StartProcess")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes each pending row of DtDelete_ChkState through Del_ChkState against the
    ''' current-period database and logs each result. Failures are copied into
    ''' DTError_deletionChkState with their message.
    ''' </summary>
    Private Sub StartDelete_ChkState()
        Dim Result As New TransferResult
        Try
            Dim SuccessCounter, ErrorCounter As Integer
            Dim TotalCount As Integer
            SuccessCounter = 0
            ErrorCounter = 0
            TotalCount = DtDelete_ChkState.Rows.Count
            Dim Persent As Integer = 0
            ProgBar2.Visible = True
            LblPercent2.Visible = True
            ProgBar2.Minimum = 0
            ProgBar2.Maximum = TotalCount
            ProgBar2.Value = 0
            DTError_deletionChkState.Clear()
            ' Controls stay disabled during the loop because DoEvents lets the form handle clicks.
            ' The form is re-enabled both after the loop and in the Catch.
            Enable_DiableFrm(False)
            DbNameCurrentPeriod = ""
            DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString
            Dim StrArr As String() = DbNameCurrentPeriod.Split(";")
            ' The database name is taken from the connection string's second segment after 16
            ' characters, and the server from the first segment after 12. For example, "Data
            ' Source=Srv;Initial Catalog=Acc1" gives [Srv].[Acc1]. Any other segment order yields
            ' wrong names or throws into the Catch.
            DbNameCurrentPeriod = StrArr(1)
            DbNameCurrentPeriod = DbNameCurrentPeriod.Substring(16)
            Dim DbName As String = StrArr(0)
            DbName = "[" & Trim(DbName.Substring(12)) & "]"
            DbNameCurrentPeriod = DbName & ".[" & DbNameCurrentPeriod & "]"
            Dim Del As New DeleteSanadEndAccounting
            For i As Integer = 0 To DtDelete_ChkState.Rows.Count - 1
                Dim row As DataRow = DtDelete_ChkState.Rows(i)
                Dim Id As Integer = row("Id")
                ' Rows already marked deleted are skipped without moving the progress bar or the
                ' counters.
                If row("IsDelete") = 1 Then
                    Continue For
                    'حذف شده
                End If

                Result = Del.Del_ChkState(Id, DbNameCurrentPeriod)

                Dim NewRow As DataRow

                If Result.Success Then
                    row("IsDelete") = 1
                    LogMessage("حذف چک به شماره " & Id & " انجام شد.", True)
                    SuccessCounter += 1

                Else
                    LogMessage("خطا: حذف چک  با شماره  " & Id & Result.ErrorMessage, False)


                    NewRow = DTError_deletionChkState.NewRow()
                    ' The failed row is copied into the error table, which needs the same leading
                    ' columns as the source plus ErrorText.
                    NewRow.ItemArray = row.ItemArray.Clone
                    NewRow("ErrorText") = Result.ErrorMessage
                    DTError_deletionChkState.Rows.Add(NewRow)


                    ErrorCounter += 1
                    LblCount_ErorrDelete.Text = ErrorCounter.ToString

                End If

                ProgBar2.Value += 1

                ' DoEvents lets the progress bar, labels and log repaint between deletions of the
                ' long loop.
                System.Windows.Forms.Application.DoEvents()

                If TotalCount > 0 Then
                    ' The division yields a Double that is rounded into an Integer. For example, 3
                    ' of 8 gives 37.5, stored as 38, and 1 of 8 gives 12.5, stored as 12 (round
                    ' half to even).
                    Persent = ((SuccessCounter + ErrorCounter) * 100) / TotalCount
                End If
                LblPercent2.Text = Persent.ToString & " % "

                UpdateAfterDelete(31, Result.Success)
                LblTime.Text = SW.Elapsed.ToString("hh\:mm\:ss")
            Next
            Enable_DiableFrm(True)
        Catch ex As Exception
            Enable_DiableFrm(True)
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "StartDelete")
        End Try

    End Sub

    'مقداردهی اولیه شمارنده 
    Private Sub InitDeleteCount()
        For Each Dgvr As DataGridViewRow In DGVTransfer.Rows
            Dim Type As Integer = Dgvr.Cells("Cln_Type").Value
            Dim TotalDel As Integer = DTDone.Select("IdTypesanad=" & Type).Length
            Dgvr.Cells("Cln_DeleteTotal").Value = TotalDel
            Dgvr.Cells("Cln_DeleteDone").Value = 0
            Dgvr.Cells("Cln_DeleteCount").Value = "0" & " / " & TotalDel

        Next

    End Sub

    ''' <summary>
    ''' Only the first grid row with a matching type is updated. A failure leaves the done count
    ''' unchanged but still rewrites the label, so with a total of 5 and two successes the row reads
    ''' "2 / 5" whatever the number of errors.
    ''' </summary>
    Private Sub UpdateAfterDelete(Type As Integer, IsSuccess As Boolean)
        'بروز رسانی شمارنده
        For Each Dgvr As DataGridViewRow In DGVTransfer.Rows
            If CInt(Dgvr.Cells("Cln_Type").Value) = Type Then
                Dim CounterDoneDel As Integer = 0
                Dim TotalDel As Integer = 0
                ' Empty cells count as zero, so a row never set up by InitDeleteCount shows "n /
                ' 0".
                If Dgvr.Cells("Cln_DeleteDone").Value IsNot Nothing Then
                    CounterDoneDel = Dgvr.Cells("Cln_DeleteDone").Value
                End If
                If Dgvr.Cells("Cln_DeleteTotal").Value IsNot Nothing Then
                    TotalDel = Dgvr.Cells("Cln_DeleteTotal").Value
                End If
                If IsSuccess Then
                    CounterDoneDel += 1
                End If
                Dgvr.Cells("Cln_DeleteDone").Value = CounterDoneDel
                Dgvr.Cells("Cln_DeleteCount").Value = CounterDoneDel.ToString & " / " & TotalDel.ToString
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Switches every input group and both action buttons at once, so the user cannot start another
    ''' action while a loop runs.
    ''' </summary>
    Private Sub Enable_DiableFrm(St As Boolean)
        GroupBox1.Enabled = St
        GroupBox2.Enabled = St
        GroupBox3.Enabled = St
        GroupBox4.Enabled = St
        GroupBox5.Enabled = St
        GroupBox6.Enabled = St
        GroupBox8.Enabled = St
        GroupBox9.Enabled = St
        GroupBox10.Enabled = St
        BtnCancel.Enabled = St
        BtnDeleteAllSanad.Enabled = St
    End Sub

    ''' <summary>
    ''' Deletes the rows of the sorted view one at a time in view order. A row counts as a success
    ''' only when both the delete and the transfer-list update succeed. Progress, the error table
    ''' and the grid counters are updated after every row, including failed ones.
    ''' </summary>
    Private Sub StartDelete(View As DataView)


        Try

            Dim SuccessCounter, ErrorCounter As Integer
            Dim TotalCount As Integer
            SuccessCounter = 0
            ErrorCounter = 0
            TotalCount = View.Count
            Dim Persent As Integer = 0
            ProgBar2.Visible = True
            LblPercent2.Visible = True
            ProgBar2.Minimum = 0

            ProgBar2.Maximum = TotalCount
            ProgBar2.Value = 0
            LblCount_Deleted.Text = "0"
            DTError_deletion.Clear()
            Enable_DiableFrm(False)
            For Each Drv As DataRowView In View
                Dim Dr As DataRow = Drv.Row
                ' A DBNull IsDelete is set to 0 first, so the row has a number before the result
                ' is recorded.
                If IsDBNull(Dr("IsDelete")) Then
                    Dr("IsDelete") = 0
                End If
                Dim Type As Integer = Dr("IdTypeSanad")
                Dim Result As TransferResult = DeleteSingleTransfer(Dr)
                Dim NewRow As DataRow
                If Result.Success Then
                    Dr("IsDelete") = 1
                    ' IsDelete is already 1 at this point. If marking the transfer list fails, the
                    ' document stays deleted but the row is counted and logged as an error.
                    If Not UpdateStDel_SourceEndAccounting(CStr(CInt(Dr("AutoId"))), Type) Then
                        Result.Success = False
                        Result.ErrorMessage = " ثبت وضعیت حذف در لیست انتقال انجام نشد."
                    End If
                End If
                If Result.Success Then
                    LogMessage("حذف سند " & Dr("TypeSanad") & " شماره " & Dr("AutoId") & " انجام شد.", True)
                    SuccessCounter += 1
                    LblCount_Deleted.Text = SuccessCounter.ToString
                Else
                    LogMessage("خطا: حذف سند  " & Dr("TypeSanad") & " با شماره  " & Dr("AutoId") & Result.ErrorMessage, False)


                    NewRow = DTError_deletion.NewRow()
                    ' The error table receives a full copy of the row plus the failure text. Like
                    ' the cheque table, it needs matching leading columns.
                    NewRow.ItemArray = Dr.ItemArray.Clone
                    NewRow("ErrorText") = Result.ErrorMessage
                    DTError_deletion.Rows.Add(NewRow)

                    ErrorCounter += 1
                    LblCount_ErorrDelete.Text = ErrorCounter.ToString

                End If

                ProgBar2.Value += 1

                System.Windows.Forms.Application.DoEvents()

                If TotalCount > 0 Then
                    Persent = ((SuccessCounter + ErrorCounter) * 100) / TotalCount
                End If
                LblPercent2.Text = Persent.ToString & " % "

                UpdateAfterDelete(Type, Result.Success)
                LblTime.Text = SW.Elapsed.ToString("hh\:mm\:ss")
            Next
            Enable_DiableFrm(True)
        Catch ex As Exception
            Enable_DiableFrm(True)
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadEndAccounting", "StartDelete")


        End Try


    End Sub
    ''' <summary>
    ''' Marks the transfer-list entry for this source id and type as deleted at the source, on the
    ''' shared connection, and closes the connection afterwards. It returns True even when no row
    ''' matched, and returns False on any exception.
    ''' </summary>
    Public Function UpdateStDel_SourceEndAccounting(ByVal IdSanad As String, ByVal Type As Integer) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("update  TransferListToTaxPeriod  set StDel_SourceEndAccounting=1  where IdInCurrentPeriod=@IdSanad and TypeSanad=@Type", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdSanad", IdSanad)
                Cmd.Parameters.AddWithValue("@Type", Type)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps type 7 to 3, 27 to 0 and 28 to 4, along with the link field, then reads that field from
    ''' the confirmed TableName row whose IdFactor is PrimIdSanad.
    ''' </summary>
    Private Function Find_PreFactor(PrimIdSanad As Long, TypeSanad As String, TableName As String, DbNameTaxPeriod As String) As Object
        Dim IdSanadBeforClosing As Long = 0

        Dim TypeSanadNext As Long = 0
        Dim FieldName As String = ""

        Try
            ' Any other type leaves FieldName empty, so the built query is invalid and the Catch
            ' returns 0.
            If TypeSanad = 7 Then 'فاکتور فروش
                TypeSanadNext = 3
                FieldName = "IdFactorSell"
            ElseIf TypeSanad = 27 Then 'فاکتور خرید
                TypeSanadNext = 0
                FieldName = "IdFactorBuy"
            ElseIf TypeSanad = 28 Then
                TypeSanadNext = 4
                FieldName = "IdFacBackSell"
            End If

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The linked id is returned only when it is above zero and no transfer-list row with
            ' the mapped type, the same DbNameNewPeriod and that id exists. If the row is already
            ' listed, nothing is selected, the scalar is Nothing and it becomes 0.
            Using Cmd As New SqlCommand("DECLARE @NewId INT; SELECT @NewId = " & FieldName & " FROM " & TableName & " WHERE ConfirmState=1  and IdFactor = " & PrimIdSanad & " IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN if ( isnull((select IdInCurrentPeriod from TransferListToTaxPeriod  where TypeSanad= " & TypeSanadNext & " and DbNameNewPeriod=@DbNameNewPeriod and IdInCurrentPeriod=@NewId),0))=0 select @NewId; END else  BEGIN select 0 end", ConectionBank)
                Cmd.Parameters.AddWithValue("@DbNameNewPeriod", If(DbNameTaxPeriod, ""))
                IdSanadBeforClosing = Cmd.ExecuteScalar
            End Using


            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return IdSanadBeforClosing
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Chooses a delete routine on DeleteSanadEndAccounting by IdTypeSanad and returns its
    ''' TransferResult. Unknown types and exceptions become failed results with a message.
    ''' </summary>
    Private Function DeleteSingleTransfer(ByVal Dr As DataRow) As TransferResult
        Dim res As New TransferResult

        Dim StrArr As String()
        Dim DbName As String
        Dim IdSanadCurrentPeriod As Integer
        Dim TypeSanad As Integer
        Dim IdSanadBeforClosing As Long
        Dim PatternFactTypeSanad As String
        Dim BankName As String

        ' The database-name parsing sits outside the Try, so a malformed connection string throws
        ' into StartDelete's handler and ends the whole loop instead of failing one row.
        DbNameCurrentPeriod = ""
        DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString
        StrArr = DbNameCurrentPeriod.Split(";")
        DbNameCurrentPeriod = StrArr(1)
        DbNameCurrentPeriod = DbNameCurrentPeriod.Substring(16)
        DbName = StrArr(0)
        DbName = "[" & Trim(DbName.Substring(12)) & "]"
        DbNameCurrentPeriod = DbName & ".[" & DbNameCurrentPeriod & "]"
        Try


            TypeSanad = Dr("IdTypeSanad")
            IdSanadCurrentPeriod = Dr("AutoId")
            PatternFactTypeSanad = Dr("TypeSanad").ToString
            BankName = Dr("PName").ToString()
            Dim D_Date As String = Dr("D_date").ToString()
            Dim Del As New DeleteSanadEndAccounting
            ' And binds tighter than Or, so this branch takes types 0 through 8, 27, 28 and 29.
            If TypeSanad >= 0 And TypeSanad <= 8 Or TypeSanad = 27 Or TypeSanad = 28 Or TypeSanad = 29 Then
                Dim TypeSanadBeforClosing As Integer = 0
                IdSanadBeforClosing = 0
                ' Types 0, 3 and 4 look up a linked earlier document of type 27, 7 or 28 before
                ' the main delete.
                If TypeSanad = 0 Or TypeSanad = 3 Or TypeSanad = 4 Then
                    Select Case TypeSanad
                        Case 0
                            TypeSanadBeforClosing = 27
                        Case 3
                            TypeSanadBeforClosing = 7
                        Case 4
                            TypeSanadBeforClosing = 28
                    End Select
                    IdSanadBeforClosing = Find_PreFactorConfirm(IdSanadCurrentPeriod, TypeSanadBeforClosing, GetTableNameSanad(TypeSanadBeforClosing))
                End If
                res = Del.DeleteFactor(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod, BankName, D_Date)
                ' The linked factor is deleted only after the main delete succeeds and an id above
                ' zero was found. res keeps the main result, and a failed linked delete is logged
                ' on its own.
                If res.Success And IdSanadBeforClosing > 0 Then
                    Dim ResBefore As TransferResult = Del.DeleteFactor(IdSanadBeforClosing, TypeSanadBeforClosing, DbNameCurrentPeriod, BankName, D_Date)
                    If Not ResBefore.Success Then
                        LogMessage("خطا: حذف سند قبلی با شماره  " & IdSanadBeforClosing & ResBefore.ErrorMessage, False)
                    End If
                End If
            ElseIf TypeSanad = 9 Or TypeSanad = 10 Then
                res = Del.DeleteFactorChargeSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 11 Or TypeSanad = 12 Then
                res = Del.DeleteGetPaySanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod, BankName, D_Date)
            ElseIf TypeSanad = 13 Then
                res = Del.DeleteSarmayehSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 14 Then
                res = Del.DeleteAmvalSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 15 Then
                res = Del.DeleteDaramadSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 16 Then
                res = Del.DeleteBoxTBoxSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 17 Then
                res = Del.DeleteBankTBankSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 18 Or TypeSanad = 19 Then
                res = Del.DeleteTranlateBoxBankSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 20 Or TypeSanad = 21 Then
                res = Del.DeleteAddDecBoxSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 22 Or TypeSanad = 23 Then
                res = Del.DeleteAddDecBankSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 24 Then
                res = Del.DeletePTPSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 25 Then
                res = Del.DeleteEditMoeinSanad(IdSanadCurrentPeriod, TypeSanad, DbNameCurrentPeriod)
            ElseIf TypeSanad = 26 Then
                ' Types 26 and 30 are deleted without passing the current-period database name.
                res = Del.DeleteSanadDouble(IdSanadCurrentPeriod, TypeSanad)
            ElseIf TypeSanad = 30 Then '+++++++++++++++++++++++++++++++فاکتور خروج از انبار++++++++++++++++++++++
                res = Del.DelteExitFactorSanad(IdSanadCurrentPeriod, TypeSanad)
            Else
                ' For example, type 31 or any value above 30 lands here and returns without
                ' calling a delete routine.
                res.Success = False
                res.ErrorMessage = "تابع حذف برای این نوع سند تعریف نشده است."
                Return res
            End If


            Return res


        Catch ex As Exception
            res.Success = False
            res.ErrorMessage = ex.Message
            Return res
        End Try
    End Function

End Class
