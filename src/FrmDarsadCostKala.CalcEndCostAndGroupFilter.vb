' Computes an end cost for each item listed in the grid and filters the item list by group,
' basket, chosen items and name prefix. btnCalcEndCost_Click gathers the grid's item ids and
' builds one SQL query whose cost expression follows the checked costing option. It fills a
' DataTable from that query, writes a discounted cost into Cln_EndFe for each row, then sets
' hasCalculatedEndCost. DGV_CellEndEdit removes blank rows and records the next cell to visit in
' flag_cell_edited, nextColumn and nextRow. The filter handlers build a row-filter expression for
' dv, and choosing a first-level group refills the second-level combo through Fill_Cmb_TwoGroup.
Imports System.Data.SqlClient
Partial Public Class FrmDarsadCostKala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs at least one filled grid row besides the last one. The shared ConectionBank is opened
    ''' for the query and closed again on both success and failure.
    ''' </summary>
    Private Sub btnCalcEndCost_Click(sender As Object, e As EventArgs) Handles btnCalcEndCost.Click

        ' Users flagged by DoNotShowFeBuy get an information message, and the handler stops before
        ' any query runs.
        If DoNotShowFeBuy Then
            MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Collects the grid's item ids into the comma list used by the query's IN clause.
        Dim whereClause As String = ""
        Try
            ' The loop stops at RowCount - 2, so the grid's last row is skipped. Each id gets a
            ' leading comma: ids 5 and 9 give ",5,9", and Substring(1) turns that into "5,9". With
            ' no rows to read, the string stays empty and the handler exits without querying.
            For i = 0 To DGV.RowCount - 2
                whereClause &= "," & DGV("Cln_Idkala", i).Value
            Next
            If whereClause.Length > 0 Then
                whereClause = whereClause.Substring(1)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_CostKala", "btnCalcEndCost_Click")
            Exit Sub
        End Try

        Try
            ' Opens the shared connection only if it is closed, so a connection already open
            ' elsewhere is reused as it is.
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Dim Myda As SqlDataReader = Nothing
            Dim getFE As String = ""
            ' getFE is the SQL expression for one item's unit cost. Each branch passes JozCount
            ' with unit 'JOZ' when DK is 'True', and KolCount with 'KOL' otherwise. The FIFO
            ' options take the max FE row of GetCostChargeFIFOTable for today's date with idpeople
            ' = 0 and T <> 1. The Vizheh option also passes the row's Batch.
            If RdoMozon.Checked Then
                getFE = "dbo.GetCostCharge(id,(CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END )" &
                        ",(CASE WHEN DK = 'True' THEN 'JOZ' ELSE 'KOL' END),'','','True',0)"
            ElseIf RdoFifo.Checked Or RdoFifoWMA.Checked Then
                getFE = "(SELECT max(FE) FROM [dbo].[GetCostChargeFIFOTable] ( id ,( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) ,( CASE WHEN DK = 'True' THEN N'JOZ' ELSE N'KOL' END ), N'" & GetDate(0) & "' ,'' ,1 ,0 ,1 ,0,0 ,0) where idpeople =0 and T<>1)"
            ElseIf RdoVizheh.Checked Then
                getFE = "dbo.GetCostChargeEXP(id,( CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END ) , ( CASE WHEN DK = 'True' THEN 'JOZ' ELSE 'KOL' END ),'','','True','0',Batch,0,0)"
            End If


            Dim tblFe As New DataTable
            ' Read from the inside out. First, items found in KalaFactorBuy or Define_PrimaryKala
            ' are made distinct and paired with every Define_Anbar row, limited to the id list.
            ' Then, for each item and warehouse, KolCount and JozCount are summed from six
            ' sources. Added: opening stock, active buy invoices with Stat = 0, sale returns and
            ' transfers in. Subtracted: sales with Stat = 3, buy returns, damage and transfers
            ' out. Negative results are clamped to 0 before costing.
            Dim sql As String = IIf(RdoFifo.Checked Or RdoFifoWMA.Checked, "", "Select  Id, " & _
               "ROUND(( Case When FE <> 0 And COUNTS<>0 Then FE / COUNTS Else 0 End ), 2) As FE , " & _
               "ROUND(( Case When EndFe <> 0 And COUNTS<>0 Then EndFe / COUNTS Else 0 End ), 2) As EndFe,COUNTS," & _
               "DK,DK_JOZ " & _
               "FROM (") & " Select IdCodeOne , IdCodeTwo , Ex_date , Activ , id , Nam , " & _
                   "ROUND(SUM(KolCount), 2) As KolCount , " & _
                   "ROUND(SUM(JozCount), 2) As JozCount , " & _
                   "ROUND(SUM(Fe * Case When DK = 'True' THEN JozCount ELSE KolCount END), 2) AS FE , " & _
                   "ROUND(SUM(EndFe * CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END), 2) AS EndFe , " & _
                   "ROUND(SUM(ISNULL(CASE WHEN DK = 'True' THEN JozCount ELSE KolCount END, 0)), 2) AS COUNTS , " & _
                   "DK,DK_JOZ " & _
                   "FROM ( SELECT IdCodeOne , IdCodeTwo , Ex_date , Activ , id , " & _
                    "DK,DK_JOZ , " & _
                   "Nam , KolCount , JozCount ," & _
                   "" & IIf(RdoFifo.Checked Or RdoFifoWMA.Checked, " Fe=0", " Fe = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 ELSE " & getFE & " End") & " ," & _
