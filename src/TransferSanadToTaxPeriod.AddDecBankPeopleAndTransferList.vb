' Copies a bank add/deduct voucher or a person-to-person voucher from one period database into
' another, and undoes that copy, then records or removes the move in a transfer list. Each Send
' method copies the ledger rows and voucher rows with their original ids inside one SqlTransaction
' on the shared NewConectionBankToTax connection. Each RoolBack method deletes the same rows
' inside a CommittableTransaction. Only after the commit do they call the bookkeeping helpers,
' which use the separate ConectionBank connection, write a trace entry and catch their own errors.
' Each public method returns 1 on success and 0 after a caught exception, closing the connection
' either way.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class TransferSanadToTaxPeriod

#Region " RoolBackAddDecBank"
    ''' <summary>
    ''' Removes a bank add/deduct voucher and its bank ledger row from the target period database,
    ''' the reverse of SendAddDecBank, and then drops its transfer-list entry. OldDbname is not used
    ''' here.
    ''' </summary>
    Public Function RoolBackAddDecBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        ' The transaction is created before the Try so that the Catch can roll it back even when
        ' opening the connection fails.
        Dim scope As New CommittableTransaction

        Try
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Open()
            End If
            ' Enlisting needs an open connection, so it comes after the Open check. Both deletes
            ' then run under this transaction.
            PublicFunction.NewConectionBankToTax.EnlistTransaction(scope)
            ' The database name is concatenated into the statement text because a database name
            ' cannot be passed as a parameter. The voucher id is passed as a parameter.
            Using cmd As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Sanad_AddDecBank where idsanadbank=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                ' The SqlDbType argument becomes the parameter's first value, and the same line
                ' then replaces it with the id.
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.ExecuteNonQuery()
            End Using
            Using cmd1 As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_Bank where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                cmd1.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd1.ExecuteNonQuery()
            End Using
            ' The deletes are committed before the connection is closed. Closing an enlisted
            ' connection first would leave the outcome to the transaction object alone.
            scope.Commit()
            scope.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            ' This runs after the commit, on another connection and outside the transaction. Its
            ' errors are caught inside it, so the method still returns 1 when it fails.
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Undoes any delete that already ran. For example, if the voucher delete succeeded and
            ' the ledger delete threw, the voucher row comes back.
            scope.Rollback()
            scope.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region " SendAddDecBank"
    ''' <summary>
    ''' Copies the bank ledger row with Id = PrimIdSanad and the vouchers whose IDsanadBank equals
    ''' it from OldDbname into DBNameNewPeriod. Both copies commit or roll back together, and then
    ''' the method records the transfer.
    ''' </summary>
    Public Function SendAddDecBank(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
            PublicFunction.NewConectionBankToTax.Open()
        End If
        ' Open and BeginTransaction sit outside the Try. A failure here reaches the caller as an
        ' exception instead of a return value of 0.
        Dim myTrans As SqlTransaction = PublicFunction.NewConectionBankToTax.BeginTransaction
        Try
            ' IDENTITY_INSERT keeps the source Id, so the row has the same number in both periods.
            ' SQL Server allows only one table per session to have it ON, which is why each
            ' statement turns it OFF before the next table turns it ON. The ledger row is matched
            ' directly on the bank voucher id.
            Using cmd As SqlCommand = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank ON;insert into " & DBNameNewPeriod & ".dbo.Moein_Bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) " & _
                " Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.Moein_Bank where Id=@PrimIdSanad;" & _
                "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_Bank OFF;", PublicFunction.NewConectionBankToTax)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                ' SqlClient refuses to run a command on a connection with a pending local
                ' transaction unless that transaction is assigned to the command. Each command
                ' therefore sets it explicitly.
                cmd.Transaction = myTrans
                Dim exe As Integer = cmd.ExecuteNonQuery()
            End Using
            ' Vouchers are matched on IDsanadBank, the same number used for the ledger row, so the
            ' ledger Id and the voucher's IDsanadBank stay equal in the new period.
            Using cmd1 As SqlCommand = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBank ON;insert into " & DBNameNewPeriod & ".dbo.Sanad_AddDecBank([Id],[IdBank] ,[Mon] ,[D_Date] ,[Disc] ,[Flag] ,[IdUser] ,[IDsanadBank] ,[D_date2]) " & _
                "Select [Id],[IdBank] ,[Mon] ,[D_Date] ,[Disc] ,[Flag] ,[IdUser] ,[IDsanadBank] ,[D_date2] From " & OldDbname & ".dbo.Sanad_AddDecBank where idsanadbank=@PrimIdSanad;" & _
                "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBank OFF;", PublicFunction.NewConectionBankToTax)
                cmd1.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd1.Transaction = myTrans
                Dim exe1 As Integer = cmd1.ExecuteNonQuery()
            End Using
            ' The transaction is committed only after both inserts succeed. If the second insert
            ' throws, the first insert is rolled back in the Catch.
            myTrans.Commit()
            myTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            ' The same id is recorded for both periods because IDENTITY_INSERT kept the source Id.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' Undoes whichever insert already ran, so the target never holds a ledger row without
            ' its voucher.
            myTrans.Rollback()
            myTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region " RoolBackPeopleToPeople"
    ''' <summary>
    ''' Reverse of SendPeopleToPeople. It deletes the person-to-person voucher with Id = PrimIdSanad
    ''' and the person ledger rows that point at it, then drops the transfer-list entry.
    ''' </summary>
    Public Function RoolBackPeopleToPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim scope As New CommittableTransaction

        Try
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Open()
            End If
            PublicFunction.NewConectionBankToTax.EnlistTransaction(scope)
            Using cmd As SqlCommand = New SqlCommand("" & _
            "DELETE " & DBNameNewPeriod & ".dbo.Sanad_PTP where Id=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.ExecuteNonQuery()
            End Using
            ' The ledger rows are selected by Type 13 and Number_Type = voucher id, the same
            ' filter SendPeopleToPeople copies with. Rows of other types that have the same number
            ' are left alone.
            Using cmd1 As SqlCommand = New SqlCommand("DELETE " & DBNameNewPeriod & ".dbo.Moein_People where [Type]=13 and Number_Type=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                cmd1.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd1.ExecuteNonQuery()
            End Using
            ' Commit comes before closing the connection and before the transfer-list cleanup,
            ' which runs outside this transaction.
            scope.Commit()
            scope.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            DeleteFromTransferList(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            scope.Rollback()
            scope.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region " SendPeopleToPeople"
    ''' <summary>
    ''' Copies the person ledger rows of Type 13 that belong to the voucher, then the Sanad_PTP
    ''' voucher itself, from OldDbname into DBNameNewPeriod in one transaction. Afterwards it
    ''' records the transfer.
    ''' </summary>
    Public Function SendPeopleToPeople(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
            PublicFunction.NewConectionBankToTax.Open()
        End If
        Dim myTrans As SqlTransaction = PublicFunction.NewConectionBankToTax.BeginTransaction
        Try
            ' IDENTITY_INSERT is switched ON and OFF inside the same batch, so the next table can
            ' use it on this session. Several ledger rows can match, and each keeps its own source
            ' Id.
            Using cmd As SqlCommand = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People ON;insert into " & _
            "" & DBNameNewPeriod & ".dbo.Moein_People([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2]) " & _
                "Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] From " & OldDbname & ".dbo.Moein_People where [Type]=13 and Number_Type=@PrimIdSanad;" & _
            "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People OFF;", PublicFunction.NewConectionBankToTax)
                cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd.Transaction = myTrans
                Dim exe As Integer = cmd.ExecuteNonQuery()
            End Using
            ' The voucher is matched on its own Id, while its ledger rows were matched through
            ' Number_Type. Both use the same PrimIdSanad.
            Using cmd1 As SqlCommand = New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_PTP ON;insert into " & DBNameNewPeriod & ".dbo.Sanad_PTP([Id],[IdNameBed] ,[IdNameBes] ,[IdUser] ,[Disc] ,[D_date] ,[Mon] ,[IdSanadBed] ,[IdSanadBes] ,[D_date2]) " & _
            "Select [Id],[IdNameBed] ,[IdNameBes] ,[IdUser] ,[Disc] ,[D_date] ,[Mon] ,[IdSanadBed] ,[IdSanadBes] ,[D_date2] From " & OldDbname & ".dbo.Sanad_PTP where Id=@PrimIdSanad;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_PTP OFF;", PublicFunction.NewConectionBankToTax)
                cmd1.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                cmd1.Transaction = myTrans
                Dim exe1 As Integer = cmd1.ExecuteNonQuery()
            End Using
            myTrans.Commit()
            myTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            ' The transfer-list row is written after the commit, so a failed copy leaves no list
            ' entry. A failure in the list write does not undo the copy.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            myTrans.Rollback()
            myTrans.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return 0
        End Try
    End Function
#End Region

#Region " DeleteFromTransferList"
    ''' <summary>
    ''' Removes the transfer-list row for a voucher that was rolled back. It also deletes the
    ''' double-entry rows filed under that type and id, and writes a trace entry that names the
    ''' voucher type.
    ''' </summary>
    Private Sub DeleteFromTransferList(ByVal SanadType As String, ByVal IdSanad As String, ByVal DbName As String)
        Try
            Dim SanadTypeName As String = ""
            ' SanadType is a String compared with numbers, so Visual Basic converts it for each
            ' comparison. A non-numeric code throws, and the Catch closes the connection and
            ' swallows the error.
            If SanadType = 13 Then
                SanadTypeName = "سرمایه"
            ElseIf SanadType = 14 Then
                SanadTypeName = "اموال"
            ElseIf SanadType = 15 Then
                SanadTypeName = "درآمد"
            ElseIf SanadType = 16 Then
                SanadTypeName = "صندوق به صندوق"
            ElseIf SanadType = 17 Then
                SanadTypeName = "بانک به بانک"
            ElseIf SanadType = 17 Or SanadType = 18 Or SanadType = 19 Then
                SanadTypeName = "انتقالات بانک و صندوق"
            ElseIf SanadType = 20 Or SanadType = 21 Then
                SanadTypeName = "اضافات و کسورات صندوق"
            ElseIf SanadType = 22 Or SanadType = 23 Then
                SanadTypeName = "اضافات و کسورات بانک"
            ElseIf SanadType = 24 Then
                SanadTypeName = "طرف‌حساب به طرف‌حساب"
            ElseIf SanadType = 9 Then
                SanadTypeName = "هزینه فاکتور‌ خرید"
            ElseIf SanadType = 10 Then
                SanadTypeName = "سایر هزینه‌ها"
            ElseIf SanadType = 11 Or SanadType = 12 Then
                SanadTypeName = "دریافت و پرداخت"
            ElseIf SanadType >= 0 And SanadType <= 8 Then
                If SanadType = 0 Then
                    SanadTypeName = "فاکتور خرید"
                ElseIf SanadType = 1 Then
                    SanadTypeName = "فاکتور برگشت‌ از ‌خرید"
                ElseIf SanadType = 2 Then
                    SanadTypeName = "فاکتور خرید امانی"
                ElseIf SanadType = 3 Then
                    SanadTypeName = "فاکتور فروش"
                ElseIf SanadType = 4 Then
                    SanadTypeName = "فاکتور برگشت از فروش"
                ElseIf SanadType = 5 Then
                    SanadTypeName = "فاکتور فروش امانی"
                ElseIf SanadType = 6 Then
                    SanadTypeName = "فاکتور ضایعات "
                ElseIf SanadType = 7 Then
                    SanadTypeName = "پیش فاکتور فروش"
                ElseIf SanadType = 8 Then
                    SanadTypeName = "فاکتور خدمات"
                End If
            ElseIf SanadType = 25 Then
                SanadTypeName = "اصلاحیه طرف حساب"
            ElseIf SanadType = 26 Then
                SanadTypeName = "اسناد حسابداری"
            ElseIf SanadType = 27 Then
                SanadTypeName = "پیش فاکتور خرید"
            ElseIf SanadType = 28 Then
                SanadTypeName = "پیش فاکتور برگشت از خرید"
            ElseIf SanadType = 29 Then
                SanadTypeName = "رسید تامین کالا"
            ElseIf SanadType = 30 Then
                SanadTypeName = "خروجی فاکتور"
            End If
            ' The type name is worked out before the connection opens, because the name is only
            ' needed for the trace entry.
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            Dim IdInCurrentPeriod As Long = 0
            Using cmd As SqlCommand = New SqlCommand("select IdInCurrentPeriod  from TransferListToTaxPeriod where IdInNewperiod=@IdInNewperiod and TypeSanad=@TypeSanad and DbNameNewPeriod=@DbNameNewPeriod ", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@IdInNewperiod", SqlDbType.BigInt).Value = IdSanad
                cmd.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                cmd.Parameters.AddWithValue("@DbNameNewPeriod", SqlDbType.BigInt).Value = DbName
                ' The source-period id is read before its row is deleted, for use in the trace
                ' message. If no row matches, ExecuteScalar returns Nothing and CLng turns it into
                ' 0, so the trace shows 0.
                IdInCurrentPeriod = CLng(cmd.ExecuteScalar())
            End Using
            ' The transfer row is matched on the target id, the type and the target database name.
            ' The database name keeps transfers of the same voucher to different periods apart.
            Using cmd1 As SqlCommand = New SqlCommand("Delete  TransferListToTaxPeriod where IdInNewperiod=@IdInNewperiod and TypeSanad=@TypeSanad and DbNameNewPeriod=@DbNameNewPeriod ", PublicFunction.ConectionBank)
                cmd1.Parameters.AddWithValue("@IdInNewperiod", SqlDbType.BigInt).Value = IdSanad
                cmd1.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                cmd1.Parameters.AddWithValue("@DbNameNewPeriod", SqlDbType.BigInt).Value = DbName
                cmd1.ExecuteNonQuery()
            End Using
            ' Item rows are deleted before their list rows because the item delete finds its
            ' targets through ListsanadDouble. Deleting the lists first would leave the items
            ' behind. Only rows with Insert_type 1 whose Turning equals the voucher id are
            ' removed.
            Using cmd2 As SqlCommand = New SqlCommand("Delete ItemSanadDouble where IdListSanad in (Select IdManualSanad from ListsanadDouble where Insert_type=1 and SanadType=@TypeSanad and Turning=@IdTurning); Delete ListsanadDouble where Insert_type=1 and SanadType=@TypeSanad and Turning=@IdTurning;", PublicFunction.ConectionBank)
                cmd2.Parameters.AddWithValue("@IdTurning", SqlDbType.BigInt).Value = IdSanad
                cmd2.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                cmd2.ExecuteNonQuery()
            End Using
            ' The trace records the date from GetDate(0), the current time, the type name, and the
            ' ids in both periods.
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), DateTime.Now.ToLongTimeString(), "حذف از دوره مالیاتی", SanadTypeName, " شماره سند در دوره مبدا: " & IdInCurrentPeriod & "  شماره سند در دوره مقصد  : " & IdSanad, "")
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        Catch ex As Exception
            ' Any failure in the lookup, deletes or trace ends here. The caller is not told, and
            ' the connection is closed.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Sub
#End Region

#Region " InsertIntoTransferListToTaxPeriod"
    ''' <summary>
    ''' Records a completed transfer in TransferListToTaxPeriod on ConectionBank and writes a trace
    ''' entry. It swallows its own errors, so the transfer that has already been committed stays in
    ''' place.
    ''' </summary>
    Private Sub InsertIntoTransferListToTaxPeriod(ByVal SanadType As String, ByVal IdSanad As String, ByVal DbName As String)
        Try
            Dim SanadTypeName As String = ""
            ' This mapping stops at code 26. Codes 27 to 30, which DeleteFromTransferList names,
            ' leave the name empty here.
            If SanadType = 13 Then
                SanadTypeName = "سرمایه"
            ElseIf SanadType = 14 Then
                SanadTypeName = "اموال"
            ElseIf SanadType = 15 Then
                SanadTypeName = "درآمد"
            ElseIf SanadType = 16 Then
                SanadTypeName = "صندوق به صندوق"
            ElseIf SanadType = 17 Then
                SanadTypeName = "بانک به بانک"
            ElseIf SanadType = 17 Or SanadType = 18 Or SanadType = 19 Then
                SanadTypeName = "انتقالات بانک و صندوق"
            ElseIf SanadType = 20 Or SanadType = 21 Then
                SanadTypeName = "اضافات و کسورات صندوق"
            ElseIf SanadType = 22 Or SanadType = 23 Then
                SanadTypeName = "اضافات و کسورات بانک"
            ElseIf SanadType = 24 Then
                SanadTypeName = "طرف‌حساب به طرف‌حساب"
            ElseIf SanadType = 9 Then
                SanadTypeName = "هزینه فاکتور‌ خرید"
            ElseIf SanadType = 10 Then
                SanadTypeName = "سایر هزینه‌ها"
            ElseIf SanadType = 11 Or SanadType = 12 Then
                SanadTypeName = "دریافت و پرداخت"
            ElseIf SanadType >= 0 And SanadType <= 8 Then
                If SanadType = 0 Then
                    SanadTypeName = "فاکتور خرید"
                ElseIf SanadType = 1 Then
                    SanadTypeName = "فاکتور برگشت‌ از ‌خرید"
                ElseIf SanadType = 2 Then
                    SanadTypeName = "فاکتور خرید امانی"
                ElseIf SanadType = 3 Then
                    SanadTypeName = "فاکتور فروش"
                ElseIf SanadType = 4 Then
                    SanadTypeName = "فاکتور برگشت از فروش"
                ElseIf SanadType = 5 Then
                    SanadTypeName = "فاکتور فروش امانی"
                ElseIf SanadType = 6 Then
                    SanadTypeName = "فاکتور ضایعات "
                ElseIf SanadType = 7 Then
                    SanadTypeName = "پیش فاکتور فروش"
                ElseIf SanadType = 8 Then
                    SanadTypeName = "فاکتور خدمات"
                End If
            ElseIf SanadType = 25 Then
                SanadTypeName = "اصلاحیه طرف حساب"
            ElseIf SanadType = 26 Then
                SanadTypeName = "اسناد حسابداری"
            End If
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then
                PublicFunction.ConectionBank.Open()
            End If
            ' IPAddress comes from the first TransferToTaxSetting row whose StateEndAccounting
            ' equals the class's StateEndAccounting value, which is concatenated into the text. If
            ' no row matches, the subquery yields NULL.
            Using cmd As SqlCommand = New SqlCommand("Insert into  TransferListToTaxPeriod(IdInCurrentPeriod ,IdInNewperiod,TypeSanad ,D_Date ,IdUser ,DbNameNewPeriod,IPAddress) VALUES(@IdInCurrentPeriod ,@IdInNewperiod,@TypeSanad ,@D_Date ,@IdUser ,@DbNameNewPeriod,(select Top 1 IpAddress from TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting & ")) ", PublicFunction.ConectionBank)
                ' Both id columns get IdSanad because the Send methods keep the source Id when
                ' they copy.
                cmd.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.BigInt).Value = IdSanad
                cmd.Parameters.AddWithValue("@IdInNewperiod", SqlDbType.BigInt).Value = IdSanad
                cmd.Parameters.AddWithValue("@TypeSanad", SqlDbType.BigInt).Value = SanadType
                ' The stored date is the one PublicFunction.GetDate(0) returns, passed as text.
                cmd.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = PublicFunction.GetDate(0)
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = PublicFunction.Id_User
                cmd.Parameters.AddWithValue("@DbNameNewPeriod", SqlDbType.NVarChar).Value = DbName
                cmd.ExecuteNonQuery()
            End Using
            ' The trace entry is written only after the insert succeeds. If the insert throws,
            ' control jumps to the Catch and no trace entry is written.
            PublicFunction.TraceUser(PublicFunction.Id_User, PublicFunction.GetDate(0), DateTime.Now.ToLongTimeString(), "انتقال به دوره مالیاتی", SanadTypeName, " شماره سند در دوره جاری : " & IdSanad & "  شماره سند در دوره مقصد :  " & IdSanad, "")
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        Catch ex As Exception
            ' The connection is closed on failure too, so the next call opens it fresh.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
        End Try
    End Sub
#End Region

End Class
