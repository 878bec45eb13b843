' Brings a SQL Server database up to the schema this program expects by sending a fixed series of
' DDL and seed commands over the shared connection ConectionBank. Each step runs in its own Try
' block with an empty Catch, so a step that fails, whether because its object already exists or
' for any other reason, is skipped and the next one still runs; this lets the routine run again on
' a database that is already partly or fully updated. Some steps guard themselves with existence
' checks, while others simply fail on repeat runs. Columns, schemas and tables come before the
' indexes and seed statements that use them, and an optional last stage switches the connection
' into SSISDB and back before closing it.
Partial Module DatabaseUpdate
    ''' <summary>
    ''' Takes no arguments and reads the shared values ConectionBank, HoldingState, HoldingIsCenter
    ''' and Id_Period. It returns nothing and raises nothing, so a caller cannot tell which steps
    ''' succeeded; after a run, inspect the database itself to see what was applied.
    ''' </summary>
    Public Sub create_NeededTableToHolding()
        ' Opens the connection only when it is not already open, so a connection the caller holds
        ' open is reused; the routine still closes it at the end regardless of how it was found.
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        ' Every Try in this routine has an empty Catch: the exception is discarded and execution
        ' moves on to the next Try, so a failed step leaves no trace except the object that was
        ' not created.
        Try
            ' Guarded by INFORMATION_SCHEMA.TABLES, so Define_HoldingCity is created once and
            ' never touched again; editing the column list here will not change an existing table,
            ' which would need its own ALTER step.
            Using cmd = New SqlClient.SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Define_HoldingCity') begin
                                                                CREATE TABLE [dbo].[Define_HoldingCity](
	                                                                [Code] [bigint] NOT NULL,
	                                                                [NamCI] [nvarchar](max) NOT NULL,
	                                                                [TellCI] [nvarchar](max) NULL,
	                                                                [IdOstan] [bigint] NOT NULL,
	                                                                [IdCityInCenter] [bigint] NULL,
                                                                ) end", ConectionBank)
                ' A CommandTimeout of 0 makes ADO.NET wait without limit, so long schema changes
                ' on large tables are not cut off; every command in this routine uses the same
                ' setting.
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        ' This block does not re-check the connection state, so it relies on the open performed
        ' before the first step.
        Try
            ' Each statement tests COL_LENGTH first, which returns NULL only when the column is
            ' absent, so running this batch again adds nothing. The NOT NULL DEFAULT(0) columns on
            ' Db_Info receive 0 in every existing row when they are added, and the nullable
            ' columns stay NULL until written.
            Using cmd = New SqlClient.SqlCommand("IF COL_LENGTH('Define_User','RoleID') IS NULL Begin ALTER TABLE [dbo].[Define_User] ADD [RoleID] [int] NULL end;
                                         IF COL_LENGTH('User_Access','F253') IS NULL Begin ALTER TABLE [dbo].[User_Access] ADD [F253] [varbinary] (max) NULL end;
                                         IF COL_LENGTH('Db_Info','IsHolding') IS NULL BEGIN ALTER TABLE [dbo].[Db_Info] ADD [IsHolding] tinyint not null default(0) end;
                                         IF COL_LENGTH('Db_Info','IsCenter') IS NULL BEGIN ALTER TABLE [dbo].[Db_Info] ADD [IsCenter] tinyint not null default(0) end;
                                         IF COL_LENGTH('Db_Info','isCentralized') IS NULL BEGIN ALTER TABLE [dbo].[Db_Info] ADD [isCentralized] varbinary(max) null end;
                                         IF COL_LENGTH('Define_City','IdCityInCenter') IS NULL BEGIN ALTER TABLE [dbo].[Define_City] ADD [IdCityInCenter] BIGINT null end;
                                         ", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            ' From here on, most steps re-check the connection state before running, so a step can
            ' still proceed if the connection is found closed at that point.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Builds the ALTER statements instead of listing them. ROW_NUMBER over sys.all_columns
            ' serves only as a source of consecutive integers, and the filter keeps 1 through 306.
            ' For n = 5 the CONCAT yields " IF COL_LENGTH('User_Access', 'F5') IS NULL Begin alter
            ' table [dbo].[User_Access] add [F5] varbinary(max) null End;". FOR XML PATH('') joins
            ' all fragments into one string, STUFF removes its first character (the leading
            ' space), and sp_executesql runs the result, so only the missing F columns are added.
            Using cmd = New SqlClient.SqlCommand("DECLARE @strQ NVARCHAR(max);
                                SELECT @strQ = STUFF(( SELECT CONCAT ( ' IF COL_LENGTH(''User_Access'', ''F' ,column_Id ,''') IS NULL Begin alter table [dbo].[User_Access] add [F' ,column_Id ,'] varbinary(max) null End;' ) FROM ( SELECT ( ROW_NUMBER() OVER ( ORDER BY column_id ) ) column_id FROM sys.all_columns ) AS d WHERE column_id > 0 AND column_id < 307 FOR XML PATH('') ), 1, 1, '');

                                EXEC sp_executesql @strQ ", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Uses the same generator as the previous step, aimed at Define_RolePermission, so
            ' both tables get the same F1 to F306 varbinary columns. Upsert_UserAccess below
            ' copies these columns between the two tables by name, which is why the two column
            ' sets must stay aligned.
            Using cmd = New SqlClient.SqlCommand("DECLARE @strQ NVARCHAR(max);
                                SELECT @strQ = STUFF(( SELECT CONCAT ( ' IF COL_LENGTH(''Define_RolePermission'', ''F' ,column_Id ,''') IS NULL Begin alter table [dbo].[Define_RolePermission] add [F' ,column_Id ,'] varbinary(max) null End;' ) FROM ( SELECT ( ROW_NUMBER() OVER ( ORDER BY column_id ) ) column_id FROM sys.all_columns ) AS d WHERE column_id > 0 AND column_id < 307 FOR XML PATH('') ), 1, 1, '');

                                EXEC sp_executesql @strQ ", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' CREATE SCHEMA must be the only statement in its batch, so each schema gets its own
            ' command. There is no existence check, so every run after the first raises an error
            ' that the empty Catch absorbs. Later statements in this routine name DEF objects and
            ' need this schema to exist first.
            Using cmd = New SqlClient.SqlCommand("CREATE SCHEMA [DEF]", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Same pattern as DEF: a batch of its own, with an error absorbed on every run after
            ' the schema exists.
            Using cmd = New SqlClient.SqlCommand("CREATE SCHEMA [DSH]", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Same pattern again; the error on repeat runs is expected and discarded.
            Using cmd = New SqlClient.SqlCommand("CREATE SCHEMA [HOL]", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Last of the four schema steps; like the others it succeeds only on the first run
            ' against a given database.
            Using cmd = New SqlClient.SqlCommand("CREATE SCHEMA [ZAR]", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Reads the script text from the project resource CreateTableHolding and sends it as a
            ' single command, so the script cannot use GO separators. An error anywhere in it is
            ' swallowed like the others. Running it after the schema steps means the schemas
            ' already exist when it executes.
            Dim Str = My.Resources.CreateTableHolding.ToString()
            Using cmd = New SqlClient.SqlCommand(Str, ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Seeds DEF.InfoToSend with fourteen fixed rows, and only when the table holds fewer
            ' than 14 rows. With 0 or, say, 9 rows, the table is truncated and all 14 rows are
            ' written; with 14 or more, nothing changes. IDENTITY_INSERT is turned on so the rows
            ' keep the explicit IDs 1 to 14, and turned off afterwards because only one table per
            ' session may have it on. If the table does not exist, the error is swallowed and
            ' nothing is seeded.
            Using cmd = New SqlClient.SqlCommand("IF ( SELECT COUNT(1)FROM [DEF].[InfoToSend] ) < 14 
BEGIN
TRUNCATE TABLE [DEF].[InfoToSend]
SET IDENTITY_INSERT [DEF].[InfoToSend] ON


INSERT [DEF].[InfoToSend] ( [ID] ,[Name] ,[Name_EN] ,[Name_Ar] ,[Name_Farsi] ,[PackageName] )
VALUES ( 1 ,N'گروپی کالا' ,N'ods' ,N'السلع' ,N' کالا' ,N'Kala' )

	,( 2 ,N'خه لات' ,N'Promotion' ,N'جائزه السلع' ,N'سیاست گذاری جوایز' ,N'Promotion' )

	,( 3 ,N'نرخ' ,N'Pricing' ,N'السلع و الاسعار' ,N'قیمت گذاری' ,N'Pricing' )

	,( 4 ,N'مه سره ف' ,N'Cost' ,N'المصاریف' ,N'هزینه' ,N'Charge' )

	,( 5 ,N'داهات' ,N'Income' ,N'الرباح' ,N'درامد' ,N'Daramad' )

	,( 6 ,N'مولک' ,N'Properties' ,N'الاموال' ,N'اموال' ,N'Amval' )

	,( 7 ,N'سه رمایه' ,N'Investors' ,N'المستثمر' ,N'سرمایه' ,N'Sarmaye' )

	,( 8 ,N'پیگه' ,N'Roles' ,N'الدور' ,N'نقش' ,N'Role' )

	,( 9 ,N'کاربه ر' ,N'Current User' ,N'المستخدم' ,N'کاربر جاری' ,N'HoldingUser' )

	,( 10 ,N'خه لات گروپی' ,N'PromotionGroup' ,N'جائزه السلع(2)' ,N'جوایز گروهی' ,N'PromotionPolicy' )

	,( 11 ,N'کاتالوگ' ,N'Catalouge' ,N'کاتالوگ' ,N'کاتالوگ' ,N'Catalouge' )

	,( 12 ,N'هولدینگ' ,N'HoldingInfo' ,N'هولدینگ' ,N'هولدینگ' ,N'BranchInfo' )

    ,( 13 ,N'باری داۆاکاری' ,N'Order status' ,N'حالة الطلب' ,N'وضعیت سفارش' ,N'OrderState' )

    ,( 14 ,N'سةبةت و داشکاندن' ,N'Basket vs Discounts' ,N'تخفیضات' ,N'سبد و تخفیفات' ,N'SabadVDiscount' )

SET IDENTITY_INSERT [DEF].[InfoToSend] OFF
END", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Has no existence check: the table is created on the first run, and on later runs the
            ' command fails and the error is absorbed. ID is generated by IDENTITY(1,1), and RTime
            ' fills itself with sysdatetime() when an insert omits it.
            Using cmd = New SqlClient.SqlCommand(" CREATE TABLE [dbo].[PromotionPolicy_Branch_Mapping](	[ID] [bigint] IDENTITY(1,1) NOT NULL,	[GiftPolicyID] [bigint] NULL
	, [BranchLineID] [int] NULL	, [RTime] [datetime2](7) NOT NULL DEFAULT (sysdatetime())	, [RUserId] [int] NULL	, CONSTRAINT [PK_PromotionPolicy_Branch_Mapping]

                PRIMARY KEY CLUSTERED ( [ID] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] 

) ON [PRIMARY]   ", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()

            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Keeps one row per product: IdKala is both the primary key and a foreign key to
            ' Define_Kala.Id, so a row can be inserted only for an existing Define_Kala record and
            ' never twice for the same one. WITH CHECK validates existing rows when the constraint
            ' is added, and the CHECK CONSTRAINT line leaves it enabled.
            Using cmd = New SqlClient.SqlCommand("  CREATE TABLE [dbo].[Define_Kala_ExtraInfo](
	[IdKala] [bigint] NOT NULL,
	[Division] [nvarchar](255) NULL,
	[Brand] [nvarchar](255) NULL,
	[flavor_ar] [nvarchar](255) NULL,
	[Package_Type_Ar] [nvarchar](255) NULL,
	[Package_Size_in_ml] [float] NULL,
	[Product_Category] [nvarchar](255) NULL,
	[Unit_Of_Measurement_Factor] [float] NULL,
	CONSTRAINT [PK_Define_Kala_ExtraInfo] PRIMARY KEY CLUSTERED 
(
	[IdKala] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY] 

ALTER TABLE [dbo].[Define_Kala_ExtraInfo]  WITH CHECK ADD  CONSTRAINT [FK_Kala_ExtraInfo_IdKala] FOREIGN KEY([IdKala])
REFERENCES [dbo].[Define_Kala] ([Id])

ALTER TABLE [dbo].[Define_Kala_ExtraInfo] CHECK CONSTRAINT [FK_Kala_ExtraInfo_IdKala]
", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Creates the user-to-branch mapping table with defaults IsDeleted 0, RTime
            ' sysdatetime() and RUserID 1, so inserts that supply only UserID and BranchID, as
            ' UPSERT_UserBranch_Mapping does, still get complete rows. The same batch adds
            ' IsHolding, IsDashboard and IdInHolding to Define_User without COL_LENGTH guards and
            ' gives the two BIT columns a default of 0. The filtered index created later depends
            ' on IdInHolding existing. Nothing here is guarded, so repeat runs raise an error that
            ' the Catch absorbs.
            Using cmd = New SqlClient.SqlCommand("CREATE TABLE [dbo].[AdminUser_Branch_Mapping] (

  [ID] [int] IDENTITY(1, 1) NOT NULL

 ,[UserID] [bigint] NULL


 ,[BranchID] [int] NULL


 ,[IsDeleted] [bit] NULL


 ,[RTime] [datetime2](7) NULL


 ,[RUserID] [int] NULL

 

 ,CONSTRAINT [PK_AdminUser_Branch_Mapping] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (

   PAD_INDEX = OFF


  ,STATISTICS_NORECOMPUTE = OFF


  ,IGNORE_DUP_KEY = OFF


  ,ALLOW_ROW_LOCKS = ON


  ,ALLOW_PAGE_LOCKS = ON

  ) ON [PRIMARY]

 ) ON [PRIMARY]

ALTER TABLE [dbo].[AdminUser_Branch_Mapping] ADD CONSTRAINT [DF_AdminUser_Branch_Mapping_IsDeleted] DEFAULT((0)) FOR [IsDeleted]

ALTER TABLE [dbo].[AdminUser_Branch_Mapping] ADD CONSTRAINT [DF_AdminUser_Branch_Mapping1_RTime] DEFAULT(sysdatetime()) FOR [RTime]

ALTER TABLE [dbo].[AdminUser_Branch_Mapping] ADD CONSTRAINT [DF_AdminUser_Branch_Mapping_RUserID] DEFAULT((1)) FOR [RUserID]

ALTER TABLE [dbo].[AdminUser_Branch_Mapping] WITH CHECK ADD CONSTRAINT [FK_AdminUser_Branch_Mapping_UserID_User_ID] FOREIGN KEY ([UserID]) REFERENCES [dbo].[Define_User]([Id])

ALTER TABLE [dbo].[AdminUser_Branch_Mapping] CHECK CONSTRAINT [FK_AdminUser_Branch_Mapping_UserID_User_ID]

ALTER TABLE Define_User ADD IsHolding BIT
ALTER TABLE Define_User ADD IsDashboard BIT
ALTER TABLE Define_User ADD IdInHolding INT

ALTER TABLE [dbo].[Define_User] ADD CONSTRAINT [DF_Define_User_IsHolding] DEFAULT((0)) FOR [IsHolding]

ALTER TABLE [dbo].[Define_User] ADD CONSTRAINT [DF_Define_User_IsDashboard] DEFAULT((0)) FOR [IsDashboard]", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try

        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Upsert_UserAccess builds a user's access row from the role's permissions. It joins
            ' the user to Define_RolePermission on RoleID and copies that role's F columns into
            ' User_Access under the user's Id. For example, user 12 with RoleID 3 gets a row with
            ' Id 12 holding the F values of role row 3. Mode 'I' only inserts. Mode 'U' first
            ' deletes the user's row, so a user without a matching role is left with no row. Any
            ' other mode does nothing. F307 to F312 are always written as NULL.
            Using cmd = New SqlClient.SqlCommand("CREATE OR ALTER PROC [dbo].[Upsert_UserAccess] 
    @Mode CHAR(1)
,@UserID INT
AS
BEGIN
    SET NOCOUNT ON;
    IF @Mode = 'I'
    BEGIN
        INSERT INTO User_Access
        ( [Id]
         ,[F1]
         ,[F2]
         ,[F3]
         ,[F4]
         ,[F5]
         ,[F6]
         ,[F7]
         ,[F8]
         ,[F9]
         ,[F10]
         ,[F11]
         ,[F12]
         ,[F13]
         ,[F14]
         ,[F15]
         ,[F16]
         ,[F17]
         ,[F18]
         ,[F19]
         ,[F20]
         ,[F21]
         ,[F22]
         ,[F23]
         ,[F24]
         ,[F25]
         ,[F26]
         ,[F27]
         ,[F28]
         ,[F29]
         ,[F30]
         ,[F31]
         ,[F32]
         ,[F33]
         ,[F34]
         ,[F35]
         ,[F36]
         ,[F37]
         ,[F38]
         ,[F39]
         ,[F40]
         ,[F41]
         ,[F42]
         ,[F43]
         ,[F44]
         ,[F45]
         ,[F46]
         ,[F47]
         ,[F48]
         ,[F49]
         ,[F50]
         ,[F51]
         ,[F52]
         ,[F53]
         ,[F54]
         ,[F55]
         ,[F56]
         ,[F57]
         ,[F58]
         ,[F59]
         ,[F60]
         ,[F61]
         ,[F62]
         ,[F63]
         ,[F64]
         ,[F65]
         ,[F66]
         ,[F67]
         ,[F68]
         ,[F69]
         ,[F70]
         ,[F71]
         ,[F72]
         ,[F73]
         ,[F74]
         ,[F75]
         ,[F76]
         ,[F77]
         ,[F78]
         ,[F79]
         ,[F80]
         ,[F81]
         ,[F82]
         ,[F83]
         ,[F84]
         ,[F85]
         ,[F86]
         ,[F87]
         ,[F88]
         ,[F89]
         ,[F90]
         ,[F91]
         ,[F92]
         ,[F93]
         ,[F94]
         ,[F95]
         ,[F96]
         ,[F97]
         ,[F98]
         ,[F99]
         ,[F100]
         ,[F101]
         ,[F102]
         ,[F103]
         ,[F104]
         ,[F105]
         ,[F106]
         ,[F107]
         ,[F108]
         ,[F109]
         ,[F110]
         ,[F111]
         ,[F112]
         ,[F113]
         ,[F114]
         ,[F115]
         ,[F116]
         ,[F117]
         ,[F118]
         ,[F119]
         ,[F120]
         ,[F121]
         ,[F122]
         ,[F123]
         ,[F124]
         ,[F125]
         ,[F126]
         ,[F127]
         ,[F128]
         ,[F129]
         ,[F130]
         ,[F131]
         ,[F132]
         ,[F133]
         ,[F134]
         ,[F135]
         ,[F136]
         ,[F137]
         ,[F138]
         ,[F139]
         ,[F140]
         ,[F141]
         ,[F142]
         ,[F143]
         ,[F144]
         ,[F145]
         ,[F146]
         ,[F147]
         ,[F148]
         ,[F149]
         ,[F150]
         ,[F151]
         ,[F152]
         ,[F153]
         ,[F154]
         ,[F155]
         ,[F156]
         ,[F157]
         ,[F158]
         ,[F159]
         ,[F160]
         ,[F161]
         ,[F162]
         ,[F163]
         ,[F164]
         ,[F165]
         ,[F166]
         ,[F167]
         ,[F168]
         ,[F169]
         ,[F170]
         ,[F171]
         ,[F172]
         ,[F173]
         ,[F174]
         ,[F175]
         ,[F176]
         ,[F177]
         ,[F178]
         ,[F179]
         ,[F180]
         ,[F181]
         ,[F182]
         ,[F183]
         ,[F184]
         ,[F185]
         ,[F186]
         ,[F187]
         ,[F188]
         ,[F189]
         ,[F190]
         ,[F191]
         ,[F192]
         ,[F193]
         ,[F194]
         ,[F195]
         ,[F196]
         ,[F197]
         ,[F198]
         ,[F199]
         ,[F200]
         ,[F201]
         ,[F202]
         ,[F203]
         ,[F204]
         ,[F205]
         ,[F206]
         ,[F207]
         ,[F208]
         ,[F209]
         ,[F210]
         ,[F211]
         ,[F212]
         ,[F213]
         ,[F214]
         ,[F215]
         ,[F216]
         ,[F217]
         ,[F218]
         ,[F219]
         ,[F220]
         ,[F221]
         ,[F222]
         ,[F223]
         ,[F224]
         ,[F225]
         ,[F226]
         ,[F227]
         ,[F228]
         ,[F229]
         ,[F230]
         ,[F231]
         ,[F232]
         ,[F233]
         ,[F234]
         ,[F235]
         ,[F236]
         ,[F237]
         ,[F238]
         ,[F239]
         ,[F240]
         ,[F241]
         ,[F242]
         ,[F243]
         ,[F244]
         ,[F285]
		 ,[F245]
         ,[F246]
         ,[F247]
         ,[F248]
         ,[F249]
         ,[F250]
         ,[F251]
         ,[F252]
         ,[F255]
         ,[F256]
         ,[F257]
         ,[F258]
         ,[F259]
         ,[F260]
         ,[F261]
         ,[F262]
         ,[F263]
         ,[F264]
         ,[F265]
         ,[F266]
         ,[F267]
         ,[F268]
         ,[F269]
         ,[F270]
         ,[F271]
         ,[F272]
         ,[F273]
         ,[F274]
         ,[F275]
         ,[F276]
         ,[F277]
         ,[F278]
         ,[F279]
         ,[F280]
         ,[F281]
         ,[F282]
         ,[F283]
         ,[F284]
         ,[F254]
		 ,[F286]
		 ,[F253]
	     ,[F287]
	     ,[F288]
	     ,[F289]
	     ,[F290]
	     ,[F291]
	     ,[F292]
	     ,[F293]
	     ,[F294]
		,[F295]
	    ,[F296]
	    ,[F297]
	    ,[F298]
	    ,[F299]
	    ,[F300]
	    ,[F301]
	    ,[F302]
	    ,[F303]
	    ,[F304]
	    ,[F305]
	    ,[F306]
		,[F307]
        ,[F308]
        ,[F309]
        ,[F310]
        ,[F311]
        ,[F312]
        )
        SELECT U.[Id]
         ,[F1]
         ,[F2]
         ,[F3]
         ,[F4]
         ,[F5]
         ,[F6]
         ,[F7]
         ,[F8]
         ,[F9]
         ,[F10]
         ,[F11]
         ,[F12]
         ,[F13]
         ,[F14]
         ,[F15]
         ,[F16]
         ,[F17]
         ,[F18]
         ,[F19]
         ,[F20]
         ,[F21]
         ,[F22]
         ,[F23]
         ,[F24]
         ,[F25]
         ,[F26]
         ,[F27]
         ,[F28]
         ,[F29]
         ,[F30]
         ,[F31]
         ,[F32]
         ,[F33]
         ,[F34]
         ,[F35]
         ,[F36]
         ,[F37]
         ,[F38]
         ,[F39]
         ,[F40]
         ,[F41]
         ,[F42]
         ,[F43]
         ,[F44]
         ,[F45]
         ,[F46]
         ,[F47]
         ,[F48]
         ,[F49]
         ,[F50]
         ,[F51]
         ,[F52]
         ,[F53]
         ,[F54]
         ,[F55]
         ,[F56]
         ,[F57]
         ,[F58]
         ,[F59]
         ,[F60]
         ,[F61]
         ,[F62]
         ,[F63]
         ,[F64]
         ,[F65]
         ,[F66]
         ,[F67]
         ,[F68]
         ,[F69]
         ,[F70]
         ,[F71]
         ,[F72]
         ,[F73]
         ,[F74]
         ,[F75]
         ,[F76]
         ,[F77]
         ,[F78]
         ,[F79]
         ,[F80]
         ,[F81]
         ,[F82]
         ,[F83]
         ,[F84]
         ,[F85]
         ,[F86]
         ,[F87]
         ,[F88]
         ,[F89]
         ,[F90]
         ,[F91]
         ,[F92]
         ,[F93]
         ,[F94]
         ,[F95]
         ,[F96]
         ,[F97]
         ,[F98]
         ,[F99]
         ,[F100]
         ,[F101]
         ,[F102]
         ,[F103]
         ,[F104]
         ,[F105]
         ,[F106]
         ,[F107]
         ,[F108]
         ,[F109]
         ,[F110]
         ,[F111]
         ,[F112]
         ,[F113]
         ,[F114]
         ,[F115]
         ,[F116]
         ,[F117]
         ,[F118]
         ,[F119]
         ,[F120]
         ,[F121]
         ,[F122]
         ,[F123]
         ,[F124]
         ,[F125]
         ,[F126]
         ,[F127]
         ,[F128]
         ,[F129]
         ,[F130]
         ,[F131]
         ,[F132]
         ,[F133]
         ,[F134]
         ,[F135]
         ,[F136]
         ,[F137]
         ,[F138]
         ,[F139]
         ,[F140]
         ,[F141]
         ,[F142]
         ,[F143]
         ,[F144]
         ,[F145]
         ,[F146]
         ,[F147]
         ,[F148]
         ,[F149]
         ,[F150]
         ,[F151]
         ,[F152]
         ,[F153]
         ,[F154]
         ,[F155]
         ,[F156]
         ,[F157]
         ,[F158]
         ,[F159]
         ,[F160]
         ,[F161]
         ,[F162]
         ,[F163]
         ,[F164]
         ,[F165]
         ,[F166]
         ,[F167]
         ,[F168]
         ,[F169]
         ,[F170]
         ,[F171]
         ,[F172]
         ,[F173]
         ,[F174]
         ,[F175]
         ,[F176]
         ,[F177]
         ,[F178]
         ,[F179]
         ,[F180]
         ,[F181]
         ,[F182]
         ,[F183]
         ,[F184]
         ,[F185]
         ,[F186]
         ,[F187]
         ,[F188]
         ,[F189]
         ,[F190]
         ,[F191]
         ,[F192]
         ,[F193]
         ,[F194]
         ,[F195]
         ,[F196]
         ,[F197]
         ,[F198]
         ,[F199]
         ,[F200]
         ,[F201]
         ,[F202]
         ,[F203]
         ,[F204]
         ,[F205]
         ,[F206]
         ,[F207]
         ,[F208]
         ,[F209]
         ,[F210]
         ,[F211]
         ,[F212]
         ,[F213]
         ,[F214]
         ,[F215]
         ,[F216]
         ,[F217]
         ,[F218]
         ,[F219]
         ,[F220]
         ,[F221]
         ,[F222]
         ,[F223]
         ,[F224]
         ,[F225]
         ,[F226]
         ,[F227]
         ,[F228]
         ,[F229]
         ,[F230]
         ,[F231]
         ,[F232]
         ,[F233]
         ,[F234]
         ,[F235]
         ,[F236]
         ,[F237]
         ,[F238]
         ,[F239]
         ,[F240]
         ,[F241]
         ,[F242]
         ,[F243]
         ,[F244]
         ,[F285]
		 ,[F245]
         ,[F246]
         ,[F247]
         ,[F248]
         ,[F249]
         ,[F250]
         ,[F251]
         ,[F252]
         ,[F255]
         ,[F256]
         ,[F257]
         ,[F258]
         ,[F259]
         ,[F260]
         ,[F261]
         ,[F262]
         ,[F263]
         ,[F264]
         ,[F265]
         ,[F266]
         ,[F267]
         ,[F268]
         ,[F269]
         ,[F270]
         ,[F271]
         ,[F272]
         ,[F273]
         ,[F274]
         ,[F275]
         ,[F276]
         ,[F277]
         ,[F278]
         ,[F279]
         ,[F280]
         ,[F281]
         ,[F282]
         ,[F283]
         ,[F284]
         ,[F254]
         ,[F286]
		 ,[F253]
	     ,[F287]
	     ,[F288]
	     ,[F289]
	     ,[F290]
	     ,[F291]
	     ,[F292]
	     ,[F293]
	     ,[F294]
	    ,[F295]
	    ,[F296]
	    ,[F297]
	    ,[F298]
	    ,[F299]
	    ,[F300]
	    ,[F301]
	    ,[F302]
	    ,[F303]
	    ,[F304]
	    ,[F305]
	    ,[F306]
		,NULL [F307]
        ,NULL [F308]
        ,NULL [F309]
        ,NULL [F310]
        ,NULL [F311]
        ,NULL [F312]
    FROM Define_User U
    JOIN Define_RolePermission R
        ON U.RoleID = R.Id
    WHERE U.Id = @UserID
    END
    ELSE
    IF @Mode = 'U'
    BEGIN
        DELETE FROM User_Access
        WHERE ID = @UserID
               INSERT INTO User_Access
        ( [Id]
         ,[F1]
         ,[F2]
         ,[F3]
         ,[F4]
         ,[F5]
         ,[F6]
         ,[F7]
         ,[F8]
         ,[F9]
         ,[F10]
         ,[F11]
         ,[F12]
         ,[F13]
         ,[F14]
         ,[F15]
         ,[F16]
         ,[F17]
         ,[F18]
         ,[F19]
         ,[F20]
         ,[F21]
         ,[F22]
         ,[F23]
         ,[F24]
         ,[F25]
         ,[F26]
         ,[F27]
         ,[F28]
         ,[F29]
         ,[F30]
         ,[F31]
         ,[F32]
         ,[F33]
         ,[F34]
         ,[F35]
         ,[F36]
         ,[F37]
         ,[F38]
         ,[F39]
         ,[F40]
         ,[F41]
         ,[F42]
         ,[F43]
         ,[F44]
         ,[F45]
         ,[F46]
         ,[F47]
         ,[F48]
         ,[F49]
         ,[F50]
         ,[F51]
         ,[F52]
         ,[F53]
         ,[F54]
         ,[F55]
         ,[F56]
         ,[F57]
         ,[F58]
         ,[F59]
         ,[F60]
         ,[F61]
         ,[F62]
         ,[F63]
         ,[F64]
         ,[F65]
         ,[F66]
         ,[F67]
         ,[F68]
         ,[F69]
         ,[F70]
         ,[F71]
         ,[F72]
         ,[F73]
         ,[F74]
         ,[F75]
         ,[F76]
         ,[F77]
         ,[F78]
         ,[F79]
         ,[F80]
         ,[F81]
         ,[F82]
         ,[F83]
         ,[F84]
         ,[F85]
         ,[F86]
         ,[F87]
         ,[F88]
         ,[F89]
         ,[F90]
         ,[F91]
         ,[F92]
         ,[F93]
         ,[F94]
         ,[F95]
         ,[F96]
         ,[F97]
         ,[F98]
         ,[F99]
         ,[F100]
         ,[F101]
         ,[F102]
         ,[F103]
         ,[F104]
         ,[F105]
         ,[F106]
         ,[F107]
         ,[F108]
         ,[F109]
         ,[F110]
         ,[F111]
         ,[F112]
         ,[F113]
         ,[F114]
         ,[F115]
         ,[F116]
         ,[F117]
         ,[F118]
         ,[F119]
         ,[F120]
         ,[F121]
         ,[F122]
         ,[F123]
         ,[F124]
         ,[F125]
         ,[F126]
         ,[F127]
         ,[F128]
         ,[F129]
         ,[F130]
         ,[F131]
         ,[F132]
         ,[F133]
         ,[F134]
         ,[F135]
         ,[F136]
         ,[F137]
         ,[F138]
         ,[F139]
         ,[F140]
         ,[F141]
         ,[F142]
         ,[F143]
         ,[F144]
         ,[F145]
         ,[F146]
         ,[F147]
         ,[F148]
         ,[F149]
         ,[F150]
         ,[F151]
         ,[F152]
         ,[F153]
         ,[F154]
         ,[F155]
         ,[F156]
         ,[F157]
         ,[F158]
         ,[F159]
         ,[F160]
         ,[F161]
         ,[F162]
         ,[F163]
         ,[F164]
         ,[F165]
         ,[F166]
         ,[F167]
         ,[F168]
         ,[F169]
         ,[F170]
         ,[F171]
         ,[F172]
         ,[F173]
         ,[F174]
         ,[F175]
         ,[F176]
         ,[F177]
         ,[F178]
         ,[F179]
         ,[F180]
         ,[F181]
         ,[F182]
         ,[F183]
         ,[F184]
         ,[F185]
         ,[F186]
         ,[F187]
         ,[F188]
         ,[F189]
         ,[F190]
         ,[F191]
         ,[F192]
         ,[F193]
         ,[F194]
         ,[F195]
         ,[F196]
         ,[F197]
         ,[F198]
         ,[F199]
         ,[F200]
         ,[F201]
         ,[F202]
         ,[F203]
         ,[F204]
         ,[F205]
         ,[F206]
         ,[F207]
         ,[F208]
         ,[F209]
         ,[F210]
         ,[F211]
         ,[F212]
         ,[F213]
         ,[F214]
         ,[F215]
         ,[F216]
         ,[F217]
         ,[F218]
         ,[F219]
         ,[F220]
         ,[F221]
         ,[F222]
         ,[F223]
         ,[F224]
         ,[F225]
         ,[F226]
         ,[F227]
         ,[F228]
         ,[F229]
         ,[F230]
         ,[F231]
         ,[F232]
         ,[F233]
         ,[F234]
         ,[F235]
         ,[F236]
         ,[F237]
         ,[F238]
         ,[F239]
         ,[F240]
         ,[F241]
         ,[F242]
         ,[F243]
         ,[F244]
         ,[F285]
		 ,[F245]
         ,[F246]
         ,[F247]
         ,[F248]
         ,[F249]
         ,[F250]
         ,[F251]
         ,[F252]
         ,[F255]
         ,[F256]
         ,[F257]
         ,[F258]
         ,[F259]
         ,[F260]
         ,[F261]
         ,[F262]
         ,[F263]
         ,[F264]
         ,[F265]
         ,[F266]
         ,[F267]
         ,[F268]
         ,[F269]
         ,[F270]
         ,[F271]
         ,[F272]
         ,[F273]
         ,[F274]
         ,[F275]
         ,[F276]
         ,[F277]
         ,[F278]
         ,[F279]
         ,[F280]
         ,[F281]
         ,[F282]
         ,[F283]
         ,[F284]
         ,[F254]
		 ,[F286]
		 ,[F253]
	     ,[F287]
	     ,[F288]
	     ,[F289]
	     ,[F290]
	     ,[F291]
	     ,[F292]
	     ,[F293]
	     ,[F294]
		,[F295]
	    ,[F296]
	    ,[F297]
	    ,[F298]
	    ,[F299]
	    ,[F300]
	    ,[F301]
	    ,[F302]
	    ,[F303]
	    ,[F304]
	    ,[F305]
	    ,[F306]
		,[F307]
        ,[F308]
        ,[F309]
        ,[F310]
        ,[F311]
        ,[F312]
        )
        SELECT U.[Id]
         ,[F1]
         ,[F2]
         ,[F3]
         ,[F4]
         ,[F5]
         ,[F6]
         ,[F7]
         ,[F8]
         ,[F9]
         ,[F10]
         ,[F11]
         ,[F12]
         ,[F13]
         ,[F14]
         ,[F15]
         ,[F16]
         ,[F17]
         ,[F18]
         ,[F19]
         ,[F20]
         ,[F21]
         ,[F22]
         ,[F23]
         ,[F24]
         ,[F25]
         ,[F26]
         ,[F27]
         ,[F28]
         ,[F29]
         ,[F30]
         ,[F31]
         ,[F32]
         ,[F33]
         ,[F34]
         ,[F35]
         ,[F36]
         ,[F37]
         ,[F38]
         ,[F39]
         ,[F40]
         ,[F41]
         ,[F42]
         ,[F43]
         ,[F44]
         ,[F45]
         ,[F46]
         ,[F47]
         ,[F48]
         ,[F49]
         ,[F50]
         ,[F51]
         ,[F52]
         ,[F53]
         ,[F54]
         ,[F55]
         ,[F56]
         ,[F57]
         ,[F58]
         ,[F59]
         ,[F60]
         ,[F61]
         ,[F62]
         ,[F63]
         ,[F64]
         ,[F65]
         ,[F66]
         ,[F67]
         ,[F68]
         ,[F69]
         ,[F70]
         ,[F71]
         ,[F72]
         ,[F73]
         ,[F74]
         ,[F75]
         ,[F76]
         ,[F77]
         ,[F78]
         ,[F79]
         ,[F80]
         ,[F81]
         ,[F82]
         ,[F83]
         ,[F84]
         ,[F85]
         ,[F86]
         ,[F87]
         ,[F88]
         ,[F89]
         ,[F90]
         ,[F91]
         ,[F92]
         ,[F93]
         ,[F94]
         ,[F95]
         ,[F96]
         ,[F97]
         ,[F98]
         ,[F99]
         ,[F100]
         ,[F101]
         ,[F102]
         ,[F103]
         ,[F104]
         ,[F105]
         ,[F106]
         ,[F107]
         ,[F108]
         ,[F109]
         ,[F110]
         ,[F111]
         ,[F112]
         ,[F113]
         ,[F114]
         ,[F115]
         ,[F116]
         ,[F117]
         ,[F118]
         ,[F119]
         ,[F120]
         ,[F121]
         ,[F122]
         ,[F123]
         ,[F124]
         ,[F125]
         ,[F126]
         ,[F127]
         ,[F128]
         ,[F129]
         ,[F130]
         ,[F131]
         ,[F132]
         ,[F133]
         ,[F134]
         ,[F135]
         ,[F136]
         ,[F137]
         ,[F138]
         ,[F139]
         ,[F140]
         ,[F141]
         ,[F142]
         ,[F143]
         ,[F144]
         ,[F145]
         ,[F146]
         ,[F147]
         ,[F148]
         ,[F149]
         ,[F150]
         ,[F151]
         ,[F152]
         ,[F153]
         ,[F154]
         ,[F155]
         ,[F156]
         ,[F157]
         ,[F158]
         ,[F159]
         ,[F160]
         ,[F161]
         ,[F162]
         ,[F163]
         ,[F164]
         ,[F165]
         ,[F166]
         ,[F167]
         ,[F168]
         ,[F169]
         ,[F170]
         ,[F171]
         ,[F172]
         ,[F173]
         ,[F174]
         ,[F175]
         ,[F176]
         ,[F177]
         ,[F178]
         ,[F179]
         ,[F180]
         ,[F181]
         ,[F182]
         ,[F183]
         ,[F184]
         ,[F185]
         ,[F186]
         ,[F187]
         ,[F188]
         ,[F189]
         ,[F190]
         ,[F191]
         ,[F192]
         ,[F193]
         ,[F194]
         ,[F195]
         ,[F196]
         ,[F197]
         ,[F198]
         ,[F199]
         ,[F200]
         ,[F201]
         ,[F202]
         ,[F203]
         ,[F204]
         ,[F205]
         ,[F206]
         ,[F207]
         ,[F208]
         ,[F209]
         ,[F210]
         ,[F211]
         ,[F212]
         ,[F213]
         ,[F214]
         ,[F215]
         ,[F216]
         ,[F217]
         ,[F218]
         ,[F219]
         ,[F220]
         ,[F221]
         ,[F222]
         ,[F223]
         ,[F224]
         ,[F225]
         ,[F226]
         ,[F227]
         ,[F228]
         ,[F229]
         ,[F230]
         ,[F231]
         ,[F232]
         ,[F233]
         ,[F234]
         ,[F235]
         ,[F236]
         ,[F237]
         ,[F238]
         ,[F239]
         ,[F240]
         ,[F241]
         ,[F242]
         ,[F243]
         ,[F244]
         ,[F285]
         ,[F245]
         ,[F246]
         ,[F247]
         ,[F248]
         ,[F249]
         ,[F250]
         ,[F251]
         ,[F252]
         ,[F255]
         ,[F256]
         ,[F257]
         ,[F258]
         ,[F259]
         ,[F260]
         ,[F261]
         ,[F262]
         ,[F263]
         ,[F264]
         ,[F265]
         ,[F266]
         ,[F267]
         ,[F268]
         ,[F269]
         ,[F270]
         ,[F271]
         ,[F272]
         ,[F273]
         ,[F274]
         ,[F275]
         ,[F276]
         ,[F277]
         ,[F278]
         ,[F279]
         ,[F280]
         ,[F281]
         ,[F282]
         ,[F283]
         ,[F284]
         ,[F254]
         ,[F286]
         ,[F253]
         ,[F287]
         ,[F288]
         ,[F289]
         ,[F290]
         ,[F291]
         ,[F292]
         ,[F293]
         ,[F294]
        ,[F295]
	    ,[F296]
	    ,[F297]
	    ,[F298]
	    ,[F299]
	    ,[F300]
	    ,[F301]
	    ,[F302]
	    ,[F303]
	    ,[F304]
	    ,[F305]
	    ,[F306]
		,NULL [F307]
        ,NULL [F308]
        ,NULL [F309]
        ,NULL [F310]
        ,NULL [F311]
        ,NULL [F312]
        FROM Define_User U
        JOIN Define_RolePermission R
            ON U.RoleID = R.Id
        WHERE U.Id = @UserID
    END
END ", ConectionBank)
                cmd.CommandTimeout = 0
                ' The INSERT and SELECT lists pair their columns by position, not by name,
                ' including the out-of-sequence entries such as F285 and F254. A column added to
                ' one list must be added at the same place in the other. Because the text uses
                ' CREATE OR ALTER, every run replaces the stored procedure with this definition.
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        Try
            ' UPSERT_UserBranch_Mapping takes a comma-separated list of branch ids, which
            ' dbo.Split turns into #BranchList with one Item per id. Mode 'I' inserts one mapping
            ' row per item and leaves IsDeleted, RTime and RUserID to the table defaults. Mode 'U'
            ' makes the user's mappings match the list with a MERGE. Matched rows are set back to
            ' IsDeleted 0. The user's rows absent from the list are flagged IsDeleted 1 rather
            ' than removed, and new items are inserted. Example: user 7 has branches 1 and 2, and
            ' a 'U' call with '2,3' keeps 2 active, flags 1 deleted and inserts 3.
            Using cmd = New SqlClient.SqlCommand("CREATE  or  ALTER   PROC [dbo].[UPSERT_UserBranch_Mapping]  @Mode CHAR(1)

	, @UserId  BIGINT

	, @BranchId NVARCHAR(MAX)

AS

BEGIN

    DROP TABLE IF EXISTS #BranchList

SELECT Item  
        INTO #BranchList

    FROM [dbo].[Split](@BranchId, ',') 

    IF @Mode = 'I'
    BEGIN
        INSERT INTO dbo.AdminUser_Branch_Mapping(UserID, BranchID)
        SELECT @UserId UserId
          
              ,B.Item

  FROM #BranchList B 
    END
    ELSE
	
    IF @Mode = 'U'
    BEGIN
    MERGE INTO dbo.AdminUser_Branch_Mapping AS TARGET 
        USING (


SELECT 

@UserId UserId
          
              ,B.Item

  FROM #BranchList B 

        ) AS SOURCE
        ON SOURCE.UserId = TARGET.UserID AND SOURCE.Item = Target.BranchID AND (TARGET.UserID = @UserID OR Source.UserID = @UserID) 
     WHEN MATCHED
            THEN

                UPDATE
                SET 

                    BranchID = CAST(SOURCE.Item AS INT)
                   ,ISDELETED = 0

		WHEN NOT MATCHED BY SOURCE AND TARGET.UserID = @UserId
            THEN

                UPDATE
                SET 

                    ISDELETED = 1
        WHEN NOT MATCHED BY TARGET
            THEN
                INSERT (
                    UserID
                   ,BranchID

                )
                VALUES (
                    SOURCE.USERID
                    ,SOURCE.Item
                );


    END
END", ConectionBank)
                cmd.CommandTimeout = 0
                ' This step and the next do not re-open the connection first, so they rely on it
                ' still being open from the earlier steps. If it were closed, the error would be
                ' absorbed and the procedure would not be created.
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        Try
            ' GETBranches_UnderControl returns one row with a single Result column. In the default
            ' mode 'Name' it holds the branch names; for any other mode it holds the branch ids.
            ' Only branches whose mapping is not flagged deleted are included, joined by
            ' STRING_AGG with the separator ' ,'. Branches named A and B give "A ,B". A user with
            ' no active mapping gets one row holding NULL, since an aggregate without GROUP BY
            ' returns a row. The order of items inside the string is not specified.
            Using cmd = New SqlClient.SqlCommand("CREATE  or ALTER PROC [dbo].[GETBranches_UnderControl] @UserID INT
	   ,@Mode   NVARCHAR(256) = 'Name'
AS

BEGIN 
	
IF @Mode = 'Name'
BEGIN 
		SELECT STRING_AGG(B.Name , ' ,') AS Result

		FROM AdminUser_Branch_Mapping BM
		JOIN DEF.Branches B ON BM.BranchID = B.Id
		WHERE UserID = @UserID AND BM.IsDeleted = 0
END 
ELSE 
BEGIN
  SELECT STRING_AGG(B.Id , ' ,') AS Result

		FROM AdminUser_Branch_Mapping BM
		JOIN DEF.Branches B ON BM.BranchID = B.Id
		WHERE UserID = @UserID AND BM.IsDeleted = 0
END 
END", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The filtered unique index enforces uniqueness of IdInHolding only where it is
            ' greater than 0. Any number of users may have NULL, 0 or a negative value, but a
            ' second user with IdInHolding 5 is rejected. Creation fails if existing data already
            ' contains such a duplicate, or on any run after the first; either error is absorbed.
            Using cmd = New SqlClient.SqlCommand("CREATE UNIQUE NONCLUSTERED INDEX IX_Define_User_IdInHolding ON dbo.Define_User(IdInHolding) where IdInHolding > 0", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Creates two separate single-column indexes on KalaFactorSell in one batch with no
            ' existence check; after the first run the batch raises an error that the Catch
            ' absorbs.
            Using cmd = New SqlClient.SqlCommand("CREATE NONCLUSTERED INDEX IX_EffFe_KalaFactorSell ON [dbo].[KalaFactorSell]([Eff_Fe])
                                         CREATE NONCLUSTERED INDEX IX_MomentaryInventory_KalaFactorSell ON [dbo].[KalaFactorSell]([MomentaryInventory])", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Adding a NOT NULL BIT column with DEFAULT 0 fills every existing Define_Role row
            ' with 0 in the same statement. Without the default, the column could not be added to
            ' a table that already has rows.
            Using cmd = New SqlClient.SqlCommand("If COL_LENGTH('Define_Role', 'IsHolding') IS NULL BEGIN ALTER TABLE [dbo].[Define_Role] ADD [IsHolding] BIT Not NULL DEFAULT((0)) End;", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Removes an index and the default constraint DF_BranchLines_IsCenter from
            ' DEF.BranchLines in one batch. Nothing in this routine recreates them, and once they
            ' are gone later runs raise an error that is absorbed.
            Using cmd = New SqlClient.SqlCommand("DROP INDEX [IX_Costraint_IsCenter] ON [DEF].[BranchLines];alter table def.BranchLines drop constraint DF_BranchLines_IsCenter;", ConectionBank)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        ' The final stage runs only when both HoldingState and HoldingIsCenter are true; otherwise
        ' the routine goes straight to closing the connection.
        If HoldingState And HoldingIsCenter Then
            Try
                ' USE changes the current database of the connection itself, and the change
                ' persists for later commands on it, so the procedure below is created in SSISDB.
                ' If this fails, for example because SSISDB is absent, the connection stays in its
                ' current database and SendToBranch is created there instead.
                Using cm = New SqlClient.SqlCommand("use [ssisdb]", ConectionBank)
                    cm.CommandTimeout = 0
                    cm.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try
            Try
                ' SendToBranch starts an Integration Services package for one branch line. It
                ' finds the owner of the database whose name contains SSISDB. It then reads the
                ' branch line's database name and server from the center database named by
                ' @CenterDBName (inserted with QUOTENAME, with the line id passed as a parameter)
                ' and joins them as "database$server". The string is split at the first '$', so
                ' "SalesDb$hostB" gives @FirstBranch "SalesDb" and @IP "hostB"; if no branch line
                ' matches, both stay NULL. Finally it impersonates the owner with EXECUTE AS LOGIN
                ' and builds connection strings for the center database on the local server and
                ' for the branch database.
                Using cm = New SqlClient.SqlCommand("CREATE OR ALTER PROC [dbo].[SendToBranch] @Type NVARCHAR(64) = NULL
			,@BranchLineID NVARCHAR(2000) = NULL
			,@CenterDBName NVARCHAR(256) = NULL
			,@UserId INT = NULL
AS
BEGIN
	DROP TABLE IF EXISTS #RRR

	DECLARE @IntegrationAccount NVARCHAR(256)
		,@FirstBranch NVARCHAR(4000)
		,@IP NVARCHAR(4000)
		,@execution_id BIGINT
		,@var0 SQL_VARIANT
		,@var1 SQL_VARIANT
		,@var2 SQL_VARIANT
		,@var3 SQL_VARIANT
		,@var4 SQL_VARIANT
		,@var5 SQL_VARIANT
		,@var6 SQL_VARIANT
		,@var7 SQL_VARIANT

	SELECT TOP 1 @IntegrationAccount = SUSER_SNAME(owner_sid)
	FROM sys.databases
	WHERE NAME LIKE N'%SSISDB%'

	DECLARE @Query NVARCHAR(max) = CONCAT (
			'select top (1) @FirstBranch = concat(P.[Database],''$'',[IP]) from'
			,QUOTENAME(@CenterDBName, '[')
			,' .[DEF].[BranchLines] B inner join '
			,QUOTENAME(@CenterDBName, '[')
			,'.[DEF].[Periods] P on B.[PeriodId] = P.Id where B.Id = @BranchLineID'
			)

	EXEC SP_EXECUTESQL @Query
		,N'@FirstBranch NVARCHAR(4000) OUT, @BranchLineID NVARCHAR(2000)'
		,@FirstBranch = @FirstBranch OUT
		,@BranchLineID = @BranchLineID

	SELECT @IP = SUBSTRING(@FirstBranch, CHARINDEX('$', @FirstBranch) + 1, len(@FirstBranch))
		,@FirstBranch = SUBSTRING(@FirstBranch, 1, CHARINDEX('$', @FirstBranch) - 1)

	EXECUTE AS LOGIN = @IntegrationAccount;

	DECLARE @package_name NVARCHAR(128) = CONCAT (
			@Type
			,'.dtsx'
			)
		,@Result INT = 0
		,@CenterConnectionString SQL_VARIANT = CONCAT (
			N'Data Source=.;User ID=z4_user;password=YOUR_DB_PASSWORD;Connection Timeout=0;Initial Catalog='
			,@CenterDBName
			,';Provider=MSOLEDBSQL;Auto Translate=False;'
			)
		,@FirstBranchConnectionString SQL_VARIANT = CONCAT (
			N'Data Source='
			,@IP
			,';User ID=z4_user;password=YOUR_DB_PASSWORD;Connection Timeout=0;Initial Catalog='
			,@FirstBranch
			,';Provider=MSOLEDBSQL;Auto Translate=False;'
			)

	IF @Type <> 'HoldingUser'
	BEGIN
		EXEC [SSISDB].[catalog].[create_execution] @package_name = @package_name
			,@execution_id = @execution_id OUTPUT
			,@folder_name = N'CyvovoIntegration'
			,@project_name = N'CyvovoPackages'
			,@use32bitruntime = False
			,@reference_id = NULL
			,@runinscaleout = False

		SET @var0 = @BranchLineID

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 20
			,@parameter_name = N'BranchList'
			,@parameter_value = @var0

		SET @var1 = @CenterConnectionString

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 20
			,@parameter_name = N'Center'
			,@parameter_value = @var1

		SET @var2 = @FirstBranchConnectionString

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 20
			,@parameter_name = N'FirstBranch'
			,@parameter_value = @var2

		SET @var3 = 1

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 50
			,@parameter_name = N'LOGGING_LEVEL'
			,@parameter_value = @var3

		EXEC [SSISDB].[catalog].[start_execution] @execution_id
	END
	ELSE
	BEGIN
		EXEC [SSISDB].[catalog].[create_execution] @package_name = N'HoldingUser.dtsx'
			,@execution_id = @execution_id OUTPUT
			,@folder_name = N'CyvovoIntegration'
			,@project_name = N'CyvovoPackages'
			,@use32bitruntime = False
			,@reference_id = NULL
			,@runinscaleout = False

		SET @var0 = @BranchLineID

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 20
			,@parameter_name = N'BranchList'
			,@parameter_value = @var0

		SET @var1 = @CenterConnectionString

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 20
			,@parameter_name = N'Center'
			,@parameter_value = @var1

		SET @var2 = @FirstBranchConnectionString

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 20
			,@parameter_name = N'FirstBranch'
			,@parameter_value = @var2

		SET @var3 = @UserID

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 30
			,@parameter_name = N'UserID'
			,@parameter_value = @var3

		SET @var4 = 1

		EXEC [SSISDB].[catalog].[set_execution_parameter_value] @execution_id
			,@object_type = 50
			,@parameter_name = N'LOGGING_LEVEL'
			,@parameter_value = @var4

		EXEC [SSISDB].[catalog].[start_execution] @execution_id
	END

	WAITFOR DELAY '0:0:02'

	SELECT TOP 1 [execution_id]
		,project_name
		,package_name
		,[status]
		,CASE [status]
			WHEN 1
				THEN 'created'
			WHEN 2
				THEN 'running'
			WHEN 3
				THEN 'canceled'
			WHEN 4
				THEN 'failed'
			WHEN 5
				THEN 'pending'
			WHEN 6
				THEN 'ended unexpectedly'
			WHEN 7
				THEN 'succeeded'
			WHEN 8
				THEN 'stopping'
			WHEN 9
				THEN 'completed'
			END AS StatusDesc
		,start_time
		,end_time
		,DATEDIFF(minute, start_time, end_time) AS 'execution_time(min)'
	INTO #RRR
	FROM [SSISDB].[catalog].executions
	WHERE [execution_id] = @execution_id
		AND STATUS = 7
	ORDER BY package_name
		,start_time DESC
		,end_time

	IF EXISTS (
			SELECT 1
			FROM #RRR
			)
		SET @Result = 1
	ELSE
		SET @Result = 0

	SELECT @execution_id AS Result
END
", ConectionBank)
                    cm.CommandTimeout = 0
                    ' Executing this text only defines the procedure; nothing starts here. When
                    ' the procedure is called, the package is @Type plus .dtsx. For 'HoldingUser',
                    ' the fixed package HoldingUser.dtsx is used and @UserId is passed as a
                    ' package parameter (object_type 30). BranchList, Center and FirstBranch are
                    ' project parameters (object_type 20), and LOGGING_LEVEL is an execution
                    ' parameter (object_type 50). After start_execution it waits two seconds,
                    ' copies the execution into #RRR only if its status is 7, which the CASE
                    ' labels succeeded, and returns the execution id as Result in every case.
                    cm.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try
            Try
                ' Switches the connection from SSISDB to the database named by Id_Period before it
                ' is closed. Replace doubles any closing bracket, which is how ] is escaped inside
                ' a bracketed identifier, so a value a]b becomes [a]]b]. An error here is absorbed
                ' like the rest.
                Using cm = New SqlClient.SqlCommand("use [" & Replace(CStr(Id_Period), "]", "]]") & "]", ConectionBank)
                    cm.CommandTimeout = 0
                    cm.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try
        End If
        ' Closes the shared connection whatever its state was on entry, so a caller that needs it
        ' afterwards must open it again; the state check skips the call when it is already closed.
        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
    End Sub
End Module
