' Turns a purchase-invoice charge record or an other-charge record into automatic voucher lines
' and saves them through ManualSanad. Each method reads the record's user and picks the account
' references. It then runs one union query in which the discount and the box, bank and person
' payments become State 1 rows, and the charged items become State 0 rows. The rows are copied
' into the shared ItemAutoSanad array from the shared counter onward. The voucher is saved only
' when the Bed and Bes totals match and isPreview is off. Both methods reuse the class's Dta, Ds,
' ConectionBank and IdUserAuto, so their calls must not overlap.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Text.RegularExpressions
Partial Friend Class GetSanadInfo

    ''' <summary>
    ''' Builds the purchase-invoice charge voucher for ListFactorCharge row id and saves it, unless
    ''' an active type 9 voucher already points at this id, the lines do not balance, or isPreview
    ''' is set. Any exception is shown through GetError, and no voucher is saved.
    ''' </summary>
    Friend Sub getFactorCharge(ByVal id As Integer, ByVal typeSanad As String)
        Try

            ' The comparison parses as (State = Open) = False, so the connection is opened only
            ' when it is not already open.
            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                PublicFunction.ConectionBank.Open()
            End If
            Dim cnt As Integer = 0
            ' Counts active type 9 rows whose Turning equals this charge id; a nonzero count means
            ' a voucher already exists for it.
            Using cmd As New SqlCommand("select Count(Id) as Cid From ListsanadDouble where Turning = " & id & " and SanadType = 9 and Active = 1", PublicFunction.ConectionBank)
                cnt = cmd.ExecuteScalar()
            End Using
            ' Nothing for this enum is ConnectionState.Closed (0), so the connection is closed
            ' whenever it is not already closed.
            If PublicFunction.ConectionBank.State <> Nothing Then PublicFunction.ConectionBank.Close()

            ' Returning here, before anything is written, keeps a second call for the same id from
            ' saving a duplicate voucher.
            If cnt > 0 Then
                Exit Sub
            End If

            If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                PublicFunction.ConectionBank.Open()
            End If
            Using cmd As New SqlCommand("select iduser from ListFactorCharge where Id=" & id, PublicFunction.ConectionBank)
                ' Kept in the shared IdUserAuto so the save call at the end can pass the record's
                ' own user along with the current user.
                IdUserAuto = cmd.ExecuteScalar()
            End Using
            If PublicFunction.ConectionBank.State <> Nothing Then PublicFunction.ConectionBank.Close()

            Dim ref_Mojody As String
            ' IIf evaluates both branches. When the flag is on, this holds one fixed reference:
            ' the type 7 default, or 107003 when that default is 0. When the flag is off, it holds
            ' the SQL text Define_Charge.refrence, so each item is posted to its own charge's
            ' account.
            ref_Mojody = IIf(PublicFunction.MojodyKalaOnFactorCharge, If(PublicFunction.GetDefaultRefrence(0, 7) = 0, 107003, PublicFunction.GetDefaultRefrence(0, 7)), " Define_Charge.refrence ")
            Dim refbank As Long
            ' The discount line is posted to the type 1 default reference, or to 602003 when that
            ' default is 0.
            refbank = If(PublicFunction.GetDefaultRefrence(0, 1) = 0, 602003, PublicFunction.GetDefaultRefrence(0, 1))
            ' The shared adapter is disposed and rebuilt for this query, so no earlier command is
            ' reused.
            Dta.Dispose()
            ' Rows are ordered by State, so all State 0 item rows come before the State 1 discount
            ' and payment rows. The discount row appears only when Discount > 0. When ref_Mojody
            ' is fixed, every item joins the same coding row, and the outer wrapper sums mon per
            ' CDisc. For example, items of 700 and 300 with the same CDisc become one row of 1000.
            Dta = New System.Data.SqlClient.SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,ListFactorCharge.Disc as disc,(ListFactorCharge.Discount) as mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
	   inner join Define_Coding on Define_Coding.refrence=" & refbank & " and ListFactorCharge.Discount>0 where ListFactorCharge.Id=" & id.ToString & "
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Box on ListFactorCharge.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where ListFactorCharge.id=" & id.ToString & "
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Bank on ListFactorCharge.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where ListFactorCharge.id=" & id.ToString & "
       union all 
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_people.disc,Moein_people.mon,define_coding.Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_people on ListFactorCharge.IdSanadLend =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
       inner join Define_Coding on Define_people.refrence=Define_Coding.refrence where ListFactorCharge.id=" & id.ToString & "
	   union all
	   " & IIf(PublicFunction.MojodyKalaOnFactorCharge, " select Idmoein,Nam,IdTafsil,refrence,CDisc,sum(mon)as mon,Idgroup,idKol,STATE,AllDisc,D_date  from( ", "") & "
       select Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,kalaFactorCharge.CDisc,kalaFactorCharge.mon,define_coding.Idgroup,idKol,0 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date from ListFactorCharge 
       inner join kalaFactorCharge on ListFactorCharge.Id=kalaFactorCharge.IdSanad 
       inner join Define_Charge on kalaFactorCharge.IdCharge=Define_Charge.ID 
     
       inner join define_coding on " & ref_Mojody & " = Define_Coding.refrence where ListFactorCharge.Id=" & id.ToString & IIf(PublicFunction.MojodyKalaOnFactorCharge, " ) as List group by refrence,Idmoein,Nam,IdTafsil,CDisc,Idgroup,idKol,STATE,AllDisc,D_date ", "") & "  ) as d order by State", PublicFunction.DataSource)

            ' Clearing removes rows left in Ds by any earlier call, so only this charge's rows are
            ' read below.
            Ds.Clear()
            Dta.Fill(Ds, "FactorCharge")
            ' Runs after Fill, so it sees the filled table. The loop below then writes from
            ' whatever position counter holds.
            CountArrayToInsertGETPAY("FactorCharge")

            Dim SumBed As Long = 0
            Dim sumBes As Long = 0
            ' Each result row becomes one ItemAutoSanad entry at counter, and counter moves one
            ' step per row.
            For i = 0 To Ds.Tables("FactorCharge").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("FactorCharge").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i)("moeinName")), "", Ds.Tables("FactorCharge").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("FactorCharge").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i)("TafsilName")), "", Ds.Tables("FactorCharge").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("FactorCharge").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i)("Disc")), "", Ds.Tables("FactorCharge").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("FactorCharge").Rows(i)("State")
                ' State 0 rows (charged items) put mon in Bed, and State 1 rows (discount and
                ' payments) put mon in Bes. The other side of each row is 0.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, 0, Ds.Tables("FactorCharge").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, Ds.Tables("FactorCharge").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' The totals repeat the same split. For example, items of 1000 against a discount
                ' of 100 and a box payment of 900 give SumBed 1000 and sumBes 1000.
                SumBed += If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, 0, Ds.Tables("FactorCharge").Rows(i)("mon"))
                sumBes += If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, Ds.Tables("FactorCharge").Rows(i)("mon"), 0)
            Next
            ' When the totals differ, nothing is saved and no message is shown, but the entries
            ' stay in ItemAutoSanad.
            If SumBed = sumBes Then
                ' In preview, the filled ItemAutoSanad entries are kept and the save is skipped.
                If isPreview Then Exit Sub
                ' The voucher description and date come from row 0; every row carries the same
                ' AllDisc and D_date. With no rows, both sums are 0 and Rows(0) throws into the
                ' Catch, which shows it.
                ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Ds.Tables("FactorCharge").Rows(0)("AllDisc"),
                                        Ds.Tables("FactorCharge").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "هزینه فاکتور خرید", IdUserAuto)
            End If

        Catch ex As Exception
            ' Message and stack trace go to GetError with this class and method name, and the sub
            ' ends without saving.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getFactorCharge")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the voucher for ListOtherCharge row id in the same way as getFactorCharge. The
    ''' differences are that the fixed item reference is used only when the record also has a
    ''' production-cost link, and the discount reference is looked up with typeSanad. It does not
    ''' look for an existing voucher before saving.
    ''' </summary>
    Friend Sub getOtherCharge(ByVal id As Integer, ByVal typeSanad As String)
        Try
            Dim isTawlidSarbar As Boolean = False
            Using di As New DataTable
                If PublicFunction.ConectionBank.State = ConnectionState.Open = False Then
                    PublicFunction.ConectionBank.Open()
                End If
                ' isTawlidSarbar is 1 when at least one tbl_Production_Cost row points at a
                ' KalaOtherCharge line of this record, and 0 when none does.
                Using cmd As New SqlCommand("select IdUser,isTawlidSarbar = isnull((select top 1 1 from tbl_Production_Cost C inner join KalaOtherCharge K on C.IdSanadCharge = K.Id where K.IdSanad = L.Id),0) from ListOtherCharge L where L.Id=" & id, PublicFunction.ConectionBank)
                    di.Load(cmd.ExecuteReader)
                    ' If no ListOtherCharge row has this id, Rows(0) throws and the Catch
                    ' shows it.
                    IdUserAuto = di.Rows(0)("IdUser")
                    ' IdUserAuto is set here for the save call. Reading it from the same reader
                    ' row avoids a second query.
                    isTawlidSarbar = di.Rows(0)("isTawlidSarbar")
                End Using
            End Using
            If PublicFunction.ConectionBank.State <> Nothing Then PublicFunction.ConectionBank.Close()

            Dim ref_Mojody As String
            ' Both conditions must hold for the single fixed reference and the summed item rows.
            ' Otherwise each item keeps its own Define_Charge reference.
            ref_Mojody = IIf(PublicFunction.MojodyKalaOnFactorCharge And isTawlidSarbar, If(PublicFunction.GetDefaultRefrence(0, 7) = 0, 107003, PublicFunction.GetDefaultRefrence(0, 7)), " Define_Charge.refrence ")
            Dim refbank As Long
            ' Unlike getFactorCharge, the default discount reference is looked up with typeSanad
            ' rather than 0. It still falls back to 602003 when that lookup returns 0.
            refbank = If(PublicFunction.GetDefaultRefrence(typeSanad, 1) = 0, 602003, PublicFunction.GetDefaultRefrence(typeSanad, 1))
            Dta.Dispose()
            ' Same union as getFactorCharge but over ListOtherCharge and KalaOtherCharge. The
            ' group-by wrapper is added only under the combined condition used for ref_Mojody.
            Dta = New System.Data.SqlClient.SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,ListOtherCharge.Disc as disc,(ListOtherCharge.Discount) as mon,Idgroup,idKol,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
	   inner join Define_Coding on Define_Coding.refrence=" & refbank & " and ListOtherCharge.Discount>0 where ListOtherCharge.Id=" & id.ToString & "
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
       inner join Moein_Box on ListOtherCharge.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where ListOtherCharge.id=" & id.ToString & "
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
       inner join Moein_Bank on ListOtherCharge.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where ListOtherCharge.id=" & id.ToString & "
       union all 
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_people.disc,Moein_people.mon,define_coding.Idgroup,idKol,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
       inner join Moein_people on ListOtherCharge.IdSanadLend =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
       inner join Define_Coding on Define_people.refrence=Define_Coding.refrence where ListOtherCharge.id=" & id.ToString & "
	   union all
       " & IIf(PublicFunction.MojodyKalaOnFactorCharge And isTawlidSarbar, " select Idmoein,Nam,IdTafsil,refrence,CDisc,sum(mon)as mon,Idgroup,idKol,STATE,AllDisc,D_date  from( ", "") & "
	   select Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,KalaOtherCharge.CDisc,KalaOtherCharge.mon,define_coding.Idgroup,idKol,0 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date from ListOtherCharge 
       inner join KalaOtherCharge on ListOtherCharge.Id=KalaOtherCharge.IdSanad 
       inner join Define_Charge on KalaOtherCharge.IdCharge=Define_Charge.ID 
       inner join define_coding on " & ref_Mojody & " = Define_Coding.refrence where ListOtherCharge.Id=" & id.ToString & IIf(PublicFunction.MojodyKalaOnFactorCharge And isTawlidSarbar, " ) as List group by refrence,Idmoein,Nam,IdTafsil,CDisc,Idgroup,idKol,STATE,AllDisc,D_date ", "") & ") as d order by State", PublicFunction.DataSource)

            ' Clears every table in the shared Ds, so rows from an earlier FactorCharge fill do
            ' not remain alongside these.
            Ds.Clear()
            Dta.Fill(Ds, "OtherCharge")
            CountArrayToInsertGETPAY("OtherCharge")

            Dim SumBed As Long = 0
            Dim sumBes As Long = 0
            ' Same mapping as the purchase-invoice loop: State 0 rows go to Bed, State 1 rows go
            ' to Bes, and counter advances once per row.
            For i = 0 To Ds.Tables("OtherCharge").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("OtherCharge").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("OtherCharge").Rows(i)("moeinName")), "", Ds.Tables("OtherCharge").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("OtherCharge").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("OtherCharge").Rows(i)("TafsilName")), "", Ds.Tables("OtherCharge").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("OtherCharge").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("OtherCharge").Rows(i)("Disc")), "", Ds.Tables("OtherCharge").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("OtherCharge").Rows(i)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("OtherCharge").Rows(i)("State") = 1, 0, Ds.Tables("OtherCharge").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("OtherCharge").Rows(i)("State") = 1, Ds.Tables("OtherCharge").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                SumBed += If(Ds.Tables("OtherCharge").Rows(i)("State") = 1, 0, Ds.Tables("OtherCharge").Rows(i)("mon"))
                sumBes += If(Ds.Tables("OtherCharge").Rows(i)("State") = 1, Ds.Tables("OtherCharge").Rows(i)("mon"), 0)
            Next
            ' With no rows, both sums are 0 and the test passes, so Rows(0) below throws into the
            ' Catch.
            If SumBed = sumBes Then
                If isPreview Then Exit Sub
                ' The voucher description and date come from row 0, since every row carries the
                ' record's AllDisc and D_date.
                ManualSanad.SaveManualsanad(0, PublicFunction.Id_User, "", Ds.Tables("OtherCharge").Rows(0)("AllDisc"),
                                        Ds.Tables("OtherCharge").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "سایر هزینه", IdUserAuto)
            End If

        Catch ex As Exception
            ' Errors are reported under getOtherCharge, and no voucher is saved.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getOtherCharge")
        End Try
    End Sub

End Class
