Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class TransferSanadToTaxPeriod

    ''' <summary>
    ''' Sends the definitions of the current period (OldDbname, "[server].[db]") to the tax-period
    ''' database DBNameNewPeriod, so transferred documents find their people, goods, warehouses,
    ''' banks, boxes and floating accounts there. Rows missing in the target (by Id) are added; with
    ''' UpdatePeople/UpdateKala the rows present in both take the current period's values; with
    ''' UpdatePrimaryKala the goods' opening stock, and with UpdateSetting the program settings and
    ''' company details, are replaced by the current period's. Column lists are read from the
    ''' target table, so both databases must have the same layout. All or nothing.
    ''' </summary>
    Public Function SaveDefine(ByVal DBNameNewPeriod As String, ByVal OldDbname As String, ByVal UpdatePeople As Boolean, ByVal UpdatePrimaryKala As Boolean, ByVal UpdateSetting As Boolean, ByVal UpdateKala As Boolean) As Boolean
        Dim Scope As New CommittableTransaction()
        Try
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Open Then PublicFunction.NewConectionBankToTax.Open()
            PublicFunction.NewConectionBankToTax.EnlistTransaction(Scope)
            ' Mode 0 adds the missing rows, 1 also updates the rows present in both, 2 replaces all.
            For Each T As String In New String() {"Define_FloatingGroupName", "Define_FloatingCoding", "Define_User", "Define_Visitor", "Define_People", "Define_Anbar", "Define_Kala", "Define_Service", "Define_Bank", "Define_Box", "Define_Charge", "Define_Daramad", "Define_Sarmayeh", "Define_Amval"}
                CopyDefine(T, If((T = "Define_People" And UpdatePeople) Or (T = "Define_Kala" And UpdateKala), 1, 0), DBNameNewPeriod, OldDbname)
            Next
            If UpdatePrimaryKala Then CopyDefine("Define_PrimaryKala", 2, DBNameNewPeriod, OldDbname)
            If UpdateSetting Then
                CopyDefine("SettingProgram", 2, DBNameNewPeriod, OldDbname)
                CopyDefine("Define_Company", 2, DBNameNewPeriod, OldDbname)
            End If
            Scope.Commit()
            Scope.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            MessageBox.Show("انتقال تعاریف با موفقیت انجام شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            Scope.Rollback()
            Scope.Dispose()
            If PublicFunction.NewConectionBankToTax.State <> ConnectionState.Closed Then PublicFunction.NewConectionBankToTax.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "TransferSanadToTaxPeriod", "SaveDefine")
            Return False
        End Try
    End Function

    Private Sub CopyDefine(ByVal TableName As String, ByVal Mode As Integer, ByVal DBNameNewPeriod As String, ByVal OldDbname As String)
        Dim Target As String = DBNameNewPeriod & ".dbo." & TableName
        Dim Source As String = OldDbname & ".dbo." & TableName
        Dim Sql As String = "DECLARE @Obj INT = OBJECT_ID(N'" & Target & "');" &
            "DECLARE @Cols NVARCHAR(MAX) = STUFF(( SELECT ',' + QUOTENAME(name) FROM " & DBNameNewPeriod & ".sys.columns WHERE object_id = @Obj AND is_computed = 0 FOR XML PATH('') ), 1, 1, '');" &
            "DECLARE @Set NVARCHAR(MAX) = STUFF(( SELECT ',t.' + QUOTENAME(name) + '=s.' + QUOTENAME(name) FROM " & DBNameNewPeriod & ".sys.columns WHERE object_id = @Obj AND is_computed = 0 AND is_identity = 0 FOR XML PATH('') ), 1, 1, '');" &
            "DECLARE @Ident BIT = ISNULL(OBJECTPROPERTY(@Obj, 'TableHasIdentity'), 0);" &
            "DECLARE @Sql NVARCHAR(MAX) = '';" &
            "IF @Mode = 2 SET @Sql = 'DELETE " & Target & ";';" &
            "IF @Mode = 1 AND @Set IS NOT NULL SET @Sql = 'UPDATE t SET ' + @Set + ' FROM " & Target & " t INNER JOIN " & Source & " s ON t.Id = s.Id;';" &
            "SET @Sql = @Sql + CASE WHEN @Ident = 1 THEN 'SET IDENTITY_INSERT " & Target & " ON;' ELSE '' END + 'INSERT INTO " & Target & " (' + @Cols + ') SELECT ' + @Cols + ' FROM " & Source & " s' + CASE WHEN @Mode = 2 THEN '' ELSE ' WHERE NOT EXISTS (SELECT 1 FROM " & Target & " t WHERE t.Id = s.Id)' END + ';' + CASE WHEN @Ident = 1 THEN 'SET IDENTITY_INSERT " & Target & " OFF;' ELSE '' END;" &
            "EXEC sp_executesql @Sql;"
        Using Cmd As New SqlCommand(Sql, PublicFunction.NewConectionBankToTax)
            Cmd.CommandTimeout = 0
            Cmd.Parameters.AddWithValue("@Mode", Mode)
            Cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
