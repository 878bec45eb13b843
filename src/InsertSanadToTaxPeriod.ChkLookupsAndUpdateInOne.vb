' Copies a check's master and state rows from an old period database into a new tax-period
' database, and provides lookups that report whether related rows already exist. Most methods open
' the shared NewConectionBankToTax connection on demand and close it before returning;
' GetIdSanadChangeChk uses ConectionBank instead. Update_Chk_IN_One commits the Chk_Id and
' chk_state copies first and only then checks Sanad_ChangeChk, so the copied rows remain even when
' it reports failure. The lookups catch every exception and return 0, which callers cannot tell
' apart from "nothing found". Database names are concatenated into the SQL text, so they must be
' valid database identifiers.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' Returns True when the statement commits, even if no row matched and nothing changed, and
    ''' False on any exception after rolling back.
    ''' </summary>
    Private Function updateTable_Chk_id_Current_IdPeople(IdChk As Int64, IdNewChk As Int64, DBNameNewPeriod As String, OldDbname As String) As Boolean
        Dim DtDetail1 As New DataTable
        Dim TrUpDate As SqlClient.SqlTransaction = Nothing
        Try
            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            TrUpDate = NewConectionBankToTax.BeginTransaction()

            ' The old row's Current_IdPeople is carried over only if the old check changed holder
            ' and both periods agree on the original IdPeople. The new row is updated only while
            ' it still has its original holder. For example, with old IdPeople=5,
            ' Current_IdPeople=9 and new IdPeople=Current_IdPeople=5, the new Current_IdPeople
            ' becomes 9.
            Using cmd11 As New SqlCommand("DECLARE @NewIdPeople INT; SELECT @NewIdPeople = Current_IdPeople FROM  " & OldDbname & ".dbo.Chk_Id WHERE id=@OldId and IdPeople<>Current_IdPeople and IdPeople=(select IdPeople  from " & DBNameNewPeriod & ".dbo.Chk_Id where Id=@NewId) IF ( @NewIdPeople IS NOT NULL AND @NewIdPeople > 0 ) BEGIN UPDATE " & DBNameNewPeriod & ".dbo.Chk_Id SET Current_IdPeople = @NewIdPeople WHERE Id = @NewId and IdPeople=Current_IdPeople ; END", NewConectionBankToTax)

                cmd11.Parameters.AddWithValue("@OldId", SqlDbType.BigInt).Value = IdChk
                cmd11.Parameters.AddWithValue("@NewId", SqlDbType.BigInt).Value = IdNewChk
                cmd11.Transaction = TrUpDate
                cmd11.ExecuteNonQuery()
            End Using
            TrUpDate.Commit()
            TrUpDate.Dispose()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()

            Return True
        Catch ex As Exception
            ' TrUpDate is still Nothing when opening the connection or beginning the transaction
            ' failed, so there is nothing to roll back.
            If TrUpDate IsNot Nothing Then
                TrUpDate.Rollback()
                TrUpDate.Dispose()
            End If
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Result codes: 0 means no matching payment row exists or an error occurred; 1 means a payment
    ''' row lacks its chk_state or Chk_id row, or InsertType is not 1; 2 means every payment row has
    ''' both. The query runs against the connection's current database, not a prefixed one.
    ''' </summary>
    Private Function GetNewIdChk(PrimIdSanad As Int64, NewIdSanad As Int64, DBNameNewPeriod As String, OldDbname As String _
                                       , StateGetPay As String, InsertType As Integer)
        Dim IdChkexist As Int64 = 0
        Dim DtChkGet_Pay As New DataTable
        Try

            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            If InsertType = 1 Then
                ' StateGetPay is a string compared to 0, so "0" filters on number_type and any
                ' other numeric value on current_number_type. A non-numeric value throws, and the
                ' method returns 0.
                Using cmd1 As New SqlCommand("select Id from chk_get_pay where   (Type = 12 or Current_Type=12)   and " _
                                               & If(StateGetPay = 0, " number_type=@NewIdSanad",
                                                "current_number_type=@NewIdSanad"), NewConectionBankToTax)
                    cmd1.Parameters.AddWithValue("@NewIdSanad", SqlDbType.BigInt).Value = NewIdSanad
                    DtChkGet_Pay.Load(cmd1.ExecuteReader)
                End Using
                If DtChkGet_Pay.Rows.Count > 0 Then
                    For i = 0 To DtChkGet_Pay.Rows.Count - 1
                        IdChkexist = 0
                        ' The inner joins yield 0 when either the chk_state or the Chk_id row for
                        ' this payment Id is missing.
                        Using cmd1 As New SqlCommand("SELECT count(*) FROM chk_get_pay INNER JOIN Chk_State ON Chk_State.id = chk_get_pay.ID INNER JOIN Chk_id ON Chk_id.id = chk_get_pay.ID WHERE  chk_get_pay.ID= @Idchk ", NewConectionBankToTax)
                            cmd1.Parameters.AddWithValue("@Idchk", SqlDbType.BigInt).Value = CLng(DtChkGet_Pay.Rows(i)("Id").ToString)
                            IdChkexist = CLng(cmd1.ExecuteScalar())
                        End Using
                        ' The first incomplete check ends the scan and returns 1; later rows are
                        ' not examined.
                        If IdChkexist = 0 Then
                            IdChkexist = 1
                            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
                            Return IdChkexist

                        End If

                    Next
                    ' Reached only when every payment row joined successfully.
                    IdChkexist = 2
                Else
                    IdChkexist = 0

                End If

            Else
                IdChkexist = 1
            End If


            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            Return IdChkexist
        Catch ex As Exception
            IdChkexist = 0
            Return IdChkexist
        End Try

    End Function

    ''' <summary>
    ''' Despite the variable name, the result is the number of Sanad_ChangeChk rows for the check in
    ''' the connection's current database, or 0 on error.
    ''' </summary>
    Private Function GetNewSanad_ChangeChk(NewIdChk As Int64, DBNameNewPeriod As String)
        Dim IdSanad As Int64 = 0
        Try

            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            Using cmd1 As New SqlCommand("SELECT count(*) FROM Sanad_ChangeChk  where  IdChk=@NewIdChk ", NewConectionBankToTax)
                cmd1.Parameters.AddWithValue("@NewIdChk", SqlDbType.BigInt).Value = NewIdChk
                IdSanad = CLng(cmd1.ExecuteScalar())
            End Using

            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            Return IdSanad
        Catch ex As Exception
            IdSanad = 0
            Return IdSanad
        End Try
    End Function

    Private Function GetSanadMoein_peopleChk(NewIdSanad As Int64, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String)
        Dim IdSanad As Int64 = 0
        Try

            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            Using cmd1 As New SqlCommand("select Id  from Moein_People where Type=12  and Type_Sanad=7 and Number_Type=@NewIdSanad ", NewConectionBankToTax)
                cmd1.Parameters.AddWithValue("@NewIdSanad", SqlDbType.BigInt).Value = NewIdSanad

                ' When no row matches, ExecuteScalar returns Nothing and CLng turns it into 0.
                ' With several matches, only the first Id is returned.
                IdSanad = CLng(cmd1.ExecuteScalar())
            End Using

            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            Return IdSanad
        Catch ex As Exception
            IdSanad = 0
            Return IdSanad
        End Try
    End Function

    ''' <summary>
    ''' Success is True only when the copies commit and no Sanad_ChangeChk row existed before
    ''' InsertSanad_ChangeChk was called.
    ''' </summary>
    Public Function Update_Chk_IN_One(NewId As Int64, oldId As Int64, DBNameNewPeriod As String, OldDbname As String) As TransferResult
        Dim ResultInsertChk = New TransferResult()
        Dim dtSanad As New DataTable
        Dim dtNumberSanad As New DataTable
        Dim DtsanadChk As New DataTable

        Try
            Dim TrInsertChk As SqlClient.SqlTransaction
            ' Closing before opening makes the transaction start on a freshly opened connection
            ' rather than on one left open by an earlier call.
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
            TrInsertChk = NewConectionBankToTax.BeginTransaction()
            Try

                ' Inserts the Chk_Id row under NewId only when none exists yet, so repeated calls
                ' do not duplicate it. If oldId has no row in the old database, nothing is
                ' inserted.
                Using cmd1 As New SqlCommand("DECLARE @NewId INT;  SELECT @NewId = ChkId.Id FROM " & DBNameNewPeriod & ".dbo.[Chk_id] ChkId WHERE ChkId.id=" & NewId & "   IF ( @NewId IS  NULL OR @NewId = 0 ) BEGIN  " &
                                            " INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Id ( [Id] ,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] ) " &
                                            "SELECT " & NewId & " As Id,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] FROM " & OldDbname & ".dbo.Chk_Id " &
                                            "WHERE  id= " & oldId & " end ", NewConectionBankToTax)
                    cmd1.Transaction = TrInsertChk
                    cmd1.ExecuteNonQuery()
                End Using
                ' Does the same existence check and copy for chk_state, so both tables receive
                ' their rows in the same transaction.
                Using cmd1 As New SqlCommand("DECLARE @NewId INT;  SELECT @NewId = ChkSt.Id FROM " & DBNameNewPeriod & ".dbo.[chk_state] ChkSt WHERE ChkSt.id=" & NewId & "   IF ( @NewId IS  NULL OR @NewId = 0 ) BEGIN INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state ( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] ) SELECT " & NewId & " As Id,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.chk_state " &
                                                                 "WHERE  id= " & oldId & "  end", NewConectionBankToTax)
                    cmd1.Transaction = TrInsertChk
                    cmd1.ExecuteNonQuery()
                End Using

                ' The connection is closed here because GetIdSanadChangeChk and the later insert
                ' run outside this transaction.
                TrInsertChk.Commit()
                TrInsertChk.Dispose()
                If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
                Dim ExistNumberSanadChangeChk As Long

                ' An error in this lookup also yields 0, which leads straight to
                ' InsertSanad_ChangeChk.
                ExistNumberSanadChangeChk = GetIdSanadChangeChk(NewId, DBNameNewPeriod)
                If ExistNumberSanadChangeChk = 0 Then
                    Call InsertSanad_ChangeChk(oldId, NewId, DBNameNewPeriod, OldDbname)
                Else

                    ' The message reports how many rows are already recorded for this check and
                    ' says no re-entry is needed.
                    ResultInsertChk.Success = False
                    ResultInsertChk.ErrorMessage = "تعداد " & ExistNumberSanadChangeChk & " عدد  ردیف میعن برای این چک ثبت شده و نیازی به ثبت مجدد نیست"
                    Return ResultInsertChk
                End If

                ResultInsertChk.Success = True
                ResultInsertChk.ErrorMessage = ""
                Return ResultInsertChk
            Catch ex As Exception
                TrInsertChk.Rollback()
                TrInsertChk.Dispose()
                If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
                ResultInsertChk.Success = False
                ResultInsertChk.ErrorMessage = ex.Message
                Return ResultInsertChk
            End Try

        Catch ex As Exception
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            ResultInsertChk.Success = False
            ResultInsertChk.ErrorMessage = ex.Message
            Return ResultInsertChk
        End Try
    End Function

    ''' <summary>
    ''' Counts rows through ConectionBank, prefixing the table with NewDbName, whereas
    ''' GetNewSanad_ChangeChk counts on the other connection's current database.
    ''' </summary>
    Private Function GetIdSanadChangeChk(NewId As Int64, NewDbName As String) As Int64
        Dim NumberSanadChangeChk As Int64
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            Using cmd1 As New SqlCommand("select count(*) from " & NewDbName & ".[dbo].[Sanad_ChangeChk]   where IdChk =@NewId", ConectionBank)
                cmd1.Parameters.AddWithValue("@NewId", SqlDbType.BigInt).Value = NewId
                NumberSanadChangeChk = CType(cmd1.ExecuteScalar(), Int64)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return NumberSanadChangeChk
        Catch ex As Exception
            ' Any failure, such as a bad database name, is reported as zero rows.
            NumberSanadChangeChk = 0
            Return NumberSanadChangeChk
        End Try

    End Function

End Class
