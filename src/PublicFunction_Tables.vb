Imports System.Data.SqlClient
''' <summary>
''' Creates the per-user setting tables and the other small tables the forms read, when they do
''' not exist yet. The columns are those the forms select and insert.
''' </summary>
Partial Public Module PublicFunction
    Private Sub CreateTableIfMissing(ByVal TableName As String, ByVal Columns As String, ByVal Caller As String)
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("IF OBJECT_ID(N'dbo." & TableName & "', N'U') IS NULL CREATE TABLE [dbo].[" & TableName & "](" & Columns & ")", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", Caller)
        End Try
    End Sub

    Private Const FormSettingColumns As String = "[Id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY, [IdUser] bigint NOT NULL, [FrmName] nvarchar(200) NULL, [ObjType] nvarchar(100) NULL, [ObjName] nvarchar(200) NULL, [ObjValue] nvarchar(MAX) NULL"

    ''' <summary>Column and option choices of the goods lists, per user and form.</summary>
    Public Sub Creat_Table_KalaListSetting()
        CreateTableIfMissing("KalaListSetting", FormSettingColumns, "Creat_Table_KalaListSetting")
    End Sub

    ''' <summary>Column and option choices of the factor managers, per user and form.</summary>
    Public Sub Creat_Table_ManageFactorSetting()
        CreateTableIfMissing("ManageFactorSetting", FormSettingColumns, "Creat_Table_ManageFactorSetting")
    End Sub

    ''' <summary>Column and option choices of the cheque manager, per user and form.</summary>
    Public Sub Creat_Table_ManageChkSetting()
        CreateTableIfMissing("ManageChkSetting", FormSettingColumns, "Creat_Table_ManageChkSetting")
    End Sub

    ''' <summary>Price lists of the goods: [Value] holds the prices as JSON. Id is given by the form.</summary>
    Public Sub Creat_Table_DefineKalaPrice()
        CreateTableIfMissing("DefineKalaPrice", "[Id] bigint NOT NULL PRIMARY KEY, [IdKala] bigint NOT NULL, [Value] nvarchar(MAX) NULL", "Creat_Table_DefineKalaPrice")
    End Sub

    ''' <summary>SMS panels (Kavenegar, MeliPayamak): the credentials are stored encrypted.</summary>
    Public Sub Create_Table_DefineSMSPanel()
        CreateTableIfMissing("DefineSMSPanel", "[Id] bigint IDENTITY(1,1) NOT NULL PRIMARY KEY, [PanelType] int NOT NULL, [UserName] varbinary(MAX) NULL, [Password] varbinary(MAX) NULL, " &
                             "[Number1] varbinary(MAX) NULL, [Number2] varbinary(MAX) NULL, [SMSNumberLogin] varbinary(MAX) NULL, [SMSNumberFactor] varbinary(MAX) NULL, [Active] bit NULL, [AddressSite] nvarchar(MAX) NULL", "Create_Table_DefineSMSPanel")
    End Sub

    ''' <summary>The PanelType of the active SMS panel, or 0 when none is active.</summary>
    Public Function GetActiveSMSPanel() As Integer
        Try
            Dim o As Object = Scalar("SELECT TOP 1 PanelType FROM DefineSMSPanel WHERE isnull(Active,0)=1 ORDER BY Id DESC")
            Return If(o Is Nothing OrElse o Is DBNull.Value, 0, CInt(o))
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Module
