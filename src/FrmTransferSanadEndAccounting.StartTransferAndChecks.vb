' Moves each source document listed in DTTransfer into the target tax period, one row at a time,
' and reports progress on the form. StartTransfer sends each row to ProcessSingleTransfer, files
' the row into DTDone or DTError, and then refreshes the counters and the per-type summary through
' UpdateAfterTransfer. ProcessSingleTransfer first rejects documents that were already transferred
' or that already exist in the target. It then runs the pre-checks for the document type and hands
' the document to the matching InsertSanadToTaxPeriod routine. The lookup helpers share the
' ConectionBank connection: each opens it if needed and closes it again after its query, so the
' calls run one after another.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class FrmTransferSanadEndAccounting
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole batch synchronously on the UI thread. A row's failure is recorded and the
    ''' loop moves on to the next row, so only an exception outside ProcessSingleTransfer stops the
    ''' batch.
    ''' </summary>
    Private Sub StartTransfer()
        Try
            Dim totalItems As Integer = DTTransfer.Rows.Count
            Dim successCount As Integer = 0
            Dim errorCount As Integer = 0
            Dim waitingCount As Integer = totalItems
            Dim inProgressCount As Integer = 0
            Dim progressPercent As Integer = 0

            ' Resets the counters and the progress bar before the loop, with Maximum equal to the
            ' row count so the bar ends full.
            LblCount_All.Text = totalItems.ToString()
            LblCount_Erorr.Text = "0"
            LblCount_Wait.Text = waitingCount.ToString()
            LblCount_InProcess.Text = "1"
            LblCount_Done.Text = "0"
            ProgBar.Minimum = 0
            ProgBar.Maximum = totalItems
            ProgBar.Value = 0

            ' Clears only the error tables, so results from an earlier run stay in DTDone.
            DTError.Clear()
            DTError_deletion.Clear()
            Dim successTransfer As Integer = 0
            Dim errorTransfer As Integer = 0

            ' Disables the form while the loop runs; both the normal path and the Catch enable it
            ' again.
            Enable_DiableFrm(False)
            For rowIndex As Integer = 0 To DTTransfer.Rows.Count - 1
                Dim dr As DataRow = DTTransfer.Rows(rowIndex)
                Dim idType = CInt(dr("IdTypeSanad"))

                ' The document type is read before this call because UpdateAfterTransfer needs it
                ' whatever the outcome.
                Dim Res = ProcessSingleTransfer(dr)
                'به روز رسانی تعماد اسناد 
                If Res.Success Then
                    successCount += 1
                    LblCount_Done.Text = successCount.ToString()
                    LogMessage("سند   " & dr("TypeSanad") & " با شماره  " & dr("AutoId") & "  منتقل شد", True)
                    ' Add success to DTDone
                    Dim drDone As DataRow = DTDone.NewRow()
                    ' Copies the source row's values by position, so DTDone and DTError need at
                    ' least as many columns as DTTransfer, in the same order. DoneText also
                    ' carries Res.ErrorMessage, so warnings added on a successful transfer appear
                    ' in the done list.
                    drDone.ItemArray = DirectCast(dr.ItemArray.Clone(), Object())
                    drDone("DoneText") = "سند   " & dr("TypeSanad") & " با شماره  " & dr("AutoId") & "  منتقل شد" & Res.ErrorMessage
                    DTDone.Rows.Add(drDone)
                Else
                    errorCount += 1
                    LblCount_Erorr.Text = errorCount.ToString()
                    Dim drError As DataRow = DTError.NewRow()
                    drError.ItemArray = DirectCast(dr.ItemArray.Clone(), Object())
                    drError("ErrorText") = Res.ErrorMessage
                    DTError.Rows.Add(drError)
                    LogMessage("خطا: ارسال سند  " & dr("TypeSanad") & " با شماره  " & dr("AutoId") & Res.ErrorMessage, False)
                End If
                ' Example: with 8 rows, 2 done and 1 failed, 5 are still waiting and the percent
                ' is CInt(300/8) = CInt(37.5) = 38, because VB rounds a half to the even number.
                waitingCount = totalItems - (successCount + errorCount)
                If totalItems > 0 Then
                    progressPercent = CInt(((successCount + errorCount) * 100.0) / totalItems)
                End If
                LblCount_Wait.Text = waitingCount.ToString()
                ' rowIndex + 1 never exceeds Maximum, because the loop runs exactly Rows.Count
                ' times.
                ProgBar.Value = rowIndex + 1
                LblPercent.Text = progressPercent.ToString() & " % "
                ' Updates the per-type tally only after the row's result is known.
                UpdateAfterTransfer(idType, Res.Success)
                ' Lets the form repaint the labels and progress bar between rows, since the loop
                ' blocks the UI thread.
                Application.DoEvents()
                LblTime.Text = SW.Elapsed.ToString("hh\:mm\:ss")
            Next

            Enable_DiableFrm(True)
        Catch ex As Exception
            ' Enables the form again before logging, so the form stays usable after an unexpected
            ' exception.
            Enable_DiableFrm(True)
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTransferSanadEndAccounting", "StartTransfer")
        End Try
    End Sub

    ''' <summary>
    ''' Runs two UPDATEs that set IPAddress to '.' in both transfer tables for the given database.
    ''' The UPDATE statements return no result set, so ExecuteScalar yields Nothing, which converts
    ''' to 0. A failure returns 2 instead.
    ''' </summary>
    Private Function UpdateIpAddressTransfer(ByVal DBNameNewPeriod As String)
        Dim CntRecord As Long = 0
        Try
            ' Reads as (State = Open) = False, so it opens the connection only when it is not
            ' already open.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using cmd As SqlCommand = New SqlCommand("update  TransferToTaxSetting     set IPAddress=N'.'  where DbName=@DbName and  StateEndAccounting=1;
                                         update  TransferListToTaxPeriod  set IPAddress=N'.'  where DbNameNewPeriod=@DbName;", ConectionBank)
                cmd.Parameters.AddWithValue("@DbName", If(DBNameNewPeriod, ""))
                CntRecord = cmd.ExecuteScalar()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return CntRecord
        Catch ex As Exception
            CntRecord = 2 'خطا در اتصال به بانک اطلاعاتی
            Return CntRecord
        End Try
    End Function
    ''' <summary>
    ''' Takes one DTTransfer row and returns a TransferResult. Success and ErrorMessage come either
    ''' from a failed check here or from the insert routine for that type. Any exception is turned
    ''' into a failed result, so the caller's loop continues.
    ''' </summary>
    Private Function ProcessSingleTransfer(dr As DataRow) As TransferResult
        Dim result As New TransferResult()
        Dim idType As Integer = CInt(dr("IdTypeSanad"))
        Dim autoId As Integer = CInt(dr("AutoId"))
        Dim typeSanadName As String = dr("TypeSanad").ToString()

        ' insertType is always 2 here, so the insertType = 2 test further down reduces to the type
        ' test alone.
        Dim insertType As Integer = 2

        DbNameCurrentPeriod = ""
        DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString()
        Dim values() As String
        ' Takes the source server and database name from the first two semicolon-separated parts
        ' of the connection string. This depends on the order of those parts and on fixed prefix
        ' lengths (12 characters and 16 characters).
        values = DbNameCurrentPeriod.Split(";")
        DbNameCurrentPeriod = values(1)
        DbNameCurrentPeriod = DbNameCurrentPeriod.Substring(16)
        Dim ServerName As String
        ServerName = values(0)
        ' Builds a [server].[database] prefix, so the helpers below can reach source tables from
        ' queries that run on the same connection.
        ServerName = "[" & Trim(ServerName.Substring(12)) & "]"
        DbNameCurrentPeriod = ServerName & "." & "[" & DbNameCurrentPeriod & "]"


        Dim objcode As New TransferSanadToTaxPeriod
        Dim ins As New InsertSanadToTaxPeriod
        objcode.StateEndAccounting = 1

        Try
            ' A nonzero count means the transfer log already holds this id, type, target database
            ' and IP. On a connection error CntSanad returns 2, which also lands in the "already
            ' transferred" branch.
            Dim cnt As Long = CntSanad(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType, IpAddress.Trim)
            If cnt = 0 Then
                ' FindSanad_Maghsad returns the document's own id on any error, so a failed lookup
                ' blocks the transfer instead of letting a duplicate through.
                Dim IdInMaghsad As Long = FindSanad_Maghsad(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType, IpAddress.Trim, PublicFunction.GetTableNameSanad(idType))
                If IdInMaghsad > 0 Then
                    result.Success = False
                    result.ErrorMessage = GetNameSanad_Farsi(idType) & " به شماره " & autoId & "  در مسیر مقصد با شماره " & IdInMaghsad & " وجود دارد، بنابراین امکان ارسال این سند نیست.لطفا مسیر مقصد را بررسی کنید"
                    Return result
                End If
            Else
                result.Success = False
                result.ErrorMessage = GetNameSanad_Farsi(idType) & " به شماره " & autoId & " قبلا انتقال داده شده و امکان ارسال مجدد نیست."
                Return result
            End If

            ' Each known type number is sent to one insert routine. Types 9, 10, 11–12, 7/27/28
            ' and 30 run extra checks first.
            If idType = 13 Then
                result = ins.InsertSarmayeh(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 14 Then
                result = ins.InsertAmval(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 15 Then
                result = ins.InsertDaramad(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 16 Then
                result = ins.InsertBoxToBox(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 17 Then
                result = ins.InsertBankToBank(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 18 Or idType = 19 Then
                result = ins.InsertToTaxBankToBoxOrBoxToBank(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 20 Or idType = 21 Then
                result = ins.InsertAddDecBox(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 22 Or idType = 23 Then
                result = ins.InsertAddDecBank(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 24 Then
                result = ins.InsertPeopleToPeople(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 9 Then
                ' Blocks the transfer while a linked purchase invoice of this charge is not yet
                ' logged as transferred. A lookup error gives 0, which lets the transfer go ahead.
                Dim IdFacPur = GetIdFactorChargeRelated(autoId, DbNameTaxPeriod, DbNameCurrentPeriod)
                If IdFacPur > 0 Then
                    result.Success = False
                    result.ErrorMessage = "فاکتور خرید شماره " & IdFacPur & " مرتبط با این  سند هزینه به شماره " & autoId & " انتقال داده نشده است "
                    Return result
                Else
                    result = ins.InsertFactorCharge(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
                End If
            ElseIf idType = 10 Then
                ' A charge that is linked to a payment document is refused here, because the
                ' message says it is sent together with that payment.
                Dim IdSPardakhti = GetIdSanadChargeRelated(autoId, DbNameCurrentPeriod)
                If IdSPardakhti > 0 Then
                    result.Success = False
                    result.ErrorMessage = "سند  پرداختی با شماره " & IdSPardakhti & " مرتبط با این سند هزینه با شماره " & autoId & " می باشد و امکان ارسال به تنهایی نیست، با ارسال سند پرداختی، سند هزینه نیز ارسال می شود  "
                    Return result
                Else
                    result = ins.InsertCharge(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
                End If
            ElseIf idType = 11 Or idType = 12 Then
                ' Produces only a warning: the insert still runs, and the list of related
                ' documents is appended to the message. A Nothing result compares equal to "" in
                ' VB, so it adds no warning.
                Dim Idchk = GetIdChk_that_AllsanadRelated_NotSend(autoId, DbNameTaxPeriod)
                Dim warnChk As String = ""
                If Idchk <> "" Then
                    warnChk = "ارسال سند دریافت و پرداخت با شماره " & autoId & " امکان پذیر نیست به این دلیل که وضعیت چک های مربوط به این سند با اسناد " & Idchk & "در ارتباط هست که بایستی آن اسناد نیز ارسال شوند، آیا مایل به ادامه کار هستید. "
                End If
                ' The direction flag is 0 for type 11 and 1 for type 12.
                result = ins.InsertGetPay(autoId, If(idType = 11, 0, 1), DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
                result.ErrorMessage = result.ErrorMessage & warnChk
            ElseIf idType >= 0 And idType <= 8 Or idType = 27 Or idType = 28 Or idType = 29 Then
                ' For types 7, 27 and 28, a pre-invoice that was turned into an invoice is blocked
                ' while Find_PreFactor reports a positive id, so the invoice has to be sent first.
                If insertType = 2 And (idType = 7 Or idType = 27 Or idType = 28) Then
                    Dim Id_PreFactor_Sakht = CLng(Find_PreFactor(autoId, idType, PublicFunction.GetTableNameSanad(idType), DbNameTaxPeriod))
                    If Id_PreFactor_Sakht > 0 Then
                        result.Success = False
                        result.ErrorMessage = "این " & PublicFunction.GetNameSanad_Farsi(idType) & " با شماره " & autoId & " به  فاکتور به شماره " & Id_PreFactor_Sakht & " تبدیل شده است، اما فاکتور تبدیل شده در مقصد نیست، بایستی ابتدا فاکتور مورد نظر ارسال شود سپس این پیش فاکتور ، در غیر اینصورت پیش فاکتور در مقصد به شکل تبدیل نشده خواهد بود "
                        Return result
                    End If
                End If
                result = ins.InsertFactor(autoId, idType, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType, -1)
            ElseIf idType = 25 Then
                result = ins.InsertEditPeople(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 26 Then
                result = objcode.SendListSanaddouble(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
            ElseIf idType = 30 Then
                ' When a period-closing date is set, an exit document with no invoices dated after
                ' it is refused. A lookup error returns -1, which does not match 0, so the
                ' transfer goes ahead.
                If Not String.IsNullOrEmpty(PublicFunction.Date_EndAccounting) Then
                    Dim CntExitFac_Under = Find_FactorInExitFactor_Date_EndAccounting(autoId, PublicFunction.Date_EndAccounting)
                    If CntExitFac_Under = 0 Then
                        result.Success = False
                        result.ErrorMessage = "تاریخ تمامی فاکتورهای خروجی مورد نظر به شماره " & autoId & " قبل از تاریخ دوره بستن می باشد و امکان ارسال این خروجی نیست "
                        Return result
                    End If
                End If
                ' Invoices that were not transferred produce only a warning. If the lookup fails,
                ' the exception text is returned and shows up in that warning.
                Dim IdInExitfactor = Find_FactorInExitFactor_NotSend(autoId, DbNameTaxPeriod)
                Dim warnExit As String = ""
                If IdInExitfactor <> "" Then
                    warnExit = "تعدادی از فاکتورهای خروجی مورد نظر به شماره " & autoId & " به دوره مقصد انتقال داده نشده است،  خروجی مورد نظر بدون این فاکتورها انتقال داده شود ، لیست فاکتورها : " & IdInExitfactor
                End If
                result = ins.InsertExitfactor(autoId, DbNameTaxPeriod, DbNameCurrentPeriod, idType, insertType)
                result.ErrorMessage = result.ErrorMessage & warnExit
            Else
                result.Success = False
                result.ErrorMessage = GetNameSanad_Farsi(idType) & " به شماره " & autoId & " و نوع  " & idType & " ناشناخته است و امکان ارسال آن نیست."
                Return result
            End If
            Return result
        Catch ex As Exception
            ' Any exception raised while checking or inserting becomes a failed result that
            ' carries the exception message.
            result.Success = False
            result.ErrorMessage = ex.Message
            Return result
        End Try
    End Function

    ''' <summary>
    ''' Looks in the target table for a row whose IdSourcePeriod equals the source id, and returns
    ''' that row's id. No row gives Nothing, which converts to 0.
    ''' </summary>
    Private Function FindSanad_Maghsad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer, ByVal CurrentipCnt As String, TableName As String)
        Dim CntRecord As Long = 0
        Try
            Dim ColName As String
            ' The id column depends on the type. For example, type 5 reads IdFactor, type 26 reads
            ' IdManualSanad, and type 13 reads Id. TypeSanad is a String, so it is converted to a
            ' number for these comparisons.
            ColName = If(TypeSanad < 9 Or TypeSanad = 27 Or TypeSanad = 28 Or TypeSanad = 29, " IdFactor", If(TypeSanad = 26, " IdManualSanad", " Id"))

            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' For type 26, only rows with Insert_type = 0 count as already present.
            Using cmd As SqlCommand = New SqlCommand("Select " & ColName & " from  " & DBNameNewPeriod & ".dbo." & TableName & "  where IdSourcePeriod is not null  " & " and IdSourcePeriod=" & PrimIdSanad & If(TypeSanad = 26, " and Insert_type=0 ", ""), ConectionBank)
                CntRecord = cmd.ExecuteScalar()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return CntRecord
        Catch ex As Exception
            Return PrimIdSanad
        End Try
    End Function
    ''' <summary>
    ''' Returns a comma-separated list of the invoice ids in exit list PrimIdSanad that have no
    ''' transfer-log entry with TypeSanad 3 for the target database. When a closing date is set,
    ''' only invoices dated after it are included. No matches give "".
    ''' </summary>
    Private Function Find_FactorInExitFactor_NotSend(PrimIdSanad As Long, DbNameTaxPeriod As String) As String
        Dim AllChk As String = ""
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' STUFF with FOR XML PATH('') joins the ids with commas and removes the leading comma.
            ' ISNULL turns an empty set into "".
            Using sq3 As New SqlCommand(" Select  ISNULL(STUFF(( SELECT ',' + cast(b.IdFactor AS NVARCHAR) AS Id FROM ( SELECT ListExitFactor.IdFactor FROM ListExitFactor inner join ListFactorSell on ListFactorSell.IdFactor=ListExitFactor.IdFactor where IdList=" & PrimIdSanad & If(Not String.IsNullOrEmpty(Date_EndAccounting), " and ListFactorSell.D_date>@DateEndAccounting", "") & "  and  ListFactorSell.IdFactor" & " not in (select IdInCurrentPeriod from TransferListToTaxPeriod  where TypeSanad=3 and DbNameNewPeriod=@DbNameTaxPeriod) ) AS b ORDER BY b.IdFactor FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk", ConectionBank)
                If Not String.IsNullOrEmpty(Date_EndAccounting) Then sq3.Parameters.AddWithValue("@DateEndAccounting", Date_EndAccounting)
                sq3.Parameters.AddWithValue("@DbNameTaxPeriod", If(DbNameTaxPeriod, ""))
                AllChk = sq3.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return AllChk
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Counts the invoices in the exit list dated after the given closing date. It returns -1 on
    ''' any error, so the caller can tell a failure apart from a count of zero.
    ''' </summary>
    Private Function Find_FactorInExitFactor_Date_EndAccounting(PrimIdSanad As Long, Date_EndAccounting As String) As Integer
        Dim CntExitFac_Under As Integer = -1
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using sq3 As New SqlCommand("select count(*) from ListExitFactor inner join ListFactorSell on ListFactorSell.IdFactor=ListExitFactor.IdFactor where IdList=" & PrimIdSanad & " and ListFactorSell.D_date>@DateEndAccounting", ConectionBank)
                sq3.Parameters.AddWithValue("@DateEndAccounting", If(Date_EndAccounting, ""))
                CntExitFac_Under = sq3.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return CntExitFac_Under
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns the IdFactor of a confirmed row (ConfirmState = 1) whose link column equals the
    ''' given id, or 0 on error.
    ''' </summary>
    Private Function Find_PreFactorConfirm(PrimIdSanad As Long, TypeSanad As String, TableName As String)
        Dim itsu As Long = 0
        Try
            Dim ColName As String = ""
            ' Chooses the link column by type: 7, 27 and 28 each use their own column. Any other
            ' type leaves ColName empty.
            If TypeSanad = 7 Then
                ColName = "IdFactorSell"
            ElseIf TypeSanad = 27 Then
                ColName = "IdFactorBuy"
            ElseIf TypeSanad = 28 Then
                ColName = "IdFacBackSell"
            End If


            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using sq3 As New SqlCommand("select IdFactor from " & TableName & "   where " & ColName & "=" & PrimIdSanad & "  and ConfirmState=1", ConectionBank)
                itsu = sq3.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return itsu
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Finds the documents of type 11 or 12 that share cheques with this document and are not yet
    ''' logged as transferred to the target. It returns their numbers as a comma list.
    ''' </summary>
    Private Function GetIdChk_that_AllsanadRelated_NotSend(IdSanad As Long, DbNameTaxPeriod As String) As String
        Try
            Dim IdChk As String
            Dim alldate As String
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' Step one collects the ids of cheques tied to this document, either currently or
            ' originally as type 12, plus cheque states whose current document is this one and
            ' whose Current_State is not 1.
            Using sq3 As New SqlCommand(" SELECT ISNULL(STUFF(( select distinct  ',' + cast(Id as nvarchar ) from ( select id,Number_Type,Current_Number_Type from Chk_Get_Pay   where  (Current_Type=12 and Current_Number_Type=@IdSanad) or(Type=12 and  Number_Type=@IdSanad) union all select  distinct id,Number_Type=0,Current_Number_Type from Chk_State where Current_Number_Type=@IdSanad" & "  and Current_State<>1 ) as b FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS listIdchk", ConectionBank)
                sq3.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                IdChk = sq3.ExecuteScalar
            End Using
            ' The second query runs only when step one found cheques. Otherwise alldate stays
            ' Nothing and is returned as it is.
            If IdChk IsNot DBNull.Value Then
                If IdChk <> "" Then
                    ' Step two lists the other current document numbers on those cheques, leaving
                    ' out this document, 0, and any number already logged as a type 11 or 12
                    ' transfer to the target.
                    Using sq3 As New SqlCommand("SELECT ISNULL(STUFF(( SELECT DISTINCT ',' + cast(Current_Number_Type AS NVARCHAR) FROM ( SELECT id ,Number_Type ,Current_Number_Type FROM Chk_Get_Pay WHERE Type = 12 OR Current_Type = 12 UNION ALL SELECT DISTINCT id ,Number_Type = 0 ,Current_Number_Type FROM Chk_State WHERE Current_State <> 1 ) AS p WHERE id IN (" & IdChk & ") AND Current_Number_Type <> @IdSanad AND Current_Number_Type <> 0 AND Current_Number_Type NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE TypeSanad IN ( 11 ,12 ) and DbNameNewPeriod=@DbNameTaxPeriod) FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS listIdchk", ConectionBank)
                        sq3.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                        sq3.Parameters.AddWithValue("@DbNameTaxPeriod", If(DbNameTaxPeriod, ""))
                        alldate = sq3.ExecuteScalar
                    End Using
                End If
            End If
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return alldate
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the first invoice linked to the charge IdSanad that has no TypeSanad 0 entry in the
    ''' transfer log for the target. No row, a null value or an error all give 0.
    ''' </summary>
    Private Function GetIdFactorChargeRelated(IdSanad As Long, DBNameNewPeriod As String, DbName As String) As Long
        Try
            Dim IdFactor As Long
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' DbName is the bracketed [server].[database] prefix built in ProcessSingleTransfer,
            ' so both tables are read from the source period.
            Using sq3 As New SqlCommand("select top 1 Idfactor from " & DbName & ".dbo.ListFactorCharge  where id=@IdSanad and Idfactor not in (Select IdInCurrentPeriod " & " from " & DbName & ".dbo.TransferListToTaxPeriod where TypeSanad=0 and DbNameNewPeriod=@DbNameNewPeriod)", ConectionBank)
                sq3.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                sq3.Parameters.AddWithValue("@DbNameNewPeriod", If(DBNameNewPeriod, ""))
                IdFactor = sq3.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return IdFactor
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the linked payment-document id of a charge. A null column is mapped to 0 in SQL, and
    ''' a missing row converts to 0.
    ''' </summary>
    Private Function GetIdSanadChargeRelated(IdSanad As Long, DbName As String) As Long
        Try
            Dim IdSPardakhti As Long
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using sq3 As New SqlCommand("select isnull(GetpaySanad_Relate,0) as GetpaySanad_Relate from " & DbName & ".dbo.ListOtherCharge   where id=@IdSanad", ConectionBank)
                sq3.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                IdSPardakhti = sq3.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return IdSPardakhti
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts the transfer-log rows for this source id, type, target database and IP address. Any
    ''' nonzero result, including 2 on a connection failure, stops the document in
    ''' ProcessSingleTransfer.
    ''' </summary>
    Private Function CntSanad(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer, ByVal CurrentipCnt As String)
        Dim CntRecord As Long = 0
        Try
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using cmd As SqlCommand = New SqlCommand("select count(*) from TransferListToTaxPeriod  where IdInCurrentPeriod=" & PrimIdSanad & " and TypeSanad=@TypeSanad and DbNameNewPeriod=@DbNameNewPeriod" &
            " and IPAddress =@IpAddress", ConectionBank)
                cmd.Parameters.AddWithValue("@TypeSanad", TypeSanad)
                cmd.Parameters.AddWithValue("@DbNameNewPeriod", If(DBNameNewPeriod, ""))
                cmd.Parameters.AddWithValue("@IpAddress", CurrentipCnt.Trim)
                CntRecord = cmd.ExecuteScalar()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return CntRecord
        Catch ex As Exception
            CntRecord = 2 'خطا در اتصال به بانک اطلاعاتی
            Return CntRecord
        End Try
    End Function

    ''' <summary>
    ''' Adds one result to the TransferList entry for the type and refreshes its row on the grid. A
    ''' type with no entry is ignored.
    ''' </summary>
    Private Sub UpdateAfterTransfer(ByVal type As Integer, ByVal success As Boolean)
        Dim it = TransferList.FirstOrDefault(Function(x) x.Type = type)
        If it Is Nothing Then Exit Sub

        If success = True Then
            it.CountDone += 1
        Else
            it.CountError += 1
        End If

        ' Example: with CountAll 3, after 2 done and 1 failed, the status becomes done. After only
        ' 1 result it is set to in progress.
        If it.CountDone + it.CountError >= it.CountAll Then
            it.Status = "انجام شد"
        ElseIf it.CountDone > 0 Or it.CountError > 0 Then
            it.Status = "در حال انجام"
        End If

        UpdateTransferRow(type)
    End Sub
End Class
