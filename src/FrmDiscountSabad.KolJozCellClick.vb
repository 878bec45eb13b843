Partial Public Class FrmDiscountSabad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The counts of a row are in whole units (Kol) or in partial units (Joz), never both, as the
    ''' pickers set them: a click on either box chooses it and clears the other. Joz is only for an
    ''' item with a partial unit (Cln_Dk), as for the Joz award in txt_dgv_TextChanged.
    ''' </summary>
    Private Sub DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellContentClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex <> DGV.Columns("Cln_KolCount").Index And e.ColumnIndex <> DGV.Columns("Cln_JozCount").Index Then Exit Sub
            DGV.EndEdit()
            Dim Dk As Object = DGV("Cln_Dk", e.RowIndex).Value
            Dim Joz As Boolean = e.ColumnIndex = DGV.Columns("Cln_JozCount").Index AndAlso Dk IsNot Nothing AndAlso Dk IsNot DBNull.Value AndAlso CBool(Dk)
            DGV("Cln_KolCount", e.RowIndex).Value = Not Joz
            DGV("Cln_JozCount", e.RowIndex).Value = Joz
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDiscountSabad", "DGV_CellContentClick")
        End Try
    End Sub
End Class
