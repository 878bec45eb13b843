Partial Public Class FrmAdd_EditeBimehManagement

    ''' <summary>
    ''' Backspace in a cell editor sets VbackState, so txt_dgv_KeyPress swallows it instead of
    ''' opening the personnel picker; any other key clears it.
    ''' </summary>
    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown
        VbackState = (e.KeyCode = Keys.Back)
    End Sub

    ''' <summary>
    ''' As in ListMaliat: amount and day cells keep a number of 0 or more, text that is not a number
    ''' becomes 0; the three percent cells are also held at 100 at most.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_dgv.TextChanged
        Try
            Dim Col As String = DGV.Columns(DGV.CurrentCell.ColumnIndex).Name
            If Col = "Cln_Total_Day" Or Col = "Cln_salaryDay" Or Col = "Cln_BenefitMonth" Or Col = "Cln_BenefitNotIncluded" Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then
                    txt_dgv.Text = 0
                End If
            ElseIf Col = "Cln_DarsadP" Or Col = "Cln_DarsadO" Or Col = "Cln_DarsadIn" Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) > 100 Then
                    txt_dgv.Text = 100
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
