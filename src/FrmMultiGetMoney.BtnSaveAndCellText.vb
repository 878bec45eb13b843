Imports System.Data.SqlClient
Partial Public Class FrmMultiGetMoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edited receipts row by row through Editpay (LEdit "1"), or the new ones through
    ''' SaveNewPay; the form closes once every row is saved.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            DGV.EndEdit()
            If DGV.RowCount <= 0 Then Exit Sub
            Me.Enabled = False
            If LEdit.Text = "1" Then
                For i As Integer = 0 To DGV.RowCount - 1
                    If Editpay(i) = False Then Exit Sub
                Next
            ElseIf SaveNewPay() = False Then
                Me.Enabled = True
                Exit Sub
            End If
            LOk.Text = "1"
            ExitForm = False
            Me.Enabled = True
            Me.Close()
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMultiGetMoney", "BtnSave_Click")
        End Try
    End Sub

    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        ' CalculateRow and the closing code work on RowNumber, so it follows the clicked row.
        If e.RowIndex >= 0 Then RowNumber = e.RowIndex
    End Sub

    ''' <summary>
    ''' Amount columns take digits only and show thousands separators while LEdit is "0", as the
    ''' transfer amount does; the discount percent stays between 0 and 100.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        Try
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonCash").Index Or DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_MonDiscount").Index Then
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
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DarsadDiscount").Index Then
                If txt_dgv.Text.Trim = "" Then Exit Sub
                If Not PublicFunction.CheckDigit(txt_dgv.Text) Then txt_dgv.Text = 0
                If CDbl(txt_dgv.Text) < 0 Then txt_dgv.Text = 0
                If CDbl(txt_dgv.Text) > 100 Then txt_dgv.Text = 100
                ' The percent is of the net sale, as the automatic discount computes it.
                DGV.Item("Cln_MonDiscount", DGV.CurrentRow.Index).Value = Math.Round(CDbl(txt_dgv.Text) * CDbl(DGV.Item("Cln_SellKhales", DGV.CurrentRow.Index).Value) / 100, 2)
                RowNumber = DGV.CurrentRow.Index
                CalculateRow()
                GetLabelMon()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
