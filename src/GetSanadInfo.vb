' Turns one stored record into a balanced list of accounting articles and passes them to
' ManualSanad.SaveManualsanad. EditP reads a ListEditMoein record and GetQuery reads a
' Get_Pay_Sanad record. Each one reads the record's user, fills a single table of the shared
' DataSet from one UNION ALL query, and copies each row into ItemAutoSanad starting at the counter
' field. It then totals the debit and credit sides and saves only when they match and isPreview is
' False. Both methods share ConectionBank, Dta, Ds, counter and IdUserAuto, so calls must not
' overlap.
Imports System.Data.SqlClient

Partial Friend Class GetSanadInfo
    ''' <summary>
    ''' Write position in ItemAutoSanad. Each copied row goes to ItemAutoSanad(counter) and then
    ''' advances it by one. Neither method here sets it back, so the value it has on entry decides
    ''' where the new rows start.
    ''' </summary>
    Private counter As Integer
    ''' <summary>
    ''' Shared by both methods. Each one clears the whole set before filling its own table, so only
    ''' the rows of the latest record remain.
    ''' </summary>
    Public Ds As New DataSet
    ''' <summary>
    ''' Rebuilt on every call to EditP or GetQuery; the previous adapter is disposed first.
    ''' </summary>
    Dim Dta As New SqlDataAdapter
    ''' <summary>
    ''' When True, both methods fill ItemAutoSanad and return just before SaveManualsanad, so
    ''' nothing is written.
    ''' </summary>
    Public isPreview As Boolean

    ''' <summary>
    ''' Set from the iduser column of the source record at the start of each method and passed as
    ''' the last argument to SaveManualsanad.
    ''' </summary>
    Public IdUserAuto As Long
    Public LocalTypeSanadName As String = ""
    Private KalaEndFeList As New Dictionary(Of Long, Double)

    ''' <summary>
    ''' بررسی اینکه این سند آیا قبلا انجام شده است یا خیر
    ''' با توجه ت فیلد
    ''' listsanaddouble
    '''  turning
    '''  SanadType
    '''  Active=1
    ''' </summary>
    ''' <param name="Id">شناسه سند مثلا شناسه  100.dbo.Get_Pay_Sanad</param>
    ''' <param name="TypeSanad">نوع سند مثلا '100'</param>
    ''' <returns>تعداد سند شامل یک عدد عدد مطلوب است تعداد بیشتر از یک عدد یعنی تکراری و عامل
    '''  ایجاس کننده دوبارگی</returns>
    ''' 
    Private Function ExistsThisSanad(Id As Integer, TypeSanad As String)
        ' Starts at 1, and the Catch also returns 1, so a failed lookup gives the same result as
        ' exactly one matching entry.
        Dim CountSanad As Double = 1

        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            ' TypeSanad and Id are pasted into the SQL text as they are, so TypeSanad must already
            ' be valid SQL, such as 100 or '100'. COUNT never yields NULL, so the result is 0 or
            ' more.
            Using CheckExistsSanad = New SqlCommand("select isnull(count(id),0) as CountThisAutoSanad from listsanaddouble where SanadType=" & TypeSanad & " and turning=" & Id & " and active=1", ConectionBank)
                ' ExecuteScalar gives the count as an Integer object. Here it widens to Double,
                ' and since the function declares no return type it is returned as Object.
                CountSanad = CheckExistsSanad.ExecuteScalar
            End Using
            ' The connection is closed again on both the normal and the failing path, so each call
            ' leaves it closed.
            If (Not ConectionBank.State = ConnectionState.Closed) Then ConectionBank.Close()
            Return CountSanad
        Catch ex As Exception
            If (Not ConectionBank.State = ConnectionState.Closed) Then ConectionBank.Close()
            Return 1
        End Try
    End Function

#Region "Sanad Detail"
    ''' <summary>
    ''' Builds articles for one ListEditMoein record: its person rows plus the income or charge row
    ''' it refers to. It then saves them as a voucher of kind StateSanad linked to IdSanad.
    ''' </summary>
    Friend Sub EditP(IdSanad As Long, StateSanad As String)
        Try
            ' Releases the adapter from the previous call before a new one is assigned below.
            Dta.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Using Sql_com = New SqlCommand("select iduser from ListEditMoein where Id=" & IdSanad, ConectionBank)
                ' ExecuteScalar gives Nothing when no row matches, which becomes 0 here. A NULL
                ' iduser throws, and the Catch reports it and ends the call without saving.
                IdUserAuto = Sql_com.ExecuteScalar
            End Using
            If (Not ConectionBank.State = ConnectionState.Closed) Then ConectionBank.Close()

            ' Three UNION ALL branches, all keyed on @id. Person rows put emon in Bes when
            ' idscharge > 0, else in Bed. Income rows put the whole mon in Bes, and charge rows
            ' put it in Bed. DISTINCT removes the copies that the ListEditPMoein join creates, one
            ' per person. Each branch needs a Define_FloatingCoding entry with stauto 0, 10 or 8,
            ' or the inner join drops the row. Example: idscharge 0, two people with emon 500
            ' each, mon 1000 gives Bed 500 + 500 and Bes 1000.
            Dta = New SqlClient.SqlDataAdapter("DECLARE @Id AS BIGINT " &
"SET @id =" & IdSanad & " " &
"SELECT '' as NameMoein " &
" ,nam as NameTafsil" &
" ,'' as idmoein" &
" ,idtafsil" &
" ,refrence" &
" ,bed " &
" ,bes" &
" ,d_date" &
" ,disc" &
" ,alldisc " &
"FROM ( " &
" SELECT idp" &
" ,Bed = ( CASE WHEN idscharge > 0 THEN 0 ELSE emon END )" &
" ,Bes = ( CASE WHEN idscharge > 0 THEN emon ELSE 0 END )" &
" ,ListEditMoein.d_date" &
" ,0 as refrence" &
" ,Define_FloatingCoding.FloatingCoding as IdTafsil" &
" ,idscharge" &
" ,idsdaramad" &
" ,ListEditMoein.Disc" &
" ,ListEditMoein.Disc AS alldisc" &
" ,Define_People.Nam" &
" FROM ListEditMoein" &
" INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id" &
" INNER JOIN Define_People ON define_people.id = ListEditPMoein.idp" &
" inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 " &
" WHERE ListEditMoein.id = @id" &
" ) AS d" &
" UNION ALL " &
"SELECT '' as NameMoein " &
" ,nam AS NameTafsil" &
" ,'' as idmoein" &
" ,idtafsil" &
" ,refrence" &
" ,bed" &
" ,bes" &
" ,d_date" &
" ,disc" &
" ,alldisc " &
"FROM ( " &
" SELECT DISTINCT Define_FloatingCoding.FloatingCoding as IdTafsil" &
" ,0 as refrence" &
" ,bed = 0" &
" ,bes = ListEditMoein.mon" &
" ,ListEditMoein.d_date" &
" ,idscharge" &
" ,idsdaramad" &
" ,get_daramad.alldisc AS disc" &
" ,ListEditMoein.Disc AS alldisc" &
" ,define_daramad.nam" &
" FROM ListEditMoein" &
" INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id" &
" INNER JOIN get_daramad ON get_daramad.id = ListEditMoein.idsdaramad" &
" INNER JOIN define_daramad ON define_daramad.id = get_daramad.iddaramad" &
" inner join Define_FloatingCoding on define_daramad.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=10 " &
" WHERE ListEditMoein.id = @id" &
" ) AS d" &
" UNION ALL" &
" SELECT '' AS NameMoein" &
" ,nam as NameTafsil" &
" ,'' as idmoein" &
" ,idtafsil" &
" ,refrence" &
" ,bed" &
" ,bes" &
" ,d_date" &
" ,disc" &
" ,alldisc " &
"FROM ( " &
" SELECT DISTINCT Define_FloatingCoding.FloatingCoding as IdTafsil" &
" ,0 as refrence" &
" ,bed = ListEditMoein.mon" &
" ,bes = 0" &
" ,ListEditMoein.d_date" &
" ,idscharge" &
" ,idsdaramad" &
" ,listothercharge.Disc" &
" ,ListEditMoein.Disc AS alldisc" &
" ,define_charge.nam" &
" FROM ListEditMoein" &
" INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id" &
" INNER JOIN listothercharge ON listothercharge.id = ListEditMoein.idscharge" &
" INNER JOIN kalaothercharge ON kalaothercharge.idsanad = listothercharge.id" &
" INNER JOIN define_charge ON define_charge.id = kalaothercharge.idcharge" &
" inner join Define_FloatingCoding on define_charge.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=8 " &
" WHERE ListEditMoein.id = @id" &
" ) AS d", DataSource)


            ' Clearing first makes Fill add only this record's rows to EditPeople, not add them to
            ' an earlier call's rows.
            Ds.Clear()
            Dta.Fill(Ds, "EditPeople")

            ' The loop below writes ItemAutoSanad(counter) once per row, so ItemAutoSanad must
            ' have room for that many entries from counter onward.
            CountArrayToInsertGETPAY("EditPeople")
            ' E and S are Long, so each amount is converted to Long before it is added. Fractional
            ' amounts are rounded before the totals are compared.
            Dim E As Long = 0
            Dim S As Long = 0

            For J = 0 To Ds.Tables("EditPeople").Rows.Count - 1

                ItemAutoSanad(counter).IdMoein = Ds.Tables("EditPeople").Rows(J).Item("IdMoein")
                ' The query always returns '' for NameMoein, so MoeinName is empty for every
                ' article built here.
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("EditPeople").Rows(J).Item("NameMoein") Is Nothing, "", Ds.Tables("EditPeople").Rows(J).Item("NameMoein"))

                ItemAutoSanad(counter).IdTafsil = Ds.Tables("EditPeople").Rows(J).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("EditPeople").Rows(J).Item("NameTafsil")), "", Ds.Tables("EditPeople").Rows(J).Item("NameTafsil"))

                ItemAutoSanad(counter).Refrence = Ds.Tables("EditPeople").Rows(J).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("EditPeople").Rows(J).Item("Disc")), "", Ds.Tables("EditPeople").Rows(J).Item("Disc"))

                ' State 0 marks a debit article and 1 a credit. A row whose bed is 0 counts as
                ' credit even when bes is also 0.
                ItemAutoSanad(counter).State = If(Ds.Tables("EditPeople").Rows(J).Item("bed") > 0, 0, 1)
                ItemAutoSanad(counter).Bed = Ds.Tables("EditPeople").Rows(J).Item("bed")
                ItemAutoSanad(counter).Bes = Ds.Tables("EditPeople").Rows(J).Item("bes")
                ItemAutoSanad(counter).idchk = 0

                counter += 1
                E += Ds.Tables("EditPeople").Rows(J).Item("bed")
                S += Ds.Tables("EditPeople").Rows(J).Item("bes")


            Next


            ' Only a balanced voucher is saved. An unbalanced one returns with nothing reported,
            ' and its rows stay in ItemAutoSanad. With no rows both totals are 0, so this branch
            ' is taken: a preview returns, otherwise Rows(0) throws and the Catch reports it and
            ' ends the call without saving.
            If E = S Then
                If isPreview Then Return
                ' Header text and date come from row 0. Every branch copies the same ListEditMoein
                ' Disc and d_date into alldisc and d_date, so any row would give the same values.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("EditPeople").Rows(0).Item("AllDisc"), Ds.Tables("EditPeople").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "اصلاحیه طرف حساب", IdUserAuto)
                Return
            End If

        Catch ex As Exception
            ' Any failure, including a failed save, is logged with the method name and stack trace
            ' and is not rethrown, so the caller sees a normal return.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "EditP")
        End Try
    End Sub

    ''' <summary>
    ''' Builds articles for one Get_Pay_Sanad record. Box, bank, optional transfer banks, discount
    ''' and active cheques each give rows, and one person row is the counterpart. It then saves them
    ''' under StateSanad linked to IdSanad.
    ''' </summary>
    Friend Sub GetQuery(IdSanad As Long, StateSanad As String)
        ' The kind-1 reference picks the Define_Coding row for the discount article and kind 2 the
        ' one for cheque articles; 0 falls back to the fixed codes. When the result is nonzero
        ' GetDefaultRefrence runs twice. These lines sit outside the Try, so their exceptions
        ' reach the caller.
        Dim refrenceGet As Long = If(GetDefaultRefrence(StateSanad, 1) = 0, 602003, GetDefaultRefrence(StateSanad, 1))
        Dim refrenceGetCheck As Long = If(GetDefaultRefrence(StateSanad, 2) = 0, 103002, GetDefaultRefrence(StateSanad, 2))
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            ' As in EditP, no matching record makes IdUserAuto 0.
            Using Sql_com = New SqlCommand("select iduser from Get_Pay_Sanad where id=" & IdSanad, ConectionBank)
                IdUserAuto = Sql_com.ExecuteScalar
            End Using
            If (Not ConectionBank.State = ConnectionState.Closed) Then ConectionBank.Close()

            Dta.Dispose()

            ' SQL fragment placed inside the box and bank branches. It looks up the group code of
            ' the row's StAuto/AutoId in Define_FloatingCoding, then counts
            ' Define_FloatingMoeinRelation rows with that CenterCode. If there is more than one it
            ' yields 0; otherwise it yields the single RelatedMoeinRefrence, or NULL when there is
            ' none. The outer CASE turns 0 or NULL into ''. Example: a bank whose group maps to
            ' two moein references ends up with IdMoein ''.
            Dim CenterCoeLocal = "(case when (	select count(*)  from Define_FloatingMoeinRelation  where CenterCode=(select floatgroupcode from Define_FloatingCoding where StAuto=list.StAuto and AutoId=list.AutoId ) )>1 then 0 else ((	select RelatedMoeinRefrence  from Define_FloatingMoeinRelation  where CenterCode=(select floatgroupcode from Define_FloatingCoding where StAuto=list.StAuto and AutoId=list.AutoId ) ) ) end) "
            Dim StrHavalehAddLocal As String = " "
            ' When MultiHavaleh is True this adds one bank row for each havaleh_Id entry linked to
            ' the record, on top of the single IdBankMoein bank row; otherwise it adds only a
            ' space.
            StrHavalehAddLocal = If(MultiHavaleh, " UNION ALL " +
                    "select id ,GetDate ,nam ,IdTafsil ," & CenterCoeLocal & " as dMoein ,refrence ,disc ,mon ,STATE ,AllDisc ,D_date from(SELECT 0 AS ID" +
                    " ,'' AS GetDate" +
                    " ,Define_Bank.n_bank AS Nam" +
                    " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" +
                    " ,0 AS IdMoein" +
                    " ,0 AS refrence" +
                    " ,Moein_Bank.disc" +
                    " ,Moein_Bank.mon " +
                    " ,0 AS STATE" +
                    " ,Get_Pay_Sanad.AllDisc" +
                    " ,Get_Pay_Sanad.D_date" +
                    " ,AutoId" +
                    " ,stauto" +
                    " FROM Get_Pay_Sanad" +
                    " INNER JOIN havaleh_Id ON havaleh_Id.IdsanadRelation = Get_Pay_Sanad.Id" +
                    " INNER JOIN Moein_Bank ON havaleh_Id.IdMoeinBank = Moein_Bank.ID" +
                    " INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID" +
                    " INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 2" +
                    " WHERE Get_Pay_Sanad.id=" & IdSanad & " ) As List " _
                    , " ")

            ' First half: a discount row (only when Discount > 0) and one row per active type-12
            ' cheque, taken only when MonPayChk or MonSellChk is positive. Their moein name comes
            ' from Define_Coding by group, kol and moein with IdTafsil 0. Second half: the person
            ' row, box row and bank rows, named through Define_Coding.refrence. UNION ALL takes
            ' column names from its first branch, so the dMoein alias ends up as IdMoein.
            Dta = New SqlClient.SqlDataAdapter("SELECT" +
                                               " ( CASE WHEN IdMoein = 0 OR IdMoein IS NULL THEN '' ELSE IdMoein END ) AS IdMoein" +
                                                " ,( CASE WHEN IdMoein = 0 OR IdMoein IS NULL THEN '' ELSE ( SELECT TOP 1 Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) END ) AS moeinName" +
                                                " ,d.refrence" +
                                                " ,d.IdTafsil" +
                                                " ,'' AS TafsilName" +
                                                " ,d.disc" +
                                                " ,d.mon" +
                                                " ,d.STATE" +
                                                " ,AllDisc" +
                                                " ,D_date" +
                                                " ,Id" +
                                                " ,GetDate" +
                                                " FROM (" +
                                                " SELECT 0 AS ID" +
                                                " ,'' AS GetDate" +
                                                " ,Define_Coding.Idmoein" +
                                                " ,Define_Coding.Nam" +
                                                " ,define_coding.IdTafsil" +
                                                " ,Define_Coding.refrence" +
                                                " ,Get_Pay_Sanad.AllDisc AS disc" +
                                                " ,(Get_Pay_Sanad.Discount) AS mon" +
                                                " ,Idgroup" +
                                                " ,idKol" +
                                                " ,0 AS STATE" +
                                                " ,Get_Pay_Sanad.AllDisc AS AllDisc" +
                                                " ,Get_Pay_Sanad.D_date" +
                                                " FROM Get_Pay_Sanad" +
                                                " INNER JOIN Define_Coding ON Define_Coding.refrence = " & refrenceGet & " AND Get_Pay_Sanad.Discount > 0" +
                                                " WHERE Get_Pay_Sanad.Id = " & IdSanad &
                                                " UNION ALL" +
                                                " SELECT Chk_Get_Pay.ID" +
                                                " ,Chk_Get_Pay.GetDate" +
                                                " ,Define_Coding.Idmoein" +
                                                " ,Define_Coding.Nam" +
                                                " ,define_coding.IdTafsil" +
                                                " ,Define_Coding.refrence" +
                                                " ,CONCAT (" +
                                                " Chk_Get_Pay.Disc" +
                                                " ,' '" +
                                                " ,Get_Pay_Sanad.DiscChk" +
                                                " ) AS disc" +
                                                " ,Chk_Get_Pay.MoneyChk" +
                                                " ,define_coding.Idgroup" +
                                                " ,idKol" +
                                                " ,0 AS STATE" +
                                                " ,Get_Pay_Sanad.AllDisc" +
                                                " ,Get_Pay_Sanad.D_date" +
                                                " FROM Get_Pay_Sanad" +
                                                " INNER JOIN Chk_Get_Pay ON Get_Pay_Sanad.Id = Chk_Get_Pay.number_Type" +
                                                " INNER JOIN Define_Coding ON Define_Coding.refrence = " & refrenceGetCheck &
                                                " WHERE Get_Pay_Sanad.id = " & IdSanad &
                                                " AND Chk_Get_Pay.Activ = 1" +
                                                " AND (Get_Pay_Sanad.MonPayChk > 0 OR Get_Pay_Sanad.MonSellChk > 0)" +
                                                " AND Type = 12" +
                                                " ) AS d" +
                                                " UNION ALL" +
                                                " SELECT ( CASE WHEN IdMoein = 0 OR IdMoein IS NULL THEN '' ELSE IdMoein END ) AS IdMoein" +
                                                " ,( CASE WHEN IdMoein = 0 OR IdMoein IS NULL THEN '' ELSE ( SELECT TOP 1 Nam FROM Define_Coding WHERE refrence = d.IdMoein ) END ) AS moeinName" +
                                                " ,refrence" +
                                                " ,d.IdTafsil" +
                                                " ,Nam AS tafsilname" +
                                                " ,d.disc" +
                                                " ,d.mon" +
                                                " ,d.STATE" +
                                                " ,AllDisc" +
                                                " ,D_date" +
                                                " ,Id" +
                                                " ,GetDate" +
                                                "" +
                                                " FROM (" +
                                                " SELECT 0 AS ID" +
                                                " ,'' AS GetDate" +
                                                " ,Define_People.Nam" +
                                                " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" +
                                                " ,Get_Pay_Sanad.PeopleMoeinRef AS IdMoein" +
                                                " ,0 AS refrence" +
                                                " ,Get_Pay_Sanad.AllDisc AS disc" +
                                                " ,(Cash + MonHavaleh + Discount + MonPayChk) AS mon" +
                                                " ,abs(Get_Pay_Sanad.STATE-1) AS STATE" +
                                                " ,Get_Pay_Sanad.AllDisc" +
                                                " ,Get_Pay_Sanad.D_date" +
                                                " FROM Get_Pay_Sanad" +
                                                " INNER JOIN Define_People ON Get_Pay_Sanad.Idname = Define_People.ID" +
                                                " INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0" +
                                                " WHERE Get_Pay_Sanad.id = " & IdSanad &
                                                " UNION ALL " +
                                                "select id ,GetDate ,nam ,IdTafsil ," & CenterCoeLocal & " as dMoein ,refrence ,disc ,mon ,STATE ,AllDisc ,D_date from(SELECT 0 AS ID" +
                                                " ,'' AS GetDate" +
                                                " ,Define_Box.Nam" +
                                                " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" +
                                                " ,0 AS IdMoein" +
                                                " ,0 AS refrence" +
                                                " ,Moein_Box.disc" +
                                                " ,Moein_Box.mon " +
                                                " ,0 AS STATE" +
                                                " ,Get_Pay_Sanad.AllDisc" +
                                                " ,Get_Pay_Sanad.D_date" +
                                                " ,AutoId" +
                                                " ,stauto" +
                                                " FROM Get_Pay_Sanad" +
                                                " INNER JOIN Moein_Box ON Get_Pay_Sanad.IdBoxMoein = Moein_Box.ID" +
                                                " INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID" +
                                                " INNER JOIN Define_FloatingCoding ON Define_Box.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 1" +
                                                " WHERE Get_Pay_Sanad.id = " & IdSanad &
                                                ") As List " +
                                                "UNION ALL " +
                                                "select id ,GetDate ,nam ,IdTafsil ," & CenterCoeLocal & " as dMoein ,refrence ,disc ,mon ,STATE ,AllDisc ,D_date from(SELECT 0 AS ID" +
                                                " ,'' AS GetDate" +
                                                " ,Define_Bank.n_bank AS Nam" +
                                                " ,Define_FloatingCoding.FloatingCoding AS IdTafsil" +
                                                " ,0 AS IdMoein" +
                                                " ,0 AS refrence" +
                                                " ,Moein_Bank.disc" +
                                                " ,Moein_Bank.mon " +
                                                " ,0 AS STATE" +
                                                " ,Get_Pay_Sanad.AllDisc" +
                                                " ,Get_Pay_Sanad.D_date" +
                                                " ,AutoId" +
                                                " ,stauto" +
                                                " FROM Get_Pay_Sanad" +
                                                " INNER JOIN Moein_Bank ON Get_Pay_Sanad.IdBankMoein = Moein_Bank.ID" +
                                                " INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID" +
                                                " INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 2" +
                                                " WHERE Get_Pay_Sanad.id = " & IdSanad &
                                                ") As List" & StrHavalehAddLocal +
                                                " ) AS d", DataSource)

            ' Same clear-then-fill step as in EditP, into the getMoney table.
            Ds.Clear()
            Dta.Fill(Ds, "getMoney")

            CountArrayToInsertGETPAY("getMoney")
            Dim E As Long = 0
            Dim S As Long = 0
            ' Rows are copied in query order, so discount and cheque articles come first, then the
            ' person, box and bank articles.
            For J = 0 To Ds.Tables("getMoney").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("getMoney").Rows(J).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("getMoney").Rows(J).Item("moeinName")), "", Ds.Tables("getMoney").Rows(J).Item("moeinName"))

                ItemAutoSanad(counter).IdTafsil = Ds.Tables("getMoney").Rows(J).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("getMoney").Rows(J).Item("TafsilName")), "", Ds.Tables("getMoney").Rows(J).Item("TafsilName"))

                ItemAutoSanad(counter).Refrence = Ds.Tables("getMoney").Rows(J).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("getMoney").Rows(J).Item("Disc")), "", Ds.Tables("getMoney").Rows(J).Item("Disc"))
                ' Rows from the discount, cheque, box and bank branches have STATE 0 and go to
                ' Bed. The person row has abs(Get_Pay_Sanad.STATE-1): STATE 0 becomes 1 and goes
                ' to Bes.
                ItemAutoSanad(counter).State = Ds.Tables("getMoney").Rows(J).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("getMoney").Rows(J).Item("State") = 1, 0, Ds.Tables("getMoney").Rows(J).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("getMoney").Rows(J).Item("State") = 1, Ds.Tables("getMoney").Rows(J).Item("mon"), 0)

                ' Cheque rows carry the Chk_Get_Pay id and GetDate here; every other row has 0 and
                ' ''.
                ItemAutoSanad(counter).FollowUpID = Ds.Tables("getMoney").Rows(J).Item("ID")
                ItemAutoSanad(counter).FollowUpDate = Ds.Tables("getMoney").Rows(J).Item("GetDate")
                ItemAutoSanad(counter).FloatTafsilRef = Ds.Tables("getMoney").Rows(J).Item("IdTafsil")
                ItemAutoSanad(counter).FloatMoeinRef = Ds.Tables("getMoney").Rows(J).Item("Idmoein")
                ItemAutoSanad(counter).FloatTafsilName = Ds.Tables("getMoney").Rows(J).Item("TafsilName")
                ItemAutoSanad(counter).FloatMoeinName = Ds.Tables("getMoney").Rows(J).Item("moeinname")
                ItemAutoSanad(counter).idchk = 0

                counter += 1
                ' Example with record STATE 0, Cash 700 in the box and Discount 300. The person
                ' row gets mon 700 + 0 + 300 + 0 = 1000 on the credit side. Box 700 and discount
                ' 300 add up to a debit of 1000, so E = S = 1000 and the record is saved.
                E += If(Ds.Tables("getMoney").Rows(J).Item("State") = 1, 0, Ds.Tables("getMoney").Rows(J).Item("mon"))
                S += If(Ds.Tables("getMoney").Rows(J).Item("State") = 1, Ds.Tables("getMoney").Rows(J).Item("mon"), 0)

            Next
            ' As in EditP, an unbalanced result returns without a report and leaves its rows in
            ' ItemAutoSanad.
            If E = S Then
                If isPreview Then Return
                ' Header text and date come from row 0. Every branch carries Get_Pay_Sanad.AllDisc
                ' and D_date, so any row would give the same values.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("getMoney").Rows(0).Item("AllDisc"), Ds.Tables("getMoney").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "دریافت از طرف حساب", IdUserAuto)
                Return

            End If
        Catch ex As Exception
            ' Failures inside the Try, including a failed save, are logged with the method name
            ' and stack trace and are not rethrown.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "GetQuery")
        End Try

    End Sub
#End Region
End Class
