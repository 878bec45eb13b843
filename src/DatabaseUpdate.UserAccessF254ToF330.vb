' Adds new varbinary(MAX) columns to the User_Access table in numbered batches and seeds them with
' strings encrypted by DES. Each public method builds a DDL batch, opens the shared ConectionBank
' connection if it is not open, runs the batch and then calls a fill method on the same
' connection. The fill methods shown here encrypt fixed strings with Security.StringEncrypt, using
' Security's Kiv and Kkey as the provider's IV and Key, and write them through one parameterized
' UPDATE. A fill method closes the connection itself, and the caller's Finally closes it only if
' it is still open. Every exception is caught and dropped, so a failed step simply skips the steps
' after it.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Module DatabaseUpdate

#Region "Update Acsess"


    ''' <summary>
    ''' Writes encrypted defaults into F292 through F299 of the table named by tbaleName. The name
    ''' is pasted verbatim into the SQL text, so it must already be a complete, bracketed name such
    ''' as "[dbo].[User_Access]". Only rows whose F299 is still null are touched, so a repeated run
    ''' leaves rows that were filled earlier unchanged.
    ''' </summary>
    Private Sub UpdateDB_F292T0F299ToAccess(ByVal tbaleName As String)
        Try
            ' A new DES provider is built for each call. Any code that reads these columns back
            ' must use the same Kiv and Kkey pair, because DES is symmetric and the IV and Key set
            ' here are the only inputs besides the plaintext.
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            ' The caller may have left the connection open already, and calling Open on an open
            ' SqlConnection throws InvalidOperationException, so the connection is opened only
            ' when its state is not Open.
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' The table name becomes part of the statement text, while every value is sent as a
            ' parameter. F299 is both a target in the SET list and the column tested in the WHERE
            ' clause.
            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F292=@F292,F293=@F293,F294=@F294,F295=@F295,F296=@F296,F297=@F297,F298=@F298 ,F299=@F299 where F299 is null  ", ConectionBank)
                ' CreateEncryptor builds a new transform from the provider's current Key and IV on
                ' each call, so each parameter is encrypted on its own with the same key pair. No
                ' encryptor state carries over from one column to the next.
                command.Parameters.AddWithValue("@F292", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F293", SqlDbType.VarBinary).Value = _Security.StringEncrypt("111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F294", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F295", SqlDbType.VarBinary).Value = _Security.StringEncrypt("111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F296", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F297", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F298", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F299", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                ' If the table is empty, or every row already has F299 set, the update affects
                ' zero rows and raises no error.
                command.ExecuteNonQuery()
            End Using
            ' Closing here on success means a calling method's Finally later finds the state
            ' Closed and skips its own Close.
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            ' A failure in Open, StringEncrypt or ExecuteNonQuery lands here. The connection is
            ' closed and the exception is not rethrown, so the caller cannot tell that the fill
            ' did not happen.
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Adds columns F300 through F306 when they are missing, then seeds them. Each column is
    ''' guarded by COL_LENGTH, which returns NULL for a column that does not exist. Repeated runs
    ''' therefore add nothing, do not throw, and still reach the seeding step, where the null filter
    ''' keeps existing rows as they are.
    ''' </summary>
    Public Sub UpdateDB_F300T0F2306ToUser_Access()
        Try
            Dim SQL As String = ""
            ' The range 300 To 306 is inclusive, so seven IF ... ALTER statements are joined into
            ' one batch. Each statement ends in a semicolon so that the next one starts cleanly.
            For i As Integer = 300 To 306
                SQL &= "IF COL_LENGTH('User_Access','F" & i.ToString & "') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX) End;"
            Next
            ' The command is created before the connection is opened. Only ExecuteNonQuery needs
            ' the connection open.
            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                ' The fill runs on the connection this method just opened and closes it before
                ' returning.
                UpdateDB_F300T0F306ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            ' This Close runs only if the connection is still open, for example when the ALTER
            ' batch threw before the fill step could close it.
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Seeds F300 through F306 in rows where F300 is null. F300 acts as the marker for the whole
    ''' group: a row with F300 set keeps all seven values even if some of the others are null. A row
    ''' with F300 null has all seven overwritten, even those that already hold data.
    ''' </summary>
    Private Sub UpdateDB_F300T0F306ToAccess(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F300=@F300,F301=@F301,F302=@F302,F303=@F303,F304=@F304,F305=@F305,F306=@F306  where F300 is null  ", ConectionBank)
                ' The plaintexts differ by column: F300 gets "0000" and F304 gets "0", while the
                ' other columns get runs of 1s of various lengths. Changing a default here only
                ' affects rows filled after the change.
                command.Parameters.AddWithValue("@F300", SqlDbType.VarBinary).Value = _Security.StringEncrypt("0000", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F301", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F302", SqlDbType.VarBinary).Value = _Security.StringEncrypt("11111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F303", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F304", SqlDbType.VarBinary).Value = _Security.StringEncrypt("0", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F305", SqlDbType.VarBinary).Value = _Security.StringEncrypt("111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F306", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Adds F330, F331 and F332 when they are missing, each behind its own COL_LENGTH guard, then
    ''' calls a fill step that sets only F330. After this method, F331 and F332 remain null in
    ''' existing rows.
    ''' </summary>
    Public Sub UpdateDB_F330T0F330ToUser_Access()
        Try
            Dim SQL As String = ""
            ' The string literal spans several lines. Its line breaks and leading spaces reach the
            ' server as whitespace between statements, and the mixed-case If on the last line
            ' still runs, because T-SQL keywords are not case-sensitive.
            SQL = "IF COL_LENGTH('User_Access','F330') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F330] varbinary(MAX) End;
                         IF COL_LENGTH('User_Access','F331') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F331] varbinary(MAX) End;
                         If COL_LENGTH('User_Access','F332') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F332] varbinary(MAX) End;"

            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                UpdateDB_F330T0F330ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Sets F330 to the encrypted "111111" in every row where F330 is null. It uses one column and
    ''' one parameter, so F331 and F332 are left untouched.
    ''' </summary>
    Private Sub UpdateDB_F330T0F330ToAccess(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F330=@F330 where F330 is null ", ConectionBank)
                command.Parameters.AddWithValue("@F330", SqlDbType.VarBinary).Value = _Security.StringEncrypt("111111", sha1.CreateEncryptor)
                command.ExecuteNonQuery()


            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Applies the same guarded pattern to F313 through F329. The fill step that follows uses F313
    ''' as its null marker.
    ''' </summary>
    Public Sub UpdateDB_F313T0F329ToUser_Access()
        Try
            Dim SQL As String = ""
            ' The range 313 To 329 is inclusive and yields 17 columns. This matches the 17
            ' parameters bound by UpdateDB_F313T0F329ToAccess.
            For i As Integer = 313 To 329
                SQL &= "IF COL_LENGTH('User_Access','F" & i.ToString & "') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX) End;"
            Next

            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                UpdateDB_F313T0F329ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Writes 17 encrypted values into F313 through F329 for rows where F313 is null. The SET list
    ''' and the AddWithValue calls must stay in step. A placeholder with no matching parameter makes
    ''' SQL Server reject the statement, and that error is swallowed below, leaving every row
    ''' unchanged.
    ''' </summary>
    Private Sub UpdateDB_F313T0F329ToAccess(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F313=@F313,F314=@F314,F315=@F315,F316=@F316,F317=@F317,F318=@F318,F319=@F319,F320=@F320,F321=@F321,F322=@F322,F323=@F323,F324=@F324,F325=@F325,F326=@F326,F327=@F327,F328=@F328,F329=@F329 where F313 is null ", ConectionBank)
                command.Parameters.AddWithValue("@F313", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F314", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F315", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F316", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F317", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F318", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F319", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F320", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F321", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F322", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F323", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F324", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F325", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F326", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F327", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F328", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F329", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.ExecuteNonQuery()


            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Adds F307 through F312 when they are missing; 307 To 312 inclusive is six columns. The
    ''' columns are then seeded by the fill step, which uses F307 as its marker.
    ''' </summary>
    Public Sub UpdateDB_F307T0F312ToUser_Access()
        Try
            Dim SQL As String = ""
            For i As Integer = 307 To 312
                SQL &= "IF COL_LENGTH('User_Access','F" & i.ToString & "') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX) End;"
            Next

            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                UpdateDB_F307T0F312ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Seeds F307 through F312 where F307 is null. Only F307 is tested, so a row with F307 null and
    ''' F308 already set still has F308 overwritten with the encrypted "1".
    ''' </summary>
    Private Sub UpdateDB_F307T0F312ToAccess(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F307=@F307,F308=@F308,F309=@F309,F310=@F310,F311=@F311,F312=@F312  where F307 is null  ", ConectionBank)
                command.Parameters.AddWithValue("@F307", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F308", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F309", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F310", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F311", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F312", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)

                command.ExecuteNonQuery()


            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Adds F255 through F284 without COL_LENGTH guards; 255 To 284 inclusive is 30 ALTER
    ''' statements. If any of these columns already exists, the batch throws, the empty Catch
    ''' swallows the error and the fill call is skipped. A second run therefore writes no values.
    ''' </summary>
    Public Sub UpdateDB_F255T0F284ToUser_Access()
        Try
            Dim SQL As String = ""
            For i As Integer = 255 To 284
                SQL &= "ALTER TABLE [dbo].[User_Access] ADD [F" & i.ToString & "] varbinary(MAX);"
            Next

            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                ' This fill is reached only after all 30 ALTER statements succeed. At that point
                ' the columns were just created and hold nulls, and the unfiltered UPDATE in the
                ' fill step fills them in every row.
                UpdateDB_F255T0F275ToAccess("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Sets all 30 columns F255 through F284 in every row, because the UPDATE has no WHERE clause.
    ''' Any values already held in these columns would be replaced. The only caller here runs it
    ''' right after the ALTER batch succeeds.
    ''' </summary>
    Private Sub UpdateDB_F255T0F275ToAccess(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' The SET list has 30 placeholders, and they pair one-to-one with the 30 AddWithValue
            ' calls below. Adding a column here means adding its parameter as well.
            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F255=@F255,F256=@F256,F257=@F257,F258=@F258,F259=@F259,F260=@F260,F261=@F261,F262=@F262,F263=@F263,F264=@F264,F265=@F265,F266=@F266,F267=@F267,F268=@F268,F269=@F269,F270=@F270,F271=@F271,F272=@F272,F273=@F273,F274=@F274,F275=@F275,F276=@F276,F277=@F277,F278=@F278,F279=@F279,F280=@F280,F281=@F281,F282=@F282,F283=@F283,F284=@F284", ConectionBank)
                command.Parameters.AddWithValue("@F255", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F256", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F257", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F258", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F259", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F260", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F261", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F262", SqlDbType.VarBinary).Value = _Security.StringEncrypt("11111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F263", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F264", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F265", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F266", SqlDbType.VarBinary).Value = _Security.StringEncrypt("11111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F267", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F268", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F269", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F270", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F271", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F272", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F273", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F274", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F275", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F276", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F277", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F278", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F279", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F280", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F281", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F282", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                ' Each column's plaintext is encrypted separately. For example, F283 takes nine
                ' 1s, F261 takes seven and most other columns take a single "1".
                command.Parameters.AddWithValue("@F283", SqlDbType.VarBinary).Value = _Security.StringEncrypt("111111111", sha1.CreateEncryptor)
                command.Parameters.AddWithValue("@F284", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)

                command.ExecuteNonQuery()


            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Adds the single column F254 without a guard. If F254 already exists, the ALTER throws, the
    ''' error is swallowed and UpdateDB_F254 never runs.
    ''' </summary>
    Public Sub UpdateDB_F254User_Access()
        Try
            Dim SQL As String = ""
            SQL = "ALTER TABLE [dbo].[User_Access] ADD [F254] varbinary(MAX);"

            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                ' This call runs only when the ALTER above did not throw, which means F254 was
                ' just created.
                UpdateDB_F254("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Writes the encrypted "1" into F254 in every row of the table, with no filter. It replaces
    ''' any value that is already there.
    ''' </summary>
    Private Sub UpdateDB_F254(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F254=@F254", ConectionBank)
                command.Parameters.AddWithValue("@F254", SqlDbType.VarBinary).Value = _Security.StringEncrypt("1", sha1.CreateEncryptor)
                command.ExecuteNonQuery()

            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Adds F285 and F286 in one unguarded batch. The fill step then sets only F285, so F286 stays
    ''' null in existing rows. If either column already exists, the batch throws and no values are
    ''' written.
    ''' </summary>
    Public Sub UpdateDB_F285User_Access()
        Try
            Dim SQL As String = ""
            ' The two statements share one multi-line literal. The line break between them reaches
            ' the server as plain whitespace.
            SQL = " ALTER TABLE [dbo].[User_Access] ADD [F285] varbinary(MAX);
                          ALTER TABLE [dbo].[User_Access] ADD [F286] varbinary(MAX);"


            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                command.ExecuteNonQuery()
                UpdateDB_F285("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Sets F285 in every row to the encrypted "11111", with no WHERE clause.
    ''' </summary>
    Private Sub UpdateDB_F285(ByVal tbaleName As String)
        Try
            Dim sha1 As New DESCryptoServiceProvider
            Dim _Security As New Security()
            sha1.IV = _Security.Kiv
            sha1.Key = _Security.Kkey
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using command As New SqlCommand("UPDATE " & tbaleName & " SET F285=@F285", ConectionBank)
                command.Parameters.AddWithValue("@F285", SqlDbType.VarBinary).Value = _Security.StringEncrypt("11111", sha1.CreateEncryptor)
                command.ExecuteNonQuery()

            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Adds F287 without a guard and calls UpdateDB_F287 on the same open connection only if the
    ''' ALTER succeeds. The Finally closes the connection if it is still open afterwards.
    ''' </summary>
    Public Sub UpdateDB_F287User_Access()
        Try
            Dim SQL As String = ""
            SQL = "ALTER TABLE [dbo].[User_Access] ADD [F287] varbinary(MAX); "


            Using command As New SqlCommand(SQL, ConectionBank)
                If Not ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                ' If F287 already exists, this ExecuteNonQuery throws. Control then skips the fill
                ' call and goes through the empty Catch to the Finally.
                command.ExecuteNonQuery()
                UpdateDB_F287("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        End Try
    End Sub


#End Region

End Module
