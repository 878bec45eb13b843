' Edits per-product price definitions in a grid and saves them back to the DefineKalaPrice table.
' On load, the stored rows, joined with product names, fill DtDatagrid, which is bound to DGV.
' Typing in the name cell opens a product picker whose selection appends rows. Typing in the
' values cell opens a value editor whose result is kept as JSON in one cell and shown as readable
' text in another. The dialogs return their results through shared lists (AllSelectKala,
' KalaValuePanel._KalaValueList), which the handlers read as soon as each dialog closes. Saving
' checks every row, copies Id, IdKala and JSON into a table shaped like DefineKalaPrice, and then
' replaces the whole database table inside one transaction.
Imports Newtonsoft.Json

Public Class FrmManageKalaPrice
    ''' <summary>
    ''' Backing table bound to DGV. Its columns come from SetDtDatagridColumns. Rows appended from
    ''' the picker get Id 0, which UpdateKalaPrice treats as "not yet stored".
    ''' </summary>
    Dim DtDatagrid As New DataTable
    ''' <summary>
    ''' The form stays disabled while the table is prepared and loaded, so no grid events act on
    ''' half-filled data. It is enabled again on both the success and the error path.
    ''' </summary>
    Private Sub FrmManageKalaPrice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Enabled = False

            ' Makes sure the DefineKalaPrice table exists before GetKalaPrice queries it.
            Call PublicFunction.Creat_Table_DefineKalaPrice()

            Call GetKalaPrice()

            ' Puts the starting selection on the first row's product-name cell, ready for typing.
            DGV.Rows(0).Cells("ClnNameKala").Selected = True

            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "FrmManageKalaPrice_Load")
        End Try
    End Sub

    Private Sub DGV1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        ' Keeps the active editing control in txt_dgv, so the KeyPress and TextChanged handlers
        ' below fire for whatever cell is being edited.
        txt_dgv = e.Control
    End Sub

    Private Sub FrmManageKalaPrice_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Routes form-level keys to Getkey, which maps F2 to save and F8 to search.
        Call Getkey(e)
    End Sub

    ''' <summary>
    ''' Draws each row's 1-based number near the grid's right edge. Any drawing error is swallowed
    ''' so painting never throws.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Try
            Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                ' The X offset grows with the width of the number. For example, index 150 draws
                ' "151" at 52 pixels left of the right edge, and index 1200 uses 55.
                If e.RowIndex < 100 Then
                    e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 46, e.RowBounds.Location.Y)
                ElseIf e.RowIndex >= 100 And e.RowIndex <= 999 Then
                    e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 52, e.RowBounds.Location.Y)
                Else
                    e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
                End If
            End Using
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Uses a keystroke in an edited cell only as a trigger: the name column opens the product
    ''' picker and the values column opens the value editor. The key itself is always marked
    ''' handled, so no typed text reaches the cell.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dgv.KeyPress
        Try
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnNameKala").Index Then
                ' A row that already has a product name cannot be re-picked by typing; the key is
                ' swallowed instead.
                If Not (DGV.CurrentRow.Cells("ClnNameKala").Value Is DBNull.Value OrElse
                        DGV.CurrentRow.Cells("ClnNameKala").Value Is Nothing OrElse
                        String.IsNullOrEmpty(DGV.CurrentRow.Cells("ClnNameKala").Value)) Then
                    e.Handled = True
                    Exit Sub
                End If

                ' Opens the picker in multi-select mode, seeding its search box with the typed
                ' character. The picker reports its choice through the shared AllSelectKala list.
                Using Kala_List As New Kala_List
                    Kala_List.TxtSearch.Text = e.KeyChar
                    Kala_List.ChkAll.Visible = True
                    Kala_List.DGV.Columns("Cln_select").Visible = True
                    Kala_List.ShowDialog()
                End Using

                ' An empty selection, for example after the picker was closed without choosing,
                ' leaves the grid unchanged.
                If AllSelectKala.Count = 0 Then
                    e.Handled = True
                    Exit Sub
                End If
                e.Handled = True

                For Each row As KalaSelect In AllSelectKala
                    ' Skips any product already present in the table, so each IdKala appears at
                    ' most once. The filter builds a numeric comparison from the picked id.
                    If DtDatagrid.Select("Idkala=" & row.IdKala).Count > 0 Then
                        Continue For
                    Else
                        Dim nrow As DataRow = DtDatagrid.NewRow
                        ' Id 0 marks the row as new. Value stays empty until prices are entered,
                        ' which BtnSave_Click requires before saving.
                        nrow("Id") = 0
                        nrow("IdKala") = row.IdKala
                        nrow("NameKala") = row.Namekala
                        nrow("ValueName") = ""
                        nrow("Value") = ""
                        DtDatagrid.Rows.Add(nrow)
                    End If
                Next

                ' Commits the added rows in the DataTable and closes the grid's edit so the bound
                ' view shows them.
                DtDatagrid.AcceptChanges()
                DGV.EndEdit()

                ' When the grid has at least three rows, this removes the second-to-last one, just
                ' above the new-row placeholder. For example, with a Count of 5 it removes index
                ' 3.
                If DGV.Rows.Count - 2 > 0 Then
                    DGV.Rows.RemoveAt(DGV.Rows.Count - 2)
                End If

                DGV.Focus()
                If DGV.CurrentRow IsNot Nothing Then
                    ' Moves the selection to the values cell so pricing can follow straight after
                    ' picking.
                    DGV("ClnValues", DGV.CurrentRow.Index).Selected = True
                End If


            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnValues").Index Then
                ' Prices can be entered only on a row that already has a product.
                If (DGV.CurrentRow.Cells("ClnNameKala").Value Is DBNull.Value OrElse
                    DGV.CurrentRow.Cells("ClnNameKala").Value Is Nothing OrElse
                    String.IsNullOrEmpty(DGV.CurrentRow.Cells("ClnNameKala").Value)) Then
                    e.Handled = True
                    Exit Sub
                End If

                e.Handled = True

                ' Passes the typed character, the product name and id, and any existing JSON to
                ' the value editor. The edited list comes back in KalaValuePanel._KalaValueList.
                Using FrmKalaValues As New FrmKalaValues
                    FrmKalaValues.Temp = e.KeyChar
                    FrmKalaValues.Namekala = DGV("ClnNameKala", DGV.CurrentRow.Index).Value
                    FrmKalaValues.IdKala = DGV("ClnIdKala", DGV.CurrentRow.Index).Value
                    ' Passes existing JSON through, and turns DBNull, Nothing or an empty string
                    ' into "" so the editor always gets a string.
                    FrmKalaValues.Value = If(DGV("ClnValuesJson", DGV.CurrentRow.Index).Value IsNot DBNull.Value,
                                                        If(DGV("ClnValuesJson", DGV.CurrentRow.Index).Value IsNot Nothing,
                                                        If(String.IsNullOrEmpty(DGV("ClnValuesJson", DGV.CurrentRow.Index).Value),
                                                            "",
                                                            DGV("ClnValuesJson", DGV.CurrentRow.Index).Value),
                                                        ""), "")
                    FrmKalaValues.ShowDialog()
                End Using

                ' An empty result list leaves the row's JSON and display text unchanged.
                If KalaValuePanel._KalaValueList.Count = 0 Then
                    e.Handled = True
                    Exit Sub
                End If
                e.Handled = True

                ' The JSON, with null members left out, is the value that gets saved. ClnValues
                ' below is only a readable rendering of it.
                DGV("ClnValuesJson", DGV.CurrentRow.Index).Value = JsonConvert.SerializeObject(KalaValuePanel._KalaValueList, Formatting.None,
                                      New JsonSerializerSettings With {.NullValueHandling = NullValueHandling.Ignore})
                DGV("ClnValues", DGV.CurrentRow.Index).Value = ""
                ' ff tracks the row's minimum height: 6 plus 20 per entry. ss counts entries so a
                ' line break goes between entries but not after the last. For example, 2 entries
                ' give ff = 46 and one line break.
                Dim ff As Integer = 6
                Dim ss As Integer = 1
                For Each itemKala As KalaValuePanel.KalaValue In KalaValuePanel._KalaValueList
                    If itemKala.exp IsNot Nothing Then
                        For Each itemExp As KalaValuePanel.Exp In itemKala.exp
                            ' Each expiry record adds its batch and expiry-date parts, and leaves
                            ' out any part whose value is empty.
                            DGV("ClnValues", DGV.CurrentRow.Index).Value &= If(String.IsNullOrEmpty(itemExp.batch), "", " سری ساخت (" & itemExp.batch & ")") & If(String.IsNullOrEmpty(itemExp.shamsiExp), "", " تاریخ انتقضا (" & itemExp.shamsiExp & ")")
                        Next
                    End If
                    If itemKala.level IsNot Nothing Then
                        If itemKala.level.Count > 0 Then
                            ' Builds a fixed label for each of levels 0 to 4 that the entry
                            ' contains, each followed by a comma. The next line cuts off the final
                            ' comma; for example, levels {0,2} give two labels separated by one
                            ' comma inside the parentheses.
                            Dim txt_level As String = " سطح (" & If(itemKala.level.Contains(CInt("0")), "خرده,", "") & If(itemKala.level.Contains(CInt("1")), "عمده,", "") & If(itemKala.level.Contains(CInt("2")), "مصرف کننده,", "") & If(itemKala.level.Contains(CInt("3")), "سطح 4,", "") & If(itemKala.level.Contains(CInt("4")), "سطح 5,", "")
                            DGV("ClnValues", DGV.CurrentRow.Index).Value &= " " & txt_level.Remove(txt_level.Length - 1, 1) & ")"
                        End If
                    End If

                    ' Price is shown with thousands separators, so 1250000 becomes "1,250,000".
                    ' The "###,###" format turns a price of 0 into an empty string.
                    DGV("ClnValues", DGV.CurrentRow.Index).Value &= "  قیمت (" & Format(CDec(itemKala.price), "###,###") & ")" &
                            If(ss < KalaValuePanel._KalaValueList.Count, System.Environment.NewLine, "")

                    ss += 1
                    ff += 20
                Next

                DtDatagrid.AcceptChanges()
                DGV.EndEdit()

                DGV.Focus()
                ' Grows the row so every rendered entry line is visible.
                DGV.Rows(DGV.CurrentRow.Index).MinimumHeight = ff
                ' Resets the shared list so the next editor session does not start from this row's
                ' values.
                KalaValuePanel._KalaValueList = New List(Of KalaValuePanel.KalaValue)
                ' After pricing, the selection moves to the next row's name cell if that row has
                ' no product yet. Otherwise it stays on this row's values cell.
                If (DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Value Is DBNull.Value OrElse
                    DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Value Is Nothing OrElse
                    DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Value = "") Then
                    DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Selected = True
                Else
                    DGV("ClnValues", DGV.CurrentRow.Index).Selected = True
                End If
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnValues").Index Then
                If (DGV("ClnNameKala", DGV.CurrentRow.Index).Value Is DBNull.Value OrElse
                    DGV("ClnNameKala", DGV.CurrentRow.Index).Value Is Nothing OrElse
                    DGV("ClnNameKala", DGV.CurrentRow.Index).Value = "") Then
                    e.Handled = True
                    DGV("ClnIdKala", DGV.CurrentRow.Index).Value = DBNull.Value
                    DGV("ClnValues", DGV.CurrentRow.Index).Value = ""
                    DGV("ClnValuesJson", DGV.CurrentRow.Index).Value = ""
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "txt_dgv_KeyPress")
        End Try
    End Sub

    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        Try
            ' Empties the editing control on every text change, so typed characters never build up
            ' in a cell.
            txt_dgv.Clear()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "txt_dgv_TextChanged")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Delete removes or clears the current row. Enter moves through the cells in the order id,
    ''' name, values, next row, instead of the grid's default downward move.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Delete
                    e.Handled = True
                    Dim NextRow As Integer = 0
                    If DGV.CurrentRow IsNot Nothing Then
                        ' When only one row exists it is cleared rather than removed, so the grid
                        ' keeps a row to type into.
                        If DGV.RowCount = 1 Then
                            NextRow = DGV.CurrentRow.Index
                            DGV("ClnIdKala", DGV.CurrentRow.Index).Value = DBNull.Value
                            DGV("ClnValues", DGV.CurrentRow.Index).Value = ""
                            DGV("ClnValuesJson", DGV.CurrentRow.Index).Value = ""
                            DGV("ClnNameKala", DGV.CurrentRow.Index).Value = ""
                        Else
                            ' Selection moves to the row above the one removed. The new-row
                            ' placeholder itself is never removed.
                            NextRow = DGV.CurrentRow.Index - 1
                            If Not DGV.CurrentRow.IsNewRow Then DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
                        End If


                        DtDatagrid.AcceptChanges()
                        DGV.EndEdit()

                        ' Deleting the first row gives NextRow = -1, which is clamped to 0.
                        If NextRow < 0 Then NextRow = 0

                        If DGV.Rows(NextRow) IsNot Nothing Then
                            DGV("ClnNameKala", NextRow).Selected = True
                        End If
                    End If
                Case Keys.Enter
                    If DGV.CurrentCell Is Nothing Then Exit Sub
                    ' Marks Enter as handled so the grid's own move-down does not run after the
                    ' selection below is set.
                    e.Handled = True
                    Select Case DGV.CurrentCell.ColumnIndex
                        Case DGV.Columns("ClnIdKala").Index
                            If DGV("ClnIdKala", DGV.CurrentRow.Index).Value IsNot DBNull.Value Then
                                If DGV("ClnIdKala", DGV.CurrentRow.Index).Value IsNot Nothing Then
                                    If DGV("ClnIdKala", DGV.CurrentRow.Index).Value.ToString <> "" Then
                                        DGV.CurrentRow.Cells("ClnNameKala").Selected = True
                                    End If
                                End If
                            End If
                        Case DGV.Columns("ClnNameKala").Index
                            If (DGV("ClnNameKala", DGV.CurrentRow.Index).Value Is DBNull.Value OrElse
                                DGV("ClnNameKala", DGV.CurrentRow.Index).Value Is Nothing OrElse
                                DGV("ClnNameKala", DGV.CurrentRow.Index).Value = "") Then Exit Sub

                            DGV.CurrentRow.Cells("ClnValues").Selected = True
                        Case DGV.Columns("ClnValues").Index
                            ' A next row must exist. An empty next row gets its name cell
                            ' selected; a filled one gets its values cell.
                            If DGV.Rows.Count > DGV.CurrentRow.Index + 1 Then
                                If (DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Value Is DBNull.Value OrElse
                                    DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Value Is Nothing OrElse
                                    DGV("ClnNameKala", DGV.CurrentRow.Index + 1).Value = "") Then
                                    DGV.Rows(DGV.CurrentRow.Index + 1).Cells("ClnNameKala").Selected = True
                                Else
                                    DGV.Rows(DGV.CurrentRow.Index + 1).Cells("ClnValues").Selected = True
                                End If
                            End If
                    End Select
            End Select
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "DGV_KeyDown")
        End Try
    End Sub


    ''' <summary>
    ''' Runs the save and search buttons' handlers directly from shortcut keys, passing Nothing for
    ''' sender and args.
    ''' </summary>
    Private Sub Getkey(e As KeyEventArgs)
        Try
            Select Case e.KeyCode
                Case Keys.F2 'ثبت
                    BtnSave_Click(Nothing, Nothing)

                Case Keys.F8
                    BtnSearch_Click(Nothing, Nothing)

            End Select
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "Getkey")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picker in single-select mode, then jumps to the grid row whose IdKala matches the
    ''' picked IdKala.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Try
            Using Kala_List As New Kala_List
                Kala_List.ChkAll.Visible = False
                Kala_List.ShowDialog()
            End Using

            ' An IdKala of 0 means nothing was picked, so no search or message takes place.
            If IdKala <> 0 Then
                For Each RowItem As DataGridViewRow In DGV.Rows
                    ' Rows with a null or DBNull IdKala compare as 0, so they never match a real
                    ' pick.
                    If If(RowItem.Cells("ClnIdKala").Value Is DBNull.Value, 0, If(RowItem.Cells("ClnIdKala").Value Is Nothing, 0, RowItem.Cells("ClnIdKala").Value)) = IdKala Then
                        DGV.Focus()
                        RowItem.Cells("ClnNameKala").Selected = True
                        Exit Sub
                    End If
                Next

                MessageBox.Show("کالا در لیست موجود نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "BtnSearch_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Checks each data row before anything is written. The first row with a missing name, display
    ''' text or JSON shows a message, gets its cell selected, and stops the save with no database
    ''' change.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Clone copies only the schema (Id, IdKala, Value, RowIndex) from
            ' CreatTableDefineKalaPrice, giving an empty table to collect rows.
            Dim TblSave As DataTable = CreatTableDefineKalaPrice.Clone
            Dim NewRow As DataRow = TblSave.NewRow
            For Each RowItem As DataGridViewRow In DGV.Rows
                ' The last grid row is the new-row placeholder and is not saved.
                If RowItem.Index = DGV.RowCount - 1 Then Continue For

                If RowItem.Cells("ClnNameKala").Value Is DBNull.Value OrElse RowItem.Cells("ClnNameKala").Value Is Nothing Then
                    MessageBox.Show(" وضعيت سطر شماره{ " & RowItem.Index + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("ClnNameKala", RowItem.Index).Selected = True
                    Exit Sub
                End If
                If String.IsNullOrEmpty(RowItem.Cells("ClnNameKala").Value) Then
                    MessageBox.Show(" وضعيت سطر شماره{ " & RowItem.Index + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("ClnNameKala", RowItem.Index).Selected = True
                    Exit Sub
                End If

                If RowItem.Cells("ClnValues").Value Is DBNull.Value OrElse RowItem.Cells("ClnValues").Value Is Nothing Then
                    MessageBox.Show(" قيمت سطر شماره{ " & RowItem.Index + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("ClnValues", RowItem.Index).Selected = True
                    Exit Sub
                End If
                If String.IsNullOrEmpty(RowItem.Cells("ClnValues").Value) Then
                    MessageBox.Show(" قيمت سطر شماره{ " & RowItem.Index + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("ClnValues", RowItem.Index).Selected = True
                    Exit Sub
                End If
                If RowItem.Cells("ClnValuesJson").Value Is DBNull.Value OrElse RowItem.Cells("ClnValuesJson").Value Is Nothing Then
                    MessageBox.Show(" قيمت سطر شماره{ " & RowItem.Index + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("ClnValues", RowItem.Index).Selected = True
                    Exit Sub
                End If
                If String.IsNullOrEmpty(RowItem.Cells("ClnValuesJson").Value) Then
                    MessageBox.Show(" قيمت سطر شماره{ " & RowItem.Index + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DGV.Focus()
                    DGV("ClnValues", RowItem.Index).Selected = True
                    Exit Sub
                End If


                NewRow = TblSave.NewRow
                ' RowIndex records each row's grid position. UpdateKalaPrice drops this column
                ' before writing, so it never reaches the database.
                NewRow("RowIndex") = RowItem.Index
                NewRow("Id") = RowItem.Cells("ClnId").Value
                NewRow("IdKala") = RowItem.Cells("ClnIdKala").Value
                NewRow("Value") = RowItem.Cells("ClnValuesJson").Value
                TblSave.Rows.Add(NewRow)

            Next

            ' The form closes only when the transaction committed. On failure it stays open with
            ' its edits intact.
            If UpdateKalaPrice(TblSave) Then
                Me.Close()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the readable text and row height of every row from its stored JSON. Rows without
    ''' JSON are left blank at the base height of 6.
    ''' </summary>
    Private Sub BtnShowValue_Click(sender As Object, e As EventArgs) Handles BtnShowValue.Click
        Try
            Me.Enabled = False
            For Each RowItem As DataGridViewRow In DGV.Rows
                ' Resets the height before each row's text is rebuilt, because the loop below adds
                ' 20 per entry to it.
                RowItem.MinimumHeight = 6
                RowItem.Cells("ClnValues").Value = ""
                If (RowItem.Cells("ClnValuesJson").Value Is DBNull.Value OrElse
                    RowItem.Cells("ClnValuesJson").Value Is Nothing OrElse
                    String.IsNullOrEmpty(RowItem.Cells("ClnValuesJson").Value)) Then Continue For

                ' Leaves KalaValuePanel._KalaValueList holding the last rendered row's list. The
                ' loop walks a ToList copy of it.
                KalaValuePanel._KalaValueList = JsonConvert.DeserializeObject(Of List(Of KalaValuePanel.KalaValue))(RowItem.Cells("ClnValuesJson").Value)
                Dim ss As Integer = 1
                For Each itemKala As KalaValuePanel.KalaValue In KalaValuePanel._KalaValueList.ToList
                    If itemKala.exp IsNot Nothing Then
                        For Each itemExp As KalaValuePanel.Exp In itemKala.exp
                            RowItem.Cells("ClnValues").Value &= If(String.IsNullOrEmpty(itemExp.batch), "", " سری ساخت (" & itemExp.batch & ")") & If(String.IsNullOrEmpty(itemExp.shamsiExp), "", " تاریخ انتقضا (" & itemExp.shamsiExp & ")")
                        Next
                    End If
                    If itemKala.level IsNot Nothing Then
                        If itemKala.level.Count > 0 Then
                            Dim txt_level As String = " سطح (" & If(itemKala.level.Contains(CInt("0")), "خرده,", "") & If(itemKala.level.Contains(CInt("1")), "عمده,", "") & If(itemKala.level.Contains(CInt("2")), "مصرف کننده,", "") & If(itemKala.level.Contains(CInt("3")), "سطح 4,", "") & If(itemKala.level.Contains(CInt("4")), "سطح 5,", "")
                            RowItem.Cells("ClnValues").Value &= " " & txt_level.Remove(txt_level.Length - 1, 1) & ")"
                        End If
                    End If

                    RowItem.Cells("ClnValues").Value &= "  قیمت (" & Format(CDec(itemKala.price), "###,###") & ")" &
                            If(ss < KalaValuePanel._KalaValueList.Count, System.Environment.NewLine, "")

                    ss += 1
                    RowItem.MinimumHeight += 20
                Next

            Next
            DGV.RefreshEdit()
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "BtnShowValue_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every row of DefineKalaPrice with the given rows inside one transaction. It returns
    ''' True after commit, and False after rollback, with the error reported.
    ''' </summary>
    Private Function UpdateKalaPrice(TableDefineKalaPrice As DataTable) As Boolean
        If ConectionBank.State <> ConnectionState.Open Then
            ConectionBank.Open()
        End If
        ' The delete and both bulk copies share this transaction, so a failure at any step
        ' restores the previous contents.
        Dim TR As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            'حذف شرط های قبلی
            Using CmdDelate As New SqlClient.SqlCommand("Delete From DefineKalaPrice", ConectionBank, TR)
                ' Clears all existing definitions first. The table then holds exactly the saved
                ' grid rows; with no rows to save, it ends up empty.
                CmdDelate.ExecuteNonQuery()
            End Using

            ' Removes the RowIndex helper column so only Id, IdKala and Value are sent. With no
            ' column mappings set, SqlBulkCopy matches columns by position.
            TableDefineKalaPrice.Columns.Remove("RowIndex")

            ' CopyToDataTable throws on an empty sequence, so each bulk copy runs only when
            ' matching rows exist.
            If TableDefineKalaPrice.AsEnumerable.Where(Function(x) x("Id") > 0).Count > 0 Then
                ' KeepIdentity writes the existing Ids back unchanged, so previously stored rows
                ' keep their Ids. For example, rows with Ids 5, 0 and 8 send 5 and 8 here.
                Using BulkInsert As New SqlClient.SqlBulkCopy(ConectionBank, SqlClient.SqlBulkCopyOptions.KeepIdentity, TR)
                    BulkInsert.DestinationTableName = "DefineKalaPrice"
                    BulkInsert.BatchSize = 10000
                    BulkInsert.WriteToServer(TableDefineKalaPrice.AsEnumerable.Where(Function(x) x("Id") > 0).CopyToDataTable)
                End Using
            End If

            If TableDefineKalaPrice.AsEnumerable.Where(Function(x) x("Id") = 0).Count > 0 Then
                ' Rows with Id 0 go without KeepIdentity, so any identity column on the
                ' destination gets server-generated values instead of the 0.
                Using BulkInsert As New SqlClient.SqlBulkCopy(ConectionBank, SqlClient.SqlBulkCopyOptions.Default, TR)
                    BulkInsert.DestinationTableName = "DefineKalaPrice"
                    BulkInsert.BatchSize = 10000
                    BulkInsert.WriteToServer(TableDefineKalaPrice.AsEnumerable.Where(Function(x) x("Id") = 0).CopyToDataTable)
                End Using
            End If

            ' Commit happens only after both copies succeed. The connection is then closed whether
            ' it was open before the call or not.
            TR.Commit()
            TR.Dispose()

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            Return True
        Catch ex As Exception
            ' Rollback undoes the delete too, so a failed save never leaves the table emptied.
            TR.Rollback()
            TR.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "UpdateKalaPrice")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Defines the table's columns, then fills it from the database and binds it to the grid.
    ''' Adapter columns match the predefined ones by name.
    ''' </summary>
    Private Sub GetKalaPrice()
        Try
            SetDtDatagridColumns()
            DtDatagrid.Clear()
            ' Expands each row's JSON array into one price per element with OPENJSON, then joins
            ' those prices back into ValueName with FOR XML PATH, using STUFF to trim the leading
            ' separator. The join with Define_Kala supplies NameKala, and rows whose product is
            ' missing from Define_Kala are left out.
            Using dp As New SqlClient.SqlDataAdapter("DECLARE @TblPrice TABLE ( IdPrice BIGINT ,Price NVARCHAR(50) ) INSERT INTO @TblPrice SELECT [Id] ,[Price] FROM [DefineKalaPrice] OUTER APPLY OPENJSON([DefineKalaPrice].[value]) WITH ([Price] NVARCHAR(50) '$.price') AS PriceList SELECT [DefineKalaPrice].[Id] ,[DefineKalaPrice].[Idkala] ,[Define_Kala].[Nam] AS [NameKala] ,[DefineKalaPrice].[value] ,[ValueName] = ( SELECT STUFF(( SELECT ' , ' + [Price] FROM @TblPrice [TblPrice] WHERE [TblPrice].[IdPrice] = [DefineKalaPrice].[Id] FOR XML PATH('') ), 2, 1, '') ) FROM [DefineKalaPrice] INNER JOIN [Define_Kala] ON [Define_Kala].[Id] = [DefineKalaPrice].[IdKala]", DataSource)
                dp.Fill(DtDatagrid)
            End Using
            DGV.DataSource = DtDatagrid
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "GetKalaPrice")
        End Try
    End Sub
    ''' <summary>
    ''' Returns an empty table with the DefineKalaPrice columns Id, IdKala and Value plus a RowIndex
    ''' column. On error it returns Nothing.
    ''' </summary>
    Private Function CreatTableDefineKalaPrice() As DataTable
        Try
            Dim dt As New DataTable
            ' TOP 0 fetches the schema with no data. RowIndex=0 adds the extra column that
            ' BtnSave_Click fills.
            Using Da As New SqlClient.SqlDataAdapter("Select Top 0 Id,IdKala,[Value],RowIndex=0 From DefineKalaPrice",
               DataSource)
                Da.Fill(dt)
            End Using


            Return dt
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "CreatTableDefineKalaPrice")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Adds the five columns that GetKalaPrice's query and the picker code fill by name. A second
    ''' call would try to add duplicate column names, and that error is caught and reported.
    ''' </summary>
    Private Sub SetDtDatagridColumns()
        Try
            DtDatagrid.Columns.Add("Id", GetType(Integer))
            DtDatagrid.Columns.Add("IdKala", GetType(Integer))
            DtDatagrid.Columns.Add("NameKala", GetType(String))
            DtDatagrid.Columns.Add("ValueName", GetType(String))
            DtDatagrid.Columns.Add("Value", GetType(String))
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmManageKalaPrice", "SetDtDatagridColumns")
        End Try

    End Sub

    ''' <summary>
    ''' Entering a values cell re-renders that row's readable text and height from its JSON, using
    ''' the same format as the editor path. Errors here are swallowed.
    ''' </summary>
    Private Sub DGV_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEnter
        Try
            If e.ColumnIndex = DGV.Columns("ClnValues").Index Then
                ' Rows with a DBNull JSON value keep their current text and height.
                If DGV.Rows(e.RowIndex).Cells("ClnValuesJson").Value Is DBNull.Value Then
                    Exit Sub
                End If
                DGV.Rows(e.RowIndex).MinimumHeight = 6
                DGV.Rows(e.RowIndex).Cells("ClnValues").Value = ""

                KalaValuePanel._KalaValueList = JsonConvert.DeserializeObject(Of List(Of KalaValuePanel.KalaValue))(DGV.Rows(e.RowIndex).Cells("ClnValuesJson").Value)
                Dim ss As Integer = 1
                ' If the JSON deserializes to Nothing, the cell stays blank at height 6.
                If KalaValuePanel._KalaValueList Is Nothing Then
                    Exit Sub
                End If
                For Each itemKala As KalaValuePanel.KalaValue In KalaValuePanel._KalaValueList.ToList
                    If itemKala.exp IsNot Nothing Then
                        For Each itemExp As KalaValuePanel.Exp In itemKala.exp
                            DGV.Rows(e.RowIndex).Cells("ClnValues").Value &= If(String.IsNullOrEmpty(itemExp.batch), "", " سری ساخت (" & itemExp.batch & ")") & If(String.IsNullOrEmpty(itemExp.shamsiExp), "", " تاریخ انتقضا (" & itemExp.shamsiExp & ")")
                        Next
                    End If
                    If itemKala.level IsNot Nothing Then
                        If itemKala.level.Count > 0 Then
                            Dim txt_level As String = " سطح (" & If(itemKala.level.Contains(CInt("0")), "خرده,", "") & If(itemKala.level.Contains(CInt("1")), "عمده,", "") & If(itemKala.level.Contains(CInt("2")), "مصرف کننده,", "") & If(itemKala.level.Contains(CInt("3")), "سطح 4,", "") & If(itemKala.level.Contains(CInt("4")), "سطح 5,", "")
                            DGV.Rows(e.RowIndex).Cells("ClnValues").Value &= " " & txt_level.Remove(txt_level.Length - 1, 1) & ")"
                        End If
                    End If

                    DGV.Rows(e.RowIndex).Cells("ClnValues").Value &= "  قیمت (" & Format(CDec(itemKala.price), "###,###") & ")" &
                            If(ss < KalaValuePanel._KalaValueList.Count, System.Environment.NewLine, "")

                    ss += 1
                    DGV.Rows(e.RowIndex).MinimumHeight += 20
                Next

            End If
        Catch
        End Try
    End Sub


End Class
