' Turns a payment document or a box-to-box transfer into automatic voucher lines. Each method
' fills the shared DataSet Ds through the shared adapter Dta with one SQL result set, copies its
' rows into the shared ItemAutoSanad array starting at the shared counter, and totals debits (Bed)
' and credits (Bes) as it goes. A row with STATE 1 becomes a credit for its mon amount, and any
' other STATE becomes a debit. Both queries end with ORDER BY STATE, so debit rows come first and
' Rows(0) supplies the voucher's description and date. SaveManualsanad runs only when the totals
' match and isPreview is off; otherwise the filled lines stay in ItemAutoSanad. Both methods
' dispose and replace Dta and clear Ds before filling, and they send failures to GetError instead
' of throwing.
Partial Class GetSanadInfo
    ''' <summary>
    ''' Builds voucher lines for the Get_Pay_Sanad document id and saves them under typeSanad when
    ''' debits equal credits and this is not a preview. Any exception is caught and reported
    ''' through GetError.
    ''' </summary>
    Friend Sub getPayMoney(id As Integer, typeSanad As String)
        Try
            ' GetDefaultRefrence is called twice with the same arguments, and a result of 0
            ' selects the fixed fallback. In the main query this value is the Define_Coding
            ' reference used for the discount line.
            Dim idKol As Long = If(GetDefaultRefrence(typeSanad, 1) = 0, 602003, GetDefaultRefrence(typeSanad, 1)) ' کد کل پرداخت یا دریافت
            ' Reference for the cheque lines inside ChkList, both cheques whose Number_Type is
            ' this document and cheques with state-history entries; it falls back to 103001 when
            ' the default is 0.
            Dim idKolTakhfif As Long = If(GetDefaultRefrence(typeSanad, 2) = 0, 103001, GetDefaultRefrence(typeSanad, 2)) ' کد کل تخفیفات
            ' Fixed reference used only for the sold-cheque lines, which appear only when the
            ' document's MonSellChk is above zero.
            Dim idKolChk As Long = 103002
            ' The previous adapter held in the shared Dta field is released before a new one is
            ' assigned further down.
            Dta.Dispose()
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Try
                ' Reads the user who recorded the source document into the IdUserAuto field, which
                ' is later passed as the last argument of SaveManualsanad; NewgetBoxToBox passes
                ' the same field without setting it.
                Using cmd As New SqlClient.SqlCommand("select iduser from Get_Pay_Sanad where Id=" & id, ConectionBank)
                    IdUserAuto = cmd.ExecuteScalar
                End Using
            Finally
                ' The connection is closed even if it was already open before this method ran, so
                ' callers cannot count on it staying open.
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End Try


            ' With MultiHavaleh set, this adds one credit line for each havaleh_Id entry of Type_R
            ' 12 linked to this document, valued at the linked Moein_Bank.mon. The fragment is
            ' appended inside the ChkList subquery, so it must begin with union all and keep the
            ' same 13 columns in the same order.
            Dim qHav As String = If(MultiHavaleh, " union all SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,1 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad inner join havaleh_Id on havaleh_Id.IdsanadRelation=Get_Pay_Sanad.Id  And havaleh_Id.Type_R=12 inner join Moein_Bank on havaleh_Id.IdMoeinBank =Moein_Bank.ID inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Get_Pay_Sanad.id=" & id & " ", "")
            ' Lists the IDs of cheques tied to this document. These are Define_People cheques of
            ' Kind 0 whose state history shows Current_State 2 for it, plus Kind 0 cheques now at
            ' Current_Kind 1 under Current_Type 12 for it, found through Define_People,
            ' Define_Daramad, Define_Sarmayeh or Define_Amval. Because UNION ALL keeps duplicates,
            ' the NOT IN clauses keep the Sarmayeh branch from repeating cheques matched through
            ' People or Daramad, and the Amval branch from repeating those or Sarmayeh matches.
            Dim qstrChk As String = " SELECT  List.* FROM ( SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_State ON Chk_Get_Pay.ID = Chk_State.Id INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_State.Current_Number_Type = " & id.ToString & " AND Chk_State.Current_State = 2 And Kind=0) UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Sarmayeh ON ( CASE WHEN ( Kind = 0 AND Current_Kind = 0 ) OR ( Kind = 1 AND Current_Kind = 1 ) THEN Chk_Id.Idsarmayeh ELSE ( SELECT Idsarmayeh FROM Get_Pay_Sarmayeh WHERE Id = Number_Type ) END ) = Define_Sarmayeh.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") AND Chk_Get_Pay.ID NOT IN ( SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") ) UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Amval ON ( CASE WHEN ( Kind = 0 AND Current_Kind = 0 ) OR ( Kind = 1 AND Current_Kind = 1 ) THEN Chk_Id.IdAmval ELSE ( SELECT IdAmval FROM Get_Pay_Amval WHERE Id = Number_Type ) END ) = Define_Amval.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") AND Chk_Get_Pay.ID NOT IN ( SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Sarmayeh ON ( CASE WHEN ( Kind = 0 AND Current_Kind = 0 ) OR ( Kind = 1 AND Current_Kind = 1 ) THEN Chk_Id.Idsarmayeh ELSE ( SELECT Idsarmayeh FROM Get_Pay_Sarmayeh WHERE Id = Number_Type ) END ) = Define_Sarmayeh.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") AND Chk_Get_Pay.ID NOT IN ( SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") UNION ALL SELECT Chk_Get_Pay.ID FROM Chk_Get_Pay INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_Daramad ON Chk_Id.IdDaramad = Define_Daramad.ID WHERE ( Chk_Get_Pay.Kind = 0 AND Chk_Get_Pay.Current_Kind = 1 ) AND (Chk_Get_Pay.Current_Type = 12) AND (Chk_Get_Pay.Current_Number_Type = " & id.ToString & ") ) ) ) AS List "

            ' The Define_People party line gets the whole amount (Cash + MonHavaleh + Discount +
            ' MonPayChk + MonSellChk) with STATE abs(STATE - 1), so a document STATE of 1 gives a
            ' debit and 0 gives a credit. Every other branch is a credit: the box at Cash, the
            ' bank at Moein_Bank.mon, the discount when Discount > 0, sold cheques, issued and
            ' state-2 cheques, and the qHav lines. Only rows on the document's D_date are kept.
            ' moeinName comes from the IdTafsil 0 coding row of the same group, kol and moein.
            Dta = New SqlClient.SqlDataAdapter("SELECT d.Idmoein ,( SELECT TOP 1 Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) AS moeinName ,d.IdTafsil ,( SELECT Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) AS TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date ,Id ,GetDate FROM ( SELECT 0 AS ID ,'' AS GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Get_Pay_Sanad.AllDisc AS disc ,(Cash + MonHavaleh + Discount + MonPayChk + MonSellChk) AS mon ,define_coding.Idgroup ,idKol ,abs(Get_Pay_Sanad.STATE - 1) AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Define_People ON Get_Pay_Sanad.Idname = Define_People.ID INNER JOIN Define_Coding ON Define_People.refrence = Define_Coding.refrence WHERE Get_Pay_Sanad.id = " & id.ToString & " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Moein_Box.disc ,Get_Pay_Sanad.Cash ,Idgroup ,idKol ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Moein_Box ON Get_Pay_Sanad.IdBoxMoein = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence WHERE Get_Pay_Sanad.id = " & id.ToString & " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Moein_Bank.disc ,Moein_Bank.mon ,Idgroup ,idKol ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Moein_Bank ON Get_Pay_Sanad.IdBankMoein = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence WHERE Get_Pay_Sanad.id = " & id.ToString & " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Get_Pay_Sanad.AllDisc AS disc ,(Get_Pay_Sanad.Discount) AS mon ,Idgroup ,idKol ,1 AS STATE ,Get_Pay_Sanad.AllDisc AS AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Define_Coding ON Define_Coding.refrence = " & idKol & " AND Get_Pay_Sanad.Discount > 0 WHERE Get_Pay_Sanad.Id = " & id.ToString & " UNION ALL SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,CONCAT ( Chk_Get_Pay.Disc ,' ' ,( SELECT Get_Pay_Sanad.DiscChk FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) ) AS disc ,Chk_Get_Pay.MoneyChk ,Define_Coding.Idgroup ,idKol ,1 AS STATE ,( SELECT Get_Pay_Sanad.AllDisc FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) AS AllDisc ,( SELECT Get_Pay_Sanad.D_date FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) AS AllDisc FROM Chk_Get_Pay INNER JOIN Define_Coding ON Define_Coding.refrence = " & idKolChk & " OUTER APPLY (" & qstrChk & ") listChk WHERE ( SELECT MonSellChk FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) > 0 AND listChk.ID = Chk_Get_Pay.id UNION ALL SELECT * FROM ( SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,CONCAT ( Chk_Get_Pay.Disc ,' ' ,Get_Pay_Sanad.DiscChk ) AS disc ,Chk_Get_Pay.MoneyChk ,define_coding.Idgroup ,idKol ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Chk_Get_Pay ON Get_Pay_Sanad.Id = Chk_Get_Pay.Number_Type INNER JOIN Define_Coding ON Define_Coding.refrence = " & idKolTakhfif & " WHERE Get_Pay_Sanad.id = " & id.ToString & " AND Chk_Get_Pay.Activ = 1 AND ( Get_Pay_Sanad.MonPayChk > 0 OR Get_Pay_Sanad.MonSellChk > 0 ) AND Current_Type = 12 AND Chk_Get_Pay.Current_Number_Type = " & id.ToString & " UNION ALL SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,CONCAT ( Chk_Get_Pay.Disc ,' ' ,Get_Pay_Sanad.DiscChk ) AS disc ,Chk_Get_Pay.MoneyChk ,define_coding.Idgroup ,idKol ,1 AS STATE ,( SELECT AllDisc FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) AS AllDisc ,( SELECT D_date FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) AS D_date FROM Chk_Get_Pay INNER JOIN Chk_State ON Chk_Get_Pay.ID = Chk_State.Id INNER JOIN Chk_Id ON Chk_Get_Pay.ID = Chk_Id.Id INNER JOIN Define_People ON Chk_Id.IdPeople = Define_People.ID INNER JOIN Define_Coding ON Define_Coding.refrence = " & idKolTakhfif & " LEFT JOIN Get_Pay_Sanad ON Get_Pay_Sanad.Id = Chk_Get_Pay.Number_Type WHERE ( Chk_Get_Pay.Current_Number_Type = " & id.ToString & " AND Chk_State.Current_State = 2 ) AND Chk_State.D_Date = ( SELECT Get_Pay_Sanad.D_date FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) " & qHav & " ) AS ChkList ) AS d WHERE d_date = ( SELECT Get_Pay_Sanad.D_date FROM Get_Pay_Sanad WHERE id = " & id.ToString & " ) ORDER BY STATE ", DataSource)
            ' Ds is shared, so clearing it drops rows left by an earlier call and leaves only this
            ' document's rows in payMoney.
            Ds.Clear()
            Dta.Fill(Ds, "payMoney")
            ' Runs after the fill and before the loop below starts writing into ItemAutoSanad.
            CountArrayToInsertGETPAY("payMoney")

            Dim Bed As Long = 0
            Dim Bes As Long = 0
            ' Each row is written at the shared counter, which is advanced but not reset here.
            ' Example with document STATE 1, Cash 500, Discount 100 and other amounts 0: party
            ' debit 600, box credit 500, discount credit 100, so Bed = Bes = 600.
            For j = 0 To Ds.Tables("payMoney").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("payMoney").Rows(j).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("payMoney").Rows(j).Item("moeinName")), "", Ds.Tables("payMoney").Rows(j).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("payMoney").Rows(j).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("payMoney").Rows(j).Item("TafsilName")), "", Ds.Tables("payMoney").Rows(j).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("payMoney").Rows(j).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("payMoney").Rows(j).Item("Disc")), "", Ds.Tables("payMoney").Rows(j).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("payMoney").Rows(j).Item("State")
                ' STATE 1 means credit, so mon goes to Bes and Bed stays 0; the query produces
                ' only 0 otherwise, which puts mon in Bed.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("payMoney").Rows(j).Item("State") = 1, 0, Ds.Tables("payMoney").Rows(j).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("payMoney").Rows(j).Item("State") = 1, Ds.Tables("payMoney").Rows(j).Item("mon"), 0)
                ' Cheque lines carry the cheque ID and GetDate for follow-up; the other branches
                ' supply 0 and an empty string.
                ItemAutoSanad(counter).FollowUpID = Ds.Tables("payMoney").Rows(j).Item("ID")
                ItemAutoSanad(counter).FollowUpDate = Ds.Tables("payMoney").Rows(j).Item("GetDate")
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' Same split as the Bed and Bes fields above, accumulated for the balance check
                ' after the loop.
                Bed += If(Ds.Tables("payMoney").Rows(j).Item("State") = 1, 0, Ds.Tables("payMoney").Rows(j).Item("mon"))
                Bes += If(Ds.Tables("payMoney").Rows(j).Item("State") = 1, Ds.Tables("payMoney").Rows(j).Item("mon"), 0)
            Next
            ' An unbalanced set is dropped silently: nothing is saved or reported, but the lines
            ' and the advanced counter remain. With document STATE 0 the party line also becomes a
            ' credit, so Bed stays 0 against a positive Bes and nothing is saved.
            If Bed <> Bes Then Exit Sub
            ' In preview the balanced lines stay in ItemAutoSanad for other code to read, and
            ' nothing is saved.
            If isPreview Then Exit Sub
            ' Description and date come from Rows(0), the first debit row after ORDER BY STATE.
            ' With no rows both totals are 0, so execution reaches this line and Rows(0) raises an
            ' exception that lands in the Catch below. typeSanad and id link the saved voucher to
            ' its source document.
            SaveManualsanad(0, Id_User, "", Ds.Tables("payMoney").Rows(0).Item("AllDisc"), Ds.Tables("payMoney").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "پرداخت به طرف حساب", IdUserAuto)
        Catch ex As Exception
            ' The exception is not rethrown, so the caller cannot tell a failure apart from an
            ' unbalanced or preview exit.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getPayMoney")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a two-line voucher for one Sanad_BOXTBOX transfer. The box at IdSanadBed becomes a
    ''' debit (STATE 0) and the box at IdSanadBes a credit (STATE 1), each for its own
    ''' Moein_Box.mon, under the fixed moein 101001. The tafsil comes from Define_FloatingCoding
    ''' rows with StAuto 1 whose AutoId is the box id.
    ''' </summary>
    Private Sub NewgetBoxToBox(id As Integer, typeSanad As String)
        Try
            Dta.Dispose()
            ' The left join keeps a box line even when no floating coding matches, leaving
            ' IdTafsil and TafsilName NULL. Unlike getPayMoney, this query has no D_date filter
            ' and returns no reference column.
            Dta = New SqlClient.SqlDataAdapter("SELECT d.Idmoein ,moeinName ,d.IdTafsil , TafsilName ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( SELECT (101001) as Idmoein ,N'موجودی نزد صندوق' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as IdTafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Moein_Box.disc ,Moein_Box.mon ,0 AS STATE ,Sanad_BOXTBOX.Disc AS AllDisc ,Sanad_BOXTBOX.D_date FROM Sanad_BOXTBOX INNER JOIN Moein_Box ON Sanad_BOXTBOX.IdSanadBed = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.id and StAuto=1 WHERE Sanad_BOXTBOX.id = " & id.ToString & " UNION ALL SELECT (101001) as Idmoein ,N'موجودی نزد صندوق' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as IdTafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Moein_Box.disc ,Moein_Box.mon ,1 AS STATE ,Sanad_BOXTBOX.Disc AS AllDisc ,Sanad_BOXTBOX.D_date FROM Sanad_BOXTBOX INNER JOIN Moein_Box ON Sanad_BOXTBOX.IdSanadBes = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.id and StAuto=1 WHERE Sanad_BOXTBOX.id = " & id.ToString & " ) AS d ORDER BY STATE", DataSource)
            Ds.Clear()
            Dta.Fill(Ds, "BoxToBox")
            CountArrayToInsertGETPAY("BoxToBox")

            Dim Bed As Long = 0
            Dim Bes As Long = 0
            ' Uses the same shared counter and ItemAutoSanad as getPayMoney; FollowUpID and
            ' FollowUpDate are not assigned in this loop.
            For j = 0 To Ds.Tables("BoxToBox").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BoxToBox").Rows(j).Item("IdMoein")
                ' moeinName is the literal set in the query, so it is never empty here.
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("BoxToBox").Rows(j).Item("moeinName") Is Nothing, "", Ds.Tables("BoxToBox").Rows(j).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BoxToBox").Rows(j).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BoxToBox").Rows(j).Item("TafsilName")), "", Ds.Tables("BoxToBox").Rows(j).Item("TafsilName"))
                ' The query selects no reference, so every box line is stored with reference 0.
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("BoxToBox").Rows(j).Item("Disc") Is Nothing, "", Ds.Tables("BoxToBox").Rows(j).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BoxToBox").Rows(j).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BoxToBox").Rows(j).Item("State") = 1, 0, Ds.Tables("BoxToBox").Rows(j).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BoxToBox").Rows(j).Item("State") = 1, Ds.Tables("BoxToBox").Rows(j).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                Bed += If(Ds.Tables("BoxToBox").Rows(j).Item("State") = 1, 0, Ds.Tables("BoxToBox").Rows(j).Item("mon"))
                Bes += If(Ds.Tables("BoxToBox").Rows(j).Item("State") = 1, Ds.Tables("BoxToBox").Rows(j).Item("mon"), 0)
            Next
            ' The set balances only when both Moein_Box entries carry the same mon. For example,
            ' 1,000 out and 1,000 in saves, while 1,000 against 900 gives Bed 1,000 and Bes 900
            ' and the method exits.
            If Bed <> Bes Then Exit Sub
            If isPreview Then Exit Sub
            ' AllDisc here is Sanad_BOXTBOX.Disc taken from the debit row. IdUserAuto is not read
            ' in this method, so the value passed is whatever the field already holds.
            SaveManualsanad(0, Id_User, "", Ds.Tables("BoxToBox").Rows(0).Item("AllDisc"), Ds.Tables("BoxToBox").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "صندوق به صندوق", IdUserAuto)
        Catch ex As Exception
            ' As in getPayMoney, the error is reported and swallowed, so the caller cannot tell a
            ' failure from an unbalanced or preview exit.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetBoxToBox")
        End Try
    End Sub


End Class
