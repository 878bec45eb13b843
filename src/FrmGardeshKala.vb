' Lets the user pick items from a grid, optionally limit them by a date range and a warehouse, and
' prints a stock-movement report for them. Load checks access, then fills the item grid (GetKala)
' and the warehouse combo (Get_Anbar). The two search buttons open Kala_List and read back its
' choice through the shared IdKala, Tmp_Namkala and AllSelectKala values. BtnPrint_Click validates
' the filters and turns them into SQL fragments. It then builds one of two SQL statements, one for
' cumulative totals and one for a from-date period with a computed opening balance, and gives that
' text and a caption to FrmPrint.
Imports System.Data.SqlClient
Public Class FrmGardeshKala
    Private Sub FrmGardeshKala_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A result of "-1" skips both checks. An empty result means no rights are set, and a first
        ' character of "0" means access is blocked; either one closes the form.
        Access_Form = Get_Access_Form("F197")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Close()
                Exit Sub
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Close()
                    Exit Sub
                End If
            End If
        End If

        ' Users barred from seeing purchase prices get a notice and the form closes, because every
        ' column of the report is built from purchase and sale amounts.
        If DoNotShowFeBuy Then
            MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Close()
        End If

        ' The date controls start disabled and only become usable through ChkTime.
        ChkAzDate.Enabled = False
        ChkTaDate.Enabled = False
        FarsiDate1.Enabled = False
        FarsiDate2.Enabled = False
        Call GetKala()
        Call Get_Anbar()
        DGV.Columns("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub
    ''' <summary>
    ''' Loads every item with its two-level group name, such as "GroupA-GroupB", sorted by group
    ''' one, group two, then name. The second join matches both the group id and its parent, so an
    ''' item whose second group is not under its first group is left out.
    ''' </summary>
    Private Sub GetKala()
        Try
            Dim ds As New DataTable
            Using da As New SqlDataAdapter("SELECT Define_Kala.Activ,Define_Kala.Id,Define_Kala.Nam , Define_OneGroup.NamOne +'-'+ Define_TwoGroup.NamTwo As GroupKala FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne  Order by NamOne ,NamTwo ,Nam", DataSource)
                da.Fill(ds)
            End Using
            ' Columns are not generated, so the grid shows only its designer columns (Cln_Id,
            ' Cln_Nam, Cln_Select) bound to this table.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = ds
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmGardeshKala", "GetKala")
        End Try

    End Sub

    ''' <summary>
    ''' Escapes text for use inside an N'...' SQL literal by doubling each single quote, so "a'b"
    ''' becomes "a''b". Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Opens Kala_List as a single-pick dialog, then moves the selection to the grid row whose
    ''' Cln_Id equals the shared IdKala. Tmp_Namkala being non-empty is taken as a sign that
    ''' something was picked. Errors are swallowed.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Try
            If DGV.RowCount <= 0 Then Exit Sub
            Using frm As New Kala_List()
                frm.BtnNewKala.Enabled = False
                frm.ShowDialog()
            End Using
            If Tmp_Namkala <> "" Then
                ' With only one row nothing is moved. When no row matches, selecting and then
                ' deselecting the first cell leaves nothing highlighted.
                If DGV.RowCount > 1 Then
                    For i As Integer = 0 To DGV.RowCount - 1
                        If DGV.Item("Cln_Id", i).Value = IdKala Then
                            DGV.Item("Cln_Nam", i).Selected = True
                            Exit Sub
                        End If
                    Next
                    DGV.Item("Cln_Nam", 0).Selected = True
                    DGV.Item("Cln_Nam", 0).Selected = False
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens Kala_List in multi-select mode. Ticks Cln_Select on every grid row whose id appears in
    ''' the shared AllSelectKala array. Ticks that were already set are kept, so repeated searches
    ''' add to the selection.
    ''' </summary>
    Private Sub BtnSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch2.Click
        Try
            Using frm As New Kala_List
                ' The shared array is emptied before the dialog so that only this dialog's picks
                ' are applied. It is emptied again after use, and also on error, so a later search
                ' starts clean.
                Array.Resize(AllSelectKala, 0)
                frm.ChkAll.Visible = True
                frm.DGV.Columns("Cln_select").Visible = True
                frm.ShowDialog()
            End Using
            Try
                If AllSelectKala.Length > 0 Then
                    ' Compares each row with each picked item, so the cost grows with rows times
                    ' picks.
                    For i As Integer = 0 To DGV.RowCount - 1
                        For x As Integer = 0 To AllSelectKala.Length - 1
                            If AllSelectKala(x).IdKala = DGV.Item("Cln_Id", i).Value Then
                                DGV.Item("Cln_Select", i).Value = True
                            End If
                        Next
                    Next
                    Array.Resize(AllSelectKala, 0)
                End If
                DGV.Focus()
            Catch ex As Exception
                Array.Resize(AllSelectKala, 0)
            End Try
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Sets or clears the tick on every row to match ChkAll.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        If DGV.RowCount <= 0 Then Exit Sub
        For i As Integer = 0 To DGV.RowCount - 1
            DGV.Item("Cln_Select", i).Value = ChkAll.Checked
        Next
    End Sub

    ''' <summary>
    ''' ChkTime is the master switch for date filtering. Turning it off unchecks both bound boxes,
    ''' and their handlers also blank and disable the matching date box. The explicit resets then
    ''' clear everything whatever order the events fire in.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Checked Then
            ChkAzDate.Enabled = True
            ChkTaDate.Enabled = True
            FarsiDate1.Enabled = True
            FarsiDate2.Enabled = True
        Else
            ChkAzDate.Enabled = False
            ChkTaDate.Checked = False
            ChkAzDate.Checked = False
            ChkTaDate.Enabled = False
            FarsiDate1.Enabled = False
            FarsiDate2.Enabled = False
            FarsiDate1.ThisText = ""
            FarsiDate2.ThisText = ""
        End If

    End Sub

    ''' <summary>
    ''' Checking the from-date box prefills it with GetDate(0) and focuses it. Unchecking it empties
    ''' the box, which BtnPrint_Click reads as no lower bound.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate1.Enabled = True
            FarsiDate1.Focus()
        Else
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = ""
        End If

    End Sub

    ''' <summary>
    ''' Works like the from-date handler, but for the to-date box.
    ''' </summary>
    Private Sub ChkTaDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.Focus()
        Else
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = ""
        End If

    End Sub

    ''' <summary>
    ''' Validates the filters, turns them into SQL fragments and a caption, and chooses the query.
    ''' Without a from-date it uses cumulative totals. With a from-date it splits movements into an
    ''' opening balance and in-period movements. The form is disabled while FrmPrint is open and is
    ''' enabled again on every exit path.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show("کالایی وجود ندارد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If ChkTime.Checked Then
                If ChkAzDate.Checked = False And ChkTaDate.Checked = False Then
                    MessageBox.Show("محدوده تاریخ مشخص نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If ChkAzDate.Checked Then
                    If String.IsNullOrEmpty(FarsiDate1.ThisText) Then
                        MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                If ChkTaDate.Checked Then
                    If String.IsNullOrEmpty(FarsiDate2.ThisText) Then
                        MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                ' Dates are compared as plain strings, so the order is only right when both have
                ' the same fixed-width, zero-padded layout.
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    If FarsiDate1.ThisText > FarsiDate2.ThisText Then
                        MessageBox.Show("محدوده تاریخ اشتباه است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            End If
            Me.Enabled = False
            Dim Str_date0 As String = ""
            Dim Str_date2 As String = ""

            ' Str_date0 is read only by the cumulative query. That query is used when ChkTime is
            ' off or only a to-date is set, so in practice it gets the " And D_date <=" form
            ' appended after its join condition. The period query filters dates itself through
            ' @Date1 and @Date2. Str_date2 is the readable caption passed to the report.
            If ChkTime.Checked Then
                If ChkAzDate.Checked = True And ChkTaDate.Checked = True Then
                    Str_date0 = " ( D_date >=N'" & SqlText(FarsiDate1.ThisText) & "' AND D_date <=N'" & SqlText(FarsiDate2.ThisText) & "')"
                    Str_date2 = "از تاریخ : " & FarsiDate1.ThisText & " تا تاریخ : " & FarsiDate2.ThisText & " "
                ElseIf ChkAzDate.Checked = True And ChkTaDate.Checked = False Then
                    Str_date0 = " ( D_date >=N'" & SqlText(FarsiDate1.ThisText) & "')"
                    Str_date2 = "از تاریخ : " & FarsiDate1.ThisText & ""
                ElseIf ChkAzDate.Checked = False And ChkTaDate.Checked = True Then
                    Str_date0 = " And D_date <=N'" & SqlText(FarsiDate2.ThisText) & "'"
                    Str_date2 = "تا تاریخ : " & FarsiDate2.ThisText & ""
                End If
            End If
            ' When no sort option is checked, Ord stays empty and the rows come back in whatever
            ' order the server returns.
            Dim Ord As String = ""
            If RdoNam.Checked Then
                Ord = " Order by NamKala "
            ElseIf RdoIdkala.Checked Then
                Ord = " Order by Id "
            ElseIf RdoGroupOne.Checked Then
                Ord = " Order by Namone "
            ElseIf RdoGroupTwo.Checked Then
                Ord = " Order by NamTwo "
            End If
            ' Builds an id list from the ticked rows, for example ids 5 and 9 ticked out of 20
            ' rows gives " And Id in (5,9)". When every row is ticked, the list is dropped
            ' entirely, which is the same as no item filter. When none are ticked, printing stops.
            Dim String_idNo1 As String = ""
            Dim Cnt As Long = 0
            String_idNo1 = " And Id in ("
            For i As Integer = 0 To DGV.RowCount - 1
                If DGV.Item("Cln_Select", i).Value = True Then
                    String_idNo1 = String_idNo1 & (DGV.Item("Cln_Id", i).Value & ",")
                    Cnt += 1
                End If
            Next
            If Cnt = DGV.RowCount Then
                String_idNo1 = ""
            ElseIf Cnt > 0 Then
                String_idNo1 = String_idNo1.Substring(0, String_idNo1.Length - 1)
                String_idNo1 = String_idNo1 & ")"
            Else
                MessageBox.Show("کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Enabled = True
                Exit Sub
            End If

            ' The warehouse filter applies only when ChkAnbar is on and the combo has text. It
            ' targets the IdAnbar column of the union, so transfers count against whichever
            ' warehouse their branch supplies.
            Dim Str_Anbar = ""
            If ChkAnbar.Checked Then
                If String.IsNullOrEmpty(CmbAnbar.Text) Then
                    Str_Anbar = ""
                Else
                    Str_Anbar = " And IdAnbar =" & CmbAnbar.SelectedValue
                End If
            End If

            Dim Ord_AnbarEX As String = ""
            ' With batch or part tracking on (ExpState or PartNumber equal to 1), Batch is added
            ' to each union branch, to the grouping and to the select list. Each item then gives
            ' one row per batch, and Batch is passed to the cost function.
            Dim Date_Forosh As String = IIf(ExpState = 1 Or PartNumber = 1, ",Batch", "")
            Dim Date_Forosh3 As String = IIf(ExpState = 1 Or PartNumber = 1, ",ISNULL(Batch,'') as Batch", "")
            Dim Str_date1 As String = ""
            ' Only the period query uses Str_date1. It is the from-date run through DECDAY and is
            ' used as the date argument when costing the opening quantity.
            If ChkTime.Checked And ChkAzDate.Checked Then
                Str_date1 = SqlText(DECDAY(FarsiDate1.ThisText))
            End If

            Using frm As New FrmPrint
                ' With a production line, transfers linked to a ProductionId are added as Pre -1
                ' (leaving IdOneAnbar, counted as sent) and Pre -2 (entering IdTwoAnbar, counted
                ' as received). The plain transfer branches take only rows with a null transid.
                If hasProductionLine Then
                    Ord_AnbarEX = " UNION ALL 
                                  SELECT Pre = -1,IdKala,Kol,Joz,Mon,D_date,IdOneAnbar " & Date_Forosh3 & " FROM Tranlate_Anbar WHERE IdOneAnbar > 0 AND (Tranlate_Anbar.ProductionId IS NOT NULL AND Tranlate_Anbar.ProductionId > 0) UNION ALL
                                  SELECT Pre = -2,IdKala,Kol,Joz,Mon,D_date,IdTwoAnbar " & Date_Forosh3 & " FROM Tranlate_Anbar WHERE IdTwoAnbar > 0 AND (Tranlate_Anbar.ProductionId IS NOT NULL AND Tranlate_Anbar.ProductionId > 0) "
                End If
                ' This is the cumulative query. Pre 0 is opening stock. Pre 1, 2, 7 and -2 are
                ' receipts, and Pre 3, 4, 5, 6 and -1 are issues, where the return rows 2 and 4
                ' are already negated. Quantity uses Joz when Dk = 1 and Kol otherwise. For
                ' example, opening 10 costing 1000 plus receipts of 5 costing 600 gives SumCount
                ' 15 and SumFe about 106.7. Sending 4 leaves EndCount 11, priced by
                ' GetCostChargeExp when SodType = 2 and by GetCostChargeFIFO2 otherwise, up to
                ' @Date2. @IdAnbar is 0 when no warehouse filter is set. With ChkCost on, sales
                ' are valued at round(FeEffective,1) times quantity instead of Mon - DarsadMon.
                If ChkTime.Checked = False Or (ChkTime.Checked = True And ChkAzDate.Checked = False And ChkTaDate.Checked = True) Then
                    frm.PrintSQl = "Declare @SodType Int = (SELECT TOP 1 SodType FROM SettingProgram);Declare @IdAnbar int=" & If(String.IsNullOrEmpty(Str_Anbar), "0", CmbAnbar.SelectedValue) & ";DECLARE @Date2 Nvarchar(10) = N'" & SqlText(FarsiDate2.ThisText) & "'; 
                                         SELECT IdKala AS Id, NamOne, NamTwo, NamKala AS Nam, Define_Vahed.Nam AS NameVahed, PrimCount = round(PrimCount, 1), PremAvgFe = round(PrimFe, 1), PrimCost = round(PrimCost, 1), ImportCount = round(ImportCount, 1), ImportAvgFe = round(ImportFe, 1), ImportCost = round(ImportCost, 1), SumCount = round(SumCount, 1), SumAvgFe = round(SumFe, 1), SumCost = round(SumCost, 1), SendCount = round(SendCount, 1), SendAvgFe = round(SendFe, 1), SendCost = round(SendCost, 1), EndCount = round(EndCount, 1), EndAvgFe = round(EndFe, 1), EndCost = round(EndCount * EndFe, 1), ManualCode FROM ( 
                                         SELECT NamKala, Manualcode, Idkala, IdVahed, IdCodeOne, IdCodeTwo, PrimCount
                                         ,PrimFe = CASE WHEN PrimCount = 0 THEN 0 ELSE PrimCost / PrimCount END
                                         ,PrimCost, ImportCount, ImportFe = CASE WHEN ImportCount = 0 THEN 0 ELSE ImportCost / ImportCount END
                                         ,ImportCost, SumCount = PrimCount + ImportCount
                                         ,SumFe = CASE WHEN (PrimCount + ImportCount) = 0 THEN 0 ELSE (PrimCost + ImportCost) / (PrimCount + ImportCount) END
                                         ,SumCost = PrimCost + ImportCost, SendCount, SendFe = CASE WHEN SendCount = 0 THEN 0 ELSE SendCost / SendCount END, SendCost
                                         ,EndCount = (PrimCount + ImportCount) - SendCount
                                         ,EndFe = CASE WHEN ((PrimCount + ImportCount) - SendCount) <= 0 THEN 0 ELSE (CASE WHEN @SodType = 2 THEN dbo.GetCostChargeExp(IdKala, ((PrimCount + ImportCount) - SendCount), CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END, '', @Date2, 1, 0, " & IIf(ExpState = 1 Or PartNumber = 1, "Batch", "''") & ", 1, @IdAnbar) Else dbo.GetCostChargeFIFO2(IdKala, ((PrimCount + ImportCount) - SendCount), CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END, '', @Date2, 1, 0, 1, 0, @IdAnbar) END ) END FROM ( 
                                         SELECT Idkala, Max(Define_Kala.Nam) AS NamKala, Max(Define_Kala.Ex_Date) AS ManualCode, Define_Kala.Dk, Max(IdVahed) AS IdVahed, MAX(IdCodeOne) AS IdCodeOne, MAX(IdCodeTwo) AS IdCodeTwo 
                                         ,PrimCount = isnull(sum(case When pre in (0) then + (CASE WHEN Dk = 1 THEN Joz ELSE Kol END) Else 0 End),0) 
                                         ,PrimCost = isnull(sum(case When pre in (0) then + (Mon) Else 0 End),0) 
                                         ,ImportCount = isnull(sum(case When pre in (1,-2,7,2) then + (CASE WHEN Dk = 1 THEN Joz ELSE Kol END) Else 0 End),0) 
                                         ,ImportCost = isnull(sum(case When pre in (1,-2,7,2) then + (Mon) Else 0 End),0) 
                                         ,SendCount = isnull(sum(case When pre in (3,5,6,-1,4) then + (CASE WHEN Dk = 1 THEN Joz ELSE Kol END) Else 0 End),0) 
                                         ,SendCost = isnull(sum(case When pre in (3,5,6,-1,4) then + (Mon) Else 0 End),0) " & Date_Forosh & " FROM (
                                          SELECT Pre = 1, IdKala, KalaFactorBuy.KolCount AS Kol, KalaFactorBuy.JozCount AS Joz,Mon=Mon - DarsadMon, D_date,IdAnbar " & Date_Forosh3 & " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 ) AND (ListFactorBuy.Stat = 0) UNION ALL 
                                          SELECT Pre = 2, IdKala, KalaFactorBackBuy.KolCount * -1 AS Kol, KalaFactorBackBuy.JozCount * -1 AS Joz, Mon =(Mon - DarsadMon ) * -1, D_date,IdAnbar " & Date_Forosh3 & " FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND ListFactorBackBuy.Activ = 1 ) UNION ALL 
                                          SELECT Pre = 3, IdKala, KalaFactorSell.KolCount AS Kol, KalaFactorSell.JozCount AS Joz" & If(ChkCost.Checked, ",Mon=round(isnull(FeEffective,0),1) * (CASE WHEN isnull(KalaFactorSell.JozCount,0) = 0 THEN isnull(KalaFactorSell.KolCount,0) ELSE isnull(KalaFactorSell.JozCount,0) END)", ",Mon = Mon - DarsadMon") & ",D_date,IdAnbar " & Date_Forosh3 & " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 ) AND (ListFactorSell.Stat = 3) UNION ALL 
                                          SELECT Pre = 4, IdKala, KalaFactorBackSell.KolCount * -1 AS Kol , KalaFactorBackSell.JozCount * -1  AS Joz" & If(ChkCost.Checked, ",Mon =((round(isnull(FeEffective, 0), 1) * ( CASE WHEN isnull(KalaFactorBackSell.JozCount, 0) = 0 THEN isnull(KalaFactorBackSell.KolCount, 0) ELSE isnull(KalaFactorBackSell.JozCount, 0) END )) - DarsadMon ) * - 1", ",Mon = (Mon - DarsadMon) * -1") & ",D_date,IdAnbar " & Date_Forosh3 & " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) UNION ALL 
                                          SELECT Pre = 5, IdKala, KalaFactorDamage.KolCount AS Kol, KalaFactorDamage.JozCount AS Joz,Mon, D_date,IdAnbar " & Date_Forosh3 & " FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) UNION ALL 
                                          SELECT Pre = 6, IdKala, Tranlate_Anbar.Kol AS Kol, Tranlate_Anbar.Joz AS Joz,Mon, D_date,IdOneAnbar " & Date_Forosh3 & " FROM Tranlate_Anbar WHERE transid IS NULL UNION ALL 
                                          SELECT Pre = 7, IdKala, Tranlate_Anbar.Kol AS Kol, Tranlate_Anbar.Joz AS Joz,Mon,D_date,IdTwoAnbar" & Date_Forosh3 & " FROM Tranlate_Anbar WHERE transid IS NULL UNION ALL 
                                          SELECT Pre = 0, IdKala, Count_Kol AS Kol, Count_Joz AS Joz,Mon, D_date,IdAnbar " & Date_Forosh3 & "  FROM Define_PrimaryKala
                                         " & Ord_AnbarEX & " )
                                         AS AllKala inner join Define_Kala On Define_Kala.id=AllKala.IdKala " & Str_Anbar & Str_date0 & String_idNo1 & " Group By IdKala,Dk " & Date_Forosh & ") As AllKala1 ) As AllKala2 
                                         INNER JOIN Define_OneGroup ON AllKala2.IdCodeOne = Define_OneGroup.id INNER JOIN Define_twogroup ON AllKala2.IdCodeTwo = Define_twogroup.id INNER JOIN Define_Vahed ON AllKala2.IdVahed = Define_Vahed.id " & Ord
                Else
                    ' This is the period query, used when a from-date is set. PrimCount is all
                    ' opening stock (Pre 0, any date) plus the net movements before @Date1. For
                    ' example, opening 4 plus 10 bought and 3 sold earlier gives 11. Receipts and
                    ' issues count only from @Date1 to @Date2, and an empty @Date2 means there is
                    ' no upper bound. PrimFe prices the opening quantity through the cost function
                    ' at Str_date1. When that returns 0 for a positive quantity, the display falls
                    ' back to PrimFe0, the average opening-stock price (Mon total divided by
                    ' quantity). The sum figures are rebuilt from that shown opening price, and
                    ' all values are rounded to whole numbers.
                    frm.PrintSQl = "Declare @SodType INT = (SELECT TOP 1 SodType FROM SettingProgram);Declare @IdAnbar int=" & If(String.IsNullOrEmpty(Str_Anbar), "0", CmbAnbar.SelectedValue) & ";DECLARE @Date1 Nvarchar(10) = N'" & SqlText(FarsiDate1.ThisText) & "'; DECLARE @Date2 Nvarchar(10) = N'" & SqlText(FarsiDate2.ThisText) & "';                                         
                                          SELECT IdKala AS Id, NamOne, NamTwo, NamKala AS Nam, Define_Vahed.Nam AS NameVahed, PrimCount = round(PrimCount, 0), PremAvgFe = CASE WHEN PrimCount > 0 AND PrimFe = 0 THEN round(PrimFe0, 0) ELSE round(PrimFe, 0) END, PrimCost = round(PrimCount * CASE WHEN PrimCount > 0 AND PrimFe = 0 THEN PrimFe0 ELSE PrimFe END, 0), ImportCount = round(ImportCount, 0), ImportAvgFe = round(ImportFe, 0), ImportCost = round(ImportCost, 0), SumCount = round(SumCount, 0), SumAvgFe = round(CASE WHEN (PrimCount + ImportCount) = 0 THEN 0 ELSE ( ( PrimCount * ( CASE WHEN PrimCount > 0 AND PrimFe = 0 THEN round(PrimFe0, 0) ELSE round(PrimFe, 0) END ) ) + ImportCost ) / (PrimCount + ImportCount) END, 0), SumCost = round(( PrimCount * ( CASE WHEN PrimCount > 0 AND PrimFe = 0 THEN round(PrimFe0, 0) ELSE round(PrimFe, 0) END ) ) + ImportCost, 0), SendCount = round(SendCount, 0), SendAvgFe = round(SendFe, 0), SendCost = round(SendCost, 0), EndCount = round(EndCount, 0), EndAvgFe = round(EndFe, 0), EndCost = round(EndCount * EndFe, 0), ManualCode FROM ( 
                                          SELECT NamKala, Manualcode, Idkala, IdVahed, IdCodeOne, IdCodeTwo, PrimCount, PrimFe0
                                          ,PrimFe = CASE WHEN PrimCount <= 0 THEN 0 ELSE ( CASE WHEN @SodType = 2 THEN dbo.GetCostChargeExp(IdKala, PrimCount, CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END, '', '" & Str_date1 & "', 1, 0, " & IIf(ExpState = 1 Or PartNumber = 1, "Batch", "''") & ", 1, @IdAnbar) Else dbo.GetCostChargeFIFO2(IdKala, PrimCount, CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END, '', '" & Str_date1 & "', 1, 0, 1, 0, @IdAnbar) END) END
                                          ,ImportCount, ImportFe = CASE WHEN ImportCount = 0 THEN 0 ELSE ImportCost / ImportCount END, ImportCost, SumCount = PrimCount + ImportCount, SendCount
                                          ,SendFe = CASE WHEN SendCount = 0 THEN 0 ELSE SendCost / SendCount END, SendCost, EndCount = (PrimCount + ImportCount) - SendCount
                                          ,EndFe = CASE WHEN ((PrimCount + ImportCount) - SendCount) <= 0 THEN 0 ELSE ( CASE WHEN @SodType = 2 THEN dbo.GetCostChargeExp(IdKala, ((PrimCount + ImportCount) - SendCount), CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END, '', @Date2, 1, 0, " & IIf(ExpState = 1 Or PartNumber = 1, "Batch", "''") & ", 1, @IdAnbar) Else dbo.GetCostChargeFIFO2(IdKala, ((PrimCount + ImportCount) - SendCount), CASE WHEN DK = 1 THEN 'JOZ' ELSE 'KOL' END, '', @Date2, 1, 0, 1, 0, @IdAnbar) END ) END FROM ( 
                                          SELECT Idkala, Max(Define_Kala.Nam) AS NamKala, Max(Define_Kala.Ex_Date) AS ManualCode, Define_Kala.Dk, Max(IdVahed) AS IdVahed, MAX(IdCodeOne) AS IdCodeOne, MAX(IdCodeTwo) AS IdCodeTwo 
                                          ,PrimCount = isnull(SUM(CASE WHEN D_date < @Date1 THEN CASE WHEN Pre IN (1,-2,7,2) THEN + CASE WHEN Dk = 1 THEN Joz ELSE Kol END WHEN Pre IN (3,5,6,- 1,4) THEN - CASE WHEN Dk = 1 THEN Joz ELSE Kol END END ELSE 0 END), 0) + isnull(Sum(CASE WHEN Pre = 0 THEN CASE WHEN Dk = 1 THEN Joz ELSE Kol END ELSE 0 END), 0)
                                          ,PrimFe0 = CASE WHEN isnull(Sum(CASE WHEN Pre = 0 THEN CASE WHEN Dk = 1 THEN Joz ELSE Kol END ELSE 0 END), 0) = 0 THEN 0 ELSE ( isnull(Sum(CASE WHEN Pre = 0 THEN Mon ELSE 0 END) / Sum(CASE WHEN Pre = 0 THEN CASE WHEN Dk = 1 THEN Joz ELSE Kol END ELSE 0 END), 0) ) END
                                          ,ImportCount = isnull(SUM(CASE WHEN D_date >= @Date1 AND ( @Date2 = '' OR D_date <= @Date2 ) THEN CASE WHEN Pre IN (1,-2,7,2) THEN + CASE WHEN Dk = 1 THEN Joz ELSE Kol END END ELSE 0 END), 0)
                                          ,ImportCost = isnull(SUM(CASE WHEN D_date >= @Date1 AND ( @Date2 = '' OR D_date <= @Date2 ) THEN CASE WHEN Pre IN (1,-2,7,2) THEN + (Mon) END ELSE 0 END), 0)
                                          ,SendCount = isnull(SUM(CASE WHEN D_date >= @Date1 AND ( @Date2 = '' OR D_date <= @Date2 ) THEN CASE WHEN Pre IN (3,5,6,- 1,4) THEN + CASE WHEN Dk = 1 THEN Joz ELSE Kol END END ELSE 0 END), 0)
                                          ,SendCost = isnull(SUM(CASE WHEN D_date >= @Date1 AND ( @Date2 = '' OR D_date <= @Date2 ) THEN CASE WHEN Pre IN (3,5,6,- 1,4) THEN + (Mon) END ELSE 0 END), 0) " & Date_Forosh & " FROM (                                                                                
                                          SELECT Pre = 1, IdKala, KalaFactorBuy.KolCount AS Kol, KalaFactorBuy.JozCount AS Joz,Mon = Mon - DarsadMon, D_date,Idanbar" & Date_Forosh3 & " FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE (KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1) AND (ListFactorBuy.Stat = 0) UNION ALL
                                          SELECT Pre = 2, IdKala, KalaFactorBackBuy.KolCount  * - 1 AS Kol, KalaFactorBackBuy.JozCount  * - 1 AS Joz,Mon=(Mon - DarsadMon)  * - 1, D_date,idanbar" & Date_Forosh3 & " FROM KalaFactorBackBuy INNER JOIN ListFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE (KalaFactorBackBuy.Activ = 1AND ListFactorBackBuy.Activ = 1) UNION ALL
                                          SELECT Pre = 3, IdKala, KalaFactorSell.KolCount AS Kol, KalaFactorSell.JozCount AS Joz" & If(ChkCost.Checked, ",Mon =((round(isnull(FeEffective, 0), 1) * ( CASE WHEN isnull(KalaFactorSell.JozCount, 0) = 0 THEN isnull(KalaFactorSell.KolCount, 0) ELSE isnull(KalaFactorSell.JozCount, 0) END )))", ",Mon=Mon -DarsadMon") & " ,D_date,idanbar" & Date_Forosh3 & " FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE (KalaFactorSell.Activ = 1AND ListFactorSell.Activ = 1) AND (ListFactorSell.Stat = 3) UNION ALL
                                          SELECT Pre = 4, IdKala, KalaFactorBackSell.KolCount  * - 1 AS Kol, KalaFactorBackSell.JozCount  * - 1 AS Joz" & If(ChkCost.Checked, ",Mon =((round(isnull(FeEffective, 0), 1) * ( CASE WHEN isnull(KalaFactorBackSell.JozCount, 0) = 0 THEN isnull(KalaFactorBackSell.KolCount, 0) ELSE isnull(KalaFactorBackSell.JozCount, 0) END ))) * - 1", ",Mon=(Mon -DarsadMon) * - 1") & ",D_date,idanbar" & Date_Forosh3 & " FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE (KalaFactorBackSell.Activ = 1AND ListFactorBackSell.Activ = 1) UNION ALL
			                              SELECT Pre = 5, IdKala, KalaFactorDamage.KolCount AS Kol, KalaFactorDamage.JozCount AS Joz,Mon,D_date,idanbar" & Date_Forosh3 & " FROM KalaFactorDamage INNER JOIN ListFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE (KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1) UNION ALL
			                              SELECT Pre = 6, IdKala, Tranlate_Anbar.Kol, Tranlate_Anbar.Joz,Mon, D_date,Tranlate_Anbar.IdOneAnbar" & Date_Forosh3 & " FROM Tranlate_Anbar WHERE transid IS NULL UNION ALL
                                          SELECT Pre = 7, IdKala, Tranlate_Anbar.Kol AS Kol, Tranlate_Anbar.Joz AS Joz,Mon, D_date,Tranlate_Anbar.IdTwoAnbar" & Date_Forosh3 & " FROM Tranlate_Anbar WHERE transid IS NULL UNION ALL 
                                          SELECT Pre = 0, IdKala, Count_Kol AS Kol, Count_Joz AS Joz,Mon, D_date,Idanbar" & Date_Forosh3 & " FROM Define_PrimaryKala
                                          " & Ord_AnbarEX & ") 
                                          AS AllKala INNER JOIN Define_Kala ON Define_Kala.id = AllKala.IdKala " & Str_Anbar & String_idNo1 & If(ChkTime.Checked And ChkTaDate.Checked, " And D_date <= @Date2 ", "") & " GROUP BY IdKala, Dk " & Date_Forosh & " ) AS AllKala1 ) AS AllKala2
                                          INNER JOIN Define_OneGroup ON AllKala2.IdCodeOne = Define_OneGroup.id INNER JOIN Define_twogroup ON AllKala2.IdCodeTwo = Define_twogroup.id INNER JOIN Define_Vahed ON AllKala2.IdVahed = Define_Vahed.id " & Ord
                End If

                ' "GARDESHKALA" tells FrmPrint which report this is, and Str1 carries the
                ' date-range caption.
                frm.CHoose = "GARDESHKALA"
                frm.Str1 = Str_date2
                frm.ShowDialog()
            End Using
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmGardeshKala", "BtnPrint.Click")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the column caption at the top and a 1-based row number near the right edge of each
    ''' row. From 1000 rows up, the number starts 15 pixels further left to leave room for the extra
    ''' digit.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        If DGV.RowCount < 1000 Then
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Turning the warehouse filter on reloads the allowed warehouses. It then calls the selection
    ''' handler directly so that SelectAnbarId matches the current combo value. Turning it off
    ''' unbinds the combo, which BtnPrint_Click then ignores because ChkAnbar is unchecked.
    ''' </summary>
    Private Sub ChkAnbar_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAnbar.CheckedChanged
        If ChkAnbar.Checked Then
            CmbAnbar.Enabled = True
            Call Get_Anbar()
            Call CmbAnbar_SelectedIndexChanged(Nothing, Nothing)
            CmbAnbar.Focus()
        Else
            CmbAnbar.Enabled = False
            CmbAnbar.DataSource = Nothing
        End If
    End Sub

    Private Sub Get_Anbar()
        Try
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(" If (SELECT COUNT(IdUser) FROM Define_UserRAnbar  WHERE IdUser =@IdUser)=0 " & "SELECT nam, ID FROM  Define_Anbar ELSE " & "SELECT nam, ID FROM  Define_Anbar WHERE Id in (SELECT IDA   FROM Define_UserRPAnbar   WHERE IdUser =@IdUser) ", DataSource)
                da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                da.Fill(dt)
            End Using
            CmbAnbar.DataSource = dt
            CmbAnbar.DisplayMember = "Nam"
            CmbAnbar.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmGardeshKala", "Get_Anbar")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen warehouse id into the shared SelectAnbarId, but only while the filter is
    ''' on. Changes made while it is off are not recorded.
    ''' </summary>
    Private Sub CmbAnbar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnbar.SelectedIndexChanged
        If ChkAnbar.Checked Then
            SelectAnbarId = CmbAnbar.SelectedValue
        End If
    End Sub
End Class
