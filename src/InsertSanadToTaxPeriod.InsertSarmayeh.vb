' Copies one Get_Pay_sarmayeh row from the source database into the DBNameNewPeriod database,
' doing every write inside a single SQL transaction. The method reads the source row over
' ConectionBank and closes that connection. Then, over NewConectionBankToTax, it inserts a zeroed,
' inactive placeholder row and posts box, bank and person ledger lines whose descriptions and
' references carry the new row's Id. Next it overwrites the placeholder with the full values and
' the new ledger ids, and activates and relinks related cheque rows. Only after the commit is the
' transfer recorded and traced. Any exception yields a failed TransferResult.
Imports System.Data.SqlClient

Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' Success is True only when the commit and both follow-up calls finish. TypeSanad goes only to
    ''' InsertIntoTransferListToTaxPeriod. OldDbname is used only in the cheque relink query.
    ''' </summary>
    Public Function InsertSarmayeh(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim result As New TransferResult
        ' IdSanad is the Id of the new-period row, and every later step uses it. IdNewSarmayeh is
        ' filled only on the non-1 InsertType path.
        Dim IdSanad As Long = 0
        Dim IdNewSarmayeh As Long = 0

        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        Dim Coms As SqlClient.SqlDataReader = Nothing
        ' The name comes from a subquery on Define_sarmayeh. Only the first returned row is read.
        Using Com_Get_Chk As New SqlClient.SqlCommand("Select  State,d_date,IdSarmayeh,(Select nam from Define_sarmayeh where id=IdSarmayeh) As sarmayehName,IdUser,Cash,MonHavaleh,IdBankHavaleh,DiscHavaleh,MonPayChk,MonSellChk,LendP,LendCharge,DiscChk,DiscSellChk,IdBox,AllDisc,DiscCash,DiscLend,Lend  from Get_Pay_sarmayeh where id=" & PrimIdSanad, ConectionBank)
            Com_Get_Chk.CommandTimeout = 0
            Coms = Com_Get_Chk.ExecuteReader
        End Using
        ' If no source row exists, every amount stays 0, State stays 0 and every text stays empty.
        ' The placeholder and the Update still run, but no ledger lines or cheque updates are
        ' written.
        Dim IdSarmayeh As Long = 0
        Dim IdUser As Long = 0
        Dim Cash As Long = 0
        Dim MonHavaleh As Long = 0
        Dim IdBankHavale As Long = 0
        Dim MonSellChk As Long = 0
        Dim MonPayChk As Long = 0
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
        Dim DateSanad As String = ""
        Dim SarmayehNme As String = ""
        If Coms.HasRows Then
            Coms.Read()
            ' Each column maps DBNull to 0 or an empty string, so the later "> 0" tests treat a
            ' missing amount as no movement on that channel.
            IdSarmayeh = If(Coms.Item("Idsarmayeh") Is DBNull.Value, 0, Coms.Item("Idsarmayeh"))
            SarmayehNme = If(Coms.Item("sarmayehName") Is DBNull.Value, "", Coms.Item("sarmayehName"))
            IdUser = If(Coms.Item("IdUser") Is DBNull.Value, 0, Coms.Item("IdUser"))
            Cash = If(Coms.Item("Cash") Is DBNull.Value, 0, Coms.Item("Cash"))
            MonHavaleh = If(Coms.Item("MonHavaleh") Is DBNull.Value, 0, Coms.Item("MonHavaleh"))
            IdBankHavale = If(Coms.Item("IdBankHavaleh") Is DBNull.Value, 0, Coms.Item("IdBankHavaleh"))
            MonPayChk = If(Coms.Item("MonPayChk") Is DBNull.Value, 0, Coms.Item("MonPayChk"))
            MonSellChk = If(Coms.Item("MonSellChk") Is DBNull.Value, 0, Coms.Item("MonSellChk"))
            LendP = If(Coms.Item("LendP") Is DBNull.Value, 0, Coms.Item("LendP"))
            LendCharge = If(Coms.Item("LendCharge") Is DBNull.Value, 0, Coms.Item("LendCharge"))
            IdBox = If(Coms.Item("IdBox") Is DBNull.Value, 0, Coms.Item("IdBox"))
            Lend = If(Coms.Item("Lend") Is DBNull.Value, 0, Coms.Item("Lend"))

            DiscHavaleh = If(Coms.Item("DiscHavaleh") Is DBNull.Value, "", Coms.Item("DiscHavaleh"))
            DiscChk = If(Coms.Item("DiscChk") Is DBNull.Value, "", Coms.Item("DiscChk"))
            DiscCash = If(Coms.Item("DiscCash") Is DBNull.Value, "", Coms.Item("DiscCash"))
            DiscSellChk = If(Coms.Item("DiscSellChk") Is DBNull.Value, "", Coms.Item("DiscSellChk"))
            AllDisc = If(Coms.Item("AllDisc") Is DBNull.Value, "", Coms.Item("AllDisc"))
            DiscLend = If(Coms.Item("DiscLend") Is DBNull.Value, "", Coms.Item("DiscLend"))
            DateSanad = If(Coms.Item("d_date") Is DBNull.Value, "", Coms.Item("d_date"))
            ' State picks each ledger line's direction. A State of 0 gives T=1 and the first
            ' description text. Any other value gives T=0 and the second text.
            State = Coms.Item("State")
        End If
        ' All values are already copied into locals at this point, because closing the connection
        ' also ends the reader that is still open on it.
        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        ' The connection is closed first and then opened, so the transaction always starts on a
        ' freshly opened connection, even if an earlier call left it open.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
        If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
        ' Every command up to the commit must set Transaction to this object. SqlClient refuses to
        ' run a command on a connection with a pending local transaction unless that command is
        ' enlisted in it.
        Dim TrncNewBank As SqlTransaction = NewConectionBankToTax.BeginTransaction
        ' Committed tells a failure before the commit, which needs a rollback, apart from a
        ' failure in the post-commit calls, which does not.
        Dim Committed As Boolean = False
        Try

        ' InsertType 1 keeps the source Id by turning IDENTITY_INSERT on, inserting the explicit
        ' Id and turning it off, all in one batch. The row starts as a placeholder with Active 0,
        ' State -1, zero amounts and IdSourcePeriod pointing back to the source. It must exist
        ' before the ledger lines, which quote its Id.
        If InsertType = 1 Then
            Using Com_Insert_Sanad As New SqlClient.SqlCommand(
                        "Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_sarmayeh On;INSERT " &
                        DBNameNewPeriod & ".dbo.Get_Pay_sarmayeh (Id,Active,State,EditFlag,Cash,MonHavaleh,MonPayChk" &
                        ",MonSellChk,Lend,IdSourcePeriod) VALUES(@Id,@Active,@State,@EditFlag,@Cash,@MonHavaleh," &
                        "@MonPayChk,@MonSellChk,@Lend,@IdSourcePeriod);Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_sarmayeh OFF;", NewConectionBankToTax)
                Com_Insert_Sanad.Parameters.AddWithValue("@Id", SqlDbType.Int).Value = PrimIdSanad
                Com_Insert_Sanad.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@State", SqlDbType.Int).Value = -1
                Com_Insert_Sanad.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                Com_Insert_Sanad.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                Com_Insert_Sanad.Transaction = TrncNewBank
                Com_Insert_Sanad.ExecuteNonQuery()
            End Using
            IdSanad = PrimIdSanad
        Else
            ' Every InsertType other than 1 lands here. Select @@IDENTITY returns the identity
            ' just generated on this connection, and the scalar result is converted to Long.
            Using ComExSan As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Get_Pay_sarmayeh (Active,State,EditFlag,Cash,MonHavaleh,MonPayChk" &
                    ",MonSellChk,Lend,IdSourcePeriod) VALUES(@Active,@State,@EditFlag,@Cash,@MonHavaleh," &
                    "@MonPayChk,@MonSellChk,@Lend,@IdSourcePeriod);Select @@IDENTITY;", NewConectionBankToTax)
                ComExSan.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                ComExSan.Parameters.AddWithValue("@State", SqlDbType.Int).Value = -1
                ComExSan.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                ComExSan.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                ComExSan.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                ComExSan.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                ComExSan.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                ComExSan.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                ComExSan.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                ComExSan.Transaction = TrncNewBank
                IdNewSarmayeh = ComExSan.ExecuteScalar()
            End Using
            ' For InsertType 2, every ledger line, description and new-period cheque filter below
            ' uses this new Id, not PrimIdSanad.
            IdSanad = IdNewSarmayeh
        End If

        ' Each of these stays 0 when no line is written for its channel. The Update below turns
        ' that 0 into NULL.
        Dim IdBoxMoein As Long = 0
        Dim IdBankMoein As Long = 0
        Dim IdPeopleMoein As Long = 0

            ' Worked example: with Cash=500, State=0, IdSanad=42 and DiscCash " x ", the line gets
            ' T=1 and mon=500, and its disc is the first text followed by "42 - x".
            If Cash > 0 Then
                Using Com As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Box (D_date,disc,mon,T,IdBox,IdUser) " &
                                    "VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);Select @@IDENTITY", NewConectionBankToTax)
                    Com.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DateSanad
                    If State = 0 Then
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت سرمایه بابت سند  " & IdSanad & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim)
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Else
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت سرمایه بابت سند  " & IdSanad & If(String.IsNullOrEmpty(DiscCash), "", " - " & DiscCash.Trim)
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    End If

                    Com.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = Cash
                    Com.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IdBox
                    ' An IdUser of 0 becomes NULL on the ledger line. The Update writes IdUser
                    ' unchanged, so the transaction row itself keeps 0.
                    Com.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                    Com.Transaction = TrncNewBank
                    IdBoxMoein = Com.ExecuteScalar()
                End Using
            End If
            ' The bank line mirrors the cash line, using MonHavaleh, IdBankHavale and DiscHavaleh.
            ' Its identity goes into IdBankMoein.
            If MonHavaleh > 0 Then
                Using Com As SqlClient.SqlCommand = New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);Select @@IDENTITY", NewConectionBankToTax)
                    Com.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DateSanad
                    If State = 0 Then
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت اموال بابت سند  " & IdSanad & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim)
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    Else
                        Com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت اموال بابت سند  " & IdSanad & If(String.IsNullOrEmpty(DiscHavaleh), "", " - " & DiscHavaleh.Trim)
                        Com.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                    End If
                    Com.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = MonHavaleh
                    Com.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = IdBankHavale
                    Com.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                    Com.Transaction = TrncNewBank
                    IdBankMoein = Com.ExecuteScalar()
                End Using
            End If
            ' A person line is written only when both Lend and LendP are positive. If Lend is
            ' positive but LendP is 0, Lend is still stored by the Update, and IdSanadLendP
            ' becomes NULL.
            If Lend > 0 Then
                If LendP > 0 Then
                    Using Com2 As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_People (D_date,disc," &
                                "mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);Select @@IDENTITY", NewConectionBankToTax)
                        Com2.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DateSanad
                        If State = 0 Then
                            Com2.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت سرمایه بابت سند  " & IdSanad & If(String.IsNullOrEmpty(DiscLend), "", " - " & DiscLend.Trim)
                            Com2.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                        Else
                            Com2.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "دریافت سرمایه بابت سند  " & IdSanad & If(String.IsNullOrEmpty(DiscLend), "", " - " & DiscLend.Trim)
                            Com2.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                        End If
                        Com2.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = Lend
                        Com2.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = LendP
                        Com2.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                        ' Type 21 with Number_Type = IdSanad is the same pair that the cheque
                        ' activation filters below match on. Type_Sanad is the fixed value 8.
                        Com2.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 21
                        Com2.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanad
                        Com2.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 8
                        Com2.Transaction = TrncNewBank
                        IdPeopleMoein = Com2.ExecuteScalar()
                    End Using
                End If
            End If
            ' The Update finds the placeholder by IdSanad, so it has to follow the insert on both
            ' paths. It sets Active and EditFlag to 1 and stores the real amounts, texts and
            ' ledger ids.
            Using ComUpdate2 As New SqlClient.SqlCommand("Update " & DBNameNewPeriod &
                                                          ".dbo.Get_Pay_sarmayeh " &
                                                          "Set D_date=@D_date,Idsarmayeh=@Idsarmayeh,IdUser=@IdUser," &
                                                          "Active=@Active,State=@State,EditFlag=@EditFlag,Cash=@Cash,MonHavaleh=@MonHavaleh," &
                                                          "IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh," &
                                                          "MonPayChk=@MonPayChk,MonSellChk=@MonSellChk,Lend=@Lend," &
                                                          "LendP=@LendP,IdSanadLendP=@IdSanadLendP,LendCharge=@LendCharge,DiscChk=@DiscChk," &
                                                          "DiscSellChk=@DiscSellChk,IdBoxMoein=@IdBoxMoein,IdBox=@IdBox,IdBankMoein=@IdBankMoein,AllDisc=@AllDisc," &
                                                          "DiscCash=@DiscCash,DiscLend=@DiscLend " &
                                                          "WHERE Id=@Id", NewConectionBankToTax)
                ComUpdate2.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DateSanad
                ComUpdate2.Parameters.AddWithValue("@Idsarmayeh", SqlDbType.BigInt).Value = IdSarmayeh
                ComUpdate2.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IdUser
                ComUpdate2.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 1
                ' State is reduced to 0 or 1. For example, a source State of 2 or of -1 is stored
                ' as 1.
                ComUpdate2.Parameters.AddWithValue("@State", SqlDbType.Int).Value = If(State = 0, 0, 1)
                ComUpdate2.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 1
                ComUpdate2.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = Cash
                ComUpdate2.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = MonHavaleh
                ' The channel columns are NULL unless their amount is positive. For example,
                ' MonHavaleh 0 stores IdBankHavaleh as NULL even if the source row named a bank.
                ComUpdate2.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = IIf(MonHavaleh > 0, IdBankHavale, DBNull.Value)
                ComUpdate2.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = DiscHavaleh
                ComUpdate2.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = MonSellChk
                ComUpdate2.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = MonPayChk
                ComUpdate2.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = Lend
                ' LendP and LendCharge are stored as NULL when they are 0.
                ComUpdate2.Parameters.AddWithValue("@LendP", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(LendP) OrElse LendP = 0, DBNull.Value, LendP)
                ' This links the row to the Moein_People line written above. It is NULL when no
                ' such line was written.
                ComUpdate2.Parameters.AddWithValue("@IdSanadLendP", SqlDbType.BigInt).Value = IIf(IdPeopleMoein = 0, DBNull.Value, IdPeopleMoein)
                ComUpdate2.Parameters.AddWithValue("@LendCharge", SqlDbType.BigInt).Value = IIf(String.IsNullOrEmpty(LendCharge) OrElse LendCharge = 0, DBNull.Value, LendCharge)
                ComUpdate2.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = DiscChk
                ComUpdate2.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = DiscSellChk
                ComUpdate2.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(IdBoxMoein = 0, DBNull.Value, IdBoxMoein)
                ComUpdate2.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IIf(Cash > 0, IdBox, DBNull.Value)
                ComUpdate2.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = IIf(IdBankMoein = 0, DBNull.Value, IdBankMoein)
                ComUpdate2.Parameters.AddWithValue("@AllDisc", SqlDbType.NVarChar).Value = AllDisc
                ComUpdate2.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = DiscCash
                ComUpdate2.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = DiscLend
                ComUpdate2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdSanad
                ComUpdate2.Transaction = TrncNewBank
                ComUpdate2.ExecuteNonQuery()
            End Using

            ' The cheque updates run only when at least one cheque amount is positive.
            If MonSellChk > 0 Or MonPayChk > 0 Then
                If MonSellChk + MonPayChk > 0 Then
                    ' This activates cheque rows filed under Type 21 with Number_Type = IdSanad.
                    ' For InsertType 2 that is the new Id, so only rows that already carry the new
                    ' Id match.
                    Using ComUpdateBuys As New SqlClient.SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay Set Activ=@Active WHERE ([Type] =21) And (Number_Type = " & IdSanad & ")", NewConectionBankToTax)
                        ComUpdateBuys.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        ComUpdateBuys.Transaction = TrncNewBank
                        ComUpdateBuys.ExecuteNonQuery()
                    End Using
                End If
                If MonSellChk > 0 Then
                    ' Only when MonSellChk is positive, this also activates rows with Kind=0 and
                    ' Current_Kind=1 whose current Type 21 owner is this transaction.
                    Using ComIDUpdateChkById As New SqlClient.SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay Set Activ=@Active WHERE (Kind=0 And Current_Kind=1) And (Current_Type =21) And (Current_Number_Type = " & IdSanad & ")", NewConectionBankToTax)
                        ComIDUpdateChkById.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                        ComIDUpdateChkById.Transaction = TrncNewBank
                        ComIDUpdateChkById.ExecuteNonQuery()
                    End Using
                End If

                ' The cheque ids are read from OldDbname and filtered by the source Id PrimIdSanad.
                ' Both databases are named with three-part names over NewConectionBankToTax, so
                ' that connection must reach both of them.
                Using UpdateChk As New SqlClient.SqlCommand("UPDATE  " & DBNameNewPeriod & ".dbo.Chk_id Set Idsarmayeh =@Idsarmayeh WHERE Id In(Select ID From " & OldDbname & ".dbo.Chk_Get_Pay WHERE ([Type] =21 Or Current_Type =21 ) And (Number_Type = " & PrimIdSanad & " Or Current_Number_Type = " & PrimIdSanad & " ))",
                                                          NewConectionBankToTax)
                    UpdateChk.Parameters.AddWithValue("@Idsarmayeh", SqlDbType.BigInt).Value = IdSarmayeh
                    UpdateChk.Transaction = TrncNewBank
                    UpdateChk.ExecuteNonQuery()
                End Using
            End If
            ' After the commit, the steps that follow run outside the transaction.
            TrncNewBank.Commit()
            Committed = True
            TrncNewBank.Dispose()
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()

            ' This records the source-to-new Id mapping. If it or TraceUser throws, the catch
            ' finds Committed already True and skips the rollback, so Success is False even though
            ' the new-period rows remain.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdSanad, DBNameNewPeriod)

            ' The trace entry is written under Id_User with the new Id and the name read from the
            ' source.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString(), "انتقال به دوره مالیاتی", "درج سرمایه", "ثبت سند :" & IdSanad & " نام سرمایه:" & SarmayehNme, "")

            result.Success = True
            result.ErrorMessage = ""

            Return result
        Catch ex As Exception
            result.Success = False
            ' The error text is built by listErorr from the full exception text, tagged
            ' "Sarmayeh".
            result.ErrorMessage = (listErorr(ex.ToString, "Sarmayeh"))
            ' Rollback runs only before the commit. Calling Rollback on a transaction that has
            ' already been committed throws InvalidOperationException.
            If Not Committed Then
                TrncNewBank.Rollback()
                TrncNewBank.Dispose()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            ' Only the non-1 path draws a new identity value, and SQL Server does not give
            ' identity values back on rollback. For InsertType 2, RESEED_ListSanad is called with
            ' 13 and the table name, and a message box is shown when it returns True.
            If InsertType = 2 Then
                If RESEED_ListSanad(13, "Get_Pay_Sarmayeh") = True Then
                    MessageBox.Show("شماره سند سرمایه به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If

            ' The source connection is also closed before the failed result is returned.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return result
        End Try

    End Function
End Class
