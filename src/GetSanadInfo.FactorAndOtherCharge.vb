' Turns a saved charge document into an accounting voucher, for purchase-invoice charges
' (FactorCharge) and for other charges (OtherCharge). Both methods take the same path. They read
' the document's user into IdUserAuto over ConectionBank, then run one UNION query through the
' shared adapter Dta into the shared DataSet Ds. Each row is copied into ItemAutoSanad starting at
' the index counter, and total debits are compared with total credits. Only a balanced set reaches
' SaveManualsanad, and only when isPreview is off; exceptions inside the Try go to GetError
' instead of the caller.
Imports System.Data.SqlClient
Partial Class GetSanadInfo
    ''' <summary>
    ''' Builds the voucher lines for the ListFactorCharge row IdSanad. StateSanad must parse as an
    ''' integer, and because the conversions below run before the Try, a non-numeric value raises to
    ''' the caller rather than reaching GetError.
    ''' </summary>
    Friend Sub FactorCharge(ByVal IdSanad As Long, ByVal StateSanad As String)
        Dim querySubExist As String = ""
        ' Account for merged item lines when MojodyKalaOnFactorCharge is set: the default for key
        ' (0, 7), or 107003 when that lookup returns 0. RefCode enters the SQL only in that case.
        ' IIf evaluates both arms, so GetDefaultRefrence runs even when the flag is off.
        Dim RefCode As String = IIf(MojodyKalaOnFactorCharge, If(GetDefaultRefrence(0, 7) = 0, 107003, GetDefaultRefrence(0, 7)), " Define_Charge.refrence ")
        ' Credit account for the discount line, looked up by the document state. A result of 0
        ' means no default, so 602003 is used. For a nonzero result the lookup runs twice.
        Dim Refrence As Long = If(GetDefaultRefrence(CInt(StateSanad), 1) = 0, 602003, GetDefaultRefrence(CInt(StateSanad), 1))
        Dim SqlStrOneCharge As String = "  "
        Try
            ' Parsed as (State = Open) = False, so the connection is opened only when it is not
            ' already open.
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            Dim MojodyBankAllCharge, MojodyBank2AllCharge As Long
            ' ExecuteScalar returns the first column of the first row. If IdSanad matches no row
            ' it returns Nothing, and that is what IdUserAuto receives.
            Using CMd As New SqlCommand("select iduser from ListFactorCharge where id=" & IdSanad, ConectionBank)
                IdUserAuto = CMd.ExecuteScalar
            End Using

            ' ConectionBank serves only this lookup. The adapter below is built from a connection
            ' string and opens and closes its own connection during Fill.
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            ' Dta belongs to the class, so the adapter from an earlier call is disposed before it
            ' is replaced.
            Dta.Dispose()
            ' State 1 rows are credits: the discount line (only when Discount > 0) plus the
            ' cash-box, bank and person lines, each found by its floating code (stauto 1, 2, 0).
            ' State 0 rows are debits from the charge items. A missing box, bank or person drops
            ' that branch because of the inner joins. With MojodyKalaOnFactorCharge set, items go
            ' to the RefCode account with IdTafsil 0. Its GROUP BY merges items that share
            ' description into one row and sums their amounts. Without the flag, each item keeps its stauto 8
            ' floating code.
            Dta = New SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,ListFactorCharge.Disc as disc,(ListFactorCharge.Discount) as mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
	   inner join Define_Coding on Define_Coding.refrence=" & Refrence & " and ListFactorCharge.Discount>0 where ListFactorCharge.Id=" & IdSanad & "
       ) as d 
	   union all
	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,Refrence,d.disc,d.mon,d.State,AllDisc,D_date from (SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Box on ListFactorCharge.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where ListFactorCharge.id=" & IdSanad & "
       union all
       SELECT Define_Bank.n_bank as Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Bank on ListFactorCharge.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank.ID  
        inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where ListFactorCharge.id=" & IdSanad & "
       union all 
       SELECT Define_people.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_people.disc,Moein_people.mon,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_people on ListFactorCharge.IdSanadLend =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
        inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where ListFactorCharge.id=" & IdSanad & "
	   
      " & IIf(MojodyKalaOnFactorCharge, "", " union all select Define_Charge.Nam, Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence,kalaFactorCharge.CDisc,kalaFactorCharge.mon,0 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date from ListFactorCharge 
       inner Join kalaFactorCharge on ListFactorCharge.Id=kalaFactorCharge.IdSanad 
       inner Join Define_Charge on kalaFactorCharge.IdCharge=Define_Charge.ID 
 inner join Define_FloatingCoding on Define_Charge.id=Define_FloatingCoding.AutoId And Define_FloatingCoding.stauto=8 where ListFactorCharge.Id=" & IdSanad & " ") & " 
        
) As d " & IIf(MojodyKalaOnFactorCharge, " union all SELECT Idmoein ,Nam As MoeinName , IdTafsil ,'' As TafsilName ,refrence ,CDisc AS disc ,SUM(mon) AS mon ,STATE ,AllDisc ,D_date FROM ( SELECT Define_Coding.Nam ,Define_Coding.Refrence AS Idmoein ,0 As IdTafsil ,0 AS refrence ,kalaFactorCharge.CDisc ,kalaFactorCharge.mon ,0 AS STATE ,ListFactorCharge.Disc AS AllDisc ,ListFactorCharge.D_date FROM ListFactorCharge INNER JOIN kalaFactorCharge ON ListFactorCharge.Id = kalaFactorCharge.IdSanad INNER JOIN Define_Charge ON kalaFactorCharge.IdCharge = Define_Charge.ID INNER JOIN define_coding ON " & RefCode & " = Define_Coding.refrence WHERE ListFactorCharge.Id = " & IdSanad & " ) AS List GROUP BY Nam ,Idmoein ,IdTafsil ,refrence ,CDisc ,STATE ,AllDisc ,D_date ", ""), PublicFunction.DataSource)
            ' Fill appends to an existing table, so Ds is cleared first; otherwise rows from an
            ' earlier call would be posted again.
            Ds.Clear()

            ' Column names come from the first SELECT of the union, such as "disc" and "refrence".
            ' The loop's "Disc" and "Refrence" still resolve because DataRow lookup by name falls
            ' back to a case-insensitive match.
            Dta.Fill(Ds, "FactorCharge")
            ' Runs between Fill and the loop. The loop writes ItemAutoSanad(counter) without
            ' resizing, so the array must already have room for every row from index counter on.
            CountArrayToInsertGETPAY("FactorCharge")

            MojodyBankAllCharge = 0
            MojodyBank2AllCharge = 0
            ' State 0 rows become debits (Bed) and state 1 rows become credits (Bes), and the two
            ' running totals follow the same split. Example: items of 700 and 300 give Bed 1000. A
            ' discount of 100 plus a cash-box line of 900 give Bes 1000, so the voucher balances.
            For i As Integer = 0 To Ds.Tables("FactorCharge").Rows.Count - 1
                ' Box, bank and person rows carry '' here, since their account comes from the
                ' floating code in IdTafsil.
                ItemAutoSanad(counter).IdMoein = Ds.Tables("FactorCharge").Rows(i).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i).Item("moeinName")), "", Ds.Tables("FactorCharge").Rows(i).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("FactorCharge").Rows(i).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i).Item("TafsilName")), "", Ds.Tables("FactorCharge").Rows(i).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("FactorCharge").Rows(i).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i).Item("Disc")), "", Ds.Tables("FactorCharge").Rows(i).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("FactorCharge").Rows(i).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("FactorCharge").Rows(i).Item("State") = 1, 0, Ds.Tables("FactorCharge").Rows(i).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("FactorCharge").Rows(i).Item("State") = 1, Ds.Tables("FactorCharge").Rows(i).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                ' counter is not reset in this method, so these lines follow whatever entries
                ' earlier calls left.
                counter += 1
                MojodyBankAllCharge += If(Ds.Tables("FactorCharge").Rows(i).Item("State") = 1, 0, Ds.Tables("FactorCharge").Rows(i).Item("mon"))
                MojodyBank2AllCharge += If(Ds.Tables("FactorCharge").Rows(i).Item("State") = 1, Ds.Tables("FactorCharge").Rows(i).Item("mon"), 0)
            Next
            ' An unbalanced set ends the method with nothing saved and no error reported. counter
            ' and the ItemAutoSanad entries written above stay as they are.
            If Not MojodyBankAllCharge = MojodyBank2AllCharge Then
                Exit Sub
            End If

            ' Every row carries the same AllDisc and D_date from ListFactorCharge, so row 0
            ' supplies the voucher header. With an empty table both totals are 0 and pass the
            ' check, but Rows(0) then throws and the exception goes to GetError.
            If Not isPreview Then
                SaveManualsanad("0", Id_User, "", Ds.Tables("FactorCharge").Rows(0).Item("AllDisc"), Ds.Tables("FactorCharge").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, "0", 1, CInt(StateSanad), IdSanad, "0", 1, "هزینه فاکتور خرید", IdUserAuto)
            End If
        Catch ex As Exception
            ' The message and stack trace are logged with the class and method names, and the
            ' exception is not rethrown.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "FactorCharge")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as FactorCharge for the ListOtherCharge row IdSanad, but without the
    ''' MojodyKalaOnFactorCharge grouping: each charge item keeps its own stauto 8 floating code.
    ''' </summary>
    Friend Sub OtherCharge(ByVal IdSanad As Long, ByVal StateSanad As String)
        Dim querySubExist As String = ""
        ' Same discount account lookup and 602003 default as in FactorCharge.
        Dim Refrence As Long = If(GetDefaultRefrence(CInt(StateSanad), 1) = 0, 602003, GetDefaultRefrence(CInt(StateSanad), 1))
        Try
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            Dim MojodyBankAllCharge, MojodyBank2AllCharge As Long
            ' The user id is read from ListOtherCharge, the same table every line below comes
            ' from.
            Using CMd As New SqlCommand("select iduser from ListOtherCharge where id=" & IdSanad, ConectionBank)
                IdUserAuto = CMd.ExecuteScalar
            End Using

            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Dta.Dispose()
            ' The discount, box, bank and person parts match FactorCharge, except that the moein
            ' name uses TOP 1 and the box, bank and person rows pick their empty Idmoein inside
            ' the derived table. @ExistsInSalary is 1 when any SalaryItem row points at this
            ' document. Item rows then take Idmoein from Define_OneCharge.refrence and its name
            ' from Define_Coding; otherwise both are ''. The extra inner join to Define_OneCharge
            ' drops any charge whose IdOne has no match.
            Dta = New SqlDataAdapter("declare @ExistsInSalary as int=(case when ( select count(*)  from SalaryItem where IdSanadCharge=" & IdSanad & " )>0 then 1 else 0 end) SELECT d.Idmoein ,( SELECT TOP 1 Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) AS moeinName ,d.IdTafsil ,( SELECT Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) AS TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( SELECT Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,ListOtherCharge.Disc AS disc ,(ListOtherCharge.Discount) AS mon ,Idgroup ,idKol ,1 AS STATE ,ListOtherCharge.Disc AS AllDisc ,ListOtherCharge.D_date FROM ListOtherCharge INNER JOIN Define_Coding ON Define_Coding.refrence = " & Refrence & " AND ListOtherCharge.Discount > 0 WHERE ListOtherCharge.Id = " & IdSanad & " ) AS d UNION ALL SELECT Idmoein , moeinName ,d.IdTafsil ,Nam AS TafsilName ,Refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( SELECT Define_Box.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,'' As Idmoein ,'' AS moeinName ,0 AS refrence ,Moein_Box.disc ,Moein_Box.mon ,1 AS STATE ,ListOtherCharge.Disc AS AllDisc ,ListOtherCharge.D_date FROM ListOtherCharge INNER JOIN Moein_Box ON ListOtherCharge.IdBoxMoein = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID INNER JOIN Define_FloatingCoding ON Define_Box.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 1 WHERE ListOtherCharge.id = " & IdSanad & " UNION ALL SELECT Define_Bank.n_bank AS Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,'' As Idmoein ,'' AS moeinName ,0 AS refrence ,Moein_Bank.disc ,Moein_Bank.mon ,1 AS STATE ,ListOtherCharge.Disc AS AllDisc ,ListOtherCharge.D_date FROM ListOtherCharge INNER JOIN Moein_Bank ON ListOtherCharge.IdBankMoein = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_FloatingCoding ON Define_Bank.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 2 WHERE ListOtherCharge.id = " & IdSanad & " UNION ALL SELECT Define_people.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,'' As Idmoein ,'' AS moeinName ,0 AS refrence ,Moein_people.disc ,Moein_people.mon ,1 AS STATE ,ListOtherCharge.Disc AS AllDisc ,ListOtherCharge.D_date FROM ListOtherCharge INNER JOIN Moein_people ON ListOtherCharge.IdSanadLend = Moein_people.ID INNER JOIN Define_people ON Moein_people.IDpeople = Define_people.ID INNER JOIN Define_FloatingCoding ON Define_People.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 0 WHERE ListOtherCharge.id = " & IdSanad & " UNION ALL SELECT Define_Charge.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,(case when @ExistsInSalary>0 then   Define_OneCharge.refrence else '' end) As Idmoein ,(case when @ExistsInSalary>0 then  (select Nam from Define_Coding where refrence=Define_OneCharge.refrence ) else '' end)  AS moeinName ,0 AS refrence ,kalaOtherCharge.CDisc ,kalaOtherCharge.mon ,0 AS STATE ,ListOtherCharge.Disc AS AllDisc ,ListOtherCharge.D_date FROM ListOtherCharge INNER JOIN kalaOtherCharge ON ListOtherCharge.Id = kalaOtherCharge.IdSanad INNER JOIN Define_Charge ON kalaOtherCharge.IdCharge = Define_Charge.ID inner join Define_OneCharge on Define_OneCharge.id=Define_Charge.IdOne INNER JOIN Define_FloatingCoding ON Define_Charge.id = Define_FloatingCoding.AutoId AND Define_FloatingCoding.stauto = 8 WHERE ListOtherCharge.Id = " & IdSanad & " ) AS d", PublicFunction.DataSource)
            ' Cleared before Fill for the same reason as in FactorCharge.
            Ds.Clear()

            Dta.Fill(Ds, "OtherCharge")
            ' Must run before the loop, which writes from index counter without resizing
            ' ItemAutoSanad.
            CountArrayToInsertGETPAY("OtherCharge")

            MojodyBankAllCharge = 0
            MojodyBank2AllCharge = 0
            ' When @ExistsInSalary is set, item rows carry a real Idmoein alongside their floating
            ' code in IdTafsil.
            For i As Integer = 0 To Ds.Tables("OtherCharge").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("OtherCharge").Rows(i).Item("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("OtherCharge").Rows(i).Item("moeinName")), "", Ds.Tables("OtherCharge").Rows(i).Item("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("OtherCharge").Rows(i).Item("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("OtherCharge").Rows(i).Item("TafsilName")), "", Ds.Tables("OtherCharge").Rows(i).Item("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("OtherCharge").Rows(i).Item("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("OtherCharge").Rows(i).Item("Disc")), "", Ds.Tables("OtherCharge").Rows(i).Item("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("OtherCharge").Rows(i).Item("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("OtherCharge").Rows(i).Item("State") = 1, 0, Ds.Tables("OtherCharge").Rows(i).Item("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("OtherCharge").Rows(i).Item("State") = 1, Ds.Tables("OtherCharge").Rows(i).Item("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                MojodyBankAllCharge += If(Ds.Tables("OtherCharge").Rows(i).Item("State") = 1, 0, Ds.Tables("OtherCharge").Rows(i).Item("mon"))
                MojodyBank2AllCharge += If(Ds.Tables("OtherCharge").Rows(i).Item("State") = 1, Ds.Tables("OtherCharge").Rows(i).Item("mon"), 0)
            Next
            ' As in FactorCharge, a mismatch between total Bed and total Bes returns without
            ' saving or reporting.
            If Not MojodyBankAllCharge = MojodyBank2AllCharge Then
                Exit Sub
            End If

            ' The header comes from row 0, since AllDisc and D_date repeat on every row. Only the
            ' title literal differs from the FactorCharge call.
            If Not isPreview Then
                SaveManualsanad("0", Id_User, "", Ds.Tables("OtherCharge").Rows(0).Item("AllDisc"), Ds.Tables("OtherCharge").Rows(0).Item("D_date"), "", 1, 1, ItemAutoSanad, "0", 1, CInt(StateSanad), IdSanad, "0", 1, "سایر هزینه", IdUserAuto)
            End If
        Catch ex As Exception
            ' Logged under "OtherCharge", so failures here can be told apart from those in
            ' FactorCharge.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "OtherCharge")
        End Try
    End Sub

End Class
