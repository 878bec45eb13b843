' Hooks DataTable1's column-changing event with an empty handler, so proposed values go through
' unchanged.
Partial Class DataSetMojodyMoney
    Partial Class DataTable1DataTable

        Private Sub DataTable1DataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

        End Sub

    End Class
End Class
