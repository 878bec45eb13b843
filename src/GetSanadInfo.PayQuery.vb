' Turns a payment document (a Get_Pay_Sanad row) into the lines of an accounting entry and saves
' the entry when it balances. PayQuery reads the document's user id and runs one large SQL query.
' That query unions the counterparty line with cash-box, bank, discount, check and optional
' multi-transfer lines. Each result row is copied into ItemAutoSanad at the shared counter
' position while debits and credits are summed. ItemAutoSanad goes to ManualSanad.SaveManualsanad
' only when both totals are equal and isPreview is off. The method relies on class state it does
' not create: ConectionBank, Dta, Ds, DataSource, MultiHavaleh, counter and ItemAutoSanad.
#Region "Import Namespace"

Imports System.Data.SqlClient

#End Region

Partial Class GetSanadInfo

#Region "PayQuery"

  ''' <summary>
  ''' IdSanad selects the Get_Pay_Sanad row and is spliced as a number into every subquery.
  ''' StateSanad picks the default references and is passed on to the save, which also receives
  ''' IdSanad.
  ''' </summary>
  Friend Sub PayQuery(IdSanad As Long, StateSanad As String)

    'پرداخت به طرف حساب 

      Dim UnionMakers = ""

    ' GetDefaultRefrence(StateSanad, 1) is called up to twice. A result of 0 means no configured
    ' reference, and 602003 is used instead. refCash is the Define_Coding reference joined for the
    ' discount line.
    Dim refCash As Long = If(GetDefaultRefrence(StateSanad, 1) = 0, 602003, GetDefaultRefrence(StateSanad, 1))

    ' Same fallback with key 2 and 103001. RefPayPeople is the coding joined to the check lines
    ' inside ChkList.
    Dim RefPayPeople As Long = If(GetDefaultRefrence(StateSanad, 2) = 0, 103001, GetDefaultRefrence(StateSanad, 2))

    ' Fixed coding for the sold-check lines, with no configured override.
    Dim RefsellChk As Long = 103002

    ' This is an SQL fragment, not a value: it reads StAuto and AutoId from an enclosing derived
    ' table that must be aliased list. If the tafsil's floating group maps to more than one
    ' Define_FloatingMoeinRelation row, it yields 0. With exactly one row it yields that row's
    ' RelatedMoeinRefrence, and with none the subquery gives NULL. The outer query turns both 0
    ' and NULL into ''.
    Dim moeIDquery = "(case when (	select count(*) " &
         " from Define_FloatingMoeinRelation " &
         " where CenterCode=(select floatgroupcode from Define_FloatingCoding where StAuto=list.StAuto and AutoId=list.AutoId )" &
         " )>1 then 0 else ((	select RelatedMoeinRefrence " &
         " from Define_FloatingMoeinRelation " &
         " where CenterCode=(select floatgroupcode from Define_FloatingCoding where StAuto=list.StAuto and AutoId=list.AutoId )" &
         " ) ) end) "

    Dim UnionHavaleh As String = ""

    ' With MultiHavaleh the transfers come from havaleh_Id (Type_R = 12), as one credit bank line
    ' per row. The main SELECT also drops DISTINCT in this mode, so two transfers with the same
    ' bank, amount and text stay two lines instead of merging into one.
    If MultiHavaleh Then
      ' This text is appended inside the ChkList derived table. Its 11 columns must therefore keep
      ' the order used by the check branches: ID, GetDate, Nam, IdTafsil, IdMoein, refrence, disc,
      ' mon, STATE, AllDisc, D_date.
      UnionHavaleh = " UNION ALL SELECT id ,GetDate ,nam ,IdTafsil ," & moeIDquery & " AS IdMoein ,refrence ,disc ,mon ,STATE ,AllDisc ,D_date FROM ( " & _
    "SELECT 0 AS ID ,'' AS GetDate ,0 AS Idmoein ,Define_Bank.n_bank AS Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 AS refrence ,Moein_Bank.disc ,Moein_Bank.mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date ,AutoId ,stauto FROM Get_Pay_Sanad INNER JOIN havaleh_Id ON havaleh_Id.IdsanadRelation = Get_Pay_Sanad.Id AND havaleh_Id.Type_R = 12 INNER JOIN Moein_Bank ON havaleh_Id.IdMoeinBank = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 2 WHERE Get_Pay_Sanad.id=" & IdSanad & ") as list "
    Else
      UnionHavaleh = ""
    End If

    ' Collects the IDs of checks tied to this document. These are people checks whose Chk_State
    ' points here with Current_State 2 and Kind 0, plus Kind 0 / Current_Kind 1 checks with
    ' Current_Type 12 and Current_Number_Type IdSanad, reached through people, income, capital or
    ' asset definitions. The capital and asset branches exclude IDs already found through people
    ' or income, and the outer DISTINCT removes any remaining repeats. It is used only as the IN
    ' list for the sold-check lines.
    Dim qPayMoreChk = " SELECT  distinct List.* FROM ( " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_State ON Chk_Get_Pay.ID = Chk_State.Id " & _
    "INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID " & _
    "WHERE ( Chk_State.Current_Number_Type = " & IdSanad & " AND Chk_State.Current_State = 2 AND Kind=0) " & _
    "UNION ALL " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " & _
    "INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID " & _
    "WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) " & _
    "AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") " & _
    "UNION ALL " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " & _
    "INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID " & _
    "WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) " & _
    "AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") " & _
    "UNION ALL " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " & _
    "INNER JOIN Define_Sarmayeh ON ( CASE WHEN ( Kind = 0 AND Current_Kind = 0 ) OR ( Kind = 1 AND Current_Kind = 1 ) THEN" & _
    " Chk_Id.Idsarmayeh ELSE ( SELECT Idsarmayeh FROM Get_Pay_Sarmayeh WHERE Id = Number_Type ) END ) = Define_Sarmayeh.ID " & _
    "WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) " & _
    "AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") AND Chk_Get_Pay.ID NOT IN ( " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " & _
    "INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) " & _
    "AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " & _
    "INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) " & _
    "AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") ) " & _
    "UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id " & _
    "INNER JOIN Define_Amval ON ( CASE WHEN ( Kind = 0 AND Current_Kind = 0 ) OR ( Kind = 1 AND Current_Kind = 1 ) THEN" & _
    " Chk_Id.IdAmval ELSE ( SELECT IdAmval FROM Get_Pay_Amval WHERE Id = Number_Type ) END ) = Define_Amval.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) " & _
    "AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") AND Chk_Get_Pay.ID NOT IN ( " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON " & _
    "Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND " & _
    "(Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN " & _
    "Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND " & _
    "(Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") ) UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Sarmayeh " & _
    "ON ( CASE WHEN ( Kind = 0 AND Current_Kind = 0 ) OR ( Kind = 1 AND Current_Kind = 1 ) THEN Chk_Id.Idsarmayeh ELSE ( SELECT Idsarmayeh FROM Get_Pay_Sarmayeh WHERE" & _
    " Id = Number_Type ) END ) = Define_Sarmayeh.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND " & _
    "(Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") AND Chk_Get_Pay.ID NOT IN ( " & _
    "SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON " & _
    "Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND " & _
    "(Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN " & _
    "Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0" & _
    " AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & IdSanad & ") ) ) AS List "

        ' Any failure is reported through GetError and ends the method. Items already added to
        ' ItemAutoSanad, and the advanced counter, stay as they are.
        Try

      ' The connection is opened only if needed but closed right after the read, so it ends closed
      ' even if it was open on entry.
      If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As SqlCommand = New SqlCommand("select iduser from Get_Pay_Sanad where id=" & IdSanad, ConectionBank)
                ' ExecuteScalar returns the first column of the first row. The value is passed as
                ' the last argument of SaveManualsanad.
                IdUserAuto = Cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

      ' Releases the adapter left in Dta by an earlier query before the field is replaced.
      Dta.Dispose()

      ' Every branch yields ID, GetDate, Nam, IdTafsil, IdMoein, Refrence, disc, mon, STATE,
      ' AllDisc and D_date. ID and GetDate are 0 and '' except on check lines. The counterparty
      ' line's mon sums cash, transfer, discount and both check amounts, and abs(STATE - 1) flips
      ' its STATE (1 becomes 0, 0 becomes 1). The other branches are box, bank, discount (on
      ' refCash, only when Discount > 0), sold checks (RefsellChk) and ChkList, all with STATE 1.
      ' The outer WHERE keeps only rows dated like the document, and ORDER BY STATE puts STATE 0
      ' rows first.
      Dta = New SqlDataAdapter("SELECT " & If(MultiHavaleh, " ", " DISTINCT ") & _
      "  ( CASE WHEN d.IdMoein = 0 OR d.IdMoein IS NULL THEN '' ELSE d.IdMoein END ) AS IdMoein ,( CASE WHEN IdMoein = 0 OR IdMoein IS NULL THEN ''" & _
    " ELSE ( SELECT TOP 1 Nam FROM Define_Coding WHERE refrence = d.IdMoein ) END ) AS moeinName ,d.IdTafsil ,Nam AS TafsilName ,d.refrence ,d.disc ,d.mon" & _
    " ,d.STATE ,AllDisc ,D_date ,Id ,GetDate FROM ( SELECT 0 AS ID ,'' AS GetDate ,Define_People.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil" & _
    " ,Get_Pay_Sanad.PeopleMoeinRef AS IdMoein ,0 AS Refrence ,Get_Pay_Sanad.AllDisc AS disc ,(Cash + MonHavaleh + Discount + MonPayChk + MonSellChk) AS mon" & _
    " ,abs(Get_Pay_Sanad.STATE - 1) AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Define_People ON" & _
    " Get_Pay_Sanad.Idname = Define_People.ID INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND" & _
    " Define_FloatingCoding.stauto = 0 WHERE Get_Pay_Sanad.id = " & IdSanad & " UNION ALL select id ,GetDate ,nam ,IdTafsil ," & moeIDquery & " as dMoein ,refrence ," & _
    "disc ,mon ,STATE ,AllDisc ,D_date from(SELECT 0 AS ID ,'' AS GetDate ,Define_Box.Nam ," & _
    "Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 AS IdMoein ,0 AS Refrence ,Moein_Box.disc ,Moein_Box.mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date,AutoId ,stauto FROM Get_Pay_Sanad" & _
    " INNER JOIN Moein_Box ON Get_Pay_Sanad.IdBoxMoein = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID" & _
    " INNER JOIN Define_FloatingCoding ON Define_Box.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 1" & _
    " WHERE Get_Pay_Sanad.id = " & IdSanad & ") as List" & _
     " UNION ALL select id ,GetDate ,nam ,IdTafsil ," & moeIDquery & " as dMoein ,refrence ," & _
    "disc ,mon ,STATE ,AllDisc ,D_date from(SELECT 0 AS ID ,'' AS GetDate ,Define_Bank.n_bank AS Nam ," & _
    "Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 AS IdMoein ,0 AS Refrence ,Moein_Bank.disc ,Moein_Bank.mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date,AutoId ,stauto FROM Get_Pay_Sanad" & _
    " INNER JOIN Moein_Bank ON Get_Pay_Sanad.IdBankMoein = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID" & _
    " INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 2" & _
    " WHERE Get_Pay_Sanad.id = " & IdSanad & " ) as List" & _
    " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.Idmoein ,Define_Coding.refrence ,Get_Pay_Sanad.AllDisc AS " & _
    "disc ,(Get_Pay_Sanad.Discount) AS mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc AS AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Define_Coding ON Define_Coding.refrence = " & refCash & " AND Get_Pay_Sanad.Discount > 0 WHERE" & _
    " Get_Pay_Sanad.Id = " & IdSanad & " UNION ALL SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.Idmoein ,Define_Coding.refrence ,CONCAT ( Chk_Get_Pay.Disc ,' ' ,( SELECT Get_Pay_Sanad.DiscChk FROM Get_Pay_Sanad WHERE id = " & IdSanad & " ) ) AS disc ,Chk_Get_Pay.MoneyChk ,1 AS STATE ,( SELECT Get_Pay_Sanad.AllDisc FROM Get_Pay_Sanad WHERE id = " & IdSanad & " ) AS AllDisc ,( SELECT Get_Pay_Sanad.D_date FROM Get_Pay_Sanad WHERE id = " & IdSanad & " ) AS D_date FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = " & RefsellChk & " WHERE ( SELECT MonSellChk FROM Get_Pay_Sanad WHERE id = " & IdSanad & " ) > 0 AND Chk_Get_Pay.ID IN (" & qPayMoreChk & ") UNION ALL SELECT " & If(MultiHavaleh, " ", " DISTINCT ") & " * FROM ( SELECT " & _
    "Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.Idmoein ,Define_Coding.refrence ,CONCAT ( Chk_Get_Pay.Disc ,' ' ," & _
    "Get_Pay_Sanad.DiscChk ) AS disc ,Chk_Get_Pay.MoneyChk ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN" & _
    " Chk_Get_Pay ON Get_Pay_Sanad.Id = Chk_Get_Pay.Number_Type INNER JOIN Define_Coding ON Define_Coding.refrence = " & RefPayPeople & " WHERE Get_Pay_Sanad.id = " & IdSanad & "" & _
    " AND Chk_Get_Pay.Activ = 1 AND ( Get_Pay_Sanad.MonPayChk > 0 OR Get_Pay_Sanad.MonSellChk > 0 ) AND Current_Type = 12 AND " & _
    "Chk_Get_Pay.Current_Number_Type = " & IdSanad & " UNION ALL SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.Idmoein ,Define_Coding.refrence ,CONCAT ( " & _
    "Chk_Get_Pay.Disc ,' ' ,Get_Pay_Sanad.DiscChk ) AS disc ,Chk_Get_Pay.MoneyChk ,1 AS STATE ,( SELECT AllDisc FROM Get_Pay_Sanad" & _
    " WHERE id = " & IdSanad & " ) AS AllDisc ,( SELECT D_date FROM Get_Pay_Sanad WHERE id = " & IdSanad & " ) AS D_date FROM Chk_Get_Pay INNER JOIN Chk_State ON" & _
    " Chk_Get_Pay.ID = Chk_State.Id INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople " & _
    "= Define_People.ID INNER JOIN Define_Coding ON Define_Coding.refrence = " & RefPayPeople & " LEFT JOIN Get_Pay_Sanad ON Get_Pay_Sanad.Id = " & _
    "Chk_Get_Pay.Number_Type WHERE ( Chk_Get_Pay.Current_Number_Type = " & IdSanad & " AND Chk_State.Current_State = 2 ) AND Chk_State.D_Date = ( " & _
    "SELECT Get_Pay_Sanad.D_date FROM Get_Pay_Sanad WHERE id = " & IdSanad & " )" & UnionHavaleh & ") AS ChkList ) AS d WHERE d_date = ( SELECT" & _
    " Get_Pay_Sanad.D_date FROM Get_Pay_Sanad WHERE id = " & IdSanad & " ) ORDER BY STATE", DataSource)

      ' Clears every table in Ds. Without this, Fill would append to a payMoney table left over
      ' from an earlier call.
      Ds.Clear()
      Dta.Fill(Ds, "payMoney")
      ' Called after the fill and before any ItemAutoSanad(counter) write, with the name of the
      ' table whose rows are about to be copied.
      CountArrayToInsertGETPAY("payMoney")

      Dim mintCredit As Long = 0
            Dim mintDebit As Long = 0
            ' Writes one ItemAutoSanad entry per row, starting at the current counter, so entries
            ' from earlier calls are kept and these follow them. Example: a counterparty row of
            ' 800 with STATE 0 becomes Bed 800. Box 500 and bank 300 rows with STATE 1 become Bes
            ' 500 and Bes 300. mintDebit and mintCredit both end at 800, so the entry can be
            ' saved.
            For I As Integer = 0 To Ds.Tables("payMoney").Rows.Count - 1
        ' IdMoein is never NULL here because the query replaces NULL and 0. moeinName can be NULL
        ' when no Define_Coding row matches, hence the IsDBNull checks that follow.
        ItemAutoSanad(counter).IdMoein = Ds.Tables("payMoney").Rows(I).Item("IdMoein")

                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("payMoney").Rows(I).Item("moeinName")), "", Ds.Tables("payMoney").Rows(I).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("payMoney").Rows(I).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("payMoney").Rows(I).Item("TafsilName")), "", Ds.Tables("payMoney").Rows(I).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("payMoney").Rows(I).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("payMoney").Rows(I).Item("Disc")), "", Ds.Tables("payMoney").Rows(I).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("payMoney").Rows(I).Item("State")
                ' Rows with STATE 1 are credits (Bes) and any other value is a debit (Bed).
                ' Exactly one of the two fields receives mon, and the other gets 0.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("payMoney").Rows(I).Item("State") = 1, 0, Ds.Tables("payMoney").Rows(I).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("payMoney").Rows(I).Item("State") = 1, Ds.Tables("payMoney").Rows(I).Item("mon"), 0)

        ' For check rows these are the check's ID and receive date; every other row carries 0 and
        ' ''.
        ItemAutoSanad(counter).FollowUpID = Ds.Tables("payMoney").Rows(I).Item("ID")
        ItemAutoSanad(counter).FollowUpDate = Ds.Tables("payMoney").Rows(I).Item("GetDate")

        ' The float fields repeat the tafsil and moein values just set, including the empty-string
        ' fallback for the names.
        ItemAutoSanad(counter).FloatTafsilRef = Ds.Tables("payMoney").Rows(I).Item("IdTafsil")
        ItemAutoSanad(counter).FloatMoeinRef = Ds.Tables("payMoney").Rows(I).Item("Idmoein")
        ItemAutoSanad(counter).FloatTafsilName = If(IsDBNull(Ds.Tables("payMoney").Rows(I).Item("TafsilName")), "", Ds.Tables("payMoney").Rows(I).Item("TafsilName"))
        ItemAutoSanad(counter).FloatMoeinName = If(IsDBNull(Ds.Tables("payMoney").Rows(I).Item("moeinname")), "", Ds.Tables("payMoney").Rows(I).Item("moeinname"))
        ' idchk is 0 on every row; a check's ID travels in FollowUpID instead.
        ItemAutoSanad(counter).idchk = 0
        ' counter is shared class state and is not reset here, so it ends one past the last entry
        ' written.
        counter += 1
        ' The running totals use the same STATE test as Bed and Bes, so they equal the sums of
        ' those two fields over this call's rows.
        mintDebit += If(Ds.Tables("payMoney").Rows(I).Item("State") = 1, 0, Ds.Tables("payMoney").Rows(I).Item("mon"))
        mintCredit += If(Ds.Tables("payMoney").Rows(I).Item("State") = 1, Ds.Tables("payMoney").Rows(I).Item("mon"), 0)

      Next

      ' Saves only when the entry balances. A preview stops after ItemAutoSanad is filled, so
      ' nothing is written. With no rows both totals are 0, and Rows(0) then throws into the Catch,
      ' which reports it, without saving.
      If mintDebit = mintCredit Then
        If isPreview Then Exit Sub
        ' The outer WHERE gives every row the document's D_date, and every branch carries its
        ' AllDisc, so row 0 supplies both for the whole entry. IdSanad and StateSanad tie the
        ' saved entry to this payment document, and the final argument is the user id read at the
        ' start.
        ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("payMoney").Rows(0).Item("AllDisc"), Ds.Tables("payMoney").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "پرداخت به طرف حساب", IdUserAuto)

      End If

    Catch ex As Exception
      ' The message and stack trace go to GetError together with the class and method names.
      GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "PayQuery")
    End Try

  End Sub

    #End Region

End Class
