' Handles editing, key, paint and delete events for the DGV2 item grid, plus selection changes in
' DGV1. Typing in DGV2's first column runs CalculateKalaBarcode, which fills shared fields
' (Tmp_Namkala, IdKala, DK, DK_KOL, DK_JOZ, Idanbar). The row is then merged into an existing row
' with the same code or filled in and priced through GetCostKalaWithDiscount. DGV2 handlers record
' where the cursor should go next in flag_cell_edited, nextColumn, nextRow and FirstLoad, and
' DGV1_SelectionChanged reads that plan to move the current cell. Quantities are stored as text
' with "/" as the decimal mark, so they are switched to "." before CDec and back again afterwards.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports SibeSadrServer.SadrGroup.ir
Imports System.Linq
Imports System.Xml.Linq
Imports Janus.Windows.GridEX
Imports PCPOS

Partial Public Class FrmNewTranslateProduction

    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Any exception is caught and ignored, so a failed conversion ends the handler with the row
    ''' only partly updated and the totals not recalculated.
    ''' </summary>
    Private Sub DGV2_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellEndEdit
        Try
            ' The lookup path runs only when column 0 was edited and both BarcodeStat and Barcode
            ' are True, so BarcodeStat is known to be True everywhere inside this branch.
            If e.ColumnIndex = 0 And BarcodeStat And Barcode Then

                ' Clearing Tmp_Namkala before the lookup lets the next test tell a found item
                ' (non-empty name) from a failed lookup.
                Tmp_Namkala = ""
                CalculateKalaBarcode(If(DGV2("cln_name2", DGV2.CurrentRow.Index).Value Is DBNull.Value, "", DGV2("cln_name2", DGV2.CurrentRow.Index).Value))
                If Tmp_Namkala <> "" Then
                    Dim dupli As Long = 0
                    ' With KalDup set, a repeated item adds to the row that already holds it
                    ' instead of taking a new row.
                    If KalDup = True Then
                        Dim i As Integer = 0
                        For Each row As DataGridViewRow In DGV2.Rows

                            ' A DBNull or empty Cln_Code2 counts as 0, so blank rows are never
                            ' matched against IdKala.
                            dupli = IIf(DGV2.Rows(i).Cells("Cln_Code2").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV2.Rows(i).Cells("Cln_Code2").Value),
                              0,
                              DGV2.Rows(i).Cells("Cln_Code2").Value)

                            ' The row being edited is skipped, so an item only ever merges into a
                            ' different row.
                            If dupli = IdKala And i <> DGV2.CurrentRow.Index Then
                                ' Row adding is switched off while the edited row is removed and
                                ' switched back on afterwards. The name cell of the last row,
                                ' which is the blank entry row, is then selected.
                                DGV2.AllowUserToAddRows = False

                                ' The count grows by DK_KOL, or by 1 when DK_KOL is zero or less.
                                ' For example, "2/5" becomes 2.5, then 3.5 with DK_KOL = 0, and is
                                ' written back as "3/5".
                                DGV2("cln_count2", i).Value = Valid2CurrencyNumber(CDec(DGV2("cln_count2", i).Value.ToString.Replace("/", ".")) + If(DK_KOL <= 0, 1, DK_KOL), 7).ToString.Replace(".", "/")
                                ' The unit total grows by DK_JOZ, or by 1 when DK_JOZ is zero or
                                ' less.
                                DGV2("Cln_AllJoz2", i).Value = Valid2CurrencyNumber(CDec(DGV2("Cln_AllJoz2", i).Value.ToString.Replace("/", ".")) + If(DK_JOZ <= 0, 1, DK_JOZ), 7).ToString.Replace(".", "/")
                                ' The amount is total units times Cln_Fe2, rounded to a whole
                                ' number, and an empty unit total counts as 1. For example, 3
                                ' units at a price of 1500 gives 4500.
                                DGV2("Cln_Mon2", i).Value = FormatNumber((If(DGV2("Cln_AllJoz2", i).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV2("Cln_AllJoz2", i).Value.ToString.Replace("/", "."))) * CDbl(DGV2("Cln_Fe2", i).Value)), 0)

                                ' The edited row is dropped because its item has been added to row
                                ' i. Exit Sub below skips calcMon and the navigation and total
                                ' code in the merge case.
                                DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)

                                DGV2.AllowUserToAddRows = True
                                DGV2("cln_name2", DGV2.RowCount - 1).Selected = True
                                Exit Sub
                            End If
                            i += 1
                        Next
                    End If

                    DGV2("cln_name2", DGV2.CurrentRow.Index).Value = Tmp_Namkala
                    ' BarcodeStat is always True here, so a new row starts with a count of 1. Its
                    ' unit total is DK_JOZ when DK is True and 1 otherwise.
                    DGV2("cln_count2", DGV2.CurrentRow.Index).Value = If(BarcodeStat = True, 1, 0)
                    DGV2("Cln_Disc2", DGV2.CurrentRow.Index).Value = ""
                    DGV2("cln_b2", DGV2.CurrentRow.Index).Value = 0
                    DGV2("Cln_type2", DGV2.CurrentRow.Index).Value = Tmp_OneGroup + " - " + Tmp_TwoGroup

                    DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value = IdKala
                    DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value = DK
                    DGV2("Cln_KOL2", DGV2.CurrentRow.Index).Value = DK_KOL
                    DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value = DK_JOZ
                    DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value = If(BarcodeStat = True, If(DK = True, DK_JOZ, 1), 0)

                    ' Only the first row sets the source warehouse combo, using the Idanbar found
                    ' by the lookup.
                    If DGV2.CurrentRow.Index = 0 Then
                        cmbFromAnbar.SelectedValue = Idanbar
                    End If

                    If Not DGV2.CurrentRow.Index < 0 Then
                        ' When Cln_JOZ2 is zero or less the price is asked for quantity 1 in "KOL"
                        ' mode, otherwise for quantity JOZ in "JOZ" mode. Cln_Fe2 and Cln_FeOLD2
                        ' both receive the same value.
                        Dim f As Double = GetCostKalaWithDiscount(DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value, If(CDbl(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value) <= 0, 1, CDbl(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value)), If(CDbl(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"), TxtKalaDate.ThisText, "", "True", "True", "", "", CStr(0), 0, 0)

                        DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = FormatNumber(f, 0)
                        DGV2("Cln_FeOLD2", DGV2.CurrentRow.Index).Value = FormatNumber(f, 0)
                        ' Cln_Mon2 ends up read-only when ShowFeInTranslateAnbar is set.
                        If ShowFeInTranslateAnbar = True Then
                            DGV2.Columns("Cln_Mon2").ReadOnly = False
                            DGV2.Columns("Cln_Mon2").ReadOnly = True
                        End If
                    End If
                    ' The amount is recomputed from the freshly set unit total and price. For
                    ' example, a unit total of 6 at 1200 gives 7200.
                    DGV2("Cln_Mon2", DGV2.CurrentRow.Index).Value = FormatNumber((If(DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", "."))) * CDbl(DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value)), 0)

                    DGV2.EndEdit()

                    ' InComFromKalaselect = 1 makes DGV1_SelectionChanged move the cursor off
                    ' column 5 after an item has been chosen.
                    InComFromKalaselect = 1
                Else
                    ' A failed lookup discards the row and returns selection to the name cell of
                    ' the last row.
                    DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                    DGV2("cln_name2", DGV2.RowCount - 1).Selected = True
                End If
                calcMon()
                Exit Sub
            ElseIf e.ColumnIndex = DGV2.Columns("cln_count2").Index Then
                ' A price is fetched only when Cln_Fe2 is zero or less, so a price the user typed
                ' is kept.
                If DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value <= 0 Then

                    ' The quantity passed is Cln_JOZ2 when positive, otherwise the edited count,
                    ' and the mode text follows the same test.
                    Dim cost As Double = GetCostKalaWithDiscount(DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value,
                                                                 If(CDec(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value) <= 0, CDec(DGV2("cln_count2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".")), CDec(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value)),
                                                                 If(CDec(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"),
                                                                 TxtKalaDate.ThisText, "", "True", "True", "", "", CStr(0), 0, 0)
                    DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = FormatNumber(cost, 0)
                    DGV2("Cln_FeOLD2", DGV2.CurrentRow.Index).Value = FormatNumber(cost, 0)
                End If

                If ShowFeInTranslateAnbar = True Then DGV2.Columns("Cln_Mon2").ReadOnly = False
                ' The amount is price times Cln_AllJoz2. Editing the count does not change
                ' Cln_AllJoz2, so the amount follows the unit total, not the count.
                DGV2("Cln_Mon2", DGV2.CurrentRow.Index).Value = FormatNumber((FormatNumber(DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value, -1) * CDec((DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".")))), 0)
                If ShowFeInTranslateAnbar = True Then DGV2.Columns("Cln_Mon2").ReadOnly = True

            ElseIf e.ColumnIndex = DGV2.Columns("cln_b2").Index Then
                ' Editing cln_b2 follows the same price-fill and amount steps as editing the
                ' count.
                If DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value <= 0 Then
                    Dim cost As Double = GetCostKalaWithDiscount(DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value,
                                                                     If(CDec(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value) <= 0, CDec(DGV2("cln_count2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".")), CDec(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value)),
                                                                     If(CDec(DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value) <= 0, "KOL", "JOZ"),
                                                                     TxtKalaDate.ThisText, "", "True", "True", "", "", CStr(0), 0, 0)
                    DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value = FormatNumber(cost, 0)
                    DGV2("Cln_FeOLD2", DGV2.CurrentRow.Index).Value = FormatNumber(cost, 0)
                End If

                If ShowFeInTranslateAnbar = True Then DGV2.Columns("Cln_Mon2").ReadOnly = False
                DGV2("Cln_Mon2", DGV2.CurrentRow.Index).Value = FormatNumber((FormatNumber(DGV2("Cln_Fe2", DGV2.CurrentRow.Index).Value, -1) * CDec((DGV2("Cln_AllJoz2", DGV2.CurrentRow.Index).Value.ToString.Replace("/", ".")))), 0)
                If ShowFeInTranslateAnbar = True Then DGV2.Columns("Cln_Mon2").ReadOnly = True
            End If


SetFocusDGV2:
            ' The navigation plan is set when the edited cell holds either a non-DBNull value or
            ' non-empty text.
            If DGV2(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value OrElse DGV2(e.ColumnIndex, e.RowIndex).Value.ToString <> "" Then

                ' For rows other than the last, the Enter order is count, then cln_b2, then Fe2,
                ' then the next row's name. Disc2 also leads to the next row's name.
                If e.RowIndex <> DGV2.RowCount - 1 Then
                    FirstLoad = 0

                    ' The test nextRow <= current row keeps any plan that already points further
                    ' down.
                    If e.ColumnIndex = DGV2.Columns("cln_count2").Index And nextRow <= DGV2.CurrentRow.Index Then
                        flag_cell_edited = True
                        nextColumn = DGV2.Columns("cln_b2").Index
                        nextRow = DGV2.CurrentRow.Index


                    ElseIf e.ColumnIndex = DGV2.Columns("cln_b2").Index And nextRow <= DGV2.CurrentRow.Index Then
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

                    ElseIf DGV2("cln_name2", nextRow).Value Is Nothing Then
                        If FirstLoad = 1 Then
                            flag_cell_edited = True
                            nextRow = DGV2.CurrentRow.Index
                        End If
                    End If

                Else
                    ' On the last row the cursor stays on the same row and goes to the count
                    ' column.
                    flag_cell_edited = True
                    FirstLoad = 0
                    nextColumn = DGV2.Columns("cln_count2").Index
                    nextRow = DGV2.CurrentRow.Index
                End If
            End If

            ' Errors while totalling are ignored separately, so the navigation plan above is kept
            ' even if a sum fails.
            Try

                If DGV1.RowCount > 0 Then
                    TxtSumMon1.Text = "0"

                    For i As Integer = 0 To DGV1.RowCount - 1
                        If CheckDigit(DGV1("Cln_Mon", i).Value) Then
                            ' Because String + Double in VB adds numerically, the text holds a
                            ' running sum, for example "0" + 1200 + 3500 gives "4700". Cells that
                            ' fail CheckDigit are skipped.
                            TxtSumMon1.Text = TxtSumMon1.Text + CDbl(DGV1("Cln_Mon", i).Value.ToString)
                        End If
                    Next

                    ' Only sums longer than three characters are regrouped, for example "4700"
                    ' becomes "4,700", so a sum of 0 stays "0" instead of being formatted.
                    If TxtSumMon1.Text.Length > 3 Then
                        Dim s As String = ""
                        s = TxtSumMon1.Text.Replace(",", "")
                        TxtSumMon1.Text = Format(Val(s), "###,###,###")
                    End If
                Else
                    TxtSumMon1.Text = "0"
                End If

                If DGV2.RowCount > 0 Then
                    TxtSumMon2.Text = "0"

                    For i As Integer = 0 To DGV2.RowCount - 1
                        If CheckDigit(DGV2("Cln_Mon2", i).Value) Then
                            TxtSumMon2.Text = TxtSumMon2.Text + CDbl(DGV2("Cln_Mon2", i).Value.ToString)
                        End If
                    Next

                    If TxtSumMon2.Text.Length > 3 Then
                        Dim s As String = ""
                        s = TxtSumMon2.Text.Replace(",", "")
                        TxtSumMon2.Text = Format(Val(s), "###,###,###")
                    End If
                Else
                    TxtSumMon2.Text = "0"
                End If


            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Enter sets the same cursor plan as editing a cell. On any other column it is swallowed and
    ''' sent on as Tab, which moves one cell across.
    ''' </summary>
    Private Sub DGV2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        Try

            Select Case e.KeyCode

                Case Keys.Enter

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
                        e.Handled = True
                        System.Windows.Forms.SendKeys.Send("{Tab}")
                    End If


                Case Keys.Delete
                    e.Handled = True

                    ' When TxtSanad has text, the row is removed from the grid and an entry of dv
                    ' is deleted.
                    If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                        DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                        dv(DGV2.CurrentRow.Index).Delete()
                    Else
                        ' The last row, the blank entry row, is emptied field by field rather than
                        ' removed. Cln_DK2 is reset to False so RowPostPaint greys its cln_b2 cell
                        ' again.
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
                        End If
                    End If
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Leaving a row selects its name cell and sets FirstLoad = 1, which DGV1_SelectionChanged
    ''' checks before redirecting the cursor.
    ''' </summary>
    Private Sub DGV2_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.RowLeave
        Try
            If DGV2.CurrentCell.ColumnIndex >= 0 Then
                DGV2("cln_name2", DGV2.CurrentRow.Index).Selected = True
                FirstLoad = 1
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub DGV2_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As New SolidBrush(Me.DGV2.RowHeadersDefaultCellStyle.ForeColor)
            ' The header label is drawn at a fixed spot 40 pixels in from the right edge, and each
            ' row's 1-based number is drawn at the row's top.
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 5)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using

        ' cln_b2 is shaded grey for rows whose Cln_DK2 is False and uses the default colour
        ' otherwise.
        If DGV2("Cln_DK2", e.RowIndex).Value = False Then
            DGV2.Rows(e.RowIndex).Cells("cln_b2").Style.BackColor = Color.Gainsboro
        Else
            DGV2.Rows(e.RowIndex).Cells("cln_b2").Style.BackColor = Color.Empty
        End If
    End Sub

    ''' <summary>
    ''' After the user deletes a row, the DGV2 total is rebuilt with the same numeric running sum
    ''' and grouping as CellEndEdit.
    ''' </summary>
    Private Sub DGV2_UserDeletedRow(sender As Object, e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGV2.UserDeletedRow
        If DGV2.RowCount > 0 Then
            TxtSumMon2.Text = "0"

            For i As Integer = 0 To DGV2.RowCount - 1
                If CheckDigit(DGV2("Cln_Mon2", i).Value) Then
                    TxtSumMon2.Text = TxtSumMon2.Text + CDbl(DGV2("Cln_Mon2", i).Value.ToString)
                End If
            Next

            If TxtSumMon2.Text.Length > 3 Then
                Dim s As String = ""
                s = TxtSumMon2.Text.Replace(",", "")
                TxtSumMon2.Text = Format(Val(s), "###,###,###")
            End If
        Else
            TxtSumMon2.Text = "0"
        End If

        ' The name cell is reselected unless the cursor is already in column 0.
        If DGV2.CurrentCell.ColumnIndex > 0 Then DGV2("cln_name2", DGV2.CurrentRow.Index).Selected = True

    End Sub

    ''' <summary>
    ''' The stock check applies only when TxtSanad has text, and it runs LimitMojody first.
    ''' </summary>
    Private Sub DGV2_UserDeletingRow(sender As Object, e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DGV2.UserDeletingRow
        If Not String.IsNullOrEmpty(TxtSanad.Text) Then
            LimitMojody()
            ' The check runs only when Cln_OldKol2, Cln_OldJoz2 and Cln_OldTwoAnbar2 all hold
            ' values.
            If Not (DGV2("Cln_OldKol2", e.Row.Index).Value Is DBNull.Value Or
                    DGV2("Cln_OldJoz2", e.Row.Index).Value Is DBNull.Value Or
                    DGV2("Cln_OldTwoAnbar2", e.Row.Index).Value Is DBNull.Value) Then
                ' When AreYouNativeKalaAnbar returns False and MAnbar is set, the user is asked
                ' Yes/No and No cancels the deletion. Without MAnbar, a message is shown and the
                ' deletion is always cancelled.
                If Not AreYouNativeKalaAnbar(DGV2("Cln_Code2", e.Row.Index).Value, DGV2("Cln_OldKol2", e.Row.Index).Value, DGV2("Cln_OldJoz2", e.Row.Index).Value, DGV2("Cln_OldTwoAnbar2", e.Row.Index).Value, 0, 0) Then
                    If MAnbar Then
                        If MessageBox.Show("کالای سطر شماره" & e.Row.Index + 1 & " کمتر از موجودی انبار مقصد است آیا برای ادامه مطمئن هستید؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            e.Cancel = True
                        End If
                    Else
                        MessageBox.Show("کالای سطر شماره" & e.Row.Index + 1 & " کمتر از موجودی انبار مقصد است و قابل حذف شدن نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        e.Cancel = True
                    End If
                End If
            End If


        End If
    End Sub

    Private Sub DGV1_SelectionChanged(sender As Object, e As System.EventArgs) Handles DGV1.SelectionChanged
        ' The flag is cleared before CurrentCell is assigned because that assignment raises
        ' SelectionChanged again, and the second pass must not repeat the move.
        If flag_cell_edited Then
            flag_cell_edited = False
            If ShowFeInTranslateAnbar = True Then
                DGV1.CurrentCell = DGV1(nextColumn, nextRow)
            Else
                DGV1.CurrentCell = DGV1(nextColumn, nextRow)
            End If
        End If

        If InComFromKalaselect = 1 Then
            ' After an item lookup, landing on column 5 sends the cursor back to column 1 of the
            ' same row. InComFromKalaselect is not reset here.
            If DGV1.CurrentCell.ColumnIndex = 5 Then

                DGV1.CurrentCell = DGV1(1, DGV1.CurrentRow.Index)
                Dim f As Integer = DGV1.CurrentCell.ColumnIndex
            End If
        End If

        ' After a row has been left (FirstLoad > 0) with no pending move, an empty-named row at
        ' column 5 sends the cursor to column 0 of nextRow, provided nextRow is not above it.
        If FirstLoad > 0 And flag_cell_edited = False Then
            If (nextRow >= DGV1.CurrentRow.Index And
                (DGV1("cln_name", DGV1.CurrentRow.Index).Value Is Nothing Or DGV1("cln_name", DGV1.CurrentRow.Index).Value = "") And
                DGV1.CurrentCell.ColumnIndex = 5) Then
                DGV1.CurrentCell = DGV1(0, nextRow)
            End If
        End If

    End Sub
#End Region

End Class
