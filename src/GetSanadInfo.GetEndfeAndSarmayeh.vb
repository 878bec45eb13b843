' Turns one capital transaction row from Get_Pay_Sarmayeh into a balanced set of voucher lines and
' saves it, and separately reads a single value through the SQL scalar function dbo.GetCardexFe.
' getSarmayeh and NewgetSarmayeh each load their rows into the shared dataset Ds under the table
' name "sarmayeh". Each then calls CountArrayToInsertGETPAY to size the shared ItemAutoSanad array
' and reset counter, and fills one array entry per row. They hand the array to
' ManualSanad.SaveManualsanad only when debits equal credits and isPreview is off; the two differ
' in where account codes and names come from. All methods report failures through GetError instead
' of throwing.
Imports System.Data.SqlClient

Partial Class GetSanadInfo
    ''' <summary>
    ''' Returns whatever dbo.GetCardexFe gives for the six arguments, converted to Double. A null
    ''' Type or Str is sent as an empty string, so every parameter carries a value.
    ''' </summary>
    Private Function GetEndfe(ByVal IdKala As Long, ByVal Idfactor As Long, ByVal Type As String, ByVal Str As String, ByVal Idanbar As Integer, ByVal ReturnSellBackMode As Integer) As Double
        Try
            ' The shared connection is opened only when needed and is left open on success, so
            ' later calls on ConectionBank reuse it.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim Ext2 As String = ""
            Dim mon1 As Double = 0
            Using cmd5 As New SqlClient.SqlCommand("Select dbo.[GetCardexFe](@IdKala, @Idfactor, @Type, @Str, @Idanbar, @ReturnSellBackMode)", ConectionBank)
                cmd5.Parameters.AddWithValue("@IdKala", IdKala)
                cmd5.Parameters.AddWithValue("@Idfactor", Idfactor)
                cmd5.Parameters.AddWithValue("@Type", If(Type, ""))
                cmd5.Parameters.AddWithValue("@Str", If(Str, ""))
                cmd5.Parameters.AddWithValue("@Idanbar", Idanbar)
                cmd5.Parameters.AddWithValue("@ReturnSellBackMode", ReturnSellBackMode)
                ' ExecuteScalar returns Object; converting a DBNull result to Double throws, which
                ' lands in the Catch and returns 0.
                mon1 = cmd5.ExecuteScalar
            End Using
            Return mon1
        Catch ex As Exception
            ' On failure the connection is closed so the next call reopens it. The caller gets 0,
            ' the same as a real zero result.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "GetEndfe")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object: 1 on success, -1 if anything throws. The
    ''' callers here ignore that value.
    ''' </summary>
    Private Function CountArrayToInsertGETPAY(ByVal table As String)

        Try
            ' A table missing from Ds counts as zero rows, which leaves an empty array.
            Dim Countt As Integer = If(Ds.Tables(table) Is Nothing, 0, Ds.Tables(table).Rows.Count)


            ' Shrinking to an empty array first means the next Preserve keeps nothing, so every
            ' slot starts at its default instead of holding lines from an earlier voucher.
            ' Example: 5 rows give slots 0 to 4, and counter restarts at 0 so the fill loop writes
            ' them in order.
            ReDim Preserve ItemAutoSanad(-1)
            ReDim Preserve ItemAutoSanad(Countt - 1)
            counter = 0
            CountArrayToInsertGETPAY = 1
        Catch ex As Exception
            CountArrayToInsertGETPAY = -1
        End Try
    End Function
    ''' <summary>
    ''' Builds and saves the voucher for capital record id, giving each line a fixed moein code and
    ''' name and taking the detail code and name from Define_FloatingCoding. It never sets
    ''' IdUserAuto, so the save receives whatever value that field last held.
    ''' </summary>
    Private Sub NewgetSarmayeh(id As Integer, typeSanad As String)
        Try
            ' Dta is shared and replaced on every call, so the previous adapter is disposed first.
            Dta.Dispose()
            ' The union yields one row per side of record @id. The capital row carries Cash +
            ' MonHavaleh + Lend and the record's own STATE. Box, bank, customer and expense rows
            ' have STATE flipped by abs(STATE - 1), so 1 becomes 0 and 0 becomes 1, placing them
            ' on the opposite side. Each branch uses inner joins, so a record with no box, bank,
            ' customer or charge link contributes no row for that branch. The left join on
            ' Define_FloatingCoding, with a StAuto value per branch, keeps a row even when no
            ' detail code exists.
            Dta = New SqlDataAdapter("SELECT d.Idmoein
	,moeinName
	,d.IdTafsil
	,d.refrence
	,TafsilName
	,d.disc
	,d.mon
	,d.STATE
	,AllDisc
	,D_date
FROM (
	SELECT (5) as Idmoein
		,N'سرمایه' as MoeinName
		,Define_Coding.Nam
		,Define_Coding.refrence
		,Define_FloatingCoding.FloatingCoding as IdTafsil
		,Define_FloatingCoding.tafsilname as tafsilname
		,Get_Pay_Sarmayeh.AllDisc AS disc
		,(Cash + MonHavaleh + Lend) AS mon
		,Get_Pay_Sarmayeh.STATE
		,Get_Pay_Sarmayeh.AllDisc
		,Get_Pay_Sarmayeh.D_date
	FROM Get_Pay_Sarmayeh
	INNER JOIN Define_Sarmayeh ON Get_Pay_Sarmayeh.IdSarmayeh = Define_Sarmayeh.ID
	INNER JOIN Define_Coding ON Define_Sarmayeh.refrence = Define_Coding.refrence
	left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Sarmayeh.ID and StAuto=4
	WHERE Get_Pay_Sarmayeh.id = @id

	UNION ALL

	SELECT (101001) as Idmoein
		,N'موجودی نزد صندوق' as MoeinName
		,Define_Coding.Nam
		,Define_Coding.refrence
		,Define_FloatingCoding.FloatingCoding as IdTafsil
		,Define_FloatingCoding.tafsilname as tafsilname
		,Moein_Box.disc
		,Moein_Box.mon
		,abs(Get_Pay_Sarmayeh.STATE - 1) AS STATE
		,Get_Pay_Sarmayeh.AllDisc
		,Get_Pay_Sarmayeh.D_date
	FROM Get_Pay_Sarmayeh
	INNER JOIN Moein_Box ON Get_Pay_Sarmayeh.IdBoxMoein = Moein_Box.ID
	INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID
	INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence
	left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.ID and StAuto=1
	WHERE Get_Pay_Sarmayeh.id = @id

	UNION ALL

	SELECT (101002) as Idmoein
		,N'موجودی نزد بانک ها' as MoeinName
		,Define_Coding.Nam
		,Define_Coding.refrence
		,Define_FloatingCoding.FloatingCoding as IdTafsil
		,Define_FloatingCoding.tafsilname as tafsilname
		,Moein_Bank.disc
		,Moein_Bank.mon
		,abs(Get_Pay_Sarmayeh.STATE - 1) AS STATE
		,Get_Pay_Sarmayeh.AllDisc
		,Get_Pay_Sarmayeh.D_date
	FROM Get_Pay_Sarmayeh
	INNER JOIN Moein_Bank ON Get_Pay_Sarmayeh.IdBankMoein = Moein_Bank.ID
	INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID
	INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence
	left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and StAuto=2
	WHERE Get_Pay_Sarmayeh.id = @id

	UNION ALL

	SELECT (104001) as Idmoein
		,N'حسابهای دریافتنی ازمشتریان ' as MoeinName
		,Define_Coding.Nam
		,Define_Coding.refrence
		,Define_FloatingCoding.FloatingCoding as IdTafsil
		,Define_FloatingCoding.tafsilname as tafsilname
		,Moein_people.disc
		,Moein_people.mon
		,abs(Get_Pay_Sarmayeh.STATE - 1) AS STATE
		,Get_Pay_Sarmayeh.AllDisc
		,Get_Pay_Sarmayeh.D_date
	FROM Get_Pay_Sarmayeh
	INNER JOIN Moein_people ON Get_Pay_Sarmayeh.IdSanadLendP = Moein_people.ID
	INNER JOIN Define_people ON Moein_people.IDpeople = Define_people.ID
	INNER JOIN Define_Coding ON Define_people.refrence = Define_Coding.refrence
	left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_people.ID and StAuto=0
	WHERE Get_Pay_Sarmayeh.id = @id

	UNION ALL

	SELECT (8) as Idmoein
		,N'هزینه' as MoeinName
		,Define_Coding.Nam
		,Define_Coding.refrence
		,Define_FloatingCoding.FloatingCoding as IdTafsil
		,Define_FloatingCoding.tafsilname as tafsilname
		,'' AS disc
		,lend
		,abs(Get_Pay_Sarmayeh.STATE - 1) AS STATE
		,Get_Pay_Sarmayeh.AllDisc
		,Get_Pay_Sarmayeh.D_date
	FROM Get_Pay_Sarmayeh
	INNER JOIN Define_Charge ON Get_Pay_Sarmayeh.LendCharge = Define_Charge.ID
	INNER JOIN Define_OneCharge ON Define_Charge.IdOne = Define_OneCharge.Id
	INNER JOIN Define_Coding ON Define_Charge.refrence = Define_Coding.refrence
	left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Charge.ID and StAuto=8
	WHERE (
			Lend > 0
			AND LendCharge IS NOT NULL
			)
		AND Get_Pay_Sarmayeh.Active = 1
		AND (
			Define_Charge.ID = (
				SELECT LendCharge
				FROM Get_Pay_Sarmayeh
				WHERE id = @id
				)
			)
		AND Get_Pay_Sarmayeh.id = @id
	) AS d
ORDER BY STATE", DataSource)
            ' One @id parameter serves every branch, including the nested LendCharge lookup. The
            ' expense branch adds a row, carrying Lend as its amount, only when Lend > 0,
            ' LendCharge is set and the record is Active.
            Dta.SelectCommand.Parameters.AddWithValue("@id", id)
            ' Clear empties every table in the shared dataset, not only sarmayeh, so Fill starts
            ' from nothing rather than appending.
            Ds.Clear()
            Dta.Fill(Ds, "sarmayeh")
            ' Must run after Fill, because it sizes the array from the row count just loaded.
            CountArrayToInsertGETPAY("sarmayeh")
            Dim sumbede As Long = 0
            Dim sumbes As Long = 0
            ' A row with STATE 1 puts mon in Bes; any other STATE puts it in Bed. Example: a
            ' record with STATE 1, Cash 100, MonHavaleh 50 and Lend 0 gives a capital row of Bes
            ' 150. If its box row has mon 100 and its bank row mon 50, both come back as STATE 0,
            ' giving Bed 100 and Bed 50, so the totals match at 150.
            For i = 0 To Ds.Tables("sarmayeh").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("sarmayeh").Rows(i)("IdMoein")
                ' Name and description fields map DBNull to an empty string; the id and reference
                ' fields are copied as they come.
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("moeinName")), "", Ds.Tables("sarmayeh").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("sarmayeh").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("TafsilName")), "", Ds.Tables("sarmayeh").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("sarmayeh").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("Disc")), "", Ds.Tables("sarmayeh").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("sarmayeh").Rows(i)("State")
                ItemAutoSanad(counter).Bed = If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, 0, Ds.Tables("sarmayeh").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, Ds.Tables("sarmayeh").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                sumbede += If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, 0, Ds.Tables("sarmayeh").Rows(i)("mon"))
                sumbes += If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, Ds.Tables("sarmayeh").Rows(i)("mon"), 0)
            Next
            ' An unbalanced voucher is dropped without saving or logging anything.
            If sumbede <> sumbes Then Return
            ' In preview mode the filled ItemAutoSanad and Ds stay as they are, but nothing is
            ' saved.
            If isPreview Then Return
            ' The header description and date come from row 0, because every row carries the same
            ' AllDisc and D_date. With no rows, both sums are 0 and pass the check, then Rows(0)
            ' throws and the Catch logs it.
            ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("sarmayeh").Rows(0)("AllDisc"), Ds.Tables("sarmayeh").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "سرمایه", IdUserAuto)
        Catch ex As Exception
            ' Any failure, including one inside the save, is logged under this method's name and
            ' not rethrown.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetSarmayeh")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as NewgetSarmayeh. First it stores the record's iduser in IdUserAuto
    ''' for the save. It then takes moein codes, detail codes and names from Define_Coding, not from
    ''' fixed values and Define_FloatingCoding.
    ''' </summary>
    Friend Sub getSarmayeh(id As Integer, typeSanad As String)

        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmdIduserAuto As New SqlCommand("select iduser from Get_Pay_Sarmayeh where Id=@id", ConectionBank)
                cmdIduserAuto.Parameters.AddWithValue("@id", id)
                ' CLng turns a missing row (Nothing) into 0, while a NULL iduser throws and goes
                ' to the Catch before any voucher work starts.
                IdUserAuto = CLng(cmdIduserAuto.ExecuteScalar)
            End Using
            ' The connection is closed right after this lookup and this method does not use it
            ' again.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            Dta.Dispose()
            ' moeinName is the name on the Define_Coding row matching Idgroup, idKol and Idmoein
            ' with IdTafsil 0; TafsilName also matches IdTafsil. If no row matches, the name is
            ' NULL and the loop turns it into an empty string. If several rows match, the scalar
            ' subquery raises an error that the Catch logs. The five branches, the STATE flip and
            ' the charge conditions otherwise match NewgetSarmayeh.
            Dta = New SqlClient.SqlDataAdapter("select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Get_Pay_Sarmayeh.AllDisc as disc,(Cash+MonHavaleh+Lend) as mon,Idgroup,idKol,Get_Pay_Sarmayeh.State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Define_Sarmayeh on Get_Pay_Sarmayeh.IdSarmayeh=Define_Sarmayeh.ID  
       inner join Define_Coding on Define_Sarmayeh.refrence=Define_Coding.refrence where Get_Pay_Sarmayeh.id=@id
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Moein_Box.mon,Idgroup,idKol,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Moein_Box on Get_Pay_Sarmayeh.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Get_Pay_Sarmayeh.id=@id
       union all
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Moein_Bank on Get_Pay_Sarmayeh.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Get_Pay_Sarmayeh.id=@id
       union all 
       SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_people.disc,Moein_people.mon,define_coding.Idgroup,idKol,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Moein_people on Get_Pay_Sarmayeh.IdSanadLendP =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
       inner join Define_Coding on Define_people.refrence=Define_Coding.refrence where Get_Pay_Sarmayeh.id=@id
       	   Union all
	     SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,'' as disc,lend,define_coding.Idgroup,idKol,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date
 FROM Get_Pay_Sarmayeh  
 INNER JOIN Define_Charge ON Get_Pay_Sarmayeh .LendCharge = Define_Charge.ID 
 INNER JOIN Define_OneCharge ON Define_Charge.IdOne = Define_OneCharge.Id 
 inner join Define_Coding on Define_Charge.refrence=Define_Coding.refrence
 WHERE (Lend >0 AND LendCharge IS NOT NULL) AND Get_Pay_Sarmayeh.Active =1 AND (Define_Charge.ID=(select LendCharge from Get_Pay_Sarmayeh where id=@id)) and Get_Pay_Sarmayeh.id=@id) as d order by State", DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@id", id)
            Ds.Clear()
            Dta.Fill(Ds, "sarmayeh")
            ' Resets counter to 0 and gives a fresh array sized to the rows just loaded, so
            ' nothing from a previous call survives.
            CountArrayToInsertGETPAY("sarmayeh")

            Dim sumbede As Long = 0
            Dim sumbes As Long = 0
            For i = 0 To Ds.Tables("sarmayeh").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("sarmayeh").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("moeinName")), "", Ds.Tables("sarmayeh").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("sarmayeh").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("TafsilName")), "", Ds.Tables("sarmayeh").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("sarmayeh").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("Disc")), "", Ds.Tables("sarmayeh").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("sarmayeh").Rows(i)("State")
                ' The same STATE 1 rule as NewgetSarmayeh decides between Bes and Bed, and the
                ' totals below use the same split.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, 0, Ds.Tables("sarmayeh").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, Ds.Tables("sarmayeh").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                sumbede += If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, 0, Ds.Tables("sarmayeh").Rows(i)("mon"))
                sumbes += If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, Ds.Tables("sarmayeh").Rows(i)("mon"), 0)
            Next
            ' The balance check and the preview exit work as in NewgetSarmayeh.
            If sumbede <> sumbes Then Return
            If isPreview Then Return
            ' Row 0 supplies the header text and date as in NewgetSarmayeh, and IdUserAuto here is
            ' the value read at the start of this call.
            ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("sarmayeh").Rows(0)("AllDisc"), Ds.Tables("sarmayeh").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "سرمایه", IdUserAuto)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getSarmayeh")
        End Try
    End Sub
End Class
