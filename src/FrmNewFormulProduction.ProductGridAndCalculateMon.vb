' Keeps the DGV2 grid of the production form filled and priced as the user edits it. After an edit
' it resolves a scanned or typed item into a full row, or merges it into a row that already holds
' that item, and recomputes Cln_Mon2 from Cln_AllJoz2 and Cln_Fe2. Totals of both grids go into
' TxtSumMon1 and TxtSumMon2. Cell moves are staged in shared fields: CellEndEdit and KeyDown set
' flag_cell_edited, nextColumn and nextRow, and the next SelectionChanged reads them and moves the
' current cell. FirstLoad and InComFromKalaselect also steer where SelectionChanged lands, and
' each handler except RowPostPaint catches and ignores any exception, so a failing step ends that
' handler early.
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Carries out a move staged by CellEndEdit or KeyDown. The flag is cleared before CurrentCell
    ''' is set, because setting CurrentCell raises SelectionChanged again and the nested call must
    ''' not repeat the move.
    ''' </summary>
    Private Sub DGV2_SelectionChanged(sender As Object, e As EventArgs) Handles DGV2.SelectionChanged
        Try
            If flag_cell_edited Then
                flag_cell_edited = False
                If PublicFunction.DoNotShowFeBuy And UCase(PublicFunction.NamUser) <> "ADMIN" Then
                    DGV2.CurrentCell = DGV2(nextColumn, nextRow)
                Else
                    DGV2.CurrentCell = DGV2(nextColumn, nextRow)
                End If
            End If
            ' Right after a barcode fill, landing on column 5 is sent to column 1 of the same row.
            If InComFromKalaselect = 1 Then
                If DGV2.CurrentCell.ColumnIndex = 5 Then
                    Dim i As Integer
                    DGV2.CurrentCell = DGV2(1, DGV2.CurrentRow.Index)
                    i = DGV2.CurrentCell.ColumnIndex
                End If
            End If
            ' With no move pending and FirstLoad above 0, landing on column 5 of a row with an
            ' empty name at or above nextRow sends the cursor back to column 0 of nextRow.
            If FirstLoad > 0 And flag_cell_edited = False Then
                If nextRow >= DGV2.CurrentRow.Index And (DGV2("cln_name2", DGV2.CurrentRow.Index).Value Is Nothing Or DGV2("cln_name2", DGV2.CurrentRow.Index).Value = "") And DGV2.CurrentCell.ColumnIndex = 5 Then
                    DGV2.CurrentCell = DGV2(0, nextRow)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles the end of a cell edit by column. A name in column 0 with barcode mode on is
    ''' resolved into a full row, and edits to cln_count2 or cln_b2 recompute Cln_Mon2. For all
    ''' other cases it then stages the next cell and recomputes the totals.
    ''' </summary>
    Private Sub DGV2_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellEndEdit
        Try

            If (e.ColumnIndex = 0) And BarcodeStat And Barcode = True Then
                PublicFunction.Tmp_Namkala = ""
                ' The code below reads PublicFunction.Tmp_Namkala, IdKala, DK, DK_KOL, DK_JOZ and
                ' the group names back after this call. Tmp_Namkala is cleared first, so it is
                ' still empty afterwards when the lookup fills nothing.
                CalculateKalaBarcode(If(DGV2("cln_name2", DGV2.CurrentRow.Index).Value Is DBNull.Value, "", DGV2("cln_name2", DGV2.CurrentRow.Index).Value))
                If PublicFunction.Tmp_Namkala <> "" Then
                    Dim Tmp_code As Long = 0
                    ' With merging on, a scanned item already in the grid adds to its existing row
                    ' and the scanned row is removed. Count grows by DK_KOL and AllJoz by DK_JOZ,
                    ' or each grows by 1 when its step is 0 or less. Example: a count of 2 with
                    ' DK_KOL 0 becomes 3.
                    If KalDup = True Then
                        Dim i As Integer = 0
                        For Each row As DataGridViewRow In DGV2.Rows
                            ' Blank or DBNull codes are read as 0 when compared with IdKala.
                            Tmp_code = IIf(DGV2.Rows(i).Cells("Cln_Code2").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV2.Rows(i).Cells("Cln_Code2").Value), 0, DGV2.Rows(i).Cells("Cln_Code2").Value)
                            ' The row being edited is skipped, so an item is never merged into
                            ' itself.
                            If Tmp_code = PublicFunction.IdKala And i <> DGV2.CurrentRow.Index Then
                                DGV2.AllowUserToAddRows = False
                                ' Cells use "/" as the decimal mark. It is swapped to "." for
                                ' CDec, the sum is rounded to 7 places, and the result is swapped
                                ' back. Example: "2/5" with DK_KOL 1 becomes "3/5".
                                DGV2("cln_count2", i).Value = PublicFunction.Valid2CurrencyNumber(CDec(DGV2("cln_count2", i).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_KOL <= 0, 1, PublicFunction.DK_KOL), 7).ToString.Replace(".", "/")
                                DGV2("Cln_AllJoz2", i).Value = PublicFunction.Valid2CurrencyNumber(CDec(DGV2("Cln_AllJoz2", i).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_JOZ <= 0, 1, PublicFunction.DK_JOZ), 7).ToString.Replace(".", "/")
                                ' An empty Cln_AllJoz2 counts as 1. Example: 3 times a Cln_Fe2 of
                                ' 1,200 gives 3,600 with no decimals.
                                DGV2("Cln_Mon2", i).Value = FormatNumber(CDec(If(DGV2("Cln_AllJoz2", i).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV2("Cln_AllJoz2", i).Value.ToString.Replace("/", "."))) * CDbl(DGV2("Cln_Fe2", i).Value)), 0)

                                DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                                DGV2.AllowUserToAddRows = True


                                DGV2("cln_name2", DGV2.RowCount - 1).Selected = True
                                ' Leaving here skips the new-row fill and the CalculateMon call
                                ' for this edit.
                                Exit Sub
                            End If
                            i += 1
                        Next
                    End If
                    DGV2("cln_name2", DGV2.CurrentRow.Index).Value = PublicFunction.Tmp_Namkala
                    ' A new scanned row starts with a count of 1. The discount, cln_b2 and type
                    ' cells are reset from the lookup results.
                    DGV2("cln_count2", DGV2.CurrentRow.Index).Value = If(BarcodeStat = True, 1, 0)
                    DGV2("Cln_Disc2", DGV2.CurrentRow.Index).Value = ""
                    DGV2("cln_b2", DGV2.CurrentRow.Index).Value = 0
                    DGV2("Cln_type2", DGV2.CurrentRow.Index).Value = PublicFunction.Tmp_OneGroup & " - " & PublicFunction.Tmp_TwoGroup
                    DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value = PublicFunction.IdKala
                    DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value = PublicFunction.DK
                    DGV2("Cln_KOL2", DGV2.CurrentRow.Index).Value = PublicFunction.DK_KOL
                    DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value = PublicFunction.DK_JOZ
                    ' Cln_AllJoz2 starts at DK_JOZ when DK is True and at 1 otherwise. Both the
                    ' count and Cln_AllJoz2 are 0 when BarcodeStat is off.
                    DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value = If(BarcodeStat = True, If(PublicFunction.DK = True, PublicFunction.DK_JOZ, 1), 0)
                    If Not DGV2.CurrentRow.Index < 0 Then
                        ' Prices a quantity of 1, in JOZ or KOL according to Cln_DK2, at the date
                        ' in TxtKalaDate. The batch cell is passed only when it is not DBNull and
                        ' PartNumber is 1. The result is stored as a whole number in both Cln_Fe2
                        ' and Cln_FeOLD2.
                        Dim CostItemWithoutFe As Double = PublicFunction.GetCostKalaWithDiscount(DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value, 1, If(DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value, "JOZ", "KOL"), TxtKalaDate.ThisText, "", "True", "True", If(DGV2("Cln_Batch2", DGV2.CurrentRow.Index).Value IsNot DBNull.Value And PublicFunction.PartNumber = 1, DGV2("Cln_Batch2", DGV2.CurrentRow.Index).Value, ""), "", 0, 0, 0)
                        DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = FormatNumber(CostItemWithoutFe, 0)
                        DGV2("Cln_FeOLD2", DGV2.CurrentRow.Index).Value = FormatNumber(CostItemWithoutFe, 0)
                        If PublicFunction.DoNotShowFeBuy And UCase(PublicFunction.NamUser) <> "ADMIN" Then
                            DGV2.Columns("Cln_Mon2").ReadOnly = False
                            DGV2.Columns("Cln_Mon2").ReadOnly = True
                        End If
                    End If
                    ' The "###,###" format turns a zero product into an empty string.
                    DGV2("Cln_Mon2", DGV2.CurrentRow.Index).Value = Format((If(DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", "."))) * CDbl(DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value)), "###,###")
                    DGV2.EndEdit()
                    ' Tells SelectionChanged that a barcode fill just happened, so it moves off
                    ' column 5.
                    InComFromKalaselect = 1
                Else
                    ' No item was found, so the typed row is dropped and the name cell of the last
                    ' row is selected.
                    DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                    DGV2("cln_name2", DGV2.RowCount - 1).Selected = True
                End If
                ' The barcode branch returns here, so the cell staging and totals below do not run
                ' for it.
                Exit Sub
            ElseIf e.ColumnIndex = DGV2.Columns("cln_count2").Index Then
                ' Cln_Fe2 is looked up only when it is 0 or less, so a value that is already set
                ' is kept. The lookup quantity is Cln_JOZ2 when Cln_DK2 is set and the count
                ' otherwise.
                If DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value <= 0 Then
                    Dim CostItemWithoutFe As Double = PublicFunction.GetCostKalaWithDiscount(DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value, If(DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value, CDbl(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value), CDec(DGV2("cln_count2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", "."))), If(DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value, "JOZ", "KOL"), TxtKalaDate.ThisText, "", "True", "True", If(DGV2("Cln_Batch2", DGV2.CurrentRow.Index).Value IsNot DBNull.Value And PublicFunction.PartNumber = 1, DGV2("Cln_Batch2", DGV2.CurrentRow.Index).Value, ""), "", 0, 0, 0)
                    DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = FormatNumber(CostItemWithoutFe, 0)
                    DGV2("Cln_FeOLD2", DGV2.CurrentRow.Index).Value = FormatNumber(CostItemWithoutFe, 0)
                End If
                ' For users other than ADMIN under DoNotShowFeBuy, Cln_Mon2 is unlocked just for
                ' this write and locked again after it.
                If PublicFunction.DoNotShowFeBuy And UCase(PublicFunction.NamUser) <> "ADMIN" Then
                    DGV2.Columns("Cln_Mon2").ReadOnly = False
                End If
                ' Cln_Fe2 is passed through FormatNumber and multiplied by Cln_AllJoz2, read with
                ' "/" as the decimal mark, then rounded to no decimals. Example: 1250 times "2/5"
                ' gives 3,125.
                DGV2("Cln_Mon2", DGV2.CurrentRow.Index).Value = FormatNumber(FormatNumber(DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value, -1) * CDec(DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".")), 0)
                If PublicFunction.DoNotShowFeBuy And UCase(PublicFunction.NamUser) <> "ADMIN" Then
                    DGV2.Columns("Cln_Mon2").ReadOnly = True
                End If
                ' CalcDarsad runs for this grid after the amount changes.
                CalcDarsad(DGV2.Name)
            ElseIf e.ColumnIndex = DGV2.Columns("cln_b2").Index Then
                ' Does the same price lookup and amount update as the cln_count2 branch, here for
                ' an edit to cln_b2.
                If DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value <= 0 Then
                    Dim CostItemWithoutFe As Double = PublicFunction.GetCostKalaWithDiscount(DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value, If(DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value, CDbl(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value), CDec(DGV2("cln_count2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", "."))), If(DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value, "JOZ", "KOL"), TxtKalaDate.ThisText, "", "True", "True", If(DGV2("Cln_Batch2", DGV2.CurrentRow.Index).Value IsNot DBNull.Value And PublicFunction.PartNumber = 1, DGV2("Cln_Batch2", DGV2.CurrentRow.Index).Value, ""), "", 0, 0, 0)
                    DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = FormatNumber(CostItemWithoutFe, 0)
                    DGV2("Cln_FeOLD2", DGV2.CurrentRow.Index).Value = FormatNumber(CostItemWithoutFe, 0)
                End If
                If PublicFunction.DoNotShowFeBuy And UCase(PublicFunction.NamUser) <> "ADMIN" Then
                    DGV2.Columns("Cln_Mon2").ReadOnly = False
                End If
                DGV2("Cln_Mon2", DGV2.CurrentRow.Index).Value = FormatNumber(FormatNumber(DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value, -1) * CDec(DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".")), 0)
                If PublicFunction.DoNotShowFeBuy And UCase(PublicFunction.NamUser) <> "ADMIN" Then
                    DGV2.Columns("Cln_Mon2").ReadOnly = True
                End If
                CalcDarsad(DGV2.Name)
            End If
            If DGV2(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value OrElse DGV2(e.ColumnIndex, e.RowIndex).Value.ToString <> "" Then
                ' On rows other than the last, moves follow the order cln_count2, cln_b2,
                ' Cln_Darsad, Cln_Fe2, then the next row's cln_name2. Cln_Disc2 also jumps to the
                ' next row. The nextRow check keeps a move that is already aimed further down from
                ' being pulled back.
                If Not e.RowIndex = DGV2.RowCount - 1 Then
                    FirstLoad = 0
                    If e.ColumnIndex = DGV2.Columns("cln_count2").Index And nextRow <= DGV2.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV2.Columns("cln_b2").Index
                        nextRow = DGV2.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV2.Columns("cln_b2").Index And nextRow <= DGV2.CurrentRow.Index Then
                        flag_cell_edited = True

                        nextColumn = DGV2.Columns("Cln_Darsad").Index
                        nextRow = DGV2.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV2.Columns("Cln_Darsad").Index And nextRow <= DGV2.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV2.Columns("Cln_Fe2").Index
                        nextRow = DGV2.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV2.Columns("Cln_Fe2").Index And nextRow <= DGV2.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV2.Columns("cln_name2").Index
                        nextRow = DGV2.CurrentRow.Index + 1
                    ElseIf e.ColumnIndex = DGV2.Columns("Cln_Disc2").Index And nextRow <= DGV2.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV2.Columns("cln_name2").Index
                        nextRow = DGV2.CurrentRow.Index + 1
                    Else
                        If DGV2("cln_name2", nextRow).Value Is Nothing Then
                            If FirstLoad = 1 Then
                                flag_cell_edited = True
                                nextRow = DGV2.CurrentRow.Index
                            End If
                        End If
                    End If
                Else
                    ' An edit on the last row stages a move to its own cln_count2 cell.
                    flag_cell_edited = True
                    FirstLoad = 0
                    nextColumn = DGV2.Columns("cln_count2").Index
                    nextRow = DGV2.CurrentRow.Index
                End If
            End If
            ' Totals are recomputed after every edit that does not take the barcode branch.
            CalculateMon()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums Cln_Mon of DGV1 into TxtSumMon1 and Cln_Mon2 of DGV2 into TxtSumMon2. Cells that fail
    ''' PublicFunction.CheckDigit are skipped. When ChkTotalRawMaterials is checked, the first DGV2
    ''' row is repriced from the DGV1 total before DGV2 is summed.
    ''' </summary>
    Private Sub CalculateMon()
        Dim i As Integer
        Dim S As String
        Try
            If DGV1.RowCount > 0 Then
                ' The box is reset first because the loop adds onto the box's own text.
                TxtSumMon1.Text = "0"
                For i = 0 To DGV1.RowCount - 1
                    If PublicFunction.CheckDigit(DGV1("Cln_Mon", i).Value) = True Then
                        ' The running total is kept as text and read back with CDbl on each pass.
                        TxtSumMon1.Text = CDbl(TxtSumMon1.Text) + CDbl(DGV1("Cln_Mon", i).Value.ToString)
                    End If
                Next
                If TxtSumMon1.Text.Length > 3 Then
                    S = ""
                    S = TxtSumMon1.Text.Replace(", ", "")
                    TxtSumMon1.Text = Format(Val(S), "###,###")
                End If
            Else
                ' An empty grid shows a total of 0.
                TxtSumMon1.Text = "0"
            End If

            If DGV2.RowCount > 0 Then
                If ChkTotalRawMaterials.Checked Then
                    ' The first row is repriced only when it has a name.
                    If Not String.IsNullOrEmpty(DGV2("cln_name2", 0).Value) Then
                        ' Cln_Fe2 is the DGV1 total spread over the first row's Cln_AllJoz2, and
                        ' an empty Cln_AllJoz2 divides by 1. Example: a total of 9,000 over 3
                        ' gives Cln_Fe2 3,000, and Cln_Mon2 then comes back to 9,000.
                        DGV2("Cln_Fe2", 0).Value = FormatNumber(CDec(TxtSumMon1.Text.Trim) / If(DGV2("Cln_AllJoz2", 0).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV2("Cln_AllJoz2", 0).Value.ToString.Replace("/", "."))), 0)
                        DGV2("Cln_Mon2", 0).Value = FormatNumber(CDec(DGV2("Cln_AllJoz2", 0).Value.ToString.Replace("/", ".")) * CDbl(DGV2("Cln_Fe2", 0).Value), 0)
                    End If
                End If
                TxtSumMon2.Text = "0"
                For i = 0 To DGV2.RowCount - 1
                    If PublicFunction.CheckDigit(DGV2("Cln_Mon2", i).Value) = True Then
                        TxtSumMon2.Text = CDbl(TxtSumMon2.Text) + CDbl(DGV2("Cln_Mon2", i).Value.ToString)
                    End If
                Next
                If TxtSumMon2.Text.Length > 3 Then
                    S = ""
                    S = TxtSumMon2.Text.Replace(", ", "")
                    TxtSumMon2.Text = Format(Val(S), "###,###")
                End If
            Else
                TxtSumMon2.Text = "0"
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter stages the next cell through the same shared fields as CellEndEdit. From Cln_Disc2
    ''' (off the last row) or Cln_Fe2 it goes to the next row's name, and from cln_b2 it goes to
    ''' Cln_Fe2 of the same row. Other columns send Tab instead.
    ''' </summary>
    Private Sub DGV2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        Try
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Return
                    If DGV2.CurrentCell.ColumnIndex = DGV2.Columns("Cln_Disc2").Index And Not DGV2.CurrentRow.Index = DGV2.Rows.Count - 1 Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV2.Columns("cln_name2").Index
                        nextRow = DGV2.CurrentRow.Index + 1
                    ElseIf DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_b2").Index Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV2.Columns("Cln_Fe2").Index
                        nextRow = DGV2.CurrentRow.Index
                    ElseIf DGV2.CurrentCell.ColumnIndex = DGV2.Columns("Cln_Fe2").Index Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV2.Columns("cln_name2").Index
                        nextRow = DGV2.CurrentRow.Index + 1
                    Else
                        ' Marking the key handled stops the grid's own Enter move before Tab is
                        ' sent.
                        e.Handled = True
                        SendKeys.Send("{Tab}")
                    End If


                Case System.Windows.Forms.Keys.Delete
                    ' Delete removes the row outright whenever TxtSanad has text. Otherwise, any
                    ' row but the last is removed, and the last row is only blanked, with Cln_DK2
                    ' set to False.
                    e.Handled = True
                    If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                        DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                        Exit Sub
                    End If
                    If DGV2.CurrentRow.Index <> DGV2.RowCount - 1 Then
                        DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                    Else
                        DGV2("cln_name2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("cln_count2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_Disc2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("cln_b2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value = False
                        DGV2("Cln_KOL2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = ""
                        DGV2("Cln_Vahed2", DGV2.CurrentRow.Index).Value = ""
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGV2_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.RowLeave
        Try
            ' Selects the name cell of the row being left and sets FirstLoad to 1, which lets
            ' SelectionChanged apply its column 5 redirect.
            If Not DGV2.CurrentCell.ColumnIndex < 0 Then
                DGV2("cln_name2", DGV2.CurrentRow.Index).Selected = True
                FirstLoad = 1
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws a header caption and a row number 40 pixels in from the grid's width on each row.
    ''' cln_b2 is greyed when Cln_DK2 is False, and Nothing restores the default color otherwise.
    ''' </summary>
    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("ردیف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 5)
            ' Adding 1 to e.RowIndex makes the row numbers start at 1.
            e.Graphics.DrawString((e.RowIndex + 1), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        If DGV2("Cln_DK2", e.RowIndex).Value = False Then
            DGV2.Rows(e.RowIndex).Cells("cln_b2").Style.BackColor = Color.Gainsboro
        Else
            DGV2.Rows(e.RowIndex).Cells("cln_b2").Style.BackColor = Nothing
        End If

    End Sub
    Private Sub DGV2_UserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles DGV2.UserDeletedRow
        Try
            ' After a user deletes a row, the current row's name cell is reselected unless the
            ' current column is 0 or less. The totals are then recomputed.
            If Not DGV2.CurrentCell.ColumnIndex <= 0 Then
                DGV2("cln_name2", DGV2.CurrentRow.Index).Selected = True
            End If
            CalculateMon()
        Catch ex As Exception

        End Try
    End Sub
End Class
