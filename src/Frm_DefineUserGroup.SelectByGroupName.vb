Imports System.Data.SqlClient
Partial Class Frm_DefineUserGroup
    ''' <summary>The UserGroupId of the preset group named GroupName (0 when there is none).</summary>
    Private Function select_Group_ID_by_Group_Name(ByVal GroupName As String) As Long
        ' Any failure, from opening the connection to running the query, is reported through
        ' GetError and becomes 0, so a caller sees the same result for "no group with that name"
        ' and for a database error.
        Try
            Using Cn As New SqlConnection(DataSource)
                ' When several groups share the name, TOP 1 with ORDER BY UserGroupId picks the
                ' lowest id; the permission query below picks its group the same way, so both
                ' methods agree on which group a duplicated name means.
                Using cm As New SqlCommand("SELECT TOP 1 UserGroupId FROM Define_UserGroup WHERE GroupName=@GroupName ORDER BY UserGroupId", Cn)
                    cm.Parameters.AddWithValue("@GroupName", GroupName)
                    Cn.Open()
                    Dim Id As Object = cm.ExecuteScalar
                    ' ExecuteScalar returns Nothing when no row matches, and a NULL column comes
                    ' back as DBNull; both map to 0.
                    If Id Is Nothing OrElse Id Is DBNull.Value Then Return 0
                    Return CLng(Id)
                End Using
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineUserGroup", "select_Group_ID_by_Group_Name")
            Return 0
        End Try
    End Function

    ''' <summary>The PermissionIds (UserGroupPermissionR) of the preset group named GroupName.</summary>
    Private Function select_Permissiones_ID_by_Group_Name(ByVal GroupName As String) As List(Of String)
        ' The list is created before the Try, so on an error the caller still gets a list rather
        ' than Nothing.
        Dim list As New List(Of String)
        Try
            Dim dt As New DataTable
            Using Cn As New SqlConnection(DataSource)
                ' If no group has the name, the subquery yields NULL, the equality matches no rows
                ' and the returned list is empty.
                Using cm As New SqlCommand("SELECT PermissionId FROM UserGroupPermissionR WHERE UserGroupId=(SELECT TOP 1 UserGroupId FROM Define_UserGroup WHERE GroupName=@GroupName ORDER BY UserGroupId)", Cn)
                    cm.Parameters.AddWithValue("@GroupName", GroupName)
                    Cn.Open()
                    ' DataTable.Load reads every row before the Using blocks dispose the
                    ' connection.
                    dt.Load(cm.ExecuteReader)
                End Using
            End Using
            For Each drw As DataRow In dt.Rows
                list.Add(drw("PermissionId").ToString)
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineUserGroup", "select_Permissiones_ID_by_Group_Name")
        End Try
        Return list
    End Function
End Class
