Imports System.Data.SqlClient
''' <summary>
''' Reads and writes the stored custom report layouts (tblCustomReportList) for CustomReportData.
''' GroupId holds the chosen customer groups (Define_Group_P.Id) as "7,4"; an empty GroupId serves every group.
''' </summary>
Public Class ReportDataList

    ''' <summary>
    ''' The new ID comes from SCOPE_IDENTITY in the same batch. Marking the layout as default runs
    ''' afterwards as a separate command on its own connection.
    ''' </summary>
    Public Shared Function Insert(ByVal ReportType As CustomReportType, ByVal IsDefault As Boolean, ByVal Desc As String, ByVal ReportData() As Byte, ByVal GroupId As String) As Integer
        Using Cn As New SqlConnection(DataSource)
            Using Cmd As New SqlCommand("INSERT INTO tblCustomReportList (ReportType,IsDefault,ReportData,[Desc],LastModifiedDate,GroupId) VALUES (@ReportType,@IsDefault,@ReportData,@Desc,GETDATE(),@GroupId) SELECT CAST(SCOPE_IDENTITY() AS INT)", Cn)
                Cmd.Parameters.AddWithValue("@ReportType", CInt(ReportType))
                Cmd.Parameters.AddWithValue("@IsDefault", IsDefault)
                ' A size of -1 declares varbinary(max), so a layout of any length is sent whole.
                Cmd.Parameters.Add("@ReportData", SqlDbType.VarBinary, -1).Value = ReportData
                ' A Desc or GroupId of Nothing is stored as an empty string, and an empty GroupId
                ' serves every group.
                Cmd.Parameters.AddWithValue("@Desc", If(Desc, ""))
                Cmd.Parameters.AddWithValue("@GroupId", If(GroupId, ""))
                Cn.Open()
                Dim ID As Integer = Convert.ToInt32(Cmd.ExecuteScalar())
                Cn.Close()
                If IsDefault Then ChangeDefault(ID, ReportType, True)
                Return ID
            End Using
        End Using
    End Function

    ''' <summary>
    ''' This overload also replaces the stored layout bytes. The overload below keeps them
    ''' unchanged. Both hand their command to Update for the shared parameters.
    ''' </summary>
    Public Shared Function UpdateReportData(ByVal ID As Integer, ByVal ReportType As CustomReportType, ByVal IsDefault As Boolean, ByVal ReportData() As Byte, ByVal Desc As String, ByVal GroupId As String) As Integer
        Using Cmd As New SqlCommand("UPDATE tblCustomReportList SET ReportType=@ReportType,IsDefault=@IsDefault,ReportData=@ReportData,[Desc]=@Desc,LastModifiedDate=GETDATE(),GroupId=@GroupId WHERE ID=@ID")
            Cmd.Parameters.Add("@ReportData", SqlDbType.VarBinary, -1).Value = ReportData
            Return Update(Cmd, ID, ReportType, IsDefault, Desc, GroupId)
        End Using
    End Function

    Public Shared Function UpdateReportData(ByVal ID As Integer, ByVal ReportType As CustomReportType, ByVal IsDefault As Boolean, ByVal Desc As String, ByVal GroupId As String) As Integer
        Using Cmd As New SqlCommand("UPDATE tblCustomReportList SET ReportType=@ReportType,IsDefault=@IsDefault,[Desc]=@Desc,LastModifiedDate=GETDATE(),GroupId=@GroupId WHERE ID=@ID")
            Return Update(Cmd, ID, ReportType, IsDefault, Desc, GroupId)
        End Using
    End Function

    ''' <summary>
    ''' Update binds the caller's command to a new connection and adds the shared parameters. It
    ''' returns the number of rows changed, which is 0 when no layout has that ID.
    ''' </summary>
    Private Shared Function Update(ByVal Cmd As SqlCommand, ByVal ID As Integer, ByVal ReportType As CustomReportType, ByVal IsDefault As Boolean, ByVal Desc As String, ByVal GroupId As String) As Integer
        Using Cn As New SqlConnection(DataSource)
            Cmd.Connection = Cn
            Cmd.Parameters.AddWithValue("@ID", ID)
            Cmd.Parameters.AddWithValue("@ReportType", CInt(ReportType))
            Cmd.Parameters.AddWithValue("@IsDefault", IsDefault)
            Cmd.Parameters.AddWithValue("@Desc", If(Desc, ""))
            Cmd.Parameters.AddWithValue("@GroupId", If(GroupId, ""))
            Cn.Open()
            Dim Count As Integer = Cmd.ExecuteNonQuery()
            Cn.Close()
            ' Marking a layout as default here clears the flag on the other layouts of the same
            ' type.
            If IsDefault Then ChangeDefault(ID, ReportType, True)
            Return Count
        End Using
    End Function

    ''' <summary>
    ''' Deleting the default layout leaves its type with no default.
    ''' </summary>
    Public Shared Sub Delete(ByVal ID As Integer)
        Using Cn As New SqlConnection(DataSource)
            Using Cmd As New SqlCommand("DELETE FROM tblCustomReportList WHERE ID=@ID", Cn)
                Cmd.Parameters.AddWithValue("@ID", ID)
                Cn.Open()
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Sets the default flag of one layout; a new default clears the flag of the other layouts of its type.</summary>
    Public Shared Sub ChangeDefault(ByVal ID As Integer, ByVal ReportType As CustomReportType, ByVal IsDefault As Boolean)
        Using Cn As New SqlConnection(DataSource)
            ' With IsDefault 1, the first UPDATE clears the other layouts of the type. For
            ' example, if layout 5 of type 2 is the default, ChangeDefault(3, 2, True) sets 5 to 0
            ' and 3 to 1. With IsDefault 0, only this row is cleared.
            Using Cmd As New SqlCommand("IF @IsDefault=1 UPDATE tblCustomReportList SET IsDefault=0 WHERE ReportType=@ReportType AND ID<>@ID UPDATE tblCustomReportList SET IsDefault=@IsDefault WHERE ID=@ID", Cn)
                Cmd.Parameters.AddWithValue("@ID", ID)
                Cmd.Parameters.AddWithValue("@ReportType", CInt(ReportType))
                Cmd.Parameters.AddWithValue("@IsDefault", IsDefault)
                Cn.Open()
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Shared Function GetReportData(ByVal ID As Integer) As Byte()
        Using Cn As New SqlConnection(DataSource)
            Using Cmd As New SqlCommand("SELECT ReportData FROM tblCustomReportList WHERE ID=@ID", Cn)
                Cmd.Parameters.AddWithValue("@ID", ID)
                Cn.Open()
                ' When no row has that ID, ExecuteScalar returns Nothing and so does this
                ' function.
                Return CType(Cmd.ExecuteScalar(), Byte())
            End Using
        End Using
    End Function

    Public Shared Function GetList() As DataTable
        Dim Dt As New DataTable
        ' Rows come back grouped by type, and by ID within each type.
        Using Da As New SqlDataAdapter("SELECT ID,ReportType,IsDefault,[Desc],LastModifiedDate,GroupId FROM tblCustomReportList ORDER BY ReportType,ID", DataSource)
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    ''' <summary>The layouts of one type that serve the group GroupId (or every group).</summary>
    Public Shared Function GetListByReportType(ByVal ReportType As Integer, ByVal GroupId As String) As DataTable
        Dim Dt As New DataTable
        ' Wrapping both values in commas matches whole ids only: GroupId "7,14" becomes ",7,14,",
        ' which matches ",14," but not ",4,". Rows with an empty GroupId are always included, and
        ' an empty @GroupId matches only those rows.
        Using Da As New SqlDataAdapter("SELECT ID,ReportType,IsDefault,[Desc],LastModifiedDate,GroupId FROM tblCustomReportList WHERE ReportType=@ReportType AND (ISNULL(GroupId,'')='' OR ','+GroupId+',' LIKE '%,'+@GroupId+',%') ORDER BY ID", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@ReportType", ReportType)
            Da.SelectCommand.Parameters.AddWithValue("@GroupId", If(GroupId, ""))
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

End Class
