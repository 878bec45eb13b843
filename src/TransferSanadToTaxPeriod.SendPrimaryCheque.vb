' Copies one kind of cheque from an old-period database into a new one, then copies the ledger
' entries linked to each copied cheque. SendPrimaryCheque selects old Chk_Get_Pay rows with
' Type=11, Number_Type=0 and Current_Number_Type=0 that no new row names in IdSourcePeriod. It
' copies each of them, with its chk_id and Chk_State rows, inside one transaction on
' NewConectionBankToTax, and keeps each new Id next to its old Id. Only after that transaction
' commits does it call InsertSanad_ChangeChk once per cheque. Each of those calls opens its own
' transaction on the same shared connection, so a failure there leaves the committed cheques in
' place. Both methods read the old database through ConectionBank.
Imports System.Data.SqlClient
Partial Public Class TransferSanadToTaxPeriod


    ''' <summary>
    ''' Returns True when the cheque pass finishes, and False after showing a message and logging
    ''' the error. TypeInsert=1 keeps the old Ids by inserting them explicitly. Any other value lets
    ''' the new table assign Ids. Db_name and OldDbname are concatenated into the SQL text as
    ''' database name prefixes.
    ''' </summary>
    Public Function SendPrimaryCheque(ByVal Db_name As String, ByVal OldDbname As String, ByVal statePeopleUpdate As Boolean, ByVal stateKalaPrimary As Boolean, ByVal StateUpdateSetting As Boolean, ByVal stateKalaUpdate As Boolean, ByVal TypeInsert As Integer) As Boolean
        '-----------------------انتقال تعاریف اولیه


        If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
            PublicFunction.NewConectionBankToTax.Open()
        End If
        ' The transaction starts before the Try, so an exception from opening the connection or
        ' from BeginTransaction reaches the caller instead of producing the False return.
        Dim TRAN_defin = PublicFunction.NewConectionBankToTax.BeginTransaction
        Try

            Dim dt_Chk = New DataTable

            ' Reads go through ConectionBank and are not enlisted in TRAN_defin, which belongs to
            ' NewConectionBankToTax.
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If

            ' The NOT IN subquery skips cheques already copied, so a rerun does not duplicate
            ' them. For example, old Id 57 is excluded once a new row has IdSourcePeriod=57.
            ' isnull maps any null IdSourcePeriod to 0 inside the list.
            Using CmdSelectChk = New SqlCommand("Select ID from " & OldDbname & ".dbo.Chk_Get_Pay where  Chk_Get_Pay.id Not In (Select isnull(IdSourcePeriod,0) from " & Db_name & ".dbo.Chk_Get_Pay where IdSourcePeriod  Is Not null) And Number_Type=0 And Current_Number_Type = 0  And Type=11  ", PublicFunction.ConectionBank)
                ' A CommandTimeout of 0 removes the time limit for this read.
                CmdSelectChk.CommandTimeout = 0
                dt_Chk.Load(CmdSelectChk.ExecuteReader())
            End Using

            Dim NewIdChk As Long = 0

            If dt_Chk.Columns.Contains("NewId") = False Then
                ' Holds the Id each cheque receives in the new database. The ledger pass after the
                ' commit reads it back.
                dt_Chk.Columns.Add("NewId", Type.GetType("System.Double"))
            End If

            If dt_Chk.Rows.Count > 0 Then

                For i = 0 To dt_Chk.Rows.Count - 1
                    If TypeInsert = 1 Then
                        ' IDENTITY_INSERT lets the batch write the old Id into the identity
                        ' column. IdSourcePeriod receives the same old Id, and that value is what
                        ' the selection query later tests. The setting is switched OFF at the end
                        ' of the batch because SQL Server allows it on only one table per session.
                        ' The WHERE clause repeats the Type and Number_Type filters and narrows
                        ' the copy to this single Id.
                        Using Cmd1 = New SqlCommand("Set IDENTITY_INSERT " & Db_name & ".dbo.CHk_get_pay On;INSERT INTO " & Db_name & ".dbo.CHk_get_pay ([Id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence] ,[StEndAccounting] ,[KindEndAccounting] ,[CurrentKindEndAccounting] ,[SayadiNumber] ,[Owner_cheque] ,[Box_Id] ,[IssuerConfirmation] ,[RecipientConfirmation] ,[DigitalState],[IdSourcePeriod])
                                                     Select [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence] ,[StEndAccounting] ,[KindEndAccounting] ,[CurrentKindEndAccounting] ,[SayadiNumber] ,[Owner_cheque] ,[Box_Id] ,[IssuerConfirmation] ,[RecipientConfirmation] ,[DigitalState]," & dt_Chk.Rows(i)("Id") & " from " & OldDbname & ".dbo.Chk_Get_Pay where Number_Type=0 and Type=11 and id=" & dt_Chk.Rows(i)("Id") & ";SET IDENTITY_INSERT " & Db_name & ".dbo.CHk_get_pay OFF;", PublicFunction.NewConectionBankToTax)
                            Cmd1.Transaction = TRAN_defin
                            Cmd1.ExecuteNonQuery()
                            Cmd1.Parameters.Clear()
                        End Using
                        ' In this branch the new Id is simply the old Id.
                        NewIdChk = dt_Chk.Rows(i)("Id")
                    Else
                        ' The Id column is omitted, so the table assigns one. The trailing SELECT
                        ' @@IDENTITY returns the last identity value generated on this session,
                        ' which ExecuteScalar hands back.
                        Using Cmd1 = New SqlCommand("INSERT INTO " & Db_name & ".dbo.CHk_get_pay ([GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence] ,[StEndAccounting] ,[KindEndAccounting] ,[CurrentKindEndAccounting] ,[SayadiNumber] ,[Owner_cheque] ,[Box_Id] ,[IssuerConfirmation] ,[RecipientConfirmation] ,[DigitalState],[IdSourcePeriod])
                                                     Select [GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence] ,[StEndAccounting] ,[KindEndAccounting] ,[CurrentKindEndAccounting] ,[SayadiNumber] ,[Owner_cheque] ,[Box_Id] ,[IssuerConfirmation] ,[RecipientConfirmation] ,[DigitalState]," & dt_Chk.Rows(i)("Id") & " from " & OldDbname & ".dbo.Chk_Get_Pay where Number_Type=0 and Type=11 and id=" & dt_Chk.Rows(i)("Id") & ";SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Cmd1.Transaction = TRAN_defin
                            ' ExecuteScalar returns an Object, which is converted implicitly to
                            ' Long here.
                            NewIdChk = Cmd1.ExecuteScalar()
                            Cmd1.Parameters.Clear()
                        End Using
                    End If

                    ' Saved now because the ledger pass runs only after the commit and needs the
                    ' mapping from old Id to new Id.
                    dt_Chk.Rows(i)("NewId") = NewIdChk

                    ' Copies the cheque's chk_id row and swaps its Id for @NewId. The old-side
                    ' subquery and the id filter together restrict the copy to this cheque.
                    Using CmdChk = New SqlCommand("INSERT INTO " & Db_name & ".dbo.chk_id ([Id],[IdPeople],[Current_IdPeople],[IdBank],[D_date],[IdAmval],[IdDaramad],[Idsarmayeh],[D_date2]) SELECT @NewId ,[IdPeople],[Current_IdPeople],[IdBank],[D_date],[IdAmval],[IdDaramad],[Idsarmayeh],[D_date2] FROM " & OldDbname & ".dbo.chk_id where id in (select id from " & OldDbname & ".dbo.Chk_Get_Pay where Number_Type=0 and Type=11) and id=" & dt_Chk.Rows(i)("Id"), PublicFunction.NewConectionBankToTax)
                        ' AddWithValue takes SqlDbType.Int as the parameter's initial value, and
                        ' that value is replaced at once by NewIdChk.
                        CmdChk.Parameters.AddWithValue("@NewId", SqlDbType.Int).Value = NewIdChk
                        CmdChk.Transaction = TRAN_defin
                        CmdChk.ExecuteNonQuery()
                        CmdChk.Parameters.Clear()
                    End Using


                    ' Copies every Chk_State row of the cheque. Each copied row gets the same
                    ' @NewId, so a cheque with three state rows yields three new rows under one
                    ' Id.
                    Using cmdState = New SqlCommand("INSERT INTO " & Db_name & ".dbo.Chk_State ([Id],[D_Date],[Current_State],[Disc],[TmpId],[IdUser],[D_date2],[Current_Number_Type] ,[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople]) SELECT @NewId ,[D_Date],[Current_State],[Disc],[TmpId],[IdUser],[D_date2],[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.Chk_State where id in (select id from " & OldDbname & ".dbo.Chk_Get_Pay where Number_Type=0 and Type=11) and id=" & dt_Chk.Rows(i)("Id"), PublicFunction.NewConectionBankToTax)
                        cmdState.Parameters.AddWithValue("@NewId", SqlDbType.Int).Value = NewIdChk
                        cmdState.Transaction = TRAN_defin
                        cmdState.ExecuteNonQuery()
                        cmdState.Parameters.Clear()
                    End Using

                Next

            End If

            ' The old database is no longer needed once every cheque has been read and copied.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If

            ' Commits the cheques, chk_id rows and Chk_State rows together before any ledger entry
            ' is copied.
            TRAN_defin.Commit()
            TRAN_defin.Dispose()

            If dt_Chk.Rows.Count > 0 Then
                For i = 0 To dt_Chk.Rows.Count - 1
                    ' Each call runs in its own transaction and closes NewConectionBankToTax when
                    ' it ends. The Double NewId value is converted to Long for the call.
                    InsertSanad_ChangeChk(dt_Chk.Rows(i)("Id"), dt_Chk.Rows(i)("NewId"), Db_name, OldDbname)
                Next
            End If

            If dt_Chk.Rows.Count > 0 Then
                ' A trace entry is written only when at least one cheque was transferred.
                PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "انتقال " & " اسناد اول دوره به دوره مالیاتی", "تعاریف" & "", "", "")
            End If
            ' InsertSanad_ChangeChk may already have closed this connection, so its state is
            ' checked first.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return True
        Catch ex As Exception
            ' After a Commit, SqlTransaction.Connection becomes Nothing. An exception raised after
            ' the commit, for example from TraceUser, therefore skips Rollback instead of failing
            ' on it.
            If TRAN_defin.Connection IsNot Nothing Then TRAN_defin.Rollback()
            TRAN_defin.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            MessageBox.Show("در بخش انتقال تعاریف اولیه خطایی رخ داده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The error is logged under the tag SaveDefine.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "TransferSanadToTaxPeriod", "SaveDefine")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the cash, bank or customer ledger entries linked to one old cheque into the new
    ''' database. It then records each new ledger Id against IdNewChk in Sanad_ChangeChk. It returns
    ''' False on any error after showing a message and the error.
    ''' </summary>
    Private Function InsertSanad_ChangeChk(ByVal IdChk As Long, ByVal IdNewChk As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String) As Boolean
        ' Receives the old Sanad_ChangeChk rows of this cheque. A cheque may have several rows,
        ' and each row is copied separately.
        Dim dt As New DataTable
        Dim Tran As SqlClient.SqlTransaction = Nothing
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            Using Cmd = New SqlClient.SqlCommand("Select IdChk, BoxMoein, BankMoein, PeopleMoein from  " + OldDbname + ".dbo.Sanad_ChangeChk  where IdChk=@IdChk", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdChk
                dt.Load(Cmd.ExecuteReader)
            End Using
            ' The read connection is closed before any writes begin, because the writes go only
            ' through NewConectionBankToTax.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If

            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Open()
            End If
            ' The transaction is begun even when no rows were found. In that case it commits with
            ' nothing written.
            Tran = PublicFunction.NewConectionBankToTax.BeginTransaction

            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1

                    ' Box is tested first, then Bank, then People, so only the first non-null
                    ' column of a row is copied. For example, a row with BoxMoein=10 and
                    ' BankMoein=20 copies only box entry 10.
                    If dt.Rows(i)("BoxMoein") IsNot DBNull.Value Then
                        ' One batch copies the old ledger row and captures its new identity
                        ' through @@IDENTITY into @IdMoein. It then writes a Sanad_ChangeChk row
                        ' that points at the new cheque and the new entry, with the other two
                        ' ledger columns null and DelayChk set to 0.
                        Using cmdlogMoein = New SqlClient.SqlCommand("insert into " & DBNameNewPeriod & ".dbo.Moein_Box ([d_date], [disc], [mon], [T], [IDBox], [IdUser], [D_date2], [ColorCode]) " & " " &
                                                   "Select D_date,disc,mon,T,IDBox,IdUser,D_date2,ColorCode from " + OldDbname + ".dbo.Moein_Box where Id =@Id ;" &
                                                 "Declare @IdMoein bigint " &
                                                 "Set @IdMoein =(Select @@IDENTITY) ; " &
                                                 "INSERT INTO " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk(IdChk,BoxMoein,BankMoein,PeopleMoein,DelayChk) VALUES(@IdChk,@IdMoein,@BankMoein,@PeopleMoein,@DelayChk)", PublicFunction.NewConectionBankToTax)
                            ' The id is converted through its string form to Long before it is
                            ' bound.
                            cmdlogMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CType(dt.Rows(i)("BoxMoein").ToString, Long)
                            cmdlogMoein.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                            cmdlogMoein.Parameters.AddWithValue("@BankMoein", SqlDbType.BigInt).Value = DBNull.Value
                            cmdlogMoein.Parameters.AddWithValue("@PeopleMoein", SqlDbType.BigInt).Value = DBNull.Value
                            cmdlogMoein.Parameters.AddWithValue("@DelayChk", SqlDbType.BigInt).Value = 0

                            cmdlogMoein.Transaction = Tran
                            cmdlogMoein.ExecuteNonQuery()
                        End Using

                    ElseIf dt.Rows(i)("BankMoein") IsNot DBNull.Value Then

                        ' Same pattern for bank entries. Here the copied columns also include
                        ' IdPos, and @IdMoein fills the BankMoein column.
                        Using cmdlogMoein = New SqlClient.SqlCommand("insert into " & DBNameNewPeriod & ".dbo.Moein_Bank ([d_date],[disc],[mon],[T],[IDBank],[IdUser],[D_date2],[ColorCode],[IdPos]) " &
                                                   "Select d_date,disc,mon,T,IDBank,IdUser,D_date2,ColorCode,IdPos from " + OldDbname + ".dbo.Moein_Bank where id =@Id  ;" &
                                                   "Declare @IdMoein bigint " &
                                                   "Set @IdMoein =(Select @@IDENTITY) ; " &
                                                   "INSERT INTO " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk(IdChk,BoxMoein,BankMoein,PeopleMoein,DelayChk) VALUES(@IdChk,@BoxMoein,@IdMoein,@PeopleMoein,@DelayChk)", PublicFunction.NewConectionBankToTax)
                            cmdlogMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CType(dt.Rows(i)("BankMoein").ToString, Long)
                            cmdlogMoein.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                            cmdlogMoein.Parameters.AddWithValue("@BoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                            cmdlogMoein.Parameters.AddWithValue("@PeopleMoein", SqlDbType.BigInt).Value = DBNull.Value
                            cmdlogMoein.Parameters.AddWithValue("@DelayChk", SqlDbType.BigInt).Value = 0

                            cmdlogMoein.Transaction = Tran
                            cmdlogMoein.ExecuteNonQuery()
                        End Using
                    ElseIf dt.Rows(i)("PeopleMoein") IsNot DBNull.Value Then
                        ' Same pattern for customer entries. Type, Number_Type and Type_Sanad are
                        ' also carried over, and @IdMoein fills the PeopleMoein column.
                        Using cmdlogMoein = New SqlClient.SqlCommand("Insert Into  " & DBNameNewPeriod & ".dbo.Moein_People ([D_date],[disc],[mon],[T],[IdPeople],[IdUser],[Type],[Number_Type],[Type_Sanad],[D_date2],[ColorCode]) " &
                                                   "Select D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad,D_date2,ColorCode from  " + OldDbname + ".dbo.Moein_People  where Id =@Id ;" &
                                                   "Declare @IdMoein bigint " &
                                                   "Set @IdMoein =(Select @@IDENTITY) ; " &
                                                   "INSERT INTO " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk(IdChk,BoxMoein,BankMoein,PeopleMoein,DelayChk) VALUES(@IdChk,@BoxMoein,@BankMoein,@IdMoein,@DelayChk)", PublicFunction.NewConectionBankToTax)
                            cmdlogMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CType(dt.Rows(i)("PeopleMoein").ToString, Long)
                            cmdlogMoein.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = IdNewChk
                            cmdlogMoein.Parameters.AddWithValue("@BoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                            cmdlogMoein.Parameters.AddWithValue("@BankMoein", SqlDbType.BigInt).Value = DBNull.Value
                            cmdlogMoein.Parameters.AddWithValue("@DelayChk", SqlDbType.BigInt).Value = 0

                            cmdlogMoein.Transaction = Tran
                            cmdlogMoein.ExecuteNonQuery()
                        End Using
                    End If
                Next

            End If
            ' All ledger copies and link rows for this cheque commit together or not at all.
            Tran.Commit()
            Tran.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return True
        Catch ex As Exception
            ' Tran is still Nothing when the failure happened while reading the old database,
            ' before any transaction began.
            If Tran IsNot Nothing Then
                Tran.Rollback()
                Tran.Dispose()
            End If
            ' The connection is closed only when it is open. A broken connection is left for its
            ' next Open call.
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            MessageBox.Show("در بخش انتقال تعاریف اولیه خطایی رخ داده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Logged under this method's own tag, so failures in this pass can be told apart from
            ' the cheque pass.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "TransferSanadToTaxPeriod", "InsertSanad_ChangeChk")
            Return False
        End Try
    End Function
End Class
