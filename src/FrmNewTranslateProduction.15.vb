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

    ''' <summary>
    ''' Assigning Text raises TextChanged again; the second call finds the text already in
    ''' form and changes nothing.
    ''' </summary>
    Private Sub SetMonText(ByVal Txt As TextBox)
        If Txt.Text.Trim = "" Then Exit Sub
        If Not PublicFunction.CheckDigitWithOutpoint(Txt.Text.Replace(",", "")) Then
            Txt.Text = 0
            Txt.SelectAll()
            Exit Sub
        End If
        If Txt.Text.Length > 3 Then
            Dim Mystr As String = Format(Val(Txt.Text.Replace(",", "")), "###,###,###")
            If Mystr <> Txt.Text Then
                Txt.Text = Mystr
                Txt.SelectionStart = Txt.Text.Length
            End If
        End If
    End Sub

    Private Sub SetCountText(ByVal Txt As TextBox)
        If Txt.Text.Trim = "" Then Exit Sub
        If Not PublicFunction.CheckDigit(Txt.Text.Replace("/", ".")) OrElse Txt.Text.Contains(",") OrElse Txt.Text.Contains("-") Then
            Txt.Text = 0
            Txt.SelectAll()
        End If
    End Sub
End Class
