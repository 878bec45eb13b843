' Turns one Get_Pay_Sanad record into accounting document lines and saves them through
' ManualSanad.SaveManualsanad, with one routine for money received and one for money paid. Both
' take the same path: they resolve default account references from GetDefaultRefrence with
' hard-coded fallbacks and run a UNION ALL query that returns one row per account touched
' (counterparty, cash box, bank, cash discount, cheques). They fill the shared Ds and copy each
' row into the shared ItemAutoSanad array from the shared counter onward. A row's State picks Bed
' or Bes, and saving happens only when both totals match and isPreview is False.
Imports System.Data.SqlClient
Imports TSSmartTools
Imports System.Net.Sockets

Partial Friend Class GetSanadInfo

#Region "TAmin Errore Pardakht"
    ''' <summary>
    ''' Builds the receipt document for Get_Pay_Sanad row id. typeSanad is passed both to
    ''' GetDefaultRefrence and to SaveManualsanad. Exceptions are caught and reported through
    ''' GetError, so callers never see them.
    ''' </summary>
    Friend Sub getGetMoney(ByVal id As Integer, ByVal typeSanad As String)
        Try
            ' ConectionBank is opened only for the scalar lookup and closed again right after. The
            ' SqlDataAdapter below works from DataSource, not from this connection.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' IdUserAuto becomes the user recorded on the source record and is later passed as the
            ' last argument of SaveManualsanad.
            Using Cmd_IduserGet_Pay As New SqlCommand("select iduser from Get_Pay_Sanad where Id=" & id, ConectionBank)
                IdUserAuto = Cmd_IduserGet_Pay.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' When MultiHavaleh is True, this adds an extra UNION ALL branch. It brings in every
            ' bank entry linked through havaleh_Id with Type_R=12, not just the single IdBankMoein
            ' bank. Otherwise it adds nothing to the query.
            Dim StrSanadrelation = If(MultiHavaleh = True, " union all SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad inner join havaleh_Id on havaleh_Id.IdsanadRelation=Get_Pay_Sanad.Id  And havaleh_Id.Type_R=12 inner join Moein_Bank on havaleh_Id.IdMoeinBank =Moein_Bank.ID inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Get_Pay_Sanad.id=" & id & " ", "")

            ' The shared adapter is disposed before it is replaced, because each routine assigns a
            ' new SqlDataAdapter to the same Dta field.
            Dta.Dispose()

            ' A stored reference of 0 means none is configured. In that case the cash-discount
            ' account falls back to 602003 and the cheque account to 103002.
            Dim defaultRefrenceNagd As Long = If(GetDefaultRefrence(typeSanad, 1) = 0, 602003, GetDefaultRefrence(typeSanad, 1))
            Dim defaultRefrenceGet As Long = If(GetDefaultRefrence(typeSanad, 2) = 0, 103002, GetDefaultRefrence(typeSanad, 2))

            ' The counterparty row sums Cash+MonHavaleh+Discount+MonPayChk, and its State is
            ' abs(State-1), so a source State of 0 gives 1 and 1 gives 0. Every other branch is
            ' fixed at State 0. The discount branch appears only when Discount>0. Cheque branches
            ' need Activ=1 and Type=12, and carry the cheque's own ID and GetDate. Ordering by
            ' State puts the State-0 rows first.
            Dta = New SqlDataAdapter("select d.Idmoein,(select Top 1 Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=0) as moeinName,
       d.IdTafsil,(select Nam from Define_Coding where Idgroup=d.Idgroup and idKol=d.idKol and Idmoein=d.Idmoein and IdTafsil=d.IdTafsil) as TafsilName,
	   d.refrence,d.disc,d.mon,d.State,AllDisc,D_date,Id,GetDate  from 
       (SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Get_Pay_Sanad.AllDisc as disc,(Cash+MonHavaleh+Discount+MonPayChk) as mon,define_coding.Idgroup,idKol,abs(Get_Pay_Sanad.State-1) as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Define_People on Get_Pay_Sanad.Idname=Define_People.ID  
       inner join Define_Coding on Define_People.refrence=Define_Coding.refrence where Get_Pay_Sanad.id=" & id.ToString & "
       union all
       SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Box.disc,Get_Pay_Sanad.Cash,Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Moein_Box on Get_Pay_Sanad.IdBoxMoein=Moein_Box.ID  
       inner join Define_Box on Moein_Box.IDBox=Define_Box.ID  
       inner join Define_Coding on Define_Box.refrence=Define_Coding.refrence where Get_Pay_Sanad.id=" & id.ToString & "
       union all
       SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Moein_Bank.disc,Moein_Bank.mon,Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Moein_Bank on Get_Pay_Sanad.IdBankMoein=Moein_Bank.ID  
       inner join Define_Bank  on Moein_Bank.IDBank =Define_Bank .ID  
       inner join Define_Coding on Define_Bank.refrence=Define_Coding.refrence where Get_Pay_Sanad.id=" & id.ToString & "
      " & StrSanadrelation & "       
        union all         
       SELECT 0 as ID,'' as GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,Get_Pay_Sanad.AllDisc as disc,(Get_Pay_Sanad.Discount) as mon,Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc as AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
	   inner join Define_Coding on Define_Coding.refrence=" & defaultRefrenceNagd & " and Get_Pay_Sanad.Discount>0 where Get_Pay_Sanad.Id=" & id.ToString & "
      union all
       SELECT Chk_Get_Pay.ID,Chk_Get_Pay.GetDate,Define_Coding.Idmoein,Define_Coding.Nam,define_coding.IdTafsil,Define_Coding.refrence,CONCAT(Chk_Get_Pay.Disc,' ',Get_Pay_Sanad.DiscChk) as disc,Chk_Get_Pay.MoneyChk,define_coding.Idgroup,idKol,0 as State,Get_Pay_Sanad.AllDisc,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad 
       inner join Chk_Get_Pay on Get_Pay_Sanad.Id =Chk_Get_Pay.number_Type  
       inner join Define_Coding on Define_Coding.refrence=" & defaultRefrenceGet & " where Get_Pay_Sanad.id=" & id.ToString & " and Chk_Get_Pay.Activ=1 and (Get_Pay_Sanad.MonPayChk>0 or Get_Pay_Sanad.MonSellChk>0) AND Type=12) as d order by State", DataSource)
            ' Ds is cleared before filling, so rows from a previous call do not mix into this
            ' document.
            Ds.Clear()
            Dta.Fill(Ds, "getMoney")
            ' This is called with the table name after the fill and before any row is written at
            ' ItemAutoSanad(counter).
            CountArrayToInsertGETPAY("getMoney")
            Dim TotalMoneyBed As Long = 0
            Dim TotalMoneyBes As Long = 0
            ' Rows are appended from the current value of counter, which this method advances but
            ' never resets.
            For i = 0 To Ds.Tables("getMoney").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("getMoney").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(IsDBNull(Ds.Tables("getMoney").Rows(i)("moeinName")), "", Ds.Tables("getMoney").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("getMoney").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("getMoney").Rows(i)("TafsilName")), "", Ds.Tables("getMoney").Rows(i)("TafsilName"))
                ItemAutoSanad(counter).Refrence = Ds.Tables("getMoney").Rows(i)("Refrence")
                ItemAutoSanad(counter).ArticleDesc = If(IsDBNull(Ds.Tables("getMoney").Rows(i)("Disc")), "", Ds.Tables("getMoney").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("getMoney").Rows(i)("State")
                ' State 1 goes to Bes and anything else to Bed. Example: with source State 0, Cash
                ' 500, bank mon 300 and one cheque of 200, the counterparty row is Bes 1000 and
                ' the box, bank and cheque rows are Bed 500, 300 and 200.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("getMoney").Rows(i)("State") = 1, 0, Ds.Tables("getMoney").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("getMoney").Rows(i)("State") = 1, Ds.Tables("getMoney").Rows(i)("mon"), 0)
                ' FollowUpID and FollowUpDate are non-zero or non-empty only for cheque rows. The
                ' other branches select 0 and ''.
                ItemAutoSanad(counter).FollowUpID = Ds.Tables("getMoney").Rows(i)("ID")
                ItemAutoSanad(counter).FollowUpDate = Ds.Tables("getMoney").Rows(i)("GetDate")
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                ' The totals repeat the Bed/Bes split so the balance check below sees exactly what
                ' was stored in the items.
                TotalMoneyBed += If(Ds.Tables("getMoney").Rows(i)("State") = 1, 0, Ds.Tables("getMoney").Rows(i)("mon"))
                TotalMoneyBes += If(Ds.Tables("getMoney").Rows(i)("State") = 1, Ds.Tables("getMoney").Rows(i)("mon"), 0)
            Next
            ' In the example above, Bed 1000 equals Bes 1000, so the document is saved. With
            ' source State 1 every row is State 0, so Bes stays 0 and saving needs a Bed total of
            ' 0 as well. With no rows, both totals are 0, and Rows(0) raises into the Catch.
            If TotalMoneyBed = TotalMoneyBes Then
                If Not isPreview Then
                    ' The document description and date come from the first row. Every branch
                    ' selects the same AllDisc and D_date of this record, so any row would give
                    ' the same values.
                    Call ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("getMoney").Rows(0)("AllDisc"), Ds.Tables("getMoney").Rows(0)("D_date"), "", "1", "1", ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "دریافت از طرف حساب", IdUserAuto)
                End If
            End If
        Catch ex As Exception
            ' The connection may still be open if the scalar lookup failed, so it is closed before
            ' the error is reported.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "getGetMoney")
        End Try
    End Sub
#End Region

#Region "TAmin'Pardakht"
    ''' <summary>
    ''' Builds the payment document for Get_Pay_Sanad row id. It never opens ConectionBank, so
    ''' IdUserAuto keeps whatever value it held before this call.
    ''' </summary>
    Private Sub NewgetPayMoney(ByVal id As Integer, ByVal typeSanad As String)
        Try
            ' The same 0-means-unset fallback is used here, but the cheque account defaults to
            ' 103001 instead of 103002.
            Dim defaultRefrenceNagd As Long = If(GetDefaultRefrence(typeSanad, 1) = 0, 602003, GetDefaultRefrence(typeSanad, 1))
            Dim defaultRefrenceGet As Long = If(GetDefaultRefrence(typeSanad, 2) = 0, 103001, GetDefaultRefrence(typeSanad, 2))
            ' This is fixed, not configurable. It is the account for cheques whose current owner
            ' record is this one but whose original record differs.
            Dim defaultSanadGirande As Long = 103002
            Dta.Dispose()
            ' The counterparty row uses fixed Idmoein 104001 and also adds MonSellChk to its
            ' amount. The box, bank and discount rows use fixed or default moein codes. All rows
            ' except the counterparty row are State 1. Tafsil codes come from
            ' Define_FloatingCoding, matched by StAuto 0, 1 or 2 for person, box or bank. Because
            ' of the LEFT JOIN, a missing match still yields the row, with NULL tafsil fields.
            Dta = New SqlDataAdapter("SELECT d.Idmoein , moeinName ,d.IdTafsil ,TafsilName ,d.disc ,d.mon ,d.STATE ,AllDisc ,D_date ,Id ,GetDate FROM ( SELECT 0 AS ID ,'' AS GetDate ,(104001) as Idmoein ,N'حسابهای دریافتنی ازمشتریان ' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as idtafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Get_Pay_Sanad.AllDisc AS disc ,(Cash + MonHavaleh + Discount + MonPayChk + MonSellChk) AS mon ,abs(Get_Pay_Sanad.STATE - 1) AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Define_People ON Get_Pay_Sanad.Idname = Define_People.ID INNER JOIN Define_Coding ON Define_People.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_People.ID and StAuto=0 WHERE Get_Pay_Sanad.id = " & id.ToString & " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,(101001) as Idmoein ,N'موجودی نزد صندوق' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as idtafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Moein_Box.disc ,Moein_Box.mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Moein_Box ON Get_Pay_Sanad.IdBoxMoein = Moein_Box.ID INNER JOIN Define_Box ON Moein_Box.IDBox = Define_Box.ID INNER JOIN Define_Coding ON Define_Box.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Box.ID and StAuto=1 WHERE Get_Pay_Sanad.id = " & id.ToString & " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,(101002) as Idmoein ,N'موجودی نزد بانک ها' as MoeinName ,Define_Coding.Nam ,Define_FloatingCoding.FloatingCoding as idtafsil ,Define_FloatingCoding.TafsilName as TafsilName ,Moein_Bank.disc ,Moein_Bank.mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Moein_Bank ON Get_Pay_Sanad.IdBankMoein = Moein_Bank.ID INNER JOIN Define_Bank ON Moein_Bank.IDBank = Define_Bank.ID INNER JOIN Define_Coding ON Define_Bank.refrence = Define_Coding.refrence left join Define_FloatingCoding on Define_FloatingCoding.AutoId=Define_Bank.ID and StAuto=2 WHERE Get_Pay_Sanad.id = " & id.ToString & " UNION ALL SELECT 0 AS ID ,'' AS GetDate ,(" & defaultRefrenceNagd & ") as idmoein ,N'تخفیفات نقدی' as MoeinName ,Define_Coding.Nam ,0 as idtafsil ,'' as TafsilName ,Get_Pay_Sanad.AllDisc AS disc ,(Get_Pay_Sanad.Discount) AS mon ,1 AS STATE ,Get_Pay_Sanad.AllDisc AS AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Define_Coding ON Define_Coding.refrence = " & defaultRefrenceNagd & " AND Get_Pay_Sanad.Discount > 0 WHERE Get_Pay_Sanad.Id = " & id.ToString & " UNION ALL SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Idmoein ,N'اسناد دریافتنی نزد صندوق ' as MoeinName ,Define_Coding.Nam ,0 as idtafsil ,'' as TafsilName ,CONCAT ( Chk_Get_Pay.Disc ,' ' ,Get_Pay_Sanad.DiscChk ) AS disc ,Chk_Get_Pay.MoneyChk ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Chk_Get_Pay ON Get_Pay_Sanad.Id = Chk_Get_Pay.Current_Number_Type AND Number_Type <> Current_Number_Type INNER JOIN Define_Coding ON Define_Coding.refrence = " & defaultSanadGirande & " WHERE Get_Pay_Sanad.id = " & id.ToString & " AND Chk_Get_Pay.Activ = 1 UNION ALL SELECT Chk_Get_Pay.ID ,Chk_Get_Pay.GetDate ,Define_Coding.Idmoein ,N'اسناد در جریان وصول ' as MoeinName ,Define_Coding.Nam ,0 as idtafsil ,'' as TafsilName ,CONCAT ( Chk_Get_Pay.Disc ,' ' ,Get_Pay_Sanad.DiscChk ) AS disc ,Chk_Get_Pay.MoneyChk ,1 AS STATE ,Get_Pay_Sanad.AllDisc ,Get_Pay_Sanad.D_date FROM Get_Pay_Sanad INNER JOIN Chk_Get_Pay ON Get_Pay_Sanad.Id = Chk_Get_Pay.Number_Type INNER JOIN Define_Coding ON Define_Coding.refrence = " & defaultRefrenceGet & " WHERE Get_Pay_Sanad.id = " & id.ToString & " AND Chk_Get_Pay.Activ = 1 AND ( Get_Pay_Sanad.MonPayChk > 0 OR Get_Pay_Sanad.MonSellChk > 0 ) AND Current_Type = 12 AND Chk_Get_Pay.Current_Number_Type = " & id.ToString & " ) AS d ORDER BY STATE", DataSource)

            Ds.Clear()
            Dta.Fill(Ds, "payMoney")
            ' This is called the same way as in getGetMoney, but for the payMoney table.
            CountArrayToInsertGETPAY("payMoney")
            Dim TotalMoneyBed As Long = 0
            Dim TotalMoneyBes As Long = 0
            For i = 0 To Ds.Tables("payMoney").Rows.Count - 1
                ItemAutoSanad(counter).IdMoein = Ds.Tables("payMoney").Rows(i)("IdMoein")
                ItemAutoSanad(counter).MoeinName = If(Ds.Tables("payMoney").Rows(i)("moeinName") Is Nothing, "", Ds.Tables("payMoney").Rows(i)("moeinName"))
                ItemAutoSanad(counter).IdTafsil = Ds.Tables("payMoney").Rows(i)("IdTafsil")
                ItemAutoSanad(counter).TafsilName = If(IsDBNull(Ds.Tables("payMoney").Rows(i)("TafsilName")), "", Ds.Tables("payMoney").Rows(i)("TafsilName"))
                ' The outer query selects no refrence column, so Refrence is stored as 0 for every
                ' line of a payment document.
                ItemAutoSanad(counter).Refrence = 0
                ItemAutoSanad(counter).ArticleDesc = If(Ds.Tables("payMoney").Rows(i)("Disc") Is Nothing, "", Ds.Tables("payMoney").Rows(i)("Disc"))
                ItemAutoSanad(counter).State = Ds.Tables("payMoney").Rows(i)("State")
                ' The split is the reverse of receipts. With source State 1, the counterparty row
                ' becomes State 0 and lands in Bed, and the box, bank, discount and cheque rows
                ' land in Bes. Example: Cash 400 plus MonHavaleh 600 gives Bed 1000, which
                ' balances against a box mon of 400 and a bank mon of 600.
                ItemAutoSanad(counter).Bed = If(Ds.Tables("payMoney").Rows(i)("State") = 1, 0, Ds.Tables("payMoney").Rows(i)("mon"))
                ItemAutoSanad(counter).Bes = If(Ds.Tables("payMoney").Rows(i)("State") = 1, Ds.Tables("payMoney").Rows(i)("mon"), 0)
                ItemAutoSanad(counter).FollowUpID = Ds.Tables("payMoney").Rows(i)("ID")
                ItemAutoSanad(counter).FollowUpDate = Ds.Tables("payMoney").Rows(i)("GetDate")
                ItemAutoSanad(counter).idchk = 0
                counter += 1
                TotalMoneyBed += If(Ds.Tables("payMoney").Rows(i)("State") = 1, 0, Ds.Tables("payMoney").Rows(i)("mon"))
                TotalMoneyBes += If(Ds.Tables("payMoney").Rows(i)("State") = 1, Ds.Tables("payMoney").Rows(i)("mon"), 0)
            Next

            ' An unbalanced document is silently skipped, with nothing reported to GetError.
            If TotalMoneyBed = TotalMoneyBes Then
                ' In preview mode the items and counter have already been filled, so the caller
                ' can inspect them without anything being saved.
                If isPreview Then
                    Return
                End If
                ' The arguments are the same as for receipts except for the fixed description
                ' label. IdUserAuto comes from an earlier getGetMoney call, if there was one.
                Call ManualSanad.SaveManualsanad(0, Id_User, "", Ds.Tables("payMoney").Rows(0)("AllDisc"), Ds.Tables("payMoney").Rows(0)("D_date"), "", "1", "1", ItemAutoSanad, 0, 1, typeSanad, id, 0, 1, "پرداخت به طرف حساب", IdUserAuto)
            End If
        Catch ex As Exception
            ' Unlike getGetMoney, there is no connection to close here, so the handler only
            ' reports the error.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetSanadInfo", "NewgetPayMoney")
        End Try
    End Sub
#End Region

End Class
