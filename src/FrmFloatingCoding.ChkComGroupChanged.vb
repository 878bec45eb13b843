Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While centres are ticked, DGVDetailRelation shows the moeins already related to them; with
    ''' none ticked it goes back to the centre selected in DGVRelation (FilterDetailRelation).
    ''' </summary>
    Private Sub ChkComGroup_CheckedValuesChanged(sender As Object, e As EventArgs) Handles ChkComGroup.CheckedValuesChanged
        Try
            If Not TypeOf DGVDetailRelation.DataSource Is DataTable Then Exit Sub
            If ChkComGroup.CheckedValues Is Nothing Then
                If DGVRelation.CurrentRow IsNot Nothing Then FilterDetailRelation(DGVRelation.CurrentRow.Index) Else CType(DGVDetailRelation.DataSource, DataTable).DefaultView.RowFilter = ""
                Exit Sub
            End If
            Dim StrCenters As String = ""
            For Each Code As Object In ChkComGroup.CheckedValues
                StrCenters &= IIf(StrCenters = "", "", ",") & "'" & Code.ToString.Replace("'", "''") & "'"
            Next
            CType(DGVDetailRelation.DataSource, DataTable).DefaultView.RowFilter = "CenterCode in (" & StrCenters & ")"
        Catch ex As Exception

        End Try
    End Sub
End Class
