Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Data.SqlClient
Partial Public Class SodKala
    Inherits Form

    ''' <summary>
    ''' Loads the lines of invoice LFactor for the invoice type in LState and binds them to DGV1. It
    ''' fills each row's profit (Sodkala), total cost (EndMon), percent profit over cost
    ''' (DarsadSodBuy) and percent profit over sale amount (DarsadSodSell), then calls CalculateMon.
    ''' The query text depends on LState, PublicFunction.ExpState, PublicFunction.PartNumber and
    ''' PublicFunction.EndFeWithAnbar.
    ''' </summary>
    Private Sub ShowKalafactor()
        ' Everything from building the query text to filling the last row runs inside this one
        ' Try. A bad invoice number, a failed query or a failing row stops the rest of the method
        ' and goes to GetError instead of reaching the caller. The method returns normally either
        ' way, so the caller cannot tell success from failure. If the failure comes before the
        ' grid is rebound, DGV1 keeps showing whatever table it was bound to before.
        Try
            ' LState.Text is compared as exact strings, so text such as " 3" or "03" matches no
            ' branch. VB's Or evaluates both comparisons, which is harmless here. Each branch
            ' assigns one complete SELECT. CLng writes the invoice number into the text as a plain
            ' number in every WHERE clause and subquery that needs it. LFactor.Text is therefore
            ' converted several times for one statement, and each conversion must succeed.
            Dim cmd As String = ""
            ' LState picks the tables: 0 and 2 purchase, 3, 5 and 7 sale, 4 sale return, 6 damage,
            ' 8 service. A value handled by no branch leaves cmd empty, and Fill then throws into
            ' the Catch.
            If LState.Text = "0" Or LState.Text = "2" Then
                ' Every state except 8 uses the same three-way split on the two flags. ExpState 1
                ' with PartNumber 0 adds Batch, ShamsiExp and MiladiExp. ExpState 0 with
                ' PartNumber 1 adds Batch only. Any other pair, including both 1 or both 0,
                ' selects neither.
                If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                    ' Every query built below is a UNION ALL of goods lines and service lines.
                    ' Both halves must list the same number of columns in the same order, and the
                    ' result takes its column names from the goods half. Service rows therefore
                    ' put IdService under IdKala, an empty NamAnbar and IdAnbar 0. Goods lines are
                    ' INNER JOINed to item, store, both group levels and unit. The second-level
                    ' group must belong to the first (Define_OneGroup.Id = Define_TwoGroup.IdOne),
                    ' and a line missing any of these rows does not appear at all. CLng turns
                    ' LFactor.Text into a whole number before it goes into the text; a value that
                    ' does not convert throws, and the Catch reports it. The closing ORDER BY
                    ' sorts the whole union by line Id.
                    cmd = "SELECT KalaFactorBuy.Id ,KalaFactorBuy.IdKala ,KalaFactorBuy.KolCount ,KalaFactorBuy.JozCount ,KalaFactorBuy.Fe " _
                    & ",KalaFactorBuy.DarsadDiscount ,KalaFactorBuy.DarsadMon ,KalaFactorBuy.Batch ,KalaFactorBuy.ShamsiExp ,KalaFactorBuy.MiladiExp ,KalaFactorBuy.Mon " _
                    & ",KalaFactorBuy.KalaDisc ,Define_Kala.Nam AS NamKala ,Define_Anbar.nam AS NamAnbar ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala " _
                    & ",Define_Vahed.Nam AS Vahed ,IdAnbar FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor INNER JOIN  " _
                    & " Define_Kala ON KalaFactorBuy.IdKala = Define_Kala.Id INNER JOIN  Define_Anbar ON KalaFactorBuy.IdAnbar = Define_Anbar.ID INNER JOIN  " _
                    & " Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  " _
                    & " Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorBuy.IdFactor = " & CLng(LFactor.Text) _
                    & " UNION ALL " _
                    & "SELECT KalaFactorBuy.Id " _
                    & ",KalaFactorBuy.IdService AS IdKala ,KalaFactorBuy.KolCount ,KalaFactorBuy.JozCount ,KalaFactorBuy.Fe ,KalaFactorBuy.DarsadDiscount ,KalaFactorBuy.DarsadMon " _
                    & ",KalaFactorBuy.Batch ,KalaFactorBuy.ShamsiExp ,KalaFactorBuy.MiladiExp ,KalaFactorBuy.Mon ,KalaFactorBuy.KalaDisc ,Define_Service.Nam AS NamKala " _
                    & ",NamAnbar = '' ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' ,0 as IdAnbar FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor INNER JOIN  Define_Service ON KalaFactorBuy.IdService = Define_Service.ID " _
                    & "WHERE ListFactorBuy.IdFactor =" & CLng(LFactor.Text) & " ORDER BY KalaFactorBuy.ID"

                ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                    ' Same union as above with Batch but without the expiry columns.
                    cmd = "SELECT KalaFactorBuy.Id " _
                    & ",KalaFactorBuy.IdKala ,KalaFactorBuy.KolCount ,KalaFactorBuy.JozCount ,KalaFactorBuy.Fe ,KalaFactorBuy.DarsadDiscount ,KalaFactorBuy.DarsadMon " _
                    & ",KalaFactorBuy.Batch ,KalaFactorBuy.Mon ,KalaFactorBuy.KalaDisc ,Define_Kala.Nam AS NamKala ,Define_Anbar.nam AS NamAnbar " _
                    & ",Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed ,IdAnbar FROM ListFactorBuy INNER JOIN KalaFactorBuy ON " _
                    & "ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor INNER JOIN  Define_Kala ON KalaFactorBuy.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON " _
                    & "KalaFactorBuy.IdAnbar = Define_Anbar.ID INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON " _
                    & "Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorBuy.IdFactor = " _
                    & CLng(LFactor.Text) & " UNION ALL SELECT KalaFactorBuy.Id ,KalaFactorBuy.IdService AS IdKala ,KalaFactorBuy.KolCount ,KalaFactorBuy.JozCount ,KalaFactorBuy.Fe " _
                    & ",KalaFactorBuy.DarsadDiscount ,KalaFactorBuy.DarsadMon ,KalaFactorBuy.Batch ,KalaFactorBuy.Mon ,KalaFactorBuy.KalaDisc " _
                    & ",Define_Service.Nam AS NamKala ,NamAnbar = '' ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' ,0 as IdAnbar FROM ListFactorBuy INNER JOIN " _
                    & "KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor INNER JOIN  Define_Service ON KalaFactorBuy.IdService = Define_Service.ID " _
                    & "WHERE ListFactorBuy.IdFactor =" & CLng(LFactor.Text) & " ORDER BY KalaFactorBuy.ID"
                Else

                    ' Same union with neither batch nor expiry columns.
                    cmd = "SELECT KalaFactorBuy.Id ,KalaFactorBuy.IdKala " _
                    & ",KalaFactorBuy.KolCount ,KalaFactorBuy.JozCount ,KalaFactorBuy.Fe ,KalaFactorBuy.DarsadDiscount ,KalaFactorBuy.DarsadMon ,KalaFactorBuy.Mon " _
                    & ",KalaFactorBuy.KalaDisc ,Define_Kala.Nam AS NamKala ,Define_Anbar.nam AS NamAnbar ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala " _
                    & ",Define_Vahed.Nam AS Vahed ,IdAnbar FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor INNER JOIN  Define_Kala ON " _
                    & "KalaFactorBuy.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON KalaFactorBuy.IdAnbar = Define_Anbar.ID " _
                    & "INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON " _
                    & "Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON " _
                    & "Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorBuy.IdFactor = " _
                    & CLng(LFactor.Text) & " UNION ALL SELECT KalaFactorBuy.Id ,KalaFactorBuy.IdService AS IdKala ,KalaFactorBuy.KolCount ,KalaFactorBuy.JozCount ,KalaFactorBuy.Fe " _
                    & ",KalaFactorBuy.DarsadDiscount ,KalaFactorBuy.DarsadMon,KalaFactorBuy.Mon ,KalaFactorBuy.KalaDisc " _
                    & ",Define_Service.Nam AS NamKala ,NamAnbar = '' ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' ,0 as IdAnbar FROM ListFactorBuy INNER JOIN " _
                    & "KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor INNER JOIN  Define_Service ON KalaFactorBuy.IdService = Define_Service.ID " _
                    & "WHERE ListFactorBuy.IdFactor =" & CLng(LFactor.Text) & " ORDER BY KalaFactorBuy.ID"
                End If
            ElseIf LState.Text = "1" Then
                ' For state 1 the flag pair picks the tables as well as the columns. ExpState 1
                ' with PartNumber 0 reads the sale tables ListFactorSell and KalaFactorSell and
                ' adds a MonSell column. The other two arms read ListFactorBackBuy and
                ' KalaFactorBackBuy and select no MonSell. Any code that depends on which lines
                ' state 1 shows has to allow for both table sets.
                If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                    ' In this arm Batch, ShamsiExp and MiladiExp follow Mon and come before
                    ' KalaDisc, in both halves. UNION ALL matches columns by position, not by
                    ' name, so the two halves must keep this exact order. That holds even though
                    ' the grid binds its columns by name.
                    cmd = "SELECT KalaFactorSell.Id " _
                    & ",KalaFactorSell.IdKala,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.DarsadDiscount,KalaFactorSell.DarsadMon,KalaFactorSell.Mon" _
                    & ",KalaFactorsell.Batch,KalaFactorsell.ShamsiExp,KalaFactorsell.MiladiExp,KalaFactorSell.KalaDisc,Define_Kala.Nam AS NamKala " _
                    & "" & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed " _
                    & "" & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,IdAnbar" _
                    & ",KalaFactorSell.Mon AS MonSell FROM ListFactorSell INNER JOIN  KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN  Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id INNER JOIN  Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorSell.IdFactor =" & CLng(LFactor.Text) _
                    & " UNION ALL " _
                    & "SELECT KalaFactorSell.Id ,KalaFactorSell.IdService AS IdKala,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.DarsadDiscount,KalaFactorSell.DarsadMon,KalaFactorSell.Mon" _
                    & ",KalaFactorsell.Batch,KalaFactorsell.ShamsiExp,KalaFactorsell.MiladiExp,KalaFactorSell.KalaDisc,Define_Service.Nam AS NamKala " _
                    & "" & IIf(PublicFunction.EndFeWithAnbar, ",NamAnbar = ''", "") & " ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' " _
                    & "" & IIf(PublicFunction.EndFeWithAnbar, ",0 AS IdAnbar", "") & " ,0 AS MonSell" _
                    & " FROM ListFactorSell INNER JOIN  KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN  Define_Service ON KalaFactorSell.IdService = Define_Service.ID WHERE ListFactorSell.IdFactor =" & CLng(LFactor.Text) _
                    & " ORDER BY KalaFactorSell.ID"
                ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                    ' Reads ListFactorBackBuy and KalaFactorBackBuy, with Batch added for this
                    ' flag pair.
                    cmd = "SELECT KalaFactorBackBuy.Id ,KalaFactorBackBuy.IdKala ,KalaFactorBackBuy.KolCount ,KalaFactorBackBuy.JozCount ,KalaFactorBackBuy.Fe ,KalaFactorBackBuy.DarsadDiscount ,KalaFactorBackBuy.DarsadMon " _
                      & ",KalaFactorBackBuy.Mon ,KalaFactorBackBuy.KalaDisc ,KalaFactorBackBuy.Batch,Define_Kala.Nam AS NamKala ,Define_Anbar.nam AS NamAnbar " _
                      & ",Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala,Define_Vahed.Nam AS Vahed,IdAnbar FROM ListFactorBackBuy INNER JOIN  KalaFactorBackBuy ON ListFactorBackBuy.IdFactor = KalaFactorBackBuy.IdFactor INNER JOIN  Define_Kala ON KalaFactorBackBuy.IdKala = Define_Kala.Id INNER JOIN  Define_Anbar ON KalaFactorBackBuy.IdAnbar = Define_Anbar.ID INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorBackBuy.IdFactor = " & CLng(LFactor.Text) _
                      & " UNION ALL SELECT KalaFactorBackBuy.Id ,KalaFactorBackBuy.IdService AS IdKala,KalaFactorBackBuy.KolCount ,KalaFactorBackBuy.JozCount ,KalaFactorBackBuy.Fe ,KalaFactorBackBuy.DarsadDiscount ,KalaFactorBackBuy.DarsadMon " _
                      & ",KalaFactorBackBuy.Mon ,KalaFactorBackBuy.KalaDisc ,KalaFactorBackBuy.Batch ,Define_Service.Nam AS NamKala ,NamAnbar = '' ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' ,0 as IdAnbar FROM ListFactorBackBuy INNER JOIN  KalaFactorBackBuy ON ListFactorBackBuy.IdFactor = KalaFactorBackBuy.IdFactor INNER JOIN  Define_Service ON KalaFactorBackBuy.IdService = Define_Service.ID WHERE ListFactorBackBuy.IdFactor =" & CLng(LFactor.Text) & " ORDER BY KalaFactorBackBuy.ID"
                Else
                    ' Same back-buy union without Batch.
                    cmd = "SELECT KalaFactorBackBuy.Id ,KalaFactorBackBuy.IdKala ,KalaFactorBackBuy.KolCount ,KalaFactorBackBuy.JozCount ,KalaFactorBackBuy.Fe ,KalaFactorBackBuy.DarsadDiscount ,KalaFactorBackBuy.DarsadMon " _
                      & ",KalaFactorBackBuy.Mon ,KalaFactorBackBuy.KalaDisc ,Define_Kala.Nam AS NamKala,Define_Anbar.nam AS NamAnbar ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala,Define_Vahed.Nam AS Vahed,IdAnbar FROM ListFactorBackBuy INNER JOIN  KalaFactorBackBuy ON ListFactorBackBuy.IdFactor = KalaFactorBackBuy.IdFactor INNER JOIN  Define_Kala ON KalaFactorBackBuy.IdKala = Define_Kala.Id INNER JOIN  Define_Anbar ON KalaFactorBackBuy.IdAnbar = Define_Anbar.ID INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorBackBuy.IdFactor = " & CLng(LFactor.Text) _
                      & " UNION ALL SELECT KalaFactorBackBuy.Id ,KalaFactorBackBuy.IdService AS IdKala,KalaFactorBackBuy.KolCount ,KalaFactorBackBuy.JozCount ,KalaFactorBackBuy.Fe ,KalaFactorBackBuy.DarsadDiscount ,KalaFactorBackBuy.DarsadMon " _
                      & ",KalaFactorBackBuy.Mon ,KalaFactorBackBuy.KalaDisc ,Define_Service.Nam AS NamKala ,NamAnbar = '' ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' ,0 as IdAnbar FROM ListFactorBackBuy INNER JOIN  KalaFactorBackBuy ON ListFactorBackBuy.IdFactor = KalaFactorBackBuy.IdFactor INNER JOIN  Define_Service ON KalaFactorBackBuy.IdService = Define_Service.ID WHERE ListFactorBackBuy.IdFactor =" & CLng(LFactor.Text) & " ORDER BY KalaFactorBackBuy.ID"
                End If
            ElseIf LState.Text = "3" Or LState.Text = "5" Or LState.Text = "7" Then
                ' Sale lines for states 3, 5 and 7. EndFeWithAnbar adds the store name and IdAnbar
                ' to the goods half, and the placeholders '' and 0 to the service half, at the
                ' same positions. Add or drop them in pairs, or the UNION ALL column counts stop
                ' matching.
                If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                    ' MonSell repeats the goods line's Mon for the percent-over-sale figure;
                    ' service rows give 0.
                    cmd = "SELECT KalaFactorSell.Id " _
                        & ",KalaFactorSell.IdKala,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.DarsadDiscount,KalaFactorSell.DarsadMon,KalaFactorSell.Mon" _
                        & ",KalaFactorsell.Batch,KalaFactorsell.ShamsiExp,KalaFactorsell.MiladiExp,KalaFactorSell.KalaDisc,Define_Kala.Nam AS NamKala " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.Id AS IdAnbar ", "") & ",KalaFactorSell.Mon AS MonSell FROM ListFactorSell INNER JOIN  KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN  Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id INNER JOIN  Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorSell.IdFactor =" & CLng(LFactor.Text) _
                        & " UNION ALL " _
                        & "SELECT KalaFactorSell.Id " _
                        & ",KalaFactorSell.IdService AS IdKala,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.DarsadDiscount,KalaFactorSell.DarsadMon,KalaFactorSell.Mon" _
                        & ",KalaFactorsell.Batch,KalaFactorsell.ShamsiExp,KalaFactorsell.MiladiExp,KalaFactorSell.KalaDisc,Define_Service.Nam AS NamKala " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, " ,NamAnbar = '' ", "") & " ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, " ,0 AS IdAnbar ", "") & " ,0 AS MonSell" _
                        & " FROM ListFactorSell INNER JOIN  KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN  Define_Service ON KalaFactorSell.IdService = Define_Service.ID WHERE ListFactorSell.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorSell.ID"

                ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                    ' For sale states 3, 5 and 7 with ExpState 0 and PartNumber 1, both halves add
                    ' Batch after Mon. The service half uses the service line's own Batch. With
                    ' EndFeWithAnbar off, neither half has NamAnbar or IdAnbar. SodOfLine's Cell
                    ' helper then finds no IdAnbar column, so the cost lookup gets Nothing for the
                    ' store. MonSell is the last column in both halves.
                    cmd = "SELECT KalaFactorSell.Id " _
                        & ",KalaFactorSell.IdKala,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.DarsadDiscount,KalaFactorSell.DarsadMon,KalaFactorSell.Mon" _
                        & ",KalaFactorsell.Batch,KalaFactorSell.KalaDisc,Define_Kala.Nam AS NamKala " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, ",Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala ,Define_Vahed.Nam AS Vahed " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, " ,IdAnbar ", "") & ",KalaFactorSell.Mon AS MonSell FROM ListFactorSell INNER JOIN  KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN  Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id INNER JOIN  Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID INNER JOIN  Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND  Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id WHERE ListFactorSell.IdFactor =" & CLng(LFactor.Text) _
                        & " UNION ALL " _
                        & "SELECT KalaFactorSell.Id " _
                        & ",KalaFactorSell.IdService AS IdKala,KalaFactorSell.KolCount,KalaFactorSell.JozCount,KalaFactorSell.Fe,KalaFactorSell.DarsadDiscount,KalaFactorSell.DarsadMon,KalaFactorSell.Mon" _
                        & ",KalaFactorsell.Batch,KalaFactorSell.KalaDisc,Define_Service.Nam AS NamKala " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, ",NamAnbar = ''", "") & " ,GroupKala = N'کالای خدماتی' ,Vahed = N'خدمات' " _
                        & "" & IIf(PublicFunction.EndFeWithAnbar, ",0 AS IdAnbar", "") & " ,0 AS MonSell" _
                        & " FROM ListFactorSell INNER JOIN  KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor INNER JOIN  Define_Service ON KalaFactorSell.IdService = Define_Service.ID WHERE ListFactorSell.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorSell.ID"

                Else

                    ' Any other flag pair groups the invoice by item, so these rows have no line
                    ' Id and no ORDER BY. Two grouped blocks are unioned: lines whose
                    ' DarsadDiscount is not 100, and lines at exactly 100. Each block nets this
                    ' invoice's sale lines against KalaFactorBackSell rows whose IdFacSell is this
                    ' invoice, entered with negated counts. Fe becomes the summed amount over the
                    ' summed quantity: JozCount when DK is 1, else KolCount, with a zero sum
                    ' replaced by 1. Example with DK 1 and DarsadMon 0: selling 3 at Fe 100 and
                    ' returning 1 gives (300 − 100) / (3 − 1) = 100.
                    cmd = "SELECT IdKala" _
                        & " ,SUM(KolCount) AS KolCount" _
                        & " ,SUM(JozCount) AS JozCount" _
                        & " ,( round(SUM(FE) / CASE WHEN dk = 1 THEN CASE WHEN sum(JozCount) = 0 THEN 1 ELSE sum(JozCount) END ELSE CASE WHEN sum(KolCount) = 0 THEN 1 ELSE sum(KolCount) END END, 2) ) AS Fe" _
                        & " ,SUM(DarsadDiscount) AS DarsadDiscount" _
                        & " ,SUM(DarsadMon) AS DarsadMon" _
                        & " ,SUM(Mon) AS Mon" _
                        & " ,MAX(NamKala) AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,MAX(NamAnbar) AS NamAnbar ", "") & " ,MAX(GroupKala) AS GroupKala" _
                        & " ,MAX(Vahed) AS Vahed" _
                        & " ,DK" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") & ",sum(MonSell) AS MonSell" _
                        & " FROM " _
                        & " (" _
                        & " SELECT KalaFactorSell.IdKala" _
                        & " ,KalaFactorSell.KolCount" _
                        & " ,KalaFactorSell.JozCount" _
                        & " ,DK" _
                        & " ,( ( fe - ( CASE WHEN dk = 1 THEN (DarsadMon) / JozCount ELSE (DarsadMon) / KolCount END ) ) * ( CASE WHEN dk = 1 THEN JozCount ELSE KolCount END ) ) AS fe" _
                        & " ,KalaFactorSell.DarsadDiscount" _
                        & " ,KalaFactorSell.DarsadMon" _
                        & " ,KalaFactorSell.Mon" _
                        & " ,KalaFactorSell.KalaDisc" _
                        & " ,Define_Kala.Nam AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala" _
                        & " ,Define_Vahed.Nam AS Vahed" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") & " ,KalaFactorSell.Mon AS MonSell" _
                        & " FROM ListFactorSell" _
                        & " INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id" _
                        & " WHERE ListFactorSell.IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount <> 100" _
                        & " UNION ALL" _
                        & " SELECT KalaFactorSell.IdService AS IdKala" _
                        & " ,KalaFactorSell.KolCount" _
                        & " ,KalaFactorSell.JozCount" _
                        & " ,1 As DK" _
                        & " ,KalaFactorSell.Fe" _
                        & " ,KalaFactorSell.DarsadDiscount" _
                        & " ,KalaFactorSell.DarsadMon" _
                        & " ,KalaFactorSell.Mon" _
                        & " ,KalaFactorSell.KalaDisc" _
                        & " ,Define_Service.Nam AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,NamAnbar = '' ", "") & " ,GroupKala = N'کالای خدماتی'" _
                        & " ,Vahed = N'خدمات'" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,0 AS idanbar ", "") & " ,0 AS MonSell" _
                        & " FROM ListFactorSell" _
                        & " INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor" _
                        & " INNER JOIN Define_Service ON KalaFactorSell.IdService = Define_Service.ID" _
                        & " WHERE ListFactorSell.IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount <> 100" _
                        & " UNION ALL" _
                        & " SELECT IdKala" _
                        & " ,KolCount * (- 1)" _
                        & " ,JozCount * (- 1)" _
                        & " ,DK" _
                        & " ,( SELECT ( ( KalaFactorSell.fe - ( CASE WHEN dk = 1 THEN (KalaFactorBackSell.DarsadMon) / KalaFactorBackSell.JozCount ELSE (KalaFactorBackSell.DarsadMon) / KalaFactorBackSell.KolCount END ) ) * ( CASE WHEN dk = 1 THEN KalaFactorBackSell.JozCount ELSE KalaFactorBackSell.KolCount END ) ) * (- 1)" _
                        & " FROM KalaFactorSell" _
                        & " WHERE IdKala = KalaFactorBackSell.IdKala" _
                        & " AND IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount <> 100 ) AS fe" _
                        & " ,KalaFactorBackSell.DarsadDiscount * (- 1) AS DarsadDiscount" _
                        & " ,KalaFactorBackSell.DarsadMon * (- 1) AS DarsadMon" _
                        & " ,( SELECT KalaFactorSell.Fe * (- 1) * ( CASE WHEN dk = 1 THEN KalaFactorBackSell.JozCount ELSE KalaFactorBackSell.KolCount END )" _
                        & " FROM KalaFactorSell" _
                        & " WHERE IdKala = KalaFactorBackSell.IdKala" _
                        & " AND IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount <> 100 ) AS Mon" _
                        & " ,0 AS KalaDisc" _
                        & " ,Define_Kala.Nam AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala" _
                        & " ,Define_Vahed.Nam AS Vahed" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") & " ,0 AS MonSell" _
                        & " FROM ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorBackSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorBackSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id" _
                        & " WHERE IdFacSell = " & CLng(LFactor.Text) & " AND KalaFactorBackSell.DarsadDiscount <> 100" _
                        & " ) AS d" _
                        & " GROUP BY IdKala" _
                        & " ,DK" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") _
                        & " UNION ALL" _
                        & " SELECT IdKala" _
                        & " ,SUM(KolCount) AS KolCount" _
                        & " ,SUM(JozCount) AS JozCount" _
                        & " ,( round(SUM(mon) / CASE WHEN dk = 1 THEN CASE WHEN sum(JozCount) = 0 THEN 1 ELSE sum(JozCount) END ELSE CASE WHEN sum(KolCount) = 0 THEN 1 ELSE sum(KolCount) END END, 2) ) AS Fe" _
                        & " ,SUM(DarsadDiscount) AS DarsadDiscount" _
                        & " ,SUM(DarsadMon) AS DarsadMon" _
                        & " ,SUM(Mon) AS Mon" _
                        & " ,MAX(NamKala) AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,MAX(NamAnbar) AS NamAnbar ", "") & " ,MAX(GroupKala) AS GroupKala" _
                        & " ,MAX(Vahed) AS Vahed" _
                        & " ,DK" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") & ",sum(MonSell) AS MonSell" _
                        & " FROM " _
                        & " (" _
                        & " SELECT KalaFactorSell.IdKala" _
                        & " ,KalaFactorSell.KolCount" _
                        & " ,KalaFactorSell.JozCount" _
                        & " ,DK" _
                        & " ,((fe)) AS fe" _
                        & " ,KalaFactorSell.DarsadDiscount" _
                        & " ,KalaFactorSell.DarsadMon" _
                        & " ,KalaFactorSell.Mon" _
                        & " ,KalaFactorSell.KalaDisc" _
                        & " ,Define_Kala.Nam AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala" _
                        & " ,Define_Vahed.Nam AS Vahed" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") & " ,KalaFactorSell.Mon AS MonSell" _
                        & " FROM ListFactorSell" _
                        & " INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id" _
                        & " WHERE ListFactorSell.IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount = 100" _
                        & " UNION ALL" _
                        & " SELECT KalaFactorSell.IdService AS IdKala" _
                        & " ,KalaFactorSell.KolCount" _
                        & " ,KalaFactorSell.JozCount" _
                        & " ,1 As DK" _
                        & " ,((fe)) AS fe" _
                        & " ,KalaFactorSell.DarsadDiscount" _
                        & " ,KalaFactorSell.DarsadMon" _
                        & " ,KalaFactorSell.Mon" _
                        & " ,KalaFactorSell.KalaDisc" _
                        & " ,Define_Service.Nam AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,NamAnbar = '' ", "") & " ,GroupKala = N'کالای خدماتی'" _
                        & " ,Vahed = N'خدمات'" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,0 AS idanbar ", "") & " ,0 AS MonSell" _
                        & " FROM ListFactorSell" _
                        & " INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor" _
                        & " INNER JOIN Define_Service ON KalaFactorSell.IdService = Define_Service.ID" _
                        & " WHERE ListFactorSell.IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount = 100" _
                        & " UNION ALL" _
                        & " SELECT IdKala" _
                        & " ,KolCount * (- 1)" _
                        & " ,JozCount * (- 1)" _
                        & " ,DK" _
                        & " ,( SELECT KalaFactorSell.Fe * (- 1)" _
                        & " FROM KalaFactorSell" _
                        & " WHERE IdKala = KalaFactorBackSell.IdKala" _
                        & " AND IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount = 100 ) AS fe" _
                        & " ,DarsadDiscount * (- 1) AS DarsadDiscount" _
                        & " ,DarsadMon * (- 1) AS DarsadMon" _
                        & " ,( SELECT KalaFactorSell.Fe * (- 1) * ( CASE WHEN dk = 1 THEN KalaFactorBackSell.JozCount ELSE KalaFactorBackSell.KolCount END )" _
                        & " FROM KalaFactorSell" _
                        & " WHERE IdKala = KalaFactorBackSell.IdKala" _
                        & " AND IdFactor = " & CLng(LFactor.Text) & " AND KalaFactorSell.DarsadDiscount = 100 ) AS Mon" _
                        & " ,0 AS KalaDisc" _
                        & " ,Define_Kala.Nam AS NamKala" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,Define_Anbar.nam AS NamAnbar ", "") & " ,Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala" _
                        & " ,Define_Vahed.Nam AS Vahed" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, " ,idanbar ", "") & " ,0 AS MonSell" _
                        & " FROM ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorBackSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorBackSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id" _
                        & " WHERE IdFacSell = " & CLng(LFactor.Text) & " AND KalaFactorBackSell.DarsadDiscount = 100" _
                        & " ) AS d" _
                        & " GROUP BY IdKala" _
                        & " ,DK" _
                        & " " & IIf(PublicFunction.EndFeWithAnbar, ",idanbar ", "") _
                        & ""
                End If

            ElseIf LState.Text = "4" Then
                ' Sale-return lines, in the same goods-plus-service union and flag split as the
                ' other states.
                If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                    ' This arm lists sale-return lines with Batch and both expiry columns. Neither
                    ' half selects IdAnbar, so SodOfLine's Cell helper gives Nothing for the store
                    ' it passes to the cost lookup. Service rows come from the same
                    ' KalaFactorBackSell table through IdService. The final ORDER BY places them
                    ' among the goods rows by line Id.
                    cmd = "SELECT  KalaFactorBackSell.ID,KalaFactorBackSell.IDkala,KalaFactorBackSell.KolCount, KalaFactorBackSell.JozCount," _
                        & " KalaFactorBackSell.Fe, KalaFactorBackSell.DarsadDiscount, KalaFactorBackSell.DarsadMon, KalaFactorBackSell.Mon,KalaFactorBackSell.KalaDisc" _
                        & ",KalaFactorBackSell.Batch,KalaFactorBackSell.ShamsiExp,KalaFactorBackSell.MiladiExp" _
                        & ",Define_Kala.Nam as NamKala, Define_Anbar.nam AS NamAnbar, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo as GroupKala" _
                        & ",Define_Vahed .Nam As Vahed" _
                        & " FROM  ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorBackSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorBackSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed  ON Define_Kala.IdVahed  = Define_Vahed .Id" _
                        & " WHERE ListFactorBackSell.IdFactor =" & CLng(LFactor.Text) _
                        & " UNION ALL" _
                        & " SELECT KalaFactorBackSell.Id,KalaFactorBackSell.IdService As IdKala,KalaFactorBackSell.KolCount, KalaFactorBackSell.JozCount," _
                        & " KalaFactorBackSell.Fe, KalaFactorBackSell.DarsadDiscount, KalaFactorBackSell.DarsadMon, KalaFactorBackSell.Mon,KalaFactorBackSell.KalaDisc" _
                        & ",KalaFactorBackSell.Batch,KalaFactorBackSell.ShamsiExp,KalaFactorBackSell.MiladiExp" _
                        & " , Define_Service.Nam as NamKala, NamAnbar='', GroupKala=N'کالای خدماتی',Vahed=N'خدمات'" _
                        & " FROM ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Service  ON KalaFactorBackSell.IdService  = Define_Service .ID " _
                        & " WHERE ListFactorBackSell.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorBackSell.ID"
                ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                    ' This is the same sale-return union with Batch but without the expiry dates,
                    ' and Batch follows KalaDisc in both halves. When ExpState is 0 and PartNumber
                    ' is 1, SodOfLine passes this Batch value to the cost lookup. A DBNull batch
                    ' is sent as an empty string.
                    cmd = "SELECT  KalaFactorBackSell.ID,KalaFactorBackSell.IDkala,KalaFactorBackSell.KolCount, KalaFactorBackSell.JozCount," _
                        & " KalaFactorBackSell.Fe, KalaFactorBackSell.DarsadDiscount, KalaFactorBackSell.DarsadMon, KalaFactorBackSell.Mon,KalaFactorBackSell.KalaDisc" _
                        & ",KalaFactorBackSell.Batch" _
                        & ",Define_Kala.Nam as NamKala, Define_Anbar.nam AS NamAnbar, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo as GroupKala" _
                        & ",Define_Vahed .Nam As Vahed" _
                        & " FROM  ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorBackSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorBackSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed  ON Define_Kala.IdVahed  = Define_Vahed .Id" _
                        & " WHERE ListFactorBackSell.IdFactor =" & CLng(LFactor.Text) _
                        & " UNION ALL" _
                        & " SELECT KalaFactorBackSell.Id,KalaFactorBackSell.IdService As IdKala,KalaFactorBackSell.KolCount, KalaFactorBackSell.JozCount," _
                        & " KalaFactorBackSell.Fe, KalaFactorBackSell.DarsadDiscount, KalaFactorBackSell.DarsadMon, KalaFactorBackSell.Mon,KalaFactorBackSell.KalaDisc" _
                        & ",KalaFactorBackSell.Batch" _
                        & ", Define_Service.Nam as NamKala, NamAnbar='', GroupKala=N'کالای خدماتی',Vahed=N'خدمات'" _
                        & " FROM ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Service  ON KalaFactorBackSell.IdService  = Define_Service .ID" _
                        & " WHERE ListFactorBackSell.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorBackSell.ID"
                Else
                    ' This arm selects sale-return lines with no batch or expiry columns. It is
                    ' also chosen when both flags are 1. In that case SodOfLine still takes its
                    ' batch path, and its Cell helper returns Nothing for the missing Batch
                    ' column.
                    cmd = "SELECT  KalaFactorBackSell.ID,KalaFactorBackSell.IDkala,KalaFactorBackSell.KolCount, KalaFactorBackSell.JozCount," _
                        & " KalaFactorBackSell.Fe, KalaFactorBackSell.DarsadDiscount, KalaFactorBackSell.DarsadMon, KalaFactorBackSell.Mon,KalaFactorBackSell.KalaDisc" _
                        & ",Define_Kala.Nam as NamKala, Define_Anbar.nam AS NamAnbar, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo as GroupKala" _
                        & ",Define_Vahed .Nam As Vahed" _
                        & " FROM  ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorBackSell.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorBackSell.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed  ON Define_Kala.IdVahed  = Define_Vahed .Id" _
                        & " WHERE ListFactorBackSell.IdFactor =" & CLng(LFactor.Text) _
                        & " UNION ALL" _
                        & " SELECT KalaFactorBackSell.Id,KalaFactorBackSell.IdService As IdKala,KalaFactorBackSell.KolCount, KalaFactorBackSell.JozCount," _
                        & " KalaFactorBackSell.Fe, KalaFactorBackSell.DarsadDiscount, KalaFactorBackSell.DarsadMon, KalaFactorBackSell.Mon,KalaFactorBackSell.KalaDisc" _
                        & ", Define_Service.Nam as NamKala, NamAnbar='', GroupKala=N'کالای خدماتی',Vahed=N'خدمات'" _
                        & " FROM ListFactorBackSell" _
                        & " INNER JOIN KalaFactorBackSell ON ListFactorBackSell.IdFactor = KalaFactorBackSell.IdFactor" _
                        & " INNER JOIN Define_Service  ON KalaFactorBackSell.IdService  = Define_Service .ID" _
                        & " WHERE ListFactorBackSell.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorBackSell.ID"
                End If

            ElseIf LState.Text = "6" Then 'damage
                ' Damage lines are goods only, with no service half. DarsadDiscount and DarsadMon
                ' come back as 0, so these rows carry the same discount columns as the other
                ' states.
                If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                    ' This arm lists damage lines with Batch and the expiry dates. DarsadDiscount
                    ' is always 0 here, so SodOfLine never takes its full-discount path and profit
                    ' is always Fe minus unit cost. The store is joined only for its name; no
                    ' IdAnbar column is selected, so the cost lookup gets Nothing for the store.
                    cmd = "SELECT  KalaFactorDamage.Id,KalaFactorDamage.IdKala,KalaFactorDamage.KolCount, KalaFactorDamage.JozCount" _
                        & ", KalaFactorDamage.Fe, DarsadDiscount=0,DarsadMon=0" _
                        & ", KalaFactorDamage.Mon,KalaFactorDamage.KalaDisc" _
                        & ",KalaFactorDamage.Batch" _
                        & ",KalaFactorDamage.ShamsiExp,KalaFactorDamage.MiladiExp" _
                        & ",Define_Kala.Nam as NamKala, Define_Anbar.nam AS NamAnbar, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo as GroupKala" _
                        & ",Define_Vahed .Nam As Vahed" _
                        & " FROM  ListFactorDamage" _
                        & " INNER JOIN KalaFactorDamage ON ListFactorDamage.IdFactor = KalaFactorDamage.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorDamage.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorDamage.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed  ON Define_Kala.IdVahed  = Define_Vahed .Id" _
                        & " WHERE ListFactorDamage.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorDamage.Id"
                ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                    ' This arm lists damage lines with Batch only. The three damage queries share
                    ' one column list apart from Batch and the expiry dates. None of them adds a
                    ' service half, so a damage line appears only if it joins to an item, a store,
                    ' both group levels and a unit.
                    cmd = "SELECT  KalaFactorDamage.Id,KalaFactorDamage.IdKala,KalaFactorDamage.KolCount, KalaFactorDamage.JozCount" _
                        & ", KalaFactorDamage.Fe, DarsadDiscount=0,DarsadMon=0" _
                        & ", KalaFactorDamage.Mon,KalaFactorDamage.KalaDisc" _
                        & ",KalaFactorDamage.Batch" _
                        & ",Define_Kala.Nam as NamKala, Define_Anbar.nam AS NamAnbar, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo as GroupKala" _
                        & ",Define_Vahed .Nam As Vahed" _
                        & " FROM  ListFactorDamage" _
                        & " INNER JOIN KalaFactorDamage ON ListFactorDamage.IdFactor = KalaFactorDamage.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorDamage.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorDamage.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed  ON Define_Kala.IdVahed  = Define_Vahed .Id" _
                        & " WHERE ListFactorDamage.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorDamage.Id"

                Else
                    ' This arm lists damage lines with neither batch nor expiry columns. It is
                    ' chosen for every flag pair except the two handled above, including both
                    ' flags 1 and both flags 0.
                    cmd = "SELECT  KalaFactorDamage.Id,KalaFactorDamage.IdKala,KalaFactorDamage.KolCount, KalaFactorDamage.JozCount" _
                        & ", KalaFactorDamage.Fe, DarsadDiscount=0,DarsadMon=0" _
                        & ", KalaFactorDamage.Mon,KalaFactorDamage.KalaDisc" _
                        & ",Define_Kala.Nam as NamKala, Define_Anbar.nam AS NamAnbar, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo as GroupKala" _
                        & ",Define_Vahed .Nam As Vahed" _
                        & " FROM  ListFactorDamage" _
                        & " INNER JOIN KalaFactorDamage ON ListFactorDamage.IdFactor = KalaFactorDamage.IdFactor" _
                        & " INNER JOIN Define_Kala ON KalaFactorDamage.IdKala = Define_Kala.Id" _
                        & " INNER JOIN Define_Anbar ON KalaFactorDamage.IdAnbar = Define_Anbar.ID" _
                        & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" _
                        & " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id" _
                        & " AND Define_OneGroup.Id = Define_TwoGroup.IdOne" _
                        & " INNER JOIN Define_Vahed  ON Define_Kala.IdVahed  = Define_Vahed .Id" _
                        & " WHERE ListFactorDamage.IdFactor =" & CLng(LFactor.Text) _
                        & " ORDER BY KalaFactorDamage.Id"
                End If
            ElseIf LState.Text = "8" Then
                '''''''''''''''''''''''''''''''service
                cmd = "SELECT KalaFactorService.Id,KalaFactorService.IdService As Idkala,KalaFactorService.KolCount" _
                    & ", JozCount=0," _
                    & " KalaFactorService.Fe, KalaFactorService.DarsadDiscount, KalaFactorService.DarsadMon, KalaFactorService.Mon,KalaFactorService.KalaDisc" _
                    & ", Define_Service.Nam as NamKala, NamAnbar='', GroupKala=N'کالای خدماتی',Vahed=N'خدمات'" _
                    & " FROM ListFactorService" _
                    & " INNER JOIN KalaFactorService ON ListFactorService.IdFactor = KalaFactorService.IdFactor" _
                    & " INNER JOIN Define_Service  ON KalaFactorService.IdService  = Define_Service .ID" _
                    & " WHERE ListFactorService.IdFactor =" & CLng(LFactor.Text) _
                    & " ORDER BY KalaFactorService.Id"
            End If




            ' Each call builds a new DataSet, and the grid is rebound to its table below. The
            ' previous invoice's rows and computed columns are dropped, not merged with the new
            ' ones.
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            ds.Clear()
            If Not da Is Nothing Then
                da.Dispose()
            End If
            ' This constructor takes the SQL text and the connection string DataSource, so the
            ' adapter creates its own SqlConnection. Fill opens that connection and closes it
            ' again, so no connection stays open after the call.
            da = New SqlDataAdapter(cmd, DataSource)
            ' Fill puts the single result set in ds.Tables(0), which all later code reads. An
            ' invoice with no matching lines gives an empty table, the loop does not run, and
            ' CalculateMon still runs.
            da.Fill(ds)

            ' The four result columns are added after Fill and before binding, as Double so the
            ' comparisons and rounding below work on numbers. They hold DBNull until the loop
            ' fills each row.
            ds.Tables(0).Columns.Add("Sodkala", Type.GetType("System.Double"))

            ' SodOfLine writes EndMon, DarsadSodBuy, DarsadSodSell and Sodkala by name through
            ' Row.Item, not through its Cell helper. Renaming or removing any of these four
            ' columns here makes the write fail for every row.
            ds.Tables(0).Columns.Add("EndMon", Type.GetType("System.Double"))
            ds.Tables(0).Columns.Add("DarsadSodBuy", Type.GetType("System.Double"))
            ds.Tables(0).Columns.Add("DarsadSodSell", Type.GetType("System.Double"))

            ' With AutoGenerateColumns off, the grid shows only its designer columns; the loop
            ' fills the bound table's rows, and the grid shows the values as they are set.
            DGV1.AutoGenerateColumns = False
            ' The loop below indexes ds.Tables(0).Rows directly, not the grid's rows. Sorting or
            ' filtering the grid's view therefore does not change which row each pass fills.
            DGV1.DataSource = ds.Tables(0)

            ' One pass per table row, each making one cost lookup at the invoice's date and number.
            For r4 As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' SodOfLine is Shared and writes only into the row it receives. It gets
                ' TxtDate.ThisText as the date and LFactor.Text as text, not the CLng value used
                ' in the SQL. In the grouped sale query each row is a whole item, so the lookup
                ' runs once per item, using its netted quantity.
                SodOfLine(ds.Tables(0).Rows(r4), TxtDate.ThisText, LFactor.Text)
            Next
            ' Called once, after every row has its four computed values.
            CalculateMon()


        Catch ex As Exception
            ' Failures in building the query, in the fill or in the loop all end up here with
            ' message and stack trace. If the loop was reached, the grid is already bound, so rows
            ' from the failing one on keep empty computed columns and CalculateMon is not called.
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "ShowFactor", "ShowKalaFactor")
        End Try

    End Sub

    ''' <summary>
    ''' Fills one invoice line's Sodkala, EndMon, DarsadSodBuy and DarsadSodSell (columns the row's
    ''' table must have) from its IdKala, KolCount, JozCount, Fe, DarsadDiscount, Batch, IdAnbar and
    ''' MonSell, with the unit cost of the goods sold on invoice IdFactor up to D_date.
    ''' ShowKalafactor calls it for each line of its invoice and AllKalaSod for each listed sale line.
    ''' </summary>
    Friend Shared Sub SodOfLine(ByVal Row As DataRow, ByVal D_date As Object, ByVal IdFactor As Object)
        ' A column the row's table lacks reads as Nothing, as an unbound grid cell does.
        Dim Cell = Function(Name As String) If(Row.Table.Columns.Contains(Name), Row(Name), Nothing)
        ' CostKala always takes whatever the lookup returns. If that is 0, EndMon is 0 too.
        ' Example: a row with Fe 500, JozCount 0 and KolCount 2 gets Sodkala (500 − 0) × 2 = 1000
        ' and DarsadSodBuy 100.
        Dim CostKala As Double = 0
        ' This test is the same Or on the two global flags as the IIf inside the first call, so in
        ' this arm the batch argument is always the row's Batch. The two calls differ only in that
        ' argument; the empty string, the two True values, "1" and 0 are the same in both.
        ' Example: JozCount 0 with KolCount 4 sends 4 and "KOL", and JozCount 6 sends 6 and "JOZ".
        ' A negative JozCount also falls back to KolCount and "KOL".
        If PublicFunction.ExpState = 1 Or PublicFunction.PartNumber = 1 Then
            ' The cost lookup gets the item, the quantity and its unit word ("JOZ" when
            ' JozCount is above zero, else "KOL"), the date D_date, the invoice
            ' number and the store. When either flag is 1 the row's batch goes along as
            ' well, with a DBNull batch sent as an empty string.
            CostKala = GetCostKalaWithDiscountForSodkala(Cell("IdKala"), CDbl(IIf(Cell("JozCount") <= 0, Cell("KolCount"), Cell("JozCount"))), CStr(IIf(Cell("JozCount") <= 0, "KOL", "JOZ")), "", D_date, True, True, CStr(IIf(PublicFunction.ExpState = 1 Or PublicFunction.PartNumber = 1, IIf(Cell("Batch") Is DBNull.Value, "", Cell("Batch")), "")), IdFactor, "1", 0, Cell("IdAnbar"))
        Else
            ' With neither flag set the batch argument is always an empty string.
            CostKala = GetCostKalaWithDiscountForSodkala(Cell("IdKala"), CDbl(IIf(Cell("JozCount") <= 0, Cell("KolCount"), Cell("JozCount"))), CStr(IIf(Cell("JozCount") <= 0, "KOL", "JOZ")), "", D_date, True, True, "", IdFactor, "1", 0, Cell("IdAnbar"))
        End If
        ' Profit for the row is (sale price − unit cost) × quantity. The quantity is
        ' JozCount when it is above zero and KolCount otherwise, the same choice that
        ' picked the unit word for the cost lookup. A row whose DarsadDiscount is 100 is
        ' priced at 0, so its profit is minus its full cost. Example: Fe 1200, cost 1000
        ' and JozCount 3 give 600; at 100 percent discount the same row gives −3000.
        Row.Item("Sodkala") = ((IIf(Cell("DarsadDiscount") = 100, 0, Cell("Fe"))) - CostKala) * (If(Cell("JozCount") <= 0, Cell("KolCount"), Cell("JozCount")))

        ' Total cost is the unit cost times the same quantity used for profit, e.g. 1000 ×
        ' 3 = 3000.
        Row.Item("EndMon") = CostKala * (If(Cell("JozCount") <= 0, Cell("KolCount"), Cell("JozCount")))
        ' Percent profit over cost is Sodkala × 100 / EndMon, rounded to 2 places. Zero
        ' profit shows 0, and a nonzero profit over zero cost shows 100 instead of a
        ' division by zero. Example: 600 over 3000 gives 20. IIf evaluates every arm, so
        ' the division still runs when EndMon is 0. With Double values that yields
        ' Infinity or NaN instead of throwing, and the result is discarded.
        Row.Item("DarsadSodBuy") = IIf(Row.Item("Sodkala") = 0, 0, IIf(Row.Item("EndMon") = 0, 100, Math.Round(((Row.Item("Sodkala") * 100) / Row.Item("EndMon")), 2)))
        ' Percent profit over sale amount uses the same 0 and 100 rules but divides by
        ' MonSell. Any row whose MonSell is 0, such as a service row in the sale queries,
        ' shows 100 whenever it has a profit. Example: profit 600 on MonSell 3600 gives
        ' 16.67.
        Row.Item("DarsadSodSell") = IIf(Row.Item("Sodkala") = 0, 0, IIf(Row.Item("MonSell") = 0, 100, Math.Round(((Row.Item("Sodkala") * 100) / Row.Item("MonSell")), 2)))
    End Sub
End Class
