' Turns a stored transfer record into a balanced voucher. getPTP reads a transfer between two
' counterparties from Sanad_PTP, while getBoxToBank and NewgetBoxToBank read a cash box to bank
' transfer from Sanad_Translate_BoxBank. Each method fills Ds through Dta with one row per side of
' the transfer, copies every row into ItemAutoSanad starting at counter, and sums debit and
' credit. Only when the two sums match and isPreview is false does it hand the lines to
' ManualSanad.SaveManualsanad. The methods share Dta, Ds, ItemAutoSanad, counter and IdUserAuto,
' so calls must not overlap, and each call replaces the data left by the last one.
#Region "Imports"
Imports System.Data.SqlClient


#End Region
Partial Class GetSanadInfo

    ''' <summary>
    ''' Builds a voucher for a transfer between two counterparties. Any error ends the call with a
    ''' message from GetError, and nothing is saved.
    ''' </summary>
    Friend Sub getPTP(ByVal id As Integer, ByVal typeSanad As String)
        Try

            ' ConectionBank is open only for the single scalar lookup below. The Finally closes it
            ' even if the lookup throws, and the adapter query later uses DataSource instead of
            ' this connection.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Try
                Using cmd2 As SqlCommand = New SqlCommand("select iduser from Sanad_PTP where Id=" & id, ConectionBank)
                    ' ExecuteScalar returns the iduser of the Sanad_PTP row with this id, or
                    ' Nothing if no row matches. The value is passed as the last argument to
                    ' SaveManualsanad.
                    IdUserAuto = cmd2.ExecuteScalar
                End Using
            Finally
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End Try

            ' The adapter left by an earlier call is disposed before a new one is built for this
            ' query.
            Dta.Dispose()

            ' The two halves are joined by union all. The first takes the party on IdSanadBed and
            ' tags it State 0, and the second takes the party on IdSanadBes with State 1. Each
            ' half reaches its Define_Coding row through the party's refrence. The outer select
            ' adds moeinName from the first matching row with IdTafsil 0, and TafsilName from the
            ' row with the full code. Ordering by State puts the debit side first.
            Dta = New SqlClient.SqlDataAdapter("select d.Idmoein,(select Top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_People.disc,Moein_People.mon,Define_Coding.Idgroup,idKol,0 as State,Sanad_PTP.Disc as AllDisc,Sanad_PTP.D_date FROM Sanad_PTP 
       inner join Moein_People on Sanad_PTP.IdSanadBed =Moein_People.ID 
       inner join Define_People on Moein_People.IDPeople=Define_People.ID  
       inner join Define_Coding on Define_People.refrence=Define_Coding.refrence where Sanad_PTP.id=" & id.ToString & "
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_People.disc,Moein_People.mon,Define_Coding.Idgroup,idKol,1 as State,Sanad_PTP.Disc as AllDisc,Sanad_PTP.D_date FROM Sanad_PTP 
       inner join Moein_People on Sanad_PTP.IdSanadBes =Moein_People.ID 
       inner join Define_People on Moein_People.IDPeople=Define_People.ID  
       inner join Define_Coding on Define_People.refrence=Define_Coding.refrence where Sanad_PTP.id=" & id.ToString & ") as d order by State", DataSource)

            ' Ds.Clear removes rows from every table in the data set, so rows from an earlier call
            ' are not appended to this fill.
            Ds.Clear()
            Dta.Fill(Ds, "PTP")


            ' Called with the table just filled, before its rows are written into ItemAutoSanad
            ' from index counter onward.
            CountArrayToInsertGETPAY("PTP")
            Dim bed As Long = 0
            Dim Bes As Long = 0
            ' Each row becomes one voucher line. The loop body never runs if the query returned no
            ' rows.
            For i As Integer = 0 To Ds.Tables("PTP").Rows.Count - 1


                ItemAutoSanad(counter).IdMoein = Ds.Tables("PTP").Rows(i).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("PTP").Rows(i).Item("moeinName") Is DBNull.Value, "", Ds.Tables("PTP").Rows(i).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("PTP").Rows(i).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(Ds.Tables("PTP").Rows(i).Item("TafsilName") Is DBNull.Value, "", Ds.Tables("PTP").Rows(i).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("PTP").Rows(i).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("PTP").Rows(i).Item("Disc") Is DBNull.Value, "", Ds.Tables("PTP").Rows(i).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("PTP").Rows(i).Item("State")
                ' State decides the column. State 1 puts mon in Bes and 0 in Bed, and any other
                ' value does the reverse. For example, a State 0 row with mon 500 and a State 1
                ' row with mon 500 give Bed 500 on the first line and Bes 500 on the second.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("PTP").Rows(i).Item("State") = 1, 0, Ds.Tables("PTP").Rows(i).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("PTP").Rows(i).Item("State") = 1, Ds.Tables("PTP").Rows(i).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                ' counter moves past the line just written, so it ends pointing after the last
                ' line.
                counter += 1
                ' The running totals use the same rule as the line fields. In the example above,
                ' both totals reach 500.
                bed += If(Ds.Tables("PTP").Rows(i).Item("State") = 1, 0, Ds.Tables("PTP").Rows(i).Item("mon"))
                Bes += If(Ds.Tables("PTP").Rows(i).Item("State") = 1, Ds.Tables("PTP").Rows(i).Item("mon"), 0)
            Next
            ' If the totals differ, the method ends without saving and without calling GetError.
            ' With no rows both totals are 0, so this branch is taken.
            If bed = Bes Then
                ' In preview the lines stay in ItemAutoSanad and counter stays advanced, but
                ' nothing is saved.
                If isPreview = True Then
                    Exit Sub
                End If

                ' AllDisc and D_date are read from row 0. Every row carries the same values,
                ' because both come from the one Sanad_PTP record chosen by id. With no rows,
                ' Rows(0) raises and the Catch below reports it.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("PTP").Rows(0).Item("AllDisc"), Ds.Tables("PTP").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "طرف حساب به طرف حساب", IdUserAuto)
            End If

        Catch ex As Exception
            ' The message, stack trace, class name and method name go to GetError, and the
            ' exception is not rethrown.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getPTP")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same cash box to bank voucher as getBoxToBank, but here the moein codes and names
    ''' are fixed literals in the query, and the detail code and name come from
    ''' Define_FloatingCoding. It neither opens ConectionBank nor sets IdUserAuto, so the value
    ''' passed to SaveManualsanad is whatever IdUserAuto already holds.
    ''' </summary>
    Private Sub NewgetBoxToBank(ByVal id As Integer, ByVal typeSanad As String)
        Try

            Dta.Dispose()

            ' The box half joins Define_FloatingCoding where AutoId is the box id and StAuto is 1,
            ' and the bank half where AutoId is the bank id and StAuto is 2. Because these are
            ' left joins, a box or bank with no such row still yields a line, with null Idtafsil
            ' and TafsilName. State comes from the T column of Moein_Box or Moein_Bank.
            Dta = New SqlClient.SqlDataAdapter("SELECT d.Idmoein , moeinName ,d.IdTafsil , TafsilName ,d.refrence ,d.disc ,d.mon ," &
                 "d.STATE ,AllDisc ,D_date " &
                 "FROM ( SELECT (101001) as Idmoein ," &
                 "N'موجودی نزد صندوق' as MoeinName ," &
                 "Define_Coding.Nam ,Define_Coding.refrence ,Define_FloatingCoding.FloatingCoding as Idtafsil ," &
                 "Define_FloatingCoding.TafsilName as TafsilName ,Moein_Box.disc ," &
                 "Moein_Box.mon ,Moein_Box.T AS STATE ,Sanad_Translate_BoxBank.Disc AS AllDisc ," &
                 "Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank INNER JOIN Moein_Box " &
                 "ON Sanad_Translate_BoxBank.IdBoxMoein = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox " &
                 "= Define_Box.ID INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.ID and StAuto=1 WHERE Sanad_Translate_BoxBank.id = " & id.ToString & " UNION ALL SELECT (101002) as Idmoein " &
                 "," &
                 "N'موجودی نزد بانک ها' as MoeinName ," &
                 "Define_Coding.Nam ,Define_Coding.refrence ,Define_FloatingCoding.FloatingCoding as Idtafsil ," &
                 "Define_FloatingCoding.TafsilName as TafsilName ,Moein_Bank.disc ,Moein_Bank.mon ,Moein_Bank.T STATE ," &
                 "Sanad_Translate_BoxBank.Disc AS AllDisc ,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank " &
                 "INNER JOIN Moein_Bank ON Sanad_Translate_BoxBank.IdBankMoein = Moein_Bank.ID " &
                 "INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_Coding " &
                 "ON Define_Bank.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and StAuto=2 WHERE Sanad_Translate_BoxBank.id = " & id.ToString & " ) AS d " &
                 "ORDER BY STATE", DataSource)

            ' Clears every table in Ds, so the BoxToBank table holds only this record's rows after
            ' the fill.
            Ds.Clear()
            Dta.Fill(Ds, "BoxToBank")


            CountArrayToInsertGETPAY("BoxToBank")
            Dim bed As Long = 0
            Dim Bes As Long = 0
            For i As Integer = 0 To Ds.Tables("BoxToBank").Rows.Count - 1


                ItemAutoSanad(counter).IdMoein = Ds.Tables("BoxToBank").Rows(i).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("BoxToBank").Rows(i).Item("moeinName") Is DBNull.Value, "", Ds.Tables("BoxToBank").Rows(i).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BoxToBank").Rows(i).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(Ds.Tables("BoxToBank").Rows(i).Item("TafsilName") Is DBNull.Value, "", Ds.Tables("BoxToBank").Rows(i).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BoxToBank").Rows(i).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("BoxToBank").Rows(i).Item("Disc") Is DBNull.Value, "", Ds.Tables("BoxToBank").Rows(i).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BoxToBank").Rows(i).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, 0, Ds.Tables("BoxToBank").Rows(i).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, Ds.Tables("BoxToBank").Rows(i).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                bed += If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, 0, Ds.Tables("BoxToBank").Rows(i).Item("mon"))
                Bes += If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, Ds.Tables("BoxToBank").Rows(i).Item("mon"), 0)
            Next
            ' Same balance check as getPTP: only equal debit and credit totals lead to a save, and
            ' a preview stops before it.
            If bed = Bes Then
                If isPreview = True Then
                    Exit Sub
                End If

                ' Passes the same description label as getBoxToBank, with AllDisc and D_date taken
                ' from row 0.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("BoxToBank").Rows(0).Item("AllDisc"), Ds.Tables("BoxToBank").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "انتقالات بانک و صندوق", IdUserAuto)
            End If

        Catch ex As Exception
            ' Reports under the name NewgetBoxToBank, so its errors can be told apart from those
            ' of getBoxToBank.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetBoxToBank")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a voucher for a transfer between the cash box and a bank. Any error ends the call
    ''' with a message from GetError, and nothing is saved.
    ''' </summary>
    Friend Sub getBoxToBank(ByVal id As Integer, ByVal typeSanad As String)
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Try
                ' Reads iduser from the Sanad_Translate_BoxBank record into IdUserAuto, the last
                ' argument to SaveManualsanad.
                Using cmd2 As SqlCommand = New SqlCommand("select iduser from Sanad_Translate_BoxBank where Id=" & id, ConectionBank)
                    IdUserAuto = cmd2.ExecuteScalar
                End Using
            Finally
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
            End Try

            Dta.Dispose()

            ' Unlike getPTP, State is not fixed per half. It comes from the T column of Moein_Box
            ' and Moein_Bank, so which side lands in Bed or Bes depends on stored data. Names are
            ' resolved through Define_Coding by each box's or bank's refrence.
            Dta = New SqlClient.SqlDataAdapter("select d.Idmoein,(select top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Define_Coding.Idgroup,idKol,Moein_Box.T as State,Sanad_Translate_BoxBank.Disc as AllDisc,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank 
       inner join Moein_Box on Sanad_Translate_BoxBank.IdBoxMoein =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Sanad_Translate_BoxBank.id=" & id.ToString & "
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Define_Coding.Idgroup,idKol,Moein_Bank.T State,Sanad_Translate_BoxBank.Disc as AllDisc,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank 
       inner join Moein_Bank on Sanad_Translate_BoxBank.IdBankMoein =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank=Define_Bank.ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Sanad_Translate_BoxBank.id=" & id.ToString & ") as d order by State", DataSource)

            Ds.Clear()
            Dta.Fill(Ds, "BoxToBank")

            CountArrayToInsertGETPAY("BoxToBank")
            Dim bed As Long = 0
            Dim Bes As Long = 0
            For i As Integer = 0 To Ds.Tables("BoxToBank").Rows.Count - 1

                ItemAutoSanad(counter).IdMoein = Ds.Tables("BoxToBank").Rows(i).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("BoxToBank").Rows(i).Item("moeinName") Is DBNull.Value, "", Ds.Tables("BoxToBank").Rows(i).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BoxToBank").Rows(i).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(Ds.Tables("BoxToBank").Rows(i).Item("TafsilName") Is DBNull.Value, "", Ds.Tables("BoxToBank").Rows(i).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BoxToBank").Rows(i).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("BoxToBank").Rows(i).Item("Disc") Is DBNull.Value, "", Ds.Tables("BoxToBank").Rows(i).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BoxToBank").Rows(i).Item("State")
                ' Take a box row and a bank row with the same mon but opposite State values, say T
                ' 0 and T 1 with mon 2000. They give Bed 2000 and Bes 2000 and pass the balance
                ' check. If both rows share a State, the totals differ and nothing is saved.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, 0, Ds.Tables("BoxToBank").Rows(i).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, Ds.Tables("BoxToBank").Rows(i).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                bed += If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, 0, Ds.Tables("BoxToBank").Rows(i).Item("mon"))
                Bes += If(Ds.Tables("BoxToBank").Rows(i).Item("State") = 1, Ds.Tables("BoxToBank").Rows(i).Item("mon"), 0)
            Next
            If bed = Bes Then
                If isPreview = True Then
                    Exit Sub
                End If

                ' Row 0 supplies AllDisc and D_date, which are equal on all rows, since both
                ' halves read them from the same Sanad_Translate_BoxBank record.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("BoxToBank").Rows(0).Item("AllDisc"), Ds.Tables("BoxToBank").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "انتقالات بانک و صندوق", IdUserAuto)
            End If

        Catch ex As Exception
            ' The message and stack trace go to GetError under this method's name, and the
            ' exception is not rethrown.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getBoxToBank")
        End Try
    End Sub

End Class
