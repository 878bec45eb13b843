' Adds a ColumnChanging handler to the typed dataset's DataTable1 table that singles out edits to
' the Remain column.
Partial Public Class DataSetMojodyKala
    Partial Public Class DataTable1DataTable

        ''' <summary>
        ''' Runs for every column edit in this table, before the proposed value is stored in the
        ''' row.
        ''' </summary>
        Private Sub DataTable1DataTable_ColumnChanging(sender As Object, e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.RemainColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
