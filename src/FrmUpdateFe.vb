' Recalculates the effective unit cost ("fe") of goods on invoice lines and rewrites the matching
' cost lines of accounting vouchers. BtnUpdate_Click picks one of three paths. The manual-voucher
' path runs UpdateFeManualSanad on the UI thread; it calls UpdateFactor once per voucher, which
' totals item costs, hands per-line costs to ManualSanad.UpdateFeEffective and upserts a debit and
' a credit line in ItemSanadDouble. The invoice and single-item paths run the Sp_UpdateFeEffective
' stored procedure on a background thread. The form's Load handler creates or alters that
' procedure and its FIFO helper function, so they exist before any button click. Most methods
' share the global ConectionBank connection, opening it when needed and closing it afterwards or
' on error.
Imports System.Data.SqlClient
Imports System.Threading.Tasks

Public Class FrmUpdateFe
    ''' <summary>
    ''' Maps an invoice line id to its computed unit cost and is passed whole to
    ''' ManualSanad.UpdateFeEffective. It is shared across calls and cleared before each batch.
    ''' Dictionary.Add throws on a duplicate line id, and UpdateFactor's catch receives that
    ''' exception.
    ''' </summary>
    Dim KalaEndFeList As New Dictionary(Of Long, Double)
    ''' <summary>
    ''' Holds the product picked in the Kala_List dialog; 0 means no product is chosen, and
    ''' BtnUpdate_Click then refuses the single-item update.
    ''' </summary>
    Dim KalaId As Integer = 0
    ''' <summary>
    ''' Locks the update button and the time filter while a run is in progress, so a second run
    ''' can't start; BtnUpdate_Click calls it with False first and with True at the end.
    ''' </summary>
    Private Sub Enable(ByVal EnableState As Boolean)
        BtnUpdate.Enabled = EnableState
        ChkTime.Enabled = EnableState
    End Sub

