' Undoes one transferred factor in the database named by DBNameNewPeriod by deleting its header
' and item rows together with the Moein_*, cheque and havaleh_Id rows tied to it. RoolBackFactor
' first maps the factor type to a header/item table pair. It then reads every related id it will
' need while the rows that lead to them still exist, and only afterwards deletes, dependent rows
' first. All statements run on the shared NewConectionBankToTax connection, enlisted in one
' CommittableTransaction, so they commit or roll back together. A sales return also triggers a
' recursive rollback of the sale it points at, and DeleteFromTransferList runs last.
Imports System.Data.SqlClient
Imports System.IO
Imports CYVOVO.SanadFunctions
Imports CYVOVO.Classes.Sanad
Imports System.Transactions
Imports CYVOVO.Classes
Imports CYVOVO.Classes.Sanad.ListFactors

Partial Public Class TransferSanadToTaxPeriod

#Region "rollback factor"
    ''' <summary>
    ''' Returns 1 when the factor and its related rows were removed and DeleteFromTransferList ran.
    ''' Returns 0 on any exception, or when the recursive rollback of a linked sale returns 0.
    ''' Returns -3 when StateFactor is 3 at the time of the error and the error message names the
    ''' FK_ListFactorBackSell_ListFactorSell constraint. Every query prefixes table names with
    ''' DBNameNewPeriod + ".dbo.", so that argument selects the target database.
    ''' </summary>
    Public Function RoolBackFactor(PrimIdFactor As Long, StateFactor As Integer, DBNameNewPeriod As String, OldDbname As String, TypeSanad As String, TypeDestination As Integer) As Integer
        Dim IdCurrentFactor As Long = 0
        Dim Scope As New CommittableTransaction()
        ' Set right after Commit so the Catch block never calls Rollback on a transaction that has
        ' already committed, for example when a later step throws.
        Dim Committed As Boolean = False
        Try
            Dim TableFactor As String = ""
            Dim KalaTableFactor As String = ""
            Dim fildsFactor As String = ""
            Dim fildsKalafactor As String = ""
            ' Each branch picks the header table (TableFactor) and item table (KalaTableFactor)
            ' for the factor type. TableFactor is compared by name further down to switch on the
            ' damage and sales-return paths.
            If StateFactor = FactorSanadType.sabtFactorKharid Or StateFactor = FactorSanadType.takmil_Kharid Or StateFactor = FactorSanadType.preFactorBuyToFactor Then

                TableFactor = "ListFactorBuy"
                KalaTableFactor = "KalaFactorBuy"

                fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = FactorSanadType.FactorBackBuy Then
                TableFactor = "ListFactorBackBuy"
                KalaTableFactor = "KalaFactorBackBuy"

                fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = FactorSanadType.FactorSell Or StateFactor = FactorSanadType.factorNaghd_Foroosh Or StateFactor = FactorSanadType.preFactorSell Then
                TableFactor = "ListFactorSell"
                KalaTableFactor = "KalaFactorSell"

                fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[KindFrosh] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

                ' A sell prefactor keeps the sell column lists but is deleted from the prefactor
                ' tables instead.
                If StateFactor = FactorSanadType.preFactorSell Then
                    TableFactor = "listprefactorsell"
                    KalaTableFactor = "kalaprefactorsell"
                End If
                ' With TypeDestination 0, a sell-type factor is treated as a buy factor.
                ' StateFactor becomes 0, so the Type_R, Type and cheque filters below use 0 and
                ' the buy tables are targeted. The recursive call further down passes -1, so it
                ' never enters this case.
                If TypeDestination = 0 Then
                    StateFactor = 0
                    TableFactor = "ListFactorBuy"
                    KalaTableFactor = "KalaFactorBuy"

                    fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                    fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

                End If

            ElseIf StateFactor = FactorSanadType.FactorBackSell Then

                TableFactor = "ListFactorBackSell"
                KalaTableFactor = "KalaFactorBackSell"

                fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[IdFacSell] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
            ElseIf StateFactor = FactorSanadType.factorDamage Then

                TableFactor = "ListFactorDamage"
                KalaTableFactor = "KalaFactorDamage"

                fildsFactor = " [IdFactor] ,[D_date] ,[Part] ,[Sanad] ,[IdUser] ,[Disc] ,[Activ] ,[EditFlag] ,[D_date2] ,[IdPeople] ,[IdVisitor]  ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[KolCount] ,[JozCount] ,[Fe] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "

            ElseIf StateFactor = FactorSanadType.FactorService Then
                TableFactor = "ListFactorService"
                KalaTableFactor = "KalaFactorService"

                fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdService] ,[KolCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[KalaDisc] ,[Activ] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "

            ElseIf StateFactor = FactorSanadType.preFactorBuy Then
                TableFactor = "ListpreFactorBuy"
                KalaTableFactor = "KalapreFactorBuy"

                fildsFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                fildsKalafactor = " [ID],[IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = FactorSanadType.preFactorBackSell Then
                ' Only the table pair is set here. The column strings stay empty for this type.
                TableFactor = "ListPreFactorBackSell"
                KalaTableFactor = "KalaPreFactorBackSell"
            End If

            Dim IdBoxMoein As Long = 0, IdBankMoein As Long = 0, IdFacSell As Long = 0
            Dim Allchk As String = ""
            Dim NumberType As String = ""
            ' The connection is shared with the rest of the class. It is opened only if needed and
            ' then enlisted, so every command below joins the same transaction.
            If NewConectionBankToTax.State <> ConnectionState.Open Then
                NewConectionBankToTax.Open()
            End If
            NewConectionBankToTax.EnlistTransaction(Scope)
            Dim DtHavaleh_Id As DataTable = New DataTable
            ' The havaleh rows are read now because the INNER JOIN needs the header row, which is
            ' deleted further down. The rows found drive the Moein_Bank, Moein_People and
            ' havaleh_Id deletes at the end.
            Using CmdHavaleh_id As SqlCommand = New SqlCommand("Select havaleh_Id.Id ,havaleh_Id.IdMoeinBank ,havaleh_Id.IdMoeinPeople FROM " + DBNameNewPeriod + ".dbo.havaleh_Id INNER JOIN " + DBNameNewPeriod + ".dbo." + TableFactor + " ListName On ListName.Idfactor = havaleh_Id.IdsanadRelation WHERE Type_R = " & StateFactor & " And havaleh_Id.IdsanadRelation =@PrimIdFactor", NewConectionBankToTax)
                CmdHavaleh_id.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                DtHavaleh_Id.Load(CmdHavaleh_id.ExecuteReader)
            End Using
            ' For these two types, cheques are matched by Current_Number_Type. For all other types
            ' they are matched by Number_Type.
            If StateFactor = FactorSanadType.sabtFactorKharid Or StateFactor = FactorSanadType.FactorBackSell Then

                NumberType = "Current_Number_Type"
            Else
                NumberType = "Number_Type"
            End If

            Dim dtSanadChangeChk As DataTable = New DataTable
            ' Cheques are looked up only for types up to FactorBackSell or for FactorService.
            ' Otherwise Allchk stays empty and every cheque step is skipped.
            If StateFactor <= FactorSanadType.FactorBackSell OrElse StateFactor = FactorSanadType.FactorService Then
                ' STUFF ... FOR XML PATH joins the matching cheque ids in id order into one
                ' string, and ISNULL turns no match into an empty string. For example, ids 12 and
                ' 5 give ",5,12", and STUFF removes the first character to leave "5,12". For the
                ' two Current_Number_Type types, the UNION ALL adds kind 0 cheques whose Chk_State
                ' has Current_State 2 for this factor.
                Using cmdChk As SqlCommand = New SqlCommand("SELECT ISNULL(STUFF(( SELECT ',' + cast(b.id as nvarchar) as Id FROM ( SELECT Id FROM " + DBNameNewPeriod + ".dbo.Chk_Get_Pay  Where (Type = " & StateFactor & "  or Current_Type=" & StateFactor & " )  and  " & NumberType & "=@PrimIdSanad " & If(StateFactor = FactorSanadType.sabtFactorKharid OrElse StateFactor = FactorSanadType.FactorBackSell, " AND NOT(Kind=0 AND Current_Kind=1 and [Type]=" & StateFactor & " and Number_Type<>0)", "") & If(StateFactor = FactorSanadType.sabtFactorKharid OrElse StateFactor = FactorSanadType.FactorBackSell, " UNION ALL SELECT chk.Id FROM " + DBNameNewPeriod + ".dbo.Chk_Get_Pay chk INNER JOIN " + DBNameNewPeriod + ".dbo.Chk_State chk_s  ON chk.ID = chk_s.Id WHERE (chk.Type = " & StateFactor & "  or chk.Current_Type=" & StateFactor & " ) and  ( chk_s.Current_Number_Type = @PrimIdSanad AND chk_s.Current_State = 2 ) AND chk.kind = 0", " ") + "  ) as  b ORDER BY b.id FOR XML PATH('') ,TYPE ).value('.', 'NVARCHAR(MAX)'), 1, 1, ''), '') AS AllChk", NewConectionBankToTax)
                    cmdChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdFactor
                    Allchk = cmdChk.ExecuteScalar()
                End Using

            End If
            ' The Sanad_ChangeChk rows are loaded before they are deleted below, because their
            ' BoxMoein/BankMoein/PeopleMoein ids are needed afterwards. Allchk is spliced into IN
            ' ( ... ) as a list of numbers.
            If Allchk <> "" Then
                Using cmdSelectChk As SqlCommand = New SqlCommand("SELECT IdChk ,BoxMoein ,BankMoein ,PeopleMoein FROM " + DBNameNewPeriod + ".dbo.Sanad_ChangeChk WHERE idchk IN ( " & Allchk & " ) ", NewConectionBankToTax)
                    dtSanadChangeChk.Load(cmdSelectChk.ExecuteReader)
                End Using
            End If
            ' The box and bank ids are read from the header while it still exists. ISNULL makes a
            ' NULL come back as 0.
            If TableFactor <> "ListFactorDamage" Then ' Get IdMoein for Box or Bank

                Using cmdBOx As SqlCommand = New SqlCommand("Select isnull(idbox,0) From " + DBNameNewPeriod + ".dbo." + TableFactor + " Where idfactor = @PrimIdFactor", NewConectionBankToTax)
                    cmdBOx.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    IdBoxMoein = cmdBOx.ExecuteScalar()
                End Using

                Using cmdBANK As SqlCommand = New SqlCommand("Select isnull(idbank,0) From " + DBNameNewPeriod + ".dbo." + TableFactor + " Where idfactor = @PrimIdFactor", NewConectionBankToTax)
                    cmdBANK.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    IdBankMoein = cmdBANK.ExecuteScalar()
                End Using

            End If
            ' Only these two types have a wanted_kharid or Wanted_Frosh row to remove. The table
            ' is chosen by StateFactor.
            If StateFactor = FactorSanadType.sabtFactorKharid Or StateFactor = FactorSanadType.FactorSell Then

                Using CmdDelePriceAverage As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo." & If(StateFactor = FactorSanadType.sabtFactorKharid, "wanted_kharid", "Wanted_Frosh") & "  Where IdFactor=@PrimIdFactor", NewConectionBankToTax)
                    CmdDelePriceAverage.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CmdDelePriceAverage.ExecuteNonQuery()
                End Using

            End If

            ' A sales return may point at its original sale through IdFacSell. It is read before
            ' the return row is deleted below.
            If TableFactor = "ListFactorBackSell" Then
                Using CMdGetIdFactorsell As New SqlCommand("Select isnull(IdFacSell,0) from " + DBNameNewPeriod + ".dbo.ListFactorBackSell where IdFactor=@PrimIdFactor", NewConectionBankToTax)
                    CMdGetIdFactorsell.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    IdFacSell = CMdGetIdFactorsell.ExecuteScalar()
                End Using
            End If

            ' Item rows are removed before their header row.
            Using cmdrollbackitem As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo." & KalaTableFactor & "  Where idfactor =@PrimIdFactor ", NewConectionBankToTax)
                cmdrollbackitem.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmdrollbackitem.ExecuteNonQuery()
            End Using

            Using cmdrollback As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo." & TableFactor & " Where idfactor = @PrimIdFactor", NewConectionBankToTax)
                cmdrollback.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmdrollback.ExecuteNonQuery()
            End Using

            If TableFactor <> "ListFactorDamage" Then
                ' The parameter holds a single id (the value read before the header was deleted),
                ' so IN matches at most that id. A 0 from ISNULL is passed through as 0.
                Using cmdistlbankmoein_bank As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.moein_bank Where id In (@IdBankMoein)", NewConectionBankToTax)
                    cmdistlbankmoein_bank.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    cmdistlbankmoein_bank.Parameters.AddWithValue("@IdBankMoein", SqlDbType.NVarChar).Value = IdBankMoein
                    cmdistlbankmoein_bank.ExecuteNonQuery()
                End Using
                Using cmdistlboxmoein_BOx As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.moein_box Where id In (@IdBoxMoein)", NewConectionBankToTax)
                    cmdistlboxmoein_BOx.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    cmdistlboxmoein_BOx.Parameters.AddWithValue("@IdBoxMoein", SqlDbType.NVarChar).Value = IdBoxMoein
                    cmdistlboxmoein_BOx.ExecuteNonQuery()
                End Using
            End If

            ' People entries are matched by factor id and by the current StateFactor together.
            ' StateFactor is already 0 if the TypeDestination 0 remap happened.
            Using cmdmoein_people As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Moein_People Where number_type = @PrimIdFactor And Type = " & StateFactor, NewConectionBankToTax)
                cmdmoein_people.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                cmdmoein_people.ExecuteNonQuery()
            End Using

            ' The same id list removes each cheque from Chk_Id, chk_state and Sanad_ChangeChk, and
            ' finally from Chk_Get_Pay.
            If Allchk <> "" Then
                Using cmdistlChk As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Chk_Id where id in (" & Allchk & " ) ", NewConectionBankToTax)
                    cmdistlChk.ExecuteNonQuery()
                End Using
                Using cmdistlStateChk As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.chk_state where id in (" & Allchk & " ) ", NewConectionBankToTax)
                    cmdistlStateChk.ExecuteNonQuery()
                End Using
                Using cmdistlchanheChk As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Sanad_ChangeChk where idchk in (" & Allchk & " ) ", NewConectionBankToTax)
                    cmdistlchanheChk.ExecuteNonQuery()
                End Using
                Using cmdistlPayChk As New SqlCommand("Delete " + DBNameNewPeriod + ".dbo.Chk_Get_Pay Where id in (" & Allchk & " ) ", NewConectionBankToTax)
                    cmdistlPayChk.ExecuteNonQuery()
                End Using

            End If

            ' For each change row, the ElseIf chain deletes only the first non-null id, checked in
            ' the order box, bank, people. A row with BoxMoein 7 and BankMoein 9 deletes only
            ' Moein_Box 7.
            If dtSanadChangeChk.Rows.Count > 0 Then
                For i As Integer = 0 To dtSanadChangeChk.Rows.Count - 1
                    If dtSanadChangeChk.Rows(i)("BoxMoein") IsNot DBNull.Value Then

                        Using cmdmoeinchk As New SqlCommand("Delete from " + DBNameNewPeriod + ".dbo.Moein_Box  where Id=@Id", NewConectionBankToTax)
                            cmdmoeinchk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtSanadChangeChk.Rows(i)("BoxMoein").ToString)
                            cmdmoeinchk.ExecuteNonQuery()
                        End Using
                    ElseIf dtSanadChangeChk.Rows(i)("BankMoein") IsNot DBNull.Value Then

                        Using cmdBankMoeinChk As New SqlCommand("delete from " + DBNameNewPeriod + ".dbo.Moein_Bank where Id=@Id", NewConectionBankToTax)
                            cmdBankMoeinChk.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtSanadChangeChk.Rows(i)("BankMoein").ToString)
                            cmdBankMoeinChk.ExecuteNonQuery()
                        End Using
                    ElseIf dtSanadChangeChk.Rows(i)("PeopleMoein") IsNot DBNull.Value Then

                        Using cmdPeopleMoein As New SqlCommand("Delete from " + DBNameNewPeriod + ".dbo.Moein_People  where Id=@Id", NewConectionBankToTax)
                            cmdPeopleMoein.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(dtSanadChangeChk.Rows(i)("PeopleMoein").ToString)
                            cmdPeopleMoein.ExecuteNonQuery()
                        End Using
                    End If
                Next
            End If
            ' Unlike the cheque rows, each havaleh row can delete both its bank and its people
            ' entry. The havaleh_Id row itself is then removed.
            If DtHavaleh_Id.Rows.Count > 0 Then
                For i As Integer = 0 To DtHavaleh_Id.Rows.Count - 1

                    If DtHavaleh_Id.Rows(i)("IdMoeinBank") IsNot DBNull.Value Then

                        Using CmdMoeinBank As New SqlCommand("Delete from " + DBNameNewPeriod + ".dbo.Moein_Bank  where Id=@Id", NewConectionBankToTax)
                            CmdMoeinBank.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DtHavaleh_Id.Rows(i)("IdMoeinBank").ToString)
                            CmdMoeinBank.ExecuteNonQuery()
                        End Using
                    End If

                    If DtHavaleh_Id.Rows(i)("IdMoeinPeople") IsNot DBNull.Value Then
                        Using CmdMoeinPeople As New SqlCommand("Delete from " + DBNameNewPeriod + ".dbo.Moein_People  where Id=@Id", NewConectionBankToTax)
                            CmdMoeinPeople.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DtHavaleh_Id.Rows(i)("IdMoeinPeople").ToString)
                            CmdMoeinPeople.ExecuteNonQuery()
                        End Using

                    End If


                    Using cmdhavaleh_id As New SqlCommand("Delete from " + DBNameNewPeriod + ".dbo.havaleh_Id  where Id=@Id", NewConectionBankToTax)
                        cmdhavaleh_id.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = CLng(DtHavaleh_Id.Rows(i)("Id").ToString)
                        cmdhavaleh_id.ExecuteNonQuery()
                    End Using

                Next
            End If

            ' Every delete above becomes permanent together at this point. Anything that fails
            ' before here is undone by the Rollback in the Catch block.
            Scope.Commit()
            Committed = True
            Scope.Dispose()
            ' The connection is closed before any recursive call, which opens, enlists and closes
            ' it again for its own transaction.
            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            Dim output As Integer = 1
            ' The original sale of a sales return, read above, is then undone as well.
            If TableFactor = "ListFactorBackSell" Then

                If NewConectionBankToTax.State <> ConnectionState.Open Then
                    NewConectionBankToTax.Open()
                End If

                ' The linked sale is rolled back in a separate transaction, with TypeDestination
                ' -1 and the sale type passed as TypeSanad. The return's deletions are already
                ' committed when this call runs. A 0 from it stops this call before
                ' DeleteFromTransferList. No call is made when IdFacSell is 0.
                If IdFacSell > 0 Then
                    output = RoolBackFactor(IdFacSell, FactorSanadType.FactorSell, DBNameNewPeriod, OldDbname, FactorSanadType.FactorSell, -1)
                End If

                ' The recursive call may already have closed the connection, so closing is
                ' conditional.
                If NewConectionBankToTax.State <> ConnectionState.Closed Then
                    NewConectionBankToTax.Close()
                End If

            End If

            ' Only a 0 from the recursive call halts here. Any other value lets the method
            ' continue and return 1.
            If output = 0 Then
                Return 0

            End If
            ' Runs after the commit, outside the transaction, and only once every delete
            ' succeeded. TypeSanad and DBNameNewPeriod are passed on unchanged.
            DeleteFromTransferList(TypeSanad, PrimIdFactor, DBNameNewPeriod)

            Return 1

        Catch ex As Exception
            ' Committed is still False for any failure before the commit, so the whole batch of
            ' deletes is undone. After the commit, the transaction is only disposed, and 0 is
            ' still returned.
            If Not Committed Then Scope.Rollback()
            Scope.Dispose()

            If NewConectionBankToTax.State <> ConnectionState.Closed Then
                NewConectionBankToTax.Close()
            End If

            ' StateFactor is read here as it stands at the time of the error, so the
            ' TypeDestination 0 remap to 0 also affects this check. A failure that names this
            ' foreign key maps to -3 instead of 0.
            If StateFactor = 3 And ex.Message.ToString.Contains("REFERENCE constraint ""FK_ListFactorBackSell_ListFactorSell""") = True Then
                Return -3
            End If
            Return 0
        End Try
    End Function

#End Region

End Class
