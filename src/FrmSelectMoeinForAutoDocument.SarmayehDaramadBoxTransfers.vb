' Sarmayeh turns one capital payment record into accounting lines. It loads the rows through the
' shared adapter Dta into the shared DataSet Ds and sizes the shared ItemAutoSanad array with
' CountArrayToInsertGETPAY. It then copies each row into an item whose State puts the amount on
' the debit (Bed) or credit (Bes) side, and saves through ManualSanad.SaveManualsanad only when
' both sides total the same. The other methods run nothing; each only assigns SQL for another kind
' of record to the shared strQuery field, using the same ten column names that Sarmayeh's loop
' reads. In most subqueries the Define_FloatingCoding join, filtered by a StAuto value, picks the
' floating code of the joined box, bank, person or other entity.
Imports System.Data.SqlClient

Partial Public Class FrmSelectMoeinForAutoDocument
    Inherits System.Windows.Forms.Form

#Region "Sarmayeh"
    ''' <summary>
    ''' Builds the document for the Get_Pay_Sarmayeh row whose id is IdSanad and saves it unless
    ''' isPreview is set; StateSanad and Id_User are handed to the save as they are.
    ''' </summary>
    Private Sub Sarmayeh(IdSanad As Long)
        Try
            ' Dta is a shared field, so the previous adapter is disposed before a new one replaces
            ' it.
            Dta.Dispose()
            ' The first subquery gives the capital line with its stored State and an amount of
            ' Cash+MonHavaleh+Lend; the box, bank, person and charge subqueries give counter lines
            ' with State flipped by abs(State-1), so 0 becomes 1 and 1 becomes 0. Example: Cash
            ' 500, MonHavaleh 300, Lend 200 and State 0 give a 1000 debit line, while counter
            ' lines of 500, 300 and 200 land on the credit side. The charge branch yields a row
            ' only when Lend is above zero, LendCharge is set and the record is Active. Ordering
            ' by State lists State 0 lines first.
            Dta = New SqlDataAdapter("select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Sarmayeh.Nam,Define_FloatingCoding.floatingcoding as IdTafsil,0 as refrence,Get_Pay_Sarmayeh.AllDisc as disc,(Cash+MonHavaleh+Lend) as mon,Get_Pay_Sarmayeh.State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Define_Sarmayeh on Get_Pay_Sarmayeh.IdSarmayeh=Define_Sarmayeh.ID  
       inner join Define_FloatingCoding on Define_Sarmayeh.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=4 where Get_Pay_Sarmayeh.id=@IdSanad
       union all
       SELECT Define_Box.Nam,Define_FloatingCoding.floatingcoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Moein_Box on Get_Pay_Sarmayeh.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
        inner join Define_FloatingCoding on Define_Box.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Get_Pay_Sarmayeh.id=@IdSanad
       union all
       SELECT Define_Bank.Nam,Define_FloatingCoding.floatingcoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Moein_Bank on Get_Pay_Sarmayeh.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  
       inner join Define_FloatingCoding on Define_Bank.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Get_Pay_Sarmayeh.id=@IdSanad
       union all 
       SELECT Define_people.Nam,Define_FloatingCoding.floatingcoding as IdTafsil,0 as refrence,Moein_people.disc,Moein_people.mon,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date FROM Get_Pay_Sarmayeh 
       inner join Moein_people on Get_Pay_Sarmayeh.IdSanadLendP =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
         inner join Define_FloatingCoding on Define_people.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Get_Pay_Sarmayeh.id=@IdSanad
       	   Union all
	     SELECT Define_Charge.Nam,Define_FloatingCoding.floatingcoding as IdTafsil,0 as refrence,'' as disc,lend,abs(Get_Pay_Sarmayeh.State-1) as State,Get_Pay_Sarmayeh.AllDisc,Get_Pay_Sarmayeh.D_date
 FROM Get_Pay_Sarmayeh  
 INNER JOIN Define_Charge ON Get_Pay_Sarmayeh .LendCharge = Define_Charge.ID 
 INNER JOIN Define_OneCharge ON Define_Charge.IdOne = Define_OneCharge.Id 
 inner join Define_FloatingCoding on Define_Charge.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=8
 WHERE (Lend >0 AND LendCharge IS NOT NULL) AND Get_Pay_Sarmayeh.Active =1 AND (Define_Charge.ID=(select LendCharge from Get_Pay_Sarmayeh where id=@IdSanad)) and Get_Pay_Sarmayeh.id=@IdSanad) as d order by State", DataSource)
            ' One parameter binds every @IdSanad in the text, including the one inside the charge
            ' subselect.
            Dta.SelectCommand.Parameters.AddWithValue("@IdSanad", IdSanad)
            ' Clearing Ds removes rows from earlier loads, so the "sarmayeh" table holds only this
            ' record's lines after Fill.
            Ds.Clear()
            Dta.Fill(Ds, "sarmayeh")

            ' Gives ItemAutoSanad one fresh slot per loaded row and resets counter to 0; the loop
            ' writes at counter, so this call must come after Fill and before the loop. Its return
            ' value is not checked.
            CountArrayToInsertGETPAY("sarmayeh")

            ' Mb totals the debit amounts and Md the credit amounts, in the same way the items are
            ' split.
            Dim Mb As Long = 0
            Dim Md As Long = 0
            For i = 0 To Ds.Tables("sarmayeh").Rows.Count - 1
                ' This query returns IdMoein and moeinName as empty strings, so only IdTafsil
                ' identifies the account on these lines.
                ItemAutoSanad(counter).IdMoein = Ds.Tables("sarmayeh").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("moeinName")), "", Ds.Tables("sarmayeh").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("sarmayeh").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("TafsilName")), "", Ds.Tables("sarmayeh").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("sarmayeh").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("sarmayeh").Rows(i)("Disc")), "", Ds.Tables("sarmayeh").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("sarmayeh").Rows(i)("State")
                ' State 1 puts mon in Bes and leaves Bed at 0; any other State puts mon in Bed and
                ' leaves Bes at 0, so each line has exactly one non-zero side.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, 0, Ds.Tables("sarmayeh").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, Ds.Tables("sarmayeh").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).idchk = 0

                ' counter grows once per row, so after the loop it equals the row count and every
                ' slot of the resized array has been written.
                counter += 1
                Mb += If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, 0, Ds.Tables("sarmayeh").Rows(i)("mon"))
                Md += If(Ds.Tables("sarmayeh").Rows(i)("State") = 1, Ds.Tables("sarmayeh").Rows(i)("mon"), 0)

            Next
            ' Every branch of the query repeats the record's AllDisc and D_date, which is why the
            ' header values can be read from row 0.
            If Mb = Md Then
                ' In preview mode the filled items stay in ItemAutoSanad and nothing is saved.
                If isPreview = True Then Exit Sub
                ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("sarmayeh").Rows(0)("AllDisc"), Ds.Tables("sarmayeh").Rows(0)("D_date"), "", 1, 1, ItemAutoSanad, 0, 1, StateSanad, IdSanad, 0, 1, "سرمایه", Id_User)
            End If
        Catch ex As Exception
            ' Any exception, from a failed query, an unexpected column value or the save, is
            ' reported through PublicFunction.GetError with the form and method name, and the
            ' method ends without retrying.
            PublicFunction.GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmSelectMoeinForAutoDocument", "Sarmayeh")
        End Try
    End Sub
