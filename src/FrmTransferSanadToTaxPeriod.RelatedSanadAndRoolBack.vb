' Rolls back documents that were sent from the current period to the tax period, and checks which
' related documents block that rollback. BtnRoolBack_Click walks the ticked rows of DGVTransfer
' and hands each one to a TransferSanadToTaxPeriod rollback method chosen by its type code. Before
' some types are rolled back, helper queries look for a dependent charge, payment or cheque
' document still in the tax period. Helpers use ConectionBank for the current period and
' NewConectionBankToTax for the tax period, open the connection only when it is not already open,
' close it afterwards, and return 0 or an empty string on any exception. The remaining handlers
' send definitions to the target period, reopen the settings dialog, toggle row selection and set
' button tooltips.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Bytescout.BarCode
Partial Public Class FrmTransferSanadToTaxPeriod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the id of the linked invoice for a document of type 7, 27 or 28. It reads a
    ''' type-specific column from TableName for the confirmed row whose IdFactor is PrimIdSanad, and
    ''' returns that id only while TransferListToTaxPeriod has no entry for it under the mapped
    ''' type. In every other case the result is 0.
    ''' </summary>
    Private Function Find_PreFactor(ByVal PrimIdSanad As Long, ByVal TypeSanad As String, ByVal TableName As String)
        Try
            Dim Id As Long = 0
            Dim TypeSanadd As Long = 0
            Dim IdFactorInPeriod As String = ""
            ' Picks the column to read and the type code used in the transfer list. For example,
            ' TypeSanad 27 reads IdFactorBuy and checks transfer-list rows with TypeSanad 0. For
            ' any other value the column name stays empty, the query cannot run, and the Catch
            ' returns 0.
            If TypeSanad = 7 Then
                TypeSanadd = 3
                IdFactorInPeriod = "IdFactorSell"
            ElseIf TypeSanad = 27 Then
                TypeSanadd = 0
                IdFactorInPeriod = "IdFactorBuy"
            ElseIf TypeSanad = 28 Then
                TypeSanadd = 4
                IdFactorInPeriod = "IdFacBackSell"
            End If
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            ' The batch selects @NewId only when it is positive and not already in the transfer
            ' list. When the id is already listed, no result set is produced, so ExecuteScalar
            ' yields Nothing and Id becomes 0. The same happens when no confirmed row matches.
            Using cmd As New SqlCommand("DECLARE @NewId INT; SELECT @NewId = " & IdFactorInPeriod & " FROM " & TableName & " WHERE ConfirmState=1  and IdFactor = " & PrimIdSanad & " IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN if ( isnull((select IdInCurrentPeriod from TransferListToTaxPeriod  where TypeSanad= " & TypeSanadd & " and IdInCurrentPeriod=@NewId),0))=0 select @NewId; END else  BEGIN select 0 end", ConectionBank)

                Id = cmd.ExecuteScalar()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            Return Id
        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Returns the invoice id that charge row IdSanad in the current period's ListFactorCharge
    ''' points to. It returns 0 when that invoice is already in the transfer list as type 0 for
    ''' DBNameNewPeriod, when no row matches, or when the query fails. TOP 1 keeps the result to a
    ''' single value when several rows match.
    ''' </summary>
    Private Function GetIdFactorChargeRelated(ByVal IdSanad As Long, ByVal DbName As String, ByVal DBNameNewPeriod As String) As Long
        Try
            Dim IdListCharge As Long = 0
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("select top 1 Idfactor from ListFactorCharge  where id=@IdSanad and Idfactor not in (Select IdInCurrentPeriod  from TransferListToTaxPeriod where TypeSanad=0 and  DbNameNewPeriod=@DbNameNewPeriod)", ConectionBank)

                ' The second argument to AddWithValue is replaced at once through .Value, so the
                ' parameter carries IdSanad itself.
                cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                cmd.Parameters.AddWithValue("@DbNameNewPeriod", DBNameNewPeriod)
                IdListCharge = cmd.ExecuteScalar()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            Return IdListCharge
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reads GetpaySanad_Relate for the other-charge document IdSanad. It returns 0 when that value
    ''' is NULL, when the row is missing, or on error. When St_DbName is 0 it queries the current
    ''' database through ConectionBank. Any other value queries DbName.dbo.ListOtherCharge through
    ''' NewConectionBankToTax, and the rollback handler uses this form with the tax-period database.
    ''' </summary>
    Private Function GetIdSanadChargeRelated(ByVal IdSanad As Long, ByVal DbName As String, ByVal St_DbName As Integer) As Long
        If St_DbName = 0 Then
            Try
                Dim IdListCharge As Long = 0
                If ConectionBank.State = ConnectionState.Open Then
                Else
                    ConectionBank.Open()
                End If
                Using cmd As New SqlCommand("select isnull(GetpaySanad_Relate,0) as GetpaySanad_Relate from ListOtherCharge   where id=@IdSanad", ConectionBank)

                    cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                    IdListCharge = cmd.ExecuteScalar()
                End Using
                If ConectionBank.State = ConnectionState.Closed Then
                Else
                    ConectionBank.Close()
                End If
                Return IdListCharge
            Catch ex As Exception
                Return 0
            End Try
        Else
            Try
                Dim IdListCharge As Long = 0
                If NewConectionBankToTax.State = ConnectionState.Open Then
                Else
                    NewConectionBankToTax.Open()
                End If
                Using cmd As New SqlCommand("select isnull(GetpaySanad_Relate,0) as GetpaySanad_Relate from " & DbName & ".dbo.ListOtherCharge   where id=@IdSanad", NewConectionBankToTax)

                    cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                    IdListCharge = cmd.ExecuteScalar()
                End Using
                If NewConectionBankToTax.State = ConnectionState.Closed Then
                Else
                    NewConectionBankToTax.Close()
                End If
                Return IdListCharge
            Catch ex As Exception
                Return 0
            End Try
        End If

    End Function
    ''' <summary>
    ''' Finds other documents that share cheques with document IdSanad and are not yet in the
    ''' transfer list under types 11 or 12. The first query gathers the cheque ids. The second query
    ''' maps those ids back to the document numbers currently holding them, leaving out IdSanad
    ''' itself, 0, and documents already transferred.
    ''' </summary>
    Private Function GetIdChk_that_AllsanadRelated_NotSend(ByVal IdSanad As Long) As String
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Dim allIdChk As String
            ' FOR XML PATH('') joins the distinct ids with a leading comma each, STUFF removes the
            ' first comma, and ISNULL turns "no cheques" into an empty string. For example,
            ' cheques 5 and 9 give "5,9".
            Using cmd As New SqlCommand(" SELECT ISNULL(STUFF(( select distinct  ',' + cast(Id as nvarchar ) from ( select id,Number_Type,Current_Number_Type from Chk_Get_Pay   where  (Current_Type=12 and Current_Number_Type=@IdSanad) or(Type=12 and  Number_Type=@IdSanad) union all select  distinct id,Number_Type=0,Current_Number_Type from Chk_State where Current_Number_Type=@IdSanad  and Current_State<>1 ) as b FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS listIdchk", ConectionBank)
                cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                allIdChk = cmd.ExecuteScalar()
            End Using
            ' SanadRelated stays Nothing when no cheque was found, so the caller receives Nothing
            ' rather than an empty string in that case.
            Dim SanadRelated As String = Nothing
            If allIdChk Is DBNull.Value Then
            Else
                If allIdChk = "" Then
                Else

                    ' The joined ids from the first query are placed directly into IN (...). With
                    ' "5,9" the filter becomes id IN (5,9).
                    Using cmd As New SqlCommand("SELECT ISNULL(STUFF(( SELECT DISTINCT ',' + cast(Current_Number_Type AS NVARCHAR) FROM ( SELECT id ,Number_Type ,Current_Number_Type FROM Chk_Get_Pay WHERE Type = 12 OR Current_Type = 12 UNION ALL SELECT DISTINCT id ,Number_Type = 0 ,Current_Number_Type FROM Chk_State WHERE Current_State <> 1 ) AS p WHERE id IN (" & allIdChk & ") AND Current_Number_Type <> @IdSanad AND Current_Number_Type <> 0 AND Current_Number_Type NOT IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE TypeSanad IN ( 11 ,12 ) ) FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS listIdchk", ConectionBank)
                        cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                        SanadRelated = cmd.ExecuteScalar()
                    End Using
                End If
            End If

            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            Return SanadRelated
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Rolls back every ticked row of DGVTransfer from the tax period to the current period. The
    ''' form is disabled during the work and a progress bar tracks each row that is processed. Rows
    ''' of some types are skipped with a message when a dependent document must be rolled back
    ''' first.
    ''' </summary>
    Private Sub BtnRoolBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoolBack.Click
        Try
            ' An empty Allow_click means no restriction. Otherwise the character at index 5
            ' governs this button, and "0" blocks it.
            If Allow_click = "" Then
            Else
                If Allow_click.Substring(5, 1) = 0 Then
                    MessageBox.Show("حق دسترسی این کلید برای کاربری شما غیر فعال شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            StateSelectConvertOrPreView = 1
            maxProgressbar = 0
            If DGVTransfer.RowCount < 1 Then
                Exit Sub
            End If
            ' The form stays disabled until both the success path and the Catch block re-enable
            ' it.
            Me.Enabled = False
            Dim listsanad As New List(Of kindSanad)
            Dim sanad As New kindSanad
            DbNameCurrentPeriod = ""
            ' Takes the second ';'-separated part of the connection string and drops its first 16
            ' characters. For a part such as "Initial Catalog=Acc1" this leaves "Acc1". The result
            ' depends on the order of keywords in the connection string.
            DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString
            Dim k As String() = DbNameCurrentPeriod.Split(";")
            DbNameCurrentPeriod = k(1)
            DbNameCurrentPeriod = DbNameCurrentPeriod.Substring(16)
            Dim IdFactorSell As String = ""
            Dim Steip As Long = 0
            ' Counts the ticked rows first so the progress bar maximum matches the number of rows
            ' the next loop visits.
            For j As Integer = 0 To DGVTransfer.RowCount - 1
                If DGVTransfer("Cln_SelectTax", j).Value = True Then
                    Steip += 1
                End If
            Next
            ProgBar.Value = 0
            ProgBar.Maximum = Steip
            ProgBar.Visible = True
            For i As Integer = 0 To DGVTransfer.RowCount - 1
                If DGVTransfer("Cln_SelectTax", i).Value = True Then
                    Dim transfersanad As New TransferSanadToTaxPeriod
                    Dim IdTypeSanad As Integer = DGVTransfer("Cln_IdTypeSanadTax", i).Value
                    Dim PrimIdInCurrentPeriod As Long = DGVTransfer("Cln_IdInNewperiod", i).Value
                    Dim TypeDestination As Long = DGVTransfer("Cln_TypeDestination", i).Value
                    ' Each type code selects one rollback method. All methods receive the row's id
                    ' in the tax period, both database names and the type code.
                    If IdTypeSanad = 13 Then
                        transfersanad.RoolBackSarmayeh(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 14 Then

                        transfersanad.RoolBackAmval(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 15 Then
                        transfersanad.RoolBackDaramad(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 16 Then

                        transfersanad.RoolBackBoxToBox(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 17 Then
                        transfersanad.RoolBackBankToBank(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 17 Or IdTypeSanad = 18 Or IdTypeSanad = 19 Then
                        transfersanad.RoolBackBankToBoxOrBoxToBank(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 20 Or IdTypeSanad = 21 Then
                        transfersanad.RoolBackAddDecBox(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 22 Or IdTypeSanad = 23 Then

                        transfersanad.RoolBackAddDecBank(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 24 Then

                        transfersanad.RoolBackPeopleToPeople(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 9 Or IdTypeSanad = 10 Then
                        ' A type-10 charge that has a linked payment document in the tax period is
                        ' not rolled back on its own. The user is told that rolling back the
                        ' payment also rolls back the charge, and the row is skipped.
                        If IdTypeSanad = 10 Then
                            Dim IdSanadPey As Long = GetIdSanadChargeRelated(PrimIdInCurrentPeriod, DbNameTaxPeriod, 1)

                            If IdSanadPey > 0 Then
                                MessageBox.Show("سند  پرداختی با شماره " & IdSanadPey & " مرتبط با این سند هزینه با شماره " & PrimIdInCurrentPeriod & " می باشد و امکان برگشت به تنهایی نیست، با برگشت سند پرداختی، سند هزینه نیز برگشت داده می شود  ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Continue For
                            End If
                        End If
                        ' The fourth argument is 1 for type 10 and 0 for type 9.
                        transfersanad.RoolBackCharge(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, If(IdTypeSanad = 10, 1, 0), IdTypeSanad)
                    ElseIf IdTypeSanad = 11 Or IdTypeSanad = 12 Then
                        ' For type 11, if cheques from this document were later used in other
                        ' payment documents, those document numbers are shown and the row is
                        ' skipped until they are rolled back.
                        If IdTypeSanad = 11 Then
                            Dim SanadRelated_NotbackChk As String = GetSanadRelated_NotbackChk(PrimIdInCurrentPeriod)
                            If SanadRelated_NotbackChk <> "" Then
                                MessageBox.Show("چک های این سند در شماره سند های (" & SanadRelated_NotbackChk + ") به صورت خرج شده استفاده شده  لطفا ابتدا این اسناد را برگشت بدید ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Continue For
                            End If
                        End If
                        ' The second argument is 0 for type 11 and 1 for type 12.
                        transfersanad.RoolBackGetPay(PrimIdInCurrentPeriod, If(IdTypeSanad = 11, 0, 1), DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf (IdTypeSanad >= 0 And IdTypeSanad <= 8) Or IdTypeSanad = 27 Or IdTypeSanad = 28 Or IdTypeSanad = 29 Then
                        ' A purchase invoice (type 0) that still has a charge document in the tax
                        ' period must wait until that charge is rolled back first.
                        If IdTypeSanad = 0 Then
                            Dim IdSanadCharge As Long = GetIdFactorChargeRelated_RoolBack(PrimIdInCurrentPeriod)
                            If IdSanadCharge > 0 Then
                                MessageBox.Show("امکان برگشت فاکتور خرید با شماره " & PrimIdInCurrentPeriod & " نیست لطفا ابتدا سند هزینه فاکتور خرید مربوطه به شماره " & IdSanadCharge & " را برگشت دهید.", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Continue For
                            End If
                        End If
                        Dim If_hasBack As Integer = transfersanad.RoolBackFactor(PrimIdInCurrentPeriod, IdTypeSanad, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad, TypeDestination)
                        ' When RoolBackFactor returns -3 for a type-3 sale invoice, its id is
                        ' collected, and all collected ids are reported together after the loop.
                        If If_hasBack = -3 And IdTypeSanad = 3 Then
                            IdFactorSell += "," & PrimIdInCurrentPeriod
                        End If
                    ElseIf IdTypeSanad = 25 Then
                        transfersanad.RoolBackEditMoeinPeople(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 26 Then
                        transfersanad.RoolBackListsanad(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    ElseIf IdTypeSanad = 30 Then
                        transfersanad.RoolBackExitFactor(PrimIdInCurrentPeriod, DbNameTaxPeriod, DbNameCurrentPeriod, IdTypeSanad)
                    End If
                    ' Rows skipped with Continue For never reach this line, so the bar can stop
                    ' short of its maximum.
                    ProgBar.Value += 1
                End If
            Next
            If Not String.IsNullOrEmpty(IdFactorSell) Then
                ' Each id was appended with a leading comma, so one character is removed. For
                ' example, ",12,40" becomes "12,40".
                IdFactorSell = IdFactorSell.Remove(0, 1)
                MessageBox.Show("فاکتورهای فروش به شماره (" & IdFactorSell & ") دارای برگشتی هستند و امکان برگشت به دوره فعلی را ندارند", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' RefreshBank runs on both the success path and the failure path.
            RefreshBank()
            ProgBar.Visible = False
            Me.Enabled = True
        Catch ex As Exception

            ' On failure the form is re-enabled and the bar hidden before the error is logged, so
            ' the user is not left with a locked form.
            Me.Enabled = True
            ProgBar.Visible = False
            RefreshBank()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "BtnRoolBack_Click")
        End Try

    End Sub
    ''' <summary>
    ''' Returns the Id of the first ListFactorCharge row in the tax period that references invoice
    ''' Idfactor. It returns 0 when there is none or on error.
    ''' </summary>
    Private Function GetIdFactorChargeRelated_RoolBack(ByVal Idfactor As Long) As Long
        Try
            Dim IdListCharge As Long = 0
            If NewConectionBankToTax.State = ConnectionState.Open Then
            Else
                NewConectionBankToTax.Open()
            End If
            Using cmd As New SqlCommand("select Id from   ListFactorCharge Where idfactor = @Idfactor", NewConectionBankToTax)

                cmd.Parameters.AddWithValue("@Idfactor", SqlDbType.BigInt).Value = Idfactor
                IdListCharge = cmd.ExecuteScalar()
            End Using
            If NewConectionBankToTax.State = ConnectionState.Closed Then
            Else
                NewConectionBankToTax.Close()
            End If
            Return IdListCharge
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Lists, in ascending order and comma-separated, the tax-period documents where cheques that
    ''' started in document IdSanad now sit. Only documents that differ from IdSanad, moved with
    ''' kind 0 to current kind 1, and exist in Get_Pay_Sanad are included. It returns an empty
    ''' string when there are none or when the query fails.
    ''' </summary>
    Private Function GetSanadRelated_NotbackChk(ByVal IdSanad As Long) As String
        Try
            Dim SanadRelated As String = ""

            If NewConectionBankToTax.State = ConnectionState.Open Then
            Else
                NewConectionBankToTax.Open()
            End If

            Using cmd As New SqlCommand(" SELECT ISNULL(STUFF(( SELECT ',' + cast(b.Current_Number_Type AS NVARCHAR) AS Id FROM ( SELECT distinct Current_Number_Type FROM Chk_Get_Pay  where Number_Type=@IdSanad and  Number_Type<>Current_Number_Type and kind=0 and Current_Kind=1  and Current_Number_Type in ( SELECT  Id FROM Get_Pay_Sanad )) AS b ORDER BY b.Current_Number_Type FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk", NewConectionBankToTax)
                cmd.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdSanad
                SanadRelated = cmd.ExecuteScalar()
            End Using
            ' Guards the result against DBNull before it is returned, so callers can compare the
            ' string with "".
            If SanadRelated Is DBNull.Value Then
                SanadRelated = ""
            End If
            If NewConectionBankToTax.State = ConnectionState.Closed Then
            Else
                NewConectionBankToTax.Close()
            End If
            Return SanadRelated
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Sends the current period's definitions to the tax-period database. The source is passed as a
    ''' bracketed [server].[database] prefix, and the four check boxes choose which kinds of values
    ''' are also updated.
    ''' </summary>
    Private Sub BtnSendDefine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendDefine.Click
        If Allow_click = "" Then
        Else
            ' The character at index 1 of Allow_click controls this button.
            If Allow_click.Substring(1, 1) = 0 Then
                MessageBox.Show("حق دسترسی این کلید برای کاربری شما غیر فعال شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        Dim DbNameCurrentPeriods As String()
        DbNameCurrentPeriod = ""
        DbNameCurrentPeriod = ConectionBank.ConnectionString.ToString
        DbNameCurrentPeriods = DbNameCurrentPeriod.Split(";")
        Dim ServerNameCurrentPeriod As String = DbNameCurrentPeriods(0)
        DbNameCurrentPeriod = DbNameCurrentPeriods(1)

        DbNameCurrentPeriod = DbNameCurrentPeriod.Substring(16)

        ' Drops the first 12 characters of the first part and brackets the trimmed rest. For
        ' example, "Data Source=Srv1" becomes "[Srv1]", and with database Acc1 the prefix passed
        ' on is "[Srv1].[Acc1]".
        ServerNameCurrentPeriod = "[" & Trim(ServerNameCurrentPeriod.Substring(12)) & "]"
        Dim transfersanad As New TransferSanadToTaxPeriod

        transfersanad.SaveDefine(DbNameTaxPeriod, ServerNameCurrentPeriod & ".[" & DbNameCurrentPeriod & "]", ChkUpdatePeopleValue.Checked, ChkUpdatePrimaryKala.Checked, ChkUpdateSetting.Checked, ChkUpdatekalaValue.Checked)

    End Sub
    ''' <summary>
    ''' Copies the master check box to every row of DGVCurrent except the last one. Any exception
    ''' during the copy is ignored.
    ''' </summary>
    Private Sub ChkAllCurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAllCurrent.CheckedChanged
        Try
            For n As Integer = 0 To DGVCurrent.Rows.Count - 2
                DGVCurrent("Cln_SelectCurrent", n).Value = ChkAllCurrent.Checked
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does the same for the Cln_SelectTax column of DGVTransfer. The rollback handler reads that
    ''' column.
    ''' </summary>
    Private Sub ChkTransfer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTransfer.CheckedChanged
        Try
            For n As Integer = 0 To DGVTransfer.Rows.Count - 2
                DGVTransfer("Cln_SelectTax", n).Value = ChkTransfer.Checked
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opens the transfer settings dialog when the character at index 0 of Allow_click allows it.
    ''' Whether or not the dialog raised an error, the form afterwards reloads its base information
    ''' and resets both date fields to GetDate(0). It then reloads the account list and the periods
    ''' of the selected account, and calls RefreshBank.
    ''' </summary>
    Private Sub BtnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetting.Click
        If Allow_click = "" Then
        Else
            If Allow_click.Substring(0, 1) = 0 Then
                MessageBox.Show("حق دسترسی این کلید برای کاربری شما غیر فعال شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        Try
            Using FrmSettingTransferToTaxPeriod As New FrmSettingTransferToTaxPeriod
                FrmSettingTransferToTaxPeriod.StateEndAccounting = 0
                FrmSettingTransferToTaxPeriod.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmTransferSanadToTaxPeriod", "FrmSettingTransferToTaxPeriod")
        End Try

        GetPrimInfo()
        ' StCheckPic decides which of the two radio buttons is on, and the other is always
        ' cleared.
        If StCheckPic = True Then
            RdBtnCopy.Checked = True : RdBtnInsert.Checked = False
        Else
            RdBtnInsert.Checked = True : RdBtnCopy.Checked = False

        End If
        Dim ServerNameCurrentPeriod As String
        Dim ServerNameCurrentPeriods As String()
        ServerNameCurrentPeriod = ConectionBank.ConnectionString.ToString
        ServerNameCurrentPeriods = ServerNameCurrentPeriod.Split(";")
        FarsiDate1.ThisText = GetDate(0)
        FarsiDate2.ThisText = GetDate(0)
        Get_Address = (IpAddress)
        GetListAccounting()
        GetListPeriod(CmbAccount.SelectedValue)
        RefreshBank()
    End Sub

    ''' <summary>
    ''' The tooltip handlers attach a Persian description to each button when the pointer rests on
    ''' it.
    ''' </summary>
    Private Sub BtnSetting_MouseHover(sender As Object, e As EventArgs) Handles BtnSetting.MouseHover
        ToolTipButton.SetToolTip(BtnSetting, "تنظیمات آی پی و دوره مالی مقصد برای انتقال اسناد")
    End Sub

    Private Sub BtnSendDefine_MouseHover(sender As Object, e As EventArgs) Handles BtnSendDefine.MouseHover
        ToolTipButton.SetToolTip(BtnSendDefine, "انتقال تعاریف دوره جاری به دوره مالی مقصد برای انتقال اسناد")
    End Sub

    Private Sub BtnTransfer_MouseHover(sender As Object, e As EventArgs) Handles BtnTransfer.MouseHover
        ToolTipButton.SetToolTip(BtnTransfer, "انتقال اسناد از دوره جاری به دوره مالی مقصد")
    End Sub

    Private Sub BtnRoolBack_MouseHover(sender As Object, e As EventArgs) Handles BtnRoolBack.MouseHover
        ToolTipButton.SetToolTip(BtnRoolBack, "بازگرداندن اسناد انتقال داده شده از دوره مقصد به دوره جاری")
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
    End Sub
End Class
