' Removes one invoice and everything booked from it out of a new-period database, reading linked
' ids such as box, bank and cheque ids from an old-period database. RoolBackFactor maps
' StateFactor to a header and item table pair and enlists the shared PublicFunction.ConectionBank
' in a CommittableTransaction. It then deletes item, header, ledger and cheque rows in that one
' transaction and commits. After the commit, a sell return that points at a sell invoice triggers
' a recursive call for that invoice, and DeleteFromTransferList then runs with TypeSanad. The
' result is 1 on success, or 0 when a step throws or the recursive call returns 0.
Imports CyvovoTaxService.ir.gov.ssaa
Imports FarsiLibrary.Utils
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar.SuperGrid
Imports Bytescout
Imports Janus
Imports AxKYLIXSMSLib.AxKylixSms
Imports System.Transactions
Partial Public Class InsertSanadToTaxPeriod

    ''' <summary>
    ''' Returns 1 when the rollback finishes and 0 otherwise; with no As clause the result is an
    ''' Object holding that Integer. PrimIdFactor is used as the IdFactor in both databases,
    ''' StateFactor picks the tables, and TypeSanad is only passed on to DeleteFromTransferList.
    ''' </summary>
    Public Function RoolBackFactor(ByVal PrimIdFactor As Long, ByVal StateFactor As Integer, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        Dim IdBox As Long = 0

        ' Created before the Try so the Catch can roll it back; once the connection is enlisted,
        ' every command up to the commit runs inside it.
        Dim commmitBatch As New System.Transactions.CommittableTransaction
        ' Set right after Commit so the Catch never calls Rollback on a committed transaction, for
        ' example when the recursive call or DeleteFromTransferList throws.
        Dim BatchCommitted As Boolean = False

        Try
            Dim Tablename As String = ""
            Dim TableKalaName As String = ""
            Dim TableFieldsName As String = ""
            Dim TableKalaFieldsName As String = ""
            ' StateFactor picks the table pair: 0 and 2 buy, 1 buy return, 3, 5 and 7 sell, 4 sell
            ' return, 6 damage, 8 service. Any other value leaves Tablename empty, so the first
            ' SELECT reads "From Old.dbo. Where", fails, and the Catch returns 0.
            If StateFactor = 0 Or StateFactor = 2 Then
                Tablename = "ListFactorBuy"
                TableKalaName = "KalaFactorBuy"
                TableFieldsName = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] " + _
                           ",[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] " + _
                           ",[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] " + _
                           ",[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] " + _
                           ",[IdBox] ,[IdBanK] ,[IdSanadFactor] " + _
                           ",[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "

                TableKalaFieldsName = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] " + _
                            ",[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 1 Then
                Tablename = "ListFactorBackBuy"
                TableKalaName = "KalaFactorBackBuy"
                TableFieldsName = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] " + _
                                          ",[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] " + _
                                          ",[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] " + _
                                          ",[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] " + _
                                          ",[IdBox] ,[IdBanK] ,[IdSanadFactor] " + _
                                          ",[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "

                TableKalaFieldsName = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] " + _
                            ",[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 3 Or StateFactor = 5 Or StateFactor = 7 Then
                Tablename = "ListFactorSell"
                TableKalaName = "KalaFactorSell"
                TableFieldsName = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] " + _
                                        ",[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] " + _
                                        ",[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] " + _
                                        ",[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] " + _
                                        ",[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[KindFrosh] " + _
                                        ",[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "

                TableKalaFieldsName = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] " + _
                            ",[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

                ' State 7 keeps the sell column lists but switches to the pre-invoice tables.
                If StateFactor = 7 Then
                    Tablename = "listprefactorsell"
                    TableKalaName = "kalaprefactorsell"
                End If
            ElseIf StateFactor = 4 Then
                Tablename = "ListFactorBackSell"
                TableKalaName = "KalaFactorBackSell"
                TableFieldsName = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] " + _
                                       ",[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] " + _
                                       ",[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] " + _
                                       ",[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] " + _
                                       ",[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[IdFacSell] " + _
                                       ",[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "

                TableKalaFieldsName = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] " + _
                       ",[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 6 Then
                Tablename = "ListFactorDamage"
                TableKalaName = "KalaFactorDamage"
                ' Damage invoices carry no customer, box, bank or cheque amount columns; the
                ' deletes below likewise skip moein_bank, moein_box and the idbank test for this
                ' table.
                TableFieldsName = " [IdFactor] ,[D_date] ,[Part] ,[Sanad] ,[IdUser] ,[Disc] ,[Activ] " + _
                                         ",[EditFlag] ,[D_date2] ,[IdPeople] ,[IdVisitor]  ,[FollowUpIdHavale] "


                TableKalaFieldsName = " [ID],[IdFactor] ,[IdKala] ,[KolCount] ,[JozCount] ,[Fe] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] " + _
                            ",[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "

            ElseIf StateFactor = 8 Then
                Tablename = "ListFactorService"
                TableKalaName = "KalaFactorService"
                TableFieldsName = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] " + _
                                        ",[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] " + _
                                        ",[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] " + _
                                        ",[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] " + _
                                        ",[IdBox] ,[IdBanK] ,[IdSanadFactor]" + _
                            ",[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "

                ' Service items are keyed only by IdService, with no IdKala or IdAnbar column.
                TableKalaFieldsName = " [ID],[IdFactor] ,[IdService] ,[KolCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[KalaDisc] ,[Activ] " + _
                            ",[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "
            End If
            Dim IdChk As Long = 0
            Dim IdBank As Long = 0
            ' The connection is shared through PublicFunction, so it is opened only when it is not
            ' already open; it must be open before EnlistTransaction.
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
            Else
                PublicFunction.ConectionBank.Open()
            End If
            ' From here until Commit every command on this connection belongs to commmitBatch, so
            ' a throw in any delete undoes all of them together.
            PublicFunction.ConectionBank.EnlistTransaction(commmitBatch)
            ' Box and bank ids come from the old database's header, since the new-period header is
            ' deleted below; isnull turns a NULL column into 0.
            Using cmd2 As New SqlCommand("Select isnull(idbox,0) From " + OldDbname + ".dbo." + Tablename + " Where idfactor = @PrimIdFactor", PublicFunction.ConectionBank)
                ' The second AddWithValue argument only serves as an initial value; assigning
                ' Value replaces it with PrimIdFactor, the same pattern every parameter here
                ' follows.
                cmd2.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                ' With no matching header, ExecuteScalar returns Nothing, which converts to 0 for
                ' this Long.
                IdBox = cmd2.ExecuteScalar()
            End Using
            Using cmd2 As New SqlCommand("Select isnull(idbank,0) From " + OldDbname + ".dbo." + Tablename + " Where idfactor = @PrimIdFactor", PublicFunction.ConectionBank)
                cmd2.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                IdBank = cmd2.ExecuteScalar()
            End Using

            If PublicFunction.ConectionBank.State = ConnectionState.Open Then
            Else
                PublicFunction.ConectionBank.Open()
            End If

            ' Only plain buy (0) and plain sell (3) get their wanted-list rows removed; states 2
            ' and 5 share the tables above but skip this step.
            If StateFactor = 0 Or StateFactor = 3 Then
                Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo." + If(StateFactor = 0, "wanted_kharid", "Wanted_Frosh") + "  Where IdFactor=@PrimIdFactor", PublicFunction.ConectionBank)
                    cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    cmd.ExecuteNonQuery()
                End Using
            End If


            ' Item rows are removed before their header row, and both deletes run against the
            ' new-period database.
            Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo." + TableKalaName + "  Where idfactor =@PrimIdFactor ", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo." + Tablename + " Where idfactor = @PrimIdFactor", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd.ExecuteNonQuery()
            End Using
            ' For every type except damage, the ledger rows whose id equals the bank and box ids
            ' read above are deleted; when the old header held NULL, the id is 0, so rows with id
            ' 0 are the ones targeted.
            If Tablename <> "ListFactorDamage" Then

                ' The IN list holds a single parameter, so it acts as an equality test.
                Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.moein_bank Where id in (@IdBankMoein)", PublicFunction.ConectionBank)
                    cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    cmd.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBank
                    cmd.ExecuteNonQuery()
                End Using

                Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.moein_box Where id in (@IdBoxMoein)", PublicFunction.ConectionBank)
                    cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    cmd.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBox
                    cmd.ExecuteNonQuery()
                End Using
            End If

            ' People-ledger rows are matched by invoice number and by StateFactor as the type;
            ' StateFactor is concatenated into the text as an integer.
            Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Moein_People Where number_type = @PrimIdFactor And Type = " & StateFactor, PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd.ExecuteNonQuery()
            End Using


            ' The two OR groups are tested separately, so mixed pairs also match: with StateFactor
            ' 3, a row with Type 3, number_type 99 and Current_Number_Type equal to PrimIdFactor
            ' is deleted.
            Using cmd3 As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Chk_Get_Pay Where (Type = @StateFactor Or Current_Type = @StateFactor) And (number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor) ", PublicFunction.ConectionBank)
                cmd3.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd3.Parameters.AddWithValue("@StateFactor", SqlDbType.Int).Value = StateFactor
                cmd3.ExecuteNonQuery()
            End Using

            ' The id set comes from the old database's Chk_Get_Pay, so deleting the new-period
            ' cheque rows just above does not empty this subquery; chk_id, Chk_State and
            ' Sanad_ChangeChk all use the same set.
            Using cmd3 As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.chk_id Where id In (Select Id From " + OldDbname + ".dbo.Chk_Get_Pay Where (Type = @StateFactor Or Current_Type = @StateFactor) And (number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor))", PublicFunction.ConectionBank)
                cmd3.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd3.Parameters.AddWithValue("@StateFactor", SqlDbType.Int).Value = StateFactor
                cmd3.ExecuteNonQuery()
            End Using


            Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Chk_State Where id In (Select Id From " + OldDbname + ".dbo.Chk_Get_Pay Where (Type = @StateFactor Or Current_Type = @StateFactor) And (number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor))", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd.Parameters.AddWithValue("@StateFactor", SqlDbType.Int).Value = StateFactor
                cmd.ExecuteNonQuery()
            End Using

            ' For non-damage tables the delete also needs the old header's idbank to be non-NULL;
            ' a NULL idbank, or no old header row at all, makes the subquery NULL and no
            ' Sanad_ChangeChk rows are removed.
            Using cmd As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " + OldDbname + ".dbo.Chk_Get_Pay Where (Type = @StateFactor Or Current_Type = @StateFactor) And (number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor))  " + If(Tablename = "ListFactorDamage", " ", " and (Select idbank From " + OldDbname + ".dbo." + Tablename + " Where idfactor = @PrimIdFactor) is not null "), PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmd.Parameters.AddWithValue("@StateFactor", SqlDbType.Int).Value = StateFactor
                cmd.ExecuteNonQuery()
            End Using

            ' Commits all deletes above as one unit; anything that fails after this point leaves
            ' them in place.
            commmitBatch.Commit()
            BatchCommitted = True
            commmitBatch.Dispose()

            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If

            ' Stays 1 unless the linked sell invoice's own rollback returns 0.
            Dim KokStatus As Integer = 1


            ' A sell return can point through IdFacSell at the sell invoice it came from; that
            ' invoice is rolled back as well, with state 3 and TypeSanad "3".
            If Tablename = "ListFactorBackSell" Then

                Dim PeopleFac As Long = 0
                If PublicFunction.ConectionBank.State = ConnectionState.Open Then
                Else
                    PublicFunction.ConectionBank.Open()
                End If

                ' The table name has no database prefix, so it resolves in the connection's
                ' current database, and the query runs outside the committed transaction.
                Using cmd As New SqlCommand("select isnull(IdFacSell,0) from ListFactorBackSell where IdFactor=@PrimIdFactor", PublicFunction.ConectionBank)
                    cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    PeopleFac = cmd.ExecuteScalar()
                End Using

                ' Zero means no linked sell invoice, from NULL or no row. The recursive call opens
                ' its own transaction and closes the shared connection before returning, which is
                ' why the State check follows.
                If PeopleFac > 0 Then
                    KokStatus = RoolBackFactor(PeopleFac, 3, DBNameNewPeriod, OldDbname, "3")
                End If


                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                    PublicFunction.ConectionBank.Close()
                End If
            End If

            ' A failed linked rollback returns 0 without calling DeleteFromTransferList; the
            ' sell-return deletions already committed stay in place.
            If KokStatus = 0 Then
                RoolBackFactor = 0
                Exit Function
            End If

            ' Reached only after every delete and any linked rollback succeeded.
            Call DeleteFromTransferList(TypeSanad, PrimIdFactor, DBNameNewPeriod)

            RoolBackFactor = 1
            Exit Function

        Catch ex As Exception
            ' Rollback applies only to a failure before the commit; after the commit the
            ' transaction is already disposed and is left alone.
            If Not BatchCommitted Then
                commmitBatch.Rollback()

                commmitBatch.Dispose()
            End If
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then
                PublicFunction.ConectionBank.Close()
            End If
            ' 0 tells the caller the rollback did not complete; the exception is neither rethrown
            ' nor reported here.
            RoolBackFactor = 0

            Exit Function

        End Try
    End Function

End Class
