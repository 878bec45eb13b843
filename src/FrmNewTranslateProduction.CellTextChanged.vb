Imports System.Data.SqlClient
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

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
