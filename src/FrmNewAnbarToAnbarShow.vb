' Handles the Save and Cancel buttons of a form whose grid DGV1 lists item rows, each with a code,
' a count and two Anbar codes. Save runs a fixed chain of checks: the date, the grid's pending
' edit, the row count and last row, duplicate item codes, then each row's fields and stock. If
' every check passes, it either adds a new record through SaveKala or updates one through
' EditKala. TxtSanad and the form-level flags fromTawlid, fromTemp, ExitSanad and MAnbar decide
' which checks run and which path is taken. The form closes only when the chosen save call returns
' True, and any exception goes to PublicFunction.GetError.
Imports CYVOVO.PublicFunction

Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

    Friend WithEvents LSanad As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Save looks up cells by column names such as "Cln_Code" and "cln_name", so renaming a
    ''' column's Name breaks those lookups.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' An empty TxtSanad sends Save down the new-record path; any text sends it to EditKala, unless
    ''' fromTemp is set and fromTawlid is not.
    ''' </summary>
    Public WithEvents TxtSanad As System.Windows.Forms.TextBox
    Public WithEvents LblSanad As System.Windows.Forms.Label
    Friend WithEvents cln_type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cln_b As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OneAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_TwoAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Disc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeOneAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_CodeTwoAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' When this box is ticked for a row, Save also requires that row's cln_b to be above zero.
    ''' </summary>
    Friend WithEvents Cln_DK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Cln_KOL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_JOZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldKol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldJoz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldOneAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_OldTwoAnbar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_FeOLD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_ShamsiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_miladiExp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkShowFe As System.Windows.Forms.CheckBox
    Public WithEvents txtSanadTawlid As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_dgv As System.Windows.Forms.DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Closes the form without validating or saving anything.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every failed check shows a message and exits at once, so nothing is written until all rows
    ''' pass.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Try


            ' The date is required; on failure, focus moves to the date control so the user can
            ' fill it in.
            If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
                MessageBox.Show("تاریخ را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtKalaDate.Focus()
                Exit Sub
            End If


            ' Commits the cell being edited so the checks below read the value just typed, not the
            ' earlier one.
            DGV1.CommitEdit(DataGridViewDataErrorContexts.RowDeletion)
            DGV1.EndEdit()
            DGV1.RefreshEdit()


            ' A count of 1 or less means the grid has no data rows besides the last row, which the
            ' loops below treat as the blank entry row.
            If String.IsNullOrEmpty(TxtSanad.Text) Then
                If DGV1.Rows.Count <= 1 Then
                    MessageBox.Show("اطلاعاتی جهت ثبت وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                ElseIf (DGV1.Item("cln_name", DGV1.RowCount - 1).Value <> "" And Not fromTawlid) Then
                    MessageBox.Show(" وضعيت سطر شماره{ " & DGV1.RowCount & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            If String.IsNullOrEmpty(TxtKalaDate.ThisText) Then
                MessageBox.Show("لطفا تاریخ ورود کالا را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtKalaDate.Focus()
                Exit Sub
            End If

            ' Compares every pair of rows by Cln_Code. For example, with 3 rows, i=0 is checked
            ' against j=1 and 2, then i=1 against j=2. It reports the later row as a repeat of the
            ' earlier one, using 1-based row numbers.
            If DGV1.Rows.Count > 2 Then
                For i As Integer = 0 To DGV1.Rows.Count - 1
                    For j As Integer = i + 1 To DGV1.Rows.Count - 1
                        Dim Code1 As String = DGV1.Rows(i).Cells("Cln_Code").Value
                        Dim code2 As String = DGV1.Rows(j).Cells("Cln_Code").Value
                        If code2 = Code1 Then
                            MessageBox.Show(" سطر شماره" & (j + 1) & "در سطر شماره " & (i + 1) & "تکرار شده است.", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    Next
                Next
            End If

            ' LimitMojody runs once before the row loop. The loop stops at RowCount - 2, so the
            ' last row is never checked.
            If DGV1.RowCount > 1 Then
                LimitMojody()
                For az As Integer = 0 To DGV1.RowCount - 2

                    ' Name and both Anbar text cells must be non-blank. Or evaluates all three,
                    ' and Trim is applied to each cell value.
                    If Trim(DGV1.Item("cln_name", az).Value) = "" Or Trim(DGV1.Item("Cln_OneAnbar", az).Value) = "" Or Trim(DGV1.Item("Cln_TwoAnbar", az).Value) = "" Then
                        MessageBox.Show(" وضعيت سطر شماره{ " & (az + 1) & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    ElseIf Trim(DGV1.Item("Cln_Code", az).Value) = "" Then
                        MessageBox.Show(" کالای سطر شماره{ " & (az + 1) & " }  نامشخص است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    ElseIf DGV1.Item("Cln_Code", az).Value <= 0 Then
                        MessageBox.Show(" کالای سطر شماره{ " & (az + 1) & " }  نامشخص است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    ElseIf Trim(DGV1.Item("Cln_CodeOneAnbar", az).Value) = "" Then
                        MessageBox.Show(" انبار مبدا سطر شماره{ " & (az + 1) & " }  نامشخص است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    ElseIf Trim(DGV1.Item("Cln_CodeTwoAnbar", az).Value) = "" Then
                        MessageBox.Show(" انبار مقصد سطر شماره{ " & (az + 1) & " }  نامشخص است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    ElseIf DGV1.Item("Cln_CodeOneAnbar", az).Value <= 0 Then
                        MessageBox.Show(" انبار مبدا سطر شماره{ " & (az + 1) & " }  نامشخص است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    ElseIf DGV1.Item("Cln_CodeTwoAnbar", az).Value <= 0 Then
                        MessageBox.Show(" انبار مقصد سطر شماره{ " & (az + 1) & " }  نامشخص است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    ElseIf DGV1.Item("Cln_CodeOneAnbar", az).Value = DGV1.Item("Cln_CodeTwoAnbar", az).Value Then
                        MessageBox.Show(" انبار های  سطر شماره{ " & (az + 1) & " }  یکسان است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    ElseIf DGV1.Item("cln_count", az).Value <= 0 Then
                        MessageBox.Show(" تعداد سطر شماره{ " & (az + 1) & " }  اشتباه است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else

                        If DGV1.Item("Cln_DK", az).Value = True Then
                            If DGV1.Item("cln_b", az).Value <= 0 Then
                                MessageBox.Show(" نسبت جزء سطر شماره{ " & (az + 1) & " }  اشتباه است لطفا آن را اصلاح كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        ' The stock check is skipped only when fromTawlid is True and ExitSanad is
                        ' False, since Not(True And True) is False. In every other case, a False
                        ' result from AreYouNativeKalaAnbar for the first Anbar code leads to the
                        ' MAnbar branch. Because And does not short-circuit, the function is
                        ' called even when its result is ignored.
                        If Not (fromTawlid And Not ExitSanad) And Not AreYouNativeKalaAnbar(DGV1.Item("Cln_Code", az).Value, DGV1.Item("cln_count", az).Value, DGV1.Item("cln_b", az).Value, DGV1.Item("Cln_CodeOneAnbar", az).Value, 0, 0) Then
                            ' With MAnbar set, the user may confirm and continue past the
                            ' shortfall; without it, the save is refused.
                            If MAnbar Then
                                If (MessageBox.Show("کالای سطر شماره" & (az + 1) & " کمتر از موجودی انبار مبداء است آیا برای ادامه مطمئن هستید؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show("کالای سطر شماره" & (az + 1) & " کمتر از موجودی انبار مبداء است و قابل ذخیره شدن نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                    End If
                Next
            End If


            ' The new-record path is taken when there is no TxtSanad, or when fromTemp is set and
            ' fromTawlid is not.
            If String.IsNullOrEmpty(TxtSanad.Text) Or (fromTemp And Not fromTawlid) Then  'newge

                ' LimitWork must accept the date with the "NEW" mode before a new record can be
                ' saved.
                If Not LimitWork(TxtKalaDate.ThisText, "NEW") Then
                    MessageBox.Show(" ثبت جدید به جهت محدودیت زمانی امکانپذیر نیست ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


                ' If SaveKala returns False, the form stays open so the user can correct the data.
                If SaveKala() Then Me.Close()


            Else  'GHDIMe

                ' The form closes only when EditKala reports success.
                If EditKala() Then Me.Close()

            End If

        Catch ex As Exception
            ' Passes the message and stack trace, with the form and method names, to GetError
            ' instead of letting the exception escape the click handler.
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbarToAnbarShow", "Btnsave_Click")
        End Try


    End Sub

End Class
