' Handles key presses in the two grid editing text boxes of the production form, one for DGV1 and
' one for DGV2, with near-identical logic. A key in the name column while BarcodeStat is False, or
' a space in any column, opens the Kala_List dialog modally. The choice is then read back through
' shared fields such as Tmp_Namkala, IdKala, KalDup, DK, DK_KOL, DK_JOZ and TmpVahed. With KalDup
' True, an item already in the grid bumps that row's quantities instead of filling the current
' row. Other keys are filtered per column before CalculateMon runs, and both handlers set the
' Barcode and InComFromKalaselect flags held outside these methods.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quantities in this grid are stored as text with "/" as the decimal mark, so every
    ''' calculation swaps "/" for "." before CDec parses it and swaps back before writing.
    ''' </summary>
    Private Sub txt_dgv2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv2.KeyPress

        ' The picker opens either for the name column while BarcodeStat is False, or for a space
        ' typed in any column; the key itself is swallowed through e.Handled.
        If ((DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_name2").Index) And BarcodeStat = False) Or e.KeyChar = " " Then
            ' FirstLoad is reset to 0 before the dialog opens.
            FirstLoad = 0
            e.Handled = True

            ' ShowDialog blocks until the picker closes; an empty Tmp_Namkala afterwards means
            ' nothing was chosen.
            Dim F As New Kala_List
            F.ShowDialog()
            e.Handled = True
            ' Barcode is cleared once the picker returns, whether or not an item was picked.
            Barcode = False
            If Not Tmp_Namkala = "" Then
                Dim CodeKala As Long
                CodeKala = 0
                If KalDup = True Then
                    Dim l As Integer = 0
                    ' The scan keeps its own counter l alongside the For Each and compares each
                    ' row's Cln_Code2 to IdKala; IIf evaluates all three arguments, and a DBNull
                    ' or empty code counts as 0.
                    For Each row As DataGridViewRow In DGV2.Rows
                        CodeKala = IIf(DGV2.Rows(l).Cells("Cln_Code2").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV2.Rows(l).Cells("Cln_Code2").Value), 0, DGV2.Rows(l).Cells("Cln_Code2").Value)
                        If CodeKala = IdKala Then
                            ' Worked example: count "2/5" becomes "2.5", plus DK_KOL (or 1 when
                            ' DK_KOL is zero or less) gives 3.5 before Valid2CurrencyNumber with
                            ' 7, and the result is written back with "/".
                            DGV2.Item("cln_count2", l).Value = Valid2CurrencyNumber(CDec(DGV2.Item("cln_count2", l).Value.ToString.Replace("/", ".")) + If(DK_KOL <= 0, 1, DK_KOL), 7).ToString.Replace(".", "/")
                            ' AllJoz grows by DK_JOZ, or by 1 when DK_JOZ is zero or less.
                            DGV2.Item("Cln_AllJoz2", l).Value = Valid2CurrencyNumber(CDec(DGV2.Item("Cln_AllJoz2", l).Value.ToString.Replace("/", ".")) + If(DK_JOZ <= 0, 1, DK_JOZ), 7).ToString.Replace(".", "/")
                            ' Cln_Mon2 is AllJoz times Cln_Fe2, formatted with no decimals; an
                            ' empty AllJoz counts as 1, so AllJoz "3" and Fe 1500 give 4500.
                            DGV2.Item("Cln_Mon2", l).Value = FormatNumber(CDec(If(DGV2.Item("Cln_AllJoz2", l).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV2.Item("Cln_AllJoz2", l).Value.ToString.Replace("/", "."))) * CDbl(DGV2.Item("Cln_Fe2", l).Value)), 0)
                            ' After a merge the new-row line is re-enabled and its name cell
                            ' selected, and the handler exits at the first matching row, leaving
                            ' the current row unchanged.
                            DGV2.AllowUserToAddRows = True
                            DGV2.Item("cln_name2", DGV2.RowCount - 1).Selected = True
                            Exit Sub
                        End If
                        l += 1
                    Next
                End If

                ' With no duplicate found, or KalDup False, the current row is filled from the
                ' picked item with count, cln_b2 and Cln_Fe2 set to 0 and Cln_Disc2 blank.
                DGV2.Item("cln_name2", DGV2.CurrentRow.Index).Value = Tmp_Namkala
                DGV2.Item("cln_count2", DGV2.CurrentRow.Index).Value = 0
                DGV2.Item("Cln_Disc2", DGV2.CurrentRow.Index).Value = ""
                DGV2.Item("cln_b2", DGV2.CurrentRow.Index).Value = 0
                DGV2.Item("Cln_Code2", DGV2.CurrentRow.Index).Value = IdKala
                DGV2.Item("Cln_DK2", DGV2.CurrentRow.Index).Value = DK
                DGV2.Item("Cln_KOL2", DGV2.CurrentRow.Index).Value = DK_KOL
                DGV2.Item("Cln_JOZ2", DGV2.CurrentRow.Index).Value = DK_JOZ
                DGV2.Item("Cln_Fe2", DGV2.CurrentRow.Index).Value = 0

                DGV2.Item("Cln_Vahed2", DGV2.CurrentRow.Index).Value = TmpVahed

                ' EndEdit commits the written values to the grid; any exception from clearing the
                ' selection afterwards is swallowed.
                DGV2.EndEdit()
                Try
                    DGV2.Item("cln_name2", DGV2.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
                ' InComFromKalaselect is 1 after a pick and is reset to 0 whenever a key reaches
                ' the cln_b2, count or percentage column below.
                InComFromKalaselect = 1
            Else
                ' With nothing picked, focus returns to the grid and the row is left as it was.
                DGV2.Focus()
                Try
                    DGV2.Item("cln_name2", DGV2.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
            End If

        Else
            ' Barcode ends True on this typing path and False after the picker.
            Barcode = True
            If DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_b2").Index Then
                InComFromKalaselect = 0
                ' cln_b2 accepts input only when the row has a name and Cln_DK2 is True; otherwise
                ' the key is dropped and CalculateMon does not run.
                If DGV2.Item("cln_name2", DGV2.CurrentRow.Index).Value = "" Or DGV2.Item("Cln_DK2", DGV2.CurrentRow.Index).Value = False Then
                    e.Handled = True
                    Exit Sub
                End If
                ' Non-digits are swallowed first, then Backspace and Tab are let through again.
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                ' A "." becomes "/" only while the text has no "/" yet, so typing "12.." yields
                ' "12/" and the second dot is dropped as a non-digit.
                If e.KeyChar = "." Then
                    If InStr(txt_dgv2.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If

            End If

            ' Same filtering as cln_b2, but only a name is required, not Cln_DK2.
            If DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_count2").Index Then
                InComFromKalaselect = 0
                If DGV2.Item("cln_name2", DGV2.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                If e.KeyChar = "." Then
                    If InStr(txt_dgv2.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
            ' The percentage column refuses keys until the row has a name, and applies no
            ' character filter.
            If DGV2.CurrentCell.ColumnIndex = DGV2.Columns("Cln_Darsad").Index Then
                InComFromKalaselect = 0
                If DGV2.Item("cln_name2", DGV2.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
            End If
            ' Runs for every key not stopped by an early Exit Sub, including keys in columns
            ' without filtering.
            CalculateMon()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of txt_dgv2_KeyPress for DGV1 with the unsuffixed column names; differences are noted
    ''' where they occur.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress

        If ((DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_name").Index) And BarcodeStat = False) Or e.KeyChar = " " Then
            FirstLoad = 0
            e.Handled = True

            Dim F As New Kala_List
            ' Unlike the DGV2 handler, the typed key seeds the picker's search box, so a space
            ' opens it with " " as search text.
            F.TxtSearch.Text = e.KeyChar
            F.ShowDialog()
            e.Handled = True
            Barcode = False
            If Not Tmp_Namkala = "" Then
                Dim CodeKala As Long
                CodeKala = 0
                If KalDup = True Then
                    Dim l As Integer = 0
                    For Each row As DataGridViewRow In DGV1.Rows
                        ' Same duplicate scan on Cln_Code; blanks and DBNull count as 0, so they
                        ' match only when IdKala is 0.
                        CodeKala = IIf(DGV1.Rows(l).Cells("Cln_Code").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(l).Cells("Cln_Code").Value), 0, DGV1.Rows(l).Cells("Cln_Code").Value)
                        If CodeKala = IdKala Then
                            DGV1.Item("cln_count", l).Value = Valid2CurrencyNumber(CDec(DGV1.Item("cln_count", l).Value.ToString.Replace("/", ".")) + If(DK_KOL <= 0, 1, DK_KOL), 7).ToString.Replace(".", "/")
                            DGV1.Item("Cln_AllJoz", l).Value = Valid2CurrencyNumber(CDec(DGV1.Item("Cln_AllJoz", l).Value.ToString.Replace("/", ".")) + If(DK_JOZ <= 0, 1, DK_JOZ), 7).ToString.Replace(".", "/")
                            ' Same product as Cln_Mon2: AllJoz (1 when empty) times Cln_Fe,
                            ' rounded to whole units.
                            DGV1.Item("Cln_Mon", l).Value = FormatNumber(If(DGV1.Item("Cln_AllJoz", l).Value.ToString.Replace("/", ".") = "", 1, CDec(DGV1.Item("Cln_AllJoz", l).Value.ToString.Replace("/", "."))) * CDbl(DGV1.Item("Cln_Fe", l).Value), 0)
                            DGV1.AllowUserToAddRows = True
                            DGV1.Item("cln_name", DGV1.RowCount - 1).Selected = True
                            Exit Sub
                        End If
                        l += 1
                    Next
                End If

                ' Fresh row values as in the DGV2 handler, with Cln_Vahed1 carrying TmpVahed.
                DGV1.Item("cln_name", DGV1.CurrentRow.Index).Value = Tmp_Namkala
                DGV1.Item("cln_count", DGV1.CurrentRow.Index).Value = 0
                DGV1.Item("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                DGV1.Item("cln_b", DGV1.CurrentRow.Index).Value = 0
                DGV1.Item("Cln_Code", DGV1.CurrentRow.Index).Value = IdKala
                DGV1.Item("Cln_DK", DGV1.CurrentRow.Index).Value = DK
                DGV1.Item("Cln_KOL", DGV1.CurrentRow.Index).Value = DK_KOL
                DGV1.Item("Cln_JOZ", DGV1.CurrentRow.Index).Value = DK_JOZ
                DGV1.Item("Cln_Fe", DGV1.CurrentRow.Index).Value = 0

                DGV1.Item("Cln_Vahed1", DGV1.CurrentRow.Index).Value = TmpVahed

                DGV1.EndEdit()
                Try
                    DGV1.Item("cln_name", DGV1.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
                InComFromKalaselect = 1
            Else
                DGV1.Focus()
                Try
                    DGV1.Item("cln_name", DGV1.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
            End If
            ' DGV1 gets focus after the dialog in both outcomes, whereas DGV2 is focused only when
            ' nothing was picked.
            DGV1.Focus()
        Else
            Barcode = True
            If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_b").Index Then
                InComFromKalaselect = 0
                ' As with cln_b2, input needs a name and Cln_DK True.
                If DGV1.Item("cln_name", DGV1.CurrentRow.Index).Value = "" Or DGV1.Item("Cln_DK", DGV1.CurrentRow.Index).Value = False Then
                    e.Handled = True
                    Exit Sub
                End If
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                ' Only one "/" is allowed, converted from the first "." typed.
                If e.KeyChar = "." Then
                    If InStr(txt_dgv.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
            If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_count").Index Then
                InComFromKalaselect = 0
                If DGV1.Item("cln_name", DGV1.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                ' Same single-separator rule for the count column.
                If e.KeyChar = "." Then
                    If InStr(txt_dgv.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
            ' Cln_Darsad1 is the DGV1 counterpart of Cln_Darsad, guarded only by the name check.
            If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Darsad1").Index Then
                InComFromKalaselect = 0
                If DGV1.Item("cln_name", DGV1.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
            End If
            ' CalculateMon runs after DGV1 typing just as after DGV2 typing.
            CalculateMon()
        End If
    End Sub

End Class
