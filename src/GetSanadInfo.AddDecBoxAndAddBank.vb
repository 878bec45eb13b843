' Turns a stored cash-box addition, cash-box deduction or bank addition record into balanced
' voucher lines and saves them through ManualSanad.SaveManualsanad. Each method first runs the
' query from ReturnQuery(StateSanad, 1) on PublicFunction.ConectionBank to get a default account
' pair, and reads the record's iduser into Me.IdUserAuto. It then fills a table in Me.Ds from a
' UNION ALL query: one row for the record itself under the default accounts, plus one row per
' joined box or bank line. The rows are copied into the shared PublicFunction.ItemAutoSanad array
' from the shared counter onward and summed as debits and credits. Saving happens only when the
' sums match and Me.isPreview is False, and each call replaces Me.Dta and clears Me.Ds.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Transactions
Imports Ionic.Zip
Imports CrystalDecisions.CrystalReports.Engine.ReportDocument
Imports TtacLib

Partial Class GetSanadInfo




    ''' <summary>
    ''' Builds voucher lines for a cash-box addition: one default-account row plus one row per box
    ''' line. It saves them only if debits equal credits and this is not a preview. Any exception is
    ''' shown through GetError.
    ''' </summary>
    Friend Sub AddBox(ByVal IdSanad As Long, ByVal StateSanad As String)
        Try
            Dim NewRef As Long = 0
            Dim MoeinRef As Long = 0
            Dim DefaultRefName As String = ""
            Dim MoeinRefName As String = ""

            ' ReturnQuery picks the lookup SQL by StateSanad. Its first result row must carry the
            ' NewRef, DefaultRefName, MoeinRef and MoeinRefName columns read below.
            Dim queryCreditsel As String = ReturnQuery(StateSanad, 1)

            Dim dta_ As New DataTable
            ' This parses as (State = Open) = False, so Open is called only when the shared
            ' connection is not already open. The same test guards every Open in this file.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
            Using reader As SqlClient.SqlCommand = New SqlClient.SqlCommand(queryCreditsel, PublicFunction.ConectionBank)

                dta_.Load(reader.ExecuteReader())

            End Using

            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()

            ' Only row 0 is used. An empty result makes Rows.Item(0) throw, and a DBNull in any of
            ' the four columns fails the conversion to Long or String; both land in the Catch
            ' below.
            NewRef = dta_.Rows.Item(0)("NewRef")
            DefaultRefName = dta_.Rows.Item(0)("DefaultRefName")
            MoeinRef = dta_.Rows.Item(0)("MoeinRef")
            MoeinRefName = dta_.Rows.Item(0)("MoeinRefName")

            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
            ' IdSanad is a Long, so only digits are concatenated into the SQL. The scalar is kept
            ' for the last argument of SaveManualsanad.
            Using com As SqlClient.SqlCommand = New SqlClient.SqlCommand("select iduser from Sanad_AddDecBox where id=" & IdSanad, PublicFunction.ConectionBank)
                Me.IdUserAuto = com.ExecuteScalar()
            End Using


            ' The adapter below is built on PublicFunction.DataSource rather than ConectionBank,
            ' so the shared connection is not needed past this point.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()


            ' Me.Dta must already hold an adapter here, since Dispose is called on it before it is
            ' replaced.
            Me.Dta.Dispose()

            ' The first branch yields the record's own row: the MoeinRef and NewRef numbers are
            ' spliced in, the names come in as parameters, and State = abs(Flag - 1) turns Flag 1
            ' into 0 and Flag 0 into 1. The second branch yields one row per Moein_Box line whose
            ' box has a Define_FloatingCoding row with stauto 1, taking State from Moein_Box.T.
            ' UNION ALL takes the first branch's numeric type for Idmoein, so SQL Server converts
            ' '' to 0 in the line rows.
            Me.Dta = New SqlClient.SqlDataAdapter("SELECT " & MoeinRef & " as Idmoein ,(@MoeinRefName ) AS moeinName ," & NewRef & " as IdTafsil ,@DefaultRefName AS TafsilName ,0 as refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date 
           FROM ( SELECT Sanad_AddDecBox.disc ,Sanad_AddDecBox.mon ,abs(Sanad_AddDecBox.Flag - 1) STATE ,Sanad_AddDecBox.Disc AS AllDisc ,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox WHERE Sanad_AddDecBox.id = " & IdSanad & ") AS d  

	   union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from  ( SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,Moein_Box.T as State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Moein_Box on Sanad_AddDecBox.IDsanadBox =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_AddDecBox.id=" & IdSanad & ") as d", PublicFunction.DataSource)
            ' The names are bound as parameters, so quotes in them stay data, unlike the numbers
            ' spliced into the text.
            Me.Dta.SelectCommand.Parameters.AddWithValue("@MoeinRefName", MoeinRefName)
            Me.Dta.SelectCommand.Parameters.AddWithValue("@DefaultRefName", DefaultRefName)


            ' Clear empties every table in Me.Ds; without it, Fill would append to rows left in
            ' AddBox by an earlier call.
            Me.Ds.Clear()
            Me.Dta.Fill(Me.Ds, "AddBox")

            ' This receives the name of the just-filled table. The loop below writes
            ' PublicFunction.ItemAutoSanad at the shared counter, which this method never resets.
            CountArrayToInsertGETPAY("AddBox")


            Dim sumbd As Long = 0
            Dim sumbes As Long = 0
            ' Each row becomes one voucher item. State 1 makes it a credit (Bes = mon, Bed = 0),
            ' and any other State makes it a debit. Example: a record with Flag 1 and mon 500 gets
            ' State 0 and Bed 500, and a box line with T 1 and mon 500 gets Bes 500, so the sums
            ' match.
            For i As Integer = 0 To Me.Ds.Tables("AddBox").Rows.Count - 1
                PublicFunction.ItemAutoSanad(counter).IdMoein = Me.Ds.Tables("AddBox").Rows(i)("IdMoein")
                PublicFunction.ItemAutoSanad(counter).MoeinName = If(IsDBNull(Me.Ds.Tables("AddBox").Rows(i)("moeinName")), "", Me.Ds.Tables("AddBox").Rows(i)("moeinName"))
                PublicFunction.ItemAutoSanad(counter).IdTafsil = Me.Ds.Tables("AddBox").Rows(i)("IdTafsil")
                PublicFunction.ItemAutoSanad(counter).TafsilName = If(IsDBNull(Me.Ds.Tables("AddBox").Rows(i)("TafsilName")), "", Me.Ds.Tables("AddBox").Rows(i)("TafsilName"))
                PublicFunction.ItemAutoSanad(counter).Refrence = Me.Ds.Tables("AddBox").Rows(i)("Refrence")
                PublicFunction.ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Me.Ds.Tables("AddBox").Rows(i)("Disc")), "", Me.Ds.Tables("AddBox").Rows(i)("Disc"))
                PublicFunction.ItemAutoSanad(counter).State = Me.Ds.Tables("AddBox").Rows(i)("State")
                PublicFunction.ItemAutoSanad(counter).Bed = If(Me.Ds.Tables("AddBox").Rows(i)("State") = 1, 0, Me.Ds.Tables("AddBox").Rows(i)("mon"))
                PublicFunction.ItemAutoSanad(counter).Bes = If(Me.Ds.Tables("AddBox").Rows(i)("State") = 1, Me.Ds.Tables("AddBox").Rows(i)("mon"), 0)
                PublicFunction.ItemAutoSanad(counter).idchk = 0

                ' counter advances once per row and stays advanced even when the method exits
                ' below without saving.
                counter += 1

                ' The sums use the same State rule as Bed and Bes, so they total exactly what was
                ' written to the array.
                sumbd += If(Me.Ds.Tables("AddBox").Rows(i)("State") = 1, 0, Me.Ds.Tables("AddBox").Rows(i)("mon"))
                sumbes += If(Me.Ds.Tables("AddBox").Rows(i)("State") = 1, Me.Ds.Tables("AddBox").Rows(i)("mon"), 0)
            Next
            ' An unbalanced voucher is dropped silently, with no save and no error, but the items
            ' written above remain in PublicFunction.ItemAutoSanad.
            If sumbd <> sumbes Then
                Exit Sub
            End If
            ' In preview, the built items and the AddBox table are kept and nothing is saved.
            If Me.isPreview Then
                Exit Sub
            End If
            ' Rows(0) works whichever branch comes first, because every row reads AllDisc and
            ' D_date from the same Sanad_AddDecBox row. With no rows, both sums are 0 and pass the
            ' balance check, but Rows(0) then throws, and the Catch shows it through GetError.
            ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Me.Ds.Tables("AddBox").Rows(0)("AllDisc"), Ds.Tables("AddBox").Rows(0)("D_date"), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "اضافات صندوق", Me.IdUserAuto)
        Catch ex As Exception
            ' The message, stack trace, class name and method name go to GetError. The exception
            ' is not rethrown, so the caller carries on.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "AddBox")

        End Try

    End Sub

    ''' <summary>
    ''' Builds and saves the voucher for a cash-box deduction the way AddBox does, with the same
    ''' query on Sanad_AddDecBox. Only the Ds table name, the label passed to SaveManualsanad and
    ''' the placement of the lookup outside the Try differ.
    ''' </summary>
    Friend Sub DecBox(ByVal IdSanad As Long, ByVal StateSanad As String)
        Dim NewRef As Long = 0
        Dim MoeinRef As Long = 0
        Dim DefaultRefName As String = ""
        Dim MoeinRefName As String = ""

        ' This is the same lookup as AddBox: the first row of the ReturnQuery(StateSanad, 1)
        ' result supplies the default account pair.
        Dim queryCreditsel As String = ReturnQuery(StateSanad, 1)

        Dim dta_ As New DataTable
        If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
        Using reader As SqlClient.SqlCommand = New SqlClient.SqlCommand(queryCreditsel, PublicFunction.ConectionBank)

            dta_.Load(reader.ExecuteReader())

        End Using

        ' The lookup above runs outside the Try, so a missing first row or a failed query reaches
        ' the caller here. In AddBox the same failure is shown by its Catch.
        If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()

        ' A DBNull in any of these four columns also throws to the caller, since the conversions
        ' run before the Try.
        NewRef = dta_.Rows.Item(0)("NewRef")
        DefaultRefName = dta_.Rows.Item(0)("DefaultRefName")
        MoeinRef = dta_.Rows.Item(0)("MoeinRef")
        MoeinRefName = dta_.Rows.Item(0)("MoeinRefName")

        Try

            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
            Using com As SqlClient.SqlCommand = New SqlClient.SqlCommand("select iduser from Sanad_AddDecBox where id=" & IdSanad, PublicFunction.ConectionBank)
                Me.IdUserAuto = com.ExecuteScalar()
            End Using


            ' The connection is closed before the adapter runs on PublicFunction.DataSource, as in
            ' AddBox.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Me.Dta.Dispose()

            ' The header row again takes State from abs(Flag - 1) and the line rows from
            ' Moein_Box.T. A balanced record therefore needs the header on the opposite side from
            ' its lines.
            Me.Dta = New SqlClient.SqlDataAdapter("select " & MoeinRef & " as Idmoein,(@MoeinRefName) as moeinName,
       " & NewRef & " as IdTafsil,(@DefaultRefName) as TafsilName,
	   0 as refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Sanad_AddDecBox.disc,Sanad_AddDecBox.mon,abs(Sanad_AddDecBox.Flag-1) State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
        where Sanad_AddDecBox.id=" & IdSanad & ") as d  

	   union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from  ( SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,Moein_Box.T as State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Moein_Box on Sanad_AddDecBox.IDsanadBox =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_AddDecBox.id=" & IdSanad & ") as d", PublicFunction.DataSource)
            Me.Dta.SelectCommand.Parameters.AddWithValue("@MoeinRefName", MoeinRefName)
            Me.Dta.SelectCommand.Parameters.AddWithValue("@DefaultRefName", DefaultRefName)


            ' Clearing the whole DataSet also removes tables filled by AddBox or AddBank calls on
            ' this instance.
            Me.Ds.Clear()
            Me.Dta.Fill(Me.Ds, "DecBox")

            CountArrayToInsertGETPAY("DecBox")

            Dim sumbd As Long = 0
            Dim sumbes As Long = 0
            ' As in AddBox, State 1 credits mon and any other State debits it.
            For i As Integer = 0 To Me.Ds.Tables("DecBox").Rows.Count - 1
                PublicFunction.ItemAutoSanad(counter).IdMoein = Me.Ds.Tables("DecBox").Rows(i)("IdMoein")
                PublicFunction.ItemAutoSanad(counter).MoeinName = If(IsDBNull(Me.Ds.Tables("DecBox").Rows(i)("moeinName")), "", Me.Ds.Tables("DecBox").Rows(i)("moeinName"))
                PublicFunction.ItemAutoSanad(counter).IdTafsil = Me.Ds.Tables("DecBox").Rows(i)("IdTafsil")
                PublicFunction.ItemAutoSanad(counter).TafsilName = If(IsDBNull(Me.Ds.Tables("DecBox").Rows(i)("TafsilName")), "", Me.Ds.Tables("DecBox").Rows(i)("TafsilName"))
                PublicFunction.ItemAutoSanad(counter).Refrence = Me.Ds.Tables("DecBox").Rows(i)("Refrence")
                PublicFunction.ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Me.Ds.Tables("DecBox").Rows(i)("Disc")), "", Me.Ds.Tables("DecBox").Rows(i)("Disc"))
                PublicFunction.ItemAutoSanad(counter).State = Me.Ds.Tables("DecBox").Rows(i)("State")
                PublicFunction.ItemAutoSanad(counter).Bed = If(Me.Ds.Tables("DecBox").Rows(i)("State") = 1, 0, Me.Ds.Tables("DecBox").Rows(i)("mon"))
                PublicFunction.ItemAutoSanad(counter).Bes = If(Me.Ds.Tables("DecBox").Rows(i)("State") = 1, Me.Ds.Tables("DecBox").Rows(i)("mon"), 0)
                PublicFunction.ItemAutoSanad(counter).idchk = 0

                counter += 1

                sumbd += If(Me.Ds.Tables("DecBox").Rows(i)("State") = 1, 0, Me.Ds.Tables("DecBox").Rows(i)("mon"))
                sumbes += If(Me.Ds.Tables("DecBox").Rows(i)("State") = 1, Me.Ds.Tables("DecBox").Rows(i)("mon"), 0)


            Next
            ' Unbalanced or preview runs return without saving or reporting, leaving the items in
            ' PublicFunction.ItemAutoSanad.
            If sumbd <> sumbes Then
                Exit Sub
            End If
            If Me.isPreview Then
                Exit Sub
            End If
            ' IdSanad, StateSanad and the iduser read from Sanad_AddDecBox are passed along with
            ' the built items and the deduction label.
            ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Me.Ds.Tables("DecBox").Rows(0)("AllDisc"), Ds.Tables("DecBox").Rows(0)("D_date"), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "کسورات صندوق", Me.IdUserAuto)
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "DecBox")

        End Try

    End Sub

    ''' <summary>
    ''' Bank counterpart of AddBox. It reads Sanad_AddDecBank, takes line rows from Moein_Bank
    ''' joined to Define_bank, and matches floating codes with stauto 2 instead of 1. As in DecBox,
    ''' the default-account lookup runs before the Try.
    ''' </summary>
    Friend Sub AddBank(ByVal IdSanad As Long, ByVal StateSanad As String)
        Dim IdRefConect As String = ""
        Dim NewRefBank As Long = 0
        Dim MoeinRefBank As Long = 0
        Dim DefaultRefNameBank As String = ""
        Dim MoeinRefNameBank As String = ""


        ' The arguments match the box methods, and only StateSanad chooses the lookup, so the
        ' Bank-suffixed locals receive the same four columns.
        Dim queryCreditsel As String = ReturnQuery(StateSanad, 1)

        Dim dta_ As New DataTable
        If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
        Using reader As SqlClient.SqlCommand = New SqlClient.SqlCommand(queryCreditsel, PublicFunction.ConectionBank)

            dta_.Load(reader.ExecuteReader())

        End Using

        If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()

        ' An empty lookup or a DBNull here throws to the caller, since the Try starts below.
        NewRefBank = dta_.Rows.Item(0)("NewRef")
        DefaultRefNameBank = dta_.Rows.Item(0)("DefaultRefName")
        MoeinRefBank = dta_.Rows.Item(0)("MoeinRef")
        MoeinRefNameBank = dta_.Rows.Item(0)("MoeinRefName")

        Try

            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then PublicFunction.ConectionBank.Open()
            ' The user id comes from Sanad_AddDecBank, the table the voucher is built from.
            Using com As SqlClient.SqlCommand = New SqlClient.SqlCommand("select iduser from Sanad_AddDecBank where id=" & IdSanad, PublicFunction.ConectionBank)
                Me.IdUserAuto = com.ExecuteScalar()
            End Using

            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Me.Dta.Dispose()

            ' Define_bank.n_bank is aliased Nam so both UNION ALL branches expose the same
            ' TafsilName column. All three joins are inner, so only bank lines whose bank has a
            ' Define_FloatingCoding row with stauto 2 produce rows.
            Me.Dta = New SqlClient.SqlDataAdapter("select " & MoeinRefBank & " as Idmoein,(@MoeinRefName) as moeinName,
       " & NewRefBank & " as IdTafsil,(@DefaultRefName) as TafsilName,
	   0 as refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Sanad_AddDecBank.disc,Sanad_AddDecBank.mon,abs(Sanad_AddDecBank.Flag-1) State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
        where Sanad_AddDecBank.id=" & IdSanad & ") as d 
	   union all
	  select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from(SELECT Define_bank.n_bank as Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,Moein_Bank.T as State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Moein_Bank on Sanad_AddDecBank.IDsanadBank =Moein_Bank.ID 
       inner join Define_bank on Moein_Bank.Idbank=Define_bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_AddDecBank.id=" & IdSanad & ") as d", PublicFunction.DataSource)
            ' The bank-suffixed names are bound to the same parameter names the SQL text uses.
            Me.Dta.SelectCommand.Parameters.AddWithValue("@MoeinRefName", MoeinRefNameBank)
            Me.Dta.SelectCommand.Parameters.AddWithValue("@DefaultRefName", DefaultRefNameBank)


            ' Clearing first leaves the AddBank table holding only this record's rows after Fill.
            Me.Ds.Clear()
            Me.Dta.Fill(Me.Ds, "AddBank")

            CountArrayToInsertGETPAY("AddBank")

            Dim sumbd As Long = 0
            Dim sumbes As Long = 0
            ' State 1 credits mon and any other State debits it, as in the box methods.
            For i As Integer = 0 To Me.Ds.Tables("AddBank").Rows.Count - 1
                PublicFunction.ItemAutoSanad(counter).IdMoein = Me.Ds.Tables("AddBank").Rows(i)("IdMoein")
                PublicFunction.ItemAutoSanad(counter).MoeinName = If(IsDBNull(Me.Ds.Tables("AddBank").Rows(i)("moeinName")), "", Me.Ds.Tables("AddBank").Rows(i)("moeinName"))
                PublicFunction.ItemAutoSanad(counter).IdTafsil = Me.Ds.Tables("AddBank").Rows(i)("IdTafsil")
                PublicFunction.ItemAutoSanad(counter).TafsilName = If(IsDBNull(Me.Ds.Tables("AddBank").Rows(i)("TafsilName")), "", Me.Ds.Tables("AddBank").Rows(i)("TafsilName"))
                PublicFunction.ItemAutoSanad(counter).Refrence = Me.Ds.Tables("AddBank").Rows(i)("Refrence")
                PublicFunction.ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Me.Ds.Tables("AddBank").Rows(i)("Disc")), "", Me.Ds.Tables("AddBank").Rows(i)("Disc"))
                PublicFunction.ItemAutoSanad(counter).State = Me.Ds.Tables("AddBank").Rows(i)("State")
                PublicFunction.ItemAutoSanad(counter).Bed = If(Me.Ds.Tables("AddBank").Rows(i)("State") = 1, 0, Me.Ds.Tables("AddBank").Rows(i)("mon"))
                PublicFunction.ItemAutoSanad(counter).Bes = If(Me.Ds.Tables("AddBank").Rows(i)("State") = 1, Me.Ds.Tables("AddBank").Rows(i)("mon"), 0)
                PublicFunction.ItemAutoSanad(counter).idchk = 0

                counter += 1

                sumbd += If(Me.Ds.Tables("AddBank").Rows(i)("State") = 1, 0, Me.Ds.Tables("AddBank").Rows(i)("mon"))
                sumbes += If(Me.Ds.Tables("AddBank").Rows(i)("State") = 1, Me.Ds.Tables("AddBank").Rows(i)("mon"), 0)
            Next
            ' The method exits without saving when debits and credits differ or in preview. The
            ' counter and the array keep the rows written above.
            If sumbd <> sumbes Then
                Exit Sub
            End If
            If Me.isPreview Then
                Exit Sub
            End If
            ' Row 0 supplies the description and date. With no rows, both sums are 0, so this
            ' indexing throws into the Catch.
            ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Me.Ds.Tables("AddBank").Rows(0)("AllDisc"), Ds.Tables("AddBank").Rows(0)("D_date"), "", 1, 1, PublicFunction.ItemAutoSanad, 0, 1, StateSanad,
                                        IdSanad, 0, 1, "اضافات بانک", Me.IdUserAuto)
        Catch ex As Exception
            ' The error is reported to GetError under the method name AddBank and is not rethrown.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "AddBank")

        End Try

    End Sub


End Class
