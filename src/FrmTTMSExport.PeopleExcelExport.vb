' Exports the counterparties (people) on selected buy, buy-return, sell and sell-return invoices
' to Excel, one row per person per invoice type. BtnExcelExport_Click checks that a mode is chosen
' and that its grids have rows, then calls ExportExcel_SetDatatable. ExportExcel_SetDatatable
' reads the checked invoice IDs from the four grids and runs one grouped SQL query per non-empty
' ID list against ConectionBank. It passes all four tables to ExportExcel.
' ChkAllLess5_CheckedChanged is separate: it only toggles a per-row flag column in whichever
' grid's tab is showing.
Imports System.Data.SqlClient

Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the master checkbox state into the "less5" column of the grid on the active tab. Tab
    ''' index 0 is buy, 1 is buy return, 2 is sell and 3 is sell return. Any other index changes
    ''' nothing, and grids on tabs that are not showing keep their values.
    ''' </summary>
    Private Sub ChkAllLess5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAllLess5.CheckedChanged
        ' The grid is chosen by tab position, not by the ChkBuy/ChkSel modes, so reordering the
        ' tabs would make the master box write to a different grid.
        If TabTTMS.SelectedIndex = 0 Then
            For Each Row As DataGridViewRow In DGVBuy.Rows
                Row.Cells("Clnless5_B").Value = ChkAllLess5.Checked
            Next
        ElseIf TabTTMS.SelectedIndex = 1 Then
            For Each Row As DataGridViewRow In DGVBackBuy.Rows
                Row.Cells("Clnless5_BB").Value = ChkAllLess5.Checked
            Next
        ElseIf TabTTMS.SelectedIndex = 2 Then
            For Each Row As DataGridViewRow In DGVSel.Rows
                Row.Cells("Clnless5_S").Value = ChkAllLess5.Checked
            Next
        ElseIf TabTTMS.SelectedIndex = 3 Then
            For Each Row As DataGridViewRow In DGVBackSel.Rows
                Row.Cells("Clnless5_BS").Value = ChkAllLess5.Checked
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks the request, disables the three export buttons while ExportExcel_SetDatatable runs,
    ''' and re-enables them on success and on failure. The buttons are disabled so a second click
    ''' cannot start an overlapping export.
    ''' </summary>
    Private Sub BtnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcelExport.Click
        Try
            ' Needs at least one of the buy or sell modes; with neither checked there is nothing
            ' to query.
            If ChkBuy.Checked = False And ChkSel.Checked = False Then
                MessageBox.Show("هیچ یک از حالت های خرید و فروش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' BUY
            If ChkBuy.Checked = True And DGVBuy.RowCount = 0 And DGVBackBuy.RowCount = 0 Then
                ' Applies only when buy mode is on and both the buy grid and the buy-return grid
                ' are empty. With both modes checked and only the buy side empty, the method still
                ' stops here, even if the sell grids have rows.
                MessageBox.Show("هیچ فاکتوری در وضعیت های خرید و برگشت از خرید جهت درج در فایل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' SELL
            If ChkSel.Checked = True And DGVSel.RowCount = 0 And DGVBackSel.RowCount = 0 Then
                ' Same check for the sell side: sell mode on with both the sell grid and the
                ' sell-return grid empty ends the export.
                MessageBox.Show("هیچ فاکتوری در وضعیت های فروش و برگشت از فروش جهت درج در فایل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Disabling BtnExport and BtnExcelExportKala as well keeps the other exports on this
            ' form from starting mid-run.
            BtnExcelExport.Enabled = False
            BtnExport.Enabled = False
            BtnExcelExportKala.Enabled = False

            ' ExportExcel_SetDatatable catches and reports its own exceptions, so most failures
            ' never reach the Catch below. The buttons are re-enabled right after it returns in
            ' either case.
            ExportExcel_SetDatatable()

            BtnExcelExport.Enabled = True
            BtnExport.Enabled = True
            BtnExcelExportKala.Enabled = True

        Catch ex As Exception
            ' Restores the buttons before reporting, so a failure does not leave the form locked.
            BtnExcelExport.Enabled = True
            BtnExport.Enabled = True
            BtnExcelExportKala.Enabled = True
            ' Hands GetError the message and stack trace, with the form and method names for
            ' context.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmTTMSExport", "BtnExcelExport_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Builds four DataTables, one per invoice type, and hands them to ExportExcel. Each table has
    ''' one row per counterparty, with their contact and identity fields and the summed amount,
    ''' discount and added value across that person's selected invoices. A table whose type is
    ''' unchecked, or has no selected rows, stays a new empty DataTable with no columns. ExportExcel
    ''' always receives four tables, and any of them may be empty.
    ''' </summary>
    Private Sub ExportExcel_SetDatatable()
        Try
            ' Each string collects selected invoice IDs as a comma list for a SQL IN clause. They
            ' start empty so "no selection" can be detected by comparing with "".
            Dim StrFactorBuy, StrFactorBackBuy, StrFactorSell, StrFactorBackSell As String
            StrFactorBuy = ""
            StrFactorBackBuy = ""
            StrFactorSell = ""
            StrFactorBackSell = ""

            ' Buy and buy-return IDs are gathered only in buy mode, so their strings stay empty
            ' otherwise even if rows are ticked.
            If ChkBuy.Checked = True Then
                For Each Row As DataGridViewRow In DGVBuy.Rows
                    ' A select cell with no value compares as not True under late binding, so rows
                    ' never ticked are skipped.
                    If Row.Cells("ClnSelect_B").Value = True Then
                        StrFactorBuy = StrFactorBuy & "," & Row.Cells("ClnIdFactor_B").Value
                    End If
                Next
                For Each Row As DataGridViewRow In DGVBackBuy.Rows
                    If Row.Cells("ClnSelect_BB").Value = True Then
                        StrFactorBackBuy = StrFactorBackBuy & "," & Row.Cells("ClnIdFactor_BB").Value
                    End If
                Next
                ' Every ID is prefixed with a comma, so the first character is always a stray
                ' comma and is removed. For example, IDs 12 and 15 build ",12,15", which becomes
                ' "12,15". The emptiness check avoids calling Remove(0, 1) on an empty string,
                ' which would throw.
                If StrFactorBuy <> "" Then
                    StrFactorBuy = StrFactorBuy.Remove(0, 1)
                End If
                If StrFactorBackBuy <> "" Then
                    StrFactorBackBuy = StrFactorBackBuy.Remove(0, 1)
                End If
            End If

            ' The sell side mirrors the buy side with the _S and _BS grid columns. It is gated by
            ' ChkSel.
            If ChkSel.Checked = True Then
                For Each Row As DataGridViewRow In DGVSel.Rows
                    If Row.Cells("ClnSelect_S").Value = True Then
                        StrFactorSell = StrFactorSell & "," & Row.Cells("ClnIdFactor_S").Value
                    End If
                Next
                For Each Row As DataGridViewRow In DGVBackSel.Rows
                    If Row.Cells("ClnSelect_BS").Value = True Then
                        StrFactorBackSell = StrFactorBackSell & "," & Row.Cells("ClnIdFactor_BS").Value
                    End If
                Next
                If StrFactorSell <> "" Then
                    StrFactorSell = StrFactorSell.Remove(0, 1)
                End If
                If StrFactorBackSell <> "" Then
                    StrFactorBackSell = StrFactorBackSell.Remove(0, 1)
                End If
            End If

            ' The four query blocks below are the same apart from the invoice-header table and the
            ' item table. They share one shape. The innermost select joins invoice headers to
            ' Define_People, limited to the date range and the selected IDs, and replaces nulls
            ' with '' or 0. The middle select adds each invoice's summed Mon and darsadMon from
            ' its item table, using 0 when the invoice has no items. The outer select groups by
            ' person Id.
            Dim DtFactorBuy As New DataTable
            If StrFactorBuy <> "" Then
                ' Grouping by person Id gives one row per counterparty. Define_People columns are
                ' identical within a group, so max just returns that value, while the amounts are
                ' summed. For example, invoices 10 and 11 for one person with item totals 100 and
                ' 50 give a single row with amount 150. The quoted Persian aliases become the
                ' column names in the DataTable.
                Using da As New SqlDataAdapter("Select 'نام طرف حساب' = max(nam) " +
                                               ",'نام شرکت' = max(namCo) " +
                                               ",'کد دستی' = max(mCode) " +
                                               ",'کد ملی' = max(MelliCode) " +
                                               ",'کد پستی' = max(PostalCode) " +
                                               ",'آدرس' = max([address]) " +
                                               ",'کد اقتصادی' = max(EconomicCode) " +
                                               ",'مبلغ' = sum(Mon) " +
                                               ",'تخفیف' = sum(darsadMon) " +
                                               ",'ارزش افزوده' = sum(MonAddedValue) " +
                                               "From (Select nam " +
                                                       ",namCo " +
                                                       ",mCode " +
                                                       ",MelliCode " +
                                                       ",PostalCode " +
                                                       ",[address] " +
                                                       ",EconomicCode " +
                                                       ",MonAddedValue " +
                                                       ",Mon = isnull((SELECT sum(Mon) FROM KalaFactorBuy Where KalaFactorBuy.IdFactor = AllFactor.IdFactor),0) " +
                                                       ",darsadMon = isnull((SELECT sum(darsadMon) FROM KalaFactorBuy Where KalaFactorBuy.IdFactor = AllFactor.IdFactor),0) " +
                                                       ",Id " +
                                                 "From (SELECT Define_People.nam " +
                                                             ",namCo=isnull(Define_People.namCo,'') " +
                                                             ",mCode=isnull(Define_People.mCode,'') " +
                                                             ",MelliCode=isnull(Define_People.MelliCode,'') " +
                                                             ",PostalCode=isnull(Define_People.PostalCode,'') " +
                                                             ",[address]=isnull(Define_People.[address],'') " +
                                                             ",EconomicCode=isnull(EconomicCode,'') " +
                                                             ",MonAddedValue=isnull(MonAddedValue,0) " +
                                                             ",Define_People.Id " +
                                                             ",ListFactorBuy.IdFactor " +
                                                       "FROM ListFactorBuy INNER JOIN Define_People ON Define_People.Id = ListFactorBuy.Idname " +
                                                       "WHERE ListFactorBuy.d_date >= @Date1 AND ListFactorBuy.d_date <= @Date2 " +
                                                       "AND ListFactorBuy.IdFactor in (" + (StrFactorBuy) + ") )As AllFactor) As AllFactorGroup " +
                                               "Group by AllFactorGroup.Id", ConectionBank)
                    ' Both dates are bound as the text of the date boxes, and the range is
                    ' inclusive at both ends. A selected invoice whose d_date falls outside the
                    ' range is dropped even though its row is ticked.
                    da.SelectCommand.Parameters.AddWithValue("@Date1", Me.TxtDate1.Text)
                    da.SelectCommand.Parameters.AddWithValue("@Date2", Me.TxtDate2.Text)
                    ' Fill creates the columns from the query result, so the table gains its
                    ' columns only when a query runs.
                    da.Fill(DtFactorBuy)
                End Using
            End If
            ' Visual Basic identifiers are case-insensitive, so StrFactorbackBuy here is the same
            ' variable as StrFactorBackBuy filled above.
            Dim DtFactorbackBuy As New DataTable
            If StrFactorbackBuy <> "" Then
                ' Buy-return version: headers come from ListFactorbackBuy and amounts from
                ' KalaFactorBackBuy, with grouping and columns as in the buy query.
                Using da As New SqlDataAdapter("Select 'نام طرف حساب' = max(nam) " +
                                         ",'نام شرکت' = max(namCo) " +
                                         ",'کد دستی' = max(mCode) " +
                                         ",'کد ملی' = max(MelliCode) " +
                                         ",'کد پستی' = max(PostalCode) " +
                                         ",'آدرس' = max([address]) " +
                                         ",'کد اقتصادی' = max(EconomicCode) " +
                                         ",'مبلغ' = sum(Mon) " +
                                         ",'تخفیف' = sum(darsadMon) " +
                                         ",'ارزش افزوده' = sum(MonAddedValue) " +
                                         "FROM ( " +
                                         "SELECT nam " +
                                         ",namCo " +
                                         ",mCode " +
                                         ",MelliCode " +
                                         ",PostalCode " +
                                         ",[address] " +
                                         ",EconomicCode " +
                                         ",MonAddedValue " +
                                         ",Mon = isnull(( " +
                                         "SELECT sum(Mon) " +
                                         "FROM KalaFactorBackBuy " +
                                         "WHERE KalaFactorBackBuy.IdFactor = AllFactor.IdFactor " +
                                         "), 0) " +
                                         ",darsadMon = isnull(( " +
                                         "SELECT sum(darsadMon) " +
                                         "FROM KalaFactorBackBuy " +
                                         "WHERE KalaFactorBackBuy.IdFactor = AllFactor.IdFactor " +
                                         "), 0) " +
                                         ",Id " +
                                         "FROM ( " +
                                         "SELECT Define_People.nam " +
                                         ",namCo = isnull(Define_People.namCo, '') " +
                                         ",mCode = isnull(Define_People.mCode, '') " +
                                         ",MelliCode = isnull(Define_People.MelliCode, '') " +
                                         ",PostalCode = isnull(Define_People.PostalCode, '') " +
                                         ",[address] = isnull(Define_People.[address], '') " +
                                         ",EconomicCode = isnull(EconomicCode, '') " +
                                         ",MonAddedValue = isnull(MonAddedValue, 0) " +
                                         ",Define_People.Id " +
                                         ",ListFactorbackBuy.IdFactor " +
                                         "FROM ListFactorbackBuy " +
                                         "INNER JOIN Define_People ON Define_People.Id = ListFactorbackBuy.Idname " +
                                         "WHERE ListFactorbackBuy.d_date >= @Date1 " +
                                         "AND ListFactorbackBuy.d_date <= @Date2 " +
                                         "AND ListFactorbackBuy.IdFactor IN (" + (StrFactorbackBuy) + ") " +
                                         ") AS AllFactor " +
                                         ") AS AllFactorGroup " +
                                         "GROUP BY AllFactorGroup.Id", ConectionBank)
                    ' Uses the same date bounds as the buy query, so every invoice type is
                    ' filtered by one shared range.
                    da.SelectCommand.Parameters.AddWithValue("@Date1", Me.TxtDate1.Text)
                    da.SelectCommand.Parameters.AddWithValue("@Date2", Me.TxtDate2.Text)
                    da.Fill(DtFactorbackBuy)
                End Using
            End If
            ' Sell version, reading ListFactorSell and KalaFactorSell.
            Dim DtFactorSell As New DataTable
            If StrFactorSell <> "" Then
                ' The select list and aliases match the buy query exactly, so all four tables have
                ' the same column names and order for ExportExcel.
                Using da As New SqlDataAdapter("Select 'نام طرف حساب' = max(nam) " +
                                               ",'نام شرکت' = max(namCo) " +
                                               ",'کد دستی' = max(mCode) " +
                                               ",'کد ملی' = max(MelliCode) " +
                                               ",'کد پستی' = max(PostalCode) " +
                                               ",'آدرس' = max([address]) " +
                                               ",'کد اقتصادی' = max(EconomicCode) " +
                                               ",'مبلغ' = sum(Mon) " +
                                               ",'تخفیف' = sum(darsadMon) " +
                                               ",'ارزش افزوده' = sum(MonAddedValue) " +
                                               "FROM ( " +
                                               "SELECT nam " +
                                               ",namCo " +
                                               ",mCode " +
                                               ",MelliCode " +
                                               ",PostalCode " +
                                               ",[address] " +
                                               ",EconomicCode " +
                                               ",MonAddedValue " +
                                               ",Mon = isnull(( " +
                                               "SELECT sum(Mon) " +
                                               "FROM KalaFactorSell " +
                                               "WHERE KalaFactorSell.IdFactor = AllFactor.IdFactor " +
                                               "), 0) " +
                                               ",darsadMon = isnull(( " +
                                               "SELECT sum(darsadMon) " +
                                               "FROM KalaFactorSell " +
                                               "WHERE KalaFactorSell.IdFactor = AllFactor.IdFactor " +
                                               "), 0) " +
                                               ",Id " +
                                               "FROM ( " +
                                               "SELECT Define_People.nam " +
                                               ",namCo = isnull(Define_People.namCo, '') " +
                                               ",mCode = isnull(Define_People.mCode, '') " +
                                               ",MelliCode = isnull(Define_People.MelliCode, '') " +
                                               ",PostalCode = isnull(Define_People.PostalCode, '') " +
                                               ",[address] = isnull(Define_People.[address], '') " +
                                               ",EconomicCode = isnull(EconomicCode, '') " +
                                               ",MonAddedValue = isnull(MonAddedValue, 0) " +
                                               ",Define_People.Id " +
                                               ",ListFactorSell.IdFactor " +
                                               "FROM ListFactorSell " +
                                               "INNER JOIN Define_People ON Define_People.Id = ListFactorSell.Idname " +
                                               "WHERE ListFactorSell.d_date >= @Date1 " +
                                               "AND ListFactorSell.d_date <= @Date2 " +
                                               "AND ListFactorSell.IdFactor IN (" + (StrFactorSell) + ") " +
                                               ") AS AllFactor " +
                                               ") AS AllFactorGroup " +
                                               "GROUP BY AllFactorGroup.Id", ConectionBank)
                    da.SelectCommand.Parameters.AddWithValue("@Date1", Me.TxtDate1.Text)
                    da.SelectCommand.Parameters.AddWithValue("@Date2", Me.TxtDate2.Text)
                    da.Fill(DtFactorSell)
                End Using
            End If
            ' Sell-return version, reading ListFactorBackSell and KalaFactorBackSell;
            ' StrFactorbackSell is the same variable as StrFactorBackSell.
            Dim DtFactorbackSell As New DataTable
            If StrFactorbackSell <> "" Then
                ' Only the table names differ from the sell query; the nesting, null defaults and
                ' per-person grouping are the same.
                Using da As New SqlDataAdapter("Select 'نام طرف حساب' = max(nam) " +
                                         ",'نام شرکت' = max(namCo) " +
                                         ",'کد دستی' = max(mCode) " +
                                         ",'کد ملی' = max(MelliCode) " +
                                         ",'کد پستی' = max(PostalCode) " +
                                         ",'آدرس' = max([address]) " +
                                         ",'کد اقتصادی' = max(EconomicCode) " +
                                         ",'مبلغ' = sum(Mon) " +
                                         ",'تخفیف' = sum(darsadMon) " +
                                         ",'ارزش افزوده' = sum(MonAddedValue) " +
                                         "FROM ( " +
                                         "SELECT nam " +
                                         ",namCo " +
                                         ",mCode " +
                                         ",MelliCode " +
                                         ",PostalCode " +
                                         ",[address] " +
                                         ",EconomicCode " +
                                         ",MonAddedValue " +
                                         ",Mon = isnull(( " +
                                         "SELECT sum(Mon) " +
                                         "FROM KalaFactorBackSell " +
                                         "WHERE KalaFactorBackSell.IdFactor = AllFactor.IdFactor " +
                                         "), 0) " +
                                         ",darsadMon = isnull(( " +
                                         "SELECT sum(darsadMon) " +
                                         "FROM KalaFactorBackSell " +
                                         "WHERE KalaFactorBackSell.IdFactor = AllFactor.IdFactor " +
                                         "), 0) " +
                                         ",Id " +
                                         "FROM ( " +
                                         "SELECT Define_People.nam " +
                                         ",namCo = isnull(Define_People.namCo, '') " +
                                         ",mCode = isnull(Define_People.mCode, '') " +
                                         ",MelliCode = isnull(Define_People.MelliCode, '') " +
                                         ",PostalCode = isnull(Define_People.PostalCode, '') " +
                                         ",[address] = isnull(Define_People.[address], '') " +
                                         ",EconomicCode = isnull(EconomicCode, '') " +
                                         ",MonAddedValue = isnull(MonAddedValue, 0) " +
                                         ",Define_People.Id " +
                                         ",ListFactorBackSell.IdFactor " +
                                         "FROM ListFactorBackSell " +
                                         "INNER JOIN Define_People ON Define_People.Id = ListFactorBackSell.Idname " +
                                         "WHERE ListFactorBackSell.d_date >= @Date1 " +
                                         "AND ListFactorBackSell.d_date <= @Date2 " +
                                         "AND ListFactorBackSell.IdFactor IN (" + (StrFactorbackSell) + ") " +
                                         ") AS AllFactor " +
                                         ") AS AllFactorGroup " +
                                         "GROUP BY AllFactorGroup.Id", ConectionBank)
                    da.SelectCommand.Parameters.AddWithValue("@Date1", Me.TxtDate1.Text)
                    da.SelectCommand.Parameters.AddWithValue("@Date2", Me.TxtDate2.Text)
                    da.Fill(DtFactorbackSell)
                End Using
            End If

            ' This check runs after the query blocks. When all four lists are empty none of those
            ' blocks ran, so no database call has been made yet. A grid can have rows with none
            ' ticked, which passes the click handler's row-count checks and is caught here
            ' instead.
            If StrFactorBuy = "" And StrFactorBackBuy = "" And StrFactorSell = "" And StrFactorBackSell = "" Then
                MessageBox.Show("هیچ فاکتوری جهت دریافت خروجی اکسل انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Reached when at least one list was non-empty. A query that matched no rows, for
            ' example because of the date range, still passes an empty table that has its columns.
            ExportExcel(DtFactorBuy, DtFactorbackBuy, DtFactorSell, DtFactorbackSell)
        Catch ex As Exception
            ' Reports any query or export failure with this method's name. Execution then returns
            ' to the click handler, which re-enables the buttons.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmTTMSExport", "ExportExcel_SetDatatable")
        End Try
    End Sub

End Class
