' Builds accounting vouchers from a bank-deduction record in Sanad_AddDecBank, and converts the
' active charge invoices tied to a purchase invoice. Both deduction methods refill the shared
' DataSet Ds as table "DecBank" through the shared adapter Dta. They then write one article per
' row into the shared ItemAutoSanad array at the shared counter index. They call
' ManualSanad.SaveManualsanad only when debits equal credits and isPreview is false. getDecBank
' first reads the record's user over ConectionBank and looks up the deduction account through
' GetDefaultRefrence, while NewgetDecBank uses fixed account codes. The charge method lists
' invoice ids and hands each one to getFactorCharge with 9.
Imports System.Data.SqlClient

Partial Class GetSanadInfo


    ''' <summary>
    ''' Unions the bank-side rows, placed under account 101002 with the bank's floating code as
    ''' tafsil, with one deduction row under account 803031 with tafsil 0. Every article gets
    ''' Refrence 0.
    ''' </summary>
    Private Sub NewgetDecBank(ByVal id As Integer, ByVal typeSanad As String)
        Try
            Dim refrence As Long = 803031

            ' Ds.Clear empties every table in the shared DataSet, not only DecBank, so earlier
            ' results held in Ds are lost here.
            Dta.Dispose()
            ' The deduction row's STATE is abs(Flag - 1), so Flag 1 gives 0 and Flag 0 gives 1.
            ' ORDER BY STATE puts rows with STATE 0 ahead of rows with STATE 1.
            Dta = New SqlDataAdapter(" SELECT d.Idmoein  ,moeinName ,d.IdTafsil ,TafsilName ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date " &
                                     " FROM ( SELECT (101002) as Idmoein ,N'موجودی نزد بانک ها' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatGroupCode as idtafsil ,Define_FloatingCoding.TafsilName as TafsilName " &
                                     "  ,Moein_Bank.disc ,Moein_Bank.mon ,Moein_Bank.T AS STATE ,Sanad_AddDecBank.Disc AS AllDisc " &
                                     "  ,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank INNER JOIN Moein_Bank ON Sanad_AddDecBank.IDsanadBank = Moein_Bank.ID " &
                                     "  INNER JOIN Define_bank ON Moein_Bank.Idbank = Define_bank.ID INNER JOIN Define_Coding ON Define_bank.refrence = Define_Coding.refrence" &
                                     " left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and StAuto=2 " &
                                     " WHERE Sanad_AddDecBank.id = " & id.ToString &
                                     " UNION ALL SELECT (803031) as Idmoein ,N'کسورات' as MoeinName ,Define_Coding.Nam ,0 as idtafsil ,'' as TafsilName ,Sanad_AddDecBank.disc ,Sanad_AddDecBank.mon ,abs(Sanad_AddDecBank.Flag - 1) STATE  " &
                                     ",Sanad_AddDecBank.Disc AS AllDisc  ,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank " &
                                     " INNER JOIN Define_Coding ON Define_Coding.refrence = 803031 WHERE Sanad_AddDecBank.id = " & id.ToString &
                                     " ) AS d " &
                                     " ORDER BY STATE", PublicFunction.DataSource)
            Ds.Clear()
            Dta.Fill(Ds, "DecBank")

            ' The loop below indexes ItemAutoSanad by counter, so this call comes after Fill, once
            ' the DecBank rows exist, and the array must have room for each of them.
            CountArrayToInsertGETPAY("DecBank")
            Dim totalBed As Long = 0
            Dim totalBes As Long = 0
            For i As Integer = 0 To Ds.Tables("DecBank").Rows.Count - 1

                ItemAutoSanad(counter).IdMoein = Ds.Tables("DecBank").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("DecBank").Rows(i)("moeinName") Is Nothing, "", Ds.Tables("DecBank").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("DecBank").Rows(i)("IdTafsil")
                ' The left join yields a null TafsilName when the bank has no floating code with
                ' StAuto 2, and that null becomes an empty string.
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("DecBank").Rows(i)("TafsilName")), "", Ds.Tables("DecBank").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("DecBank").Rows(i)("Disc") Is Nothing, "", Ds.Tables("DecBank").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("DecBank").Rows(i)("State")
                ' STATE 1 makes the article a credit (Bes); any other value makes it a debit
                ' (Bed). For example, mon 500 with State 1 gives Bed 0 and Bes 500.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("DecBank").Rows(i)("State") = 1, 0, Ds.Tables("DecBank").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("DecBank").Rows(i)("State") = 1, Ds.Tables("DecBank").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1

                ' Totals use the same split. For example, a bank row with T = 1 and mon 500, plus
                ' a deduction with Flag 1 and mon 500 (STATE 0), gives totalBed 500 and totalBes
                ' 500, so the voucher balances.
                totalBed += If(Ds.Tables("DecBank").Rows(i)("State") = 1, 0, Ds.Tables("DecBank").Rows(i)("mon"))
                totalBes += If(Ds.Tables("DecBank").Rows(i)("State") = 1, Ds.Tables("DecBank").Rows(i)("mon"), 0)
            Next
            ' Nothing is saved unless debits equal credits, and an unbalanced voucher ends here
            ' without any message. With no rows both totals are 0, so this branch is entered, and
            ' outside preview Rows(0) throws. The Catch logs that.
            If totalBed = totalBes Then
                ' In preview the articles stay filled in ItemAutoSanad and counter stays advanced,
                ' but nothing is saved.
                If isPreview Then Exit Sub
                ' Both halves of the union take AllDisc and D_date from the same Sanad_AddDecBank
                ' row, so reading them from row 0 gives the header description and date.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("DecBank").Rows(0)("AllDisc"), Ds.Tables("DecBank").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "کسورات بانک", IdUserAuto)
            End If
        Catch ex As Exception
            ' The error is only logged and not rethrown, so the caller cannot tell that the
            ' voucher was not built.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "GetSanadInfo", "NewgetDecBank")
        End Try
    End Sub


    ''' <summary>
    ''' Differs from NewgetDecBank in three ways: it records the deduction's user, takes the
    ''' deduction account from GetDefaultRefrence, and looks up account and tafsil names in
    ''' Define_Coding. It also copies each row's Refrence into its article.
    ''' </summary>
    Friend Sub getDecBank(ByVal id As Integer, ByVal typeSanad As String)
        Try

            ' ConectionBank is shared, so it is opened only when not already open and closed again
            ' right after the scalar read.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' ExecuteScalar gives Nothing when no row has this id. The result goes to IdUserAuto,
            ' which is later passed to SaveManualsanad.
            Using commGetIdUser As SqlCommand = New SqlCommand("select iduser from Sanad_AddDecBank where Id=" & id, ConectionBank)
                IdUserAuto = commGetIdUser.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ' A result of 0 from GetDefaultRefrence selects the fallback 8030310000002. Any other
            ' result is used, with the function called a second time to fetch it.
            Dim refrence As Long = If(GetDefaultRefrence(typeSanad, 1) = 0, 8030310000002, GetDefaultRefrence(typeSanad, 1))

            Dta.Dispose()
            ' moeinName takes the account-level Define_Coding entry, the one with IdTafsil 0 under
            ' the row's group, kol and moein. TafsilName takes the entry for the row's own
            ' IdTafsil and is null when none exists.
            Dta = New SqlDataAdapter("select d.Idmoein,(select top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Define_Coding.Idgroup,idKol,Moein_Bank.T as State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Moein_Bank on Sanad_AddDecBank.IDsanadBank =Moein_Bank.ID 
       inner join Define_bank on Moein_Bank.Idbank=Define_bank.ID  
       inner join Define_Coding on Define_bank.refrence=Define_Coding.refrence where Sanad_AddDecBank.id=" & id.ToString & "
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBank.disc,Sanad_AddDecBank.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBank.Flag-1) State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Define_Coding on Define_Coding.refrence=" & refrence & " where Sanad_AddDecBank.id=" & id.ToString & ") as d order by State", PublicFunction.DataSource)
            Ds.Clear()
            Dta.Fill(Ds, "DecBank")

            CountArrayToInsertGETPAY("DecBank")
            Dim totalBed As Long = 0
            Dim totalBes As Long = 0
            For i As Integer = 0 To Ds.Tables("DecBank").Rows.Count - 1

                ItemAutoSanad(counter).IdMoein = Ds.Tables("DecBank").Rows(i)("IdMoein")
                ' Unlike NewgetDecBank, null names are detected with IsDBNull, which is how a
                ' DataRow reports SQL NULL.
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("DecBank").Rows(i)("moeinName")), "", Ds.Tables("DecBank").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("DecBank").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("DecBank").Rows(i)("TafsilName")), "", Ds.Tables("DecBank").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("DecBank").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("DecBank").Rows(i)("Disc")), "", Ds.Tables("DecBank").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("DecBank").Rows(i)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("DecBank").Rows(i)("State") = 1, 0, Ds.Tables("DecBank").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("DecBank").Rows(i)("State") = 1, Ds.Tables("DecBank").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1

                totalBed += If(Ds.Tables("DecBank").Rows(i)("State") = 1, 0, Ds.Tables("DecBank").Rows(i)("mon"))
                totalBes += If(Ds.Tables("DecBank").Rows(i)("State") = 1, Ds.Tables("DecBank").Rows(i)("mon"), 0)
            Next
            If totalBed = totalBes Then
                If isPreview Then Exit Sub
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("DecBank").Rows(0)("AllDisc"), Ds.Tables("DecBank").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "کسورات بانک", IdUserAuto)
            End If
        Catch ex As Exception
            ' This also closes the connection when the failure happens between the Open and the
            ' Close above.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "GetSanadInfo", "getDecBank")
        End Try
    End Sub
    ''' <summary>
    ''' Selects only charge invoices with Activ = 1 for the given purchase invoice and converts each
    ''' in turn with getFactorCharge using 9.
    ''' </summary>
    Private Sub FindAndConvertFactorChargByFactorBuy(ByVal IdFactor As String)
        Try
            Dim dt As New DataTable
            ' The ids go into a local DataTable rather than the shared Ds, so the Ds.Clear calls
            ' in the conversion methods cannot empty the list while it is looped over.
            Using da As SqlDataAdapter = New SqlDataAdapter("Select Id From ListFactorCharge Where IdFactor = @IdFactor And Activ = 1", DataSource)
                da.SelectCommand.Parameters.AddWithValue("@IdFactor", IdFactor)
                da.Fill(dt)
            End Using

            For Each dr As DataRow In dt.Rows
                getFactorCharge(dr("Id"), 9)
            Next
        Catch ex As Exception
            ' Here errors close the shared connection and are logged, as in the deduction
            ' methods.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Errors are logged under the label FindAndConvertOtherChargByFactorBuy, not under
            ' this method's name.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "GetSanadInfo", "FindAndConvertOtherChargByFactorBuy")
        End Try
    End Sub


End Class
