' Copies one expense voucher from the source database into a new-period database on a second
' connection, inside a single transaction on that connection. It reads the ListOtherCharge header
' and its KalaOtherCharge lines from the source, inserts them under a new or preserved id, then
' adds the box, bank and person ledger rows that the header amounts need. It then rewrites the
' header with those ledger ids and activates linked cheque rows. After commit it records the
' transfer and, if the voucher has a related voucher, updates that relation. Each failure is
' reported through the returned TransferResult, not thrown.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' InsertType 1 keeps PrimIdSanad as the id in the new period. Any other value lets the target
    ''' table generate the id. The returned TransferResult has Success True only after commit and
    ''' the two follow-up calls have all finished.
    ''' </summary>
    Function InsertCharge(PrimIdSanad As Long, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String, InsertType As Integer) As TransferResult
        Dim res As New TransferResult
        Dim IdCharge As Long = 0, IdMoeinPeople As Long = 0
        Dim IdBox As Long = 0, IdBank As Long = 0
        ' dt holds the single source header row. Every later step reads dt.Rows(0), so a
        ' PrimIdSanad with no source row fails on the first insert, inside the first Try, and the
        ' work is rolled back.
        Dim dt As New DataTable

        ' The target connection is always closed and reopened, so the transaction starts on a
        ' newly opened connection whatever state an earlier call left it in.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then
            NewConectionBankToTax.Close()
        End If
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If
        ' Every write to the new period uses this one transaction. Reads from ConectionBank are
        ' outside it.
        Dim tranNewPeriod As SqlTransaction = NewConectionBankToTax.BeginTransaction

        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' The ISNULL wrappers turn missing bank, follow-up and relation values into 0 or an
            ' empty string. The later CLng and "> 0" tests therefore never see DBNull for those
            ' columns. CommandTimeout 0 removes the time limit.
            Using command As New SqlClient.SqlCommand("select D_date,IdName,IdUser,Disc,Activ,discount,cash,monhavaleh,isnull(idbankhavaleh,0) as idbankhavaleh,dischavaleh,monsellchk,monpaychk,lend,editflag,discdisc,disccash,discsellchk,discchk,idbox,disclend,sanad,ISNULL(FollowUpIdHavale,N'') as FollowUpIdHavale,SalaryState,isnull(GetpaySanad_Relate,0) as GetpaySanad_Relate ,ISNULL(Sanad_BankTBank_Relate,0) as Sanad_BankTBank_Relate from ListOtherCharge where ListOtherCharge.id=" & PrimIdSanad, ConectionBank)
                command.CommandTimeout = 0
                dt.Load(command.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Dim dtKalaOtherCharge As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' The detail lines are read in full before any insert, so ConectionBank can be closed
            ' before the target writes begin.
            Using command As New SqlClient.SqlCommand("select id,IdSanad,IdCharge,Mon,CDisc from KalaOtherCharge where IdSanad=" & PrimIdSanad, ConectionBank)
                command.CommandTimeout = 0
                dtKalaOtherCharge.Load(command.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            ' Both branches insert the same header columns. They differ only in where the id comes
            ' from, and both store PrimIdSanad in IdSourcePeriod as a link back to the source.
            If InsertType = 1 Then
                ' IDENTITY_INSERT is switched on and off within the same batch so that the
                ' explicit @Id is accepted for this one insert only.
                Using com As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListOtherCharge ON;" & "INSERT INTO  " & DBNameNewPeriod & ".dbo.ListOtherCharge (id,D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,FollowUpIdHavale,GetpaySanad_Relate,Sanad_BankTBank_Relate,SalaryState,IdSourcePeriod) VALUES(@Id,@D_date,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@FollowUpIdHavale,@GetpaySanad_Relate,@Sanad_BankTBank_Relate,@SalaryState,@IdSourcePeriod);" & "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListOtherCharge OFF;", NewConectionBankToTax)
                    com.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = PrimIdSanad
                    ' The header is first written with GetDate(0) and with the source row's Activ
                    ' and EditFlag. The update further down overwrites D_date with the source date
                    ' and sets Activ and EditFlag to 1.
                    com.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = GetDate(0)
                    com.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    ' A DBNull or empty description becomes an empty string. Any other description
                    ' is trimmed. For example, " rent " is stored as "rent".
                    com.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = If(dt.Rows(0).Item("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(0).Item("Disc")), "", dt.Rows(0).Item("Disc").Trim)
                    com.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = dt.Rows(0).Item("Activ")
                    com.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = dt.Rows(0).Item("Discount")
                    com.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = dt.Rows(0).Item("Cash")
                    com.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = dt.Rows(0).Item("MonHavaleh")
                    com.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = dt.Rows(0).Item("MonSellChk")
                    com.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = dt.Rows(0).Item("MonPayChk")
                    com.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = dt.Rows(0).Item("Lend")
                    com.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = dt.Rows(0).Item("EditFlag")
                    com.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Sanad").Trim
                    com.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.NVarChar).Value = dt.Rows(0).Item("FollowUpIdHavale").Trim
                    com.Parameters.AddWithValue("@GetpaySanad_Relate", SqlDbType.BigInt).Value = dt.Rows(0).Item("GetpaySanad_Relate")
                    com.Parameters.AddWithValue("@Sanad_BankTBank_Relate", SqlDbType.BigInt).Value = dt.Rows(0).Item("Sanad_BankTBank_Relate")
                    com.Parameters.AddWithValue("@SalaryState", SqlDbType.Bit).Value = dt.Rows(0).Item("SalaryState")
                    com.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad

                    com.Transaction = tranNewPeriod
                    com.ExecuteNonQuery()
                End Using
                ' In the preserved-id mode the new row's id is PrimIdSanad, so the detail lines
                ' and ledger rows refer to the source number.
                IdCharge = PrimIdSanad
            Else
                ' SELECT @@IDENTITY in the same batch returns the generated id. ExecuteScalar
                ' hands it back, and it is converted to Long when stored in IdCharge.
                Using Command As New SqlClient.SqlCommand("INSERT INTO  " & DBNameNewPeriod & ".dbo.ListOtherCharge (D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,FollowUpIdHavale,GetpaySanad_Relate,Sanad_BankTBank_Relate,SalaryState,IdSourcePeriod) VALUES(@D_date,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@FollowUpIdHavale,@GetpaySanad_Relate,@Sanad_BankTBank_Relate,@SalaryState,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                    Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = GetDate(0)
                    Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = If(dt.Rows(0).Item("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(0).Item("Disc")), "", dt.Rows(0).Item("Disc").Trim)
                    Command.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = dt.Rows(0).Item("Activ")
                    Command.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = dt.Rows(0).Item("Discount")
                    Command.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = dt.Rows(0).Item("Cash")
                    Command.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = dt.Rows(0).Item("MonHavaleh")
                    Command.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = dt.Rows(0).Item("MonSellChk")
                    Command.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = dt.Rows(0).Item("MonPayChk")
                    Command.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = dt.Rows(0).Item("Lend")
                    Command.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = dt.Rows(0).Item("EditFlag")
                    Command.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = dt.Rows(0).Item("Sanad").Trim
                    Command.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.NVarChar).Value = dt.Rows(0).Item("FollowUpIdHavale").Trim
                    Command.Parameters.AddWithValue("@GetpaySanad_Relate", SqlDbType.BigInt).Value = dt.Rows(0).Item("GetpaySanad_Relate")
                    Command.Parameters.AddWithValue("@Sanad_BankTBank_Relate", SqlDbType.BigInt).Value = dt.Rows(0).Item("Sanad_BankTBank_Relate")
                    Command.Parameters.AddWithValue("@SalaryState", SqlDbType.Bit).Value = dt.Rows(0).Item("SalaryState")
                    Command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    Command.Transaction = tranNewPeriod

                    IdCharge = Command.ExecuteScalar

                End Using
            End If


            ' Each detail line is re-pointed to IdCharge, the header's id in the new period,
            ' rather than to its source IdSanad. With no detail lines the loop does nothing and
            ' the header still transfers.
            Using CommandInsert As New SqlClient.SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.KalaOtherCharge (IdSanad,IdCharge,Mon,CDisc) VALUES(@IdSanad,@IdCharge,@Mon,@CDisc)", NewConectionBankToTax)
                For j As Integer = 0 To dtKalaOtherCharge.Rows.Count - 1
                    CommandInsert.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdCharge
                    CommandInsert.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = CLng(dtKalaOtherCharge.Rows(j).Item("IdCharge"))
                    CommandInsert.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(dtKalaOtherCharge.Rows(j).Item("Mon"))
                    ' Unlike the header description, CDisc is copied without trimming. Only DBNull
                    ' or empty values become "".
                    CommandInsert.Parameters.AddWithValue("@CDisc", SqlDbType.NVarChar).Value = If(dtKalaOtherCharge.Rows(j).Item("CDisc") Is DBNull.Value OrElse String.IsNullOrEmpty(dtKalaOtherCharge.Rows(j).Item("CDisc")), "", dtKalaOtherCharge.Rows(j).Item("CDisc"))

                    CommandInsert.Transaction = tranNewPeriod
                    CommandInsert.ExecuteNonQuery()
                    ' AddWithValue adds new parameters on each pass. Clearing them here keeps the
                    ' next row from carrying the same parameter names twice.
                    CommandInsert.Parameters.Clear()
                Next
            End Using


            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' Any failure in the header or detail phase leaves nothing in the new period, because
            ' the whole transaction is rolled back before the result is returned.
            res.Success = False
            res.ErrorMessage = listErorr(ex.ToString, "OtherCharge")
            tranNewPeriod.Rollback()
            tranNewPeriod.Dispose()

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            ' The reseed call is made only when the id was generated by the table. SQL Server does
            ' not give back identity values that a rolled-back insert used. If RESEED_ListSanad
            ' returns True, the user sees an information message.
            If InsertType = 2 Then
                If RESEED_ListSanad(10, "ListOtherCharge") Then MessageBox.Show("شماره سند هزینه به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return res
        End Try
        ' The ledger phase runs only after the header and details were written without error. It
        ' relies on IdCharge from the first phase for descriptions, Number_Type values and the
        ' WHERE clause of the update.
        Try
            ' Each ledger insert depends on its own amount. For example, with cash 500, monhavaleh
            ' 0 and Lend 200, a box row and a person row are added, IdBank stays 0, and no bank
            ' row is written.
            If CDbl(dt.Rows(0).Item("cash")) > 0 Then
                Using comIn As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                    comIn.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                    ' The description is a fixed prefix, then IdCharge, then " - " and the trimmed
                    ' cash note when that note is present. For id 57 with note "rent", the text
                    ' ends in "57 - rent".
                    comIn.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت هزینه بابت سند  " & IdCharge & If(dt.Rows(0).Item("disccash") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(0).Item("disccash")), "", " - " & dt.Rows(0).Item("disccash").Trim)
                    comIn.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("cash"))
                    comIn.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    comIn.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = dt.Rows(0).Item("IdBox")
                    ' The box row takes the current Id_User. The bank and person rows below take
                    ' IdUser from the source header instead, and 0 or DBNull becomes DBNull.
                    comIn.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)

                    comIn.Transaction = tranNewPeriod
                    IdBox = comIn.ExecuteScalar
                End Using
            End If
            If CDbl(dt.Rows(0).Item("monhavaleh")) > 0 Then
                Using comIn As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                    comIn.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                    comIn.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت هزینه بابت سند  " & IdCharge & If(dt.Rows(0).Item("dischavaleh") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(0).Item("dischavaleh")), "", " - " & dt.Rows(0).Item("dischavaleh").Trim)
                    comIn.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("monhavaleh"))
                    comIn.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    ' idbankhavaleh was read through ISNULL, so CLng receives 0 rather than DBNull
                    ' when the source has no bank.
                    comIn.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dt.Rows(0).Item("idbankhavaleh"))
                    comIn.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(dt.Rows(0).Item("IdUser") Is DBNull.Value OrElse dt.Rows(0).Item("IdUser") = 0, DBNull.Value, dt.Rows(0).Item("IdUser"))
                    comIn.Transaction = tranNewPeriod
                    IdBank = comIn.ExecuteScalar
                End Using

            End If

            ' The person ledger row is tied to the voucher through Type 16 and Number_Type
            ' IdCharge. The id it returns becomes IdSanadLend in the header update.
            If CDbl(dt.Rows(0).Item("Lend")) > 0 Then

                Using comIn As New SqlClient.SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                    comIn.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                    comIn.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت هزینه بابت سند  " & IdCharge & If(dt.Rows(0).Item("disclend") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(0).Item("disclend")), "", " - " & dt.Rows(0).Item("disclend").Trim)
                    comIn.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("Lend"))
                    comIn.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                    comIn.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = CLng(dt.Rows(0).Item("IdName"))
                    comIn.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(dt.Rows(0).Item("IdUser") Is DBNull.Value OrElse dt.Rows(0).Item("IdUser") = 0, DBNull.Value, dt.Rows(0).Item("IdUser"))
                    comIn.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 16L
                    comIn.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdCharge
                    comIn.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 8
                    comIn.Transaction = tranNewPeriod

                    IdMoeinPeople = comIn.ExecuteScalar
                End Using
            End If

            ' This update fills in the columns the first insert did not carry, such as IdName,
            ' IdBankHavaleh, the Disc* notes and IdBox. It also links the header to the ledger
            ' rows just created, so it must run after all three conditional inserts.
            Using Command As New SqlClient.SqlCommand("Update " & DBNameNewPeriod & ".dbo.ListOtherCharge SET Activ=@Activ,EditFlag=@EditFlag,D_date=@D_date,IdName=@IdName,Discount=@Discount,Cash=@Cash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonSellChk=@MonSellChk,MonPayChk=@MonPayChk,Lend=@Lend,IdSanadLend=@IdSanadLend,DiscDisC=@DiscDisC,DiscCash=@DiscCash,DiscSellChk=@DiscSellChk,DiscChk=@DiscChk,IdBox=@IdBox,IdBoxMoein=@IdBoxMoein,IdBanKMoein=@IdBanKMoein,DiscLend=@DiscLend,FollowUpIdHavale=@FollowUpIdHavale" & " WHERE Id=@Id", NewConectionBankToTax)
                Command.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                Command.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0).Item("D_date")
                Command.Parameters.AddWithValue("@IdName", SqlDbType.BigInt).Value = IIf(dt.Rows(0).Item("IdName") Is DBNull.Value, DBNull.Value, dt.Rows(0).Item("IdName"))
                Command.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("Discount"))
                Command.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("Cash"))
                Command.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("MonHavaleh"))
                ' A bank id of 0 is stored as NULL. The same rule maps a zero IdMoeinPeople, IdBox
                ' or IdBank, meaning no ledger row was written, to NULL.
                Command.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = IIf(CDbl(dt.Rows(0).Item("IdBankHavaleh")) > 0, dt.Rows(0).Item("IdBankHavaleh"), DBNull.Value)
                Command.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = dt.Rows(0).Item("DiscHavaleh")
                Command.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("MonSellChk"))
                Command.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("MonPayChk"))
                Command.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = CDbl(dt.Rows(0).Item("Lend"))
                Command.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = IIf(IdMoeinPeople = 0, DBNull.Value, IdMoeinPeople)
                Command.Parameters.AddWithValue("@DiscDisC", SqlDbType.NVarChar).Value = dt.Rows(0).Item("DiscDisC")
                Command.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = dt.Rows(0).Item("DiscCash")
                Command.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = dt.Rows(0).Item("DiscSellChk")
                Command.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = dt.Rows(0).Item("DiscChk")
                ' The box id is kept only when there was a cash payment. Otherwise the column is
                ' set to NULL even if the source row named a box.
                Command.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = IIf(CDbl(dt.Rows(0).Item("Cash")) > 0, dt.Rows(0).Item("IdBox"), DBNull.Value)
                Command.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = IIf(IdBox = 0, DBNull.Value, IdBox)
                Command.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = IIf(IdBank = 0, DBNull.Value, IdBank)
                Command.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = dt.Rows(0).Item("DiscLend")
                Command.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdCharge
                Command.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = If(dt.Rows(0).Item("FollowUpIdHavale") Is DBNull.Value = True, "", dt.Rows(0).Item("FollowUpIdHavale").Trim)

                Command.Transaction = tranNewPeriod
                Command.ExecuteNonQuery()

            End Using

            ' Paid cheques are found by Type 16 and Number_Type equal to the new IdCharge. Only
            ' rows already carrying that pair in the new period are activated.
            If CDbl(dt.Rows(0).Item("MonPayChk")) > 0 Then
                Using CommandChk As New SqlClient.SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay SET Activ=@Active WHERE ([Type] =" & 16 & " ) AND (Number_Type = " & IdCharge & ")", NewConectionBankToTax)
                    CommandChk.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                    CommandChk.Transaction = tranNewPeriod
                    CommandChk.ExecuteNonQuery()
                End Using
            End If
            ' Sold cheques are matched through their current holder fields: Kind 0, Current_Kind
            ' 1, Current_Type 16 and Current_Number_Type IdCharge.
            If CDbl(dt.Rows(0).Item("MonSellChk")) > 0 Then
                Using CommandSellchk As New SqlClient.SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay SET Activ=@Active WHERE (Kind=0 AND Current_Kind=1) AND (Current_Type =" & 16 & " ) AND (Current_Number_Type = " & IdCharge & ")", NewConectionBankToTax)
                    CommandSellchk.Parameters.AddWithValue("@Active", SqlDbType.BigInt).Value = 1
                    CommandSellchk.Transaction = tranNewPeriod
                    CommandSellchk.ExecuteNonQuery()
                End Using
            End If

            ' Commit happens before the related-voucher update and the transfer record. Those two
            ' calls run after the connections are closed and outside this transaction.
            tranNewPeriod.Commit()
            tranNewPeriod.Dispose()

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State = ConnectionState.Open Then
                NewConectionBankToTax.Close()
            End If

            ' GetpaySanad_Relate was read through ISNULL, so a missing relation is 0 and skips
            ' this call. The call receives both the source id and the new id.
            If dt.Rows(0).Item("GetpaySanad_Relate") > 0 Then
                Update_OtherChargeRelated(dt.Rows(0).Item("GetpaySanad_Relate"), 0, PrimIdSanad, IdCharge, DBNameNewPeriod, OldDbname)
            End If
            ' The transfer is recorded with the source id and the id used in the new period, so
            ' both numbers stay paired after the move.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdCharge, DBNameNewPeriod)
            res.Success = True
            Return res
        Catch ex As Exception
            ' An exception from the two calls after commit also lands here and reports Success
            ' False, while the committed rows stay in the new period.
            res.Success = False
            res.ErrorMessage = listErorr(ex.ToString, "OtherCharge")
            ' After Commit, a SqlTransaction's Connection is Nothing. The check therefore rolls
            ' back only when the failure happened before commit, and avoids calling Rollback on a
            ' finished transaction.
            If tranNewPeriod.Connection IsNot Nothing Then
                tranNewPeriod.Rollback()
            End If
            tranNewPeriod.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return res
        End Try
    End Function


End Class
