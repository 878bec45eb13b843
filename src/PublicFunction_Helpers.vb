Imports System.Data.SqlClient
''' <summary>
''' Number checks, the server path, and the small look-ups the forms share.
''' </summary>
Partial Public Module PublicFunction
#Region "Numbers"
    ''' <summary>
    ''' True when Value is a number: a sign, thousands commas and a decimal separator are allowed,
    ''' either "." or the current culture's (LoginForm sets fa-IR, where it is "/").
    ''' </summary>
    Public Function CheckDigit(ByVal Value As Object) As Boolean
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return False
        Dim s As String = CStr(Value).Trim.Replace(",", "")
        If s = "" Then Return False
        Dim d As Decimal
        Return Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) OrElse
               Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d)
    End Function

    ''' <summary>True when Value is a whole number written with digits only.</summary>
    Public Function CheckDigitWithOutpoint(ByVal Value As Object) As Boolean
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return False
        Dim s As String = CStr(Value).Trim
        If s = "" Then Return False
        For Each c As Char In s
            If Not Char.IsDigit(c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Value rounded to Digits decimal places.</summary>
    Public Function Valid2CurrencyNumber(ByVal Value As Object, Optional ByVal Digits As Integer = 2) As Decimal
        If Value Is Nothing OrElse Value Is DBNull.Value OrElse CStr(Value).Trim = "" Then Return 0
        Return Math.Round(CDec(Value), Digits, MidpointRounding.AwayFromZero)
    End Function
#End Region

#Region "Queries"
    ''' <summary>
    ''' The parameter list "@P0,@P1,..." of an IN (...) filter: one parameter of Cmd per value, named
    ''' Prefix and its index.
    ''' </summary>
    Public Function InParams(ByVal Cmd As SqlCommand, ByVal Prefix As String, ByVal Values As IEnumerable) As String
        Dim Names As New List(Of String)
        For Each Value As Object In Values
            Names.Add(Prefix & Names.Count)
            Cmd.Parameters.AddWithValue(Names.Last, Value)
        Next
        Return String.Join(",", Names)
    End Function
#End Region

#Region "Server"
    ''' <summary>Connection string of database Period on Server, as LoginForm builds it.</summary>
    Public Function SetDataSource(ByVal Server As String, ByVal Period As String) As String
        Return "Data Source= " & Server & ";Initial Catalog=" & Period & ";MultipleActiveResultSets=true;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0"
    End Function

    ''' <summary>The server address saved in Provider.PTH next to the program (127.0.0.1 when none).</summary>
    Public Function GetPath() As String
        Try
            Dim f As String = My.Application.Info.DirectoryPath & "\Provider.PTH"
            If Not System.IO.File.Exists(f) Then Return "127.0.0.1"
            Dim s As String = System.IO.File.ReadAllText(f)
            s = s.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)(0).Split(";"c)(0).Trim
            Return If(s = "", "127.0.0.1", s)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>True when the saved server is this computer.</summary>
    Public Function AreYouServerExit() As Boolean
        Try
            Dim ServerName As String = GetPath()
            If String.IsNullOrEmpty(ServerName) Then Return False
            If UCase(ServerName) = "LOCALHOST" Or ServerName = "." Or ServerName = "127.0.0.1" Or UCase(ServerName) = UCase(Net.Dns.GetHostName()) Then Return True
            For Each ip As Net.IPAddress In Net.Dns.GetHostEntry(Net.Dns.GetHostName()).AddressList
                If ServerName = ip.ToString Then Return True
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Look-ups"
    ''' <summary>Runs a scalar query on DataSource with the given parameters.</summary>
    Private Function Scalar(ByVal Sql As String, ByVal ParamArray NameValues() As Object) As Object
        Using cn As New SqlConnection(DataSource)
            Using cmd As New SqlCommand(Sql, cn)
                For i As Integer = 0 To NameValues.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(NameValues(i)), If(NameValues(i + 1), DBNull.Value))
                Next
                cn.Open()
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The account code set for item Index of document type TypeId (tbl_DefaultReference.NewRef),
    ''' or 0 when none is set; the callers then use their built-in code.
    ''' </summary>
    Public Function GetDefaultRefrence(ByVal TypeId As Integer, ByVal Index As Integer) As Long
        Try
            Dim o As Object = Scalar("SELECT TOP 1 NewRef FROM tbl_DefaultReference WHERE typeId=@typeId AND [_Index]=@Index", "@typeId", TypeId, "@Index", Index)
            If o Is Nothing OrElse o Is DBNull.Value Then Return 0
            Return CLng(o)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Number of rows of Table for the user; 0 means the user is not limited by it.</summary>
    Private Function CountUserRows(ByVal Table As String, ByVal IdUser As Long) As Integer
        Try
            Return CInt(Scalar("SELECT COUNT(*) FROM " & Table & " WHERE IdUser=@IdUser", "@IdUser", IdUser))
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>Visitors the user is limited to (Define_UserRVisitor).</summary>
    Public Function HascountUserRVisitor(ByVal IdUser As Long) As Integer
        Return CountUserRows("Define_UserRVisitor", IdUser)
    End Function
    ''' <summary>Cities the user is limited to (Define_UserRCity).</summary>
    Public Function HascountUserRCity(ByVal IdUser As Long) As Integer
        Return CountUserRows("Define_UserRCity", IdUser)
    End Function
    ''' <summary>People groups the user is limited to (Define_UserRP).</summary>
    Public Function HascountUserRP(ByVal IdUser As Long) As Integer
        Return CountUserRows("Define_UserRP", IdUser)
    End Function
    ''' <summary>People groups denied to the user (Define_UserRNotGroupP).</summary>
    Public Function HascountUserRNotGroupP(ByVal IdUser As Long) As Integer
        Return CountUserRows("Define_UserRNotGroupP", IdUser)
    End Function
    ''' <summary>Goods baskets the user is limited to (Define_UserRSabad).</summary>
    Public Function HascountUserRSabad(ByVal IdUser As Long) As Integer
        Return CountUserRows("Define_UserRSabad", IdUser)
    End Function

    ''' <summary>Name of the card reader IdPos (DefineDevicePosRBank), or "" when there is none.</summary>
    Public Function GepDevicePosname(ByVal IdPos As Object) As String
        Try
            If IdPos Is Nothing OrElse IdPos Is DBNull.Value Then Return ""
            Dim o As Object = Scalar("SELECT TOP 1 NamePos FROM DefineDevicePosRBank WHERE id=@id", "@id", IdPos)
            Return If(o Is Nothing OrElse o Is DBNull.Value, "", CStr(o))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>Number of document articles that use the floating code Code (ItemSanadDouble).</summary>
    Public Function CheckUsedThisFloatingCoding(ByVal Code As Long) As Long
        Try
            Return CLng(Scalar("SELECT COUNT(*) FROM ItemSanadDouble WHERE FloatTafsilRef=@Code OR FloatMoeinRef=@Code", "@Code", Code))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "CheckUsedThisFloatingCoding")
            Return -1
        End Try
    End Function

    ''' <summary>Saves the user's custom-report choices in SettingProgram.</summary>
    Public Sub UpdateCustomReportParams(ByVal UseCustom As Boolean, ByVal ShowSelector As Boolean)
        Try
            Using cn As New SqlConnection(DataSource)
                Using cmd As New SqlCommand("UPDATE SettingProgram SET UseCustomReport=@UseCustomReport, ShowCustomReportSelector=@ShowCustomReportSelector WHERE IdUser=@IdUser", cn)
                    cmd.Parameters.AddWithValue("@UseCustomReport", UseCustom)
                    cmd.Parameters.AddWithValue("@ShowCustomReportSelector", ShowSelector)
                    cmd.Parameters.AddWithValue("@IdUser", Id_User)
                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            UseCustomReport = UseCustom
            ShowCustomReportSelector = ShowSelector
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "UpdateCustomReportParams")
        End Try
    End Sub

    ''' <summary>True when the period database is listed in Manage_Cyvovo.CyvovoOrderDbList (an order-app database).</summary>
    Public Function GetCyvovoOrderForDb() As Boolean
        Try
            Using cn As New SqlConnection(ManageCyvovoConectionBank.ConnectionString)
                Using cmd As New SqlCommand("IF OBJECT_ID(N'dbo.CyvovoOrderDbList', N'U') IS NULL SELECT 0 ELSE SELECT COUNT(*) FROM CyvovoOrderDbList WHERE DBName=@DBName", cn)
                    cmd.Parameters.AddWithValue("@DBName", ConectionBank.Database.Trim)
                    cn.Open()
                    Return CInt(cmd.ExecuteScalar()) > 0
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
End Module
