' Applies numbered SQL scripts embedded as assembly resources to the database behind ConectionBank
' and records progress in two tables. GetScripts finds and orders the scripts. RunUpdatesAsync
' makes sure DB_Version and DB_UpdateLog exist, reads the highest applied version, then runs each
' newer script and stores its version plus a SUCCESS or FAILED log row. After the loop it checks
' free space on the drive that holds the database's data file and adds or removes ScriptVersion -1
' warning rows. Each database helper except ExecuteScriptAsync opens the shared connection if
' needed and closes it in a Finally; ExecuteScriptAsync leaves it open for the next insert to
' close.
Imports System.Data.SqlClient
Imports System.IO

Public Class UpdateEngine

    ''' <summary>
    ''' Only resources named "CYVOVO.00&lt;version&gt;_&lt;sub&gt;.sql" count. Names whose version
    ''' does not parse, or parses to 0, are dropped.
    ''' </summary>
    Public Function GetScripts() As List(Of UpdateScript)

        Dim scripts As New List(Of UpdateScript)
        Dim asm = System.Reflection.Assembly.GetExecutingAssembly()

        For Each res In asm.GetManifestResourceNames().Where(Function(x) x.Contains(".sql"))

            If res.StartsWith("CYVOVO.00") AndAlso res.EndsWith(".sql") Then

                ' The second-to-last dot segment is the file name. "CYVOVO.002_1.sql" gives
                ' "002_1", so version 2 and sub-version 1.
                Dim name = res.Split("."c)(res.Split("."c).Length - 2)
                Dim parts = name.Split("_"c)
                ' Both start at 0, and a failed TryParse also yields 0. A name with no
                ' sub-version, such as "CYVOVO.003.sql", becomes version 3, sub-version 0.
                Dim version = 0
                Dim sub_version = 0

                If parts.Length >= 1 Then
                    Integer.TryParse(parts(0), version)
                End If

                If parts.Length >= 2 Then
                    Integer.TryParse(parts(1), sub_version)
                End If

                If version > 0 Then
                    scripts.Add(New UpdateScript With {.Version = version, .SubVersion = sub_version, .FileName = res})
                End If

            End If

        Next

        ' Only Version is the sort key. OrderBy is stable, so scripts that share a version, such
        ' as 2_1 and 2_2, keep the order in which the manifest lists them.
        Return scripts.OrderBy(Function(x) x.Version).ToList()

    End Function
    ''' <summary>
    ''' With RunAll set, the current-version test is ignored and every discovered script runs again,
    ''' still subject to the version 2 filters below.
    ''' </summary>
    Public Async Function RunUpdatesAsync(Optional RunAll As Boolean = False) As Task

        Try

            Await Craete_VersionTable_And_LogTableAsync()
            ' The version is read once before the loop, so scripts applied during this run do not
            ' change the skip test. With current version 1 and scripts 2_1, 2_2 and 3, all three
            ' run and the versions 2, 2 and 3 are stored.
            Dim current_version = Await GetCurrentVersionAsync()
            Dim scripts = GetScripts()

            For Each script In scripts

                If script.Version <= current_version AndAlso Not RunAll Then Continue For

                ' The two version 2 scripts are chosen by ExpState and PartNumber. 2_1 is skipped
                ' when either equals 1, and 2_2 is skipped when both equal 0. With 0 and 0 only
                ' 2_1 runs; with 1 and 0 only 2_2 runs.
                If script.Version = 2 And script.SubVersion = 1 And (ExpState = 1 Or PartNumber = 1) Then
                    Continue For
                End If

                If script.Version = 2 And script.SubVersion = 2 And (ExpState = 0 And PartNumber = 0) Then
                    Continue For
                End If

                Dim failed = False
                Dim msg = ""

                ' A failure stops the loop. Because the current version is MAX(VersionNumber),
                ' a later success would otherwise leave the failed script unretried unless RunAll
                ' is set.
                Try
                    Await ExecuteScriptAsync(script)
                    ' The version row is written only after the script succeeds. An exception from
                    ' either call reaches the Catch and marks the script as failed.
                    Await InsertVersionAsync(script.Version)
                Catch ex As Exception
                    failed = True
                    msg = ex.Message
                End Try

                If failed Then
                    ' The log is written here, not inside the Catch, because Visual Basic does not
                    ' allow Await in a Catch block.
                    Await InsertLogAsync(script.Version, "FAILED", msg)
                    Exit For
                Else
                    Await InsertLogAsync(script.Version, "SUCCESS", Nothing)
                End If

            Next

            ' This check runs even after a failed script, because the loop is left with Exit For
            ' rather than by an exception.
            Await GetDiskSpaceAmountAsync()

        Finally

            ' ConnectionState.Closed is 0, so any other state converts to True and the connection
            ' is closed. Every helper below ends with the same test.
            If ConectionBank.State Then ConectionBank.Close()

        End Try

    End Function
    Private Async Function ExecuteScriptAsync(script As UpdateScript) As Task

        Dim asm = System.Reflection.Assembly.GetExecutingAssembly()

        Using stream = asm.GetManifestResourceStream(script.FileName)

            ' When no resource has this name, the method returns without error, so RunUpdatesAsync
            ' still records the version and logs SUCCESS.
            If stream Is Nothing Then Return

            Using reader = New StreamReader(stream)

                ' The connection stays open after the script; InsertVersionAsync or
                ' InsertLogAsync, called next, closes it.
                If ConectionBank.State <> ConnectionState.Open Then
                    Await ConectionBank.OpenAsync()
                End If

                ' The whole resource text is sent as one command batch. A CommandTimeout of 0
                ' removes the time limit for long scripts.
                Using cmd = New SqlCommand(reader.ReadToEnd(), ConectionBank)
                    cmd.CommandTimeout = 0
                    Await cmd.ExecuteNonQueryAsync()
                End Using

            End Using

        End Using

    End Function
    Public Async Function GetCurrentVersionAsync() As Task(Of Integer)

        ' A failed read is passed on, not taken as version 0, so applied scripts do not run again.
        Try

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            ' ISNULL turns the MAX of an empty table into 0, so on a fresh database every script
            ' with a version above 0 runs.
            Using cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(VersionNumber),0) FROM DB_Version", ConectionBank)
                Return Convert.ToInt32(Await cmd.ExecuteScalarAsync())
            End Using

        Finally
            If ConectionBank.State Then ConectionBank.Close()
        End Try

    End Function
    Private Async Function InsertVersionAsync(version As Integer) As Task

        Try

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            ' Only the major version is stored, so DB_Version cannot tell sub-scripts of the same
            ' version apart.
            Using cmd = New SqlCommand("INSERT INTO DB_Version (VersionNumber) VALUES (@v)", ConectionBank)
                cmd.Parameters.AddWithValue("@v", version)
                Await cmd.ExecuteNonQueryAsync()
            End Using

        Finally

            If ConectionBank.State Then ConectionBank.Close()

        End Try

    End Function
    Private Async Function Craete_VersionTable_And_LogTableAsync() As Task

        Try

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            ' The sysobjects name checks let both statements run on every update. AppliedDate and
            ' LogDate are filled by GETDATE() defaults, which is why the inserts leave them out.
            Using cmd = New SqlCommand("IF Not EXISTS (SELECT 1 FROM sysobjects WHERE name='DB_Version') CREATE TABLE DB_Version (Id INT IDENTITY PRIMARY KEY,VersionNumber Int,AppliedDate DateTime DEFAULT GETDATE())", ConectionBank)
                Await cmd.ExecuteNonQueryAsync()
            End Using

            Using cmd = New SqlCommand("IF NOT EXISTS (SELECT 1 FROM sysobjects WHERE name='DB_UpdateLog') CREATE TABLE DB_UpdateLog (Id INT IDENTITY PRIMARY KEY,ScriptVersion INT,Status NVARCHAR(50),ErrorMessage NVARCHAR(900),LogDate DATETIME DEFAULT GETDATE())", ConectionBank)
                Await cmd.ExecuteNonQueryAsync()
            End Using

        Finally

            If ConectionBank.State Then ConectionBank.Close()

        End Try

    End Function
    Private Async Function InsertLogAsync(version As Integer, status As String, err As String) As Task

        Try

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            Using cmd = New SqlCommand("INSERT INTO DB_UpdateLog (ScriptVersion, Status, ErrorMessage) VALUES (@v,@s,@e)", ConectionBank)
                cmd.Parameters.AddWithValue("@v", version)
                cmd.Parameters.AddWithValue("@s", status)
                ' A Nothing error is stored as an empty string, so SUCCESS rows hold "" rather
                ' than NULL.
                cmd.Parameters.AddWithValue("@e", If(err, ""))
                Await cmd.ExecuteNonQueryAsync()
            End Using

        Finally

            If ConectionBank.State Then ConectionBank.Close()

        End Try

    End Function
    Public Async Function GetDatabaseErrorCountAsync() As Task(Of Integer)

        Dim errorCount As Integer = 0

        Try

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            ' The count includes the ScriptVersion -1 rows written by the disk-space check as well
            ' as failed scripts.
            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT Count(Id) FROM DB_UpdateLog Where Status='FAILED'", ConectionBank)
                errorCount = Convert.ToInt32(Await cmd.ExecuteScalarAsync())
            End Using

            Return errorCount

        Catch
            ' Any error reads as zero failures, so callers cannot tell a failed query from a log
            ' with no failures.
            Return 0
        Finally

            If ConectionBank.State Then ConectionBank.Close()

        End Try

    End Function
    Private Async Function GetDiskSpaceAmountAsync() As Task

        Dim SQLDataDirectory As String = ""
        Dim DatabaseDrive As String = ""
        Dim SQLError As Boolean = False
        Dim SQLErrorMessage As String = ""

        Try

            Dim DatabaseLocal As Boolean
            Dim DataSource As String

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT physical_name FROM sys.database_files WHERE type_desc = 'ROWS'", ConectionBank)
                ' ExecuteScalar returns only the first row, so with several data files only one
                ' file's drive is checked.
                SQLDataDirectory = (Await cmd.ExecuteScalarAsync()).ToString()
            End Using

            ' For "D:\Data\app.mdf", GetPathRoot gives "D:\" and removing the backslash leaves
            ' "D:". That value is used for DriveInfo and, without the colon, for matching
            ' xp_fixeddrives rows.
            DatabaseDrive = System.IO.Path.GetPathRoot(SQLDataDirectory).Replace("\", "")
            DataSource = ConectionBank.DataSource.ToLower
            ' Counted as local when the data source contains "localhost", is the "." alias or 127.0.0.1, or
            ' contains this machine's name. Free space is then read on this machine instead of on the server.
            DatabaseLocal = DataSource.Contains("localhost") OrElse DataSource = "." OrElse DataSource.StartsWith(".\") OrElse DataSource.StartsWith("127.0.0.1") OrElse DataSource.Contains(Environment.MachineName.ToLower)
            Dim DriveFreeSpaceGB As Double = 0
            Dim DriveFreeSpace As Double = 0

            If DatabaseLocal Then

                ' AvailableFreeSpace is in bytes, so three divisions by 1024 give gigabytes.
                DriveFreeSpaceGB = New DriveInfo(DatabaseDrive).AvailableFreeSpace / 1024 / 1024 / 1024

            Else

                If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

                Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("EXEC xp_fixeddrives", ConectionBank)

                    Using Reader As SqlDataReader = Await cmd.ExecuteReaderAsync()

                        While Await Reader.ReadAsync()

                            ' Each xp_fixeddrives row holds a drive letter and its free megabytes;
                            ' for example, 1536 MB becomes 1.5 GB. If no row matches, the value
                            ' stays 0 and the warning below is written.
                            If Reader(0).ToString.ToUpper = DatabaseDrive.Replace(":", "").ToUpper Then

                                DriveFreeSpace = Convert.ToDouble(Reader(1))
                                DriveFreeSpaceGB = DriveFreeSpace / 1024

                                Exit While

                            End If

                        End While

                    End Using

                End Using

            End If

            Dim cmdText As String = ""

            ' Below 2 GB, a -1 row is inserted only if none exists yet. At 2 GB or more, every -1
            ' row is deleted, including error rows written at the end of this method.
            If DriveFreeSpaceGB < 2 Then
                cmdText = "If Not Exists(Select Id From DB_UpdateLog where ScriptVersion = -1) 
                        insert into DB_UpdateLog (ScriptVersion,[Status],ErrorMessage)
                        values (-1,'FAILED',N'فضای خالی درایو ' + @Drive + N' که دیتابیس نرم‌افزار در آن قرار دارد، کمتر از 2 گیگابایت است')"
            Else
                cmdText = "If Exists(Select id From DB_UpdateLog where ScriptVersion = -1) Delete DB_UpdateLog Where ScriptVersion = -1"
            End If

            If ConectionBank.State <> ConnectionState.Open Then Await ConectionBank.OpenAsync()

            Using LogCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(cmdText, ConectionBank)
                LogCommand.Parameters.AddWithValue("@Drive", DatabaseDrive)
                Await LogCommand.ExecuteNonQueryAsync()
            End Using

        Catch ex As Exception
            SQLError = True
            SQLErrorMessage = ex.Message
        Finally

            If ConectionBank.State Then ConectionBank.Close()

        End Try

        If SQLError Then
            ' Errors are logged under ScriptVersion -1, the same marker the space warning uses, so
            ' a later run with enough space deletes them. The Finally has already closed the
            ' connection, and InsertLogAsync opens its own.
            Await InsertLogAsync(-1, "FAILED", SQLErrorMessage)
        End If

    End Function

End Class
