' Turns one stored Sanad_BOXTBOX, Sanad_BankTBank or Sanad_PTP record into voucher lines and
' passes them to ManualSanad.SaveManualsanad. Each method reads the record's debit and credit
' entries with one UNION ALL query into the shared Ds through the shared Dta adapter. It then
' copies each row into ItemAutoSanad from the shared counter onward and totals the debit and
' credit amounts. The voucher is saved only when the two totals match and isPreview is False.
' getBoxToBox and getBankToBank first read the record's iduser into IdUserAuto, which the save
' receives; the two New methods skip that read. Errors go to GetError with the method's name.
Imports System.Data.SqlClient
Partial Class GetSanadInfo

    ''' <summary>
    ''' Builds voucher lines for one Sanad_BOXTBOX record. Its IdSanadBed entry becomes the debit
    ''' line (State 0) and its IdSanadBes entry the credit line (State 1). Any exception is
    ''' reported through GetError, so a failure ends the call with nothing saved and a message.
    ''' </summary>
    Friend Sub getBoxToBox(ByVal id As Integer, ByVal typeSanad As String)
        'tbcodeBed= idhesabBes
        Try
            ' ConectionBank is opened only for this one scalar read and is closed again before the
            ' adapter query, which runs through DataSource instead; the Catch also closes it, so a
            ' failed read does not leave it open.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("select iduser from Sanad_BOXTBOX where Id=@id", ConectionBank)
                cmd.Parameters.AddWithValue("@id", id)
                ' ExecuteScalar gives the first column of the first row, or Nothing when no
                ' Sanad_BOXTBOX row has this Id; the shared IdUserAuto keeps it for the last
                ' argument of the save.
                IdUserAuto = cmd.ExecuteScalar()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ' Dta is a shared field reused by every method here, so the previous adapter is
            ' disposed before a new one replaces it.
            Dta.Dispose()
            ' The inner UNION ALL returns a State 0 row for the IdSanadBed ledger entry and a
            ' State 1 row for IdSanadBes. Each row is tied to its Define_Coding row through
            ' Define_Box.refrence, and inner joins drop a side whose box or coding row is missing.
            ' The outer select looks up the moein name (IdTafsil=0) and the tafsil name under the
            ' same Idgroup/idKol/Idmoein. If a lookup matches more than one row, SQL Server raises
            ' an error that lands in the Catch.
            Dta = New SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,0 as State,Sanad_BOXTBOX.Disc as AllDisc,Sanad_BOXTBOX.D_date FROM Sanad_BOXTBOX 
       inner join Moein_Box on Sanad_BOXTBOX.IdSanadBed =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Sanad_BOXTBOX.id=@id
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,1 as State,Sanad_BOXTBOX.Disc as AllDisc,Sanad_BOXTBOX.D_date FROM Sanad_BOXTBOX 
       inner join Moein_Box on Sanad_BOXTBOX.IdSanadBes =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Sanad_BOXTBOX.id=@id) as d order by State",
                                    DataSource)
            ' One parameter serves both @id uses in the query.
            Dta.SelectCommand.Parameters.AddWithValue("@id", id)
            ' Ds is shared as well; clearing it first means the table holds only this record's
            ' rows.
            Ds.Clear()
            Dta.Fill(Ds, "BoxToBox")
            CountArrayToInsertGETPAY("BoxToBox")
            ' bedbes totals the debit (State 0) amounts and bedbes1 the credit (State 1) amounts.
            Dim bedbes As Long = 0
            Dim bedbes1 As Long = 0
            ' Lines are written from the current value of counter, which is advanced but not reset
            ' in this file, so they follow any lines already in ItemAutoSanad.
            For index As Integer = 0 To Ds.Tables("BoxToBox").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BoxToBox").Rows(index)("IdMoein")
                ' Null names become empty strings; IdMoein, IdTafsil and Refrence are assigned as
                ' read, with no null check.
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("BoxToBox").Rows(index)("moeinName")), "", Ds.Tables("BoxToBox").Rows(index)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BoxToBox").Rows(index)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BoxToBox").Rows(index)("TafsilName")), "", Ds.Tables("BoxToBox").Rows(index)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BoxToBox").Rows(index)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("BoxToBox").Rows(index)("Disc")), "", Ds.Tables("BoxToBox").Rows(index)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BoxToBox").Rows(index)("State")
                ' State picks the column: a State 0 row with mon 250000 gives Bed 250000 and Bes
                ' 0, and a State 1 row with the same mon gives Bed 0 and Bes 250000.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BoxToBox").Rows(index)("State") = 1, 0, Ds.Tables("BoxToBox").Rows(index)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BoxToBox").Rows(index)("State") = 1, Ds.Tables("BoxToBox").Rows(index)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                bedbes += If(Ds.Tables("BoxToBox").Rows(index)("State") = 1, 0, Ds.Tables("BoxToBox").Rows(index)("mon"))
                bedbes1 += If(Ds.Tables("BoxToBox").Rows(index)("State") = 1, Ds.Tables("BoxToBox").Rows(index)("mon"), 0)
            Next
            ' Unequal totals end the call with no save and no GetError message. For example, if
            ' the IdSanadBes side finds no Define_Coding row, only the debit row comes back. Then
            ' bedbes is 250000 and bedbes1 is 0, so nothing is saved. With no rows at all, both
            ' totals are 0 and the check passes.
            If bedbes <> bedbes1 Then Exit Sub
            ' In preview the lines stay in ItemAutoSanad and counter stays advanced, but nothing
            ' is saved.
            If isPreview Then Exit Sub
            ' The header description and date come from Rows(0), the first debit row after ORDER
            ' BY State. Both halves read them from the same Sanad_BOXTBOX row, so the values match
            ' either way. If the query returned no rows, Rows(0) throws here and the Catch reports
            ' it.
            ManualSanad.SaveManualsanad(0, Id_User,
                                       "",
                                       Ds.Tables("BoxToBox").Rows(0)("AllDisc"),
                                       Ds.Tables("BoxToBox").Rows(0)("D_date"),
                                       "",
                                       1,
                                       1, ItemAutoSanad, 0, 1, typeSanad, id,
                                       0, 1, "صندوق به صندوق", IdUserAuto)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getBoxToBox")
        End Try

    End Sub
    ''' <summary>
    ''' Builds the bank-to-bank lines with moein code 101002 and its name as literals, taking tafsil
    ''' code and name from Define_FloatingCoding (StAuto=2, AutoId equal to the bank Id). It does
    ''' not read iduser, so the save receives whatever IdUserAuto already holds. Its Catch leaves
    ''' ConectionBank alone because this method never opens it.
    ''' </summary>
    Private Sub NewgetBankToBank(ByVal id As Integer, ByVal typeSanad As String)
        'tbcodeBed= idhesabBes
        Try
            Dta.Dispose()
            ' Each line's refrence is its bank's Define_Bank.refrence, the value getBankToBank
            ' reads through Define_Coding.
            Dta = New SqlDataAdapter("SELECT d.Idmoein ,moeinName ,d.IdTafsil ,TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( SELECT 101002 as Idmoein ,N'موجودی نزد بانک ها' as MoeinName ,Define_FloatingCoding.FloatingCoding as IdTafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Define_Bank.refrence ,Moein_Bank.disc ,Moein_Bank.mon ,1 AS STATE ,Sanad_BankTBank_Bes.Disc AS AllDisc ,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes INNER JOIN Moein_Bank ON Sanad_BankTBank_Bes.IdSanadBes = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.id and StAuto=2 WHERE Sanad_BankTBank_Bes.id = @id UNION ALL SELECT 101002 as Idmoein ,N'موجودی نزد بانک ها' as MoeinName ,Define_FloatingCoding.FloatingCoding as IdTafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Define_Bank.refrence ,Moein_Bank.disc ,Moein_Bank.mon ,0 AS STATE ,Sanad_BankTBank_Bes.Disc AS AllDisc ,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes INNER JOIN Sanad_BankTBank_Bed ON Sanad_BankTBank_Bes.Id = Sanad_BankTBank_Bed.Id INNER JOIN Moein_Bank ON Sanad_BankTBank_Bed.IdSanadBed = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.id and StAuto=2 WHERE Sanad_BankTBank_Bes.id = @id ) AS d ORDER BY STATE",
                                    DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@id", id)
            Ds.Clear()
            Dta.Fill(Ds, "BankToBank")
            CountArrayToInsertGETPAY("BankToBank")
            Dim bedbes As Long = 0
            Dim bedbes1 As Long = 0
            For index As Integer = 0 To Ds.Tables("BankToBank").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BankToBank").Rows(index)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("BankToBank").Rows(index)("moeinName") Is Nothing, "", Ds.Tables("BankToBank").Rows(index)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BankToBank").Rows(index)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BankToBank").Rows(index)("TafsilName")), "", Ds.Tables("BankToBank").Rows(index)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BankToBank").Rows(index)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("BankToBank").Rows(index)("Disc") Is Nothing, "", Ds.Tables("BankToBank").Rows(index)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BankToBank").Rows(index)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BankToBank").Rows(index)("State") = 1, 0, Ds.Tables("BankToBank").Rows(index)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BankToBank").Rows(index)("State") = 1, Ds.Tables("BankToBank").Rows(index)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                bedbes += If(Ds.Tables("BankToBank").Rows(index)("State") = 1, 0, Ds.Tables("BankToBank").Rows(index)("mon"))
                bedbes1 += If(Ds.Tables("BankToBank").Rows(index)("State") = 1, Ds.Tables("BankToBank").Rows(index)("mon"), 0)
            Next
            ' With one debit and one credit Moein_Bank entry, this compares the two mon values
            ' directly.
            If bedbes <> bedbes1 Then Exit Sub
            If isPreview Then Exit Sub
            ' IdUserAuto is not set in this method; the value passed is the one left by the last
            ' method that set it.
            ManualSanad.SaveManualsanad(0, Id_User,
                                       "",
                                       Ds.Tables("BankToBank").Rows(0)("AllDisc"),
                                       Ds.Tables("BankToBank").Rows(0)("D_date"),
                                       "",
                                       1,
                                       1, ItemAutoSanad, 0, 1, typeSanad, id,
                                       0, 1, "بانک به بانک", IdUserAuto)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetBankToBank")
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same steps as getBoxToBox, but iduser is read from Sanad_BankTBank_Bes and names
    ''' come from Define_Coding through Define_Bank.refrence.
    ''' </summary>
    Friend Sub getBankToBank(ByVal id As Integer, ByVal typeSanad As String)
        'tbcodeBed= idhesabBes
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("select iduser from Sanad_BankTBank_Bes where Id=@id", ConectionBank)
                cmd.Parameters.AddWithValue("@id", id)
                IdUserAuto = cmd.ExecuteScalar()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            Dta.Dispose()
            ' The credit row (State 1) comes from Sanad_BankTBank_Bes.IdSanadBes and the debit row
            ' (State 0) from Sanad_BankTBank_Bed.IdSanadBed, matched on the same Id. Both halves
            ' inner-join Define_Coding, so a missing coding row on either side drops that line.
            ' ORDER BY State still puts the debit row first.
            Dta = New SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,1 as State,Sanad_BankTBank_Bes.Disc as AllDisc,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes  
       inner join Moein_Bank on Sanad_BankTBank_Bes.IdSanadBes =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Sanad_BankTBank_Bes.id=@id
	   union all 
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,0 as State,Sanad_BankTBank_Bes.Disc as AllDisc,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes  
       inner join Sanad_BankTBank_Bed on Sanad_BankTBank_Bes.Id=Sanad_BankTBank_Bed.Id 
	   inner join Moein_Bank on Sanad_BankTBank_Bed.IdSanadBed =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Sanad_BankTBank_Bes.id=@id) as d order by State",
                                    DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@id", id)
            Ds.Clear()
            Dta.Fill(Ds, "BankToBank")
            CountArrayToInsertGETPAY("BankToBank")
            Dim bedbes As Long = 0
            Dim bedbes1 As Long = 0
            For index As Integer = 0 To Ds.Tables("BankToBank").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BankToBank").Rows(index)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("BankToBank").Rows(index)("moeinName")), "", Ds.Tables("BankToBank").Rows(index)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BankToBank").Rows(index)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BankToBank").Rows(index)("TafsilName")), "", Ds.Tables("BankToBank").Rows(index)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BankToBank").Rows(index)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("BankToBank").Rows(index)("Disc")), "", Ds.Tables("BankToBank").Rows(index)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BankToBank").Rows(index)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BankToBank").Rows(index)("State") = 1, 0, Ds.Tables("BankToBank").Rows(index)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BankToBank").Rows(index)("State") = 1, Ds.Tables("BankToBank").Rows(index)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                bedbes += If(Ds.Tables("BankToBank").Rows(index)("State") = 1, 0, Ds.Tables("BankToBank").Rows(index)("mon"))
                bedbes1 += If(Ds.Tables("BankToBank").Rows(index)("State") = 1, Ds.Tables("BankToBank").Rows(index)("mon"), 0)
            Next
            If bedbes <> bedbes1 Then Exit Sub
            If isPreview Then Exit Sub
            ' Rows(0) is the debit row, but both halves take AllDisc and D_date from
            ' Sanad_BankTBank_Bes, so the header always carries the Bes record's description and
            ' date.
            ManualSanad.SaveManualsanad(0, Id_User,
                                       "",
                                       Ds.Tables("BankToBank").Rows(0)("AllDisc"),
                                       Ds.Tables("BankToBank").Rows(0)("D_date"),
                                       "",
                                       1,
                                       1, ItemAutoSanad, 0, 1, typeSanad, id,
                                       0, 1, "بانک به بانک", IdUserAuto)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getBankToBank")
        End Try

    End Sub

    ''' <summary>
    ''' Builds Sanad_PTP lines: the IdSanadBed entry becomes a debit line under fixed moein 301001
    ''' and the IdSanadBes entry a credit line under fixed moein 104001. Tafsil data comes from
    ''' Define_FloatingCoding where StAuto=0 and AutoId is the Define_People Id. Like
    ''' NewgetBankToBank, it does not read iduser.
    ''' </summary>
    Private Sub NewgetPTP(ByVal id As Integer, ByVal typeSanad As String)
        'mon بس بر حسب حالت بس بدهی
        Try
            Dta.Dispose()
            ' Both halves inner-join Define_Coding on Define_People.refrence, so a person without
            ' a coding row drops that line. The query returns no refrence column, and Refrence is
            ' set to 0 below.
            Dta = New SqlDataAdapter("SELECT d.Idmoein ,moeinName ,d.IdTafsil , TafsilName ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( SELECT (301001) as idmoein ,N'(اشخاص/شرکتها (حسابهای پرداختنی ' as moeinname ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as Idtafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Moein_People.disc ,Moein_People.mon ,0 AS STATE ,Sanad_PTP.Disc AS AllDisc ,Sanad_PTP.D_date FROM Sanad_PTP INNER JOIN Moein_People ON Sanad_PTP.IdSanadBed = Moein_People.ID INNER JOIN Define_People ON Moein_People.IDPeople = Define_People.ID INNER JOIN Define_Coding ON Define_People.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_People.ID and StAuto=0 WHERE Sanad_PTP.id = @id UNION ALL SELECT (104001) as idmoein ,N'حسابهای دریافتنی ازمشتریان ' as moeinname ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as Idtafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Moein_People.disc ,Moein_People.mon ,1 AS STATE ,Sanad_PTP.Disc AS AllDisc ,Sanad_PTP.D_date FROM Sanad_PTP INNER JOIN Moein_People ON Sanad_PTP.IdSanadBes = Moein_People.ID INNER JOIN Define_People ON Moein_People.IDPeople = Define_People.ID INNER JOIN Define_Coding ON Define_People.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_People.ID and StAuto=0 WHERE Sanad_PTP.id = @id ) AS d ORDER BY STATE",
                                    DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@id", id)
            Ds.Clear()
            Dta.Fill(Ds, "PTP")
            CountArrayToInsertGETPAY("PTP")
            Dim bedbes As Long = 0
            Dim bedbes1 As Long = 0
            For index As Integer = 0 To Ds.Tables("PTP").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("PTP").Rows(index)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("PTP").Rows(index)("moeinName") Is Nothing, "", Ds.Tables("PTP").Rows(index)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("PTP").Rows(index)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("PTP").Rows(index)("TafsilName")), "", Ds.Tables("PTP").Rows(index)("TafsilName"))
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("PTP").Rows(index)("Disc") Is Nothing, "", Ds.Tables("PTP").Rows(index)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("PTP").Rows(index)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("PTP").Rows(index)("State") = 1, 0, Ds.Tables("PTP").Rows(index)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("PTP").Rows(index)("State") = 1, Ds.Tables("PTP").Rows(index)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                bedbes += If(Ds.Tables("PTP").Rows(index)("State") = 1, 0, Ds.Tables("PTP").Rows(index)("mon"))
                bedbes1 += If(Ds.Tables("PTP").Rows(index)("State") = 1, Ds.Tables("PTP").Rows(index)("mon"), 0)
            Next
            ' With one entry per side, the two mon values must match (for example 1200000 and
            ' 1200000) for the save to run.
            If bedbes <> bedbes1 Then Exit Sub
            If isPreview Then Exit Sub
            ' The save gets the same fixed arguments as the other methods; only the table read,
            ' typeSanad, id and the label differ.
            ManualSanad.SaveManualsanad(0, Id_User,
                                       "",
                                       Ds.Tables("PTP").Rows(0)("AllDisc"),
                                       Ds.Tables("PTP").Rows(0)("D_date"),
                                       "",
                                       1,
                                       1, ItemAutoSanad, 0, 1, typeSanad, id,
                                       0, 1, "طرف حساب به طرف حساب", IdUserAuto)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetPTP")
        End Try

    End Sub
End Class
