' Runs the item grid DGV1 of a transfer form: a name or barcode typed in the first column is
' resolved by CalculateKalaBarcode, which fills shared fields (Tmp_Namkala, IdKala, DK, DK_KOL,
' DK_JOZ, the group names, Idanbar) that the row is then built from. Each row's Cln_Mon is
' Cln_AllJoz times Cln_Fe, priced through GetCostKalaWithDiscount, and calcMon sums the Mon
' columns of DGV1 and DGV2 into TxtSumMon1 and TxtSumMon2. Quantities are held as text with "/" as
' the decimal mark and turned to "." only for arithmetic. The edit and key handlers do not move
' the caret themselves; they record the target cell in flag_cell_edited, nextColumn, nextRow and
' FirstLoad. Every handler swallows its exceptions, so a failed conversion just ends the handler
' silently.
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

#Region "Handles"
    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        Dim iDK_KolCode As Long
        Try
            ' The barcode path runs only for column 0 and only while both BarcodeStat and Barcode
            ' are set; Tmp_Namkala is cleared first so an empty result after the lookup means no
            ' item was found.
            If e.ColumnIndex = 0 And BarcodeStat And Barcode Then
                Tmp_Namkala = ""
                CalculateKalaBarcode(If(DGV1("cln_name", DGV1.CurrentRow.Index).Value Is DBNull.Value, "", DGV1("cln_name", DGV1.CurrentRow.Index).Value))
                If Tmp_Namkala <> "" Then
                    Dim Rowss As Integer
                    iDK_KolCode = 0
                    ' With KalDup on, a scanned item already in another row is merged into that
                    ' row instead of getting a second line; Rowss tracks the index of the row
                    ' being checked, and an empty or null Cln_Code counts as 0.
                    If KalDup = True Then
                        Rowss = 0
                        For Each rowzz As DataGridViewRow In DGV1.Rows
                            iDK_KolCode = CLng(IIf(DGV1.Rows(Rowss).Cells("Cln_Code").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(Rowss).Cells("Cln_Code").Value), 0, DGV1.Rows(Rowss).Cells("Cln_Code").Value))
                            If iDK_KolCode = IdKala And Rowss <> DGV1.CurrentRow.Index Then
                                ' Add-rows is switched off around the removal and on again
                                ' afterwards, so the grid's trailing new row comes back and is
                                ' selected in cln_name.
                                DGV1.AllowUserToAddRows = False
                                ' Adds DK_KOL, or 1 when DK_KOL is zero or less, to the existing
                                ' count; for example "2/5" becomes 2.5, plus 1 gives 3.5, stored
                                ' back as "3/5".
                                DGV1("cln_count", Rowss).Value = Valid2CurrencyNumber(CDec(DGV1("cln_count", Rowss).Value.ToString.Replace("/", ".")) + If(DK_KOL <= 0, 1, DK_KOL), 7).ToString.Replace(".", "/")
                                ' Adds DK_JOZ, or 1 when DK_JOZ is zero or less.
                                DGV1("Cln_AllJoz", Rowss).Value = Valid2CurrencyNumber(CDec(DGV1("Cln_AllJoz", Rowss).Value.ToString.Replace("/", ".")) + If(DK_JOZ <= 0, 1, DK_JOZ), 7).ToString.Replace(".", "/")
                                ' Recomputes the merged row's amount as Cln_AllJoz times Cln_Fe
                                ' with no decimals; an empty Cln_AllJoz counts as 1, so AllJoz
                                ' "3/5" and Fe 1000 give 3,500.
                                DGV1("Cln_Mon", Rowss).Value = FormatNumber(CDec((If(DGV1("Cln_AllJoz", Rowss).Value.ToString.Replace("/", ".") = "", 1D, CDec(DGV1("Cln_AllJoz", Rowss).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", Rowss).Value)), 0)
                                DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                                DGV1.AllowUserToAddRows = True
                                DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                                Return
                            Else
                                Rowss += 1
                            End If
                        Next
                    End If
                    ' No duplicate was found, so the current row is filled from the looked-up
                    ' item; Cln_AllJoz becomes DK_JOZ when DK is true and 1 otherwise.
                    DGV1("cln_name", DGV1.CurrentRow.Index).Value = Tmp_Namkala
                    DGV1("cln_count", DGV1.CurrentRow.Index).Value = If(BarcodeStat = True, 1, 0)
                    DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                    DGV1("cln_b", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_type", DGV1.CurrentRow.Index).Value = Tmp_OneGroup & " - " & Tmp_TwoGroup
                    DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = IdKala
                    DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = DK
                    DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = DK_KOL
                    DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = DK_JOZ
                    DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = If(BarcodeStat = True, If(DK = True, DK_JOZ, 1), 0)
                    ' The first row's item also picks the source store in cmbFromAnbar.
                    If DGV1.CurrentRow.Index = 0 Then cmbFromAnbar.SelectedValue = Idanbar
                    If DGV1.CurrentRow.Index >= 0 Then
                        ' Prices one unit: the quantity is Cln_JOZ, or 1 when Cln_JOZ is zero or
                        ' less, and the unit passed is "KOL" in that case and "JOZ" otherwise;
                        ' Cln_FeOLD keeps the same starting price.
                        Dim Cost As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), CDbl(If(CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, 1D, CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value))), If(CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", "True", "True", "", "", "0", 0, 0)
                        DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Cost, 0)
                        DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Cost, 0)
                        If ShowFeInTranslateAnbar Then
                            DGV1.Columns("Cln_Mon").ReadOnly = False
                            DGV1.Columns("Cln_Mon").ReadOnly = True
                        End If
                    End If
                    DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(CDec((If(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".") = "", 1D, CDec(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value)), 0)
                    DGV1.EndEdit()
                    InComFromKalaselect = 1
                Else
                    ' The lookup found nothing, so the typed row is dropped and the trailing row's
                    ' name cell is selected.
                    DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                    DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                End If
                ' The barcode path always ends here, after the totals, and never reaches the
                ' navigation code below.
                calcMon()
                Return
            ElseIf e.ColumnIndex = DGV1.Columns("cln_count").Index Then
                ' A price is fetched only when Cln_Fe is still zero or less, so a price already in
                ' the row is kept; the quantity is cln_count when Cln_JOZ is zero or less and
                ' Cln_JOZ otherwise.
                If DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value <= 0 Then
                    Dim Cost As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), CDbl(If(CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, CDec(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value))), If(CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", "True", "True", "", "", "0", 0, 0)
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Cost, 0)
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Cost, 0)
                End If
                ' Cln_Mon is unlocked only while it is written and locked again right after when
                ' ShowFeInTranslateAnbar is set.
                If ShowFeInTranslateAnbar Then DGV1.Columns("Cln_Mon").ReadOnly = False
                ' The amount uses Cln_AllJoz, not cln_count, times the price; the price is
                ' reformatted and reparsed to a Double before multiplying and the result is shown
                ' with no decimals.
                DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(CDbl(FormatNumber(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value, -1)) * CDec(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), 0)
                If ShowFeInTranslateAnbar Then DGV1.Columns("Cln_Mon").ReadOnly = True
            ElseIf e.ColumnIndex = DGV1.Columns("cln_b").Index Then
                ' Same pricing and amount steps as the count column, run when cln_b is edited.
                If DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value <= 0 Then
                    Dim Cost As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), CDbl(If(CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, CDec(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value))), If(CDec(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", "True", "True", "", "", "0", 0, 0)
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Cost, 0)
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Cost, 0)
                End If
                If ShowFeInTranslateAnbar Then DGV1.Columns("Cln_Mon").ReadOnly = False
                DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(CDbl(FormatNumber(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value, -1)) * CDec(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), 0)
                If ShowFeInTranslateAnbar Then DGV1.Columns("Cln_Mon").ReadOnly = True
            End If
            ' Works out where the caret should go next after an edit; the choice is stored, not
            ' applied here.
            If Not DGV1(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value OrElse DGV1(e.ColumnIndex, e.RowIndex).Value.ToString <> "" Then
                ' On a committed row the order is cln_count, then cln_b, then Cln_Fe, then
                ' cln_name of the next row; Cln_Disc also jumps to the next row's name, and each
                ' move applies only while nextRow is not past the current row.
                If e.RowIndex <> DGV1.RowCount - 1 Then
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
                    ' Editing the trailing row sends the caret to cln_count of the same row.
                    flag_cell_edited = True
                    FirstLoad = 0
                    nextColumn = DGV1.Columns("cln_count").Index
                    nextRow = DGV1.CurrentRow.Index
                End If
            End If
            calcMon()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both totals from scratch on each call, adding only cells CheckDigit accepts, so
    ''' blank or non-numeric amounts are skipped.
    ''' </summary>
    Private Sub calcMon()
        Try
            If DGV1.RowCount > 0 Then
                TxtSumMon1.Text = "0"
                For intR As Integer = 0 To DGV1.RowCount - 1
                    ' The running sum is written back as plain digits, so CDbl can read it again
                    ' on the next pass.
                    If CheckDigit(DGV1("Cln_Mon", intR).Value) Then TxtSumMon1.Text = CDbl(TxtSumMon1.Text) + CDbl(DGV1("Cln_Mon", intR).Value.ToString)

                Next
                ' Sums longer than three characters are regrouped with thousands separators, so
                ' 3500 plus 1200 gives "4,700"; shorter sums, including "0", keep their plain
                ' text.
                If TxtSumMon1.Text.Length > 3 Then
                    Dim RemoveComma3 As String = ""
                    RemoveComma3 = TxtSumMon1.Text.Replace(",", "")
                    TxtSumMon1.Text = Format(Val(RemoveComma3), "###,###,###")
                End If
            Else
                TxtSumMon1.Text = "0"
            End If
            ' Same summation for DGV2 into TxtSumMon2, using its Cln_Mon2 column.
            If DGV2.RowCount > 0 Then
                TxtSumMon2.Text = "0"
                For intR As Integer = 0 To DGV2.RowCount - 1
                    If CheckDigit(DGV2("Cln_Mon2", intR).Value) Then TxtSumMon2.Text = CDbl(TxtSumMon2.Text) + CDbl(DGV2("Cln_Mon2", intR).Value.ToString)

                Next
                If TxtSumMon2.Text.Length > 3 Then
                    Dim RemoveComma3 As String = ""
                    RemoveComma3 = TxtSumMon2.Text.Replace(",", "")
                    TxtSumMon2.Text = Format(Val(RemoveComma3), "###,###,###")
                End If
            Else
                TxtSumMon2.Text = "0"
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGV1_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        ' Keeps the current cell's text editor in txt_dgv so txt_dgv_KeyDown receives keys typed
        ' inside the cell.
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            Select Case e.KeyCode
                ' Enter on Cln_Disc (not on the trailing row), cln_b or Cln_Fe records the next
                ' cell the same way CellEndEdit does; on any other column it is swallowed and
                ' replayed as Tab.
                Case Keys.Enter
                    If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Disc").Index And DGV1.CurrentRow.Index <> DGV1.Rows.Count - 1 Then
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
                        e.Handled = True
                        SendKeys.Send("{Tab}")
                    End If
                ' Delete is always consumed; with a document number in TxtSanad the row is removed
                ' from the grid and from dv as well.
                Case Keys.Delete
                    e.Handled = True
                    If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                        DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                        dv.Item(DGV1.CurrentRow.Index).Delete()
                    Else
                        ' Without a document number, a committed row is removed, while the
                        ' trailing row is only cleared, keeping it in place for new input.
                        If Not DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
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
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGV1_RowLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.RowLeave
        Try
            ' Leaving a row selects its name cell and sets FirstLoad to 1.
            If DGV1.CurrentCell.ColumnIndex >= 0 Then
                DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
                FirstLoad = 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint

        ' Draws a fixed header label at the top and each row's number, one-based, 40 pixels in
        ' from the grid's right edge, so row index 0 shows "1".
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 5)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        ' Greys cln_b on rows whose Cln_DK is False and resets the colour on the others, repainted
        ' on every row paint.
        If DGV1("Cln_DK", e.RowIndex).Value = False Then
            DGV1.Rows(e.RowIndex).Cells("cln_b").Style.BackColor = Color.Gainsboro
        Else
            DGV1.Rows(e.RowIndex).Cells("cln_b").Style.BackColor = Nothing
        End If
    End Sub

    Private Sub DGV1_UserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles DGV1.UserDeletedRow
        ' Repeats calcMon's summation for TxtSumMon1 only, so the DGV2 total is left as it was
        ' after a user deletion.
        If DGV1.RowCount > 0 Then
            TxtSumMon1.Text = "0"
            For intR As Integer = 0 To DGV1.RowCount - 1
                If CheckDigit(DGV1("Cln_Mon", intR).Value) Then TxtSumMon1.Text = CDbl(TxtSumMon1.Text) + CDbl(DGV1("Cln_Mon", intR).Value.ToString)
            Next
            If TxtSumMon1.Text.Length > 3 Then
                Dim RemoveComma3 As String = ""
                RemoveComma3 = TxtSumMon1.Text.Replace(",", "")
                TxtSumMon1.Text = Format(Val(RemoveComma3), "###,###,###")
            End If

        Else
            TxtSumMon1.Text = "0"
        End If
        ' Returns the selection to the name cell of the current row when the caret was right of
        ' the first column.
        If DGV1.CurrentCell.ColumnIndex > 0 Then DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
    End Sub

    Private Sub txt_dgv2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_dgv2.KeyDown
        Try
            ' Delete and Enter are consumed inside the DGV2 cell editor so they never reach the
            ' grid's own handling.
            If e.KeyCode = Keys.Delete Then
                e.Handled = True
                Return
            End If
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Return
            End If
            ' The test reads the committed cell value, not the text being typed; a null value
            ' counts as blank and clears every field of the row, including the DK flag set to
            ' False.
            If Trim(DGV2("cln_name2", DGV2.CurrentRow.Index).Value) = "" Then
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

    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_dgv.KeyDown
        Try
            ' Delete and Enter are consumed inside the DGV1 cell editor, so deleting and moving on
            ' happen only through DGV1_KeyDown and CellEndEdit.
            If e.KeyCode = Keys.Delete Then
                e.Handled = True
                Return
            End If
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Return
            End If
            ' A blank committed name clears the whole DGV1 row, setting Cln_DK to False so
            ' RowPostPaint greys its cln_b cell.
            If Trim(DGV1("cln_name", DGV1.CurrentRow.Index).Value) = "" Then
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
#End Region

End Class