#Region "محاسبه و بروزرسانی اثرات حسابداری اسناد حسابداری مالی"
    ''' <summary>
    ''' Loads every voucher of type 3 or 4 that has a manual voucher id, filtered by date and state,
    ''' and calls UpdateFactor once for each. The progress bar counts one step per voucher.
    ''' </summary>
    Private Sub UpdateFeManualSanad(ByVal Moghat As Boolean, ByVal Daem As Boolean, ByVal StartDate As String, ByVal EndDate As String)

        PMKala.Minimum = 0
        PMKala.Value = 0
        ' Kept outside the loop so the error message can report which row was being processed when
        ' the exception was thrown.
        Dim i As Integer = 0
        Try

            Dim SearchString As String = ""
            ' / بازه زمانی اسناد
            If StartDate <> "" And EndDate <> "" Then

                SearchString &= " And D_Date>=@StartDate And D_Date<=@EndDate "
            ElseIf StartDate = "" And EndDate <> "" Then

                SearchString &= "  And D_Date<=@EndDate "
            ElseIf StartDate <> "" And EndDate = "" Then

                SearchString &= " And D_Date>=@StartDate "
            End If
            ' Moghat selects SanadState 1 and Daem selects 2. Both add "in (1,2)", and Daem alone
            ' adds "SanadState=2". When neither is set, no state filter is added, so vouchers of
            ' every state are loaded.
            Dim SearchStr As String = ""
            If Daem And Moghat Then
                SearchStr &= " And SanadState in (1,2) "
            ElseIf Daem And Not Moghat Then
                SearchStr &= " And SanadState=2 "
            ElseIf Not Daem And Moghat Then
                SearchStr &= " And SanadState=1 "
            End If
            ' ارتباطی با گروه اسناد و نوع اسناد نداره
            Dim DtSanad As New DataTable
            ' Turning carries the invoice id and IdManualSanad the voucher id; both are passed on
            ' to UpdateFactor together with SanadType.
            Using DaSanad2 As New SqlDataAdapter("Select IdManualSanad,D_Date,Turning,SanadType  from ListsanadDouble where SanadType in (3,4) And IdManualSanad is not null " & SearchString & SearchStr, DataSource)
                ' Both parameters are always added, even when SearchString does not use them. SQL
                ' Server accepts extra declared parameters, and If(...,"") turns Nothing into an
                ' empty string.
                DaSanad2.SelectCommand.Parameters.AddWithValue("@StartDate", If(StartDate, ""))
                DaSanad2.SelectCommand.Parameters.AddWithValue("@EndDate", If(EndDate, ""))
                DaSanad2.Fill(DtSanad)
            End Using

            ' One step per loaded voucher, so the bar reaches its maximum after the last call.
            PMKala.Maximum = DtSanad.Rows.Count
            For For_i = 0 To DtSanad.Rows.Count - 1

                i = For_i
                ' Converts the row's fields: Turning to the invoice id, SanadType to the type that
                ' selects tables and references, and IdManualSanad to the voucher whose lines are
                ' rewritten.
                If UpdateFactor(CLng(DtSanad.Rows(For_i)("Turning")), CInt(DtSanad.Rows(For_i)("SanadType")), CLng(DtSanad.Rows(For_i)("IdManualSanad"))) = True Then

                End If
                ' Advances for every row, whatever UpdateFactor returned.
                PMKala.Value += 1
            Next
        Catch ex As Exception
            ' UpdateFactor catches its own exceptions, so this catch mainly receives failures of
            ' the load itself or of the CLng/CInt conversions, such as a DBNull Turning. Any
            ' exception here ends the whole loop.
            GetError("ردیف خطا :" & i & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "UpdateFe")
        End Try


    End Sub
    ''' <summary>
    ''' Picks tables and account references by TypeSanad and computes AllEndMon, the total cost of
    ''' the invoice's goods. For sale (3) and back-sale (4) it also stores per-line costs. It then
    ''' upserts two voucher lines: Ref1 is debited and Ref2 credited with that same total. It
    ''' returns False only when ManualSanad.UpdateFeEffective reports failure; every other path,
    ''' including one through the catch, ends at Return True.
    ''' </summary>
    Private Function UpdateFactor(ByVal idFactor As Long, TypeSanad As Integer, ByVal IdSanad As Long) As Boolean
        Try

            Dim FactorString As String = ""
            Dim NameTableSodkala = ""
            Dim Str As String = ""
            Dim IdMasterTafsilCostSale As Long = 0
            Dim IdMasterTafsilCostPerchase As Long = 0
            Dim IdMasterTafsilServiceSell As Long = 0
            ' Each handled type (3, 1, 4 and 6) sets the header table (NameTableSodkala), the line
            ' table (Str) and reference ids. Each reference id comes from GetDefaultRefrence, and
            ' the built-in number is used when it returns 0. GetDefaultRefrence is called twice
            ' per reference: once to test the value and once to use it. Any other type leaves the
            ' table names empty and the references 0.
            If TypeSanad = 3 Then ' فاکتور فروش
                NameTableSodkala = "ListFactorSell"
                Str = "KalaFactorSell"
                IdMasterTafsilCostSale = If(GetDefaultRefrence(TypeSanad, 7) = 0, 701001, GetDefaultRefrence(TypeSanad, 7))
                IdMasterTafsilCostPerchase = If(GetDefaultRefrence(TypeSanad, 10) = 0, 107003, GetDefaultRefrence(TypeSanad, 10))
                FactorString = "فروش"
                ' The service reference is always read with type 8, column 2, whatever the invoice
                ' type.
                IdMasterTafsilServiceSell = If(GetDefaultRefrence(8, 2) = 0, 601002, GetDefaultRefrence(8, 2))
            ElseIf TypeSanad = 1 Then ' فاکتور برگشت از خرید
                NameTableSodkala = "ListFactorBackBuy"
                Str = "KalaFactorBackBuy"

                IdMasterTafsilCostSale = If(GetDefaultRefrence(TypeSanad, 7) = 0, 107003, GetDefaultRefrence(TypeSanad, 7))
                IdMasterTafsilCostPerchase = If(GetDefaultRefrence(TypeSanad, 10) = 0, 107003, GetDefaultRefrence(TypeSanad, 10))
                FactorString = "برگشت از خرید"
                IdMasterTafsilServiceSell = If(GetDefaultRefrence(8, 2) = 0, 601002, GetDefaultRefrence(8, 2))
            ElseIf TypeSanad = 4 Then ' فاکتور برگشت از فروش
                NameTableSodkala = "ListFactorBackSell"

                Str = "KalaFactorBackSell"
                IdMasterTafsilCostSale = If(GetDefaultRefrence(TypeSanad, 7) = 0, 701001, GetDefaultRefrence(TypeSanad, 7))
                IdMasterTafsilCostPerchase = If(GetDefaultRefrence(TypeSanad, 10) = 0, 107003, GetDefaultRefrence(TypeSanad, 10))
                FactorString = "برگشت از فروش"
                IdMasterTafsilServiceSell = If(GetDefaultRefrence(8, 2) = 0, 601002, GetDefaultRefrence(8, 2))
            ElseIf TypeSanad = 6 Then ' ضایعات کالا
                NameTableSodkala = "ListFactorDamage"
                Str = "KalaFactorDamage"

                ' For damage invoices the columns are crossed: column 1 feeds
                ' IdMasterTafsilCostPerchase and column 0 feeds IdMasterTafsilCostSale.
                IdMasterTafsilCostPerchase = If(GetDefaultRefrence(TypeSanad, 1) = 0, 701001, GetDefaultRefrence(TypeSanad, 1))
                IdMasterTafsilCostSale = If(GetDefaultRefrence(TypeSanad, 0) = 0, 803032, GetDefaultRefrence(TypeSanad, 0))
                FactorString = "ضایعات"
            End If
            ' Total cost that ends up on both voucher lines. It stays 0 when
            ' STSystemAccountingKala is not 0, and the voucher lines are still written with 0.
            Dim AllEndMon As Double = 0
            If TypeSanad = 6 Then
                If STSystemAccountingKala = 0 Then
                    Dim poEndMon As String = ""
                    poEndMon &= "select *,moeinName=(select top 1 nam from Define_Coding where Idgroup=dd.Idgroup and idKol=dd.idKol and idmoein=dd.idmoein and IdTafsil=0),tafsilname=(select nam from Define_Coding where Idgroup=dd.Idgroup and idKol=dd.idKol and idmoein=dd.idmoein and IdTafsil=dd.IdTafsil) from("
                    poEndMon &= "select d.*,idgroup,idKol,idmoein,idtafsil from"
                    poEndMon &= "(select sum(Mon) as MonBed,0 as MonBes,0 as StateBes,sum(Mon) as Mon,max(" & NameTableSodkala & ".Disc) as Disc,refrence=(" & IdMasterTafsilCostSale & "),max(d_date) as d_date  from " & NameTableSodkala & " "
                    poEndMon &= "inner join " & Str & " on " & Str & ".idfactor=" & NameTableSodkala & ".IdFactor"
                    poEndMon &= " where " & NameTableSodkala & ".IdFactor=" & idFactor & " union all select 0 as MonBed,sum(Mon) as MonBes,1 as StateBes,sum(Mon) as Mon,max(" & NameTableSodkala & ".Disc) as Disc,refrence=(" & IdMasterTafsilCostPerchase & "),max(d_date) as d_date  from " & NameTableSodkala & " "
                    poEndMon &= "inner join " & Str & " on " & Str & ".idfactor=" & NameTableSodkala & ".IdFactor"
                    poEndMon &= " where " & NameTableSodkala & ".IdFactor=" & idFactor & ")"
                    poEndMon &= " as d inner join Define_Coding on Define_Coding.refrence=d.refrence ) as dd"

                    Dim ds As New DataSet
                    Dim da As New SqlDataAdapter
                    With ds
                        .Clear()
                        If Not da Is Nothing Then da.Dispose()
                        da = New SqlDataAdapter(poEndMon, DataSource)
                        da.Fill(ds)
                    End With
                    Dim FeOneKala As Double = 0
                    Dim SelectString As String = ""

                    ' For Tek_Tek_Kala
                    AllEndMon = 0
                    For fac = 0 To ds.Tables(0).Rows.Count - 1

                        Dim da7 As New SqlDataAdapter
                        Dim ds7 As New DataSet
                        If Not da7 Is Nothing Then da7.Dispose()
                        ' Co is the quantity in the unit the line was entered in: JozCount when DK
                        ' = 1, otherwise KolCount. Str1 names that unit. For example, DK = 1 and
                        ' JozCount = 12 give Co = 12 and Str1 = 'JOZ'.
                        SelectString = "select IdKala ,KolCount ,JozCount ,( ( fe  ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,DK ,KalaFactorDamage .IdFactor AS IdFactor ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch from KalaFactorDamage inner join ListFactorDamage on ListFactorDamage.IdFactor=KalaFactorDamage.IdFactor inner join Define_Kala on Define_Kala.id=KalaFactorDamage.IdKala where ListFactorDamage.IdFactor= " & ds.Tables(0).Rows(fac)("IdFactor")
                        da7 = New SqlDataAdapter(SelectString, DataSource)
                        da7.Fill(ds7)
                        For A_ds7 = 0 To ds7.Tables(0).Rows.Count - 1
                            FeOneKala = 0
                            ' When ExpState = 1 or PartNumber = 1, the line's batch is passed so
                            ' the cost is looked up per batch; otherwise an empty batch is passed.
                            ' Here the date goes in the fourth argument and an empty string in the
                            ' fifth; the sale branch passes them the other way round.
                            If ExpState = 1 Or PartNumber = 1 Then
                                FeOneKala = GetCostKalaWithDiscountForSodkala(ds7.Tables(0).Rows(A_ds7)("IdKala"), ds7.Tables(0).Rows(A_ds7)("Co"), ds7.Tables(0).Rows(A_ds7)("Str1"), ds7.Tables(0).Rows(A_ds7)("D_date"), "", "True", "True", ds7.Tables(0).Rows(A_ds7)("Batch"), 0, 1, CDbl(0), CInt(ds7.Tables(0).Rows(A_ds7)("IdAnbar")))
                            Else
                                FeOneKala = GetCostKalaWithDiscountForSodkala(ds7.Tables(0).Rows(A_ds7)("IdKala"), ds7.Tables(0).Rows(A_ds7)("Co"), ds7.Tables(0).Rows(A_ds7)("Str1"), ds7.Tables(0).Rows(A_ds7)("D_date"), "", "True", "True", "", 0, 1, CDbl(0), CInt(ds7.Tables(0).Rows(A_ds7)("IdAnbar")))
                            End If
                            ' Adds unit cost times quantity; a unit cost of 1500 with Co = 4 adds
                            ' 6000.
                            AllEndMon += (FeOneKala * ds7.Tables(0).Rows(A_ds7)("Co"))
                        Next
                    Next

                End If

            Else

                ' Builds one aggregate row for the invoice. The columns are: the sum of Mon;
                ' ServiceMon, which only type 3 fills, summing service lines that have no item id;
                ' discountCash for types 3 and 4; the summed line discounts; and header fields
                ' taken with max. MonAddedValue is rounded per line as (Mon - darsadmon) *
                ' darsad_AddedValue / 100; for example, Mon 100000, darsadmon 10000 and a rate of
                ' 9 give 8100.
                Dim tb As New DataTable
                Using da As New SqlDataAdapter("select sum(mon) as Mon," & IIf(TypeSanad = 3, "(select ISNULL(sum(mon),0) from  " & Str & "  where idfactor=" & idFactor & " and idkala is null and idservice is not null) as ServiceMon,", "(0) as ServiceMon,") & IIf(TypeSanad = 3 Or TypeSanad = 4, " ( SELECT discount FROM " & NameTableSodkala & " WHERE idfactor = " & idFactor & " ) AS discountCash,", "") & "isnull(Sum(darsadmon),0) as darsadmon,isnull(sum(Monaddedvalue),0) as Monaddedvalue,max(Disc) as Disc,max(D_Date) as D_Date,isnull(max(Cash),0) as Cash,isnull(max(MonAdd),0) as MonAdd,isnull(max(MonDec),0) as MonDec,isnull(max(MonHavaleh), 0) AS MonHavaleh,(select N'  بابت  " & FactorString & "  کالا با کد  '+ ' (' + (SELECT DISTINCT SUBSTRING(STUFF(( SELECT DISTINCT ' , ' + cast( idkala AS NVARCHAR(max)) FROM " & Str & " a WHERE idfactor = " & idFactor & " FOR XML PATH('') ), 1, 1, '') , 2, len(STUFF(( SELECT DISTINCT ' , ' + cast(idkala AS NVARCHAR(max)) FROM " & Str & " a WHERE idfactor = " & idFactor & " FOR XML PATH('') ), 1, 1, '')) ) ) + ') ' As KalaList) As KalaListId from(select " & NameTableSodkala & ".d_date," & NameTableSodkala & ".disc," & NameTableSodkala & ".Cash," & NameTableSodkala & ".MonAdd," & NameTableSodkala & ".MonDec," & NameTableSodkala & ".MonHavaleh,Mon=(" & If(TypeSanad = 8, " Mon ", "Mon") & "),DarsadMon,MonAddedValue=Round(((( " & If(TypeSanad = 8, "(Mon)", "(Mon)") & "-(darsadmon))*(darsad_AddedValue))/100),0) from " & Str & "  inner join " & NameTableSodkala & " on " & NameTableSodkala & ".IdFactor=" & Str & ".IdFactor inner join " & If(TypeSanad = 8, " Define_Service on Define_Service.Id=" & Str & ".IdService ", " Define_Kala on Define_Kala.Id=" & Str & ".IdKala ") & "  where " & NameTableSodkala & ".IdFactor=" & idFactor & " ) as d", DataSource)
                    da.Fill(tb)
                End Using

                ' sum(mon) is not wrapped in isnull. If the invoice has no lines, it comes back as
                ' DBNull, this conversion throws, and the catch logs the error.
                Dim Mon As Long = tb.Rows(0)("Mon")
                Dim DarsadDiscountKala As Long = tb.Rows(0)("DarsadMon")
                Dim MonAddedValue As Long = tb.Rows(0)("MonAddedValue")
                Dim MonAdd As Long = tb.Rows(0)("MonAdd")
                Dim MonDec As Long = tb.Rows(0)("MonDec")
                ' Types 3, 1 and 4 reset this to 0 just below, so the sales total only survives
                ' for types without a branch of their own.
                AllEndMon = Mon
                Dim MonCostKalaWithoutDiscount As Long = Mon - DarsadDiscountKala
                Dim MonCostKalaWithDiscount As Long = Mon - DarsadDiscountKala + MonAddedValue

                Dim Cash As Long = tb.Rows(0)("Cash")
                Dim Havaleh As Long = tb.Rows(0)("MonHavaleh")
                Dim MonCostService As Long = tb.Rows(0)("ServiceMon")
                ' Falls back to the built-in reference when GetDefaultRefrence(30, 0) returns 0.
                Dim IdMasterTafsilCostFreeGhimat As Long = If(GetDefaultRefrence(30, 0) = 0, 603008, GetDefaultRefrence(30, 0))
                Dim CodeKolEndMon As String = ""
                Dim IdMasterTafsilCostTamamSold As Long = If(GetDefaultRefrence(TypeSanad, 10) = 0, 107003, GetDefaultRefrence(TypeSanad, 10))


                If TypeSanad = 3 Or TypeSanad = 4 Or TypeSanad = 1 Then

                    ' The sale branch prices each line through GetCostKalaWithDiscountForSodkala
                    ' and stores the per-line costs before the voucher lines are written.
                    If TypeSanad = 3 Then
                        AllEndMon = 0
                        If STSystemAccountingKala = 0 Then

                            Dim poEndMon As String
                            ' The header is loaded only when Stat = 3 and Activ = 1. If it is not,
                            ' no rows come back, nothing is stored per line, and the voucher lines
                            ' are still written with an AllEndMon of 0.
                            poEndMon = "SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount ,Back = ( SELECT Count(IdFactor) FROM ListFactorBackSell WHERE IdFacSell = EndList.IdFactor ) FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorSell WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorSell WHERE IdFactor = ListFactor.IdFactor UNION ALL SELECT ISNULL(SUM(Discount), 0) AS Discount FROM Get_Pay_Sanad WHERE Get_Pay_Sanad.[State] = 0 AND Get_Pay_Sanad.Active = 1 AND Id IN ( SELECT IdSanad FROM ( SELECT IdSanad ,COUNT(IdSanad) AS C_Count FROM PayLimitFrosh WHERE IdSanad IN ( SELECT IdSanad FROM PayLimitFrosh WHERE IdFactor = ListFactor.IdFactor ) GROUP BY IdSanad ) AS ListSanad WHERE C_Count = 1 ) ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorSell INNER JOIN Define_People ON ListFactorSell.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorSell.Stat = 3 AND ListFactorSell.Activ = 1 )  AND (IdFactor=" & idFactor & ") ) AS ListFactor ) AS EndList ORDER BY IdFactor"

                            Dim ds As New DataTable
                            Using dss As New SqlClient.SqlDataAdapter(poEndMon, DataSource)
                                dss.Fill(ds)
                            End Using


                            Dim FeOneKala As Double = 0
                            Dim SelectString As String = ""

                            ' For be Tak Fe Tak kala


                            AllEndMon = 0
                            For fac = 0 To ds.Rows.Count - 1

                                Dim ds7 As New DataTable
                                ' FactorSellId is the line id used as the dictionary key. The fe
                                ' column is the line's net value: the unit price minus the line
                                ' discount spread per unit, times the quantity. For example, DK =
                                ' 0, KolCount 5, fe 2000 and DarsadMon 500 give (2000 - 100) * 5 =
                                ' 9500.
                                SelectString = "SELECT KalaFactorSell.Id As FactorSellId,IdKala ,KolCount ,JozCount ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,DK ,KalaFactorSell.IdFactor AS IdFactor ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch FROM KalaFactorSell INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorSell.IdKala INNER JOIN ListFactorSell ON KalaFactorSell.idfactor = listfactorsell.idfactor WHERE listfactorsell.IdFactor = " & ds.Rows(fac)("IdFactor")
                                Using dss2 As New SqlClient.SqlDataAdapter(SelectString, DataSource)
                                    dss2.Fill(ds7)
                                End Using
                                ' Cleared per invoice, so only this invoice's lines are handed to
                                ' UpdateFeEffective.
                                KalaEndFeList.Clear()
                                For A_ds7 = 0 To ds7.Rows.Count - 1
                                    FeOneKala = 0
                                    ' Same batch rule as the damage branch: the batch is passed
                                    ' only when ExpState = 1 or PartNumber = 1.
                                    If ExpState = 1 Or PartNumber = 1 Then
                                        FeOneKala = GetCostKalaWithDiscountForSodkala(ds7.Rows(A_ds7)("IdKala"), ds7.Rows(A_ds7)("Co"), ds7.Rows(A_ds7)("Str1"), "", ds7.Rows(A_ds7)("D_date"), "True", "True", ds7.Rows(A_ds7)("Batch"), ds7.Rows(A_ds7)("IdFactor"), 1, CDbl(0), CInt(ds7.Rows(A_ds7)("IdAnbar")))
                                    Else

                                        FeOneKala = GetCostKalaWithDiscountForSodkala(ds7.Rows(A_ds7)("IdKala"), ds7.Rows(A_ds7)("Co"), ds7.Rows(A_ds7)("Str1"), "", ds7.Rows(A_ds7)("D_date"), "True", "True", "", ds7.Rows(A_ds7)("IdFactor"), 1, CDbl(0), CInt(ds7.Rows(A_ds7)("IdAnbar")))
                                    End If
                                    KalaEndFeList.Add(ds7.Rows(A_ds7)("FactorSellId"), FeOneKala)
                                    ' The stored value is the unit cost, and the total adds unit
                                    ' cost times Co.
                                    AllEndMon += FeOneKala * ds7.Rows(A_ds7)("Co")

                                Next
                                ' A False result stops the method before any voucher line is
                                ' written.
                                If ManualSanad.UpdateFeEffective(KalaEndFeList, "KalaFactorSell") = False Then Return False
                            Next
                        End If
                    ElseIf TypeSanad = 1 Then
                        AllEndMon = 0
                        If STSystemAccountingKala = 0 Then

                            Dim poEndMon As String
                            ' Only active back-buy headers (Activ = 1) are loaded; no Stat filter
                            ' applies here.
                            poEndMon = "SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount  FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorbackBuy WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorbackBuy WHERE IdFactor = ListFactor.IdFactor  ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorBackBuy INNER JOIN Define_People ON ListFactorBackBuy.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE (  ListFactorBackBuy.Activ = 1 )  AND (IdFactor=" & idFactor & ") ) AS ListFactor ) AS EndList ORDER BY IdFactor"

                            Dim ds As New DataSet
                            Dim da As New SqlDataAdapter
                            With ds
                                .Clear()
                                If Not da Is Nothing Then da.Dispose()
                                da = New SqlDataAdapter(poEndMon, DataSource)
                                da.Fill(ds)
                            End With
                            Dim FeOneKala As Double = 0
                            Dim SelectString As String = ""

                            ' For be Tak Fe Tak kala


                            AllEndMon = 0
                            For fac = 0 To ds.Tables(0).Rows.Count - 1

                                Dim da7 As New SqlDataAdapter
                                Dim ds7 As New DataSet
                                If Not da7 Is Nothing Then da7.Dispose()
                                ' Same per-line shape as the sale query, so fe again holds the
                                ' line's net value after the spread line discount.
                                SelectString = "SELECT IdKala ,KolCount ,JozCount ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN DK = 1 THEN JozCount ELSE KolCount END ) ) AS fe ,DK ,KalaFactorBackBuy.IdFactor AS IdFactor ,D_date ,( CASE WHEN DK = 1 THEN (JozCount) ELSE (KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1,idanbar,isnull(batch,'') as batch  FROM KalaFactorBackBuy INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackBuy.IdKala INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.idfactor = ListFactorBackBuy.idfactor WHERE ListFactorBackBuy.IdFactor = " & ds.Tables(0).Rows(fac)("IdFactor")
                                da7 = New SqlDataAdapter(SelectString, DataSource)
                                da7.Fill(ds7)
                                For A_ds7 = 0 To ds7.Tables(0).Rows.Count - 1
                                    FeOneKala = 0
                                    If ExpState = 1 Or PartNumber = 1 Then
                                        ' Back-buy lines are priced through GetCostBackKala. The
                                        ' same batch rule applies, and the results are not stored
                                        ' per line.
                                        FeOneKala = GetCostBackKala(ds7.Tables(0).Rows(A_ds7)("IdKala"), ds7.Tables(0).Rows(A_ds7)("Co"), ds7.Tables(0).Rows(A_ds7)("Str1"), ds7.Tables(0).Rows(A_ds7)("D_date"), "", "True", "True", ds7.Tables(0).Rows(A_ds7)("Batch"), ds7.Tables(0).Rows(A_ds7)("IdFactor"), 1, 0, ds7.Tables(0).Rows(A_ds7)("IdAnbar"))
                                    Else
                                        FeOneKala = GetCostBackKala(ds7.Tables(0).Rows(A_ds7)("IdKala"), ds7.Tables(0).Rows(A_ds7)("Co"), ds7.Tables(0).Rows(A_ds7)("Str1"), ds7.Tables(0).Rows(A_ds7)("D_date"), "", "True", "True", "", ds7.Tables(0).Rows(A_ds7)("IdFactor"), 1, 0, ds7.Tables(0).Rows(A_ds7)("IdAnbar"))
                                    End If
                                    ' A line without a cost (0) falls back to its own net value
                                    ' from the query. For example, fe 2000, DarsadMon 500 and
                                    ' KolCount 5 add 9500, so the line still counts in the total.
                                    If FeOneKala = 0 Then
                                        AllEndMon += ds7.Tables(0).Rows(A_ds7)("Fe")
                                    Else
                                        AllEndMon += FeOneKala * ds7.Tables(0).Rows(A_ds7)("Co")

                                    End If
                                Next
                            Next
                        End If
                        ' Rounds to whole units before the amount is used anywhere else.
                        AllEndMon = Math.Round(AllEndMon, 0)
                        CodeKolEndMon = " Union all SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(TypeSanad = 1, 0, AllEndMon) & " ,MonBes = " & If(TypeSanad = 1, AllEndMon, 0) & " ,mon = " & AllEndMon & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & IdMasterTafsilCostTamamSold & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(TypeSanad = 1, If((Mon - AllEndMon) < 0, AllEndMon - Mon, 0), If((Mon - AllEndMon) > 0, (Mon - AllEndMon), 0)) & " ,MonBes = " & If(TypeSanad = 1, If((Mon - AllEndMon) < 0, 0, (Mon - AllEndMon)), If((Mon - AllEndMon) < 0, AllEndMon - Mon, 0)) & " ,mon = " & (Mon - AllEndMon) & " ,TafsilName = '' FROM Define_Coding WHERE refrence = " & IdMasterTafsilCostFreeGhimat & " UNION ALL SELECT nam AS MoeinName ,idgroup ,idkol ,idmoein ,cast(IdTafsil AS NVARCHAR(max)) AS IdTafsil ,refrence ,MonBed = " & If(TypeSanad = 1, 0, MonCostService) & " ,MonBes = " & If(TypeSanad = 1, MonCostService, 0) & " ,mon = " & MonCostService & " ,TafsilName = '' FROM Define_Coding WHERE refrence =" & IdMasterTafsilServiceSell & " "
                    Else
                        AllEndMon = 0
                        If STSystemAccountingKala = 0 Then

                            Dim DarsadFaktor As Integer = 0
                            Dim poEndMon As String

                            If ExpState = 0 And PartNumber = 0 Then
                                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                                Using cmd As New SqlCommand("select isnull(IdFacSell,0) from ListFactorBackSell where IdFactor=" & idFactor, ConectionBank)
                                    DarsadFaktor = cmd.ExecuteScalar
                                End Using

                            End If

                            ' Only active back-sale headers with Stat = 4 drive the loop.
                            poEndMon = "SELECT IdFactor ,D_date ,Nam ,MonFac ,Discount FROM ( SELECT IdFactor ,D_date ,Nam ,( SELECT ISNULL(SUM(Mon), 0) AS MonFac FROM KalaFactorBackSell WHERE IdFactor = ListFactor.IdFactor ) AS MonFac ,( SELECT ISNULL(SUM(Discount), 0) AS Discount FROM ( SELECT ((Discount + MonDec) - MonAdd) AS Discount FROM ListFactorBackSell WHERE IdFactor = ListFactorBackSell.IdFactor ) AS ListDiscount ) AS Discount FROM ( SELECT IdFactor ,D_date ,Nam ,Code ,D_date2 FROM ListFactorBackSell INNER JOIN Define_People ON ListFactorBackSell.IdName = Define_People.ID INNER JOIN Define_City ON Define_People.IdCity = Define_City.Code WHERE ( ListFactorBackSell.Stat = 4 AND ListFactorBackSell.Activ = 1 )  AND (IdFactor = " & idFactor & ")  ) AS ListFactor ) AS EndList ORDER BY IdFactor"
                            Dim ds As New DataTable
                            Using dss As New SqlClient.SqlDataAdapter(poEndMon, DataSource)
                                dss.Fill(ds)
                            End Using


                            Dim FeOneKala As Double = 0
                            Dim SelectString As String = ""
                            AllEndMon = 0
                            ' Cleared once, before the loop. The per-line query below filters on
                            ' idFactor directly, not on the loop row.
                            KalaEndFeList.Clear()
                            For fac = 0 To ds.Rows.Count - 1

                                Dim ds7 As New DataTable
                                ' Lines are grouped by item, warehouse, unit flag, price and
                                ' discount, and also by batch when PartNumber = 1 or ExpState =
                                ' -1. Two lines of the same item with KolCount 2 and 3 and equal
                                ' price therefore become one row with Co = 5, keyed by the larger
                                ' line id.
                                SelectString = "SELECT max(KalaFactorBackSell.id) As FactorBackSellId,KalaFactorBackSell.IdKala ,sum(KalaFactorBackSell.KolCount) As KolCount ,sum(KalaFactorBackSell.JozCount) As JozCount ,max(KalaFactorBackSell.fe) AS fe ,DK ,max(KalaFactorBackSell.IdFactor) AS IdFactor ,max(D_date) As D_date ,sum( CASE WHEN DK = 1 THEN (KalaFactorBackSell.JozCount) ELSE (KalaFactorBackSell.KolCount) END ) AS Co ,( CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END ) AS Str1 ,darsadmon,idanbar " & If(PartNumber = 1 Or ExpState = -1, ",isnull(Batch,'') As Batch", "") & " FROM KalaFactorBackSell INNER JOIN Define_Kala ON Define_Kala.Id = KalaFactorBackSell.IdKala INNER JOIN ListFactorBackSell ON KalaFactorBackSell.idfactor = ListFactorBackSell.idfactor WHERE KalaFactorBackSell.IdFactor = " & idFactor & " group by idkala,idanbar" & If(PartNumber = 1 Or ExpState = -1, ",isnull(Batch,'')", "") & ",dk,fe,darsadmon "
                                Using dss2 As New SqlClient.SqlDataAdapter(SelectString, DataSource)
                                    dss2.Fill(ds7)
                                End Using
                                For A_ds7 = 0 To ds7.Rows.Count - 1
                                    FeOneKala = 0
                                    ' Uses GetCardexFe in "SellBack" mode 1, the same function the
                                    ' stored procedure applies to back-sale lines.
                                    FeOneKala = GetEndfe(ds7.Rows(A_ds7)("IdKala"), ds7.Rows(A_ds7)("IdFactor"), "SellBack", ds7.Rows(A_ds7)("Str1"), ds7.Rows(A_ds7)("Idanbar"), 1)
                                    ' Only the line id kept by max() in each group receives the
                                    ' cost through the dictionary.
                                    KalaEndFeList.Add(ds7.Rows(A_ds7)("FactorBackSellId"), FeOneKala)
                                    AllEndMon += (FeOneKala * ds7.Rows(A_ds7)("Co"))
                                Next
                                ' As with sales, a False result returns before the voucher lines
                                ' are touched.
                                If ManualSanad.UpdateFeEffective(KalaEndFeList, "KalaFactorBackSell") = False Then Return False
                            Next
                        End If
                    End If
                End If
            End If

            ' For sale and damage, the cost-of-sale reference is debited and the purchase-side
            ' reference credited; for back-buy and back-sale the two swap. With the built-in
            ' references, type 4 gets Ref1 = 107003 and Ref2 = 701001.
            Dim Ref1 As Double = If(TypeSanad = 3 Or TypeSanad = 6, IdMasterTafsilCostSale, IdMasterTafsilCostPerchase)
            Dim Ref2 As Double = If(TypeSanad = 3 Or TypeSanad = 6, IdMasterTafsilCostPerchase, IdMasterTafsilCostSale)
            ' Takes characters four to six of the reference's text; 701001 gives "001". A
            ' reference shorter than six characters, such as 0 for a type without setup, throws
            ' here, and the catch receives it.
            Dim Moein As String = Ref1.ToString.Substring(3, 3)
            Dim Moein2 As String = Ref2.ToString.Substring(3, 3)

            ' GetEndfe may have left the connection open, so it is only opened when needed.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            ' If the voucher already has a line for Ref1, only its Bed is overwritten and its Bes
            ' is left as it was. Otherwise a new line is inserted with Bed = AllEndMon, Bes = 0
            ' and the account name looked up from define_coding. The floating-coding columns are
            ' filled only when hasNewFloatingCoding is set.
            Using cmd As New SqlCommand("IF EXISTS (select 1 from ItemSanadDouble where IdListSanad=" & IdSanad & " and Refrence=" & Ref1 & ") UPDATE ItemSanadDouble SET Bed=" & AllEndMon & " where IdListSanad=" & IdSanad & " and Refrence=" & Ref1 & " " &
                                        "ELSE INSERT INTO ItemSanadDouble(Article,Idmoein,Turning,moeinName,IdTafsil,TafsilName,Refrence,IdCenter1,CenterName1,IdCenter2,CenterName2,State,Bed,Bes,ArticleDesc,IdListSanad,FollowUpId,FollowUpDate,FloatMoeinName,FloatMoeinRef,FloatTafsilName,FloatTafsilRef,ItemIdRelation ) VALUES (0,'" & Moein & "',null,(select nam from define_coding where refrence=" & Ref1 & "),0000,''," &
                                        Ref1 & ",null,null,null,null,0," & AllEndMon & ",0,N''," &
                                        IdSanad & ",null,null," & IIf(hasNewFloatingCoding, "(select nam from define_coding where refrence=" & Ref1 & ")", "null") & "," & IIf(hasNewFloatingCoding, Ref1, "null") & ",null,null,null)", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using

            ' The credit line receives the same amount as the debit line above, so the two cost
            ' lines of the voucher stay equal.
            Using cmd As New SqlCommand("IF EXISTS (select 1 from ItemSanadDouble where IdListSanad=" & IdSanad & " and Refrence=" & Ref2 & ") UPDATE ItemSanadDouble SET Bes=" & AllEndMon & " where IdListSanad=" & IdSanad & " and Refrence=" & Ref2 & " " &
                                         "ELSE INSERT INTO ItemSanadDouble(Article,Idmoein,Turning,moeinName,IdTafsil,TafsilName,Refrence,IdCenter1,CenterName1,IdCenter2,CenterName2,State,Bed,Bes,ArticleDesc,IdListSanad,FollowUpId,FollowUpDate,FloatMoeinName,FloatMoeinRef,FloatTafsilName,FloatTafsilRef,ItemIdRelation ) VALUES (0,'" & Moein2 & "',null,(select nam from define_coding where refrence=" & Ref2 & "),0000,''," &
                                         Ref2 & ",null,null,null,null,0,0," & AllEndMon & ",N''," &
                                         IdSanad & ",null,null," & IIf(hasNewFloatingCoding, "(select nam from define_coding where refrence=" & Ref2 & ")", "null") & "," & IIf(hasNewFloatingCoding, Ref2, "null") & ",null,null,null)", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using

            ' Closed here because most methods expect to open the shared connection themselves.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            ' Closed before logging so a failed voucher does not leave the shared connection open
            ' for the next one.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "UpdateFactor")

        End Try
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Only enables the two date checkboxes; their checked state is kept. BtnUpdate_Click uses a
    ''' date only when ChkTime and that date's own box are both checked.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Checked Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
        Else
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The start-date picker can be edited only while its checkbox is checked.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            FarsiDate1.Enabled = True
        Else
            FarsiDate1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The end-date picker can be edited only while its checkbox is checked.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            FarsiDate2.Enabled = True
        Else
            FarsiDate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Both dates default to GetDate(0). The FIFO function is created before the procedure so it
    ''' exists by the time the procedure, which calls it, runs. Both steps run on every load, using
    ''' ALTER when the object already exists.
    ''' </summary>
    Private Sub FrmUpdateFe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.ThisText = GetDate(0)
            Create_GetCostChargeFIFOValue()
            Create_Sp_UpdateFeEffective()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "FrmUpdateFe_Load")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the unit cost computed by the SQL function GetCardexFe. On success the shared
    ''' connection is left open for the caller. On any failure, including a DBNull result that
    ''' cannot be assigned to a Double, the connection is closed, the error logged and 0 returned.
    ''' </summary>
    Public Function GetEndfe(ByVal IdKala As Long, ByVal Idfactor As Long, ByVal Type As String, ByVal Str As String, ByVal Idanbar As Integer, ByVal ReturnSellBackMode As Integer) As Double
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim AllMon As Double = 0
            Using cmd As New SqlCommand("Select dbo.[GetCardexFe](" & IdKala & "," & Idfactor & ", @Type, @Str, " & Idanbar & ", " & ReturnSellBackMode & ")", ConectionBank)
                ' Only the two text arguments go as parameters; the numeric ones are written into
                ' the command text.
                cmd.Parameters.AddWithValue("@Type", If(Type, ""))
                cmd.Parameters.AddWithValue("@Str", If(Str, ""))
                AllMon = cmd.ExecuteScalar
            End Using
            Return AllMon
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "GetEndfe")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Selecting manual-voucher mode enables both state boxes and checks only Moaghat, so a fresh
    ''' run starts with state 1 vouchers. Leaving the mode unchecks both.
    ''' </summary>
    Private Sub RdoManualSanad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoManualSanad.CheckedChanged
        If RdoManualSanad.Checked = False Then
            ChkMoaghat.Enabled = False
            ChkMoaghat.Checked = False
            ChkDaem.Enabled = False
            ChkDaem.Checked = False
        Else
            ChkMoaghat.Enabled = True
            ChkMoaghat.Checked = True
            ChkDaem.Enabled = True
            ChkDaem.Checked = False
            PMKala.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the DDL verb for an object name. It counts scalar functions (FN), table-valued
    ''' functions (TF) and procedures (P) with that name in any schema: a count of 0 gives "CREATE",
    ''' otherwise "ALTER".
    ''' </summary>
    Public Function CHECK_TRIGGER_FUNCTION_OR_CREATE(ByVal fun As String) As String
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("SELECT COUNT(NAME) AS T FROM sys.objects WHERE name=@Name AND (TYPE='FN' OR TYPE='TF' OR TYPE='P')", ConectionBank)
                cmd.Parameters.AddWithValue("@Name", If(fun, ""))
                Dim Count As Integer = cmd.ExecuteScalar
                If Count = 0 Then
                    Return "CREATE"
                Else
                    Return "ALTER"
                End If
            End Using
        Catch ex As Exception

        End Try
        ' Reached only when the count query threw, so any error leads to a CREATE attempt.
        Return "CREATE"
    End Function
    Private Sub Create_GetCostChargeFIFOValue()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand(CHECK_TRIGGER_FUNCTION_OR_CREATE("GetCostChargeFIFOValue") & " FUNCTION [dbo].[GetCostChargeFIFOValue] ( @Idkala BIGINT, @co FLOAT, @Str NVARCHAR(Max), @Dat1 NVARCHAR(Max), @Dat2 NVARCHAR(Max), @discount BIT, @IDFACTOR BIGINT, @Charge BIT, @FIRST BIT, @IDANBAR BIGINT ) RETURNS FLOAT AS BEGIN DECLARE @Res FLOAT = 0; DECLARE @AllEndMon FLOAT = 0; DECLARE @Mount FLOAT = @co; DECLARE @JozCount FLOAT; DECLARE @KolCount FLOAT; DECLARE @Mon FLOAT; DECLARE @DarsadMon FLOAT; DECLARE @EndCost FLOAT; DECLARE @Available FLOAT; DECLARE @Sold FLOAT; DECLARE db_cursor CURSOR LOCAL FAST_FORWARD FOR SELECT JozCount, KolCount, CASE WHEN @Str = N'JOZ' AND ISNULL(JozCount, 0) > 0 THEN (Mon - DarsadMon) / JozCount WHEN @Str <> N'JOZ' AND ISNULL(KolCount, 0) > 0 THEN (Mon - DarsadMon) / KolCount ELSE 0 END AS EndCost FROM [dbo].[GetCostChargeFIFOTable](@Idkala, @co, @Str, @Dat1, @Dat2, @discount, @IDFACTOR, @Charge, @FIRST, @co, @IDANBAR) WHERE T <> 1 ORDER BY d_date ASC, T DESC; OPEN db_cursor; FETCH NEXT FROM db_cursor INTO @JozCount, @KolCount, @EndCost; WHILE @@FETCH_STATUS = 0 AND @Mount > 0 BEGIN IF @Str = N'JOZ' SET @Available = ISNULL(@JozCount, 0); ELSE SET @Available = ISNULL(@KolCount, 0); IF @Available > 0 BEGIN IF @Mount < @Available SET @Sold = @Mount; ELSE SET @Sold = @Available; SET @AllEndMon = @AllEndMon + (@Sold * @EndCost); SET @Mount = @Mount - @Sold; END FETCH NEXT FROM db_cursor INTO @JozCount, @KolCount, @EndCost; END CLOSE db_cursor; DEALLOCATE db_cursor; IF @AllEndMon > 0 AND @co > 0 BEGIN SET @Res = @AllEndMon / @co; END RETURN ISNULL(@Res, 0); END", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "Create_GetCostChargeFIFOValue")
        End Try
    End Sub
    Private Sub Create_Sp_UpdateFeEffective()
        Try

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using comand As New SqlCommand(CHECK_TRIGGER_FUNCTION_OR_CREATE("Sp_UpdateFeEffective") & " PROCEDURE [dbo].[Sp_UpdateFeEffective] @Date1 NVARCHAR(10),@Date2 NVARCHAR(10),@kalaId BIGINT = 0,@UpdateType INT = 3 AS BEGIN SET NOCOUNT ON; SET TRANSACTION ISOLATION LEVEL READ UNCOMMITTED; DECLARE @SodType INT = ( SELECT TOP 1 SodType FROM SettingProgram ); DECLARE @KalaList TABLE (IdKala BIGINT, RowNum INT IDENTITY(1, 1)); INSERT INTO @KalaList (IdKala) SELECT DISTINCT KFS.IdKala FROM KalaFactorSell KFS INNER JOIN ListFactorSell LFS ON KFS.IdFactor = LFS.IdFactor WHERE KFS.Activ = 1 AND LFS.Activ = 1 AND LFS.Stat = 3 AND (LFS.D_date >= @Date1 Or @Date1 = '') AND (LFS.D_date <= @Date2 Or @Date2 = '') AND ( @UpdateType = 1 OR @UpdateType = 3 ) AND ( ( KFS.IdKala = @kalaId AND @kalaId > 0 ) OR @kalaId = 0 ) UNION SELECT DISTINCT KFBS.IdKala FROM KalaFactorBackSell KFBS INNER JOIN ListFactorBackSell LFBS ON KFBS.IdFactor = LFBS.IdFactor WHERE KFBS.Activ = 1 AND LFBS.Activ = 1 AND (LFBS.D_date >= @Date1 Or @Date1 = '') AND (LFBS.D_date <= @Date2 Or @Date2 = '') AND ( @UpdateType = 2 OR @UpdateType = 3 ) AND ( ( KFBS.IdKala = @kalaId AND @kalaId > 0 ) OR @kalaId = 0 ); DECLARE @TotalKala INT = ( SELECT COUNT(*) FROM @KalaList ); DECLARE @CurrentRow INT = 1; DECLARE @IdKala BIGINT; DECLARE @RetryCount INT; DECLARE @Success BIT; WHILE @CurrentRow <= @TotalKala BEGIN SELECT @IdKala = IdKala FROM @KalaList WHERE RowNum = @CurrentRow; SET @RetryCount = 0; SET @Success = 0; WHILE @RetryCount < 3 AND @Success = 0 BEGIN BEGIN TRY BEGIN TRANSACTION; IF @UpdateType = 1 OR @UpdateType = 3 BEGIN UPDATE KFS WITH (ROWLOCK) SET KFS.Feeffective = CASE WHEN @SodType = 2 THEN dbo.GetCostChargeExp(KFS.IdKala, CASE WHEN ISNULL(KFS.JozCount, 0) = 0 THEN ISNULL(KFS.KolCount, 0) ELSE ISNULL(KFS.JozCount, 0) END, CASE WHEN ISNULL(KFS.JozCount, 0) = 0 THEN 'KOL' ELSE 'JOZ' END, '', LFS.D_date, 1, LFS.IdFactor, ISNULL(KFS.batch, ''), 1, KFS.IdAnbar) ELSE dbo.GetCostChargeFIFOValue(KFS.IdKala, CASE WHEN ISNULL(KFS.JozCount, 0) = 0 THEN ISNULL(KFS.KolCount, 0) ELSE ISNULL(KFS.JozCount, 0) END, CASE WHEN ISNULL(KFS.JozCount, 0) = 0 THEN 'KOL' ELSE 'JOZ' END, '', LFS.D_date, 1, LFS.IdFactor, 1, 0, KFS.IdAnbar) END FROM KalaFactorSell KFS INNER JOIN ListFactorSell LFS ON KFS.IdFactor = LFS.IdFactor WHERE KFS.IdKala = @IdKala AND KFS.Activ = 1 AND LFS.Activ = 1 AND LFS.Stat = 3 AND (LFS.D_date >= @Date1 Or @Date1 = '') AND (LFS.D_date <= @Date2 Or @Date2 = ''); END IF @UpdateType = 2 OR @UpdateType = 3 BEGIN UPDATE KFBS WITH (ROWLOCK) SET KFBS.Feeffective = dbo.[GetCardexFe](KFBS.Idkala, KFBS.Idfactor, 'SellBack', CASE WHEN ISNULL(KFBS.JozCount, 0) = 0 THEN 'KOL' ELSE 'JOZ' END, KFBS.idAnbar, 1) FROM KalaFactorBackSell KFBS INNER JOIN ListFactorBackSell LFBS ON KFBS.IdFactor = LFBS.IdFactor WHERE KFBS.IdKala = @IdKala AND KFBS.Activ = 1 AND LFBS.Activ = 1 AND (LFBS.D_date >= @Date1 Or @Date1 = '') AND (LFBS.D_date <= @Date2 Or @Date2 = ''); END COMMIT TRANSACTION; SET @Success = 1; END TRY BEGIN CATCH IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION; IF ERROR_NUMBER() = 1205 BEGIN SET @RetryCount = @RetryCount + 1; WAITFOR DELAY '00:00:02'; END ELSE BEGIN DECLARE @ErrorMessage NVARCHAR(4000) = ERROR_MESSAGE(); DECLARE @ErrorSeverity INT = ERROR_SEVERITY(); DECLARE @ErrorState INT = ERROR_STATE(); RAISERROR (@ErrorMessage, @ErrorSeverity, @ErrorState); BREAK; END END CATCH END SET @CurrentRow = @CurrentRow + 1; END END", ConectionBank)
                comand.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "Create_Sp_UpdateFeEffective")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the shared IdKala, shows the product list modally and copies the selection into
    ''' KalaId. If the dialog closes without setting IdKala, KalaId stays 0. BtnUpdate_Click also
    ''' calls this handler directly.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rdokala.CheckedChanged
        If Rdokala.Checked Then
            IdKala = 0
            Using forminsert As New Kala_List
                forminsert.ShowDialog()
                KalaId = CInt(IdKala)
            End Using

        End If
    End Sub
    ''' <summary>
    ''' Async so the stored-procedure paths keep the UI responsive. The manual-voucher path still
    ''' runs synchronously on the UI thread. Every path ends by resetting the progress bar and
    ''' re-enabling the controls, because the called methods catch their own errors.
    ''' </summary>
    Private Async Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        Enable(False)
        PMKala.Minimum = 0
        PMKala.Value = 0
        If RdoManualSanad.Checked Then
            UpdateFeManualSanad(ChkMoaghat.Checked, ChkDaem.Checked,
                                IIf(ChkTime.Checked And ChkAzDate.Checked, FarsiDate1.ThisText, ""),
                                IIf(ChkTime.Checked And ChkTaDate.Checked, FarsiDate2.ThisText, ""))
        ElseIf RdoFactorSell.Checked Then

            ' FactorType 3 makes the procedure update both sale and back-sale lines. An empty date
            ' string leaves that bound open.
            Dim rslt = Await UpdateFeEfectiveFactorAsync(3, If(ChkTime.Checked And ChkAzDate.Checked And Not String.IsNullOrEmpty(FarsiDate1.ThisText), FarsiDate1.ThisText, ""), If(ChkTime.Checked And ChkTaDate.Checked And Not String.IsNullOrEmpty(FarsiDate2.ThisText), FarsiDate2.ThisText, ""))
            If rslt Then
                MessageBox.Show("محاسبه و بروزرسانی فی موثر فاکتورهای فروش با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        ElseIf Rdokala.Checked Then
            ' If no product was chosen yet, the picker is opened once more before giving up.
            If KalaId = 0 Then
                RadioButton1_CheckedChanged(Nothing, Nothing)
            End If

            If KalaId = 0 Then
                MessageBox.Show("کالایی جهت بروزرسانی قیمت تمام شده انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Same call as the invoice path, but KalaId limits the procedure to that one item.
                Dim rslt = Await UpdateFeEfectiveFactorAsync(3, If(ChkTime.Checked And ChkAzDate.Checked And Not String.IsNullOrEmpty(FarsiDate1.ThisText), FarsiDate1.ThisText, ""), If(ChkTime.Checked And ChkTaDate.Checked And Not String.IsNullOrEmpty(FarsiDate2.ThisText), FarsiDate2.ThisText, ""), KalaId)
                If rslt Then
                    MessageBox.Show("محاسبه و بروزرسانی فی موثر کالای انتخابی با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
        ' Leaves the bar empty for the next run.
        PMKala.Minimum = 0
        PMKala.Value = 0
        Enable(True)
    End Sub

    ''' <summary>
    ''' Shows a marquee on the UI thread and runs the procedure on a thread-pool thread with its own
    ''' connection, not ConectionBank. Result becomes True only when ExecuteNonQuery returns without
    ''' throwing. The Finally block runs back on the UI thread after the Await and hides the bar
    ''' whether or not the call failed.
    ''' </summary>
    Private Async Function UpdateFeEfectiveFactorAsync(Optional FactorType As Integer = 3, Optional Date1 As String = "", Optional Date2 As String = "", Optional KalaId As Integer = 0) As Task(Of Boolean)
        Dim Result As Boolean = False
        PMKala.Visible = True
        PMKala.Style = ProgressBarStyle.Marquee
        PMKala.MarqueeAnimationSpeed = 30
        Try
            Await Task.Run(Sub()
                               ' A timeout of 0 means waiting without limit, both for connecting
                               ' here and for the command below, because the procedure can run
                               ' long over many items.
                               Dim StrConnection = New SqlClient.SqlConnectionStringBuilder(DataSource)
                               StrConnection.ConnectTimeout = 0
                               Using cnn As New SqlClient.SqlConnection(StrConnection.ConnectionString)
                                   cnn.Open()
                                   Using cmd As New SqlClient.SqlCommand("Sp_UpdateFeEffective", cnn)
                                       cmd.CommandType = CommandType.StoredProcedure
                                       ' Empty date strings reach the procedure unchanged, where
                                       ' the (D_date >= @Date1 Or @Date1 = '') form treats them as
                                       ' an open bound.
                                       cmd.Parameters.AddWithValue("@Date1", Date1)
                                       cmd.Parameters.AddWithValue("@Date2", Date2)
                                       cmd.Parameters.AddWithValue("@kalaId", KalaId)
                                       cmd.Parameters.AddWithValue("@UpdateType", FactorType)
                                       cmd.CommandTimeout = 0
                                       cmd.ExecuteNonQuery()
                                   End Using
                               End Using
                           End Sub)
            Result = True
        Catch ex As Exception
            ' Logged under the name UpdateFeEfectiveFactorsell. Result stays False, so the caller
            ' shows no success message.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmUpdateFe", "UpdateFeEfectiveFactorsell")
        Finally
            PMKala.MarqueeAnimationSpeed = 0
            PMKala.Style = ProgressBarStyle.Blocks
            PMKala.Visible = False
        End Try
        Return Result
    End Function

End Class
