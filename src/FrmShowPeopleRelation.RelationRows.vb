Imports System.Data.SqlClient

''' <summary>
''' The rows Dt needs, read from the database's foreign keys: one per table that points at TableName
''' and holds rows of Id, with the row count and the key column (used by the delete column).
''' FrmShowKalaRelation takes the same rows for Define_Kala.
''' </summary>
Partial Public Class FrmShowPeopleRelation
    ''' <summary>TableName, RowCount and FKColumnName of each foreign key on TableName that has rows for Id.</summary>
    Public Shared Function RelationRows(ByVal TableName As String, ByVal Id As Long) As DataTable
        Dim Fks As New DataTable
        Using Da As New SqlDataAdapter("SELECT OBJECT_NAME(parent_object_id) AS TableName ,COL_NAME(parent_object_id ,parent_column_id) AS FKColumnName FROM sys.foreign_key_columns WHERE referenced_object_id = OBJECT_ID(@TableName)", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@TableName", TableName)
            Da.Fill(Fks)
        End Using
        Dim Result As New DataTable
        Result.Columns.Add("TableName", GetType(String))
        Result.Columns.Add("RowCount", GetType(Long))
        Result.Columns.Add("FKColumnName", GetType(String))
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        For Each R As DataRow In Fks.Rows
            Using Cmd As New SqlCommand("SELECT COUNT(*) FROM [" & R("TableName").ToString.Replace("]", "]]") & "] WHERE [" & R("FKColumnName").ToString.Replace("]", "]]") & "]=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", Id)
                Dim Count As Long = CLng(Cmd.ExecuteScalar())
                If Count > 0 Then Result.Rows.Add(R("TableName"), Count, R("FKColumnName"))
            End Using
        Next
        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Return Result
    End Function
End Class
