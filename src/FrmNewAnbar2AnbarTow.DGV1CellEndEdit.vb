' Fills and prices rows of the DGV1 item grid as the user types a barcode into the name cell or a
' manual code, merges repeated barcode scans into an existing row, and recalculates the fee and
' amount cells when quantities change. CalculateKalaBarcodeOrManualCode communicates through
' shared fields (Tmp_Namkala, IdKala, DK, DK_KOL, DK_JOZ, TmpVahed, the group names and Idanbar)
' that the handlers read right after calling it. Numeric cells keep "/" as the decimal separator,
' so every read swaps "/" for "." before CDbl and every write swaps back. After an edit, the cell
' to visit next is recorded in flag_cell_edited, nextColumn and nextRow; Enter, Delete and F9 are
' handled in the key handler.
Imports System.Data.SqlClient
Partial Public Class FrmNewAnbar2AnbarTow
    Inherits Form

    ''' <summary>
    ''' Picks a branch by the edited column, then sets the next-cell fields. Everything runs inside
    ''' a Try with an empty Catch, so a failed conversion or lookup ends the handler silently at
    ''' that point, skipping any later steps including the focus routing.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        Try
            ' And (not AndAlso) evaluates all three tests; the name cell is read as a barcode only
            ' when BarcodeStat and Barcode are both True.
            If e.ColumnIndex = DGV1.Columns("cln_name").Index And BarcodeStat = True And Barcode = True Then
                ' Tmp_Namkala is cleared first so that a still-empty value after the lookup means
                ' the barcode matched nothing.
                Tmp_Namkala = ""
                ' A DBNull cell is passed as an empty barcode; the manual-code argument is empty
                ' so the lookup goes by barcode.
                CalculateKalaBarcodeOrManualCode(If(DGV1("cln_name", DGV1.CurrentRow.Index).Value Is DBNull.Value, "", DGV1("cln_name", DGV1.CurrentRow.Index).Value), "")

                If Tmp_Namkala <> "" Then
                    Dim IdSearchKala As Long = 0
                    ' With KalDup set, a scanned item that already sits in another row is added to
                    ' that row and the freshly typed row is discarded.
                    If KalDup Then
                        Dim i As Integer = 0

                        ' The loop variable j is not used; i carries the row index so that
                        ' DGV1.Rows(i) and the CurrentRow comparison line up.
                        For Each j As DataGridViewRow In DGV1.Rows
                            ' A DBNull or empty code counts as 0, so blank rows never match a real
                            ' item id.
                            IdSearchKala = IIf(DGV1.Rows(i).Cells("Cln_Code").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(i).Cells("Cln_Code").Value), 0, DGV1.Rows(i).Cells("Cln_Code").Value)
                            ' The current row is excluded so the scan does not match itself.
                            If IdSearchKala = IdKala And i <> DGV1.CurrentRow.Index Then

                                ' New-row adding is switched off while the current row is removed,
                                ' then restored so the grid again shows a blank entry row.
                                DGV1.AllowUserToAddRows = False
                                ' Adds DK_KOL, or 1 when it is zero or negative; e.g. a count of
                                ' "2/5" with DK_KOL 1 becomes 2.5 + 1 = 3.5, stored as "3/5".
                                DGV1("cln_count", i).Value = (CDbl(DGV1("cln_count", i).Value.ToString.Replace("/", ".")) + If(DK_KOL <= 0, 1, DK_KOL)).ToString.Replace(".", "/")
                                ' A non-positive DK_JOZ adds 1.
                                DGV1("Cln_AllJoz", i).Value = (CDbl(DGV1("Cln_AllJoz", i).Value.ToString.Replace("/", ".")) + If(DK_JOZ <= 0, 1, DK_JOZ)).ToString.Replace(".", "/")

                                ' The merged row's amount is Cln_AllJoz times Cln_Fe with no
                                ' decimals, e.g. 12 × 1500 gives 18,000; an empty Cln_AllJoz
                                ' counts as 1.
                                DGV1("Cln_Mon", i).Value = FormatNumber(((If(DGV1("Cln_AllJoz", i).Value.ToString.Replace("/", ".") = "", 1, CDbl(DGV1("Cln_AllJoz", i).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", i).Value)), 0)
                                DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                                DGV1.AllowUserToAddRows = True
                                ' Focus goes to the name cell of the last (blank) row, ready for
                                ' the next scan; Exit Sub also skips the focus routing below.
                                DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                                Exit Sub
                            End If
                            i += 1
                        Next
                    End If

                    ' No duplicate was merged, so the current row is filled from the lookup
                    ' fields; cln_count becomes 1 because BarcodeStat is always True in this
                    ' branch.
                    DGV1("cln_name", DGV1.CurrentRow.Index).Value = Tmp_Namkala
                    DGV1("cln_count", DGV1.CurrentRow.Index).Value = If(BarcodeStat = True, 1, 0)
                    DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                    DGV1("cln_b", DGV1.CurrentRow.Index).Value = 0
                    DGV1("cln_type", DGV1.CurrentRow.Index).Value = Tmp_OneGroup & " - " & Tmp_TwoGroup
                    DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = IdKala
                    DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = DK
                    DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = DK_KOL
                    DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = DK_JOZ
                    DGV1("Cln_Vahed", DGV1.CurrentRow.Index).Value = TmpVahed
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = 0

                    ' Editing the first row sets the source combo from the lookup's Idanbar, and
                    ' that combo value is then passed to the pricing call.
                    If DGV1.CurrentRow.Index = 0 Then
                        cmbFromAnbar.SelectedValue = Idanbar
                    End If
                    If DGV1.CurrentRow.Index >= 0 Then
                        ' A non-positive Cln_JOZ prices 1 unit as "KOL"; otherwise Cln_JOZ is the
                        ' quantity with "JOZ". For example Cln_JOZ 12 passes 12 and "JOZ", while 0
                        ' passes 1 and "KOL".
                        Dim Fee As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, 1, CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value)), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", True, True, "", "", 0, 0, cmbFromAnbar.SelectedValue)
                        ' Cln_FeOLD keeps a copy of the fetched fee alongside Cln_Fe.
                        DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                        DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                        If ShowFeInTranslateAnbar Then
                            DGV1.Columns("Cln_Mon").ReadOnly = False
                            DGV1.Columns("Cln_Mon").ReadOnly = True
                        End If
                    End If
                    ' Cln_AllJoz was just set to 0, so this always yields an amount of 0 for a
                    ' freshly filled row; the fallback to 1 applies only to an empty string.
                    DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(((If(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".") = "", 1, CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value)), 0)
                    DGV1.EndEdit()
                    ' InComFromKalaselect is set to 1 after a successful fill.
                    InComFromKalaselect = 1
                Else
                    ' An unknown barcode removes the row and returns focus to the name cell of the
                    ' last row.
                    DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                    DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                End If

            ElseIf e.ColumnIndex = DGV1.Columns("Cln_ManualCode").Index Then
                Tmp_Namkala = ""
                ' The barcode argument is empty so the lookup goes by manual code; an empty cell
                ' is sent as "".
                CalculateKalaBarcodeOrManualCode("", If(String.IsNullOrEmpty(DGV1("Cln_ManualCode", DGV1.CurrentRow.Index).Value), "", DGV1("Cln_ManualCode", DGV1.CurrentRow.Index).Value))

                ' Unlike the barcode path, there is no duplicate merge here and the count starts
                ' at 0 rather than 1.
                If Tmp_Namkala <> "" Then
                    DGV1("cln_name", DGV1.CurrentRow.Index).Value = Tmp_Namkala
                    DGV1("cln_count", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                    DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = 0
                    DGV1("cln_b", DGV1.CurrentRow.Index).Value = 0
                    DGV1("cln_type", DGV1.CurrentRow.Index).Value = Tmp_OneGroup & " - " & Tmp_TwoGroup
                    DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = IdKala
                    DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = DK
                    DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = DK_KOL
                    DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = DK_JOZ
                    DGV1("Cln_Vahed", DGV1.CurrentRow.Index).Value = TmpVahed
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = 0
                    DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = 0

                    If DGV1.CurrentRow.Index = 0 Then
                        cmbFromAnbar.SelectedValue = Idanbar
                    End If
                    If DGV1.CurrentRow.Index >= 0 Then
                        Dim Fee As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, 1, CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value)), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", True, True, "", "", 0, 0, cmbFromAnbar.SelectedValue)
                        DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                        DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                        If ShowFeInTranslateAnbar Then
                            DGV1.Columns("Cln_Mon").ReadOnly = False
                            DGV1.Columns("Cln_Mon").ReadOnly = True
                        End If
                    End If
                    ' As in the barcode path, Cln_AllJoz is 0 here, so the amount comes out 0.
                    DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber(((If(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".") = "", 1, CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")))) * CDbl(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value)), 0)
                    DGV1.EndEdit()
                    InComFromKalaselect = 1
                Else
                    ' After removing an unmatched row, the same index now holds the row that moved
                    ' up, and its manual-code cell is selected.
                    RemoveDataGridviewRow(e.RowIndex)
                    DGV1("Cln_ManualCode", e.RowIndex).Selected = True
                End If

            ElseIf e.ColumnIndex = DGV1.Columns("cln_count").Index Then
                ' The fee is fetched only when the stored fee is 0 or below, so a fee already
                ' present is kept when the count changes.
                If DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value <= 0 Then
                    ' With a non-positive Cln_JOZ the typed count becomes the quantity, e.g. "3/5"
                    ' passes 3.5 as "KOL"; otherwise Cln_JOZ is sent as "JOZ".
                    Dim Fee As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, CDbl(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value)), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", True, True, "", "", 0, 0, cmbFromAnbar.SelectedValue)
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                End If
                ' When ShowFeInTranslateAnbar is on, the amount column is unlocked only for the
                ' assignment below and locked again after it.
                If ShowFeInTranslateAnbar Then
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                End If
                ' The amount multiplies the fee by Cln_AllJoz, not by cln_count; the fee is first
                ' passed through FormatNumber and CDbl.
                DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber((CDbl(FormatNumber(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value, -1)) * CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))), 0)
                If ShowFeInTranslateAnbar Then
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                End If
            ElseIf e.ColumnIndex = DGV1.Columns("cln_b").Index Then
                ' Editing cln_b repeats the count recalculation: fetch the fee if it is not
                ' positive, then amount = fee × Cln_AllJoz.
                If DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value <= 0 Then
                    Dim Fee As Double = GetCostKalaWithDiscount(CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, CDbl(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")), CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value)), If(CDbl(DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", True, True, "", "", 0, 0, cmbFromAnbar.SelectedValue)
                    DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                    DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = FormatNumber(Fee, 0)
                End If
                If ShowFeInTranslateAnbar Then
                    DGV1.Columns("Cln_Mon").ReadOnly = False
                End If
                DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = FormatNumber((CDbl(FormatNumber(DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value, -1)) * CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))), 0)
                If ShowFeInTranslateAnbar Then
                    DGV1.Columns("Cln_Mon").ReadOnly = True
                End If

            End If


            ' Since the first test is OrElse, only a DBNull cell skips the routing; Nothing passes
            ' the first test.
            If DGV1.Item(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value OrElse DGV1.Item(e.ColumnIndex, e.RowIndex).Value.ToString <> "" Then
                ' On rows other than the last, the route runs name or manual code → count → cln_b
                ' → Cln_Fe (only if ShowFeInTranslateAnbar) → Cln_Disc → name cell of the next
                ' row. The nextRow <= current test keeps a target that already points further
                ' down.
                If e.RowIndex <> DGV1.RowCount - 1 Then
                    FirstLoad = 0
                    If e.ColumnIndex = DGV1.Columns("cln_count").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("cln_b").Index
                        nextRow = DGV1.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV1.Columns("cln_b").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        If ShowFeInTranslateAnbar Then
                            nextColumn = DGV1.Columns("Cln_Fe").Index
                        Else
                            nextColumn = DGV1.Columns("Cln_Disc").Index
                        End If
                        nextRow = DGV1.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV1.Columns("Cln_Fe").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("Cln_Disc").Index
                        nextRow = DGV1.CurrentRow.Index

                    ElseIf e.ColumnIndex = DGV1.Columns("Cln_Disc").Index And nextRow <= DGV1.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV1.Columns("cln_name").Index
                        nextRow = DGV1.CurrentRow.Index + 1
                    ElseIf DGV1("cln_name", nextRow).Value Is Nothing Then

                        If FirstLoad = 1 Then
                            flag_cell_edited = True
                            nextRow = DGV1.CurrentRow.Index
                        End If
                    ElseIf e.ColumnIndex = DGV1.Columns("cln_name").Index Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV1.Columns("cln_count").Index
                        nextRow = DGV1.CurrentRow.Index
                    ElseIf e.ColumnIndex = DGV1.Columns("Cln_ManualCode").Index Then
                        flag_cell_edited = True
                        FirstLoad = 0
                        nextColumn = DGV1.Columns("cln_count").Index
                        nextRow = DGV1.CurrentRow.Index
                    End If
                Else
                    ' On the last row, any edit sends focus to the count cell of the same row.
                    flag_cell_edited = True
                    FirstLoad = 0
                    nextColumn = DGV1.Columns("cln_count").Index
                    nextRow = DGV1.CurrentRow.Index
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGV1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        ' Keeps the active editing control in txt_dgv; it is replaced each time a cell enters edit
        ' mode.
        txt_dgv = e.Control
    End Sub

    ''' <summary>
    ''' Runs each key through the same try-with-empty-catch pattern, so failures inside are silent.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' Enter on Cln_Disc of a non-last row jumps to the next row's name cell. On
                    ' cln_b it always goes to Cln_Fe, even when ShowFeInTranslateAnbar is off,
                    ' unlike the CellEndEdit route.
                    If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Disc").Index And Not DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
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
                        nextColumn = DGV1.Columns("Cln_Disc").Index
                        nextRow = DGV1.CurrentRow.Index
                    Else
                        ' Any other cell swallows Enter and sends Tab, so Enter moves like Tab.
                        e.Handled = True
                        SendKeys.Send("{Tab}")
                    End If


                Case Keys.Delete

                    e.Handled = True
                    ' With TxtSanad filled, the grid row and the dv entry at the same index are
                    ' deleted together, which requires grid row order to match dv order.
                    If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                        Dim idsanad As Long = 0
                        idsanad = DGV1.CurrentRow.Index
                        DGV1.Rows.RemoveAt(idsanad)
                        dv(idsanad).Delete()
                    Else
                        ' The last row is the entry row and is not removed; its cells are blanked
                        ' instead.
                        If Not DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
                            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                        Else

                            DGV1("cln_name", DGV1.CurrentRow.Index).Value = ""
                            DGV1("Cln_ManualCode", DGV1.CurrentRow.Index).Value = ""
                            DGV1("cln_count", DGV1.CurrentRow.Index).Value = ""
                            DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                            DGV1("cln_b", DGV1.CurrentRow.Index).Value = ""
                            DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = ""
                            DGV1("cln_type", DGV1.CurrentRow.Index).Value = ""
                            DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = ""
                            DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False
                            DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = ""
                            DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = ""
                        End If
                    End If
                Case Keys.F9
                    ' F9 resets FifoCostKalaArray to empty, then builds a single entry describing
                    ' the current row before opening the FrmEndCostKala dialog.
                    ReDim Preserve FifoCostKalaArray(-1)
                    Using i As New FrmEndCostKala
                        i.Lidkala.Text = CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value)
                        i.TxtBatch.Text = ""
                        ReDim Preserve FifoCostKalaArray(-1)
                        Try
                            ReDim Preserve FifoCostKalaArray(0)
                            If ConectionBank.State <> ConnectionState.Open Then
                                ConectionBank.Open()
                            End If

                            ' Fetches the highest idfactor sold for this item in kalafactorsell;
                            ' ISNULL makes it 0 when none exists. The connection is opened only if
                            ' needed and closed right after.
                            Using cmd10 As New SqlCommand("SELECT ISNULL(Max(idfactor),0) from kalafactorsell where idkala = @idkala", ConectionBank)
                                cmd10.Parameters.AddWithValue("@idkala", CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value))
                                FifoCostKalaArray(0).IdFactor = cmd10.ExecuteScalar
                            End Using
                            If ConectionBank.State <> ConnectionState.Closed Then
                                ConectionBank.Close()
                            End If
                            FifoCostKalaArray(0).idkala = CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value)

                            FifoCostKalaArray(0).dat = TxtKalaDate.ThisText
                            ' A nonzero Cln_AllJoz is sent as "JOZ" with that quantity, e.g. 24;
                            ' otherwise "KOL" with cln_count.
                            If Not CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")) = CDbl("0") Then
                                FifoCostKalaArray(0).str = "JOZ"
                                FifoCostKalaArray(0).co = CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))
                            Else
                                FifoCostKalaArray(0).str = "KOL"
                                FifoCostKalaArray(0).co = CDbl(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))
                            End If
                            Dim n As Integer = 0
                            ' Scans the rows above the current one; if any has the same item code,
                            ' FSELL gets the current row's own quantity. With no earlier match
                            ' FSELL is not assigned here.
                            For n = 0 To (DGV1.CurrentRow.Index - 1)
                                If CLng(DGV1("Cln_Code", DGV1.CurrentRow.Index).Value) = CLng(DGV1("Cln_Code", n).Value) Then
                                    If Not CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", ".")) = CDbl("0") Then
                                        FifoCostKalaArray(0).FSELL = CDbl(DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))
                                    Else
                                        FifoCostKalaArray(0).FSELL = CDbl(DGV1("cln_count", DGV1.CurrentRow.Index).Value.ToString.Replace("/", "."))
                                    End If
                                End If
                            Next
                            FifoCostKalaArray(0).type = 0
                            ' The warehouse id comes from the Cln_OneAnbar cell of the current
                            ' row.
                            FifoCostKalaArray(0).IdAnbar = CLng(DGV1("Cln_OneAnbar", DGV1.CurrentRow.Index).Value)
                            AnbarEffect = True
                        Catch ex As Exception

                        End Try
                        ' The dialog opens even if building the entry failed, since that inner
                        ' Catch swallows the error; AnbarEffect is True only while the dialog is
                        ' open.
                        i.ShowDialog()
                        AnbarEffect = False
                    End Using
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
