' Handles editing and keyboard behaviour of the DGV item grid, plus the placeholder of the item
' search box. When a cell edit ends, DGV1_CellEndEdit first resolves a barcode typed into the name
' column. It then keeps the two expiry-date columns in step and moves focus with simulated
' Shift+Tab presses, whose count depends on PublicFunction.ExpState, PublicFunction.PartNumber and
' the column. Finally it validates expiry dates. The EditingControlShowing handler stores each
' opened cell editor in txt_dgv, which lets txt_dgv_KeyDown block Delete and wipe a row whose name
' cell is blank; row numbers are painted after each row is drawn.
Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after every committed cell edit, in stages: barcode lookup, conversion between the date
    ''' columns at positions 16 and 17, focus movement, and expiry checks. The first stage and the
    ''' last two sit in Try blocks with empty Catch clauses, so an exception there ends only that
    ''' block. The date-conversion stage sits between them, and its Exit Sub stops everything after
    ''' it.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        Try
            ' The barcode lookup applies only to the name column and only while ChkUseBarCode is
            ' ticked; otherwise the name cell is left as typed.
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("cln_name").Index And ChkUseBarCode.Checked = True Then

                ' A warehouse must be chosen before a barcode is resolved. An empty txtAnbarId, or
                ' one whose value is zero or less, shows a warning and moves focus to txtAnbar. It
                ' also empties both the open editor and the name cell, then leaves, so no
                ' navigation or date check runs for this edit.
                If txtAnbarId.Text = "" OrElse txtAnbarId.Text <= 0 Then
                    MessageBox.Show("لطفا انبار مورد نظر را انتخاب کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                    txtAnbar.Focus()
                    txt_dgv.Clear()
                    DGV.Item("cln_name", DGV.CurrentRow.Index).Value = ""
                    Exit Sub

                End If

                ' A DBNull name cell is passed as an empty string; otherwise the cell text is
                ' trimmed before CalculateKalaBarcode receives it.
                CalculateKalaBarcode(If(DGV.Item("cln_name", DGV.CurrentRow.Index).Value Is DBNull.Value, "", DGV.Item("cln_name", DGV.CurrentRow.Index).Value.ToString.Trim))

            End If

        Catch ex As Exception

        End Try

        ' Columns 16 and 17 are addressed by position here and hold the same date in two
        ' calendars: editing one rewrites the other.
        If e.ColumnIndex = 16 Or e.ColumnIndex = 17 Then

            ' Only the Boolean result is used; Convert.ToString turns a Nothing cell value into an
            ' empty string before the check.
            Dim result As Boolean = PublicFunction.ShortFormDateFormat(Convert.ToString(DGV.Item(DGV.CurrentCell.ColumnIndex, e.RowIndex).Value), "انقضای")

            If result Then


                ' The column just edited is the source, and its converted value overwrites the
                ' partner column; for example, an edit in 16 goes through ShamsiToMiladi into 17.
                If DGV.CurrentCell.ColumnIndex = 16 Then
                    DGV.Item(17, e.RowIndex).Value = (PublicFunction.ShamsiToMiladi((DGV.Item(16, e.RowIndex).Value.ToString)))
                ElseIf DGV.CurrentCell.ColumnIndex = 17 Then
                    DGV.Item(16, e.RowIndex).Value = PublicFunction.MiladiToShamsi((DGV.Item(17, e.RowIndex).Value.ToString))
                End If

            Else

                ' When the date is rejected the handler stops here, so neither focus movement nor
                ' expiry validation follows this edit, and the rejected text stays in the cell.
                Exit Sub


            End If
        End If

        Try

            ' After a value is entered in one of the listed columns, SendKeys queues a run of
            ' Shift+Tab presses to the focused control. Each press moves the current cell one step
            ' in reverse Tab order, and each column's count matches this mode's column layout, so
            ' changing column order or visibility means changing these counts. On the last grid
            ' row a single Tab is sent instead.
            If PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 0 Then
                If e.ColumnIndex = 4 Then

                    If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                        If Not e.RowIndex = DGV.RowCount - 1 Then
                            ' In this mode the row's Cln_DK check box picks the count for column
                            ' 4: six presses when it is ticked, five when it is not.
                            If DGV.Item("Cln_DK", e.RowIndex).Value = True Then
                                SendKeys.Send("+{TAB}")

                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")

                            Else
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")
                                SendKeys.Send("+{TAB}")


                            End If
                        Else
                            SendKeys.Send("{TAB}")
                        End If
                    End If

                ElseIf e.ColumnIndex = 5 Then
                    If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                        ' Columns 5 and 8 both take seven presses in this mode when the row is not
                        ' the last one.
                        If Not e.RowIndex = DGV.RowCount - 1 Then
                            SendKeys.Send("+{TAB}")

                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                        Else
                            SendKeys.Send("{TAB}")
                        End If


                    End If
                ElseIf e.ColumnIndex = 8 Then
                    If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                        If Not e.RowIndex = DGV.RowCount - 1 Then
                            SendKeys.Send("+{TAB}")

                            SendKeys.Send("+{TAB}")

                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")
                            SendKeys.Send("+{TAB}")

                        Else
                            SendKeys.Send("{TAB}")
                        End If
                    End If

                End If
            Else
                ' Every mode other than ExpState 0 with PartNumber 0 comes here. The expiry checks
                ' further down also sit in this block, so they never run in that first mode.
                If PublicFunction.ExpState = 1 And PublicFunction.PartNumber = 0 Then
                    If e.ColumnIndex = 4 Then

                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then
                                ' With ExpState 1 the counts are 9, 10, 7, 5, 2 and 9 for columns
                                ' 4, 5, 8, 9, 10 and 16; this is the only mode that moves focus
                                ' after column 16.
                                For i As System.Int32 = 1 To 9
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else
                                SendKeys.Send("{TAB}")
                            End If

                        End If

                    ElseIf e.ColumnIndex = 5 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 10
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else
                                SendKeys.Send("{TAB}")

                            End If

                        End If
                    ElseIf e.ColumnIndex = 8 Then

                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 7
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else

                                SendKeys.Send("{TAB}")

                            End If

                        End If
                    ElseIf e.ColumnIndex = 9 Then

                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                            If Not e.RowIndex = DGV.RowCount - 1 Then


                                For i As System.Int32 = 1 To 5
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else

                                SendKeys.Send("{TAB}")

                            End If

                        End If
                    ElseIf e.ColumnIndex = 10 Then

                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 2
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else
                                SendKeys.Send("{TAB}")

                            End If

                        End If
                    ElseIf e.ColumnIndex = 16 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 9
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else
                                SendKeys.Send("{TAB}")

                            End If

                        End If

                    End If
                ElseIf PublicFunction.ExpState = 0 And PublicFunction.PartNumber = 1 Then
                    ' With PartNumber 1, Cln_DK again picks the count for column 4: eight presses
                    ' when it is ticked and seven when it is not, against six and five in the
                    ' first mode.
                    If e.ColumnIndex = 4 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then
                                If DGV.Item("Cln_DK", e.RowIndex).Value = True Then

                                    For i As System.Int32 = 1 To 8
                                        SendKeys.Send("+{TAB}")
                                    Next

                                Else

                                    For i As System.Int32 = 1 To 7
                                        SendKeys.Send("+{TAB}")
                                    Next

                                End If
                            Else
                                SendKeys.Send("{TAB}")
                            End If

                        End If

                    ElseIf e.ColumnIndex = 5 Then
                        ' Here the counts are 8, 9, 8, 2, 2 and 9 for columns 5, 8, 9, 10, 11 and
                        ' 12; this is the only mode that handles columns 11 and 12.
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                            If Not e.RowIndex = DGV.RowCount - 1 Then
                                For i As System.Int32 = 1 To 8
                                    SendKeys.Send("+{TAB}")
                                Next
                            Else
                                SendKeys.Send("{TAB}")
                            End If
                        End If
                    ElseIf e.ColumnIndex = 8 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 9
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else
                                SendKeys.Send("{TAB}")
                            End If
                        End If

                    ElseIf e.ColumnIndex = 9 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 8
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else

                                SendKeys.Send("{TAB}")
                            End If

                        End If
                    ElseIf e.ColumnIndex = 10 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 2
                                    SendKeys.Send("+{TAB}")
                                Next

                            Else
                                SendKeys.Send("{TAB}")
                            End If

                        End If
                    ElseIf e.ColumnIndex = 11 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 2
                                    SendKeys.Send("+{TAB}")
                                Next
                            Else

                                SendKeys.Send("{TAB}")

                            End If

                        End If
                    ElseIf e.ColumnIndex = 12 Then
                        If Not DGV.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or DGV.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then

                            If Not e.RowIndex = DGV.RowCount - 1 Then

                                For i As System.Int32 = 1 To 9
                                    SendKeys.Send("+{TAB}")
                                Next
                            Else
                                SendKeys.Send("{TAB}")
                            End If
                        End If
                    End If
                End If
                ' These columns are looked up by name, unlike the positional 16 and 17 above. The
                ' edited date is normalised and checked, then copied into its partner column. Next
                ' come the batch rule, a twenty-year cap, a ten-character length and the
                ' yyyy/MM/dd pattern, and each failing test empties both expiry cells of the row.
                If e.ColumnIndex = DGV.Columns("Cln_shamsiExp").Index Or e.ColumnIndex = DGV.Columns("Cln_MiladiExp").Index Then
                    ' Date_Min holds the Shamsi upper limit, built like the Gregorian one below:
                    ' the first four characters of GetDate(0) are read as a year and 20 is added.
                    ' Characters 4 to 9 are then appended, so a value "1403/05/12" would give
                    ' "1423/05/12".
                    Dim Date_Min As String = PublicFunction.GetDate(0).ToString.Substring(0, 4) + 20 & PublicFunction.GetDate(0).ToString.Substring(4, 6)
                    ' The Gregorian cap is today as yyyy/MM/dd in the invariant culture, whatever
                    ' the machine's culture; "2024/08/02" becomes "2044/08/02".
                    Dim Date_Miladi As String = DateTime.Now.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
                    ' For + 20, VB converts the four-character year to a number; & then joins the
                    ' sum with the "/MM/dd" tail, giving a ten-character string again.
                    Date_Miladi = Date_Miladi.Substring(0, 4) + 20 & Date_Miladi.Substring(4, 6)
                    ' The cell text passes through CurrectDateFormat with 0 before the format
                    ' check; a False result goes to the Else branch, which clears both cells and
                    ' leaves.
                    Dim resultExp As Boolean = PublicFunction.ShortFormDateFormat(Convert.ToString(PublicFunction.CurrectDateFormat(CStr(DGV.Item(DGV.CurrentCell.ColumnIndex, e.RowIndex).Value), 0)), "انقضای")
                    If resultExp Then
                        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_shamsiExp").Index Then
                            Dim Miladi As String = PublicFunction.ShamsiToMiladi(PublicFunction.CurrectDateFormat(DGV.Item("Cln_shamsiExp", e.RowIndex).Value.ToString, 0))
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = Miladi.Trim.ToString
                        ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MiladiExp").Index Then
                            Dim Shamsi As String = PublicFunction.MiladiToShamsi(PublicFunction.CurrectDateFormat(DGV.Item("Cln_MiladiExp", e.RowIndex).Value.ToString, 0))
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = Shamsi.Trim.ToString
                        End If
                        ' checkBatchAndExp receives the row's code, batch and both expiry dates
                        ' plus three zeros. A True result warns that a repeated batch of the same
                        ' item cannot take a different expiry, and both dates are cleared.
                        Dim resultDate As Boolean = PublicFunction.checkBatchAndExp(DGV.Item("Cln_Code", e.RowIndex).Value,
                                                                   DGV.Item("Cln_Batch", e.RowIndex).Value,
                                                                   DGV.Item("Cln_shamsiExp", e.RowIndex).Value,
                                                                   DGV.Item("Cln_MiladiExp", e.RowIndex).Value,
                                                                   0,
                                                                   0,
                                                                   0)

                        If resultDate Then

                            MessageBox.Show("ثبت تاریخ انقضای متفاوت برای کالا با بچ تکراری امکان پذیر نیست ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""

                        End If


                        ' The comparison is between strings, which orders fixed-width yyyy/MM/dd
                        ' text by date. With a limit of "1423/05/12", "1425/01/01" is not below it
                        ' and is rejected, while a cell already emptied is below any limit and
                        ' passes.
                        If Not DGV.Item("Cln_shamsiExp", e.RowIndex).Value.ToString < Date_Min Then
                            MessageBox.Show("تاریخ انقضای شمسی انتخاب شده بیشتر از 20 سال می باشد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""
                        End If

                        ' The Gregorian cell is held to its own limit, Date_Miladi, independently
                        ' of the Shamsi test above.
                        If Not DGV.Item("Cln_MiladiExp", e.RowIndex).Value.ToString < Date_Miladi Then
                            MessageBox.Show("تاریخ انقضای میلادی انتخاب شده بیشتر از 20 سال می باشد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""
                        End If
                        ' Text of one to nine characters is rejected; an empty cell is skipped, so
                        ' a row cleared by an earlier test raises no message here.
                        If DGV.Item("Cln_shamsiExp", e.RowIndex).Value.ToString.Length < 10 And DGV.Item("Cln_shamsiExp", e.RowIndex).Value.ToString.Length > 0 Then
                            MessageBox.Show(" تاریخ شمسی اشتباه است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""
                        End If
                        If DGV.Item("Cln_MiladiExp", e.RowIndex).Value.ToString.Length < 10 And DGV.Item("Cln_MiladiExp", e.RowIndex).Value.ToString.Length > 0 Then
                            MessageBox.Show(" تاریخ میلادی اشتباه است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""
                        End If
                        Dim dateout2 As DateTime
                        ' Both cells must match the exact yyyy/MM/dd pattern under the invariant
                        ' culture; dateout2 only receives the parsed value and is not used
                        ' afterwards.
                        If Not DateTime.TryParseExact(DGV.Item("Cln_shamsiExp", e.RowIndex).Value, "yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dateout2) Then

                            MessageBox.Show(" تاریخ شمسی  با فرمت اشتباه وارد شده است لطفا با فرمت yyyy/MM/dd وارد كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""
                        End If
                        If Not DateTime.TryParseExact(DGV.Item("Cln_MiladiExp", e.RowIndex).Value, "yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dateout2) Then

                            MessageBox.Show(" تاریخ میلادی  با فرمت اشتباه وارد شده است لطفا با فرمت yyyy/MM/dd وارد كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV.Item("Cln_shamsiExp", e.RowIndex).Value = ""
                            DGV.Item("Cln_MiladiExp", e.RowIndex).Value = ""

                        End If

                    Else
                        ' Both expiry cells of the current row are emptied and the handler ends
                        ' without the later tests.
                        DGV.Item("Cln_shamsiExp", DGV.CurrentRow.Index).Value = ""
                        DGV.Item("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""
                        Exit Sub
                    End If
                End If


            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGV1_CellErrorTextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellErrorTextChanged

    End Sub
    ''' <summary>
    ''' Each time a cell editor opens, txt_dgv is pointed at it. txt_dgv_KeyDown therefore follows
    ''' the editor of the current cell, and the Clear in the warehouse check acts on that same
    ''' editor. The cast expects a text box editor.
    ''' </summary>
    Private Sub DGV1_EditingControlShowing1(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)

    End Sub
    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown

        Try

            ' Delete is marked handled, and the handler returns before the blank-name check, so
            ' that check never runs for Delete.
            If e.KeyCode = Keys.Delete Then
                e.Handled = True
                Exit Sub
            End If

            ' The test reads the stored value of the name cell, not the text being typed in the
            ' editor. On a row whose name is stored blank, any key other than Delete empties every
            ' item field of that row.
            If Trim(DGV.Item("cln_name", DGV.CurrentRow.Index).Value) = "" Then
                e.Handled = True
                ' delRowsFlag is True only while these cells are being emptied and is set back to
                ' False once they are.
                delRowsFlag = True
                DGV.Item("cln_name", DGV.CurrentRow.Index).Value = ""
                DGV.Item("cln_count", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_Buy", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_Money", DGV.CurrentRow.Index).Value = ""
                DGV.Item("cln_b", DGV.CurrentRow.Index).Value = ""
                DGV.Item("cln_type", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_Code", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_ManCode", DGV.CurrentRow.Index).Value = ""
                ' Cln_DK gets False rather than an empty string, because the navigation code in
                ' DGV1_CellEndEdit compares it with True.
                DGV.Item("Cln_DK", DGV.CurrentRow.Index).Value = False
                DGV.Item("Cln_KOL", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_KolCountN", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_JozCountN", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_DifferenceJoz", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_DifferenceKol", DGV.CurrentRow.Index).Value = ""
                DGV.Item("Cln_Vahed", DGV.CurrentRow.Index).Value = ""

                ' The third-unit columns are emptied only when either of these two PublicFunction
                ' flags is set.
                If PublicFunction.hasVahed3 Or PublicFunction.HasVahed3Show Then
                    DGV.Item("Cln_vahed3sys", DGV.CurrentRow.Index).Value = ""
                    DGV.Item("Cln_vahed3real", DGV.CurrentRow.Index).Value = ""
                    DGV.Item("Cln_Vahed3Difference", DGV.CurrentRow.Index).Value = ""
                End If

                delRowsFlag = False

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The label is drawn at a fixed point, 40 pixels in from the grid's right edge and 6 pixels
    ''' down, each time a row paints. The row number is RowIndex + 1, so the first row shows 1,
    ''' drawn at the same horizontal offset on that row's top edge. The brush takes the row-header
    ''' fore colour and is disposed at End Using.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brushRowPostPaint, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    ''' <summary>
    ''' While empty, the search box shows gray placeholder text. Entering it clears that text;
    ''' otherwise it selects the existing text so typing replaces it.
    ''' </summary>
    Private Sub TxtNamKala_Enter(sender As Object, e As System.EventArgs) Handles TxtNamKala.Enter
        TxtNamKala.ForeColor = Color.Black
        If TxtNamKala.Text = "جستجوی کالا" Then
            TxtNamKala.Text = ""
        Else
            TxtNamKala.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Leaving an empty box restores the placeholder in gray. The round trip works only while Enter
    ''' and Leave use the same literal.
    ''' </summary>
    Private Sub TxtNamKala_Leave(sender As Object, e As System.EventArgs) Handles TxtNamKala.Leave
        If TxtNamKala.Text = "" Then
            TxtNamKala.Text = "جستجوی کالا"
            TxtNamKala.ForeColor = Color.Gray
        Else
            TxtNamKala.ForeColor = Color.Black
        End If
    End Sub

End Class
