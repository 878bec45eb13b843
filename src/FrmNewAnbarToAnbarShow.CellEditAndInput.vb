Imports System.Data.SqlClient

Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As FrmNewAnbar2AnbarTow's CellEndEdit, for this grid's columns: cln_count holds KOL and
    ''' cln_b holds JOZ (see InsertRows). On a DK row an edited b sets the count to
    ''' JOZ × DK_KOL / DK_JOZ, and an edited count sets b back the other way. Example: DK_KOL 1,
    ''' DK_JOZ 12 and b 24 give count 2. The amount is then Fe × the row's quantity (b on DK rows,
    ''' the count otherwise), with no decimals. Errors are swallowed, as in the sibling.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        Try
            Dim r As Integer = e.RowIndex
            If Not (e.ColumnIndex = DGV1.Columns("cln_count").Index Or e.ColumnIndex = DGV1.Columns("cln_b").Index Or e.ColumnIndex = DGV1.Columns("Cln_Fe").Index) Then Exit Sub
            If DGV1("cln_name", r).Value Is Nothing OrElse DGV1("cln_name", r).Value Is DBNull.Value OrElse DGV1("cln_name", r).Value.ToString = "" Then Exit Sub
            Dim DK As Boolean = Not (DGV1("Cln_DK", r).Value Is Nothing OrElse DGV1("Cln_DK", r).Value Is DBNull.Value) AndAlso CBool(DGV1("Cln_DK", r).Value)
            If DK Then
                If e.ColumnIndex = DGV1.Columns("cln_b").Index Then
                    DGV1("cln_count", r).Value = Valid2CurrencyNumber(CDbl(DGV1("cln_b", r).Value.ToString.Replace("/", ".")) * CDbl(DGV1("Cln_KOL", r).Value) / CDbl(DGV1("Cln_JOZ", r).Value), 7).ToString.Replace(".", "/")
                ElseIf e.ColumnIndex = DGV1.Columns("cln_count").Index Then
                    DGV1("cln_b", r).Value = Valid2CurrencyNumber(CDbl(DGV1("cln_count", r).Value.ToString.Replace("/", ".")) * CDbl(DGV1("Cln_JOZ", r).Value) / CDbl(DGV1("Cln_KOL", r).Value), 7).ToString.Replace(".", "/")
                End If
            End If
            Dim Qty As Double = CDbl(DGV1(If(DK, "cln_b", "cln_count"), r).Value.ToString.Replace("/", "."))
            DGV1("Cln_Mon", r).Value = FormatNumber(CDbl(FormatNumber(DGV1("Cln_Fe", r).Value, -1)) * Qty, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As FrmNewAnbar2AnbarTow's txt_dgv_KeyPress outside the name column: count and b take
    ''' digits, backspace, tab and one "." written as "/"; b only on DK rows; count, b and Fe take
    ''' nothing on a row without a name.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
        Try
            Dim Col As Integer = DGV1.CurrentCell.ColumnIndex
            If Not (Col = DGV1.Columns("cln_count").Index Or Col = DGV1.Columns("cln_b").Index Or Col = DGV1.Columns("Cln_Fe").Index) Then Exit Sub
            If DGV1("cln_name", DGV1.CurrentRow.Index).Value Is Nothing OrElse DGV1("cln_name", DGV1.CurrentRow.Index).Value Is DBNull.Value OrElse DGV1("cln_name", DGV1.CurrentRow.Index).Value.ToString = "" Then
                e.Handled = True
                Exit Sub
            End If
            If Col = DGV1.Columns("Cln_Fe").Index Then Exit Sub
            If Col = DGV1.Columns("cln_b").Index AndAlso Not CBool(If(DGV1("Cln_DK", DGV1.CurrentRow.Index).Value Is DBNull.Value, False, DGV1("Cln_DK", DGV1.CurrentRow.Index).Value)) Then
                e.Handled = True
                Exit Sub
            End If
            If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
            If e.KeyChar = vbBack Then e.Handled = False
            If e.KeyChar = vbTab Then e.Handled = False
            If e.KeyChar = "." Then
                If InStr(txt_dgv.Text, "/") = 0 Then
                    e.Handled = False
                    e.KeyChar = "/"
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fe takes digits only and gets thousands separators once longer than three characters
    ''' (e.g. "12500" becomes "12,500"). Setting Text raises TextChanged again; the second call
    ''' finds the text already in form and changes nothing.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dgv.TextChanged
        Try
            If DGV1.CurrentCell.ColumnIndex <> DGV1.Columns("Cln_Fe").Index Then Exit Sub
            If txt_dgv.Text.Trim = "" Then Exit Sub
            If Not CheckDigitWithOutpoint(txt_dgv.Text.Replace(",", "")) Then
                txt_dgv.Text = 0
                txt_dgv.SelectAll()
                Exit Sub
            End If
            If txt_dgv.Text.Length > 3 Then
                Dim Mystr As String = Format(Val(txt_dgv.Text.Replace(",", "")), "###,###,###")
                If Mystr <> txt_dgv.Text Then
                    txt_dgv.Text = Mystr
                    txt_dgv.SelectionStart = txt_dgv.Text.Length
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
