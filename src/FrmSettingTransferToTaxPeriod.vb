' Configures which server and accounting period the tax transfer uses, and stores that choice in
' the TransferToTaxSetting row chosen by StateEndAccounting. On load it adds missing setting
' columns, reads the saved row and shows only the saved account and period. Pressing Edit and then
' Connect tests a typed server address. It then lists every account on that server, and the
' periods of whichever account is selected. Saving writes the address, the period's database name
' and the copy/insert choice back to the row. It then registers linked servers in both directions,
' so the two servers can query each other. ConectionBank is opened and closed around each use, and
' the form never leaves it open.
Imports System.Threading
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmSettingTransferToTaxPeriod
    ''' <summary>
    ''' Account rows (Id, NameFarsi) bound to CmbAccount; GetListAccounting and
    ''' GetListAccountingInfo both refill this same instance, so the binding keeps pointing at one
    ''' table.
    ''' </summary>
    Dim ds As New DataTable
    Dim dta As New SqlDataAdapter

    ''' <summary>
    ''' Period rows (NameEnglish, PeriodName) bound to CmbPeriod; its value is NameEnglish, which
    ''' later becomes the saved DbName and the Initial Catalog of the period connection.
    ''' </summary>
    Dim dsP As New DataTable
    Dim dtaP As New SqlDataAdapter
    Dim idu As Long
    Dim strarry() As String
    Private IpMabda As String = ""
    ''' <summary>
    ''' Returns True only when a connection can be opened and the server lists the required
    ''' database; any exception, such as an unreachable host, a rejected login or a timeout, yields
    ''' False instead of propagating. The DoEvents calls let the form repaint its progress image
    ''' around the blocking open.
    ''' </summary>
    Private Function ConnectionTest(ByVal Con_Str As String) As Boolean
        Try
            System.Windows.Forms.Application.DoEvents()
            Using Conn As New SqlClient.SqlConnection(Con_Str)
                System.Windows.Forms.Application.DoEvents()
                Conn.Open()
                System.Windows.Forms.Application.DoEvents()

                Using cmd As New SqlClient.SqlCommand("SELECT name FROM sysdatabases", Conn)
                    Dim dr As SqlClient.SqlDataReader = Nothing

                    dr = cmd.ExecuteReader

                    ' A server that returns no database names at all counts as a failed test.
                    If dr.HasRows Then
                        While dr.Read()
                            ' The server is accepted only if it hosts a database named
                            ' MANAGE_CYVOVO, compared case-insensitively through UCase.
                            If UCase(dr("name")) = "MANAGE_CYVOVO" Then
                                Conn.Close()
                                ' ClearPool drops the pooled physical connection for this string,
                                ' so the test leaves no idle connection to the tested server.
                                SqlClient.SqlConnection.ClearPool(Conn)
                                Conn.Dispose()
                                Return True
                            End If
                        End While
                        Conn.Close()
                        SqlClient.SqlConnection.ClearPool(Conn)
                        Conn.Dispose()

                        Return False
                    Else
                        Conn.Close()
                        SqlClient.SqlConnection.ClearPool(Conn)
                        Conn.Dispose()
                        Return False
                    End If


                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The button toggles on its caption: only the idle caption runs the test, and every path
    ''' through the test restores that caption. Because DoEvents runs during the test, a second
    ''' click while the caption is blank goes to the Else branch and resets the controls.
    ''' </summary>
    Private Sub BtnConnect_Click(sender As Object, e As EventArgs) Handles BtnConnect.Click
        If BtnConnect.Text = "اتصال" Then

            If String.IsNullOrEmpty(TxtAddress.Text.Trim()) Then
                MessageBox.Show("آدرس سرور را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtAddress.Focus()
                Exit Sub
            End If
            ' A blank caption plus the progress image marks the form as busy; DoEvents paints it
            ' before the blocking test begins.
            BtnConnect.Text = ""
            BtnConnect.Image = My.Resources.progress
            System.Windows.Forms.Application.DoEvents()
            TxtAddress.Enabled = False
            Try
                ' No Initial Catalog is given, so sysdatabases is read from the login's default
                ' database.
                Dim con_str As String = "Data Source=" + TxtAddress.Text.Trim() + ";User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=30"

                If ConnectionTest(con_str) = True Then
                    BtnConnect.Text = "اتصال"
                    BtnConnect.Image = Nothing
                    GroupBox2.Enabled = False
                    GroupBox1.Enabled = True
                    ShowConnect = False
                    Call GetListAccounting()
                    ' The accounts must be bound before this call, so SelectedValue holds the
                    ' first account's Id. An empty list gives Nothing, which converts to 0 and
                    ' makes the period query ask for Id = 0.
                    Call GetListPeriod(CmbAccount.SelectedValue)

                Else
                    BtnConnect.Text = "اتصال"
                    BtnConnect.Image = Nothing
                    TxtAddress.Enabled = True
                    GroupBox1.Enabled = False
                    MessageBox.Show("ارتباط با سرور مورد نظر برقرار نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Catch ex As Exception
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "BtnConnect_Click")

                BtnConnect.Text = "اتصال"
                BtnConnect.Image = Nothing
                TxtAddress.Enabled = True
                GroupBox1.Enabled = False
                MessageBox.Show("ارتباط با سرور مورد نظر برقرار نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


        Else
            BtnConnect.Text = "اتصال"
            BtnConnect.Image = Nothing
            TxtAddress.Enabled = True
            GroupBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Loads every period row for one account, newest first by AutoId, into dsP and rebinds
    ''' CmbPeriod; errors are logged and the combo keeps whatever rows were cleared or loaded.
    ''' </summary>
    Private Sub GetListPeriod(ByVal Id As Long)
        Try
            Dim Con_Str As String = "Data Source=" + TxtAddress.Text.Trim() + ";Initial Catalog=Manage_Cyvovo;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=30"
            ' Clearing rather than replacing the table keeps CmbPeriod bound to the same DataTable
            ' object.
            dsP.Clear()
            Using con As New SqlClient.SqlConnection(Con_Str)
                con.Open()
                Using comm As New SqlClient.SqlCommand("SELECT  NameEnglish,PeriodName FROM  List_Period WHERE (Id = " & Id & ")  ORDER BY AutoId DESC ", con)
                    dsP.Load(comm.ExecuteReader)

                End Using
                con.Close()
                SqlClient.SqlConnection.ClearPool(con)
            End Using

            CmbPeriod.DataSource = dsP
            CmbPeriod.DisplayMember = "PeriodName"
            CmbPeriod.ValueMember = "NameEnglish"
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "GetListPeriod")

        End Try

    End Sub
    ''' <summary>
    ''' Same load as GetListPeriod, but restricted to rows whose NameEnglish equals the saved DB, so
    ''' after load the combo shows only the saved period. Errors are logged under the GetListPeriod
    ''' label.
    ''' </summary>
    Private Sub GetListPeriodInfo(ByVal Id As Long)
        Try
            ' Connection Timeout=30 limits the wait for the connection to open.
            Dim Con_Str As String = "Data Source=" + TxtAddress.Text.Trim() + ";Initial Catalog=Manage_Cyvovo;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=30"
            dsP.Clear()
            Using con As New SqlClient.SqlConnection(Con_Str)
                con.Open()
                ' The saved name goes in as a parameter, so DB must already be set by GetPrimInfo
                ' before this runs.
                Using comm As New SqlClient.SqlCommand("SELECT  NameEnglish,PeriodName FROM  [Manage_Cyvovo].[dbo].List_Period WHERE (Id = " & Id & ") and NameEnglish=(@DbName) ORDER BY AutoId DESC ", con)
                    comm.Parameters.AddWithValue("@DbName", DB)
                    dsP.Load(comm.ExecuteReader)

                End Using
                con.Close()
                SqlClient.SqlConnection.ClearPool(con)
            End Using

            CmbPeriod.DataSource = dsP
            CmbPeriod.DisplayMember = "PeriodName"
            CmbPeriod.ValueMember = "NameEnglish"
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "GetListPeriod")

        End Try

    End Sub
    ''' <summary>
    ''' Fills CmbAccount with every account on the typed server's Manage_Cyvovo database, replacing
    ''' the earlier contents of ds.
    ''' </summary>
    Private Sub GetListAccounting()
        Try
            Dim Con_Str As String = "Data Source=" + TxtAddress.Text.Trim() + ";Initial Catalog=Manage_Cyvovo;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=30"
            ds.Clear()
            Using con As New SqlClient.SqlConnection(Con_Str)
                con.Open()
                Using comm As New SqlClient.SqlCommand("SELECT List_Accounting.Id, List_Accounting.NameFarsi FROM List_Accounting ", con)
                    ds.Load(comm.ExecuteReader)

                End Using
                con.Close()
                SqlClient.SqlConnection.ClearPool(con)
            End Using

            CmbAccount.DataSource = ds
            CmbAccount.DisplayMember = "NameFarsi"
            ' DataTable column lookup ignores case when there is no exact match, so "ID" resolves
            ' to the Id column.
            CmbAccount.ValueMember = "ID"
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "GetListAccounting")

        End Try

    End Sub
    ''' <summary>
    ''' Runs on ConectionBank, not on the typed server. It picks the one account whose Id matches
    ''' the first period on the typed server named DB. It reaches that server through a four-part
    ''' linked-server name, so the address must already be registered as a linked server, which
    ''' AddNewDbToLinkedDb does on save. Errors are logged under the GetListAccounting label.
    ''' </summary>
    Private Sub GetListAccountingInfo()
        Try
            Dim Con_Str As String = "Data Source=" + TxtAddress.Text.Trim() + ";Initial Catalog=Manage_Cyvovo;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0"
            ds.Clear()
            ' Opening only when not already open avoids the exception Open throws on an open
            ' connection; the close after the query leaves ConectionBank closed whatever its
            ' earlier state was.
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If

            ' A closing bracket in the address is doubled, so a name such as srv]1 becomes
            ' [srv]]1] and stays one identifier.
            Using comm As New SqlClient.SqlCommand("SELECT [Manage_Cyvovo].[dbo].List_Accounting.Id, [Manage_Cyvovo].[dbo].List_Accounting.NameFarsi FROM [Manage_Cyvovo].[dbo].List_Accounting where id=(select top 1 Id from [" & Replace(Trim(TxtAddress.Text.Trim()), "]", "]]") & "].[Manage_Cyvovo].[dbo].[List_Period] where NameEnglish=(@DbName)) ", ConectionBank)
                comm.Parameters.AddWithValue("@DbName", DB)
                ds.Load(comm.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If

            CmbAccount.DataSource = ds
            CmbAccount.DisplayMember = "NameFarsi"
            CmbAccount.ValueMember = "ID"
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "GetListAccounting")

        End Try

    End Sub
    ''' <summary>
    ''' Holds the settings row read by GetPrimInfo; only its first row is used.
    ''' </summary>
    Private ds_U As New DataTable
#Region "Get Prim Info DataBase"
    ''' <summary>
    ''' Order matters: DB and the address text must be set before the Info loaders use them, and
    ''' CmbAccount must be bound before its SelectedValue is read. With no matching row, Rows(0)
    ''' throws and the empty Catch leaves the form blank.
    ''' </summary>
    Private Sub GetPrimInfo()
        Try

            ds_U.Clear()
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If

            ' StateEndAccounting is an Integer joined into the text, so it selects the row whose
            ' bit column equals 0 or 1.
            Using comm As New SqlClient.SqlCommand("select IpAddress, DbName,StCheckPic from TransferToTaxSetting where StateEndAccounting=" & StateEndAccounting, ConectionBank)
                comm.CommandTimeout = 30
                ds_U.Load(comm.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            IpAddress = ds_U.Rows(0).Item("IpAddress")
            DB = ds_U.Rows(0).Item("DbName")
            TxtAddress.Text = ds_U.Rows(0).Item("IpAddress")
            ' A NULL StCheckPic leaves both radio buttons in their designer state.
            If Not ds_U.Rows(0).Item("StCheckPic") Is DBNull.Value Then
                If ds_U.Rows(0).Item("StCheckPic") = True Then
                    RdBtnCopy.Checked = True
                Else
                    RdBtnInsert.Checked = True
                End If
            End If
            Call GetListAccountingInfo()
            Call GetListPeriodInfo(CmbAccount.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Alter Table TransferToTaxSetting"
    ''' <summary>
    ''' Adds StCheckPic as a nullable bit, and StateEndAccounting as a NOT NULL bit defaulting to 0,
    ''' when COL_LENGTH reports either one missing. Existing rows therefore match StateEndAccounting
    ''' = 0. Failures are swallowed after the connection is closed.
    ''' </summary>
    Private Sub AlterTransferSetting()
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If

            Using COM As New SqlCommand("IF COL_LENGTH('TransferToTaxSetting','StCheckPic') IS NULL Begin ALTER TABLE TransferToTaxSetting Add StCheckPic bit End;
                                                IF COL_LENGTH ('TransferToTaxSetting','StateEndAccounting') IS NULL begin Alter Table TransferToTaxSetting ADD StateEndAccounting bit not NULL DEFAULT(0) end;", ConectionBank)

                COM.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Load reads the settings row it
    ''' selects and SaveSetting updates that same row.
    ''' </summary>
    Public StateEndAccounting As Integer = 0
    ''' <summary>
    ''' The schema change runs first, because GetPrimInfo's query filters on StateEndAccounting and
    ''' reads StCheckPic. All groups stay disabled until Edit is pressed.
    ''' </summary>
    Private Sub FrmSettingTransferToTaxPeriod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AlterTransferSetting()
        GetPrimInfo()
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GrpBTransfer.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables only the address group; the account and period group opens after a successful
    ''' Connect.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        GroupBox2.Enabled = True
        BtnCancel.Enabled = True
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        TxtAddress.Enabled = True
        TxtAddress.Focus()
    End Sub
    Private DB As String = ""
#Region "Set Data SourceConnection"
    Private IpAddress As String = ""
    ''' <summary>
    ''' Builds the connection string for one period database. For server srv1 and period P1 it
    ''' yields "Data Source= srv1;Initial Catalog=P1;...". Connection Timeout=0 makes Open wait with
    ''' no limit, and MultipleActiveResultSets allows several open readers on one connection.
    ''' </summary>
    Private Function SetDataSource(ByVal server As String, ByVal period As String) As String
        Try
            Return "Data Source= " + server + ";Initial Catalog=" + period + ";MultipleActiveResultSets=True;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0;"
        Catch ex As Exception
            Return 0
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Links both servers in two steps. First the typed address is registered on ConectionBank's
    ''' server. Then ConectionBank's server is registered on the typed server, through a connection
    ''' to the selected period database. Each step has its own Try, so a failure in the first step
    ''' still lets the second run.
    ''' </summary>
    Private Sub AddNewDbToLinkedDb()
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If


            ' The whole batch runs only when no linked server has this name, so a server that is
            ' already linked keeps its earlier login and options. The login maps to z4_user, and
            ' connect and query timeouts of 0 mean no limit.
            Using COM As New SqlCommand("IF NOT EXISTS ( SELECT * FROM sys.servers WHERE NAME = @Server ) BEGIN DECLARE @Ip AS NVARCHAR(max) SET @Ip = @Server EXEC master.dbo.sp_addlinkedserver @server = @Ip ,@srvproduct = N'SQL Server'; EXEC master.dbo.sp_addlinkedsrvlogin @rmtsrvname = @Ip ,@useself = N'False' ,@locallogin = NULL ,@rmtuser = N'z4_user' ,@rmtpassword = @Pass; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'collation compatible' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'data access' ,@optvalue = N'true'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'dist' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'pub' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'rpc' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'rpc out' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'sub' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'connect timeout' ,@optvalue = N'0'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'collation name' ,@optvalue = NULL; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'lazy schema validation' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'query timeout' ,@optvalue = N'0'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'use remote collation' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'remote proc transaction promotion' ,@optvalue = N'true'; END", ConectionBank)
                COM.Parameters.AddWithValue("@Server", Trim(TxtAddress.Text))
                COM.Parameters.AddWithValue("@Pass", strPassInZ4)

                COM.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "AddNewDbToLinkedDb")
        End Try

        Try
            Dim StConString As String = ""
            ' SelectedValue is the period's NameEnglish, so the connection opens directly in that
            ' database.
            StConString = SetDataSource(Trim(TxtAddress.Text), CmbPeriod.SelectedValue)
            NewConectionBankToTaxSetting.ConnectionString = StConString
            If NewConectionBankToTaxSetting.State = ConnectionState.Open Then
            Else
                NewConectionBankToTaxSetting.Open()
            End If
            Dim StDataSource As String = ""
            Dim StDataSourceTrim As String
            ' Takes the server name from the first ";" segment of ConectionBank's string and drops
            ' the 12 characters of "Data Source=". For example, "Data Source=srv1;Initial
            ' Catalog=X" gives "Data Source=srv1" and then "srv1". This only works when Data
            ' Source is the first key and is written exactly that way.
            StDataSource = ConectionBank.ConnectionString.ToString
            Dim strarry() As String = StDataSource.Split(";")
            StDataSourceTrim = strarry(0)
            StDataSourceTrim = Trim(StDataSourceTrim.Substring(12))
            Using COM As New SqlCommand("IF NOT EXISTS ( SELECT * FROM sys.servers WHERE NAME = @Server ) BEGIN DECLARE @Ip AS NVARCHAR(max) SET @Ip = @Server EXEC master.dbo.sp_addlinkedserver @server = @Ip ,@srvproduct = N'SQL Server'; EXEC master.dbo.sp_addlinkedsrvlogin @rmtsrvname = @Ip ,@useself = N'False' ,@locallogin = NULL ,@rmtuser = N'z4_user' ,@rmtpassword = @Pass; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'collation compatible' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'data access' ,@optvalue = N'true'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'dist' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'pub' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'rpc' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'rpc out' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'sub' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'connect timeout' ,@optvalue = N'0'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'collation name' ,@optvalue = NULL; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'lazy schema validation' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'query timeout' ,@optvalue = N'0'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'use remote collation' ,@optvalue = N'false'; EXEC master.dbo.sp_serveroption @server = @Ip ,@optname = N'remote proc transaction promotion' ,@optvalue = N'true'; END", NewConectionBankToTaxSetting)
                COM.Parameters.AddWithValue("@Server", StDataSourceTrim)
                COM.Parameters.AddWithValue("@Pass", strPassInZ4)

                COM.ExecuteNonQuery()
            End Using
            If NewConectionBankToTaxSetting.State = ConnectionState.Closed Then
            Else
                NewConectionBankToTaxSetting.Close()
            End If
        Catch ex As Exception
            If NewConectionBankToTaxSetting.State = ConnectionState.Closed Then
            Else
                NewConectionBankToTaxSetting.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "AddNewDbToLinkedDb")
        End Try
    End Sub

    ''' <summary>
    ''' Updates only the existing row for StateEndAccounting; when none exists, zero rows change and
    ''' nothing is inserted. StCheckPic is stored as 1 when the copy radio is checked and 0
    ''' otherwise, and EditState is set to 1.
    ''' </summary>
    Private Sub SaveSetting()
        Try
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If


            Using COM As New SqlCommand("Update TransferToTaxSetting set D_Date=@D_Date,IpAddress=@IpAddress,DbName=@DbName,EditState=@EditState,StCheckPic=@StCheckPic  where StateEndAccounting = " & StateEndAccounting, ConectionBank)
                ' AddWithValue's second argument is only an initial value, which the .Value
                ' assignment replaces; the parameter type follows that final value.
                COM.Parameters.AddWithValue("@D_Date", SqlDbType.NVarChar).Value = GetDate(0)
                COM.Parameters.AddWithValue("@IpAddress", SqlDbType.NVarChar).Value = Trim(TxtAddress.Text)
                COM.Parameters.AddWithValue("@DbName", SqlDbType.NVarChar).Value = CmbPeriod.SelectedValue
                COM.Parameters.AddWithValue("@EditState", SqlDbType.NVarChar).Value = 1
                COM.Parameters.AddWithValue("@StCheckPic", SqlDbType.NVarChar).Value = If(RdBtnCopy.Checked = True, 1, 0)
                COM.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            ' Linking runs only after the update succeeds; an exception jumps to Catch and skips
            ' it.
            AddNewDbToLinkedDb()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed Then
            Else
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmSettingTransferToTaxPeriod", "SaveSetting")

        End Try

    End Sub

    ''' <summary>
    ''' SaveSetting handles and logs its own errors, so the form closes whether or not the save
    ''' succeeded.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call SaveSetting()
        BtnEdit.Enabled = True
        BtnSave.Enabled = False
        BtnCancel.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        Close()
    End Sub

    ''' <summary>
    ''' Only resets the controls; the edited address and combo selections stay as they are, and
    ''' nothing is reloaded from the settings row.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        BtnEdit.Enabled = True
        BtnCancel.Enabled = False
        BtnSave.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
    End Sub
    ''' <summary>
    ''' Enter moves focus to the period combo before the shortcut check runs.
    ''' </summary>
    Private Sub CmbAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbAccount.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            CmbPeriod.Focus()
        End If
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Reloads periods for the newly selected account; exceptions are ignored, for example when
    ''' SelectedValue is not yet an Id while the combo is being bound.
    ''' </summary>
    Private Sub CmbAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccount.SelectedIndexChanged
        Try
            Call GetListPeriod(CmbAccount.SelectedValue)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+E enables the transfer group, which Load disables, but only in edit mode, that is,
    ''' while BtnEdit is disabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.Control And e.KeyCode = Keys.E And BtnEdit.Enabled = False Then
            GrpBTransfer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The form and each control below forward their KeyDown here, so the shortcut works from any
    ''' of them.
    ''' </summary>
    Private Sub FrmSettingTransferToTaxPeriod_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub

    Private Sub TxtAddress_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtAddress.KeyDown
        GetKey(e)
    End Sub

    Private Sub CmbPeriod_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbPeriod.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnEdit_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnEdit.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnCancel.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnSave_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyDown
        GetKey(e)
    End Sub
End Class
