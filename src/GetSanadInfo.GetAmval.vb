' Builds balanced accounting vouchers from one stored asset-payment record or one purchase-invoice
' charge record, then saves them. Each method replaces the shared adapter Dta and runs one UNION
' ALL query that returns one row per voucher line. It fills a table of the shared DataSet Ds and
' copies the rows into the shared ItemAutoSanad array, starting at the shared counter. A row's
' State picks the side: 1 puts mon in Bes, and any other value puts it in Bed.
' ManualSanad.SaveManualsanad is called only when both totals match and isPreview is False;
' otherwise the filled lines are left in ItemAutoSanad.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Data.SqlClient
Partial Friend Class GetSanadInfo
  ''' <summary>
  ''' Reads the Get_Pay_Amval row with this id. Its moein codes are fixed numbers in the query, and
  ''' its detail codes come from define_floatingcoding, matched by a different StAuto value for each
  ''' source kind. IdUserAuto is not set here, so the save uses whatever value the field already
  ''' holds.
  ''' </summary>
  Private Sub NewgetAmval(id As Int32, typeSanad As String)
    Try
      ' Dta is a shared field that is rebuilt on every call, so the previous adapter is disposed
      ' before it is replaced.
      Dta.Dispose()
      ' The first branch is the asset line, whose amount is Cash + MonHavaleh + Lend and whose
      ' State is the record's own STATE. The box, bank and customer branches use abs(STATE - 1),
      ' which flips a 0 to 1 and a 1 to 0, so they land on the opposite side. The left join keeps
      ' a line even when no floating code matches. ORDER BY STATE puts the State 0 (Bed) lines
      ' first.
      Dta = New SqlDataAdapter("SELECT d.Idmoein ,moeinName ,d.IdTafsil ,TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( " &
      "SELECT (6) as Idmoein ,N'اموال' as MoeinName ,Define_Coding.Nam ,define_floatingcoding.FloatingCoding as IdTafsil ,define_floatingcoding.TafsilName as TafsilName ,Define_Coding.refrence ,Get_Pay_Amval.AllDisc AS disc ,(Cash + MonHavaleh + Lend) AS mon ,Get_Pay_Amval.STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Define_Amval ON Get_Pay_Amval.IdAmval = Define_Amval.ID " &
      "INNER JOIN Define_Coding ON Define_Amval.refrence = Define_Coding.refrence " &
      "left join define_floatingcoding on define_floatingcoding.AutoId=Define_Amval.ID and StAuto=6 " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT (101001) as Idmoein ,N'موجودی نزد صندوق' as MoeinName ,Define_Coding.Nam ,define_floatingcoding.FloatingCoding as IdTafsil ,define_floatingcoding.TafsilName as TafsilName ,Define_Coding.refrence ,Moein_Box.disc ,Moein_Box.mon ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Moein_Box ON Get_Pay_Amval.IdBoxMoein = Moein_Box.ID " &
      "INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID " &
      "INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence " &
      "left join define_floatingcoding on define_floatingcoding.AutoId=Define_Box.ID and StAuto=1 " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT (101002) as Idmoein ,N'موجودی نزد بانک ها' as MoeinName ,Define_Coding.Nam ,define_floatingcoding.FloatingCoding as IdTafsil ,define_floatingcoding.TafsilName as TafsilName ,Define_Coding.refrence ,Moein_Bank.disc ,Moein_Bank.mon ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Moein_Bank ON Get_Pay_Amval.IdBankMoein = Moein_Bank.ID " &
      "INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID " &
      "INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence " &
      "left join define_floatingcoding on define_floatingcoding.AutoId=Define_Bank.ID and StAuto=2 " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT (104001) as Idmoein ,N'حسابهای دریافتنی ازمشتریان ' as MoeinName ,Define_Coding.Nam ,define_floatingcoding.FloatingCoding as IdTafsil ,define_floatingcoding.TafsilName as TafsilName ,Define_Coding.refrence ,Moein_people.disc ,Moein_people.mon ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Moein_people ON Get_Pay_Amval.IdSanadLendP = Moein_people.ID " &
      "INNER JOIN Define_people ON Moein_people.IDpeople = Define_people.ID " &
      "INNER JOIN Define_Coding ON Define_people.refrence = Define_Coding.refrence " &
      "left join define_floatingcoding on define_floatingcoding.AutoId=Define_people.ID and StAuto=0 " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " ) AS d " & "ORDER BY STATE", DataSource)
      ' Clear empties every table in Ds, so rows from an earlier call can't mix into this one's
      ' lines.
      Ds.Clear()
      Dta.Fill(Ds, "Amval")
      ' Runs after Fill and receives the table name, before any line is written into
      ' ItemAutoSanad.
      CountArrayToInsertGETPAY("Amval")
      Dim sumd As Long = 0
      Dim SumC As Long = 0
      ' Each row becomes one entry at ItemAutoSanad(counter), and counter keeps advancing, so
      ' lines append after any that an earlier step already placed.
      For i As Int32 = 0 To Ds.Tables("Amval").Rows.Count - 1
        ItemAutoSanad(counter).IdMoein = Ds.Tables("Amval").Rows(i)("IdMoein")
        ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("Amval").Rows(i)("moeinName")), "", Ds.Tables("Amval").Rows(i)("moeinName"))
        ItemAutoSanad(counter).IdTafsil = Ds.Tables("Amval").Rows(i)("IdTafsil")
        ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("Amval").Rows(i)("TafsilName")), "", Ds.Tables("Amval").Rows(i)("TafsilName"))
        ItemAutoSanad(counter).Refrence = Ds.Tables("Amval").Rows(i)("Refrence")
        ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("Amval").Rows(i)("Disc")), "", Ds.Tables("Amval").Rows(i)("Disc"))
        ItemAutoSanad(counter).State = Ds.Tables("Amval").Rows(i)("State")
        ' For example, a row with State 1 and mon 1000 gives Bed 0 and Bes 1000, and a row with
        ' State 0 gives Bed 1000 and Bes 0.
        ItemAutoSanad(counter).Bed = If(Ds.Tables("Amval").Rows(i)("State") = 1, 0, Ds.Tables("Amval").Rows(i)("mon"))
        ItemAutoSanad(counter).Bes = If(Ds.Tables("Amval").Rows(i)("State") = 1, Ds.Tables("Amval").Rows(i)("mon"), 0)
        ItemAutoSanad(counter).idchk = 0
        counter += 1
        ' The totals accumulate in Long, so large amounts can be added up without Int32 overflow.
        sumd += If(Ds.Tables("Amval").Rows(i)("State") = 1, 0, Ds.Tables("Amval").Rows(i)("mon"))
        SumC += If(Ds.Tables("Amval").Rows(i)("State") = 1, Ds.Tables("Amval").Rows(i)("mon"), 0)
      Next
      ' For example, an asset line of 1000 on Bed against box and bank lines of 600 and 400 on Bes
      ' balances and is saved. Lines of 600 and 300 give 1000 against 900, so the method returns
      ' without saving and without raising an error.
      If SumC <> sumd Then
        Exit Sub
      End If
      ' Preview mode stops after the lines are built and balanced, so nothing is written.
      If isPreview Then Exit Sub
      ' The voucher description and date come from the first row. All branches carry the same
      ' AllDisc and D_date from the parent record, so any row would give the same values. If the
      ' query returned no rows, both totals are 0, and Rows(0) throws into the Catch below.
      ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("Amval").Rows(0)("AllDisc"), Ds.Tables("Amval").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "اموال", IdUserAuto)
    Catch ex As Exception
      ' Any failure, from the database or from a conversion, is passed to GetError along with its
      ' stack trace and the method name. It is not rethrown.
      GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetAmval")
    End Try
  End Sub
  ''' <summary>
  ''' Builds the same kind of asset-payment voucher, but takes its codes and names from
  ''' Define_Coding. It also adds a line for the lent amount's charge account.
  ''' </summary>
  Friend Sub getAmval(id As Int32, typeSanad As String)
    Try
      ' The connection is opened only when it is not already open, and it is closed again right
      ' after the single scalar read.
      If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
      Using cmdBank As New SqlCommand("select iduser from Get_Pay_Amval where Id=" & id, ConectionBank)
        ' Stores the record's user id in the shared IdUserAuto, which is later handed to
        ' SaveManualsanad.
        IdUserAuto = cmdBank.ExecuteScalar()
      End Using
      If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
      Dta.Dispose()
      ' The moein name is looked up as the Define_Coding row with the same group, kol and moein
      ' and IdTafsil 0. The detail name uses the line's own IdTafsil. The last branch adds the
      ' Lend amount as a separate line, but only when Lend > 0, LendCharge is set and the record
      ' is Active. It is flipped with abs(STATE - 1) like the box, bank and customer lines.
      Dta = New SqlDataAdapter("SELECT d.Idmoein ,( SELECT Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = 0 ) AS moeinName ,d.IdTafsil ,( SELECT Nam FROM Define_Coding WHERE Idgroup = d.Idgroup AND idKol = d.idKol AND Idmoein = d.Idmoein AND IdTafsil = d.IdTafsil ) AS TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( " &
      "SELECT Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Get_Pay_Amval.AllDisc AS disc ,(Cash + MonHavaleh + Lend) AS mon ,Idgroup ,idKol ,Get_Pay_Amval.STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Define_Amval ON Get_Pay_Amval.IdAmval = Define_Amval.ID " &
      "INNER JOIN Define_Coding ON Define_Amval.refrence = Define_Coding.refrence " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Moein_Box.disc ,Moein_Box.mon ,Idgroup ,idKol ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Moein_Box ON Get_Pay_Amval.IdBoxMoein = Moein_Box.ID " &
      "INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID " &
      "INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Moein_Bank.disc ,Moein_Bank.mon ,Idgroup ,idKol ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Moein_Bank ON Get_Pay_Amval.IdBankMoein = Moein_Bank.ID INNER JOIN Define_Bank " &
      "ON Moein_Bank.IDBank = Define_Bank.ID " &
      "INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT Define_Coding.Idmoein ,Define_Coding.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,Moein_people.disc ,Moein_people.mon ,define_coding.Idgroup ,idKol ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Moein_people ON Get_Pay_Amval.IdSanadLendP = Moein_people.ID " &
      "INNER JOIN Define_people ON Moein_people.IDpeople = Define_people.ID " &
      "INNER JOIN Define_Coding ON Define_people.refrence = Define_Coding.refrence " &
      "WHERE Get_Pay_Amval.id = " & id.ToString() & " " &
      "UNION ALL " &
      "SELECT Define_Coding.Idmoein ,Define_Charge.Nam ,define_coding.IdTafsil ,Define_Coding.refrence ,'' AS disc ,lend ,define_coding.Idgroup ,idKol ,abs(Get_Pay_Amval.STATE - 1) AS STATE ,Get_Pay_Amval.AllDisc ,Get_Pay_Amval.D_date FROM Get_Pay_Amval " &
      "INNER JOIN Define_Charge ON Get_Pay_Amval.LendCharge = Define_Charge.ID " &
      "INNER JOIN Define_OneCharge ON Define_Charge.IdOne = Define_OneCharge.Id " &
      "INNER JOIN Define_Coding ON Define_Charge.refrence = Define_Coding.refrence " &
      "WHERE ( Lend > 0 AND LendCharge IS NOT NULL ) AND Get_Pay_Amval.Active = 1 AND Get_Pay_Amval.id = " & id.ToString() & " AND ( Define_Charge.ID = ( SELECT LendCharge FROM Get_Pay_Amval WHERE id = " & id.ToString() & " ) ) " &
      ") AS d ORDER BY STATE", DataSource)
      ' As in NewgetAmval, the whole DataSet is cleared before this fill.
      Ds.Clear()
      Dta.Fill(Ds, "Amval")
      CountArrayToInsertGETPAY("Amval")
      Dim sumd As Long = 0
      Dim SumC As Long = 0
      ' This uses the same row-to-line mapping as NewgetAmval: State 1 goes to Bes and anything
      ' else to Bed, with null names and descriptions replaced by empty strings.
      For i As Int32 = 0 To Ds.Tables("Amval").Rows.Count - 1
        ItemAutoSanad(counter).IdMoein = Ds.Tables("Amval").Rows(i)("IdMoein")
        ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("Amval").Rows(i)("moeinName")), "", Ds.Tables("Amval").Rows(i)("moeinName"))
        ItemAutoSanad(counter).IdTafsil = Ds.Tables("Amval").Rows(i)("IdTafsil")
        ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("Amval").Rows(i)("TafsilName")), "", Ds.Tables("Amval").Rows(i)("TafsilName"))
        ItemAutoSanad(counter).Refrence = Ds.Tables("Amval").Rows(i)("Refrence")
        ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("Amval").Rows(i)("Disc")), "", Ds.Tables("Amval").Rows(i)("Disc"))
        ItemAutoSanad(counter).State = Ds.Tables("Amval").Rows(i)("State")
        ItemAutoSanad(counter).Bed = If(Ds.Tables("Amval").Rows(i)("State") = 1, 0, Ds.Tables("Amval").Rows(i)("mon"))
        ItemAutoSanad(counter).Bes = If(Ds.Tables("Amval").Rows(i)("State") = 1, Ds.Tables("Amval").Rows(i)("mon"), 0)
        ItemAutoSanad(counter).idchk = 0
        counter += 1
        sumd += If(Ds.Tables("Amval").Rows(i)("State") = 1, 0, Ds.Tables("Amval").Rows(i)("mon"))
        SumC += If(Ds.Tables("Amval").Rows(i)("State") = 1, Ds.Tables("Amval").Rows(i)("mon"), 0)
      Next
      ' The balance check is the same as above. An unbalanced record is silently skipped, and
      ' nothing reports it.
      If SumC <> sumd Then
        Exit Sub
      End If
      If isPreview Then Exit Sub
      ' The call matches the asset save, so both builders hand over the same argument layout.
      ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("Amval").Rows(0)("AllDisc"), Ds.Tables("Amval").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "اموال", IdUserAuto)
    Catch ex As Exception
      GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getAmval")
    End Try
  End Sub
  ''' <summary>
  ''' Turns a ListFactorCharge record into a voucher. The item charges from kalaFactorCharge go on
  ''' Bed (State 0). The discount and the box, bank and customer payments go on Bes (State 1).
  ''' </summary>
  Private Sub NewgetFactorCharge(id As Int32, typeSanad As String)
    Try
      ' Falls back to reference 602003 when GetDefaultRefrence returns 0 for this voucher type.
      ' When it returns a non-zero value, GetDefaultRefrence is called a second time to get that
      ' value.
      Dim refGroupCharge As Int64 = If(GetDefaultRefrence(typeSanad, 1) = 0, 602003, GetDefaultRefrence(typeSanad, 1))
      Dta.Dispose()
      ' The discount line joins Define_Coding directly on refGroupCharge, and only when Discount >
      ' 0, so a zero discount adds no line. For example, charges of 1200 balance against a
      ' discount of 200 plus a box payment of 1000. ORDER BY State lists the charge lines first.
      Dta = New SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,ListFactorCharge.Disc as disc,(ListFactorCharge.Discount) as mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
	   inner join Define_Coding on Define_Coding.refrence=" & refGroupCharge & " and ListFactorCharge.Discount>0 where ListFactorCharge.Id=" & id.ToString() & "
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Box on ListFactorCharge.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where ListFactorCharge.id=" & id.ToString() & "
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Bank on ListFactorCharge.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where ListFactorCharge.id=" & id.ToString() & "
       union all 
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_people.disc,Moein_people.mon,define_coding.Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_people on ListFactorCharge.IdSanadLend =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
       inner join Define_Coding on Define_people.refrence=Define_Coding.refrence where ListFactorCharge.id=" & id.ToString() & "
	   union all
	   select Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,kalaFactorCharge.CDisc,kalaFactorCharge.mon,define_coding.Idgroup,idKol,0 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date from ListFactorCharge 
       inner join kalaFactorCharge on ListFactorCharge.Id=kalaFactorCharge.IdSanad 
       inner join Define_Charge on kalaFactorCharge.IdCharge=Define_Charge.ID 
       inner join define_coding on Define_Charge.refrence = Define_Coding.refrence where ListFactorCharge.Id=" & id.ToString() & ") as d order by State", DataSource)
      ' Clearing Ds also removes any Amval table left by an earlier call.
      Ds.Clear()
      Dta.Fill(Ds, "FactorCharge")
      ' Runs on the FactorCharge table only after it has been filled.
      CountArrayToInsertGETPAY("FactorCharge")
      Dim sumd As Long = 0
      Dim SumC As Long = 0
      For i As Int32 = 0 To Ds.Tables("FactorCharge").Rows.Count - 1
        ItemAutoSanad(counter).IdMoein = Ds.Tables("FactorCharge").Rows(i)("IdMoein")
        ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i)("moeinName")), "", Ds.Tables("FactorCharge").Rows(i)("moeinName"))
        ItemAutoSanad(counter).IdTafsil = Ds.Tables("FactorCharge").Rows(i)("IdTafsil")
        ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i)("TafsilName")), "", Ds.Tables("FactorCharge").Rows(i)("TafsilName"))
        ItemAutoSanad(counter).Refrence = Ds.Tables("FactorCharge").Rows(i)("Refrence")
        ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("FactorCharge").Rows(i)("Disc")), "", Ds.Tables("FactorCharge").Rows(i)("Disc"))
        ItemAutoSanad(counter).State = Ds.Tables("FactorCharge").Rows(i)("State")
        ' The State values here are fixed in the query rather than flipped, so each source kind
        ' always lands on the same side.
        ItemAutoSanad(counter).Bed = If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, 0, Ds.Tables("FactorCharge").Rows(i)("mon"))
        ItemAutoSanad(counter).Bes = If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, Ds.Tables("FactorCharge").Rows(i)("mon"), 0)
        ItemAutoSanad(counter).idchk = 0
        counter += 1
        sumd += If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, 0, Ds.Tables("FactorCharge").Rows(i)("mon"))
        SumC += If(Ds.Tables("FactorCharge").Rows(i)("State") = 1, Ds.Tables("FactorCharge").Rows(i)("mon"), 0)
      Next
      ' Returns without saving when the charges don't equal the discount plus the payments.
      If SumC <> sumd Then
        Exit Sub
      End If
      ' In preview the balanced lines stay in ItemAutoSanad and nothing is saved.
      If isPreview Then Exit Sub
      ' The save differs from the asset saves only in the table it reads and the description text
      ' it passes.
      ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("FactorCharge").Rows(0)("AllDisc"), Ds.Tables("FactorCharge").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "هزینه فاکتور خرید", IdUserAuto)
    Catch ex As Exception
      ' Errors are reported under this method's name and are not rethrown.
      GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetFactorCharge")
    End Try
  End Sub
End Class
