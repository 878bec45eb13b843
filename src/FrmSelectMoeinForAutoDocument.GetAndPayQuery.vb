' Builds, into the shared strQuery field, a SQL statement that lists the lines of one
' Get_Pay_Sanad record, through either GetQuery or PayQuery. Both read the shared StateSanad to
' get two refrence codes from GetDefaultRefrence, fall back to fixed codes when it returns 0, and
' splice those codes and IdSanad into the SQL text. Each result has two blocks. The first holds
' discount and cheque rows resolved through Define_Coding by refrence; the second holds the
' person, box and bank rows linked through Define_FloatingCoding. Neither method runs the SQL, so
' strQuery must be read after the call, and each call overwrites it.
Partial Public Class FrmSelectMoeinForAutoDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In this variant the discount, cheque, box and bank rows carry State 0, and TafsilName is
    ''' always ''. Cheque rows come only from Chk_Get_Pay rows whose number_Type is this record,
    ''' with Type=12 and Activ=1, and only when the record has MonPayChk or MonSellChk above zero.
    ''' The person row's mon is Cash+MonHavaleh+Discount+MonPayChk.
    ''' </summary>
    Private Sub GetQuery(ByVal IdSanad As Long)
        ' GetDefaultRefrence is called twice, once to test for 0 and once to take the value. A 0
        ' result selects the fixed code, and any other result is used as is.
        Dim ChkfaktorDiscount As Long = If(GetDefaultRefrence(StateSanad, 1) = 0, 602003, GetDefaultRefrence(StateSanad, 1))
        ' Index 2 falls back to 103002 here, while PayQuery falls back to 103001 for the same
        ' index.
        Dim PayChkfaktorDiscount As Long = If(GetDefaultRefrence(StateSanad, 2) = 0, 103002, GetDefaultRefrence(StateSanad, 2))

        ' Both halves of the UNION ALL must list the same eleven columns in the same order,
        ' because rows are matched by position. UNION ALL takes column names from the first
        ' select, so here the first column is called Idmoein, as in PayQuery.
        strQuery =
