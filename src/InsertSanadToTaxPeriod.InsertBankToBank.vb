' Copies one bank-to-bank transfer document, selected by PrimIdSanad, from the database behind
' ConectionBank into the database named by DBNameNewPeriod, with every write made inside one
' SqlTransaction on NewConectionBankToTax. It first reads the Bes header row, its Bed rows and any
' linked ListOtherCharge and KalaOtherCharge rows into DataTables. It then writes the new Bes
' header, a Moein_Bank row for the Bes bank, an optional charge document with its own Moein_Bank
' row, and one Moein_Bank plus one Sanad_BankTBank_Bed row per Bed bank. InsertType 1 keeps the
' source identity values through IDENTITY_INSERT; any other value lets the target generate them
' and reads each one back with SELECT @@IDENTITY. After commit it records the transfer and a user
' trace; on an exception it rolls back and returns a failed TransferResult.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' Returns Success True only after the transaction has committed. Otherwise it returns Success
    ''' False with the text from listErorr. Id_User, the two connections and the helper routines are
    ''' members of the partial class. The first Bes row (dt.Rows(0)) is read throughout, so a
    ''' PrimIdSanad with no Bes row throws and ends in the Catch block.
    ''' </summary>
    Public Function InsertBankToBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim result As New TransferResult
        ' Holds the Id of the new period's Bes header. It equals PrimIdSanad when InsertType is 1,
        ' and the generated identity otherwise. It is then stamped on the Moein_Bank descriptions,
        ' the Bed rows and the charge link.
        Dim DB_NewSanadBankTBank As Long = 0
        ' Identity of the Moein_Bank row written for the Bes bank. It is later stored as
        ' IdSanadBes on the new header.
        Dim DB_NewSanadBankBes As Long = 0

        Dim dt As New DataTable
        Dim DB_Sanad_Bank As New DataTable
        Dim dtKharj As New DataTable
        Dim dtCharge As New DataTable
        ' The connection is closed and then reopened so the transaction starts on a freshly opened
        ' connection, whatever state it was left in.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then
            NewConectionBankToTax.Close()
        End If
        If NewConectionBankToTax.State <> ConnectionState.Open Then
            NewConectionBankToTax.Open()
        End If


        ' Only commands on NewConectionBankToTax are enlisted. The reads below go through
        ' ConectionBank outside the transaction, so rolling back undoes writes only.
        Dim transaction As SqlTransaction = NewConectionBankToTax.BeginTransaction()
        Dim DB_NewMoein_Bank As Long = 0
        Dim DB_NewMoein_BankHavaleh As Long = 0
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' dtKharj receives the ListOtherCharge rows whose Sanad_BankTBank_Relate points at the
            ' source document. Only Rows(0) is used later.
            Using cmdCharge As New SqlClient.SqlCommand("Select * from ListOtherCharge  where Sanad_BankTBank_Relate =" & PrimIdSanad, ConectionBank)
                cmdCharge.CommandTimeout = 0
                dtKharj.Load(cmdCharge.ExecuteReader)
            End Using
            ' ConectionBank is closed and reopened between reads. Each reader is disposed with its
            ' command, so this cycling is not needed for the next ExecuteReader.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Charge lines are reached through their ListOtherCharge parent. Any row in dtCharge
            ' therefore means dtKharj has at least one row, which the charge branch below depends
            ' on.
            Using cmdCharge As New SqlClient.SqlCommand("Select KalaOtherCharge.*,(select nam from define_charge where id=KalaOtherCharge.IdCharge) As ChargeName from KalaOtherCharge inner join ListOtherCharge on ListOtherCharge.Id=KalaOtherCharge.IdSanad where Sanad_BankTBank_Relate =" & PrimIdSanad, ConectionBank)
                cmdCharge.CommandTimeout = 0
                dtCharge.Load(cmdCharge.ExecuteReader)
            End Using
            ' One row per Bed bank of the source document, each with its BankName. Several rows
            ' share the same id.
            Using cmdBankBed As New SqlClient.SqlCommand("Select *,(select n_bank from Define_Bank where id=Sanad_BankTBank_Bed.IdBankBed) As BankName from Sanad_BankTBank_Bed where id=" & PrimIdSanad, ConectionBank)
                cmdBankBed.CommandTimeout = 0
                DB_Sanad_Bank.Load(cmdBankBed.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' The single Bes header row, with the Bes bank's name in the Bankname column.
            Using cmdBes As New SqlClient.SqlCommand("Select *,Bankname=(select n_bank from Define_Bank where id=IdBankBes) from Sanad_BankTBank_Bes where id=" & PrimIdSanad, ConectionBank)
                cmdBes.CommandTimeout = 0
                dt.Load(cmdBes.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' State value 0 is ConnectionState.Closed.
            If ConectionBank.State = 0 Then
                ConectionBank.Open()
            End If

            ' InsertType 1 reuses the source ID inside IDENTITY_INSERT ON/OFF. The target table
            ' must not already hold that ID, or the insert fails and everything rolls back.
            If InsertType = 1 Then
                Using cmdInsert As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes ON;INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes (ID,D_date,Disc,Mon,IdBankBes,IdSanadBes,NumChk,IdUser,IdSourcePeriod) VALUES(@ID,@D_date,@Disc,@Mon,@IdBankBes,@IdSanadBes,@NumChk,@IdUser,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes OFF;", NewConectionBankToTax)

                    ' AddWithValue takes its second argument as the initial value, not a type.
                    ' Assigning .Value replaces it, so each parameter's type is inferred from the
                    ' value assigned.
                    cmdInsert.Parameters.AddWithValue("@ID", SqlDbType.NVarChar).Value = dt.Rows(0)("ID")
                    cmdInsert.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0)("D_date")
                    cmdInsert.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dt.Rows(0)("Disc")
                    cmdInsert.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dt.Rows(0)("mon"))
                    cmdInsert.Parameters.AddWithValue("@IdBankBes", SqlDbType.BigInt).Value = CLng(dt.Rows(0)("IdBankBes"))
                    ' IdSanadBes starts as NULL. It can only be filled after the Moein_Bank row
                    ' below exists, which the UPDATE near the end does.
                    cmdInsert.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = DBNull.Value
                    ' IIf evaluates both branches, but both are safe here, so a NULL NumChk simply
                    ' passes through as DBNull.
                    cmdInsert.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = IIf(dt.Rows(0)("NumChk") Is DBNull.Value, DBNull.Value, dt.Rows(0)("NumChk"))
                    ' Id_User 0 is stored as NULL rather than as user 0.
                    cmdInsert.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    ' IdSourcePeriod keeps the source row's ID so the new row can be traced back
                    ' to the old period.
                    cmdInsert.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt.Rows(0)("ID")
                    cmdInsert.Transaction = transaction
                    cmdInsert.ExecuteNonQuery()
                End Using
                ' The source row was selected by id=PrimIdSanad, so the ID inserted above equals
                ' PrimIdSanad.
                DB_NewSanadBankTBank = PrimIdSanad
            Else

                Using cmdInsert As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes (D_date,Disc,Mon,IdBankBes,IdSanadBes,NumChk,IdUser,IdSourcePeriod) VALUES(@D_date,@Disc,@Mon,@IdBankBes,@IdSanadBes,@NumChk,@IdUser,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)

                    cmdInsert.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0)("D_date")
                    cmdInsert.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = dt.Rows(0)("Disc")
                    cmdInsert.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dt.Rows(0)("mon"))
                    cmdInsert.Parameters.AddWithValue("@IdBankBes", SqlDbType.BigInt).Value = CLng(dt.Rows(0)("IdBankBes"))
                    cmdInsert.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = DBNull.Value
                    cmdInsert.Parameters.AddWithValue("@NumChk", SqlDbType.BigInt).Value = IIf(dt.Rows(0)("NumChk") Is DBNull.Value, DBNull.Value, dt.Rows(0)("NumChk"))
                    cmdInsert.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    cmdInsert.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt.Rows(0)("ID")
                    cmdInsert.Transaction = transaction
                    ' ExecuteScalar returns the identity value from the SELECT @@IDENTITY at the
                    ' end of the batch.
                    DB_NewSanadBankTBank = CLng(cmdInsert.ExecuteScalar())
                End Using
            End If
            ' Ledger row for the Bes bank with T=1. The debit rows written at the end use T=0.
            Using cmdBesMoein As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IdBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBank,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)

                cmdBesMoein.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0)("D_date")
                ' Example: new Id 42 and Disc "x" give the prefix + "42 - x". A NULL or empty Disc
                ' gives the prefix + "42" with no separator.
                cmdBesMoein.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "بانک به بانک بابت سند " & DB_NewSanadBankTBank & If(dt.Rows(0)("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(0)("Disc")), "", " - " & dt.Rows(0)("Disc"))
                cmdBesMoein.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dt.Rows(0)("mon"))
                cmdBesMoein.Parameters.AddWithValue("@T", SqlDbType.BigInt).Value = 1
                cmdBesMoein.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dt.Rows(0)("IdBankBes"))
                cmdBesMoein.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                cmdBesMoein.Transaction = transaction
                DB_NewSanadBankBes = CLng(cmdBesMoein.ExecuteScalar())
            End Using

            Dim Dis As String = ""
            Dim i As Integer = 0, PrimKarmozd As Long = 0
            Dim IdMoeinBankBankHavaleh As Long = 0
            ' Joins the Bed bank names with "-". Example: names A and B build "A-B-", and the trim
            ' below makes it "A-B". With no Bed rows Dis stays "" and is left untouched.
            For i = 0 To DB_Sanad_Bank.Rows.Count - 1
                Dis &= DB_Sanad_Bank.Rows(i)("Bankname") & "-"
            Next
            If Dis <> "" Then
                Dis = Dis.Substring(0, Dis.Length - 1)
            End If
            Dim PrimIdListOtherCharge As Long = 0
            ' The charge document is copied only when charge lines exist and IdBankBes is not
            ' empty. Both conditions are evaluated because And does not short-circuit.
            If dtCharge.Rows.Count > 0 And Not String.IsNullOrEmpty(dt.Rows(0)("IdBankBes")) Then

                If InsertType = 1 Then
                    ' The charge header is first written inactive with zero amounts and an empty
                    ' Sanad. The UPDATE below fills the real values once the identities it needs
                    ' exist.
                    Using cmdListcharge As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListOtherCharge ON;INSERT INTO  " & DBNameNewPeriod & ".dbo.ListOtherCharge (Id,D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,IdSourcePeriod) VALUES(@Id,@D_date,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListOtherCharge OFF;", NewConectionBankToTax)

                        cmdListcharge.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = dtKharj.Rows(0)("Id")
                        cmdListcharge.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtKharj.Rows(0)("D_date")
                        cmdListcharge.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                        cmdListcharge.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "هزینه کارمزد بابت انتقال از بانک " & dt.Rows(0)("Bankname") & " به بانک : " & Dis
                        cmdListcharge.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = ""
                        cmdListcharge.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dtKharj.Rows(0)("Id")
                        cmdListcharge.Transaction = transaction
                        cmdListcharge.ExecuteNonQuery()
                    End Using
                    ' Under IDENTITY_INSERT the source Id is kept, so it becomes the id that
                    ' KalaOtherCharge and the later UPDATE refer to.
                    PrimIdListOtherCharge = CLng(dtKharj.Rows(0)("Id"))
                Else
                    Using cmdListcharge As New SqlCommand("INSERT INTO  " & DBNameNewPeriod & ".dbo.ListOtherCharge (D_date,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,IdSourcePeriod) VALUES(@D_date,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@IdSourcePeriod);SELECT @@IDENTITY ;", NewConectionBankToTax)

                        cmdListcharge.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dtKharj.Rows(0)("D_date")
                        cmdListcharge.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                        cmdListcharge.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "هزینه کارمزد بابت انتقال از بانک " & dt.Rows(0)("Bankname") & " به بانک : " & Dis
                        cmdListcharge.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 0
                        cmdListcharge.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = ""
                        cmdListcharge.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dtKharj.Rows(0)("Id")
                        cmdListcharge.Transaction = transaction
                        PrimIdListOtherCharge = CLng(cmdListcharge.ExecuteScalar())
                    End Using
                End If

                ' Only the first KalaOtherCharge row is copied, attached to the new
                ' ListOtherCharge id.
                Using AddKharj As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.KalaOtherCharge (IdSanad,IdCharge,Mon,CDisc) VALUES(@IdSanad,@IdCharge,@Mon,@CDisc)", NewConectionBankToTax)
                    AddKharj.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = PrimIdListOtherCharge
                    AddKharj.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = CLng(dtCharge.Rows(0)("IdCharge"))
                    AddKharj.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(dtCharge.Rows(0)("Mon"))
                    AddKharj.Parameters.AddWithValue("@CDisc", SqlDbType.NVarChar).Value = "هزینه کارمزد بابت انتقال از بانک " & dt.Rows(0)("Bankname") & " به بانک : " & Dis
                    AddKharj.Transaction = transaction
                    AddKharj.ExecuteNonQuery()
                End Using

                ' A fee ledger row is written only when the source charge has a positive
                ' monhavaleh and the Bes bank id is positive. Example: monhavaleh 5000 and
                ' IdBankBes 3 insert a T=1 Moein_Bank row of 5000 on bank 3. Otherwise
                ' IdMoeinBankBankHavaleh stays 0.
                If CDbl(dtKharj.Rows(0)("monhavaleh")) > 0 And CLng(dt.Rows(0)("IdBankBes")) > 0 Then
                    Using cmdInsertNewMoein_BankHavaleh As New SqlCommand("INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IDBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                        cmdInsertNewMoein_BankHavaleh.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0)("D_date")
                        cmdInsertNewMoein_BankHavaleh.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "پرداخت هزینه بابت کارمزد بانکی سند هزینه " & PrimIdListOtherCharge & " _ انتقالات بانک به بانک"
                        cmdInsertNewMoein_BankHavaleh.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(dtKharj.Rows(0)("monhavaleh"))
                        cmdInsertNewMoein_BankHavaleh.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                        cmdInsertNewMoein_BankHavaleh.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(dt.Rows(0)("IdBankBes"))
                        cmdInsertNewMoein_BankHavaleh.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                        cmdInsertNewMoein_BankHavaleh.Transaction = transaction
                        IdMoeinBankBankHavaleh = CLng(cmdInsertNewMoein_BankHavaleh.ExecuteScalar())
                    End Using
                End If

                ' Runs after the charge header and the optional fee ledger row. It sets Activ and
                ' EditFlag to 1, copies monhavaleh, and links the charge to the fee ledger row and
                ' to the new Bes header through Sanad_BankTBank_Relate.
                Using cmdInsert As New SqlCommand("Update " & DBNameNewPeriod & ".dbo.ListOtherCharge SET Activ=@Activ,EditFlag=@EditFlag,IdName=@IdName,Discount=@Discount,Cash=@Cash,MonHavaleh=@MonHavaleh,IdBankHavaleh=@IdBankHavaleh,DiscHavaleh=@DiscHavaleh,MonSellChk=@MonSellChk,MonPayChk=@MonPayChk,Lend=@Lend,IdSanadLend=@IdSanadLend,DiscDisC=@DiscDisC,DiscCash=@DiscCash,DiscSellChk=@DiscSellChk,DiscChk=@DiscChk,IdBox=@IdBox,IdBoxMoein=@IdBoxMoein,IdBanKMoein=@IdBanKMoein,DiscLend=@DiscLend,FollowUpIdHavale=@FollowUpIdHavale,Sanad_BankTBank_Relate=@Sanad_BankTBank_Relate WHERE Id=@Id", NewConectionBankToTax)

                    cmdInsert.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                    cmdInsert.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                    cmdInsert.Parameters.AddWithValue("@IdName", SqlDbType.BigInt).Value = DBNull.Value
                    cmdInsert.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                    cmdInsert.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                    cmdInsert.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = CDbl(dtKharj.Rows(0)("monhavaleh"))
                    ' A bank id of 0 or less is stored as NULL.
                    cmdInsert.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = IIf(CLng(dt.Rows(0)("IdBankBes")) > 0, dt.Rows(0)("IdBankBes"), DBNull.Value)
                    cmdInsert.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = "هزینه پرداخت بانک به بانک  بابت کارمزد حواله بانکی : " & dt.Rows(0)("bankName")
                    cmdInsert.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                    cmdInsert.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                    cmdInsert.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = 0
                    cmdInsert.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = DBNull.Value
                    cmdInsert.Parameters.AddWithValue("@DiscDisC", SqlDbType.NVarChar).Value = ""
                    cmdInsert.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = ""
                    cmdInsert.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = ""
                    cmdInsert.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = ""
                    cmdInsert.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DBNull.Value
                    cmdInsert.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = DBNull.Value
                    ' When no fee ledger row was written, the 0 sentinel becomes NULL.
                    cmdInsert.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = IIf(IdMoeinBankBankHavaleh = 0, DBNull.Value, IdMoeinBankBankHavaleh)
                    cmdInsert.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = ""
                    cmdInsert.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = PrimIdListOtherCharge
                    cmdInsert.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = DBNull.Value
                    cmdInsert.Parameters.AddWithValue("@Sanad_BankTBank_Relate", SqlDbType.BigInt).Value = DB_NewSanadBankTBank
                    cmdInsert.Transaction = transaction
                    cmdInsert.ExecuteNonQuery()
                End Using

            End If

            ' When a source charge exists, IdSanadCharge is also set. PrimIdListOtherCharge is
            ' still 0 if the charge branch was skipped, and that 0 is written as NULL.
            If dtKharj.Rows.Count > 0 Then

                ' The header is filtered by DB_NewSanadBankTBank, so this must run after the
                ' header insert in either InsertType branch.
                Using cmdUpdate As New SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes SET IdSanadBes=@IdSanadBes,IdSanadCharge=@IdSanadCharge WHERE Id=" & DB_NewSanadBankTBank, NewConectionBankToTax)
                    cmdUpdate.Parameters.AddWithValue("@IdSanadBes", SqlDbType.Int).Value = DB_NewSanadBankBes
                    cmdUpdate.Parameters.AddWithValue("@IdSanadCharge", SqlDbType.BigInt).Value = IIf(PrimIdListOtherCharge = 0, DBNull.Value, PrimIdListOtherCharge)
                    cmdUpdate.Transaction = transaction
                    cmdUpdate.ExecuteNonQuery()
                End Using
            Else
                Using cmdUpdate As New SqlCommand("UPDATE " & DBNameNewPeriod & ".dbo.Sanad_BankTBank_Bes SET IdSanadBes=@IdSanadBes WHERE Id=" & DB_NewSanadBankTBank, NewConectionBankToTax)
                    cmdUpdate.Parameters.AddWithValue("@IdSanadBes", SqlDbType.Int).Value = DB_NewSanadBankBes
                    cmdUpdate.Transaction = transaction
                    cmdUpdate.ExecuteNonQuery()
                End Using
            End If


            ' A single batch runs per Bed row. It inserts a T=0 Moein_Bank row, captures its
            ' identity in @IdMoein, and inserts the Sanad_BankTBank_Bed row that points at it
            ' through IdSanadBed.
            Using cmdMoein As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Moein_Bank (D_date,disc,mon,T,IdBank,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBank,@IdUser);declare @IdMoein bigint SET @IdMoein =(SELECT @@IDENTITY); INSERT INTO Sanad_BankTBank_Bed (Id,IdBankBed,Mon,IdSanadBed,Disc,FollowUpIdHavale) VALUES (@Id,@IDBank,@Mon,@IdMoein,@Disc1,@FollowUpIdHavale)", NewConectionBankToTax)
                For i = 0 To DB_Sanad_Bank.Rows.Count - 1
                    cmdMoein.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = dt.Rows(0)("D_date")
                    ' Same description rule as the Bes ledger row, but it uses each Bed row's own
                    ' Disc.
                    cmdMoein.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "بانک به بانک بابت سند " & DB_NewSanadBankTBank & IIf(DB_Sanad_Bank.Rows(i)("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(DB_Sanad_Bank.Rows(i)("Disc")), "", " - " & DB_Sanad_Bank.Rows(i)("Disc"))
                    cmdMoein.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(DB_Sanad_Bank.Rows(i)("mon"))
                    cmdMoein.Parameters.AddWithValue("@T", SqlDbType.BigInt).Value = 0
                    cmdMoein.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(DB_Sanad_Bank.Rows(i)("IdBankBed"))
                    cmdMoein.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                    ' Every Bed row gets the new header's Id, which keeps them grouped under one
                    ' document as in the source.
                    cmdMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = DB_NewSanadBankTBank
                    cmdMoein.Parameters.AddWithValue("@Disc1", SqlDbType.NVarChar).Value = IIf(DB_Sanad_Bank.Rows(i)("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(DB_Sanad_Bank.Rows(i)("Disc")), "", DB_Sanad_Bank.Rows(i)("Disc"))
                    ' A NULL or empty FollowUpIdHavale is written as NULL.
                    cmdMoein.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.BigInt).Value = IIf(DB_Sanad_Bank.Rows(i)("FollowUpIdHavale") Is DBNull.Value OrElse String.IsNullOrEmpty(DB_Sanad_Bank.Rows(i)("FollowUpIdHavale")), DBNull.Value, DB_Sanad_Bank.Rows(i)("FollowUpIdHavale"))
                    cmdMoein.Transaction = transaction
                    cmdMoein.ExecuteNonQuery()
                    ' The parameters are re-added on every pass, so they are cleared here. Without
                    ' the clear, the second row would add duplicate parameter names.
                    cmdMoein.Parameters.Clear()
                Next
            End Using
            ' After Commit the transaction's Connection becomes Nothing. An exception thrown after
            ' this point is not rolled back, yet the result is still reported as failed.
            transaction.Commit()
            transaction.Dispose()
            ' State value 1 is ConnectionState.Open.
            If ConectionBank.State = 1 Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State = 1 Then
                NewConectionBankToTax.Close()
            End If
            ' Builds one segment per Bed bank for the trace text: its name and its amount
            ' formatted with no decimal places.
            Dim DerGir As String = ""
            For days As Integer = 0 To DB_Sanad_Bank.Rows.Count - 1
                DerGir &= "  بدهکار :" & DB_Sanad_Bank.Rows(days)("BankName") & " مبلغ بدهکار:" & FormatNumber(DB_Sanad_Bank.Rows(days)("mon"), 0)
            Next
            ' Passes the document type, the source Id and the new Id so the mapping between
            ' periods can be recorded. This runs after commit and outside the transaction.
            Call InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DB_NewSanadBankTBank, DBNameNewPeriod)
            ' The trace text names the new Id, the Bes bank and its amount, followed by the Bed
            ' segments built above.
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "بانک به بانک", "جدید", "ثبت سند :" & DB_NewSanadBankTBank & " بستانکار:" & dt.Rows(0)("BankName") & " مبلغ بستانکار: " & FormatNumber(dt.Rows(0)("mon"), 0) & DerGir, "")
            result.Success = True
            result.ErrorMessage = ""
            Return result
        Catch ex As Exception
            result.Success = False
            ' The error text is produced by listErorr from the full exception and the tag
            ' "BankToBank".
            result.ErrorMessage = listErorr(ex.ToString, "BankToBank")
            ' Rollback is attempted only while the transaction still has a connection. This skips
            ' it when the transaction has already been committed or rolled back.
            If transaction.Connection IsNot Nothing Then
                transaction.Rollback()
            End If
            transaction.Dispose()
            ' Only for generated-identity transfers, RESEED_ListSanad is called with the arguments
            ' shown. A message box is shown when it returns True.
            If (InsertType = 2) Then
                If RESEED_ListSanad(17, "Sanad_BankTBank_Bed") = True Then
                    MessageBox.Show("شماره سند بانک به بانک به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Both connections are closed on the failure path too, so the next call starts from a
            ' closed state.
            If ConectionBank.State = 1 Then
                ConectionBank.Close()
            End If
            If NewConectionBankToTax.State = 1 Then
                NewConectionBankToTax.Close()
            End If
            Return result
        End Try

    End Function
End Class
