' Builds balanced accounting voucher lines for box deductions and bank additions and passes them
' to ManualSanad.SaveManualsanad. Each method picks a reference code, queries the detail rows of
' one header record plus one counter row for that reference, and copies every row into the shared
' PublicFunction.ItemAutoSanad array from the shared counter onward. Rows with State 1 become Bes
' amounts and all others Bed amounts; the voucher is saved only when both totals match and
' isPreview is off. The methods share the class fields Dta, Ds, counter and IdUserAuto, so each
' call replaces the previous call's data.
Imports System.Data.SqlClient

Partial Friend Class GetSanadInfo
#Region " GetDataSanad "

    ''' <summary>
    ''' کسورات صندوق
    ''' </summary>
    ''' <param name="id">ID Autoincrement</param>
    ''' <param name="typeSanad">Type Sanad</param>
    Friend Sub getDecBox(ByVal id As Integer, ByVal typeSanad As String)
        ' Any failure, including a header id that does not exist, is reported through
        ' PublicFunction.GetError; nothing is raised to the caller.
        Try
            Dim refk As Long
            ' A result of 0 means no reference is configured for this voucher type, so the fixed
            ' fallback is used; otherwise the call is repeated to take its value.
            If PublicFunction.GetDefaultRefrence(typeSanad, 1) = 0 Then
                refk = 8030310000002
            Else
                refk = PublicFunction.GetDefaultRefrence(typeSanad, 1)
            End If
            ' ExecuteScalar needs an open connection, so it is opened only when not already open.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Using cmd2 As New SqlClient.SqlCommand("select iduser from Sanad_AddDecBox where Id=" & id.ToString, PublicFunction.ConectionBank)
                ' IdUserAuto holds the user stored on the header record and goes to the save call
                ' as its last argument.
                IdUserAuto = cmd2.ExecuteScalar
            End Using

            ' Closed right after the lookup because the adapter below works through
            ' PublicFunction.DataSource, not ConectionBank.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            ' Dta is a shared field, so the previous adapter is disposed before a new one replaces
            ' it.
            Dta.Dispose()
            ' The first branch gives one row per Moein_Box line of the header, with State taken
            ' from T; the second adds one counter row for the header amount on the account whose
            ' refrence equals refk, with State = abs(Flag-1), so Flag 0 gives 1 and Flag 1 gives
            ' 0. The TafsilName subquery must match at most one Define_Coding row, and ordering by
            ' State lists State 0 rows first.
            Dta = New SqlClient.SqlDataAdapter("select d.Idmoein,(select top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Define_Coding.Idgroup,idKol,Moein_Box.T as State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Moein_Box on Sanad_AddDecBox.IDsanadBox =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Sanad_AddDecBox.id=" & id.ToString & "
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBox.disc,Sanad_AddDecBox.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBox.Flag-1) State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Define_Coding on Define_Coding.refrence=" & refk & " where Sanad_AddDecBox.id=" & id.ToString & ") as d order by State", PublicFunction.DataSource)
            ' Fill adds rows to an existing table, so clearing the shared DataSet keeps a previous
            ' call's rows from being posted again.
            Ds.Clear()
            Dta.Fill(Ds, "DecBox")

            ' Runs before the loop, which writes ItemAutoSanad entries starting at the current
            ' counter.
            CountArrayToInsertGETPAY("DecBox")
            Dim SumSafheBed As Long = 0
            Dim SumSafheBes As Long = 0
            For i As Integer = 0 To Ds.Tables("DecBox").Rows.Count - 1
                PublicFunction.ItemAutoSanad(counter).IdMoein = Ds.Tables("DecBox").Rows(i).Item("IdMoein")
                ' The name subqueries yield NULL when no coding row matches, which is stored as an
                ' empty string.
                PublicFunction.ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("DecBox").Rows(i).Item("moeinName")), "", Ds.Tables("DecBox").Rows(i).Item("moeinName"))
                PublicFunction.ItemAutoSanad(counter).IdTafsil = Ds.Tables("DecBox").Rows(i).Item("IdTafsil")
                PublicFunction.ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("DecBox").Rows(i).Item("TafsilName")), "", Ds.Tables("DecBox").Rows(i).Item("TafsilName"))
                PublicFunction.ItemAutoSanad(counter).Refrence = Ds.Tables("DecBox").Rows(i).Item("Refrence")
                PublicFunction.ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("DecBox").Rows(i).Item("Disc")), "", Ds.Tables("DecBox").Rows(i).Item("Disc"))
                PublicFunction.ItemAutoSanad(counter).State = Ds.Tables("DecBox").Rows(i).Item("State")
                ' Each row lands on one side only: State 1 fills Bes with mon and Bed with 0, any
                ' other State the reverse.
                PublicFunction.ItemAutoSanad(counter).Bed = If(Ds.Tables("DecBox").Rows(i).Item("State") = 1, 0, Ds.Tables("DecBox").Rows(i).Item("mon"))
                PublicFunction.ItemAutoSanad(counter).Bes = If(Ds.Tables("DecBox").Rows(i).Item("State") = 1, Ds.Tables("DecBox").Rows(i).Item("mon"), 0)
                PublicFunction.ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' The totals use the same State rule as Bed and Bes, so they equal the sums of
                ' those columns.
                SumSafheBed += If(Ds.Tables("DecBox").Rows(i).Item("State") = 1, 0, Ds.Tables("DecBox").Rows(i).Item("mon"))
                SumSafheBes += If(Ds.Tables("DecBox").Rows(i).Item("State") = 1, Ds.Tables("DecBox").Rows(i).Item("mon"), 0)
            Next
            ' Example: lines of 300 and 200 with T 0 give SumSafheBed 500; a header of 500 with
            ' Flag 0 gives State 1 and SumSafheBes 500, so it saves; a header of 450 leaves 500
            ' against 450 and nothing is saved, though ItemAutoSanad stays filled.
            If SumSafheBed = SumSafheBes Then
                ' In preview the items remain in ItemAutoSanad for display and the method returns
                ' before saving.
                If isPreview Then
                    Exit Sub
                End If
                ' Header description and date are taken from row 0, which holds because both union
                ' branches repeat the same header's Disc and D_date. With no rows both sums are 0,
                ' so this line is reached and Rows(0) throws, ending in the Catch.
                ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Ds.Tables("DecBox").Rows(0).Item("AllDisc"), Ds.Tables("DecBox").Rows(0).Item("D_date"), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1,
                                           typeSanad, id, 0, 1, "کسورات صندوق", IdUserAuto)
            End If
        Catch ex As Exception
            ' Closes the connection if the failure came after it was opened for the user lookup.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getDecBox")
        End Try
    End Sub
    ''' <summary>
    ''' اضافات بانک
    ''' </summary>
    ''' <param name="id">ID Autoincrement</param>
    ''' <param name="typeSanad">Type Sanad</param>
    Private Sub NewgetAddBank(ByVal id As Integer, ByVal typeSanad As String)
        ' Follows the getAddBank flow but neither opens ConectionBank nor reads the header user,
        ' so the IdUserAuto sent to the save call is whatever an earlier call left in the field.
        Try
            Dim refk As Long
            ' The fallback here is a different code from the one getAddBank uses.
            If PublicFunction.GetDefaultRefrence(typeSanad, 1) = 0 Then
                refk = 603005
            Else
                refk = PublicFunction.GetDefaultRefrence(typeSanad, 1)
            End If
            Dta.Dispose()
            ' Bank rows report the fixed Idmoein 101002 and a fixed name; their tafsil id and name
            ' come from Define_FloatingCoding matched on the bank ID with StAuto 2, and are NULL
            ' when no such row exists. The counter row has Idmoein 603005, tafsil 0 and an empty
            ' name, with State = abs(Flag-1) as in getDecBox.
            Dta = New SqlClient.SqlDataAdapter("SELECT d.Idmoein , moeinName ,d.IdTafsil , TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM (" _
                                                      & " SELECT (101002) as Idmoein ,N'موجودی نزد بانک ها' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatGroupCode as idtafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Define_Coding.refrence ,Moein_Bank.disc ,Moein_Bank.mon ,Moein_Bank.T AS STATE ,Sanad_AddDecBank.Disc AS AllDisc ,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank INNER JOIN Moein_Bank ON Sanad_AddDecBank.IDsanadBank = Moein_Bank.ID INNER JOIN Define_bank ON Moein_Bank.Idbank = Define_bank.ID INNER JOIN Define_Coding ON Define_bank.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and StAuto=2 WHERE Sanad_AddDecBank.id = " & id.ToString &
                                                      " UNION ALL SELECT (603005) as Idmoein ,N'اضافات' as MoeinName ,Define_Coding.Nam ,0 as idtafsil ,'' as TafsilName ,Define_Coding.refrence ,Sanad_AddDecBank.disc ,Sanad_AddDecBank.mon ,abs(Sanad_AddDecBank.Flag - 1) STATE ,Sanad_AddDecBank.Disc AS AllDisc ,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank INNER JOIN Define_Coding ON Define_Coding.refrence = " &
                                                      refk & " WHERE Sanad_AddDecBank.id = " & id.ToString &
                                                      " ) AS d ORDER BY STATE", PublicFunction.DataSource)
            Ds.Clear()
            Dta.Fill(Ds, "AddBank")
            CountArrayToInsertGETPAY("AddBank")
            Dim SumSafheBed As Long = 0
            Dim SumSafheBes As Long = 0
            For i As Integer = 0 To Ds.Tables("AddBank").Rows.Count - 1
                PublicFunction.ItemAutoSanad(counter).IdMoein = Ds.Tables("AddBank").Rows(i).Item("IdMoein")
                ' Both union branches supply a literal MoeinName, so this column always has a
                ' value.
                PublicFunction.ItemAutoSanad(counter).MoeinName = If(Ds.Tables("AddBank").Rows(i).Item("moeinName") Is Nothing, "", Ds.Tables("AddBank").Rows(i).Item("moeinName"))
                PublicFunction.ItemAutoSanad(counter).IdTafsil = Ds.Tables("AddBank").Rows(i).Item("IdTafsil")
                PublicFunction.ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("AddBank").Rows(i).Item("TafsilName")), "", Ds.Tables("AddBank").Rows(i).Item("TafsilName"))
                PublicFunction.ItemAutoSanad(counter).Refrence = Ds.Tables("AddBank").Rows(i).Item("Refrence")
                PublicFunction.ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("AddBank").Rows(i).Item("Disc") Is Nothing, "", Ds.Tables("AddBank").Rows(i).Item("Disc"))
                PublicFunction.ItemAutoSanad(counter).State = Ds.Tables("AddBank").Rows(i).Item("State")
                PublicFunction.ItemAutoSanad(counter).Bed = If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, 0, Ds.Tables("AddBank").Rows(i).Item("mon"))
                PublicFunction.ItemAutoSanad(counter).Bes = If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, Ds.Tables("AddBank").Rows(i).Item("mon"), 0)
                PublicFunction.ItemAutoSanad(counter).idchk = 0
                counter += 1
                SumSafheBed += If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, 0, Ds.Tables("AddBank").Rows(i).Item("mon"))
                SumSafheBes += If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, Ds.Tables("AddBank").Rows(i).Item("mon"), 0)
            Next
            ' Saving again requires equal totals, with preview stopping before the save.
            If SumSafheBed = SumSafheBes Then
                If isPreview Then
                    Exit Sub
                End If
                ' Same save call as getAddBank, so both produce vouchers with the same label and
                ' type.
                ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Ds.Tables("AddBank").Rows(0).Item("AllDisc"), Ds.Tables("AddBank").Rows(0).Item("D_date"), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1,
                                           typeSanad, id, 0, 1, "اضافات بانک", IdUserAuto)
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetAddBank")
        End Try
    End Sub
    ''' <summary>
    ''' اضافات بانک
    ''' </summary>
    ''' <param name="id">ID Autoincrement</param>
    ''' <param name="typeSanad">Type Sanad</param>
    Friend Sub getAddBank(ByVal id As Integer, ByVal typeSanad As String)
        ' Mirrors getDecBox step for step, but reads the bank tables Sanad_AddDecBank, Moein_Bank
        ' and Define_bank.
        Try
            Dim refk As Long
            If PublicFunction.GetDefaultRefrence(typeSanad, 1) = 0 Then
                refk = 6030050000002
            Else
                refk = PublicFunction.GetDefaultRefrence(typeSanad, 1)
            End If
            If Not PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' Reads the user from the bank header table, not the box header used by getDecBox.
            Using cmd2 As New SqlClient.SqlCommand("select iduser from Sanad_AddDecBank where Id=" & id.ToString, PublicFunction.ConectionBank)
                IdUserAuto = cmd2.ExecuteScalar
            End Using

            If Not PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Dta.Dispose()
            ' Same shape as the getDecBox query: one row per Moein_Bank line with State from T,
            ' plus a counter row on refk with State = abs(Flag-1), ordered so State 0 rows come
            ' first.
            Dta = New SqlClient.SqlDataAdapter("select d.Idmoein,(select top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Define_Coding.Idgroup,idKol,Moein_Bank.T as State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Moein_Bank on Sanad_AddDecBank.IDsanadBank =Moein_Bank.ID 
       inner join Define_bank on Moein_Bank.Idbank=Define_bank.ID  
       inner join Define_Coding on Define_bank.refrence=Define_Coding.refrence where Sanad_AddDecBank.id=" & id.ToString & "
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBank.disc,Sanad_AddDecBank.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBank.Flag-1) State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Define_Coding on Define_Coding.refrence=" & refk & " where Sanad_AddDecBank.id=" & id.ToString & ") as d order by State", PublicFunction.DataSource)
            ' Clearing keeps rows from an earlier AddBank or DecBox fill out of this voucher.
            Ds.Clear()
            Dta.Fill(Ds, "AddBank")
            CountArrayToInsertGETPAY("AddBank")
            Dim SumSafheBed As Long = 0
            Dim SumSafheBes As Long = 0
            For i As Integer = 0 To Ds.Tables("AddBank").Rows.Count - 1
                PublicFunction.ItemAutoSanad(counter).IdMoein = Ds.Tables("AddBank").Rows(i).Item("IdMoein")
                PublicFunction.ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("AddBank").Rows(i).Item("moeinName")), "", Ds.Tables("AddBank").Rows(i).Item("moeinName"))
                PublicFunction.ItemAutoSanad(counter).IdTafsil = Ds.Tables("AddBank").Rows(i).Item("IdTafsil")
                PublicFunction.ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("AddBank").Rows(i).Item("TafsilName")), "", Ds.Tables("AddBank").Rows(i).Item("TafsilName"))
                PublicFunction.ItemAutoSanad(counter).Refrence = Ds.Tables("AddBank").Rows(i).Item("Refrence")
                PublicFunction.ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("AddBank").Rows(i).Item("Disc")), "", Ds.Tables("AddBank").Rows(i).Item("Disc"))
                PublicFunction.ItemAutoSanad(counter).State = Ds.Tables("AddBank").Rows(i).Item("State")
                PublicFunction.ItemAutoSanad(counter).Bed = If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, 0, Ds.Tables("AddBank").Rows(i).Item("mon"))
                PublicFunction.ItemAutoSanad(counter).Bes = If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, Ds.Tables("AddBank").Rows(i).Item("mon"), 0)
                PublicFunction.ItemAutoSanad(counter).idchk = 0
                counter += 1
                SumSafheBed += If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, 0, Ds.Tables("AddBank").Rows(i).Item("mon"))
                SumSafheBes += If(Ds.Tables("AddBank").Rows(i).Item("State") = 1, Ds.Tables("AddBank").Rows(i).Item("mon"), 0)
            Next
            ' Unequal totals skip the save without any error report.
            If SumSafheBed = SumSafheBes Then
                If isPreview Then
                    Exit Sub
                End If
                ' Row 0 supplies the header description and date; an empty result makes this
                ' access throw into the Catch.
                ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Ds.Tables("AddBank").Rows(0).Item("AllDisc"), Ds.Tables("AddBank").Rows(0).Item("D_date"), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1,
                                           typeSanad, id, 0, 1, "اضافات بانک", IdUserAuto)
            End If
        Catch ex As Exception
            ' Keeps ConectionBank from staying open when the user lookup or a later step fails.
            If Not PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getAddBank")
        End Try
    End Sub


#End Region

End Class
