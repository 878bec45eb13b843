Imports System.Data.SqlClient

''' <summary>
''' روابط shows FrmShowPeopleRelation for the current account: every table whose foreign key points
''' at Define_People and holds rows of this account, with the row count and the key column (which
''' that form needs to delete the rows of the tables it allows).
''' </summary>
Partial Public Class DefinePeople
    Private Sub BtnRelation_Click(sender As Object, e As EventArgs) Handles BtnRelation.Click
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            Dim Rw As DataRowView = CType(DGV.CurrentRow.DataBoundItem, DataRowView)
            If Rw Is Nothing Then Exit Sub
            Using Frm As New FrmShowPeopleRelation
                Frm.Dt = RelationRows("Define_People", CLng(Rw("Id")))
                Frm.PeopleId = Rw("Id").ToString
                Frm.PeopleName = If(IsDBNull(Rw("Nam")), "", Rw("Nam").ToString)
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "BtnRelation_Click")
        End Try
    End Sub

    ''' <summary>TableName, RowCount and FKColumnName of each foreign key on TableName that has rows for Id.</summary>
    Private Function RelationRows(ByVal TableName As String, ByVal Id As Long) As DataTable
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
