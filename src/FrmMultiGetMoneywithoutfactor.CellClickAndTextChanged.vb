Imports System.Data.SqlClient
Partial Public Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        ' CalculateRow and the closing code work on RowNumber, so it follows the clicked row.
        If e.RowIndex >= 0 Then RowNumber = e.RowIndex
    End Sub

    ''' <summary>
    ''' Amount columns take digits only and show thousands separators while LEdit is "0", as
    ''' CalculateRow shows the sum.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        Try
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonCash").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonDiscount").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonHavaleh").Index Then
                If txt_dgv.Text.Trim = "" Then Exit Sub
                If Not PublicFunction.CheckDigit(txt_dgv.Text.Replace(",", "")) Then
                    txt_dgv.Text = 0
                    Exit Sub
                End If
                If CDbl(txt_dgv.Text.Replace(",", "")) < 0 Then txt_dgv.Text = 0
                If LEdit.Text = "0" And txt_dgv.Text.Length > 3 Then
                    SendKeys.Send("{end}")
                    txt_dgv.Text = Format(Val(txt_dgv.Text.Replace(",", "")), "###,###,###")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
