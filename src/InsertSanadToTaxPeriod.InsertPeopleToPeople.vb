' Copies one person-to-person transfer record from the source database, read on ConectionBank,
' into a new period's database, written on NewConectionBankToTax. It then posts the record's two
' ledger rows into Moein_People and links them back to the copied record. The read finishes and
' its connection is closed before the write transaction begins, so reads and writes never share a
' connection. The insert, both ledger rows and the back-link run in one transaction. Only after
' commit are the transfer-list entry and the user trace written, and exceptions in the Try block
' are returned in TransferResult rather than thrown.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' InsertType 1 keeps the source Id as the new record's Id, and any other value lets the target
    ''' table assign a new identity. DBNameNewPeriod qualifies the table in the identity-insert
    ''' statements and, with TypeSanad, is passed on to NewInsertIntoTransferListToTaxPeriod.
    ''' OldDbname is not read here.
    ''' </summary>
    Public Function InsertPeopleToPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim tr As New TransferResult

        ' Closing and then reopening makes the read below start on a freshly opened connection,
        ' whatever state an earlier caller left it in.
        If ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Close()
        End If

        If ConectionBank.State <> ConnectionState.Open Then
            ConectionBank.Open()
        End If

        Dim dr As SqlClient.SqlDataReader
        Dim trns As SqlClient.SqlTransaction

        Dim IdSanad As Long = 0
        Dim IdNameBed As Long = 0
        Dim IdNameBes As Long = 0
        Dim IdUser As Long = 0
        Dim disc As String = ""
        Dim D_date As String = ""
        Dim mon As Long = 0

        Dim IdSanadBesMO As Long = 0
        Dim IdsanadBedMO As Long = 0

        Dim D_date2 As String = ""
        Dim NameBed As String = ""
        Dim NameBes As String = ""


        Dim i As Integer : i = 1


        If i = 0 Then
            Return tr
        End If
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' PrimIdSanad is a Long joined into the query text, so only a number can reach the
            ' SQL. The two left joins to Define_People fetch the debtor and creditor names for the
            ' trace message, and a missing person gives a null name rather than dropping the row.
            Using cmd As New SqlCommand("select Sanad_PTP.Id,Dpbed.Nam As NameBed,Dpbes.Nam As NameBes,IdNameBed,IdNameBes,IdUser,Disc,D_date,Mon,IdSanadBed,IdSanadBes,D_date2 from Sanad_PTP left join Define_People Dpbed on Dpbed.ID=Sanad_PTP.IdNameBed left join Define_People Dpbes on Dpbes.ID=Sanad_PTP.IdNameBes where Sanad_PTP.id=" & PrimIdSanad, ConectionBank)
                cmd.CommandTimeout = 0
                dr = cmd.ExecuteReader
            End Using


            ' If no row matches, every field keeps its default (ids 0, empty strings), and the
            ' inserts below still run with those values.
            If dr.HasRows Then

                dr.Read()

                ' Each null column falls back to a default. For the string fields D_date, NameBed,
                ' NameBes and D_date2, the fallback 0 is stored as the text "0". D_date2 is read
                ' but not written to the new period.
                IdNameBed = IIf(IsDBNull(dr("IdNameBed")) = True, 0, dr("IdNameBed"))
                IdNameBes = IIf(IsDBNull(dr("IdNameBes")) = True, 0, dr("IdNameBes"))
                IdUser = IIf(IsDBNull(dr("IdUser")) = True, 0, dr("IdUser"))
                disc = IIf(IsDBNull(dr("Disc")) = True, "", dr("Disc"))
                D_date = IIf(IsDBNull(dr("D_date")) = True, 0, dr("D_date"))
                mon = IIf(IsDBNull(dr("Mon")) = True, 0, dr("Mon"))


                NameBed = IIf(IsDBNull(dr("NameBed")) = True, 0, dr("NameBed"))
                NameBes = IIf(IsDBNull(dr("NameBes")) = True, 0, dr("NameBes"))
                D_date2 = IIf(IsDBNull(dr("D_date2")) = True, 0, dr("D_date2"))

            End If

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If


            ' Everything from here to Commit shares this transaction, so the record, both ledger
            ' rows and the back-link are committed or rolled back together.
            trns = NewConectionBankToTax.BeginTransaction()


            ' The IDENTITY_INSERT toggle lets the explicit @Id be stored. For example, source id
            ' 517 stays 517 in the new period, and IdSourcePeriod also holds 517.
            If InsertType = 1 Then
                Using command = New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_PTP ON;INSERT INTO Sanad_PTP (Id,IdNameBed,IdNameBes,IdUser,Disc,D_date,Mon,IdSanadBed,IdSanadBes,IdSourcePeriod) VALUES(@Id,@IdNameBed,@IdNameBes,@IdUser,@Disc,@D_date,@Mon,@IdSanadBed,@IdSanadBes,@IdSourcePeriod);" &
                                                                                                "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_PTP OFF;", NewConectionBankToTax)

                    command.Parameters.AddWithValue("@IdNameBed", SqlDbType.BigInt).Value = IdNameBed
                    command.Parameters.AddWithValue("@IdNameBes", SqlDbType.BigInt).Value = IdNameBes
                    ' A zero user id is stored as null.
                    command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                    command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = disc
                    command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                    command.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = mon
                    ' The ledger links start as null because the ledger rows do not exist yet; the
                    ' update below fills them in.
                    command.Parameters.AddWithValue("@IdSanadBed", SqlDbType.BigInt).Value = DBNull.Value
                    command.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = DBNull.Value
                    command.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = PrimIdSanad
                    command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    command.Transaction = trns
                    command.ExecuteNonQuery()

                End Using

                IdSanad = PrimIdSanad
            Else

                ' SELECT @@IDENTITY returns the id the target table assigned, and it becomes
                ' IdSanad. The ledger rows and the update below point at this new id, while
                ' IdSourcePeriod still records the source id.
                Using command As New SqlClient.SqlCommand("INSERT INTO Sanad_PTP (IdNameBed,IdNameBes,IdUser,Disc,D_date,Mon,IdSanadBed,IdSanadBes,IdSourcePeriod) VALUES(@IdNameBed,@IdNameBes,@IdUser,@Disc,@D_date,@Mon,@IdSanadBed,@IdSanadBes,@IdSourcePeriod);SELECT @@IDENTITY;", NewConectionBankToTax)
                    command.Parameters.AddWithValue("@IdNameBed", SqlDbType.BigInt).Value = IdNameBed
                    command.Parameters.AddWithValue("@IdNameBes", SqlDbType.BigInt).Value = IdNameBes
                    command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IdUser = 0, DBNull.Value, IdUser)
                    command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = disc
                    command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                    command.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = mon
                    command.Parameters.AddWithValue("@IdSanadBed", SqlDbType.BigInt).Value = DBNull.Value
                    command.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = DBNull.Value
                    command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    command.Transaction = trns
                    IdSanad = command.ExecuteScalar()
                End Using

            End If

            ' First ledger row: T = 0 for the debtor (IdNameBed), amount mon, Type 13 and
            ' Type_Sanad 9, with Number_Type set to the new record id. Its description is the
            ' fixed prefix, then the new id, then the trimmed source description if there is one.
            ' The user comes from Id_User, not from the copied record's IdUser.
            Using Command As New SqlClient.SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " انتقال حساب بابت سند" & IdSanad & If(String.IsNullOrEmpty(disc), "", " - " & disc.Trim)
                Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = mon
                Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = IdNameBed
                Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 13
                Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanad
                Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 9
                Command.Transaction = trns
                IdSanadBesMO = Command.ExecuteScalar()
            End Using

            ' Mirrors the first row with T = 1 for the creditor (IdNameBes), using the same date
            ' and amount.
            Using Command As New SqlClient.SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", NewConectionBankToTax)
                Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = D_date
                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " انتقال حساب بابت سند" & IdSanad & If(String.IsNullOrEmpty(disc), "", " - " & disc.Trim)
                Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = mon
                Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = IdNameBes
                Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)
                Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = 13
                Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = IdSanad
                Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 9
                Command.Transaction = trns
                IdsanadBedMO = Command.ExecuteScalar()
            End Using

            ' IdSanadBed receives the debtor row id (T = 0) and IdSanadBes receives the creditor
            ' row id (T = 1), whatever the local variable names suggest.
            Using command As New SqlClient.SqlCommand("UPDATE Sanad_PTP SET IdSanadBed=@IdSanadBed,IdSanadBes=@IdSanadBes WHERE Id=@Id", NewConectionBankToTax)

                command.Parameters.AddWithValue("@IdSanadBed", SqlDbType.BigInt).Value = IdSanadBesMO
                command.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = IdsanadBedMO
                command.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdSanad
                command.Transaction = trns
                command.ExecuteNonQuery()
            End Using

            ' Setting trns to Nothing after commit keeps the Catch block from rolling back a
            ' finished transaction if a later step throws.
            trns.Commit()
            trns.Dispose()
            trns = Nothing
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            ' Records the mapping from PrimIdSanad to IdSanad. It runs outside the committed
            ' transaction, so a failure here does not undo the copied record.
            NewInsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdSanad, DBNameNewPeriod, -1)

            ' Names that were null at read time appear here as "0".
            Call TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "طرف حساب به طرف حساب", "جدید", "انتقال سند :" & IdSanad & " " & "بدهکار:" & NameBed & " " & "بستانکار:" & NameBes & " " & "مبلغ انتقال:" & mon, "")
            tr.Success = True
            tr.ErrorMessage = ""
            Return tr

        Catch ex As Exception
            tr.Success = False
            tr.ErrorMessage = listErorr(ex.ToString, "PeopleToPeople")
            ' trns is Nothing only if the failure came before BeginTransaction or after commit.
            ' Otherwise every write made in this call is rolled back.
            If trns IsNot Nothing Then
                trns.Rollback()
                trns.Dispose()
            End If
            ' RESEED_ListSanad runs only when the new period assigned its own ids, and the
            ' confirmation message appears only if it returns True.
            If InsertType = 2 Then

                If RESEED_ListSanad(24, "Sanad_PTP") Then
                    MessageBox.Show("شماره سند طرف حساب به طرف حساب به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return tr
        End Try

    End Function

End Class
