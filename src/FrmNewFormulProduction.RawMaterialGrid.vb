' Manages the item grid DGV1 and its editor keys. A value typed into the name column is resolved
' by CalculateKalaBarcode, which fills fields such as Tmp_Namkala, IdKala and the DK values;
' CellEndEdit copies these into the row and prices it through GetCostKalaWithDiscount. Quantities
' are stored as text with "/" as the decimal mark, so each calculation swaps "/" for "." before
' parsing and back when writing. Count or cln_b edits recompute the row amount Cln_Mon, then
' CalcDarsad and CalculateMon refresh percentages and totals. The handlers share nextRow,
' nextColumn, flag_cell_edited and FirstLoad to record where focus should move next.
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ' Any exception, such as an unparsable quantity, is swallowed by the empty Catch, so the
        ' handler stops quietly wherever it failed.
        Try
            ' This branch runs only when both barcode flags are set, and it always ends with Exit
            ' Sub at its end, so navigation bookkeeping and CalculateMon are skipped for it.
            If e.ColumnIndex = DGV1.Columns("cln_name").Index And BarcodeStat And Barcode Then
                ' Cleared first so that a lookup which finds nothing leaves it empty, and the test
                ' below can tell a hit from a miss.
                Tmp_Namkala = ""
                ' A DBNull name is passed as an empty string.
                CalculateKalaBarcode(If(DGV1("cln_name", DGV1.CurrentRow.Index).Value Is DBNull.Value, "", DGV1("cln_name", DGV1.CurrentRow.Index).Value))
                If Tmp_Namkala <> "" Then
                    Dim codekala As Int64 = 0
                    ' When KalDup is set, a repeat of an item already in the grid is merged into
                    ' that earlier row instead of being kept as a new row.
                    If KalDup Then
                        Dim I As Integer = 0
                        ' The row is addressed through the counter I, which is kept in step with
                        ' the enumeration rather than using ROW.
                        For Each ROW As DataGridViewRow In DGV1.Rows
                            ' An empty or DBNull code reads as 0, so blank rows never match a real
                            ' IdKala.
                            codekala = CLng(IIf(DGV1.Rows(I).Cells("Cln_Code").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(I).Cells("Cln_Code").Value), 0, DGV1.Rows(I).Cells("Cln_Code").Value))
                            ' The current row is excluded, so an item cannot match itself.
                            If codekala = IdKala And I <> DGV1.CurrentRow.Index Then
                                DGV1.AllowUserToAddRows = False
                                ' Adds DK_KOL to the existing count, or 1 when DK_KOL is zero or
                                ' less. Example: "2/5" becomes 2.5, plus DK_KOL 3 gives 5.5, which
                                ' is written back as "5/5".
                                DGV1("cln_count", I).Value = Valid2CurrencyNumber((CDec(DGV1("cln_count", I).Value.ToString.Replace("/", ".")) + If(DK_KOL <= 0, 1, DK_KOL)), 7).ToString.Replace(".", "/")
                                ' The fallback to 1 is keyed on DK_JOZ.
                                DGV1("Cln_AllJoz", I).Value = Valid2CurrencyNumber((CDbl(CDec(DGV1("Cln_AllJoz", I).Value.ToString.Replace("/", "."))) + If(DK_JOZ <= 0, 1, DK_JOZ)), 7).ToString.Replace(".", "/")
                                ' The merged row's amount is rebuilt as the new AllJoz times its
                                ' unit price Fe, rounded to whole units. An empty AllJoz counts as
                                ' 1.
                                DGV1("Cln_Mon", I).Value = FormatNumber(CDec(CDbl(If(DGV1("Cln_AllJoz", I).Value.ToString.Replace("/", ".") = "", 1D, CDec(DGV1("Cln_AllJoz", I).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", I).Value())), 0)
                                ' The freshly scanned row is dropped because its quantity now
                                ' lives in the matching row. The new-row feature is switched off
                                ' around the removal and back on afterwards.
                                DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                                DGV1.AllowUserToAddRows = True
                                DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                                Exit Sub
                            End If
                            I = I + 1
                        Next
                    End If
                    ' No duplicate was merged, so the current row takes the resolved item's name,
                    ' code and unit data.
                    DGV1("cln_name", DGV1.CurrentRow.Index).Value = Tmp_Namkala
                    ' The count starts at 1 when BarcodeStat is set, otherwise 0. Cln_AllJoz
                    ' follows the same rule below, using DK_JOZ for DK items and 1 for others.
                    DGV1("cln_count", DGV1.CurrentRow.Index).Value = If(BarcodeStat, 1, 0)
                    DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                    DGV1("cln_b", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_type", DGV1.CurrentRow.Index).Value = Tmp_OneGroup + " - " + Tmp_TwoGroup
                    DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = IdKala
                    DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = DK
                    DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = DK_KOL
                    DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = DK_JOZ
                    DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = If(BarcodeStat, If(DK, DK_JOZ, 1), 0)
                    If Not (DGV1.CurrentRow.Index < 0) Then
                        Dim Fe5 As Double
                        ' Price lookup. DK items are priced per JOZ using Cln_JOZ, the rest per
                        ' KOL using the count. The batch is passed only when PartNumber is 1 and
                        ' the batch cell is not DBNull; otherwise an empty string is sent.
                        Fe5 = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CBool(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value), CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value), CDbl(CDec(DGV1("cln_count", DGV1.CurrentRow.Index).Value))), If(CBool(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value), "JOZ", "KOL"), TxtKalaDate.ThisText, "", "True", "True", CStr(If(((DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value Is DBNull.Value) = False) And PartNumber = 1, DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value, "")), "", 0, 0, 0)
                        ' Fe and FeOLD both receive the looked-up price, rounded to whole units.
                        DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Fe5, 0)
                        DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Fe5, 0)
                        ' The two assignments that follow leave Cln_Mon read-only for non-admin
                        ' users when ShowFeInTranslateAnbar is set.
                        If ShowFeInTranslateAnbar And UCase(NamUser) <> "ADMIN" Then
                            DGV1.Columns("Cln_Mon").ReadOnly = False
                            DGV1.Columns("Cln_Mon").ReadOnly = True
                        End If
                    End If
                    ' Amount = AllJoz × Fe with no decimals, e.g. AllJoz "2/5" and Fe 1,200 give
                    ' 3,000. An empty AllJoz counts as 1.
                    DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(CDbl(If(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".") = "", 1D, CDec(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value()), 0)
                    DGV1.EndEdit()
                    InComFromKalaselect = 1
                Else
                    ' The lookup found nothing, so the row holding the unmatched entry is removed
                    ' and focus returns to the name cell of the last row.
                    DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                    DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                End If
                Exit Sub
            ElseIf e.ColumnIndex = DGV1.Columns("cln_count").Index Then
                ' A stored price of zero or less triggers a fresh lookup with the quantity just
                ' entered; a positive price, including a manually typed one, is kept.
                If DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value <= 0 Then
                    Dim fe2 As Double
                    fe2 = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CBool(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value), CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value), CDbl(CDec(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")))), If(CBool(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value), "JOZ", "KOL"), TxtKalaDate.ThisText, "", "True", "True", CStr(If(((DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value Is DBNull.Value) = False) And PartNumber = 1, DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value, "")), "", 0, 0, 0)
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(fe2, 0)
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(fe2, 0)
                End If

                ' For non-admin users with DoNotShowFeBuy set, Cln_Mon is unlocked only while the
                ' computed amount is written, then locked again.
                If DoNotShowFeBuy = True And UCase(NamUser) <> "ADMIN" Then
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                End If
                ' Fe is reformatted and parsed back to a number, then multiplied by AllJoz and
                ' rounded to whole units.
                DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(CDbl(FormatNumber(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value, -1)) * CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), 0)
                If DoNotShowFeBuy = True And UCase(NamUser) <> "ADMIN" Then
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                End If
                ' Percentages are only refreshed when one grid holds a single item row; see
                ' CalcDarsad.
                CalcDarsad(DGV1.Name)
            ElseIf e.ColumnIndex = DGV1.Columns("cln_b").Index Then
                ' Same price fallback as the count branch, triggered here by an edit to cln_b.
                If DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value <= 0 Then
                    Dim fe3 As Double
                    fe3 = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CBool(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value), CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value), CDbl(CDec(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")))), If(CBool(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value), "JOZ", "KOL"), TxtKalaDate.ThisText, "", "True", "True", CStr(If(((DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value Is DBNull.Value) = False) And PartNumber = 1, DGV1("Cln_Batch", DGV1.CurrentRow.Index).Value, "")), "", 0, 0, 0)
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(fe3, 0)
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(fe3, 0)
                End If
                If DoNotShowFeBuy And UCase(NamUser) <> "ADMIN" Then
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                End If
                DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(CDbl(FormatNumber(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value, -1)) * CDbl(CDec(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))), 0)
                If DoNotShowFeBuy And UCase(NamUser) <> "ADMIN" Then
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                End If
                CalcDarsad(DGV1.Name)
            End If
            ' Records where focus should go next, for any cell that was left with a value.
            If DGV1(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value = False OrElse DGV1(e.ColumnIndex, e.RowIndex).Value.ToString <> "" Then
                ' For rows other than the last, the order is count → cln_b → Fe → name of the next
                ' row, and Disc also jumps to the next row's name. The nextRow <= current test
                ' keeps a target that is already further down.
                If Not (e.RowIndex = DGV1.RowCount - 1) Then
                    FirstLoad = 0
                    If e.ColumnIndex = DGV1.Columns("cln_count").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("cln_b").Index
                        nextRow = DGV1.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV1.Columns("cln_b").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("Cln_Fe").Index
                        nextRow = DGV1.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV1.Columns("Cln_Fe").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("cln_name").Index
                        nextRow = DGV1.CurrentRow.Index + 1
                    ElseIf e.ColumnIndex = DGV1.Columns("Cln_Disc").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("cln_name").Index
                        nextRow = DGV1.CurrentRow.Index + 1
                    ElseIf DGV1("cln_name", nextRow).Value Is Nothing Then
                        If FirstLoad = 1 Then
                            flag_cell_edited = True
                            nextRow = DGV1.CurrentRow.Index
                        End If
                    End If
                Else
                    ' On the last row, focus is sent to the count cell of the same row.
                    flag_cell_edited = True
                    FirstLoad = 0
                    nextColumn = DGV1.Columns("cln_count").Index
                    nextRow = DGV1.CurrentRow.Index
                End If
            End If
            ' Totals are recomputed after every edit except the barcode name path, which exits
            ' earlier.
            CalculateMon()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works in both directions. When DGV1 has exactly one item row (RowCount 2 includes the new
    ''' row), each DGV2 row's AllJoz2 is shown as a percentage of it; the DGV2 case mirrors this
    ''' into DGV1.
    ''' </summary>
    Private Sub CalcDarsad(ByVal name As String)
        Try
            If name = DGV1.Name And DGV1.CurrentRow.Index = 0 And DGV1.RowCount = 2 And DGV2.RowCount > 1 Then
                For x As Integer = 0 To DGV2.RowCount - 1
                    ' Example: AllJoz2 "25" against AllJoz "200" gives 12.5, formatted "12.50" and
                    ' stored as "12/50". A zero or unparsable value throws, and the Catch ends the
                    ' loop at that row.
                    DGV2("Cln_Darsad", x).Value = FormatNumber(CDec(DGV2("Cln_AllJoz2", x).Value.ToString.Replace("/", ".")) / CDec(DGV1("Cln_AllJoz", 0).Value.ToString.Replace("/", ".")) * 100, 2).ToString.Replace(".", "/")
                Next
            ElseIf name = DGV2.Name And DGV2.CurrentRow.Index = 0 And DGV2.RowCount = 2 And DGV1.RowCount > 1 Then
                For x As Integer = 0 To DGV1.RowCount - 1
                    DGV1("Cln_Darsad1", x).Value = FormatNumber(CDec(DGV1("Cln_AllJoz", x).Value.ToString.Replace("/", ".")) / CDec(DGV2("Cln_AllJoz2", 0).Value.ToString.Replace("/", ".")) * 100, 2).ToString.Replace(".", "/")
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Storing the editing control in txt_dgv attaches txt_dgv_KeyDown to whatever editor the grid
    ''' shows.
    ''' </summary>
    Private Sub DGV1_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        txt_dgv = e.Control
    End Sub
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Delete
                    ' Default Delete handling is suppressed so rows are removed or blanked only by
                    ' the logic below.
                    e.Handled = True
                    ' When TxtSanad holds text, the current row is removed without the last-row
                    ' check.
                    If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                        DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                        Exit Sub
                    End If
                    ' Other rows are removed, while the last row is only blanked: its visible and
                    ' hidden cells are reset and Cln_DK set to False.
                    If Not (DGV1.CurrentRow.Index = DGV1.RowCount - 1) Then
                        DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                    Else
                        DGV1("cln_name", DGV1.CurrentRow.Index).Value = ""
                        DGV1("cln_count", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                        DGV1("cln_b", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False
                        DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = ""
                    End If
                Case Keys.Return
                    ' Enter follows the same column order as CellEndEdit: cln_b → Fe → next row's
                    ' name, and Disc → next row's name except on the last row.
                    If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Disc").Index And Not (DGV1.CurrentRow.Index = DGV1.Rows.Count - 1) Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV1.Columns("cln_name").Index
                        nextRow = DGV1.CurrentRow.Index + 1
                    ElseIf DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_b").Index Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV1.Columns("Cln_Fe").Index
                        nextRow = DGV1.CurrentRow.Index
                    ElseIf DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Fe").Index Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV1.Columns("cln_name").Index
                        nextRow = DGV1.CurrentRow.Index + 1
                    Else
                        ' On any other column, Enter is turned into a Tab to move one cell along.
                        e.Handled = True
                        SendKeys.Send("{Tab}")
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGV1_RowLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.RowLeave
        Try
            ' When leaving a row with a valid current column, the name cell is selected and
            ' FirstLoad is set to 1.
            If Not (DGV1.CurrentCell.ColumnIndex < 0) Then
                DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
                FirstLoad = 1
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        ' Each row paint redraws the header caption near the right edge and the row's 1-based
        ' number beside that row.
        Using brush As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, brush, DGV1.Size.Width - 40, 5)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV1.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        ' cln_b is greyed for rows whose Cln_DK is False and reset to default otherwise. Cln_DK
        ' also selects JOZ pricing in CellEndEdit.
        If DGV1("Cln_DK", e.RowIndex).Value = False Then
            DGV1.Rows(e.RowIndex).Cells("cln_b").Style.BackColor = Color.Gainsboro
        Else
            DGV1.Rows(e.RowIndex).Cells("cln_b").Style.BackColor = Nothing
        End If
    End Sub
    Private Sub DGV1_UserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles DGV1.UserDeletedRow
        Try
            ' Totals are recomputed after a user deletion, and focus moves back to the name column
            ' when another column was current.
            CalculateMon()
            If DGV1.CurrentCell.ColumnIndex > 0 Then DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txt_dgv2_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_dgv2.KeyDown
        Try
            ' Delete and Enter are swallowed inside the DGV2 editor. Any other key, while the
            ' stored name cell is blank, is consumed and the row's data cells are reset.
            If e.KeyCode = Keys.Delete Then
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                e.Handled = True
            ElseIf Trim(DGV2("cln_name2", DGV2.CurrentRow.Index).Value) = "" Then
                e.Handled = True
                DGV2("cln_name2", DGV2.CurrentRow.Index).Value = ""
                DGV2("cln_count2", DGV2.CurrentRow.Index).Value = ""
                DGV2("Cln_Disc2", DGV2.CurrentRow.Index).Value = ""
                DGV2("cln_b2", DGV2.CurrentRow.Index).Value = ""
                DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value = ""
                DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value = ""
                DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value = False
                DGV2("Cln_KOL2", DGV2.CurrentRow.Index).Value = ""
                DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value = ""
                DGV2("Cln_Vahed2", DGV2.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txt_dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_dgv.KeyDown
        Try
            ' Same rules as txt_dgv2_KeyDown, applied to DGV1's editor. Unlike the grid's Delete
            ' path, this reset clears Cln_Vahed1 and leaves Cln_Fe as it is.
            If e.KeyCode = Keys.Delete Then
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                e.Handled = True
            ElseIf Trim(DGV1("cln_name", DGV1.CurrentRow.Index).Value) = "" Then
                e.Handled = True
                DGV1("cln_name", DGV1.CurrentRow.Index).Value = ""
                DGV1("cln_count", DGV1.CurrentRow.Index).Value = ""
                DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                DGV1("cln_b", DGV1.CurrentRow.Index).Value = ""
                DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = ""
                DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = ""
                DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False
                DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = ""
                DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = ""
                DGV1("Cln_Vahed1", DGV1.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
