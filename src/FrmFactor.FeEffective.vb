''' <summary>
''' The effective cost of a sale row: on the sale kinds (فروش, فروش امانی) F9 in the grid opens
''' FrmFeEffective for the current row, as FrmNewAnbarHandling's F9 opens its cost lots, with the
''' row's goods, count and batch and the invoice's customer, id (none while new), warehouse and date.
''' The cost picked there (its EndCost, 0 on a cancel) becomes the row's price, and the row and the
''' totals are worked out again as after a typed price.
''' </summary>
Partial Public Class FrmFactor

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV.KeyDown
        Try
            If e.KeyCode <> Keys.F9 OrElse Not {3, 5}.Contains(Kind) OrElse DGV.CurrentRow Is Nothing Then Exit Sub
            e.Handled = True
            If DoNotShowFeBuy = True Then
                MessageBox.Show("امکان مشاهده فی خرید برای کاربری شما وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim i As Integer = DGV.CurrentRow.Index
            Using F As New FrmFeEffective
                F.LKala.Text = CStr(DGV("Cln_NamKala", i).Value)
                F.LIdKala.Text = CStr(DGV("Cln_IdKala", i).Value)
                F.LIdPeople.Text = CStr(CLng(Val(TxtIdPeople.Text)))
                F.LIdFactor.Text = If(Val(LEdit.Text) > 0, LEdit.Text, "")
                F.LIdAnbar.Text = CStr(If(CmbAnbar.SelectedValue, 0))
                F.kol = Val(DGV("Cln_KolCount", i).Value)
                F.Joz = Val(DGV("Cln_JozCount", i).Value)
                F.Batch = Convert.ToString(DGV("Cln_Batch", i).Value)
                F.Dat = TxtDate.Text
                F.ShowDialog()
                If F.EndCost > 0 Then
                    DGV("Cln_Fe", i).Value = F.EndCost
                    CalcRow(i) : CalcSum()
                End If
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "DGV_KeyDown")
        End Try
    End Sub

End Class
