' Copies one charge record from the current database into the database named by DBNameNewPeriod:
' one ListFactorCharge row and all of its KalaFactorCharge line rows. Source rows are read over
' conectionbank, and each read opens and closes that connection. The new-period id of the linked
' invoice is looked up in TransferListToTaxPeriod, and the header and lines are then written in
' one transaction on NewConectionBankToTax. After commit, InsertIntoTransferListToTaxPeriod
' records the old-to-new id mapping and TraceUser logs the action. Any exception rolls back
' uncommitted work, closes both connections and returns a failed TransferResult built from
' ListErorr.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' PrimIdSanad is the source ListFactorCharge ID. InsertType 1 keeps that ID in the target
    ''' table; any other value lets the target assign a new identity. TypeSanad is only passed on to
    ''' the mapping record, and Success reports whether the header and all line rows were committed.
    ''' </summary>
    Public Function InsertFactorCharge(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim Tr_Result As New TransferResult
        Dim NewIdSanad As Long = 0
        Dim TransCharge As SqlClient.SqlTransaction
        Try
            If conectionbank.State <> ConnectionState.Open Then
                conectionbank.Open()
            End If

            ' The target connection is closed first, even if it is already open, so the
            ' transaction below always starts on a freshly opened connection.
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            TransCharge = NewConectionBankToTax.BeginTransaction

            Dim DtFctor As New DataTable
            If conectionbank.State <> ConnectionState.Open Then
                conectionbank.Open()
            End If
            ' PrimIdSanad is a Long, so the concatenation yields a numeric literal. Later code
            ' reads Rows(0), so an ID with no row throws IndexOutOfRangeException, which the Catch
            ' turns into a failed result.
            Using CmdSanad As New SqlClient.SqlCommand("Select * from ListFactorCharge where id=" & PrimIdSanad, conectionbank)
                CmdSanad.CommandTimeout = 0
                DtFctor.Load(CmdSanad.ExecuteReader)
            End Using
            ' conectionbank is closed after each read and reopened before the next, so every query
            ' starts with the State check.
            If conectionbank.State <> ConnectionState.Closed Then conectionbank.Close()

            Dim DtMoneyCharge As New DataTable
            If conectionbank.State <> ConnectionState.Open Then
                conectionbank.Open()
            End If
            Using CmdSanad As New SqlClient.SqlCommand("Select * from KalaFactorCharge where idsanad=" & PrimIdSanad, conectionbank)
                CmdSanad.CommandTimeout = 0
                DtMoneyCharge.Load(CmdSanad.ExecuteReader)
            End Using
            If conectionbank.State <> ConnectionState.Closed Then conectionbank.Close()


            Dim dtIdSanadInCurrentPeriod As New DataTable
            If conectionbank.State <> ConnectionState.Open Then
                conectionbank.Open()
            End If
            ' TypeSanad=0 is fixed here because this looks up the mapping of the linked invoice,
            ' not of the charge itself. The DbNameNewPeriod filter stops transfers into other
            ' periods from matching. Example: invoice IdFactor 57 earlier transferred as 12 gives
            ' IdInNewperiod 12, which becomes the new charge's IdFactor.
            Dim sqlQuery As String = "Select IdInNewperiod  from TransferListToTaxPeriod where TypeSanad=0 and IdInCurrentPeriod="
            Using CmdSanad As New SqlClient.SqlCommand(sqlQuery & "@IdInCurrentPeriod and DbNameNewPeriod=@DbNameNewPeriod", conectionbank)
                CmdSanad.Parameters.AddWithValue("@IdInCurrentPeriod", DtFctor.Rows(0)("IdFactor"))
                CmdSanad.Parameters.AddWithValue("@DbNameNewPeriod", DBNameNewPeriod)
                CmdSanad.CommandTimeout = 0
                dtIdSanadInCurrentPeriod.Load(CmdSanad.ExecuteReader)
            End Using
            If conectionbank.State <> ConnectionState.Closed Then conectionbank.Close()
            ' If the linked invoice has no mapping for this period, the user is told, the empty
            ' transaction is committed, the target connection is closed and nothing is written.
            If dtIdSanadInCurrentPeriod.Rows.Count = 0 Then
                MessageBox.Show("فاکتور خرید شماره " & DtFctor.Rows(0)("IDFactor") & " مرتبط با این هزینه انتقال داده نشده است ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TransCharge.Commit()
                TransCharge.Dispose()
                If NewConectionBankToTax.State = ConnectionState.Open Then
                    NewConectionBankToTax.Close()
                End If
                ' Exit Function leaves without Return Tr_Result, so this path yields the
                ' function's default value, Nothing.
                Exit Function
            End If
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If


            TransCharge = NewConectionBankToTax.BeginTransaction
            ' The IDENTITY_INSERT statements name the table through DBNameNewPeriod, but the
            ' INSERT itself is unqualified and resolves in the connection's current database. Both
            ' must therefore refer to the same database.
            If InsertType = 1 Then
                Using cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListFactorCharge ON;" & "INSERT INTO  ListFactorCharge (ID,D_date,IdFactor,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad,IdBankHavaleh,DiscHavaleh,IdSanadLend,DiscDisC,DiscCash,DiscSellChk,DiscChk,IdBox,IdBoxMoein,IdBanKMoein,DiscLend,FollowUpIdHavale,IdSourcePeriod) VALUES(@ID,@D_date,@IdFactor,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@IdBankHavaleh,@DiscHavaleh,@IdSanadLend,@DiscDisC,@DiscCash,@DiscSellChk,@DiscChk,@IdBox,@IdBoxMoein,@IdBanKMoein,@DiscLend,@FollowUpIdHavale,@IdSourcePeriod);SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ListFactorCharge OFF;", NewConectionBankToTax)
                    ' Each AddWithValue stores the SqlDbType enum as the parameter's initial
                    ' value, and .Value then replaces it. The parameter type therefore follows the
                    ' copied column value, not the SqlDbType given.
                    cmd.Parameters.AddWithValue("@ID", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("ID")
                    cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("D_date")
                    cmd.Parameters.AddWithValue("@IdFactor", SqlDbType.BigInt).Value = dtIdSanadInCurrentPeriod.Rows(0)("IdInNewperiod")
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = DtFctor.Rows(0)("IdUser")
                    cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("Disc")
                    cmd.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = DtFctor.Rows(0)("Activ")
                    cmd.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = DtFctor.Rows(0)("Discount")
                    cmd.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = DtFctor.Rows(0)("Cash")
                    cmd.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = DtFctor.Rows(0)("MonHavaleh")
                    cmd.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = DtFctor.Rows(0)("MonSellChk")
                    cmd.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = DtFctor.Rows(0)("MonPayChk")
                    cmd.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = DtFctor.Rows(0)("Lend")
                    cmd.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = DtFctor.Rows(0)("EditFlag")
                    cmd.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("Sanad")
                    ' DBNull values in the source row pass through unchanged, and SqlClient sends
                    ' DBNull as SQL NULL. Unwrapped columns such as Disc carry DBNull the same
                    ' way.
                    cmd.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBankHavaleh") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBankHavaleh"))
                    cmd.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscHavaleh")
                    cmd.Parameters.AddWithValue("@DiscDisC", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscDisC")
                    cmd.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscCash")
                    cmd.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscSellChk")
                    cmd.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscChk")
                    cmd.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscLend")
                    cmd.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("FollowUpIdHavale")
                    cmd.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdSanadLend") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdSanadLend"))
                    cmd.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBoxMoein") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBoxMoein"))
                    cmd.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBox") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBox"))
                    cmd.Parameters.AddWithValue("@IdBanKMoein", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBanKMoein") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBanKMoein"))
                    ' IdSourcePeriod stores the source ID, so the copied row points back to the
                    ' row it came from in both branches.
                    cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = DtFctor.Rows(0)("ID")
                    cmd.Transaction = TransCharge
                    cmd.ExecuteNonQuery()
                End Using
                ' The header was read by id=PrimIdSanad and inserted with that same ID, so the new
                ' ID equals the old one, for example 345 stays 345.
                NewIdSanad = PrimIdSanad

            Else
                ' No ID column is sent here, so the target assigns one. SELECT @@IDENTITY returns
                ' it as a numeric value, which CLng converts into NewIdSanad for the line rows.
                Using cmd As New SqlClient.SqlCommand("INSERT INTO  ListFactorCharge (D_date,IdFactor,IdUser,Disc,Activ,Discount,Cash,MonHavaleh,MonSellChk,MonPayChk,Lend,EditFlag,Sanad ,IdBankHavaleh,DiscHavaleh,IdSanadLend,DiscDisC,DiscCash,DiscSellChk,DiscChk,IdBox,IdBoxMoein,IdBanKMoein,DiscLend,FollowUpIdHavale,IdSourcePeriod) VALUES(@D_date,@IdFactor,@IdUser,@Disc,@Activ,@Discount,@Cash,@MonHavaleh,@MonSellChk,@MonPayChk,@Lend,@EditFlag,@Sanad,@IdBankHavaleh,@DiscHavaleh,@IdSanadLend,@DiscDisC,@DiscCash,@DiscSellChk,@DiscChk,@IdBox,@IdBoxMoein,@IdBanKMoein,@DiscLend,@FollowUpIdHavale,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                    cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("D_date")
                    cmd.Parameters.AddWithValue("@IdFactor", SqlDbType.BigInt).Value = dtIdSanadInCurrentPeriod.Rows(0)("IdInNewperiod")
                    cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = DtFctor.Rows(0)("IdUser")
                    cmd.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("Disc")
                    cmd.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = DtFctor.Rows(0)("Activ")
                    cmd.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = DtFctor.Rows(0)("Discount")
                    cmd.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = DtFctor.Rows(0)("Cash")
                    cmd.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = DtFctor.Rows(0)("MonHavaleh")
                    cmd.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = DtFctor.Rows(0)("MonSellChk")
                    cmd.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = DtFctor.Rows(0)("MonPayChk")
                    cmd.Parameters.AddWithValue("@Lend", SqlDbType.BigInt).Value = DtFctor.Rows(0)("Lend")
                    cmd.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = DtFctor.Rows(0)("EditFlag")
                    cmd.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("Sanad")
                    cmd.Parameters.AddWithValue("@IdBankHavaleh", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBankHavaleh") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBankHavaleh"))
                    cmd.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscHavaleh")
                    cmd.Parameters.AddWithValue("@DiscDisC", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscDisC")
                    cmd.Parameters.AddWithValue("@DiscCash", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscCash")
                    cmd.Parameters.AddWithValue("@DiscSellChk", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscSellChk")
                    cmd.Parameters.AddWithValue("@DiscChk", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscChk")
                    cmd.Parameters.AddWithValue("@DiscLend", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("DiscLend")
                    cmd.Parameters.AddWithValue("@FollowUpIdHavale", SqlDbType.NVarChar).Value = DtFctor.Rows(0)("FollowUpIdHavale")
                    cmd.Parameters.AddWithValue("@IdSanadLend", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdSanadLend") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdSanadLend"))
                    cmd.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBoxMoein") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBoxMoein"))
                    cmd.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBox") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBox"))
                    cmd.Parameters.AddWithValue("@IdBanKMoein", SqlDbType.BigInt).Value = If(DtFctor.Rows(0)("IdBanKMoein") Is DBNull.Value, DBNull.Value, DtFctor.Rows(0)("IdBanKMoein"))
                    cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = DtFctor.Rows(0)("ID")
                    cmd.Transaction = TransCharge
                    NewIdSanad = CLng(cmd.ExecuteScalar)
                End Using
            End If
            ' One command is reused for every line row. Parameters.Clear at the end of each pass
            ' stops the next AddWithValue calls from adding duplicate parameter names.
            Using cmd4 As New SqlClient.SqlCommand("INSERT INTO KalaFactorCharge (IdSanad,IdCharge,Mon,CDisc) VALUES(@IdSanad,@IdCharge,@Mon,@CDisc)", NewConectionBankToTax)
                Dim i As Integer
                For i = 0 To DtMoneyCharge.Rows.Count - 1
                    ' Every line row is tied to NewIdSanad, the target header ID, not to the
                    ' source idsanad; the two differ whenever InsertType is not 1.
                    cmd4.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = NewIdSanad
                    cmd4.Parameters.AddWithValue("@IdCharge", SqlDbType.BigInt).Value = DtMoneyCharge.Rows(i)("IdCharge")
                    cmd4.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = DtMoneyCharge.Rows(i)("Mon")
                    cmd4.Parameters.AddWithValue("@CDisc", SqlDbType.NVarChar).Value = DtMoneyCharge.Rows(i)("CDisc")
                    cmd4.Transaction = TransCharge
                    cmd4.ExecuteNonQuery()
                    cmd4.Parameters.Clear()
                Next
            End Using
            ' The header and all line rows become visible together here. Everything after this
            ' point runs outside the transaction, so a later failure leaves these rows committed.
            TransCharge.Commit()
            TransCharge.Dispose()
            If NewConectionBankToTax.State = ConnectionState.Open Then
                NewConectionBankToTax.Close()
            End If

            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, NewIdSanad, DBNameNewPeriod)

            ' Logs the transfer for the current user with the new ID appended to the text.
            TraceUser(id_user, GetDate(0), Date.Now.ToLongTimeString, "هزینه فاکتور خرید", "انتقال", " :" & NewIdSanad, "")
            Tr_Result.Success = True
            Tr_Result.ErrorMessage = ""
            Return Tr_Result
        Catch ex As Exception
            Tr_Result.Success = False
            Tr_Result.ErrorMessage = ListErorr(ex.ToString, "FactorCharge")
            ' After Commit or Rollback a SqlTransaction's Connection is Nothing. Rollback is
            ' therefore skipped when the failure came after the commit, for example in
            ' InsertIntoTransferListToTaxPeriod or TraceUser.
            If TransCharge IsNot Nothing AndAlso TransCharge.Connection IsNot Nothing Then
                TransCharge.Rollback()
            End If
            If TransCharge IsNot Nothing Then TransCharge.Dispose()
            ' Only InsertType 2 triggers RESEED_ListSanad for ListFactorCharge; other values
            ' besides 1 do not. The message is shown only when that call returns True.
            If InsertType = 2 Then
                If RESEED_ListSanad(9, "ListFactorCharge") = True Then
                    MessageBox.Show("شماره سند هزینه فاکتور خرید به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Both connections are closed so the next call's State checks start from a closed
            ' connection, whichever step threw.
            If conectionbank.State = ConnectionState.Open Then conectionbank.Close()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If
            Return Tr_Result

        End Try
    End Function


End Class
