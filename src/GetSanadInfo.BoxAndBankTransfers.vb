' Turns a saved box-to-box, bank-to-bank or box-and-bank transfer voucher into balanced accounting
' articles and hands them to ManualSanad.SaveManualsanad. Each of the three Subs follows the same
' order. It reads the voucher's user id over ConectionBank and closes that connection. It refills
' the shared Ds through a new Dta built on DataSource and appends one ItemAutoSanad entry per row
' at the shared counter. It saves only when debit and credit totals match and isPreview is off.
' ReturnQuery only builds a SQL string and runs nothing.
Imports System.Data.SqlClient

Partial Class GetSanadInfo

    Friend Sub BoxToBox(IdSanad As Long, StateSanad As String)
        ' Every exception is shown through GetError, so a failed voucher can be told from a
        ' saved one.
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' ExecuteScalar returns the iduser column of the first matching row, or Nothing when
            ' the voucher id does not exist. The result is stored in IdUserAuto, which is later
            ' passed as the last argument of SaveManualsanad.
            Using Cmd As SqlCommand = New SqlCommand("select iduser from Sanad_BOXTBOX where id=" & IdSanad, ConectionBank)
                IdUserAuto = Cmd.ExecuteScalar()
            End Using

            ' The connection is closed here because the rest of the method goes through the
            ' adapter built on DataSource, not through ConectionBank.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            ' Dta is a shared field, so the previous adapter is disposed before it is replaced by
            ' one carrying this voucher's query.
            Dta.Dispose()
            ' The first union branch follows IdSanadBed and marks its row State 0. The second
            ' follows IdSanadBes and marks its row State 1. Stauto=1 limits the floating-coding
            ' join to box codes. Every join is inner, so a side whose box or coding row is missing
            ' drops out and the totals no longer balance. Idmoein and moeinName always come back
            ' as empty strings.
            Dta = New SqlDataAdapter("select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam  as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,0 as State,Sanad_BOXTBOX.Disc as AllDisc,Sanad_BOXTBOX.D_date FROM Sanad_BOXTBOX 
       inner join Moein_Box on Sanad_BOXTBOX.IdSanadBed =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_BOXTBOX.id=" & IdSanad & "
	   union all 
	   SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,1 as State,Sanad_BOXTBOX.Disc as AllDisc,Sanad_BOXTBOX.D_date FROM Sanad_BOXTBOX 
       inner join Moein_Box on Sanad_BOXTBOX.IdSanadBes =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_BOXTBOX.id=" & IdSanad & ") as d order by State", DataSource)

            ' Clearing first stops Fill from adding these rows to whatever the shared dataset kept
            ' from an earlier call.
            Ds.Clear()
            Dta.Fill(Ds, "BoxToBox")
            ' This is called with the table name right after Fill and before the loop writes into
            ' ItemAutoSanad starting at counter.
            CountArrayToInsertGETPAY("BoxToBox")
            Dim SumBed As Long = 0
            Dim SumBes As Long = 0


            ' Each row becomes one article at ItemAutoSanad(counter). Counter is only ever
            ' increased here, so articles go after any the shared array already holds.
            For i = 0 To Ds.Tables("BoxToBox").Rows.Count - 1
                'تفصیل
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BoxToBox").Rows(i)("IdMoein")
                ' The IsDBNull guards turn database nulls into empty strings. MoeinName can never
                ' be null from this query, because the column is a literal ''.
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("BoxToBox").Rows(i)("moeinName")), "", Ds.Tables("BoxToBox").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BoxToBox").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BoxToBox").Rows(i)("TafsilName")), "", Ds.Tables("BoxToBox").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BoxToBox").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("BoxToBox").Rows(i)("Disc")), "", Ds.Tables("BoxToBox").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BoxToBox").Rows(i)("State")
                ' Only State = 1 counts as credit (Bes); any other value puts mon in debit (Bed).
                ' For example, a 500 transfer gives a State 0 row with Bed 500 and a State 1 row
                ' with Bes 500.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BoxToBox").Rows(i)("State") = 1, 0, Ds.Tables("BoxToBox").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BoxToBox").Rows(i)("State") = 1, Ds.Tables("BoxToBox").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' The totals are kept apart from the array, so they cover only this voucher's rows
                ' even when the array held earlier articles.
                SumBed += If(Ds.Tables("BoxToBox").Rows(i)("State") = 1, 0, Ds.Tables("BoxToBox").Rows(i)("mon"))
                SumBes += If(Ds.Tables("BoxToBox").Rows(i)("State") = 1, Ds.Tables("BoxToBox").Rows(i)("mon"), 0)

            Next
            ' Unequal totals end the Sub without saving and without calling GetError. Rows already
            ' written to ItemAutoSanad and the advanced counter stay as they are.
            If SumBed <> SumBes Then
                Exit Sub
            End If
            ' In preview the articles are built but SaveManualsanad is not called.
            If Not isPreview Then
                ' The voucher header (AllDisc, D_date) comes from the first row, since every union
                ' branch selects the same header columns. With no rows, both sums are 0, this line
                ' throws, the catch shows it, and nothing is saved.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("BoxToBox").Rows(0)("AllDisc"), Ds.Tables("BoxToBox").Rows(0)("D_date"), "", CStr(1), CStr(1), ItemAutoSanad, CStr(0), 1, StateSanad, IdSanad, CStr(0), 1, "صندوق به صندوق", IdUserAuto)
            End If
        Catch ex As Exception
            ' The message and stack trace go to GetError with the class and method names, so the
            ' caller gets no exception.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "BoxToBox")
        End Try


    End Sub

    Friend Sub BankToBank(IdSanad As Long, StateSanad As String)
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' Sanad_BankTBank_Bes is treated as the voucher header. Its user id, description and
            ' date are used for the whole voucher.
            Using Cmd As SqlCommand = New SqlCommand("select iduser from Sanad_BankTBank_Bes where id=" & IdSanad, ConectionBank)
                IdUserAuto = Cmd.ExecuteScalar()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Dta.Dispose()
            ' The credit side (State 1) comes from Sanad_BankTBank_Bes itself. The debit side
            ' (State 0) comes from Sanad_BankTBank_Bed rows sharing the same Id. Several Bed rows
            ' give several debit articles. For example, Bes 1000 against Bed rows of 600 and 400
            ' gives SumBed 1000 = SumBes 1000, so it saves. Stauto=2 limits the coding join to
            ' bank codes.
            Dta = New SqlDataAdapter("select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Bank.n_bank as Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,1 as State,Sanad_BankTBank_Bes.Disc as AllDisc,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes  
       inner join Moein_Bank on Sanad_BankTBank_Bes.IdSanadBes =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_BankTBank_Bes.id=" & IdSanad & "
	   union all 
	   SELECT Define_Bank.n_bank as Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,0 as State,Sanad_BankTBank_Bes.Disc as AllDisc,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes  
       inner join Sanad_BankTBank_Bed on Sanad_BankTBank_Bes.Id=Sanad_BankTBank_Bed.Id 
	   inner join Moein_Bank on Sanad_BankTBank_Bed.IdSanadBed =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_BankTBank_Bes.id=" & IdSanad & ") as d order by State", DataSource)

            Ds.Clear()
            Dta.Fill(Ds, "BankToBank")
            CountArrayToInsertGETPAY("BankToBank")
            Dim SumBed As Long = 0
            Dim SumBes As Long = 0


            ' Same mapping as BoxToBox: rows arrive ordered by State, so debit articles are placed
            ' before the credit article.
            For i = 0 To Ds.Tables("BankToBank").Rows.Count - 1
                'تفصیل
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BankToBank").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("BankToBank").Rows(i)("moeinName")), "", Ds.Tables("BankToBank").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BankToBank").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BankToBank").Rows(i)("TafsilName")), "", Ds.Tables("BankToBank").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BankToBank").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("BankToBank").Rows(i)("Disc")), "", Ds.Tables("BankToBank").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BankToBank").Rows(i)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BankToBank").Rows(i)("State") = 1, 0, Ds.Tables("BankToBank").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BankToBank").Rows(i)("State") = 1, Ds.Tables("BankToBank").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                SumBed += If(Ds.Tables("BankToBank").Rows(i)("State") = 1, 0, Ds.Tables("BankToBank").Rows(i)("mon"))
                SumBes += If(Ds.Tables("BankToBank").Rows(i)("State") = 1, Ds.Tables("BankToBank").Rows(i)("mon"), 0)

            Next
            ' A Bes row whose Bed counterpart is missing is dropped by the inner join on the Bed
            ' side. It leaves SumBed 0 against a positive SumBes, so nothing is saved.
            If SumBed <> SumBes Then
                Exit Sub
            End If
            If Not isPreview Then
                ' The header description and date come from the first row. Every union branch
                ' selects the same Sanad_BankTBank_Bes columns, so any row would give the same
                ' values.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("BankToBank").Rows(0)("AllDisc"), Ds.Tables("BankToBank").Rows(0)("D_date"), "", CStr(1), CStr(1), ItemAutoSanad, CStr(0), 1, StateSanad, IdSanad, CStr(0), 1, "بانک به بانک", IdUserAuto)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "BankToBank")
        End Try


    End Sub

    Friend Sub BoxToBank(IdSanad As Long, StateSanad As String)
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using Cmd As SqlCommand = New SqlCommand("select iduser from Sanad_Translate_BoxBank where id=" & IdSanad, ConectionBank)
                IdUserAuto = Cmd.ExecuteScalar()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Dta.Dispose()
            ' Here State is not a constant. It comes from the T column of each side's Moein row,
            ' so the stored T values decide which side is debited. For example, box T=1 and bank
            ' T=0 makes the bank the debit and the box the credit. If both sides have the same T,
            ' both amounts go to one column and the check below stops the save unless the amounts
            ' are zero. The box branch joins coding with stauto=1 and the bank branch with
            ' stauto=2.
            Dta = New SqlDataAdapter("select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,Moein_Box.T as State,Sanad_Translate_BoxBank.Disc as AllDisc,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank 
       inner join Moein_Box on Sanad_Translate_BoxBank.IdBoxMoein =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_Translate_BoxBank.id=" & IdSanad & "
	   union all 
	   SELECT Define_Bank.n_bank as Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,Moein_Bank.T State,Sanad_Translate_BoxBank.Disc as AllDisc,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank 
       inner join Moein_Bank on Sanad_Translate_BoxBank.IdBankMoein =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank=Define_Bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_Translate_BoxBank.id=" & IdSanad & ") as d order by State", DataSource)
            Ds.Clear()
            Dta.Fill(Ds, "BoxToBank")
            CountArrayToInsertGETPAY("BoxToBank")
            Dim SumBed As Long = 0
            Dim SumBes As Long = 0
            ' T values other than 1 are treated as debit, the same as 0.
            For i = 0 To Ds.Tables("BoxToBank").Rows.Count - 1
                'تفصیل
                ItemAutoSanad(counter).IdMoein = Ds.Tables("BoxToBank").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("BoxToBank").Rows(i)("moeinName")), "", Ds.Tables("BoxToBank").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("BoxToBank").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("BoxToBank").Rows(i)("TafsilName")), "", Ds.Tables("BoxToBank").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("BoxToBank").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("BoxToBank").Rows(i)("Disc")), "", Ds.Tables("BoxToBank").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("BoxToBank").Rows(i)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("BoxToBank").Rows(i)("State") = 1, 0, Ds.Tables("BoxToBank").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("BoxToBank").Rows(i)("State") = 1, Ds.Tables("BoxToBank").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                SumBed += If(Ds.Tables("BoxToBank").Rows(i)("State") = 1, 0, Ds.Tables("BoxToBank").Rows(i)("mon"))
                SumBes += If(Ds.Tables("BoxToBank").Rows(i)("State") = 1, Ds.Tables("BoxToBank").Rows(i)("mon"), 0)

            Next
            ' This also catches a missing box or bank side, since only one column then has a
            ' total.
            If SumBed <> SumBes Then
                Exit Sub
            End If
            If Not isPreview Then
                ' The voucher is saved with its own title string, but the other arguments are the
                ' same as in the two methods above.
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("BoxToBank").Rows(0)("AllDisc"), Ds.Tables("BoxToBank").Rows(0)("D_date"), "", CStr(1), CStr(1), ItemAutoSanad, CStr(0), 1, StateSanad, IdSanad, CStr(0), 1, "انتقالات بانک و صندوق", IdUserAuto)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "BoxToBank")
        End Try


    End Sub

    ''' <summary>
    ''' The function has no return type, so it returns Object holding a SQL string. The string
    ''' filters tbl_DefaultReference by typeId and _Index and adds MoeinRefName through a scalar
    ''' subquery on define_coding. When run, that subquery gives NULL when no code matches and fails
    ''' when more than one matches.
    ''' </summary>
    Private Function ReturnQuery(ByVal ThisTypeId As Integer, ByVal ThisIndex As Integer)
        Try
            Dim returnString As String = ""
            returnString = "Select *,MoeinRefName=(select nam from define_coding where refrence=MoeinRef) from(select NewRef,DefaultRefName,MoeinRef from tbl_DefaultReference where typeId=" & ThisTypeId & " and [_Index]= " & ThisIndex & ") as d"
            Return returnString
        Catch ex As Exception
            ' Only string concatenation runs inside the Try, so the empty-string fallback is
            ' reached only if building the text itself throws.
            Return ""
        End Try
    End Function

End Class
