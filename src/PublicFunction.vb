Imports System.Data.SqlClient
Imports System.Globalization
''' <summary>
''' The program's shared state: the connections LoginForm sets up, the logged-in user, account and
''' period, and the helpers every form calls (GetError, GetDate, TraceUser, ...).
''' </summary>
Partial Public Module PublicFunction
#Region "Connections"
    ''' <summary>Connection string of the period database chosen at login (LoginForm.SetDataSource).</summary>
    Public DataSource As String = ""
    ''' <summary>The period database. LoginForm sets its ConnectionString; the forms open and close it.</summary>
    Public ConectionBank As New SqlConnection
    ''' <summary>The management database Manage_Cyvovo on the same server.</summary>
    Public ManageCyvovoConectionBank As New SqlConnection
    ''' <summary>The GPS database of the accounting (Db_GPS_Lordabex_...).</summary>
    Public GPSConectionBank As New SqlConnection
    ''' <summary>The tax-period database; the transfer forms set its ConnectionString.</summary>
    Public NewConectionBankToTax As New SqlConnection
    ''' <summary>The tax-period database while its settings are prepared (FrmSettingTransferToTaxPeriod).</summary>
    Public NewConectionBankToTaxSetting As New SqlConnection
    ''' <summary>
    ''' The password of the login Z4_User: ConnectionTest logs in with the old one and sets the new
    ''' one. The real password is not in the tree; both hold the placeholder the connection strings use.
    ''' </summary>
    Public strPassInZ4 As String = "DB_PASSWORD"
    Public strOldPassInZ4 As String = "DB_PASSWORD"
    ''' <summary>Server address and period database given at login.</summary>
    Public LoginIp As String = ""
    Public LoginDb As String = ""
    Public ShowConnect As Boolean = True
#End Region

#Region "User, account and period"
    Public Id_User As Long
    Public NamUser As String = ""
    ''' <summary>0 for a user with S24 rights, 2 for the others (LoginForm.AreYouLoging).</summary>
    Public Kind_User As Integer
    Public TelegramToken_User As String = ""
    ''' <summary>0 when the period still takes new documents, 1 when it is closed for adding.</summary>
    Public AllowEdit As Long
    Public Id_Account As Long
    Public Nam_Account As String = ""
    Public AccountingID As Long
    Public AccountingName As String = ""
    ''' <summary>The period's database name (List_Period.NameEnglish).</summary>
    Public Id_Period As String = ""
    Public Nam_Period As String = ""
    Public PeriodName As String = ""
    ''' <summary>Support end date (yyyy/MM/dd) found at login; empty when there is none.</summary>
    Public Trial As String = ""
    ''' <summary>Number of users already logged in (LoginForm), or a money value in the forms that reuse it.</summary>
    Public Tmp_Mon As Double
    ''' <summary>Set before Application.Restart so that closing does not ask again.</summary>
    Public QExit As Boolean = False
#End Region

#Region "Versions"
    ''' <summary>The database version this program works with; LoginForm compares its first digit.</summary>
    Public DatabaseVersion As String = "6.21"
    ''' <summary>The version read from DB_Info: first digit, and in full.</summary>
    Public Value_Version As String = ""
    Public Full_Value_Version As String = ""

    ''' <summary>The program's version as Major.Minor.Build.</summary>
    Public Function GetVersionApplication(Optional ByVal frm As Form = Nothing) As String
        Dim v As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        Return v.Major & "." & v.Minor & "." & v.Build
    End Function
#End Region

