' Applies one-off schema upgrades to the SQL Server database reached through the shared
' ConectionBank connection. It creates visitor-related tables and no-sale-reason tables, seeds the
' reason rows, and appends numbered varbinary columns from F154 onward to User_Access. Each public
' Sub opens ConectionBank when it is not already open and runs its commands inside a Try whose
' Catch does not rethrow, so a caller never sees a failure. The User_Access upgrades run in two
' steps: a looped batch of ALTER TABLE ADD statements, then a private helper that fills the new
' columns in every row with S.StringEncrypt output under a DES encryptor. Only some statements
' check for existing objects, so what a second call does differs from method to method.
Partial Module DatabaseUpdate

    ''' <summary>
    ''' Creates Define_DirectVisitorR and then Define_DirectVisitorRP. The second table holds an
    ''' identity Id plus an IdVisitor/IDP pair, each checked by foreign keys, and the two commands
    ''' run in that order on the same open connection.
    ''' </summary>
    Public Sub ADD_DirectVisitorRP()
        Try
            ' VB evaluates the comparisons left to right, as (State = Open) = False, so this reads
            ' "if not open". The same idiom with Closed is used before every Close call.
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' The guard skips this CREATE when the table is already there, so the second table
            ' is still attempted on a later run.
            Using com As New SqlClient.SqlCommand("IF Not EXISTS(SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Define_DirectVisitorR') begin CREATE TABLE [dbo].[Define_DirectVisitorR]( [IdVisitor] [bigint] NOT NULL, CONSTRAINT [PK_Define_DirectVisitorPTF] PRIMARY KEY CLUSTERED ( [IdVisitor] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY] end", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' This batch has no existence check. On a rerun the CREATE fails, the Catch takes
            ' over, and none of the ALTER statements run. The third foreign key references
            ' Define_DirectVisitorR.IdVisitor, so it only succeeds because the first command has
            ' already made that table with IdVisitor as its primary key.
            Using com As New SqlClient.SqlCommand("CREATE TABLE [dbo].[Define_DirectVisitorRP]( [Id] [bigint] IDENTITY(1,1) NOT NULL, [IdVisitor] [bigint] NOT NULL, [IDP] [bigint] NOT NULL, CONSTRAINT [PK_Define_P_DirectVisitorPTF] PRIMARY KEY CLUSTERED ( [Id] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY] ; ALTER TABLE [dbo].[Define_DirectVisitorRP]  WITH CHECK ADD  CONSTRAINT [FK_Define_DirectVisitorRP_Define_People1] FOREIGN KEY([IDP]) REFERENCES [dbo].[Define_People] ([ID]) ; ALTER TABLE [dbo].[Define_DirectVisitorRP] CHECK CONSTRAINT [FK_Define_DirectVisitorRP_Define_People1] ; ALTER TABLE [dbo].[Define_DirectVisitorRP]  WITH CHECK ADD  CONSTRAINT [FK_Define_DirectVisitorRP_Define_Visitor] FOREIGN KEY([IdVisitor]) REFERENCES [dbo].[Define_Visitor] ([Id]) ; ALTER TABLE [dbo].[Define_DirectVisitorRP] CHECK CONSTRAINT [FK_Define_DirectVisitorRP_Define_Visitor] ; ALTER TABLE [dbo].[Define_DirectVisitorRP]  WITH CHECK ADD  CONSTRAINT [FK_Define_DirectVisitorRP_Define_VisitorR] FOREIGN KEY([IdVisitor]) REFERENCES [dbo].[Define_DirectVisitorR] ([IdVisitor]) ; ALTER TABLE [dbo].[Define_DirectVisitorRP] CHECK CONSTRAINT [FK_Define_DirectVisitorRP_Define_VisitorR] ;", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            ' This is the normal exit. Any exception from either command skips to the Catch below,
            ' which performs the same close.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' The exception is discarded and the only recovery is closing the connection, so a
            ' caller cannot tell whether either table was created.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Creates the NoSellReason table and seeds it with fixed reason texts, using two separate
    ''' commands on the shared connection.
    ''' </summary>
    Public Sub update_add_Tabel_NosellReason()
        Try
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' With no existence check, a second run throws here and jumps to the Catch. That also
            ' skips the INSERT below, so the seed rows are never added twice by this method.
            Using com As New SqlClient.SqlCommand("CREATE TABLE [dbo].[NoSellReason]( [Id] [bigint] IDENTITY(1,1) NOT NULL, [reason] [nvarchar](max) NOT NULL, [index] [bigint] NULL)", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' A single multi-row VALUES list inserts nine rows with [index] 0 through 8 in order.
            ' Id values come from the identity column, so they start at 1 on a fresh table.
            Using com As New SqlClient.SqlCommand("INSERT INTO [dbo].[NoSellReason] ([reason],[index]) VALUES ( N'عدم حضور مسئول',0),(N'بسته بودن',1),(N'عدم نیاز',2),(N'نارضایتی ازقیمت',3),(N'نارضایتی از ویزیتور',4),(N'ویزیت تلفنی',5),(N'جمع کردن مغازه',6),(N'بد حسابی',7),(N'سایر',8)", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Creates Define_VisitorRPAnbar and Define_VisitorRAnbar, each only when
    ''' INFORMATION_SCHEMA.TABLES has no table of that name. Because both checks pass over existing
    ''' tables, calling this again just re-executes two no-op checks.
    ''' </summary>
    Public Sub update_add_Tabel_VisitorRPAnbar()
        Try
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' The vbTab joined into the column list is only whitespace to SQL Server and does not
            ' change the table definition.
            Using com As New SqlClient.SqlCommand("IF Not EXISTS(SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Define_VisitorRPAnbar') begin CREATE TABLE [dbo].[Define_VisitorRPAnbar]([Id] [bigint] IDENTITY(1,1) NOT NULL,[IdVisitor] [bigint] NOT NULL," & vbTab & "[IDA] [bigint] NOT NULL) end", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' This runs even if the first table already existed, because each command carries its
            ' own IF NOT EXISTS check.
            Using com As New SqlClient.SqlCommand("IF Not EXISTS(SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Define_VisitorRAnbar') begin CREATE TABLE [dbo].[Define_VisitorRAnbar]([IdVisitor] [bigint] NOT NULL) end", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Creates Mobile_NoSell_Reason with nullable NoSellId and ReasonId columns when no table of
    ''' that name exists. On error the Catch closes the connection.
    ''' </summary>
    Public Sub Add_Mobile_NoSell_Reason()
        Try
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' SELECT * inside EXISTS behaves the same as the SELECT 1 used elsewhere, because
            ' EXISTS only tests whether any row matches.
            Using com As New SqlClient.SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Mobile_NoSell_Reason') begin CREATE TABLE [dbo].[Mobile_NoSell_Reason]( [Id] [bigint] IDENTITY(1,1) NOT NULL, [NoSellId] [bigint] NULL, [ReasonId] [bigint] NULL) end", ConectionBank)
                com.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Adds columns F154 through F172 (19 columns) to User_Access. If that succeeds, it sets their
    ''' values in every row through UpdateDB_F154T0F172ToAccess.
    ''' </summary>
    Public Sub UpdateDB_F154T0F172ToUser_Access()
        Try
            Dim Cmd_Str = ""
            ' For i = 154 the loop appends "ALTER TABLE [dbo].[User_Access] ADD [F154]
            ' varbinary(MAX);". All 19 statements go to the server as one batch.
            For i = 154 To 172
                Cmd_Str &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & ";"
            Next

            ' The command is built before the connection is opened. That is fine because
            ' SqlCommand only needs an open connection when it executes.
            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                ' The ADD statements have no column check. If F154 already exists this throws, and
                ' the helper call on the next line is skipped.
                com.ExecuteNonQuery()
                ' The helper closes ConectionBank itself on success, so the Finally below usually
                ' finds it already closed and does nothing.
                UpdateDB_F154T0F172ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            ' The Finally also runs when the Catch has swallowed an ALTER or helper error, so the
            ' connection is closed on every path out of this method.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes one fixed encrypted value into each of F154–F172 for every row of the table named by
    ''' tbaleName. The values are produced by S.StringEncrypt using a DES transform keyed from S.
    ''' </summary>
    Private Sub UpdateDB_F154T0F172ToAccess(ByVal tbaleName As String)
        Try
            ' The DES provider takes its IV and Key from S.Kiv and S.Kkey. The same S is then used
            ' to encrypt, so every column here is produced with that one key/IV pair.
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim S As New Security
            DES.IV = S.Kiv
            DES.Key = S.Kkey
            ' When called from UpdateDB_F154T0F172ToUser_Access the connection is already open, so
            ' this only opens it if the helper is run on its own.
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' The statement has no WHERE clause, so every existing User_Access row gets identical
            ' values. tbaleName is concatenated into the SQL text, and the only caller shown
            ' passes the literal "[dbo].[User_Access]".
            Using comm As New SqlClient.SqlCommand("UPDATE " & tbaleName & " SET F154=@F154, F155=@F155, F156=@F156, F157=@F157, F158=@F158, F159=@F159, F160=@F160,F161=@F161, F162=@F162, F163=@F163, F164=@F164, F165=@F165, F166=@F166,F167=@F167, F168=@F168, F169=@F169, F170=@F170, F171=@F171, F172=@F172", ConectionBank)
                ' AddWithValue first stores the SqlDbType enum as the value, and the .Value
                ' assignment then replaces it with the StringEncrypt result. DES.CreateEncryptor
                ' is called again for each parameter, so each encryption starts from a fresh
                ' transform.
                comm.Parameters.AddWithValue("@F154", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                ' The plaintext strings differ only in how many '1' characters they hold. F155
                ' gets five and F156 three, while the rest of this block gets one.
                comm.Parameters.AddWithValue("@F155", SqlDbType.VarBinary).Value = S.StringEncrypt("11111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F156", SqlDbType.VarBinary).Value = S.StringEncrypt("111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F157", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F158", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F159", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F160", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F161", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F162", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F163", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F164", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F165", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F166", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F167", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F168", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F169", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F170", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F171", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F172", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)

                ' If this throws, the empty Catch ends the helper with the connection still open.
                ' The caller's Finally then closes it.
                comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds columns F173 through F187 (15 columns) to User_Access, then fills them through
    ''' UpdateDB_F173T0F187ToAccess. Rerun behaviour matches the F154–F172 method: existing columns
    ''' make the ALTER batch fail and the fill is skipped.
    ''' </summary>
    Public Sub UpdateDB_F173T0F187ToUser_Access()
        Try
            Dim Cmd_Str = ""
            For i = 173 To 187
                Cmd_Str &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & ";"
            Next

            ' The connection is opened inside the Using, just before ExecuteNonQuery, exactly as
            ' in the F154 method.
            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                com.ExecuteNonQuery()
                ' This is reached only when all 15 ALTER statements succeed.
                UpdateDB_F173T0F187ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets F173–F187 in every row of tbaleName to encrypted strings of '1' characters, following
    ''' the same DES setup and flow as the F154 helper.
    ''' </summary>
    Private Sub UpdateDB_F173T0F187ToAccess(ByVal tbaleName As String)
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim S As New Security
            DES.IV = S.Kiv
            DES.Key = S.Kkey
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' There is no WHERE clause, so all rows receive the same 15 values.
            Using comm As New SqlClient.SqlCommand("UPDATE " & tbaleName & " SET F173=@F173,F174=@F174,F175=@F175,F176=@F176,F177=@F177,F178=@F178,F179=@F179,F180=@F180,F181=@F181,F182=@F182,F183=@F183,F184=@F184,F185=@F185,F186=@F186,F187=@F187", ConectionBank)
                ' Lengths vary by column: F173 gets four '1' characters, F174 two, F175 seven, and
                ' F187 four.
                comm.Parameters.AddWithValue("@F173", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F174", SqlDbType.VarBinary).Value = S.StringEncrypt("11", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F175", SqlDbType.VarBinary).Value = S.StringEncrypt("1111111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F176", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F177", SqlDbType.VarBinary).Value = S.StringEncrypt("11", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F178", SqlDbType.VarBinary).Value = S.StringEncrypt("11", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F179", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F180", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F181", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F182", SqlDbType.VarBinary).Value = S.StringEncrypt("11", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F183", SqlDbType.VarBinary).Value = S.StringEncrypt("11", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F184", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F185", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F186", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F187", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)

                ' On failure the empty Catch leaves the connection open for the caller's Finally
                ' to close.
                comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The loop runs from 188 to 226 inclusive, adding 39 columns. Control then passes to
    ''' UpdateDB_F188T0F226ToAccess with the User_Access table name.
    ''' </summary>
    Public Sub UpdateDB_F188T0F225ToUser_Access()
        Try
            Dim Cmd_Str = ""
            ' For example, i = 226 adds "ALTER TABLE [dbo].[User_Access] ADD [F226]
            ' varbinary(MAX);" as the last statement of the batch.
            For i = 188 To 226
                Cmd_Str &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & ";"
            Next

            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                com.ExecuteNonQuery()
                ' This is skipped whenever any column in the batch already exists, because
                ' ExecuteNonQuery throws first.
                UpdateDB_F188T0F226ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Adds columns F227 through F244 (18 columns) to User_Access and fills them through
    ''' UpdateDB_F227T0F244ToAccess, with the same open/execute/close flow as the methods above.
    ''' </summary>
    Public Sub UpdateDB_F227T0F244ToUser_Access()
        Try
            Dim Cmd_Str = ""
            For i = 227 To 244
                Cmd_Str &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & ";"
            Next

            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                com.ExecuteNonQuery()
                ' Reached only after every ALTER in the batch succeeds.
                UpdateDB_F227T0F244ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets F227–F244 in every row of tbaleName. Unlike the F154 and F173 helpers, its Catch closes
    ''' the connection itself instead of leaving it to the caller.
    ''' </summary>
    Private Sub UpdateDB_F227T0F244ToAccess(ByVal tbaleName As String)
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim S As New Security
            DES.IV = S.Kiv
            DES.Key = S.Kkey
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' There is no WHERE clause, so all 18 values are applied to every User_Access row.
            Using comm As New SqlClient.SqlCommand("UPDATE " & tbaleName & " SET F227=@F227,F228=@F228,F229=@F229,F230=@F230,F231=@F231,F232=@F232,F233=@F233,F234=@F234,F235=@F235,F236=@F236,F237=@F237,F238=@F238,F239=@F239,F240=@F240,F241=@F241,F242=@F242,F243=@F243,F244=@F244", ConectionBank)
                ' Strings range from one to seven '1' characters. F227 gets three, F228 four, and
                ' F244 seven.
                comm.Parameters.AddWithValue("@F227", SqlDbType.VarBinary).Value = S.StringEncrypt("111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F228", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F229", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F230", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F231", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F232", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F233", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F234", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F235", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F236", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F237", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F238", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F239", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                ' F240 through F242 each receive five '1' characters.
                comm.Parameters.AddWithValue("@F240", SqlDbType.VarBinary).Value = S.StringEncrypt("11111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F241", SqlDbType.VarBinary).Value = S.StringEncrypt("11111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F242", SqlDbType.VarBinary).Value = S.StringEncrypt("11111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F243", SqlDbType.VarBinary).Value = S.StringEncrypt("1111", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F244", SqlDbType.VarBinary).Value = S.StringEncrypt("1111111", DES.CreateEncryptor)

                comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' After an error the connection is closed here. The caller's Finally then sees it
            ' closed and does nothing.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds columns F245 through F252 (8 columns) to User_Access and then passes the table name to
    ''' UpdateDB_F245T0F252ToAccess. As in the other unchecked batches, that call is skipped if any
    ''' column already exists.
    ''' </summary>
    Public Sub UpdateDB_F245T0F252ToUser_Access()
        Try
            Dim Cmd_Str = ""
            For i = 245 To 252
                Cmd_Str &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & ";"
            Next

            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                com.ExecuteNonQuery()
                UpdateDB_F245T0F252ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds F289, F290 and F291 to User_Access and fills them through UpdateDB_F289T0F291ToAccess.
    ''' A rerun fails at the ALTER batch and never reaches the fill.
    ''' </summary>
    Public Sub UpdateDB_F289T0F291ToUser_Access()
        Try
            Dim Cmd_Str = ""
            For i = 289 To 291
                Cmd_Str &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & ";"
            Next

            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                com.ExecuteNonQuery()
                UpdateDB_F289T0F291ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets F289–F291 in every row of tbaleName to the encrypted form of a single "1". The DES
    ''' setup and connection handling match the F227 helper.
    ''' </summary>
    Private Sub UpdateDB_F289T0F291ToAccess(ByVal tbaleName As String)
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim S As New Security
            DES.IV = S.Kiv
            DES.Key = S.Kkey
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            ' Without a WHERE clause all three values go to every row.
            Using comm As New SqlClient.SqlCommand("UPDATE " & tbaleName & " SET F289=@F289,F290=@F290,F291=@F291", ConectionBank)
                comm.Parameters.AddWithValue("@F289", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F290", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.Parameters.AddWithValue("@F291", SqlDbType.VarBinary).Value = S.StringEncrypt("1", DES.CreateEncryptor)
                comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' The Catch closes the connection, which leaves the caller's Finally with nothing to
            ' do.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds F292 through F299 (8 columns), but each ADD is wrapped in a COL_LENGTH check. Unlike
    ''' the earlier batches, a rerun therefore does not throw at the ALTER step.
    ''' </summary>
    Public Sub UpdateDB_F292T0F299ToUser_Access()
        Try
            Dim Cmd_Str = ""
            For i = 292 To 299
                ' COL_LENGTH returns NULL when the column does not exist. For i = 292 the batch
                ' gets "IF COL_LENGTH('User_Access','F292') IS NULL Begin ALTER TABLE
                ' [dbo].[User_Access] ADD [F292] varbinary(MAX) End;".
                Cmd_Str &= "IF COL_LENGTH('User_Access','F" & i.ToString & "') IS NULL " & "Begin" & " ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX)" & " End" & ";"
            Next

            Using com As New SqlClient.SqlCommand(Cmd_Str, ConectionBank)
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                ' Because existing columns are skipped rather than causing an error, this succeeds
                ' on every run with a reachable database.
                com.ExecuteNonQuery()
                ' As a result, this call is reached again on each rerun, not only on the first.
                UpdateDB_F292T0F299ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            ' The Finally closes the connection whether the batch, the helper or neither failed.
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
        End Try
    End Sub


End Module
