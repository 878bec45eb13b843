' Brings a SQL Server database schema up to date through a set of independent routines, each
' running fixed DDL over a module-level connection. Every routine follows the same pattern: open
' the shared connection if it is not already open, run one or more SqlCommand batches, then close
' it, with any exception absorbed by the Catch so the caller carries on. Most table creations are
' guarded by INFORMATION_SCHEMA or COL_LENGTH checks and can be rerun, while the plain ALTER TABLE
' routines have no guard and end in their Catch once the column exists. The Shamsi date function
' depends on three helper functions created just before it in the same routine.
Imports System.Data.SqlClient

Partial Module DatabaseUpdate
    ''' <summary>
    ''' Creates four functions in dependency order: the two leap-year tests and the list splitter
    ''' must exist before getShamsiDate, whose body calls them. Each CREATE FUNCTION is sent as its
    ''' own command because SQL Server requires CREATE FUNCTION to be the only statement in its
    ''' batch. If any statement throws, for instance because that function already exists, control
    ''' jumps to the empty Catch and the functions after it are not created in that call.
    ''' </summary>
    Public Sub Create_Function_MiladiToShamsi()
        Try
            ' Opens only when not already Open, because SqlConnection.Open on an open connection
            ' throws; a caller that left ConectionBank open can still call this.
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' isLeapYearShamsi classifies a year by its remainder modulo 33: the year is leap when
            ' the remainder is one of the eight listed values. Example: 1403 % 33 = 17, which is
            ' listed, so it returns 1; 1402 % 33 = 16, not listed, so it returns 0.
            Using command = New SqlCommand("CREATE FUNCTION [dbo].[isLeapYearShamsi]( @Year int ) RETURNS bit AS BEGIN " +
                                            "DECLARE @B int,@isLeap bit " +
                                            "SET @B = @Year % 33 " +
                                            "IF @B IN (1, 5, 9, 13, 17, 22, 26, 30) " +
                                            "SET @isLeap = 1 " +
                                            "ELSE " +
                                            "SET @isLeap = 0 " +
                                            "RETURN @isLeap " +
                                            "END", ConectionBank)
                ' A CommandTimeout of 0 removes the time limit, so the CREATE waits as long as the
                ' server needs.
                command.CommandTimeout = 0
                command.ExecuteNonQuery()
            End Using
            ' isLeapYear builds the text 'YYYY0228', converts it to SMALLDATETIME, adds one day
            ' and checks whether the day of month became 29. For 2024 the next day is 29 February,
            ' so it returns 1; for 2023 it is 1 March, day 1, so it returns 0. SMALLDATETIME only
            ' covers 1900 to 2079, so years outside that range fail the conversion.
            Using command = New SqlCommand("CREATE FUNCTION [dbo].[isLeapYear] (@Year SMALLINT)" +
                                            " RETURNS BIT" +
                                            " AS BEGIN " +
                                            "DECLARE @leapDate SMALLDATETIME " +
                                            "DECLARE @checkDay TINYINT " +
                                            "SET @leapDate = CONVERT(VARCHAR(4), @Year) + '0228' " +
                                            "SET @checkDay = DATEPART(d, DATEADD(d, 1, @leapDate)) " +
                                            "IF (@checkDay = 29) " +
                                            "RETURN 1 " +
                                            "RETURN 0 " +
                                            "END", ConectionBank)
                command.CommandTimeout = 0
                command.ExecuteNonQuery()
            End Using


            ' SplitStringList trims the input, appends a comma so the last item is also
            ' terminated, then repeatedly cuts off the text up to the next comma, trims it and
            ' inserts it unless empty. Example: ' a, ,b' becomes 'a, ,b,' and yields two rows, 'a'
            ' and 'b'; a string of only commas or spaces yields no rows. Input is limited to
            ' nvarchar(4000) and each value is stored as nvarchar(500) with the Arabic_CI_AS
            ' collation.
            Using command = New SqlCommand("CREATE FUNCTION [dbo].[SplitStringList] (@StrList nvarchar(4000))" +
                                           " RETURNS @ParsedList table (value nvarchar(500) COLLATE Arabic_CI_AS)" +
                                           " AS BEGIN " +
                                           "DECLARE @Value nvarchar(500), @Pos int " +
                                           "SET @StrList = LTRIM(RTRIM(@StrList))+ ',' " +
                                           "SET @Pos = CHARINDEX(',', @StrList, 1) " +
                                           "IF REPLACE(@StrList, ',', '') <> ''" +
                                           " BEGIN " +
                                           "WHILE @Pos > 0 " +
                                           "BEGIN SET @Value = LTRIM(RTRIM(LEFT(@StrList, @Pos - 1))) " +
                                           "IF @Value <> ''" +
                                           " BEGIN " +
                                           "INSERT INTO @ParsedList (value) VALUES (CAST(@Value AS nvarchar(500)))" +
                                           " END " +
                                           "SET @StrList = RIGHT(@StrList, LEN(@StrList) - @Pos) " +
                                           "SET @Pos = CHARINDEX(',', @StrList, 1) " +
                                           "END " +
                                           "END " +
                                           "RETURN END", ConectionBank)
                command.CommandTimeout = 0
                command.ExecuteNonQuery()
            End Using


            ' getShamsiDate turns a date into 'YYYY/MM/DD'. It loads two cumulative month-start
            ' tables from SplitStringList, differing only in the last entry (366 or 365), sets the
            ' year to YEAR(@Date) - 621 and picks a cutoff day-of-year @ToEid of 80 or 79 from the
            ' two leap tests. After the cutoff, @Elapsed = day-of-year - @ToEid; with day-of-year
            ' 100 in 2023 and cutoff 79, @Elapsed = 21, the first row with Val >= 21 is ID 2 (Val
            ' 31), so month 1 and day 21 - 0 = 21, giving '1402/01/21'.
            Using command = New SqlCommand("CREATE FUNCTION [dbo].[getShamsiDate] (@Date smalldatetime)" +
                                           " RETURNS nvarchar(20)" +
                                           " AS BEGIN" +
                                           " DECLARE @Year int,@Month int,@Day int, @ToEid int, @Elapsed int, @counter int," +
                                           " @retVal nvarchar(20)," +
                                           " @nDay nvarchar(2), @nMonth nvarchar(2)" +
                                           " DECLARE @LeapSumOfDays TABLE (ID int,Val int)" +
                                           " DECLARE @NonLeapSumOfDays TABLE(ID int,Val int)" +
                                           " INSERT INTO @LeapSumOfDays" +
                                           " SELECT ROW_NUMBER() OVER (ORDER BY CAST([value] AS int)) AS ID," +
                                           " CAST([value] AS int) AS Val" +
                                           " FROM dbo.SplitStringList ('0,31,62,93,124,155,186,216,246,276,306,336,366')" +
                                           " INSERT INTO @NonLeapSumOfDays" +
                                           " SELECT ROW_NUMBER() OVER (ORDER BY CAST([value] AS int)) AS ID," +
                                           " CAST([value] AS int) AS Val" +
                                           " FROM dbo.SplitStringList ('0,31,62,93,124,155,186,216,246,276,306,336,365')" +
                                           " SET @Year = YEAR(@Date) - 621" +
                                           " IF dbo.isLeapYearShamsi(@Year - 1) = 1 AND dbo.isLeapYear(YEAR(@Date))" +
                                           " = 1 SET @ToEid = 80 ELSE SET @ToEid = 79" +
                                           " IF DATEPART(dy,@Date) <= @ToEid" +
                                           " BEGIN SET @Year = @Year-1" +
                                           " SET @Elapsed = 286 + DATEPART(dy,@Date)" +
                                           " IF dbo.isLeapYearShamsi(@Year) = 1 AND dbo.isLeapYear(YEAR(@Date))" +
                                           " = 0 SET @Elapsed = @Elapsed + 1 END ELSE SET @Elapsed = DATEPART(dy,@Date) - @ToEid" +
                                           " IF dbo.isLeapYearShamsi(@Year) = 1 BEGIN" +
                                           " SELECT TOP 1 @counter = ID FROM @LeapSumOfDays" +
                                           " WHERE val >= @Elapsed " +
                                           " SET @Month = @counter - 1 SELECT @Day = @Elapsed - val" +
                                           " FROM @LeapSumOfDays WHERE ID = @counter - 1 END" +
                                           " ELSE BEGIN  " +
                                           "SELECT TOP 1 @counter = ID FROM @NonLeapSumOfDays" +
                                           " WHERE val >= @Elapsed SET @Month = @counter - 1" +
                                           " SELECT @Day = @Elapsed - val FROM @NonLeapSumOfDays" +
                                           " WHERE ID = @counter - 1 END" +
                                           " IF LEN(@Day) = 1 SET @nDay = '0' + CAST(@Day AS nvarchar(2))" +
                                           " ELSE SET @nDay = CAST(@Day AS nvarchar(2))" +
                                           " IF LEN(@Month) = 1 SET @nMonth = '0' + CAST(@Month AS nvarchar(2))" +
                                           " ELSE SET @nMonth =  CAST(@Month AS nvarchar(2))" +
                                           " SET @retVal = CAST(@Year AS nvarchar(4)) + '/' +" +
                                           " @nMonth + '/' + @nDay" +
                                           " RETURN @retVal" +
                                           " END", ConectionBank)
                ' Dates on or before the cutoff belong to the previous year: the year drops by one
                ' and @Elapsed = 286 + day-of-year, plus one when that year passes
                ' isLeapYearShamsi while the Gregorian year is not leap. Example: day-of-year 10
                ' in 2023 gives year 1401 and @Elapsed 296 (1401 % 33 = 15, no extra day); the
                ' first row with Val >= 296 is ID 11 (Val 306), so month 10 and day 296 - 276 =
                ' 20, returned as '1401/10/20'. Month and day are zero-padded to two digits.
                command.CommandTimeout = 0
                command.ExecuteNonQuery()
            End Using
            ' Reached only when all four CREATE statements succeeded; closes unless already
            ' Closed.
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds IdPeople and IdVisitor to ListFactorDamage in one batch of two ALTER TABLE statements.
    ''' Nothing checks whether the columns exist, so on a database that already has them the batch
    ''' raises an error and the Catch only closes the connection.
    ''' </summary>
    Public Sub Alter_table_ListFactorDamage()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Command As New SqlCommand("ALTER  TABLE [dbo].[ListFactorDamage] ADD [IdPeople] bigint NULL;" +
                                            "ALTER TABLE [dbo].[ListFactorDamage] ADD [IdVisitor] bigint NULL", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            ' Mirrors the normal close so a failed ALTER does not leave the shared connection open
            ' for the next routine.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates Mobile_ListFactorDamage and Mobile_KalaFactorDamage and adds a KalaDesc column to
    ''' Mobile_KalaFactorBackSell, all in a single batch.
    ''' </summary>
    Public Sub create_table_MobileFactorDamage()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Each of the three statements has its own existence guard, so a rerun skips whatever
            ' already exists and still applies the rest; COL_LENGTH returns NULL when the column
            ' is absent, which is what triggers the ALTER. The vbCrLf and padding spaces between
            ' statements are only whitespace in the SQL text. The ALTER needs
            ' Mobile_KalaFactorBackSell to exist already, since this routine does not create it.
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Mobile_ListFactorDamage') " +
                                            "begin CREATE TABLE [dbo].[Mobile_ListFactorDamage](" +
                                            "[IdFactor] [bigint] IDENTITY(1,1) NOT NULL," +
                                            "[D_date] [nvarchar](max) NOT NULL," +
                                            "[T_time] [nvarchar](max) NULL," +
                                            "[IdName] [bigint] NULL," +
                                            "[IdVisitor] [bigint] NULL," +
                                            "[IdUser] [bigint] NULL," +
                                            "[Confirm] [int] NOT NULL," +
                                            "[Rate] [int] NULL," +
                                            "[Kind] [int] NOT NULL," +
                                            "[Disc] [nvarchar](max) NULL," +
                                            "[IdBackSell] [bigint] NULL," +
                                            "[IdAnbar] [bigint] NULL," +
                                            "[IMEI] [bigint] NOT NULL," +
                                            "[IdFactorSell] [bigint] NULL," +
                                            "[IdDistributer] [bigint] NULL," +
                                            "[D_date2] [date] NULL," +
                                            "[Signature] [nvarchar](max) NULL," +
                                            "[IdPeopleBeforeChange] [bigint] NULL," +
                                            "[Delivery] [int] NULL," +
                                            "[Delivery_Order] [int] NULL," +
                                            "[Type] [int] NULL," +
                                            "[FactorDiscount] [nvarchar](max) NULL," +
                                            "[IdNewPeople] [int] NULL," +
                                            " CONSTRAINT [PK_Mobile_ListFactorDamage] PRIMARY KEY CLUSTERED " +
                                            "([IdFactor] ASC)) end;" + vbCrLf +
                                            "                                         IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Mobile_KalaFactorDamage') " +
                                            "begin CREATE TABLE [dbo].[Mobile_KalaFactorDamage](" +
                                            "[ID] [bigint] IDENTITY(1,1) NOT NULL," +
                                            "[IdFactor] [bigint] NOT NULL," +
                                            "[IdKala] [bigint] NULL," +
                                            "[KolCount] [float] NOT NULL," +
                                            "[JozCount] [float] NOT NULL," +
                                            "[Discount] [float] NULL," +
                                            "[Fe] [bigint] NULL," +
                                            "[OldFe] [bigint] NULL," +
                                            "[IdAnbar] [bigint] NULL," +
                                            "[desc] [nvarchar](max) NULL," +
                                            "[kaladesc] [nvarchar](max) NULL DEFAULT (''),[Darsad_AddedValue] [float] " +
                                            "NULL,[FeKol] [float] NULL, " +
                                            "CONSTRAINT [PK_Mobile_KalaFactorDamage] PRIMARY KEY CLUSTERED " +
                                            "([ID] ASC))" +
                                            " end;" + vbCrLf +
                                            "                                         IF COL_LENGTH('Mobile_KalaFactorBackSell','KalaDesc') IS NULL Begin " +
                                            "ALTER TABLE Mobile_KalaFactorBackSell ADD KalaDesc nvarchar(MAX) null " +
                                            "DEFAULT ('')" +
                                            " end;", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a Vahed3 column to eight tables in one batch: float in seven of them and VARBINARY(MAX)
    ''' in DB_Info.
    ''' </summary>
    Public Sub Alter_table_KalaFactor()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' None of the eight statements is guarded, so once any listed table already has Vahed3
            ' the batch raises an error that the Catch absorbs; keep this in mind when adding
            ' tables to the list.
            Using Command As New SqlCommand("ALTER TABLE [dbo].[Define_PrimaryKala] ADD [Vahed3] float NULL;" +
                                            "ALTER TABLE [dbo].[KalaFactorDamage] ADD [Vahed3] float NULL;" +
                                            "ALTER TABLE [dbo].[KalaFactorService] ADD [Vahed3] float NULL;" +
                                            "ALTER TABLE [dbo].[DB_Info] ADD [Vahed3] VARBINARY(MAX) NULL;" +
                                            "ALTER TABLE [dbo].[KalaFactorSell] ADD [Vahed3] float NULL;" +
                                            "ALTER TABLE [dbo].[KalaFactorBuy] ADD [Vahed3] float NULL;" +
                                            "ALTER TABLE [dbo].[KalaFactorBackSell] ADD [Vahed3] float NULL;" +
                                            "ALTER TABLE [dbo].[KalaFactorBackBuy] ADD [Vahed3] float NULL ", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds Current_Number_Type to Chk_State and fills it from the Chk_Get_Pay row with the same
    ''' ID.
    ''' </summary>
    Public Sub Alter_table_chk_state()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Runs as its own command before the UPDATE because SQL Server compiles a whole batch
            ' before running it, so an UPDATE naming the new column in the same batch would fail
            ' to compile. If this ALTER throws because the column already exists, the UPDATE below
            ' is skipped too.
            Using Command As New SqlCommand("ALTER TABLE [dbo].[Chk_State] ADD [Current_Number_Type] bigint" +
                                            " NULL ", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            ' Chk_State rows with no matching Chk_Get_Pay.ID keep NULL in the new column, since
            ' UPDATE with FROM only touches joined rows.
            Using Command As New SqlCommand("UPDATE Chk_State SET Current_Number_Type= " +
                                            "b.Current_Number_Type FROM Chk_Get_Pay as b WHERE b.ID = Chk_State.Id", ConectionBank)
                Command.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the tbl_Anbar_Handling_Sanad header table and the tbl_Anbar_Handling_Item line
    ''' table, each only when absent.
    ''' </summary>
    Public Sub create_Table_Anbar_Handling_Sanad()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Command As New SqlCommand(" IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = " +
                                            "'tbl_Anbar_Handling_Sanad') begin CREATE TABLE [dbo].[tbl_Anbar_Handling_Sanad](" +
                                            "[IdSanad] [bigint] IDENTITY(1,1) NOT NULL," +
                                            "[IdAnbar] [bigint] NULL," +
                                            "[IdPeople] [bigint] NULL," +
                                            "[IdUser] [bigint] NULL," +
                                            "[D_date] [nvarchar](max) NULL," +
                                            "[Description] [nvarchar](max) NULL," +
                                            "[Active] [bit] NULL,[IdFactorEzafat] [bigint] NULL," +
                                            "[IdFactorKsurat] [bigint] NULL," +
                                            " CONSTRAINT [PK_tbl_Anbar_Handling_Sanad] " +
                                            "PRIMARY KEY CLUSTERED ([IdSanad] ASC)) end", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            ' Sent as a second command after the header table; because both statements are
            ' guarded, a database that already has the header table still gets the item table
            ' instead of stopping in the Catch.
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = " +
                                              "'tbl_Anbar_Handling_Item') begin CREATE TABLE [dbo].[tbl_Anbar_Handling_Item](" +
                                              "[Id] [bigint] IDENTITY(1,1) NOT NULL,[IdSanad] [bigint] NULL," +
                                              "[IdFactorEzafat] [bigint] NULL,[IdFactorKsurat] [bigint] NULL," +
                                              "[IdPeople] [bigint] NULL,[IdKala] [bigint] NULL,[sysKolCount] [float] NULL," +
                                              "[sysJozCount] [float] NULL,[realKolCount] [float] NULL," +
                                              "[realJozCount] [float] NULL,[DifferenceKol] [float] NULL," +
                                              "[DifferenceJoz] [float] NULL,[Fe] [money] NULL,[SumFe] [money] NULL," +
                                              "[Batch] [nvarchar](max) NULL,[ShamsiExp] [date] NULL," +
                                              "[MiladiExp] [date] NULL," +
                                              " CONSTRAINT [PK_tbl_Anbar_Handling_Item] " +
                                              "PRIMARY KEY CLUSTERED ([Id] ASC)) end", ConectionBank)
                Command.ExecuteNonQuery()
            End Using

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates Translate_Anbar_Sanad and, only inside the same guarded block, moves its identity
    ''' seed past the largest id in Tranlate_Anbar.
    ''' </summary>
    Public Sub create_Table_Translat_Anbar_Sanad()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' DBCC CHECKIDENT with RESEED on a table with no rows inserted since creation makes
            ' the next insert use the given value itself. Example: if the largest id in
            ' Tranlate_Anbar is 57, @maxid is 58 and the first row gets Id 58; if that table is
            ' empty, isnull gives 0 and the first Id is 1. Because the reseed sits inside the IF
            ' block, a rerun on an existing table leaves its identity alone. Tranlate_Anbar must
            ' exist, or the batch fails.
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Translate_Anbar_Sanad') begin CREATE TABLE [dbo].[Translate_Anbar_Sanad](" +
                                            "[Id] [bigint] IDENTITY(1,1) NOT NULL," +
                                            "[ManualCode] [nvarchar](max) NULL," +
                                            "[IdOneAnbar] [bigint] NOT NULL," +
                                            "[IdTwoAnbar] [bigint] NOT NULL," +
                                            "[Disc] [nvarchar](max) NULL," +
                                            "[D_date] [nvarchar](max) NOT NULL," +
                                            "[IdUser] [bigint] NULL," +
                                            "[D_date2] [date] NULL" +
                                            " CONSTRAINT [PK_Translate_Anbar_Sanad] PRIMARY KEY CLUSTERED " +
                                            "([Id] ASC))" +
                                            " declare @maxid bigint" +
                                            " select @maxid = isnull(max(id),0)+1 from Tranlate_Anbar" +
                                            " DBCC CHECKIDENT('Translate_Anbar_Sanad', RESEED,@maxid)" +
                                            " end", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates UserGroupPermissionR, pairing UserGroupId with PermissionId, when absent; the vbTab
    ''' inside the statement is only whitespace. No uniqueness is declared, so the same pair can be
    ''' stored more than once.
    ''' </summary>
    Public Sub create_Table_UserGroupPermissionR()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'UserGroupPermissionR') begin CREATE TABLE [dbo].[UserGroupPermissionR](" +
                                            "[Id] [bigint] IDENTITY(1,1) NOT NULL," + vbTab +
                                            "[UserGroupId] [bigint] NULL," +
                                            "[PermissionId] [bigint] NULL," +
                                            " CONSTRAINT [PK_UserGroupPermissionR] PRIMARY KEY CLUSTERED " +
                                            "([Id] ASC))" +
                                            " end", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates Define_UserGroup when absent; IDENTITY(100,1) makes the first generated UserGroupId
    ''' 100 and each later one one higher. CreatorId and ParentId are NOT NULL, so every insert must
    ''' supply both.
    ''' </summary>
    Public Sub create_Table_Define_UserGroup()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'Define_UserGroup') begin CREATE TABLE [dbo].[Define_UserGroup](" +
                                            "[UserGroupId] [bigint] IDENTITY(100,1) NOT NULL," +
                                            "[GroupName] [nvarchar](50) NULL," +
                                            "[CreatorId] [bigint] NOT NULL," +
                                            "[ParentId] [bigint] NOT NULL," +
                                            " CONSTRAINT [PK_Define_UserGroup] PRIMARY KEY CLUSTERED " +
                                            "([UserGroupId] ASC))" +
                                            " end", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates UserAndUserGroupR, linking UserId to UserGroupId along with CreatorId, when absent;
    ''' every column except Id accepts NULL and no uniqueness is declared.
    ''' </summary>
    Public Sub create_Table_UserAndUserGroupR()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'UserAndUserGroupR') begin CREATE TABLE [dbo].[UserAndUserGroupR](" +
                                            "[Id] [bigint] IDENTITY(1,1) NOT NULL," +
                                            "[UserId] [bigint] NULL," +
                                            "[UserGroupId] [bigint] NULL," +
                                            "[CreatorId] [bigint] NULL," +
                                            " CONSTRAINT [PK_UserAndUserGroupR] PRIMARY KEY CLUSTERED " +
                                            "([Id] ASC))" +
                                            " end", ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates tbl_Define_Permission when absent, with PermissionId generated from 1000 upward,
    ''' then calls insert_data_into_tbl_Define_Permission.
    ''' </summary>
    Public Sub create_Table_tbl_Define_Permission()
        Try
            ' Unlike the other methods, this one works on ManageCyvovoConectionBank, so the
            ' table lands in that connection's database rather than the one used by ConectionBank.
            If Not ManageCyvovoConectionBank.State = ConnectionState.Open Then ManageCyvovoConectionBank.Open()
            ' FrmName, ObjectName and Caption are varbinary(max), so text has to be turned into
            ' bytes before it is stored there and back when read.
            Using Command As New SqlCommand("IF Not EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'tbl_Define_Permission') begin CREATE TABLE [dbo].[tbl_Define_Permission](" +
                                            "[PermissionId] [bigint] IDENTITY(1000,1) NOT NULL," +
                                            "[accountingId] [bigint] null," +
                                            "[FrmName] [varbinary](max) NULL," +
                                            "[ObjectName] [varbinary](max) NULL," +
                                            "[Caption]  [varbinary](max) NULL," +
                                            "[isForm] [nvarchar](max) NULL," +
                                            "[Parent_Id] [varchar](50) NULL," +
                                            " CONSTRAINT [PK_tbl_Define_Permission] PRIMARY KEY CLUSTERED " +
                                            "([PermissionId] ASC))" +
                                            " end", ManageCyvovoConectionBank)
                Command.ExecuteNonQuery()
            End Using
            ' Called whether or not the table was just created, and while
            ' ManageCyvovoConectionBank is still open; an exception from it lands in the Catch
            ' below, which closes that connection.
            insert_data_into_tbl_Define_Permission()
            If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then ManageCyvovoConectionBank.Close()

        Catch ex As Exception
            If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then ManageCyvovoConectionBank.Close()
        End Try
    End Sub

End Module
