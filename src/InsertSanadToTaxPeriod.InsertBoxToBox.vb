' Copies one Sanad_BOXTBOX record, read by id through ConectionBank, into the database reached
' through NewConectionBankToTax, and posts a Moein_Box row for each of its two boxes.
' InsertBoxToBox reads the source row along with both box names. It then inserts the copy, adds
' the two Moein_Box rows and writes their ids back into the copy, all inside one transaction on
' NewConectionBankToTax. Only after the commit does it record the transfer with
' InsertIntoTransferListToTaxPeriod and log it with TraceUser. Failures are reported through the
' returned TransferResult instead of being thrown.
Partial Public Class InsertSanadToTaxPeriod


    ''' <summary>
    ''' InsertType 1 keeps PrimIdSanad as the copy's id, and any other value lets the target table
    ''' assign one; 2 also triggers a reseed on failure. TypeSanad is passed on only to
    ''' InsertIntoTransferListToTaxPeriod.
    ''' </summary>
    Public Function InsertBoxToBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult

        Dim Result As New TransferResult
        ' Holds the copy's id in the target; starting at PrimIdSanad is already correct for
        ' InsertType 1.
        Dim IdBoxToBox As Long = PrimIdSanad
        Dim IdSanadBes As Long = 0
        Dim IdSanadBed As Long = 0
        Dim Dtbl As New DataTable
        ' Closing before opening means every call starts on a freshly opened
        ' NewConectionBankToTax, whatever state an earlier call left it in.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then Call NewConectionBankToTax.Close()
        If NewConectionBankToTax.State <> ConnectionState.Open Then Call NewConectionBankToTax.Open()
        ' Every write below enlists in this transaction, so the copy, both Moein_Box rows and the
        ' back-linking update commit or roll back together.
        Dim Transaction As SqlClient.SqlTransaction = NewConectionBankToTax.BeginTransaction()
        Dim Committed As Boolean = False

        Try
            If ConectionBank.State <> ConnectionState.Open Then

                ConectionBank.Open()

            End If

            ' The read runs on ConectionBank outside the transaction; BoxNameBed and BoxNameBes
            ' feed only the TraceUser text. If no row matches, Rows(0) throws below and the catch
            ' rolls back.
            Using Cmd As New SqlClient.SqlCommand("Select *,(select nam from Define_Box where id=Sanad_BOXTBOX.IdNameBed) As BoxNameBed,(select nam from Define_Box where id=Sanad_BOXTBOX.IdNameBes) As BoxNameBes from Sanad_BOXTBOX where id=" & PrimIdSanad, ConectionBank)

                ' Zero removes the command time limit.
                Cmd.CommandTimeout = 0

                Dtbl.Load(Cmd.ExecuteReader)

            End Using

            If ConectionBank.State = ConnectionState.Closed Then

                ConectionBank.Open()

            End If

            If InsertType = 1 Then
                ' IDENTITY_INSERT is switched on and off within the same batch so the explicit @Id
                ' is accepted, leaving the copy with the source's id.
                Using Cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX ON;INSERT INTO Sanad_BOXTBOX (Id,IdNameBed,IdNameBes,IdUser,Disc,D_date,Mon,IdSanadBed,IdSanadBes,IdSourcePeriod) VALUES(@Id,@IdNameBed,@IdNameBes,@IdUser,@Disc,@D_date,@Mon,@IdSanadBed,@IdSanadBes,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_BOXTBOX OFF;", NewConectionBankToTax)


                    Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = PrimIdSanad
                    Cmd.Parameters.AddWithValue("@IdNameBed", SqlDbType.BigInt).Value = CLng(Dtbl.Rows(0).Item("IdNameBed"))
                    Cmd.Parameters.AddWithValue("@IdNameBes", SqlDbType.BigInt).Value = CLng(Dtbl.Rows(0).Item("IdNameBes"))
                    ' A null or zero source IdUser is stored as NULL.
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(Dtbl.Rows(0).Item("IdUser")) OrElse Dtbl.Rows(0).Item("IdUser") = 0, DBNull.Value, Dtbl.Rows(0).Item("IdUser"))
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = Dtbl.Rows(0).Item("Disc")
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = Dtbl.Rows(0).Item("D_date")
                    Cmd.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(Dtbl.Rows(0).Item("Mon"))
                    ' Both links stay NULL here because the Moein_Box ids do not exist yet; the
                    ' UPDATE further down fills them.
                    Cmd.Parameters.AddWithValue("@IdSanadBed", SqlDbType.BigInt).Value = DBNull.Value
                    Cmd.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = DBNull.Value
                    ' In both branches IdSourcePeriod keeps the source id, even when the copy gets
                    ' a new one.
                    Cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    Cmd.Transaction = Transaction
                    Cmd.ExecuteNonQuery()
                End Using
            Else
                IdBoxToBox = 0
                Using Cmd As New SqlClient.SqlCommand("INSERT INTO Sanad_BOXTBOX (IdNameBed,IdNameBes,IdUser,Disc,D_date,Mon,IdSanadBed,IdSanadBes,IdSourcePeriod) VALUES(@IdNameBed,@IdNameBes,@IdUser,@Disc,@D_date,@Mon,@IdSanadBed,@IdSanadBes,@IdSourcePeriod);SELECT @@IDENTITY ;", NewConectionBankToTax)
                    Cmd.Parameters.AddWithValue("@IdNameBed", SqlDbType.BigInt).Value = CLng(Dtbl.Rows(0).Item("IdNameBed"))
                    Cmd.Parameters.AddWithValue("@IdNameBes", SqlDbType.BigInt).Value = CLng(Dtbl.Rows(0).Item("IdNameBes"))
                    Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(IsDBNull(Dtbl.Rows(0).Item("IdUser")) OrElse Dtbl.Rows(0).Item("IdUser") = 0, DBNull.Value, Dtbl.Rows(0).Item("IdUser"))
                    Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = Dtbl.Rows(0).Item("Disc")
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = Dtbl.Rows(0).Item("D_date")
                    Cmd.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(Dtbl.Rows(0).Item("Mon"))
                    Cmd.Parameters.AddWithValue("@IdSanadBed", SqlDbType.BigInt).Value = DBNull.Value
                    Cmd.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = DBNull.Value
                    Cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdSanad
                    Cmd.Transaction = Transaction
                    ' The trailing SELECT returns the new identity, which becomes the id used by
                    ' the Moein_Box text and the UPDATE.
                    IdBoxToBox = Cmd.ExecuteScalar()
                End Using
            End If


            ' The first entry goes to the IdNameBed box with T = 0 and the full Mon amount.
            Using Cmd As New SqlClient.SqlCommand("INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)

                Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = Dtbl.Rows(0).Item("D_date")
                ' The text is a fixed prefix, the copy's id, and " - " plus Disc only when Disc is
                ' neither null nor empty; for id 57 and Disc "x" it ends "57 - x", and for an
                ' empty Disc it ends "57".
                Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " صندوق به صندوق بابت سند" & IdBoxToBox & If(Dtbl.Rows(0).Item("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(Dtbl.Rows(0).Item("Disc")), "", " - " & Dtbl.Rows(0).Item("Disc"))
                Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(Dtbl.Rows(0).Item("Mon"))
                Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = CLng(Dtbl.Rows(0).Item("IdNameBed"))
                ' This is the Id_User field of the class, not the row's IdUser; zero becomes NULL.
                Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)

                Cmd.Transaction = Transaction

                IdSanadBed = Cmd.ExecuteScalar

            End Using

            ' This entry mirrors the first one but uses T = 1 and the IdNameBes box, with the same
            ' amount and text.
            Using Cmd As New SqlClient.SqlCommand("INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)

                Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = Dtbl.Rows(0).Item("D_date")
                Cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " صندوق به صندوق بابت سند" & IdBoxToBox & If(Dtbl.Rows(0).Item("Disc") Is DBNull.Value OrElse String.IsNullOrEmpty(Dtbl.Rows(0).Item("Disc")), "", " - " & Dtbl.Rows(0).Item("Disc"))
                Cmd.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(Dtbl.Rows(0).Item("Mon"))
                Cmd.Parameters.AddWithValue("@T", SqlDbType.Int).Value = 1
                Cmd.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = CLng(Dtbl.Rows(0).Item("IdNameBes"))
                Cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(Id_User = 0, DBNull.Value, Id_User)

                Cmd.Transaction = Transaction

                IdSanadBes = Cmd.ExecuteScalar

            End Using


            ' This must follow both inserts, since it stores their identities on the copy found by
            ' IdBoxToBox.
            Using Cmd As New SqlClient.SqlCommand("UPDATE Sanad_BOXTBOX SET IdSanadBed=@IdSanadBed,IdSanadBes=@IdSanadBes WHERE Id=@Id", NewConectionBankToTax)
                Cmd.Parameters.AddWithValue("@IdSanadBed", SqlDbType.BigInt).Value = IdSanadBed
                Cmd.Parameters.AddWithValue("@IdSanadBes", SqlDbType.BigInt).Value = IdSanadBes
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdBoxToBox
                Cmd.Transaction = Transaction
                Cmd.ExecuteNonQuery()
            End Using


            Transaction.Commit()
            ' Set immediately after the commit so the catch never rolls back a finished
            ' transaction.
            Committed = True
            Transaction.Dispose()

            If ConectionBank.State = ConnectionState.Open Then

                ConectionBank.Close()
            End If
            ' This and TraceUser run after the commit, so an exception here returns Success =
            ' False even though the copied data stays committed.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IdBoxToBox, DBNameNewPeriod)

            Call TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "صندوق به صندوق", "جدید", "انتقال سند :" & IdBoxToBox & " بدهکار:" & Dtbl.Rows(0).Item("BoxNameBed") & " بستانکار:" & Dtbl.Rows(0).Item("BoxNameBes") & " مبلغ انتقال:" & Dtbl.Rows(0).Item("Mon"), "")

            Result.Success = True
            Result.ErrorMessage = ""
            Return Result
        Catch ex As Exception
            Result.Success = False
            Result.ErrorMessage = listErorr(ex.ToString(), "BoxToBox")
            ' A rollback happens only while the transaction is still open.
            If Not Committed Then
                Transaction.Rollback()
                Transaction.Dispose()
            End If
            ' Only for InsertType 2, where the target assigned the identity, RESEED_ListSanad is
            ' called, and the message appears only when it returns True.
            If InsertType = 2 Then
                If RESEED_ListSanad(16, "Sanad_BOXTBOX") = True Then
                    MessageBox.Show("شماره سند صندوق به صندوق به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If


            ' ConectionBank is closed on the failure path as well, matching the success path.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return Result

        End Try

    End Function

End Class