"select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,'' as TafsilName,d.disc,d.mon,d.State,AllDisc,D_date,Id,GetDate  from 
       (       
       SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Get_Pay_Sanad.AllDisc as disc,(Get_Pay_Sanad.Discount) as mon,Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc as AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
	   inner join Define_Coding on Define_Coding.refrence=" & ChkfaktorDiscount & " and Get_Pay_Sanad.Discount>0 where Get_Pay_Sanad.Id=" & IdSanad & "
      union all
       SELECT Chk_Get_Pay.ID,Chk_Get_Pay.GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,CONCAT(Chk_Get_Pay.Disc,' ',Get_Pay_Sanad.DiscChk) as disc,Chk_Get_Pay.MoneyChk,define_coding.Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Chk_Get_Pay on Get_Pay_Sanad.Id =Chk_Get_Pay.number_Type  
       inner join Define_Coding on Define_Coding.refrence=" & PayChkfaktorDiscount & " where Get_Pay_Sanad.id=" & IdSanad & " and Chk_Get_Pay.Activ=1 and (Get_Pay_Sanad.MonPayChk>0 or Get_Pay_Sanad.MonSellChk>0) AND Type=12
	   ) 
	   as d 
	   union all
	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam,d.disc,d.mon,d.State,AllDisc,D_date,Id,GetDate  from 
       (
	   SELECT 0 as ID,'' as GetDate,Define_People.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Get_Pay_Sanad.AllDisc as disc,(Cash+MonHavaleh+Discount+MonPayChk) as mon,abs(Get_Pay_Sanad.State-1) as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Define_People on Get_Pay_Sanad.Idname=Define_People.ID  
       inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Get_Pay_Sanad.id=" & IdSanad & "
       union all
       SELECT 0 as ID,'' as GetDate,Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Box.disc,Moein_Box.mon,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Moein_Box on Get_Pay_Sanad.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Get_Pay_Sanad.id=" & IdSanad & "
       union all
       SELECT 0 as ID,'' as GetDate,Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as refrence,Moein_Bank.disc,Moein_Bank.mon,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Moein_Bank on Get_Pay_Sanad.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  
       inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Get_Pay_Sanad.id=" & IdSanad & "      
	   ) 
	   as d"
    End Sub
    ''' <summary>
    ''' Unlike GetQuery, this variant gives State 1 to the discount, cheque, box and bank rows and
    ''' looks TafsilName up in Define_Coding. It adds MonSellChk to the person row's mon and splits
    ''' cheques into two selects with different refrence codes.
    ''' </summary>
    Private Sub PayQuery(ByVal IdSanad As Long)
        Dim ChkfaktorDiscount As Long = If(GetDefaultRefrence(StateSanad, 1) = 0, 602003, GetDefaultRefrence(StateSanad, 1))
        ' The fallback here is 103001, which differs from GetQuery's 103002.
        Dim PayChkfaktorDiscount As Long = If(GetDefaultRefrence(StateSanad, 2) = 0, 103001, GetDefaultRefrence(StateSanad, 2))
        ' This code is fixed and never looked up. It serves cheques whose Current_Number_Type is
        ' this record but whose Number_Type points to another record.
        Dim PayChkfaktorSallary As Long = 103002
        ' The person row's State is abs(State-1), so a stored 1 becomes 0 and a stored 0 becomes
        ' 1, opposite to the fixed 1 on the other rows. The discount row's join ignores the record
        ' except for Discount>0, so a zero discount yields no row, and each Define_Coding row with
        ' that refrence yields one row. The third cheque select also requires
        ' Current_Number_Type=IdSanad, which keeps only cheques still attached to this record.
        ' moeinName and TafsilName come out NULL when no matching Define_Coding row exists.
        strQuery =
"select d.Idmoein,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,d.disc,d.mon,d.State,AllDisc,D_date,Id,GetDate  from 
       (
       SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Get_Pay_Sanad.AllDisc as disc,(Get_Pay_Sanad.Discount) as mon,Idgroup,idKol,1 as State,Get_Pay_Sanad.AllDisc as AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
	   inner join Define_Coding on Define_Coding.refrence=" & ChkfaktorDiscount & "  and Get_Pay_Sanad.Discount>0 where Get_Pay_Sanad.Id=" & IdSanad & "
       union all
       SELECT Chk_Get_Pay.ID,Chk_Get_Pay.GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,CONCAT(Chk_Get_Pay.Disc,' ',Get_Pay_Sanad.DiscChk) as disc,Chk_Get_Pay.MoneyChk,Idgroup,idKol,1 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Chk_Get_Pay on Get_Pay_Sanad.Id =Chk_Get_Pay.Current_Number_Type and Number_Type<>Current_Number_Type 
       inner join Define_Coding on Define_Coding.refrence=" & PayChkfaktorSallary & " where Get_Pay_Sanad.id=" & IdSanad & " and Chk_Get_Pay.Activ=1
	   union all
	   SELECT Chk_Get_Pay.ID,Chk_Get_Pay.GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,CONCAT(Chk_Get_Pay.Disc,' ',Get_Pay_Sanad.DiscChk) as disc,Chk_Get_Pay.MoneyChk,Idgroup,idKol,1 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Chk_Get_Pay on Get_Pay_Sanad.Id =Chk_Get_Pay.Number_Type 
       inner join Define_Coding on Define_Coding.refrence=" & PayChkfaktorDiscount & " where Get_Pay_Sanad.id=" & IdSanad & " and Chk_Get_Pay.Activ=1 and (Get_Pay_Sanad.MonPayChk>0 or Get_Pay_Sanad.MonSellChk>0) AND Current_Type=12 and Chk_Get_Pay.Current_Number_Type=" & IdSanad & ") as d 
	   Union all

	   select '' as Idmoein,'' as moeinName,
       d.IdTafsil, Nam,d.disc,d.mon,d.State,AllDisc,D_date,Id,GetDate    from (
	   SELECT 0 as ID,'' as GetDate,Define_People.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as Refrence,Get_Pay_Sanad.AllDisc as disc,(Cash+MonHavaleh+Discount+MonPayChk+MonSellChk) as mon,abs(Get_Pay_Sanad.State-1) as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Define_People on Get_Pay_Sanad.Idname=Define_People.ID  
       inner join Define_FloatingCoding on Define_People.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=0 where Get_Pay_Sanad.id=" & IdSanad & "
       union all
       SELECT 0 as ID,'' as GetDate,Define_Box.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as Refrence,Moein_Box.disc,Moein_Box.mon,1 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Moein_Box on Get_Pay_Sanad.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
         inner join Define_FloatingCoding on Define_Box.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=1 where Get_Pay_Sanad.id=" & IdSanad & "
       union all
       SELECT 0 as ID,'' as GetDate,Define_Bank.Nam,Define_FloatingCoding.FloatingCoding as IdTafsil,0 as Refrence,Moein_Bank.disc,Moein_Bank.mon,1 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Moein_Bank on Get_Pay_Sanad.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  
        inner join Define_FloatingCoding on Define_Bank.id=Define_FloatingCoding.AutoId and Define_FloatingCoding.stauto=2 where Get_Pay_Sanad.id=" & IdSanad & "  ) as d"
    End Sub

End Class
