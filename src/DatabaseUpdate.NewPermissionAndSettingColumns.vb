' Schema upgrade steps for the accounting database, each a standalone Public Sub on the shared
' DatabaseUpdate module. Each step opens a module-level connection if it is not already open, runs
' fixed DDL or DML, and closes the connection again. Most steps work on ConectionBank, while the
' permission seeding step reads DB_Info through ConectionBank and writes tbl_Define_Permission
' through ManageCyvovoConectionBank. Every step catches every exception, closes its connection and
' returns without reporting, so a step can be called again: plain ALTER TABLE ADD steps then fail
' on the existing column and the error is absorbed, while creations guarded by IF NOT EXISTS do
' nothing. No order between steps is enforced here, but UpdateDB_46 needs Define_People and
' Define_Visitor to exist already.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Validator
Imports System.Runtime.InteropServices
Imports System.Net.Mail

Partial Module DatabaseUpdate

    ''' <summary>
    ''' Seeds tbl_Define_Permission with the permission tree of the 'Double' branch. It first reads
    ''' state values from DB_Info, then builds one T-SQL batch that fills a table variable and
    ''' copies across only rows whose Parent_Id code is not yet in the target table, so a repeat
    ''' call adds only codes that are new.
    ''' </summary>
    Public Sub insert_new_permission_2_tbl_Define_Permission()
        Try

            ' DES provider keyed from Security's Kiv and Kkey. Each CreateEncryptor call below
            ' gives a fresh transform with the same key and IV, so encrypting "0" yields the same
            ' bytes every time.
            Dim SecClass As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim Sec As New Security

            SecClass.IV = Sec.Kiv
            SecClass.Key = Sec.Kkey

            ' Head of the batch: the table variable mirrors the target columns, and its text
            ' fields are varbinary, so the rows below CAST their literals to bytes. VALUES rows
            ' are appended one at a time, each ending with a comma.
            Dim PermissionsQuery As String = "declare @tbl_temp TABLE (accountingId bigint,FrmName varbinary(max),ObjectName varbinary(max),Caption varbinary(max),isForm nvarchar(max),Parent_Id varchar(50)) insert into @tbl_temp (accountingId,FrmName,ObjectName,Caption,isForm,Parent_Id) values "
            Dim Enc1 As String = Sec.UnicodeBytesToString(Sec.StringEncrypt("1", SecClass.CreateEncryptor))
            Dim Dec1 As String = Sec.StringDecrypt(Sec.UnicodeStringToBytes(Enc1), SecClass.CreateDecryptor)
            Dim Enc0 As String = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))

            Dim DR As SqlDataReader = Nothing
            ' DB_Info is read over ConectionBank, which is a different connection from the one
            ' that receives the insert; it is opened only when needed and closed again once the
            ' values are read.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim Exp_State As String
            Dim Double_State As String
            Dim PartNumber As String
            Dim MiladiDate As String
            Dim CRM As String
            Dim GetPayMobile As String
            Dim Ver5Light As String

            Using CMD As SqlCommand = New SqlCommand("SELECT Exp_State,Double_State,PartNumber,MiladiDate,CRM,Ver5Light,GetPayMobile FROM DB_Info", ConectionBank)
                Try
                    DR = CMD.ExecuteReader()
                    ' Only the first DB_Info row is read, with values fetched by column name. Most
                    ' stored columns are turned from raw bytes into strings, while MiladiDate is
                    ' encrypted here from its stored value. With no row, each value becomes the
                    ' string form of encrypted "0".
                    If DR.HasRows Then
                        DR.Read()
                        ' Double_State feeds the isForm column of every row below through
                        ' @Double_State, so the stored DB_Info.Double_State bytes, as a string,
                        ' decide what each new permission row holds.
                        Double_State = Sec.UnicodeBytesToString(DR.Item("Double_State"))
                        PartNumber = Sec.UnicodeBytesToString(DR.Item("PartNumber"))
                        Exp_State = Sec.UnicodeBytesToString(DR.Item("Exp_State"))
                        MiladiDate = Sec.UnicodeBytesToString(Sec.StringEncrypt(DR.Item("MiladiDate"), SecClass.CreateEncryptor))
                        CRM = Sec.UnicodeBytesToString(DR.Item("CRM"))
                        GetPayMobile = Sec.UnicodeBytesToString(DR.Item("GetPayMobile"))
                        Ver5Light = Sec.UnicodeBytesToString(DR.Item("Ver5Light"))

                    Else
                        Double_State = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                        PartNumber = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                        Exp_State = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                        MiladiDate = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                        CRM = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                        GetPayMobile = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                        Ver5Light = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    End If
                    DR.Close()
                Catch ex As Exception
                    Double_State = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    PartNumber = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    Exp_State = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    MiladiDate = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    CRM = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    GetPayMobile = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                    Ver5Light = Sec.UnicodeBytesToString(Sec.StringEncrypt("0", SecClass.CreateEncryptor))
                End Try
            End Using
            ' The reader was closed above, so the connection can be closed before the second
            ' connection is used.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ' Each row is (account, FrmName, ObjectName, Caption, isForm, Parent_Id). Parent_Id
            ' holds the node's own code: '12' is the root, four-digit codes 12xx sit under it, and
            ' six-digit codes extend a four-digit one. The N prefix keeps each caption as Unicode,
            ' so its CAST to varbinary stores UTF-16 bytes.
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double' AS VARBINARY(MAX)),CAST(N'حسابداری دوبل' AS VARBINARY(MAX)),@Double_State,'12'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_Headlines' AS VARBINARY(MAX)),CAST(N' سر فصل های حسابداری' AS VARBINARY(MAX)),@Double_State,'1201'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_NewSanad' AS VARBINARY(MAX)),CAST(N' سند جدید' AS VARBINARY(MAX)),@Double_State,'1202'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_FirstSanadList' AS VARBINARY(MAX)),CAST(N' لیست اسناد اول دوره' AS VARBINARY(MAX)),@Double_State,'1203'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_SanadList' AS VARBINARY(MAX)),CAST(N'لیست اسناد' AS VARBINARY(MAX)),@Double_State,'1204'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_TrazNameh' AS VARBINARY(MAX)),CAST(N'تراز نامه' AS VARBINARY(MAX)),@Double_State,'1205'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_SodVZianNaVije' AS VARBINARY(MAX)),CAST(N'سود و زیان نا ویژه' AS VARBINARY(MAX)),@Double_State,'1206'),"
            ' Child of '1206': its FrmName 'Double_SodVZianNaVije' is the ObjectName of row
            ' '1206', and its code is '1206' followed by '01'.
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double_SodVZianNaVije' AS VARBINARY(MAX)),CAST('Double_SodVZianNaVije_Report' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),@Double_State,'120601'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_SodVZianList' AS VARBINARY(MAX)),CAST(N'صورت سود و زیان' AS VARBINARY(MAX)),@Double_State,'1207'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double_SodVZianList' AS VARBINARY(MAX)),CAST('Double_SodVZianList_Report' AS VARBINARY(MAX)),CAST(N'چاپ گزارش' AS VARBINARY(MAX)),@Double_State,'120701'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_DaftarKol' AS VARBINARY(MAX)),CAST(N' دفتر کل دوبل' AS VARBINARY(MAX)),@Double_State,'1208'),"
            ' Same pattern one level down: '120801' hangs under '1208', whose ObjectName
            ' 'Double_DaftarKol' appears here as FrmName.
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double_DaftarKol' AS VARBINARY(MAX)),CAST('Double_DaftarKol_SMS' AS VARBINARY(MAX)),CAST(N' ارسال SMS' AS VARBINARY(MAX)),@Double_State,'120801'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_CodingHesab' AS VARBINARY(MAX)),CAST(N'کدینگ های حساب' AS VARBINARY(MAX)),@Double_State,'1209'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_PrimaryAndEnd' AS VARBINARY(MAX)),CAST(N'سند افتتاحیه / اختتامیه' AS VARBINARY(MAX)),@Double_State,'1210'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_AddSanad' AS VARBINARY(MAX)),CAST(N'سند حسابداری' AS VARBINARY(MAX)),@Double_State,'1211'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_ConvertSanad' AS VARBINARY(MAX)),CAST(N'صدور اسناد اتوماتیک' AS VARBINARY(MAX)),@Double_State,'1212'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_ReviewAccount' AS VARBINARY(MAX)),CAST(N'مرور حساب' AS VARBINARY(MAX)),@Double_State,'1213'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_ComperhensiveMoein' AS VARBINARY(MAX)),CAST(N'معین جامع' AS VARBINARY(MAX)),@Double_State,'1214'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_NewDaftarKol' AS VARBINARY(MAX)),CAST(N'گزارش دفاتر' AS VARBINARY(MAX)),@Double_State,'1215'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_PilotTaraz' AS VARBINARY(MAX)),CAST(N'تراز آزمایشی' AS VARBINARY(MAX)),@Double_State,'1216'),"
            ' Rows need not follow code order ('1218' comes before '1217'), because the filter at
            ' the end compares codes only.
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_ChangeReference' AS VARBINARY(MAX)),CAST(N'کدینگ های پیش فرض' AS VARBINARY(MAX)),@Double_State,'1218'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_DaftarRozname' AS VARBINARY(MAX)),CAST(N'دفتر روزنامه' AS VARBINARY(MAX)),@Double_State,'1217'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_ConvertTempSanadToPermanent' AS VARBINARY(MAX)),CAST(N'تبدیل اسناد موقت به دائم' AS VARBINARY(MAX)),@Double_State,'1219'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_SanadOrdering' AS VARBINARY(MAX)),CAST(N'مرتب سازی اسناد' AS VARBINARY(MAX)),@Double_State,'1220'),"
            PermissionsQuery = PermissionsQuery & "(@Id_Account,CAST('Double' AS VARBINARY(MAX)),CAST('Double_FloatingGroup' AS VARBINARY(MAX)),CAST(N'گروه های شناور' AS VARBINARY(MAX)),@Double_State,'1221'),"

            ' The target connection is opened only after the DB_Info values are in hand.
            If (ManageCyvovoConectionBank.State <> ConnectionState.Open) Then
                ManageCyvovoConectionBank.Open()
            End If

            ' Drops the trailing comma left by the last VALUES row; without this the INSERT ...
            ' VALUES list would end in a comma and the batch would fail to parse.
            PermissionsQuery = Mid(PermissionsQuery, 1, PermissionsQuery.Length - 1)
            ' select * relies on @tbl_temp's column order matching the INSERT column list. The NOT
            ' IN filter skips any row whose code already exists anywhere in tbl_Define_Permission,
            ' whatever its accountingId, so a second call inserts nothing and a partly seeded
            ' table gets only the missing codes.
            PermissionsQuery = PermissionsQuery & " INSERT INTO [dbo].[tbl_Define_Permission] (accountingId,FrmName,ObjectName,Caption,isForm,Parent_Id) select * from @tbl_temp as a where a.Parent_Id not in(select Parent_Id from tbl_Define_Permission)"
            Using PermissionCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(PermissionsQuery, ManageCyvovoConectionBank)
                ' Every row shares the same @Id_Account, taken from Id_Account outside this
                ' method, so it must be set before the call.
                PermissionCmd.Parameters.AddWithValue("@Id_Account", Id_Account)
                ' If() substitutes an empty string for Nothing, because a parameter whose value is
                ' Nothing is treated as not supplied and the command would fail.
                PermissionCmd.Parameters.AddWithValue("@Double_State", If(Double_State, String.Empty))
                PermissionCmd.ExecuteNonQuery()
            End Using

            If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then
                ManageCyvovoConectionBank.Close()
            End If

        Catch ex As Exception
            ' Only ManageCyvovoConectionBank is closed here; the error is not passed to the
            ' caller.
            If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then
                ManageCyvovoConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Adds SettingProgram.S32 as NOT NULL with DEFAULT 1, so SQL Server fills every existing row
    ''' with the default converted to nvarchar. A repeat call fails because the column exists, and
    ''' the Catch closes the connection without passing the error on.
    ''' </summary>
    Public Sub UpdateDB_45()
        Try


            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[SettingProgram] ADD [S32] [nvarchar] (MAX) NOT NULL DEFAULT 1", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Creates Define_VisitorRP and Define_VisitorR, links them with foreign keys, then stamps
    ''' DB_Info.Version with encrypted "6.15". These run as separate commands in this order because
    ''' the keys need both tables to exist. If a table already exists, the first command throws, and
    ''' neither the keys nor the version stamp are written.
    ''' </summary>
    Public Sub UpdateDB_46()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("CREATE TABLE [dbo].[Define_VisitorRP]([Id] [bigint] IDENTITY(1,1) NOT NULL,[IdVisitor] [bigint] NOT NULL,[IDP] [bigint] NOT NULL,CONSTRAINT [PK_Define_P_VisitorPTF] PRIMARY KEY CLUSTERED ([Id] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY];CREATE TABLE [dbo].[Define_VisitorR]([IdVisitor] [bigint] NOT NULL, CONSTRAINT [PK_Define_VisitorPTF] PRIMARY KEY CLUSTERED ([IdVisitor] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            ' Adds three foreign keys on Define_VisitorRP: IDP to Define_People.ID, IdVisitor to
            ' Define_Visitor.Id, and IdVisitor to Define_VisitorR.IdVisitor. A row therefore needs
            ' its visitor present in both Define_Visitor and Define_VisitorR. If Define_People or
            ' Define_Visitor is absent, this command fails after the two tables were already
            ' created.
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[Define_VisitorRP]  WITH CHECK ADD  CONSTRAINT [FK_Define_VisitorRP_Define_People1] FOREIGN KEY([IDP]) REFERENCES [dbo].[Define_People] ([ID]) ALTER TABLE [dbo].[Define_VisitorRP] CHECK CONSTRAINT [FK_Define_VisitorRP_Define_People1] ALTER TABLE [dbo].[Define_VisitorRP]  WITH CHECK ADD  CONSTRAINT [FK_Define_VisitorRP_Define_Visitor] FOREIGN KEY([IdVisitor]) REFERENCES [dbo].[Define_Visitor] ([Id]) ALTER TABLE [dbo].[Define_VisitorRP] CHECK CONSTRAINT [FK_Define_VisitorRP_Define_Visitor] ALTER TABLE [dbo].[Define_VisitorRP]  WITH CHECK ADD  CONSTRAINT [FK_Define_VisitorRP_Define_VisitorR] FOREIGN KEY([IdVisitor]) REFERENCES [dbo].[Define_VisitorR] ([IdVisitor]) ALTER TABLE [dbo].[Define_VisitorRP] CHECK CONSTRAINT [FK_Define_VisitorRP_Define_VisitorR]", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            Dim SecClass As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim Sec As New Security
            SecClass.IV = Sec.Kiv
            SecClass.Key = Sec.Kkey

            ' Version is stored DES-encrypted with the Security key and IV. With no WHERE clause,
            ' every DB_Info row receives it.
            Using Cmd As SqlCommand = New SqlCommand("UPDATE dbo.DB_Info SET Version=@Version", ConectionBank)
                ' The Value assignment replaces the SqlDbType enum passed to AddWithValue, so the
                ' parameter carries the encrypted byte array.
                Cmd.Parameters.AddWithValue("@Version", SqlDbType.VarBinary).Value = Sec.StringEncrypt("6.15", SecClass.CreateEncryptor)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Adds two nullable BIT columns to SettingProgram in one batch. With no default, existing rows
    ''' hold NULL in both, meaning the setting was never chosen.
    ''' </summary>
    Public Sub UpdateDb_CustomReportSetting()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[SettingProgram] ADD [UseCustomReport] BIT NULL ALTER TABLE [dbo].[SettingProgram] ADD [ShowCustomReportSelector] BIT NULL", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Creates tblCustomReportList only when no table of that name exists, so a repeat call does
    ''' nothing. The INFORMATION_SCHEMA check matches the name in any schema. TEXTIMAGE_ON puts the
    ''' varbinary(max) ReportData on PRIMARY.
    ''' </summary>
    Public Sub UpdateDb_CreateTblCustomReportList()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'tblCustomReportList') begin CREATE TABLE [dbo].[tblCustomReportList]( [ID] [int] IDENTITY(1,1) NOT NULL, [ReportType] [int] NOT NULL, [IsDefault] [bit] NOT NULL, [ReportData] [varbinary](max) NOT NULL, [Desc] [nvarchar](500) NULL, [LastModifiedDate] [datetime] NOT NULL ) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] end", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Despite the method name, the column goes on Define_Visitor, not SettingProgram; existing
    ''' visitors get NULL for CreditLimit.
    ''' </summary>
    Public Sub UpdateDb_AddCreditLimitColumnToSettingProgram()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[Define_Visitor] ADD [CreditLimit] bigint NULL;", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' NOT NULL with DEFAULT 0 gives every existing SettingProgram row 0, so the flag starts
    ''' cleared for current data.
    ''' </summary>
    Public Sub UpdateDb_AddNotShowLendInFactorColumnToSettingProgram()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[SettingProgram] ADD [NotShowLendInFactor] bit NOT NULL DEFAULT 0", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Adds S33 as nullable, then sets it to '1' in a second command. The UPDATE needs its own
    ''' batch, because SQL Server compiles a batch before the ALTER runs and would reject a
    ''' reference to a column that does not exist yet. If the column already exists, the ALTER
    ''' throws and the UPDATE is skipped, so values already in S33 survive a repeat call.
    ''' </summary>
    Public Sub UpdateDb_AddS33ColumnToSettingProgram()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[SettingProgram] ADD [S33] nvarchar(MAX) NULL", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            ' There is no WHERE clause, so every SettingProgram row gets '1'.
            Using Cmd As SqlCommand = New SqlCommand("UPDATE [dbo].[SettingProgram] SET [S33] = '1'", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Five bit flags are added in one semicolon-separated batch, each NOT NULL DEFAULT 1, so
    ''' existing rows start with all five set. An error from any of the statements, such as a column
    ''' that already exists, ends up in the Catch.
    ''' </summary>
    Public Sub UpdateDb_AddFoctorAskQuestionsToSettingProgram()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[SettingProgram] ADD [ShowAlertWhenKalaIsRepetitive] bit NOT NULL DEFAULT 1;ALTER TABLE [dbo].[SettingProgram] ADD [ShowAlertWhenFeLessThanEndFe] bit NOT NULL DEFAULT 1;ALTER TABLE [dbo].[SettingProgram] ADD [ShowConfirmForSpecialFe] bit NOT NULL DEFAULT 1;ALTER TABLE [dbo].[SettingProgram] ADD [ShowConfirmForHajmiTakhfif] bit NOT NULL DEFAULT 1;ALTER TABLE [dbo].[SettingProgram] ADD [ShowConfirmForBonus] bit NOT NULL DEFAULT 1;", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Two nullable bigint limits go on Define_Visitor, not SettingProgram as the name says;
    ''' existing visitors get NULL in both.
    ''' </summary>
    Public Sub UpdateDb_AddOpenFactorLimitAndDayLimitInOpenFactorLimitColumnToSettingProgram()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE [dbo].[Define_Visitor] ADD [OpenFactorLimit] bigint NULL;ALTER TABLE [dbo].[Define_Visitor] ADD [DayLimitInOpenFactorLimit] bigint NULL;", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates ScaleLog only if no table of that name exists, so it can be called repeatedly. Each
    ''' row pairs an IdFactor and IdKala with old and new Kol and Joz counts and a Time. decimal(18,
    ''' 5) keeps five fractional digits.
    ''' </summary>
    Public Sub UpdateDb_AddScaleLog()
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'ScaleLog') begin CREATE TABLE [dbo].[ScaleLog]( [ID] [bigint] IDENTITY(1,1) NOT NULL, [IdFactor] [bigint] NOT NULL, [IdKala] [bigint] NOT NULL, [OldKolCount] [decimal](18, 5) NOT NULL, [OldJozCount] [decimal](18, 5) NOT NULL, [NewKolCount] [decimal](18, 5) NOT NULL, [NewJozCount] [decimal](18, 5) NOT NULL, [Time] [datetime] NOT NULL, CONSTRAINT [PK_ScaleLog] PRIMARY KEY CLUSTERED ( [ID] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ) ON [PRIMARY] end", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If


        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The vbTab between ADD and the column name is whitespace to T-SQL, the same as a space. The
    ''' table name has no schema prefix, so it resolves through the login's default schema.
    ''' </summary>
    Public Sub update_add_NameVizitor_to_Mobile_Setting()
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE Mobile_Setting ADD" & vbTab & "NameVizitor nvarchar(MAX) NULL", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The method name says NoSeals, but the table altered is Mobile_NoSales. Existing rows get
    ''' NULL in comment, and a repeat call fails on the existing column and ends in the Catch.
    ''' </summary>
    Public Sub update_add_Comment_to_Mobile_NoSeals()
        Try

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            Using Cmd As SqlCommand = New SqlCommand("ALTER TABLE Mobile_NoSales ADD" & vbTab & "comment nvarchar(MAX) NULL", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
        End Try
    End Sub
End Module
