' Copies one Get_Pay_Amval record from the current database into the database named by
' DBNameNewPeriod, together with the box, bank and people ledger rows its amounts call for, and
' undoes a copied Get_daramad record. InsertAmval reads the source row over ConectionBank. It then
' opens one SqlTransaction on NewConectionBankToTax that inserts a zeroed placeholder to fix the
' target id, writes ledger rows stamped with that id, fills the placeholder with the real values
' and ledger ids, and reactivates linked cheque rows before a single commit. The transfer list and
' user trace are written only after that commit. RoolBackDaramad deletes a copied Get_daramad row
' and its ledger rows in a System.Transactions transaction enlisted on ConectionBank, then removes
' its transfer list entry; both methods open and close the shared class-level connections
' themselves.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' Copies source record PrimIdSanad into DBNameNewPeriod. InsertType 1 keeps the same id; any
    ''' other value lets the target table assign one. Returns a TransferResult with Success set and,
    ''' on failure, ErrorMessage built by listErorr. The target writes run in two Try blocks but
    ''' share Tr_Save, so nothing is visible in the target until the commit near the end.
    ''' </summary>
    Public Function InsertAmval(PrimIdSanad As Long, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String, InsertType As Integer) As TransferResult
        ' Result is returned from every exit path. Success stays at its default until one of the
        ' branches sets it.
        Dim Result As New TransferResult()
        ' NewIDSanad is the id of the copied record in the target database. It is stamped into
        ' every ledger description and Number_Type, and it is the key of the final UPDATE.
        Dim NewIDSanad As Long = 0
        If ConectionBank.State <> ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim ReaderMoein As SqlDataReader = Nothing
        ' Reads the single source row. AmvalName comes from a subquery on Define_Amval and is used
        ' only in the TraceUser text.
        Using Command As New SqlCommand("Select  State,d_date,IdAmval,(select nam from Define_Amval where id=IdAmval) As AmvalName,IdUser,Cash,MonHavaleh,IdBankHavaleh,DiscHavaleh,MonPayChk,MonSellChk,LendP,LendCharge,DiscChk,DiscSellChk,IdBox,AllDisc,DiscCash,DiscLend,Lend  from Get_Pay_Amval where id=" & PrimIdSanad, ConectionBank)
            Command.CommandTimeout = 0
            ReaderMoein = Command.ExecuteReader()
        End Using
        ' These locals keep their defaults when the source row is missing. In that case every
        ' amount is 0, so no ledger rows are written and the placeholder is updated with zeros and
        ' empty descriptions.
        Dim oldIdAmval As Long = 0
        Dim IdUser As Long = 0
        Dim MonCash As Long = 0
        Dim MonHavaleh As Long = 0
        Dim IdBankHavaleh As Long = 0
        Dim MonPayChk As Long = 0
        Dim MonSellChk As Long = 0
        Dim LendP As Long = 0
        Dim LendCharge As Long = 0
        Dim IdBox As Long = 0
        Dim Lend As Long = 0
        Dim State As Integer = 0
        Dim DiscHavaleh As String = ""
        Dim DiscChk As String = ""
        Dim DiscSellChk As String = ""
        Dim AllDisc As String = ""
        Dim DiscCash As String = ""
        Dim DiscLend As String = ""
        Dim DiscDate As String = ""
        Dim AmvalName As String = ""
        If ReaderMoein.HasRows Then
            ReaderMoein.Read()
            ' Each DBNull becomes 0 or "" so the later "> 0" tests and string checks work without
            ' null handling.
            oldIdAmval = If(ReaderMoein("Idamval") Is DBNull.Value, 0, ReaderMoein("Idamval"))
            AmvalName = If(ReaderMoein("AmvalName") Is DBNull.Value, "", ReaderMoein("AmvalName"))
            IdUser = If(ReaderMoein("IdUser") Is DBNull.Value, 0, ReaderMoein("IdUser"))
            MonCash = If(ReaderMoein("Cash") Is DBNull.Value, 0, ReaderMoein("Cash"))
            MonHavaleh = If(ReaderMoein("MonHavaleh") Is DBNull.Value, 0, ReaderMoein("MonHavaleh"))
            IdBankHavaleh = If(ReaderMoein("IdBankHavaleh") Is DBNull.Value, 0, ReaderMoein("IdBankHavaleh"))
            MonPayChk = If(ReaderMoein("MonPayChk") Is DBNull.Value, 0, ReaderMoein("MonPayChk"))
            MonSellChk = If(ReaderMoein("MonSellChk") Is DBNull.Value, 0, ReaderMoein("MonSellChk"))
            LendP = If(ReaderMoein("LendP") Is DBNull.Value, 0, ReaderMoein("LendP"))
            LendCharge = If(ReaderMoein("LendCharge") Is DBNull.Value, 0, ReaderMoein("LendCharge"))
            IdBox = If(ReaderMoein("IdBox") Is DBNull.Value, 0, ReaderMoein("IdBox"))
            Lend = If(ReaderMoein("Lend") Is DBNull.Value, 0, ReaderMoein("Lend"))
            DiscHavaleh = If(ReaderMoein("DiscHavaleh") Is DBNull.Value, "", ReaderMoein("DiscHavaleh"))
            DiscChk = If(ReaderMoein("DiscChk") Is DBNull.Value, "", ReaderMoein("DiscChk"))
            DiscCash = If(ReaderMoein("DiscCash") Is DBNull.Value, "", ReaderMoein("DiscCash"))
            DiscSellChk = If(ReaderMoein("DiscSellChk") Is DBNull.Value, "", ReaderMoein("DiscSellChk"))
            AllDisc = If(ReaderMoein("AllDisc") Is DBNull.Value, "", ReaderMoein("AllDisc"))
            DiscLend = If(ReaderMoein("DiscLend") Is DBNull.Value, "", ReaderMoein("DiscLend"))
            DiscDate = If(ReaderMoein("d_date") Is DBNull.Value, "", ReaderMoein("d_date"))
            ' State later picks the ledger direction. 0 gives T=1 and one description prefix; any
            ' other value gives T=0 and the other prefix.
            State = ReaderMoein("State")
        End If
        ' The source connection is closed before the target transaction starts.
        ' NewConectionBankToTax is then closed and reopened so BeginTransaction always runs on a
        ' freshly opened connection.
        If ConectionBank.State <> ConnectionState.Closed Then
            ConectionBank.Close()
        End If
        Dim Id_BoxMoeinAdd As Long = 0
        If NewConectionBankToTax.State <> ConnectionState.Closed Then
            NewConectionBankToTax.Close()
        End If
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        Dim Tr_Save As SqlClient.SqlTransaction
        ' Tr_Save must be assigned to every command below. A command on this connection without it
        ' would fail while the transaction is pending.
        Tr_Save = NewConectionBankToTax.BeginTransaction()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            If InsertType = 1 Then
                ' IDENTITY_INSERT is switched on and off inside the same batch so that Id can be
                ' given explicitly as PrimIdSanad. The row is a placeholder (Active 0, State -1,
                ' all amounts 0) that the UPDATE further down overwrites.
                Using CommandPeople_Date As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Amval ON;INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Amval (Id,Active,State,EditFlag,Cash,MonHavaleh,MonPayChk,MonSellChk,Lend,IdSourcePeriod) VALUES(@Id,@Active,@State,@EditFlag,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk,@Lend,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Amval OFF;", NewConectionBankToTax)
                    CommandPeople_Date.Parameters.AddWithValue("@ID", SqlDbType.Int).Value = PrimIdSanad
                    CommandPeople_Date.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@State", SqlDbType.Int).Value = -1
                    CommandPeople_Date.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                    ' IdSourcePeriod records the source id in both branches, so the target row
                    ' stays traceable even when it gets a new id.
                    CommandPeople_Date.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    CommandPeople_Date.Transaction = Tr_Save
                    CommandPeople_Date.ExecuteNonQuery()
                End Using
                NewIDSanad = PrimIdSanad
            Else
                ' The target assigns the identity here. SELECT @@IDENTITY returns the new id in
                ' the same batch, and ExecuteScalar's numeric result is converted to Long.
                Using CommandPeople_Date As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_Amval (Active,State,EditFlag,Cash,MonHavaleh,MonPayChk,MonSellChk,Lend,IdSourcePeriod) VALUES(@Active,@State,@EditFlag,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk,@Lend,@IdSourcePeriod);SELECT @@IDENTITY;", NewConectionBankToTax)
                    CommandPeople_Date.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@State", SqlDbType.Int).Value = -1
                    CommandPeople_Date.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                    CommandPeople_Date.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    CommandPeople_Date.Transaction = Tr_Save
                    NewIDSanad = CommandPeople_Date.ExecuteScalar()
                End Using
            End If
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            Result.Success = False
            Result.ErrorMessage = listErorr(ex.ToString(), "Amval")
            Tr_Save.Rollback()
            Tr_Save.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Get_Pay_Amval", "CreateSanad")
            ' Only in new-id mode, after the rollback, RESEED_ListSanad is called with 14 and the
            ' table name. A message is shown only when it returns True.
            If InsertType = 2 Then
                If RESEED_ListSanad(14, "Get_Pay_Amval") = True Then
                    MessageBox.Show("شماره سند اموال به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
            Return Result
        End Try
        ' These hold the identities of the ledger rows written below. They stay 0 when no row is
        ' written, and the UPDATE turns a 0 into NULL.
        Dim IdBoxInsertMoein As Long = 0
        Dim IdBankInsertMoein As Long = 0
        Dim InsertMoeinPeople As Long = 0
        Try
            ' A box ledger row is written only for a positive cash amount. Example: NewIDSanad 120
            ' and DiscCash " rent " give the chosen prefix followed by "120 - rent"; an empty
            ' DiscCash leaves just the prefix and id.
            If MonCash > 0 Then
                Using Com As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                    Com.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DiscDate
                    If State = 0 Then
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت اموال بابت سند  " & NewIDSanad & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim())
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Else
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت اموال بابت سند  " & NewIDSanad & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim())
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    End If
                    Com.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = MonCash
                    Com.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IdBox
                    ' The ledger user is the class-level Id_User, not the IdUser read from the
                    ' source row. A value of 0 is stored as NULL.
                    Com.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Com.Transaction = Tr_Save
                    IdBoxInsertMoein = Com.ExecuteScalar()
                End Using
            End If
            ' The bank ledger row follows the same pattern as the box row, using MonHavaleh,
            ' IdBankHavaleh and DiscHavaleh.
            If MonHavaleh > 0 Then

                Using Com As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)

                    Com.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DiscDate
                    If State = 0 Then
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت اموال بابت سند  " & NewIDSanad & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim())
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Else
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت اموال بابت سند  " & NewIDSanad & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim())
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    End If
                    Com.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = MonHavaleh
                    Com.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = IdBankHavaleh
                    Com.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Com.Transaction = Tr_Save
                    IdBankInsertMoein = Com.ExecuteScalar()
                End Using
            End If
            ' A people ledger row needs both a positive Lend amount and a non-zero LendP. If Lend
            ' is positive but LendP is 0, no row is written and IdSanadLendP is stored as NULL.
            If Lend > 0 Then
                If LendP > 0 Then
                    Using CommandPeople As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                        CommandPeople.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DiscDate
                        If State = 0 Then
                            CommandPeople.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت اموال بابت سند  " & NewIDSanad & If(String.IsNullOrEmpty(DiscLend), "", " - " & DiscLend.Trim())
                            CommandPeople.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                        Else
                            CommandPeople.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت اموال بابت سند  " & NewIDSanad & If(String.IsNullOrEmpty(DiscLend), "", " - " & DiscLend.Trim())
                            CommandPeople.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                        End If
                        CommandPeople.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = Lend
                        CommandPeople.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = LendP
                        CommandPeople.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)


                        ' Type 14 with Number_Type = NewIDSanad links the ledger row back to the
                        ' copied record in the target database. Type_Sanad is fixed at 8.
                        CommandPeople.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 14
                        CommandPeople.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIDSanad
                        CommandPeople.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 8

                        CommandPeople.Transaction = Tr_Save
                        InsertMoeinPeople = CommandPeople.ExecuteScalar()
                    End Using
                End If
            End If

            ' Overwrites the placeholder with the source values and the ledger row ids, and sets
            ' Active and EditFlag to 1. It must run after the ledger inserts because it stores
            ' their identities.
            Using Command As New SqlCommand("Update " & DBNameNewPeriod & ".dbo.Get_Pay_Amval SET D_date=@D_date,IdAmval=@IdAmval,IdUser=@IdUser,Active=@Active,State=@State,EditFlag=@EditFlag,Cash=@Cash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonPayChk=@MonPayChk,MonSellChk=@MonSellChk,Lend=@Lend,LendP=@LendP,IdSanadLendP=@IdSanadLendP,LendCharge=@LendCharge,DiscChk=@DiscChk,DiscSellChk=@DiscSellChk,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc,DiscCash=@DiscCash,DiscLend=@DiscLend WHERE Id=@Id", NewConectionBankToTax)
                Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DiscDate
                Command.Parameters.AddWithValue("@IdAmval", SqlDbType.BigInt).Value = oldIdAmval
                Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                Command.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 1
                ' State is normalised: 0 stays 0 and any other value, for example 2, is stored as
                ' 1.
                Command.Parameters.AddWithValue("@State", SqlDbType.Int).Value = If(State = 0, 0, 1)
                Command.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 1
                Command.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = MonCash
                Command.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = MonHavaleh
                Command.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = IIf(MonHavaleh > 0, IdBankHavaleh, DBNull.Value)
                Command.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = DiscHavaleh
                Command.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = MonSellChk
                Command.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = MonPayChk
                Command.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = Lend
                ' LendP and LendCharge are stored as NULL when they are 0. The IsNullOrEmpty test
                ' acts on their string form, which is never empty for a Long.
                Command.Parameters.AddWithValue("@LendP", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(LendP) OrElse LendP = 0, DBNull.Value, LendP)
                Command.Parameters.AddWithValue("@IdSanadLendP", SqlDbType.BigInt).Value = IIf(InsertMoeinPeople = 0, DBNull.Value, InsertMoeinPeople)
                Command.Parameters.AddWithValue("@LendCharge", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(LendCharge) OrElse LendCharge = 0, DBNull.Value, LendCharge)
                Command.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = DiscChk
                Command.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = DiscSellChk
                Command.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(IdBoxInsertMoein = 0, DBNull.Value, IdBoxInsertMoein)
                Command.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IIf(MonCash > 0, IdBox, DBNull.Value)
                Command.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = IIf(IdBankInsertMoein = 0, DBNull.Value, IdBankInsertMoein)
                Command.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = AllDisc
                Command.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = DiscCash
                Command.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = DiscLend
                Command.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = NewIDSanad
                Command.Transaction = Tr_Save
                Command.ExecuteNonQuery()
            End Using

            ' Cheque rows are touched only when a cheque amount exists. The inner sum test can
            ' still skip the first update: for example, MonSellChk 5 and MonPayChk -10 pass the
            ' outer test but not the inner one.
            If MonSellChk > 0 Or MonPayChk > 0 Then
                If MonSellChk + MonPayChk > 0 Then
                    ' Reactivates cheques in the target whose originating record is NewIDSanad
                    ' under type 14.
                    Using command_Chk_delete As New SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay SET Activ=@Active WHERE ([Type] =14) AND (Number_Type = " & NewIDSanad & ")", NewConectionBankToTax)
                        command_Chk_delete.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        command_Chk_delete.Transaction = Tr_Save
                        command_Chk_delete.ExecuteNonQuery()
                    End Using
                End If
                If MonSellChk > 0 Then
                    ' Sold cheques are also reactivated when their current holder record is
                    ' NewIDSanad. The match uses Kind 0, Current_Kind 1 and Current_Type 14.
                    Using command_Chk_delete As New SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay SET Activ=@Active WHERE (Kind=0 AND Current_Kind=1) AND (Current_Type =14) AND (Current_Number_Type = " & NewIDSanad & ")", NewConectionBankToTax)
                        command_Chk_delete.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        command_Chk_delete.Transaction = Tr_Save
                        command_Chk_delete.ExecuteNonQuery()
                    End Using
                End If
                ' Cheque ids are looked up in the old database by the source id PrimIdSanad, as
                ' either origin or current holder. The matching Chk_id rows in the target then get
                ' the source asset id. This differs from the two updates above, which match on
                ' NewIDSanad.
                Using command_Chk_delete As New SqlCommand("UPDATE  " & DBNameNewPeriod & ".dbo.Chk_id SET IdAmval =@IdAmval WHERE Id In(SELECT ID From " & OldDbname & ".dbo.Chk_Get_Pay WHERE ([Type] =14 OR Current_Type =14 ) AND (Number_Type = " & PrimIdSanad & " OR Current_Number_Type = " & PrimIdSanad & " ))", NewConectionBankToTax)
                    command_Chk_delete.Parameters.AddWithValue("@IdAmval", SqlDbType.BigInt).Value = oldIdAmval
                    command_Chk_delete.Transaction = Tr_Save
                    command_Chk_delete.ExecuteNonQuery()
                End Using
            End If
            ' Everything written to the target, including the placeholder, becomes visible only at
            ' this commit.
            Tr_Save.Commit()
            Tr_Save.Dispose()
            If NewConectionBankToTax.State = ConnectionState.Open Then
                NewConectionBankToTax.Close()
            End If
            ' The transfer list and trace are written after the commit and outside Tr_Save. A
            ' failure here still reaches the catch below and returns Success False, although the
            ' copied data stays committed.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, NewIDSanad, DBNameNewPeriod)
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "اموال", "جدید",
                      "انتقال به دوره مالیاتی :" & NewIDSanad & " نام اموال:" & AmvalName, "")


            Result.Success = True
            Return Result
        Catch ex As Exception
            Result.Success = False
            Result.ErrorMessage = listErorr(ex.ToString(), "Amval")
            ' After Commit, a SqlTransaction's Connection is Nothing. This guard therefore skips
            ' Rollback when the failure came from the steps after the commit, instead of raising a
            ' second exception. Unlike the first catch, this path does not call GetError.
            If Tr_Save.Connection IsNot Nothing Then Tr_Save.Rollback()
            Tr_Save.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State = ConnectionState.Open Then
                NewConectionBankToTax.Close()
            End If
            Return Result
        End Try
    End Function

    ''' <summary>
    ''' Removes a copied Get_daramad record PrimIdSanad from DBNameNewPeriod, along with its people,
    ''' box and bank ledger rows. Returns 1 when every step succeeds and 0 on any exception.
    ''' </summary>
    Public Function RoolBackDaramad(PrimIdSanad As Long, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String)
        ' A System.Transactions CommittableTransaction is enlisted on ConectionBank, so all
        ' statements on that connection commit or roll back together. IsCommitted stops a rollback
        ' from being attempted after a successful commit.
        Dim CTransaction As New Transactions.CommittableTransaction
        Dim IsCommitted As Boolean = False
        Try
            Dim BoxMoeinId As Long = 0
            Dim BankMoeinId As Long = 0
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(CTransaction)
            ' The ledger ids are read before the record is deleted, because the DELETE below
            ' removes the only place they are stored. isnull turns a missing link into 0, and a
            ' missing row makes ExecuteScalar return Nothing, which also converts to 0.
            Using Command As New SqlCommand("Select isnull(IdBoxMoein,0) from " & DBNameNewPeriod & ".dbo.Get_daramad where Id=@PrimIdSanad", ConectionBank)
                Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                BoxMoeinId = Command.ExecuteScalar()
            End Using
            Using Command As New SqlCommand("Select isnull(IdBankMoein,0) from " & DBNameNewPeriod & ".dbo.Get_daramad where Id=@PrimIdSanad", ConectionBank)
                Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                BankMoeinId = Command.ExecuteScalar()
            End Using
            Using Command As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Get_daramad where Id=@PrimIdSanad", ConectionBank)
                Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Command.ExecuteNonQuery()
            End Using
            ' People ledger rows are found by type 15 and Number_Type equal to the record id, not
            ' by a stored ledger id.
            Using Command As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_People where [Type]=15 and Number_Type=@PrimIdSanad", ConectionBank)
                Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Command.ExecuteNonQuery()

            End Using
            ' The box and bank ledger rows are deleted by the ids read above.
            Using Command As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box Where id =@IdBoxMoein", ConectionBank)
                Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Command.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = BoxMoeinId
                Command.ExecuteNonQuery()
            End Using
            Using Command As New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank Where id =@IdBankMoein", ConectionBank)
                Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Command.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = BankMoeinId
                Command.ExecuteNonQuery()
            End Using
            ' DeleteFromTransferList runs after the commit and outside the transaction. If it
            ' throws, the method returns 0 even though the deletions are already committed.
            CTransaction.Commit()
            IsCommitted = True
            CTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            If Not IsCommitted Then CTransaction.Rollback()
            CTransaction.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return 0
        End Try
    End Function

End Class
