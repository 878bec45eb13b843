Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ChkBuy covers the buy and buy-return grids and ChkSel the sale and sale-return grids: the
    ''' exports read a kind's grids only while its box is ticked, so those grids can be ticked
    ''' only then.
    ''' </summary>
    Private Sub ChkBuy_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBuy.CheckedChanged
        DGVBuy.Enabled = ChkBuy.Checked
        DGVBackBuy.Enabled = ChkBuy.Checked
    End Sub

    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        DGVSel.Enabled = ChkSel.Checked
        DGVBackSel.Enabled = ChkSel.Checked
    End Sub
End Class
