' Turns one cash-box addition or deduction record, selected by id in Sanad_AddDecBox, into
' balanced voucher lines and hands them to ManualSanad.SaveManualsanad. Each method runs a
' two-part UNION ALL: one part reads the box movement rows and the other adds a single counterpart
' row built from the record itself. The rows are filled into the shared DataSet Ds through the
' shared adapter Dta, then copied into ItemAutoSanad starting at the shared counter, with mon
' placed in Bed or Bes according to State. The save runs only when debit and credit totals match
' and isPreview is False, and every exception is routed to GetError.
Imports System.Data.SqlClient
Partial Friend Class GetSanadInfo

#Region "loadvoucher Box"

    ''' <summary>
    ''' Builds the addition voucher from fixed account values written into the query. The box side
    ''' always gets Idmoein 101001, and the counterpart row always gets Idmoein 803031 and the
    ''' Define_Coding row whose refrence is 603005. IdUserAuto is not assigned here, so the save
    ''' receives whatever value that shared field already holds.
    ''' </summary>
    Private Sub NewgetAddBox(ByVal id As Integer, ByVal typeSanad As String)
        Try

            Dim Idref As Long = If(GetDefaultRefrence(CInt(typeSanad), 1) = 0, 603005, GetDefaultRefrence(CInt(typeSanad), 1))
            ' Dta is shared with the class's other loaders, so the previous adapter is disposed
            ' before a new one is created for this query.
            Dta.Dispose()
            ' The first branch gives one row per Moein_Box line linked to the record. Its tafsil
            ' id and name come from Define_FloatingCoding through a LEFT JOIN, so they are NULL
            ' when no row with StAuto = 1 matches the box. The second branch gives exactly one row
            ' when a Define_Coding row has refrence 603005, and no row otherwise. Ordering by
            ' STATE puts rows with State 0 before rows with State 1.
            Dta = New SqlDataAdapter("SELECT d.Idmoein " &
                                                   ",moeinName " &
                                                   ",d.IdTafsil " &
                                                   ",TafsilName " &
                                                   ",d.refrence " &
                                                   ",d.disc " &
                                                   ",d.mon " &
                                                   ",d.STATE " &
                                                   ",AllDisc " &
                                                   ",D_date " &
                                                   "FROM ( " &
                                                   "SELECT (101001) AS Idmoein " &
                                                   ",N'موجودی نزد صندوق' AS MoeinName " &
                                                   ",Define_Coding.Nam " &
                                                   ",Define_Coding.refrence " &
                                                   ",Define_FloatingCoding.FloatGroupCode AS idtafsil " &
                                                   ",Define_FloatingCoding.TafsilName AS TafsilName " &
                                                   ",Moein_Box .disc " &
                                                   ",Moein_Box.mon " &
                                                   ",Moein_Box.T AS STATE " &
                                                   ",Sanad_AddDecBox.Disc AS AllDisc " &
                                                   ",Sanad_AddDecBox.D_date " &
                                                   "FROM Sanad_AddDecBox " &
                                                   "INNER JOIN Moein_Box ON Sanad_AddDecBox.IDsanadBox = Moein_Box.ID " &
                                                   "INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID " &
                                                   "INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence " &
                                                   "LEFT JOIN Define_FloatingCoding ON Define_FloatingCoding.AutoId = Define_Box.ID " &
                                                   "AND StAuto = 1 " &
                                                   "WHERE Sanad_AddDecBox.id = " & id.ToString &
                                                    " UNION ALL " &
                                                   "SELECT (803031) AS Idmoein " &
                                                   ",N'اضافات' AS MoeinName " &
                                                   ",Define_Coding.Nam " &
                                                   ",Define_Coding.refrence " &
                                                   ",0 AS idtafsil " &
                                                   ",'' AS TafsilName " &
                                                   ",Sanad_AddDecBox.disc " &
                                                   ",Sanad_AddDecBox.mon " &
                                                   ",abs(Sanad_AddDecBox.Flag - 1) STATE " &
                                                   ",Sanad_AddDecBox.Disc AS AllDisc " &
                                                   ",Sanad_AddDecBox.D_date " &
                                                   "FROM Sanad_AddDecBox " &
                                                   "INNER JOIN Define_Coding ON Define_Coding.refrence = 603005 " &
                                                   "WHERE Sanad_AddDecBox.id = " & id.ToString &
                                                   " ) AS d ORDER BY STATE", DataSource)

            ' Ds.Clear empties every table in the shared DataSet, so the AddBox table holds only
            ' this query's rows and nothing left over from an earlier call.
            Ds.Clear()
            Dta.Fill(Ds, "AddBox")
            ' This is called after the fill and before any row is written into ItemAutoSanad, so
            ' whatever it prepares for the table name is in place when the loop starts writing at
            ' counter.
            CountArrayToInsertGETPAY("AddBox")
            Dim sumDbed As Int64 = 0
            Dim sumCrar As Int64 = 0
            ' The loop copies each result row into the next ItemAutoSanad slot. Because counter is
            ' not reset in this method, the new lines are added after any lines already counted.
            For i As Integer = 0 To Ds.Tables("AddBox").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("AddBox").Rows(i)("IdMoein")
                ' Is Nothing is never True for a value read from a DataRow, so a NULL moein name
                ' passes through unchanged. In this query the name is a literal, so it is never
                ' NULL anyway.
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("AddBox").Rows(i)("moeinName") Is Nothing, "", Ds.Tables("AddBox").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("AddBox").Rows(i)("IdTafsil")
                ' The LEFT JOIN can leave TafsilName as DBNull, and IsDBNull turns that case into
                ' an empty string.
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("AddBox").Rows(i)("TafsilName")), "", Ds.Tables("AddBox").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("AddBox").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("AddBox").Rows(i)("Disc") Is Nothing, "", Ds.Tables("AddBox").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("AddBox").Rows(i)("State")
                ' State 1 places the amount on the Bes side and any other State places it on the
                ' Bed side. For example, a box row with State 0 and mon 500 gives Bed 500 and Bes
                ' 0.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("AddBox").Rows(i)("State") = 1, 0, Ds.Tables("AddBox").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("AddBox").Rows(i)("State") = 1, Ds.Tables("AddBox").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1


                ' The totals repeat the Bed/Bes split from above. A box row (State 0, mon 500) and
                ' a counterpart row (State 1, mon 500) give sumDbed 500 and sumCrar 500.
                sumDbed += If(Ds.Tables("AddBox").Rows(i)("State") = 1, 0, Ds.Tables("AddBox").Rows(i)("mon"))
                sumCrar += If(Ds.Tables("AddBox").Rows(i)("State") = 1, Ds.Tables("AddBox").Rows(i)("mon"), 0)
            Next
            ' On unequal totals the method returns without saving, and without reporting anything.
            ' This happens, for example, when the counterpart branch found no coding row and only
            ' the 500 debit is present. The lines already written and the advanced counter stay as
            ' they are.
            If sumDbed <> sumCrar Then
                Exit Sub
            End If
            ' In preview mode the lines are built into ItemAutoSanad but are not saved.
            If Not isPreview Then
                ' AllDisc and D_date come straight from the one Sanad_AddDecBox record on every
                ' row, so Rows(0) gives the same header values whatever the ordering. typeSanad
                ' and id are passed so the saved voucher can be tied back to this record.
                ManualSanad.SaveManualsanad(0,
                                     Id_User,
                                     "",
                                     Ds.Tables("AddBox").Rows(0)("AllDisc"),
                                     Ds.Tables("AddBox").Rows(0)("D_date"),
                                     "",
                                     1,
                                     1,
                                     ItemAutoSanad,
                                     0,
                                     1,
                                     CInt(typeSanad),
                                     id,
                                     "0",
                                     1, "اضافات صندوق", IdUserAuto)
            End If
        Catch ex As Exception
            ' The message, the stack trace, the class name and the method name are passed on
            ' together, so a failure in the query, the row conversion or the save is reported
            ' rather than thrown to the caller.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetAddBox")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the voucher lines for one cash-box addition or deduction record, then saves them if
    ''' debits equal credits and this is not a preview. Any exception is caught and reported through
    ''' GetError, so a failed lookup or save ends the call with a message.
    ''' </summary>
    Friend Sub getAddBox(ByVal id As Integer, ByVal typeSanad As String)
        Try
            ' When GetDefaultRefrence returns 0 for this voucher type, the fixed fallback refrence
            ' is used. Otherwise the configured value is used. Idref then selects the counterpart
            ' account row in the query below.
            Dim Idref As Long = If(GetDefaultRefrence(CInt(typeSanad), 1) = 0,
                                           6030050000002,
                                           GetDefaultRefrence(CInt(typeSanad), 1))
            ''ایدی کاربری که سند مربوطه را ثبت کرده است پیدا شود
            If ConectionBank.State <> ConnectionState.Open Then
                ' The scalar lookup below needs an open connection, so ConectionBank is opened
                ' only if it is not already open.
                ConectionBank.Open()
            End If
            Try
                Using Command As New SqlCommand("select iduser from Sanad_AddDecBox where Id=" & id, ConectionBank)
                    ' The user who recorded the Sanad_AddDecBox row is stored in IdUserAuto and
                    ' later passed as the last argument of SaveManualsanad. CType fails if the
                    ' query returns no row, and the outer Catch then reports that failure.
                    IdUserAuto = CType(Command.ExecuteScalar(), Long)
                End Using
            Finally
                ' A State other than 0 (Closed) leads to Close here, even when the connection was
                ' already open on entry, so the connection is always left closed after the lookup.
                If CType(ConectionBank.State, Integer) <> 0 Then
                    ConectionBank.Close()
                End If
            End Try
            Dta.Dispose()
            ' Unlike the fixed-value variant, the account ids here come from Define_Coding.
            ' moeinName is the name of the coding row that shares the same Idgroup, idKol and
            ' Idmoein and has IdTafsil 0, and TafsilName is the name of the row with the exact
            ' IdTafsil. Either subquery yields NULL when nothing matches. The counterpart branch
            ' joins on Idref rather than on a literal.
            Dta = New SqlDataAdapter("select d.Idmoein,(select top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName," _
                                           & vbCrLf & "       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName," _
                                           & vbCrLf & "	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from " _
                                           & vbCrLf & "       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Define_Coding.Idgroup,idKol,Moein_Box.T as State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox " _
                                           & vbCrLf & "       inner join Moein_Box on Sanad_AddDecBox.IDsanadBox =Moein_Box.ID " _
                                           & vbCrLf & "       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  " _
                                           & vbCrLf & "       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Sanad_AddDecBox.id=" & id.ToString _
                                           & vbCrLf & "	   union all " _
                                           & vbCrLf & "	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBox.disc,Sanad_AddDecBox.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBox.Flag-1) State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox " _
                                           & vbCrLf & "       inner join Define_Coding on Define_Coding.refrence=" & Idref & " where Sanad_AddDecBox.id=" & id.ToString & ") as d order by State", DataSource)

            Ds.Clear()
            Dta.Fill(Ds, "AddBox")
            ' As in the other loaders, this runs between the fill and the first write at
            ' ItemAutoSanad(counter).
            CountArrayToInsertGETPAY("AddBox")
            Dim sumDbed As Int64 = 0
            Dim sumCrar As Int64 = 0
            For i As Integer = 0 To Ds.Tables("AddBox").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("AddBox").Rows(i)("IdMoein")
                ' Here IsDBNull is checked, because the name subqueries can return NULL. An
                ' unmatched account therefore shows an empty name instead of failing.
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("AddBox").Rows(i)("moeinName")), "", Ds.Tables("AddBox").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("AddBox").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("AddBox").Rows(i)("TafsilName")), "", Ds.Tables("AddBox").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("AddBox").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("AddBox").Rows(i)("Disc")), "", Ds.Tables("AddBox").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("AddBox").Rows(i)("State")
                ' State 1 is placed on the credit side and any other value on the debit side. The
                ' counterpart row's State is abs(Flag - 1), so Flag 0 gives State 1 and Flag 1
                ' gives State 0.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("AddBox").Rows(i)("State") = 1, 0, Ds.Tables("AddBox").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("AddBox").Rows(i)("State") = 1, Ds.Tables("AddBox").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1

                ' The same State test feeds the running totals, so the balance check below
                ' compares exactly what was written into Bed and Bes.
                sumDbed += If(Ds.Tables("AddBox").Rows(i)("State") = 1, 0, Ds.Tables("AddBox").Rows(i)("mon"))
                sumCrar += If(Ds.Tables("AddBox").Rows(i)("State") = 1, Ds.Tables("AddBox").Rows(i)("mon"), 0)
            Next
            ' An unbalanced voucher is never saved. The method simply returns, leaving the built
            ' lines in ItemAutoSanad.
            If sumDbed <> sumCrar Then
                Exit Sub
            End If
            If Not isPreview Then
                ' This save differs from the other two only in its source table and description
                ' text. The arguments are taken in the same positional order, so any change to the
                ' parameters of SaveManualsanad must be made in all three calls.
                ManualSanad.SaveManualsanad(0,
                                     Id_User,
                                     "",
                                     Ds.Tables("AddBox").Rows(0)("AllDisc"),
                                     Ds.Tables("AddBox").Rows(0)("D_date"),
                                     "",
                                     1,
                                     1,
                                     ItemAutoSanad,
                                     0,
                                     1,
                                     CInt(typeSanad),
                                     id,
                                     "0",
                                     1, "اضافات صندوق", IdUserAuto)
            End If
        Catch ex As Exception
            ' The method name passed here tells the error record which of the three loaders
            ' failed.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getAddBox")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the deduction voucher on the same pattern as the addition variant. The counterpart
    ''' row uses Idmoein 803031 and the Define_Coding row with refrence 803031, its results go to
    ''' the DecBox table, and the save uses its own description text.
    ''' </summary>
    Private Sub NewgetDecBox(ByVal id As Integer, ByVal typeSanad As String)
        Try
            Dim Idref As Long = If(GetDefaultRefrence(CInt(typeSanad), 1) = 0, 803031, GetDefaultRefrence(CInt(typeSanad), 1))
            ' The shared adapter is replaced here, as in the other loaders, before the DecBox
            ' query is built.
            Dta.Dispose()
            ' The box branch matches the addition query, with the tafsil supplied by the LEFT JOIN
            ' on Define_FloatingCoding. The counterpart branch produces a row only if a
            ' Define_Coding row with refrence 803031 exists. Without it, only the box rows remain
            ' and the totals normally fail to balance.
            Dta = New SqlDataAdapter("SELECT d.Idmoein " &
                                                  ",moeinName " &
                                                  ",d.IdTafsil " &
                                                  ",TafsilName " &
                                                  ",d.refrence " &
                                                  ",d.disc " &
                                                  ",d.mon " &
                                                  ",d.STATE " &
                                                  ",AllDisc " &
                                                  ",D_date " &
                                                  "FROM ( " &
                                                  "SELECT (101001) AS Idmoein " &
                                                  ",N'موجودی نزد صندوق' AS MoeinName " &
                                                  ",Define_Coding.Nam " &
                                                  ",Define_Coding.refrence " &
                                                  ",Define_FloatingCoding.FloatGroupCode AS idtafsil " &
                                                  ",Define_FloatingCoding.TafsilName AS TafsilName " &
                                                  ",Moein_Box .disc " &
                                                  ",Moein_Box.mon " &
                                                  ",Moein_Box.T AS STATE " &
                                                  ",Sanad_AddDecBox.Disc AS AllDisc " &
                                                  ",Sanad_AddDecBox.D_date " &
                                                  "FROM Sanad_AddDecBox " &
                                                  "INNER JOIN Moein_Box ON Sanad_AddDecBox.IDsanadBox = Moein_Box.ID " &
                                                  "INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID " &
                                                  "INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence " &
                                                  "LEFT JOIN Define_FloatingCoding ON Define_FloatingCoding.AutoId = Define_Box.ID " &
                                                   "AND StAuto = 1 " &
                                                  "WHERE Sanad_AddDecBox.id = " & id.ToString &
                                                " UNION ALL " &
                                                  "SELECT (803031) AS Idmoein " &
                                                   ",N'کسورات' AS MoeinName " &
                                                  ",Define_Coding.Nam " &
                                                  ",Define_Coding.refrence " &
                                                  ",0 AS idtafsil " &
                                                  ",'' AS TafsilName " &
                                                  ",Sanad_AddDecBox.disc " &
                                                  ",Sanad_AddDecBox.mon " &
                                                  ",abs(Sanad_AddDecBox.Flag - 1) STATE " &
                                                  ",Sanad_AddDecBox.Disc AS AllDisc " &
                                                  ",Sanad_AddDecBox.D_date " &
                                                  "FROM Sanad_AddDecBox " &
                                                  "INNER JOIN Define_Coding ON Define_Coding.refrence = 803031 " &
                                                  "WHERE Sanad_AddDecBox.id = " & id.ToString &
                                                  " ) AS d ORDER BY STATE", DataSource)

            ' Clearing the whole DataSet also removes any AddBox table data from an earlier call,
            ' so only DecBox results remain.
            Ds.Clear()
            Dta.Fill(Ds, "DecBox")
            ' The table name passed here must match the one used in Fill and in the loop below, or
            ' the counting step and the copy step would read different tables.
            CountArrayToInsertGETPAY("DecBox")
            Dim sumDbed As Int64 = 0
            Dim sumCrar As Int64 = 0
            For i As Integer = 0 To Ds.Tables("DecBox").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("DecBox").Rows(i)("IdMoein")
                ' As in the other fixed-value variant, the moein name is a literal from the query,
                ' so the Is Nothing fallback does not come into play.
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("DecBox").Rows(i)("moeinName") Is Nothing, "", Ds.Tables("DecBox").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("DecBox").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("DecBox").Rows(i)("TafsilName")), "", Ds.Tables("DecBox").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("DecBox").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("DecBox").Rows(i)("Disc") Is Nothing, "", Ds.Tables("DecBox").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("DecBox").Rows(i)("State")
                ' A deduction row with State 1 and mon 300 gives Bes 300 and Bed 0, and every
                ' other State goes to Bed.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("DecBox").Rows(i)("State") = 1, 0, Ds.Tables("DecBox").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("DecBox").Rows(i)("State") = 1, Ds.Tables("DecBox").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1

                ' Both totals are Int64, and mon is added through late binding from the row's
                ' Object value.
                sumDbed += If(Ds.Tables("DecBox").Rows(i)("State") = 1, 0, Ds.Tables("DecBox").Rows(i)("mon"))
                sumCrar += If(Ds.Tables("DecBox").Rows(i)("State") = 1, Ds.Tables("DecBox").Rows(i)("mon"), 0)
            Next
            ' Equal totals are the only condition for saving. Voucher lines are not checked one by
            ' one, so any mix of rows that balances is accepted.
            If sumDbed <> sumCrar Then
                Exit Sub
            End If
            ' Only the save is skipped in preview mode, so the preview can read the same
            ' ItemAutoSanad contents that a save would store.
            If Not isPreview Then
                ' Header text and date are read from the first DecBox row. Every row carries the
                ' same record values, so Rows(0) is representative.
                ManualSanad.SaveManualsanad(0,
                                           Id_User,
                                           "",
                                           Ds.Tables("DecBox").Rows(0)("AllDisc"),
                                           Ds.Tables("DecBox").Rows(0)("D_date"),
                                           "",
                                           1,
                                           1,
                                           ItemAutoSanad,
                                           0,
                                           1,
                                           CInt(typeSanad),
                                           id,
                                           "0",
                                           1, "کسورات صندوق", IdUserAuto)
            End If
        Catch ex As Exception
            ' Any exception, including a failed conversion of a NULL column while filling
            ' ItemAutoSanad, ends the method here with a report that names NewgetDecBox.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetDecBox")
        End Try
    End Sub
#End Region
End Class
