Partial Public Class FrmNewAnbarToAnbarShow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As the production forms' grids (FrmNewTranslateProduction, FrmNewFormulProduction): leaving
    ''' a row selects its name cell, unless the first column is current, as UserDeletedRow does.
    ''' </summary>
    Private Sub DGV1_RowLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.RowLeave
        Try
            If DGV1.CurrentCell.ColumnIndex > 0 Then
                DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
