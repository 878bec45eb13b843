''' <summary>
''' روابط shows FrmShowPeopleRelation for the current account: every table whose foreign key points
''' at Define_People and holds rows of this account (FrmShowPeopleRelation.RelationRows).
''' </summary>
Partial Public Class DefinePeople
    Private Sub BtnRelation_Click(sender As Object, e As EventArgs) Handles BtnRelation.Click
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            Dim Rw As DataRowView = CType(DGV.CurrentRow.DataBoundItem, DataRowView)
            If Rw Is Nothing Then Exit Sub
            Using Frm As New FrmShowPeopleRelation
                Frm.Dt = FrmShowPeopleRelation.RelationRows("Define_People", CLng(Rw("Id")))
                Frm.PeopleId = Rw("Id").ToString
                Frm.PeopleName = If(IsDBNull(Rw("Nam")), "", Rw("Nam").ToString)
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "BtnRelation_Click")
        End Try
    End Sub
End Class
