''' <summary>
''' روابط کالا (status strip) shows FrmShowKalaRelation for the item in the profile: the tables that
''' hold rows of it, by the foreign keys on Define_Kala.
''' </summary>
Partial Public Class FrmProfileKala
    Private Sub TSBtnRelation_Click(sender As Object, e As EventArgs) Handles TSBtnRelation.Click
        Try
            If TxtKalaId.Text.Trim = "" Then Exit Sub
            Using Frm As New FrmShowKalaRelation
                Frm.Dt = FrmShowPeopleRelation.RelationRows("Define_Kala", CLng(TxtKalaId.Text.Trim))
                Frm.kalaId = TxtKalaId.Text.Trim
                Frm.KalaName = TxtKalaName.Text
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmProfileKala", "TSBtnRelation_Click")
        End Try
    End Sub
End Class
