''' <summary>
''' Builds a stock quantity and value report per item and batch, and shows it in DGV. GetKala
''' assembles one large SQL statement that nets signed quantities from the movement tables for every
''' item, batch and warehouse, prices each row through a database cost function chosen by the
''' costing radio buttons, and groups the rows back to item and batch level. Setfilter then narrows
''' the bound DataView dv in memory from the group, item, batch and stock-sign controls without
''' querying again, and CalculateMon re-totals whatever rows stay visible. The firstLoad flag keeps
''' GetKala idle until the Load handler has passed the access check and set up the controls.
''' BtnReport_Click rebuilds a parallel query with its filters written into the SQL and hands that
''' text to FrmPrint.
''' </summary>
Public Class FrmMojodyMoneyKalaExp
    ''' <summary>
    ''' GetKala returns at once while this is False, and Load sets it only after the access check
    ''' and control setup, so a shortcut key or precision button can't start a query first.
    ''' </summary>
    Dim firstLoad As Boolean = False
    ''' <summary>
    ''' View over the "Define_Kala" table that DGV is bound to; Setfilter writes its RowFilter and
    ''' CalculateMon reads the rows it leaves visible.
    ''' </summary>
    Dim dv As New DataView
    ''' <summary>
    ''' Holds the "Define_Kala" table across reloads; GetKala clears its rows each time, so the
    ''' table and its DefaultView, including any RowFilter, carry over to the next fill.
    ''' </summary>
    Dim Ds As New DataSet
    ''' <summary>
    ''' Adapter for the main query, disposed and rebuilt on every GetKala call.
    ''' </summary>
    Dim Dta As New SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Every key that reaches the form goes to GetKey, which holds the shortcut list.
    ''' </summary>
    Private Sub FrmMojodyMoneyKalaExp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Applies the batch label and access rights, sets the date and filter controls to their
    ''' starting state, then runs the first query.
    ''' </summary>
    Private Sub FrmMojodyMoneyKalaExp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' StrLabelBatchNam supplies the batch wording for the caption, the grid's batch column
            ' header and the batch checkbox, so all three stay consistent.
            Me.Text = "موجودی ریالی کالا " & StrLabelBatchNam
            DGV.Columns("Cln_Batch").HeaderText = StrLabelBatchNam
            ChkSelectBatch.Text = StrLabelBatchNam
            ' Access code "-1" skips every check. An empty code closes the form, and so does a
            ' code whose first character is 0, compared under VB's implicit string-to-number
            ' conversion. Each closing branch exits before firstLoad is set, so no query runs.
            Access_Form = Get_Access_Form("F327")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                Else
                    If Access_Form.Substring(0, 1) = 0 Then
                        MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' Both date pickers start from the same GetDate(0) value; they only affect the query
            ' once ChkDate and its bound checkboxes are on.
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.ThisText = GetDate(0)
            ' Item and batch selection stay disabled until ChkGroup is checked, because Setfilter
            ' applies the item and batch conditions only together with the group condition.
            TxtName.Enabled = False
            TxtPart.Enabled = False
            ChkSelectBatch.Enabled = False
            ChkKala.Enabled = False
            ' Get_SodType receives all four costing radio buttons. RdoFifo is then disabled
            ' whatever it set, while GetKala and the report still treat RdoFifo and RdoFifoWMA
            ' alike.
            Get_SodType(RdoMozon, RdoFifo, RdoVizheh, RdoFifoWMA)
            RdoFifo.Enabled = False
            ' Starts Digit at 2 to match GetKala's default precision; Button1 and Button2 then
            ' move it within 0 to 3.
            Digit = 2
            DGV.Columns("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Set just before the first GetKala so that call is the first to get past its guard.
            firstLoad = True
            GetKala()
        Catch ex As Exception
            ' Load failures go to GetError with the form and handler names; the form stays open.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyMoneyKalaExp", "FrmMojodyKala_Load")
        End Try

    End Sub
    ''' <summary>
    ''' i is the number of decimals written into the query's ROUND calls for the stock counts.
    ''' Button1 and Button2 pass Digit here, while every other caller gets the default of 2.
    ''' </summary>
    Private Sub GetKala(Optional ByVal i As Long = 2)
        Try
            ' Does nothing until Load has finished; see firstLoad.
            If Not firstLoad Then Exit Sub
            ' The form stays disabled while the query runs. Both the success and the error path
            ' turn it back on.
            Me.Enabled = False
            ' Empties the previous result so Fill doesn't append the new rows to the old ones.
            Ds.Clear()
            If Dta IsNot Nothing Then Dta.Dispose()
            ' Str_param is appended to the WHERE of every movement subquery, so the date range
            ' limits which movements are netted, not which items are listed.
            Dim Str_param As String = ""
            Dim Str_param1 As String = ""

            ' With ChkDate checked but neither bound checked, both strings stay empty and no date
            ' limit applies. The bounds reference @AzDate and @TaDate, which are always added as
            ' parameters below.
            If ChkDate.Checked = True Then
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    Str_param = "And D_Date>=@AzDate And D_Date<=@TaDate"
                    Str_param1 = "Where D_Date>=@AzDate And D_Date<=@TaDate"
                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                    Str_param = "And D_Date>=@AzDate"
                    Str_param1 = "where D_Date>=@AzDate"
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    Str_param = "And D_Date<=@TaDate"
                    Str_param1 = "where D_Date<=@TaDate"
                End If
            End If
            ' Chooses the database cost function by costing method. The query below adds arguments
            ' per method: GetCostCharge gets 7 (id, count, 'JOZ' or 'KOL', '', @EndDate, 'True',
            ' flag), GetCostChargefifo gets 8 (adds '0'), and GetCostChargeEXP gets 10 (also Batch
            ' and idanbar). A change to a function's parameter list must match these If pieces.
            Dim functio As String = ""
            If RdoMozon.Checked Then
                functio = "GetCostCharge"
            ElseIf RdoFifo.Checked Or RdoFifoWMA.Checked Then
                functio = "GetCostChargefifo"
            ElseIf RdoVizheh.Checked Then
                functio = "GetCostChargeEXP"
            End If
            ' The innermost list takes each item and batch from Define_Kala joined to
            ' KalaFactorBuy and Define_PrimaryKala, plus KalaFactorBackSell and KalaFactorSell
            ' when RdoVizheh is checked, with NULL batches read as ''. DISTINCT removes repeats,
            ' and the comma join with Define_Anbar repeats each pair once per warehouse. Every
            ' (item, batch, warehouse) row then gets KolCount and JozCount from nine UNION ALL
            ' branches matched on item, warehouse and batch.
            Dim query As String = ""
            ' In those branches Define_PrimaryKala, KalaFactorBuy (Stat = 0) and
            ' KalaFactorBackSell add, while KalaFactorSell (Stat = 3), KalaFactorBackBuy and
            ' KalaFactorDamage subtract. Tranlate_Anbar subtracts where the row is IdOneAnbar and
            ' adds where it is IdTwoAnbar. COUNTS uses JozCount when DK is true and KolCount
            ' otherwise. Fe (flag 0) and EndFe (flag 1) are 0 when that count is at or below zero,
            ' and each is multiplied by the count to give ALLMON and EndALLMON. The outer GROUP BY
            ' sums the warehouses, and Fe becomes SUM(EndALLMON)/SUM(COUNTS): counts 4 and 6 at
            ' EndFe 100 and 150 give 1300/10 = 130. A zero total count yields 0.
            query = "SELECT DISTINCT IdCodeOne ,IdCodeTwo ,(Select NamOne  from Define_OneGroup where id=List.IdCodeOne) As GroupOne, (Select NamTwo  from Define_TwoGroup where idone=List.IdCodeOne and id=List.IdCodeTwo) As GroupTwo,Ex_Date ,Activ ,id ,dk ,Nam ,Batch " &
                ",sum(COUNTS) AS COUNTS ,sum(KolCount) AS KolCount ,sum(JozCount) AS JozCount ,( CASE WHEN sum(COUNTS) = 0 THEN 0 ELSE (SUM(EndALLMON) / sum(COUNTS)) END ) AS Fe ,SUM(ALLMON) AS ALLMON ,SUM(EndALLMON) AS EndALLMON " &
                "FROM ( SELECT * ,( CASE WHEN FE <> 0 THEN FE ELSE 0 END ) * ( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) AS ALLMON ,( CASE WHEN EndFe <> 0 THEN EndFe ELSE 0 END ) * ( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) AS EndALLMON " &
                "FROM ( SELECT IdCodeOne ,IdCodeTwo ,Ex_date ,Activ ,id ,DK ,Nam ,batch,ROUND(ISNULL(CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END, 0), " & i & ") AS COUNTS ,ROUND(CASE WHEN Dk = 1 THEN round(JozCount / Dk_Joz, " & i & ") ELSE (KolCount) END, 2) AS KolCount ,JozCount " &
                ",Fe = CASE WHEN ( (Dk = 1 And JozCount <= 0) Or  (Dk = 0 And KolCount <= 0) ) THEN 0 ELSE dbo." & functio & " ( id ,( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) ,( CASE WHEN DK = 'True' THEN 'JOZ' ELSE 'KOL' END ) ,'' ,@EndDate ,'True' " &
                If(Not RdoMozon.Checked, " ,'0' ", "") & If(RdoVizheh.Checked, " ,Batch ", "") & " ,0 " & IIf(RdoVizheh.Checked, " ,idanbar ", "") & " ) END " &
                ",EndFe = CASE WHEN ( (Dk = 1 And JozCount <= 0) Or  (Dk = 0 And KolCount <= 0) ) THEN 0 ELSE dbo." & functio & " ( id ,( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) ,( CASE WHEN DK = 'True' THEN 'JOZ' ELSE 'KOL' END ) ,'' ,@EndDate ,'True' " &
                If(Not RdoMozon.Checked, " ,'0' ", "") & If(RdoVizheh.Checked, " ,Batch ", "") & " ,1 " & IIf(RdoVizheh.Checked, " ,idanbar ", "") & " ) END " &
                "FROM ( SELECT Ex_date ,Activ ,id ,DK ,dk_joz ,Nam ,batch,KolCount ,JozCount ,IdCodeOne ,IdCodeTwo ,idanbar " &
                "FROM ( SELECT Ex_date ,Activ ,id ,DK ,dk_joz ,Nam ,Batch ,ROUND(KolCount, " & i & ") AS KolCount ,ROUND(JozCount, " & i & ") AS JozCount ,IdCodeOne ,IdCodeTwo ,idanbar " &
                "FROM ( SELECT AllKala.* ,( SELECT ISNULL(SUM(CASE WHEN KolCount >= 0 THEN KolCount END), 0) + ISNULL(SUM(CASE WHEN KolCount < 0 THEN KolCount END), 0) " &
                "FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(Kol) * (- 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdOneAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(Kol), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdTwoAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " ) AS AllKolCount ) KolCount ,( SELECT ISNULL(SUM(CASE WHEN AllJozCount.JozCount >= 0 THEN AllJozCount.JozCount END), 0) + ISNULL(SUM(CASE WHEN AllJozCount.JozCount < 0 THEN AllJozCount.JozCount END), 0) " &
                "FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(Joz) * (- 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdOneAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " UNION ALL SELECT ISNULL(SUM(Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdTwoAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END )" & Str_param &
                " UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " & Str_param &
                " ) AS AllJozCount ) JozCount " &
                "FROM ( SELECT AllKalaanbar.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar FROM ( SELECT DISTINCT * " &
                "FROM ( SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " &
                IIf(RdoVizheh.Checked, " UNION ALL SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id " &
                    "UNION ALL SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch FROM Define_Kala INNER JOIN KalaFactorSell ON KalaFactorSell.IdKala = Define_Kala.Id ", "") &
                " UNION ALL SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " &
                ") AS LIST ) AS AllKalaanbar ,Define_Anbar ) AS AllKala ) AS EndData ) AS AllKalaNfe ) AS AllKalaFe ) AS d ) AS List GROUP BY IdCodeOne ,IdCodeTwo ,Ex_Date ,Activ ,Id ,DK ,Nam ,Batch"
            ' All three parameters are added even when the date bounds leave them unused. @EndDate
            ' carries the upper date only when both ChkDate and ChkTaDate are checked, and
            ' otherwise an empty string, which is what the cost functions receive.
            Dta = New SqlClient.SqlDataAdapter(query, DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@AzDate", FarsiDate1.ThisText & "")
            Dta.SelectCommand.Parameters.AddWithValue("@TaDate", FarsiDate2.ThisText & "")
            Dta.SelectCommand.Parameters.AddWithValue("@EndDate", IIf(ChkDate.Checked = True And ChkTaDate.Checked = True, FarsiDate2.ThisText & "", ""))
            ' A timeout of 0 lets the command run without a time limit, since the correlated
            ' subqueries run per item, batch and warehouse.
            Dta.SelectCommand.CommandTimeout = 0
            Dta.Fill(Ds, "Define_Kala")
            ' Only the grid's predefined columns are shown, so a column added to the query needs a
            ' matching grid column to appear.
            DGV.AutoGenerateColumns = False
            dv = Ds.Tables("Define_Kala").DefaultView
            DGV.DataSource = dv
            DGV.Refresh()
            ' Totals are read from grid cells, so they must be computed after the new data is
            ' bound.
            CalculateMon()
            ' Re-enabled here and in the Catch so a failed query doesn't leave the form locked.
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyMoneyKalaExp", "GetKala")
        End Try
    End Sub
    ''' <summary>
    ''' Esc closes the form and F1 opens the help topic. F2, F3 and F6 act only while their buttons
    ''' are enabled. F5 reloads at the default precision 2, not at Digit, and keeps the current
    ''' RowFilter because dv's table is reused.
    ''' </summary>
    Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Riali_Kala.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnReport.Enabled Then BtnReport_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnSearch.Enabled Then BtnSearch_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            GetKala()
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnKardex.Enabled Then BtnKardex_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking any cell opens the kardex for the current row, the same as F6 or BtnKardex.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        BtnKardex_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Paints a row number beside each row and colours the stock cells by sign. The number is drawn
    ''' from the right edge of the grid, 40 pixels in below 1000 rows and 55 pixels in from 1000
    ''' rows up, which leaves room for the extra digit. The header text is redrawn at a fixed
    ''' position on every row paint.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        If DGV.RowCount < 1000 Then
            Using sb As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, sb, _
       DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, sb, _
                e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using sb As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, sb, _
       DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, sb, _
                e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
        ' Rows whose Cln_Active value is true get a gray background.
        If DGV("Cln_Active", e.RowIndex).Value Then DGV.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Gray
        ' KolCount zero is yellow, negative is pink and positive is white; the same rule follows
        ' for JozCount. Each cell is set explicitly because the grid reuses cell styles.
        If DGV("Cln_KolCount", e.RowIndex).Value = 0 Then
            DGV.Rows(e.RowIndex).Cells("Cln_KolCount").Style.BackColor = Color.Yellow
        ElseIf DGV("Cln_KolCount", e.RowIndex).Value < 0 Then
            DGV.Rows(e.RowIndex).Cells("Cln_KolCount").Style.BackColor = Color.Pink
        ElseIf DGV("Cln_KolCount", e.RowIndex).Value > 0 Then
            DGV.Rows(e.RowIndex).Cells("Cln_KolCount").Style.BackColor = Color.White
        End If
        If DGV("cln_JozCount", e.RowIndex).Value = 0 Then
            DGV.Rows(e.RowIndex).Cells("cln_JozCount").Style.BackColor = Color.Yellow
        ElseIf DGV("cln_JozCount", e.RowIndex).Value < 0 Then
            DGV.Rows(e.RowIndex).Cells("cln_JozCount").Style.BackColor = Color.Pink
        ElseIf DGV("cln_JozCount", e.RowIndex).Value > 0 Then
            DGV.Rows(e.RowIndex).Cells("cln_JozCount").Style.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Checking loads the first-level groups and enables the second-level, item and batch controls.
    ''' Unchecking clears both combo sources, unchecks ChkTwoGroup and disables everything under it.
    ''' Both branches end in Setfilter so the view matches the new state.
    ''' </summary>
    Private Sub ChkGroup_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGroup.CheckedChanged
        If ChkGroup.Checked = True Then
            Get_OneGroup()
            ' Calls the handlers directly so Cmbtwo is loaded for CmbOne's current entry and the
            ' filter is applied even if no selection change fires.
            CmbOne_SelectedIndexChanged(Nothing, Nothing)
            Cmbtwo_SelectedIndexChanged(Nothing, Nothing)
            CmbOne.Enabled = True
            Cmbtwo.Enabled = True
            ChkTwoGroup.Enabled = True
            ' The integer 1 converts to True here.
            ChkKala.Enabled = 1
            ChkSelectBatch.Enabled = 1
            CmbOne.Focus()
        Else
            CmbOne.Enabled = False
            Cmbtwo.Enabled = False
            ChkTwoGroup.Enabled = False
            CmbOne.DataSource = Nothing
            Cmbtwo.DataSource = Nothing
            ChkTwoGroup.Checked = False
            ChkKala.Enabled = False
            TxtName.Enabled = False
            TxtPart.Enabled = False
            ChkSelectBatch.Enabled = False
        End If
        Setfilter()
    End Sub

    ''' <summary>
    ''' Loads every first-level group into CmbOne, showing NamOne and keeping Id as the value that
    ''' Setfilter and the report put into their conditions. A failure closes the form.
    ''' </summary>
    Private Sub Get_OneGroup()
        Try
            Dim DT As New DataTable
            ' This local adapter hides the Dta field, so loading the combo leaves GetKala's
            ' adapter untouched.
            Dim Dta As New SqlClient.SqlDataAdapter
            If Dta IsNot Nothing Then Dta.Dispose()
            Dta = New SqlClient.SqlDataAdapter("SELECT Id, NamOne FROM Define_OneGroup", DataSource)
            Dta.Fill(DT)
            CmbOne.DataSource = DT
            CmbOne.DisplayMember = "NamOne"
            CmbOne.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyMoneyKalaExp", "Get_OneGroup")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Loads the second-level groups under the given first-level Id into Cmbtwo, with Id as the
    ''' value used by the filters. A failure closes the form.
    ''' </summary>
    Private Sub Get_TwoGroup(ByVal Id As Long)
        Try
            Dim DT As New DataTable
            Dim Dta As New SqlClient.SqlDataAdapter
            If Dta IsNot Nothing Then Dta.Dispose()
            Dta = New SqlClient.SqlDataAdapter("SELECT Id, NamTwo FROM  Define_TwoGroup WHERE IdOne =" & Id, DataSource)
            Dta.Fill(DT)
            Cmbtwo.DataSource = DT
            Cmbtwo.DisplayMember = "NamTwo"
            Cmbtwo.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyMoneyKalaExp", "Get_TwoGroup")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears Cmbtwo before reloading it for the new first-level group, then refilters. Any
    ''' exception is ignored, so a SelectedValue that can't become a Long leaves Cmbtwo empty.
    ''' </summary>
    Private Sub CmbOne_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOne.SelectedIndexChanged

        Try
            If ChkGroup.Checked = True Then
                Cmbtwo.DataSource = Nothing
                Get_TwoGroup(CmbOne.SelectedValue)
                Setfilter()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refilters only when the second-level condition is actually in use.
    ''' </summary>
    Private Sub Cmbtwo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmbtwo.SelectedIndexChanged
        If ChkTwoGroup.Checked = True And ChkGroup.Checked = True And Cmbtwo.Enabled = True Then Setfilter()
    End Sub
    ''' <summary>
    ''' Enables the three stock-sign choices and picks RdoP when none is set, so Setfilter always
    ''' has a sign to apply. Checking RdoP here also fires its own handler, so the filter can run
    ''' twice.
    ''' </summary>
    Private Sub ChkMojody_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMojody.CheckedChanged
        If ChkMojody.Checked = True Then
            RdoN.Enabled = True
            RdoP.Enabled = True
            RdoZ.Enabled = True
            If RdoP.Checked = False And RdoZ.Checked = False And RdoN.Checked = False Then RdoP.Checked = True
        Else
            RdoN.Enabled = False
            RdoP.Enabled = False
            RdoZ.Enabled = False
        End If
        Setfilter()
    End Sub

    ''' <summary>
    ''' Only matters while ChkGroup is checked, since the second-level condition is part of the
    ''' group filter.
    ''' </summary>
    Private Sub ChkTwoGroup_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTwoGroup.CheckedChanged
        If ChkGroup.Checked Then
            Setfilter()
        End If
    End Sub
    ''' <summary>
    ''' Each sign radio refilters only from the button becoming checked, so switching between them
    ''' filters once rather than twice.
    ''' </summary>
    Private Sub RdoN_CheckedChanged(sender As Object, e As EventArgs) Handles RdoN.CheckedChanged
        If RdoN.Checked = True And ChkMojody.Checked = True Then Setfilter()
    End Sub
    Private Sub RdoZ_CheckedChanged(sender As Object, e As EventArgs) Handles RdoZ.CheckedChanged
        If RdoZ.Checked = True And ChkMojody.Checked = True Then Setfilter()
    End Sub
    Private Sub RdoP_CheckedChanged(sender As Object, e As EventArgs) Handles RdoP.CheckedChanged
        If RdoP.Checked = True And ChkMojody.Checked = True Then Setfilter()
    End Sub
    ''' <summary>
    ''' Sums Cln_Mon and Cln_EndMon over the rows DGV currently shows, which are those passing dv's
    ''' RowFilter. The running totals go through the textboxes' text. Totals longer than three
    ''' characters are reformatted with thousands separators and no decimals, so 1234567.8 shows as
    ''' 1,234,568. A total such as 12 stays as CDbl gives it.
    ''' </summary>
    Private Sub CalculateMon()
        TxtAllMon.Text = "0"
        TxtEndAllMon.Text = "0"
        Dim FormatedStr As String
        For i As Integer = 0 To DGV.RowCount - 1
            TxtAllMon.Text = CDbl(TxtAllMon.Text) + CDbl(DGV("Cln_Mon", i).Value)
            TxtEndAllMon.Text = CDbl(TxtEndAllMon.Text) + CDbl(DGV("Cln_EndMon", i).Value)
        Next
        If TxtAllMon.Text.Length > 3 Then
            ' Commas are removed before Val, because Val stops reading at the first comma.
            FormatedStr = Format(TxtAllMon.Text.Replace(",", ""))
            TxtAllMon.Text = Format(Val(FormatedStr), "###,###,##0")
        Else
            TxtAllMon.Text = CDbl(TxtAllMon.Text)
        End If
        If TxtEndAllMon.Text.Length > 3 Then
            FormatedStr = Format(TxtEndAllMon.Text.Replace(",", ""))
            TxtEndAllMon.Text = Format(Val(FormatedStr), "###,###,##0")
        Else
            TxtEndAllMon.Text = CDbl(TxtEndAllMon.Text)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds dv.RowFilter from the controls. The stock-sign part alone is "KolCount&gt;0",
    ''' "KolCount=0" or, for RdoN, "KolCount&lt;0". The group part adds the item condition from
    ''' TxtIdName and the batch condition from TxtIdPart only while ChkGroup is checked. With RdoZ,
    ''' CmbOne value 3 and Cmbtwo value 5 the filter is "KolCount=0 AND IdCodeOne=3 AND
    ''' IdCodeTwo=5".
    ''' </summary>
    Private Sub Setfilter()
        Try
            If ChkMojody.Checked = True And Not ChkGroup.Checked Then
                dv.RowFilter = If(RdoP.Checked = True, "KolCount>0", If(RdoZ.Checked = True, "KolCount=0", "KolCount<0"))
            ElseIf Not ChkMojody.Checked And ChkGroup.Checked Then
                ' The batch condition compares the batch column with TxtIdPart, which holds
                ' IdBatchForKala, quoted as text.
                dv.RowFilter = "IdCodeOne=" & CmbOne.SelectedValue & If(ChkTwoGroup.Checked = True, " AND IdCodeTwo=" & Cmbtwo.SelectedValue, "") & If(ChkKala.Checked = True, " AND Id=" & TxtIdName.Text, "") & If(ChkSelectBatch.Checked = True, " AND batch='" & TxtIdPart.Text & "'", "")
            ElseIf ChkMojody.Checked = True And ChkGroup.Checked = True Then
                dv.RowFilter = If(RdoP.Checked = True, "KolCount>0", If(RdoZ.Checked = True, "KolCount=0", "KolCount<0")) & " AND IdCodeOne=" & CmbOne.SelectedValue & If(ChkTwoGroup.Checked = True, " AND IdCodeTwo=" & Cmbtwo.SelectedValue, "") & If(ChkKala.Checked = True, " AND Id=" & TxtIdName.Text, "") & If(ChkSelectBatch.Checked = True, " AND batch='" & TxtIdPart.Text & "'", "")
            Else
                dv.RowFilter = ""
            End If
        Catch ex As Exception
            dv.RowFilter = ""
        End Try
        ' Totals are recomputed after every filter change so they always match the visible rows.
        CalculateMon()
    End Sub

    ''' <summary>
    ''' The sort choices are only read by BtnReport_Click; the grid itself isn't resorted.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSort.CheckedChanged
        If chkSort.Checked = True Then
            rdoidkala.Enabled = True
            rdoNameKala.Enabled = True
        Else
            rdoidkala.Enabled = False
            rdoNameKala.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Raises Digit by one, up to 3. At 3 the button disables itself and requeries at 3 without
    ''' raising it further. Each click re-enables Button2 and requeries with the new precision, then
    ''' shows the unit price columns with Digit decimals.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Button2.Enabled = False Then Button2.Enabled = True
        If Digit = 3 Then
            Button1.Enabled = False
        Else
            Digit += 1
        End If
        GetKala(Digit)
        ' The format strings are set after GetKala, so the new data is painted with the new
        ' precision.
        DGV.Columns("cln_fe").DefaultCellStyle.Format = "N" & Digit
        DGV.Columns("cln_endfe").DefaultCellStyle.Format = "N" & Digit
        DGV.Columns("cln_fe").DefaultCellStyle.NullValue = "0"
        DGV.Columns("cln_endfe").DefaultCellStyle.NullValue = "0"
    End Sub

    ''' <summary>
    ''' Mirror of Button1_Click: lowers Digit to 0 at least, disables itself at 0 and re-enables
    ''' Button1.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Button1.Enabled = False Then Button1.Enabled = True
        If Digit = 0 Then
            Button2.Enabled = False
        Else
            Digit -= 1
        End If

        GetKala(Digit)
        DGV.Columns("cln_fe").DefaultCellStyle.Format = "N" & Digit
        DGV.Columns("cln_endfe").DefaultCellStyle.Format = "N" & Digit
        DGV.Columns("cln_fe").DefaultCellStyle.NullValue = "0"
        DGV.Columns("cln_endfe").DefaultCellStyle.NullValue = "0"
    End Sub

    ''' <summary>
    ''' RdoBuy and RdoEnd only set the unit price label that the report uses.
    ''' </summary>
    Private Sub ChkFe_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFe.CheckedChanged
        If ChkFe.Checked = True Then
            RdoBuy.Enabled = True
            RdoEnd.Enabled = True
        Else
            RdoBuy.Enabled = False
            RdoEnd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checking ChkDate also ticks ChkTaDate so an upper bound is on by default, and each picker
    ''' follows its checkbox. Unchecking disables the controls but keeps their Checked state, which
    ''' GetKala ignores because it tests ChkDate first.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked = True Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
            ChkTaDate.Checked = True
            FarsiDate1.Enabled = ChkAzDate.Checked
            FarsiDate2.Enabled = ChkTaDate.Checked
        Else
            FarsiDate1.Enabled = False
            FarsiDate2.Enabled = False
            ChkAzDate.Enabled = False
            ChkTaDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The lower-bound picker is usable only while its checkbox is checked.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked = True Then
            FarsiDate1.Enabled = True
        Else
            FarsiDate1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The upper-bound picker is usable only while its checkbox is checked.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked = True Then
            FarsiDate2.Enabled = True
        Else
            FarsiDate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Batch selection is typed into TxtPart only while ChkSelectBatch is checked.
    ''' </summary>
    Private Sub ChkSelectBatch_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSelectBatch.CheckedChanged
        If ChkSelectBatch.Checked = True Then
            TxtPart.Enabled = True
        Else
            TxtPart.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Item selection is typed into TxtName only while ChkKala is checked.
    ''' </summary>
    Private Sub ChkKala_CheckedChanged(sender As Object, e As EventArgs) Handles ChkKala.CheckedChanged
        If ChkKala.Checked = True Then
            TxtName.Enabled = True
        Else
            TxtName.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter is ignored and Esc closes the form. Any other key opens Kala_List seeded with that key
    ''' and the current group names, with AccessToFormKalaList set to 1 only while it is open.
    ''' Setting e.Handled keeps the key out of TxtName. A non-empty Tmp_Namkala afterwards counts as
    ''' a selection: the item's id and group names are copied in, any earlier batch choice is
    ''' cleared, and the view is refiltered.
    ''' </summary>
    Private Sub TxtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtName.KeyPress
        If e.KeyChar = ChrW(13) Then Exit Sub
        If e.KeyChar = ChrW(27) Then Me.Close() : Exit Sub
        AccessToFormKalaList = 1
        Using Frm As New Kala_List
            Frm.TxtSearch.Text = e.KeyChar
            Frm.strone = CmbOne.Text
            Frm.strtwo = Cmbtwo.Text
            Frm.ShowDialog()
        End Using
        e.Handled = True
        TxtName.Focus()
        If Tmp_Namkala <> "" Then
            TxtName.Text = Tmp_Namkala
            TxtIdName.Text = IdKala
            TxtGroup.Text = Tmp_OneGroup & "-" & Tmp_TwoGroup
            TxtPart.Clear()
            TxtIdPart.Clear()
            Setfilter()
        End If
        AccessToFormKalaList = 0
    End Sub

    ''' <summary>
    ''' Needs an item first, because FrmBatchList is opened for TxtIdName's item. A non-empty
    ''' NamBatchForKala sets the batch name and id and refilters. Otherwise both batch boxes are
    ''' cleared, and that branch doesn't refilter. Exceptions are ignored.
    ''' </summary>
    Private Sub TxtPart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPart.KeyPress
        Try
            If e.KeyChar = ChrW(13) Then Exit Sub
            If String.IsNullOrEmpty(TxtIdName.Text.Trim) Or String.IsNullOrEmpty(TxtName.Text.Trim) Then
                MessageBox.Show("هیچ کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtPart.Clear()
                TxtName.Focus()
                Exit Sub
            End If
            Using Frm As New FrmBatchList
                Frm.TxtIdKalaBatch.Text = TxtIdName.Text
                Frm.ShowDialog()
            End Using
            e.Handled = True
            TxtPart.Focus()
            If NamBatchForKala <> "" Then
                TxtPart.Text = NamBatchForKala
                TxtIdPart.Text = IdBatchForKala
                Setfilter()
            Else
                TxtPart.Text = ""
                TxtIdPart.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Requeries, then reapplies the filter, which also recomputes the totals.
    ''' </summary>
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        GetKala()
        Setfilter()
    End Sub

    ''' <summary>
    ''' Opens the kardex for the current row's name and id; with no rows it does nothing.
    ''' </summary>
    Private Sub BtnKardex_Click(sender As Object, e As EventArgs) Handles BtnKardex.Click
        Try
            If DGV.RowCount <= 0 Then Exit Sub
            Using FRM As New Kardex_Kala_Exp
                FRM.TxtName.Text = DGV("Cln_Nam", DGV.CurrentRow.Index).Value
                FRM.TxtIdName.Text = DGV("Cln_Id", DGV.CurrentRow.Index).Value
                FRM.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMojodyMoneyKalaExp", "BtnKardex_Click")
        End Try
    End Sub

    ''' <summary>
    ''' After an item is picked in Kala_List, with new-item creation disabled, selects the name cell
    ''' of the first visible row whose Cln_Id equals IdKala. Rows hidden by the filter are not
    ''' searched. If none matches, row 0's name cell is toggled on and then off.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        If DGV.RowCount <= 0 Then Exit Sub
        Using FRM As New Kala_List
            FRM.BtnNewKala.Enabled = False
            FRM.ShowDialog()
        End Using
        If Tmp_Namkala <> "" Then
            If DGV.RowCount > 0 Then
                For i As Integer = 0 To DGV.RowCount - 1
                    If DGV("Cln_Id", i).Value = IdKala Then
                        DGV("Cln_Nam", i).Selected = True
                        Exit Sub
                    End If
                Next
                DGV("Cln_Nam", 0).Selected = True
                DGV("Cln_Nam", 0).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the print query from the same controls as the grid, but puts the group and stock-sign
    ''' conditions into the SQL instead of a RowFilter. It logs the action through TraceUser and
    ''' passes the finished SQL text to FrmPrint.
    ''' </summary>
    Private Sub BtnReport_Click(sender As Object, e As EventArgs) Handles BtnReport.Click
        If DGV.RowCount <= 0 Then
            MessageBox.Show("کالایی وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        StringOptionToPrint = ""
        StringOptionToPrint = " گزارش موجودی ریالی کالا بر حسب  "
        If RdoFifo.Checked Or RdoFifoWMA.Checked Then
            StringOptionToPrint = StringOptionToPrint & " " & RdoFifo.Text
        ElseIf RdoMozon.Checked Then
            StringOptionToPrint = StringOptionToPrint & " " & RdoMozon.Text
        ElseIf RdoVizheh.Checked Then
            StringOptionToPrint = StringOptionToPrint & " " & RdoVizheh.Text
        End If
        ' Group conditions are added only when the selected combos show text; with ChkTwoGroup
        ' checked, both combos must be filled or no group condition is applied at all.
        Dim Str_groups As String = ""
        If ChkGroup.Checked Then
            If ChkTwoGroup.Checked Then
                If String.IsNullOrEmpty(CmbOne.Text) Or String.IsNullOrEmpty(Cmbtwo.Text) Then
                    Str_groups = ""
                Else
                    Str_groups = " and IdCodeOne =" & CmbOne.SelectedValue & " and IdCodeTwo =" & Cmbtwo.SelectedValue
                End If
            Else
                If String.IsNullOrEmpty(CmbOne.Text) Then
                    Str_groups = ""
                Else
                    Str_groups = "  and IdCodeOne =" & CmbOne.SelectedValue
                End If
            End If
        End If
        ' StrFeOrEndFeForMoneyKala gets one of two price labels depending on RdoBuy.
        If RdoBuy.Checked Then
            StrFeOrEndFeForMoneyKala = "فی خرید"
        Else
            StrFeOrEndFeForMoneyKala = "فی تمام شده"
        End If
        ' The sign condition is applied in the WHERE before GROUP BY, so it tests KolCount per
        ' warehouse row, whereas Setfilter tests the grouped KolCount.
        Dim Move As String = ""
        If ChkMojody.Checked Then
            If RdoN.Checked Then
                Move = " and (KolCount<0)"
            ElseIf RdoP.Checked Then
                Move = " and (KolCount>0)"
            ElseIf RdoZ.Checked Then
                Move = " and (KolCount=0)"
            End If
        End If

        ' Sorts by nam unless chkSort is checked with rdoidkala, which sorts by id.
        Dim Sort As String = " Order By nam "
        If chkSort.Checked Then
            If rdoNameKala.Checked Then
                Sort = " Order By nam "
            ElseIf rdoidkala.Checked Then
                Sort = " Order By id "
            End If
        End If
        TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString, "موجودی ریالی کالا", "چاپ گزارش", "", "")
        Dim functio As String = ""
        If RdoMozon.Checked Then
            functio = "GetCostCharge"
        ElseIf RdoFifo.Checked Or RdoFifoWMA.Checked Then
            functio = "GetCostChargefifo"
        ElseIf RdoVizheh.Checked Then
            functio = "GetCostChargeEXP"
        End If

        Dim query As String = ""

        StringOptionToPrint = ""
        StringOptionToPrint = " گزارش موجودی ریالی کالا بر حسب  "
        If RdoFifo.Checked Or RdoFifoWMA.Checked Then
            StringOptionToPrint = StringOptionToPrint & " " & RdoFifo.Text
        ElseIf RdoMozon.Checked Then
            StringOptionToPrint = StringOptionToPrint & " " & RdoMozon.Text
        ElseIf RdoVizheh.Checked Then
            StringOptionToPrint = StringOptionToPrint & " " & RdoVizheh.Text
        End If
        ' FrmPrint receives only SQL text, so the dates are written in as literals, each single
        ' quote doubled to keep the literal closed.
        Dim AzDate As String = Replace(FarsiDate1.ThisText, "'", "''")
        Dim TaDate As String = Replace(FarsiDate2.ThisText, "'", "''")
        Dim Str_param As String = ""
        Dim Str_param1 As String = ""
        ' Same bound rules as GetKala; with ChkDate checked and neither bound checked, no date
        ' limit applies.
        If ChkDate.Checked Then
            If ChkAzDate.Checked And ChkTaDate.Checked Then
                Str_param = "And D_Date>=" & "'" & AzDate & "'" & " And D_Date<=" & "'" & TaDate & "'"
                Str_param1 = "Where D_Date>=" & "'" & AzDate & "'" & " And D_Date<=" & "'" & TaDate & "'"
            ElseIf ChkAzDate.Checked And Not ChkTaDate.Checked Then
                Str_param = "And D_Date>=" & "'" & AzDate & "'"
                Str_param1 = "where D_Date>=" & "'" & AzDate & "'"
            ElseIf Not ChkAzDate.Checked And ChkTaDate.Checked Then
                Str_param = "And D_Date<=" & "'" & TaDate & "'"
                Str_param1 = "where D_Date<=" & "'" & TaDate & "'"
            End If
        End If

        ' Differs from GetKala's query in several ways. Precision is fixed at 2. For Dk = 1,
        ' KolCount is 0 whenever rounded JozCount is 0. Fe and EndFe are skipped only when both
        ' counts equal 0, so negative stock is still priced. The buy branch of the item list also
        ' joins ListFactorBuy. When ExpState is 1, ShamsiExp and MiladiExp are carried in the item
        ' list and matched in every movement subquery, although the final GROUP BY still merges
        ' them per item and batch.
        query = "SELECT DISTINCT IdCodeOne ,IdCodeTwo ,(Select NamOne  from Define_OneGroup where id=List.IdCodeOne) As GroupOne, (Select NamTwo  from Define_TwoGroup where idone=List.IdCodeOne and id=List.IdCodeTwo) As GroupTwo,Ex_Date ,Activ ,id ,dk ,Nam ,Batch " &
            ",sum(COUNTS) AS COUNTS ,sum(KolCount) AS KolCount ,sum(JozCount) AS JozCount ,( CASE WHEN sum(COUNTS) = 0 THEN 0 ELSE (SUM(EndALLMON) / sum(COUNTS)) END ) AS Fe ,SUM(ALLMON) AS ALLMON ,SUM(EndALLMON) AS EndALLMON " &
            "FROM ( SELECT * ,( CASE WHEN FE <> 0 THEN FE ELSE 0 END ) * ( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) AS ALLMON ,( CASE WHEN EndFe <> 0 THEN EndFe ELSE 0 END ) * ( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) AS EndALLMON " &
            "FROM ( SELECT IdCodeOne ,IdCodeTwo ,Ex_date ,Activ ,id ,DK ,Nam ,batch ,ROUND(ISNULL(CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END, 0), 2) AS COUNTS ,( CASE WHEN Dk = 1 AND ROUND(JozCount, 2) = 0 THEN 0 ELSE CASE WHEN dk = 1 AND ROUND(JozCount, 2) <> 0 THEN ROUND(JozCount / dk_joz, 2) ELSE ROUND(KolCount, 2) END END ) AS KolCount ,JozCount " &
            ",Fe = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 ELSE dbo." & functio & " ( id ,( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) ,( CASE WHEN DK = 'True' THEN 'JOZ' ELSE 'KOL' END ) ,'' ,'" &
            IIf(ChkDate.Checked = True And ChkTaDate.Checked = True, TaDate, "") & "' ,'True' " & If(Not RdoMozon.Checked, " ,'0' ", "") & If(RdoVizheh.Checked, " ,Batch ", "") & " ,0 " & IIf(RdoVizheh.Checked, " ,idanbar ", "") &
            " ) END ,EndFe = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 ELSE dbo." & functio & " ( id ,( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) ,( CASE WHEN DK = 'True' THEN 'JOZ' ELSE 'KOL' END ) ,'' ,'" &
            IIf(ChkDate.Checked = True And ChkTaDate.Checked = True, TaDate, "") & "' ,'True' " & If(Not RdoMozon.Checked, " ,'0' ", "") & If(RdoVizheh.Checked, " ,Batch ", "") & " ,1 " & IIf(RdoVizheh.Checked, " ,idanbar ", "") &
            " ) END FROM ( SELECT Ex_date ,Activ ,id ,DK ,dk_joz ,Nam ,batch ,KolCount ,JozCount ,IdCodeOne ,IdCodeTwo ,idanbar FROM ( SELECT Ex_date ,Activ ,id ,DK ,dk_joz ,Nam ,Batch ,ROUND(KolCount, 2) AS KolCount ,ROUND(JozCount, 2) AS JozCount ,IdCodeOne ,IdCodeTwo ,idanbar FROM ( SELECT AllKala.* ,( SELECT ISNULL(SUM(CASE WHEN KolCount >= 0 THEN KolCount END), 0) + ISNULL(SUM(CASE WHEN KolCount < 0 THEN KolCount END), 0) FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " + IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(Kol) * (- 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdOneAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(Kol), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdTwoAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " ) AS AllKolCount ) KolCount ,( SELECT ISNULL(SUM(CASE WHEN AllJozCount.JozCount >= 0 THEN AllJozCount.JozCount END), 0) + ISNULL(SUM(CASE WHEN AllJozCount.JozCount < 0 THEN AllJozCount.JozCount END), 0) " &
            "FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(Joz) * (- 1), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdOneAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKala.id AND IdTwoAnbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKala.id AND Idanbar = AllKala.Idanbar AND ( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) = ( CASE WHEN AllKala.Batch IS NULL THEN '' ELSE AllKala.Batch END ) " &
            IIf(ExpState = 1, " AND ( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) = AllKala.ShamsiExp AND ( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) = AllKala.MiladiExp ", "") & " " & Str_param &
            " ) AS AllJozCount ) JozCount FROM ( SELECT AllKalaanbar.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar FROM ( SELECT DISTINCT * " &
            "FROM ( SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch " &
            IIf(ExpState = 1, " ,( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) AS ShamsiExp ,( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) AS MiladiExp ", "") &
            " FROM Define_Kala INNER JOIN KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id INNER JOIN ListFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor " &
            IIf(RdoVizheh.Checked, " UNION ALL SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch " &
                IIf(ExpState = 1, " ,( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) AS ShamsiExp ,( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) AS MiladiExp ", "") &
                " FROM Define_Kala INNER JOIN KalaFactorBackSell ON KalaFactorBackSell.IdKala = Define_Kala.Id UNION ALL SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch " &
                IIf(ExpState = 1, " ,( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) AS ShamsiExp ,( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) AS MiladiExp ", "") &
                " FROM Define_Kala INNER JOIN KalaFactorSell ON KalaFactorSell.IdKala = Define_Kala.Id ", "") &
            " UNION ALL SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,dk_joz ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ ,( CASE WHEN Batch IS NULL THEN '' ELSE Batch END ) AS Batch " &
            IIf(ExpState = 1, " ,( CASE WHEN ShamsiExp IS NULL THEN '' ELSE ShamsiExp END ) AS ShamsiExp ,( CASE WHEN MiladiExp IS NULL THEN '' ELSE MiladiExp END ) AS MiladiExp ", "") &
            " FROM Define_Kala INNER JOIN Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id ) AS LIST ) AS AllKalaanbar ,Define_Anbar ) AS AllKala ) AS EndData ) AS AllKalaNfe ) AS AllKalaFe ) AS d ) AS List where 1=1 " & Str_groups & Move &
            " GROUP BY IdCodeOne ,IdCodeTwo ,Ex_Date ,Activ ,Id ,DK ,Nam ,Batch  " & Sort

        ' CHoose tells FrmPrint which report layout this SQL belongs to; the dialog runs the query
        ' itself.
        FrmPrint.PrintSQl = query
        FrmPrint.CHoose = "MOJODYMONEYKALAEXP"
        FrmPrint.ShowDialog()

    End Sub
End Class
