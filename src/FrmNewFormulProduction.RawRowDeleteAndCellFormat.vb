Imports System.Data.SqlClient
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A key typed on the name cell while the grid is not editing opens the product picker, as
    ''' the name cell's editor does (txt_dgv_KeyPress).
    ''' </summary>
    Private Sub DGV1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_name").Index Then
                txt_dgv_KeyPress(sender, e)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same check as DGV2_UserDeletingRow for the first grid: a saved line (old KOL, JOZ and
    ''' warehouse present) of a saved document is deleted only if the warehouse still holds it,
    ''' or, with MAnbar, when the user confirms.
    ''' </summary>
    Private Sub DGV1_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles DGV1.UserDeletingRow
        Try
            If Not String.IsNullOrEmpty(TxtSanad.Text) Then
                PublicFunction.LimitMojody()
                If Not (DGV1("Cln_OldKol", e.Row.Index).Value Is DBNull.Value Or DGV1("Cln_OldJoz", e.Row.Index).Value Is DBNull.Value Or DGV1("Cln_OldTwoAnbar", e.Row.Index).Value Is DBNull.Value Or
                        DGV1("Cln_OldKol", e.Row.Index).Value Is Nothing Or DGV1("Cln_OldJoz", e.Row.Index).Value Is Nothing Or DGV1("Cln_OldTwoAnbar", e.Row.Index).Value Is Nothing) Then
                    If Not PublicFunction.AreYouNativeKalaAnbarbatch(CLng(DGV1("Cln_Code", e.Row.Index).Value), CDbl(DGV1("Cln_OldKol", e.Row.Index).Value), CDbl(DGV1("Cln_OldJoz", e.Row.Index).Value), CLng(DGV1("Cln_OldTwoAnbar", e.Row.Index).Value), If((Not DGV1("Cln_Batch", e.Row.Index).Value Is DBNull.Value) And PublicFunction.PartNumber = 1L, DGV1("Cln_Batch", e.Row.Index).Value.ToString, ""), "", "") Then
                        If PublicFunction.MAnbar Then
                            If MessageBox.Show(lblmsgKalaMoreThanAnbarAskContinio.Text.Replace("<i>", e.Row.Index + 1), "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                                e.Cancel = True
                            End If
                        Else
                            MessageBox.Show(lblmsgKalaMoreThanAnbar.Text.Replace("<i>", e.Row.Index + 1), "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fe and Mon take digits only and get thousands separators once longer than three
    ''' characters (e.g. "12500" becomes "12,500"); count and b take a number with "/" as the
    ''' decimal separator, anything else becomes 0.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        Try
            If DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Fe").Index Or DGV1.CurrentCell.ColumnIndex = DGV1.Columns("Cln_Mon").Index Then
                SetMonText(txt_dgv)
            ElseIf DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_count").Index Or DGV1.CurrentCell.ColumnIndex = DGV1.Columns("cln_b").Index Then
                SetCountText(txt_dgv)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txt_dgv2_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv2.TextChanged
        Try
            If DGV2.CurrentCell.ColumnIndex = DGV2.Columns("Cln_Fe2").Index Or DGV2.CurrentCell.ColumnIndex = DGV2.Columns("Cln_Mon2").Index Then
                SetMonText(txt_dgv2)
            ElseIf DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_count2").Index Or DGV2.CurrentCell.ColumnIndex = DGV2.Columns("cln_b2").Index Then
                SetCountText(txt_dgv2)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
