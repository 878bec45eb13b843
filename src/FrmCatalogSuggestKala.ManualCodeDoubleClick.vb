''' <summary>
''' A double-click on a suggested item opens FrmCatalogManualCode for its catalog relation
''' (CatalogKalaCategoryR.Id in ClnId), where the relation's manual code is set.
''' </summary>
Partial Public Class FrmCatalogSuggestKala
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Try
            If e.RowIndex < 0 OrElse DGV.CurrentRow Is Nothing Then Exit Sub
            Using Frm As New FrmCatalogManualCode
                Frm.Id = CLng(DGV.CurrentRow.Cells("ClnId").Value)
                Frm.TxtKalaId.Text = DGV.CurrentRow.Cells("ClnIdKala").Value.ToString
                Frm.TxtKalaName.Text = DGV.CurrentRow.Cells("ClnNameKala").Value.ToString
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "DGV_CellDoubleClick")
        End Try
    End Sub
End Class
