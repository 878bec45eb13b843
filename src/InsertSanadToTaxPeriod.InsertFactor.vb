' Copies one invoice from the current accounting database into a new tax-period database. It also
' copies the ledger rows, Moein_Bank and havaleh_Id rows, cheques and item lines that hang off the
' invoice, and reports the outcome in a TransferResult. InsertFactor reads the source header and
' its totals through PublicFunction.ConectionBank. It then writes through
' PublicFunction.NewConectionBankToTax inside one SqlTransaction, using three-part names built
' from OldDbname and DBNameNewPeriod for rows it copies wholesale. The header is either inserted
' under its source identity or first created as a zero-amount skeleton whose new identity numbers
' every ledger row, after which an UPDATE fills it from the source. A sales return first resolves
' the sale it refers to, copying it through a recursive call if needed, and DeleteBackSellSkeleton
' removes the return's pre-committed skeleton when that copy is abandoned or fails; the transfer
' record and the cheque follow-ups run only after the commit.
Imports System.Data.SqlClient
Partial Public Class InsertSanadToTaxPeriod
    ''' <summary>
    ''' Returns a TransferResult whose Success and NewIdSanad describe the copy; every exception
    ''' inside is caught and reported through ErrorMessage instead of being thrown. StateFactor
    ''' picks the invoice tables and column lists. InsertType 1 keeps the source IdFactor as the new
    ''' identity, and any other value takes a fresh identity. InsertType 2 also runs the
    ''' cheque-state and prefactor follow-ups and reseeds on failure. TypeDestination 0 with
    ''' StateFactor 3 turns a ListFactorSell row into a ListFactorBuy row, and cheque copying also
    ''' needs TypeDestination -1. TypeSanad is only passed on to
    ''' NewInsertIntoTransferListToTaxPeriod.
    ''' </summary>
    Public Function InsertFactor(ByVal PrimIdFactor As Long, ByVal StateFactor As Integer, ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal TypeSanad As String, ByVal InsertType As Integer, ByVal TypeDestination As Integer) As TransferResult
        ' Stays Nothing until a transaction is begun; the Catch checks it, and its Connection,
        ' before any rollback.
        Dim ConectionTransaction As SqlTransaction = Nothing
        ' Set right after Commit so the Catch never deletes a sales-return header that has already
        ' been committed together with its lines and ledger rows.
        Dim Committed As Boolean = False
        ' Replaced wholesale by the nested call's result when a sales return has to copy its
        ' linked sale first, so an ErrorMessage from that nested call carries into this call's
        ' result.
        Dim Transfer As New TransferResult
        ' Identity of the header in the destination: equal to PrimIdFactor for InsertType 1,
        ' otherwise the identity returned by the skeleton insert. Every ledger row, havaleh_Id row
        ' and item line is tied to this value.
        Dim NewIdSanad As Long = 0
        'NewIdSanad=0  false
        'NewIdSanad>0  true
        Dim OldIdSanad As Long = 0
        ' Reads go through PublicFunction.ConectionBank and writes through
        ' PublicFunction.NewConectionBankToTax. This method opens and closes both shared
        ' connections itself, so callers cannot rely on their state afterwards.
        Try
            ' Destination header table. It is chosen from StateFactor and switched to
            ' ListFactorBuy in the sale-to-buy case further down.
            Dim TableFactor As String = "" 'نام جدول اصلی فاکتور 
            Dim KalaTableFactor As String = "" 'نام جدول کالای اصلی فاکتور 
            ' Used only when TypeDestination is 0: the source header and item tables differ from
            ' the destination ones, and the header UPDATE and the item copy read from these
            ' instead.
            Dim KalaTableFactor2 As String = "" 'نام جدول کالای اصلی فاکتور
            Dim TableFactor2 As String = "" 'نام جدول اصلی فاکتور 
            ' Pre_addFields is a SET list of [Column] = predb.Column pairs for the header UPDATE,
            ' and Pre_addFields2 is the bracketed column list for the identity-insert path. The
            ' predb.IdSanad*, predb.IdBox, predb.IdBanK and predb.IdFacSell entries are
            ' placeholders that are later replaced by the ids of rows this call writes.
            Dim Pre_addFields2 As String = ""
            Dim Pre_addFields As String = ""
            ' Copy of Pre_addFields2 with ledger-id columns swapped for literal values. It must
            ' keep Pre_addFields2's order, because INSERT ... SELECT pairs target and source
            ' columns by position, not by name.
            Dim Pre_addFields2_Values As String = ""
            ' Item column list that serves as the INSERT target and, once [IdFactor] is replaced
            ' with the new id, as the SELECT list of the item copy.
            Dim TmpKalaPrimTableName_Coulmnes As String = ""
            Dim TmpKalaPrimTableName_Values As String = ""
            ' Identities of the rows this call writes in Moein_People (PrimIdSanad*), Moein_Bank
            ' and Moein_Box. A value of 0 means the row was not written and becomes the literal
            ' Null when the header's id columns are filled in.
            Dim PrimIdSanadFactor As Long = 0
            Dim PrimIdSanadDec As Long = 0
            Dim PrimIdSanadAdd As Long = 0
            Dim PrimIdSanadMonAddedValue As Long = 0
            Dim PrimIdSanadDiscountH As Long = 0
            Dim PrimIdSanadDiscountC As Long = 0
            Dim PrimIdSanadMonSpecialDisc As Long = 0
            Dim PrimIdSanadCash As Long = 0
            Dim PrimIdSanadHavaleh As Long = 0
            Dim PrimIdSanadChk As Long = 0
            Dim PrimIdBankHavaleh As Long = 0
            Dim PrimIdBox As Long = 0
            Dim PrimIdBank As Long = 0
            ' Value written to T on the main ledger rows: 1 for ListFactorBuy, ListFactorBackSell,
            ' ListFactorService, ListPreFactorBuy and ListPreFactorBackSell, 0 for the others.
            ' Party rows for discounts, cash, transfer and cheques use the opposite value, so they
            ' land on the other side of the item total.
            Dim Pre_K_Type As Integer = 0

            '--prim sanad
            If StateFactor = 0 Or StateFactor = 2 Then
                ' StateFactor 0 and 2 share ListFactorBuy. Each branch lists only the columns its
                ' tables carry: Stat is absent for ListFactorBackBuy and ListFactorService, and
                ' MonSellChk appears only for ListFactorBuy, ListFactorBackSell, ListPreFactorBuy
                ' and ListPreFactorBackSell. A StateFactor matching no branch leaves every name
                ' empty, so the header query fails and the Catch returns Success = False.
                Pre_K_Type = 1
                TableFactor = "ListFactorBuy"
                KalaTableFactor = "KalaFactorBuy"
                Pre_addFields = " [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonSellChk] = predb.MonSellChk, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscSellChk] = predb.DiscSellChk, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                ' The item columns must stay bracketed where the new id goes, because the later
                ' Replace looks for the exact text [IdFactor].
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
            ElseIf StateFactor = 1 Then
                Pre_K_Type = 0
                TableFactor = "ListFactorBackBuy"
                KalaTableFactor = "KalaFactorBackBuy"
                Pre_addFields = " [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
            ElseIf StateFactor = 3 Or StateFactor = 5 Then
                ' StateFactor 3 and 5 share ListFactorSell. Only this branch and the
                ' listprefactorsell branch copy KindFrosh.
                Pre_K_Type = 0
                TableFactor = "ListFactorSell"
                KalaTableFactor = "KalaFactorSell"
                Pre_addFields = "  [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [KindFrosh] = predb.KindFrosh, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[KindFrosh] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 7 Then 'پیش فاکتور فروش
                Pre_K_Type = 0
                ' listprefactorsell also carries IdFactorSell, ConfirmState and IdPreFactorRef. No
                ' placeholder covers them, so they are copied unchanged from the source row.
                TableFactor = "listprefactorsell"
                KalaTableFactor = "kalaprefactorsell"
                Pre_addFields = "  [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [KindFrosh] = predb.KindFrosh, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale ,[IdFactorSell]=predb.IdFactorSell ,[ConfirmState]=predb.ConfirmState ,[IdPreFactorRef]=predb.IdPreFactorRef"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[KindFrosh] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale],[IdFactorSell],[ConfirmState],[IdPreFactorRef]"
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 4 Then
                Pre_K_Type = 1
                ' ListFactorBackSell carries IdFacSell. Its predb placeholder is replaced with the
                ' new-period id of the linked sale found further down, or with Null.
                TableFactor = "ListFactorBackSell"
                KalaTableFactor = "KalaFactorBackSell"
                Pre_addFields = "  [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonSellChk] = predb.MonSellChk, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscSellChk] = predb.DiscSellChk, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [IdFacSell] = predb.IdFacSell, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[IdFacSell] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
            ElseIf StateFactor = 6 Then
                Pre_K_Type = 0
                TableFactor = "ListFactorDamage"
                KalaTableFactor = "KalaFactorDamage"
                ' ListFactorDamage has no party, amount or ledger-id columns, so its lists are
                ' short. Pre_addFields2 also names T_Time, TempPrint and IdUserEdit, which only
                ' the InsertType 1 path copies because the UPDATE list lacks them.
                Pre_addFields = " [D_date] = predb.D_date, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [EditFlag] = predb.EditFlag, [D_date2] = predb.D_date2, [IdPeople] = predb.IdPeople, [IdVisitor] = predb.IdVisitor, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date],[Part],[Sanad],[IdUser],[Disc],[Activ],[EditFlag],[D_date2],[IdPeople],[IdVisitor],[FollowUpIdHavale],[T_Time],[TempPrint],[IdUserEdit] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[KolCount] ,[JozCount] ,[Fe] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "
            ElseIf StateFactor = 8 Then
                Pre_K_Type = 1
                TableFactor = "ListFactorService"
                KalaTableFactor = "KalaFactorService"
                Pre_addFields = " [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2] ,[FollowUpIdHavale] "
                ' Service lines have no IdKala, JozCount or IdAnbar, so this item list differs
                ' from every other kind's.
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdService] ,[KolCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[KalaDisc] ,[Activ] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Vahed3] "
            ElseIf StateFactor = 27 Then 'ف.پیش فاکتور خرید
                Pre_K_Type = 1
                ' IdFactorBuy, ConfirmState and IdPreFactorRef have no placeholder and keep the
                ' source values.
                TableFactor = "ListPreFactorBuy"
                KalaTableFactor = "KalaPreFactorBuy"
                Pre_addFields = "  [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonSellChk] = predb.MonSellChk, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscSellChk] = predb.DiscSellChk, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [IdFactorBuy] = predb.IdFactorBuy, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale ,[ConfirmState]=predb.ConfirmState,[IdPreFactorRef]=predb.IdPreFactorRef"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[IdFactorBuy] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] ,[ConfirmState],[IdPreFactorRef] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "

            ElseIf StateFactor = 28 Then  'ف. پیش فاکتور برگشت از فروش
                Pre_K_Type = 1
                TableFactor = "ListPreFactorBackSell"
                KalaTableFactor = "KalaPreFactorBackSell"
                ' Both IdFacSell and IdFacBackSell are listed, and only IdFacSell is a
                ' placeholder. NewIdSellFactor is set only for ListFactorBackSell, so for this
                ' table IdFacSell is written as Null while IdFacBackSell keeps the source value.
                Pre_addFields = " [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonSellChk] = predb.MonSellChk, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscSellChk] = predb.DiscSellChk, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale,[IdFacSell]=predb.IdFacSell,[IdFacBackSell]=predb.IdFacBackSell ,[ConfirmState]=predb.ConfirmState,[IdPreFactorRef]=predb.IdPreFactorRef"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale],[IdFacSell],[IdFacBackSell],[ConfirmState],[IdPreFactorRef] "
                ' Adds DK_Kala, DK_JOZ_Kala and DK_KOL_Kala unbracketed; they pass through the
                ' item copy unchanged.
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3],DK_Kala,DK_JOZ_Kala,DK_KOL_Kala "
            ElseIf StateFactor = 29 Then  'رسید تامین 
                Pre_K_Type = 1
                ' Rows for StateFactor 29 reuse ListFactorBuy and its column lists. They are told
                ' apart by TypeFactor = 1, set by the skeleton insert or, for InsertType 1, by the
                ' follow-up UPDATE.
                TableFactor = "ListFactorBuy"
                KalaTableFactor = "KalaFactorBuy"
                Pre_addFields = " [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = predb.Stat, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonSellChk] = predb.MonSellChk, [MonPayChk] = predb.MonPayChk, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscSellChk] = predb.DiscSellChk, [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
            End If

            ' The reader stays open on ConectionBank after its command is disposed and is released
            ' when that connection is closed further down.
            Dim DbRead As SqlDataReader = Nothing
            ' This reads (State = Open) = False, so the connection is opened only when it is not
            ' already open. The same pattern guards every Open and Close in this method.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()

            ' Reads the source header plus derived totals in one row. For StateFactor 6 the
            ' computed amount columns, PreIdBox and Idpos are the constant 0. MonFactor is the sum
            ' of item Mon and DiscountH the sum of item DarsadMon. PreIdBox resolves the header's
            ' Moein_Box row to its IDBox, and Idpos follows IdBanK into Moein_Bank. MonSellChk is
            ' read only for StateFactor 0, 2 and 4. Example: items with Mon 300 and 700 give
            ' MonFactor 1000.
            Using Command As New SqlCommand("Select " & TableFactor & ".*" & If(StateFactor = 6, ",0 as PreIdBox,", ",(Select IDBox  from Moein_Box where id=" & TableFactor & ".Idbox) as PreIdBox,") & If(StateFactor = 6, "0", "isnull(MonAdd, 0)") & "  As MonAdd," & If(StateFactor = 6, "0", "isnull(MonDec,0)") & "  As MonDec," & If(StateFactor = 6, "0", "isnull(Discount,0)") & "  As MonDiscount," & If(StateFactor = 6, "0", "isnull(Cash,0)") & "  As Cash," & If(StateFactor = 6, "0", "isnull(MonHavaleh,0)") & "  As MonHavaleh," & If(StateFactor = 6, "0", "isnull(MonAddedValue,0)") & "  As MonAddedValue," & If(StateFactor = 6, "0", "isnull(MonSpecialDisc,0)") & "  As MonSpecialDisc,MonPayChk=(" & If(StateFactor = 6, "0", "isnull(MonPayChk,0)") & "),MonSellChk=" & If(StateFactor = 0 Or StateFactor = 2 Or StateFactor = 4, "MonSellChk", "0") & ",(select sum(" & If(StateFactor = 6, "0", "isnull(DarsadMon,0)") & "  ) from " & KalaTableFactor & " where IdFactor =" & PrimIdFactor & ") as MonDiscountH,(Select sum(mon) from " & KalaTableFactor & " where Idfactor=" & PrimIdFactor & ") As MonFactor,(Select sum(" & If(StateFactor = 6, "0", "DarsadMon") & ") from " & KalaTableFactor & " where Idfactor=" & PrimIdFactor & ") As DiscountH  " & If(StateFactor = 6, ",0 as Idpos", ",Idpos =isnull( CASE WHEN IdBanK IS NOT NULL THEN ( SELECT Idpos FROM Moein_Bank WHERE Moein_Bank.ID = " & TableFactor & ".IdBanK ) ELSE 0 END,0)") & "   from " & TableFactor & " where idfactor=" & PrimIdFactor, PublicFunction.ConectionBank)
                DbRead = Command.ExecuteReader
            End Using

            'آی دی صفحات فاکتور بدست آمده
            Dim PrimFactorMonDiscount As Long = 0
            Dim PrimFactorMonAdd As Long = 0
            Dim PrimFactorMonDec As Long = 0
            Dim PrimFactorMonAddedValue As Long = 0
            Dim PrimFactorCash As Long = 0
            Dim PrimFactorMonHavaleh As Long = 0
            Dim PrimFactorMonPayChk As Long = 0
            Dim PrimFactorMonSellChk As Long = 0
            Dim PrimFactorDate As String = ""
            Dim PrimFactorPeopleId As Long = 0
            Dim PrimIdUser As Long = 0
            Dim PrimActiv As Long = 0
            Dim PrimStat As Long = 0
            Dim PrimEditFlag As Long = 0
            ' Free-text notes for the settlement parts, appended after " - " to the matching
            ' ledger descriptions when they are not empty.
            Dim PrimDiscHavaleh As String = ""
            Dim PrimDiscDisc As String = ""
            Dim PrimDiscChk As String = ""
            Dim PrimFollowUpId As String = ""
            Dim PrimDisc As String = ""
            Dim PrimDiscCash As String = ""
            Dim PrimSanad As String = ""
            Dim PrimFollowUpIdHavale As String = ""
            Dim NewFollowUpIdHavale As String = ""
            Dim PrimFactorCommand As String = ""
            Dim PrimBank As Long = 0
            ' IDBox of the source cash row, reused as the box of the new Moein_Box row; 0 when the
            ' source header has no box row.
            Dim PrimPreIdBox As Long = 0
            Dim PrimDiscDec As String = ""
            Dim PrimDate As String = ""
            Dim PrimDesc As String = ""
            ' Sum of the source item amounts. It becomes the amount of the main party ledger row,
            ' not a header total.
            Dim PrimMonFactor As Long = 0
            Dim PrimDiscDisH As String = ""
            Dim PrimDiscAdd As String = ""
            ' Sum of item DarsadMon; a positive value writes its own party row with Type_Sanad 3.
            Dim PrimDiscountH As Long = 0
            Dim PrimIdVisitor As Long = 0
            ' Point-of-sale id behind the header's bank row. It is used only for the single
            ' Moein_Bank row written when no havaleh_Id detail rows exist.
            Dim PrimIdPos As Long = 0

            ' With no matching source row, every Prim value keeps its default of 0 or empty and
            ' the copy still goes on with those defaults.
            If DbRead.HasRows Then
                DbRead.Read()
                ' Null description and ledger-number texts fall back to ""; other null text fields fall
                ' back to the integer 0, so they arrive as the string "0".
                PrimSanad = If(DbRead("Sanad") Is DBNull.Value, "", DbRead("Sanad"))
                PrimMonFactor = If(DbRead("MonFactor") Is DBNull.Value, 0, DbRead("MonFactor"))
                PrimFactorMonDiscount = If(DbRead("MonDiscount") Is DBNull.Value, 0, DbRead("MonDiscount"))
                PrimFactorMonAdd = If(DbRead("MonAdd") Is DBNull.Value, 0, DbRead("MonAdd"))
                PrimFactorMonDec = If(DbRead("MonDec") Is DBNull.Value, 0, DbRead("MonDec"))
                PrimFactorMonAddedValue = If(DbRead("MonAddedValue") Is DBNull.Value, 0, DbRead("MonAddedValue"))
                PrimFactorCash = If(DbRead("Cash") Is DBNull.Value, 0, DbRead("Cash"))
                PrimFactorMonHavaleh = If(DbRead("MonHavaleh") Is DBNull.Value, 0, DbRead("MonHavaleh"))
                PrimFactorMonPayChk = If(DbRead("MonPayChk") Is DBNull.Value, 0, DbRead("MonPayChk"))
                PrimFactorMonSellChk = If(DbRead("MonSellChk") Is DBNull.Value, 0, DbRead("MonSellChk"))
                PrimFactorDate = If(DbRead("d_date") Is DBNull.Value, 0, DbRead("d_date"))
                ' Not read for ListFactorDamage, whose column lists use IdPeople instead, so
                ' PrimFactorPeopleId stays 0 there.
                If StateFactor <> 6 Then PrimFactorPeopleId = If(DbRead("idname") Is DBNull.Value, 0, DbRead("idname"))
                PrimIdUser = If(DbRead("idUser") Is DBNull.Value, 0, DbRead("idUser"))
                ' Read only for StateFactor 3 and 4, the same kinds whose skeleton insert lists
                ' IdVisitor.
                If StateFactor = 3 Or StateFactor = 4 Then PrimIdVisitor = If(DbRead("IdVisitor") Is DBNull.Value, 0, DbRead("IdVisitor"))
                PrimDesc = If(DbRead("Disc") Is DBNull.Value, "", DbRead("Disc"))
                PrimActiv = If(DbRead("Activ") Is DBNull.Value, 0, DbRead("Activ"))
                ' Skipped for 1, 6 and 8, the kinds whose skeleton insert omits Stat.
                If StateFactor <> 1 And StateFactor <> 6 And StateFactor <> 8 Then PrimStat = If(DbRead("stat") Is DBNull.Value, 0, DbRead("stat"))
                PrimEditFlag = If(DbRead("Editflag") Is DBNull.Value, 0, DbRead("Editflag"))
                ' ListFactorDamage has none of these settlement columns, so its notes stay empty
                ' and PrimBank stays 0.
                If StateFactor <> 6 Then
                    PrimDiscHavaleh = If(DbRead("DiscHavaleh") Is DBNull.Value, "", DbRead("DiscHavaleh"))
                    PrimDiscDisc = If(DbRead("DiscDisc") Is DBNull.Value, "", DbRead("DiscDisc"))
                    PrimDiscChk = If(DbRead("DiscChk") Is DBNull.Value, "", DbRead("DiscChk"))
                    PrimDiscCash = If(DbRead("DiscCash") Is DBNull.Value, "", DbRead("DiscCash"))
                    ' Bank of the header's single transfer, used only when the source has no
                    ' havaleh_Id detail rows.
                    PrimBank = If(DbRead("IdBankHavaleh") Is DBNull.Value, 0, DbRead("IdBankHavaleh"))
                    PrimDiscDec = If(DbRead("DiscDec") Is DBNull.Value, "", DbRead("DiscDec"))
                    PrimDiscDisH = If(DbRead("DiscDisH") Is DBNull.Value, "", DbRead("DiscDisH"))
                    PrimDiscAdd = If(DbRead("DiscAdd") Is DBNull.Value, "", DbRead("DiscAdd"))
                End If
                PrimIdPos = If(DbRead("IdPos") Is DBNull.Value, 0, DbRead("IdPos"))
                ' Text form of the source date. The skeleton header and every new ledger row take
                ' this date.
                PrimDate = If(DbRead("D_Date") Is DBNull.Value, 0, DbRead("D_Date"))
                PrimDisc = If(DbRead("Disc") Is DBNull.Value, "", DbRead("Disc"))
                PrimSanad = If(DbRead("sanad") Is DBNull.Value, "", DbRead("sanad"))
                PrimFollowUpIdHavale = If(DbRead("FollowUpIdHavale") Is DBNull.Value, 0, DbRead("FollowUpIdHavale"))
                ' Feeds the IdBox of the new Moein_Box row, so the cash lands in the box the
                ' source used.
                PrimPreIdBox = If(DbRead("PreIdBox") Is DBNull.Value, 0, DbRead("PreIdBox"))
                PrimDiscountH = If(DbRead("DiscountH") Is DBNull.Value, 0, DbRead("DiscountH"))
            End If

            ' A sale copied with TypeDestination 0 lands as a purchase. From here StateFactor is
            ' 0, Pre_K_Type is 1 and the destination tables are the buy tables, while TableFactor2
            ' and KalaTableFactor2 still name the sale tables that the header UPDATE and item copy
            ' read. The header values were already read from ListFactorSell. Stat, MonSellChk and
            ' MonPayChk are forced to 0 and DiscSellChk to an empty string. The ledger rows below
            ' therefore carry Type 0 and the buy description.
            If StateFactor = 3 And TypeDestination = 0 Then
                StateFactor = 0
                Pre_K_Type = 1
                TableFactor = "ListFactorBuy"
                KalaTableFactor = "KalaFactorBuy"
                KalaTableFactor2 = "KalaFactorSell"
                TableFactor2 = "ListFactorSell"
                Pre_addFields = " [D_date] = predb.D_date, [IdName] = predb.IdName, [Part] = predb.Part, [Sanad] = predb.Sanad, [IdVisitor] = predb.IdVisitor, [IdUser] = predb.IdUser, [Disc] = predb.Disc, [Activ] = predb.Activ, [Stat] = 0, [MonAdd] = predb.MonAdd, [IdSanadAdd] = predb.IdSanadAdd, [MonDec] = predb.MonDec, [IdSanadDec] = predb.IdSanadDec, [IdSanadDiscountH] = predb.IdSanadDiscountH, [Discount] = predb.Discount, [IdSanadDiscountC] = predb.IdSanadDiscountC, [Cash] = predb.Cash, [IdSanadCash] = predb.IdSanadCash, [MonHavaleh] = predb.MonHavaleh, [IdBankHavaleh] = predb.IdBankHavaleh, [DiscHavaleh] = predb.DiscHavaleh, [MonSellChk] = 0, [MonPayChk] =0, [IdSanadChk] = predb.IdSanadChk, [EditFlag] = predb.EditFlag, [IdSanadHavaleh] = predb.IdSanadHavaleh, [DiscAdd] = predb.DiscAdd, [DiscDec] = predb.DiscDec, [DiscDisH] = predb.DiscDisH, [DiscDisC] = predb.DiscDisC, [DiscCash] = predb.DiscCash, [DiscSellChk] = N'', [DiscChk] = predb.DiscChk, [IdBox] = predb.IdBox, [IdBanK] = predb.IdBanK, [IdSanadFactor] = predb.IdSanadFactor, [MonAddedValue] = predb.MonAddedValue, [IdSanadMonAddedValue] = predb.IdSanadMonAddedValue, [IdSanadMonSpecialDisc] = predb.IdSanadMonSpecialDisc, [MonSpecialDisc] = predb.MonSpecialDisc, [D_date2] = predb.D_date2, [FollowUpIdHavale] = predb.FollowUpIdHavale"
                Pre_addFields2 = " [IdFactor],[D_date] ,[IdName] ,[Part] ,[Sanad] ,[IdVisitor] ,[IdUser] ,[Disc] ,[Activ] ,[Stat] ,[MonAdd] ,[IdSanadAdd] ,[MonDec] ,[IdSanadDec] ,[IdSanadDiscountH] ,[Discount] ,[IdSanadDiscountC] ,[Cash] ,[IdSanadCash] ,[MonHavaleh] ,[IdBankHavaleh] ,[DiscHavaleh] ,[MonSellChk] ,[MonPayChk] ,[IdSanadChk] ,[EditFlag] ,[IdSanadHavaleh] ,[DiscAdd] ,[DiscDec] ,[DiscDisH] ,[DiscDisC] ,[DiscCash] ,[DiscSellChk] ,[DiscChk] ,[IdBox] ,[IdBanK] ,[IdSanadFactor] ,[MonAddedValue] ,[IdSanadMonAddedValue] ,[IdSanadMonSpecialDisc] ,[MonSpecialDisc] ,[D_date2]  ,[FollowUpIdHavale] "
                TmpKalaPrimTableName_Coulmnes = " [IdFactor],[IdKala] ,[IdService] ,[KolCount] ,[JozCount] ,[Fe] ,[DarsadDiscount] ,[DarsadMon] ,[Mon] ,[IdAnbar] ,[KalaDisc] ,[Activ] ,[Batch] ,[ShamsiExp] ,[MiladiExp] ,[Darsad_AddedValue] ,[SpecialDarsadDiscount] ,[SpecialMonDiscount] ,[Vahed3] "
            End If
            ' Must be open before BeginTransaction, which needs an open connection.
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open = False Then PublicFunction.NewConectionBankToTax.Open()
            ' For a sales return, the transaction starts only after the linked sale is resolved.
            ' That sale may first be copied by a nested InsertFactor call, which begins, commits
            ' and closes its own transaction on this same NewConectionBankToTax, and a
            ' SqlConnection allows only one local transaction at a time. Until then,
            ' ConectionTransaction stays Nothing for ListFactorBackSell, so a return's skeleton
            ' header below is committed at once; the abandon path and the Catch delete it again.
            If TableFactor <> "ListFactorBackSell" Then
                ' Every later write for these kinds enlists through Command.Transaction, so one
                ' Commit or Rollback covers the skeleton, the ledger rows, the cheques, the header
                ' and the items.
                ConectionTransaction = PublicFunction.NewConectionBankToTax.BeginTransaction
            End If
            '--new sanad
            If InsertType = 1 Then
                ' No skeleton is created in this case. The header is inserted further down with
                ' IDENTITY_INSERT under this same id.
                NewIdSanad = PrimIdFactor
            Else
                Dim SQL_NewIdSanad As String = ""
                If StateFactor = 6 Then
                    ' Damage skeleton with no party or amount columns. Part is NULL and Activ and
                    ' EditFlag are 1 until the header UPDATE copies the source values.
                    ' IdSourcePeriod links the new row back to the source id, and SELECT
                    ' @@IDENTITY returns the new row's identity.
                    SQL_NewIdSanad = "INSERT INTO " & TableFactor & "(D_date,Part,Sanad,IdUser,Disc,Activ,EditFlag,IdSourcePeriod) VALUES(@D_date,@Part,@Sanad,@IdUser,@Disc,@Activ,@EditFlag,@IdSourcePeriod);SELECT @@IDENTITY"
                    Using Command As New SqlCommand(SQL_NewIdSanad, PublicFunction.NewConectionBankToTax)
                        ' AddWithValue takes its second argument as a value, not a type. The
                        ' SqlDbType passed is replaced by the value assigned right after, and the
                        ' parameter's type follows that value.
                        Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                        Command.Parameters.AddWithValue("@Part", SqlDbType.BigInt).Value = DBNull.Value
                        Command.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = PrimSanad
                        Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = PrimIdUser
                        Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = PrimDesc
                        Command.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                        Command.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                        Command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdFactor
                        Command.Transaction = ConectionTransaction
                        NewIdSanad = CLng(Command.ExecuteScalar)
                    End Using
                Else
                    ' Builds the non-damage skeleton insert, with optional columns that follow
                    ' each table's schema: IdVisitor only for 3 and 4, Stat except for 1, 6 and 8,
                    ' MonSellChk for 0, 2, 4, 27, 28 and 29, and TypeFactor only for 29. Example:
                    ' after the sale-to-buy switch StateFactor is 0, so the ListFactorBuy skeleton
                    ' gets Stat and MonSellChk but no IdVisitor. The parameters below must follow
                    ' the same conditions, or the command names a parameter it never receives.
                    SQL_NewIdSanad = "INSERT INTO " & TableFactor & "(D_date,IdName,Part,Sanad" & If(StateFactor = 3 Or StateFactor = 4, ",IdVisitor", "") & ",IdUser,Disc,Activ" & If(StateFactor <> 1 And StateFactor <> 6 And StateFactor <> 8, ",Stat", "") & ",MonAdd,MonDec,Discount,Cash,MonHavaleh,DiscHavaleh" & If(StateFactor = 0 Or StateFactor = 2 Or StateFactor = 4 Or StateFactor = 27 Or StateFactor = 28 Or StateFactor = 29, ",MonSellChk", "") & ",MonPayChk,EditFlag,IdSourcePeriod " & If(StateFactor = 29, " ,TypeFactor", " ") & ") VALUES(@D_date,@IdName,@Part,@Sanad" & If(StateFactor = 3 Or StateFactor = 4, ",@IdVisitor", "") & ",@IdUser,@Disc,@Activ" & If(StateFactor <> 1 And StateFactor <> 6 And StateFactor <> 8, ",@Stat", "") & ",@MonAdd,@MonDec,@Discount,@Cash,@MonHavaleh,@DiscHavaleh" & If(StateFactor = 0 Or StateFactor = 2 Or StateFactor = 4 Or StateFactor = 27 Or StateFactor = 28 Or StateFactor = 29, ",@MonSellChk", "") & ",@MonPayChk,@EditFlag,@IdSourcePeriod " & If(StateFactor = 29, " ,@TypeFactor", " ") & ");SELECT @@IDENTITY"
                    Using Command As New SqlCommand(SQL_NewIdSanad, PublicFunction.NewConectionBankToTax)
                        Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                        Command.Parameters.AddWithValue("@IdName", SqlDbType.BigInt).Value = PrimFactorPeopleId
                        Command.Parameters.AddWithValue("@Part", SqlDbType.BigInt).Value = DBNull.Value
                        Command.Parameters.AddWithValue("@Sanad", SqlDbType.NVarChar).Value = PrimSanad
                        If StateFactor = 3 Or StateFactor = 4 Then
                            ' A visitor id of 0 is stored as NULL rather than as 0.
                            Command.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = IIf(PrimIdVisitor = 0, DBNull.Value, PrimIdVisitor)
                        End If
                        Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = PrimIdUser
                        Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = PrimDesc
                        If StateFactor <> 1 And StateFactor <> 6 And StateFactor <> 8 Then
                            Command.Parameters.AddWithValue("@Stat", SqlDbType.Int).Value = 0
                        End If
                        Command.Parameters.AddWithValue("@Activ", SqlDbType.Int).Value = 1
                        ' Amounts start at 0. The header UPDATE writes the real totals from the
                        ' source row later, after the ledger rows have been numbered with this
                        ' header's id.
                        Command.Parameters.AddWithValue("@MonAdd", SqlDbType.BigInt).Value = 0
                        Command.Parameters.AddWithValue("@MonDec", SqlDbType.BigInt).Value = 0
                        Command.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                        Command.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                        Command.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                        Command.Parameters.AddWithValue("@DiscHavaleh", SqlDbType.NVarChar).Value = ""
                        If StateFactor = 0 Or StateFactor = 2 Or StateFactor = 4 Or StateFactor = 27 Or StateFactor = 28 Or StateFactor = 29 Then
                            Command.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                        End If
                        Command.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                        ' EditFlag and Activ are placeholders too; the header UPDATE overwrites
                        ' both from the source row.
                        Command.Parameters.AddWithValue("@EditFlag", SqlDbType.BigInt).Value = 1
                        Command.Parameters.AddWithValue("@IdSourcePeriod", SqlDbType.BigInt).Value = PrimIdFactor
                        ' Marks rows copied for StateFactor 29; the InsertType 1 path sets the
                        ' same flag in its follow-up UPDATE instead.
                        If StateFactor = 29 Then Command.Parameters.AddWithValue("@TypeFactor", SqlDbType.BigInt).Value = 1

                        Command.Transaction = ConectionTransaction
                        NewIdSanad = CLng(Command.ExecuteScalar)
                    End Using
                End If

            End If
            '-------end--new sanad
            If PublicFunction.ConectionBank.State = ConnectionState.Closed = False Then PublicFunction.ConectionBank.Close()

            ' New-period id of the sale that a sales return refers to. It stays 0 for every other
            ' kind and becomes the IdFacSell value of the new header.
            Dim NewIdSellFactor As Integer = 0
            ' Source-period id of that sale. It is greater than 0 only for a sales return whose
            ' sale qualifies, and that is the only way to reach the abandon path.
            Dim PrimIdSellFactor As Long = 0
            If TableFactor = "ListFactorBackSell" Then
                If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
                PrimIdSellFactor = 0

                Dim ResOut As Long = 0
                ' Finds the sale linked through IdFacSell. When Date_EndAccounting is set, only
                ' sales dated after it count, so the return of an earlier sale is copied with
                ' IdFacSell Null. The inner join gives no row for a missing sale; ExecuteScalar
                ' then returns Nothing and CLng turns it into 0.
                Using cmd As SqlCommand = New SqlCommand("select isnull(IdFacSell,0) from ListFactorBackSell inner join ListFactorSell on ListFactorSell.IdFactor=ListFactorBackSell.IdFacSell where ListFactorBackSell.IdFactor=@PrimIdFactor " & If(String.IsNullOrEmpty(PublicFunction.Date_EndAccounting) = False, " and ListFactorSell.D_date>@Date_EndAccounting", " "), PublicFunction.ConectionBank)
                    cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    If String.IsNullOrEmpty(PublicFunction.Date_EndAccounting) = False Then
                        cmd.Parameters.AddWithValue("@Date_EndAccounting", PublicFunction.Date_EndAccounting)
                    End If
                    PrimIdSellFactor = CLng(cmd.ExecuteScalar)
                End Using

                If PrimIdSellFactor > 0 Then
                    ' Looks the sale up in TransferListToTaxPeriod under Typesanad 3, the first
                    ' IpAddress in TransferToTaxSetting and this destination database. A hit gives
                    ' its IdInNewperiod and no row gives 0. Example: source sale 120 already
                    ' copied as 45 yields ResOut 45 and no recursion.
                    Using cmd As SqlCommand = New SqlCommand("Select isnull(IdInNewperiod,0)  from TransferListToTaxPeriod where Typesanad=3 and IpAddress=(select top 1 IpAddress from TransferToTaxSetting)  AND DbNameNewPeriod=@DbNameNewPeriod and idincurrentperiod= " & PrimIdSellFactor, PublicFunction.ConectionBank)
                        cmd.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                        cmd.Parameters.AddWithValue("@DbNameNewPeriod", DBNameNewPeriod)
                        ResOut = CLng(cmd.ExecuteScalar)
                    End Using
                    If ResOut = 0 Then
                        ' Copies the missing sale first with StateFactor 3, TypeSanad 3 and
                        ' TypeDestination -1, so it lands as a sale with its cheques. The nested
                        ' call commits and closes NewConectionBankToTax before returning, which is
                        ' why that connection is reopened afterwards. A failed nested copy leaves
                        ' NewIdSanad unset on its result, and its ErrorMessage stays in Transfer.
                        Transfer = InsertFactor(PrimIdSellFactor, 3, DBNameNewPeriod, OldDbname, 3, InsertType, -1)
                        NewIdSellFactor = Transfer.NewIdSanad

                    Else
                        NewIdSellFactor = ResOut

                    End If

                    Try
                        ' Reopened here because the nested call, when it ran, left the connection
                        ' closed.
                        If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open = False Then PublicFunction.NewConectionBankToTax.Open()

                        ' Links the return's skeleton header to the new sale. This runs without a
                        ' transaction, and the empty Catch swallows its errors, so a failure here
                        ' only leaves the link unset for now. The header UPDATE or insert writes
                        ' IdFacSell again from NewIdSellFactor.
                        Using cmd As SqlCommand = New SqlCommand("Update ListFactorBackSell Set IdFacSell=" & If(NewIdSellFactor = 0, DBNull.Value, NewIdSellFactor) & " where IdFactor=@NewIdSanad", PublicFunction.NewConectionBankToTax)
                            cmd.Parameters.AddWithValue("@NewIdSanad", SqlDbType.NVarChar).Value = NewIdSanad
                            cmd.ExecuteNonQuery()
                        End Using


                        ' Leaves the connection closed; it is reopened just before the return's
                        ' transaction begins.
                        If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
                    Catch ex As Exception

                    End Try

                End If

                ' Releases the source connection, whether it was opened here or left open by the
                ' lookups.
                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            End If
            ' Abandon when the linked sale exists in the source but has no id in the new period,
            ' which happens when the nested copy failed. Only the sales-return block sets
            ' PrimIdSellFactor, so other kinds never take this path. The result keeps Success =
            ' False and whatever ErrorMessage the nested call left.
            If NewIdSellFactor = 0 And PrimIdSellFactor > 0 Then
                Transfer.Success = False
                If ConectionTransaction IsNot Nothing Then
                    ConectionTransaction.Rollback()
                    ConectionTransaction.Dispose()
                End If
                ' For InsertType 1 no skeleton was inserted, so there is nothing to delete.
                If InsertType <> 1 Then DeleteBackSellSkeleton(NewIdSanad)
                If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
                Return Transfer
            End If
            ' Reopened because the sales-return block closes it; for other kinds it is still open
            ' and this does nothing.
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open = False Then PublicFunction.NewConectionBankToTax.Open()

            If TableFactor = "ListFactorBackSell" Then
                ' With the sale resolved, the return's remaining writes share one transaction like
                ' every other kind. From here on ConectionTransaction is set on every path that
                ' can reach the commit.
                ConectionTransaction = PublicFunction.NewConectionBankToTax.BeginTransaction
            End If

            ' Collects the source cheques copied below, plus a NewId column holding each one's
            ' new-period id. It is read again after the commit for the cheque follow-ups and stays
            ' empty when no cheques are copied.
            Dim TmpTablePrim As New DataTable
            ' ListFactorDamage skips the party ledger; its bank and box rows are copied from the
            ' source ledger by the block that follows this one.
            If TableFactor <> "ListFactorDamage" Then 'ضایعات
                '--prim sanad 
                Dim TextDes1 As String = ""
                ' TextDes1 names the invoice kind ahead of the new invoice id in every
                ' description, and TextDes2 is the phrase put before it on box and bank rows.
                ' StateFactor 2 and 5 leave both empty, and 7 leaves TextDes2 empty.
                Dim TextDes2 As String = ""
                If StateFactor = 0 Then
                    TextDes1 = "  ف.خرید  "
                    TextDes2 = " پرداخت  بابت "
                ElseIf StateFactor = 1 Then
                    TextDes1 = "  بابت ف.برگشت از خرید  "
                    TextDes2 = " دریافت بابت"
                ElseIf StateFactor = 3 Then
                    TextDes1 = "  ف.فروش  "
                    TextDes2 = " دریافت بابت "
                ElseIf StateFactor = 4 Then
                    TextDes1 = "  ف.برگشت از فروش   "
                    TextDes2 = " پرداخت بابت "
                ElseIf StateFactor = 6 Then
                    TextDes1 = "  ف.ضایعات  "
                ElseIf StateFactor = 7 Then
                    TextDes1 = "  ف.پیش فاکتور فروش  "

                ElseIf StateFactor = 8 Then
                    TextDes1 = "  بابت ف.خدمات  "
                    TextDes2 = " دریافت بابت "

                ElseIf StateFactor = 27 Then
                    TextDes1 = "  ف.پیش فاکتور خرید  "
                    TextDes2 = " پرداخت  بابت "

                ElseIf StateFactor = 28 Then
                    TextDes1 = "  ف.پیش فاکتور برگشت از فروش   "
                    TextDes2 = " پرداخت بابت "
                ElseIf StateFactor = 29 Then
                    TextDes1 = "  رسید تامین  "
                    TextDes2 = " پرداخت  بابت "
                End If

                ' Ledger rows are written only for StateFactor 0 to 5 and 8 (6 is
                ' ListFactorDamage, already excluded). Kinds 7, 27, 28 and 29 get the header and
                ' items only, so all their ledger-id columns end up Null.
                If StateFactor < 7 Or StateFactor = 8 Then

                    '--------add moein_box
                    If PrimFactorCash > 0 Then

                        ' Cash goes into the box ledger with the invoice's own T, and its party
                        ' side gets the opposite T further down with Type_Sanad 5. Example: a
                        ' purchase (Pre_K_Type 1) with Cash 2,000,000 writes Moein_Box mon
                        ' 2,000,000 with T 1, and Moein_People mon 2,000,000 with T 0.
                        Using Command As New SqlCommand("INSERT Moein_Box (D_date,disc,mon,T,IdBox,IdUser) VALUES(@D_date,@disc,@mon,@T,@IdBox,@IdUser);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            ' Every branch builds the same text: phrase, label, new invoice id,
                            ' then " - " and the cash note when one exists.
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimDiscCash), "", " - " & PrimDiscCash.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimDiscCash), "", " - " & PrimDiscCash.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimDiscCash), "", " - " & PrimDiscCash.Trim)
                            End If

                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorCash)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                            ' The source box id; 0 when the source header had no box row.
                            Command.Parameters.AddWithValue("@IdBox", SqlDbType.BigInt).Value = PrimPreIdBox
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Transaction = ConectionTransaction
                            ' Kept so that the header's IdBox points at this new box row rather
                            ' than the source one.
                            PrimIdBox = CLng(Command.ExecuteScalar)

                        End Using

                    End If

                    ' TableFactor always holds a table name, never "5", so the main party row is
                    ' written for every kind that reaches this block.
                    If TableFactor <> "5" Then
                        '--------add moein_people
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                ' Label, new invoice id, the manual number when Sanad is not
                                ' blank, then PublicFunction.DiscFactor.
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & PublicFunction.DiscFactor
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & PublicFunction.DiscFactor
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & PublicFunction.DiscFactor
                            End If

                            ' The party is charged with the item total. Additions, deductions,
                            ' added value, discounts and settlements each get a row of their own
                            ' below.
                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimMonFactor)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            ' Type records the invoice kind and Number_Type the new invoice id, so
                            ' the rows can be found from the header. Type_Sanad tells one
                            ' invoice's rows apart: 0 MonFactor, 1 MonDec, 2 MonAdd, 24
                            ' MonAddedValue, 3 DiscountH, 4 Discount, 5 Cash, 6 MonHavaleh, 7
                            ' cheques.
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 0
                            Command.Transaction = ConectionTransaction
                            ' Saved for the header's IdSanadFactor.
                            PrimIdSanadFactor = CLng(Command.ExecuteScalar)

                        End Using
                    End If
                    ' Each optional row is written only when its amount is positive. A zero or
                    ' negative amount leaves the matching header id column Null.
                    If PrimFactorMonDec > 0 Then

                        '--------add moein_People
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ کسورات" & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDec), "", " - " & PrimDiscDec.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ کسورات " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDec), "", " - " & PrimDiscDec.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ کسورات " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDec), "", " - " & PrimDiscDec.Trim)
                            End If

                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorMonDec)
                            ' MonDec and MonAdd keep the invoice's own T, on the same side as the
                            ' item total.
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 1
                            Command.Transaction = ConectionTransaction
                            PrimIdSanadDec = CLng(Command.ExecuteScalar)

                        End Using
                    End If
                    If PrimFactorMonAdd > 0 Then

                        '--------add moein_People
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ اضافات " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscAdd), "", " - " & PrimDiscAdd.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ اضافات " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscAdd), "", " - " & PrimDiscAdd.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ اضافات " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscAdd), "", " - " & PrimDiscAdd.Trim)
                            End If

                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorMonAdd)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 2
                            Command.Transaction = ConectionTransaction
                            PrimIdSanadAdd = CLng(Command.ExecuteScalar)

                        End Using
                    End If

                    If PrimFactorMonAddedValue > 0 Then

                        '--------add moein_People
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ ارزش افزوده " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ ارزش افزوده " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ ارزش افزوده " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad)
                            End If
                            ' String.IsNullOrEmpty on a Long tests its text, which is never empty,
                            ' so the amount written is always the Long itself.
                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(PrimFactorMonAddedValue), 0.0, PrimFactorMonAddedValue)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 24
                            Command.Transaction = ConectionTransaction
                            PrimIdSanadMonAddedValue = CLng(Command.ExecuteScalar)
                        End Using
                    End If

                    ' Row for the summed item DarsadMon, with its note from DiscDisH.
                    If PrimDiscountH > 0 Then

                        '--------add moein_People
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ تخفیف حجمی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDisH), "", " - " & PrimDiscDisH.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ تخفیف حجمی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDisH), "", " - " & PrimDiscDisH.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ تخفیف حجمی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDisH), "", " - " & PrimDiscDisH.Trim)
                            End If

                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimDiscountH)
                            ' Discounts go to the opposite side from the item total. Example: a
                            ' sale (Pre_K_Type 0) books DiscountH 50,000 with T 1 against a main
                            ' row with T 0.
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(Pre_K_Type = 0, 1, 0)
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 3
                            Command.Transaction = ConectionTransaction
                            PrimIdSanadDiscountH = CLng(Command.ExecuteScalar)

                        End Using
                    End If

                    ' Row for the header's Discount column, with its note from DiscDisc.
                    If PrimFactorMonDiscount > 0 Then

                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ تخفیف نقدی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDisc), "", " - " & PrimDiscDisc.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ تخفیف نقدی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDisc), "", " - " & PrimDiscDisc.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ تخفیف نقدی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscDisc), "", " - " & PrimDiscDisc.Trim)
                            End If

                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorMonDiscount)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(Pre_K_Type = 0, 1, 0)
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 4
                            Command.Transaction = ConectionTransaction
                            PrimIdSanadDiscountC = CLng(Command.ExecuteScalar)

                        End Using
                    End If

                    ' Party side of the cash already written to Moein_Box, with the opposite T.
                    If PrimFactorCash > 0 Then
                        '--------add moein_People
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ نقد " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscCash), "", " - " & PrimDiscCash.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ نقد " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscCash), "", " - " & PrimDiscCash.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ نقد " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscCash), "", " - " & PrimDiscCash.Trim)
                            End If


                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorCash)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(Pre_K_Type = 0, 1, 0)
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 5
                            Command.Transaction = ConectionTransaction
                            PrimIdSanadCash = CLng(Command.ExecuteScalar)
                        End Using


                    End If

                    ' Party side of the bank transfer. Its bank side is written right after,
                    ' either one row per havaleh_Id detail or one row for the whole amount.
                    If PrimFactorMonHavaleh > 0 Then

                        '--------add moein_People
                        Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                            Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                            If StateFactor = "1" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ حواله بانکی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscHavaleh), "", " - " & PrimDiscHavaleh.Trim)
                            ElseIf StateFactor = "8" Then
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ حواله بانکی " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscHavaleh), "", " - " & PrimDiscHavaleh.Trim)
                            Else
                                Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ حواله بانکی " & TextDes1 & PrimIdFactor & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscHavaleh), "", " - " & PrimDiscHavaleh.Trim)
                            End If
                            Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorMonHavaleh)
                            Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(Pre_K_Type = 0, 1, 0)
                            Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                            Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                            Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                            Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                            Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 6
                            Command.Transaction = ConectionTransaction
                            ' Its id goes into each new havaleh_Id row's IdMoeinPeople and into
                            ' the header's IdSanadHavaleh.
                            PrimIdSanadHavaleh = CLng(Command.ExecuteScalar)
                        End Using

                        Try
                            Dim tmpTable51 As New DataTable
                            Dim HavalehId2 As Boolean = False
                            ' Reads the transfer detail rows tied to the source invoice by Type_R,
                            ' the current StateFactor, and IdsanadRelation. isnull keeps IdPos
                            ' from ever being null.
                            Dim Cm As String = "Select Idbank,MonHavaleh,FollowUpId,HavalehDesc,IdMoeinBank,IdMoeinPeople,IdsanadRelation,Type_R ,isnull(IdPos,0) as IdPos from  havaleh_Id where Type_R=" & StateFactor & " And IdsanadRelation =" & PrimIdFactor
                            ' ConectionBank was closed above, and SqlDataAdapter.Fill opens a
                            ' closed connection for the fill and closes it again.
                            Using MyAd As New SqlDataAdapter(Cm, PublicFunction.ConectionBank)
                                MyAd.Fill(tmpTable51)
                            End Using
                            ' With detail rows, each row gets its own Moein_Bank row and a copied
                            ' havaleh_Id row pointing at it. PrimIdBankHavaleh is reset to 0 after
                            ' each row, so the header's IdBanK and IdBankHavaleh end up Null.
                            ' Example: rows of 600 and 400 give two bank rows and two havaleh_Id
                            ' rows, while the party row still carries the header's 1000.
                            If tmpTable51.Rows.Count > 0 Then
                                For j As Integer = 0 To tmpTable51.Rows.Count - 1
                                    Dim HavalehDesc As String = If(IsDBNull(tmpTable51.Rows(j).Item("HavalehDesc")), "", CStr(tmpTable51.Rows(j).Item("HavalehDesc")))
                                    '-------add Moein_Bank Havale_former

                                    Using Command As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                                        Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                                        If StateFactor = "1" Then
                                            Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(HavalehDesc), "", " - " & HavalehDesc)
                                        ElseIf StateFactor = "8" Then
                                            Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(HavalehDesc), "", " - " & HavalehDesc)
                                        Else
                                            Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(HavalehDesc), "", " - " & HavalehDesc)

                                        End If
                                        ' The bank row carries the detail row's amount and bank,
                                        ' not the header's totals.
                                        Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(tmpTable51.Rows(j).Item("MonHavaleh"))
                                        Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                                        Command.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = CLng(tmpTable51.Rows(j).Item("Idbank"))
                                        Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                                        ' IdPos 0 is stored as NULL. Or evaluates both tests,
                                        ' which is harmless here because the column is never null.
                                        Command.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(tmpTable51.Rows(j).Item("Idpos")) Or tmpTable51.Rows(j).Item("Idpos") = 0, DBNull.Value, CLng(tmpTable51.Rows(j).Item("Idpos")))
                                        Command.Transaction = ConectionTransaction
                                        PrimIdBankHavaleh = CLng(Command.ExecuteScalar)
                                        Command.Parameters.Clear()

                                    End Using

                                    '-------add Havale_id
                                    Using Command As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.havaleh_Id (Idbank,MonHavaleh,FollowUpId,HavalehDesc,IdMoeinBank,IdMoeinPeople,IdsanadRelation,Type_R,Idpos) VALUES(@Idbank,@MonHavaleh,@FollowUpId,@HavalehDesc,@IdMoeinBank,@IdMoeinPeople,@IdsanadRelation,@Type_R,@Idpos)", PublicFunction.NewConectionBankToTax)
                                        ' Three-part insert into the new period. Bank, amount,
                                        ' follow-up id, note and Type_R are kept, while
                                        ' IdMoeinBank, IdMoeinPeople and IdsanadRelation are
                                        ' rewired to the new rows and header.
                                        Command.Parameters.AddWithValue("@Idbank", SqlDbType.BigInt).Value = CLng(tmpTable51.Rows(j).Item("Idbank"))
                                        Command.Parameters.AddWithValue("@MonHavaleh", SqlDbType.Float).Value = CDbl(tmpTable51.Rows(j).Item("MonHavaleh"))
                                        ' A null or empty FollowUpId is stored as an empty string.
                                        Command.Parameters.AddWithValue("@FollowUpId", SqlDbType.NVarChar).Value = If(IsDBNull(tmpTable51.Rows(j).Item("FollowUpId")) OrElse String.IsNullOrEmpty(tmpTable51.Rows(j).Item("FollowUpId")), "", tmpTable51.Rows(j).Item("FollowUpId"))
                                        Command.Parameters.AddWithValue("@HavalehDesc", SqlDbType.NVarChar).Value = HavalehDesc
                                        Command.Parameters.AddWithValue("@IdMoeinBank", SqlDbType.BigInt).Value = IIf(PrimIdBankHavaleh = 0, DBNull.Value, PrimIdBankHavaleh)
                                        Command.Parameters.AddWithValue("@IdMoeinPeople", SqlDbType.BigInt).Value = IIf(PrimIdSanadHavaleh = 0, DBNull.Value, PrimIdSanadHavaleh)
                                        Command.Parameters.AddWithValue("@IdsanadRelation", SqlDbType.BigInt).Value = NewIdSanad
                                        Command.Parameters.AddWithValue("@Type_R", SqlDbType.Int).Value = tmpTable51.Rows(j).Item("Type_R")
                                        Command.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = If(String.IsNullOrEmpty(tmpTable51.Rows(j).Item("IdPos")) Or tmpTable51.Rows(j).Item("IdPos") = 0, DBNull.Value, CLng(tmpTable51.Rows(j).Item("IdPos")))
                                        Command.Transaction = ConectionTransaction
                                        Command.ExecuteNonQuery()
                                        Command.Parameters.Clear()
                                    End Using
                                    '-------add havale_id
                                    PrimIdBankHavaleh = 0

                                Next

                                HavalehId2 = True

                            Else
                                '-------add Moein_Bank Havale_former
                                Using Command As New SqlCommand("INSERT Moein_Bank (D_date,disc,mon,T,IDBank,IdUser,Idpos) VALUES(@D_date,@disc,@mon,@T,@IDBank,@IdUser,@Idpos);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                                    ' Without detail rows, a single bank row carries the header's
                                    ' MonHavaleh, PrimBank and PrimIdPos. Its id stays in
                                    ' PrimIdBankHavaleh, so the header later gets IdBanK set to it
                                    ' and IdBankHavaleh copied from the source header.
                                    Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                                    If StateFactor = "1" Then
                                        Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimDiscHavaleh), "", " - " & PrimDiscHavaleh.Trim)
                                    ElseIf StateFactor = "8" Then
                                        Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimDiscHavaleh), "", " - " & PrimDiscHavaleh.Trim)
                                    Else
                                        Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = TextDes2 & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimDiscHavaleh), "", " - " & PrimDiscHavaleh.Trim)
                                    End If

                                    Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorMonHavaleh)
                                    Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = Pre_K_Type
                                    Command.Parameters.AddWithValue("@IDBank", SqlDbType.BigInt).Value = PrimBank
                                    Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                                    Command.Parameters.AddWithValue("@Idpos", SqlDbType.BigInt).Value = IIf(PrimIdPos = 0, DBNull.Value, PrimIdPos)
                                    Command.Transaction = ConectionTransaction

                                    PrimIdBankHavaleh = CLng(Command.ExecuteScalar)

                                End Using
                            End If

                        Catch ex As Exception
                            Transfer.Success = False
                            ' Setting the message here means the outer Catch keeps it instead of
                            ' writing its own.
                            Transfer.ErrorMessage = listErorr(ex.ToString, "ListFactor")
                            ' The outer Catch rolls back the pending transaction and closes the connection.
                            Throw
                        End Try
                    End If


                    ' Cheques are copied only when TypeDestination is -1 and the kind is 0, 1, 3,
                    ' 4 or 8. After the sale-to-buy switch TypeDestination is 0, so that path
                    ' never copies cheques.
                    If TypeDestination = -1 And (StateFactor = 0 Or StateFactor = 1 Or StateFactor = 3 Or StateFactor = 4 Or StateFactor = 8) Then   '---------cheque
                        ' The header query yields MonSellChk 0 for all kinds except 0, 2 and 4, so
                        ' for 1, 3 and 8 only MonPayChk can trigger this block.
                        If PrimFactorMonPayChk > 0 Or PrimFactorMonSellChk > 0 Then

                            Using Command As New SqlCommand("INSERT Moein_People (D_date,disc,mon,T,IdPeople,IdUser,Type,Number_Type,Type_Sanad) VALUES(@D_date,@disc,@mon,@T,@IdPeople,@IdUser,@Type,@Number_Type,@Type_Sanad);SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                                Command.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = PrimDate
                                If StateFactor = "1" Then
                                    Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscChk), "", " - " & PrimDiscChk.Trim)
                                ElseIf StateFactor = "8" Then
                                    Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscChk), "", " - " & PrimDiscChk.Trim)
                                Else
                                    Command.Parameters.AddWithValue("@Disc", SqlDbType.NVarChar).Value = " مبلغ چک " & TextDes1 & NewIdSanad & If(String.IsNullOrEmpty(PrimSanad.Trim), "", " شماره دستی " & PrimSanad) & If(String.IsNullOrEmpty(PrimDiscChk), "", " - " & PrimDiscChk.Trim)
                                End If


                                ' Both cheque amounts go into one party row. Example: MonPayChk
                                ' 500 and MonSellChk 300 give mon 800 with Type_Sanad 7.
                                Command.Parameters.AddWithValue("@mon", SqlDbType.BigInt).Value = CDbl(PrimFactorMonPayChk + PrimFactorMonSellChk)
                                Command.Parameters.AddWithValue("@T", SqlDbType.Int).Value = If(Pre_K_Type = 0, 1, 0)
                                Command.Parameters.AddWithValue("@IdPeople", SqlDbType.BigInt).Value = PrimFactorPeopleId
                                Command.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = IIf(PrimIdUser = 0, DBNull.Value, PrimIdUser)
                                Command.Parameters.AddWithValue("@Type", SqlDbType.BigInt).Value = CLng(StateFactor)
                                Command.Parameters.AddWithValue("@Number_Type", SqlDbType.BigInt).Value = NewIdSanad
                                Command.Parameters.AddWithValue("@Type_Sanad", SqlDbType.BigInt).Value = 7
                                Command.Transaction = ConectionTransaction
                                PrimIdSanadChk = CLng(Command.ExecuteScalar)
                            End Using
                            Try
                                ' Picks source cheques whose original or current document is this
                                ' invoice, skipping any whose id already appears as IdSourcePeriod
                                ' in the new period. For StateFactor 0 and 4 it also skips cheques
                                ' with Kind 0, Current_Kind 1 and a nonzero Number_Type. It runs
                                ' on the destination connection with three-part names, so both
                                ' databases must sit on the same server.
                                Using Command As New SqlCommand("SELECT Id FROM " & OldDbname & ".dbo.Chk_Get_Pay Where  ((Type = " & StateFactor & "  and Number_Type=@PrimIdSanad ) or (Current_Type=" & StateFactor & " and Current_Number_Type=@PrimIdSanad)) and Chk_Get_Pay.id not in (select isnull(IdSourcePeriod,0) from  " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where IdSourcePeriod  is not null) " & If(StateFactor = 0 Or StateFactor = 4, " AND NOT(Kind=0 AND Current_Kind=1  and Number_Type<>0)", ""), PublicFunction.NewConectionBankToTax)

                                    Command.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.BigInt).Value = PrimIdFactor
                                    Command.Transaction = ConectionTransaction
                                    TmpTablePrim.Load(Command.ExecuteReader)

                                    If TmpTablePrim.Rows.Count > 0 Then
                                        ' NewId is added once, as Double, to hold each cheque's
                                        ' new-period id for the follow-ups after the commit.
                                        If TmpTablePrim.Columns.Contains("NewId") = False Then TmpTablePrim.Columns.Add("NewId", Type.GetType("System.Double"))
                                        For r As Integer = 0 To TmpTablePrim.Rows.Count - 1
                                            ' Starts as the source id. It stays that way for
                                            ' InsertType 1 and is otherwise replaced by the new
                                            ' identity.
                                            Dim OldIdChk As Long = TmpTablePrim.Rows(r).Item("Id")
                                            If InsertType = 1 Then
                                                ' Keeps the source id under IDENTITY_INSERT and
                                                ' skips a cheque whose NumChk already exists in the
                                                ' new period with the same GetDate and PayDate under
                                                ' SQL_Latin1_General_CP1_CI_AS. IDENTITY_INSERT is
                                                ' switched OFF in the same batch, because SQL Server
                                                ' allows it ON for only one table per session and
                                                ' the header insert later needs it.
                                                Using CommandChk As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay ON;" &
                                                                                "INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay " &
                                                                                "( [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting],IdSourcePeriod ) " &
                                                                                "SELECT  [id],[GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting]," & TmpTablePrim.Rows(r).Item("Id") & " FROM " & OldDbname & ".dbo.Chk_Get_Pay Old WHERE old.Id = " & TmpTablePrim.Rows(r).Item("Id") &
                                                                                "  and ( Number_Type=@PrimIdSanad or  Current_Number_Type=@PrimIdSanad ) " &
                                                                                " AND  NumChk COLLATE SQL_Latin1_General_CP1_CI_AS NOT IN ( " &
                                                                                "SELECT NumChk FROM " & DBNameNewPeriod & ".dbo.Chk_Get_Pay where [GetDate] COLLATE SQL_Latin1_General_CP1_CI_AS =Old.[GetDate] and [PayDate] COLLATE SQL_Latin1_General_CP1_CI_AS =Old.[PayDate]  ) " &
                                                                                " ;SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo.Chk_Get_Pay OFF;", PublicFunction.NewConectionBankToTax)
                                                    CommandChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdFactor
                                                    CommandChk.Transaction = ConectionTransaction
                                                    CommandChk.ExecuteNonQuery()

                                                End Using
                                            Else
                                                ' New-identity path: the same column copy with
                                                ' IdSourcePeriod set to the source id.
                                                ' SCOPE_IDENTITY returns only this insert's
                                                ' identity, unaffected by identities that triggers
                                                ' generate.
                                                Using CommandChk As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Get_Pay " &
                                                                                "([GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting],IdSourcePeriod ) " &
                                                                                "SELECT  [GetDate] ,[PayDate] ,[MoneyChk] ,[NumChk] ,[Kind] ,[Current_Kind] ,[Shobeh] ,[N_Bank] ,[Number_N] ,[Disc] ,[State] ,[Current_State] ,[Activ] ,[Type] ,[Number_Type] ,[Current_Type] ,[Current_Number_Type] ,[Number_Note] ,[Type_Chk] ,[Current_Type_Chk] ,[IdUser] ,[refrence],SayadiNumber,Owner_cheque,Box_Id,[StEndAccounting],[KindEndAccounting],[CurrentKindEndAccounting]," & TmpTablePrim.Rows(r).Item("Id") & " FROM " & OldDbname & ".dbo.Chk_Get_Pay Old WHERE  old.Id = " & TmpTablePrim.Rows(r).Item("Id") &
                                                                                "  and ( Number_Type=@PrimIdSanad or  Current_Number_Type=@PrimIdSanad ); SELECT CAST(SCOPE_IDENTITY() AS BIGINT);", PublicFunction.NewConectionBankToTax)
                                                    CommandChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdFactor
                                                    CommandChk.Transaction = ConectionTransaction
                                                    OldIdChk = CLng(CommandChk.ExecuteScalar)

                                                End Using
                                            End If
                                            ' Stored for InsertSanad_ChangeChk and
                                            ' Update_Chk_StateWithId after the commit.
                                            TmpTablePrim.Rows(r).Item("NewId") = OldIdChk
                                            If PrimFactorMonSellChk > 0 Then 'فروشی
                                                ' When the invoice carries sold cheques, the cheque
                                                ' whose id equals the source id gets Current_Kind 1,
                                                ' Current_Type set to this kind, Current_Type_Chk
                                                ' 10, and Current_Number_Type set to PrimIdFactor.
                                                Using CommandChk As New SqlCommand("Update " & DBNameNewPeriod & ".dbo.Chk_Get_Pay set Current_Number_Type=@PrimIdSanad,Current_Kind=1,[Current_Type]=" & StateFactor & " ,Current_Type_Chk=10 where id=" & TmpTablePrim.Rows(r).Item("Id"), PublicFunction.NewConectionBankToTax)

                                                    CommandChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdFactor
                                                    CommandChk.Transaction = ConectionTransaction
                                                    CommandChk.ExecuteNonQuery()
                                                End Using
                                            End If
                                            ' Copies the cheque's Chk_Id row under the new id.
                                            ' Current_IdPeople becomes this invoice's party, while
                                            ' IdPeople keeps the source value.
                                            Using CommandChk As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.Chk_Id " &
                                                                            "( [Id] ,[IdPeople] ,[Current_IdPeople] ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] ) " &
                                                                            "SELECT " & OldIdChk & " As Id,[IdPeople] ," & PrimFactorPeopleId & " ,[IdBank] ,[D_date] ,[IdAmval] ,[IdDaramad] ,[Idsarmayeh] ,[D_date2] FROM " & OldDbname & ".dbo.Chk_Id WHERE  id= " & TmpTablePrim.Rows(r).Item("Id"), PublicFunction.NewConectionBankToTax)

                                                CommandChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdFactor
                                                CommandChk.Transaction = ConectionTransaction
                                                CommandChk.ExecuteNonQuery()
                                            End Using

                                            ' Copies every state-history row of the cheque under
                                            ' the new id.
                                            Using CommandChk As New SqlCommand("INSERT INTO " & DBNameNewPeriod & ".dbo.chk_state " &
                                                                            "( [Id] ,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type] ,[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople]) " &
                                                                            "SELECT " & OldIdChk & " As Id,[D_Date] ,[Current_State] ,[Disc] ,[TmpId] ,[IdUser] ,[D_date2] ,[Current_Number_Type],[C_Kind],[C_Type],[C_Type_Chk],[C_IdPeople] FROM " & OldDbname & ".dbo.chk_state WHERE  id= " & TmpTablePrim.Rows(r).Item("Id"), PublicFunction.NewConectionBankToTax)

                                                CommandChk.Parameters.AddWithValue("@PrimIdSanad", SqlDbType.NVarChar).Value = PrimIdFactor
                                                CommandChk.Transaction = ConectionTransaction
                                                CommandChk.ExecuteNonQuery()
                                            End Using


                                        Next
                                    End If
                                End Using
                            Catch ex As Exception
                                Transfer.Success = False
                                ' The message names the invoice kind through GetNameSanad_Farsi
                                ' and gives the source id, followed by the exception text.
                                Transfer.ErrorMessage = "خطا در انتقال چک سند  " & PublicFunction.GetNameSanad_Farsi(StateFactor) & " به شماره   " & PrimIdFactor & " متن خطا:  " & ex.ToString
                                ' The outer Catch rolls back the pending transaction, closes the
                                ' connection and keeps this message.
                                Throw
                            End Try

                        End If
                    End If
                End If
            End If
            ' ListFactorDamage brings over existing ledger rows instead of creating new ones.
            ' These are the rows referenced by Sanad_ChangeChk for cheques tied to this invoice
            ' id, skipping Sanad_ChangeChk ids already present in the new period.
            If TableFactor = "ListFactorDamage" Then
                If PrimFactorMonHavaleh > 0 Then

                    ' Inside this block TableFactor is always ListFactorDamage, so the extra
                    ' idbank condition in the If is never added.
                    Using Command As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo.moein_bank([D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2]) Select [D_date] ,[disc] ,[mon] ,[T] ,[IDBank] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_bank Where id in ( select BankMoein  from " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(TableFactor = "ListFactorDamage", " ", " and (Select idbank From " & OldDbname & ".dbo." & TableFactor & " Where idfactor = @PrimIdFactor) is not null ") & " and Id not in (select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) ) ; SELECT @@IDENTITY ", PublicFunction.NewConectionBankToTax)

                        Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                        Command.Transaction = ConectionTransaction
                        ' @@IDENTITY gives the last identity generated in this session, here that
                        ' of the last copied bank row.
                        PrimIdBankHavaleh = CLng(Command.ExecuteScalar)
                    End Using

                End If
                If PrimFactorCash > 0 Then
                    ' Same selection through BoxMoein for box rows, listing the Id column
                    ' explicitly.
                    Using Command As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo.moein_box([Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2]) Select [Id],[D_date] ,[disc] ,[mon] ,[T] ,[IDBox] ,[IdUser] ,[D_date2] From " & OldDbname & ".dbo.moein_box Where id in ( select BoxMoein from " & OldDbname & ".dbo.Sanad_ChangeChk Where IdChk In (Select Id From " & OldDbname & ".dbo.Chk_Get_Pay Where number_type =@PrimIdFactor Or Current_Number_Type =@PrimIdFactor)  " & If(TableFactor = "ListFactorDamage", " ", " and (Select idbank From " & OldDbname & ".dbo." & TableFactor & " Where idfactor = @PrimIdFactor) is not null ") & " and Id not in (select Id From " & DBNameNewPeriod & ".dbo.Sanad_ChangeChk) );SELECT @@IDENTITY", PublicFunction.NewConectionBankToTax)
                        Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                        Command.Transaction = ConectionTransaction

                        Command.Transaction = ConectionTransaction
                        PrimIdBox = CLng(Command.ExecuteScalar)
                    End Using


                End If
            End If
            ' Fills the UPDATE's SET list. Each ledger-id placeholder becomes the id written
            ' above, or the literal Null when that row was not written; IdBankHavaleh becomes a
            ' subquery on the source header only when a bank row exists. Replace is
            ' case-sensitive, so predb.IdBanK cannot match inside predb.IdBankHavaleh.
            ' IdSanadMonSpecialDisc is Null unless a cheque row exists, and then takes
            ' PrimIdSanadMonSpecialDisc, which nothing here assigns, so 0.
            Pre_addFields = Pre_addFields.Replace("predb.IdSanadAdd", IIf(PrimIdSanadAdd = 0, "Null", PrimIdSanadAdd)).Replace("predb.IdSanadFactor", IIf(PrimIdSanadFactor = 0, "Null", PrimIdSanadFactor)).Replace("predb.IdSanadMonAddedValue", IIf(PrimIdSanadMonAddedValue = 0, "Null", PrimIdSanadMonAddedValue)).Replace("predb.IdSanadDec", IIf(PrimIdSanadDec = 0, "Null", PrimIdSanadDec)).Replace("predb.IdSanadDiscountH", IIf(PrimIdSanadDiscountH = 0, "Null", PrimIdSanadDiscountH)).Replace("predb.IdSanadDiscountC", IIf(PrimIdSanadDiscountC = 0, "Null", PrimIdSanadDiscountC)).Replace("predb.IdSanadCash", IIf(PrimIdSanadCash = 0, "Null", PrimIdSanadCash)).Replace("predb.IdBox", IIf(PrimIdBox = 0, "Null", PrimIdBox)).Replace("predb.IdBankHavaleh", IIf(PrimIdBankHavaleh = 0, "Null", IIf(StateFactor <> 6, "(select IdBankHavaleh From " & OldDbname & ".dbo." & TableFactor & " Where idfactor = @PrimIdFactor)", ""))).Replace("predb.IdSanadHavaleh", IIf(PrimIdSanadHavaleh = 0, "Null", PrimIdSanadHavaleh)).Replace("predb.IdBanK", IIf(PrimIdBankHavaleh = 0, "Null", PrimIdBankHavaleh)).Replace("predb.IdSanadChk", IIf(PrimIdSanadChk = 0, "Null", PrimIdSanadChk)).Replace("predb.IdSanadMonSpecialDisc", IIf(PrimIdSanadChk = 0, "Null", PrimIdSanadMonSpecialDisc)).Replace("predb.IdFacSell", If(NewIdSellFactor = 0, "Null", NewIdSellFactor))

            ' Same substitutions on the bracketed column list, building the SELECT list for the
            ' identity-insert path. The brackets keep a name such as [IdBox] from matching inside
            ' a longer name, and columns left unreplaced stay plain references to the source row.
            Pre_addFields2_Values = Pre_addFields2.Replace("[IdSanadAdd]", IIf(PrimIdSanadAdd = 0, "Null", PrimIdSanadAdd)).Replace("[IdSanadFactor]", IIf(PrimIdSanadFactor = 0, "Null", PrimIdSanadFactor)).Replace("[IdSanadMonAddedValue]", IIf(PrimIdSanadMonAddedValue = 0, "Null", PrimIdSanadMonAddedValue)).Replace("[IdSanadDec]", IIf(PrimIdSanadDec = 0, "Null", PrimIdSanadDec)).Replace("[IdSanadDiscountH]", IIf(PrimIdSanadDiscountH = 0, "Null", PrimIdSanadDiscountH)).Replace("[IdSanadDiscountC]", IIf(PrimIdSanadDiscountC = 0, "Null", PrimIdSanadDiscountC)).Replace("[IdSanadCash]", IIf(PrimIdSanadCash = 0, "Null", PrimIdSanadCash)).Replace("[IdBox]", IIf(PrimIdBox = 0, "Null", PrimIdBox)).Replace("[IdBankHavaleh]", IIf(PrimIdBankHavaleh = 0, "Null", IIf(StateFactor <> 6, "(select IdBankHavaleh From " & OldDbname & ".dbo." & TableFactor & " Where idfactor = @PrimIdFactor)", ""))).Replace("[IdSanadHavaleh]", IIf(PrimIdSanadHavaleh = 0, "Null", PrimIdSanadHavaleh)).Replace("[IdBanK]", IIf(PrimIdBankHavaleh = 0, "Null", PrimIdBankHavaleh)).Replace("[IdSanadChk]", IIf(PrimIdSanadChk = 0, "Null", PrimIdSanadChk)).Replace("[IdSanadMonSpecialDisc]", IIf(PrimIdSanadChk = 0, "Null", PrimIdSanadMonSpecialDisc)).Replace("[IdFacSell]", If(NewIdSellFactor = 0, "Null", NewIdSellFactor))


            ' For InsertType 1 this is the source id again.
            Pre_addFields2_Values = Pre_addFields2_Values.Replace("[IdFactor]", NewIdSanad)
            If InsertType = 1 Then
                ' InsertType 1 copies the header under its source id. The column list is the
                ' untouched Pre_addFields2 and the SELECT list its replaced copy, so the two line
                ' up position by position.
                Using Command As New SqlCommand("SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & TableFactor & " ON;" &
                                                "insert into " & DBNameNewPeriod & ".dbo." & TableFactor & "(" & Pre_addFields2 & ") " &
                                                "Select " & Pre_addFields2_Values & " From " & OldDbname & ".dbo." & TableFactor & " Where idfactor = @PrimIdFactor;" &
                                                "SET IDENTITY_INSERT " & DBNameNewPeriod & ".dbo." & TableFactor & " OFF;", PublicFunction.NewConectionBankToTax)

                    ' @PrimIdFactor serves the WHERE clause and any IdBankHavaleh subquery placed
                    ' in the SELECT list.
                    Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    Command.Transaction = ConectionTransaction
                    Command.ExecuteNonQuery()
                End Using

                ' Pre_addFields2 has no IdSourcePeriod, so the link back to the source is set
                ' afterwards, along with TypeFactor for StateFactor 29. In this path the new and
                ' source ids are both PrimIdFactor.
                Using Command As New SqlCommand("Update " & DBNameNewPeriod & ".dbo." & TableFactor & " set IdSourcePeriod=@PrimIdFactor  " & If(StateFactor = 29, " ,TypeFactor=1", " ") & " where idfactor=@PrimIdFactor;", PublicFunction.NewConectionBankToTax)

                    Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    Command.Transaction = ConectionTransaction
                    Command.ExecuteNonQuery()
                End Using
            Else
                ' Fills the skeleton from the source row aliased predb, reading the sale table
                ' when TypeDestination is 0. The skeleton was inserted without a database prefix
                ' and is found here through DBNameNewPeriod, so NewConectionBankToTax must be
                ' connected to that database. ConectionBank and OldDbname must also hold the same
                ' source data.
                Using Command As New SqlCommand("Update " & DBNameNewPeriod & ".dbo." & TableFactor & " set " & Pre_addFields & " From " & OldDbname & ".dbo." & If(TypeDestination = 0, TableFactor2, TableFactor) & " As predb Where predb.idfactor = @PrimIdFactor and " & DBNameNewPeriod & ".dbo." & TableFactor & ".idfactor=" & NewIdSanad & ";", PublicFunction.NewConectionBankToTax)

                    ' The same parameter also feeds the IdBankHavaleh subquery placed in the SET
                    ' list.
                    Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    Command.Transaction = ConectionTransaction
                    Command.ExecuteNonQuery()
                End Using
            End If

            '--------end new sanad

            '-------update Moein_People
            TmpKalaPrimTableName_Values = TmpKalaPrimTableName_Coulmnes.Replace("[IdFactor]", NewIdSanad)
            Dim TmpIdSanad As String = ""
            ' Comma list of every party ledger id this call may have written, with 0 for rows not
            ' written. Example: only the main and cash rows, written as 16 and 17, give
            ' 0,0,17,0,0,0,0,0,0,16.
            TmpIdSanad = PrimIdSanadChk & "," & PrimIdSanadHavaleh & "," & PrimIdSanadCash & "," & PrimIdSanadMonSpecialDisc & "," & PrimIdSanadDiscountC & "," & PrimIdSanadDiscountH & "," & PrimIdSanadMonAddedValue & "," & PrimIdSanadAdd & "," & PrimIdSanadDec & "," & PrimIdSanadFactor

            ' Sets Number_Type on those rows to the new invoice id, the value they were already
            ' inserted with.
            Using Command As New SqlCommand("Update Moein_People set Number_Type=" & NewIdSanad & " Where id in (" & TmpIdSanad & ")", PublicFunction.NewConectionBankToTax)
                Command.Transaction = ConectionTransaction
                Command.ExecuteNonQuery()
            End Using

            ' Copies the item lines, reading the sale item table when TypeDestination is 0; only
            ' IdFactor changes, to the new id. The column list is fixed per StateFactor, so the
            ' source and destination item tables must both have those columns.
            Using Command As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo." & KalaTableFactor & "(" & TmpKalaPrimTableName_Coulmnes & ") Select " & TmpKalaPrimTableName_Values & " From " & OldDbname & ".dbo." & If(TypeDestination = 0, KalaTableFactor2, KalaTableFactor) & " Where idfactor =@PrimIdFactor", PublicFunction.NewConectionBankToTax)

                Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                Command.Transaction = ConectionTransaction
                Command.ExecuteNonQuery()
            End Using


            If StateFactor = 0 Or StateFactor = 3 Then
                ' The extra rows for StateFactor 0 and 3 are copied positionally as new id, Rate
                ' and Disc, so the target table's columns must be in that order.
                Using Command As New SqlCommand("insert into " & DBNameNewPeriod & ".dbo." & If(StateFactor = 0, "wanted_kharid", "Wanted_Frosh") & "  Select " & NewIdSanad & ",[Rate],[Disc] From " & OldDbname & ".dbo." & If(StateFactor = 0, "wanted_kharid", "Wanted_Frosh") & " Where IdFactor=@PrimIdFactor", PublicFunction.NewConectionBankToTax)
                    Command.Parameters.AddWithValue("@PrimIdFactor", SqlDbType.NVarChar).Value = PrimIdFactor
                    Command.Transaction = ConectionTransaction
                    Command.ExecuteNonQuery()
                End Using

            End If

            ' Everything written since the transaction began becomes permanent here. On every path
            ' that reaches this point the transaction was started, at the top for most kinds or
            ' just before the ledger rows for a sales return.
            ConectionTransaction.Commit()
            ' Set before anything else can fail, so the Catch knows not to delete a committed
            ' sales-return header.
            Committed = True
            ConectionTransaction.Dispose()

            ' The remaining steps work outside this connection's transaction, so it is closed now.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()

            ' Records the source-to-new id mapping after the commit and outside the transaction,
            ' together with TypeSanad and TypeDestination.
            NewInsertIntoTransferListToTaxPeriod(TypeSanad, PrimIdFactor, NewIdSanad, DBNameNewPeriod, TypeDestination)

            ' Cheque follow-ups run after the commit with the ids gathered in TmpTablePrim. A
            ' failure here reaches the Catch with Committed True and the transaction finished, so
            ' nothing is rolled back and the copied invoice stays while the result reports Success
            ' False.
            If PrimFactorMonPayChk > 0 Or PrimFactorMonSellChk > 0 Then
                If TmpTablePrim.Rows.Count > 0 Then
                    ' Each copied cheque gets its Sanad_ChangeChk rows through
                    ' InsertSanad_ChangeChk, using the source and new ids. For InsertType 2,
                    ' Update_Chk_StateWithId then adjusts that cheque's state.
                    For j As Integer = 0 To TmpTablePrim.Rows.Count - 1
                        '------begin-----kol check---------------------------          
                        InsertSanad_ChangeChk(TmpTablePrim.Rows(j).Item("Id"), TmpTablePrim.Rows(j).Item("NewId"), DBNameNewPeriod, OldDbname)
                        If InsertType = 2 Then
                            Update_Chk_StateWithId(TmpTablePrim.Rows(j).Item("Id"), TmpTablePrim.Rows(j).Item("NewId"), PrimIdFactor, NewIdSanad, DBNameNewPeriod, OldDbname, False, StateFactor)

                        End If
                    Next
                End If
                ' Only StateFactor 0 and 4, the kinds whose cheque query also skipped Kind 0 /
                ' Current_Kind 1 cheques, call InsertChk_stateForCopy.
                If StateFactor = 0 Or StateFactor = 4 Then
                    InsertChk_stateForCopy(PrimIdFactor, NewIdSanad, DBNameNewPeriod, OldDbname, StateFactor)

                End If

                If InsertType = 2 Then

                    ' Called once more with ids 0 and the True flag, this time for the invoice as
                    ' a whole.
                    Update_Chk_StateWithId(0, 0, PrimIdFactor, NewIdSanad, DBNameNewPeriod, OldDbname, True, StateFactor)

                End If

            End If
            ' And binds tighter than Or, so this reads (InsertType = 2 And StateFactor = 7) Or
            ' StateFactor = 27 Or StateFactor = 28. Kinds 27 and 28 therefore call
            ' Update_Ref_Prefactor for any InsertType. Example: InsertType 1 with StateFactor 27
            ' still makes the call.
            If InsertType = 2 And StateFactor = 7 Or StateFactor = 27 Or StateFactor = 28 Then

                ' The table name comes from GetTableNameSanad for the current StateFactor.
                Update_Ref_Prefactor(PrimIdFactor, NewIdSanad, OldDbname, StateFactor, PublicFunction.GetTableNameSanad(StateFactor))

            End If

            ' Set on the object that may have come from the nested sale copy, so these values
            ' overwrite the nested ones.
            Transfer.Success = True
            Transfer.NewIdSanad = NewIdSanad



            Return Transfer


        Catch ex As Exception

            ' Reached by any failure, including those rethrown by the transfer and cheque blocks
            ' and those raised after the commit.
            Transfer.Success = False
            ' Keeps a message set earlier by an inner block or by the nested call; otherwise
            ' listErorr builds one from the exception.
            If String.IsNullOrEmpty(Transfer.ErrorMessage) Then Transfer.ErrorMessage = listErorr(ex.ToString, "ListFactor")
            ' After Commit or Rollback a SqlTransaction's Connection is Nothing, so this rolls
            ' back only a transaction still pending. A failure after the commit, or before the
            ' return's transaction began, skips it.
            If ConectionTransaction IsNot Nothing AndAlso ConectionTransaction.Connection IsNot Nothing Then
                ConectionTransaction.Rollback()
                ConectionTransaction.Dispose()
            End If
            ' Only a sales return has a header written outside the transaction. It is deleted only
            ' when a new identity was taken and the commit never happened; NewIdSanad > 0 shows
            ' the skeleton insert ran.
            If StateFactor = 4 And InsertType <> 1 And NewIdSanad > 0 And Not Committed Then DeleteBackSellSkeleton(NewIdSanad)
            If InsertType = 2 Then
                ' For InsertType 2, the identity of the list table for the current StateFactor is
                ' reseeded through RESEED_ListSanad, and an information box appears when that call
                ' returns True.
                If RESEED_ListSanad(StateFactor, PublicFunction.GetTableNameFactor(StateFactor, "LIST")) Then
                    MessageBox.Show("شماره فاکتور به روز رسانی شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
            ' Closes the destination connection whatever state the failure left it in.
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            Return Transfer
        End Try

    End Function

    ''' <summary>
    ''' Deletes the skeleton header of a sales return copied with a new identity. That row is
    ''' inserted before the return's transaction begins, so no rollback removes it.
    ''' </summary>
    Private Sub DeleteBackSellSkeleton(ByVal NewIdSanad As Long)
        ' Runs on NewConectionBankToTax without a transaction, so the delete is committed at once.
        ' It opens the connection when needed and leaves it open.
        Try
            If PublicFunction.NewConectionBankToTax.State = ConnectionState.Open = False Then PublicFunction.NewConectionBankToTax.Open()
            ' The table name is unqualified, so this relies on NewConectionBankToTax being
            ' connected to the new-period database, where the skeleton was inserted.
            Using Command As New SqlCommand("DELETE FROM ListFactorBackSell WHERE IdFactor=@NewIdSanad", PublicFunction.NewConectionBankToTax)
                Command.Parameters.AddWithValue("@NewIdSanad", NewIdSanad)
                Command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Failures are logged through PublicFunction.GetError and swallowed. The caller's
            ' result is unaffected, and a failed delete leaves the skeleton in place.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "InsertSanadToTaxPeriod", "DeleteBackSellSkeleton")
        End Try
    End Sub

End Class
