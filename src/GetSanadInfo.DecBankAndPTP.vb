' Turns a stored bank-deduction record or a party-to-party transfer record into automatic voucher
' lines and saves them as a manual voucher. Each routine reads the record's user id through
' ConectionBank, fills the shared Ds through the shared Dta adapter, copies each row into
' ItemAutoSanad starting at the shared counter, and totals debits and credits. Only a balanced set
' reaches SaveManualsanad, and only when isPreview is off; otherwise the lines stay in
' ItemAutoSanad. Ds, Dta, ItemAutoSanad, counter and IdUserAuto are class state, so two of these
' routines running at once would overwrite each other's data. EditPeople builds a three-part query
' for an edit record.
Imports CYVOVO.ManualSanad
Imports CYVOVO.PublicFunction
Imports System.Data.SqlClient

Partial Class GetSanadInfo

    ''' <summary>
    ''' Rows(0) of the default-reference lookup is read before the Try, so an empty result raises to
    ''' the caller instead of being reported through GetError like the steps below.
    ''' </summary>
    Friend Sub DecBank(IdSanad As Long, StateSanad As String)
        Dim strQuery As String = ""
        Dim Ref As Long = 0
        Dim RefName As String = ""
        Dim MoeinRef As Long = 0
        Dim MoeinRefName As String = ""

        ' ReturnQuery with selector 1 yields the default reference row; its NewRef,
        ' DefaultRefName, MoeinRef and MoeinRefName columns fix the moein and tafsil of the
        ' record's own line.
        strQuery = ReturnQuery(StateSanad, 1)
        Dim dt As New DataTable
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        Using cmd1 As SqlCommand = New SqlCommand(strQuery, ConectionBank)
            dt.Load(cmd1.ExecuteReader)
        End Using
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        Ref = dt.Rows(0).Item("NewRef")
        RefName = dt.Rows(0).Item("DefaultRefName")
        MoeinRef = dt.Rows(0).Item("MoeinRef")
        MoeinRefName = dt.Rows(0).Item("MoeinRefName")
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The user who made the record is kept in IdUserAuto and passed as the last argument
            ' to SaveManualsanad.
            Using command As SqlCommand = New SqlCommand("select iduser from Sanad_AddDecBank where id=" & IdSanad, ConectionBank)
                IdUserAuto = command.ExecuteScalar
            End Using
            ' The adapter below opens its own connection from the DataSource string, so
            ' ConectionBank is not needed past this point.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Dta.Dispose()
            ' The first union part gives one line for the record itself, with the looked-up ids
            ' and State abs(Flag-1): Flag 1 gives State 0 and Flag 0 gives State 1. The second
            ' part gives the bank line from Moein_Bank, with its T as State and its tafsil taken
            ' from the floating code with stauto 2. The names go in as parameters, so quotes in
            ' them need no escaping.
            Dta = New SqlDataAdapter("select " & MoeinRef & " as Idmoein,(@MoeinRefName) as moeinName,
       " & Ref & " as IdTafsil,(@RefName) as TafsilName,
	   0 as refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Sanad_AddDecBank.disc,Sanad_AddDecBank.mon,abs(Sanad_AddDecBank.Flag-1) State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
        where Sanad_AddDecBank.id=" & IdSanad & ") as d 
	   union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from (SELECT Define_Bank.n_bank as Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,Moein_Bank.T as State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Moein_Bank on Sanad_AddDecBank.IDsanadBank =Moein_Bank.ID 
       inner join Define_bank on Moein_Bank.Idbank=Define_bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_AddDecBank.id=" & IdSanad & ") as d", DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@MoeinRefName", MoeinRefName)
            Dta.SelectCommand.Parameters.AddWithValue("@RefName", RefName)
            ' Ds.Clear empties every table of the shared dataset, so rows left by an earlier call
            ' do not mix into DecBank.
            Ds.Clear()
            Dta.Fill(Ds, "DecBank")
            ' Called after the fill, when the DecBank table holds its rows, and before the loop
            ' writes ItemAutoSanad from counter onward.
            CountArrayToInsertGETPAY("DecBank")
            Dim Bed As Long = 0
            Dim Bes As Long = 0
            ' State 1 puts mon in Bes, and any other value puts it in Bed. For example, Flag 1
            ' with mon 500 gives a debit line of 500, and a bank line with T 1 and mon 500 gives a
            ' credit of 500, so both totals reach 500. counter is not reset here, so lines go
            ' after any already in ItemAutoSanad.
            For index = 0 To Ds.Tables("DecBank").Rows.Count - 1 Step 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("DecBank").Rows(index).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("DecBank").Rows(index).Item("moeinName")), "", Ds.Tables("DecBank").Rows(index).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("DecBank").Rows(index).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("DecBank").Rows(index).Item("TafsilName")), "", Ds.Tables("DecBank").Rows(index).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("DecBank").Rows(index).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("DecBank").Rows(index).Item("Disc")), "", Ds.Tables("DecBank").Rows(index).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("DecBank").Rows(index).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("DecBank").Rows(index).Item("State") = 1, 0, Ds.Tables("DecBank").Rows(index).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("DecBank").Rows(index).Item("State") = 1, Ds.Tables("DecBank").Rows(index).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1

                Bed += If(Ds.Tables("DecBank").Rows(index).Item("State") = 1, 0, Ds.Tables("DecBank").Rows(index).Item("mon"))
                Bes += If(Ds.Tables("DecBank").Rows(index).Item("State") = 1, Ds.Tables("DecBank").Rows(index).Item("mon"), 0)
            Next
            ' An unbalanced set ends the call without saving or reporting. The lines already
            ' written and the advanced counter remain.
            If Bed <> Bes Then
                Exit Sub
            End If
            ' In preview the lines stay in ItemAutoSanad and nothing is saved.
            If isPreview Then
                Exit Sub
            End If
            ' The description and date come from Rows(0). Both union parts carry the same AllDisc
            ' and D_date from Sanad_AddDecBank, so any row would give the same values.
            SaveManualsanad(0, Id_User, "", Ds.Tables("DecBank").Rows(0).Item("AllDisc"), Ds.Tables("DecBank").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "کسورات بانک", IdUserAuto)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "DecBank")
        End Try
    End Sub

    Friend Sub PTP(IdSanad As Long, StateSanad As String)
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using command As SqlCommand = New SqlCommand("select iduser from Sanad_PTP where id=" & IdSanad, ConectionBank)
                IdUserAuto = command.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Dta.Dispose()
            ' Both parts read Moein_People lines joined to Define_People with floating code stauto
            ' 0. The IdSanadBed line gets State 0 and the IdSanadBes line gets State 1. Ordering
            ' by State puts the debit line first, so Rows(0) at the save is that line.
            Dta = New SqlDataAdapter("select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_People.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_People.disc,Moein_People.mon,0 as State,Sanad_PTP.Disc as AllDisc,Sanad_PTP.D_date FROM Sanad_PTP 
       inner join Moein_People on Sanad_PTP.IdSanadBed =Moein_People.ID 
       inner join Define_People on Moein_People.IDPeople=Define_People.ID  
       inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Sanad_PTP.id=" & IdSanad & "
	   union all 
	   SELECT Define_People.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_People.disc,Moein_People.mon,1 as State,Sanad_PTP.Disc as AllDisc,Sanad_PTP.D_date FROM Sanad_PTP 
       inner join Moein_People on Sanad_PTP.IdSanadBes =Moein_People.ID 
       inner join Define_People on Moein_People.IDPeople=Define_People.ID  
       inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Sanad_PTP.id=" & IdSanad & ") as d order by State", DataSource)
            Ds.Clear()
            Dta.Fill(Ds, "PTP")
            CountArrayToInsertGETPAY("PTP")
            Dim Bed As Long = 0
            Dim Bes As Long = 0
            ' The mapping is the same as in DecBank. A debit of 300 on the Bed line and a credit
            ' of 300 on the Bes line balance and allow the save. If one join finds no row, the
            ' single remaining line leaves the totals unequal and the call ends.
            For index = 0 To Ds.Tables("PTP").Rows.Count - 1 Step 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("PTP").Rows(index).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("PTP").Rows(index).Item("moeinName")), "", Ds.Tables("PTP").Rows(index).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("PTP").Rows(index).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("PTP").Rows(index).Item("TafsilName")), "", Ds.Tables("PTP").Rows(index).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("PTP").Rows(index).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("PTP").Rows(index).Item("Disc")), "", Ds.Tables("PTP").Rows(index).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("PTP").Rows(index).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("PTP").Rows(index).Item("State") = 1, 0, Ds.Tables("PTP").Rows(index).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("PTP").Rows(index).Item("State") = 1, Ds.Tables("PTP").Rows(index).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1

                Bed += If(Ds.Tables("PTP").Rows(index).Item("State") = 1, 0, Ds.Tables("PTP").Rows(index).Item("mon"))
                Bes += If(Ds.Tables("PTP").Rows(index).Item("State") = 1, Ds.Tables("PTP").Rows(index).Item("mon"), 0)
            Next
            ' With no rows at all, both totals are 0, so this check passes; the Rows(0) read at
            ' the save then raises, and the Catch reports it.
            If Bed <> Bes Then
                Exit Sub
            End If
            If isPreview Then
                Exit Sub
            End If
            ' Any exception in this block is shown through GetError, so a voucher that was not
            ' saved is signalled.
            SaveManualsanad(0, Id_User, "", Ds.Tables("PTP").Rows(0).Item("AllDisc"), Ds.Tables("PTP").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "طرف حساب به طرف حساب", IdUserAuto)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "PTP")
        End Try
    End Sub

    Private Sub EditPeople(IdSanad As Long)

        Dim strQuery As String = ""
        ' @id is declared inside the batch and set from IdSanad, so all three parts share one
        ' value. The first part gives a line per person: an idscharge above 0 makes emon a credit,
        ' and otherwise it is a debit, so idscharge 5 with emon 200 gives Bes 200. The second part
        ' gives a credit of mon for the get_daramad entry (stauto 10), and the third gives a debit
        ' of mon for the charge (stauto 8). DISTINCT keeps one such line when several
        ' ListEditPMoein rows join.
        strQuery = "DECLARE @Id AS BIGINT SET @id =" & IdSanad & " SELECT '' as NameMoein ,nam as NameTafsil ,'' as idmoein ,idtafsil ,refrence ,bed ,bes ,d_date ,disc ,alldisc FROM ( SELECT idp ,Bed = ( CASE WHEN idscharge > 0 THEN 0 ELSE emon END ) ,Bes = ( CASE WHEN idscharge > 0 THEN emon ELSE 0 END ) ,ListEditMoein.d_date ,0 as refrence ,Define_FloatingCoding.FloatingCoding as IdTafsil ,idscharge ,idsdaramad ,ListEditMoein.Disc ,ListEditMoein.Disc AS alldisc ,Define_People.Nam FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id INNER JOIN Define_People ON define_people.id = ListEditPMoein.idp inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE ListEditMoein.id = @id ) AS d UNION ALL SELECT '' as NameMoein ,nam AS NameTafsil ,'' as idmoein ,idtafsil ,refrence ,bed ,bes ,d_date ,disc ,alldisc FROM ( SELECT DISTINCT Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,bed = 0 ,bes = ListEditMoein.mon ,ListEditMoein.d_date ,idscharge ,idsdaramad ,get_daramad.alldisc AS disc ,ListEditMoein.Disc AS alldisc ,define_daramad.nam FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id INNER JOIN get_daramad ON get_daramad.id = ListEditMoein.idsdaramad INNER JOIN define_daramad ON define_daramad.id = get_daramad.iddaramad inner join Define_FloatingCoding on define_daramad.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=10 WHERE ListEditMoein.id = @id ) AS d UNION ALL SELECT '' AS NameMoein ,nam as NameTafsil ,'' as idmoein ,idtafsil ,refrence ,bed ,bes ,d_date ,disc ,alldisc FROM ( SELECT DISTINCT Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,bed = ListEditMoein.mon ,bes = 0 ,ListEditMoein.d_date ,idscharge ,idsdaramad ,listothercharge.Disc ,ListEditMoein.Disc AS alldisc ,define_charge.nam FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id INNER JOIN listothercharge ON listothercharge.id = ListEditMoein.idscharge INNER JOIN kalaothercharge ON kalaothercharge.idsanad = listothercharge.id INNER JOIN define_charge ON define_charge.id = kalaothercharge.idcharge inner join Define_FloatingCoding on define_charge.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=8 WHERE ListEditMoein.id = @id ) AS d"
    End Sub
End Class
