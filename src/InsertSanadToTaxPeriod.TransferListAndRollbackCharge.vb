' Records and undoes transfers of entries into a tax-period database. Two helpers add a
' TransferListToTaxPeriod row linking an entry's id in the current period to its id in the
' destination database, and one of them also writes a user trace. RoolBackCharge deletes a
' transferred charge and its ledger rows from the destination database inside one transaction. For
' factor charges it then rolls back the linked factor, and it finally drops the transfer-list
' entry. Every method shares ConectionBank, opening it when needed and closing it before
' returning, on success and on failure.
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' Maps the numeric SanadType to a title used only in the trace message, inserts the
    ''' transfer-list row, then calls TraceUser. SanadType arrives as a string and is compared
    ''' numerically, so a non-numeric value throws. Any exception is caught here, the connection is
    ''' closed and the method returns normally, so callers see no failure. A code matching no branch
    ''' leaves the title empty.
    ''' </summary>
    Private Sub NewInsertIntoTransferListToTaxPeriod(ByVal SanadType As String, ByVal IdSanad As String, ByVal NewIdSanad As String, ByVal DbName As String, ByVal TypeDestination As Integer)
        Try
            Dim MyTitr As String = ""
            If SanadType = 13 Then
                MyTitr = "سرمایه"
            ElseIf SanadType = 14 Then
                MyTitr = "اموال"
            ElseIf SanadType = 15 Then
                MyTitr = "درآمد"
            ElseIf SanadType = 16 Then
                MyTitr = "صندوق به صندوق"
            ElseIf SanadType = 17 Then
                MyTitr = "بانک به بانک"
            ElseIf SanadType = 17 Or SanadType = 18 Or SanadType = 19 Then
                MyTitr = "انتقالات بانک و صندوق"
            ElseIf SanadType = 20 Or SanadType = 21 Then
                MyTitr = "اضافات و کسورات صندوق"
            ElseIf SanadType = 22 Or SanadType = 23 Then
                MyTitr = "اضافات و کسورات بانک"
            ElseIf SanadType = 24 Then
                MyTitr = "طرف‌حساب به طرف‌حساب"
            ElseIf SanadType = 9 Then
                MyTitr = "هزینه فاکتور‌ خرید"
            ElseIf SanadType = 10 Then
                MyTitr = "سایر هزینه‌ها"
            ElseIf SanadType = 11 Or SanadType = 12 Then
                MyTitr = "دریافت و پرداخت"
            ElseIf SanadType >= 0 And SanadType <= 8 Then
                If SanadType = 0 Then
                    MyTitr = "فاکتور خرید"
                ElseIf SanadType = 1 Then
                    MyTitr = "فاکتور برگشت‌ از ‌خرید"
                ElseIf SanadType = 2 Then
                    MyTitr = "فاکتور خرید امانی"
                ElseIf SanadType = 3 Then
                    MyTitr = "فاکتور فروش"
                ElseIf SanadType = 4 Then
                    MyTitr = "فاکتور برگشت از فروش"
                ElseIf SanadType = 5 Then
                    MyTitr = "فاکتور فروش امانی"
                ElseIf SanadType = 6 Then
                    MyTitr = "فاکتور ضایعات "
                ElseIf SanadType = 7 Then
                    MyTitr = "پیش فاکتور فروش"
                ElseIf SanadType = 8 Then
                    MyTitr = "فاکتور خدمات"
                End If
            ElseIf SanadType = 25 Then
                MyTitr = "اصلاحیه طرف حساب"
            ElseIf SanadType = 26 Then
                MyTitr = "اسناد حسابداری"
            ElseIf SanadType = 27 Then
                MyTitr = "پیش فاکتور خرید"
            ElseIf SanadType = 28 Then
                MyTitr = "پیش فاکتور برگشت از فروش"
            ElseIf SanadType = 29 Then
                MyTitr = "رسید تامین"
            ElseIf SanadType = 30 Then
                MyTitr = "خروجی فاکتور"
            End If

            ' ConectionBank is shared state: it is opened only if it is not already open, and it
            ' is closed again after the trace call.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' IPAddress is filled by a subquery that takes the first row of TransferToTaxSetting,
            ' so its value comes from the database rather than from the caller. If that table is
            ' empty the column gets NULL.
            Using cmd As SqlCommand = New SqlCommand("Insert into  TransferListToTaxPeriod(IdInCurrentPeriod ,IdInNewperiod,TypeSanad ,D_Date ,IdUser ,DbNameNewPeriod,IPAddress,TypeDestination) VALUES(@IdInCurrentPeriod ,@IdInNewperiod,@TypeSanad ,@D_Date ,@IdUser ,@DbNameNewPeriod,(select Top 1 IpAddress from TransferToTaxSetting),@TypeDestination) ", ConectionBank)
                ' The SqlDbType passed to AddWithValue is only an initial value, and the
                ' assignment to Value replaces it.
                cmd.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.BigInt).Value = IdSanad
                cmd.Parameters.AddWithValue("@IdInNewperiod", SqlDbType.BigInt).Value = NewIdSanad
                cmd.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                cmd.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = GetDate(0)
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                cmd.Parameters.AddWithValue("@DbNameNewPeriod", SqlDbType.NVarChar).Value = DbName
                ' -1 stands for no destination type and stores NULL. CObj gives both branches of
                ' If the Object type so DBNull.Value and the integer can share one expression.
                cmd.Parameters.AddWithValue("@TypeDestination", SqlDbType.BigInt).Value = If(TypeDestination = -1, DBNull.Value, CObj(TypeDestination))
                cmd.ExecuteNonQuery()
            End Using
            ' The trace is written only after the insert succeeds, and its description carries
            ' both the current-period id and the destination id.
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString(), "انتقال به دوره مالیاتی", MyTitr, " شماره سند در دوره جاری : " & IdSanad & "  شماره سند در دوره مقصد :  " & NewIdSanad, "")
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same insert but without TypeDestination and without a trace entry. Unlike the
    ''' method above, it rethrows after closing the connection, so a failed insert reaches the
    ''' caller.
    ''' </summary>
    Private Sub InsertIntoTransferListToTaxPeriod(ByVal SanadType As String, ByVal PreIdSanad As Int64, ByVal NewIdSanad As Int64, ByVal DbName As String)
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using cmd As SqlCommand = New SqlCommand("Insert into  TransferListToTaxPeriod(IdInCurrentPeriod ,IdInNewperiod,TypeSanad ,D_Date ,IdUser ,DbNameNewPeriod,IPAddress) VALUES(@IdInCurrentPeriod ,@IdInNewperiod,@TypeSanad ,@D_Date ,@IdUser ,@DbNameNewPeriod,(select Top 1 IpAddress from TransferToTaxSetting)) ", ConectionBank)
                cmd.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.BigInt).Value = PreIdSanad
                cmd.Parameters.AddWithValue("@IdInNewperiod", SqlDbType.BigInt).Value = NewIdSanad
                cmd.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                cmd.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = GetDate(0)
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                cmd.Parameters.AddWithValue("@DbNameNewPeriod", SqlDbType.NVarChar).Value = DbName
                cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Undoes a transferred charge. First it deletes the charge's rows from the destination
    ''' database in one CommittableTransaction. For StateCharge 0 it then rolls back the linked
    ''' factor through RoolBackFactor, and it removes the transfer-list row only if that succeeds.
    ''' Returns 1 on success, or 0 on any exception or when RoolBackFactor returns 0. No return type
    ''' is declared, so the result is an Object.
    ''' </summary>
    Public Function RoolBackCharge(PrimIdSanad As Int64, DBNameNewPeriod As String, OldDbname As String, StateCharge As Integer, TypeSanad As String)
        Dim CommittableTx As New CommittableTransaction
        ' Committed keeps the catch block from rolling back a transaction that has already
        ' committed, since later steps can still throw.
        Dim Committed As Boolean = False
        Try
            Dim TblListChargeInNewPeriod As String = ""
            Dim TblKalaChargeInNewPeriod As String = ""
            Dim tblListCharge As String = ""
            Dim tblKalaCharge As String = ""
            ' StateCharge 0 selects the factor-charge tables and any other value selects the
            ' other-charge tables. The same test picks the moein_people type deleted below.
            If StateCharge = 0 Then
                TblListChargeInNewPeriod = "ListFactorCharge"
                TblKalaChargeInNewPeriod = "KalaFactorCharge"
                tblListCharge = " [Id],[IdFactor] ,[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] "
                tblKalaCharge = " [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc] "
            Else
                TblListChargeInNewPeriod = "ListOtherCharge"
                TblKalaChargeInNewPeriod = "KalaOtherCharge"
                tblListCharge = " [Id],[D_date] ,[IdName] ,[IdUser] ,[Disc] ,[Activ] ,[Discount] ,[Cash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[Lend] ,[IdSanadLend] ,[EditFlag] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBoxMoein] ,[IdBanKMoein] ,[DiscLend] ,[Sanad] ,[D_date2]  ,[FollowUpIdHavale] "
                tblKalaCharge = " [Id],[IdSanad] ,[IdCharge] ,[Mon] ,[CDisc]"

            End If
            Dim IdBoxMoein As Int64 = 0
            Dim IdBanKMoein As Int64 = 0
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Enlisting puts every command below on this connection into CommittableTx, so the
            ' deletes commit or roll back together.
            ConectionBank.EnlistTransaction(CommittableTx)

            ' The ledger ids are read before the header row is deleted, because the row holding
            ' them is gone afterwards. The select names the table without a database prefix, so it
            ' reads from the connection's current database. A NULL column gives 0 through isnull,
            ' and a missing row also converts to 0.
            Using cmd As SqlCommand = New SqlCommand("select isnull(idboxmoein,0) from " & TblListChargeInNewPeriod & " where id=@PrimIdSanad", ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBoxMoein = cmd.ExecuteScalar
            End Using
            Using cmd As SqlCommand = New SqlCommand("select isnull(IdBanKMoein,0) from " & TblListChargeInNewPeriod & " where id=@PrimIdSanad", ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                IdBanKMoein = cmd.ExecuteScalar
            End Using

            ' Line rows keyed by IdSanad are removed before the header row keyed by Id. Database
            ' and table names are concatenated into the SQL text, so DBNameNewPeriod must be a
            ' valid database name.
            Using cmd As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo." & TblKalaChargeInNewPeriod & " where IdSanad=@PrimIdSanad", ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo." & TblListChargeInNewPeriod & " where Id=@PrimIdSanad", ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.ExecuteNonQuery()
            End Using

            ' Removes the cash ledger row whose id was read above. With IdBoxMoein 0 it can only
            ' match a row whose id is 0.
            Using cmd As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_box where id=@IdBoxMoein", ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_bank where id=@IdBanKMoein", ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.Parameters.AddWithValue("@IdBanKMoein", SqlDbType.NVarChar).Value = IdBanKMoein
                cmd.ExecuteNonQuery()
            End Using

            ' Person-ledger rows are matched by the charge id in number_type and by a type of 17
            ' for factor charges or 16 otherwise. For example, StateCharge 1 deletes rows with
            ' type 16.
            Using cmd As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.moein_people where number_type=@PrimIdSanad and type=" & If(StateCharge = 0, "17", "16"), ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.ExecuteNonQuery()
            End Using
            ' After the commit the deletes are permanent, and nothing later undoes them if the
            ' factor rollback fails.
            CommittableTx.Commit()
            Committed = True
            CommittableTx.Dispose()

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Res starts at 1, so other-charge rollbacks go straight to removing the transfer-list
            ' entry.
            Dim Res As Integer = 1

            If StateCharge = 0 Then
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                Dim IdFactor As Int64 = 0
                ' The factor id is read outside the transaction from ListFactorCharge in the
                ' connection's current database, after the destination copy was deleted.
                Using cmd As SqlCommand = New SqlCommand("select IdFactor from ListFactorCharge where Id=@Id", ConectionBank)
                    cmd.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = PrimIdSanad
                    IdFactor = cmd.ExecuteScalar
                End Using
                ' A 0 result from RoolBackFactor stops the method before the transfer list is
                ' touched.
                Res = RoolBackFactor(IdFactor, 0, DBNameNewPeriod, OldDbname, "0")

                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End If
            If Res = 0 Then
                Return 0
            End If


            ' The transfer-list row is removed last, only after the deletes and any factor
            ' rollback have succeeded.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Rollback runs only if the exception came before Commit. In either case the
            ' connection is then closed and 0 is returned.
            If Not Committed Then
                CommittableTx.Rollback()
                CommittableTx.Dispose()
            End If

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return 0
        End Try
    End Function

End Class