#Region "Errors"
    ''' <summary>Shows the error with the form and the method where it happened.</summary>
    Public Sub GetError(ByVal ErrorMessage As String, Optional ByVal FormName As String = "", Optional ByVal MethodName As String = "")
        MessageBox.Show(ErrorMessage & vbCrLf & vbCrLf & "فرم: " & FormName & vbCrLf & "متد: " & MethodName, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
    End Sub
#End Region

#Region "Dates"
    ''' <summary>
    ''' Today's Persian date as yyyy/MM/dd. Kind 0 is today; Kind n is the same day n years later
    ''' (LoginForm uses GetDate(1) as the end date of a closed period).
    ''' </summary>
    Public Function GetDate(Optional ByVal Kind As Integer = 0) As String
        Dim pc As New PersianCalendar
        Dim d As Date = Date.Now
        If Kind <> 0 Then d = pc.AddYears(d, Kind)
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function

    ''' <summary>True when Dat is a valid Persian date written yyyy/MM/dd (or y/M/d).</summary>
    Public Function CheckDate(ByVal Dat As String) As Boolean
        Try
            If String.IsNullOrEmpty(Dat) Then Return False
            Dim s() As String = Dat.Trim.Split("/"c)
            If s.Length <> 3 Then Return False
            Dim y, m, d As Integer
            If Not Integer.TryParse(s(0), y) Or Not Integer.TryParse(s(1), m) Or Not Integer.TryParse(s(2), d) Then Return False
            If y < 1 Or y > 9378 Or m < 1 Or m > 12 Or d < 1 Then Return False
            Dim pc As New PersianCalendar
            Return d <= pc.GetDaysInMonth(y, m)
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Login routines"
    ''' <summary>Creates the table of users' actions if it does not exist.</summary>
    Public Sub Create_table_TraceUserTwo()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("IF OBJECT_ID(N'dbo.TraceUserTwo', N'U') IS NULL " &
                                        "CREATE TABLE TraceUserTwo(Id bigint IDENTITY(1,1) NOT NULL PRIMARY KEY, IdUser bigint NULL, Realdate nvarchar(10) NULL, " &
                                        "RealTime nvarchar(20) NULL, Form nvarchar(200) NULL, Act nvarchar(100) NULL, Description nvarchar(MAX) NULL, NamSanad nvarchar(MAX) NULL, SysDate datetime NULL DEFAULT(GETDATE()))", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "Create_table_TraceUserTwo")
        End Try
    End Sub

    ''' <summary>Adds the columns of TraceUserTwo that an older table lacks.</summary>
    Public Sub UpdateTraceUser()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("IF COL_LENGTH('TraceUserTwo','NamSanad') IS NULL ALTER TABLE TraceUserTwo ADD NamSanad nvarchar(MAX) NULL;" &
                                        "IF COL_LENGTH('TraceUserTwo','SysDate') IS NULL ALTER TABLE TraceUserTwo ADD SysDate datetime NULL DEFAULT(GETDATE());", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "UpdateTraceUser")
        End Try
    End Sub

    ''' <summary>
    ''' Writes one action of the user to TraceUserTwo. It runs on ConectionBank, so inside a caller's
    ''' enlisted transaction it is part of that transaction; it leaves the connection as it found it.
    ''' </summary>
    Public Sub TraceUser(ByVal IdUser As Long, ByVal RealDate As String, ByVal RealTime As String, ByVal Form As String, ByVal Act As String, ByVal Description As String, Optional ByVal NamSanad As String = "")
        Dim WasOpen As Boolean = (ConectionBank.State = ConnectionState.Open)
        If Not WasOpen Then ConectionBank.Open()
        Try
            Using cmd As New SqlCommand("INSERT INTO TraceUserTwo(IdUser,Realdate,RealTime,Form,Act,Description,NamSanad) VALUES(@IdUser,@Realdate,@RealTime,@Form,@Act,@Description,@NamSanad)", ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", IdUser)
                cmd.Parameters.AddWithValue("@Realdate", If(RealDate, ""))
                cmd.Parameters.AddWithValue("@RealTime", If(RealTime, ""))
                cmd.Parameters.AddWithValue("@Form", If(Form, ""))
                cmd.Parameters.AddWithValue("@Act", If(Act, ""))
                cmd.Parameters.AddWithValue("@Description", If(Description, ""))
                cmd.Parameters.AddWithValue("@NamSanad", If(NamSanad, ""))
                cmd.ExecuteNonQuery()
            End Using
        Finally
            If Not WasOpen AndAlso ConectionBank.State <> 0 Then ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>TraceUser for a caller that holds ConectionBank open inside its own transaction.</summary>
    Public Sub TraceUserOpenConnection(ByVal IdUser As Long, ByVal RealDate As String, ByVal RealTime As String, ByVal Form As String, ByVal Act As String, ByVal Description As String, Optional ByVal NamSanad As String = "")
        TraceUser(IdUser, RealDate, RealTime, Form, Act, Description, NamSanad)
    End Sub

    ''' <summary>Adds SettingProgram.AllowEntryWithPreviousDate and LimitDaysForshowDocument when missing.</summary>
    Public Sub Alter_Table_SettingProgram_AllowEntryWithPreviousDate_Add_LimitDaysForshowDocument()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("IF COL_LENGTH('SettingProgram','AllowEntryWithPreviousDate') IS NULL ALTER TABLE SettingProgram ADD AllowEntryWithPreviousDate bit NULL DEFAULT(0);" &
                                        "IF COL_LENGTH('SettingProgram','LimitDaysForshowDocument') IS NULL ALTER TABLE SettingProgram ADD LimitDaysForshowDocument int NULL DEFAULT(0);", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "Alter_Table_SettingProgram_AllowEntryWithPreviousDate_Add_LimitDaysForshowDocument")
        End Try
    End Sub

    ''' <summary>The logged-in user's active Telegram rules (TelegramManagement), read at login.</summary>
    Public Telegram_Bot As New DataTable
    Public Sub GetTelegram_Bot()
        Try
            Dim dt As New DataTable
            Using da As New SqlDataAdapter("SELECT Id ,IdUser ,Section ,Type_Activity ,Text_Message ,ActiveSend ,IdUserOwner ,SendToUser FROM TelegramManagement WHERE IdUser=@IdUser AND isnull(ActiveSend,0)=1", DataSource)
                da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                da.Fill(dt)
            End Using
            Telegram_Bot = dt
        Catch ex As Exception
            Telegram_Bot = New DataTable
        End Try
    End Sub

    ''' <summary>
    ''' Records in DateTrial (the caller passes the My.Settings item, which takes the value back) the
    ''' support end date the login has just checked. It changes no check: the login reads Trial, not DateTrial.
    ''' </summary>
    Public Sub UpdateTrialDate(ByRef DateTrial As Object, ByVal Trial As String)
        If String.IsNullOrEmpty(Trial) Then Exit Sub
        If DateTrial Is Nothing OrElse CStr(DateTrial) <> Trial Then DateTrial = Trial
    End Sub

    ''' <summary>Warns when this computer has no network, before a remote server is used.</summary>
    Public Function CheckNetworkConnect() As Boolean
        If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then Return True
        MessageBox.Show("ارتباط شبکه برقرار نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function
#End Region

End Module
