' Copies check state histories from an old period database into a new one for a single document,
' and repoints check records from the old document number PrimIdSanad to IDSanadGetPay or to the
' ids listed in the old period's TransferListToTaxPeriod. Both functions use the shared
' PublicFunction.NewConectionBankToTax connection. They open it when needed, make their writes
' inside SqlTransaction objects, close it afterwards, and return True or False instead of
' throwing. Database names are concatenated into three-part table names, so both databases must be
' reachable through that one connection. The copy routine commits once per check, so a failure
' leaves earlier checks committed, while the relink routine uses a single transaction per call.
Imports System.Transactions
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' Rebuilds Chk_State rows in the new period for each check copied from an old-period check
    ''' attached to document PrimIdSanad of type TypeSanad, but only where the old period holds more
    ''' state rows than the new one. Returns True when every check was processed and False after the
    ''' first failure; checks handled before that failure stay committed because each has its own
    ''' transaction.
    ''' </summary>
    Private Function InsertChk_stateForCopy(PrimIdSanad As Long, IDSanadGetPay As Long, DBNameNewPeriod As String, OldDbname As String, TypeSanad As Integer) As Boolean
        Dim ResultTrans As New TransferResult
        ' Holds the transaction of the check being processed; it is reset to Nothing after each
        ' commit, so the Catch block only rolls back a transaction that is still open.
        Dim TransB As SqlTransaction
        Dim dt As New DataTable
        Try
            ' The connection is opened only when it is not already open, because the same
            ' PublicFunction connection is used throughout both functions.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Open()
            End If
            ' Selects new-period checks whose IdSourcePeriod points at an old-period check
            ' currently attached to document PrimIdSanad with Current_Type TypeSanad; the IS NOT
            ' NULL filter means the ISNULL default of 0 never appears here.
            Using CmdChk As New SqlCommand("SELECT Id ,Current_State ,Kind ,Current_Kind ,isnull(IdSourcePeriod,0) as IdSourcePeriod FROM " & DBNameNewPeriod & ".dbo.chk_get_pay WHERE IdSourcePeriod IS NOT NULL AND IdSourcePeriod IN ( SELECT Chk_Get.Id FROM " & OldDbname & ".dbo.chk_get_pay Chk_Get WHERE Chk_Get.Current_Number_Type = @PrimIdSanad AND Chk_Get.Current_Type = " & TypeSanad & " ) ",
                                                   PublicFunction.NewConectionBankToTax)
                CmdChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad

                ' The whole list is loaded into dt before any writes, so each check can then be
                ' handled in its own transaction.
                dt.Load(CmdChk.ExecuteReader)
            End Using

            ' Closed after the read and reopened for each check below.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If

            If dt.Rows.Count > 0 Then
                For i1 As Integer = 0 To dt.Rows.Count - 1

                    Dim dtNewChk As New DataTable

                    If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                        PublicFunction.NewConectionBankToTax.Open()
                    End If
                    TransB = PublicFunction.NewConectionBankToTax.BeginTransaction()
                    Dim ChkCount As Long = 0

                    ' Diff is how many more state rows the old check has than the new one, floored
                    ' at zero; for example 5 old rows and 2 new rows give 3, while 2 old and 4 new
                    ' give 0.
                    Using CmdChk As New SqlCommand("SELECT CASE WHEN A.Cnt1 > B.Cnt2 THEN A.Cnt1 - B.Cnt2 ELSE 0 END AS Diff FROM (SELECT COUNT(*) AS Cnt1 FROM " & OldDbname & ".dbo.Chk_State WHERE Id = @IdChkOld) A CROSS JOIN (SELECT COUNT(*) AS Cnt2 FROM " & DBNameNewPeriod & ".dbo.Chk_State WHERE Id = @IdChkNew) B;", PublicFunction.NewConectionBankToTax)
                        CmdChk.Parameters.AddWithValue("@IdChkOld", SqlDbType.BigInt).Value = dt.Rows(i1)("IdSourcePeriod")
                        CmdChk.Parameters.AddWithValue("@IdChkNew", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")

                        CmdChk.Transaction = TransB
                        ChkCount = CmdChk.ExecuteScalar
                    End Using

                    ' When the new period already has at least as many state rows as the old one,
                    ' nothing is written and the empty transaction is simply committed.
                    If ChkCount > 0 Then

                        ' A check that kept the same Id across periods is refreshed wholesale: its
                        ' new state rows are replaced by an exact copy of the old ones, and its
                        ' chk_get_pay status columns are copied over.
                        If dt.Rows(i1)("Id") = dt.Rows(i1)("IdSourcePeriod") Then
                            ' The delete must come before the insert below, otherwise the copied
                            ' rows would be added on top of the existing ones.
                            Using CmD As New SqlCommand("delete from " & DBNameNewPeriod & ".dbo.Chk_State WHERE Id =@IdChk ", PublicFunction.NewConectionBankToTax)
                                CmD.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")
                                CmD.Transaction = TransB
                                CmD.ExecuteNonQuery()
                            End Using

                            Using CmD As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state ( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] ) SELECT Id,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.chk_state WHERE  Id=@IdChk", PublicFunction.NewConectionBankToTax)
                                CmD.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")
                                CmD.Transaction = TransB
                                CmD.ExecuteNonQuery()
                            End Using

                            ' Only rows matching on both Id and Number_Type are updated, so a
                            ' new-period row whose Number_Type differs from the old one is left
                            ' unchanged.
                            Using Cmd As New SqlCommand("UPDATE D SET D.Kind= S.Kind, D.Current_Kind = S.Current_Kind, D.Current_State= S.Current_State,D.Current_Type=S.Current_Type, D.Current_Number_Type = S.Current_Number_Type FROM  " & DBNameNewPeriod & ".dbo.chk_get_pay D INNER JOIN " & OldDbname & ".dbo.chk_get_pay S ON D.Id = S.Id AND D.Number_Type = S.Number_Type WHERE D.Id = @IdChk;", PublicFunction.NewConectionBankToTax)
                                Cmd.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")

                                Cmd.Transaction = TransB
                                Cmd.ExecuteNonQuery()
                            End Using

                        Else

                            ' For a check with a different Id, only the state rows pointing at
                            ' either document number are removed first; rows tied to other
                            ' documents stay and can be used by the mapping step below.
                            Using CmD As New SqlCommand("delete from " & DBNameNewPeriod & ".dbo.Chk_State WHERE Id =@IdChk and( Current_Number_Type=@IDSanadGetPay or  Current_Number_Type=@PrimIdSanad) ", PublicFunction.NewConectionBankToTax)
                                CmD.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")
                                CmD.Parameters.AddWithValue("@IDSanadGetPay", SqlDbType.BigInt).Value = IDSanadGetPay
                                CmD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                                CmD.Transaction = TransB
                                CmD.ExecuteNonQuery()
                            End Using

                            ' A gap of three or more rows triggers a full rebuild of the check's
                            ' history, while a gap of one or two only re-adds the rows of document
                            ' PrimIdSanad.
                            If ChkCount > 2 Then
                                ' The batch first records which number the new period uses for
                                ' each distinct old document number, type, kind and person:
                                ' PrimIdSanad maps to IDSanadGetPay, and any other number takes
                                ' the Current_Number_Type of the newest matching new-period row by
                                ' AutoId. Because this runs before the DELETE in the same batch,
                                ' the lookup still sees the rows left by the earlier delete. All
                                ' new rows for the check are then replaced by the old rows in
                                ' AutoId order; numbers with no mapping are kept as they were, and
                                ' a null C_IdPeople is compared as 0.
                                Dim Query As String = "
             DECLARE @DocMap TABLE (OldNum BIGINT, C_Type INT, C_Kind INT, C_IdPeople BIGINT, NewNum BIGINT);

        INSERT INTO @DocMap (OldNum, C_Type, C_Kind, C_IdPeople, NewNum)
        SELECT DISTINCT 
            S.Current_Number_Type, 
            S.C_Type, 
            S.C_Kind, 
            ISNULL(S.C_IdPeople, 0),
            CASE 
                WHEN S.Current_Number_Type = @PrimIdSanad THEN @IDSanadGetPay
                ELSE (
                    SELECT TOP 1 D.Current_Number_Type 
                    FROM " & DBNameNewPeriod & ".dbo.Chk_State D 
                    WHERE D.Id = @IdChkNew 
                      AND D.C_Type = S.C_Type 
                      AND D.C_Kind = S.C_Kind 
                      AND ISNULL(D.C_IdPeople, 0) = ISNULL(S.C_IdPeople, 0)
                    ORDER BY D.AutoId DESC
                )
            END
        FROM " & OldDbname & ".dbo.Chk_State S
        WHERE S.Id = @IdChkOld;

      
        DELETE FROM " & DBNameNewPeriod & ".dbo.Chk_State WHERE Id = @IdChkNew;

         INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state (
            [Id], [D_Date], [Current_State], [Disc], [TmpId], [IdUser], [D_date2], 
            [Current_Number_Type], [C_Kind], [C_Type], [C_Type_Chk], [C_IdPeople]
        )
        SELECT 
            @IdChkNew, 
            S.[D_Date], S.[Current_State], S.[Disc], S.[TmpId], S.[IdUser], S.[D_date2],
            ISNULL(M.NewNum, S.Current_Number_Type),
            S.[C_Kind], S.[C_Type], S.[C_Type_Chk], S.[C_IdPeople]
        FROM " & OldDbname & ".dbo.chk_state S
        LEFT JOIN @DocMap M 
            ON S.Current_Number_Type = M.OldNum 
           AND S.C_Type = M.C_Type 
           AND S.C_Kind = M.C_Kind 
           AND ISNULL(S.C_IdPeople, 0) = M.C_IdPeople
        WHERE S.Id = @IdChkOld
        ORDER BY S.AutoId ASC;
        "

                                ' All four parameters are typed as BigInt, and the batch runs
                                ' inside the check's transaction, so a failure leaves no
                                ' half-rebuilt history.
                                Using cmd As New SqlCommand(Query, PublicFunction.NewConectionBankToTax)
                                    cmd.Parameters.Add("@IdChkNew", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")
                                    cmd.Parameters.Add("@IdChkOld", SqlDbType.BigInt).Value = dt.Rows(i1)("IdSourcePeriod")
                                    cmd.Parameters.Add("@IDSanadGetPay", SqlDbType.BigInt).Value = IDSanadGetPay
                                    cmd.Parameters.Add("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdSanad
                                    cmd.Transaction = TransB
                                    cmd.ExecuteNonQuery()
                                End Using

                            Else
                                ' Copies only the old rows of document PrimIdSanad, writing the
                                ' new check Id and IDSanadGetPay directly into the SELECT list so
                                ' each copied row points at the new check and document.
                                Using CmD As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state ( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] ) SELECT " & dt.Rows(i1)("Id") & ",[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ," & IDSanadGetPay & " ,[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.chk_state WHERE  Id=@IdChkOld and Current_Number_Type=@PrimIdSanad",
                                                              PublicFunction.NewConectionBankToTax)

                                    CmD.Parameters.AddWithValue("@IdChkOld", SqlDbType.BigInt).Value = dt.Rows(i1)("IdSourcePeriod")
                                    CmD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                    CmD.Transaction = TransB
                                    CmD.ExecuteNonQuery()
                                End Using
                            End If

                            ' Both sides are filtered to one check each, so the comma join pairs
                            ' the new check with its source check. The status columns come from
                            ' the old period, while Current_Number_Type is set to IDSanadGetPay
                            ' rather than copied.
                            Using Cmd As New SqlCommand("UPDATE D SET D.Kind = S.Kind, D.Current_Kind = S.Current_Kind, D.Current_State = S.Current_State,D.Current_Type=S.Current_Type, D.Current_Number_Type = @IDSanadGetPay FROM " & DBNameNewPeriod & ".dbo.chk_get_pay D, " & OldDbname & ".dbo.chk_get_pay S WHERE D.Id = @IdChkNew AND S.Id = @IdChkOld;", PublicFunction.NewConectionBankToTax)
                                Cmd.Parameters.AddWithValue("@IdChkNew", SqlDbType.BigInt).Value = dt.Rows(i1)("Id")
                                Cmd.Parameters.AddWithValue("@IdChkOld", SqlDbType.BigInt).Value = dt.Rows(i1)("IdSourcePeriod")
                                Cmd.Parameters.AddWithValue("@IDSanadGetPay", SqlDbType.BigInt).Value = IDSanadGetPay
                                Cmd.Transaction = TransB
                                Cmd.ExecuteNonQuery()
                            End Using

                        End If
                    End If
                    ' Each check's work is committed on its own before the loop moves on.
                    TransB.Commit()
                    TransB.Dispose()
                    TransB = Nothing

                    ' Closing after each check leaves the connection closed when the loop ends.
                    If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                        PublicFunction.NewConectionBankToTax.Close()
                    End If

                Next
            End If
            ' Also reached when no checks matched, in which case nothing was written.
            Return True
        Catch ex As Exception
            ' Only the transaction of the failing check is rolled back; the loop stops there, so
            ' later checks are not processed.
            If TransB IsNot Nothing Then
                TransB.Rollback()
                TransB.Dispose()
            End If
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Close()
            End If

            Return False
        End Try
    End Function



    ''' <summary>
    ''' Relinks check records in the new period so they point at new-period document ids. With
    ''' ChekAllSanad_Withoutchk_id set, it sweeps every check connected to PrimIdSanad in one
    ''' transaction; otherwise it handles the single pair IdChk (old period) and IdNewChk (new
    ''' period). Returns True after commit and False after rolling back.
    ''' </summary>
    Private Function Update_Chk_StateWithId(IdChk As Long, IdNewChk As Long, PrimIdSanad As Long, IDSanadGetPay As Long, DBNameNewPeriod As String, OldDbname As String, ChekAllSanad_Withoutchk_id As Boolean, TypeSanad As Integer) As Boolean
        Dim dt As New DataTable
        Dim dtfind As New DataTable
        Dim dt_All_Sanad_With_Chk_id As New DataTable
        Dim TransB As SqlTransaction

        Try

            ' In bulk mode, every change below commits or rolls back together, and the function
            ' returns before reaching the single-check code.
            If ChekAllSanad_Withoutchk_id Then
                If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                    PublicFunction.NewConectionBankToTax.Open()
                End If
                TransB = PublicFunction.NewConectionBankToTax.BeginTransaction()

                ' The first half returns new-period state rows that refer to PrimIdSanad or
                ' IDSanadGetPay, or that belong to a check whose chk_get_pay row refers to
                ' PrimIdSanad, limited to C_Type TypeSanad or null. The second half returns
                ' chk_get_pay rows copied from old checks of PrimIdSanad, with AutoId forced to 0
                ' to mark them. UNION ALL keeps duplicates, so a check may be handled more than
                ' once.
                Using CmdChK_Get As New SqlCommand("Select AutoId,Chk_S.Id,Chk_S.Current_State,Chk_Get.Kind,Chk_Get.Current_Kind ,isnull(Chk_Get.IdSourcePeriod,0) as IdSourcePeriod FROM " & DBNameNewPeriod & ".dbo.Chk_State Chk_S inner join " & DBNameNewPeriod & ".dbo.chk_get_pay Chk_Get On Chk_Get.id=Chk_S.id WHERE Chk_S.Current_Number_Type <> 0 And (Chk_S.Current_Number_Type =@PrimIdSanad or Chk_S.Current_Number_Type = @IDSanadGetPay or Chk_Get.Current_Number_Type =@PrimIdSanad) and (Chk_S.C_Type is null or Chk_S.C_Type=" & TypeSanad & " )  " &
                  " union all  select 0 as AutoId,Id ,Current_State,Kind,Current_Kind ,isnull(chk_get_pay.IdSourcePeriod,0) as IdSourcePeriod FROM " & DBNameNewPeriod & ".dbo.chk_get_pay     where IdSourcePeriod is not null and  IdSourcePeriod in (SELECT Chk_Get.Id FROM " & OldDbname & ".dbo.chk_get_pay Chk_Get WHERE  Chk_Get.Current_Number_Type = @PrimIdSanad AND Chk_Get.Current_Type = " & TypeSanad & ") ", PublicFunction.NewConectionBankToTax)
                    CmdChK_Get.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                    CmdChK_Get.Parameters.AddWithValue("@IDSanadGetPay", SqlDbType.NVarChar).Value = IDSanadGetPay
                    CmdChK_Get.Transaction = TransB

                    dt_All_Sanad_With_Chk_id.Load(CmdChK_Get.ExecuteReader)
                End Using

                If dt_All_Sanad_With_Chk_id.Rows.Count > 0 Then

                    For i1 As Integer = 0 To dt_All_Sanad_With_Chk_id.Rows.Count - 1
                        ' A nonzero AutoId marks a state row from the first half of the query, and
                        ' 0 marks a copied chk_get_pay row from the second half.
                        If dt_All_Sanad_With_Chk_id.Rows(i1)("AutoId") <> 0 Then

                            ' Looks up the new-period id of this state row's document in the old
                            ' period's TransferListToTaxPeriod. The inner SELECT yields a value
                            ' only when the row's number is PrimIdSanad and its C_Type fits, and
                            ' the update runs only for a positive id. A TypeSanad of 12 also
                            ' accepts entries of type 11.
                            Using Cmd As New SqlCommand(" DECLARE @NewId INT; SELECT @NewId = IdInNewperiod FROM " & OldDbname & ".dbo.TransferListToTaxPeriod WHERE " & If(TypeSanad = 12, " TypeSanad IN ( 11 ,12 ) ", "TypeSanad=" & TypeSanad) & " AND IdInCurrentPeriod = ( SELECT Current_Number_Type FROM " & DBNameNewPeriod & ".dbo.Chk_State WHERE AutoId = @AutoId AND  Current_Number_Type=@PrimIdSanad  and (C_Type is null or C_Type=" & TypeSanad & ") ) IF ( @NewId IS NOT NULL AND @NewId > 0 ) BEGIN UPDATE " & DBNameNewPeriod & ".dbo.Chk_State Set Current_Number_Type = @NewId WHERE  AutoId = @AutoId END ", PublicFunction.NewConectionBankToTax)
                                Cmd.Parameters.AddWithValue("@AutoId", SqlDbType.BigInt).Value = dt_All_Sanad_With_Chk_id.Rows(i1)("AutoId")
                                Cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                                Cmd.Transaction = TransB
                                Cmd.ExecuteNonQuery()
                            End Using

                            ' Points the check's chk_get_pay row at IDSanadGetPay only when its
                            ' Current_Type is TypeSanad, Kind is 0 and Current_Kind is 1; any
                            ' other row is left alone.
                            Using Cmd As New SqlCommand(" UPDATE " & DBNameNewPeriod & ".dbo.Chk_Get_Pay SET Current_Number_Type = @IDSanadGetPay WHERE Id = @Id And   Current_Type = " & TypeSanad & "   And kind=0 And Current_Kind=1;  ", PublicFunction.NewConectionBankToTax)
                                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dt_All_Sanad_With_Chk_id.Rows(i1)("Id")
                                Cmd.Parameters.AddWithValue("@IDSanadGetPay", SqlDbType.NVarChar).Value = IDSanadGetPay
                                Cmd.Transaction = TransB
                                Cmd.ExecuteNonQuery()
                            End Using
                        Else
                            ' Copied chk_get_pay rows are relinked only when Kind is 0 and
                            ' Current_Kind is 1.
                            If dt_All_Sanad_With_Chk_id.Rows(i1)("Kind") = 0 And dt_All_Sanad_With_Chk_id.Rows(i1)("Current_Kind") = 1 Then
                                ' Follows IdSourcePeriod to the old check, takes its
                                ' Current_Number_Type and maps it through TransferListToTaxPeriod.
                                ' If several entries match, @NewId keeps one of them with no order
                                ' imposed, and nothing changes when no positive id is found.
                                ' Current_Type is set to TypeSanad together with the number.
                                Using cmd As New SqlClient.SqlCommand("Declare @NewId INT; Select  @NewId=IdInNewperiod from " & OldDbname & ".dbo.TransferListToTaxPeriod  where " & If(TypeSanad = 12, " TypeSanad IN ( 11 ,12 ) ", "TypeSanad=" & TypeSanad) & " And IdInCurrentPeriod In (  Select Current_Number_Type from " & OldDbname & ".dbo.Chk_Get_Pay where id In ( Select isnull(IdSourcePeriod,0) from " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where id=@Id And IdSourcePeriod Is Not null)) If ( @NewId Is Not NULL And @NewId > 0 ) BEGIN UPDATE " & DBNameNewPeriod & ".dbo.chk_get_pay Set Current_Number_Type = @NewId,Current_Type=" & TypeSanad & " WHERE  Id = @Id; End  ", PublicFunction.NewConectionBankToTax)

                                    cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dt_All_Sanad_With_Chk_id.Rows(i1)("Id")
                                    cmd.Transaction = TransB
                                    cmd.ExecuteNonQuery()
                                End Using
                            End If
                        End If

                        ' Applies to both kinds of row: any row with a source check in the old
                        ' period gets that check's person copied.
                        If dt_All_Sanad_With_Chk_id.Rows(i1)("IdSourcePeriod") <> 0 Then
                            ' If the old Chk_id has no row for the source id, the subquery yields
                            ' NULL and NULL is written.
                            Using Cmd As New SqlCommand(" UPDATE " & DBNameNewPeriod & ".dbo.Chk_id SET Current_IdPeople = ( select top 1 Current_IdPeople FROM " & OldDbname & ".dbo.Chk_id   where id=@IdSourcePeriod) WHERE Id = @Id ", PublicFunction.NewConectionBankToTax)
                                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dt_All_Sanad_With_Chk_id.Rows(i1)("Id")
                                Cmd.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = dt_All_Sanad_With_Chk_id.Rows(i1)("IdSourcePeriod")
                                Cmd.Transaction = TransB
                                Cmd.ExecuteNonQuery()
                            End Using
                        End If
                    Next
                End If
                ' All changes of the bulk sweep are committed here together.
                TransB.Commit()
                TransB.Dispose()

                If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                    PublicFunction.NewConectionBankToTax.Close()
                End If
                Return True
            End If

            ' Single-check mode, reached when the flag is False.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Open()
            End If
            TransB = PublicFunction.NewConectionBankToTax.BeginTransaction()

            ' Finds state rows of the new check whose document number also appears on the old
            ' check's state rows, excluding 0 and PrimIdSanad, and is listed in
            ' TransferListToTaxPeriod for this type. That table has no database prefix, so it
            ' resolves against the connection's current database. These rows are read before the
            ' renumbering below.
            Using CmD As New SqlCommand("select AutoId,Id,Current_Number_Type from  " & DBNameNewPeriod & ".dbo.Chk_State  where  id= @IdChkGetpayNew and  Current_Number_Type in ( SELECT Current_Number_Type FROM " & OldDbname & ".dbo.Chk_State WHERE Id = @Id AND Current_Number_Type <> 0 AND Current_Number_Type <> @PrimIdSanad AND Current_Number_Type IN ( SELECT IdInCurrentPeriod FROM TransferListToTaxPeriod WHERE " & If(TypeSanad = 12, " TypeSanad IN ( 11 ,12 ) ", "TypeSanad=" & TypeSanad) & " ) )", PublicFunction.NewConectionBankToTax)
                CmD.Parameters.AddWithValue("@IdChkGetpayNew", SqlDbType.NVarChar).Value = IdNewChk
                CmD.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = IdChk
                CmD.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                CmD.Transaction = TransB
                dtfind.Load(CmD.ExecuteReader)
            End Using

            ' Renumbers PrimIdSanad to IDSanadGetPay in the new check's chk_get_pay
            ' Current_Number_Type and Number_Type and in its state rows. Each statement only
            ' touches values still equal to PrimIdSanad, so a second run changes nothing more.
            Using Cmd As New SqlCommand("Update " & DBNameNewPeriod & ".dbo.Chk_Get_Pay set Current_Number_Type=@IDSanadGetPay where id= @Id and Current_Number_Type=@PrimIdSanad;
                                                        Update " & DBNameNewPeriod & ".dbo.Chk_Get_Pay set Number_Type=@IDSanadGetPay where id= @Id and Number_Type=@PrimIdSanad;
                                                        Update " & DBNameNewPeriod & ".dbo.chk_state set Current_Number_Type=@IDSanadGetPay where id= @Id and Current_Number_Type=@PrimIdSanad", PublicFunction.NewConectionBankToTax)
                Cmd.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdSanad
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.NVarChar).Value = IdNewChk
                Cmd.Parameters.AddWithValue("@IDSanadGetPay", SqlDbType.NVarChar).Value = IDSanadGetPay
                Cmd.Transaction = TransB
                Cmd.ExecuteNonQuery()
            End Using

            If dtfind.Rows.Count > 0 Then
                For i2 As Integer = 0 To dtfind.Rows.Count - 1
                    ' Moves each found row to the new-period id of its document taken from the old
                    ' period's TransferListToTaxPeriod; for example, a row numbered 40 whose entry
                    ' has IdInNewperiod 95 becomes 95. A missing or non-positive id leaves the row
                    ' as it is.
                    Using Cmd As New SqlCommand("DECLARE @NewId INT; SELECT @NewId = IdInNewperiod FROM  " & OldDbname & ".dbo.TransferListToTaxPeriod WHERE " & If(TypeSanad = 12, " TypeSanad IN ( 11 ,12 ) ", "TypeSanad=" & TypeSanad) & " AND IdInCurrentPeriod = @IdInCurrentPeriod; IF (@NewId IS NOT NULL AND @NewId > 0) BEGIN UPDATE " & DBNameNewPeriod & ".dbo.Chk_State SET Current_Number_Type = @NewId WHERE AutoId = @AutoId; END ", PublicFunction.NewConectionBankToTax)
                        Cmd.Parameters.AddWithValue("@IdInCurrentPeriod", SqlDbType.NVarChar).Value = dtfind.Rows(i2)("Current_Number_Type")
                        Cmd.Parameters.AddWithValue("@AutoId", SqlDbType.BigInt).Value = dtfind.Rows(i2)("AutoId")
                        Cmd.Transaction = TransB
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
            End If
            ' The single-check changes commit together here.
            TransB.Commit()
            TransB.Dispose()

            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return True
        Catch ex As Exception
            ' A failure before the commit undoes every change made in this call, whichever mode
            ' was used.
            If TransB IsNot Nothing Then
                TransB.Rollback()
                TransB.Dispose()
            End If

            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open Then
                PublicFunction.NewConectionBankToTax.Close()
            End If
            Return False
        End Try

    End Function


End Class
