' Copies one invoice, chosen by id and a state code, from the database named OldDbname into the
' database named DBNameNewPeriod, along with the bank, cash-box, person and cheque ledger rows it
' points at. The state code picks the header and item table pair and the column lists used for
' both. A sale-return invoice first brings across the sale it returns, through a recursive call,
' before any of its own rows are copied. All copying runs as cross-database INSERT ... SELECT
' batches on NewConectionBankToTax inside one transaction. Only after commit is the invoice
' recorded through InsertIntoTransferListToTaxPeriod, and the 1 or 0 result tells callers whether
' the transfer succeeded.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class TransferSanadToTaxPeriod

    ''' <summary>
    ''' Returns 1 once the invoice and its related rows are committed and recorded, and 0 when a
    ''' prerequisite sale transfer fails or any step throws. Ledger and cheque copies skip ids
    ''' already in the target through Not In filters, so they can be repeated without duplicating
    ''' rows. The header and item inserts have no such filter. Because Option Strict is Off and no
    ''' return type is declared, the result is an Object that callers compare numerically.
    ''' </summary>
    Function SendFactor(ByVal PrimIdFactor As Int64, ByVal StateFactor As Int32, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String)
        ' Declared outside the Try so the Catch can roll it back. It stays Nothing if the failure
        ' comes before BeginTransaction.
        Dim tra As SqlTransaction
        Dim IdFactorInCurrentTrade As Int64 = 0
        Try
            Dim ListFactorTbl As String = ""
            Dim KalaFactorTbl As String = ""
            Dim StrListFindFactor As String = ""
            Dim StrKalaFindFactor As String = ""

            ' States 0 and 2 share the buy tables and column lists. For example, StateFactor 2
            ' copies from ListFactorBuy and KalaFactorBuy exactly as 0 does. Only the
            ' wanted_kharid copy further down is limited to 0.
            If StateFactor = 0 Or StateFactor = 2 Then
                ListFactorTbl = "ListFactorBuy"
                KalaFactorTbl = "KalaFactorBuy"
                ' Each list is used twice, as the INSERT target columns and as the SELECT list.
                ' Every name must therefore exist in the table of both databases, and order only
                ' has to agree between the two uses.
                StrListFindFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                StrKalaFindFactor = " [IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 1 Then
                ListFactorTbl = "ListFactorBackBuy"
                KalaFactorTbl = "KalaFactorBackBuy"
                ' The return-buy header list differs from the buy list: it has no Stat, MonSellChk
                ' or DiscSellChk.
                StrListFindFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "
                StrKalaFindFactor = " [IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 3 Or StateFactor = 5 Or StateFactor = 7 Then 'forosh
                ListFactorTbl = "ListFactorSell"
                KalaFactorTbl = "KalaFactorSell"
                StrListFindFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[KindFrosh] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                StrKalaFindFactor = " [IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
                ' State 7 keeps the sell column lists but swaps in the pre-invoice tables. For
                ' example, StateFactor 7 reads listprefactorsell and kalaprefactorsell, while 3
                ' and 5 read ListFactorSell and KalaFactorSell.
                If StateFactor = 7 Then
                    ListFactorTbl = "listprefactorsell"
                    KalaFactorTbl = "kalaprefactorsell"
                End If

            ElseIf StateFactor = 4 Then
                ListFactorTbl = "ListFactorBackSell"
                KalaFactorTbl = "KalaFactorBackSell"
                ' The return-sell header carries IdFacSell, the id of the sale being returned. The
                ' prerequisite check below reads that column.
                StrListFindFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[IdFacSell] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                StrKalaFindFactor = " [IdFactor] ,[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 6 Then
                ListFactorTbl = "ListFactorDamage"
                KalaFactorTbl = "KalaFactorDamage"
                ' The damage header has no bank, box or cheque amount columns, only IdPeople and
                ' the basic fields. The ledger copy for damage invoices below follows only cheque
                ' links.
                StrListFindFactor = " [IdFactor] ,[D_date] ,[Part] ,[Sanad] ,[IdUser] ,[Disc] ,[Activ] ,[EditFlag] ,[D_date2] ,[IdPeople] ,[IdVisitor]  ,[FollowUpIdHavale] "
                StrKalaFindFactor = " [IdFactor] ,[IdKala] ,[KolCount] ,[JozCount] ,[Fe] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "

            ElseIf StateFactor = 8 Then  ' خدمات
                ListFactorTbl = "ListFactorService"
                KalaFactorTbl = "KalaFactorService"
                StrListFindFactor = " [IdFactor] ,[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "
                ' Service item rows have no IdKala, IdAnbar or JozCount, so their list is shorter
                ' than the goods lists.
                StrKalaFindFactor = " [IdFactor] ,[IdService] ,[KolCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[KalaDisc] ,[Activ] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "

            End If
            ' Defaults to 1 so that every invoice other than a sale return passes the gate after
            ' this block unchanged.
            Dim StateFacBackSellInCurrentTrade = 1
            If ListFactorTbl = "ListFactorBackSell" Then
                ' VB evaluates this left to right as (State = Open) = False, so the connection
                ' opens only when it is not already open. The same pattern further down reads
                ' (State = Closed) = False and closes only when not already closed.
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                Dim IdFacSellPishInTaxPeriad As Int64 = 0
                ' Looks up the sale behind this return, but only when two conditions hold. That
                ' sale id must be absent from the target period's listfactorsell. It must also be
                ' absent from TransferListToTaxPeriod rows of type 3 whose IP address and target
                ' database match the first TransferToTaxSetting row for the current
                ' StateEndAccounting. TransferListToTaxPeriod and TransferToTaxSetting are read
                ' unqualified, on the database behind ConectionBank.
                Using CMd20 As New SqlCommand("Select isnull(IdFacSell,0) from ListFactorBackSell where IdFactor=@PrimIdFactor And IdFacSell Not In (Select idfactor from " & DBNameNewPeriod & ".dbo.listfactorsell) And isnull(IdFacSell,0) Not In (Select idincurrentperiod from TransferListToTaxPeriod where Typesanad=3 And IpAddress=(Select top 1 IpAddress from TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting & ")  And DbNameNewPeriod=(Select top 1 DbName from TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting & "))", ConectionBank)
                    ' AddWithValue receives the enum as an initial value, and PrimIdFactor then
                    ' replaces it. The parameter therefore carries the invoice id, not a type
                    ' setting. The same pattern repeats for every command below.
                    CMd20.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    ' When a condition excludes the sale, no row comes back and ExecuteScalar
                    ' yields Nothing. Assigned to Int64, that becomes 0, so no recursive transfer
                    ' happens.
                    IdFacSellPishInTaxPeriad = CMd20.ExecuteScalar
                End Using
                If IdFacSellPishInTaxPeriad > 0 Then
                    ' For example, return invoice 120 points at sale 45, which is not yet in the
                    ' target period. SendFactor(45, 3, ...) then copies and records sale 45 first,
                    ' with TypeSanad 3. If that call returns 0, this invoice is abandoned at the
                    ' gate below.
                    StateFacBackSellInCurrentTrade = SendFactor(IdFacSellPishInTaxPeriad, 3, DBNameNewPeriod, OldDbname, 3)
                End If

                ' ConectionBank is closed here whenever it is open, whether or not it was open on
                ' entry.
                If ConectionBank.State = ConnectionState.Closed = False Then
                    ConectionBank.Close()
                End If
            End If

            ' A failed prerequisite sale stops the transfer before any transaction begins, so
            ' nothing for this invoice is written.
            If StateFacBackSellInCurrentTrade = 0 Then
                Return 0
            End If
            If NewConectionBankToTax.State = ConnectionState.Open = False Then
                NewConectionBankToTax.Open()
            End If
            ' Every insert from here to the commit is tied to this transaction, so a failure in
            ' any one of them undoes all of them in the Catch.
            tra = NewConectionBankToTax.BeginTransaction


            ' For every invoice type except damage, the bank and cash ledger rows are copied
            ' before the header. By the time the header lands, the moein_bank and moein_box ids it
            ' carries are already in the target.
            If ListFactorTbl <> "ListFactorDamage" Then
                ' Selects bank ledger rows by two routes: the invoice's own idbank, and the
                ' BankMoein of cheque-change entries for cheques whose number_type or
                ' Current_Number_Type equals the invoice id. In this block the damage test inside
                ' the string is never true, so cheque-linked rows count only when the invoice's
                ' idbank is not null. IDENTITY_INSERT keeps the source ids. SQL Server allows it
                ' on for only one table per session, so each batch turns it off again before the
                ' next command.
                Using CMd10 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank On" &
                                                  ";insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id In (Select idbank From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor Union all Select BankMoein  from " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(ListFactorTbl = "ListFactorDamage", " ", " And (Select idbank From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor) Is Not null ") & " And Id Not In (Select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) ) And Id Not In ( Select Id FROM " & DBNameNewPeriod & ".dbo.moein_bank )" &
                                                  ";Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", NewConectionBankToTax)
                    CMd10.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd10.Transaction = tra
                    CMd10.ExecuteNonQuery()
                End Using
                ' Same two-route selection for cash-box ledger rows, using idbox and BoxMoein. The
                ' cheque-linked route is gated on the invoice's idbank being not null, as in the
                ' bank copy.
                Using CMd11 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box On" &
                                                  ";insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id In (Select idbox From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor Union ALL Select BoxMoein from " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(ListFactorTbl = "ListFactorDamage", " ", " And (Select idbank From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor) Is Not null ") & " And Id Not In (Select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) ) And Id Not In ( Select Id FROM " & DBNameNewPeriod & ".dbo.moein_box )" &
                                                  ";Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", NewConectionBankToTax)
                    CMd11.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd11.Transaction = tra
                    CMd11.ExecuteNonQuery()
                End Using
            End If

            ' Damage invoices have no idbank or idbox in their header list. Ledger rows therefore
            ' come only from cheque-change entries of cheques linked to the invoice id.
            If ListFactorTbl = "ListFactorDamage" Then
                ' Here the damage test inside the string is true, so no idbank condition is
                ' appended. Only BankMoein ids not already present in the target's Sanad_ChangeChk
                ' are taken.
                Using CMd1 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank On" &
                                                  ";insert into " & DBNameNewPeriod & ".dbo.moein_bank([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id In ( Select BankMoein  from " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(ListFactorTbl = "ListFactorDamage", " ", " And (Select idbank From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor) Is Not null ") & " And Id Not In (Select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) )" &
                                                  ";Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_bank OFF;", NewConectionBankToTax)
                    CMd1.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd1.Transaction = tra
                    CMd1.ExecuteNonQuery()
                End Using
                ' The cash-box counterpart of the damage bank copy, taking BoxMoein ids from the
                ' same cheque-change entries.
                Using CMd2 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box On" &
                                                  ";insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id In ( Select BoxMoein from " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(ListFactorTbl = "ListFactorDamage", " ", " And (Select idbank From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor) Is Not null ") & " And Id Not In (Select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) )" &
                                                  ";Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.moein_box OFF;", NewConectionBankToTax)
                    CMd2.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd2.Transaction = tra
                    CMd2.ExecuteNonQuery()
                End Using
            End If

            ' The person ledger and all cheque tables are copied only for non-damage invoices.
            If ListFactorTbl <> "ListFactorDamage" Then
                ' Person ledger rows match when number_type is the invoice id and Type equals the
                ' state code. For example, invoice 120 with StateFactor 4 takes rows with
                ' number_type 120 and Type 4. Rows referenced as PeopleMoein by cheque-change
                ' entries of that invoice's cheques are also taken. Ids already in the target are
                ' skipped.
                Using CMd3 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People On;" &
                                     " INSERT INTO " & DBNameNewPeriod & ".dbo.Moein_People ( [Id] ,[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] )" &
                                     " Select [Id] ,[D_date] ,[disc] ,[mon] ,[T] ,[IDPeople] ,[IdUser] ,[Type] ,[Number_Type] ,[Type_Sanad] ,[D_date2] FROM " & OldDbname & ".dbo.Moein_People WHERE (( number_type = @PrimIdFactor And Type = " & StateFactor & " ) Or ID In ( Select PeopleMoein FROM " & OldDbname & ".dbo.Sanad_ChangeChk WHERE PeopleMoein Is Not NULL And IdChk In ( Select Id FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor ) " & If(ListFactorTbl = " ListFactorDamage ", " ", " And ( Select idbank FROM " & OldDbname & ".dbo." & ListFactorTbl & " WHERE idfactor = @PrimIdFactor ) Is Not NULL ") & " And Id Not In ( Select Id FROM " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk )  )) " & IIf(ListFactorTbl = " ListFactorDamage ", " ", " And [Id] Not In (Select [Id] from " & DBNameNewPeriod & ".dbo.Moein_People) ") & "; Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Moein_People OFF;", NewConectionBankToTax)
                    CMd3.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd3.Transaction = tra
                    CMd3.ExecuteNonQuery()

                End Using

                ' Copies cheques issued against the invoice or currently assigned to it, plus
                ' cheques reached through cheque-change entries that have a PeopleMoein. Cheques
                ' already in the target are skipped by id. Source ids are kept, so the chk_id,
                ' Chk_State and Sanad_ChangeChk rows copied next still match.
                Using CMd4 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay On; INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ( [Id] ,[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],StEndAccounting,KindEndAccounting,CurrentKindEndAccounting )" &
                                             " Select [Id] ,[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],StEndAccounting,KindEndAccounting,CurrentKindEndAccounting FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE Id Not In (Select id from " & DBNameNewPeriod & ".dbo.Chk_Get_Pay) And ((number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor) Or ID In ( Select IdChk FROM " & OldDbname & ".dbo.Sanad_ChangeChk WHERE PeopleMoein Is Not NULL And IdChk In ( Select Id FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor ) " & If(ListFactorTbl = " ListFactorDamage ", " ", " And ( Select idbank FROM " & OldDbname & ".dbo." & ListFactorTbl & " WHERE idfactor = @PrimIdFactor ) Is Not NULL ") & " And Id Not In ( Select Id FROM " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk ) ))  ; Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay OFF;", NewConectionBankToTax)
                    CMd4.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd4.Transaction = tra
                    CMd4.ExecuteNonQuery()

                End Using

                ' chk_id rows share their Id with the cheque, and the same cheque set selects
                ' them. This insert runs without IDENTITY_INSERT.
                Using CMd5 As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_id ( [Id] ,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] )" &
                                             " Select [Id] ,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2]" &
                                             " FROM " & OldDbname & ".dbo.chk_id WHERE Id Not In (Select id from " & DBNameNewPeriod & ".dbo.chk_id) And id In ( Select Id FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE (number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor) Or ID In ( Select IdChk FROM " & OldDbname & ".dbo.Sanad_ChangeChk WHERE PeopleMoein Is Not NULL And IdChk In ( Select Id FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor ) " & If(ListFactorTbl = " ListFactorDamage ", " ", " And ( Select idbank FROM " & OldDbname & ".dbo." & ListFactorTbl & " WHERE idfactor = @PrimIdFactor ) Is Not NULL ") & " And Id Not In ( Select Id FROM " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk ) ) )", NewConectionBankToTax)
                    CMd5.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd5.Transaction = tra
                    CMd5.ExecuteNonQuery()

                End Using

                ' Chk_State is keyed by AutoId, but rows are chosen by the cheque id in Id. Every
                ' history row of a selected cheque is copied unless that cheque already has any
                ' state row in the target.
                Using CMd6 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_State On; INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_State ( [AutoId] ,[Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] )" &
                                             " Select [AutoId] ,[Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.Chk_State WHERE id Not In (Select id from " & DBNameNewPeriod & ".dbo.Chk_State) And id In ( Select Id FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE (number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor) Or ID In ( Select IdChk FROM " & OldDbname & ".dbo.Sanad_ChangeChk WHERE PeopleMoein Is Not NULL And IdChk In ( Select Id FROM " & OldDbname & ".dbo.Chk_Get_Pay WHERE number_type = @PrimIdFactor Or Current_Number_Type = @PrimIdFactor ) " & If(ListFactorTbl = " ListFactorDamage ", " ", " And ( Select idbank FROM " & OldDbname & ".dbo." & ListFactorTbl & " WHERE idfactor = @PrimIdFactor ) Is Not NULL ") & " And Id Not In ( Select Id FROM " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk ) ) ); Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_State OFF;", NewConectionBankToTax)
                    CMd6.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd6.Transaction = tra
                    CMd6.ExecuteNonQuery()

                End Using

                ' Copies the cheque-change entries of the invoice's cheques last among the cheque
                ' tables. The earlier filters that test the target's Sanad_ChangeChk therefore saw
                ' it without these rows. The entries are gated on the invoice's idbank being not
                ' null, and IdChk or Id values already in the target are skipped.
                Using ccc As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk On" &
                                                                  ";insert into " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk([Id],[IdChk] ,[BoxMoein] ,[BankMoein] ,[PeopleMoein] ,[DelayChk]) Select [Id],[IdChk] ,[BoxMoein] ,[BankMoein] ,[PeopleMoein] ,[DelayChk] From " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk Not In (Select IdChk from " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) And IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(ListFactorTbl = "ListFactorDamage", " ", " And (Select idbank From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor) Is Not null ") & " And Id Not In (Select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk)" &
                                                              ";Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk OFF;", NewConectionBankToTax)
                    ccc.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    ccc.Transaction = tra
                    ccc.ExecuteNonQuery()
                End Using
            End If

            ' Copies the single header row, keeping its IdFactor. The header is copied after the
            ' ledger rows and before its items.
            Using CMd7 As New SqlCommand("Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & ListFactorTbl & " On" &
                                              ";insert into " & DBNameNewPeriod & ".dbo." & ListFactorTbl & "(" & StrListFindFactor & ") Select " & StrListFindFactor & " From " & OldDbname & ".dbo." & ListFactorTbl & " Where idfactor = @PrimIdFactor" &
                                              ";Set IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & ListFactorTbl & " OFF;", NewConectionBankToTax)
                CMd7.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                CMd7.Transaction = tra
                CMd7.ExecuteNonQuery()
            End Using

            ' Item rows go in without IDENTITY_INSERT and with the same column list on both sides,
            ' one row per source item of the invoice.
            Using CMd8 As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo." & KalaFactorTbl & "(" & StrKalaFindFactor & ") Select " & StrKalaFindFactor & " From " & OldDbname & ".dbo." & KalaFactorTbl & " Where idfactor =@PrimIdFactor", NewConectionBankToTax)
                CMd8.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                CMd8.Transaction = tra
                CMd8.ExecuteNonQuery()

            End Using
            ' Only buy state 0 and sell state 3 carry a wanted table. State 2, 5 and 7 invoices
            ' copy none.
            If (StateFactor = 0 Or StateFactor = 3) Then
                ' The INSERT has no column list, so the target table's columns must take IdFactor,
                ' Rate and Disc in that order.
                Using CMd17 As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo." & If(StateFactor = 0, "wanted_kharid", "Wanted_Frosh") & "  Select [IdFactor],[Rate],[Disc] From " & OldDbname & ".dbo." & If(StateFactor = 0, "wanted_kharid", "Wanted_Frosh") & " Where IdFactor=@PrimIdFactor", NewConectionBankToTax)
                    CMd17.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    CMd17.Transaction = tra
                    CMd17.ExecuteNonQuery()
                End Using
            End If

            ' Commit makes the whole invoice visible in the target at once.
            tra.Commit()
            tra.Dispose()

            ' The tax-period connection is closed before the transfer is recorded, so the record
            ' is written outside the transaction.
            If NewConectionBankToTax.State = ConnectionState.Closed = False Then
                NewConectionBankToTax.Close()
            End If
            ' Recording happens only after a successful commit. A failed transfer is never listed,
            ' which lets the return-sell lookup above still treat that sale as missing.
            InsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdFactor, DBNameNewPeriod)
            Return 1
        Catch ex As Exception
            ' tra is Nothing when the failure came before BeginTransaction. In that case there is
            ' nothing to roll back.
            If tra IsNot Nothing Then
                tra.Rollback()
                tra.Dispose()
            End If
            If NewConectionBankToTax.State = ConnectionState.Closed = False Then
                NewConectionBankToTax.Close()
            End If
            ' Every failure collapses to 0 and the exception is dropped, so callers see only that
            ' the transfer did not happen.
            Return 0
        End Try
    End Function

End Class