#End Region

#Region "CountArrayToInsertGETPAY"
    ''' <summary>
    ''' Resizing to 0 first discards every earlier item, so the second resize yields an array of
    ''' default items sized to the table's row count, or an empty array when Ds has no such table.
    ''' Returns 1 on success and -1 on failure; with no declared type the result is an Object.
    ''' </summary>
    Private Function CountArrayToInsertGETPAY(table As String)
        Try
            Dim row = If(Ds.Tables(table) Is Nothing, 0, Ds.Tables(table).Rows.Count)
            Array.Resize(ItemAutoSanad, 0)
            Array.Resize(ItemAutoSanad, row)
            ' The filling loop writes at counter, so it must start again at index 0.
            counter = 0
            Return 1
        Catch ex As Exception
            Return -1
        End Try
    End Function
#End Region

#Region "emaval"
    ''' <summary>
    ''' Only assigns SQL for the Get_Pay_Amval row with id IdSanad to strQuery; nothing runs here,
    ''' so strQuery has to be executed afterwards.
    ''' </summary>
    Private Sub Amval(IdSanad As Long)
        ' Same shape as the capital query but without a charge branch: the asset line keeps its
        ' own State with amount Cash+MonHavaleh+Lend and uses StAuto 6, while box, bank and person
        ' lines flip State with abs(State-1). IdSanad is concatenated into the text; as a Long it
        ' can only add digits and a sign.
        strQuery = "select '' as Idmoein,'' as moeinName,
       d.IdTafsil,Nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Amval.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Get_Pay_Amval.AllDisc as disc,(Cash+MonHavaleh+Lend) as mon,Get_Pay_Amval.State,Get_Pay_Amval.AllDisc,Get_Pay_Amval.D_date FROM Get_Pay_Amval 
       inner join Define_Amval on Get_Pay_Amval.IdAmval=Define_Amval.ID  
       inner join Define_FloatingCoding on Define_Amval.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.StAuto=6 where Get_Pay_Amval.id=" & IdSanad & "
       union all
       SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,abs(Get_Pay_Amval.State-1) as State,Get_Pay_Amval.AllDisc,Get_Pay_Amval.D_date FROM Get_Pay_Amval 
       inner join Moein_Box on Get_Pay_Amval.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.StAuto=1 where Get_Pay_Amval.id=" & IdSanad & "
       union all
       SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,abs(Get_Pay_Amval.State-1) as State,Get_Pay_Amval.AllDisc,Get_Pay_Amval.D_date FROM Get_Pay_Amval 
       inner join Moein_Bank on Get_Pay_Amval.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  
       inner join Define_FloatingCoding on Define_Bank.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.StAuto=2 where Get_Pay_Amval.id=" & IdSanad & "
       union all 
       SELECT Define_people.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_people.disc,Moein_people.mon,abs(Get_Pay_Amval.State-1) as State,Get_Pay_Amval.AllDisc,Get_Pay_Amval.D_date FROM Get_Pay_Amval 
       inner join Moein_people on Get_Pay_Amval.IdSanadLendP =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people.ID  
       inner join Define_FloatingCoding on Define_people.ID=Define_FloatingCoding.AutoId and Define_FloatingCoding.StAuto=0 where Get_Pay_Amval.id=" & IdSanad & ") as d order by State"
    End Sub
#End Region

#Region "Daramad"
    Private Sub Daramad(IdSanad As Long)
        ' Income lines get a fixed State 1 (credit) and box, bank and person lines a fixed State 0
        ' (debit), so any State column of Get_Daramad is not read. Counter-line names come from
        ' Define_Coding joined on the entity's refrence instead of the entity's own Nam, and the
        ' person branch follows IdSanadLend.
        strQuery = "SELECT '' as Idmoein ,'' AS moeinName ,d.IdTafsil ,Nam AS TafsilName ,d.refrence ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date FROM ( SELECT Define_Daramad.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 as refrence ,Get_Daramad.AllDisc AS disc ,(Cash + MonHavaleh + Lend) AS mon ,1 AS STATE ,Get_Daramad.AllDisc ,Get_Daramad.D_date FROM Get_Daramad INNER JOIN Define_Daramad ON Get_Daramad.IdDaramad = Define_Daramad.ID INNER JOIN Define_FloatingCoding ON Define_Daramad.ID = Define_FloatingCoding.AutoId AND Define_FloatingCoding.StAuto = 10 WHERE Get_Daramad.id = " & IdSanad & " UNION ALL SELECT Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 as refrence ,Moein_Box.disc ,Moein_Box.mon ,0 AS STATE ,Get_Daramad.AllDisc ,Get_Daramad.D_date FROM Get_Daramad INNER JOIN Moein_Box ON Get_Daramad.IdBoxMoein = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence INNER JOIN Define_FloatingCoding ON Define_Box.ID = Define_FloatingCoding.AutoId AND Define_FloatingCoding.StAuto = 1 WHERE Get_Daramad.id = " & IdSanad & " UNION ALL SELECT Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 as refrence ,Moein_Bank.disc ,Moein_Bank.mon ,0 AS STATE ,Get_Daramad.AllDisc ,Get_Daramad.D_date FROM Get_Daramad INNER JOIN Moein_Bank ON Get_Daramad.IdBankMoein = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence INNER JOIN Define_FloatingCoding ON Define_Bank.ID = Define_FloatingCoding.AutoId AND Define_FloatingCoding.StAuto = 2 WHERE Get_Daramad.id = " & IdSanad & " UNION ALL SELECT Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding AS IdTafsil ,0 as refrence ,Moein_people.disc ,Moein_people.mon ,0 AS STATE ,Get_Daramad.AllDisc ,Get_Daramad.D_date FROM Get_Daramad INNER JOIN Moein_people ON Get_Daramad.IdSanadLend = Moein_people.ID INNER JOIN Define_people ON Moein_people.IDpeople = Define_people.ID INNER JOIN Define_Coding ON Define_people.refrence = Define_Coding.refrence INNER JOIN Define_FloatingCoding ON Define_people.ID = Define_FloatingCoding.AutoId AND Define_FloatingCoding.StAuto = 0 WHERE Get_Daramad.id = " & IdSanad & " ) AS d ORDER BY STATE"
    End Sub
#End Region

#Region "BoxToBox"
    Private Sub BoxToBox(IdSanad As Long)
        ' The box movement linked through IdSanadBed becomes the State 0 line and the one linked
        ' through IdSanadBes the State 1 line; both use StAuto 1 floating codes and take the
        ' transfer's Disc as AllDisc along with its D_date.
        strQuery = "select '' as Idmoein,'' as moeinName,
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
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_BOXTBOX.id=" & IdSanad & ") as d order by State"
    End Sub
#End Region

#Region "BankToBank"
    Private Sub BankToBank(IdSanad As Long)
        ' The State 1 line comes from Sanad_BankTBank_Bes.IdSanadBes; the State 0 line is reached
        ' by joining Sanad_BankTBank_Bed on the same Id and following IdSanadBed, so a transfer
        ' with no matching Bed row yields only the State 1 line. Both lines take Disc and D_date
        ' from the Bes record.
        strQuery = "select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,1 as State,Sanad_BankTBank_Bes.Disc as AllDisc,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes  
       inner join Moein_Bank on Sanad_BankTBank_Bes.IdSanadBes =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_BankTBank_Bes.id=" & IdSanad & "
	   union all 
	   SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,0 as State,Sanad_BankTBank_Bes.Disc as AllDisc,Sanad_BankTBank_Bes.D_date FROM Sanad_BankTBank_Bes  
       inner join Sanad_BankTBank_Bed on Sanad_BankTBank_Bes.Id=Sanad_BankTBank_Bed.Id 
	   inner join Moein_Bank on Sanad_BankTBank_Bed.IdSanadBed =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank =Define_Bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_BankTBank_Bes.id=" & IdSanad & ") as d order by State"
    End Sub
#End Region

#Region "BoxToBank"
    Private Sub BoxToBank(IdSanad As Long)
        ' State is neither fixed nor flipped here but read from the T column of each movement row
        ' (Moein_Box.T and Moein_Bank.T), so debit or credit follows whatever those rows store.
        strQuery = "select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,Moein_Box.T as State,Sanad_Translate_BoxBank.Disc as AllDisc,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank 
       inner join Moein_Box on Sanad_Translate_BoxBank.IdBoxMoein =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_Translate_BoxBank.id=" & IdSanad & "
	   union all 
	   SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,Moein_Bank.T State,Sanad_Translate_BoxBank.Disc as AllDisc,Sanad_Translate_BoxBank.D_date FROM Sanad_Translate_BoxBank 
       inner join Moein_Bank on Sanad_Translate_BoxBank.IdBankMoein =Moein_Bank.ID 
       inner join Define_Bank on Moein_Bank.IDBank=Define_Bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_Translate_BoxBank.id=" & IdSanad & ") as d order by State"
    End Sub
#End Region

#Region "AddBox"
    Private Sub AddBox(IdSanad As Long)
        ' GetDefaultRefrence(StateSanad, 1) chooses the reference of the offset account; a result
        ' of 0 falls back to the fixed reference, and a non-zero result is fetched a second time
        ' for the assignment.
        Dim decrefrence As Long = If(GetDefaultRefrence(StateSanad, 1) = 0, 6030050002, GetDefaultRefrence(StateSanad, 1))
        ' The first half joins Define_Coding only by that reference, giving one offset line per
        ' matching coding row with State abs(Flag-1), so Flag 1 gives State 0 and Flag 0 gives
        ' State 1. Its moein name is the coding row with the same group, kol and moein and
        ' IdTafsil 0, and its tafsil name the row with its own IdTafsil. The second half is the
        ' box movement, with State read from Moein_Box.T.
        strQuery = "select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBox.disc,Sanad_AddDecBox.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBox.Flag-1) State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Define_Coding on Define_Coding.refrence=" & decrefrence & " where Sanad_AddDecBox.id=" & IdSanad & ") as d  

	   union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from  ( SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,Moein_Box.T as State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Moein_Box on Sanad_AddDecBox.IDsanadBox =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_AddDecBox.id=" & IdSanad & ") as d"
    End Sub
#End Region

#Region "DecBox"
    ''' <summary>
    ''' Builds the same query as AddBox; only the fallback reference used when GetDefaultRefrence
    ''' returns 0 differs.
    ''' </summary>
    Private Sub DecBox(IdSanad As Long)
        Dim decrefrence As Long = If(GetDefaultRefrence(StateSanad, 1) = 0, 8030310002, GetDefaultRefrence(StateSanad, 1))
        strQuery = "select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBox.disc,Sanad_AddDecBox.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBox.Flag-1) State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Define_Coding on Define_Coding.refrence=" & decrefrence & " where Sanad_AddDecBox.id=" & IdSanad & ") as d  

	   union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from  ( SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,Moein_Box.T as State,Sanad_AddDecBox.Disc as AllDisc,Sanad_AddDecBox.D_date FROM Sanad_AddDecBox 
       inner join Moein_Box on Sanad_AddDecBox.IDsanadBox =Moein_Box.ID 
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Sanad_AddDecBox.id=" & IdSanad & ") as d"
    End Sub
#End Region

End Class
