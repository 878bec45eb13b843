' Lists, for one item, each batch and expiry pair that still has a positive balance in each
' warehouse not marked SetDeActiv, and lets the user pick one. Load resets the public *_select
' fields and calls GetData. GetData runs one parameterized query over the shared ConectionBank and
' binds the result to DGV. Double-click, Enter, F2 or BtnSelect copies the current row's
' warehouse, batch, expiry dates, counts and ids into those fields and closes the form. Escape and
' a failed copy clear the fields instead, and the form closes at once if LIdkala or LIdAnbar is
' empty.
Imports System.Data.SqlClient
Public Class FrmkalaBatch
    ''' <summary>
    ''' These fields hold the result of a pick and are public, so code holding the form can read
    ''' them after it closes. Load, Escape and a failed pick reset the strings to "" and the numbers
    ''' to 0.
    ''' </summary>
    Public Batch_Select As String
    Public MiladiExp_Select As String
    Public ShamsiExp_Select As String
    Public NamAnbar_select As String
    ''' <summary>
    ''' Both ids are Long, so the Nothing assigned on reset stores 0 rather than a missing value; a
    ''' reset id reads as 0.
    ''' </summary>
    Public IdAnbar_select As Long
    Public Idkala_select As Long
    ''' <summary>
    ''' kol_select gets the row's KolCount. For DK = 1 rows that value is JozCount / DK_JOZ rounded
    ''' to 2 places, not the summed KolCount1. Joz_select gets the summed JozCount.
    ''' </summary>
    Public kol_select As Double
    Public Joz_select As Double

    ''' <summary>
    ''' Clears the outputs before loading, so closing with BtnCancel or an early close inside
    ''' GetData leaves empty strings and zeros in them.
    ''' </summary>
    Private Sub FrmkalaBatch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Batch_Select = ""
        MiladiExp_Select = ""
        ShamsiExp_Select = ""
        NamAnbar_select = ""
        ' Nothing assigned to a Double or Long stores 0, so a reset numeric field cannot be told
        ' apart from a real zero by its value alone.
        kol_select = Nothing
        Joz_select = Nothing
        IdAnbar_select = Nothing
        Idkala_select = Nothing
        ' GetData may close the form itself when either id label is empty. Nothing after this call
        ' depends on the form staying open.
        GetData()

    End Sub

    ''' <summary>
    ''' After each row is painted, draws the header caption at a fixed point and the row's 1-based
    ''' number level with that row. Both x positions are measured as DGV width minus 40.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' The brush takes the row-header fore color and is disposed by Using at the end of each
        ' call, so one brush is created per painted row.
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Drawn at y = 6 on every row's paint, so the caption is repainted at the same spot
            ' once for each visible row.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            ' RowIndex is zero-based, so the first row shows 1. The integer sum is converted
            ' implicitly to the string DrawString takes. The y value comes from RowBounds, so the
            ' number follows its row when the grid scrolls.
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub


    ''' <summary>
    ''' Fills DGV with the batch list for the item in LIdkala. Errors are not rethrown: the
    ''' connection is closed, the message with stack trace goes to GetError, and the grid keeps what
    ''' it showed before.
    ''' </summary>
    Private Sub GetData()
        Try
            ' Both labels must hold text, but only LIdkala feeds the query. The result covers
            ' every warehouse, so LIdAnbar only decides whether loading happens at all. Or
            ' evaluates both tests, which is harmless here.
            If String.IsNullOrEmpty(LIdkala.Text) Or String.IsNullOrEmpty(LIdAnbar.Text) Then
                ' When reached through F4, an emptied label closes the open form rather than
                ' clearing the grid.
                Me.Close()
                Exit Sub
            End If

            ' Gets one row per item, warehouse, batch and expiry pair. KolCount is round(JozCount
            ' / DK_JOZ, 2) when DK = 1 and DK_JOZ > 0, and KolCount1 otherwise; DK = 1, DK_JOZ =
            ' 12, JozCount = 30 gives 2.5. The output DK_JOZ is 1 for DK = 1 and 0 otherwise.
            ' BarCode joins the Define_MultyBarcod codes: ' , a , b' loses one leading character
            ' and then two more, giving 'a , b', or '' when there are none.
            Dim table As New DataTable()


            ' ConectionBank is shared. It is opened only if not already open, and the code below
            ' closes it right after the read whoever opened it.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' The first half of the union takes each non-null Batch the item has in KalaFactorBuy,
            ' KalaFactorBackSell or Define_PrimaryKala, grouped with both expiry fields, but only
            ' while Define_Kala.Activ is 'False'. It pairs each batch with every warehouse whose
            ' SetDeActiv is 'False'. For each pair it sums KolCount1 and JozCount, matching batch
            ' and both expiries with NULL treated as ''. Define_PrimaryKala, arriving transfers
            ' (IdTwoAnbar), buys with Stat 0 and back-sells count as plus. Leaving transfers
            ' (IdOneAnbar), sells with Stat 3, back-buys and damage count as minus. Each sum is
            ' rounded to 2 places.
            Using command1 As New SqlCommand("
SELECT Idkala ,NamKala ,DK ,DK_KOL ,DK_JOZ ,GroupKala ,Vahed ,IdAnbar ,NamAnbar ,
      isnull(ManualCode, '') AS ManualCode ,isnull(Batch, '') AS Batch ,isnull(MiladiExp, '') AS MiladiExp ,isnull(ShamsiExp, '') AS ShamsiExp ,BarCode ,KolCount
      ,JozCount
FROM
(
  SELECT DISTINCT Id AS Idkala ,namKala ,DK ,DK_KOL = CASE 
       WHEN dk = 1
         THEN 1 / DK_JOZ
       ELSE DK_KOL
       END ,DK_JOZ = CASE 
       WHEN dk = 1
         THEN 1
       ELSE 0
       END ,NamOne + '-' + NamTwo AS GroupKala ,Vahed ,IdAnbar ,NamAnbar ,isnull(
       Ex_Date,'') AS ManualCode ,batch ,MiladiExp ,ShamsiExp ,BarCode = isnull(Stuff((
               SELECT STUFF((
                       SELECT ' , ' + barcode
                       FROM Define_MultyBarcod a
                       WHERE b.Id = a.idkala FOR XML PATH('')
                       ),1,1,'') Members
               FROM Define_Kala b
               WHERE id = AllKalaAnbar2.id
               GROUP BY b.id
               ), 1, 2, ''), ''), KolCount = CASE 
       WHEN dk = 1
         AND DK_JOZ > 0
         THEN round(JozCount / DK_JOZ,2)
       ELSE KolCount1
       END ,JozCount
  FROM (
    SELECT DISTINCT AllKalaAnbar.* ,isnull((
          SELECT Darsad_Added = (
              SELECT TOP 1 s14
              FROM settingprogram
              )
          FROM Define_AddedValue
          WHERE IdKala = AllKalaAnbar.Id
          ), 0) AS AddedValue ,KolCount1 = (
        SELECT round(isnull(sum(AllKolCount.KolCount), 0),2)
        FROM (
          SELECT isnull(sum(Count_Kol), 0) AS KolCount
          FROM Define_PrimaryKala
          WHERE IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount
          FROM Tranlate_Anbar
          WHERE IdKala = AllKalaAnbar.ID
            AND IdOneAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(Tranlate_Anbar.Kol), 0) AS KolCount
          FROM Tranlate_Anbar
          WHERE IdKala = AllKalaAnbar.ID
            AND IdTwoAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorBuy.KolCount), 0) AS KolCount
          FROM KalaFactorBuy
          INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor
          WHERE (
              KalaFactorBuy.Activ = 1
              AND ListFactorBuy.Activ = 1
              AND ListFactorBuy.Stat = 0
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorBackSell.KolCount), 0) AS KolCount
          FROM KalaFactorBackSell
          INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor
          WHERE (
              KalaFactorBackSell.Activ = 1
              AND ListFactorBackSell.Activ = 1
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount
          FROM KalaFactorSell
          INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor
          WHERE (
              KalaFactorSell.Activ = 1
              AND ListFactorSell.Activ = 1
              AND ListFactorSell.Stat = 3
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount
          FROM KalaFactorBackBuy
          INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor
          WHERE (
              KalaFactorBackBuy.Activ = 1
              AND listFactorBackBuy.Activ = 1
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT   isnull(sum(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount
          FROM KalaFactorDamage
          INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor
          WHERE (
              KalaFactorDamage.Activ = 1
              AND ListFactorDamage.Activ = 1
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          ) AS AllKolCount
        )
      ,JozCount = (
        SELECT round(isnull(sum(AllJozCount.JozCount), 0),2)
        FROM (
          SELECT isnull(sum(Count_joz), 0) AS JozCount
          FROM Define_PrimaryKala
          WHERE IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount
          FROM Tranlate_Anbar
          WHERE IdKala = AllKalaAnbar.ID
            AND IdOneAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(Tranlate_Anbar.Joz), 0) AS JozCount
          FROM Tranlate_Anbar
          WHERE IdKala = AllKalaAnbar.ID
            AND IdTwoAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorBuy.JozCount), 0) AS JozCount
          FROM KalaFactorBuy
          INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor
          WHERE (
              KalaFactorBuy.Activ = 1
              AND ListFactorBuy.Activ = 1
              AND ListFactorBuy.Stat = 0
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorBackSell.JozCount), 0) AS JozCount
          FROM KalaFactorBackSell
          INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor
          WHERE (
              KalaFactorBackSell.Activ = 1
              AND ListFactorBackSell.Activ = 1
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount
          FROM KalaFactorSell
          INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor
          WHERE (
              KalaFactorSell.Activ = 1
              AND ListFactorSell.Activ = 1
              AND ListFactorSell.Stat = 3
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount
          FROM KalaFactorBackBuy
          INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor
          WHERE (
              KalaFactorBackBuy.Activ = 1
              AND listFactorBackBuy.Activ = 1
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          UNION ALL
          SELECT isnull(sum(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount
          FROM KalaFactorDamage
          INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor
          WHERE (
              KalaFactorDamage.Activ = 1
              AND ListFactorDamage.Activ = 1
              )
            AND IdKala = AllKalaAnbar.ID
            AND IdAnbar = AllKalaAnbar.IDAnbar
            AND (CASE WHEN batch is null THEN '' ELSE batch END) = (CASE WHEN AllKalaAnbar.batch is null THEN '' ELSE AllKalaAnbar.batch END)
            AND (CASE WHEN shamsiExp is null THEN '' ELSE shamsiExp END) = (CASE WHEN AllKalaAnbar.shamsiExp is null THEN '' ELSE AllKalaAnbar.shamsiExp END)
            AND (CASE WHEN MiladiExp is null THEN '' ELSE MiladiExp END) = (CASE WHEN AllKalaAnbar.MiladiExp is null THEN '' ELSE AllKalaAnbar.MiladiExp END)
          ) AS AllJozCount
        )
    FROM (
      SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.Id AS IDAnbar ,SetDeActiv
      FROM (
        SELECT Define_Kala.Id ,isnull(Define_Kala.Ex_Date,'') AS Ex_Date ,Define_Kala.Nam AS namKala
          ,Define_Kala.DK ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Vahed3 ,Define_Kala.Cashing
          ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Vahed.Nam AS Vahed ,KalaFactorBuy.batch ,KalaFactorBuy.MiladiExp ,KalaFactorBuy.shamsiExp
        FROM Define_Kala
        INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id
        INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id
          AND Define_OneGroup.Id = Define_TwoGroup.IdOne
        INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id
        INNER JOIN KalaFactorBuy ON Define_Kala.Id = KalaFactorBuy.IdKala
        WHERE Define_Kala.id = @IdKala
          AND Define_Kala.Activ = 'False'
          AND Batch IS NOT NULL
        GROUP BY Define_Kala.Id ,ex_date ,Define_Kala.Nam ,dk ,DK_JOZ ,DK_KOL ,Define_Kala.Vahed3 ,Cashing ,NamOne ,NamTwo ,
          Define_Vahed.Nam, batch   ,ShamsiExp     ,MiladiExp 
        
        UNION ALL
        
        SELECT Define_Kala.Id ,isnull(Define_Kala.Ex_Date,'') AS Ex_Date ,Define_Kala.Nam AS namKala
          ,Define_Kala.DK ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Vahed3 ,Define_Kala.Cashing
          ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Vahed.Nam AS Vahed ,KalaFactorBackSell.batch ,KalaFactorbacksell.MiladiExp ,KalaFactorbacksell.shamsiExp
        FROM Define_Kala
        INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id
        INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id
          AND Define_OneGroup.Id = Define_TwoGroup.IdOne
        INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id
        INNER JOIN KalaFactorBackSell ON Define_Kala.Id = KalaFactorBackSell.IdKala
        WHERE Define_Kala.id = @IdKala
          AND Define_Kala.Activ = 'False'
          AND Batch IS NOT NULL
        GROUP BY Define_Kala.Id ,ex_date ,Define_Kala.Nam ,dk ,DK_JOZ ,DK_KOL ,Define_Kala.Vahed3 ,Cashing ,NamOne ,
          NamTwo ,Define_Vahed.Nam  , batch   ,ShamsiExp     ,MiladiExp 
    
         UNION ALL 
        SELECT Define_Kala.Id ,isnull(Define_Kala.Ex_Date,'') AS Ex_Date ,Define_Kala.Nam AS namKala
          ,Define_Kala.DK ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Vahed3 ,Define_Kala.Cashing
          ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,Define_Vahed.Nam AS Vahed ,Define_PrimaryKala.batch ,Define_PrimaryKala.MiladiExp ,Define_PrimaryKala.ShamsiExp
        FROM Define_Kala
        INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id
        INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id
          AND Define_OneGroup.Id = Define_TwoGroup.IdOne
        INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id
        INNER JOIN Define_PrimaryKala ON Define_Kala.Id = Define_PrimaryKala.IdKala
        WHERE Define_Kala.id = @IdKala
          AND Define_Kala.Activ = 'False'
          AND Batch IS NOT NULL
        GROUP BY Define_Kala.Id ,ex_date ,Define_Kala.Nam ,dk ,DK_JOZ ,DK_KOL ,Define_Kala.Vahed3 ,Cashing ,NamOne ,
          NamTwo ,Define_Vahed.Nam , batch  ,ShamsiExp     ,MiladiExp 
        ) AS AllKala ,Define_Anbar
      WHERE SetDeActiv = 'False'
      ) AS AllKalaAnbar
    ) AS AllKalaAnbar2
WHERE ((Dk = 0 AND KolCount1 > 0) OR (Dk = 1 AND jozCount > 0))

UNION

SELECT DISTINCT Id AS Idkala ,namKala ,DK ,DK_KOL = CASE 
       WHEN dk = 1
         THEN 1 / DK_JOZ
       ELSE DK_KOL
       END ,DK_JOZ = CASE 
       WHEN dk = 1
         THEN 1
       ELSE 0
       END ,NamOne + '-' + NamTwo AS GroupKala ,Vahed ,IdAnbar ,NamAnbar ,isnull(
       Ex_Date,'') AS ManualCode ,batch ,MiladiExp ,ShamsiExp ,BarCode = isnull(Stuff((
               SELECT STUFF((
                       SELECT ' , ' + barcode
                       FROM Define_MultyBarcod a
                       WHERE b.Id = a.idkala FOR XML PATH('')
                       ),
                   1,
                   1,
                   '') Members
               FROM Define_Kala b
               WHERE id = AllKalaAnbar2.id
               GROUP BY b.id
               ), 1, 2, ''), ''), KolCount = CASE 
       WHEN dk = 1
         AND DK_JOZ > 0
         THEN round(JozCount / DK_JOZ,2)
       ELSE KolCount1
       END ,JozCount
FROM (
  SELECT DISTINCT AllKalaAnbar.* ,isnull((
        SELECT Darsad_Added = (
            SELECT TOP 1 s14
            FROM settingprogram
            )
        FROM Define_AddedValue
        WHERE IdKala = AllKalaAnbar.Id
        ), 0) AS AddedValue ,KolCount1 = (
      SELECT round (isnull(sum(AllKolCount.KolCount), 0),2)
      FROM (
        SELECT isnull(sum(Count_Kol), 0) AS KolCount
        FROM Define_PrimaryKala
        WHERE IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount
        FROM Tranlate_Anbar
        WHERE IdKala = AllKalaAnbar.ID
          AND IdOneAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(Tranlate_Anbar.Kol), 0) AS KolCount
        FROM Tranlate_Anbar
        WHERE IdKala = AllKalaAnbar.ID
          AND IdTwoAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorBuy.KolCount), 0) AS KolCount
        FROM KalaFactorBuy
        INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor
        WHERE (
            KalaFactorBuy.Activ = 1
            AND ListFactorBuy.Activ = 1
            AND ListFactorBuy.Stat = 0
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorBackSell.KolCount), 0) AS KolCount
        FROM KalaFactorBackSell
        INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor
        WHERE (
            KalaFactorBackSell.Activ = 1
            AND ListFactorBackSell.Activ = 1
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount
        FROM KalaFactorSell
        INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor
        WHERE (
            KalaFactorSell.Activ = 1
            AND ListFactorSell.Activ = 1
            AND ListFactorSell.Stat = 3
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount
        FROM KalaFactorBackBuy
        INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor
        WHERE (
            KalaFactorBackBuy.Activ = 1
            AND listFactorBackBuy.Activ = 1
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount
        FROM KalaFactorDamage
        INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor
        WHERE (
            KalaFactorDamage.Activ = 1
            AND ListFactorDamage.Activ = 1
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        ) AS AllKolCount
      )
    ,JozCount = (
      SELECT round(isnull(sum(AllJozCount.JozCount), 0),2)
      FROM(
        SELECT isnull(sum(Count_joz), 0) AS JozCount
        FROM Define_PrimaryKala
        WHERE IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount
        FROM Tranlate_Anbar
        WHERE IdKala = AllKalaAnbar.ID
          AND IdOneAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(Tranlate_Anbar.Joz), 0) AS JozCount
        FROM Tranlate_Anbar
        WHERE IdKala = AllKalaAnbar.ID
          AND IdTwoAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorBuy.JozCount), 0) AS JozCount
        FROM KalaFactorBuy
        INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor
        WHERE (
            KalaFactorBuy.Activ = 1
            AND ListFactorBuy.Activ = 1
            AND ListFactorBuy.Stat = 0
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorBackSell.JozCount), 0) AS JozCount
        FROM KalaFactorBackSell
        INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor
        WHERE (
            KalaFactorBackSell.Activ = 1
            AND ListFactorBackSell.Activ = 1
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount
        FROM KalaFactorSell
        INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor
        WHERE (
            KalaFactorSell.Activ = 1
            AND ListFactorSell.Activ = 1
            AND ListFactorSell.Stat = 3
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount
        FROM KalaFactorBackBuy
        INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor
        WHERE (
            KalaFactorBackBuy.Activ = 1
            AND listFactorBackBuy.Activ = 1
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        UNION ALL
        SELECT isnull(sum(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount
        FROM KalaFactorDamage
        INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor
        WHERE (
            KalaFactorDamage.Activ = 1
            AND ListFactorDamage.Activ = 1
            )
          AND IdKala = AllKalaAnbar.ID
          AND IdAnbar = AllKalaAnbar.IDAnbar
          AND batch = AllKalaAnbar.batch
          and shamsiExp is null
          and MiladiExp is null
        ) AS AllJozCount
      )
  FROM (
    SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.Id AS IDAnbar ,SetDeActiv
    FROM (
      SELECT Define_Kala.Id ,isnull(Define_Kala.Ex_Date,'') AS Ex_Date ,Define_Kala.Nam AS namKala ,Define_Kala.DK
        ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Vahed3 ,Define_Kala.Cashing ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,
        Define_Vahed.Nam AS Vahed ,KalaFactorBuy.batch,KalaFactorBuy.MiladiExp,KalaFactorBuy.shamsiExp
      FROM Define_Kala
      INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id
      INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id
        AND Define_OneGroup.Id = Define_TwoGroup.IdOne
      INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id
      INNER JOIN KalaFactorBuy ON Define_Kala.Id = KalaFactorBuy.IdKala
      WHERE Define_Kala.id = @IdKala
        AND Define_Kala.Activ = 'False'
        AND Batch IS NOT NULL
        AND ShamsiExp IS NULL
        AND MiladiExp IS NULL
      GROUP BY Define_Kala.Id ,ex_date ,Define_Kala.Nam ,dk ,DK_JOZ ,DK_KOL ,Define_Kala.Vahed3 ,Cashing ,NamOne ,NamTwo ,
        Define_Vahed.Nam, batch   ,ShamsiExp ,MiladiExp 
      
      UNION ALL
      
      SELECT Define_Kala.Id ,isnull(Define_Kala.Ex_Date,'') AS Ex_Date ,Define_Kala.Nam AS namKala ,Define_Kala.DK
        ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Vahed3 ,Define_Kala.Cashing ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,
        Define_Vahed.Nam AS Vahed ,KalaFactorBackSell.batch,KalaFactorbacksell.MiladiExp,KalaFactorbacksell.shamsiExp
      FROM Define_Kala
      INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id
      INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id
        AND Define_OneGroup.Id = Define_TwoGroup.IdOne
      INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id
      INNER JOIN KalaFactorBackSell ON Define_Kala.Id = KalaFactorBackSell.IdKala
      WHERE Define_Kala.id = @IdKala
        AND Define_Kala.Activ = 'False'
        AND Batch IS NOT NULL
        AND ShamsiExp IS NULL
        AND MiladiExp IS NULL
      GROUP BY Define_Kala.Id ,ex_date ,Define_Kala.Nam ,dk ,DK_JOZ ,DK_KOL ,Define_Kala.Vahed3 ,Cashing ,NamOne ,NamTwo
        ,Define_Vahed.Nam  , batch ,ShamsiExp ,MiladiExp 

        UNION ALL
      
      SELECT Define_Kala.Id ,isnull(Define_Kala.Ex_Date,'') AS Ex_Date ,Define_Kala.Nam AS namKala ,Define_Kala.DK
        ,Define_Kala.DK_JOZ ,Define_Kala.DK_KOL ,Define_Kala.Vahed3 ,Define_Kala.Cashing ,Define_OneGroup.NamOne ,Define_TwoGroup.NamTwo ,
        Define_Vahed.Nam AS Vahed ,Define_PrimaryKala.batch,Define_PrimaryKala.MiladiExp,Define_PrimaryKala.ShamsiExp
      FROM Define_Kala
      INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id
      INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id
        AND Define_OneGroup.Id = Define_TwoGroup.IdOne
      INNER JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id
      INNER JOIN Define_PrimaryKala ON Define_Kala.Id = Define_PrimaryKala.IdKala
      WHERE Define_Kala.id = @IdKala
        AND Define_Kala.Activ = 'False'
        AND Batch IS NOT NULL
        AND ShamsiExp IS NULL
        AND MiladiExp IS NULL
      GROUP BY Define_Kala.Id ,ex_date ,Define_Kala.Nam ,dk ,DK_JOZ ,DK_KOL ,Define_Kala.Vahed3 ,Cashing ,NamOne ,NamTwo ,
        Define_Vahed.Nam , batch  ,ShamsiExp     ,MiladiExp 
        
      ) AS AllKala  ,Define_Anbar
    WHERE SetDeActiv = 'False'
    ) AS AllKalaAnbar
  ) AS AllKalaAnbar2
WHERE ((Dk = 0 AND KolCount1 > 0) OR (Dk = 1 AND jozCount > 0))
) AS listfinal

ORDER BY ShamsiExp", ConectionBank)

                ' @IdKala is the query's only parameter. CLng throws on label text that is not a
                ' number, and the Catch sends that to GetError. The second half of the query
                ' repeats the first but keeps only batches whose ShamsiExp and MiladiExp are both
                ' NULL, and matches movements on batch equality with both expiries NULL. Both
                ' halves keep a row only when DK = 0 with KolCount1 > 0, or DK = 1 with JozCount >
                ' 0, and UNION drops rows that both halves produce identically.
                command1.Parameters.Add("@IdKala", SqlDbType.BigInt).Value = CLng(LIdkala.Text)
                ' DataTable.Load reads the whole result before Using disposes the command. The
                ' output Batch, ShamsiExp and MiladiExp pass through isnull, so they arrive as ''
                ' rather than DBNull. Rows are ordered by ShamsiExp, so rows with no Shamsi expiry
                ' ('') sort first.
                table.Load(command1.ExecuteReader)
            End Using

            ' The connection is closed here even if it was open before GetData ran, so other code
            ' sharing ConectionBank finds it closed afterwards.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            ' Set before DataSource so the grid keeps only its designer columns and gets no extra
            ' ones from the DataTable. Those are the cln_ columns BtnSelect_Click reads by name.
            DGV.AutoGenerateColumns = False

            ' Assigning a new table on F4 replaces the whole list with fresh balances from the
            ' database.
            DGV.DataSource = table

        Catch ex As Exception
            ' Matches the normal path, so a failed query or CLng still leaves the shared
            ' connection closed.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' The message, stack trace, form name and method name go to GetError. The DataSource
            ' assignment is the last step, so a failure leaves the previous rows, or an empty grid
            ' on first load.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmkalaBatch", "GetData")

        End Try
    End Sub

    ''' <summary>
    ''' Ignores which cell was double-clicked and treats the event as a pick of DGV.CurrentRow.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Try
            ' CurrentRow is Nothing when the grid has no rows or no current cell, and then nothing
            ' is picked.
            If DGV.CurrentRow Is Nothing Then
                Exit Sub
            End If
            ' Passing Nothing for both arguments works because BtnSelect_Click reads neither
            ' sender nor e.
            BtnSelect_Click(Nothing, Nothing)
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmkalaBatch", "DGV_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Form-level keys; DGV_KeyDown sends the grid's keystrokes to the same GetKey, so the
    ''' shortcuts also work while the grid has focus.
    ''' </summary>
    Private Sub FrmkalaBatch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Escape clears every output and closes. Enter picks the current row without checking
    ''' BtnSelect.Enabled, while F2 picks only when it is enabled. F3 cancels when BtnCancel is
    ''' enabled, and F4 reruns GetData.
    ''' </summary>
    Private Sub GetKey(e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            ' Escape clears the outputs itself because BtnCancel_Click only closes, which would
            ' leave whatever the fields held.
            Batch_Select = ""
            MiladiExp_Select = ""
            ShamsiExp_Select = ""
            NamAnbar_select = ""
            kol_select = Nothing
            Joz_select = Nothing
            IdAnbar_select = Nothing
            Idkala_select = Nothing
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter goes through the same path as a double-click, so an empty grid makes it do
            ' nothing.
            BtnSelect_Click(Nothing, Nothing)
        End If

        ' This If is separate from the Escape/Enter one, but it matches neither of those keys, so
        ' a single key never triggers both branches.
        If e.KeyCode = Keys.F2 Then
            If BtnSelect.Enabled Then
                BtnSelect_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled Then
                BtnCancel_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            ' Reloads from the database without reopening the form. If the id labels are empty at
            ' that moment, this closes the form.
            GetData()
        End If
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Closes without touching the outputs, so they keep their current values; after Load those are
    ''' the reset empty strings and zeros.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the current row into the eight output fields and closes. With no rows or no current
    ''' row it returns early and the form stays open.
    ''' </summary>
    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        Try

            ' And does not short-circuit, so both conditions are evaluated; an empty grid fails
            ' the first one and the method exits through the Else.
            If DGV.RowCount > 0 And DGV.CurrentRow IsNot Nothing Then
                ' Cells are looked up by column Name, not by DataPropertyName. These names must
                ' match the designer's Name exactly: Mono looks columns up case-sensitively.
                NamAnbar_select = DGV.Item("cln_NamAnbar", DGV.CurrentRow.Index).Value
                ' Each assignment converts the cell Value implicitly to the field's type. The
                ' string columns hold '' rather than DBNull because the query wraps them in
                ' isnull.
                Batch_Select = DGV.Item("cln_batch", DGV.CurrentRow.Index).Value
                ShamsiExp_Select = DGV.Item("Cln_ShamsiExp", DGV.CurrentRow.Index).Value
                MiladiExp_Select = DGV.Item("Cln_MiladiExp", DGV.CurrentRow.Index).Value
                ' The counts arrive already rounded to 2 places by the query. For DK = 1 rows,
                ' kol_select is a derived fraction such as 2.5, not a stored count.
                kol_select = DGV.Item("cln_kolcount", DGV.CurrentRow.Index).Value
                Joz_select = DGV.Item("cln_jozcount", DGV.CurrentRow.Index).Value
                ' The ids come from the row, so IdAnbar_select can differ from LIdAnbar: the grid
                ' lists every warehouse for the item.
                IdAnbar_select = DGV.Item("Cln_Idanbar", DGV.CurrentRow.Index).Value
                Idkala_select = DGV.Item("Cln_Idkala", DGV.CurrentRow.Index).Value
            Else
                ' Leaves the form open and the outputs as they were, so the user can still cancel
                ' or reload with F4.
                Exit Sub
            End If

            ' The form closes only after all eight fields are set, so a successful pick always
            ' hands back a complete row.
            Me.Close()

        Catch ex As Exception
            ' A conversion failure partway through the copy clears every field before closing, so
            ' no half-filled pick survives. This path does not report the error to GetError.
            Batch_Select = ""
            MiladiExp_Select = ""
            ShamsiExp_Select = ""
            NamAnbar_select = ""
            kol_select = Nothing
            Joz_select = Nothing
            IdAnbar_select = Nothing
            Idkala_select = Nothing
            Me.Close()
        End Try
    End Sub

End Class
