' Builds balanced sets of ItemAutoSanad entries from accounting tables and passes them to
' ManualSanad.SaveManualsanad. Each of the three routines disposes and recreates the shared Dta
' adapter, clears the shared Ds dataset and fills one named table with a UNION ALL query keyed by
' the given id. It then copies every row into ItemAutoSanad from the class-level counter onward
' while summing the Bed and Bes amounts. The save is called only when the two sums are equal and
' isPreview is False. getDaramad also reads IdUserAuto over ConectionBank first, a value the other
' two routines only pass along.
Imports System.Data.SqlClient

Partial Class GetSanadInfo


    ''' <summary>
    ''' Reads the Get_Daramad row with the given id and its linked Moein_Box, Moein_Bank and
    ''' Moein_people entries, and saves them as one document when they balance. Unlike getDaramad it
    ''' does not load IdUserAuto, so it saves with whatever value that field already holds.
    ''' </summary>
    Private Sub NewgetDaramad(ByVal id As Integer, ByVal typeSanad As String)

        Try
            ' Releases the adapter left by the previous call before replacing it, so Dta must
            ' already hold an adapter here; otherwise the call throws into the Catch.
            Dta.Dispose()
            ' Four UNION ALL branches, each filtered to the same Get_Daramad id. The first yields
            ' the STATE 1 row whose mon is Cash + MonHavaleh + Lend, and the other three yield
            ' STATE 0 rows from Moein_Box, Moein_Bank and Moein_people. Because those three use
            ' INNER JOINs, a branch adds nothing when its link column (IdBoxMoein, IdBankMoein,
            ' IdSanadLend) matches no row. Each branch fixes its own IdMoein value and takes
            ' IdTafsil and TafsilName through a LEFT JOIN on a different StAuto code (10, 1, 2,
            ' 0). ORDER BY STATE puts the STATE 0 rows before the STATE 1 row.
            Dta = New SqlDataAdapter("SELECT d.Idmoein " _
                                      & ",moeinName " _
                                      & ",d.IdTafsil " _
                                      & ",TafsilName " _
                                      & ",d.disc " _
                                      & ",d.mon " _
                                      & ",d.STATE " _
                                      & ",AllDisc " _
                                      & ",D_date " _
                                      & "FROM ( SELECT (603002) as IdMoein " _
                                      & ",N'سایر درآمدها و هزینه های عملیاتی ' as Moeinname " _
                                      & ",Define_Coding.Nam " _
                                      & ",define_floatingcoding.FloatingCoding as Idtafsil " _
                                      & ",define_floatingcoding.tafsilname as tafsilname " _
                                      & ",Get_Daramad.AllDisc AS disc " _
                                      & ",(Cash + MonHavaleh + Lend) AS mon " _
                                      & ",1 AS STATE " _
                                      & ",Get_Daramad.AllDisc " _
                                      & ",Get_Daramad.D_date FROM Get_Daramad " _
                                      & "INNER JOIN Define_Daramad ON Get_Daramad.IdDaramad = Define_Daramad.ID " _
                                      & "INNER JOIN Define_Coding ON Define_Daramad.refrence = Define_Coding.refrence " _
                                      & "Left join define_floatingcoding on define_floatingcoding.AutoId=Define_Daramad.ID and StAuto=10 " _
                                      & "WHERE Get_Daramad.id = " & id.ToString() _
                                      & " UNION ALL " _
                                      & "SELECT (101001) as IdMoein " _
                                      & ",N'موجودی نزد صندوق' as Moeinname " _
                                      & ",Define_Coding.Nam " _
                                      & ",define_floatingcoding.FloatingCoding as Idtafsil " _
                                      & ",define_floatingcoding.tafsilname as tafsilname " _
                                      & ",Moein_Box.disc " _
                                      & ",Moein_Box.mon " _
                                      & ",0 AS STATE " _
                                      & ",Get_Daramad.AllDisc " _
                                      & ",Get_Daramad.D_date " _
                                      & "FROM Get_Daramad " _
                                      & "INNER JOIN Moein_Box ON Get_Daramad.IdBoxMoein = Moein_Box.ID " _
                                      & "INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID " _
                                      & "INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence " _
                                      & "Left join define_floatingcoding on define_floatingcoding.AutoId=Define_Box.ID and StAuto=1 " _
                                      & "WHERE Get_Daramad.id = " & id.ToString() _
                                      & " UNION ALL " _
                                      & "SELECT (101002) as IdMoein " _
                                      & ",N'موجودی نزد بانک ها' as Moeinname " _
                                      & ",Define_Coding.Nam " _
                                      & ",define_floatingcoding.FloatingCoding as Idtafsil " _
                                      & ",define_floatingcoding.tafsilname as tafsilname " _
                                      & ",Moein_Bank.disc " _
                                      & ",Moein_Bank.mon " _
                                      & ",0 AS STATE " _
                                      & ",Get_Daramad.AllDisc " _
                                      & ",Get_Daramad.D_date " _
                                      & "FROM Get_Daramad " _
                                      & "INNER JOIN Moein_Bank ON Get_Daramad.IdBankMoein = Moein_Bank.ID " _
                                      & "INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID " _
                                      & "INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence " _
                                      & "Left join define_floatingcoding on define_floatingcoding.AutoId=Define_Bank.ID and StAuto=2 " _
                                      & "WHERE Get_Daramad.id = " & id.ToString() _
                                      & " UNION ALL " _
                                      & "SELECT (104001) as IdMoein " _
                                      & ",N'حسابهای دریافتنی ازمشتریان ' as Moeinname " _
                                      & ",Define_Coding.Nam " _
                                      & ",define_floatingcoding.FloatingCoding as Idtafsil " _
                                      & ",define_floatingcoding.tafsilname as tafsilname " _
                                      & ",Moein_people.disc " _
                                      & ",Moein_people.mon " _
                                      & ",0 AS STATE " _
                                      & ",Get_Daramad.AllDisc " _
                                      & ",Get_Daramad.D_date " _
                                      & "FROM Get_Daramad " _
                                      & "INNER JOIN Moein_people ON Get_Daramad.IdSanadLend = Moein_people.ID " _
                                      & "INNER JOIN Define_people ON Moein_people.IDpeople = Define_people.ID " _
                                      & "INNER JOIN Define_Coding ON Define_people.refrence = Define_Coding.refrence " _
                                      & "Left join define_floatingcoding on define_floatingcoding.AutoId=Define_people.ID and StAuto=0 " _
                                      & "WHERE Get_Daramad.id = " & id.ToString() _
                                      & " ) " _
                                      & "AS d ORDER BY STATE", DataSource)

            ' Ds is shared across routines, so clearing it first makes Fill start from an empty
            ' "Daramad" table instead of adding to rows left by an earlier call.
            Ds.Clear()
            Dta.Fill(Ds, "Daramad")

            ' Called with the table name before any ItemAutoSanad slot is written. The loop below
            ' then writes from the current counter onward.
            CountArrayToInsertGETPAY("Daramad")
            ' Running totals of the Bed and Bes amounts, compared before saving.
            Dim kolbed As Int64 = 0
            Dim kolbes As Int64 = 0


            ' Each result row becomes one ItemAutoSanad entry at index counter, a class-level
            ' field that this loop advances and this routine never resets.
            For i = 0 To Ds.Tables("Daramad").Rows.Count - 1


                ItemAutoSanad(counter).IdMoein = Ds.Tables("Daramad").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("Daramad").Rows(i)("moeinName")), "", Ds.Tables("Daramad").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("Daramad").Rows(i)("IdTafsil")
                ' A NULL name, for example when the floating-coding LEFT JOIN finds no match,
                ' becomes an empty string.
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("Daramad").Rows(i)("TafsilName")), "", Ds.Tables("Daramad").Rows(i)("TafsilName"))

                ' This query does not select Refrence, so every entry gets 0 here, whereas
                ' getDaramad copies it from Define_Coding.
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("Daramad").Rows(i)("Disc") Is Nothing, "", Ds.Tables("Daramad").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("Daramad").Rows(i)("State")
                ' STATE decides the side. The STATE 1 row puts mon in Bes and 0 in Bed, and STATE
                ' 0 rows do the reverse. Example: a total of 500 settled as 300 through Moein_Box
                ' and 200 through Moein_Bank gives Bed entries of 300 and 200 and a Bes entry of
                ' 500.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("Daramad").Rows(i)("State") = 1, 0, Ds.Tables("Daramad").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("Daramad").Rows(i)("State") = 1, Ds.Tables("Daramad").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0

                counter += 1
                ' Uses the same STATE test as Bed and Bes above, so the totals match the amounts
                ' written into the entries.
                kolbed += If(Ds.Tables("Daramad").Rows(i)("State") = 1, 0, Ds.Tables("Daramad").Rows(i)("mon"))
                kolbes += If(Ds.Tables("Daramad").Rows(i)("State") = 1, Ds.Tables("Daramad").Rows(i)("mon"), 0)
            Next

            ' In the example above, kolbed = 300 + 200 = 500 and kolbes = 500, so the document is
            ' saved. A mismatch skips the save without any message and leaves the entries in
            ' ItemAutoSanad. With no rows at all, both totals are 0, the test passes, and the
            ' Rows(0) access below throws into the Catch.
            If kolbed = kolbes Then
                ' Preview mode stops once the entries and totals are built, so nothing is written
                ' to the database.
                If isPreview Then
                    Return
                End If

                ' The header description and date come from the first row. Every branch selects
                ' the same AllDisc and D_date of this Get_Daramad record, so any row would give
                ' the same values. typeSanad and id are passed through unchanged with the current
                ' IdUserAuto.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("Daramad").Rows(0)("AllDisc"), Ds.Tables("Daramad").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "درآمد", IdUserAuto)
            End If

        Catch ex As Exception
            ' Any failure in the query, a conversion or the save is reported with its message and
            ' stack trace. The routine then returns normally, so callers see no exception.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetDaramad")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as NewgetDaramad, but IdMoein, IdTafsil, Refrence and both names come from
    ''' Define_Coding instead of fixed values and define_floatingcoding. It also loads IdUserAuto
    ''' from the Get_Daramad row before querying.
    ''' </summary>
    Friend Sub getDaramad(ByVal id As Integer, ByVal typeSanad As String)

        Try


            ' The connection is opened only if it is not already open, and it is closed right
            ' after the scalar read. The adapter below is given DataSource instead of this
            ' connection.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            ' ExecuteScalar returns the iduser of the first matching row. It is stored in the
            ' shared IdUserAuto field, which SaveManualsanad receives at the end.
            Using kol As New SqlClient.SqlCommand("select iduser from Get_Daramad where Id=" & id, ConectionBank)
                IdUserAuto = kol.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            Dta.Dispose()
            ' The same four-branch UNION ALL as NewgetDaramad, without the floating-coding joins.
            ' The inner rows carry Idgroup and idKol so the outer SELECT can look up moeinName as
            ' the Define_Coding row with the same group, kol and moein and IdTafsil 0. TafsilName
            ' is the row that also matches IdTafsil. When no such row exists the subquery yields
            ' NULL, which the loop turns into an empty string.
            Dta = New SqlClient.SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName," & vbCrLf &
                                  "       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName," & vbCrLf &
                                  vbTab & "   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from " & vbCrLf &
                                  "       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Get_Daramad.AllDisc as disc,(Cash+MonHavaleh+Lend) as mon,Idgroup,idKol,1 as State,Get_Daramad.AllDisc,Get_Daramad.D_date FROM Get_Daramad " & vbCrLf &
                                  "       inner join Define_Daramad on Get_Daramad.IdDaramad=Define_Daramad.ID  " & vbCrLf &
                                  "       inner join Define_Coding on Define_Daramad.refrence=Define_Coding.refrence where Get_Daramad.id=" & id.ToString & vbCrLf &
                                  "       union all" & vbCrLf &
                                  "       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,0 as State,Get_Daramad.AllDisc,Get_Daramad.D_date FROM Get_Daramad " & vbCrLf &
                                  "       inner join Moein_Box on Get_Daramad.IdBoxMoein=Moein_Box.ID  " & vbCrLf &
                                  "       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  " & vbCrLf &
                                  "       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Get_Daramad.id=" & id.ToString & vbCrLf &
                                  "       union all" & vbCrLf &
                                  "       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,0 as State,Get_Daramad.AllDisc,Get_Daramad.D_date FROM Get_Daramad " & vbCrLf &
                                  "       inner join Moein_Bank on Get_Daramad.IdBankMoein=Moein_Bank.ID  " & vbCrLf &
                                  "       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  " & vbCrLf &
                                  "       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Get_Daramad.id=" & id.ToString & vbCrLf &
                                  "       union all " & vbCrLf &
                                  "       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_people.disc,Moein_people.mon,define_coding.Idgroup,idKol,0 as State,Get_Daramad.AllDisc,Get_Daramad.D_date FROM Get_Daramad " & vbCrLf &
                                  "       inner join Moein_people on Get_Daramad.IdSanadLend =Moein_people.ID  " & vbCrLf &
                                  "       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  " & vbCrLf &
                                  "       inner join Define_Coding on Define_people.refrence=Define_Coding.refrence where Get_Daramad.id=" & id.ToString & ") as d order by State", DataSource)

            Ds.Clear()
            Dta.Fill(Ds, "Daramad")

            CountArrayToInsertGETPAY("Daramad")
            Dim kolbed As Int64 = 0
            Dim kolbes As Int64 = 0


            For i = 0 To Ds.Tables("Daramad").Rows.Count - 1


                ItemAutoSanad(counter).IdMoein = Ds.Tables("Daramad").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("Daramad").Rows(i)("moeinName")), "", Ds.Tables("Daramad").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("Daramad").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("Daramad").Rows(i)("TafsilName")), "", Ds.Tables("Daramad").Rows(i)("TafsilName"))

                ' Refrence is copied from the Define_Coding row that the branch joined through.
                ItemAutoSanad(counter).Refrence = Ds.Tables("Daramad").Rows(i)("Refrence")
                ' A NULL Disc is caught here with IsDBNull and replaced by an empty string.
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("Daramad").Rows(i)("Disc")), "", Ds.Tables("Daramad").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("Daramad").Rows(i)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("Daramad").Rows(i)("State") = 1, 0, Ds.Tables("Daramad").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("Daramad").Rows(i)("State") = 1, Ds.Tables("Daramad").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0

                counter += 1
                kolbed += If(Ds.Tables("Daramad").Rows(i)("State") = 1, 0, Ds.Tables("Daramad").Rows(i)("mon"))
                kolbes += If(Ds.Tables("Daramad").Rows(i)("State") = 1, Ds.Tables("Daramad").Rows(i)("mon"), 0)
            Next

            ' The balance check and the preview exit behave as in NewgetDaramad. An empty result
            ' again reaches Rows(0) and ends in the Catch.
            If kolbed = kolbes Then
                If isPreview Then
                    Return
                End If

                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("Daramad").Rows(0)("AllDisc"), Ds.Tables("Daramad").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "درآمد", IdUserAuto)
            End If

        Catch ex As Exception
            ' Closes the connection if the failure happened between opening it and the close
            ' above, so the next call does not find it left open.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getDaramad")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a document from a ListEditMoein record. It holds one entry for each linked
    ''' Define_People row, plus a counterpart entry taken from the linked Get_Daramad record or from
    ''' the linked listothercharge record.
    ''' </summary>
    Private Sub NewEditPeople(ByVal id As Integer, ByVal typeSanad As String)
        Try

            Dta.Dispose()
            ' The id is placed in the T-SQL variable declared at the start, and all three branches
            ' filter on it. Branch one yields one row per ListEditPMoein link, with emon on the
            ' Bed side, or on the Bes side when idscharge > 0. Branch two (IdMoein 5) exists only
            ' when idsdaramad matches a get_daramad row and puts ListEditMoein.mon on Bes. Branch
            ' three (IdMoein 8) exists only when idscharge matches a listothercharge row and puts
            ' mon on Bed. DISTINCT collapses the identical rows that the ListEditPMoein join would
            ' repeat for each linked person. There is no ORDER BY.
            Dta = New SqlDataAdapter("DECLARE @Id AS BIGINT " _
                                      & "SET @id = " & id _
                                      & " SELECT NameMoein ,NameTafsil ,idmoein ,idtafsil ,bed ,bes ,d_date ,disc ,alldisc FROM " _
                                      & "( SELECT idp " _
                                      & ",Bed = ( CASE WHEN idscharge > 0 THEN 0 ELSE emon END ) " _
                                      & ",Bes = ( CASE WHEN idscharge > 0 THEN emon ELSE 0 END ) " _
                                      & ",ListEditMoein.d_date " _
                                      & ",(104001) as IdMoein " _
                                      & ",N'حسابهای دریافتنی ازمشتریان' as NameMoein " _
                                      & ",define_floatingcoding.floatingcoding as idtafsil " _
                                      & ",define_floatingcoding.tafsilname as NameTafsil " _
                                      & ",MoeinRefrence = rtrim(define_coding.Idgroup) + rtrim(define_coding.idkol) + rtrim(define_coding.Idmoein) " _
                                      & ",idscharge ,idsdaramad " _
                                      & ",ListEditMoein.Disc ,ListEditMoein.Disc AS alldisc " _
                                      & "FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id " _
                                      & "INNER JOIN Define_People ON define_people.id = ListEditPMoein.idp " _
                                      & "INNER JOIN define_coding ON define_coding.refrence = define_people.refrence " _
                                      & "left join define_floatingcoding on define_floatingcoding.autoid=define_people.id and stauto=0 " _
                                      & "WHERE ListEditMoein.id = @id " _
                                      & ") AS d UNION ALL " _
                                      & "SELECT NameMoein ,NameTafsil ,idmoein ,idtafsil ,bed ,bes ,d_date ,disc ,alldisc FROM " _
                                      & "( SELECT DISTINCT (5) as IdMoein ,N'درآمد' as NameMoein ,define_floatingcoding.floatingcoding as idtafsil " _
                                      & ",define_floatingcoding.tafsilname as NameTafsil ,bed = 0 ,bes = ListEditMoein.mon ,ListEditMoein.d_date " _
                                      & ",idscharge ,idsdaramad ,MoeinRefrence = rtrim(define_coding.Idgroup) + rtrim(define_coding.idkol) + rtrim(define_coding.Idmoein) " _
                                      & ",get_daramad.alldisc AS disc ,ListEditMoein.Disc AS alldisc " _
                                      & "FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id " _
                                      & "INNER JOIN get_daramad ON get_daramad.id = ListEditMoein.idsdaramad " _
                                      & "INNER JOIN define_daramad ON define_daramad.id = get_daramad.iddaramad " _
                                      & "INNER JOIN define_coding ON define_daramad.refrence = define_coding.refrence " _
                                      & "left join define_floatingcoding on define_floatingcoding.autoid=define_daramad.id and stauto=10 " _
                                      & "WHERE ListEditMoein.id = @id " _
                                      & ") AS d UNION ALL " _
                                      & "SELECT NameMoein ,NameTafsil ,idmoein ,idtafsil ,bed ,bes ,d_date ,disc ,alldisc FROM " _
                                      & "( SELECT DISTINCT (8) as IdMoein ,N'هزینه' as NameMoein ,define_floatingcoding.floatingcoding as idtafsil " _
                                      & ",define_floatingcoding.tafsilname as NameTafsil ,bed = ListEditMoein.mon ,bes = 0 ,ListEditMoein.d_date ,idscharge " _
                                      & ",idsdaramad ,MoeinRefrence = rtrim(define_coding.Idgroup) + rtrim(define_coding.idkol) + rtrim(define_coding.Idmoein) " _
                                      & ",listothercharge.Disc ,ListEditMoein.Disc AS alldisc FROM ListEditMoein" _
                                      & " INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id" _
                                      & " INNER JOIN listothercharge ON listothercharge.id = ListEditMoein.idscharge" _
                                      & " INNER JOIN kalaothercharge ON kalaothercharge.idsanad = listothercharge.id" _
                                      & " INNER JOIN define_charge ON define_charge.id = kalaothercharge.idcharge" _
                                      & " INNER JOIN define_coding ON define_charge.refrence = define_coding.refrence" _
                                      & " left join define_floatingcoding on define_floatingcoding.autoid=define_charge.id and stauto=8" _
                                      & " WHERE ListEditMoein.id = @id" _
                                      & " ) AS d", DataSource)

            ' Fills its own "EditPeople" table after clearing every table in the shared dataset.
            Ds.Clear()
            Dta.Fill(Ds, "EditPeople")

            ' Same preparation call as the Daramad routines, this time with the "EditPeople" table
            ' name.
            CountArrayToInsertGETPAY("EditPeople")
            Dim kolbed As Int64 = 0
            Dim kolbes As Int64 = 0


            ' Unlike the Daramad routines, Bed and Bes are taken as the query computed them
            ' instead of being derived from a STATE column.
            For i = 0 To Ds.Tables("EditPeople").Rows.Count - 1


                ItemAutoSanad(counter).IdMoein = Ds.Tables("EditPeople").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("EditPeople").Rows(i)("NameMoein") Is Nothing, "", Ds.Tables("EditPeople").Rows(i)("NameMoein"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("EditPeople").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(Ds.Tables("EditPeople").Rows(i)("NameTafsil") Is Nothing, "", Ds.Tables("EditPeople").Rows(i)("NameTafsil"))
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("EditPeople").Rows(i)("Disc") Is Nothing, "", Ds.Tables("EditPeople").Rows(i)("Disc"))
                ' State is derived from the amounts: 0 when Bed is positive and 1 otherwise, so a
                ' row with both amounts at 0 gets State 1.
                ItemAutoSanad(counter).State = If(Ds.Tables("EditPeople").Rows(i)("bed") > 0, 0, 1)
                ItemAutoSanad(counter).Bed = Ds.Tables("EditPeople").Rows(i)("bed")
                ItemAutoSanad(counter).Bes = Ds.Tables("EditPeople").Rows(i)("bes")
                ItemAutoSanad(counter).idchk = 0

                counter += 1
                ' Sums the raw columns, so the totals match the Bed and Bes values written just
                ' above.
                kolbed += Ds.Tables("EditPeople").Rows(i)("bed")
                kolbes += Ds.Tables("EditPeople").Rows(i)("bes")
            Next

            ' Example: two linked people with emon 100 and 150, idscharge 0, a matching idsdaramad
            ' and ListEditMoein.mon 250. This gives Bed rows of 100 and 150 and one Bes row of
            ' 250, so both totals are 250 and the document is saved. If idscharge is above 0
            ' instead, the people rows move to Bes and the charge row supplies Bed.
            If kolbed = kolbes Then
                If isPreview Then
                    Return
                End If

                ' AllDisc here is ListEditMoein.Disc and the date is ListEditMoein.d_date. Both
                ' are the same on every branch, so row 0 gives the header values.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("EditPeople").Rows(0)("AllDisc"), Ds.Tables("EditPeople").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "اصلاحیه طرف حساب", IdUserAuto)
            End If

        Catch ex As Exception
            ' This routine opens no connection, so the handler only reports the failure under its
            ' own name.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewEditPeople")
        End Try
    End Sub


End Class
