' Builds one SQL query that lists the stock movements of a single item batch by batch, runs it,
' and loads the result into the form's shared DataTable dt for display in the DGV grid. The
' movements come from the KalaFactorBuy, KalaFactorBackBuy, KalaFactorSell, KalaFactorBackSell and
' KalaFactorDamage tables and from Define_PrimaryKala. When ChkAnbar is checked, both sides of
' Tranlate_Anbar transfers are added too. Each row carries a Pre code that decides whether it
' counts as input or output, and a total row per batch gives the remaining quantity. The form's
' check boxes and the PublicFunction flags decide which filters, joins and columns go into the
' text. ConectionBank is opened on demand and closed again on both success and failure.
Imports System.Data.SqlClient

Partial Public Class Kardex_Kala_Exp
    Inherits Form

    Private Sub SetMoein(id As Long, Part As String, PartPrim As String, Anbar As String)
        Try
            Dim Sel As String = ""
            Dim Time As String = ""
            Dim PartKala As String = ""
            ' Time is appended to the WHERE of every branch, comparing D_date with the parameters
            ' @AzDate and @TaDate. If ChkTime is checked but neither date box is checked, no case
            ' matches, Time stays empty, and no date limit applies.
            If ChkTime.Checked = True Then
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    Time = " AND (D_date>=@AzDate AND D_date<=@TaDate)"
                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                    Time = " AND (D_date>=@AzDate)"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    Time = " AND (D_date<=@TaDate)"
                End If
            Else
                Time = " "
            End If

            Dim preTranInput As String
            Dim preTranOutput As String
            ' Both code pairs land in the same input/output lists further down, so the totals are
            ' the same either way; only the ORDER BY on Pre changes. With the box checked, within
            ' one batch and date a transfer-in (2.5) sorts between KalaFactorBackBuy rows (2) and
            ' KalaFactorSell rows (3), and a transfer-out (3.5) sorts between sells (3) and
            ' back-sells (4). Unchecked, transfer-outs (-1) come before every other row of that
            ' date and transfer-ins (7) come after them.
            If ChBoxBaseOnTransfer.Checked = True Then
                preTranInput = "2.5"
                preTranOutput = "3.5"
            Else
                preTranInput = "7"
                preTranOutput = "-1"
            End If
            ' PartKala reaches only the KalaFactor* branches; the Define_PrimaryKala and
            ' Tranlate_Anbar branches take PartPrim whatever ChkPart says.
            If ChkPart.Checked = True Then
                PartKala = Part
            Else
                PartKala = " "
            End If

            Dim PartAnbar As String = ""
            Dim PartAnbarTran As String = ""
            ' The transfer branches never receive Anbar. Instead, the input side keeps only rows
            ' whose IdTwoAnbar equals @IdAnbar, and the output side only rows whose IdoneAnbar
            ' does. With Anbar empty, both sides of each transfer are listed, so a move of 5 adds
            ' 5 in and 5 out and leaves the item's balance unchanged.
            If Not Anbar = "" Then
                PartAnbar = " And IdoneAnbar = @IdAnbar"
                PartAnbarTran = " And IdTwoAnbar = @IdAnbar"
            End If

            ' The text has two halves joined by UNION ALL and wrapped as dd: a total half (idd 1,
            ' Pre 6) with one row per batch, and a detail half (idd 0) with one row per movement.
            ' Column names come from this half, so the detail half must keep the same positions,
            ' with miladi before Shamsi. When @Dk is 1, the remaining kol is derived from joz: 30
            ' joz in, 6 out and @Dk_Joz 12 give jozmandeh 24 and kolmandeh 2. Otherwise it is
            ' InKol minus OutKol. If define_kala has no row for the id, @Dk is NULL and the kol
            ' formula applies.
            Sel &= "DECLARE @Idkala AS BIGINT = " & id &
                " DECLARE @Dk AS INT = ( SELECT dk FROM define_kala WHERE id = @Idkala )" &
                " DECLARE @Dk_Joz AS INT = ( SELECT Dk_Joz FROM define_kala WHERE id = @Idkala )" &
                " SELECT dd.* ,SumKolBach = kolmandeh ,JozBatch = jozmandeh" &
                " FROM ( SELECT idd = 1 ,pre = 6 ,fe = [dbo].[GetCostChargeExp](@Idkala, round(CASE WHEN @Dk = 1 THEN round((sum(InJoz) - sum(Outjoz)) / @Dk_Joz, 3) ELSE (sum(InKol) - sum(OutKol)) END, 3), ( CASE WHEN @DK = 1 THEN 'joz' ELSE 'kol' END ), '', '', 'True', 0, Batch, 'True', 0)" &
                " ,abs(sum(darsadmon)) AS darsadmon ,max(iduser) AS iduser ,max(IdAnbar) AS idanbar ,'' AS D_date ,N'جمع " & PublicFunction.StrLabelBatchNam &
                " ' + isnull(Batch, '') AS Disc ,sum(InKol) inkol ,SUM(InJoz) AS injoz ,sum(OutKol) AS outkol ,sum(OutJoz) AS outjoz" &
                " ,kolmandeh = round(CASE WHEN @Dk = 1 THEN round((sum(InJoz) - sum(Outjoz)) / @Dk_Joz, 3) ELSE (sum(InKol) - sum(OutKol)) END, 3) ,jozmandeh = round((sum(InJoz) - sum(Outjoz)), 3) ,isnull(Batch, '') AS Batch " &
                If(PublicFunction.ExpState = 1, " ,isnull(miladi, '') AS miladi ,isnull(Shamsi, '') AS Shamsi ", " ,'' AS miladi ,'' AS shamsi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                " ,IdFactor = 0 ,TransId = 0 "
            ' For the totals, Pre 0, 1, 4 and the transfer-in code count as input, and 2, 3, 5 and
            ' the transfer-out code count as output. Kol is rounded to 2 places; Joz is left
            ' unrounded. DarsadMon keeps its sign for Pre 0, 1 and 4 and is negated for the other
            ' codes, and the total row shows the absolute value of the sum. Batch uses a
            ' case-sensitive collation, so "a1" and "A1" are grouped apart. KalaFactorBuy rows are
            ' Pre 1 and count only when ListFactorBuy.Stat = 0.
            Sel &=
                "FROM ( ( SELECT Pre ,Fe ,DarsadMon = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 THEN DarsadMon ELSE - 1 * DarsadMon END ,IdUser ,IdAnbar ,D_date = '' ,Disc = ''" &
                " ,InKol = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 2.5 OR Pre = 7 THEN ROUND(Kol, 2) ELSE 0 END ,InJoz = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 2.5 OR Pre = 7 THEN Joz ELSE 0 END" &
                " ,OutKol = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 3.5 OR Pre = - 1 THEN ROUND(Kol, 2) ELSE 0 END ,OutJoz = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 3.5 OR Pre = - 1 THEN Joz ELSE 0 END" &
                " ,KolMandeh = 0 ,JozMandeh = 0 ,isnull(Batch COLLATE Latin1_General_CS_AS, '') AS Batch " &
                If(PublicFunction.ExpState = 1, " ,isnull(Shamsi, '') AS Shamsi ,isnull(miladi, '') AS miladi ", " ,NULL AS shamsi ,NULL AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,Idfactor ,isnull(TransId, 0) AS TransId" &
                " FROM ( SELECT Pre = 1 ,KalaFactorBuy.Fe ,DarsadMon ,ListFactorBuy.IdUser ,KalaFactorBuy.IdAnbar ,KalaFactorBuy.KolCount AS Kol ,KalaFactorBuy.JozCount AS Joz ,isnull(KalaFactorBuy.batch, '') AS batch ,ListFactorBuy.D_date ,Define_People.Nam + '' AS Disc " &
                If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,KalaFactorBuy.Idfactor ,TransId = 0" &
                " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorBuy.IdFactor AND Define_SerialBatch.idkala = KalaFactorBuy.idkala AND Define_SerialBatch.BatchNumber = KalaFactorBuy.Batch ", "") &
                " WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 ) AND (ListFactorBuy.Stat = 0) AND (KalaFactorBuy.IdKala = @Idkala) " & Time & PartKala & " " & Anbar
            ' KalaFactorBackBuy rows are Pre 2, count as output, and have no Stat filter. When
            ' SecondaryBatchState = 1, each KalaFactor* branch inner-joins Define_SerialBatch on
            ' IdFactor, item and batch. A line without a matching record is then left out, and a
            ' line with several matching records is counted once per record.
            Sel &=
                " UNION ALL SELECT Pre = 2 ,KalaFactorBackBuy.Fe ,DarsadMon ,ListFactorBackBuy.IdUser ,KalaFactorBackBuy.IdAnbar ,KalaFactorBackBuy.KolCount AS Kol ,KalaFactorBackBuy.JozCount AS Joz ,isnull(KalaFactorBackBuy.batch, '') AS batch ,'' ,Define_People.Nam + '' AS Disc " &
                If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,KalaFactorBackBuy.Idfactor ,TransId = 0" &
                " FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackBuy.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorBackBuy.IdFactor AND Define_SerialBatch.idkala = KalaFactorBackBuy.idkala AND Define_SerialBatch.BatchNumber = KalaFactorBackBuy.Batch ", "") &
                " WHERE ( KalaFactorBackBuy.Activ = 1 AND ListFactorBackBuy.Activ = 1 ) AND (KalaFactorBackBuy.IdKala = @Idkala) " & Time & PartKala & " " & Anbar
            ' KalaFactorSell rows are Pre 3 and count as output. Only rows whose
            ' ListFactorSell.Stat = 3 are included, while KalaFactorBuy rows need Stat = 0.
            Sel &=
                " UNION ALL SELECT Pre = 3 ,KalaFactorSell.Fe ,DarsadMon ,ListFactorSell.IdUser ,KalaFactorSell.IdAnbar ,KalaFactorSell.KolCount AS Kol ,KalaFactorSell.JozCount AS Joz ,isnull(KalaFactorSell.batch, '') AS batch ,'' ,Define_People.Nam + '' AS Disc " &
                If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,KalaFactorSell.Idfactor ,TransId = 0" &
                " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorSell.IdFactor AND Define_SerialBatch.idkala = KalaFactorSell.idkala AND Define_SerialBatch.BatchNumber = KalaFactorSell.Batch ", "") &
                " WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 ) AND (ListFactorSell.Stat = 3) AND (KalaFactorSell.IdKala = @Idkala) " & Time & PartKala & " " & Anbar

            ' KalaFactorBackSell rows are Pre 4, count as input, and have no Stat filter; their
            ' DarsadMon keeps its sign, as for KalaFactorBuy rows.
            Sel &=
                " UNION ALL SELECT Pre = 4 ,KalaFactorBackSell.Fe ,DarsadMon ,ListFactorBackSell.IdUser ,KalaFactorBackSell.IdAnbar ,KalaFactorBackSell.KolCount AS Kol ,KalaFactorBackSell.JozCount AS Joz ,isnull(KalaFactorBackSell.batch, '') AS batch ,ListFactorBackSell.D_date ,Define_People.Nam + '' AS Disc " &
                If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,KalaFactorBackSell.Idfactor ,TransId = 0" &
                " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorBackSell.IdFactor AND Define_SerialBatch.idkala = KalaFactorBackSell.idkala AND Define_SerialBatch.BatchNumber = KalaFactorBackSell.Batch ", "") &
                " WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND (KalaFactorBackSell.IdKala = @Idkala) " & Time & PartKala & " " & Anbar
            ' KalaFactorDamage rows are Pre 5 and count as output. With no Define_People join,
            ' Disc is empty and DarsadMon is fixed at 0.
            Sel &=
                " UNION ALL SELECT Pre = 5 ,KalaFactorDamage.Fe ,DarsadMon = 0 ,ListFactorDamage.IdUser ,KalaFactorDamage.IdAnbar ,KalaFactorDamage.KolCount AS Kol ,KalaFactorDamage.JozCount AS Joz ,isnull(KalaFactorDamage.batch, '') AS batch ,ListFactorDamage.D_date ,'' AS Disc " &
                If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,KalaFactorDamage.Idfactor ,TransId = 0" &
                " FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorDamage.IdFactor AND Define_SerialBatch.idkala = KalaFactorDamage.idkala AND Define_SerialBatch.BatchNumber = KalaFactorDamage.Batch ", "") &
                " WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND (KalaFactorDamage.IdKala = @Idkala) " & Time & PartKala & " " & Anbar
            ' Define_PrimaryKala rows are Pre 0 and count as input. With ChkAnbar checked, each
            ' Tranlate_Anbar row gives an input row under IdTwoAnbar and an output row under
            ' IdoneAnbar, identified by idsanad, or by Id when idsanad is NULL. Unchecked, both
            ' branches become a blank. Totals are grouped by Batch, and also by Shamsi and miladi
            ' when ExpState = 1, so each expiry gets its own total. The detail half repeats the
            ' branches with Disc labels. The ORDER BY puts each batch's detail rows (idd 0) before
            ' its total (idd 1), then sorts by D_date, Pre and IdFactor, with the expiry columns
            ' first when ExpState = 1.
            Sel &=
                " UNION ALL SELECT Pre = 0 ,Fe ,DarsadMon = 0 ,Iduser ,IdAnbar ,Count_Kol AS Kol ,Count_Joz AS Joz ,isnull(batch, '') AS batch ,D_date ,Disc = '' " &
                If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                " ,Define_PrimaryKala.Id AS Idfactor ,TransId = 0" &
                " FROM Define_PrimaryKala WHERE IdKala = " & id & Time & " " & PartPrim & " " & Anbar & " " &
                If(ChkAnbar.Checked = True, " UNION ALL SELECT Pre = " & preTranInput &
                    " ,Fe ,DarsadMon = 0 ,Iduser ,IdTwoAnbar ,Kol ,Joz ,isnull(batch, '') AS Batch ,D_date ,Disc = '' " &
                    If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                    If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                    " ,( CASE WHEN idsanad IS NULL THEN Tranlate_Anbar.Id ELSE Tranlate_Anbar.idsanad END ) AS Id ,Tranlate_Anbar.TransId" &
                    " FROM Tranlate_Anbar WHERE IdKala = " & id & Time & " " & PartPrim & " " & PartAnbarTran &
                    " UNION ALL SELECT Pre = " & preTranOutput &
                    " ,Fe ,DarsadMon = 0 ,Iduser ,IdoneAnbar ,Kol ,Joz ,isnull(batch, '') AS Batch ,D_date ,Disc = '' " &
                    If(PublicFunction.ExpState = 1, " ,isnull(shamsiexp, '') AS Shamsi ,isnull(miladiexp, '') AS miladi ", " ,'' AS shamsi ,'' AS miladi ") & " " &
                    If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                    " ,( CASE WHEN idsanad IS NULL THEN Tranlate_Anbar.Id ELSE Tranlate_Anbar.idsanad END ) AS Id ,Tranlate_Anbar.TransId" &
                    " FROM Tranlate_Anbar WHERE IdKala = " & id & Time & " " & PartPrim & " " & PartAnbar & " " & " ", " ") &
                " ) AS AllKala ) ) AS d GROUP BY Batch COLLATE Latin1_General_CS_AS " & If(PublicFunction.ExpState = 1, " ,Shamsi ,miladi ", "") &
                " UNION ALL SELECT idd = 0 ,Pre ,Fe ,DarsadMon ,IdUser ,IdAnbar ,D_date ,Disc" &
                " ,InKol = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 2.5 OR Pre = 7 THEN ROUND(Kol, 2) ELSE 0 END ,InJoz = CASE WHEN Pre = 0 OR Pre = 1 OR Pre = 4 OR Pre = 2.5 OR Pre = 7 THEN Joz ELSE 0 END" &
                " ,OutKol = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 3.5 OR Pre = - 1 THEN ROUND(Kol, 2) ELSE 0 END ,OutJoz = CASE WHEN Pre = 2 OR Pre = 3 OR Pre = 5 OR Pre = 3.5 OR Pre = - 1 THEN Joz ELSE 0 END" &
                " ,KolMandeh = 0 ,JozMandeh = 0 ,isnull(Batch, '') AS Batch ,isnull(MiladiExp, '') AS MiladiExp ,isnull(ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,IdSanad AS idfactor ,isnull(TransId, 0) AS TransId" &
                " FROM ( SELECT Pre = 1 ,KalaFactorBuy.Fe ,DarsadMon ,ListFactorBuy.IdUser ,KalaFactorBuy.IdAnbar ,KalaFactorBuy.KolCount AS Kol ,KalaFactorBuy.JozCount AS Joz ,isnull(KalaFactorBuy.batch, '') AS batch ,isnull(KalaFactorBuy.MiladiExp, '') AS MiladiExp ,isnull(KalaFactorBuy.ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,ListFactorBuy.D_date ,Define_People.Nam + N' -- فاکتور خرید ' + CAST(ListFactorBuy.IdFactor AS NVARCHAR(max)) AS Disc ,KalaFactorBuy.IdFactor AS IdSanad ,TransId = 0" &
                " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBuy.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorBuy.IdFactor AND Define_SerialBatch.idkala = KalaFactorBuy.idkala AND Define_SerialBatch.BatchNumber = KalaFactorBuy.Batch ", "") &
                " WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 ) AND (ListFactorBuy.Stat = 0) AND (KalaFactorBuy.IdKala = @Idkala) " & Time & PartKala & " " & Anbar &
                " UNION ALL SELECT Pre = 2 ,KalaFactorBackBuy.Fe ,DarsadMon ,ListFactorBackBuy.IdUser ,KalaFactorBackBuy.IdAnbar ,KalaFactorBackBuy.KolCount AS Kol ,KalaFactorBackBuy.JozCount AS Joz ,isnull(KalaFactorBackBuy.batch, '') AS batch ,isnull(KalaFactorBackBuy.MiladiExp, '') AS MiladiExp ,isnull(KalaFactorBackBuy.ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,ListFactorBackBuy.D_date ,Define_People.Nam + N' -- ف.برگشت از خرید ' + CAST(ListFactorBackBuy.IdFactor AS NVARCHAR(max)) AS Disc ,KalaFactorBackBuy.IdFactor AS IdSanad ,TransId = 0" &
                " FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorBackBuy.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorBackBuy.IdFactor AND Define_SerialBatch.idkala = KalaFactorBackBuy.idkala AND Define_SerialBatch.BatchNumber = KalaFactorBackBuy.Batch ", "") &
                " WHERE ( KalaFactorBackBuy.Activ = 1 AND ListFactorBackBuy.Activ = 1 ) AND (KalaFactorBackBuy.IdKala = @Idkala) " & Time & PartKala & " " & Anbar &
                " UNION ALL SELECT Pre = 3 ,KalaFactorSell.Fe ,DarsadMon ,ListFactorSell.IdUser ,KalaFactorSell.IdAnbar ,KalaFactorSell.KolCount AS Kol ,KalaFactorSell.JozCount AS Joz ,isnull(KalaFactorSell.batch, '') AS batch ,isnull(KalaFactorSell.MiladiExp, '') AS MiladiExp ,isnull(KalaFactorSell.ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,ListFactorSell.D_date ,Define_People.Nam + N' -- فاکتور فروش ' + CAST(ListFactorSell.IdFactor AS NVARCHAR(max)) AS Disc ,KalaFactorSell.IdFactor AS IdSanad ,TransId = 0" &
                " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor INNER JOIN Define_People ON Define_People.ID = ListFactorSell.IdName " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorSell.IdFactor AND Define_SerialBatch.idkala = KalaFactorSell.idkala AND Define_SerialBatch.BatchNumber = KalaFactorSell.Batch ", "") &
                " WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 ) AND (ListFactorSell.Stat = 3) AND (KalaFactorSell.IdKala = @Idkala) " & Time & PartKala & " " & Anbar &
                " UNION ALL SELECT Pre = 4 ,KalaFactorBackSell.Fe ,DarsadMon ,ListFactorBackSell.IdUser ,KalaFactorBackSell.IdAnbar ,KalaFactorBackSell.KolCount AS Kol ,KalaFactorBackSell.JozCount AS Joz ,isnull(KalaFactorBackSell.batch, '') AS batch ,isnull(KalaFactorBackSell.MiladiExp, '') AS MiladiExp ,isnull(KalaFactorBackSell.ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,ListFactorBackSell.D_date ,Define_People.Nam + N' -- ف.برگشت از فروش ' + CAST(ListFactorBackSell.IdFactor AS NVARCHAR(max)) AS Disc ,KalaFactorBackSell.IdFactor AS IdSanad ,TransId = 0" &
                " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorBackSell.IdFactor AND Define_SerialBatch.idkala = KalaFactorBackSell.idkala AND Define_SerialBatch.BatchNumber = KalaFactorBackSell.Batch ", "") &
                " INNER JOIN Define_People ON Define_People.ID = ListFactorBackSell.IdName WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND (KalaFactorBackSell.IdKala = @Idkala) " & Time & PartKala & " " & Anbar &
                " UNION ALL SELECT Pre = 5 ,KalaFactorDamage.Fe ,DarsadMon = 0 ,ListFactorDamage.IdUser ,KalaFactorDamage.IdAnbar ,KalaFactorDamage.KolCount AS Kol ,KalaFactorDamage.JozCount AS Joz ,isnull(KalaFactorDamage.batch, '') AS batch ,isnull(KalaFactorDamage.MiladiExp, '') AS MiladiExp ,isnull(KalaFactorDamage.ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,SerialNumber ", "") &
                " ,ListFactorDamage.D_date ,N' فاکتور ضایعات ' + CAST(ListFactorDamage.IdFactor AS NVARCHAR(max)) AS Disc ,KalaFactorDamage.IdFactor AS IdSanad ,TransId = 0" &
                " FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " &
                If(PublicFunction.SecondaryBatchState = 1, " INNER JOIN Define_SerialBatch ON Define_SerialBatch.IdFactor = ListFactorDamage.IdFactor AND Define_SerialBatch.idkala = KalaFactorDamage.idkala AND Define_SerialBatch.BatchNumber = KalaFactorDamage.Batch ", "") &
                " WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND (KalaFactorDamage.IdKala = @Idkala) " & Time & PartKala & " " & Anbar &
                " UNION ALL SELECT Pre = 0 ,Fe ,DarsadMon = 0 ,Iduser ,IdAnbar ,Count_Kol AS Kol ,Count_Joz AS Joz ,isnull(batch, '') AS Batch ,isnull(MiladiExp, '') AS MiladiExp ,isnull(ShamsiExp, '') AS ShamsiExp " &
                If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                " ,D_date ,Disc = N'موجودی اول دوره' ,id AS IdSanad ,TransId = 0" &
                " FROM Define_PrimaryKala WHERE IdKala = " & id & Time & " " & PartPrim & " " & Anbar & " " &
                If(ChkAnbar.Checked = True, " UNION ALL SELECT Pre = " & preTranInput &
                    " ,Fe ,DarsadMon = 0 ,Iduser ,IdTwoAnbar ,Kol ,Joz ,isnull(batch, '') AS batch ,isnull(MiladiExp, '') AS MiladiExp ,isnull(ShamsiExp, '') AS ShamsiExp " &
                    If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                    " ,D_date ,Disc = N'انتقالات انبار بابت سند' + Cast(( CASE WHEN idsanad IS NULL THEN Tranlate_Anbar.Id ELSE Tranlate_Anbar.idsanad END ) AS NVARCHAR(max)) + N' از ' + ( SELECT nam FROM Define_Anbar WHERE ID = IdOneAnbar ) + N' به ' + ( SELECT nam FROM Define_Anbar WHERE ID = IdTwoAnbar )" &
                    " ,( CASE WHEN idsanad IS NULL THEN Tranlate_Anbar.Id ELSE Tranlate_Anbar.idsanad END ) AS Id ,Tranlate_Anbar.TransId" &
                    " FROM Tranlate_Anbar WHERE IdKala = " & id & Time & " " & PartPrim & " " & PartAnbarTran &
                    " UNION ALL SELECT Pre = " & preTranOutput &
                    " ,Fe ,DarsadMon = 0 ,Iduser ,IdoneAnbar ,Kol ,Joz ,isnull(batch, '') AS Batch ,isnull(MiladiExp, '') AS MiladiExp ,isnull(ShamsiExp, '') AS ShamsiExp " &
                    If(PublicFunction.SecondaryBatchState = 1, " ,'' AS SerialNumber ", "") &
                    " ,D_date ,Disc = N'انتقالات انبار بابت سند' + Cast(( CASE WHEN idsanad IS NULL THEN Tranlate_Anbar.Id ELSE Tranlate_Anbar.idsanad END ) AS NVARCHAR(max)) + N' از ' + ( SELECT nam FROM Define_Anbar WHERE ID = IdOneAnbar ) + N' به ' + ( SELECT nam FROM Define_Anbar WHERE ID = IdTwoAnbar )" &
                    " ,( CASE WHEN idsanad IS NULL THEN Tranlate_Anbar.Id ELSE Tranlate_Anbar.idsanad END ) AS Id ,Tranlate_Anbar.TransId" &
                    " FROM Tranlate_Anbar WHERE IdKala = " & id & Time & " " & PartPrim & " " & PartAnbar & " ", " ") &
                " ) AS AllKala ) AS dd ORDER BY dd.Batch COLLATE Latin1_General_CS_AS " & If(PublicFunction.ExpState = 1, " ,dd.Shamsi DESC ,dd.miladi DESC ", "") &
                " ,idd ,D_date ,dd.Pre ,IdFactor ,kolmandeh"

            ' Clear removes only the rows of the shared dt, so columns from an earlier run stay
            ' and Load fills them again.
            dt.Clear()
            ' The grid is unbound before Rows.Clear, because DataGridView.Rows.Clear throws while
            ' a DataSource is set.
            DGV.DataSource = Nothing
            DGV.Rows.Clear()

            ' ConectionBank is shared, so it is opened only when it is not already open.
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using sc As New SqlCommand(Sel, ConectionBank)
                ' All three parameters are added even when Time or the transfer filters do not use
                ' them; SQL Server accepts parameters the text never references. Appending ""
                ' turns a Nothing text into an empty string, and the dates go to the server as
                ' strings.
                sc.Parameters.AddWithValue("@AzDate", FarsiDate1.ThisText & "")
                sc.Parameters.AddWithValue("@TaDate", FarsiDate2.ThisText & "")
                sc.Parameters.AddWithValue("@IdAnbar", TxtIdAnbar.Text & "")
                dt.Load(sc.ExecuteReader)
            End Using
            ' DataTable.Load can mark columns that the query computes as read-only. These columns
            ' are unlocked so the loaded rows can be edited before they are bound.
            dt.Columns("KolMandeh").ReadOnly = False
            dt.Columns("JozMandeh").ReadOnly = False
            dt.Columns("outjoz").ReadOnly = False
            dt.Columns("outkol").ReadOnly = False
            dt.Columns("inkol").ReadOnly = False
            dt.Columns("injoz").ReadOnly = False
            dt.Columns("DarsadMon").ReadOnly = False
            Ln(dt)
            DGV.DataSource = Nothing
            ' With AutoGenerateColumns off, the grid shows only the columns already defined on it,
            ' matched to dt by DataPropertyName.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = dt

            ' ConnectionState 0 is Closed, so the shared connection is closed after every
            ' successful run.
            If Not ConectionBank.State = 0 Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' On any failure, including SQL errors raised by the built text, the connection is
            ' closed first. The message and stack trace then go to GetError with the form and
            ' method names, and the form closes itself.
            If Not ConectionBank.State = 0 Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kardex_kala", "SetMoein")
            Close()
        End Try
    End Sub
End Class
