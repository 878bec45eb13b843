Imports System.Data.SqlClient
Imports CYVOVO.PublicClass
Imports System.Transactions

''' <summary>
''' Deletes accounting documents of many kinds when a period is closed, together with their ledger
''' rows, cheques and automatic documents. Most public Delete methods first refuse on a blocking
''' condition, such as GetStateSanadDouble returning 2 for a permanent automatic document, and then
''' hand the work to a Del worker. The transactional workers in this class enlist the shared
''' ConectionBank in a CommittableTransaction, read ledger ids from the document row, delete it and
''' its Moein_People, Moein_Bank or Moein_Box rows, commit, and mostly log through TraceUser. Factor
''' and payment cheques are deleted, handed back, or rolled back to their state at
''' Date_EndAccounting using GetChkSanad's id list.
''' </summary>
Public Class DeleteSanadEndAccounting

#Region "Sanad Double"

    ''' <summary>
    ''' Removes a manual ledger document and its items, but only rows whose Insert_type is 0.
    ''' </summary>
    Public Function DeleteSanadDouble(ByVal IdManualSanad As Long, DelSanadType As Integer) As TransferResult
        ' The result starts empty, and both the success path and the catch path set Success and
        ' ErrorMessage on it before returning it to the caller.
        Dim Transact As New TransferResult
        ' The transaction is created outside the Try so that the catch block can still reach it
        ' and roll it back. Each path ends by disposing it exactly once, after Commit or after
        ' Rollback.
        Dim TransactionScope As New CommittableTransaction

        Try
            ' Any connection state other than Open, including Closed, leads to Open. An already
            ' open connection is used as it stands, without the close-and-reopen step that
            ' Del_Factor performs before it enlists.
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' Enlisting before any command puts both deletes into one transaction.
            ConectionBank.EnlistTransaction(TransactionScope)

            ' Items are deleted through a join on the header, so this must run before the header
            ' is deleted.
            Using CmdItemSanadDouble As New SqlCommand("DELETE I FROM ItemSanadDouble I INNER JOIN ListSanadDouble L ON I.IdListSanad = L.IdManualSanad" & " WHERE L.IdManualSanad = " & IdManualSanad & " and Insert_type=0", ConectionBank)
                CmdItemSanadDouble.ExecuteNonQuery()
            End Using

            ' When Insert_type is not 0, both deletes match nothing and the method still reports
            ' success, because no affected-row count is checked. IdManualSanad is a Long, so
            ' concatenating it into the SQL text yields plain digits.
            Using CmdListSanadDouble As New SqlCommand("DELETE ListsanadDouble WHERE IdManualSanad = " & IdManualSanad & " and Insert_type=0;", ConectionBank)
                CmdListSanadDouble.ExecuteNonQuery()
            End Using

            ' Commit makes the item delete and the header delete permanent together. If either
            ' ExecuteNonQuery had thrown, control would already be in the catch block, and neither
            ' delete would survive.
            TransactionScope.Commit()
            TransactionScope.Dispose()

            ' The connection is closed after commit, so the next method that uses the shared
            ' connection finds it closed and opens it again itself.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ' The log is written only after commit, so a rolled-back delete leaves no trace entry.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "سند حسابداری", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdManualSanad, "")

            ' Success is set with an empty message whether or not any row was actually removed. An
            ' id with no header at all therefore also reports success.
            Transact.Success = True
            Transact.ErrorMessage = ""
            Return Transact

        Catch ex As Exception
            ' Rollback discards whichever deletes had already run. A failure thrown by Open or by
            ' EnlistTransaction also reaches this point, and the rollback then has nothing to
            ' undo.
            TransactionScope.Rollback()
            TransactionScope.Dispose()

            ' Only an open connection is closed here, because a failure during Open can leave the
            ' connection in another state.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            Transact.Success = False
            ' The raw exception text becomes the message, and no trace entry is written on this
            ' path.
            Transact.ErrorMessage = ex.Message.ToString
            Return Transact
        End Try
    End Function

#End Region

#Region " ~Factor"

    ''' <summary>
    ''' Entry point for deleting a factor. It runs the blocking checks, removes the automatic
    ''' document, then calls Del_Factor.
    ''' </summary>
    Public Function DeleteFactor(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String, NamePeople As String, D_date As String) As TransferResult
        ' This result is used only for refusals and exceptions. Once deletion starts, it is
        ' replaced entirely by the TransferResult that Del_Factor returns.
        Dim Transaction As New TransferResult
        Dim state As Integer = TypeSanad
        ' Callers pass codes 27, 28 and 29 for kinds stored internally as 10, 11 and 9. Every
        ' later check and table lookup uses the mapped state; for example, TypeSanad 28 becomes
        ' state 11. The automatic document keeps the caller's code, as 9, 10 and 11 are there the
        ' purchase-charge, charge and receipt documents.
        If TypeSanad = 27 Then state = Halat_factor.preFactorBuy
        If TypeSanad = 28 Then state = Halat_factor.preFactorBackSell
        If TypeSanad = 29 Then state = Halat_factor.preFactorBuyToFactor
        ' Every refusal below returns before any row or automatic document is changed. The order
        ' of these checks therefore affects only which message the caller sees when more than one
        ' applies.
        Try
            ' For states 3, 4 and 8, HaveState_TAX returns False for factors already sent to the
            ' tax system, and those cannot be deleted.
            If state = Halat_factor.FactorSell Or state = Halat_factor.FactorBackSell Or state = Halat_factor.FactorService Then '**********************************فاکتور فروش و  برگشت فروش*******************
                ' HaveState_TAX receives the mapped state, which is also the TypeLink it matches
                ' in Tax_ResponseBill. For states 3, 4 and 8, the mapping above leaves the
                ' caller's value unchanged.
                If HaveState_TAX(IdSanad, state) = False Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "فاکتور مورد نظر جزء فاکتورهای ارسالی به سامانه مودیان می باشد و غیر قابل حذف است "
                    Return Transaction
                End If
            End If
            ' Confirmed pre-factors of states 7, 10 and 11 cannot be deleted.
            If state = Halat_factor.preFactorSell Or state = Halat_factor.preFactorBuy Or state = Halat_factor.preFactorBackSell Then
                ' GetPreSellState returns 0 when its query fails or finds no row, so both cases
                ' let deletion continue. State 10 is reached from TypeSanad 27, and state 11 from
                ' TypeSanad 28.
                If GetPreSellState(IdSanad, state) = 1 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = " فاکتور مورد نظر قبلا تایید شده است و غیر قابل حذف است"
                    Return Transaction
                End If
            End If
            ' This is filled only after the permanent-document check and is then passed to
            ' Del_Factor. Del_Factor both excludes these cheque ids from deletion and rolls each
            ' of them back.
            Dim str_Idchk As String

            ' VB's And binds tighter than Or, so this reads Double_State = 1 Or
            ' (hasNewFloatingCoding And state <> 11). With Double_State = 1, a state-11 factor
            ' still has its automatic document checked and deleted.
            If Double_State = 1 Or hasNewFloatingCoding = True And state <> Halat_factor.preFactorBackSell Then
                ' The automatic document is looked up by the caller's TypeSanad as text, not by
                ' the mapped state. For example, TypeSanad 28 queries "28", even though every
                ' later check uses 11.
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, CStr(TypeSanad))
                ' ST = 2 means the linked ledger document is permanent, so deletion is refused.
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If
            ' Kinds 6, 7, 9, 10 and 11 get no exclusion list. Del_Factor skips its cheque section
            ' for the same five states, so the two lists must stay in step.
            str_Idchk = If(state = Halat_factor.factorDamage Or state = Halat_factor.preFactorSell Or state = Halat_factor.preFactorBuyToFactor Or state = Halat_factor.preFactorBuy Or state = Halat_factor.preFactorBackSell, "", GetChkSanad(IdSanad, state, D_date))

            ' A state-3 factor that has an exit record or a return factor cannot be deleted.
            If state = Halat_factor.FactorSell Then
                ' Any nonzero result from AreYouExitFactor refuses deletion, whether positive or
                ' negative.
                If AreYouExitFactor(IdSanad) <> 0 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = " فاکتور مورد نظر در بخش خروجی فاکتور ثبت شده است و قابل حذف نیست"
                    Return Transaction
                End If

                ' The id of the return factor found is quoted in the message. Only a value above
                ' zero refuses deletion, so zero or a negative result lets deletion continue.
                Dim BackFactorId As Long = AreYouBackFactor(IdSanad)
                If BackFactorId > 0 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = " فاکتور مورد نظر دارای  فاکتور برگشتی به شماره " & BackFactorId & "  می باشدو  قابل حذف نیست"
                    Return Transaction
                End If

            End If
            ' A state-0 factor with recorded charges cannot be deleted.
            If state = Halat_factor.sabtFactorKharid Then
                ' Only state 0 is checked for recorded charges; no other state consults
                ' AreYouChargeFactor.
                If AreYouChargeFactor(IdSanad) <> 0 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = " فاکتور مورد نظر دارای هزینه ثبت شده است و قابل حذف نیست"
                    Return Transaction
                End If
            End If
            ' The automatic document is removed only after every refusal above, and outside the
            ' transaction that Del_Factor opens.
            If Double_State = 1 Or hasNewFloatingCoding = True And state <> Halat_factor.preFactorBackSell Then ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, TypeSanad)
            ' Del_Factor receives the mapped state, a MonFac of 0 and the exclusion list. Its
            ' TransferResult, including a success message that lists any rolled-back cheques, is
            ' what DeleteFactor returns.
            Transaction = Del_Factor(IdSanad, state, NamePeople, 0, str_Idchk)

        Catch ex As Exception
            ' Exceptions from the checks or from DelAutomaticSanad land here. Del_Factor catches
            ' its own exceptions and returns them inside its result instead.
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString()
        End Try

        Return Transaction
    End Function

    ''' <summary>
    ''' Deletes one factor of the given mapped state in a single transaction. It releases links from
    ''' pre-factor and mobile tables, deletes or hands back the factor's cheques, rolls back the
    ''' cheques in str_Idchk, then reads and deletes the factor's list row, its ledger rows and its
    ''' havaleh links. The log entry is written after commit. DeleteFactor runs the refusal checks
    ''' and removes the automatic document before calling it.
    ''' </summary>
    Public Function Del_Factor(ByVal IdFac As Long, state As Long, NameP As String, MonFac As Double, str_Idchk As String) As TransferResult
        Dim Transaction As New TransferResult

        ' This is read before the transaction starts; the value is used only for the log entry
        ' after commit.
        Dim namesanadfactor As String = ListKalaFactor(state, IdFac)
        ' DT holds the factor's ledger ids and is filled before the list row is deleted. It stays
        ' empty for the states that skip the ledger section, and ledger cleanup is then skipped
        ' for them as well.
        Dim DT As New DataTable
        Dim CMD As New SqlClient.SqlDataAdapter
        If CMD IsNot Nothing Then CMD.Dispose()
        ' The transaction is created before the Try so that the catch can roll back every
        ' statement run after enlistment.
        Dim Transact As New CommittableTransaction

        Try
            ' Closing first makes the connection reopen without any enlistment. EnlistTransaction
            ' fails on a connection already enlisted in another transaction.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            ' From here on, commands issued on ConectionBank run inside this transaction until
            ' Commit or Rollback. That covers the link releases, the cheque work and the ledger
            ' deletes.
            ConectionBank.EnlistTransaction(Transact)
            ' Pre-factor and mobile links are released only when Value_Version is "6".
            If Value_Version = "6" Then
                ' A deleted state-3 factor frees the sell pre-factors whose IdFactorSell points at
                ' it and the mobile sell rows whose IdSell points at it. Both are set back to
                ' unconfirmed, with a note written into Disc.
                If state = Halat_factor.FactorSell Then
                    ' Only pre-factors in ConfirmState 1 that point at this factor are released.
                    Using cmd_linkSellfac As New SqlCommand("UPDATE  ListPreFactorSell SET ConfirmState=0,IdFactorSell=NULL,Disc=N'فاکتور حذف شد' WHERE ConfirmState=1 and IdFactorSell =" & IdFac, ConectionBank)
                        cmd_linkSellfac.ExecuteNonQuery()
                    End Using
                    ' Unlike the pre-factor update above, mobile sell rows are reset whatever
                    ' their Confirm value, provided IdSell points at this factor.
                    Using cmd_linkSellfac As New SqlCommand("UPDATE  Mobile_ListFactorSell SET [Confirm]=0,Disc=N'فاکتور حذف شد',IdSell=NULL WHERE IdSell =" & IdFac, ConectionBank)
                        cmd_linkSellfac.ExecuteNonQuery()
                    End Using
                End If
                ' State 0 frees ListPreFactorBuy rows in ConfirmState 1 that are linked through
                ' IdFactorBuy. PreListFactorBuy gets its own note later, in the batch that deletes
                ' the list row.
                If state = Halat_factor.sabtFactorKharid Then
                    Using cmd_linkBuyfac As New SqlCommand("UPDATE  ListPreFactorBuy SET ConfirmState=0,IdFactorBuy=NULL,Disc=N'فاکتور حذف شد' WHERE ConfirmState=1 and IdFactorBuy =" & IdFac, ConectionBank)
                        cmd_linkBuyfac.ExecuteNonQuery()
                    End Using
                End If
                If state = Halat_factor.preFactorBuyToFactor Then
                    ' State 9 releases pre-purchase rows in ConfirmState 2, whereas state 0
                    ' releases those in ConfirmState 1.
                    Using cmd_linkBuyfac As New SqlCommand("UPDATE  ListPreFactorBuy SET ConfirmState=0,IdFactorBuy=NULL,Disc=N'فاکتور حذف شد' WHERE ConfirmState=2 and IdFactorBuy =" & IdFac, ConectionBank)
                        cmd_linkBuyfac.ExecuteNonQuery()
                    End Using
                End If
                If state = Halat_factor.preFactorSell Then
                    ' For state 7, only mobile rows with Confirm 3 are released.
                    Using cmd_PreSellfac As New SqlCommand("UPDATE  Mobile_ListFactorSell SET [Confirm]=0,Disc=N'فاکتور حذف شد',IdSell=NULL WHERE [Confirm]=3 and IdSell =" & IdFac, ConectionBank)
                        cmd_PreSellfac.ExecuteNonQuery()
                    End Using
                End If
                ' State 4 resets three sources in turn: mobile return rows, return pre-factors in
                ' ConfirmState 1, and mobile damage rows linked through IdBackSell.
                If state = Halat_factor.FactorBackSell Then
                    Using cmd_DeleteMobilBackSell As New SqlCommand("UPDATE  Mobile_ListFactorBackSell SET [Confirm]=0,Disc=N'فاکتور حذف شد',IdBackSell=NULL WHERE IdBackSell =" & IdFac, ConectionBank)
                        cmd_DeleteMobilBackSell.ExecuteNonQuery()
                    End Using
                    Using cmd_PreBackSellfac As New SqlCommand("UPDATE  ListPreFactorBackSell SET ConfirmState=0,IdFacBackSell=NULL,Disc=N'فاکتور حذف شد' WHERE ConfirmState=1 and IdFacBackSell =" & IdFac, ConectionBank)
                        cmd_PreBackSellfac.ExecuteNonQuery()
                    End Using
                    ' Damage rows are released only while DamageState is 1, and DamageState is
                    ' reset to 0 with them.
                    Using cmd_DeleteMobileBackSellDamage As New SqlCommand("UPDATE  Mobile_ListFactorDamage SET [Confirm]=0,Disc=N'فاکتور حذف شد',IdBackSell=NULL,DamageState=0 WHERE DamageState=1 and IdBackSell =" & IdFac, ConectionBank)
                        cmd_DeleteMobileBackSellDamage.ExecuteNonQuery()
                    End Using
                End If
                ' For state 6, every mobile damage row linked through IdBackSell is reset. Unlike
                ' the state-4 update above, there is no DamageState filter, and DamageState is
                ' left as it is.
                If state = Halat_factor.factorDamage Then
                    Using cmd_DeleteMobileBackSell As New SqlCommand("UPDATE  Mobile_ListFactorDamage SET [Confirm]=0,Disc=N'فاکتور حذف شد',IdBackSell=NULL WHERE IdBackSell =" & IdFac, ConectionBank)
                        cmd_DeleteMobileBackSell.ExecuteNonQuery()
                    End Using
                End If
            End If
            ' States 6, 7, 9, 10 and 11 skip all cheque work here, including the rollback of
            ' str_Idchk, which DeleteFactor passes as empty for those states.
            If state <> Halat_factor.factorDamage And state <> Halat_factor.preFactorSell And state <> Halat_factor.preFactorBuyToFactor And state <> Halat_factor.preFactorBuy And state <> Halat_factor.preFactorBackSell Then
                Dim dtcheques As New DataTable
                ' A cheque matches when either its original document (Type, Number_Type) or its
                ' current one (Current_Type, Current_Number_Type) is this factor. A cheque that
                ' started on this factor and one that moved to it are therefore both found. Ids in
                ' str_Idchk are excluded because the rollback loop below handles them.
                Using CMDGetChkSanad As New SqlDataAdapter("SELECT ID,Kind,Current_Kind,Current_Number_Type FROM Chk_Get_Pay WHERE ((Type=" & state & " AND Number_Type=" & IdFac & ") OR (Current_Type=" & state & " AND Current_Number_Type=" & IdFac & "))" & If(str_Idchk <> "", " AND id not in (" & str_Idchk & " )  ", ""), ConectionBank)
                    CMDGetChkSanad.Fill(dtcheques)
                End Using

                ' Each cheque is handled on its own. An exception on any one of them throws out of
                ' the loop and rolls back the whole factor deletion.
                For i As Integer = 0 To dtcheques.Rows.Count - 1
                    Dim dtMoedi As New DataTable
                    ' A cheque whose kind never changed is removed with its whole history. One
                    ' whose kind changed is handed back to its original holder instead of being
                    ' deleted.
                    If dtcheques.Rows(i).Item("Kind") = dtcheques.Rows(i).Item("Current_Kind") Then
                        ' Ledger ids are read first because the batch below deletes
                        ' Sanad_ChangeChk, which is the only place these ids are held.
                        Using Cmd_delChkMoein As New SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM Sanad_ChangeChk WHERE idchk = @Id", ConectionBank)
                            ' AddWithValue takes a value, not a type, as its second argument. The
                            ' BigInt enum is overwritten by .Value, so the parameter type is
                            ' inferred from the row value.
                            Cmd_delChkMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                            ' Load appends this cheque's exchange rows. dtMoedi is created anew on
                            ' each pass, so ledger ids never carry over from one cheque to the
                            ' next.
                            dtMoedi.Load(Cmd_delChkMoein.ExecuteReader)
                        End Using
                        ' Return records are removed first, keyed by the cheque id read from
                        ' dtcheques.
                        Using Cmd_DeleteFromChkReturn As New SqlCommand("DELETE FROM ChkReturn WHERE IdChk=@IdChk", ConectionBank)
                            Cmd_DeleteFromChkReturn.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                            Cmd_DeleteFromChkReturn.ExecuteNonQuery()
                        End Using
                        ' Rows in Chk_state, Chk_Id and Sanad_ChangeChk keyed by this cheque go
                        ' before the Chk_Get_Pay row itself.
                        Using Cmd_ValidFromChePardakht As New SqlCommand("DELETE FROM  Chk_state WHERE ID=@ID;DELETE FROM  Chk_Id WHERE ID=@ID;DELETE FROM Sanad_ChangeChk where idchk=@ID;DELETE FROM  Chk_Get_Pay  WHERE ID=@ID;", ConectionBank)
                            Cmd_ValidFromChePardakht.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                            Cmd_ValidFromChePardakht.ExecuteNonQuery()
                        End Using
                    Else

                        'update Current Id obj
                        Using Cmd_UpdatePeople As New SqlCommand("Update  Chk_Get_Pay SET Current_Type=[Type],Current_Number_Type=[Number_Type],Current_Kind=Kind,Current_Type_Chk=Type_Chk,IdUser=@IdUser WHERE Id=@IDAuto ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@IDAuto ; INSERT INTO Chk_State (Id,D_Date,Current_State,Disc,TmpId,IdUser,Current_Number_Type) values(@IDAuto ,@D_Date,@Current_State,@Disc,@TmpId,@IdUser,@Current_Number_Type)", ConectionBank)
                            ' The batch resets the current columns to the original ones and
                            ' returns the cheque to IdPeople. It also appends a state row with
                            ' Current_State 0 so the history records the reversal.
                            Cmd_UpdatePeople.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                            Cmd_UpdatePeople.Parameters.AddWithValue("@IDAuto", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                            ' @D_Date is written from GetDate(0), the same value that the trace
                            ' entries in this class record.
                            Cmd_UpdatePeople.Parameters.AddWithValue("@D_Date", SqlDbType.BigInt).Value = GetDate(0)
                            Cmd_UpdatePeople.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = 0
                            Cmd_UpdatePeople.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "تغییر وضعیت از خرج شده به اسناد دریافتی"
                            Cmd_UpdatePeople.Parameters.AddWithValue("@TmpId", SqlDbType.BigInt).Value = DBNull.Value
                            ' Current_Number_Type comes from dtcheques, which was read before the
                            ' reset above. The new state row therefore records the document the
                            ' cheque was on just before it was handed back.
                            Cmd_UpdatePeople.Parameters.AddWithValue("@Current_Number_Type", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Current_Number_Type")
                            Cmd_UpdatePeople.ExecuteNonQuery()
                        End Using


                        ' This must follow the insert above. It copies the restored current values
                        ' into the snapshot columns of the newest state row, which is the row just
                        ' inserted.
                        Using Cmd_ChkState_UpdateRelated As New SqlCommand("UPDATE CS SET CS.C_Kind = CP.Current_Kind, CS.C_Type = CP.Current_Type, CS.C_Type_Chk = CP.Current_Type_Chk FROM Chk_State CS INNER JOIN Chk_Get_Pay CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );
                                                 UPDATE CS SET CS.C_IdPeople = CP.Current_IdPeople FROM Chk_State CS INNER JOIN Chk_Id CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );", ConectionBank)
                            Cmd_ChkState_UpdateRelated.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                            Cmd_ChkState_UpdateRelated.ExecuteNonQuery()
                        End Using
                    End If
                    ' dtMoedi is filled only in the delete branch, so a handed-back cheque keeps
                    ' its ledger rows.
                    If dtMoedi.Rows.Count > 0 Then

                        ' For example, a Sanad_ChangeChk row with BoxMoein 40 and BankMoein 41
                        ' deletes only Moein_Box row 40, and bank row 41 is left in place.
                        For j As Integer = 0 To dtMoedi.Rows.Count - 1
                            ' Each Sanad_ChangeChk row deletes at most one ledger entry, chosen in
                            ' the order box, bank, people.
                            If dtMoedi.Rows(j).Item("BoxMoein") IsNot DBNull.Value Then

                                Using Cmd_DelMoeinBox As New SqlCommand("Delete from Moein_Box  where Id=@Id", ConectionBank)
                                    ' The id is converted through its text form with CLng. A value
                                    ' that is not numeric throws, and the whole transaction rolls
                                    ' back.
                                    Cmd_DelMoeinBox.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtMoedi.Rows(j).Item("BoxMoein").ToString())
                                    Cmd_DelMoeinBox.ExecuteNonQuery()
                                End Using

                            ElseIf dtMoedi.Rows(j).Item("BankMoein") IsNot DBNull.Value Then
                                Using Cmd_DelMoeinBank As New SqlCommand("delete from Moein_Bank where Id=@Id", ConectionBank)
                                    Cmd_DelMoeinBank.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtMoedi.Rows(j).Item("BankMoein").ToString())
                                    Cmd_DelMoeinBank.ExecuteNonQuery()
                                End Using
                            ElseIf dtMoedi.Rows(j).Item("PeopleMoein") IsNot DBNull.Value Then
                                Using Cmd_DelMoeinPeople As New SqlCommand("Delete from Moein_People  where Id=@Id", ConectionBank)
                                    Cmd_DelMoeinPeople.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtMoedi.Rows(j).Item("PeopleMoein").ToString())
                                    Cmd_DelMoeinPeople.ExecuteNonQuery()
                                End Using
                            End If
                        Next
                    End If
                    ' The table is disposed on both branches; on the hand-back branch it is still
                    ' empty at this point.
                    dtMoedi.Dispose()
                Next
                dtcheques.Dispose()
                ' str_Idchk lists cheques that GetChkSanad found to have moved on since this
                ' document. They are not deleted but rolled back to their state as of
                ' Date_EndAccounting.
                If str_Idchk <> "" Then
                    ' Entries come from GetChkSanad, which can repeat an id. Each entry, repeats
                    ' included, runs the rollback below once.
                    Dim lchk = str_Idchk.Split(",")
                    For Each c In lchk
                        ' Each entry must be a plain integer. CLng throws on anything else, and
                        ' the whole transaction rolls back.
                        Dim chk As Long = CLng(c.Trim)
                        Dim dtChk As New DataTable
                        ' Rows come newest first by AutoId, one row per recorded state of the
                        ' cheque.
                        Using adr As New SqlDataAdapter("SELECT Chk.ID ,Chk.GetDate ,Chk.Kind ,Chk.Current_Kind ,Chk.State ,Chk.Current_State ,Chk.Type ,Chk.Current_Type ,Chk.Number_Type ,Chk.Current_Number_Type ,Chk.Type_Chk ,Chk.Current_Type_Chk " & _
                                                        ",Chk_S.AutoId ,Chk_S.D_Date ,Chk_S.Current_State as Current_State2 ,Chk_S.Disc ,isnull(Chk_S.Current_Number_Type,0) as Current_Number_Type2  ,Chk_S.C_Kind ,Chk_S.C_Type ,Chk_S.C_Type_Chk ,Chk_S.C_IdPeople " & _
                                                            "FROM Chk_Get_Pay Chk INNER JOIN Chk_State Chk_S ON Chk.id = Chk_S.id AND Chk.id =" & chk & " ORDER BY AutoId  desc", ConectionBank)
                            ' The cheque id is concatenated as a Long. The inner join keeps only
                            ' cheques that have at least one Chk_State row, so a cheque with no
                            ' state row yields nothing and is left untouched.
                            adr.Fill(dtChk)
                        End Using
                        ' DTChkMain collects the ledger ids of this cheque's exchange records. It
                        ' is created once per cheque and loaded at most once, because the loop
                        ' exits after the first qualifying row.
                        Dim DTChkMain = New DataTable
                        ' States are walked from newest to oldest. For example, with states dated
                        ' before, on and after the closing date, the after-date row is skipped,
                        ' the on-date row drives the rollback, and the older row is never read.
                        For i As Integer = 0 To dtChk.Rows.Count - 1

                            ' Only the newest state dated on or before the closing date drives the
                            ' rollback; the loop stops after it. Dates travel as nvarchar strings
                            ' in this file's SQL, so this compares the stored text.
                            If dtChk.Rows(i)("d_date") <= Date_EndAccounting Then

                                ' If the state row points at the cheque's original document, the
                                ' original columns are restored as a whole. Otherwise they are
                                ' rebuilt from the state row's snapshot columns.
                                If dtChk.Rows(i)("Current_Number_Type2") = dtChk.Rows(i)("Number_Type") Then
                                    ' All current columns are restored from the originals, and
                                    ' Current_State is taken from the kept row. For example, a
                                    ' kept row with Current_State2 2 leaves the cheque in state 2
                                    ' on its original document.
                                    Using CmdEditChkst3 As New SqlCommand("Update  Chk_Get_Pay SET Current_Type=[Type],Current_Number_Type=[Number_Type],Current_Kind=Kind,Current_Type_Chk=Type_Chk,Current_State=@Current_State,IdUser=@IdUser WHERE Id=@Id ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@Id ;", ConectionBank)
                                        CmdEditChkst3.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                                        CmdEditChkst3.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = dtChk.Rows(i)("Current_State2")
                                        CmdEditChkst3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                        CmdEditChkst3.ExecuteNonQuery()
                                    End Using
                                    ' The restored current values are copied into the snapshot
                                    ' columns of the cheque's newest state row by AutoId, just as
                                    ' in the hand-back branch.
                                    Using Cmd_UpdateChkSanad As New SqlCommand("UPDATE CS SET CS.C_Kind = CP.Current_Kind, CS.C_Type = CP.Current_Type, CS.C_Type_Chk = CP.Current_Type_Chk FROM Chk_State CS INNER JOIN Chk_Get_Pay CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );
                                                 UPDATE CS SET CS.C_IdPeople = CP.Current_IdPeople FROM Chk_State CS INNER JOIN Chk_Id CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );", ConectionBank)
                                        Cmd_UpdateChkSanad.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                        Cmd_UpdateChkSanad.ExecuteNonQuery()
                                    End Using
                                Else
                                    ' This is the fallback kind used when the snapshot has no
                                    ' C_Kind. A state-0 row gets 1 when its description carries
                                    ' the phrase written by the hand-back branch above. Otherwise
                                    ' states 0, 1, 2 and 4 get the original kind, and any other
                                    ' state leaves 0.
                                    Dim ValChangChk As Integer = 0
                                    ' For example, a kept row with Current_State2 2 and Kind 5
                                    ' gives 5, while Current_State2 3 leaves the value at 0.
                                    If dtChk.Rows(i)("Current_State2") = 0 Then
                                        If dtChk.Rows(i)("Disc").ToString.Contains("خرج شده") Then
                                            ValChangChk = 1
                                        Else
                                            ValChangChk = dtChk.Rows(i)("kind")
                                        End If
                                    ElseIf dtChk.Rows(i)("Current_State2") = 1 Then
                                        ValChangChk = dtChk.Rows(i)("kind")
                                    ElseIf dtChk.Rows(i)("Current_State2") = 2 Then
                                        ValChangChk = dtChk.Rows(i)("kind")
                                    ElseIf dtChk.Rows(i)("Current_State2") = 4 Then
                                        ValChangChk = dtChk.Rows(i)("kind")
                                    End If

                                    ' Current_type is written only when the snapshot has a C_Kind.
                                    ' The SQL text and the conditional parameter below must stay
                                    ' in step.
                                    Using CmdEditChkOld As New SqlCommand("Update  Chk_Get_Pay SET  Current_State=@Current_State,Current_Number_Type=@Current_Number_Type,Current_Kind=@Current_Kind ,IdUser=@IdUser " & If(dtChk.Rows(i)("C_Kind") Is DBNull.Value, " ", ",Current_type=@Current_type") & " WHERE Id=@Id ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@Id ;", ConectionBank)
                                        CmdEditChkOld.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                                        CmdEditChkOld.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                        CmdEditChkOld.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = dtChk.Rows(i)("Current_State2")
                                        ' The document number comes from the kept row, where the
                                        ' query's isnull has already turned a null into 0.
                                        CmdEditChkOld.Parameters.AddWithValue("@Current_Number_Type", SqlDbType.BigInt).Value = dtChk.Rows(i)("Current_Number_Type2")
                                        ' C_Kind is used when it is neither null nor empty;
                                        ' otherwise ValChangChk is used. For example, a null
                                        ' C_Kind with Current_State2 1 and Kind 4 writes 4.
                                        CmdEditChkOld.Parameters.AddWithValue("@Current_Kind", SqlDbType.BigInt).Value = If(dtChk.Rows(i)("C_Kind") Is DBNull.Value, ValChangChk, If(String.IsNullOrEmpty(CStr(dtChk.Rows(i)("C_Kind"))), ValChangChk, dtChk.Rows(i)("C_Kind")))
                                        If Not dtChk.Rows(i)("C_Kind") Is DBNull.Value Then
                                            ' C_Kind is known to be non-null here, so only the
                                            ' empty-string fallback to 12 can apply.
                                            CmdEditChkOld.Parameters.AddWithValue("@Current_type", SqlDbType.BigInt).Value = If(dtChk.Rows(i)("C_Kind") Is DBNull.Value, 12, If(String.IsNullOrEmpty(dtChk.Rows(i)("C_Kind")), 12, dtChk.Rows(i)("C_Kind")))
                                        End If
                                        CmdEditChkOld.ExecuteNonQuery()
                                    End Using
                                End If

                                ' Exchange ledger rows are kept for state 1 and removed for every
                                ' other state. Their ids are read before the Sanad_ChangeChk rows
                                ' are deleted.
                                If dtChk.Rows(i)("Current_State2") <> 1 Then
                                    Using Cmd_SelectSanadChangeChk As New SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM Sanad_ChangeChk WHERE idchk = @Id", ConectionBank)
                                        Cmd_SelectSanadChangeChk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                        ' The exchange ids are loaded before the Sanad_ChangeChk
                                        ' rows are deleted, so the ledger deletes further down can
                                        ' still find them.
                                        DTChkMain.Load(Cmd_SelectSanadChangeChk.ExecuteReader)
                                    End Using
                                    Using cmdorg31 As New SqlClient.SqlCommand("delete from  Sanad_ChangeChk  where idchk=@Id ", ConectionBank)
                                        cmdorg31.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                        cmdorg31.ExecuteNonQuery()
                                    End Using

                                End If
                                ' Every state dated after the closing date is dropped, leaving the
                                ' history as it stood at period end.
                                Using cmdorg4 As New SqlClient.SqlCommand("delete from  Chk_State  where id=@Id and d_date>@DateEnd ", ConectionBank)
                                    cmdorg4.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                    ' Unlike Del_ChkState, this delete has no AutoId bound. Every
                                    ' state dated after the closing date goes, whatever its
                                    ' position in the history.
                                    cmdorg4.Parameters.AddWithValue("@DateEnd", SqlDbType.NVarChar).Value = If(Date_EndAccounting, "")
                                    cmdorg4.ExecuteNonQuery()
                                End Using

                                ' Each exchange row deletes at most one ledger entry, in the same
                                ' box, then bank, then people order as the cheque delete branch.
                                If DTChkMain.Rows.Count > 0 Then
                                    For j As Integer = 0 To DTChkMain.Rows.Count - 1
                                        If DTChkMain.Rows(j).Item("BoxMoein") IsNot DBNull.Value Then
                                            Using cmdincome3 As New SqlClient.SqlCommand("Delete from Moein_Box  where Id=@Id", ConectionBank)
                                                cmdincome3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("BoxMoein").ToString())
                                                cmdincome3.ExecuteNonQuery()
                                            End Using
                                        ElseIf DTChkMain.Rows(j).Item("BankMoein") IsNot DBNull.Value Then
                                            Using cmdincome2 As New SqlClient.SqlCommand("delete from Moein_Bank where Id=@Id", ConectionBank)
                                                cmdincome2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("BankMoein").ToString())
                                                cmdincome2.ExecuteNonQuery()
                                            End Using
                                        ElseIf DTChkMain.Rows(j).Item("PeopleMoein") IsNot DBNull.Value Then

                                            Using cmdincome2 As New SqlClient.SqlCommand("Delete from Moein_People  where Id=@Id", ConectionBank)
                                                cmdincome2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("PeopleMoein").ToString())
                                                cmdincome2.ExecuteNonQuery()
                                            End Using
                                        End If
                                    Next
                                End If
                                ' Disposal and Exit For happen only once a qualifying row is
                                ' found. A cheque whose states all fall after the closing date
                                ' gets no update at all.
                                DTChkMain.Dispose()
                                Exit For
                            End If
                        Next
                    Next
                End If


            End If
            '--------------------------------------------------------------------------------------------
            If state <> Halat_factor.factorDamage And state <> Halat_factor.preFactorSell And state <> Halat_factor.preFactorBuy And state <> Halat_factor.preFactorBackSell Then
                ' The factor's ledger ids are read before its row is deleted below. States 6, 7,
                ' 10 and 11 skip ledger cleanup. State 9 keeps ledger cleanup even though it
                ' skipped the cheque section.
                DT.Clear()
                ' GetTableNameFactor(state, "LIST") picks the table here and again for the delete
                ' below, so both calls must name the same table.
                CMD = New SqlDataAdapter("SELECT IDSanadAdd,IDSanadDec,IDSanadDiscountH,IDSanadDiscountC,IDSanadCash,IDSanadHavaleh,IDSanadChk,IdBox,IdBank,IDSanadFactor,IdSanadMonAddedValue,IdSanadMonSpecialDisc FROM " & GetTableNameFactor(state, "LIST") & " WHERE IdFactor=" & IdFac, ConectionBank)
                ' The read runs on the enlisted connection inside the transaction, before the list
                ' row is removed.
                CMD.Fill(DT)
            End If

            ' For state 0, the linked PreListFactorBuy row keeps a note that its factor was
            ' deleted after confirmation.
            Using CmdDelFactor As New SqlCommand("DELETE FROM  " & GetTableNameFactor(state, "LIST") & "  WHERE IDFactor=@IDFactor" & If(state = Halat_factor.sabtFactorKharid, ";update PreListFactorBuy set Disc =N'فاکتور بعد از تایید شدن حذف شده است' where IdFactorBuy =@IDFactor", ""), ConectionBank)
                ' The same @IDFactor value serves both the list-row delete and, for state 0, the
                ' PreListFactorBuy note.
                CmdDelFactor.Parameters.AddWithValue("@IDFactor", SqlDbType.BigInt).Value = IdFac
                CmdDelFactor.ExecuteNonQuery()
            End Using
            ' For states 0, 3 and 6, UpdateSanadFactor is called when IsFactorSanad reports a
            ' factor-level document. This happens after the list row is gone and before commit.
            If state = Halat_factor.sabtFactorKharid Or state = Halat_factor.FactorSell Or state = Halat_factor.factorDamage Then
                If IsFactorSanad(IdFac, state) Then UpdateSanadFactor(IdFac, state)
            End If
            If state <> Halat_factor.factorDamage And state <> Halat_factor.preFactorSell And state <> Halat_factor.preFactorBuy And state <> Halat_factor.preFactorBackSell Then
                ' With no list row there is nothing to clean, and the havaleh_Id rows for this
                ' factor are left in place as well.
                If DT.Rows.Count > 0 Then
                    ' A null id column gives ID = NULL, which matches no row, so absent links
                    ' delete nothing. @IdSanadMonSpecialDisc appears in the SQL only when
                    ' ShowSpecialDarsadDiscount is on, matching the conditional parameter below.
                    Using cmd1 As New SqlClient.SqlCommand("DELETE FROM Moein_People WHERE (ID=@IDSanadAdd OR ID=@IDSanadDec OR ID=@IDSanadDiscountH OR ID=@IDSanadDiscountC OR ID=@IDSanadCash OR ID=@IDSanadHavaleh OR ID=@IDSanadChk OR ID=@IDSanadFactor OR ID=@IdSanadMonAddedValue " & IIf(ShowSpecialDarsadDiscount = True, "OR ID=@IdSanadMonSpecialDisc", "") & ");DELETE FROM Moein_Bank WHERE (ID=@IDBank);DELETE FROM Moein_Box WHERE (ID=@IdBox)", ConectionBank)
                        ' Only DT.Rows(0) is read. If several list rows shared this IdFactor, only
                        ' the first row's ledger ids would be removed.
                        cmd1.Parameters.AddWithValue("@IDSanadAdd", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadAdd")
                        cmd1.Parameters.AddWithValue("@IDSanadDec", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadDec")
                        cmd1.Parameters.AddWithValue("@IDSanadDiscountH", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadDiscountH")
                        cmd1.Parameters.AddWithValue("@IDSanadDiscountC", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadDiscountC")
                        cmd1.Parameters.AddWithValue("@IDSanadCash", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadCash")
                        cmd1.Parameters.AddWithValue("@IDSanadHavaleh", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadHavaleh")
                        cmd1.Parameters.AddWithValue("@IDSanadChk", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadChk")
                        cmd1.Parameters.AddWithValue("@IDSanadFactor", SqlDbType.BigInt).Value = DT.Rows(0)("IDSanadFactor")
                        cmd1.Parameters.AddWithValue("@IdSanadMonAddedValue", SqlDbType.BigInt).Value = DT.Rows(0)("IdSanadMonAddedValue")
                        If ShowSpecialDarsadDiscount = True Then cmd1.Parameters.AddWithValue("@IdSanadMonSpecialDisc", SqlDbType.BigInt).Value = DT.Rows(0)("IdSanadMonSpecialDisc")
                        ' @IdBank feeds the Moein_Bank delete and @IdBox feeds the Moein_Box
                        ' delete in the same batch as the people-ledger delete.
                        cmd1.Parameters.AddWithValue("@IdBank", SqlDbType.BigInt).Value = DT.Rows(0)("IdBank")
                        cmd1.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = DT.Rows(0)("IdBox")
                        cmd1.ExecuteNonQuery()
                    End Using
                    ' Bank ledger rows are found through havaleh_Id, so they must be deleted
                    ' before the havaleh_Id rows themselves.
                    Using CmdMoeinBank_DelSanadChk = New SqlClient.SqlCommand("delete from Moein_Bank  where id in (select IdMoeinBank from havaleh_Id  WHERE IdsanadRelation=@ID and Type_R=@Type_R)", ConectionBank)
                        CmdMoeinBank_DelSanadChk.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                        ' Type_R is the mapped state; for example, a state-3 factor matches
                        ' havaleh_Id rows whose Type_R is 3.
                        CmdMoeinBank_DelSanadChk.Parameters.AddWithValue("@Type_R", SqlDbType.Int).Value = state
                        CmdMoeinBank_DelSanadChk.ExecuteNonQuery()
                    End Using

                    Using CmdHavPeople = New SqlClient.SqlCommand("DELETE from havaleh_Id where IdsanadRelation=@ID and Type_R=@Type_R ", ConectionBank)
                        CmdHavPeople.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                        CmdHavPeople.Parameters.AddWithValue("@Type_R", SqlDbType.Int).Value = state
                        CmdHavPeople.ExecuteNonQuery()
                    End Using
                End If
            End If
            ' Commit comes before the log entry, so a rolled-back deletion is never traced.
            Transact.Commit()
            Transact.Dispose()

            ' The connection is closed after commit, so the next caller opens it without the
            ' finished enlistment.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' DeleteFactor passes MonFac as 0, so the logged total is 0 on that path.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "مدیریت فاکتور", "حذف", "حذف فاکتور " & GetTypeFactor(state) & ":" & IdFac & " طرف حساب:" & NameP & " جمع مبلغ:" & MonFac, namesanadfactor)
            Transaction.Success = True
            ' On success, a non-empty message lists cheques that were only rolled back, not
            ' deleted. Callers must test Success rather than an empty message.
            Transaction.ErrorMessage = If(str_Idchk <> "", "چک هایی که حذف نشده و فقط حالت های آن اپدیت شده : (" & str_Idchk & ")", "")
        Catch ex As Exception
            ' Rollback undoes every change made since enlistment, including the pre-factor and
            ' mobile releases and every cheque update.
            Transact.Rollback()
            Transact.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The full stack trace goes to GetError, while only the exception message reaches the
            ' caller.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "DelFactor")
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message
        End Try

        Return Transaction
    End Function

    ''' <summary>
    ''' True means the factor may be deleted. Only tax responses with Status 7 for this factor and
    ''' type are considered. An exception returns False, which DeleteFactor treats as blocked.
    ''' </summary>
    Public Function HaveState_TAX(ByVal Idf As Long, state As Integer) As Boolean
        Try
            Dim TableNameList As String = ""
            Dim ValReturn As Boolean = False
            Dim DTTax_ResponseBill As New DataTable
            ' The factor's list table is chosen by state, so the join and the IdFactor filter run
            ' against the same table that Del_Factor deletes from.
            TableNameList = GetTableNameFactor(state, "LIST")
            ' The connection is opened when it is not open and closed right after the read. The
            ' catch also closes it.
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' Idf and state are concatenated as numbers. TypeLink must equal the state, so
            ' responses for a different factor kind that shares the same id are not mixed in.
            Using Cmd As New SqlClient.SqlCommand("select IdFactor,TaxId,isnull(IrTaxId,'') as IrTaxId,status,SubjectBill,Cancelled FROM " & TableNameList & " inner join Tax_ResponseBill on Tax_ResponseBill.Idlink=" & TableNameList & ".IdFactor and Tax_ResponseBill.TypeLink=" & state & " where IdFactor=" & Idf & " and Tax_ResponseBill.Status=7 ", ConectionBank)
                DTTax_ResponseBill.Load(Cmd.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' lstt holds the TaxIds picked out by the first loop. Each of them is then compared
            ' with every response's IrTaxId in the nested loop.
            Dim lstt As New List(Of String)
            ' A single accepted response blocks deletion, and none at all allows it.
            If DTTax_ResponseBill.Rows.Count = 1 Then
                ValReturn = False
            ElseIf DTTax_ResponseBill.Rows.Count > 1 Then
                For i As Integer = 0 To DTTax_ResponseBill.Rows.Count - 1
                    ' And binds before Or, so the test is status 7 and either subject 1 with an
                    ' empty IrTaxId, or subject 4. The query has already limited rows to Status 7.
                    If DTTax_ResponseBill.Rows(i)("status") = 7 And (DTTax_ResponseBill.Rows(i)("SubjectBill") = 1 And DTTax_ResponseBill.Rows(i)("IrTaxId") = "" Or DTTax_ResponseBill.Rows(i)("SubjectBill") = 4) Then 'لیست اصلاح فاکتورهایی که لیست پایانی ندارند
                        lstt.Add(DTTax_ResponseBill.Rows(i)("TaxId"))
                    End If
                Next
                ' ValReturn is overwritten on every comparison, so only the last pair decides. The
                ' result is True only when the last response row is subject 3 with an IrTaxId
                ' equal to the last TaxId in lstt, and it stays False when lstt is empty.
                For k As Integer = 0 To lstt.Count - 1
                    ' For example, rows [subject 1, empty IrTaxId, TaxId A] then [subject 3,
                    ' IrTaxId A] give lstt = [A] and end True. The same rows in the opposite order
                    ' end False.
                    For i As Integer = 0 To DTTax_ResponseBill.Rows.Count - 1
                        If DTTax_ResponseBill.Rows(i)("status") = 7 And DTTax_ResponseBill.Rows(i)("SubjectBill") = 3 And DTTax_ResponseBill.Rows(i)("IrTaxId") = lstt(k) Then 'لیست خود فاکتورهای لیست پایانی نباید حذف شوند
                            ValReturn = True
                        Else
                            ValReturn = False
                        End If
                    Next
                Next
            Else
                ValReturn = True
            End If
            Return ValReturn
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return False
        End Try
    End Function

#End Region

#Region "Delete Sanad~"

    ''' <summary>
    ''' Returns 1 when the pre-factor's ConfirmState is non-zero, and 0 when it is zero, missing, or
    ''' the query fails. Only types 7, 10 and 11 name a table. The connection is left open on
    ''' success and closed only on error.
    ''' </summary>
    Private Function GetPreSellState(ByVal IdPreSell As Long, type As Integer) As Object
        Dim state As Integer = 0
        Dim ListPreFactorName = ""
        ' Types 7, 10 and 11 each map to their own pre-factor list table. The three tests are
        ' independent, and at most one of them can match.
        If type = Halat_factor.preFactorSell Then ListPreFactorName = "ListPreFactorSell"
        If type = Halat_factor.preFactorBuy Then ListPreFactorName = "ListPreFactorBuy"
        If type = Halat_factor.preFactorBackSell Then ListPreFactorName = "ListPreFactorBackSell"
        Try
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' IsNull turns a stored null ConfirmState into 0, so a null counts as unconfirmed.
            Using Cmd As New SqlClient.SqlCommand("select IsNull(ConfirmState,0) from " & ListPreFactorName & "  where IdFactor=@PrimIdFactor ", ConectionBank)
                Cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = IdPreSell
                ' No matching row gives Nothing, which converts to 0.
                state = Cmd.ExecuteScalar()
            End Using
            ' Any nonzero ConfirmState, such as 1 or 2, is collapsed to 1, which DeleteFactor
            ' treats as confirmed.
            If state = 0 Then
                Return 0
            Else
                Return 1
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the ids of cheques tied to this document that have since moved on, as a comma list
    ''' such as "5,12", or "" when none match or the query fails. The first branch takes cheques
    ''' whose state or activity changed, or whose kind changed for types 1, 3, 5, 8, 12 and 15,
    ''' received before both dates. The second branch takes cheques with a state-2 row pointing at
    ''' this document and dated before both. UNION ALL can repeat an id, as in "5,5,12", and STUFF
    ''' drops the leading comma.
    ''' </summary>
    Public Function GetChkSanad(ByVal IdSanad As Long, Type As Long, DateSanad As String) As String
        Dim lastcode As String = ""

        Try
            ' The connection is opened only when closed, and it is closed again before returning
            ' on both paths, so callers find it closed afterwards.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' @IdSanad is declared INT, so the Long id must fit in Int32. A larger id makes the
            ' batch fail, and the method returns "".
            Dim SqlQueryIn = "DECLARE @Type INT = " & Type & "; " & "DECLARE @IdSanad INT = " & IdSanad & "; DECLARE @DateSanad  Nvarchar(10) = @DateSanadValue; DECLARE @DateEndAccounting  Nvarchar(10)= @DateEndValue; " &
                      "SELECT ISNULL(STUFF(( SELECT ',' + cast(b.id AS NVARCHAR) AS Id " &
                      "FROM ( SELECT DISTINCT CGP.ID ,CGP.GetDate as D_Date ,st=0 FROM Chk_Get_Pay CGP WHERE ( ( CGP.Type = @Type AND CGP.Number_Type = @IdSanad ) OR ( CGP.Current_Type = @Type AND CGP.Current_Number_Type = @IdSanad ) ) AND ( CGP.STATE <> CGP.Current_State OR CGP.Activ = 0 OR ( @Type IN ( 1 ,3 ,5 ,8 ,12 ,15 ) AND CGP.Kind <> CGP.Current_Kind ) ) and (CGP.GetDate<@DateSanad  and  CGP.GetDate<@DateEndAccounting) " &
                          "UNION ALL " &
                          "SELECT DISTINCT CS.ID ,cs.D_Date ,st=1 FROM Chk_State CS WHERE EXISTS ( SELECT 1 FROM Chk_State CS2 WHERE CS2.ID = CS.ID AND CS2.Current_Number_Type = @IdSanad AND CS2.Current_State = 2 and (CS2.D_Date<@DateSanad  and  CS2.D_Date<@DateEndAccounting) ) ) " &
                      "AS b ORDER BY b.id FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk;"

            ' The first branch lists each matching cheque once through DISTINCT. The second branch
            ' applies DISTINCT over id and state date, so a cheque with state rows on three
            ' different dates appears three times, as in "5,5,5". ORDER BY b.id sorts the ids
            ' before STUFF joins them.
            Using cmd As New SqlClient.SqlCommand(SqlQueryIn, ConectionBank)
                cmd.Parameters.AddWithValue("@DateSanadValue", SqlDbType.NVarChar).Value = If(DateSanad, "")
                cmd.Parameters.AddWithValue("@DateEndValue", SqlDbType.NVarChar).Value = If(Date_EndAccounting, "")
                ' ISNULL in the query makes the scalar text even when nothing matches, so a String
                ' comes back here rather than a DBNull.
                lastcode = cmd.ExecuteScalar()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The failure is logged under this class and method name. The caller then treats no
            ' cheque as moved.
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DeleteSanadEndAccounting", "GetChkSanad")
            Return ""
        End Try
        Return lastcode
    End Function
#End Region

#Region " ~GetPay"

    ''' <summary>
    ''' Entry point for deleting a receipt or payment document during period closing. It gathers the
    ''' mobile link state, the moved-cheque list and any linked charge before deleting anything. It
    ''' refuses when the document or its charge has a permanent automatic document, then calls
    ''' Del_GetPaySanad, removes the automatic documents, logs, and finally deletes the linked
    ''' charge.
    ''' </summary>
    Public Function DeleteGetPaySanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String, NamePeople As String, GetDat As String) As TransferResult
        Dim Transaction As New TransferResult
        Try


            ' StateDouble holds the type as text, or is empty when automatic documents are off.
            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If

            ' This stays 0 when the lookup throws, and Del_GetPaySanad then takes its reset path.
            Dim stateDelSanadMobile As Integer = 0
            Try
                If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
                Dim IdMobile As Long = 0
                ' ExecuteScalar returns Nothing when no mobile row matches, and that converts to
                ' 0. isnull only covers a row whose Id is null.
                Using Cmd As New SqlClient.SqlCommand("SELECT isnull(Id,0) FROM Mobile_Get_Pay_Sanad where IdSanadsystem=" & IdSanad, ConectionBank)
                    IdMobile = Cmd.ExecuteScalar
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                ' Zero means that no mobile record points at this document, so Del_GetPaySanad
                ' skips mobile cleanup. Any other id makes it delete the mobile record and its
                ' child rows.
                If IdMobile = 0 Then
                    stateDelSanadMobile = 2 '*****دیگر در موبایل هنوز تایید نشده
                Else
                    stateDelSanadMobile = 1  '*******پاکسازی اطلاعات موبایل و اطلاعات سیستم
                End If
            Catch ex As Exception
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            End Try

            ' Cheques are always looked up as type 12, whatever TypeSanad is, and Del_GetPaySanad
            ' is called with 12 as well.
            Dim chkstring As String = GetChkSanad(IdSanad, 12, GetDat)
            ' This is read before deletion because the charge link lives on the Get_Pay_Sanad row
            ' that Del_GetPaySanad removes. Only type 12 carries a linked charge.
            Dim idSanadCharge As Integer = If(TypeSanad = 12, GetIdSanadCharge_Relate(IdSanad, "Get_Pay_Sanad"), 0)

            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ' The payment's own automatic document is checked under StateDouble, which is the
                ' caller's type as text.
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                ' ST = 2 means the linked ledger document is permanent, so the request is refused
                ' before anything changes.
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If

                If TypeSanad = 12 Then
                    ' A charge is checked only when the payment row carries one. Zero means either
                    ' no charge or a failed lookup.
                    If idSanadCharge > 0 Then
                        ' The linked charge uses automatic code 10 here and code 16 in
                        ' DelSanadCharge. This is the same pair DeleteFactorChargeSanad uses for
                        ' TypeSanad 10.
                        Dim ST2 = ActionOnAutomaticSanad.GetStateSanadDouble(idSanadCharge, "10")
                        If ST2 = 2 Then
                            Transaction.Success = False
                            Transaction.ErrorMessage = "سند هزینه کارمزدبانکی  مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                            Return Transaction
                        End If
                    End If
                End If
            End If

            ' Del_GetPaySanad receives 12 as the document type together with the mobile state
            ' worked out above. Its result replaces the one built here.
            Transaction = Del_GetPaySanad(IdSanad, 12, stateDelSanadMobile, chkstring)
            ' Neither this removal nor the log entry below tests the Success flag that
            ' Del_GetPaySanad returned.
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            ' TypeSanad 11 is logged under the receipt label, and any other value under the
            ' payment label.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, If(TypeSanad = 11, "دریافت از طرف حساب", "پرداخت به طرف حساب"), "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad & " طرف حساب:" & NamePeople, "")
            If TypeSanad = 12 Then
                If idSanadCharge > 0 Then
                    ' The charge is deleted only after the payment. If this fails, the payment
                    ' stays deleted and the failure shows only in ErrorMessage.
                    If DelSanadCharge(idSanadCharge, 16) = False Then
                        ' The message is overwritten, but Success keeps whatever value
                        ' Del_GetPaySanad returned.
                        Transaction.ErrorMessage = "سند هزینه با شماره " & idSanadCharge & "مرتبط با این سند پرداختی با شماره " & IdSanad & "، قابل حذف شدن نیست "
                        Return Transaction
                    End If
                    If Double_State = 1 Or hasNewFloatingCoding = True Then
                        ' CInt("10") yields 10, the same code that GetStateSanadDouble was given
                        ' for the charge above.
                        ActionOnAutomaticSanad.DelAutomaticSanad(idSanadCharge, CInt("10"))
                    End If
                    ' The charge gets its own log entry, which names both the charge id and the
                    ' payment it was linked to.
                    TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "هزینه متفرقه", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & idSanadCharge & " سند هزینه کارمزد حواله بانکی  مرتبط  با سند پرداختی شماره:  " & IdSanad, "")
                End If
            End If
            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' This rolls one cheque back to its newest state on or before Date_EndAccounting and drops the
    ''' states after it. It opens no transaction of its own.
    ''' </summary>
    Public Function Del_ChkState(ByVal ChkId As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            Dim DTChk As New DataTable
            ' MinId holds the number of states after the kept row. It decides between rolling the
            ' cheque back and reporting it as not cleanable.
            Dim MinId As Long = 0
            ' TOP 1 with AutoId DESC selects the newest state dated on or before the closing date.
            Using CmdChk As New SqlClient.SqlDataAdapter("SELECT TOP 1 Chk.ID, Chk.GetDate, Chk.Kind, Chk.Current_Kind, Chk.State, Chk.Current_State, Chk.Type, Chk.Current_Type, Chk.Number_Type, Chk.Current_Number_Type, Chk.Type_Chk, Chk.Current_Type_Chk, Chk_S.AutoId, Chk_S.D_Date, Chk_S.Current_State AS Current_State2, Chk_S.Disc, ISNULL(Chk_S.Current_Number_Type,0) AS Current_Number_Type2, Chk_S.C_Kind, Chk_S.C_Type, Chk_S.C_Type_Chk, Chk_S.C_IdPeople FROM Chk_Get_Pay Chk INNER JOIN Chk_State Chk_S ON Chk.id = Chk_S.id WHERE Chk.id = " & ChkId & " AND Chk_S.D_Date <= @DateEnd ORDER BY Chk_S.AutoId DESC;", ConectionBank)
                CmdChk.SelectCommand.Parameters.AddWithValue("@DateEnd", SqlDbType.NVarChar).Value = If(Date_EndAccounting, "")
                CmdChk.Fill(DTChk)
            End Using
            Dim DTChkMain As New DataTable
            ' The connection is opened for the count and for the updates that follow, and it is
            ' closed again before the success-path return.
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' Rows(0) is read before any row-count check, so a cheque with no state by the closing
            ' date throws here and the catch reports failure. MinId counts states newer than that
            ' row and dated after the closing date.
            Using cmdorg2 As New SqlClient.SqlCommand("Select count(*) From Chk_State  Where id =" & ChkId & " And AutoId  >" & CLng(DTChk.Rows(0)("AutoId")) & " And d_date>@DateEnd ", ConectionBank)
                cmdorg2.Parameters.AddWithValue("@DateEnd", SqlDbType.NVarChar).Value = If(Date_EndAccounting, "")
                ' count(*) returns one row, so MinId receives a number rather than Nothing.
                MinId = cmdorg2.ExecuteScalar
            End Using

            ' Nothing changes unless such later states exist. With none, the cheque is reported as
            ' not cleanable.
            If DTChk.Rows.Count > 0 And MinId > 0 Then
                ' The kept state's document number is compared with the cheque's original one. For
                ' example, 0 from a null state number matches only a cheque whose Number_Type is
                ' 0.
                If DTChk.Rows(0)("Current_Number_Type2") = DTChk.Rows(0)("Number_Type") Then

                    Using CmdEditChkst As New SqlCommand("Update  Chk_Get_Pay SET Current_Type=[Type],Current_Number_Type=[Number_Type],Current_Kind=Kind,Current_Type_Chk=Type_Chk,Current_State=@Current_State,IdUser=@IdUser WHERE Id=@Id ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@Id ;", ConectionBank)
                        CmdEditChkst.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                        CmdEditChkst.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = DTChk.Rows(0)("Current_State2")
                        CmdEditChkst.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = ChkId
                        CmdEditChkst.ExecuteNonQuery()
                    End Using
                    Using Cmd_UpdateChkSanad As New SqlCommand("UPDATE CS SET CS.C_Kind = CP.Current_Kind, CS.C_Type = CP.Current_Type, CS.C_Type_Chk = CP.Current_Type_Chk FROM Chk_State CS INNER JOIN Chk_Get_Pay CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );
                                                 UPDATE CS SET CS.C_IdPeople = CP.Current_IdPeople FROM Chk_State CS INNER JOIN Chk_Id CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );", ConectionBank)
                        Cmd_UpdateChkSanad.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = ChkId
                        Cmd_UpdateChkSanad.ExecuteNonQuery()
                    End Using
                Else
                    ' ValChangChk follows the same state rules as in Del_Factor; for example,
                    ' Current_State2 0 with the hand-back phrase in Disc gives 1.
                    Dim ValChangChk As Integer = 0
                    If DTChk.Rows(0)("Current_State2") = 0 Then
                        If DTChk.Rows(0)("Disc").ToString.Contains("خرج شده") Then
                            ValChangChk = 1
                        Else
                            ValChangChk = DTChk.Rows(0)("kind")
                        End If
                    ElseIf DTChk.Rows(0)("Current_State2") = 1 Then
                        ValChangChk = DTChk.Rows(0)("kind")
                    ElseIf DTChk.Rows(0)("Current_State2") = 2 Then
                        ValChangChk = DTChk.Rows(0)("kind")
                    ElseIf DTChk.Rows(0)("Current_State2") = 4 Then
                        ValChangChk = DTChk.Rows(0)("kind")
                    End If

                    Using CmdEditChkOld As New SqlCommand("Update  Chk_Get_Pay SET  Current_State=@Current_State,Current_Number_Type=@Current_Number_Type,Current_Kind=@Current_Kind ,IdUser=@IdUser " & If(DTChk.Rows(0)("C_Kind") Is DBNull.Value, " ", ",Current_type=@Current_type") & " WHERE Id=@Id ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@Id ;", ConectionBank)
                        CmdEditChkOld.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                        CmdEditChkOld.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = ChkId
                        CmdEditChkOld.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = DTChk.Rows(0)("Current_State2")
                        CmdEditChkOld.Parameters.AddWithValue("@Current_Number_Type", SqlDbType.BigInt).Value = DTChk.Rows(0)("Current_Number_Type2")
                        CmdEditChkOld.Parameters.AddWithValue("@Current_Kind", SqlDbType.BigInt).Value = If(DTChk.Rows(0)("C_Kind") Is DBNull.Value, ValChangChk, If(String.IsNullOrEmpty(CStr(DTChk.Rows(0)("C_Kind"))), ValChangChk, DTChk.Rows(0)("C_Kind")))
                        If Not DTChk.Rows(0)("C_Kind") Is DBNull.Value Then
                            CmdEditChkOld.Parameters.AddWithValue("@Current_type", SqlDbType.BigInt).Value = If(DTChk.Rows(0)("C_Kind") Is DBNull.Value, 12, If(String.IsNullOrEmpty(CStr(DTChk.Rows(0)("C_Kind"))), 12, DTChk.Rows(0)("C_Kind")))
                        End If
                        CmdEditChkOld.ExecuteNonQuery()
                    End Using
                End If
                ' State 1 keeps its exchange records and their ledger rows. Any other kept state,
                ' for example 2, loses them.
                If DTChk.Rows(0)("Current_State2") <> 1 Then
                    Using Cmd_SelectSanadChangeChk As New SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM Sanad_ChangeChk WHERE idchk = @Id", ConectionBank)
                        Cmd_SelectSanadChangeChk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = ChkId
                        DTChkMain.Load(Cmd_SelectSanadChangeChk.ExecuteReader)
                    End Using
                    Using cmdorg31 As New SqlClient.SqlCommand("delete from  Sanad_ChangeChk  where idchk=@Id ", ConectionBank)
                        cmdorg31.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = ChkId
                        cmdorg31.ExecuteNonQuery()
                    End Using
                End If
                ' Only states newer than the kept row and dated after the closing date are
                ' removed.
                Using cmdorg3 As New SqlClient.SqlCommand("delete  From Chk_State  Where Id =@Id And AutoId  >" & CLng(DTChk.Rows(0)("AutoId")) & " And d_date>@DateEnd ", ConectionBank)
                    cmdorg3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = ChkId
                    cmdorg3.Parameters.AddWithValue("@DateEnd", SqlDbType.NVarChar).Value = If(Date_EndAccounting, "")
                    cmdorg3.ExecuteNonQuery()
                End Using

                ' Each collected exchange row deletes at most one ledger entry, checking box
                ' first, then bank, then people.
                If DTChkMain.Rows.Count > 0 Then
                    For j As Integer = 0 To DTChkMain.Rows.Count - 1
                        If DTChkMain.Rows(j).Item("BoxMoein") IsNot DBNull.Value Then

                            Using cmdincome3 As New SqlClient.SqlCommand("Delete from Moein_Box  where Id=@Id", ConectionBank)
                                cmdincome3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("BoxMoein").ToString())
                                cmdincome3.ExecuteNonQuery()
                            End Using
                        ElseIf DTChkMain.Rows(j).Item("BankMoein") IsNot DBNull.Value Then

                            Using cmdincome2 As New SqlClient.SqlCommand("delete from Moein_Bank where Id=@Id", ConectionBank)
                                cmdincome2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("BankMoein").ToString())
                                cmdincome2.ExecuteNonQuery()
                            End Using
                        ElseIf DTChkMain.Rows(j).Item("PeopleMoein") IsNot DBNull.Value Then

                            Using cmdincome2 As New SqlClient.SqlCommand("Delete from Moein_People  where Id=@Id", ConectionBank)
                                cmdincome2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("PeopleMoein").ToString())
                                cmdincome2.ExecuteNonQuery()
                            End Using
                        End If
                    Next
                End If
                DTChkMain.Dispose()
                ' Success is reported only when later states existed and were removed.
                Transaction.Success = True
                Transaction.ErrorMessage = ""
            ElseIf MinId = 0 Then
                ' MinId 0 means no state follows the kept one after the closing date. The cheque
                ' is then reported as not cleanable, even though nothing failed.
                Transaction.Success = False
                Transaction.ErrorMessage = "به دلیل غیر معتبر بودن تاریخ ثبت شده در وضعیت های چک مربوطه ، امکان پاکسازی این چک نیست"
            End If
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            ' The message names the cheque id and appends the exception text, for example when the
            ' cheque has no state dated on or before the closing date.
            Transaction.ErrorMessage = "وضعیت های مربوط به چک با شماره " & ChkId & "، قابل پاکسازی نیست " & ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes a receipt or payment document in one transaction. It removes its cheques, rolls back
    ''' the cheques in Str_IdChk, and deletes return records, the document row, its ledger rows and
    ''' havaleh links, and its limit rows. It then handles the mobile record according to
    ''' DelMobileSanad. The cheque lookup uses the state argument, while havaleh_Id is fixed to
    ''' Type_R 12.
    ''' </summary>
    Public Function Del_GetPaySanad(ByVal IdFac As Long, state As Long, DelMobileSanad As Integer, Str_IdChk As String) As TransferResult
        Dim Transaction As New TransferResult
        ' The shared connection is closed so that it reopens free of any earlier enlistment.
        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        ' The transaction is created after the close, so the reopened connection can be enlisted
        ' before any command runs.
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)

            Dim dtcheques As New DataTable
            ' Str_IdChk is spliced into the SQL as it stands. It must be a comma-separated list of
            ' integers, as GetChkSanad returns.
            Using CMDGetChkSanad As New SqlDataAdapter("SELECT ID,Kind,Current_Kind,Current_Number_Type,Getdate FROM Chk_Get_Pay WHERE ((Type=" & state & " AND Number_Type=" & IdFac & ") OR (Current_Type=" & state & " AND Current_Number_Type=" & IdFac & "))" & If(Str_IdChk <> "", " AND id not in (" & Str_IdChk & " )  ", ""), ConectionBank)
                CMDGetChkSanad.Fill(dtcheques)
            End Using

            ' Each cheque is handled on its own. An exception on any of them rolls back the whole
            ' document deletion.
            For i As Integer = 0 To dtcheques.Rows.Count - 1
                Dim dtMoein As New DataTable

                ' Unlike Del_Factor, this also deletes outright a cheque received after the
                ' closing date, even if its kind changed.
                If dtcheques.Rows(i).Item("Kind") = dtcheques.Rows(i).Item("Current_Kind") Or dtcheques.Rows(i).Item("Getdate") > Date_EndAccounting Then
                    ' For example, a cheque received after the closing date whose Kind changed
                    ' from 1 to 2 still takes this delete branch.
                    Using Cmd_SelectSanadChangeChk As New SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM Sanad_ChangeChk WHERE idchk = @Id", ConectionBank)
                        Cmd_SelectSanadChangeChk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                        dtMoein.Load(Cmd_SelectSanadChangeChk.ExecuteReader)
                    End Using

                    Using Cmd_DeleteFromChkReturn As New SqlCommand("DELETE FROM ChkReturn WHERE IdChk=@IdChk", ConectionBank)
                        Cmd_DeleteFromChkReturn.Parameters.AddWithValue("@IdChk", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                        Cmd_DeleteFromChkReturn.ExecuteNonQuery()
                    End Using

                    Using Cmd_ValidFromChePardakht As New SqlCommand("DELETE FROM  Chk_state WHERE ID=@ID;DELETE FROM  Chk_Id WHERE ID=@ID;DELETE FROM Sanad_ChangeChk where idchk=@ID;DELETE FROM  Chk_Get_Pay  WHERE ID=@ID;", ConectionBank)
                        Cmd_ValidFromChePardakht.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                        Cmd_ValidFromChePardakht.ExecuteNonQuery()
                    End Using
                Else
                    'update Current Id obj
                    Using Cmd_UpdatePeople As New SqlCommand("Update  Chk_Get_Pay SET Current_Type=[Type],Current_Number_Type=[Number_Type],Current_Kind=Kind,Current_Type_Chk=Type_Chk,IdUser=@IdUser WHERE Id=@IDAuto ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@IDAuto ; INSERT INTO Chk_State (Id,D_Date,Current_State,Disc,TmpId,IdUser,Current_Number_Type) values(@IDAuto ,@D_Date,@Current_State,@Disc,@TmpId,@IdUser,@Current_Number_Type)", ConectionBank)
                        Cmd_UpdatePeople.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                        Cmd_UpdatePeople.Parameters.AddWithValue("@IDAuto", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                        Cmd_UpdatePeople.Parameters.AddWithValue("@D_Date", SqlDbType.BigInt).Value = GetDate(0)
                        Cmd_UpdatePeople.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = 0
                        Cmd_UpdatePeople.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = "تغییر وضعیت از خرج شده به اسناد دریافتی"
                        Cmd_UpdatePeople.Parameters.AddWithValue("@TmpId", SqlDbType.BigInt).Value = DBNull.Value
                        Cmd_UpdatePeople.Parameters.AddWithValue("@Current_Number_Type", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Current_Number_Type")
                        Cmd_UpdatePeople.ExecuteNonQuery()
                    End Using
                    Using Cmd_ChkState_UpdateRelated As New SqlCommand("UPDATE CS SET CS.C_Kind = CP.Current_Kind, CS.C_Type = CP.Current_Type, CS.C_Type_Chk = CP.Current_Type_Chk FROM Chk_State CS INNER JOIN Chk_Get_Pay CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );
                                                 UPDATE CS SET CS.C_IdPeople = CP.Current_IdPeople FROM Chk_State CS INNER JOIN Chk_Id CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );", ConectionBank)
                        Cmd_ChkState_UpdateRelated.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = dtcheques.Rows(i).Item("Id")
                        Cmd_ChkState_UpdateRelated.ExecuteNonQuery()
                    End Using
                End If
                If dtMoein.Rows.Count > 0 Then

                    For j As Integer = 0 To dtMoein.Rows.Count - 1
                        If dtMoein.Rows(j).Item("BoxMoein") IsNot DBNull.Value Then

                            Using Cmd_DelMoeinBox As New SqlCommand("Delete from Moein_Box  where Id=@Id", ConectionBank)
                                Cmd_DelMoeinBox.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtMoein.Rows(j).Item("BoxMoein").ToString())
                                Cmd_DelMoeinBox.ExecuteNonQuery()
                            End Using

                        ElseIf dtMoein.Rows(j).Item("BankMoein") IsNot DBNull.Value Then
                            Using Cmd_DelMoeinBank As New SqlCommand("delete from Moein_Bank where Id=@Id", ConectionBank)
                                Cmd_DelMoeinBank.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtMoein.Rows(j).Item("BankMoein").ToString())
                                Cmd_DelMoeinBank.ExecuteNonQuery()
                            End Using
                        ElseIf dtMoein.Rows(j).Item("PeopleMoein") IsNot DBNull.Value Then
                            Using Cmd_DelMoeinPeople As New SqlCommand("Delete from Moein_People  where Id=@Id", ConectionBank)
                                Cmd_DelMoeinPeople.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtMoein.Rows(j).Item("PeopleMoein").ToString())
                                Cmd_DelMoeinPeople.ExecuteNonQuery()
                            End Using
                        End If
                    Next
                End If
                dtMoein.Dispose()
            Next
            dtcheques.Dispose()
            ' The rollback of listed cheques follows the same steps as in Del_Factor. It takes the
            ' newest state on or before the closing date, restores or rebuilds the current
            ' columns, drops exchange records unless the state is 1, and deletes the later states.
            If Str_IdChk <> "" Then
                Dim lchk = Str_IdChk.Split(",")
                For Each c In lchk
                    Dim chk As Long = CLng(c.Trim)
                    Dim dt As New DataTable
                    Using adr As New SqlDataAdapter("SELECT Chk.ID ,Chk.GetDate ,Chk.Kind ,Chk.Current_Kind ,Chk.State ,Chk.Current_State ,Chk.Type ,Chk.Current_Type ,Chk.Number_Type ,Chk.Current_Number_Type ,Chk.Type_Chk ,Chk.Current_Type_Chk " & _
                                                       ",Chk_S.AutoId ,Chk_S.D_Date ,Chk_S.Current_State as Current_State2 ,Chk_S.Disc , isnull(Chk_S.Current_Number_Type,0) as Current_Number_Type2 ,Chk_S.C_Kind ,Chk_S.C_Type ,Chk_S.C_Type_Chk ,Chk_S.C_IdPeople " & _
                                                            "FROM Chk_Get_Pay Chk INNER JOIN Chk_State Chk_S ON Chk.id = Chk_S.id AND Chk.id =" & chk & " ORDER BY AutoId  desc", ConectionBank)
                        adr.Fill(dt)
                    End Using
                    Dim DTChkMain = New DataTable
                    For i As Integer = 0 To dt.Rows.Count - 1

                        If dt.Rows(i)("d_date") <= Date_EndAccounting Then
                            If dt.Rows(i)("Current_Number_Type2") = dt.Rows(i)("Number_Type") Then
                                Using CmdEditChkst3 As New SqlCommand("Update  Chk_Get_Pay SET Current_Type=[Type],Current_Number_Type=[Number_Type],Current_Kind=Kind,Current_Type_Chk=Type_Chk,Current_State=@Current_State,IdUser=@IdUser WHERE Id=@Id ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@Id ;", ConectionBank)
                                    CmdEditChkst3.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                                    CmdEditChkst3.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = dt.Rows(i)("Current_State2")
                                    CmdEditChkst3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                    CmdEditChkst3.ExecuteNonQuery()
                                End Using
                                Using Cmd_UpdateChkSanad As New SqlCommand("UPDATE CS SET CS.C_Kind = CP.Current_Kind, CS.C_Type = CP.Current_Type, CS.C_Type_Chk = CP.Current_Type_Chk FROM Chk_State CS INNER JOIN Chk_Get_Pay CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );
                                                 UPDATE CS SET CS.C_IdPeople = CP.Current_IdPeople FROM Chk_State CS INNER JOIN Chk_Id CP ON CP.Id = CS.Id WHERE CS.AutoId = ( SELECT TOP 1 AutoId FROM Chk_State WHERE Id =@Id ORDER BY AutoId DESC );", ConectionBank)
                                    Cmd_UpdateChkSanad.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                    Cmd_UpdateChkSanad.ExecuteNonQuery()
                                End Using
                            Else
                                Dim ValChangChk As Integer = 0
                                If dt.Rows(i)("Current_State2") = 0 Then
                                    If dt.Rows(i)("Disc").ToString.Contains("خرج شده") Then
                                        ValChangChk = 1
                                    Else
                                        ValChangChk = dt.Rows(i)("kind")
                                    End If
                                ElseIf dt.Rows(i)("Current_State2") = 1 Then
                                    ValChangChk = dt.Rows(i)("kind")
                                ElseIf dt.Rows(i)("Current_State2") = 2 Then
                                    ValChangChk = dt.Rows(i)("kind")
                                ElseIf dt.Rows(i)("Current_State2") = 4 Then
                                    ValChangChk = dt.Rows(i)("kind")
                                End If

                                Using CmdEditChkOld As New SqlCommand("Update  Chk_Get_Pay SET  Current_State=@Current_State,Current_Number_Type=@Current_Number_Type,Current_Kind=@Current_Kind ,IdUser=@IdUser " & If(dt.Rows(i)("C_Kind") Is DBNull.Value, " ", ",Current_type=@Current_type") & " WHERE Id=@Id ; Update Chk_Id SET Current_IdPeople=IdPeople  WHERE Id=@Id ;", ConectionBank)
                                    CmdEditChkOld.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                                    CmdEditChkOld.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                    CmdEditChkOld.Parameters.AddWithValue("@Current_State", SqlDbType.BigInt).Value = dt.Rows(i)("Current_State2")
                                    CmdEditChkOld.Parameters.AddWithValue("@Current_Number_Type", SqlDbType.BigInt).Value = dt.Rows(i)("Current_Number_Type2")
                                    CmdEditChkOld.Parameters.AddWithValue("@Current_Kind", SqlDbType.BigInt).Value = If(dt.Rows(i)("C_Kind") Is DBNull.Value, ValChangChk, If(String.IsNullOrEmpty(CStr(dt.Rows(i)("C_Kind"))), ValChangChk, dt.Rows(i)("C_Kind")))
                                    If Not dt.Rows(i)("C_Kind") Is DBNull.Value Then
                                        CmdEditChkOld.Parameters.AddWithValue("@Current_type", SqlDbType.BigInt).Value = If(dt.Rows(i)("C_Kind") Is DBNull.Value, 12, If(String.IsNullOrEmpty(dt.Rows(i)("C_Kind")), 12, dt.Rows(i)("C_Kind")))
                                    End If
                                    CmdEditChkOld.ExecuteNonQuery()
                                End Using
                            End If

                            If dt.Rows(i)("Current_State2") <> 1 Then
                                Using Cmd_SelectSanadChangeChk As New SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM Sanad_ChangeChk WHERE idchk = @Id", ConectionBank)
                                    Cmd_SelectSanadChangeChk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                    DTChkMain.Load(Cmd_SelectSanadChangeChk.ExecuteReader)
                                End Using
                                Using cmdorg31 As New SqlClient.SqlCommand("delete from  Sanad_ChangeChk  where idchk=@Id ", ConectionBank)
                                    cmdorg31.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                    cmdorg31.ExecuteNonQuery()
                                End Using

                            End If
                            Using cmdorg4 As New SqlClient.SqlCommand("delete from  Chk_State  where id=@Id and d_date>@DateEnd ", ConectionBank)
                                cmdorg4.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = chk
                                cmdorg4.Parameters.AddWithValue("@DateEnd", SqlDbType.NVarChar).Value = If(Date_EndAccounting, "")
                                cmdorg4.ExecuteNonQuery()
                            End Using

                            If DTChkMain.Rows.Count > 0 Then
                                For j As Integer = 0 To DTChkMain.Rows.Count - 1
                                    If DTChkMain.Rows(j).Item("BoxMoein") IsNot DBNull.Value Then
                                        Using cmdincome3 As New SqlClient.SqlCommand("Delete from Moein_Box  where Id=@Id", ConectionBank)
                                            cmdincome3.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("BoxMoein").ToString())
                                            cmdincome3.ExecuteNonQuery()
                                        End Using
                                    ElseIf DTChkMain.Rows(j).Item("BankMoein") IsNot DBNull.Value Then
                                        Using cmdincome2 As New SqlClient.SqlCommand("delete from Moein_Bank where Id=@Id", ConectionBank)
                                            cmdincome2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("BankMoein").ToString())
                                            cmdincome2.ExecuteNonQuery()
                                        End Using
                                    ElseIf DTChkMain.Rows(j).Item("PeopleMoein") IsNot DBNull.Value Then

                                        Using cmdincome2 As New SqlClient.SqlCommand("Delete from Moein_People  where Id=@Id", ConectionBank)
                                            cmdincome2.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DTChkMain.Rows(j).Item("PeopleMoein").ToString())
                                            cmdincome2.ExecuteNonQuery()
                                        End Using
                                    End If
                                Next
                            End If
                            DTChkMain.Dispose()
                            Exit For
                        End If
                    Next
                Next
            End If
            ' Ledger ids are read before the Get_Pay_Sanad row is deleted below.
            Dim dtMain As New DataTable

            ' The id is concatenated as a Long. With no matching row, dtMain stays empty and the
            ' ledger delete further down is skipped.
            Using CMDGetPaySanad As New SqlDataAdapter("SELECT IDSanadDiscount,IDSanadCash,IDSanadHavaleh,IDSanadChk,IdBoxMoein,IdBankMoein FROM Get_Pay_Sanad WHERE Id=" & IdFac, ConectionBank)
                CMDGetPaySanad.Fill(dtMain)
            End Using

            ' Return records are also removed by document here, in addition to the per-cheque
            ' removal above.
            Using Cmd_DeleteFromChkReturn As New SqlCommand("DELETE FROM ChkReturn WHERE IdSanad=@IdSanad", ConectionBank)
                Cmd_DeleteFromChkReturn.Parameters.AddWithValue("@IdSanad", SqlDbType.BigInt).Value = IdFac
                Cmd_DeleteFromChkReturn.ExecuteNonQuery()
            End Using

            Using CMD As New SqlCommand("DELETE FROM  Get_Pay_Sanad  WHERE ID=@ID", ConectionBank)
                CMD.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CMD.ExecuteNonQuery()
            End Using

            If dtMain.Rows.Count > 0 Then
                ' Four people-ledger ids, one bank id and one box id are removed in one batch. For
                ' example, a document with only IDSanadCash and IdBoxMoein set deletes one people
                ' row and one box row.
                Using cmd1 As New SqlClient.SqlCommand("DELETE FROM Moein_People WHERE (ID=@IDSanadDiscount OR ID=@IDSanadCash OR ID=@IDSanadHavaleh OR ID=@IDSanadChk);DELETE FROM Moein_Bank WHERE (ID=@IDBankMoein);DELETE FROM Moein_Box WHERE (ID=@IdBoxMoein)", ConectionBank)
                    cmd1.Parameters.AddWithValue("@IDSanadDiscount", SqlDbType.BigInt).Value = dtMain.Rows(0)("IDSanadDiscount")
                    cmd1.Parameters.AddWithValue("@IDSanadCash", SqlDbType.BigInt).Value = dtMain.Rows(0)("IDSanadCash")
                    cmd1.Parameters.AddWithValue("@IDSanadHavaleh", SqlDbType.BigInt).Value = dtMain.Rows(0)("IDSanadHavaleh")
                    cmd1.Parameters.AddWithValue("@IDSanadChk", SqlDbType.BigInt).Value = dtMain.Rows(0)("IDSanadChk")
                    cmd1.Parameters.AddWithValue("@IdBankMoein", SqlDbType.BigInt).Value = dtMain.Rows(0)("IdBankMoein")
                    cmd1.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.BigInt).Value = dtMain.Rows(0)("IdBoxMoein")
                    cmd1.ExecuteNonQuery()
                End Using
            End If
            dtMain.Dispose()
            ' Bank ledger rows are found through havaleh_Id, so they go before those rows.
            Using CmdMoeinBank_DelSanadChk = New SqlClient.SqlCommand("delete from Moein_Bank  where id in (select IdMoeinBank from havaleh_Id  WHERE IdsanadRelation=@ID and Type_R=12)", ConectionBank)
                CmdMoeinBank_DelSanadChk.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CmdMoeinBank_DelSanadChk.ExecuteNonQuery()
            End Using

            Using CmdHavPeople = New SqlClient.SqlCommand("DELETE from havaleh_Id where IdsanadRelation=@ID and Type_R=12 ", ConectionBank)
                CmdHavPeople.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CmdHavPeople.ExecuteNonQuery()
            End Using

            ' TypeSanad 0 marks this document family in these tables; Del_PTP uses 1 for its own
            ' documents. Only PayFirstWantedFrosh rows with a negative IdFactor are removed.
            Using CmdOperationSandogh = New SqlClient.SqlCommand("DELETE from  PayLimitFrosh where IdSanad =@ID  and TypeSanad=0 ;DELETE from  PayFirstWantedFrosh where IdSanad =@ID  and TypeSanad=0 and IdFactor<0 ", ConectionBank)
                CmdOperationSandogh.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CmdOperationSandogh.ExecuteNonQuery()
            End Using

            ' A value of 1 means a mobile record exists and is removed. A value of 2 means none
            ' exists. Any other value, which arises when the lookup failed, resets any mobile
            ' record to unconfirmed and unlinks it.
            If DelMobileSanad = 1 Then
                ' Havaleh and cheque rows are reached through the Mobile_Get_Pay_Sanad row, so
                ' they are deleted before that row.
                Using CmdDeleteMobileHavaleh = New SqlClient.SqlCommand("Delete  From Mobile_Get_Pay_Havaleh Where SanadId = (Select Id From Mobile_Get_Pay_Sanad Where IdSanadSystem = " & IdFac & ")", ConectionBank)
                    CmdDeleteMobileHavaleh.ExecuteNonQuery()
                End Using
                ' isnull turns a null mobile Id into 0 inside the subquery, and 0 matches no
                ' cheque row.
                Using CmdDeleteMobileHavaleh = New SqlClient.SqlCommand("Delete Mobile_Chk_Get_Pay where idSanad in (SELECT isnull(Id,0) FROM Mobile_Get_Pay_Sanad where IdSanadsystem=" & IdFac & ")", ConectionBank)
                    CmdDeleteMobileHavaleh.ExecuteNonQuery()
                End Using
                Using CmdDeleteMobileHavaleh = New SqlClient.SqlCommand("Delete Mobile_Get_Pay_Sanad  where id = (SELECT isnull(Id,0) FROM Mobile_Get_Pay_Sanad where IdSanadsystem=" & IdFac & ")", ConectionBank)
                    CmdDeleteMobileHavaleh.ExecuteNonQuery()
                End Using
            ElseIf DelMobileSanad = 2 Then
            Else
                ' The cheque and havaleh updates find the mobile record by IdSanadSystem. The
                ' sanad update clears that link, so it must stay last.
                Using CmdUpdMobileChk = New SqlClient.SqlCommand("update Mobile_Chk_Get_Pay set IdSanadsystem=@Tmp,Confirm=0  where idSanad = (SELECT isnull(Id,0) FROM Mobile_Get_Pay_Sanad where IdSanadsystem=" & IdFac & ")", ConectionBank)
                    CmdUpdMobileChk.Parameters.AddWithValue("@Tmp", SqlDbType.BigInt).Value = DBNull.Value
                    CmdUpdMobileChk.ExecuteNonQuery()
                End Using
                ' Only havaleh rows whose Confirm is 1 are reset. vbTab only separates the table
                ' name from SET in the SQL text.
                Using CmdUpdMobileHavaleh = New SqlClient.SqlCommand("update Mobile_Get_Pay_Havaleh" & vbTab & "set Confirm=0 where Mobile_Get_Pay_Havaleh.sanadId = (select Id from Mobile_Get_Pay_Sanad where IdSanadSystem=@sanadId )   AND Mobile_Get_Pay_Havaleh.Confirm =1", ConectionBank)
                    CmdUpdMobileHavaleh.Parameters.AddWithValue("@sanadId", SqlDbType.BigInt).Value = IdFac
                    CmdUpdMobileHavaleh.ExecuteNonQuery()
                End Using
                Using CmdUpdMobileSanad = New SqlClient.SqlCommand("update Mobile_Get_Pay_Sanad set IdSanadsystem=@Tmp,Confirm=0  where id = (SELECT isnull(Id,0) FROM Mobile_Get_Pay_Sanad where IdSanadsystem=" & IdFac & ")", ConectionBank)
                    CmdUpdMobileSanad.Parameters.AddWithValue("@Tmp", SqlDbType.BigInt).Value = DBNull.Value
                    CmdUpdMobileSanad.ExecuteNonQuery()
                End Using
            End If
            ' Commit covers the cheque, document, ledger, limit and mobile changes together.
            TransactionScope.Commit()
            TransactionScope.Dispose()

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Transaction.Success = True
            ' As in Del_Factor, a non-empty message on success lists cheques that were only rolled
            ' back.
            Transaction.ErrorMessage = If(Str_IdChk <> "", "چک هایی که حذف نشده و فقط حالت های آن اپدیت شده : (" & Str_IdChk & ")", "")
            Return Transaction
        Catch ex As Exception
            ' Rollback restores every change made since enlistment, including cheque hand-backs
            ' and rollbacks.
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The error is logged under the labels PublicFunction and DelSanad, together with the
            ' stack trace.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "DelSanad")
            ' LastDeleteError is shared state. Callers of DelAmval, DelSarmayeh, DelDramad and
            ' DelSanadCharge read it for their message.
            LastDeleteError = ex.Message.ToString
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function

#End Region

#Region " ~Moein"

    ''' <summary>
    ''' Refuses deletion when the automatic document is permanent. Otherwise it deletes the edit and
    ''' its ledger rows, then the automatic document, then writes the log.
    ''' </summary>
    Public Function DeleteEditMoeinSanad(ByVal IdSanad As Long, TypeSanad As Integer, NamePeople As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            ' StateDouble is the type as text, or empty when automatic documents are off.
            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If
            ' DelEditMoein's result becomes the return value. The automatic-document and log steps
            ' below follow without testing its Success flag.
            Transaction = DelEditMoein(IdSanad)
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اصلاحیه طرف حساب", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")
            Return Transaction

        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try

    End Function

    ''' <summary>
    ''' Deletes an edit document, its people-ledger rows, and the charge or revenue row it points
    ''' to, all in one transaction.
    ''' </summary>
    Public Function DelEditMoein(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        ' Receives the IdMoein values of every ListEditPMoein row linked to this edit.
        Dim DTIDSMoein As New DataTable

        ' Receives one row that tells which table holds the edit's counterpart, and that
        ' counterpart's id.
        Dim DTC As New DataTable
        Dim CMDFac As New SqlClient.SqlDataAdapter

        If CMDFac IsNot Nothing Then CMDFac.Dispose()
        Dim Transact As New CommittableTransaction
        Try
            ' Only a closed connection is opened; an already open one is enlisted as it stands.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            ConectionBank.EnlistTransaction(Transact)

            DTIDSMoein.Clear()
            DTC.Clear()
            ' Both lookups run before ListEditMoein is deleted, because they read data linked to
            ' that row.
            CMDFac = New SqlClient.SqlDataAdapter("SELECT IdMoein FROM ListEditPMoein WHERE IdLink=" & IdFac, ConectionBank)
            CMDFac.Fill(DTIDSMoein)
            ' A row with IdSCharge points at ListOtherCharge; otherwise it points at Get_Daramad
            ' through IdSDaramad.
            CMDFac = New SqlClient.SqlDataAdapter("SELECT Kind=CASE WHEN IdSCharge IS NOT NULL THEN 'CHARGE' ELSE 'DARAMAD' END,IdS=CASE WHEN IdSCharge IS NOT NULL THEN IdSCharge ELSE IdSDaramad END FROM ListEditMoein WHERE Id =" & IdFac, ConectionBank)
            CMDFac.Fill(DTC)
            Using CMD As New SqlClient.SqlCommand("DELETE FROM ListEditMoein WHERE Id=@Id", ConectionBank)
                CMD.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CMD.ExecuteNonQuery()
            End Using

            ' One command is reused for every IdMoein. With no linked rows, the loop never runs
            ' and no people-ledger row is touched.
            Using CMD1 As New SqlClient.SqlCommand("DELETE FROM Moein_People WHERE Id=@Id", ConectionBank)
                For i As Integer = 0 To DTIDSMoein.Rows.Count - 1
                    CMD1.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = DTIDSMoein.Rows(i)("IdMoein")
                    CMD1.ExecuteNonQuery()
                    ' Clearing the parameters lets the same command be reused with a fresh @ID on
                    ' each pass.
                    CMD1.Parameters.Clear()
                Next
            End Using

            ' This needs the ListEditMoein row read above. Without it, Rows(0) throws and the
            ' whole transaction rolls back.
            Using CMD2 As New SqlClient.SqlCommand("DELETE FROM " & If(DTC.Rows(0)("Kind") = "CHARGE", "ListOtherCharge", "Get_Daramad") & " WHERE Id=@Id", ConectionBank)
                CMD2.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = DTC.Rows(0)("IdS")
                CMD2.ExecuteNonQuery()
            End Using
            ' Commit covers the edit row, its people-ledger rows and its counterpart row together.
            Transact.Commit()
            Transact.Dispose()

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            Transact.Rollback()
            Transact.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Entry point for an Amval document. It refuses on a permanent automatic document or on used
    ''' cheques, then calls DelAmval. DelAmval reports only a Boolean, so the failure text comes
    ''' from LastDeleteError or from a generic message.
    ''' </summary>
    Public Function DeleteAmvalSanad(ByVal IdSanad As Long, TypeSanad As Integer, NamePeople As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If


            ' Deletion is refused when AreYouDeleteCheckAmval reports the document's cheques as
            ' used.
            If AreYouDeleteCheckAmval(IdSanad) = False Then
                Transaction.Success = False
                Transaction.ErrorMessage = "چکهای مربوط به سند مورد نظر استفاده شده است و سند قابل حذف نیست"
                Return Transaction
            End If
            ' DelAmval returns True or False, and the TransferResult is built here from that
            ' value.
            Dim deleted As Boolean = DelAmval(IdSanad)
            If deleted = True Then
                Transaction.Success = True
                Transaction.ErrorMessage = ""
            Else
                Transaction.Success = False
                ' LastDeleteError is shared with other deletions; when it is empty, the generic
                ' text is used instead.
                If LastDeleteError <> "" Then
                    Transaction.ErrorMessage = LastDeleteError
                Else
                    Transaction.ErrorMessage = "سند مورد نظر قابل حذف شدن نیست"
                End If
            End If
            ' The automatic document is removed and the log written after DelAmval, and neither
            ' step tests deleted.
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اموال", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")
            Return Transaction

        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try

    End Function
    ''' <summary>
    ''' Entry point for a Sarmayeh document. It follows the same steps as DeleteAmvalSanad but uses
    ''' AreYouDeleteCheckSarmayeh and DelSarmayeh.
    ''' </summary>
    Public Function DeleteSarmayehSanad(ByVal IdSanad As Long, TypeSanad As Integer, NamePeople As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If


            ' Deletion is refused when AreYouDeleteCheckSarmayeh reports the document's cheques as
            ' used.
            If AreYouDeleteCheckSarmayeh(IdSanad) = False Then
                Transaction.Success = False
                Transaction.ErrorMessage = "چکهای مربوط به سند مورد نظر استفاده شده است و سند قابل حذف نیست"
                Return Transaction
            End If
            ' DelSarmayeh reports only a Boolean, so the failure message is taken from
            ' LastDeleteError or from the generic text.
            Dim deleted As Boolean = DelSarmayeh(IdSanad)
            If deleted = True Then
                Transaction.Success = True
                Transaction.ErrorMessage = ""
            Else
                Transaction.Success = False
                If LastDeleteError <> "" Then
                    Transaction.ErrorMessage = LastDeleteError
                Else
                    Transaction.ErrorMessage = "سند مورد نظر قابل حذف شدن نیست"
                End If
            End If
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "سرمایه", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")
            Return Transaction

        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try

    End Function

#End Region

#Region " ~Transfer"
    '**************انتقالات بانک و صندوق

    Public Function DeleteTranlateBoxBankSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        ' Codes 18 and 19 are passed together as one comma list to both automatic-document calls.
        Dim StateDouble As String = "18,19"
        If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
            StateDouble = ""
        End If
        Try
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If
            ' Del_TranlateBoxBank writes no log of its own, so the entry for this transfer is
            ' written here.
            Transaction = Del_TranlateBoxBank(IdSanad)
            ' The log entry is written before the automatic document is deleted.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "انتقالات بانک و صندوق", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            Return Transaction

        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes a transfer row together with its one bank ledger entry and its one box ledger entry,
    ''' in a single transaction.
    ''' </summary>
    Public Function Del_TranlateBoxBank(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim DTC As New DataTable
        Dim CMDInsert As New SqlClient.SqlDataAdapter
        If CMDInsert IsNot Nothing Then CMDInsert.Dispose()
        Dim TransactionScope As New CommittableTransaction
        Try
            ' Only a closed connection is opened before enlisting.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)
            DTC.Clear()
            ' Ledger ids are read before the document row is deleted in the same batch.
            CMDInsert = New SqlClient.SqlDataAdapter("SELECT  IdBankMoein,IdBoxMoein FROM  Sanad_Translate_BoxBank WHERE Id=" & IdFac, ConectionBank)
            CMDInsert.Fill(DTC)
            ' The three deletes run as one batch on the enlisted connection, so they commit or
            ' roll back together.
            Using CMDDelete As New SqlClient.SqlCommand("DELETE FROM Sanad_Translate_BoxBank WHERE Id=@Id;DELETE FROM Moein_Bank WHERE Id=@IdBank;DELETE FROM Moein_Box WHERE Id=@IdBox", ConectionBank)
                CMDDelete.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                ' With no document row, both ids are NULL, which matches nothing, so no ledger
                ' rows are removed.
                CMDDelete.Parameters.AddWithValue("@IdBank", SqlDbType.BigInt).Value = If(DTC.Rows.Count > 0, DTC.Rows(0)("IdBankMoein"), DBNull.Value)
                CMDDelete.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = If(DTC.Rows.Count > 0, DTC.Rows(0)("IdBoxMoein"), DBNull.Value)
                CMDDelete.ExecuteNonQuery()
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    '*****************انتقالات بانک به بانک
    Public Function DeleteBankTBankSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Dim StateDouble As String
        If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
            StateDouble = ""
        Else
            StateDouble = TypeSanad 'انتقال بانک به بانک
        End If

        Try
            ' This is read before Del_BankTBank removes the row that holds the charge link.
            Dim idSanadCharge As Integer = GetIdSanadCharge_Relate(IdSanad, "Sanad_BankTBank_Bes")

            If Double_State = 1 Or hasNewFloatingCoding = True Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If

                ' The charge's permanent state is checked only when automatic documents are on.
                ' Otherwise the charge is still deleted further down, without this check.
                If idSanadCharge > 0 Then
                    Dim ST2 = ActionOnAutomaticSanad.GetStateSanadDouble(idSanadCharge, "10")
                    If ST2 = 2 Then
                        Transaction.Success = False
                        Transaction.ErrorMessage = "سند هزینه کارمزدبانکی  مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                        Return Transaction
                    End If
                End If
            End If

            ' Del_BankTBank's result is returned unless the charge deletion below fails, in which
            ' case only its message changes.
            Transaction = Del_BankTBank(IdSanad)
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If


            If idSanadCharge > 0 Then
                ' The charge goes only after the transfer. A failure here leaves the transfer
                ' deleted and is reported only by message.
                If DelSanadCharge(idSanadCharge, 16) = False Then 'سند هزینه کارمزد بانکی
                    ' Success keeps Del_BankTBank's value; only the message reports the charge
                    ' failure.
                    Transaction.ErrorMessage = "سند هزینه با شماره " & idSanadCharge & "مرتبط با این سند بانک به بانک با شماره " & IdSanad & "، قابل حذف شدن نیست "
                    Return Transaction
                End If
                If Double_State = 1 Or hasNewFloatingCoding = True Then
                    ActionOnAutomaticSanad.DelAutomaticSanad(idSanadCharge, CInt("10")) 'سند هزینه 
                End If
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "هزینه متفرقه", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & idSanadCharge & " سند هزینه کارمزد حواله بانکی  مرتبط  با سند بانک به بانک شماره:  " & IdSanad, "")
            End If


            Return Transaction

        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes a bank-to-bank transfer row and the bank ledger entries of both sides in one
    ''' transaction.
    ''' </summary>
    Public Function Del_BankTBank(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim DTC As New DataTable
        Dim CMDInsert As New SqlClient.SqlDataAdapter
        If CMDInsert IsNot Nothing Then CMDInsert.Dispose()
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)

            DTC.Clear()
            ' Ledger ids are collected from both sides, but only Sanad_BankTBank_Bes is deleted
            ' directly here.
            CMDInsert = New SqlClient.SqlDataAdapter("SELECT IdSanadBes As Ids FROM Sanad_BankTBank_Bes WHERE Id=" & IdFac & " UNION ALL SELECT IdSanadBed As Ids FROM Sanad_BankTBank_Bed WHERE Id=" & IdFac, ConectionBank)
            ' One id comes back for each side row that carries this id. With no rows, the ledger
            ' loop below does not run.
            CMDInsert.Fill(DTC)
            Using CMDDelete As New SqlClient.SqlCommand("DELETE FROM Sanad_BankTBank_Bes WHERE Id=@Id", ConectionBank)
                CMDDelete.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CMDDelete.ExecuteNonQuery()
            End Using
            Using CMDDelete21 As New SqlClient.SqlCommand("DELETE FROM Moein_Bank WHERE Id=@Id", ConectionBank)
                For i As Integer = 0 To DTC.Rows.Count - 1
                    ' Each id from either side is deleted from Moein_Bank. For example, a Bes id
                    ' of 70 and a Bed id of 71 remove bank rows 70 and 71.
                    CMDDelete21.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = DTC.Rows(i)("Ids")
                    CMDDelete21.ExecuteNonQuery()
                    ' Clearing the parameters lets the same command be reused with a fresh @ID on
                    ' each pass.
                    CMDDelete21.Parameters.Clear()
                Next
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The transfer is logged here after commit; DeleteBankTBankSanad writes no entry of
            ' its own for it.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "بانک به بانک", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdFac, "")

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    '*******************اضافات و کسورات بانک
    Public Function DeleteAddDecBankSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        ' Codes 22 and 23 are passed together as one comma list.
        Dim StateDouble As String = "22,23"
        If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
            StateDouble = ""
        End If
        Try
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If

            Transaction = Del_AddDecBank(IdSanad)
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes an addition or deduction row and its single bank ledger entry in one transaction,
    ''' then logs after commit.
    ''' </summary>
    Public Function Del_AddDecBank(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim DTC As New DataTable
        Dim CMDInsert As New SqlClient.SqlDataAdapter
        If CMDInsert IsNot Nothing Then CMDInsert.Dispose()
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)

            DTC.Clear()
            ' The id is concatenated as a Long, and the single bank ledger id is read from the row
            ' it selects.
            CMDInsert = New SqlClient.SqlDataAdapter("SELECT  IDsanadBank FROM  Sanad_AddDecBank WHERE Id=" & IdFac, ConectionBank)
            CMDInsert.Fill(DTC)
            Using CMDDelete As New SqlClient.SqlCommand("DELETE FROM Sanad_AddDecBank WHERE Id=@Id;DELETE FROM Moein_Bank WHERE Id=@Id1", ConectionBank)
                CMDDelete.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                ' DataRow lookup by column name ignores case, so "IdSanadBank" finds the selected
                ' IDsanadBank. The document row must exist, or Rows(0) throws and the transaction
                ' rolls back.
                CMDDelete.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DTC.Rows(0)("IdSanadBank")
                CMDDelete.ExecuteNonQuery()
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اضافات و کسورات بانک", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdFac, "")

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    '*******************صندوق به صندوق
    Public Function DeleteBoxTBoxSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Dim StateDouble As String = TypeSanad    'صندوق به صندوق
        If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
            StateDouble = ""
        End If
        Try
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If

            Transaction = Del_BoxTBox(IdSanad)
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function


    ''' <summary>
    ''' Deletes a box-to-box transfer row and both of its box ledger entries in one transaction,
    ''' then logs after commit.
    ''' </summary>
    Public Function Del_BoxTBox(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim DTC As New DataTable
        Dim CMDInsert As New SqlClient.SqlDataAdapter
        If CMDInsert IsNot Nothing Then CMDInsert.Dispose()
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)

            DTC.Clear()
            ' The box ledger ids of both sides come from the same document row.
            CMDInsert = New SqlClient.SqlDataAdapter("SELECT  IdSanadBed,IdSanadBes FROM  Sanad_BOXTBOX WHERE Id=" & IdFac, ConectionBank)
            CMDInsert.Fill(DTC)
            ' Both box ledger entries are deleted in the same batch as the document.
            Using CMDDelete As New SqlClient.SqlCommand("DELETE FROM Sanad_BOXTBOX WHERE Id=@Id;DELETE FROM Moein_Box WHERE Id=@Id1 OR Id=@Id2", ConectionBank)
                CMDDelete.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                ' The document row must exist; if it is missing, Rows(0) throws and the
                ' transaction rolls back.
                CMDDelete.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DTC.Rows(0)("IdSanadBed")
                CMDDelete.Parameters.AddWithValue("@Id2", SqlDbType.BigInt).Value = DTC.Rows(0)("IdSanadBes")
                CMDDelete.ExecuteNonQuery()
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "صندوق به صندوق", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdFac, "")

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
#End Region

#Region " ~Dramad"
    ''' <summary>
    ''' Entry point for a revenue document. Salary use, a permanent automatic document and used
    ''' cheques each refuse deletion, checked in that order. DelDramad then runs with code 15.
    ''' </summary>
    Public Function DeleteDaramadSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            ' Revenue used by salary processing is refused before any other check runs.
            If GetSalaryState(IdSanad, TypeSanad) = True Then
                Transaction.Success = False
                Transaction.ErrorMessage = "سند مربوطه در بخش حقوق و دستمزداستفاده شده لطفا برای هرگونه تغییر به بخش مربوطه مراجعه نمایید "
                Return Transaction
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است"
                    Return Transaction
                End If
            End If


            ' Code 15 is passed to both the cheque check and DelDramad, whatever TypeSanad is.
            If AreYouDeleteCheckFactor(IdSanad, 15) = False Then
                Transaction.Success = False
                Transaction.ErrorMessage = "چکهای مربوط به سند مورد نظر استفاده شده است و سند قابل حذف نیست"
                Return Transaction
            End If
            Dim deleted As Boolean = DelDramad(IdSanad, 15)
            If deleted = True Then
                Transaction.Success = True
                Transaction.ErrorMessage = ""
            Else
                Transaction.Success = False
                If LastDeleteError <> "" Then
                    Transaction.ErrorMessage = LastDeleteError
                Else
                    Transaction.ErrorMessage = "سند مورد نظر قابل حذف شدن نیست"
                End If
            End If

            ' The automatic document is removed and the log written whatever value deleted holds.
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If

            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "درآمد", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")

            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function

    ''' <summary>
    ''' Entry point for box additions and deductions. It refuses on a permanent automatic document
    ''' under codes 20 and 21, calls Del_AddDecBox, which writes the log, and then removes the
    ''' automatic document.
    ''' </summary>
    Public Function DeleteAddDecBoxSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            ' Codes 20 and 21 are passed together as one comma list.
            Dim StateDouble As String = "20,21" '*************اضافات و کسورات صندوق
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If

            Transaction = Del_AddDecBox(IdSanad)
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If

            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes an addition or deduction row and its single box ledger entry in one transaction,
    ''' then logs after commit.
    ''' </summary>
    Public Function Del_AddDecBox(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim DTC As New DataTable
        Dim CMDInsert As New SqlClient.SqlDataAdapter
        If CMDInsert IsNot Nothing Then CMDInsert.Dispose()
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)

            DTC.Clear()
            ' DataRow lookup by column name ignores case, so the IdSanadBox read below finds the
            ' selected IDsanadBox.
            CMDInsert = New SqlClient.SqlDataAdapter("SELECT  IDsanadBox FROM  Sanad_AddDecBox WHERE Id=" & IdFac, ConectionBank)
            CMDInsert.Fill(DTC)
            Using CMDDelete As New SqlClient.SqlCommand("DELETE FROM Sanad_AddDecBox WHERE Id=@Id;DELETE FROM Moein_Box WHERE Id=@Id1", ConectionBank)
                CMDDelete.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                ' The document row must exist; if it is missing, Rows(0) throws and the
                ' transaction rolls back.
                CMDDelete.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DTC.Rows(0)("IdSanadBox")
                CMDDelete.ExecuteNonQuery()
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "اضافات و کسورات صندوق", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdFac, "")

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function

    ''' <summary>
    ''' Entry point for a PTP document. It refuses on a permanent automatic document under the
    ''' caller's type, calls Del_PTP, which writes the log, and then removes the automatic document.
    ''' </summary>
    Public Function DeletePTPSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If

            Transaction = Del_PTP(IdSanad)
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If

            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes a PTP row, its two people-ledger entries, and its PayLimitFrosh and
    ''' PayFirstWantedFrosh rows in one transaction, then logs after commit.
    ''' </summary>
    Public Function Del_PTP(ByVal IdFac As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim DTC As New DataTable
        Dim CMDInsert As New SqlClient.SqlDataAdapter
        If CMDInsert IsNot Nothing Then CMDInsert.Dispose()
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)

            DTC.Clear()
            ' The id is concatenated as a Long, and both people-ledger ids come from this one row.
            CMDInsert = New SqlClient.SqlDataAdapter("SELECT  IdSanadBed,IdSanadBes FROM  Sanad_PTP WHERE Id=" & IdFac, ConectionBank)
            CMDInsert.Fill(DTC)
            Using CMDDelete As New SqlClient.SqlCommand("DELETE FROM Sanad_PTP WHERE Id=@Id;DELETE FROM Moein_People WHERE Id=@Id1 OR Id=@Id2", ConectionBank)
                CMDDelete.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                ' Both people-ledger entries are read from the document row, which must exist.
                CMDDelete.Parameters.AddWithValue("@Id1", SqlDbType.BigInt).Value = DTC.Rows(0)("IdSanadBed")
                CMDDelete.Parameters.AddWithValue("@Id2", SqlDbType.BigInt).Value = DTC.Rows(0)("IdSanadBes")
                CMDDelete.ExecuteNonQuery()
            End Using
            ' TypeSanad 1 here marks this document family, while Del_GetPaySanad uses 0. Only
            ' PayFirstWantedFrosh rows with a negative IdFactor are removed.
            Using CmdOperationSandogh As New SqlClient.SqlCommand("DELETE from  PayLimitFrosh where IdSanad =@ID  and TypeSanad=1 ;DELETE from  PayFirstWantedFrosh where IdSanad =@ID  and TypeSanad=1 and IdFactor<0 ", ConectionBank)
                CmdOperationSandogh.Parameters.AddWithValue("@ID", SqlDbType.BigInt).Value = IdFac
                CmdOperationSandogh.ExecuteNonQuery()
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "طرف حساب به طرف حساب", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdFac, "")

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction
        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function

    ''' <summary>
    ''' Entry point for a charge document. Every type passes through the permanent-document and
    ''' cheque checks. Type 10 also faces the salary check and refuses charges linked to a payment
    ''' or to a bank-to-bank document. DelSanadCharge then runs with code 16 for type 10 and 17
    ''' otherwise.
    ''' </summary>
    Public Function DeleteFactorChargeSanad(ByVal IdSanad As Long, TypeSanad As Integer, DBName As String) As TransferResult
        Dim Transaction As New TransferResult
        Try

            Dim StateDouble As String = TypeSanad
            If Not (Double_State = 1 Or hasNewFloatingCoding = True) Then
                StateDouble = ""
            End If
            If (Double_State = 1 Or hasNewFloatingCoding = True) Then
                Dim ST As Integer = ActionOnAutomaticSanad.GetStateSanadDouble(IdSanad, StateDouble)
                If ST = 2 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مالی مرتبط با این سند٬ به  وضعیت دائم تبدیل شده و این سند غیر قابل حذف است "
                    Return Transaction
                End If
            End If

            ' TypeSanad 10 maps to code 16 and anything else to 17. The same code is passed to
            ' DelSanadCharge below.
            If Not AreYouDeleteCharge(IdSanad, If(TypeSanad = 10, 16, 17)) Then
                Transaction.Success = False
                Transaction.ErrorMessage = "چکهای مربوط به سند مورد نظر استفاده شده است و سند قابل حذف نیست"
                Return Transaction
            End If
            If TypeSanad = 10 Then
                ' For type 10, GetSalaryState reads SalaryState from ListOtherCharge.
                If GetSalaryState(IdSanad, TypeSanad) = True Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مربوطه در بخش حقوق و دستمزداستفاده شده لطفا برای هرگونه تغییر به بخش مربوطه مراجعه نمایید "
                    Return Transaction
                End If
                ' A charge created by a payment or a bank-to-bank document is refused here. Those
                ' documents delete their own linked charge.
                Dim IdPaySanad As Integer = GetpaySanad_Relate(IdSanad)
                If IdPaySanad > 0 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مربوطه در بخش هزینه حواله بانکی پرداخت به طرف حساب استفاده شده، لطفا برای هرگونه تغییر به سند " & IdPaySanad & " پرداختی مراجعه نمایید "
                    Return Transaction
                End If
                ' The bank-to-bank link is read from the same ListOtherCharge row. Zero means
                ' either no link or a failed lookup.
                Dim IdBankTBank As Integer = GetSanad_BankTBank_Relate(IdSanad)
                If IdBankTBank > 0 Then
                    Transaction.Success = False
                    Transaction.ErrorMessage = "سند مربوطه در بخش هزینه کارمزد در اسناد بانک به بانک استفاده شده، لطفا برای هرگونه تغییر به سند " & IdBankTBank & " در انتقالات بانک به بانک مراجعه نمایید "
                    Return Transaction
                End If
            End If
            ' This uses the same 16-or-17 code as the cheque check above; for example, TypeSanad 9
            ' passes 17.
            Dim deleted As Boolean = DelSanadCharge(IdSanad, If(TypeSanad = 10, 16, 17))
            If deleted = True Then
                Transaction.Success = True
                Transaction.ErrorMessage = ""
            Else
                Transaction.Success = False
                If LastDeleteError <> "" Then
                    Transaction.ErrorMessage = LastDeleteError
                Else
                    Transaction.ErrorMessage = "سند مورد نظر قابل حذف شدن نیست"
                End If
            End If
            If Double_State = 1 Or hasNewFloatingCoding = True Then
                ActionOnAutomaticSanad.DelAutomaticSanad(IdSanad, StateDouble)
            End If
            ' Only types 9 and 10 produce a log entry.
            If TypeSanad = 9 Then
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "هزینه فاکتور خرید", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")
            ElseIf TypeSanad = 10 Then
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "هزینه متفرقه", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره سند :" & IdSanad, "")
            End If
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
        End Try
        ' The catch block falls through to this single return.
        Return Transaction
    End Function

#End Region

#Region "~Pay"

    ''' <summary>
    ''' Deletes an exit record through DeleteExitFactor, with no automatic-document check and no
    ''' other refusal check.
    ''' </summary>
    Public Function DelteExitFactorSanad(ByVal IdSanad As Long, TypeSanad As Integer) As TransferResult
        Dim Transaction As New TransferResult
        Try
            ' The worker's result is returned unchanged; DeleteExitFactor reports its own failures
            ' inside that result.
            Transaction = DeleteExitFactor(IdSanad)
            Return Transaction
        Catch ex As Exception
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function
    ''' <summary>
    ''' Deletes one ExitFactor row and its mobile delivery states in one transaction, then logs
    ''' after commit.
    ''' </summary>
    Private Function DeleteExitFactor(ByVal Id As Long) As TransferResult
        Dim Transaction As New TransferResult
        Dim TransactionScope As New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TransactionScope)
            ' The ExitFactor row goes first, then the delivery rows that reference it by
            ' ExitFactorId. On failure, both are undone together.
            Using Cmd As New SqlClient.SqlCommand("DELETE FROM ExitFactor WHERE ID=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.ExecuteNonQuery()
            End Using
            ' Mobile delivery states for the exit record are removed in the same transaction.
            Using Cmd_tblmobiledeliveryState As New SqlClient.SqlCommand("DELETE FROM   tbl_Mobile_deliveryState  where ExitFactorId=@Id", ConectionBank)
                Cmd_tblmobiledeliveryState.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd_tblmobiledeliveryState.ExecuteNonQuery()
            End Using
            TransactionScope.Commit()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "خروجی فاکتور", "حذف", "حذف سند از طریق بستن دوره با تاریخ   " & Date_EndAccounting & " و شماره خروجی :" & Id, "")

            Transaction.Success = True
            Transaction.ErrorMessage = ""
            Return Transaction

        Catch ex As Exception
            TransactionScope.Rollback()
            TransactionScope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Transaction.Success = False
            Transaction.ErrorMessage = ex.Message.ToString
            Return Transaction
        End Try
    End Function

#End Region

#Region "~Function"

    ''' <summary>
    ''' True blocks deletion. A table is named only for types 10 and 15, so any other type, or an
    ''' error, returns False and lets deletion proceed.
    ''' </summary>
    Private Function GetSalaryState(ByVal Idsanad As Long, type As Integer) As Boolean
        Dim Stateval As Integer = 0
        Dim TableName = ""
        If type = 10 Then TableName = "ListOtherCharge"
        If type = 15 Then TableName = "Get_Daramad"
        Try
            ' The connection is opened when it is not open, left open on success, and closed only
            ' on failure.
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' TableName is one of the two fixed names chosen above.
            Using Cmd As New SqlClient.SqlCommand("Select isnull(SalaryState, 0) As SalaryState  from " & TableName & "  where id=@Idsanad ", ConectionBank)
                Cmd.Parameters.AddWithValue("@Idsanad", SqlDbType.NVarChar).Value = Idsanad
                ' No matching row gives Nothing, which converts to 0 and so returns False.
                Stateval = Cmd.ExecuteScalar()
            End Using
            ' Any nonzero SalaryState, for example 1, means salary processing uses the document.
            If Stateval = 0 Then
                Return False
            Else
                Return True '******حذف نشود
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 0 means no linked payment document, and a failed lookup also returns 0.
    ''' </summary>
    Private Function GetpaySanad_Relate(ByVal Idsanad As Long) As Integer
        Dim IdPaySanad As Integer = 0
        Try
            ' The connection is left open on success and closed only in the catch block.
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' isnull turns a null link into 0, and no row at all gives Nothing, which also
            ' converts to 0.
            Using Cmd As New SqlClient.SqlCommand("select isnull(GetpaySanad_Relate,0) as GetpaySanad_Relate  from ListOtherCharge  where id=@Idsanad ", ConectionBank)
                Cmd.Parameters.AddWithValue("@Idsanad", SqlDbType.NVarChar).Value = Idsanad
                IdPaySanad = Cmd.ExecuteScalar()
            End Using
            Return IdPaySanad
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' 0 means no linked bank-to-bank document, and a failed lookup also returns 0.
    ''' </summary>
    Private Function GetSanad_BankTBank_Relate(ByVal Idsanad As Long) As Integer
        Dim IdBankTBank As Integer = 0
        Try
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' The bank-to-bank link is read from the charge's ListOtherCharge row; a null link or
            ' a missing row both give 0.
            Using Cmd As New SqlClient.SqlCommand("select isnull(Sanad_BankTBank_Relate,0) as Sanad_BankTBank_Relate  from ListOtherCharge    where id=@Idsanad ", ConectionBank)
                Cmd.Parameters.AddWithValue("@Idsanad", SqlDbType.NVarChar).Value = Idsanad
                ' The scalar converts into an Integer, so a charge linked to no transfer returns 0
                ' to DeleteFactorChargeSanad.
                IdBankTBank = Cmd.ExecuteScalar()
            End Using
            Return IdBankTBank
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' TableName is concatenated into the SQL, and callers pass fixed table names. 0 means no
    ''' linked charge or a failed lookup.
    ''' </summary>
    Private Function GetIdSanadCharge_Relate(ByVal Idsanad As Long, TableName As String) As Integer
        Dim IdSanadCharge As Integer = 0
        Try
            If ConectionBank.State = ConnectionState.Open Then Else ConectionBank.Open()
            ' Callers pass Get_Pay_Sanad or Sanad_BankTBank_Bes, and each table supplies the Id
            ' and IdSanadCharge columns this query reads.
            Using Cmd As New SqlClient.SqlCommand("select isnull(IdSanadCharge,0) as IdSanadCharge  from " & TableName & " where id=@Idsanad ", ConectionBank)
                Cmd.Parameters.AddWithValue("@Idsanad", SqlDbType.NVarChar).Value = Idsanad
                ' The charge id converts into an Integer; a null link and a missing row both give
                ' 0.
                IdSanadCharge = Cmd.ExecuteScalar()
            End Using
            Return IdSanadCharge
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return 0
        End Try
    End Function

#End Region

End Class
