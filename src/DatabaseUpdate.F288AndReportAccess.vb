' Schema and data upgrade steps run over the shared connection ConectionBank. One public routine
' adds a varbinary F288 column to User_Access and then fills it, and private helpers overwrite
' groups of F columns in a named table with DES-encrypted strings of "1" characters. Each helper
' sets up a DESCryptoServiceProvider from the IV and key exposed by Security, opens ConectionBank
' if needed, runs one parameterized UPDATE with no WHERE clause so every row receives the same
' values, and closes the connection again. Because each helper opens and closes the connection
' itself, it can be called after another step has already closed it. Every exception is caught and
' discarded, so a caller cannot tell whether a step succeeded.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine

Partial Module DatabaseUpdate
#Region "Update DB 6.27.xx.00"
#Region "F287&F288"
    ''' <summary>
    ''' Public entry point for this upgrade: it alters the schema first and fills the new column
    ''' only after the ALTER succeeds.
    ''' </summary>
    Sub UpdateDB_F288User_Access()
        Try
            Dim cmdText As String = ""
            ' If the column already exists, SQL Server rejects the ALTER, ExecuteNonQuery throws,
            ' and the fill step below is skipped silently.
            cmdText = "ALTER TABLE [dbo].[User_Access] ADD [F288] varbinary(MAX); "

            Using sqlCmd As New SqlCommand(cmdText, ConectionBank)
                ' The command is created before the connection is opened, so the state check here
                ' must come before ExecuteNonQuery.
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                sqlCmd.ExecuteNonQuery()
                ' The connection is still open at this point. UpdateDB_F288 reuses it and closes
                ' it on return, so it is closed again before this Using block ends.
                UpdateDB_F288("[dbo].[User_Access]")
            End Using
        Catch ex As Exception
        Finally
            ' By the time this Finally block runs, the connection is usually already closed by
            ' UpdateDB_F288. The state check lets the same path also cover an ALTER that failed
            ' with the connection still open.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as UpdateDB_F288, but for column F287. The column must already exist in the
    ''' table, or the UPDATE throws and the error is discarded.
    ''' </summary>
    Private Sub UpdateDB_F287(ByVal tbaleName As String)
        Try
            'For Encriptig
            Dim desEncrypt As New DESCryptoServiceProvider()
            Dim scEncrypt As New Security
            ' CreateEncryptor below reads the Key and IV that are current at the time of the call,
            ' so both must be set before any parameter is encrypted.
            desEncrypt.IV = scEncrypt.Kiv
            desEncrypt.Key = scEncrypt.Kkey

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The table name is placed into the command text exactly as given, for example
            ' "[dbo].[User_Access]", so the caller must pass a valid, already-bracketed
            ' identifier.
            Using sqlCmd As New SqlCommand("UPDATE " & tbaleName & " SET F287=@F287", ConectionBank)

                ' The second argument to AddWithValue is only an initial value. It is replaced at
                ' once by the StringEncrypt result assigned to Value, and each call gets a fresh
                ' encryptor.
                sqlCmd.Parameters.AddWithValue("@F287", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.ExecuteNonQuery()
            End Using
            ' The connection is closed on success as well as in the Catch, so it never stays open
            ' after this helper returns.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Called by UpdateDB_F288User_Access right after the F288 column is added. It sets F288 in
    ''' every row of the given table to the encrypted form of "1".
    ''' </summary>
    Private Sub UpdateDB_F288(ByVal tbaleName As String)
        Try
            'For Encriptig
            Dim desEncrypt As New DESCryptoServiceProvider()
            Dim scEncrypt As New Security
            desEncrypt.IV = scEncrypt.Kiv
            desEncrypt.Key = scEncrypt.Kkey

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using sqlCmd As New SqlCommand("UPDATE " & tbaleName & " SET F288=@F288", ConectionBank)

                ' The string "1" is encrypted with the same key and IV used by the other helpers
                ' in this module.
                sqlCmd.Parameters.AddWithValue("@F288", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.ExecuteNonQuery()
            End Using
            ' The connection is closed here even when the caller opened it.
            ' UpdateDB_F288User_Access relies on this, because its own Finally block then finds
            ' the connection already closed.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
#End Region
#Region "Reports"
    ''' <summary>
    ''' Fills columns F245 through F252 with encrypted runs of "1" of differing lengths, in a single
    ''' UPDATE statement.
    ''' </summary>
    Private Sub UpdateDB_F245T0F252ToAccess(ByVal tbaleName As String)
        Try
            'For Encriptig
            Dim desEncrypt As New DESCryptoServiceProvider()
            Dim scEncrypt As New Security
            desEncrypt.IV = scEncrypt.Kiv
            desEncrypt.Key = scEncrypt.Kkey

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The statement names eight columns, and each needs a matching parameter below. Any
            ' column added here without a parameter makes ExecuteNonQuery fail, and the failure is
            ' swallowed.
            Using sqlCmd As New SqlCommand("UPDATE " & tbaleName & " SET F245=@F245,F246=@F246,F247=@F247,F248=@F248,F249=@F249,F250=@F250,F251=@F251,F252=@F252", ConectionBank)

                sqlCmd.Parameters.AddWithValue("@F245", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F246", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                ' The run lengths differ by column. For example, F247 gets six characters
                ' ("111111"), F248 five, F249 four, and F245, F246 and F252 one each.
                sqlCmd.Parameters.AddWithValue("@F247", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("111111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F248", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F249", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F250", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F251", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F252", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)

                ' A single ExecuteNonQuery writes all eight columns together, so each row is
                ' either fully updated or, on error, left unchanged.
                sqlCmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills columns F188 through F226 with encrypted runs of "1", using the same setup and
    ''' connection handling as the other helpers.
    ''' </summary>
    Private Sub UpdateDB_F188T0F226ToAccess(ByVal tbaleName As String)
        Try
            'For Encriptig
            Dim desEncrypt As New DESCryptoServiceProvider()
            Dim scEncrypt As New Security
            desEncrypt.IV = scEncrypt.Kiv
            desEncrypt.Key = scEncrypt.Kkey

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The text is built by concatenation and covers 39 columns, from F188 to F226
            ' inclusive. The leading space before F188 keeps "SET" separate from the first column
            ' name.
            Using sqlCmd As New SqlCommand("UPDATE " & tbaleName & " SET " & _
                                           " F188=@F188,F189=@F189,F190=@F190,F191=@F191,F192=@F192,F193=@F193" & _
                                           ",F194=@F194,F195=@F195,F196=@F196,F197=@F197,F198=@F198,F199=@F199" & _
                                           ",F200=@F200,F201=@F201,F202=@F202,F203=@F203,F204=@F204,F205=@F205" & _
                                           ",F206=@F206,F207=@F207,F208=@F208,F209=@F209,F210=@F210,F211=@F211" & _
                                           ",F212=@F212,F213=@F213,F214=@F214,F215=@F215,F216=@F216,F217=@F217" & _
                                           ",F218=@F218,F219=@F219,F220=@F220,F221=@F221,F222=@F222" & _
                                           ",F223=@F223,F224=@F224,F225=@F225,F226=@F226", ConectionBank)

                ' Each parameter below matches one column above, 39 in total. The run lengths
                ' vary: F188 gets four characters, F189 one, and F199 six.
                sqlCmd.Parameters.AddWithValue("@F188", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F189", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F190", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F191", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F192", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F193", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F194", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F195", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F196", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F197", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F198", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F199", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("111111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F200", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F201", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F202", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F203", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F204", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F205", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F206", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F207", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F208", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F209", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F210", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F211", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F212", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F213", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F214", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F215", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F216", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F217", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F218", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F219", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F220", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F221", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F222", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("11111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F223", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("111111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F224", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("111111", desEncrypt.CreateEncryptor)
                ' F225 gets seven characters, the longest run in this method.
                sqlCmd.Parameters.AddWithValue("@F225", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1111111", desEncrypt.CreateEncryptor)
                sqlCmd.Parameters.AddWithValue("@F226", SqlDbType.VarBinary).Value = scEncrypt.StringEncrypt("1", desEncrypt.CreateEncryptor)

                ' One statement updates all 39 columns in every row of the table. If any parameter
                ' is missing, the whole statement fails.
                sqlCmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ' On any failure the connection is closed and the exception is discarded, so the
            ' columns keep their previous values.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
#End Region
#End Region

End Module
