''' <summary>
''' Copies customers, warehouses, products, cash boxes and bank accounts from a remote SQL Server
''' database into local tables. It later pulls stock quantities, prices and customer balances for
''' records already copied. The local database is reached through ConectionBank and the remote one
''' through the string in AlmasConnection, which SelectAlmasConnection must set before any remote
''' query runs. SoftwareInterfaces links each local ID (IdZarin) to a remote code (IdAlmas) under a
''' Type number, and every count, select and insert filters remote rows by the codes already linked
''' there. Stock updates resolve codes through the in-memory DtSoftwareInterfaces, so that cache
''' must be refilled after warehouses or products are linked.
''' </summary>
Public Class FrmAlmasSync
    ''' <summary>
    ''' Empty until TestConnectionAndDatabase succeeds. It then holds the tested string with
    ''' "Timeout=30" changed to "Timeout=0". Every remote query builds its own SqlConnection from
    ''' this value.
    ''' </summary>
    Public AlmasConnection As String = ""
    ''' <summary>
    ''' Cache of the SoftwareInterfaces rows of Type 1 and Type 4 only. FillDtSoftwareInterfaces
    ''' fills it and GetIdZarin reads it. After products or warehouses are linked it is out of date
    ''' until it is refilled.
    ''' </summary>
    Dim DtSoftwareInterfaces As New DataTable
    ''' <summary>
    ''' Order matters here. The remote connection string must exist before the count queries run.
    ''' Stale links are deleted before the cache is filled and before the counts are taken, so a
    ''' remote record whose local copy was deleted counts as unsynced again.
    ''' </summary>
    Private Sub FrmAlmasSync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SelectAlmasConnection() = False Then
            ' Without a working remote connection the form closes at once and the rest of the load
            ' sequence is skipped.
            Me.Close()
            Exit Sub
        End If
        SynceDeleteRecord()
        FillDtSoftwareInterfaces()
        ChkCountPeople()
        ChkCountAnbar()
        ChkCountKala()
        ChkCountBank()
        ChkCountBox()
        SyncAll.Focus()
    End Sub

    ''' <summary>
    ''' Removes links whose local record no longer exists, with one DELETE per Type: 0 against
    ''' Define_People, 1 Define_Kala, 4 Define_Anbar, 5 Define_Box and 6 Define_Bank. Types 7 and 8,
    ''' which hold the connection settings, are left alone. On failure the error goes to GetError
    ''' and the form is closed.
    ''' </summary>
    Private Sub SynceDeleteRecord()
        ' Each method here opens ConectionBank only when it is not already open and closes it
        ' again afterwards. None of them relies on it staying open between calls.
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Try
            ' For example, a Type 4 row with IdZarin 15 is removed when Define_Anbar has no ID 15.
            ' The remote warehouse it pointed to is then counted and offered for import again.
            Using Cmd As New SqlClient.SqlCommand("Delete from SoftwareInterfaces where Type = 0 and IdZarin not in (select ID from Define_People); Delete from SoftwareInterfaces where Type = 1 and IdZarin not in (select ID from Define_Kala);Delete from SoftwareInterfaces where Type = 4 and IdZarin not in (select ID from Define_Anbar); Delete from SoftwareInterfaces where Type = 5 and IdZarin not in (select ID from Define_Box); Delete from SoftwareInterfaces where Type = 6 and IdZarin not in (select ID from Define_Bank);", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SynceDeleteRecord")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the cache. Clearing first matters because DataTable.Load adds to whatever rows are
    ''' already present.
    ''' </summary>
    Private Sub FillDtSoftwareInterfaces()
        Try
            DtSoftwareInterfaces.Clear()
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Only Types 1 and 4 are loaded, because GetIdZarin only has to resolve products and
            ' warehouses.
            Using Cmd As New SqlClient.SqlCommand("select * from SoftwareInterfaces Where Type=1 or Type=4", ConectionBank)
                DtSoftwareInterfaces.Load(Cmd.ExecuteReader)
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "FillDtSoftwareInterfaces")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Finds a working remote connection string and leaves it in AlmasConnection, as a side effect
    ''' of TestConnectionAndDatabase. Stored settings come from the Type 7 and Type 8 rows of
    ''' SoftwareInterfaces. If they are missing or fail, FrmAlmasSetConnection is shown and its
    ''' result is tested instead. Returns False only when that second test fails or an exception
    ''' occurs, which makes the load handler close the form.
    ''' </summary>
    Private Function SelectAlmasConnection() As Boolean
        Try
            Dim dt As New DataTable
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' Ordering by Type puts the Type 7 row first and the Type 8 row second when there is
            ' one of each. The indexing below depends on that order.
            Using Cmd As New SqlClient.SqlCommand("Select * From SoftwareInterfaces where type=7 or type=8 order by Type", ConectionBank)
                dt.Load(Cmd.ExecuteReader)
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' Any count other than exactly two, such as no saved settings or an extra row, goes
            ' straight to the setup dialog.
            If dt.Rows.Count = 2 Then
                ' The Type 7 row supplies the server (IdZarin) and database (IdAlmas), and the
                ' Type 8 row supplies the user (IdZarin) and password (IdAlmas). The 30-second
                ' timeout applies only to this test, because a successful test rewrites it to 0.
                If Not TestConnectionAndDatabase("Data Source=" & dt.Rows(0)("IdZarin").ToString & ";Initial Catalog=" & dt.Rows(0)("IdAlmas").ToString & ";User ID=" & dt.Rows(1)("IdZarin").ToString & ";Password=" & dt.Rows(1)("IdAlmas").ToString & ";Connection Timeout=30") Then
                    MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد , ابتدا تنظیمات مربوط به اتصال را انجام دهید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Using FrmAlmasSetConnection As New FrmAlmasSetConnection
                        FrmAlmasSetConnection.ShowDialog()
                        ' Whatever string the dialog exposes is tested next, even if the user
                        ' closed the dialog without saving. The test stores it in AlmasConnection
                        ' only if the connection opens.
                        AlmasConnection = FrmAlmasSetConnection.AlmasConnection
                    End Using
                    If Not TestConnectionAndDatabase(AlmasConnection) Then
                        MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                End If
                ' Reached both when the stored settings open and when the dialog's string opens.
                Return True
            Else
                MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد , ابتدا تنظیمات مربوط به اتصال را انجام دهید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Using FrmAlmasSetConnection As New FrmAlmasSetConnection
                    FrmAlmasSetConnection.ShowDialog()
                    AlmasConnection = FrmAlmasSetConnection.AlmasConnection
                End Using
                If Not TestConnectionAndDatabase(AlmasConnection) Then
                    MessageBox.Show("ارتباط با سرور الماس برقرار نمی باشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens and closes a throwaway connection to prove the string works. It then stores the string
    ''' in the AlmasConnection field, so later remote queries use the rewritten timeout. The local
    ''' variable shadows the field, which is why the store uses Me. Any exception, including one
    ''' from a malformed string, gives False and leaves the field unchanged.
    ''' </summary>
    Private Function TestConnectionAndDatabase(ConString As String) As Boolean
        Try
            Dim AlmasConnection As New SqlClient.SqlConnection(ConString)
            If Not AlmasConnection.State = ConnectionState.Open Then
                AlmasConnection.Open()
            End If
            If Not AlmasConnection.State = ConnectionState.Closed Then
                AlmasConnection.Close()
            End If
            ' The replacement is purely textual: "Connection Timeout=30" becomes "Connection
            ' Timeout=0". A string from the dialog without that exact text is stored unchanged.
            ConString = ConString.Replace("Timeout=30", "Timeout=0")
            Me.AlmasConnection = ConString
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts remote customers with no mapping and enables the button only when the count is
    ''' nonzero. The mapped codes are compared exactly as stored.
    ''' </summary>
    Private Sub ChkCountPeople()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim StrId As String = GetPeople()
            ' GetPeople returns "0" when no customer links exist or the lookup fails; the WHERE
            ' clause is then dropped and every remote customer is counted. Otherwise the quoted
            ' code list, such as N'C1',N'C2', becomes a NOT IN filter.
            Dim str As String = "Select Count(CustCode) As CountPeople from SalCustDef" & If(StrId = "0", "", " where CustCode not in (" & StrId & ")")
            Dim rdr As SqlClient.SqlDataReader = Nothing
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                rdr = cmd.ExecuteReader
                rdr.Read()
                ' The count is written into the text box and later compared to 0 as a number,
                ' which relies on Visual Basic's string-to-number conversion.
                TxtPeople.Text = rdr("CountPeople")
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If TxtPeople.Text = 0 Then
                BtnSyncPeople.Enabled = False
            Else
                BtnSyncPeople.Enabled = True
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "ChkCountPeople")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a comma-separated SQL list of the remote codes linked under the given Type. Each code
    ''' becomes an N-prefixed literal with its single quotes doubled, so A1 and O'B become
    ''' N'A1',N'O''B'. When removeSpaces is set, spaces are stripped first. Returns an empty string
    ''' when nothing is linked. Exceptions go to the caller, whose catch also closes ConectionBank.
    ''' </summary>
    Private Function GetAlmasIdList(ByVal type As Integer, ByVal removeSpaces As Boolean) As String
        Dim dt As New DataTable
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Using Cmd As New SqlClient.SqlCommand("SELECT IdAlmas FROM SoftwareInterfaces WHERE Type=@Type", ConectionBank)
            Cmd.Parameters.AddWithValue("@Type", type)
            dt.Load(Cmd.ExecuteReader)
        End Using
        If Not ConectionBank.State = ConnectionState.Closed Then
            ConectionBank.Close()
        End If
        Dim Items As New System.Collections.Generic.List(Of String)
        For Each row As DataRow In dt.Rows
            Dim Id As String = row("IdAlmas").ToString
            If removeSpaces Then Id = Id.Replace(" ", "")
            ' Doubling quotes stops a code that contains an apostrophe from ending the literal
            ' early once the list is pasted into the remote query text.
            Items.Add("N'" & Id.Replace("'", "''") & "'")
        Next
        Return String.Join(",", Items)
    End Function

    ''' <summary>
    ''' Unlike the other Get functions, this one signals "no links" with a bare "0". ChkCountPeople
    ''' and SelectPeople test for it to drop their filter, and SelectMoeinPeople replaces it with
    ''' N'0'.
    ''' </summary>
    Private Function GetPeople() As String
        Try
            Dim Result As String = GetAlmasIdList(0, False)
            If Result.Length = 0 Then
                Return "0"
            End If
            Return Result
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            ' A failed lookup cannot be told apart from an empty one, so callers then treat every
            ' remote customer as unlinked.
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Reads unlinked remote customers, fetches a default province, city and route from the local
    ''' define_part table, and passes both to InsertPeople; the status line reports the outcome. The
    ''' isnull default means void is never null when InsertPeople compares it to 1.
    ''' </summary>
    Private Sub SelectPeople()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim dt As New DataTable
            Dim StrId As String = GetPeople()
            Dim str As String = "select CustCode, CmpName , Tel ,  mobile ,  Fax ,  Addr1 ,isnull(StateDef ,1) as StateDef ,isnull(CityDefSer,1) as CityDefSer,isnull(void,0) as void, ID , EconomicCode from SalCustDef  " & If(StrId = "0", "", " where CustCode  not in (" & StrId & ") ")
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            Dim rdr As SqlClient.SqlDataReader = Nothing
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If

            Dim IdOstan As Integer
            Dim IdCity As Integer
            Dim Idpart As Integer
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' TOP 1 without ORDER BY takes whichever define_part row the server returns first. Its
            ' IdOstan, IdCity and Code are given to every imported customer.
            Using Cmd As New SqlClient.SqlCommand("select top 1 Code,IdOstan,IdCity from define_part", ConectionBank)
                rdr = Cmd.ExecuteReader
                rdr.Read()
                ' HasRows is checked after Read, which just returns False on an empty result.
                If rdr.HasRows Then
                    IdOstan = rdr("IdOstan")
                    IdCity = rdr("IdCity")
                    Idpart = rdr("Code")
                Else
                    If Not ConectionBank.State = ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                    MessageBox.Show("هیچ مسیر پیش فرضی در سیستم تعریف نشده است , ابتدا یک استان , شهرستان و مسیر پیش فرض را جهت انتقال طرف حساب ها ثبت کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' When no default route exists nothing is inserted, and the remote rows read
                    ' above are discarded.
                    Exit Sub
                End If
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If

            If InsertPeople(dt, IdOstan, IdCity, Idpart) = True Then
                TxtNot.Text = "بروزرسانی طرف حساب ها با موفقیت انجام شد"
            Else
                TxtNot.Text = "بروز خطا در حین بروز رسانی طرف حساب ها"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectPeople")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts each remote customer into Define_People and links the new ID to its CustCode as Type
    ''' 0, all inside one SqlTransaction on ConectionBank. A single failed row rolls back every
    ''' customer and link from the run, so the same set stays unlinked for a retry. Fixed values
    ''' mark each customer as both buyer and seller, put it in group 1 (created by InsertGroup) and
    ''' give it the default route.
    ''' </summary>
    Private Function InsertPeople(ByVal dt As DataTable, IdOstan As String, IdCity As String, Idpart As String) As Boolean
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim Trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی طرف حساب ها"
            ' DoEvents lets the status text repaint before the loop starts. The click handler has
            ' already disabled the sync buttons.
            Application.DoEvents()
            Pb.Value = 0
            Pb.Step = 1
            ' The maximum is one more than the row count, so the bar stays one step short during
            ' the loop. With 3 rows it runs to 3 of 4, is set to 4 after the commit and is then
            ' reset to 0.
            Pb.Maximum = dt.Rows.Count + 1
            For Each dr In dt.Rows
                Dim IdPeople As Integer
                ' SELECT @@IDENTITY after the insert makes ExecuteScalar return the ID just
                ' generated, and that ID becomes IdZarin in the link row.
                Using Cmd As New SqlClient.SqlCommand("insert into Define_People(Nam , Tell1 , Tell2 , Fax , Address , Buyer , Seller , Other , GValue , GValueMon , AllMoney , State , Rate , IdOstan , IdCity , IdPart , Activ , ChkIdGroup ,IdGroup, D_Dat , MelliCode , EconomicCode , MCode) Values (@Nam , @Tell1 , @Tell2 , @Fax , @Address , @Buyer , @Seller , @Other , @GValue , @GValueMon , @AllMoney , @State , @Rate , @IdOstan , @IdCity , @IdPart , @Activ , @ChkIdGroup,@IdGroup , @D_Dat , @MelliCode , @EconomicCode , @MCode )SELECT @@IDENTITY", ConectionBank)
                    Cmd.Parameters.AddWithValue("@Nam", SqlDbType.NVarChar).Value = dr("CmpName")
                    Cmd.Parameters.AddWithValue("@Tell1", SqlDbType.NVarChar).Value = dr("Tel")
                    Cmd.Parameters.AddWithValue("@Tell2", SqlDbType.NVarChar).Value = dr("mobile")
                    Cmd.Parameters.AddWithValue("@Fax", SqlDbType.NVarChar).Value = dr("Fax")
                    Cmd.Parameters.AddWithValue("@Address", SqlDbType.NVarChar).Value = dr("Addr1")
                    Cmd.Parameters.AddWithValue("@Buyer", SqlDbType.Bit).Value = 1
                    Cmd.Parameters.AddWithValue("@Seller", SqlDbType.Bit).Value = 1
                    Cmd.Parameters.AddWithValue("@Other", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@GValue", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@GValueMon", SqlDbType.BigInt).Value = 0
                    Cmd.Parameters.AddWithValue("@AllMoney", SqlDbType.BigInt).Value = 0
                    Cmd.Parameters.AddWithValue("@State", SqlDbType.Int).Value = "بی حساب"
                    Cmd.Parameters.AddWithValue("@Rate", SqlDbType.Int).Value = 0
                    Cmd.Parameters.AddWithValue("@IdOstan", SqlDbType.BigInt).Value = IdOstan
                    Cmd.Parameters.AddWithValue("@IdCity", SqlDbType.BigInt).Value = IdCity
                    Cmd.Parameters.AddWithValue("@IdPart", SqlDbType.BigInt).Value = Idpart
                    ' A remote void of 1 makes the local customer inactive (0). A void of 0, the
                    ' isnull default, makes it active (1).
                    Cmd.Parameters.AddWithValue("@Activ", SqlDbType.Bit).Value = If(dr("void") = 1, 0, 1)
                    Cmd.Parameters.AddWithValue("@ChkIdGroup", SqlDbType.Bit).Value = 1
                    Cmd.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = 1
                    Cmd.Parameters.AddWithValue("@D_Dat", SqlDbType.NVarChar).Value = GetDate(0).ToString
                    Cmd.Parameters.AddWithValue("@MelliCode", SqlDbType.NVarChar).Value = dr("ID")
                    Cmd.Parameters.AddWithValue("@EconomicCode", SqlDbType.NVarChar).Value = dr("EconomicCode")
                    Cmd.Parameters.AddWithValue("@MCode", SqlDbType.NVarChar).Value = dr("CustCode")
                    Cmd.Transaction = Trans
                    IdPeople = Cmd.ExecuteScalar
                    Cmd.Parameters.Clear()
                End Using
                ' The IF guard only skips the link row when this CustCode is already linked as
                ' Type 0. The Define_People insert above has run either way.
                Using Cmd As New SqlClient.SqlCommand("if(SELECT Count(IdAlmas) FROM SoftwareInterfaces WHERE type=0 and IdAlmas=@IdAlmas)=0  INSERT INTO SoftwareInterfaces(IdZarin ,IdAlmas,Type) VALUES(@IdZarin,@IdAlmas,@Type);", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = IdPeople
                    Cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = dr("CustCode")
                    Cmd.Parameters.AddWithValue("@type", SqlDbType.NVarChar).Value = "0"
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            ' The commit happens once, after all rows. The bar is then filled and cleared so it
            ' starts empty for the next step.
            Trans.Commit()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            ' The rollback discards every customer and link inserted so far in this run. GetError
            ' reports the exception, and returning False makes SelectPeople show the failure text.
            Trans.Rollback()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertPeople")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts remote warehouses in InvDef whose InvCode is not linked as Type 4, and enables
    ''' BtnSyncAnbar only for a nonzero count. GetAnbar always returns a non-empty list, so the NOT
    ''' IN clause stays in place even when nothing is linked yet.
    ''' </summary>
    Private Sub ChkCountAnbar()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim StrId As String = GetAnbar()
            Dim str As String = "Select Count(InvCode) As CountAnbar from InvDef where InvCode not in (" & StrId & ")"
            Dim rdr As SqlClient.SqlDataReader = Nothing
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                rdr = cmd.ExecuteReader
                rdr.Read()
                TxtAnbar.Text = rdr("CountAnbar")
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            ' The same text box also gates BtnSyncPrice, which will not run until it shows "0".
            If TxtAnbar.Text = 0 Then
                BtnSyncAnbar.Enabled = False
            Else
                BtnSyncAnbar.Enabled = True
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "ChkCountAnbar")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the quoted Type 4 code list, or '0' when there are none or the lookup fails, so the
    ''' NOT IN ('0') clause stays valid. With that fallback, only a remote code exactly equal to 0
    ''' is excluded.
    ''' </summary>
    Private Function GetAnbar() As String
        Try
            Dim Result As String = GetAlmasIdList(4, False)
            If Result.Length = 0 Then
                Return "'0'"
            End If
            Return Result
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return "'0'"
        End Try
    End Function

    ''' <summary>
    ''' Reads unlinked warehouses with their name and description, passes them to InsertAnbar and
    ''' reports the outcome in TxtNot.
    ''' </summary>
    Private Sub SelectAnbar()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim dt As New DataTable
            Dim StrId As String = GetAnbar()
            Dim str As String = "select InvCode,cast(FName as nvarchar(max)) as FName , cast(FDesc as nvarchar(max)) as FDesc  from InvDef where InvCode not in (" & StrId & ")"
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If InsertAnbar(dt) = True Then
                TxtNot.Text = "بروز رسانی انبار با موفقیت انجام شد"
            Else
                TxtNot.Text = "بروز خطا در حین بروز رسانی انبار"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectAnbar")
        End Try
    End Sub

    ''' <summary>
    ''' Creates an active, undamaged Define_Anbar row for each remote warehouse and links the new ID
    ''' to its InvCode as Type 4, all in one transaction. Unlike InsertPeople, no DoEvents runs
    ''' before the loop, so the status text first repaints after the first row.
    ''' </summary>
    Private Function InsertAnbar(ByVal dt As DataTable) As Boolean
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim Trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی انبار"
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dt.Rows.Count + 1
            For Each dr In dt.Rows
                Dim idanbar As Integer
                Using Cmd As New SqlClient.SqlCommand("insert into Define_Anbar (nam , discription ,SetDeActiv,DamageState  ) Values (@nam , @discription , @SetDeActiv, @DamageState )SELECT @@IDENTITY", ConectionBank)
                    Cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = dr("FName")
                    Cmd.Parameters.AddWithValue("@discription", SqlDbType.NVarChar).Value = dr("FDesc")
                    Cmd.Parameters.AddWithValue("@SetDeActiv", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@DamageState", SqlDbType.Bit).Value = 0
                    Cmd.Transaction = Trans
                    idanbar = Cmd.ExecuteScalar
                    Cmd.Parameters.Clear()
                End Using
                ' Type 4 links written here are not in DtSoftwareInterfaces until
                ' FillDtSoftwareInterfaces runs again. BtnSyncAnbar_Click calls it right
                ' afterwards.
                Using Cmd As New SqlClient.SqlCommand("if(SELECT Count(IdAlmas) FROM SoftwareInterfaces WHERE type=4 AND IdAlmas=@IdAlmas)=0  INSERT INTO SoftwareInterfaces(IdZarin ,IdAlmas,Type) VALUES(@IdZarin,@IdAlmas,@Type)", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = idanbar
                    Cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = dr("InvCode")
                    Cmd.Parameters.AddWithValue("@type", SqlDbType.NVarChar).Value = "4"
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            Trans.Commit()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertAnbar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts remote products in InvPrdDef that are not linked as Type 1 and toggles BtnSyncKala
    ''' like the other counters. This count also gates the price sync.
    ''' </summary>
    Private Sub ChkCountKala()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim StrId As String = GetKala()
            Dim str As String = "Select Count(PrdCode) As CountKala from InvPrdDef where PrdCode not in (" & StrId & ")"
            Dim rdr As SqlClient.SqlDataReader = Nothing
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                rdr = cmd.ExecuteReader
                rdr.Read()
                TxtKala.Text = rdr("CountKala")
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If TxtKala.Text = 0 Then
                BtnSyncKala.Enabled = False
            Else
                BtnSyncKala.Enabled = True
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "ChkCountKala")
        End Try
    End Sub

    ''' <summary>
    ''' Supplies the Type 1 code list. It is used to leave linked products out of the import and, in
    ''' SelectKalaPrice, to keep only linked products. Returns '0' when there are none or the lookup
    ''' fails.
    ''' </summary>
    Private Function GetKala() As String
        Try
            Dim Result As String = GetAlmasIdList(1, False)
            If Result.Length = 0 Then
                Return "'0'"
            End If
            Return Result
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return "'0'"
        End Try
    End Function

    ''' <summary>
    ''' Reads unlinked products with their name and a void flag that defaults to 0, and passes them
    ''' to InsertKala.
    ''' </summary>
    Private Sub SelectKala()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim dt As New DataTable
            Dim StrId As String = GetKala()
            ' Goods codes are compared exactly as stored, with no space removal.
            Dim str As String = "select PrdCode,cast(FName as nvarchar(max)) as FName , isnull(cast(void as bigint),0) as void from InvPrdDef where PrdCode not in (" & StrId & ")"
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If InsertKala(dt) = True Then
                TxtNot.Text = "بروز رسانی کالاها با موفقیت انجام شد"
            Else
                TxtNot.Text = "بروز خطا در حین بروز رسانی کالاها"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectKala")
        End Try
    End Sub

    ''' <summary>
    ''' Creates one Define_Kala row per remote product, with group, subgroup and unit all set to 1;
    ''' InsertOneGroup, InsertTwoGroup and InsertVahed make sure those rows exist. It links the new
    ''' ID to the PrdCode as Type 1 in the same transaction. The remote product code is also stored
    ''' in Ex_Date.
    ''' </summary>
    Private Function InsertKala(ByVal dt As DataTable) As Boolean
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim Trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی کالاها"
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dt.Rows.Count + 1
            For Each dr In dt.Rows
                Dim idkala As Integer
                Using Cmd As New SqlClient.SqlCommand("insert into Define_kala (IdCodeOne , IdCodeTwo , IdVahed , Nam , Ex_Date , DK , DK_KOL , DK_JOZ , WK , WK_KOL , WK_JOZ , LF , LF_Value , HF , HF_Value , Activ , Cashing , Size ,WidthKala, HightKala , TopKala ) Values (@IdCodeOne , @IdCodeTwo , @IdVahed , @Nam , @Ex_Date , @DK , @DK_KOL , @DK_JOZ , @WK , @WK_KOL , @WK_JOZ , @LF , @LF_Value , @HF , @HF_Value , @Activ , @Cashing , @Size , @WidthKala , @HightKala , @TopKala)SELECT @@IDENTITY", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdCodeOne", SqlDbType.BigInt).Value = 1
                    Cmd.Parameters.AddWithValue("@IdCodeTwo", SqlDbType.BigInt).Value = 1
                    Cmd.Parameters.AddWithValue("@IdVahed", SqlDbType.BigInt).Value = 1
                    Cmd.Parameters.AddWithValue("@Nam", SqlDbType.NVarChar).Value = dr("FName")
                    Cmd.Parameters.AddWithValue("@Ex_Date", SqlDbType.NVarChar).Value = dr("PrdCode")
                    Cmd.Parameters.AddWithValue("@DK", SqlDbType.Bit).Value = 1
                    Cmd.Parameters.AddWithValue("@DK_KOL", SqlDbType.BigInt).Value = 1
                    Cmd.Parameters.AddWithValue("@DK_JOZ", SqlDbType.Float).Value = 1
                    Cmd.Parameters.AddWithValue("@WK", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@WK_KOL", SqlDbType.Float).Value = 0
                    Cmd.Parameters.AddWithValue("@WK_JOZ", SqlDbType.Float).Value = 0
                    Cmd.Parameters.AddWithValue("@LF", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@LF_Value", SqlDbType.Float).Value = 0
                    Cmd.Parameters.AddWithValue("@HF", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@HF_Value", SqlDbType.Float).Value = 0
                    ' void comes from isnull(cast(void as bigint),0), so 1 gives an inactive
                    ' product and any other value an active one.
                    Cmd.Parameters.AddWithValue("@Activ", SqlDbType.Bit).Value = If(dr("void") = 1, 0, 1)
                    Cmd.Parameters.AddWithValue("@Cashing", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@Size", SqlDbType.Bit).Value = 0
                    Cmd.Parameters.AddWithValue("@WidthKala", SqlDbType.Float).Value = 0
                    Cmd.Parameters.AddWithValue("@HightKala", SqlDbType.Float).Value = 0
                    Cmd.Parameters.AddWithValue("@TopKala", SqlDbType.Float).Value = 0
                    Cmd.Transaction = Trans
                    idkala = Cmd.ExecuteScalar
                    Cmd.Parameters.Clear()
                End Using
                ' SelectKalaPrice later uses these Type 1 links, once the cache is refilled, to
                ' decide which products get stock rows.
                Using Cmd As New SqlClient.SqlCommand("if(SELECT Count(IdAlmas) FROM SoftwareInterfaces WHERE type=1 AND IdAlmas=@IdAlmas)=0  INSERT INTO SoftwareInterfaces(IdZarin ,IdAlmas,Type) VALUES(@IdZarin,@IdAlmas,@Type);", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = idkala
                    Cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = dr("PrdCode")
                    Cmd.Parameters.AddWithValue("@type", SqlDbType.NVarChar).Value = "1"
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            Trans.Commit()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertKala")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes sure Define_Group_P has a row with the explicit ID 1, the group every imported
    ''' customer receives. IDENTITY_INSERT is on only for this batch so the fixed ID can be written
    ''' into the identity column. The IF guard leaves an existing group 1 untouched, so repeated
    ''' runs add nothing.
    ''' </summary>
    Private Sub InsertGroup()
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Try
            Using Cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT Define_Group_P ON ; if(SELECT Count(id) FROM Define_Group_P WHERE id=@id) = 0 INSERT INTO Define_Group_P(id,nam,Cash1,Cash2,Cash3,Cash4,Cash5,Cash6,CashP1,CashP2,CashP3,CashP4,CashP5,CashP6,DCash1,DCash2,DCash3,DP1,DP2,DP3,Hajm,KalaCash,HKalaCash,KindCost,GroupValue,GroupValueMon,GroupPeople,Chk1,Chk2,Chk3,Chk4,Chk5,Chk6,DChk1,DChk2,DChk3,DCard) VALUES(@id,@nam,@Cash1,@Cash2,@Cash3,@Cash4,@Cash5,@Cash6,@CashP1,@CashP2,@CashP3,@CashP4,@CashP5,@CashP6,@DCash1,@DCash2,@DCash3,@DP1,@DP2,@DP3,@Hajm,@KalaCash,@HKalaCash,@KindCost,@GroupValue,@GroupValueMon,@GroupPeople,@Chk1,@Chk2,@Chk3,@Chk4,@Chk5,@Chk6,@DChk1,@DChk2,@DChk3,@DCard);SET IDENTITY_INSERT Define_Group_P OFF;", ConectionBank)
                Cmd.Parameters.AddWithValue("@id", SqlDbType.BigInt).Value = 1
                Cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = "گروه ویژه پیش فرض"
                Cmd.Parameters.AddWithValue("@Cash1", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash2", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash3", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash4", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash5", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Cash6", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@CashP1", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@CashP2", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@CashP3", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@CashP4", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@CashP5", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@CashP6", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@DCash1", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DCash2", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DCash3", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DP1", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DP2", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DP3", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@Chk1", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Chk2", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Chk3", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Chk4", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Chk5", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@Chk6", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@DChk1", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DChk2", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@DChk3", SqlDbType.Float).Value = 0
                Cmd.Parameters.AddWithValue("@Hajm", SqlDbType.Bit).Value = 1
                Cmd.Parameters.AddWithValue("@KalaCash", SqlDbType.Bit).Value = 1
                Cmd.Parameters.AddWithValue("@HKalaCash", SqlDbType.Bit).Value = 1
                Cmd.Parameters.AddWithValue("@KindCost", SqlDbType.Int).Value = 1
                Cmd.Parameters.AddWithValue("@GroupValue", SqlDbType.Bit).Value = 0
                Cmd.Parameters.AddWithValue("@GroupPeople", SqlDbType.Bit).Value = 0
                Cmd.Parameters.AddWithValue("@GroupValueMon", SqlDbType.BigInt).Value = 0
                Cmd.Parameters.AddWithValue("@DCard", SqlDbType.Float).Value = 0
                ' Runs without a transaction. A failure is reported through GetError, and the
                ' customer import still goes ahead.
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertGroup")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as InsertGroup, for Define_OneGroup ID 1, the main group InsertKala references
    ''' through IdCodeOne.
    ''' </summary>
    Private Sub InsertOneGroup()
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Try
            Using Cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT Define_OneGroup ON ; if(SELECT Count(Id) FROM Define_OneGroup WHERE Id=@Id) = 0 INSERT INTO Define_OneGroup (Id ,NamOne,IdCodeOne) VALUES(@Id,@NamOne,@IdCodeOne);SET IDENTITY_INSERT Define_OneGroup OFF;", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = 1
                Cmd.Parameters.AddWithValue("@NamOne", SqlDbType.NVarChar).Value = "گروه اصلی پیش فرض"
                Cmd.Parameters.AddWithValue("@IdCodeOne", SqlDbType.BigInt).Value = 1
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertOneGroup")
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure Define_TwoGroup has ID 1, placed under main group 1, for the IdCodeTwo value that
    ''' InsertKala writes.
    ''' </summary>
    Private Sub InsertTwoGroup()
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Try
            Using Cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT Define_TwoGroup ON ; if(SELECT Count(Id) FROM Define_TwoGroup WHERE Id=@Id) = 0 INSERT INTO Define_TwoGroup (Id ,NamTwo,IdCodeTwo,IdOne) VALUES(@Id,@NamTwo,@IdCodeTwo,@IdOne);SET IDENTITY_INSERT Define_TwoGroup OFF;", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = 1
                Cmd.Parameters.AddWithValue("@NamTwo", SqlDbType.NVarChar).Value = "گروه فرعی پیش فرض"
                Cmd.Parameters.AddWithValue("@IdCodeTwo", SqlDbType.BigInt).Value = 1
                Cmd.Parameters.AddWithValue("@IdOne", SqlDbType.BigInt).Value = 1
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertTwoGroup")
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure Define_Vahed has ID 1, the unit InsertKala gives every product.
    ''' </summary>
    Private Sub InsertVahed()
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Try
            Using Cmd As New SqlClient.SqlCommand("SET IDENTITY_INSERT Define_Vahed ON ; if(SELECT Count(Id) FROM Define_Vahed WHERE Id=@Id) = 0 INSERT INTO Define_Vahed (Id ,Nam) VALUES(@Id,@Nam);SET IDENTITY_INSERT Define_Vahed OFF;", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = 1
                Cmd.Parameters.AddWithValue("@Nam", SqlDbType.NVarChar).Value = "واحد پیش فرض"
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertVahed")
        End Try
    End Sub

    ''' <summary>
    ''' Counts remote cash boxes in CashDef that are not linked as Type 5, and enables BtnSyncBox
    ''' only when some remain.
    ''' </summary>
    Private Sub ChkCountBox()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim StrId As String = GetBox()
            Dim str As String = "Select Count(CashCode) As CountBox from CashDef where CashCode not in (" & StrId & ")"
            Dim rdr As SqlClient.SqlDataReader = Nothing
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                rdr = cmd.ExecuteReader
                rdr.Read()
                TxtBox.Text = rdr("CountBox")
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If TxtBox.Text = 0 Then
                BtnSyncBox.Enabled = False
            Else
                BtnSyncBox.Enabled = True
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "ChkCountBox")
        End Try
    End Sub

    ''' <summary>
    ''' Type 5 code list for cash boxes, with the same '0' fallback as GetAnbar.
    ''' </summary>
    Private Function GetBox() As String
        Try
            Dim Result As String = GetAlmasIdList(5, False)
            If Result.Length = 0 Then
                Return "'0'"
            End If
            Return Result
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return "'0'"
        End Try
    End Function

    ''' <summary>
    ''' Reads unlinked cash boxes with their names and passes them to InsertBox.
    ''' </summary>
    Private Sub SelectBox()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim dt As New DataTable
            Dim StrId As String = GetBox()
            Dim str As String = "select CashCode , cast(FName as nvarchar(max)) as FName From CashDef where CashCode not in (" & StrId & ")"
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If InsertBox(dt) = True Then
                TxtNot.Text = "بروز رسانی صندوق با موفقیت انجام شد"
            Else
                TxtNot.Text = "بروز خطا در حین بروز رسانی صندوق"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectBox")
        End Try
    End Sub

    ''' <summary>
    ''' Creates one Define_Box row per remote cash box, with a zero balance and the value of
    ''' GetDate(0) as its date, and links each new ID to its CashCode as Type 5 in one transaction.
    ''' </summary>
    Private Function InsertBox(ByVal dt As DataTable) As Boolean
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim Trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی صندوق"
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dt.Rows.Count + 1
            For Each dr In dt.Rows
                Dim IdBox As Integer
                Using Cmd As New SqlClient.SqlCommand("insert into Define_Box (nam , AllMoney ,D_Date  ) Values (@nam , @AllMoney , @D_Date )SELECT @@IDENTITY", ConectionBank)
                    Cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = dr("FName")
                    Cmd.Parameters.AddWithValue("@AllMoney", SqlDbType.BigInt).Value = 0
                    Cmd.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = GetDate(0)
                    Cmd.Transaction = Trans
                    IdBox = Cmd.ExecuteScalar
                    Cmd.Parameters.Clear()
                End Using
                Using Cmd As New SqlClient.SqlCommand("if(SELECT Count(IdAlmas) FROM SoftwareInterfaces WHERE type=5 AND IdAlmas=@IdAlmas)=0  INSERT INTO SoftwareInterfaces(IdZarin ,IdAlmas,Type) VALUES ( @IdZarin , @IdAlmas , @Type)", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = IdBox
                    Cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = dr("CashCode")
                    Cmd.Parameters.AddWithValue("@type", SqlDbType.NVarChar).Value = "5"
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            Trans.Commit()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertBox")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts rows of the bank-to-account join, so a remote bank with three unlinked accounts adds
    ''' three to the count, one per AccBankCode not linked as Type 6.
    ''' </summary>
    Private Sub ChkCountBank()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim StrId As String = GetBank()
            Dim str As String = "Select Count(AccBankCode) As CountBank from CashBankDef inner join CashAccBankDef On CashAccBankDef.BankCode=CashBankDef.BankCode where AccBankCode not in (" & StrId & ")"
            Dim rdr As SqlClient.SqlDataReader = Nothing
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                rdr = cmd.ExecuteReader
                rdr.Read()
                TxtBank.Text = rdr("CountBank")
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If TxtBank.Text = 0 Then
                BtnSyncBank.Enabled = False
            Else
                BtnSyncBank.Enabled = True
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "ChkCountBank")
        End Try
    End Sub

    ''' <summary>
    ''' Type 6 list of linked account codes, or '0' when there are none or the lookup fails.
    ''' </summary>
    Private Function GetBank() As String
        Try
            Dim Result As String = GetAlmasIdList(6, False)
            If Result.Length = 0 Then
                Return "'0'"
            End If
            Return Result
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return "'0'"
        End Try
    End Function

    ''' <summary>
    ''' Reads unlinked bank accounts with the bank name, branch, account number and void flag, then
    ''' passes them to InsertBank.
    ''' </summary>
    Private Sub SelectBank()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim dt As New DataTable
            Dim StrId As String = GetBank()
            ' Bank names, branch names and account numbers are cast to nvarchar(max), so they
            ' arrive whole. One local bank row is created per AccBankCode.
            Dim str As String = "select AccBankCode , cast(CashBankDef.FName as nvarchar(max)) as FName , cast(CashAccBankDef.BranchName as nvarchar(max)) as BranchName , cast(CashAccBankDef.AccNo as nvarchar(max)) as AccNo , cast(CashAccBankDef.Void as nvarchar) as Void   From CashBankDef inner join CashAccBankDef On CashAccBankDef.BankCode=CashBankDef.BankCode where AccBankCode not in (" & StrId & ")"
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If InsertBank(dt) = True Then
                TxtNot.Text = "بروز رسانی بانک با موفقیت انجام شد"
            Else
                TxtNot.Text = "بروز خطا در حین بروز رسانی بانک"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectBank")
        End Try
    End Sub

    ''' <summary>
    ''' Creates one Define_Bank row per remote account and links its ID to the AccBankCode as Type
    ''' 6. The remote Void text goes into State, nam is left empty and the balance starts at 0.
    ''' </summary>
    Private Function InsertBank(ByVal dt As DataTable) As Boolean
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim Trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی بانک"
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dt.Rows.Count + 1
            For Each dr In dt.Rows
                Dim IdBank As Integer
                Using Cmd As New SqlClient.SqlCommand("insert into Define_Bank (n_bank , shobeh ,number_n , nam , AllMoney , State , D_Date ) Values (@n_bank , @shobeh , @number_n , @nam , @AllMoney , @State , @D_Date)SELECT @@IDENTITY", ConectionBank)
                    Cmd.Parameters.AddWithValue("@n_bank", SqlDbType.NVarChar).Value = dr("FName")
                    Cmd.Parameters.AddWithValue("@shobeh", SqlDbType.NVarChar).Value = dr("BranchName")
                    Cmd.Parameters.AddWithValue("@number_n", SqlDbType.NVarChar).Value = dr("AccNo")
                    Cmd.Parameters.AddWithValue("@nam", SqlDbType.NVarChar).Value = ""
                    Cmd.Parameters.AddWithValue("@AllMoney", SqlDbType.NVarChar).Value = 0
                    Cmd.Parameters.AddWithValue("@State", SqlDbType.NVarChar).Value = dr("Void")
                    Cmd.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = GetDate(0)
                    Cmd.Transaction = Trans
                    IdBank = Cmd.ExecuteScalar
                    Cmd.Parameters.Clear()
                End Using
                Using Cmd As New SqlClient.SqlCommand("if(SELECT Count(IdAlmas) FROM SoftwareInterfaces WHERE type=6 AND IdAlmas=@IdAlmas)=0  INSERT INTO SoftwareInterfaces(IdZarin ,IdAlmas,Type) VALUES ( @IdZarin , @IdAlmas , @Type);", ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdZarin", SqlDbType.NVarChar).Value = IdBank
                    Cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = dr("AccBankCode")
                    Cmd.Parameters.AddWithValue("@type", SqlDbType.NVarChar).Value = "6"
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            Trans.Commit()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertBank")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pulls stock per warehouse and product, for linked products only, and upserts it into
    ''' Define_PrimaryKala. It then zeroes and removes local rows that the remote result no longer
    ''' contains. The zeroing step is skipped when the upsert fails, so a failed run leaves the old
    ''' stock rows as they were.
    ''' </summary>
    Private Sub SelectKalaPrice()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            TxtNot.Text = "در حال بروزرسانی موجودی و قیمت کالاها"
            Application.DoEvents()
            Pb.Value = 0
            Dim dt As New DataTable
            Dim StrId As String = GetKala()
            ' TotalAmt sums Amt over document types 21 to 79, rounded to 2 places; amounts of 5
            ' and -2 give 3. Price is Price/amt from the latest document of type 21 or 25 with
            ' status 2 or more, preferring type 25, then the later date, then the higher number.
            ' The first four characters of GetDate(0) are both bounds of the FinancialYear range.
            ' HAVING drops pairs whose total is 0 or less, which is why GetIdZeroCount treats a
            ' missing pair as empty stock.
            Dim str As String = "SELECT DISTINCT 0 AS RowNumber, InvCode, PrdCode,isnull( round( SUM(CASE WHEN (DocTypeId > 20 AND DocTypeId < 80) Then Amt Else 0 END ),2) ,0)AS TotalAmt," &
                "isnull( (select top(1) Price/amt From vw_invdoc A where A.Prdcode=vw_InvDoc.PrdCode and doctypeid in (21,25) and status>=2 and price is not null order by doctypeid desc ,docdate desc,docno desc) ,0)as Price" &
                " FROM vw_InvDoc WITH (NOLOCK) WHERE 1 = 1 and PrdCode in  (" & StrId & ") and FinancialYear BETWEEN '" & GetDate(0).Substring(0, 4) & "' AND '" & GetDate(0).Substring(0, 4) & "'" &
                " GROUP BY InvCode, PrdCode HAVING round(SUM(CASE WHEN (DocTypeId > 20 AND DocTypeId < 80) THEN Amt ELSE 0 END), 2) > 0 ORDER BY PrdCode,InvCode"
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            ' Zeroing runs only after a successful upsert. GetIdZeroCount gets the same dt so it
            ' can see which pairs were just written.
            If InsertKalaByAnbar(dt) = True Then
                If UpdateZeroCount(GetIdZeroCount(dt)) Then
                    TxtNot.Text = "بروز رسانی موجودی و قیمت کالاها با موفقیت انجام شد"
                Else
                    TxtNot.Text = "بروز خطا در جین بروز رسانی موجودی و قیمت کالاها"
                End If
            Else
                TxtNot.Text = "بروز خطا در جین بروز رسانی موجودی و قیمت کالاها"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectKalaPrice")
        End Try
    End Sub


    ''' <summary>
    ''' Upserts one Define_PrimaryKala row per remote (warehouse, product) pair in a single
    ''' transaction. GetIdZarin turns the remote codes into local IDs, so DtSoftwareInterfaces must
    ''' already hold the Type 1 and Type 4 links. An unmatched code makes GetIdZarin throw, and the
    ''' whole batch is rolled back. An empty table returns True without touching the database.
    ''' </summary>
    Private Function InsertKalaByAnbar(dt As DataTable) As Boolean
        If dt.Rows.Count = 0 Then
            Return True
        End If
        ' Closing and then reopening gives the transaction a freshly opened connection, whatever
        ' state an earlier step left it in.
        If Not ConectionBank.State = ConnectionState.Closed Then
            ConectionBank.Close()
        End If
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی موجودی و قیمت کالاها"
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dt.Rows.Count + 1
            For Each row In dt.Rows
                ' The two COUNTs run over the same rows, so their sum is twice the number of
                ' matches and is 0 only when the pair has no row yet. Otherwise the existing row
                ' is overwritten.
                Using Cmd As New SqlClient.SqlCommand("If(Select Count(idkala) + count(IdAnbar) FROM Define_PrimaryKala WHERE idkala=@idkala And IdAnbar=@IdAnbar)=0 " &
                    "insert into Define_PrimaryKala (IdKala ,IdAnbar , Count_Kol , Count_Joz , Fe , Mon , D_date , Iduser) Values ( @IdKala , @IdAnbar , @Count_Kol , @Count_Joz , @Fe , @Mon , @D_date , @Iduser) " &
                    "Else " &
                    "UPDATE Define_PrimaryKala Set IdKala=@IdKala , IdAnbar=@IdAnbar , Count_Kol=@Count_Kol , Count_Joz=@Count_Joz , Fe=@Fe , Mon=@Mon , D_date=@D_date , Iduser=@Iduser where IdKala=@IdKala And IdAnbar=@IdAnbar", ConectionBank)
                    Cmd.Parameters.AddWithValue("@idkala", SqlDbType.BigInt).Value = GetIdZarin(1, row("PrdCode"))
                    Cmd.Parameters.AddWithValue("@IdAnbar", SqlDbType.BigInt).Value = GetIdZarin(4, row("InvCode"))
                    Cmd.Parameters.AddWithValue("@Count_Kol", SqlDbType.Float).Value = row("TotalAmt")
                    ' The whole count and the partial count both receive TotalAmt.
                    Cmd.Parameters.AddWithValue("@Count_Joz", SqlDbType.Float).Value = row("TotalAmt")
                    Cmd.Parameters.AddWithValue("@Fe", SqlDbType.BigInt).Value = row("Price")
                    ' Mon is quantity times unit price: a TotalAmt of 2.5 and a Price of 4000 give
                    ' 10000.
                    Cmd.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = row("TotalAmt") * row("Price")
                    Cmd.Parameters.AddWithValue("@D_date", SqlDbType.NVarChar).Value = GetDate(0)
                    Cmd.Parameters.AddWithValue("@Iduser", SqlDbType.NVarChar).Value = Id_User
                    Cmd.Transaction = trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            trans.Commit()
            trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            trans.Rollback()
            trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertKalaByAnbar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs three steps in one System.Transactions CommittableTransaction enlisted on
    ''' ConectionBank. It zeroes the listed Define_PrimaryKala IDs, deletes every row whose
    ''' Count_Kol is 0, then sets fe and Mon to 1 on rows whose fe is 0. Zeroing must come before
    ''' the delete so the listed rows are removed in the same run. An empty StrId skips only the
    ''' first step.
    ''' </summary>
    Private Function UpdateZeroCount(ByVal StrId As String) As Boolean
        Dim Trans As New Transactions.CommittableTransaction
        Try
            ' The close-then-open sequence means EnlistTransaction is called on a connection
            ' opened here.
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(Trans)
            If Not StrId = "" Then
                Using Cmd As New SqlClient.SqlCommand("Update Define_primarykala Set Count_Kol=0,Count_Joz=0 Where ID in (" & StrId & ")", ConectionBank)
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            ' The delete covers every row with a Count_Kol of 0, including rows zeroed before this
            ' run, not just the IDs passed in.
            Using Cmd As New SqlClient.SqlCommand("Delete From Define_PrimaryKala Where Count_Kol=0", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            ' Runs after the delete, so only the remaining rows with a zero price are changed.
            Using Cmd As New SqlClient.SqlCommand("update Define_PrimaryKala Set Mon=1,fe=1 Where fe=0", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            Trans.Commit()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "UpdateZeroCount1")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds local stock rows that the latest remote result no longer contains and returns their
    ''' IDs as a comma-separated list such as "7,12". Returns "" when there are none or on an error.
    ''' Only rows whose product and warehouse both map back to remote codes through
    ''' SoftwareInterfaces are checked; the rest are ignored.
    ''' </summary>
    Private Function GetIdZeroCount(Dt As DataTable) As String
        Try
            Dim dt2 As New DataTable
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' The two scalar subqueries turn IdKala and IdAnbar back into remote codes, and the
            ' outer WHERE drops rows where either lookup found nothing.
            Using Cmd As New SqlClient.SqlCommand("Select * From (Select Define_primarykala.ID, IdKalaAlmas=(Select idAlmas From SoftwareInterfaces Where IdZarin=Define_primarykala.IdKala And SoftwareInterfaces.[type]='1') ,IdAnbarAlmas=(Select idAlmas From SoftwareInterfaces Where IdZarin=Define_primarykala.IdAnbar And SoftwareInterfaces.[type]='4') From Define_primarykala) As AllData Where IdKalaAlmas Is not null And IdAnbarAlmas Is not null", ConectionBank)
                dt2.Load(Cmd.ExecuteReader)
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Dim StrId As String = ""
            For Each row As DataRow In dt2.Rows
                ' The filter is set on the caller's table view and stays set after the method
                ' returns. Quotes are doubled so a code containing an apostrophe still forms a
                ' valid expression.
                Dt.DefaultView.RowFilter = "InvCode='" & row("IdAnbarAlmas").ToString.Replace("'", "''") & "' And PrdCode='" & row("IdKalaAlmas").ToString.Replace("'", "''") & "'"
                If Dt.DefaultView.Count = 0 Then
                    ' A pair missing from dt means its remote total is now zero or below, so its
                    ' row is queued for zeroing.
                    StrId = StrId & row("ID") & ","
                End If
            Next
            ' Removes the trailing comma that the loop leaves behind.
            If Not StrId = "" Then StrId = StrId.Remove(StrId.Length - 1, 1)
            Return StrId
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "GetIdZeroCount")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Rewrites names in place by replacing two code points with two others in the Nam column of
    ''' define_kala and define_people. It covers every row in both tables, not only the rows just
    ''' imported.
    ''' </summary>
    Private Sub RepairArabicLetters()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As New SqlClient.SqlCommand("update define_kala set Nam=REPLACE(Nam,NCHAR(1610),NCHAR(1740));update define_kala set Nam=REPLACE(Nam,NCHAR(1603),NCHAR(1705));update define_people set Nam=REPLACE(Nam,NCHAR(1610),NCHAR(1740));update define_people set Nam=REPLACE(Nam,NCHAR(1603),NCHAR(1705))", ConectionBank)
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "RepairArabicLetters")
        End Try
    End Sub


    ''' <summary>
    ''' Computes a balance for each linked customer from the remote accounting view and passes it to
    ''' InsertMoeinPeople. Mande is SUM(Bed) minus SUM(Bes), so debits of 500 and credits of 200
    ''' give 300. Only accounts listed in SalCustAcc and centers found in SalCustDef are summed.
    ''' </summary>
    Private Sub SelectMoeinPeople()
        Dim Alconectn As New SqlClient.SqlConnection(AlmasConnection)
        Try
            Dim dt As New DataTable
            Dim StrId As String = GetPeople()
            ' When no customer is linked, GetPeople's "0" becomes N'0'. The IN list then stays
            ' valid and matches only a code equal to 0.
            Dim str As String = "SELECT CustCode , Mande=SUM(Bed) - SUM(Bes) FROM vw_AccSalInfo WITH (NOLOCK) WHERE AccountSer IN ( SELECT AccountSer FROM dbo.SalCustAcc) AND AccCenter1 IN ( SELECT CenterCode FROM SalCustDef) And CustCode in (" & If(StrId = "0", "N'0'", StrId) & ") GROUP BY CustCode "
            If Not Alconectn.State = ConnectionState.Open Then
                Alconectn.Open()
            End If
            Using cmd As New SqlClient.SqlCommand(str, Alconectn)
                dt.Load(cmd.ExecuteReader)
            End Using
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            If InsertMoeinPeople(dt) = True Then
                TxtNot.Text = "بروزرسانی معین طرف حساب ها با موفقیت انجام شد"
            Else
                TxtNot.Text = "بروز خطا در حین بروز رسانی معین طرف حساب ها"
            End If
        Catch ex As Exception
            If Not Alconectn.State = ConnectionState.Closed Then
                Alconectn.Close()
            End If
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "SelectMoeinPeople")
        End Try
    End Sub

    ''' <summary>
    ''' Writes each balance as text into the Mande column of the Type 0 link row whose IdAlmas
    ''' equals the trimmed CustCode, all in one transaction. Customers without remote balance rows
    ''' keep their previous Mande, and codes without a link row update nothing.
    ''' </summary>
    Private Function InsertMoeinPeople(ByVal dt As DataTable) As Boolean
        If Not ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Open()
        End If
        Dim Trans As SqlClient.SqlTransaction = ConectionBank.BeginTransaction
        Try
            TxtNot.Text = "در حال بروز رسانی معین طرف حساب ها"
            Pb.Value = 0
            Pb.Step = 1
            Pb.Maximum = dt.Rows.Count + 1
            For Each dr In dt.Rows
                Using Cmd As New SqlClient.SqlCommand("update SoftwareInterfaces set Mande=@Mande Where IdAlmas=@IdAlmas And Type=0", ConectionBank)
                    Cmd.Parameters.AddWithValue("@Mande", SqlDbType.NVarChar).Value = dr("Mande").ToString.Trim
                    Cmd.Parameters.AddWithValue("@IdAlmas", SqlDbType.NVarChar).Value = dr("CustCode").ToString.Trim
                    Cmd.Transaction = Trans
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                End Using
                Pb.Value += 1
                Application.DoEvents()
            Next
            Trans.Commit()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = Pb.Maximum
            Pb.Value = 0
            Return True
        Catch ex As Exception
            Trans.Rollback()
            Trans.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Pb.Value = 0
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmAlmasSync", "InsertMoeinPeople")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up the local ID for a remote code in DtSoftwareInterfaces, matching Type and IdAlmas
    ''' as text with quotes doubled. The first match wins. With no match, indexing rows(0) throws,
    ''' so the cache must be refilled after linking. Only Types 1 and 4 are cached.
    ''' </summary>
    Private Function GetIdZarin(ByVal type As String, ByVal Idalmas As String) As String
        Dim rows As DataRow() = DtSoftwareInterfaces.Select("Type ='" & type.Replace("'", "''") & "' and IdAlmas = '" & Idalmas.Replace("'", "''") & "' ")
        Return rows(0)("IdZarin")
    End Function

    ''' <summary>
    ''' Sets all eight sync controls at once. Click handlers call it with False first and True last.
    ''' </summary>
    Private Sub ButtonStat(Stat As Boolean)
        BtnSyncPeople.Enabled = Stat
        BtnSyncKala.Enabled = Stat
        BtnSyncAnbar.Enabled = Stat
        BtnSyncBank.Enabled = Stat
        BtnSyncBox.Enabled = Stat
        SyncAll.Enabled = Stat
        BtnSyncPrice.Enabled = Stat
        BtnSyncMoeinPeople.Enabled = Stat
    End Sub

    ''' <summary>
    ''' InsertGroup runs first because every imported customer is put into group 1.
    ''' RepairArabicLetters runs after the import so the new names are also rewritten.
    ''' ButtonStat(True) runs after ChkCountPeople, so it re-enables BtnSyncPeople whatever the
    ''' count.
    ''' </summary>
    Private Sub BtnSyncPeople_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncPeople.Click
        ButtonStat(False)
        InsertGroup()
        SelectPeople()
        ChkCountPeople()
        RepairArabicLetters()
        ButtonStat(True)
    End Sub

    ''' <summary>
    ''' Warehouses are synced first by calling their handler, which also refreshes the cache. The
    ''' default group, subgroup and unit must exist before SelectKala, because InsertKala references
    ''' ID 1 of each. The cache is refreshed again afterwards so the price sync can see the new Type
    ''' 1 links.
    ''' </summary>
    Private Sub BtnSyncKala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncKala.Click
        BtnSyncAnbar_Click(Nothing, Nothing)
        ButtonStat(False)
        InsertOneGroup()
        InsertTwoGroup()
        InsertVahed()
        SelectKala()
        FillDtSoftwareInterfaces()
        ChkCountKala()
        RepairArabicLetters()
        ButtonStat(True)
    End Sub

    ''' <summary>
    ''' Refilling DtSoftwareInterfaces after the import makes the new Type 4 links available to
    ''' GetIdZarin.
    ''' </summary>
    Private Sub BtnSyncAnbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncAnbar.Click
        ButtonStat(False)
        SelectAnbar()
        FillDtSoftwareInterfaces()
        ChkCountAnbar()
        ButtonStat(True)
    End Sub

    ''' <summary>
    ''' Bank links are not cached, so no cache refresh follows this import.
    ''' </summary>
    Private Sub BtnSyncBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncBank.Click
        ButtonStat(False)
        SelectBank()
        ChkCountBank()
        ButtonStat(True)
    End Sub

    ''' <summary>
    ''' Imports cash boxes and refreshes their count. As with banks, nothing here reads the cache.
    ''' </summary>
    Private Sub BtnSyncBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncBox.Click
        ButtonStat(False)
        SelectBox()
        ChkCountBox()
        ButtonStat(True)
    End Sub

    ''' <summary>
    ''' Runs customers, products (which already include warehouses), warehouses again, banks and
    ''' cash boxes. The second warehouse pass finds only warehouses added remotely in the meantime.
    ''' Each inner handler ends with ButtonStat(True), so the buttons are enabled between steps.
    ''' Stock prices and customer balances are not part of this run.
    ''' </summary>
    Private Sub SyncAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncAll.Click
        ButtonStat(False)
        BtnSyncPeople_Click(Nothing, Nothing)
        BtnSyncKala_Click(Nothing, Nothing)
        BtnSyncAnbar_Click(Nothing, Nothing)
        BtnSyncBank_Click(Nothing, Nothing)
        BtnSyncBox_Click(Nothing, Nothing)
        ButtonStat(True)
        TxtNot.Text = "عملیات بروزرسانی به پایان رسید"
    End Sub

    Private Sub BtnSyncPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncPrice.Click
        ' Prices need every remote product and warehouse linked, because GetIdZarin throws on an
        ' unlinked code. The check compares the text of the count boxes, so any text other than
        ' "0", such as text left by a failed count, also blocks the run.
        If (TxtKala.Text <> "0" Or TxtAnbar.Text <> "0") Then
            MessageBox.Show("ابتدا بروزرسانی های مربوط به کالا و انبار را انجام دهید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ButtonStat(False)
        SelectKalaPrice()
        ButtonStat(True)
    End Sub

    ''' <summary>
    ''' Balances are written onto existing Type 0 link rows, so only customers that are already
    ''' imported receive one.
    ''' </summary>
    Private Sub BtnSyncMoeinPeople_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyncMoeinPeople.Click
        ButtonStat(False)
        SelectMoeinPeople()
        ButtonStat(True)
    End Sub
End Class
