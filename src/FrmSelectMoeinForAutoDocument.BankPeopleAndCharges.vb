' Builds SQL text that lists the lines of one stored record, found by id, and puts it in the
' shared field strQuery for later use; the shown code only assigns the text and never runs it.
' Each method handles one kind of record and overwrites strQuery, so the caller must read strQuery
' after the matching call and before the next one. All but EditPeople return the same ten columns
' (Idmoein, moeinName, IdTafsil, TafsilName, refrence, disc, mon, State, AllDisc, D_date). Rows
' from Define_Coding carry real Idmoein values. Rows from Define_FloatingCoding carry empty
' Idmoein and moeinName and a refrence of 0.
Partial Public Class FrmSelectMoeinForAutoDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the query for a Sanad_AddDecBank record. It has two parts joined by UNION ALL: coding
    ''' rows whose refrence equals rf, then the linked bank line.
    ''' </summary>
    Private Sub AddBank(ByVal IdSanad As Long)
        ' Uses the default reference for StateSanad when GetDefaultRefrence returns nonzero, and
        ' the fixed constant when it returns 0. A nonzero result costs two calls to
        ' GetDefaultRefrence.
        Dim rf As Long = If(PublicFunction.GetDefaultRefrence(StateSanad, 1) = 0, 6030050002, PublicFunction.GetDefaultRefrence(StateSanad, 1))
        ' The Define_Coding join is tied to the record only by rf, so every coding row with that
        ' refrence repeats the record's disc and mon. State is abs(Flag-1), so Flag 1 gives 0 and
        ' Flag 0 gives 1. The names come from correlated subqueries, and moeinName is the coding
        ' row with IdTafsil=0 (null if none exists). The bank part uses Moein_Bank.T as State. It
        ' yields nothing when IDsanadBank has no Moein_Bank match or the bank has no floating code
        ' with stauto=2.
        strQuery = "select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBank.disc,Sanad_AddDecBank.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBank.Flag-1) State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Define_Coding on Define_Coding.refrence=" & rf & " where Sanad_AddDecBank.id=" & IdSanad & ") as d 
	   union all
	  select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from(SELECT Define_bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,Moein_Bank.T as State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Moein_Bank on Sanad_AddDecBank.IDsanadBank =Moein_Bank.ID 
       inner join Define_bank on Moein_Bank.Idbank=Define_bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_AddDecBank.id=" & IdSanad & ") as d"
    End Sub
    ''' <summary>
    ''' Builds the same two-part query as AddBank for a Sanad_AddDecBank record, differing only in
    ''' the fallback reference used when no default is set.
    ''' </summary>
    Private Sub DecBank(ByVal IdSanad As Long)
        ' When GetDefaultRefrence returns 0, the fallback here is a different constant from the
        ' one AddBank uses. Otherwise both methods take the default for StateSanad.
        Dim rf As Long = If(PublicFunction.GetDefaultRefrence(StateSanad, 1) = 0, 8030310002, PublicFunction.GetDefaultRefrence(StateSanad, 1))
        ' The SQL text matches AddBank's, so a change to the columns of one usually has to be
        ' repeated in the other to keep the column lists the same.
        strQuery = "select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (
	   SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Sanad_AddDecBank.disc,Sanad_AddDecBank.mon,Define_Coding.Idgroup,idKol,abs(Sanad_AddDecBank.Flag-1) State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Define_Coding on Define_Coding.refrence=" & rf & " where Sanad_AddDecBank.id=" & IdSanad & ") as d 
	   union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,refrence,d.disc,d.mon,d.State,AllDisc,D_date from (SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,Moein_Bank.T as State,Sanad_AddDecBank.Disc as AllDisc,Sanad_AddDecBank.D_date FROM Sanad_AddDecBank 
       inner join Moein_Bank on Sanad_AddDecBank.IDsanadBank =Moein_Bank.ID 
       inner join Define_bank on Moein_Bank.Idbank=Define_bank.ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Sanad_AddDecBank.id=" & IdSanad & ") as d"
    End Sub
    ''' <summary>
    ''' Builds the query for a Sanad_PTP record as two people lines. One comes through IdSanadBed
    ''' with State 0 and the other through IdSanadBes with State 1. It uses no Define_Coding part,
    ''' so no rf is needed.
    ''' </summary>
    Private Sub PTP(ByVal IdSanad As Long)
        ' Both branches join Define_FloatingCoding with stauto=0 on the person's id. A person
        ' without such a code drops that side from the result. The outer order by State puts the
        ' IdSanadBed line first, but ties within one State have no fixed order.
        strQuery = "select '' as Idmoein,'' as moeinName,
       d.IdTafsil,nam as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_People.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_People.disc,Moein_People.mon,0 as State,Sanad_PTP.Disc as AllDisc,Sanad_PTP.D_date FROM Sanad_PTP 
       inner join Moein_People on Sanad_PTP.IdSanadBed =Moein_People.ID 
       inner join Define_People on Moein_People.IDPeople=Define_People.ID  
       inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Sanad_PTP.id=" & IdSanad & "
	   union all 
	   SELECT Define_People.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_People.disc,Moein_People.mon,1 as State,Sanad_PTP.Disc as AllDisc,Sanad_PTP.D_date FROM Sanad_PTP 
       inner join Moein_People on Sanad_PTP.IdSanadBes =Moein_People.ID 
       inner join Define_People on Moein_People.IDPeople=Define_People.ID  
       inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Sanad_PTP.id=" & IdSanad & ") as d order by State"
    End Sub
    ''' <summary>
    ''' Builds the query for a ListEditMoein record, returning separate bed and bes columns instead
    ''' of mon and State. The columns also come in a different order (NameMoein, NameTafsil,
    ''' idmoein, idtafsil, ...).
    ''' </summary>
    Private Sub EditPeople(ByVal IdSanad As Long)
        ' @id is declared once so the three UNION ALL branches share it. In the first branch each
        ' ListEditPMoein person gets emon in bes when idscharge>0 and in bed otherwise (idscharge
        ' 5, emon 100 gives bed 0, bes 100). The second branch puts mon in bes for the get_daramad
        ' link (stauto=10), and the third puts mon in bed for the charge link (stauto=8). DISTINCT
        ' in these two collapses the copies made by the join to ListEditPMoein, one per person.
        strQuery = "DECLARE @Id AS BIGINT SET @id =" & IdSanad & " SELECT '' as NameMoein ,nam as NameTafsil ,'' as idmoein ,idtafsil ,refrence ,bed ,bes ,d_date ,disc ,alldisc FROM ( SELECT idp ,Bed = ( CASE WHEN idscharge > 0 THEN 0 ELSE emon END ) ,Bes = ( CASE WHEN idscharge > 0 THEN emon ELSE 0 END ) ,ListEditMoein.d_date ,0 as refrence ,Define_FloatingCoding.FloatingCoding as IdTafsil ,idscharge ,idsdaramad ,ListEditMoein.Disc ,ListEditMoein.Disc AS alldisc ,Define_People.Nam FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id INNER JOIN Define_People ON define_people.id = ListEditPMoein.idp inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 WHERE ListEditMoein.id = @id ) AS d UNION ALL SELECT '' as NameMoein ,nam AS NameTafsil ,'' as idmoein ,idtafsil ,refrence ,bed ,bes ,d_date ,disc ,alldisc FROM ( SELECT DISTINCT Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,bed = 0 ,bes = ListEditMoein.mon ,ListEditMoein.d_date ,idscharge ,idsdaramad ,get_daramad.alldisc AS disc ,ListEditMoein.Disc AS alldisc ,define_daramad.nam FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id INNER JOIN get_daramad ON get_daramad.id = ListEditMoein.idsdaramad INNER JOIN define_daramad ON define_daramad.id = get_daramad.iddaramad inner join Define_FloatingCoding on define_daramad.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=10 WHERE ListEditMoein.id = @id ) AS d UNION ALL SELECT '' AS NameMoein ,nam as NameTafsil ,'' as idmoein ,idtafsil ,refrence ,bed ,bes ,d_date ,disc ,alldisc FROM ( SELECT DISTINCT Define_FloatingCoding.FloatingCoding as IdTafsil ,0 as refrence ,bed = ListEditMoein.mon ,bes = 0 ,ListEditMoein.d_date ,idscharge ,idsdaramad ,listothercharge.Disc ,ListEditMoein.Disc AS alldisc ,define_charge.nam FROM ListEditMoein INNER JOIN ListEditPMoein ON ListEditPMoein.idlink = ListEditMoein.id INNER JOIN listothercharge ON listothercharge.id = ListEditMoein.idscharge INNER JOIN kalaothercharge ON kalaothercharge.idsanad = listothercharge.id INNER JOIN define_charge ON define_charge.id = kalaothercharge.idcharge inner join Define_FloatingCoding on define_charge.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=8 WHERE ListEditMoein.id = @id ) AS d"
    End Sub
    ''' <summary>
    ''' Builds the query for a ListFactorCharge record. It has an optional discount line from
    ''' Define_Coding, then box, bank and lender lines with State 1, then one line per charge item
    ''' with State 0.
    ''' </summary>
    Private Sub FactorCharge(ByVal IdSanad As Long)
        ' Uses the same fallback rule as the bank methods, but with its own constant in place of
        ' rf when no default reference is set.
        Dim rf As Long = If(PublicFunction.GetDefaultRefrence(StateSanad, 1) = 0, 602003, PublicFunction.GetDefaultRefrence(StateSanad, 1))
        ' The condition Discount>0 sits in the inner join, so a record with zero or negative
        ' Discount gets no coding row. Otherwise mon is the Discount, with State 1. The box, bank
        ' and lender branches are inner joins through IdBoxMoein, IdBankMoein and IdSanadLend, so
        ' each one appears only when its link resolves to a row with a floating code. Charge items
        ' take kalaFactorCharge.CDisc as disc. The UNION ALL matches these branches by position,
        ' so all of them must keep the same column order.
        strQuery = "select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,ListFactorCharge.Disc as disc,(ListFactorCharge.Discount) as mon,Idgroup,idKol,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
	   inner join Define_Coding on Define_Coding.refrence=" & rf & " and ListFactorCharge.Discount>0 where ListFactorCharge.Id=" & IdSanad & "
       ) as d 
	   union all
	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,Refrence,d.disc,d.mon,d.State,AllDisc,D_date from (SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Box on ListFactorCharge.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where ListFactorCharge.id=" & IdSanad & "
       union all
       SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_Bank on ListFactorCharge.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank.ID  
        inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where ListFactorCharge.id=" & IdSanad & "
       union all 
       SELECT Define_people.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_people.disc,Moein_people.mon,1 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date FROM ListFactorCharge 
       inner join Moein_people on ListFactorCharge.IdSanadLend =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
        inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where ListFactorCharge.id=" & IdSanad & "
	   union all
	   select Define_Charge.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,kalaFactorCharge.CDisc,kalaFactorCharge.mon,0 as State,ListFactorCharge.Disc as AllDisc,ListFactorCharge.D_date from ListFactorCharge 
       inner join kalaFactorCharge on ListFactorCharge.Id=kalaFactorCharge.IdSanad 
       inner join Define_Charge on kalaFactorCharge.IdCharge=Define_Charge.ID 
       inner join Define_FloatingCoding on Define_Charge.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=8 where ListFactorCharge.Id=" & IdSanad & ") as d"
    End Sub

    ''' <summary>
    ''' The query text has the same shape as in FactorCharge, but reads ListOtherCharge and
    ''' kalaOtherCharge.
    ''' </summary>
    Private Sub OtherCharge(ByVal IdSanad As Long)
        ' Same fallback rule and constant as FactorCharge, so both charge queries look up the same
        ' coding rows when no default reference is set.
        Dim rf As Long = If(PublicFunction.GetDefaultRefrence(StateSanad, 1) = 0, 602003, PublicFunction.GetDefaultRefrence(StateSanad, 1))
        ' As in FactorCharge, the discount row appears only when ListOtherCharge.Discount>0. Box,
        ' bank and lender lines take State 1 and charge items from kalaOtherCharge take State 0. A
        ' charge item whose Define_Charge has no floating code with stauto=8 is left out.
        strQuery = "select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date from 
       (SELECT Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,ListOtherCharge.Disc as disc,(ListOtherCharge.Discount) as mon,Idgroup,idKol,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
	   inner join Define_Coding on Define_Coding.refrence=" & rf & " and ListOtherCharge.Discount>0 where ListOtherCharge.Id=" & IdSanad & "
       ) as d 
	   union all
	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam as TafsilName,Refrence,d.disc,d.mon,d.State,AllDisc,D_date from (SELECT Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
       inner join Moein_Box on ListOtherCharge.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where ListOtherCharge.id=" & IdSanad & "
       union all
       SELECT Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
       inner join Moein_Bank on ListOtherCharge.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank.ID  
        inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where ListOtherCharge.id=" & IdSanad & "
       union all 
       SELECT Define_people.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_people.disc,Moein_people.mon,1 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date FROM ListOtherCharge 
       inner join Moein_people on ListOtherCharge.IdSanadLend =Moein_people.ID  
       inner join Define_people  on Moein_people.IDpeople =Define_people .ID  
        inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where ListOtherCharge.id=" & IdSanad & "
	   union all
	   select Define_Charge.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,kalaOtherCharge.CDisc,kalaOtherCharge.mon,0 as State,ListOtherCharge.Disc as AllDisc,ListOtherCharge.D_date from ListOtherCharge 
       inner join kalaOtherCharge on ListOtherCharge.Id=kalaOtherCharge.IdSanad 
       inner join Define_Charge on kalaOtherCharge.IdCharge=Define_Charge.ID 
       inner join Define_FloatingCoding on Define_Charge.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=8 where ListOtherCharge.Id=" & IdSanad & ") as d"
    End Sub
End Class