"" & IIf(RdoFifo.Checked Or RdoFifoWMA.Checked, " EndFe=0", " EndFe = CASE WHEN ( KOlCount = 0 AND JozCount = 0 ) THEN 0 ELSE " & getFE & " End") & _
"  FROM ( SELECT Ex_date , Activ , id , " & _
"DK,DK_JOZ , " & _
"Nam , " & _
"KolCount , JozCount , " & _
"IdCodeOne , IdCodeTwo,Idanbar  " & IIf(RdoVizheh.Checked, " , Batch ", "") & _
"" & _
" FROM ( SELECT Ex_date , Activ , id , " & _
"DK ,DK_JOZ, " & _
"Nam , " & _
"case when KolCount <0 then 0 else  ROUND(KolCount, 2) end AS KolCount, " & _
"case when JozCount < 0 then 0 else  ROUND(JozCount, 2)end AS JozCount , " & _
"IdCodeOne , IdCodeTwo,Idanbar  " & IIf(RdoVizheh.Checked, " , Batch ", "") & _
"" & _
" FROM ( SELECT AllKalaAnbar.* , " & _
"( " & _
"SELECT ISNULL(SUM(CASE WHEN KolCount >= 0 THEN KolCount END), 0) + " & _
"ISNULL(SUM(CASE WHEN KolCount < 0 THEN KolCount END), 0) " & _
"FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount " & _
"FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar  " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                "UNION ALL " & _
                "SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount " & _
                "FROM KalaFactorBuy INNER JOIN " & _
                "ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                "WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar  " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                "UNION ALL " & _
                "SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount " & _
                "FROM KalaFactorBackSell INNER JOIN " & _
                "ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                "WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar  " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                "UNION ALL " & _
                "SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount " & _
                "FROM KalaFactorSell INNER JOIN " & _
                "ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                "WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " &
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorBackBuy INNER JOIN " & _
                    "listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                    "WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount " & _
                    "FROM KalaFactorDamage INNER JOIN " & _
                    "listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                    "WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " &
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Kol) * ( 1), 0) AS KolCount " & _
                    "FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Kol) * ( -1), 0) AS KolCount " & _
                    "FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = allKalaAnbar.Batch ", "") & " " & _
                    ") AS AllKolCount " & _
                    ") KolCount , " & _
                "(" & _
                    " SELECT ISNULL(SUM(CASE WHEN AllJozCount.JozCount >= 0 THEN AllJozCount.JozCount END), 0) + " & _
                    "ISNULL(SUM(CASE WHEN AllJozCount.JozCount < 0 THEN AllJozCount.JozCount END), 0) " & _
                    "FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount " & _
                    "FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount " & _
                    "FROM KalaFactorBuy INNER JOIN " & _
                    "ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor " & _
                    "WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount " & _
                    "FROM KalaFactorBackSell INNER JOIN " & _
                    "ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor " & _
                    "WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorSell INNER JOIN " & _
                    "ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor " & _
                    "WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " &
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorBackBuy INNER JOIN " & _
                    "listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor " & _
                    "WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount " & _
                    "FROM KalaFactorDamage INNER JOIN " & _
                    "listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor " & _
                    "WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.id and Idanbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Joz) * ( 1), 0) AS JozCount " & _
                    "FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdTwoAnbar=AllKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = AllKalaAnbar.Batch ", "") & " " & _
                    "UNION ALL " & _
                    "SELECT ISNULL(SUM(Joz) * ( -1), 0) AS JozCount " & _
                    "FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.id AND IdOneAnbar =allKalaAnbar.Idanbar " & IIf(RdoVizheh.Checked, " AND Batch = allKalaAnbar.Batch ", "") & " " & _
                    ") AS AllJozCount " & _
                    ") JozCount FROM ( SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar FROM ( SELECT DISTINCT * FROM ( SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,Define_Kala.DK_JOZ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ " & IIf(RdoVizheh.Checked, " , BATCH ", "") & " FROM Define_Kala INNER JOIN " &
                    "KalaFactorBuy ON KalaFactorBuy.IdKala = Define_Kala.Id " &
                    "UNION ALL " &
                    "SELECT Define_Kala.Ex_date ,Define_Kala.Id ,Define_Kala.DK ,Define_Kala.DK_JOZ,Define_Kala.Nam ,Define_Kala.IdCodeOne ,Define_Kala.IdCodeTwo ,Define_Kala.Activ " & IIf(RdoVizheh.Checked, " , BATCH ", "") & " " &
                    "FROM Define_Kala INNER JOIN " &
                    "Define_PrimaryKala ON Define_PrimaryKala.IdKala = Define_Kala.Id " &
                    ") AS LIST ) AS AllKala ,Define_Anbar where AllKala.Id in (" & whereClause & ")) AS AllKalaAnbar) AS EndData ) AS AllKalaNfe ) AS AllKalaFe ) AS AllKalaFe2 GROUP BY IdCodeOne , IdCodeTwo , Ex_date , Activ , id , Nam , DK,DK_JOZ " & IIf(RdoFifo.Checked Or RdoFifoWMA.Checked, "", ") AS AllKalaFe3")

            ' SqlDataAdapter.Fill leaves an already opened connection open, so it is closed
            ' explicitly right after.
            Using ds As New SqlDataAdapter(sql, ConectionBank)
                ds.Fill(tblFe)
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            ' Matches each grid row, except the last, to its result row by item id. The cost
            ' written comes from GetCostKalaWithDiscount, which receives the item's total COUNTS,
            ' today's date, and KOL when DK is "False" or JOZ otherwise.
            If tblFe.Rows.Count > 0 Then
                For idGrid As Integer = 0 To DGV.Rows.Count - 2
                    ' For id 5 the filter is "Id=5". DefaultView(0) is then the first matching
                    ' row.
                    tblFe.DefaultView.RowFilter = "Id=" & DGV("Cln_Idkala", idGrid).Value
                    If tblFe.DefaultView.ToTable().Rows.Count > 0 Then
                        DGV("Cln_EndFe", idGrid).Value = GetCostKalaWithDiscount(tblFe.DefaultView(0)("id"), tblFe.DefaultView(0)("COUNTS"), IIf(tblFe.DefaultView(0)("DK") = "False", "KOL", "JOZ"), PublicFunction.GetDate(0), "",
                                                                                 "True", "True", "0", "0", "1", 0.0, 0)
                    Else
                        ' Items with no result row get an end cost of 0.
                        DGV("Cln_EndFe", idGrid).Value = 0
                    End If
                Next
            End If


            ' Reached only after every row was written. An exception leaves hasCalculatedEndCost
            ' unchanged.
            hasCalculatedEndCost = True

        Catch ex As Exception
            ' The query or the per-row cost call may throw while the connection is open, so it is
            ' closed here as well before logging.
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_CostKala", "btnCalcEndCost_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Decides the next cell to visit after an edit: Cln_CostFinal, then ClnDarsad1 to ClnDarsad5,
    ''' then Cln_Name of the following row. Only the targets are recorded here; nothing in this
    ''' handler moves the focus.
    ''' </summary>
    Private Sub DGV_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If e.RowIndex <> DGV.RowCount - 1 Then
            ' A null or empty value removes the current row, but only when that row is not the
            ' last one and its Cln_Name is also DBNull.
            If DGV(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Then
                If DGV.CurrentRow.Index < DGV.RowCount - 1 And DGV("Cln_Name", DGV.CurrentRow.Index).Value Is DBNull.Value Then
                    DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
                End If
            Else
                If String.IsNullOrEmpty(DGV(e.ColumnIndex, e.RowIndex).Value) Then
                    If DGV.CurrentRow.Index < DGV.RowCount - 1 And DGV("Cln_Name", DGV.CurrentRow.Index).Value Is DBNull.Value Then
                        DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
                    End If
                Else
                    ' An empty text value leaves the handler without choosing a next cell.
                    If DGV(e.ColumnIndex, e.RowIndex).Value.ToString.Length = 0 Then
                        Exit Sub
                    End If

                    Dim CurrentRow = DGV.CurrentRow.Index
                    ' Each column in the percent chain points to the next column in the same row.
                    ' Columns outside the chain leave the recorded target unchanged.
                    If e.ColumnIndex = DGV.Columns("Cln_CostFinal").Index Then
                        flag_cell_edited = True
                        nextColumn = DGV.Columns("ClnDarsad1").Index
                        nextRow = DGV.CurrentRow.Index

                    ElseIf e.ColumnIndex = DGV.Columns("ClnDarsad1").Index Then
                        flag_cell_edited = True
                        nextColumn = DGV.Columns("ClnDarsad2").Index
                        nextRow = DGV.CurrentRow.Index

                    ElseIf e.ColumnIndex = DGV.Columns("ClnDarsad2").Index Then
                        flag_cell_edited = True
                        nextColumn = DGV.Columns("ClnDarsad3").Index
                        nextRow = DGV.CurrentRow.Index

                    ElseIf e.ColumnIndex = DGV.Columns("ClnDarsad3").Index Then
                        flag_cell_edited = True
                        nextColumn = DGV.Columns("Clndarsad4").Index
                        nextRow = DGV.CurrentRow.Index

                    ElseIf e.ColumnIndex = DGV.Columns("Clndarsad4").Index Then
                        flag_cell_edited = True
                        nextColumn = DGV.Columns("ClnDarsad5").Index
                        nextRow = DGV.CurrentRow.Index

                    ElseIf e.ColumnIndex = DGV.Columns("ClnDarsad5").Index Then
                        ' After the fifth percent column, focus goes to the name column of the
                        ' next row, one index further down.
                        flag_cell_edited = True
                        nextColumn = DGV.Columns("Cln_Name").Index
                        nextRow = DGV.CurrentRow.Index + 1
                    End If
                End If
            End If
        Else
            ' Editing in the grid's last row always sends focus to ClnDarsad1 in that same row.
            flag_cell_edited = True
            nextColumn = DGV.Columns("ClnDarsad1").Index
            nextRow = DGV.CurrentRow.Index
        End If
    End Sub

    ''' <summary>
    ''' Opens the item list as a modal dialog with new-item creation disabled. If Tmp_Namkala is
    ''' non-empty afterwards, it selects the name cell of the first grid row whose Cln_Idkala equals
    ''' IdKala.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        If DGV.RowCount <= 0 Then Exit Sub
        Dim F1 As New Kala_List
        F1.BtnNewKala.Enabled = False
        F1.ShowDialog()
        If PublicFunction.Tmp_Namkala <> "" Then
            ' A grid holding only its last row is not scanned. The scan itself includes the last
            ' row.
            If DGV.RowCount > 1 Then
                For i As Integer = 0 To DGV.RowCount - 1
                    If DGV.Item("Cln_Idkala", i).Value = IdKala Then
                        DGV("Cln_Name", i).Selected = True
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub


    Private Sub cmbTwoGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTwoGroup.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Builds a DataView filter in which each part is prefixed with " and " only when something
    ''' comes before it. Example: group one 3, group two 7 and search text "ab" give "IdCodeOne =3
    ''' and IdCodeTwo=7 and Nam Like 'ab%'".
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            Dim FilterTable As String = ""

            If ChkOneGroup.Checked Then FilterTable = "IdCodeOne =" & cmbOneGroup.SelectedValue
            If ChkTwoGroup.Checked Then FilterTable = FilterTable & IIf(FilterTable = "", "IdCodeTwo=" & cmbTwoGroup.SelectedValue, " and IdCodeTwo=" & cmbTwoGroup.SelectedValue)
            ' The basket and multi-item parts are added only when their checkbox is ticked and the
            ' stored string (FilterIdSabad or StrMultiIdkala) is non-empty.
            If ChkSabad.Checked Then
                FilterTable = FilterTable & IIf(FilterIdSabad = "", "", IIf(FilterTable = "", FilterIdSabad, " and " & FilterIdSabad))
            End If
            If ChkMultiKala.Checked Then
                FilterTable = FilterTable & IIf(StrMultiIdkala = "", "", IIf(FilterTable = "", "Idkala in (" & StrMultiIdkala & ")", " and Idkala in (" & StrMultiIdkala & ")"))
            End If
            ' The name test is a prefix match. Single quotes in the search text are doubled so
            ' they stay inside the literal.
            FilterTable = FilterTable & IIf(String.IsNullOrEmpty(TxtSearch.Text.Trim), "", IIf(FilterTable = "", "Nam Like '" & TxtSearch.Text.Trim.Replace("'", "''") & "%'", " and Nam Like '" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"))
            ' An expression that dv cannot parse throws here and is passed to GetError.
            dv.RowFilter = FilterTable
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "btnFilter_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Ticking only enables the controls, and the filter is applied later by btnFilter. Unticking
    ''' disables both group combos, clears and disables ChkTwoGroup, and re-filters at once.
    ''' </summary>
    Private Sub ChkOneGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOneGroup.CheckedChanged
        Dim FilterTable As String
        If ChkOneGroup.Checked = True Then
            cmbOneGroup.Enabled = True
            ChkTwoGroup.Enabled = True
        Else
            cmbOneGroup.Enabled = False
            ChkTwoGroup.Checked = False
            ChkTwoGroup.Enabled = False
            cmbTwoGroup.Enabled = False
        End If
        ' Both group checkboxes are off by this point, so only the name-prefix part can be added.
        ' Any basket or multi-item filter set earlier is dropped from dv.
        If ChkOneGroup.Checked = False Then
            Try
                FilterTable = ""

                If ChkOneGroup.Checked Then FilterTable = "IdCodeOne =" & cmbOneGroup.SelectedValue
                If ChkTwoGroup.Checked Then FilterTable = FilterTable & IIf(FilterTable = "", "IdCodeTwo=" & cmbTwoGroup.SelectedValue, " and IdCodeTwo=" & cmbTwoGroup.SelectedValue)

                FilterTable = FilterTable & IIf(String.IsNullOrEmpty(TxtSearch.Text.Trim), "", IIf(FilterTable = "", "Nam Like '" & TxtSearch.Text.Trim.Replace("'", "''") & "%'", " and Nam Like '" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"))
                dv.RowFilter = FilterTable
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDarsadCostKala", "ChkOneGroup_CheckedChanged")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ticking enables the second-level combo and refills it for the currently selected first-level
    ''' group. Any exception is ignored.
    ''' </summary>
    Private Sub ChkTwoGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTwoGroup.CheckedChanged
        Try
            If ChkTwoGroup.Checked Then
                cmbTwoGroup.Enabled = True
                If cmbOneGroup.SelectedIndex <> -1 Then
                    Fill_Cmb_TwoGroup(cmbOneGroup.SelectedValue)
                End If
            Else
                cmbTwoGroup.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each change of the first-level selection refills the second-level combo, but only while an
    ''' item is selected (index is not -1). Exceptions are ignored.
    ''' </summary>
    Private Sub cmbOneGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOneGroup.SelectedIndexChanged

        Try

            If cmbOneGroup.SelectedIndex <> -1 Then
                Fill_Cmb_TwoGroup(cmbOneGroup.SelectedValue)
            End If
        Catch ex As Exception

        End Try

    End Sub


End Class
