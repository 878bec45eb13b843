Imports System.Data.SqlClient

Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As in FrmNewFormulProduction: Enter on any cell acts as Tab; Delete removes the current row,
    ''' or blanks it when it is the entry row, which cannot be removed.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Return
                    e.Handled = True
                    SendKeys.Send("{Tab}")
                Case Keys.Delete
                    e.Handled = True
                    ' A read-only grid (a document shown from production) keeps its rows.
                    If DGV1.ReadOnly Or Not DGV1.AllowUserToDeleteRows Then Exit Sub
                    If Not (DGV1.CurrentRow.Index = DGV1.RowCount - 1) Or Not DGV1.AllowUserToAddRows Then
                        DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                    Else
                        DGV1("cln_name", DGV1.CurrentRow.Index).Value = ""
                        DGV1("cln_count", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
                        DGV1("cln_b", DGV1.CurrentRow.Index).Value = ""
                        DGV1("cln_type", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False
                        DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = ""
                        DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = ""
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As DGV2_UserDeletingRow of the production forms: on a saved document, a row that still
    ''' carries its old KOL, JOZ and destination warehouse is deleted only if that warehouse still
    ''' holds the goods (or, with MAnbar, when the user confirms).
    ''' </summary>
    Private Sub DGV1_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles DGV1.UserDeletingRow
        Try
            If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                LimitMojody()
                If Not (DGV1("Cln_OldKol", e.Row.Index).Value Is DBNull.Value Or DGV1("Cln_OldJoz", e.Row.Index).Value Is DBNull.Value Or DGV1("Cln_OldTwoAnbar", e.Row.Index).Value Is DBNull.Value Or
                        DGV1("Cln_OldKol", e.Row.Index).Value Is Nothing Or DGV1("Cln_OldJoz", e.Row.Index).Value Is Nothing Or DGV1("Cln_OldTwoAnbar", e.Row.Index).Value Is Nothing) Then
                    If Not AreYouNativeKalaAnbar(DGV1("Cln_Code", e.Row.Index).Value, DGV1("Cln_OldKol", e.Row.Index).Value, DGV1("Cln_OldJoz", e.Row.Index).Value, DGV1("Cln_OldTwoAnbar", e.Row.Index).Value, 0, 0) Then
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
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGV1_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGV1.UserDeletedRow
        Try
            ' After a deletion, selection moves to the name cell unless the first column is
            ' current.
            If DGV1.CurrentCell.ColumnIndex > 0 Then
                DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown
        Try
            ' Delete and Enter are swallowed inside the cell editor, as in FrmNewAnbar2AnbarTow.
            If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Enter Then
                e.Handled = True
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
