' Handles keystrokes typed into the cell editors of two product grids, DGV1 and DGV2, on a
' production form. A space, or any key in the name column while BarcodeStat is False, opens a
' product-picking dialog. The dialog's result comes back through PublicFunction shared fields
' (Tmp_Namkala, IdKala, DK, DK_KOL, DK_JOZ, TmpVahed). That result is either merged into an
' existing row with the same code, when KalDup is set, or written into the current row. Keys in
' the quantity columns are limited to digits, backspace, tab and one decimal mark, which is stored
' as "/". Keys that pass these checks lead to recomputing the Mon totals of both grids into
' TxtSumMon1 and TxtSumMon2.
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for each character typed into txt_dgv, the editor for DGV1 cells. The picker branch
    ''' always ends the method. The cln_b, cln_count and cln_Fe checks may reject the key and exit.
    ''' Any key that gets past them recounts both grid totals, and that count reads the cells before
    ''' this key has changed the editor text.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_dgv.KeyPress
        ' And and Or do not short-circuit, so both sides are always evaluated. A space opens the
        ' picker from any column, not only the name column.
        If (DGV1.CurrentCell.ColumnIndex = DGV1.Columns( _
                        "cln_name").Index And BarcodeStat = False) Or e.KeyChar = " " Then
            FirstLoad = 0
            ' Swallowing the key keeps the character out of the cell; it is handed to the dialog's
            ' search box below instead.
            e.Handled = True

            Using SelectKala As New Kala_Anbar_List_M
                ' The picker gets its warehouse id from PublicFunction.SelectAnbarId, so it is set
                ' from the source-warehouse combo before ShowDialog and reset to 0 right after the
                ' dialog closes.
                PublicFunction.SelectAnbarId = CLng(cmbFromAnbar.SelectedValue)
                SelectKala.TxtStateShowKala.Text = 0
                ' Seeds the dialog's search with the pressed key, so the first letter typed
                ' already starts the search.
                SelectKala.TxtSearch.Text = e.KeyChar
                SelectKala.ShowDialog()
            End Using
            e.Handled = True
            PublicFunction.SelectAnbarId = 0
            Barcode = False

            ' An empty Tmp_Namkala means nothing was picked; the Else branch then only refocuses
            ' the grid and deselects the name cell.
            If PublicFunction.Tmp_Namkala <> "" Then
                Dim idkalaDup As Long = 0
                ' With KalDup on, picking a product already in the grid adds to that row instead
                ' of filling the current one. Rows are matched by Cln_Code against IdKala, a null
                ' or empty code counts as 0, and j tracks the row index alongside the For Each.
                If KalDup = True Then
                    Dim j As Integer = 0
                    For Each RowsAdd As DataGridViewRow In DGV1.Rows
                        idkalaDup = IIf(DGV1.Rows(j).Cells("Cln_Code").Value Is DBNull.Value OrElse _
                        String.IsNullOrEmpty(DGV1.Rows(j).Cells("Cln_Code").Value) = True, 0, DGV1.Rows(j).Cells("Cln_Code").Value)
                        If idkalaDup = PublicFunction.IdKala Then
                            ' Numbers are stored with "/" as the decimal mark, so they are
                            ' switched to "." for CDec and back afterwards. Example: count "2/5"
                            ' with DK_KOL 0 adds 1, giving 3.5, which is stored as "3/5".
                            DGV1("cln_count", j).Value = PublicFunction.Valid2CurrencyNumber((CDec(DGV1("cln_count", j).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_KOL <= 0, 1, PublicFunction.DK_KOL)), 7).ToString.Replace(".", "/")
                            ' AllJoz grows by DK_JOZ, or by 1 when DK_JOZ is 0 or less.
                            DGV1("Cln_AllJoz", j).Value = PublicFunction.Valid2CurrencyNumber((CDec(DGV1("Cln_AllJoz", j).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_JOZ <= 0, 1, PublicFunction.DK_JOZ)), 7).ToString.Replace(".", "/")
                            ' Mon is AllJoz times Fe, formatted with no decimals, and an empty
                            ' AllJoz counts as 1. Example: AllJoz "3" and Fe 1200 give 3,600.
                            DGV1("Cln_Mon", j).Value = FormatNumber(If(DGV1("Cln_AllJoz", j).Value.ToString.Replace("/", ".") = "", 1D, CDec(DGV1("Cln_AllJoz", j).Value.ToString.Replace("/", "."))) * CDbl(DGV1("Cln_Fe", j).Value), 0)

                            ' After a merge, selection moves to the last row's name cell and the
                            ' method exits. The current row stays untouched and the totals are not
                            ' recomputed.
                            DGV1.AllowUserToAddRows = True
                            DGV1("cln_name", DGV1.RowCount - 1).Selected = True
                            Exit Sub
                        End If
                        j = j + 1
                    Next
                End If


                ' When no duplicate is found, or KalDup is off, the picked product fills the
                ' current row: count and cln_b become 0 and Disc becomes empty. Code, DK, KOL, JOZ
                ' and unit are copied from the picker's shared results, and EndEdit commits them.
                DGV1("cln_name", DGV1.CurrentRow.Index).Value = PublicFunction.Tmp_Namkala
                DGV1("cln_count", DGV1.CurrentRow.Index).Value = 0
                DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                DGV1("cln_b", DGV1.CurrentRow.Index).Value = 0

                DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = PublicFunction.IdKala
                DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = PublicFunction.DK
                DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = PublicFunction.DK_KOL
                DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = PublicFunction.DK_JOZ
                DGV1("Cln_Vahed1", DGV1.CurrentRow.Index).Value = PublicFunction.TmpVahed
                DGV1.EndEdit()

                ' Only a pick into the first row moves the source-warehouse combo to the product's
                ' Idanbar.
                If DGV1.CurrentRow.Index = 0 Then
                    cmbFromAnbar.SelectedValue = PublicFunction.Idanbar
                End If

                ' Any exception from deselecting is swallowed so the handler still finishes.
                Try
                    DGV1("cln_name", DGV1.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
                ' Marks the row as just filled from the picker; each quantity-column branch below
                ' sets this back to 0.
                InComFromKalaselect = 1
            Else
                DGV1.Focus()
                Try
                    DGV1("cln_name", DGV1.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
            End If
            DGV1.Focus()
            Exit Sub
        End If

        ' Reached only when the picker was not opened: the key is not a space, and either the
        ' column is not the name column or BarcodeStat is True.
        Barcode = True

        ' cln_b takes input only once the row has a product name and Cln_DK is True; otherwise
        ' every key is dropped.
        If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_b").Index Then
            InComFromKalaselect = 0
            If DGV1("cln_name", DGV1.CurrentRow.Index).Value = "" Or _
            DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False Then
                e.Handled = True
                Exit Sub
            Else
                ' Non-digits are rejected first, then backspace and tab are let back in. A "."
                ' becomes "/" only while the editor holds no "/", so at most one decimal mark gets
                ' in. A typed "/" is always rejected because it is not a digit.
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = vbBack Then
                    e.Handled = False
                End If
                If e.KeyChar = vbTab Then
                    e.Handled = False
                End If
                If e.KeyChar = "." Then
                    If InStr(txt_dgv.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        End If

        ' cln_count uses the same filter as cln_b, but only requires a product name, not Cln_DK.
        If DGV1.CurrentCell.ColumnIndex = DGV1.Columns( _
           "cln_count").Index Then
            InComFromKalaselect = 0
            If DGV1("cln_name", DGV1.CurrentRow.Index).Value = "" Then
                e.Handled = True
                Exit Sub
            Else
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = vbBack Then
                    e.Handled = False
                End If
                If e.KeyChar = vbTab Then
                    e.Handled = False
                End If
                If e.KeyChar = "." Then
                    If InStr(txt_dgv.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        End If

        ' cln_Fe only requires a product name; once that holds, any key is accepted unfiltered.
        If DGV1.CurrentCell.ColumnIndex = DGV1.Columns( _
                "cln_Fe").Index Then
            InComFromKalaselect = 0
            If DGV1("cln_name", DGV1.CurrentRow.Index).Value = "" Then
                e.Handled = True
                Exit Sub
            End If
        End If
        ' Each grid's Cln_Mon cells that pass CheckDigit are added up. String += Double is numeric
        ' addition under late binding, and the result is written back as text. Any exception
        ' leaves the totals partly updated and is ignored.
        Try
            If DGV1.RowCount > 0 Then
                TxtSumMon1.Text = 0
                For R As Integer = 0 To DGV1.RowCount - 1
                    If PublicFunction.CheckDigit(DGV1("Cln_Mon", R).Value) Then
                        TxtSumMon1.Text += CDbl(DGV1("Cln_Mon", R).Value.ToString)
                    End If

                Next
                ' Totals longer than three characters get group separators, for example 1700
                ' becomes "1,700"; shorter totals are left as they are.
                If TxtSumMon1.Text.Length > 3 Then
                    Dim Mystr8 As String = ""
                    Mystr8 = TxtSumMon1.Text.Replace(",", "")
                    TxtSumMon1.Text = Format(Val(Mystr8), "###,###,###")
                End If

            Else
                ' An empty grid shows a total of 0.
                TxtSumMon1.Text = 0
            End If

            If DGV2.RowCount > 0 Then
                TxtSumMon2.Text = 0
                For R As Integer = 0 To DGV2.RowCount - 1
                    If PublicFunction.CheckDigit(DGV2("Cln_Mon2", R).Value) Then
                        TxtSumMon2.Text += CDbl(DGV2("Cln_Mon2", R).Value.ToString)
                    End If
                Next
                If TxtSumMon2.Text.Length > 3 Then
                    Dim Mystr8 As String = ""
                    Mystr8 = TxtSumMon2.Text.Replace(",", "")
                    TxtSumMon2.Text = Format(Val(Mystr8), "###,###,###")
                End If
            Else
                TxtSumMon2.Text = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors txt_dgv_KeyPress for DGV2 and its columns suffixed with 2, with these differences.
    ''' It opens Kala_Anbar_List after clearing TmpTypeFactor and tempidPeople. It passes no
    ''' warehouse id and no search seed, never changes the warehouse combo, and refocuses the grid
    ''' only when nothing was picked.
    ''' </summary>
    Private Sub txt_dgv2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_dgv2.KeyPress
        If (DGV2.CurrentCell.ColumnIndex = DGV2.Columns( _
            "cln_name2").Index And BarcodeStat = False) Or e.KeyChar = " " Then
            FirstLoad = 0
            e.Handled = True
            Using SelectKala As New Kala_Anbar_List
                ' These two shared values are cleared before the dialog opens, so it starts
                ' without a factor type or person filter left from an earlier use.
                PublicFunction.TmpTypeFactor = ""
                PublicFunction.tempidPeople = 0
                SelectKala.ShowDialog()
            End Using
            e.Handled = True
            Barcode = False
            If PublicFunction.Tmp_Namkala <> "" Then
                Dim idkalaDup As Long = 0
                ' Same merge rule as DGV1: a matching Cln_Code2 grows count by DK_KOL and AllJoz
                ' by DK_JOZ, each with a minimum step of 1.
                If KalDup = True Then
                    Dim j As Integer = 0
                    For Each RowsAdd As DataGridViewRow In DGV2.Rows
                        idkalaDup = IIf(DGV2.Rows(j).Cells("Cln_Code2").Value Is DBNull.Value OrElse _
                        String.IsNullOrEmpty(DGV2.Rows(j).Cells("Cln_Code2").Value) = True, 0, DGV2.Rows(j).Cells("Cln_Code2").Value)
                        If idkalaDup = PublicFunction.IdKala Then
                            DGV2("cln_count2", j).Value = PublicFunction.Valid2CurrencyNumber((CDec(DGV2("cln_count2", j).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_KOL <= 0, 1, PublicFunction.DK_KOL)), 7).ToString.Replace(".", "/")
                            ' Here too, AllJoz grows by DK_JOZ, or by 1 when it is 0 or less.
                            DGV2("Cln_AllJoz2", j).Value = PublicFunction.Valid2CurrencyNumber((CDec(DGV2("Cln_AllJoz2", j).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_JOZ <= 0, 1, PublicFunction.DK_JOZ)), 7).ToString.Replace(".", "/")
                            ' Mon2 is AllJoz2 times Fe2 with no decimals, and an empty AllJoz2
                            ' counts as 1.
                            DGV2("Cln_Mon2", j).Value = FormatNumber(CDec(If(DGV2("Cln_AllJoz2", j).Value.ToString.Replace("/", ".") = "", 1D, CDec(DGV2("Cln_AllJoz2", j).Value.ToString.Replace("/", "."))) * CDbl(DGV2("Cln_Fe2", j).Value)), 0)
                            DGV2.AllowUserToAddRows = True
                            DGV2("cln_name2", DGV2.RowCount - 1).Selected = True
                            Exit Sub
                        End If
                        j = j + 1
                    Next
                End If


                ' The new row gets count and cln_b at 0 and empty Disc, plus the picker's code, DK
                ' values and unit. EndEdit then commits them.
                DGV2("cln_name2", DGV2.CurrentRow.Index).Value = PublicFunction.Tmp_Namkala
                DGV2("cln_count2", DGV2.CurrentRow.Index).Value = 0
                DGV2("Cln_Disc2", DGV2.CurrentRow.Index).Value = ""
                DGV2("cln_b2", DGV2.CurrentRow.Index).Value = 0
                DGV2("Cln_Code2", DGV2.CurrentRow.Index).Value = PublicFunction.IdKala
                DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value = PublicFunction.DK
                DGV2("Cln_KOL2", DGV2.CurrentRow.Index).Value = PublicFunction.DK_KOL
                DGV2("Cln_JOZ2", DGV2.CurrentRow.Index).Value = PublicFunction.DK_JOZ
                DGV2("Cln_Vahed2", DGV2.CurrentRow.Index).Value = PublicFunction.TmpVahed
                DGV2.EndEdit()

                Try
                    DGV2("cln_name2", DGV2.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
                InComFromKalaselect = 1
            Else
                DGV2.Focus()
                Try
                    DGV2("cln_name2", DGV2.CurrentRow.Index).Selected = False
                Catch ex As Exception

                End Try
            End If
            ' Leaves without recomputing the totals, as in the DGV1 picker path.
            Exit Sub
        End If

        Barcode = True

        ' cln_b2 requires both a product name and a True Cln_DK2 before any key is accepted.
        If DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_b2").Index Then
            InComFromKalaselect = 0
            If DGV2("cln_name2", DGV2.CurrentRow.Index).Value = "" Or _
            DGV2("Cln_DK2", DGV2.CurrentRow.Index).Value = False Then
                e.Handled = True
                Exit Sub
            Else
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = vbBack Then
                    e.Handled = False
                End If
                If e.KeyChar = vbTab Then
                    e.Handled = False
                End If
                ' Converts "." to the stored "/" mark, but only if txt_dgv2 has none yet.
                If e.KeyChar = "." Then
                    If InStr(txt_dgv2.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        End If

        ' cln_count2 needs only a product name, then applies the same digit filter.
        If DGV2.CurrentCell.ColumnIndex = DGV2.Columns( _
           "cln_count2").Index Then
            InComFromKalaselect = 0
            If DGV2("cln_name2", DGV2.CurrentRow.Index).Value = "" Then
                e.Handled = True
                Exit Sub
            Else
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = vbBack Then
                    e.Handled = False
                End If
                If e.KeyChar = vbTab Then
                    e.Handled = False
                End If
                If e.KeyChar = "." Then
                    If InStr(txt_dgv2.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        End If

        ' cln_Fe2 rejects keys until the row has a product name, then leaves them unfiltered.
        If DGV2.CurrentCell.ColumnIndex = DGV2.Columns( _
                "cln_Fe2").Index Then
            InComFromKalaselect = 0
            If DGV2("cln_name2", DGV2.CurrentRow.Index).Value = "" Then
                e.Handled = True
                Exit Sub
            End If
        End If

        ' Recomputes both grids' totals whichever grid received the key, exactly as the DGV1
        ' handler does.
        Try
            If DGV1.RowCount > 0 Then
                TxtSumMon1.Text = 0
                For R As Integer = 0 To DGV1.RowCount - 1
                    If PublicFunction.CheckDigit(DGV1("Cln_Mon", R).Value) Then
                        TxtSumMon1.Text += CDbl(DGV1("Cln_Mon", R).Value.ToString)
                    End If
                Next
                If TxtSumMon1.Text.Length > 3 Then
                    Dim Mystr8 As String = ""
                    Mystr8 = TxtSumMon1.Text.Replace(",", "")
                    TxtSumMon1.Text = Format(Val(Mystr8), "###,###,###")
                End If

            Else
                TxtSumMon1.Text = 0
            End If

            If DGV2.RowCount > 0 Then
                TxtSumMon2.Text = 0
                For R As Integer = 0 To DGV2.RowCount - 1
                    If PublicFunction.CheckDigit(DGV2("Cln_Mon2", R).Value) Then
                        TxtSumMon2.Text += CDbl(DGV2("Cln_Mon2", R).Value.ToString)
                    End If
                Next
                If TxtSumMon2.Text.Length > 3 Then
                    Dim Mystr8 As String = ""
                    Mystr8 = TxtSumMon2.Text.Replace(",", "")
                    TxtSumMon2.Text = Format(Val(Mystr8), "###,###,###")
                End If
            Else
                TxtSumMon2.Text = 0
            End If
        Catch ex As Exception

        End Try

    End Sub


End Class
