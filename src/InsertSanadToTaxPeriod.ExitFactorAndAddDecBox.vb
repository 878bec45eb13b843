' Copies two kinds of documents from the current period into the period database named by
' DBNameNewPeriod, reading them through ConectionBank and writing them on NewConectionBankToTax
' inside one SqlTransaction per call. InsertExitfactor copies an ExitFactor header. It then copies
' those of its ListExitFactor lines whose sell factor already has a TypeSanad=3 transfer record,
' and the tbl_Mobile_deliveryState rows tied to those lines. InsertAddDecBox copies a
' Sanad_AddDecBox row, adds a matching Moein_Box row and links the two. InsertType 1 keeps the
' source Id through IDENTITY_INSERT; any other value lets the target assign one, read back with
' SELECT @@IDENTITY. Both commit, then call InsertIntoTransferListToTaxPeriod and TraceUser, and
' report through TransferResult.
Imports System.Data.SqlClient
Imports System.Transactions
Imports CyvovoData
Imports CyvovoData.DataSet3

Partial Public Class InsertSanadToTaxPeriod

 
   
    ''' <summary>
    ''' PrimIdSanad is the source ExitFactor id and OldDbname names the source database in the
    ''' INSERT…SELECT. Success is True only when at least one list line qualifies and every write
    ''' succeeds.
    ''' </summary>
    Function InsertExitfactor(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim TransferResult As New TransferResult
        Dim NewId As Long = 0
        ' Closing and reopening gives BeginTransaction an open connection. Every later command on
        ' NewConectionBankToTax must set Transaction = Trans, because SqlClient refuses to run a
        ' command without it while a local transaction is pending.
        If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
        If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
        Dim Trans As SqlTransaction = NewConectionBankToTax.BeginTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Dim Tb As New DataTable
            Dim Tb_List As New DataTable
            Dim Tb_Mobile_deliveryState As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            Using CMD As New SqlClient.SqlCommand("Select * from ExitFactor where id=" & PrimIdSanad, ConectionBank)
                ' A CommandTimeout of 0 makes the read wait with no time limit.
                CMD.CommandTimeout = 0
                Tb.Load(CMD.ExecuteReader)
            End Using

            '----------------------------------------------------------------
            ' - [D_Date های ListFactorSell] بعد از [Date_EndAccounting] باشد
            '--------------------------------------------------------------
            Dim date_accounting As String = ""
            ' The inner join to TransferListToTaxPeriod keeps only lines whose sell factor was
            ' already transferred to this target database, and IdFactorNew is that factor's id
            ' there. Untransferred factors, and those dated on or before Date_EndAccounting when
            ' it is set, drop out silently instead of failing.
            Using CMD As New SqlClient.SqlCommand("SELECT IdList,IdInNewperiod as IdFactorNew,Priority,ListExitFactor.IdFactor as  IdFactorOld FROM ListExitFactor INNER JOIN ListFactorSell ON ListFactorSell.IdFactor = ListExitFactor.IdFactor inner join  TransferListToTaxPeriod on TransferListToTaxPeriod.IdInCurrentPeriod=ListFactorSell.IdFactor and TypeSanad=3 and TransferListToTaxPeriod.DbNameNewPeriod=@DbNameNewPeriod where  IdList=" & PrimIdSanad & If(Not String.IsNullOrEmpty(Date_EndAccounting), " and ListFactorSell.D_date>@Date_EndAccounting", "") & " order by Priority", ConectionBank)
                ' When DBNameNewPeriod is Nothing, an empty string is passed, so the parameter
                ' always has a value.
                CMD.Parameters.AddWithValue("@DbNameNewPeriod", If(DBNameNewPeriod, ""))
                ' The parameter is added only when the date condition was appended, which keeps
                ' the parameters in step with the SQL text.
                If Not String.IsNullOrEmpty(Date_EndAccounting) Then CMD.Parameters.AddWithValue("@Date_EndAccounting", Date_EndAccounting)
                CMD.CommandTimeout = 0
                Tb_List.Load(CMD.ExecuteReader)
            End Using
            ' Delivery states for the whole exit document are loaded once and split per factor by
            ' a row filter inside the loop.
            Using CMD As New SqlClient.SqlCommand("Select * from tbl_Mobile_deliveryState where ExitFactorId=" & PrimIdSanad, ConectionBank)
                CMD.CommandTimeout = 0
                Tb_Mobile_deliveryState.Load(CMD.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' NewId starts as the source id, which is the value InsertType 1 keeps; the other
            ' branch replaces it.
            NewId = PrimIdSanad

            ' Zero rows means no line qualified, so nothing is written and the Else branch reports
            ' failure.
            If Tb_List.Rows.Count > 0 Then
                If InsertType = 1 Then
                    ' For example, source id 120 becomes target ExitFactor Id 120 with
                    ' IdSourcePeriod 120. IDENTITY_INSERT is switched back OFF in the same batch,
                    ' so later inserts into the table are numbered automatically again.
                    Using CMD As New SqlClient.SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ExitFactor On;INSERT into " & DBNameNewPeriod & ".dbo.ExitFactor(Id,D_date,Disc,IdUser,IdRecive,IdDriver,IdCar,D_date2,ManualId,FinalState,BillLading_number,BillLading_Series,IdSourcePeriod) " & _
                                                   "Select " & PrimIdSanad & ",[D_date],[Disc],[IdUser],[IdRecive],[IdDriver],[IdCar],[D_date2],[ManualId],[FinalState],[BillLading_number],[BillLading_Series]," & PrimIdSanad & " From " & OldDbname & ".dbo.ExitFactor where Id=@PrimIdSanad ;" & _
                                                   "Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.ExitFactor OFF;", NewConectionBankToTax)
                        CMD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                        CMD.Transaction = Trans
                        CMD.ExecuteNonQuery()
                    End Using
                Else
                    ' IdSourcePeriod still records the source id. The identity returned by
                    ' ExecuteScalar becomes NewId, and the lines and delivery states below are
                    ' attached to it.
                    Using CMD As New SqlClient.SqlCommand("insert into " & DBNameNewPeriod & ".dbo.ExitFactor(D_date,Disc,IdUser,IdRecive,IdDriver,IdCar,D_date2,ManualId,FinalState,BillLading_number,BillLading_Series,IdSourcePeriod) " & _
                                                     "Select [D_date],[Disc],[IdUser],[IdRecive],[IdDriver],[IdCar],[D_date2],[ManualId],[FinalState],[BillLading_number],[BillLading_Series]," & PrimIdSanad & " From " & OldDbname & ".dbo.ExitFactor where Id=@PrimIdSanad;SELECT @@IDENTITY", NewConectionBankToTax)
                        CMD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                        CMD.Transaction = Trans
                        NewId = CMD.ExecuteScalar
                    End Using
                End If

                ' Priority is renumbered 1..n in the query's Priority order, so source priorities
                ' 2, 5 and 9 become 1, 2 and 3.
                For i = 0 To Tb_List.Rows.Count - 1
                    Using cmd1 As New SqlClient.SqlCommand("INSERT INTO ListExitFactor(IdList,IdFactor,Priority) VALUES(@IdList,@IdFactor,@Priority)", NewConectionBankToTax)
                        cmd1.Parameters.AddWithValue("@IdList", SqlDbType.BigInt).Value = NewId
                        cmd1.Parameters.AddWithValue("@IdFactor", SqlDbType.BigInt).Value = CLng(Tb_List.Rows(i)("IdFactorNew"))
                        cmd1.Parameters.AddWithValue("@Priority", SqlDbType.BigInt).Value = i + 1
                        cmd1.Transaction = Trans
                        cmd1.ExecuteNonQuery()
                        cmd1.Parameters.Clear()
                    End Using

                    Tb_Mobile_deliveryState.DefaultView.RowFilter = ""
                    ' Resetting the filter and then filtering on this line's source factor id
                    ' picks out its delivery states. Tb_List.DefaultView has no sort or filter, so
                    ' DefaultView(i) is the same row as Rows(i).
                    Tb_Mobile_deliveryState.DefaultView.RowFilter = "FactorId=" & Tb_List.DefaultView(i)("IdFactorOld")
                    If Tb_Mobile_deliveryState.DefaultView.Count > 0 Then
                        For j = 0 To Tb_Mobile_deliveryState.DefaultView.Count - 1
                            Using cmd As New SqlClient.SqlCommand("INSERT INTO tbl_Mobile_deliveryState ([CustomerId] ,[UserId] ,[VisitorId] ,[DistributeId] ,[Description] ,[PointState] ,[State] ,[Time] ,[D_Date] ,[DeliveryStatePointId] ,[Signature] ,[Duration] ,[ExitFactorId] ,[FactorId]) VALUES(@CustomerId ,@UserId ,@VisitorId ,@DistributeId ,@Description ,@PointState ,@State ,@Time ,@D_Date ,@DeliveryStatePointId ,@Signature ,@Duration ,@ExitFactorId ,@FactorId)", NewConectionBankToTax)
                                ' The same rule applies to VisitorId and DistributeId: DBNull
                                ' stays DBNull, a value whose text is empty becomes DBNull, and
                                ' anything else is copied. For example, 57 has the text "57", so
                                ' it is copied.
                                cmd.Parameters.AddWithValue("@CustomerId", SqlDbType.BigInt).Value = If(Tb_Mobile_deliveryState.DefaultView(j)("CustomerId") IsNot DBNull.Value, If(String.IsNullOrEmpty(Tb_Mobile_deliveryState.DefaultView(j)("CustomerId")), DBNull.Value, Tb_Mobile_deliveryState.DefaultView(j)("CustomerId")), DBNull.Value)
                                cmd.Parameters.AddWithValue("@UserId", SqlDbType.BigInt).Value = Tb_Mobile_deliveryState.DefaultView(j)("UserId")
                                cmd.Parameters.AddWithValue("@VisitorId", SqlDbType.BigInt).Value = If(Tb_Mobile_deliveryState.DefaultView(j)("VisitorId") IsNot DBNull.Value, If(String.IsNullOrEmpty(Tb_Mobile_deliveryState.DefaultView(j)("VisitorId")), DBNull.Value, Tb_Mobile_deliveryState.DefaultView(j)("VisitorId")), DBNull.Value)
                                cmd.Parameters.AddWithValue("@DistributeId", SqlDbType.BigInt).Value = If(Tb_Mobile_deliveryState.DefaultView(j)("DistributeId") IsNot DBNull.Value, If(String.IsNullOrEmpty(Tb_Mobile_deliveryState.DefaultView(j)("DistributeId")), DBNull.Value, Tb_Mobile_deliveryState.DefaultView(j)("DistributeId")), DBNull.Value)
                                cmd.Parameters.AddWithValue("@Description", SqlDbType.NVarChar).Value = Tb_Mobile_deliveryState.DefaultView(j)("Description")
                                cmd.Parameters.AddWithValue("@PointState", SqlDbType.Int).Value = Tb_Mobile_deliveryState.DefaultView(j)("PointState")
                                cmd.Parameters.AddWithValue("@State", SqlDbType.Int).Value = Tb_Mobile_deliveryState.DefaultView(j)("State")
                                cmd.Parameters.AddWithValue("@Time", SqlDbType.BigInt).Value = Tb_Mobile_deliveryState.DefaultView(j)("Time")
                                cmd.Parameters.AddWithValue("@D_Date", SqlDbType.BigInt).Value = Tb_Mobile_deliveryState.DefaultView(j)("D_Date")
                                cmd.Parameters.AddWithValue("@DeliveryStatePointId", SqlDbType.BigInt).Value = Tb_Mobile_deliveryState.DefaultView(j)("DeliveryStatePointId")
                                ' Signature is not copied; every copied state gets an empty
                                ' string.
                                cmd.Parameters.AddWithValue("@Signature", SqlDbType.NVarChar).Value = ""
                                cmd.Parameters.AddWithValue("@Duration", SqlDbType.BigInt).Value = Tb_Mobile_deliveryState.DefaultView(j)("Duration")
                                ' Both keys point at target-period ids (the new header and the
                                ' transferred factor), not at the source ids used for filtering.
                                cmd.Parameters.AddWithValue("@ExitFactorId", SqlDbType.BigInt).Value = NewId
                                cmd.Parameters.AddWithValue("@FactorId", SqlDbType.BigInt).Value = CLng(Tb_List.Rows(i)("IdFactorNew"))
                                cmd.Transaction = Trans
                                cmd.ExecuteNonQuery()
                                cmd.Parameters.Clear()
                            End Using
                        Next
                    End If

                Next
                ' The commit comes before InsertIntoTransferListToTaxPeriod and TraceUser, so
                ' those run outside the transaction. If they throw, Catch finds Trans.Connection
                ' is Nothing after the commit and skips Rollback.
                Trans.Commit()
                Trans.Dispose()
                If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()

                ' The source id and the id the copy received in the target are passed together
                ' with TypeSanad and the target name.
                InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, NewId, DBNameNewPeriod)
                TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "خروجی فاکتور", "انتقال به دوره مالیاتی", " :" & NewId, "")
                TransferResult.Success = True
                TransferResult.ErrorMessage = ""
                Return TransferResult
            Else
                ' The same text is shown in a message box and returned in ErrorMessage.
                MessageBox.Show("امکان انتقال خروجی مورد نظر به شماره " & PrimIdSanad & " نیست، لطفا ابتدا از انتقال فاکتورهای این خروجی به مقصد مطمئن شوید. ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TransferResult.Success = False
                TransferResult.ErrorMessage = "امکان انتقال خروجی مورد نظر به شماره " & PrimIdSanad & " نیست، لطفا ابتدا از انتقال فاکتورهای این خروجی به مقصد مطمئن شوید. "
                ' No command ran on the transaction, so committing only ends it without writing
                ' anything.
                Trans.Commit()
                Trans.Dispose()
                If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()

                ' ConectionBank was already closed after the reads; this check leaves it closed on
                ' this path whatever happened earlier.
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                Return TransferResult
            End If
        Catch ex As Exception

            TransferResult.Success = False
            ' ErrorMessage carries the full ex.ToString, including the stack trace.
            TransferResult.ErrorMessage = ex.ToString
            ' Rollback runs only while the transaction is still pending. After Commit or Rollback,
            ' SqlTransaction.Connection is Nothing.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            Trans.Dispose()
            ' RESEED_ListSanad is called only when InsertType is 2, one of the values that take
            ' the auto-numbered branch, and a notice is shown when it returns True.
            If InsertType = 2 Then
                If RESEED_ListSanad(30, "ExitFactor") Then MessageBox.Show("شماره سند خروجی فاکتور به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
            ' GetError receives the message and the stack trace separated by a blank line (two CR
            ' LF pairs), plus this method's name and a context label.
            GetError(ex.Message & Chr(13) + Chr(10) + Chr(13) + Chr(10) & ex.StackTrace, "InsertExitfactor", "TransferSanadToTaxPeriod")
            Return TransferResult

        End Try


    End Function
   
   
    ''' <summary>
    ''' PrimIdSanad selects the source Sanad_AddDecBox row. Success is True only when the document,
    ''' its Moein_Box row and the link between them are all written.
    ''' </summary>
    Function InsertAddDecBox(ByVal PrimIdSanad As Long, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer) As TransferResult
        Dim TransferResult As New TransferResult
        Dim NewId As Long = 0
        If NewConectionBankToTax.State <> ConnectionState.Closed Then NewConectionBankToTax.Close()
        If NewConectionBankToTax.State <> ConnectionState.Open Then NewConectionBankToTax.Open()
        Dim Trans As SqlTransaction = NewConectionBankToTax.BeginTransaction
        Try
            Dim IDAddDecBox As Long = 0
            Dim MoeinBoxId As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Dim tb_Sanad_AddDecBox As New DataTable
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' BoxName comes from Define_Box through a subquery and is used only in the trace text
            ' at the end. If no row matches, Rows(0) throws, and Catch rolls back.
            Using CMD As New SqlClient.SqlCommand("select *,(select nam  from Define_Box where id=Sanad_AddDecBox.IdBox ) As BoxName from Sanad_AddDecBox where id=" & PrimIdSanad, ConectionBank)
                CMD.CommandTimeout = 0
                tb_Sanad_AddDecBox.Load(CMD.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' An IdUser of 0 is stored as NULL, both in the document and in the ledger row.
            Dim IdUserOrNull As Object = IIf(tb_Sanad_AddDecBox.Rows(0)("IdUser") Is DBNull.Value OrElse tb_Sanad_AddDecBox.Rows(0)("IdUser") = 0, DBNull.Value, tb_Sanad_AddDecBox.Rows(0)("IdUser"))


            ' Only SET IDENTITY_INSERT names DBNameNewPeriod; the INSERT, the Moein_Box insert and
            ' the UPDATE are unqualified. They therefore land in the connection's current
            ' database, which must be DBNameNewPeriod for the identity switch to apply to the same
            ' table.
            If InsertType = 1 Then
                Using CMD As New SqlClient.SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBox ON;" &
                                                      "INSERT INTO  Sanad_AddDecBox(ID,D_Date,IDBox,Mon,Disc,IDsanadBox,IdUser,Flag,IdSourcePeriod) " &
                                                                            "VALUES(@ID,@D_Date,@IDBox,@Mon,@Disc,@IDsanadBox,@IdUser,@Flag,@IdSourcePeriod);" &
                                                      "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_AddDecBox OFF;", NewConectionBankToTax)
                    CMD.Parameters.AddWithValue("@ID", SqlDbType.NVarChar).Value = tb_Sanad_AddDecBox.Rows(0)("ID")
                    CMD.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = tb_Sanad_AddDecBox.Rows(0)("D_date")
                    CMD.Parameters.AddWithValue("@IDBox", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("IDBox")
                    CMD.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("Mon")
                    CMD.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = tb_Sanad_AddDecBox.Rows(0)("Disc")
                    ' IDsanadBox starts as NULL because the Moein_Box row it refers to does not
                    ' exist yet; the UPDATE below fills it in.
                    CMD.Parameters.AddWithValue("@IDsanadBox", SqlDbType.BigInt).Value = DBNull.Value
                    CMD.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IdUserOrNull
                    CMD.Parameters.AddWithValue("@Flag", SqlDbType.Int).Value = tb_Sanad_AddDecBox.Rows(0)("Flag")
                    ' IdSourcePeriod keeps the source ID in both branches.
                    CMD.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("ID")
                    CMD.Transaction = Trans
                    CMD.ExecuteNonQuery()
                End Using
                ' The row was selected by PrimIdSanad, so that value equals the ID just inserted.
                IDAddDecBox = PrimIdSanad
            Else
                Using CMD As New SqlClient.SqlCommand("INSERT INTO  Sanad_AddDecBox(D_Date,IDBox,Mon,Disc,IDsanadBox,IdUser,Flag,IdSourcePeriod) " & _
                                                                            "VALUES(@D_Date,@IDBox,@Mon,@Disc,@IDsanadBox,@IdUser,@Flag,@IdSourcePeriod);SELECT @@IDENTITY", NewConectionBankToTax)
                    CMD.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = tb_Sanad_AddDecBox.Rows(0)("D_date")
                    CMD.Parameters.AddWithValue("@IDBox", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("IDBox")
                    CMD.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("Mon")
                    CMD.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = tb_Sanad_AddDecBox.Rows(0)("Disc")
                    CMD.Parameters.AddWithValue("@IDsanadBox", SqlDbType.BigInt).Value = DBNull.Value
                    CMD.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IdUserOrNull
                    CMD.Parameters.AddWithValue("@Flag", SqlDbType.Int).Value = tb_Sanad_AddDecBox.Rows(0)("Flag")
                    CMD.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("ID")
                    CMD.Transaction = Trans
                    ' The identity returned by ExecuteScalar becomes IDAddDecBox, which the
                    ' Moein_Box description and the UPDATE use.
                    IDAddDecBox = CMD.ExecuteScalar
                End Using
            End If

           
            ' T takes the document's Flag. Disc gets one fixed prefix when Flag is 0 and the other
            ' for any other value, followed by the document id, a dash and the source Disc; for
            ' example, id 45 with Disc "x" gives the prefix followed by "45-x".
            Using CMD As New SqlClient.SqlCommand("INSERT Moein_Box (D_date,disc,mon,T,IDBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IDBox,@IdUser);SELECT @@IDENTITY", NewConectionBankToTax)
                CMD.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = tb_Sanad_AddDecBox.Rows(0)("D_date")
                CMD.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = IIf(tb_Sanad_AddDecBox.Rows(0)("Flag") = 0, "اضافات صندوق بابت سند" & IDAddDecBox & "-" & tb_Sanad_AddDecBox.Rows(0)("Disc"), "کسورات صندوق بابت سند" & IDAddDecBox & "-" & tb_Sanad_AddDecBox.Rows(0)("Disc"))
                CMD.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("Mon")
                CMD.Parameters.AddWithValue("@T", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("Flag")
                CMD.Parameters.AddWithValue("@IDBox", SqlDbType.BigInt).Value = tb_Sanad_AddDecBox.Rows(0)("IDBox")
                CMD.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IdUserOrNull
                CMD.Transaction = Trans
                ' MoeinBoxId is the identity of the ledger row just inserted, read back through
                ' @@IDENTITY in the same batch.
                MoeinBoxId = CMD.ExecuteScalar
            End Using

            ' Linking the document to its ledger row last lets both inserts commit or roll back
            ' together with the link.
            Using CMD As New SqlClient.SqlCommand("UPDATE Sanad_AddDecBox SET IDsanadBox=@IDsanadBox WHERE Id=@Id", NewConectionBankToTax)
                CMD.Parameters.AddWithValue("@IDsanadBox", SqlDbType.BigInt).Value = MoeinBoxId
                CMD.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IDAddDecBox
                CMD.Transaction = Trans
                CMD.ExecuteNonQuery()
            End Using

            ' As in InsertExitfactor, the transfer record and trace are written after the commit
            ' and outside the transaction.
            Trans.Commit()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdSanad, IDAddDecBox, DBNameNewPeriod)

            ' The trace text joins the target id, BoxName, a type word chosen by whether Flag is
            ' 0, and Mon.
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "اضافات و کسورات صندوق", "جدید", "ثبت سند :" & IDAddDecBox & " نام بانک:" & tb_Sanad_AddDecBox.Rows(0)("BoxName") & " نوع سند:" & If(tb_Sanad_AddDecBox.Rows(0)("Flag") = 0, "اضافات", "کسورات") & " مبلغ:" & tb_Sanad_AddDecBox.Rows(0)("Mon"), "")
            TransferResult.Success = True
            TransferResult.ErrorMessage = ""
            Return TransferResult
        Catch ex As Exception
            TransferResult.Success = False
            ' Unlike InsertExitfactor, the error text passes through listErorr with an "AddDecBox"
            ' label, and GetError is not called.
            TransferResult.ErrorMessage = listErorr(ex.ToString, "AddDecBox")
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            Trans.Dispose()
            If InsertType = 2 Then
                ' RESEED_ListSanad gets 20 and the table name only when InsertType is 2, and the
                ' notice is shown when it returns True.
                If RESEED_ListSanad(20, "Sanad_AddDecBox") Then MessageBox.Show("شماره سند اضافات و کسورات صندوق  به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If NewConectionBankToTax.State = ConnectionState.Open Then NewConectionBankToTax.Close()
            Return TransferResult
        End Try

    End Function

End Class
