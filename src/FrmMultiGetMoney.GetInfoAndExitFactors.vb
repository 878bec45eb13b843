Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the transfers of the given Type_R for every payment document on the exit factor into
    ''' Dt_List_Havale. Each row carries its document id (IdSanad) and factor id (Type_number). A
    ''' null FollowUpId, HavalehDesc or NamePos becomes '' and a null IdPos becomes 0.
    ''' </summary>
    Public Function FillDt_List_Havale(ByVal IdExitFactor As Long, ByVal Type As Integer) As Boolean
        Try
            Dim Dt_sanad_havaleh As New DataTable
            Dim adapter As New SqlDataAdapter
            If (Not (adapter) Is Nothing) Then
                adapter.Dispose()
            End If
            ' The column aliases match, apart from letter case, the columns CreatTableList_Havale
            ' defines (ID, Idbank, Nam, MonHavaleh, FollowUpId, HavalehDesc, IdMoeinBank,
            ' IdMoeinPeople, IdSanad, Type_R, Type_number, Namepos, Idpos). The inner join keeps
            ' only transfers whose IdsanadRelation is a Get_Pay_Sanad row of this exit factor.
            ' Type_number carries that row's FactorId, the invoice id that SaveNewPay filters on.
            ' Nam is NULL when Idbank has no Define_Bank row.
            Dim StrHavaleh As String = "SELECT havaleh_Id.Id ,havaleh_Id.Idbank " & _
             ",( SELECT n_bank FROM Define_Bank WHERE ID = havaleh_Id.Idbank ) AS Nam " & _
             ",havaleh_Id.MonHavaleh ,isnull(havaleh_Id.FollowUpId, '') AS FollowUpId " & _
             ",isnull(havaleh_Id.HavalehDesc, '') AS HavalehDesc ,havaleh_Id.IdMoeinBank " & _
             ",havaleh_Id.IdMoeinPeople ,havaleh_Id.IdsanadRelation as IdSanad " & _
             ",havaleh_Id.Type_R,Get_Pay_Sanad.FactorId as Type_number " & vbTab & _
             ",isnull((select  top 1 NamePos from DefineDevicePosRBank where DefineDevicePosRBank.id=havaleh_Id.Idpos ), '') as NamePos,isnull(havaleh_Id.IdPos, 0) AS IdPos " & _
             "FROM havaleh_Id INNER JOIN Get_Pay_Sanad ON Get_Pay_Sanad .Id= havaleh_Id.IdsanadRelation " & _
             "WHERE Type_R = " & Type & " and Get_Pay_Sanad.IdExitFactor=" & IdExitFactor
            adapter = New SqlDataAdapter(StrHavaleh, DataSource)
            ' Dt_List_Havale must already exist. Rows already in it are not cleared here.
            Dim LoadedRows As Integer = adapter.Fill(Dt_List_Havale)
            ' MultiHavaleh_savestate becomes True only when at least one transfer was loaded. Zero
            ' rows leave it at its earlier value. SaveNewPay matches transfers to grid rows only
            ' while it is True.
            If LoadedRows > 0 Then
                MultiHavaleh_savestate = True
            End If
            ' True means the query ran, not that rows were found. An exit factor with no transfers
            ' still returns True, so Load asks its question only after an exception.
            Return True
        Catch ex As Exception
            ' On any exception the flag is cleared and ReDim to -1 leaves List_HavaleArray with
            ' zero elements, so no earlier transfer list survives. The False result makes Load ask
            ' whether to continue.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoney", "FillDt_List_Havale")
            MultiHavaleh_savestate = False
            ReDim List_HavaleArray(-1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Edit mode's loader. The saved receipts of exit factor TxtExitFactor go into dsK table
    ''' "ListExitFactor", one row per Get_Pay_Sanad document. Then the grid is bound and the number
    ''' is locked. Load calls it before FillDt_List_Havale, which reads the same text box.
    ''' </summary>
    Private Sub GetInfo()
        Try
            ' The grid is detached before the DataSet is cleared and refilled, then rebound below.
            DGV.DataSource = Nothing
            ' Clear empties every table of dsK. Rows from an earlier "ListGet" or "ListExitFactor"
            ' load are gone before this Fill adds its own.
            dsK.Clear()

            ' Each row is one payment document of this exit factor. Documents listed in
            ' listsanaddouble with sanadtype 11 and sanadstate 2 are left out. CLng throws on a
            ' non-numeric TxtExitFactor, and the Catch then closes the form.
            strK = "SELECT * ," & _
              "DarCash = CASE WHEN isnull(Cash, 0) = 0 OR MonCash = 0 THEN 0 ELSE round(((isnull(Cash, 0) * 100) / (MonCash))" & _
              ", 2) " & _
              "END " & _
              ",DarDiscount = CASE WHEN isnull(Discount, 0) = 0 OR MonDiscount = 0 THEN 0 ELSE round(((isnull(Discount, 0) " & _
              "* 100) / (MonDiscount)), 2) END ,CASE ( SELECT TOP 1 ListFactorSell.KindFrosh FROM ListFactorSell WHERE ListFactorSell.IdFactor = dd.IdFactor ) " & _
              "WHEN 0 THEN N'نقد' WHEN 1 THEN N'چک' WHEN 2 THEN N'نسیه' WHEN 3 THEN N'ترکیبی' END AS TypeResid " & _
              ",Mandeh = Remain1 " & _
              ",Remain=Remain1+SumMonGet " & _
              ",( SELECT TOP 1 IdPos FROM Moein_Bank WHERE Id = IdBankMoein ) AS IdPos " & _
              "FROM ( SELECT * " & _
              ",MonCash = ( ( SELECT (ISNULL(SUM(KalaFactorSell.Mon), 0) - max(cash) - max(MonHavaleh) - max(monpaychk) + max(ListFactorSell.MonAdd) - max(ListFactorSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) - max(Discount)) AS SellKhales " & _
              "FROM ListFactorSell INNER JOIN KalaFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
              "WHERE ListFactorSell.idfactor = d.IdFactor ) + isnull(( SELECT (((ISNULL(SUM(KalaFactorbackSell.Mon), 0) - max(cash) - max(MonHavaleh) - max(monpaychk) + max(ListFactorbackSell.MonAdd) - max(ListFactorbackSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) - max(Discount))) * (- 1)) AS SellKhales " & _
              "FROM ListFactorbackSell INNER JOIN KalaFactorbackSell ON KalaFactorbackSell.IdFactor = ListFactorbackSell.IdFactor " & _
              "WHERE ListFactorbackSell.IdFacSell = d.IdFactor ), 0) ) " & _
              ",MonDiscount = ( ( SELECT (ISNULL(SUM(KalaFactorSell.Mon), 0) + sum(ListFactorSell.MonAdd) - sum(ListFactorSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) - max(Discount)) AS SellKhales " & _
              "FROM ListFactorSell INNER JOIN KalaFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
              "WHERE ListFactorSell.idfactor = d.IdFactor ) + isnull(( SELECT (((ISNULL(SUM(KalaFactorbackSell.Mon), 0) + sum(ListFactorbackSell.MonAdd) - sum(ListFactorbackSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) - max(Discount))) * (- 1)) AS SellKhales " & _
              "FROM ListFactorbackSell INNER JOIN KalaFactorbackSell ON KalaFactorbackSell.IdFactor = ListFactorbackSell.IdFactor " & _
              "WHERE ListFactorbackSell.IdFacSell = d.IdFactor ), 0) ) " & _
              ",LLimit = (isnull(Cash, 0) + isnull(MonHavaleh, 0) + isnull(MonPayChk, 0) + isnull(Discount, 0)) " & _
              ",( SELECT nam FROM define_box WHERE id = d.idbox ) AS NamBox " & _
              ",isnull(( SELECT TOP 1 Nam FROM ExitFactor INNER JOIN ListExitFactor ON ListExitFactor.idlist = ExitFactor.id " & _
              "INNER JOIN Define_Reciver ON Define_Reciver.Id = ExitFactor.IdRecive WHERE ExitFactor.id = d.IdExitFactor ), '') AS ReciverName " & _
              ",isnull(( SELECT TOP 1 Nam FROM ExitFactor INNER JOIN ListExitFactor ON ListExitFactor.idlist = ExitFactor.id " & _
              "INNER JOIN Define_Driver ON Define_Driver.Id = ExitFactor.IdDriver WHERE ExitFactor.id = d.IdExitFactor ), '') AS DriverName " & _
              ",isnull(( SELECT TOP 1 ExitFactor.D_date FROM ExitFactor WHERE ExitFactor.id = d.IdExitFactor ), '') AS ExitDateFactor " & _
              ",Namebank = CASE " & _
              "WHEN IdBankH IS NOT NULL THEN ( SELECT n_bank FROM Define_Bank WHERE Define_Bank.ID = d.IdBankH ) " & _
              "ELSE isnull(Stuff(( SELECT STUFF(( SELECT ' , ' + ( SELECT n_bank FROM Define_Bank WHERE Define_Bank.ID = Idbank ) " & _
              "FROM havaleh_Id a WHERE b.Id = a.IdsanadRelation FOR XML PATH('') ), 1, 1, '') Members FROM Get_Pay_Sanad b " & _
              "WHERE id = d.Id GROUP BY b.id ), 1, 2, ''), '') END " & _
              ",IdBankHavaleh = CASE " & _
              "WHEN IdBankH IS NOT NULL THEN ( SELECT cast(ID AS NVARCHAR) FROM Define_Bank WHERE Define_Bank.ID = IdBankH ) " & _
              "ELSE isnull(Stuff(( SELECT STUFF(( SELECT ' , ' + ( SELECT cast(ID AS NVARCHAR) FROM Define_Bank WHERE Define_Bank.ID = Idbank ) " & _
              "FROM havaleh_Id a WHERE b.Id = a.IdsanadRelation FOR XML PATH('') ), 1, 1, '') Members FROM Get_Pay_Sanad b " & _
              "WHERE id = d.Id GROUP BY b.id ), 1, 2, ''), '') END ,SumMonGet = (isnull(Cash, 0) + isnull(MonHavaleh, 0) + " & _
              "isnull(MonPayChk, 0) + isnull(Discount, 0)) " & _
              ",( SELECT sum(SellKhales) AS Khales FROM ( SELECT (ISNULL(SUM(KalaFactorSell.Mon), 0) + sum(ListFactorSell.MonAdd) - sum(ListFactorSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) - max(Discount)) AS SellKhales " & _
              "FROM ListFactorSell INNER JOIN KalaFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
              "WHERE ListFactorSell.idfactor = d.IdFactor " & _
              "UNION ALL " & _
              "SELECT (((ISNULL(SUM(KalaFactorbackSell.Mon), 0) + sum(ListFactorbackSell.MonAdd) - sum(ListFactorbackSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) - max(Discount))) * (- 1)) AS SellKhales " & _
              "FROM ListFactorbackSell INNER JOIN KalaFactorbackSell ON KalaFactorbackSell.IdFactor = ListFactorbackSell.IdFactor " & _
              "WHERE ListFactorbackSell.IdFacSell = d.IdFactor ) AS d ) AS SellKhales " & _
              ",isnull((SELECT (MonFac - Pay) AS Remain FROM ( SELECT ( SELECT ( ( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) " & _
              "FROM KalaFactorSell WHERE IdFactor = AllTime.IdFactor ) + MonAdd - MonDec + isnull(MonAddedValue, 0) ) AS MonFac FROM ListFactorSell " & _
              "WHERE ListFactorSell.IdFactor = AllTime.IdFactor ) - ( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) AS Kasri FROM KalaKasriFactor WHERE KalaKasriFactor.IdFactor = AllTime.IdFactor ) " & _
              "- isnull(( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON " & _
              "ListFactorBackSell.IdFactor = KalaFactorBackSell.idfactor WHERE ListFactorBackSell.IdFacSell = AllTime.IdFactor ) " & _
              "+ ( SELECT sum(MonAdd - MonDec + isnull(MonAddedValue, 0) - Discount) AS MonFac FROM ListFactorBackSell WHERE ListFactorBackSell.IdFacSell = AllTime.IdFactor ), 0) AS MonFac " & _
              ",( SELECT ISNULL(SUM(pay + Discount), 0) FROM PayLimitFrosh WHERE IdFactor = AllTime.IdFactor ) + ( SELECT ISNULL(SUM(pay), 0) " & _
              "FROM AddPayLimitFrosh WHERE IdFactor = AllTime.IdFactor ) + ( SELECT ISNULL((Discount + Cash + MonHavaleh + MonPayChk), 0) FROM ListFactorSell " & _
              "WHERE IdFactor = AllTime.IdFactor ) AS Pay FROM ( SELECT Wanted_Frosh.IdFactor FROM Wanted_Frosh INNER JOIN ListFactorSell ON " & _
              "Wanted_Frosh.IdFactor = ListFactorSell.IdFactor ) AS AllTime WHERE AllTime.IdFactor = d.IdFactor ) AS EndData), 0) " & _
              "AS Remain1" & _
              " FROM ( SELECT BtnText = N'ارتباط با وعده' " & _
              ",Get_Pay_Sanad.id ,define_people.nam AS PeopleNam " & _
              ",D_date ,Idname ,IdUser ,Discount " & _
              ",( CASE WHEN ( SELECT idpeople FROM Moein_People WHERE id = IdSanadDiscount ) = Idname THEN IdSanadDiscount ELSE NULL " & _
              "END ) AS IdSanadDiscount ,Cash ,( CASE WHEN ( SELECT idpeople FROM Moein_People WHERE id = IdSanadCash ) = Idname " & _
              "THEN IdSanadCash ELSE NULL END ) AS IdSanadCash ,MonHavaleh ,IdBankHavaleh AS IdBankH ,DiscHavaleh ,MonPayChk ,IdSanadChk " & _
              ",( CASE WHEN ( SELECT idpeople FROM Moein_People WHERE id = IdSanadHavaleh ) = Idname THEN IdSanadHavaleh ELSE NULL " & _
              "END ) AS IdSanadHavaleh ,DiscDiscount ,DiscChk ,IdBoxMoein ,IdBox ,IdBankMoein ,AllDisc ,DiscCash ,Sanad ," & _
              "FactorId AS Idfactor ,FollowUpIdHavale ,IdExitFactor FROM Get_Pay_Sanad INNER JOIN define_people ON define_people.id = Get_Pay_Sanad.idname " & _
              "WHERE IdExitFactor = " & CLng(TxtExitFactor.Text.Trim()) & " AND Get_Pay_Sanad.id NOT IN ( SELECT Turning FROM listsanaddouble " & _
              "WHERE Turning IN ( SELECT id FROM get_pay_sanad WHERE IdExitfactor = " & CLng(TxtExitFactor.Text.Trim()) & " ) AND sanadtype = 11 AND sanadstate = 2 ) ) AS d ) AS dd ORDER BY id"
            ' The previous adapter is disposed before a new one replaces it.
            If dtaK IsNot Nothing Then
                dtaK.Dispose()
            End If
            ' In the query, Remain1 is the invoice's remainder after all recorded payments;
            ' invoices not in Wanted_Frosh get 0. Mandeh shows it unchanged. Remain adds back this
            ' document's SumMonGet (cash + transfer + cheque + discount), which gives the amount
            ' before this receipt: Remain1 200 with cash 300 and discount 50 gives SumMonGet 350
            ' and Remain 550. IdSanadCash, IdSanadDiscount and IdSanadHavaleh are kept only when
            ' their Moein_People row belongs to the document's party, otherwise they are NULL.
            dtaK = New SqlDataAdapter(strK, DataSource)
            ' Namebank is the single IdBankHavaleh bank when that is set. Otherwise it joins every
            ' havaleh_Id bank of the document with FOR XML PATH: for banks A and B the text is ' ,
            ' A , B', the inner STUFF drops one character and the outer Stuff drops two more,
            ' leaving 'A , B'. IdBankHavaleh does the same with ids. DarCash is Cash as a
            ' percentage of MonCash, rounded to two places, and 0 when either is 0: Cash 250 of
            ' MonCash 1000 gives 25.
            dtaK.Fill(dsK, "ListExitFactor")
            ' Driver, receiver and exit date come from the first row by id. D_date is that first
            ' document's own date.
            If dsK.Tables("ListExitFactor").Rows.Count > 0 Then
                FarsiDate1.ThisText = dsK.Tables("ListExitFactor").Rows(0).Item("D_date")
                ' The query wraps ExitDateFactor in isnull, so a document without an ExitFactor
                ' row gives '' here.
                ExitDateFactor = dsK.Tables("ListExitFactor").Rows(0).Item("ExitDateFactor")
            End If
            ' ShowExitFactorRows reads row 0 of the table, so it must come after the Fill.
            ShowExitFactorRows("ListExitFactor")
            ' Locking the box keeps fixed the number that Load passes to FillDt_List_Havale and
            ' that SaveNewPay stores as IdExitFactor.
            TxtExitFactor.Enabled = False
            ' Here each grid row stands for a saved document, so the Delete key cannot remove
            ' rows.
            DGV.AllowUserToDeleteRows = False
            ' ConectionBank is left closed on both the normal path and the error path.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            ' The error is logged, and the form closes rather than staying open with an empty or
            ' partial grid.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMultiGetMoney", "GetInfo")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' New mode's loader. It fills dsK table "ListGet" with one row per invoice of delivery list
    ''' TxtExitFactor that has no Get_Pay_Sanad receipt yet and still has a remaining amount above
    ''' zero, then shows those rows.
    ''' </summary>
    Private Sub GetAllFactorOfThisExitFactor()
        Try
            DGV.DataSource = Nothing
            dsK.Clear()

            ' Loads the invoices of delivery list @IdList that are not yet any FactorId in
            ' Get_Pay_Sanad. It keeps only those whose remaining amount, from Wanted_Frosh or
            ' FirstWantedFrosh after all recorded payments, is above zero. SellKhales is the
            ' invoice total less what was paid on the invoice itself, less the net of its return
            ' invoices. ReciverName and DriverName are '' when the list has no receiver or driver.
            strK = "select *,BtnText=N'ارتباط با وعده',(SELECT sum(SellKhales) AS Khales " &
                   "FROM ( " &
                   "SELECT (ISNULL(SUM(KalaFactorSell.Mon), 0)-max(cash)-max(MonHavaleh)-max(monpaychk) + max(ListFactorSell.MonAdd) " &
                   "- max(ListFactorSell.MonDec) + isnull(max(MonAddedValue), 0) - sum(DarsadMon) " &
                   "- max(Discount) - ISNULL(max(MonSpecialDisc), 0)) AS SellKhales " &
                   "FROM ListFactorSell INNER JOIN KalaFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " &
                   "WHERE ListFactorSell.idfactor = d.IdFactor UNION ALL SELECT (((ISNULL(SUM(KalaFactorbackSell.Mon), 0)-max(cash)-max(MonHavaleh)" &
                   "-max(monpaychk) + max(ListFactorbackSell.MonAdd) - max(ListFactorbackSell.MonDec) + isnull(max(MonAddedValue), 0) " &
                   "- sum(DarsadMon) - max(Discount) - ISNULL(max(MonSpecialDisc), 0))) * (- 1)) AS SellKhales " &
                   "FROM ListFactorbackSell INNER JOIN KalaFactorbackSell ON KalaFactorbackSell.IdFactor = ListFactorbackSell.IdFactor " &
                   "WHERE ListFactorbackSell.IdFacSell = d.IdFactor " &
                   ") AS d) as SellKhales,isnull((select Top 1 Nam from ExitFactor inner join ListExitFactor on ListExitFactor.idlist=ExitFactor.id" &
                   " inner join Define_Reciver on Define_Reciver.Id=ExitFactor.IdRecive where ExitFactor.id=@IdList" &
                   "),'')as ReciverName,isnull((select Top 1 Nam from ExitFactor inner join ListExitFactor on ListExitFactor.idlist=ExitFactor.id inner join Define_Driver on " &
                   "Define_Driver.Id=ExitFactor.IdDriver where ExitFactor.id=@IdList),'') as DriverName " &
                   "from(SELECT ListExitFactor.idfactor ,IdName ,Nam as PeopleNam " &
                   "FROM ListExitFactor " &
                   "INNER JOIN ListFactorSell ON ListFactorSell.IdFactor = ListExitFactor.IdFactor " &
                   "INNER JOIN define_people ON define_people.id = listfactorsell.IdName " &
                   "WHERE idlist = @IdList" &
                   " and listfactorsell.idfactor not in ( SELECT isnull(FactorId,0) " & vbTab & "from Get_Pay_Sanad  )) as d " &
                   "where d.idfactor in (select isnull(idfactor,0) from (SELECT IdFactor ,(MonFac - Pay) AS Remain FROM ( " &
                   "SELECT IdFactor ,Rate ,d_date ,( SELECT ( ( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) FROM KalaFactorSell " &
                   "WHERE IdFactor = AllTime.IdFactor ) + MonAdd - MonDec + isnull(MonAddedValue, 0) ) AS MonFac " &
                   "FROM ListFactorSell WHERE ListFactorSell.IdFactor = AllTime.IdFactor ) " &
                   "- ( SELECT ISNULL(SUM(Mon) - SUM(DarsadMon), 0) AS Kasri FROM KalaKasriFactor " &
                   "WHERE KalaKasriFactor.IdFactor = AllTime.IdFactor ) - ( SELECT ISNULL(SUM(KalaFactorBackSell.Mon) - SUM(KalaFactorBackSell.DarsadMon) - SUM(ListFactorBackSell.Discount) - " &
                   "SUM(ListFactorBackSell.MonDec) + SUM(ListFactorBackSell.MonAdd), 0) AS Back " &
                   "FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " &
                   "WHERE ListFactorBackSell.Activ = 1 AND IdFacSell = AllTime.IdFactor ) AS MonFac " &
                   ",( SELECT ISNULL(SUM(pay + Discount), 0) FROM PayLimitFrosh WHERE IdFactor = AllTime.IdFactor ) + ( SELECT ISNULL(SUM(pay), 0) " &
                   "FROM AddPayLimitFrosh WHERE IdFactor = AllTime.IdFactor ) + ( SELECT ISNULL((Discount + Cash + MonHavaleh + MonPayChk), 0) " &
                   "FROM ListFactorSell WHERE IdFactor = AllTime.IdFactor ) AS Pay FROM ( SELECT Wanted_Frosh.IdFactor ,Wanted_Frosh.Rate ,d_date " &
                   "FROM Wanted_Frosh INNER JOIN ListFactorSell ON Wanted_Frosh.IdFactor = ListFactorSell.IdFactor ) AS AllTime ) AS EndData " &
                   "UNION ALL SELECT IdFactor ,Remain - ISNULL(( SELECT Sum(pay + Discount) AS pay1 FROM PayFirstWantedFrosh " &
                   "WHERE PayFirstWantedFrosh.IdFactor = FirstWantedFrosh.IdFactor ), 0) AS Remain FROM FirstWantedFrosh ) as dFirst where dFirst.Remain>0)"

            If dtaK IsNot Nothing Then dtaK.Dispose()
            ' SellKhales adds the invoice's net to each of its return invoices, which * (-1)
            ' negates inside the UNION ALL: a sale net of 1000 with one return net of 200 gives
            ' 1000 + (-200) = 800. Unlike GetInfo's figure, this one also subtracts
            ' MonSpecialDisc.
            dtaK = New SqlDataAdapter(strK, DataSource)
            ' The exit document's number is passed as a parameter, as trimmed text.
            dtaK.SelectCommand.Parameters.AddWithValue("@IdList", Trim(TxtExitFactor.Text))
            ' The NOT IN list maps a NULL FactorId to 0, because a single NULL in a NOT IN list
            ' makes the test unknown for every invoice and no rows come back. The remainder list
            ' is a UNION ALL of Wanted_Frosh and FirstWantedFrosh remainders: a FirstWantedFrosh
            ' Remain of 500 with 500 paid in PayFirstWantedFrosh gives 0, and that invoice is left
            ' out.
            dtaK.Fill(dsK, "ListGet")
            ' ListGet rows also carry DriverName and ReciverName, which ShowExitFactorRows reads
            ' from row 0.
            ShowExitFactorRows("ListGet")
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoney", "GetAllFactorOfThisExitFactor")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows dsK's Table in the grid (GetInfo's saved receipts "ListExitFactor", or the invoices
    ''' GetAllFactorOfThisExitFactor loaded into "ListGet", where they take their receipt amounts),
    ''' and the exit document's driver and receiver from its first row.
    ''' </summary>
    Private Sub ShowExitFactorRows(ByVal Table As String)
        ' Only the grid's own columns are shown, not one per query field.
        DGV.AutoGenerateColumns = False
        ' DataSource is set before DataMember, so the member name is looked up among dsK's tables.
        bsK.DataSource = dsK
        bsK.DataMember = Table
        DGV.DataSource = bsK

        ' The boxes are enabled only while their text is written and are disabled again at the
        ' end, so the names stay read-only for the user.
        TxtDriverName.Enabled = True
        TxtReciverName.Enabled = True

        ' Only the first row supplies the driver and receiver names. With no rows the boxes
        ' keep their earlier text.
        If dsK.Tables(Table).Rows.Count > 0 Then
            ' Both loading queries wrap DriverName and ReciverName in isnull, so these cells hold
            ' '' rather than DBNull.
            TxtDriverName.Text = dsK.Tables(Table).Rows(0)("DriverName")
            TxtReciverName.Text = dsK.Tables(Table).Rows(0)("ReciverName")
        End If
        TxtDriverName.Enabled = False
        TxtReciverName.Enabled = False
    End Sub

    ''' <summary>
    ''' For text columns, this keeps the editor of the cell being edited in txt_dgv.
    ''' </summary>
    Private Sub DGV_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' Only text columns are captured here. The Cln_TypeResid column's editor is not a text
        ' box, so the cast would fail there.
        If (Not (DGV.Columns("Cln_TypeResid").Index = DGV.CurrentCell.ColumnIndex)) Then
            txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
        End If
    End Sub

    ''' <summary>
    ''' Inserts one payment document with every flag and amount at 0 and returns its new id. On any
    ''' error the insert is rolled back and 0 is returned, so callers must treat 0 as failure.
    ''' </summary>
    Private Function CreateSanad() As Long
        ' MaxId stays 0 unless the insert returns an id, and 0 is the failure value.
        Dim MaxId As Long = 0
        ' The transaction is created before Try so that the Catch can roll it back.
        Dim Trans As New CommittableTransaction
        Try
            ' EnlistTransaction needs an open connection, so the connection is opened first.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Enlisting ties the insert on this connection to Trans, so the row is kept only if
            ' Commit runs.
            ConectionBank.EnlistTransaction(Trans)
            Using Cmd As New SqlCommand("INSERT Get_Pay_Sanad (Active,State,EditFlag,Discount,Cash,MonHavaleh,MonPayChk,MonSellChk) VALUES(@Active,@State,@EditFlag,@Discount,@Cash,@MonHavaleh,@MonPayChk,@MonSellChk);" & _
                                        "SELECT @@IDENTITY", ConectionBank)

                ' Every column starts at 0. SaveNewPay's update later sets Active and EditFlag to
                ' 1 on such a receipt and writes its amounts.
                Cmd.Parameters.AddWithValue("@Active", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@State", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@EditFlag", SqlDbType.Int).Value = 0
                Cmd.Parameters.AddWithValue("@Discount", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@MonHavaleh", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@MonPayChk", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@MonSellChk", SqlDbType.BigInt).Value = 0
                ' ExecuteScalar returns the value of the trailing SELECT, which CLng converts to
                ' the id.
                MaxId = CLng(Cmd.ExecuteScalar())
            End Using
            ' The connection is closed on both the success path and the error path.
            Trans.Commit()
            ' The commit happens in this method's own transaction. The new row therefore stays
            ' even if SaveNewPay's later transaction rolls back.
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return MaxId
        Catch ex As Exception
            ' Rollback discards the insert, so a failure leaves no half-made document, and the
            ' caller gets 0.
            Trans.Rollback()
            Trans.Dispose()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmMultiGetMoney", "CreateSanad")
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return 0
        End Try
    End Function
End Class
