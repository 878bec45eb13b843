''' <summary>
''' Batch and expiry of FrmFactor's rows, shown while ExpState or PartNumber is on for the kinds
''' whose row tables have the Batch, ShamsiExp and MiladiExp columns. For the kinds that take stock
''' out (back-buy, sell, consignment sell, damage) FrmkalaBatch picks them for the row's goods and
''' the invoice's warehouse; for the others they are typed in the grid.
''' </summary>
Partial Public Class FrmFactor

    Protected Function BatchOn() As Boolean
        Return (ExpState = 1 Or PartNumber = 1) AndAlso {0, 1, 2, 3, 4, 5, 6, 9}.Contains(Kind)
    End Function

    Private Function BatchOut() As Boolean
        Return BatchOn() AndAlso {1, 3, 5, 6}.Contains(Kind)
    End Function

    Private Sub CmbFac_BatchColumns(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFac.SelectedIndexChanged
        If Kind < 0 Then Exit Sub
        For Each C As DataGridViewColumn In {Cln_Batch, Cln_ShamsiExp, Cln_MiladiExp}
            C.Visible = BatchOn()
            C.ReadOnly = BatchOut()
        Next
    End Sub

    ''' <summary>Opens FrmkalaBatch for row i's goods; its pick (or, on a cancel, nothing) fills the row.</summary>
    Protected Sub PickBatch(ByVal i As Integer)
        If Not BatchOut() Then Exit Sub
        Using F As New FrmkalaBatch
            F.LIdkala.Text = CStr(DGV("Cln_IdKala", i).Value)
            F.LIdAnbar.Text = CStr(If(CmbAnbar.SelectedValue, 0))
            F.ShowDialog()
            DGV("Cln_Batch", i).Value = F.Batch_Select
            DGV("Cln_ShamsiExp", i).Value = F.ShamsiExp_Select
            DGV("Cln_MiladiExp", i).Value = F.MiladiExp_Select
        End Using
    End Sub

    Private Sub AddBatchValues(ByVal Cmd As SqlClient.SqlCommand, ByVal R As DataGridViewRow)
        For Each C As String In {"Batch", "ShamsiExp", "MiladiExp"}
            Cmd.Parameters.AddWithValue("@" & C, Convert.ToString(R.Cells("Cln_" & C).Value))
        Next
    End Sub

End Class
