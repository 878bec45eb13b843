Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Globalization
Imports System.ServiceProcess

''' <summary>
''' Runs the sign-in screen of the accounting client: it finds a SQL Server, lets the user pick an
''' accounting book and a financial period, checks the user's name and password, then opens the main
''' form. The last server, book index, period index and user name come from a Provider.PTH file next
''' to the executable, which GetPath("GET") reads at load into strarry. BtnConnect_Click tests the
''' server, fills CmbAccount and CmbPeriod from the Manage_Cyvovo catalog and reapplies the saved
''' selections. BtnOk_Click first settles the support end date kept in the shared Trial value, then
''' sets the shared connections ConectionBank, ManageCyvovoConectionBank and GPSConectionBank, calls
''' AreYouLoging, saves the selection and records the login. AreYouLoging fills the shared user
''' values (Id_User, NamUser, AllowEdit, Kind_User and others) that later forms read. Encrypted
''' DB_Info and Define_User columns are read and written through a DES transform built from the
''' Security key and IV.
''' </summary>
Public Class LoginForm

    ''' <summary>
    ''' Accounting books (Id, NameFarsi) bound to CmbAccount by GetListAccounting; it is cleared and
    ''' refilled on every successful connect.
    ''' </summary>
    Private ds As New DataTable

    Dim dta As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Periods of the selected book, bound to CmbPeriod with NameEnglish as the value (the period's
    ''' catalog name) and PeriodName as the display text.
    ''' </summary>
    Private dsP As New DataTable
    Private dtaP As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Id of the user matched by AreYouLoging or AreYouLoging2, handed to FrmRepairUser as its id.
    ''' </summary>
    Dim idu As Long
    Dim strarry() As String
    ''' <summary>
    ''' Set by CheckIfPeriodIsClosed. When True, BtnOk_Click takes Trial from GetDate(1) and skips
    ''' GetDBTrial and UpdateTrialDate, and Ctrl+T is ignored in GetKey.
    ''' </summary>
    Dim ClosedPeriod As Boolean = False
#Region " Drag Form "
    ''' <summary>
    ''' Size in pixels of the bottom-right square that WndProc reports as a resize grip.
    ''' </summary>
    Private Const cGrip As Integer = 16
    ''' <summary>
    ''' Height in pixels of the top band that WndProc reports as a title bar, so the borderless form
    ''' can be dragged.
    ''' </summary>
    Private Const cCaption As Integer = 32
    Private TxtStr As String = ""
#End Region
    ''' <summary>
    ''' برای تعیین مسیر
    ''' </summary>
    Private Function SetDataSource(ByVal server As String, ByVal period As String) As String
        ' Builds the connection string for one server and catalog, signing in as Z4_User with
        ' strPassInZ4. MultipleActiveResultSets lets several open readers share one connection.
        ' Connection Timeout=0 makes Open wait without a time limit. BtnOk_Click and GetKey call
        ' it for the period catalog, Manage_Cyvovo and the GPS catalog.
        Return "Data Source= " & server & ";Initial Catalog=" & period & ";MultipleActiveResultSets=true;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0"
    End Function
    Private Sub LoginForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form gets focus back, the caret returns to the server address box.
        TxtAddress.Focus()
    End Sub

    Private Sub LoginForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form ends the whole application. That is why BtnOk_Click hides the form
        ' after a good login instead of closing it.
        Application.Exit()
    End Sub

    Private Sub LoginForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key on the form goes through GetKey, which maps Escape and the function keys to
        ' actions.
        GetKey(e)
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H84 is the Windows hit-test message. The form answers it itself so that a window
        ' without borders can still be moved and resized.
        If m.Msg = &H84 Then
            ' LParam holds the cursor position in screen coordinates: x in the low 16 bits and y
            ' in the high 16 bits. It is then converted to client coordinates.
            Dim pos As Point = New Point(m.LParam.ToInt32() And &HFFFF, m.LParam.ToInt32() >> 16)
            pos = PointToClient(pos)
            If pos.Y < cCaption Then
                ' 2 is the caption hit-test code, so pressing in the top cCaption pixels drags the
                ' window.
                m.Result = CType(2, IntPtr)
                Return
            End If
            If pos.X >= ClientSize.Width - cGrip AndAlso pos.Y >= ClientSize.Height - cGrip Then
                ' 17 is the bottom-right border code, so the lower-right cGrip square resizes the
                ' window.
                m.Result = CType(17, IntPtr)
                Return
            End If
        End If
        ' Any other message, and any point outside both zones, gets the default handling.
        MyBase.WndProc(m)
    End Sub

    Private Sub LoginForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.DoubleBuffered = True
        Try
            Dim ver As String = ""
            ' Ends a running CYVOVOAutomaticUpdate process before anything else starts.
            Check_CYVOVOAutomaticUpdate_Service()
            ' The label shows the application version with a fixed "5/" in front. SetTitle writes
            ' the same text.
            LblVer.Text = "5/" & GetVersionApplication(Me)
            ' Switches the keyboard to the Persian input language and sets fa-IR as the
            ' application culture. The currency decimal separator is "/". Later CDate calls and
            ' date strings use this culture.
            Dim Culture As New CultureInfo("fa-IR")
            Culture.NumberFormat.CurrencyDecimalSeparator = "/"
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(Culture)
            System.Windows.Forms.Application.CurrentCulture = Culture
            SetTitle()
            ' Fills TxtAddress and strarry from Provider.PTH, so the user normally only has to
            ' press Connect.
            GetPath("GET")
        Catch ex As Exception
            ' Any load failure is shown in a message box, and the steps after it in the Try are
            ' skipped.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With "GET" it reads the server from Provider.PTH. With any other value it writes the current
    ''' address back. Errors are swallowed, so a file that cannot be read or written leaves
    ''' TxtAddress unchanged.
    ''' </summary>
    Private Sub GetPath(ByVal typ As String)
        Try
            If typ = "GET" Then
                ' On first run the file is created with only the loopback address, and the form
                ' starts pointed at the local server.
                If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Provider.PTH") Then
                    System.IO.File.Create(My.Application.Info.DirectoryPath & "\Provider.PTH").Close()
                    System.IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\Provider.PTH", "127.0.0.1" & vbCrLf)
                    TxtAddress.Text = "127.0.0.1"
                End If
                Dim DatSource As String = ""
                DatSource = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\Provider.PTH")
                If DatSource = "" Then DatSource = "127.0.0.1"
                ' Only the first line counts; anything after the first CR LF is dropped.
                If DatSource.IndexOf(vbCrLf) >= 0 Then DatSource = DatSource.Substring(0, DatSource.IndexOf(vbCrLf))
                ' A file that holds only a server name is padded to four fields with book 0,
                ' period 0 and user Admin, so strarry always has the indexes 1 to 3 that
                ' BtnConnect_Click reads. Example: "srv1" becomes "srv1;0;0;Admin".
                If Not (DatSource.Contains(";")) Then DatSource = DatSource.Trim & ";0;0;Admin"
                strarry = DatSource.Split(";")
                DatSource = strarry(0)
                If String.IsNullOrEmpty(DatSource) Then
                    TxtAddress.Text = "127.0.0.1"
                Else
                    TxtAddress.Text = DatSource
                End If
            Else
                ' This branch writes just the trimmed address and a line break, which drops any
                ' saved book, period and user fields.
                If Not System.IO.File.Exists(UCase("Provider.PTH")) Then
                    System.IO.File.Create(My.Application.Info.DirectoryPath & "\Provider.PTH").Close()
                    System.IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\Provider.PTH", TxtAddress.Text.Trim & vbCrLf)
                Else
                    System.IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\Provider.PTH", TxtAddress.Text.Trim & vbCrLf)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the "SAVE" branch is reached from the shown code: BtnOk_Click calls it after a good
    ''' login.
    ''' </summary>
    Private Sub Getperiode(ByVal typ As String)
        Try
            If typ = "GET" Then
                If Not System.IO.File.Exists(UCase("Provider.PTH")) Then
                    System.IO.File.Create(My.Application.Info.DirectoryPath & "\Provider.PTH")
                    TxtAddress.Text = "127.0.0.1"
                Else
                    Dim DatSource As String = ""
                    DatSource = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\Provider.PTH")
                    If String.IsNullOrEmpty(DatSource) Then
                        TxtAddress.Text = "127.0.0.1"
                    Else
                        TxtAddress.Text = DatSource.Substring(0, DatSource.IndexOf(vbCrLf))
                    End If
                End If
            Else
                ' Writes the four fields that GetPath parses: server;book index;period index;user.
                ' Example: "srv1;2;0;ali" brings back the third book, the first period and user
                ' ali on the next connect.
                If Not System.IO.File.Exists(UCase("Provider.PTH")) Then
                    System.IO.File.Create(My.Application.Info.DirectoryPath & "\Provider.PTH").Close()
                    System.IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\Provider.PTH", TxtAddress.Text.Trim & ";" & CmbAccount.SelectedIndex & ";" & CmbPeriod.SelectedIndex & ";" & TxtUser.Text & vbCrLf)
                Else
                    System.IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\Provider.PTH", TxtAddress.Text.Trim & ";" & CmbAccount.SelectedIndex & ";" & CmbPeriod.SelectedIndex & ";" & TxtUser.Text & vbCrLf)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the server saved in Provider.PTH is this machine. That means localhost,
    ''' ".", the loopback address, the host name, or one of the host's own IP addresses. An empty
    ''' name or any lookup error gives False. When it returns False, BtnConnect_Click calls
    ''' CheckNetworkConnect.
    ''' </summary>
    Public Function AreYouServerExit() As Boolean
        Try
            ' Uses the parameterless GetPath overload, so the check uses the file's server and not
            ' the text box.
            Dim ServerName As String = GetPath()
            If String.IsNullOrEmpty(ServerName) Then Return False
            If UCase(ServerName) = "LOCALHOST" Or UCase(ServerName) = "." Or UCase(ServerName) = "127.0.0.1" Or UCase(ServerName) = UCase(Net.Dns.GetHostName()) Then Return True
            Dim ipaddresses As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
            Dim myIPAddress As Integer
            For myIPAddress = 0 To ipaddresses.AddressList.Length - 1
                ' Each local address is compared in upper case, because ServerName is also
                ' upper-cased.
                If UCase(ServerName) = UCase(ipaddresses.AddressList.GetValue(myIPAddress).ToString) Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first ";" field of Provider.PTH. A missing file is created empty and gives the
    ''' loopback address, an empty first field also gives the loopback address, and a read error
    ''' gives "". Example: "srv1;2;0;ali" returns "srv1".
    ''' </summary>
    Private Function GetPath() As String
        Try
            If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Provider.PTH") Then
                System.IO.File.Create(My.Application.Info.DirectoryPath & "\Provider.PTH").Close()
                Return "127.0.0.1"
            End If
            Dim DatSource As String = ""
            DatSource = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\Provider.PTH")
            If Not (DatSource.Contains(";")) Then DatSource = DatSource.Trim & ";0;0;Admin"
            Dim strarry() As String = DatSource.Split(";")
            DatSource = strarry(0)
            If String.IsNullOrEmpty(DatSource) Then
                Return "127.0.0.1"
            Else
                Return DatSource
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Removes the same characters the KeyPress handlers block, because pasted text gets past
        ' those handlers. A single quote would break the quoted filter in AreYouLoging.
        TxtUser.Text = TxtUser.Text.Replace("*", "").Replace("?", "").Replace("؟", "").Replace("'", "").Replace("|", "")
        TxtPass.Text = TxtPass.Text.Replace("*", "").Replace("?", "").Replace("؟", "").Replace("'", "").Replace("|", "")
        If String.IsNullOrEmpty(TxtUser.Text.Trim) Then
            MessageBox.Show("نام کاربری را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtUser.Focus()
            Exit Sub
        End If
        ' With no book or period there is nothing to sign in to, so the application ends instead
        ' of letting the user retry.
        If String.IsNullOrEmpty(CmbAccount.Text) Or String.IsNullOrEmpty(CmbPeriod.Text) Then
            MessageBox.Show("اطلاعات دفتر حسابداری وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
            Exit Sub
        End If
        If String.IsNullOrEmpty(CmbPeriod.Text) Then
            MessageBox.Show("اطلاعات دوره مالی وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
            Exit Sub
        End If
        ' ClosedPeriod is reset first, so a value left from an earlier attempt on another period
        ' cannot carry over.
        ClosedPeriod = False
        CheckIfPeriodIsClosed()
        If ClosedPeriod Then
            ' A closed period does not read its support date from the databases. Trial comes from
            ' GetDate(1).
            Trial = GetDate(1)
            SetTitle()
        Else
            GetDBTrial()
            SetTitle()
        End If
        ' Lets the title label repaint before the slower checks below.
        System.Windows.Forms.Application.DoEvents()
        ' When no support end date is known, the network launcher's Run result for the server must
        ' match a fixed literal after a chain of character replacements. If it does not, the form
        ' drops back to the disconnected layout.
        If String.IsNullOrEmpty(Trial) Then
            Using W = New LauncherNetwork.LauncherNetworkControl()
                Dim ss As String = W.Run(TxtAddress.Text.Trim)
                If Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(ss, "±", ""), "J", "n"), "G", "e"), "L", "d"), "M", "a"), "Y", "k"), "B", "u"), "S", "r"), "L", "d") <> "nedakurd" Then
                    BtnConnect.Text = "اتصال"
                    BtnConnect.Image = Nothing
                    TxtAddress.Enabled = True
                    PanelPerid.Enabled = False
                    PanelUser.Enabled = False
                    BtnOk.Enabled = False
                    Exit Sub
                End If
            End Using
        Else
            ' Dates are compared as strings. This follows the calendar only when both values share
            ' the zero-padded year/month/day layout. An expired date also clears the saved Trial
            ' setting, so the next start does not reuse it.
            If GetDate(0) > Trial Then
                If GetDate(0) > Trial Then
                    MessageBox.Show("اعتبار زمانی استفاده از برنامه به اتمام رسیده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    BtnConnect.Text = "اتصال"
                    BtnConnect.Image = Nothing
                    TxtAddress.Enabled = True
                    PanelPerid.Enabled = False
                    PanelUser.Enabled = False
                    BtnOk.Enabled = False
                    My.Settings.Item("Trial") = "" : My.Settings.Save() : SetTitle()
                    Exit Sub
                End If
            Else
                ' The first four characters are read as the year. Example: today 1403/05/10 and
                ' Trial 1406/01/01 give y1 - y2 = 3, which is more than 2, so the user is sent to
                ' sales and the login stops.
                Dim y1 As Long, y2 As Long
                y1 = CLng(Trial.Substring(0, 4))
                y2 = CLng(GetDate(0).Substring(0, 4))
                If Trial > "2000/01/01" Or y1 - y2 > 2 Then
                    MessageBox.Show("                        جهت اصلاح فایل تمدید تاریخ پشتیبانی " & vbCrLf & vbCrLf & " با بخش فروش آلفا  تماس حاصل فرمایید" & vbCrLf & vbCrLf & "       شماره تماس:  02155501234 داخلی 1", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtAddress.Focus()
                    Exit Sub
                Else
                    Try
                        ' The form is disabled while the days are counted, so a second OK cannot
                        ' start during the loop.
                        Me.Enabled = False
                        Dim pc As New PersianCalendar()
                        ' Only when Trial is less than one month away does the code count days. It
                        ' steps one day at a time from today until the text equals Trial. Each
                        ' step goes through CDate and back to a string under the current culture.
                        ' Past 31 steps, Exit Try skips the warning.
                        If pc.AddMonths(CDate(GetDate(0)), 1) > CDate(Trial) Then
                            Dim gg As String = GetDate(0)
                            Dim t As Integer = 0
                            Do Until gg = Trial
                                gg = pc.AddDays(CDate(gg), 1)
                                t = t + 1
                                If t > 31 Then
                                    Exit Try
                                End If
                            Loop
                            ' t is the number of single-day steps that were needed. For example,
                            ' 12 steps gives a warning that less than 12 days are left.
                            MessageBox.Show("مهلت  پشتیبانی نرم افزار رو به اتمام است, جهت تمدید پشتیبانی نرم افزار لطفا ظرف کمتر از " & t & " روز آینده اقدام فرمایید " & vbCrLf & vbCrLf & " شماره تماس: 02155501234 داخلی 1", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        End If
                    Catch
                    End Try
                    ' The form is enabled again whether or not the warning was shown, because the
                    ' empty Catch hides counting errors.
                    Me.Enabled = True
                End If
            End If
        End If

        ' The period's catalog name (CmbPeriod.SelectedValue) becomes Initial Catalog for the
        ' shared DataSource and ConectionBank that the rest of the application uses.
        DataSource = SetDataSource(TxtAddress.Text.Trim, CmbPeriod.SelectedValue)
        LoginIp = TxtAddress.Text.Trim
        LoginDb = CmbPeriod.SelectedValue
        AccountingName = CmbAccount.Text
        PeriodName = CmbPeriod.Text
        ConectionBank.ConnectionString = DataSource
        ' Book and period lists live in the separate Manage_Cyvovo catalog on the same server.
        ManageCyvovoConectionBank.ConnectionString = SetDataSource(TxtAddress.Text.Trim, "Manage_Cyvovo")
        Try
            ' Field 1 of the connection string is "Initial Catalog=<name>". Substring(25) drops
            ' those 16 characters plus the first nine of the name. For example, a catalog
            ' "Accounts1_1403" gives "Db_GPS_Lordabex_1403". A shorter name throws, the exception
            ' is ignored, and GPSConectionBank keeps its previous string.
            Dim ach As String = ConectionBank.ConnectionString.ToString
            Dim tx() As String = ach.Split(";")
            Dim tx2 As String = tx(1)
            Dim tx3 As String = tx2.Substring(25)
            Dim sxx As String = "Db_GPS_Lordabex_" & tx3
            GPSConectionBank.ConnectionString = SetDataSource(TxtAddress.Text.Trim, sxx)
        Catch ex As Exception
        End Try
        ' The form stays disabled while the credentials are checked. It is enabled again on every
        ' failing path.
        Me.Enabled = False
        If AreYouLoging(TxtUser.Text.Trim, TxtPass.Text.Trim) = False Then
            Me.Enabled = True
            Exit Sub
        End If
        ' Provider.PTH is written only after a login succeeds, so a failed attempt never replaces
        ' the saved selection.
        Getperiode("SAVE")
        Create_table_TraceUserTwo()
        UpdateTraceUser()
        ' A user with the ADMIN name is exempt. Any other user is stopped when GetDateLastLogin
        ' reports that the clock is behind the last recorded login, or when that check fails.
        If GetDateLastLogin() = False And UCase(NamUser) <> "ADMIN" Then
            MessageBox.Show("کاربر گرامی به علت تغییر تاریخ سیستم به گذشته، شما اجازه ورد به نرم افزار را ندارید، لطفا تاریخ سیستم خود را اصلاح کنید و یا برای انجام این کار در بخش تنظیمات کاربر، مجوز لازم را دریافت نمایید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            Exit Sub
        End If
        GetTelegram_Bot()
        TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString(), "ورود به سیستم", "ورود", "", "")
        If Not ClosedPeriod Then UpdateTrialDate(My.Settings.Item("DateTrial"), Trial)
        GetNewDesign(Id_User)

        ' Decides which main form is shown. In both branches FrmMain.LoadMainForm runs. The new
        ' design also creates its tables first and then shows Frm_main.
        If Not NewDesign Then
            With FrmMain
                .Show()
                .LoadMainForm()
            End With
        Else
            Create_NewDesign_Tables()
            With Frm_main
                FrmMain.LoadMainForm()
                .Show()
            End With
        End If

        ' The login form is hidden and not closed, because its FormClosed handler would end the
        ' application.
        Me.Hide()
        Me.Enabled = True

    End Sub
    ''' <summary>
    ''' Reads the latest "ورود به سیستم" Realdate from TraceUserTwo, cross-joined with the user's
    ''' AllowEntryWithPreviousDate flag from SettingProgram. If the user has no SettingProgram row,
    ''' the join is empty and the result is True. It returns False only when entry is not allowed, a
    ''' last login exists and that date is later than today. Example: last login 1403/06/02 and
    ''' today 1403/06/01 give False. Any error also gives False.
    ''' </summary>
    Public Function GetDateLastLogin() As Boolean
        Try
            ' The column read below is made sure to exist first. Otherwise the query would fail
            ' and block every user who is not admin.
            Alter_Table_SettingProgram_AllowEntryWithPreviousDate_Add_LimitDaysForshowDocument()
            Dim strSql As String = "select * from (select max(Realdate) as DateLastLogin from TraceUserTwo where form=N'ورود به سیستم') as d " &
                                   ",(select  top 1 isnull(AllowEntryWithPreviousDate,0) as AllowEntry from SettingProgram where IdUser=" & Id_User & " ) as AllowEntry"
            Dim DS As New DataSet
            Dim DA As New SqlDataAdapter
            DS.Clear()
            If DA IsNot Nothing Then DA.Dispose()
            DA = New SqlDataAdapter(strSql, DataSource)
            DA.Fill(DS, "SettingProgram")
            If DS.Tables("SettingProgram").Rows.Count < 1 Then
                Return True
            Else
                If DS.Tables("SettingProgram").Rows(0).Item("AllowEntry") = False And Not DS.Tables("SettingProgram").Rows(0).Item("DateLastLogin") Is DBNull.Value Then
                    If DS.Tables("SettingProgram").Rows(0).Item("DateLastLogin") > GetDate(0) Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            Return False
        End Try
    End Function
    Private Function AreYouLoging(ByVal User As String, ByVal Pass As String) As Boolean
        Try
            ' Decrypts the encrypted columns read below (version, passwords, login flags,
            ' AllowAdd, EndDateAllowAdd) with the Security IV and key. The same transform encrypts
            ' values written back.
            Dim descryss As New DESCryptoServiceProvider()
            Dim sec1 As New Security()
            descryss.IV = sec1.Kiv
            descryss.Key = sec1.Kkey
            Dim ds, dsS As New DataTable
            ds.Clear() : dsS.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Schema upgrade for older databases. LatestVersionUser defaults to the running
            ' application's version. state_Active defaults to 1, so existing users stay active.
            Using cmda As New SqlCommand("IF NOT EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DB_Info' AND COLUMN_NAME = 'LatestVersionUser' ) BEGIN ALTER TABLE DB_Info add LatestVersionUser nvarchar(max) not null default('" & GetVersionApplication(Me) & "') end;" & vbCrLf &
                                         "                                         IF COL_LENGTH('Define_User', 'state_Active') IS NULL BEGIN ALTER TABLE Define_User ADD state_Active Bit not null Default(1) END;", ConectionBank)
                cmda.ExecuteNonQuery()
            End Using
            Using cmdU As New SqlCommand("select * from DB_Info", ConectionBank)
                dsS.Load(cmdU.ExecuteReader)
            End Using

            ' The second column of the first DB_Info row, once decrypted, is the database version.
            ' Value_Version keeps only its first character. Example: "6.21" gives "6". An empty
            ' DB_Info makes Rows(0) throw, and the login fails through the Catch.
            Value_Version = sec1.StringDecrypt(dsS.Rows(0).ItemArray(1), descryss.CreateDecryptor).ToString()
            Full_Value_Version = Value_Version
            Dim Version_DB() As String = Value_Version.Split(".")
            If Value_Version.Length > 0 Then Value_Version = Value_Version.Substring(0, 1)
            Dim Version_LatestVersion() As String = dsS.Rows(0).Item("LatestVersionUser").Split(".")
            Dim version As String = ""
            version = DatabaseVersion.Substring(0, 1)
            Dim VersionApp As String() = GetVersionApplication(Me).Split(".")
            ' Compares the application's major.minor.build with LatestVersionUser part by part. A
            ' newer application passes this test. The ElseIf below catches an older one.
            If (CLng(VersionApp(0)) >= CDbl(Version_LatestVersion(0)) And CLng(VersionApp(1)) > CDbl(Version_LatestVersion(1)) And CLng(VersionApp(2)) > CDbl(Version_LatestVersion(2))) Or (CLng(VersionApp(0)) >= CDbl(Version_LatestVersion(0)) And CLng(VersionApp(1)) >= CDbl(Version_LatestVersion(1)) And CLng(VersionApp(2)) > CDbl(Version_LatestVersion(2))) Or (VersionApp(0) >= Version_LatestVersion(0) And VersionApp(1) > Version_LatestVersion(1)) Then

                If ((CLng(VersionApp(0)) >= CDbl(Version_LatestVersion(0)) And CLng(VersionApp(1)) > CDbl(Version_LatestVersion(1)) And CLng(VersionApp(2)) > CDbl(Version_LatestVersion(2))) Or (CLng(VersionApp(0)) >= CDbl(Version_LatestVersion(0)) And CLng(VersionApp(1)) >= CDbl(Version_LatestVersion(1)) And CLng(VersionApp(2)) > CDbl(Version_LatestVersion(2)))) And CDbl(VersionApp(1)) <= 40 And CDbl(VersionApp(2)) >= 20 Or (VersionApp(0) >= Version_LatestVersion(0) And VersionApp(1) > Version_LatestVersion(1)) Then
                End If
            ElseIf (CLng(VersionApp(0)) <= CDbl(Version_LatestVersion(0)) And CLng(VersionApp(1)) <= CDbl(Version_LatestVersion(1)) And CLng(VersionApp(2)) < CDbl(Version_LatestVersion(2))) Or (CLng(VersionApp(0)) <= CDbl(Version_LatestVersion(0)) And CLng(VersionApp(1)) < CDbl(Version_LatestVersion(1))) Then
                ' Reached when the application is behind LatestVersionUser. Example: application
                ' 5.3.10 and latest 5.4.2 fail the first test. The ElseIf then matches 5 <= 5 and
                ' 3 < 4, so the login is refused and the user is told to update.
                Dim strMSG As String = "                      لطفا نسخه نرم افزار خود را بروز رسانی نمایید" & vbCrLf & vbCrLf & _
                                       "در مجموعه ی شما ورژنی بالاتر از ورژن شما نصب شده است" & vbCrLf & vbCrLf & _
                                       "                              نسخه شما: " & GetVersionApplication(Me) & vbCrLf & vbCrLf & _
                                       "                              نسخه بالاتر: " & dsS.Rows(0).Item("LatestVersionUser")

                MessageBox.Show(strMSG, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)

                If ConectionBank.State <> 0 Then ConectionBank.Close()
                Return False
            End If

            If Value_Version <> "" Then
                ' Only database major versions 5 and 6 are accepted. Any other major version stops
                ' the login.
                If CDbl(Value_Version) < 5 Or CDbl(Value_Version) > 6 Then
                    MessageBox.Show("نسخه حسابداری با نسخه بانک اطلاعاتی همخوانی ندارد" & vbCrLf & "نسخه حسابداری: " & DatabaseVersion & vbCrLf & "نسخه بانک اطلاعاتی: " & Full_Value_Version, "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    If ConectionBank.State <> 0 Then ConectionBank.Close()

                    Return False
                End If

                ' An old nvarchar EndDateAllowAdd is dropped, so the next statement recreates it
                ' as varbinary to hold the encrypted date.
                Using cmda As New SqlCommand("IF EXISTS ( SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DB_info' AND COLUMN_NAME = 'EndDateAllowAdd' AND DATA_TYPE = 'nvarchar'   ) BEGIN ALTER TABLE DB_info DROP COLUMN EndDateAllowAdd END", ConectionBank)
                    cmda.ExecuteNonQuery()
                End Using

                Using cmda As New SqlCommand("If COL_LENGTH('Db_info','EndDateAllowAdd') IS NULL " _
                                             & "Begin " _
                                             & "ALTER TABLE Db_info Add EndDateAllowAdd [VarBinary](MAX) " _
                                             & " End; " _
                                             & " If COL_LENGTH('define_User','TelegramToken') IS NULL " _
                                             & "Begin " _
                                             & "ALTER TABLE define_User Add TelegramToken NVARCHAR(10) " _
                                             & "End;", ConectionBank)
                    cmda.ExecuteNonQuery()
                End Using

                ' Version 6 databases keep the version in NewVersion and version 5 databases in
                ' Version. Each branch renames the column when needed, then reads the user row
                ' together with the DB_Info values as subqueries.
                If Value_Version = "6" Then
                    Using cmd As New SqlCommand("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DB_Info' AND COLUMN_NAME = 'NewVersion')  EXEC sp_RENAME 'DB_Info.version' , 'NewVersion', 'COLUMN' ", ConectionBank)
                        cmd.ExecuteNonQuery()
                    End Using

                    ' The inner join to SettingProgram means a user without a settings row is not
                    ' returned and cannot sign in.
                    Using cmdu As New SqlCommand("SELECT isnull(Define_User.TelegramToken,'') as TelegramToken,isnull(state_Active,0) state_Active ,Define_User.Id,Nam,Pas,UserLogIn,S24,[Version]=(SELECT [NewVersion] FROM DB_Info),AllowAdd=(SELECT [AllowAdd] FROM DB_Info),oldperiod=(SELECT [oldperiod] FROM DB_Info),NumberofUser=(SELECT [NumberofUser] FROM DB_Info),AllowAdd=(SELECT [AllowAdd] FROM DB_Info),EndDateAllowAdd=(SELECT [EndDateAllowAdd] FROM DB_Info) FROM Define_User " & " INNER JOIN SettingProgram ON SettingProgram.IdUser =Define_User.Id" & " WHERE Nam =@Nam", ConectionBank)
                        cmdu.Parameters.AddWithValue("@Nam", SqlDbType.NVarChar).Value = User
                        ds.Load(cmdu.ExecuteReader)
                    End Using

                ElseIf Value_Version = "5" Then
                    Using cmd As New SqlCommand("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DB_Info' AND COLUMN_NAME = 'Version')  EXEC sp_RENAME 'DB_Info.NEWversion' , 'Version', 'COLUMN' ", ConectionBank)
                        cmd.ExecuteNonQuery()
                    End Using
                    Using cmdu As New SqlCommand("SELECT isnull(Define_User.TelegramToken,'') as TelegramToken ,isnull(state_Active,0) state_Active, Define_User.Id,Nam,Pas,UserLogIn,S24,[Version]=(SELECT [Version] FROM DB_Info),AllowAdd=(SELECT [AllowAdd] FROM DB_Info),EndDateAllowAdd=(SELECT [EndDateAllowAdd] FROM DB_Info)  FROM Define_User" & " INNER JOIN SettingProgram ON SettingProgram.IdUser =Define_User.Id" & " WHERE Nam =@Nam", ConectionBank)
                        cmdu.Parameters.AddWithValue("@Nam", SqlDbType.NVarChar).Value = User
                        ds.Load(cmdu.ExecuteReader)
                    End Using
                End If

            End If
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            ' Two working columns are added: P for the decrypted password and LogIn for the
            ' decrypted "already logged in" flag. They are filled row by row below.
            ds.Columns.Add("P", Type.GetType("System.String"))
            ds.Columns.Add("LogIn", Type.GetType("System.Int32"))

            For i As Integer = 0 To ds.Rows.Count - 1
                ds.Rows(i).Item("P") = sec1.StringDecrypt(ds.Rows(i).Item("Pas"), descryss.CreateDecryptor)
                ds.Rows(i).Item("LogIn") = sec1.StringDecrypt(ds.Rows(i).Item("UserLogIn"), descryss.CreateDecryptor)
            Next

            ' Matches name and decrypted password with a DataTable filter inside single quotes.
            ' BtnOk_Click has already removed quotes from both inputs, so the filter stays well
            ' formed.
            Dim Rs As DataRow() = ds.Select("Nam='" & User & "' AND P='" & Pass & "'")
            If Rs.Length <= 0 Then
                MessageBox.Show("کاربری با مشخصات مورد نظر وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            ElseIf Not CBool(Rs(0).Item("state_Active")) Then
                MessageBox.Show("کاربر مورد نظر غیرغعال شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            ElseIf Rs(0).Item("LogIn") >= 1 Then
                idu = Rs(0).Item("Id")
                Id_User = Rs(0).Item("Id")
                NamUser = Rs(0).Item("Nam")
                TelegramToken_User = Rs(0).Item("TelegramToken")

                Dim EndDateAllowAdd As String = ""
                ' The DB_Info values are the same subquery result on every row, so reading Rows(0)
                ' here gives the same answer as reading the matched row.
                If ds.Rows(0).Item("EndDateAllowAdd") Is DBNull.Value Then
                    EndDateAllowAdd = ""
                Else
                    EndDateAllowAdd = sec1.StringDecrypt(ds.Rows(0).Item("EndDateAllowAdd"), descryss.CreateDecryptor).ToString()
                End If
                ' With an end date present, AllowEdit is 0 while today is on or before it and 1
                ' after it. Example: end 1403/12/29 and today 1403/10/01 give 0. Without a date,
                ' the decrypted AllowAdd number is used as it is.
                If EndDateAllowAdd <> "" And Len(EndDateAllowAdd) > 1 Then
                    If EndDateAllowAdd >= GetDate(0) Then
                        AllowEdit = 0
                    Else
                        AllowEdit = 1
                    End If
                Else
                    AllowEdit = CLng(sec1.StringDecrypt(ds.Rows(0).Item("AllowAdd"), descryss.CreateDecryptor))
                End If
                Dim tmpDat As String = GetDate(0)
                Nam_Account = CmbAccount.Text
                Id_Account = CmbAccount.SelectedValue
                Nam_Period = CmbPeriod.Text
                Id_Period = CmbPeriod.SelectedValue
                ' S24 of zero or less gives Kind_User 2. Any positive value gives 0.
                If Rs(0).Item("S24") <= 0 Then
                    Kind_User = 2
                Else
                    Kind_User = 0
                End If
                Using frm As New FrmRepairUser()
                    frm.id = idu
                    frm.AutoLogOut = True
                    frm.LogOutMe = True
                    frm.ShowDialog()
                End Using
                Return True
            End If

            Dim EndDateAllowAdd2 As String = ""
            If ds.Rows(0).Item("EndDateAllowAdd") Is DBNull.Value Then
                EndDateAllowAdd2 = ""
            Else
                EndDateAllowAdd2 = sec1.StringDecrypt(ds.Rows(0).Item("EndDateAllowAdd"), descryss.CreateDecryptor).ToString()
            End If
            If EndDateAllowAdd2 <> "" And Len(EndDateAllowAdd2) > 1 Then
                If EndDateAllowAdd2 >= GetDate(0) Then
                    AllowEdit = 0
                Else
                    AllowEdit = 1
                End If
            Else
                AllowEdit = CLng(sec1.StringDecrypt(ds.Rows(0).Item("AllowAdd"), descryss.CreateDecryptor))
            End If

            ' A version 6 database whose stored version is below 6.21 has its DB_Info rewritten,
            ' and then the application restarts. Both sides have "." replaced with "/" before
            ' CDbl, so they are parsed the same way.
            If Value_Version = "6" Then
                If CDbl(sec1.StringDecrypt(ds.Rows(0).Item("Version"), descryss.CreateDecryptor).ToString.Replace(".", "/")) < CDbl("6.21".Replace(".", "/")) Then
                    If ConectionBank.State <> 0 Then ConectionBank.Close()
                    If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                    Dim idu As Integer
                    ' The old row's id is read before the insert, so the delete below removes only
                    ' that row and keeps the new one.
                    Using cmd3 As New SqlCommand("select id from DB_Info", ConectionBank)
                        idu = cmd3.ExecuteScalar
                    End Using
                    Using cmd3 As New SqlCommand("INSERT INTO DB_Info(NewVersion,AllowAdd,oldperiod,Numberofuser) VALUES (@Version,@AllowAdd,@oldperiod,@Numberofuser)", ConectionBank)
                        ' The new row holds the encrypted values 6.21, AllowAdd 0, an empty
                        ' oldperiod and a user count of 4.
                        cmd3.Parameters.AddWithValue("@Version", SqlDbType.VarBinary).Value = sec1.StringEncrypt("6.21", descryss.CreateEncryptor)
                        cmd3.Parameters.AddWithValue("@AllowAdd", SqlDbType.VarBinary).Value = sec1.StringEncrypt("0", descryss.CreateEncryptor)
                        cmd3.Parameters.AddWithValue("@oldperiod", SqlDbType.VarBinary).Value = sec1.StringEncrypt("", descryss.CreateEncryptor)
                        cmd3.Parameters.AddWithValue("@Numberofuser", SqlDbType.VarBinary).Value = sec1.StringEncrypt("4", descryss.CreateEncryptor)
                        cmd3.ExecuteNonQuery()
                    End Using
                    Using cmd4 As New SqlCommand("delete  from DB_Info where id=" & idu, ConectionBank)
                        cmd4.ExecuteNonQuery()
                    End Using
                    ' QExit is set before Application.Restart, and the restart ends this session.
                    QExit = True
                    Application.Restart()
                End If
            End If
            Nam_Account = CmbAccount.Text
            Id_Account = CmbAccount.SelectedValue
            Nam_Period = CmbPeriod.Text
            Id_Period = CmbPeriod.SelectedValue
            Dim Rs2() As Data.DataRow
            ' Counts the accounts whose flag shows them as logged in. Without a support date, the
            ' launcher's NtCounter for the server is the seat limit. The login is refused once the
            ' count reaches it. Example: limit 3 with 3 already in is refused.
            Rs2 = ds.Select("LogIn>=" & 1)
            Tmp_Mon = Rs2.Length
            If String.IsNullOrEmpty(Trial) Then
                Using W = New LauncherNetwork.LauncherNetworkControl()
                    If W.NtCounter(TxtAddress.Text.Trim) <= Tmp_Mon Then
                        MessageBox.Show("شما اجازه ورود ندارید.در این نسخه حداکثر  " & W.NtCounter(TxtAddress.Text.Trim) & " کاربر اجازه ورود دارند", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                End Using
            Else
                ' With a support date, the only limit is expiry, checked again here with the same
                ' string comparison as BtnOk_Click.
                If GetDate(0) > Trial Then
                    MessageBox.Show("اعتبار زمانی استفاده از برنامه به اتمام رسیده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            End If
            Id_User = Rs(0).Item("Id")
            NamUser = Rs(0).Item("Nam")
            TelegramToken_User = Rs(0).Item("TelegramToken")
            If Rs(0).Item("S24") <= 0 Then
                Kind_User = 2
            Else
                Kind_User = 0
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Writes an encrypted "1" into UserLogIn. This is the flag that the LogIn >= 1 tests
            ' read on later logins.
            Using cmdA As New SqlCommand("Update Define_User Set UserLogIn=@UserLogIn WHERE Id=" & Id_User, ConectionBank)
                cmdA.Parameters.AddWithValue("@UserLogIn", SqlDbType.VarBinary).Value = sec1.StringEncrypt("1", descryss.CreateEncryptor)
                cmdA.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()

            ' Removes the pooled connections for this string, so later opens start on fresh
            ' connections.
            SqlConnection.ClearPool(ConectionBank)
            Return True
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            SqlConnection.ClearPool(ConectionBank)
            ' Any failure is logged through GetError with the method name, and the login is
            ' refused.
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "LoginForm", "AreYouLoging")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A lighter check used by F8 in GetKey. It matches only the name and the decrypted password,
    ''' doubling single quotes in the filter, and stores the Id in idu. It does not check the
    ''' version, the active state or the seat count.
    ''' </summary>
    Private Function AreYouLoging2(ByVal User As String, ByVal Pass As String) As Boolean
        Try
            Dim descryss As New DESCryptoServiceProvider()
            Dim sec1 As New Security()
            descryss.IV = sec1.Kiv
            descryss.Key = sec1.Kkey
            Dim ds As New DataTable : ds.Clear()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmdu As New SqlCommand("SELECT Id,Nam,Pas FROM Define_User " & " WHERE Nam =@Nam", ConectionBank)
                cmdu.Parameters.AddWithValue("@Nam", User)
                ds.Load(cmdu.ExecuteReader)
            End Using
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            ds.Columns.Add("P", Type.GetType("System.String"))
            For i As Integer = 0 To ds.Rows.Count - 1
                ds.Rows(i).Item("P") = sec1.StringDecrypt(ds.Rows(i).Item("Pas"), descryss.CreateDecryptor)
            Next
            Dim Rs As DataRow() = ds.Select("Nam='" & User.Replace("'", "''") & "' AND P='" & Pass.Replace("'", "''") & "'")
            If Rs.Length <= 0 Then
                MessageBox.Show("کاربری با مشخصات مورد نظر وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            idu = Rs(0).Item("Id")
            AreYouLoging2 = True
        Catch ex As Exception
            If ConectionBank.State <> 0 Then ConectionBank.Close()
            SqlConnection.ClearPool(ConectionBank)
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "LoginForm", "AreYouLoging2")
            AreYouLoging2 = False
        End Try
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub
    Private Sub GetDBTrial()
        Dim Cnn As New SqlConnection
        ' Connects to Manage_Cyvovo to find every period catalog that shares the selected period's
        ' Id.
        Cnn.ConnectionString = "Data Source= " & Trim(TxtAddress.Text) & ";Initial Catalog=Manage_Cyvovo;MultipleActiveResultSets=true;User ID=Z4_User;Password=DB_PASSWORD;Connection Timeout=0"
        Dim descryss As New DESCryptoServiceProvider()
        Dim sec As New Security()
        descryss.IV = sec.Kiv
        descryss.Key = sec.Kkey
        Dim ans As String = ""
        Dim anss As String = ""
        Try

            Dim strSQL As String = ""
            Dim strSQL2 As String = ""

            Dim Myr As SqlDataReader = Nothing
            ' Without both a selected book and a selected period, ans stays empty, and the date
            ' comes from the user settings below.
            If CmbAccount.SelectedIndex > -1 And CmbPeriod.SelectedIndex > -1 Then
                Using cmdn As New SqlCommand("Select NameEnglish  from [Manage_Cyvovo].dbo.List_Period where Id in (Select Id  from [Manage_Cyvovo].dbo.List_Period where NameEnglish = @NameEnglish)", Cnn)
                    cmdn.Parameters.AddWithValue("@NameEnglish", Convert.ToString(CmbPeriod.SelectedValue))
                    If Cnn.State <> ConnectionState.Open Then Cnn.Open()
                    Myr = cmdn.ExecuteReader
                    If Myr.HasRows = False Then
                        MessageBox.Show("دسترسی به دوره‌های موجود امکان پذیر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        If Cnn.State <> 1 Then Cnn.Open()
                    Else
                        Do While Myr.Read
                            ' Each catalog is prepended to two texts: a UNION ALL of its DB_Info
                            ' EndTr, and a batch that adds EndTr and StartTr where they are
                            ' missing. The reader is still open when more commands run, which the
                            ' connection's MultipleActiveResultSets allows.
                            strSQL2 = " Select EndTr from [" & Myr("NameEnglish") & "].dbo.DB_Info  " & " Union ALL" & strSQL2
                            strSQL = "If NOT EXISTS(SELECT * FROM [" & Myr("NameEnglish") & "].INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DB_Info' and COLUMN_NAME = 'EndTr') " & _
                                     "BEGIN ALTER TABLE [" & Myr("NameEnglish") & "].dbo.DB_Info ADD [EndTr] varbinary(MAX) NULL end;" & _
                                     "If NOT EXISTS(SELECT * FROM [" & Myr("NameEnglish") & "].INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DB_Info' and COLUMN_NAME = 'StartTr') " & _
                                     "BEGIN ALTER TABLE [" & Myr("NameEnglish") & "].dbo.DB_Info ADD [StartTr] varbinary(MAX) NULL end;" & _
                                     strSQL
                        Loop
                    End If
                End Using
                ' Removes the trailing "Union ALL" (9 characters), which leaves a space after the
                ' last SELECT. If no catalog was found, the string is empty, Substring throws, and
                ' the Catch takes the date from settings.
                strSQL2 = strSQL2.Substring(0, strSQL2.Length - 9)
                strSQL2 = "Select  EndTr From(" & strSQL2 & ") As List where List.EndTr is not null"

                Dim ds As New DataTable()
                Dim dss As New DataTable()
                ds.Clear()
                dss.Clear()
                ' The missing columns must be added before the UNION query runs, or selecting
                ' EndTr would fail on older catalogs.
                Using Cmdss As New SqlClient.SqlCommand(strSQL, Cnn)
                    Cmdss.ExecuteNonQuery()
                End Using

                Using Cmd4 As New SqlClient.SqlCommand(strSQL2, Cnn)
                    dss.Load(Cmd4.ExecuteReader)
                End Using

                ' Keeps the largest non-empty decrypted EndTr across all catalogs. Comparing the
                ' strings picks the latest date when they share one layout. anss follows the same
                ' value.
                If dss.Rows.Count > 0 Then
                    For i As Integer = 0 To dss.Rows.Count - 1
                        If i > 0 Then
                            ans = IIf(((ans > sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString) Or (sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString = "")), ans, sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString)
                            anss = IIf(((ans > sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString) Or (sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString = "")), anss, sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString)
                        Else
                            ans = sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString
                            anss = sec.StringDecrypt(dss.Rows(i).Item("EndTr"), descryss.CreateDecryptor).ToString
                        End If
                    Next
                    If ans <> "" Then
                        ' A value in the "x-y-z" form is decoded. One trailing character is
                        ' removed from each part, each part is decrypted as a dot-separated byte
                        ' list, and the result is rebuilt as y/z/x.
                        Dim strArray() As String = ans.Split("-")
                        If strArray.Length = 3 Then
                            strArray(0) = strArray(0).Substring(0, strArray(0).Length - 1)
                            strArray(1) = strArray(1).Substring(0, strArray(1).Length - 1)
                            strArray(2) = strArray(2).Substring(0, strArray(2).Length - 1)
                            ans = GetMD5Open(StrToByteArray(strArray(1))) & "/" & GetMD5Open(StrToByteArray(strArray(2))) & "/" & GetMD5Open(StrToByteArray(strArray(0)))
                        End If
                    End If
                End If
            End If

            ' No date in the databases, so Trial comes from the user settings. A plausible date
            ' (less than two years ahead and below 1500/01/01) is copied back into the period
            ' databases. That happens only on a local server and only when the setting's
            ' "@"-suffixed book id matches the current book.
            If ans = "" Then
                GetTrial()
                If Trial.Substring(0, 4) - GetDate(0).Substring(0, 4) < 2 And Trial < "1500/01/01" Then
                    If AreYouLocal() Then
                        Dim ds2() As String = My.Settings.Item("Trial").ToString.Split("@")
                        If ds2.Length > 1 Then
                            If ds2(1) = AccountingID Then
                                UpdateStartTrialEndTrial(ds2(0))
                            End If
                        End If
                    End If

                ElseIf Trial > "1500/01/01" Or Trial.Substring(0, 4) - GetDate(0).Substring(0, 4) > 2 Then
                    ' An implausible settings date clears Trial and stops here, so the OK flow
                    ' then falls back to the launcher check.
                    MessageBox.Show("                        جهت اصلاح فایل تمدید تاریخ پشتیبانی " & vbCrLf & vbCrLf & " با بخش فروش آلفا تماس حاصل فرمایید" & vbCrLf & vbCrLf & "       شماره تماس: 02155501234 داخلی 1", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Trial = ""
                    TxtAddress.Focus()
                    Exit Sub
                End If
            Else
                ' On a local server, the database date is cached in settings as
                ' "value@AccountingID" so it can be used later.
                If AreYouLocal() Then
                    My.Settings.Item("Trial") = anss & "@" & AccountingID
                End If
                ' A value longer than a plain ten-character date is decoded once more in the same
                ' x-y-z way. Otherwise it is used as it is.
                If ans.Length > 10 Then
                    Dim strAare() As String = ans.Split("-")
                    If strAare.Length = 3 Then
                        strAare(0) = strAare(0).Substring(0, strAare(0).Length - 1)
                        strAare(1) = strAare(1).Substring(0, strAare(1).Length - 1)
                        strAare(2) = strAare(2).Substring(0, strAare(2).Length - 1)
                        Trial = GetMD5Open(StrToByteArray(strAare(1))) & "/" & GetMD5Open(StrToByteArray(strAare(2))) & "/" & GetMD5Open(StrToByteArray(strAare(0)))
                    End If
                Else
                    Trial = ans
                End If
                My.Settings.Save()
            End If
            If Cnn.State <> 0 Then ' Check db is Open or not
                Cnn.Close()
            End If
        Catch ex As Exception
            ' On any error the Trial setting is decoded directly the same way. Trial keeps its old
            ' value when the setting does not have three parts.
            Dim sArray As String() = My.Settings.Item("Trial").Split("-")
            If sArray.Length = 3 Then
                sArray(0) = sArray(0).Substring(0, sArray(0).Length - 1)
                sArray(1) = sArray(1).Substring(0, sArray(1).Length - 1)
                sArray(2) = sArray(2).Substring(0, sArray(2).Length - 1)
                Trial = GetMD5Open(StrToByteArray(sArray(1))) & "/" & GetMD5Open(StrToByteArray(sArray(2))) & "/" & GetMD5Open(StrToByteArray(sArray(0)))
            End If

            If Cnn.State <> 0 Then
                Cnn.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Writes StartTr as today and EndTr as DateUpdate, both encrypted, into DB_Info of every
    ''' catalog linked to the selected period. The update has no WHERE, so every DB_Info row in a
    ''' catalog gets them. A failure in one catalog is ignored, so the others are still updated.
    ''' </summary>
    Private Sub UpdateStartTrialEndTrial(ByVal DateUpdate As String)
        Dim Cnn As New SqlConnection
        Cnn.ConnectionString = "Data Source= " & Trim(TxtAddress.Text) & ";Initial Catalog=Manage_Cyvovo;MultipleActiveResultSets=true;User ID=Z4_User;Password=DB_PASSWORD;Connection Timeout=0"
        Dim descryss As New DESCryptoServiceProvider()
        Dim sec As New Security()
        descryss.IV = sec.Kiv
        descryss.Key = sec.Kkey

        Try
            Dim Myr As SqlDataReader = Nothing
            Using cmdn As New SqlCommand("Select NameEnglish  from [Manage_Cyvovo].dbo.List_Period where Id in (Select Id  from [Manage_Cyvovo].dbo.List_Period where NameEnglish = @NameEnglish)", Cnn)
                cmdn.Parameters.AddWithValue("@NameEnglish", Convert.ToString(CmbPeriod.SelectedValue))
                If Cnn.State <> ConnectionState.Open Then Cnn.Open()
                Myr = cmdn.ExecuteReader
                If Myr.HasRows = False Then
                    If Cnn.State <> 1 Then Cnn.Open()
                Else
                    Do While Myr.Read
                        Try
                            Using Cmds4 As New SqlCommand("Update [" & Myr("NameEnglish") & "].dbo.DB_Info set StartTr=@StartTr,EndTr=@EndTr ", Cnn)
                                Cmds4.Parameters.AddWithValue("@StartTr", SqlDbType.VarBinary).Value = sec.StringEncrypt(GetDate(0), descryss.CreateEncryptor)
                                Cmds4.Parameters.AddWithValue("@EndTr", SqlDbType.VarBinary).Value = sec.StringEncrypt(DateUpdate, descryss.CreateEncryptor)
                                Cmds4.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                        End Try
                    Loop
                End If
            End Using
            If Cnn.State <> 0 Then ' Check db is Open or not
                Cnn.Close()
            End If
        Catch ex As Exception
            If Cnn.State <> 0 Then ' Check db is Open or not
                Cnn.Close()
            End If

        End Try
    End Sub
    Public Function AreYouLocal() As Boolean
        Try
            Dim ServerName As String = TxtAddress.Text
            If String.IsNullOrEmpty(ServerName) Then Return False
            Dim gateway As String = GetDefaultGateway()
            Dim StrAddressAllowTrial As String = gateway.Substring(0, gateway.Split(".")(0).Length + gateway.Split(".")(1).Length + 2)

            If UCase(ServerName) = "LOCALHOST" Or UCase(ServerName) = "." Or UCase(ServerName) = "127.0.0.1" Or UCase(ServerName) = UCase(Net.Dns.GetHostName()) Or UCase(ServerName).Contains(StrAddressAllowTrial) Then Return True
            Dim ipaddresses As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
            Dim myIPAddress As Integer
            For myIPAddress = 0 To ipaddresses.AddressList.Length - 1
                If UCase(ServerName) = ipaddresses.AddressList.GetValue(myIPAddress).ToString Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetDefaultGateway() As String
        Dim f As String
        Try

            ' Takes the first gateway address of any interface that is up and not loopback. With
            ' none, FirstOrDefault returns Nothing, ToString throws, and the Catch returns
            ' 192.168.1.1.
            Dim networkInterface As String =
                System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces() _
                 .Where(Function(n) n.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up) _
                 .Where(Function(n) n.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback) _
                 .SelectMany(Function(n) n.GetIPProperties()?.GatewayAddresses) _
                 .Select(Function(g) g?.Address) _
                 .Where(Function(a) a IsNot Nothing).FirstOrDefault.ToString
            f = networkInterface
            Return f
        Catch ex As Exception
            f = "192.168.1.1"
            Return f
        End Try
    End Function
    Private Sub BtnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        TxtStr = TxtAddress.Text
        ' The button caption acts as the form's state. With the connect caption a connection is
        ' attempted. Any other caption, such as the empty one shown while an attempt runs, resets
        ' the form to the disconnected layout.
        If BtnConnect.Text = "اتصال" Then
            If String.IsNullOrEmpty(TxtAddress.Text.Trim) Then
                MessageBox.Show("آدرس سرور را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtAddress.Focus()
                Exit Sub
            End If
            ' Shows the progress image, and DoEvents paints it before the slow connection test
            ' starts.
            BtnConnect.Text = ""
            BtnConnect.Image = My.Resources.progress

            ' Running Form
            System.Windows.Forms.Application.DoEvents()
            TxtAddress.Enabled = False
            TxtAddress.Text = TxtStr
            Try
                ' If the default local SQL Server instance exists and is stopped, it is started
                ' first.
                Check_sql_Service()
                ' The first test uses the old Z4_User password. ConnectionTest retries with the
                ' new one when that fails.
                Dim strConnection As String = "Data Source=" & TxtAddress.Text.Trim & ";User ID=Z4_User;Password=" & strOldPassInZ4 & ";Connection Timeout=0"
                If ConnectionTest(strConnection) = True Then
                    BtnConnect.Text = "اتصال"
                    BtnConnect.Image = Nothing
                    TxtAddress.Enabled = False
                    BtnConnect.Enabled = False
                    ' Once connected, the server box and the connect button are locked. The period
                    ' and user panels and OK are enabled.
                    PanelPerid.Enabled = True
                    PanelUser.Enabled = True
                    BtnOk.Enabled = True
                    ShowConnect = False

                    If AreYouServerExit() = False Then
                        CheckNetworkConnect()
                    End If
                    ' Loading the books binds CmbAccount, which can already reload the periods.
                    ' The explicit GetListPeriod makes sure the list matches the selected book.
                    GetListAccounting()
                    GetListPeriod(CmbAccount.SelectedValue)
                    If CmbAccount.Items.Count > 0 Then
                        If Not strarry(0) = "" Then
                            If strarry(0) = TxtAddress.Text.Trim Then
                                ' The saved indexes are applied only when the saved server equals
                                ' the typed one, and only within the item counts. Setting the book
                                ' index reloads the periods through SelectedIndexChanged, so the
                                ' period index is checked against the refreshed list.
                                If CDbl(strarry(1)) <= CmbAccount.Items.Count - 1 Then CmbAccount.SelectedIndex = CInt(CDbl(strarry(1)))
                                If CDbl(strarry(2)) <= CmbPeriod.Items.Count - 1 Then CmbPeriod.SelectedIndex = CInt(CDbl(strarry(2)))
                                TxtUser.Text = strarry(3)
                                TxtPass.Focus()
                            End If
                        End If
                    End If
                    If TxtUser.Text = "" Then
                        TxtUser.Focus()
                    Else
                        TxtPass.Focus()

                    End If

                Else
                    BtnConnect.Text = "اتصال"
                    BtnConnect.Image = Nothing
                    TxtAddress.Enabled = True
                    PanelPerid.Enabled = False
                    PanelUser.Enabled = False
                    BtnOk.Enabled = False
                    MessageBox.Show("ارتباط با سرور مورد نظر برقرار نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Catch ex As Exception
                Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "LoginForm", "BtnConnect_Click")
                BtnConnect.Text = "اتصال"
                BtnConnect.Image = Nothing
                TxtAddress.Enabled = True
                PanelPerid.Enabled = False
                PanelUser.Enabled = False
                BtnOk.Enabled = False
                MessageBox.Show("ارتباط با سرور مورد نظر برقرار نشد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        Else
            BtnConnect.Text = "اتصال"
            BtnConnect.Image = Nothing
            TxtAddress.Enabled = True
            PanelPerid.Enabled = False
            PanelUser.Enabled = False
            BtnOk.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the server with the given string and lists its databases. The result is True only if
    ''' Manage_Cyvovo exists. When the old password works, Z4_User's password is changed to
    ''' strPassInZ4. When it fails, the Catch retries with the new password. Any failure in the
    ''' retry gives False.
    ''' </summary>
    Private Function ConnectionTest(ByVal Con_Str As String) As Boolean
        Dim cntOpened As SqlClient.SqlConnection = Nothing
        Try
            System.Windows.Forms.Application.DoEvents()
            Dim cntC As New SqlClient.SqlConnection(Con_Str)
            cntOpened = cntC
            System.Windows.Forms.Application.DoEvents()
            cntC.Open()
            System.Windows.Forms.Application.DoEvents()

            Using cmdN As New SqlCommand("SELECT name FROM sysdatabases", cntC)
                cmdN.CommandTimeout = 0
                Dim Exist_DB = False
                Dim Myr As SqlDataReader = Nothing
                Myr = cmdN.ExecuteReader
                If Myr.HasRows = True Then
                    Do While Myr.Read
                        If UCase(Myr("name")) = "MANAGE_CYVOVO" Then Exist_DB = True
                    Loop
                    ' The reader is closed before ALTER LOGIN because this connection string does
                    ' not enable multiple active result sets.
                    Myr.Close()

                    Using cmd As New SqlClient.SqlCommand("ALTER LOGIN [Z4_User] WITH PASSWORD=N'" & strPassInZ4 & "'", cntC)
                        cmd.ExecuteNonQuery()
                    End Using

                    cntC.Close()
                    SqlClient.SqlConnection.ClearPool(cntC)
                    cntC.Dispose()

                    Return Exist_DB
                Else
                    cntC.Close()
                    SqlClient.SqlConnection.ClearPool(cntC)
                    cntC.Dispose()
                    Return False
                End If
            End Using

        Catch ex As Exception
            If cntOpened IsNot Nothing Then cntOpened.Dispose()

            Try
                System.Windows.Forms.Application.DoEvents()
                ' The retry swaps the old password text for the new one in the same string.
                Dim cntC As New SqlClient.SqlConnection(Con_Str.Replace(strOldPassInZ4, strPassInZ4))
                System.Windows.Forms.Application.DoEvents()
                cntC.Open()
                System.Windows.Forms.Application.DoEvents()

                Using cmdN As New SqlClient.SqlCommand("SELECT name FROM sysdatabases", cntC)
                    cmdN.CommandTimeout = 0
                    Dim Myr As SqlDataReader = Nothing
                    Myr = cmdN.ExecuteReader
                    If Myr.HasRows = True Then
                        Do While Myr.Read
                            If UCase(Myr("name")) = "MANAGE_CYVOVO" Then
                                cntC.Close()
                                SqlClient.SqlConnection.ClearPool(cntC)
                                cntC.Dispose()
                                Return True
                            End If
                        Loop
                        cntC.Close()
                        SqlClient.SqlConnection.ClearPool(cntC)
                        cntC.Dispose()
                        Return False
                    Else
                        cntC.Close()
                        SqlClient.SqlConnection.ClearPool(cntC)
                        cntC.Dispose()
                        Return False
                    End If
                End Using
            Catch ex2 As Exception
                Return False
            End Try
        End Try
    End Function

    Private Sub GetListAccounting()
        Try
            ' Reads from Manage_Cyvovo with the new password. From here on the old one is no
            ' longer tried.
            Dim strCon As String = "Data Source=" & TxtAddress.Text.Trim & ";Initial Catalog=Manage_Cyvovo;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0"
            ds.Clear()
            Dim Cnn As New SqlConnection(strCon)
            Cnn.Open()
            ' The DeActive column is added when it is missing, so the filters below do not fail on
            ' older catalogs.
            Using cmda As New SqlCommand("If COL_LENGTH('List_Period','DeActive') IS NULL " _
                                         & "Begin " _
                                         & "ALTER TABLE List_Period Add DeActive bit " _
                                         & " End;", Cnn)
                ds.Load(cmda.ExecuteReader)
            End Using
            ' Lists only books that have at least one period not marked DeActive.
            Using Cmd As New SqlCommand("SELECT List_Accounting.Id, List_Accounting.NameFarsi FROM List_Accounting where id in (select Id from  List_Period WHERE isnull(DeActive,0)=0 ) ", Cnn)
                ds.Load(Cmd.ExecuteReader)
            End Using

            Cnn.Close()
            SqlClient.SqlConnection.ClearPool(Cnn)
            Cnn.Dispose()
            ' Binding the table selects a book and raises SelectedIndexChanged, which loads that
            ' book's periods.
            CmbAccount.DataSource = ds
            CmbAccount.DisplayMember = "NameFarsi"
            CmbAccount.ValueMember = "ID"
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "LoginForm", "GetListAccounting")
        End Try
    End Sub
    Private Sub GetListPeriod(ByVal Id As Long)
        Try
            Dim strCon As String = "Data Source=" & TxtAddress.Text.Trim & ";Initial Catalog=Manage_Cyvovo;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0"
            dsP.Clear()
            Dim Cnn As New SqlConnection(strCon)
            Cnn.Open()
            ' Newest period first (AutoId DESC), so index 0 is the latest period. DeActive periods
            ' are left out.
            Using Cmd As New SqlCommand("SELECT  NameEnglish,PeriodName FROM  List_Period WHERE (Id = " & Id & ") and isnull(DeActive,0)=0   ORDER BY AutoId DESC ", Cnn)
                dsP.Load(Cmd.ExecuteReader)
            End Using
            Cnn.Close()
            SqlClient.SqlConnection.ClearPool(Cnn)
            Cnn.Dispose()
            CmbPeriod.DataSource = dsP
            CmbPeriod.DisplayMember = "PeriodName"
            CmbPeriod.ValueMember = "NameEnglish"
            ' Keeps Id_Period and AccountingID current. GetDBTrial compares AccountingID with the
            ' suffix of the settings date.
            Id_Period = CmbPeriod.SelectedValue
            AccountingID = Id
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "LoginForm", "GetListPeriod")
        End Try
    End Sub

    Private Sub CmbAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbPeriod.Focus()
        End If
    End Sub

    Private Sub CmbAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAccount.SelectedIndexChanged
        Try
            ' Errors are ignored, for example when SelectedValue cannot yet be converted to a
            ' number while the binding is being set up.
            GetListPeriod(CmbAccount.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the address box works like the connect button.
            BtnConnect_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub CmbPeriod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPeriod.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtUser.Focus()
        End If
    End Sub
    Private Sub TxtUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUser.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtPass.Focus()
        End If
    End Sub

    Private Sub TxtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPass.KeyDown
        ' Enter in the password box works like OK.
        If e.KeyCode = Keys.Enter Then BtnOk_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Escape closes the form, which ends the application. F1 opens a help topic. F2 and F3 press
    ''' connect and OK when they are enabled. F8 runs the user-repair flow. Ctrl+T opens the
    ''' support-date dialog.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        ElseIf e.KeyCode = Keys.F1 Then
            Call Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath + "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnConnect.Enabled = True Then
                Call BtnConnect_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnOk.Enabled = True Then
                Call BtnOk_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F8 Then
            If BtnOk.Enabled = True Then
                If String.IsNullOrEmpty(TxtUser.Text.Trim) Then
                    MessageBox.Show("نام کاربری را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtUser.Focus()
                    Exit Sub
                End If

                ' F8 points the shared connection at the selected period before checking the
                ' credentials, because AreYouLoging2 queries ConectionBank.
                DataSource = SetDataSource(TxtAddress.Text.Trim, CmbPeriod.SelectedValue)
                ConectionBank.ConnectionString = DataSource

                If AreYouLoging2(TxtUser.Text.Trim, TxtPass.Text.Trim) = False Then
                    Exit Sub
                Else
                    ' FrmRepairUser opens without AutoLogOut. The pool is then cleared and the
                    ' full OK flow runs.
                    Using frm As New FrmRepairUser()
                        frm.id = idu
                        frm.AutoLogOut = False
                        frm.LogOutMe = True
                        frm.ShowDialog()
                    End Using
                    If ConectionBank.State <> 0 Then ConectionBank.Close()
                    SqlConnection.ClearPool(ConectionBank)
                    Call BtnOk_Click(Nothing, Nothing)
                End If
            End If

        ElseIf e.Control And e.KeyCode = Keys.T And Not ClosedPeriod Then
            ' Ctrl+T needs a server address and a selected book and period. After the dialog
            ' closes, the support date is read again and the label is refreshed.
            If String.IsNullOrEmpty(TxtAddress.Text.Trim) Then
                MessageBox.Show("را وارد کنید  (IP)لطفا  آدرس", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtUser.Focus()
                Exit Sub
            End If

            If CmbAccount.SelectedIndex > -1 And CmbPeriod.SelectedIndex > -1 Then
                Using FrmTmp = New Dialog1()
                    FrmTmp.TxtIpAddress.Text = TxtAddress.Text
                    FrmTmp.EnterValue = "TRIAL"
                    FrmTmp.ShowDialog()
                End Using
                GetDBTrial()
                SetTitle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' DES-decrypts the given bytes with the Security key and IV and returns the text.
    ''' </summary>
    Private Function GetMD5Open(ByVal strToOpen() As Byte) As String
        Dim descryss As New DESCryptoServiceProvider()
        Dim sec1 As New Security()
        descryss.IV = sec1.Kiv
        descryss.Key = sec1.Kkey
        Return sec1.StringDecrypt(strToOpen, descryss.CreateDecryptor)
    End Function
    ''' <summary>
    ''' Turns a dot-separated list of decimal numbers into bytes. Example: "12.200.7" gives {12,
    ''' 200, 7}. A value that is not a number or is outside 0 to 255 throws. The Catch then clears
    ''' Trial and returns the array filled so far.
    ''' </summary>
    Private Function StrToByteArray(ByVal str As String) As Byte()
        Dim strArray() As String = str.Split(".")
        Dim bar(strArray.Length - 1) As Byte
        Try
            For i As Integer = 0 To strArray.Length - 1
                bar(i) = strArray(i)
            Next
            Return bar
        Catch ex As Exception
            MessageBox.Show("شماره سریال نا معتبر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Trial = ""
            Return bar
        End Try
    End Function
    Private Sub GetTrial()
        Try
            Dim sArray As String() = My.Settings.Item("Trial").split("@")(0).Split("-")
            If sArray.Length = 3 Then
                sArray(0) = sArray(0).Substring(0, sArray(0).Length - 1)
                sArray(1) = sArray(1).Substring(0, sArray(1).Length - 1)
                sArray(2) = sArray(2).Substring(0, sArray(2).Length - 1)
                Dim tmp As String = GetMD5Open(StrToByteArray(sArray(1))) & "/" & GetMD5Open(StrToByteArray(sArray(2))) & "/" & GetMD5Open(StrToByteArray(sArray(0)))
                If CheckDate(tmp) = False Then
                    MessageBox.Show("شماره سریال نا معتبر است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Trial = ""
                Else
                    If tmp < GetDate(0) Then
                        MessageBox.Show("شماره سریال منسوخ شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        Trial = ""
                    Else
                        Trial = tmp
                    End If
                End If
            Else
                Trial = ""
            End If
        Catch ex As Exception
            Trial = ""
        End Try
    End Sub

    Private Sub SetTitle()
        Me.Text = ""
        ' The support-date label is written only when a date is known.
        If Trial <> "" Then
            lbl_Trial.Text = "تاریخ تمدید پشتیبانی : " & Trial
        End If
        LblVer.Text = "5/" & GetVersionApplication(Me)
    End Sub

    Private Sub TxtUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUser.KeyPress
        ' These characters are blocked while typing, and BtnOk_Click strips them again from pasted
        ' text. The single quote matters because names and passwords go into a quoted DataTable
        ' filter.
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub

    Private Sub TxtPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPass.KeyPress
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub


    Private Sub PicBoxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBoxClose.Click
        Application.Exit()
    End Sub

    Private Sub PicBoxClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBoxClose.MouseEnter
        PicBoxClose.BackColor = Color.FromArgb(208, 211, 212)
    End Sub

    Private Sub PicBoxClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBoxClose.MouseLeave
        PicBoxClose.BackColor = Color.FromArgb(236, 240, 241)
    End Sub

    Private Sub TxtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAddress.KeyPress
    End Sub

    Private Sub CmbAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbAccount.KeyPress
        ' A single character never equals the two-character string "13", so every key press is
        ' marked as handled and typed text does not reach the combo. Enter still reaches KeyDown
        ' and moves the focus.
        If e.KeyChar <> "13" Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbPeriod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbPeriod.KeyPress
        If e.KeyChar <> "13" Then
            e.Handled = True
        End If
    End Sub

    Private Sub LoginForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the close picture in the top-right corner whenever the window is resized.
        PicBoxClose.Left = Me.ClientSize.Width - PicBoxClose.Width
        Me.Refresh()
    End Sub

    Private Sub LblDotNet_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDotNet.MouseEnter
        NewMouseEnter(LblDotNet)
    End Sub

    Private Sub LblDotNet_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDotNet.MouseLeave
        NewMouseLeave(LblDotNet)
    End Sub
    Private Sub NewMouseEnter(ByVal Lblname As Label)
        Lblname.ForeColor = Color.CornflowerBlue
    End Sub
    Private Sub NewMouseLeave(ByVal Lblname As Label)
        Lblname.ForeColor = Color.FromArgb(66, 73, 73)
    End Sub
    Private Sub LblCrystal_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCrystal.MouseEnter
        NewMouseEnter(LblCrystal)
    End Sub

    Private Sub LblCrystal_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCrystal.MouseLeave
        NewMouseLeave(LblCrystal)
    End Sub
    Private Sub OpenBrowser(ByVal address As String)
        Dim p As New Process()

        ' Opens the given address in Internet Explorer from its fixed install path.
        Dim startInfo As New ProcessStartInfo("C:\Program Files\Internet Explorer\IEXPLORE.EXE", address)
        p.StartInfo = startInfo
        p.Start()
    End Sub
    Private Sub LblDotNet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDotNet.Click
        OpenBrowser("http://www.vendor.example/wp-content/uploads/.Net4.5/dotNetFx45_Full_setup.rar")
    End Sub
    Private Sub LblCrystal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCrystal.Click
        OpenBrowser("http://www.vendor.example/wp-content/uploads/.Net4.5/SAPCrystalReportsRuntime13.0.23x86.rar")
    End Sub

    Private Sub LoginForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BtnConnect.Focus()
        If String.IsNullOrEmpty(TxtAddress.Text) Then TxtAddress.Focus()

    End Sub
    Private Sub Check_sql_Service()
        Try
            ' Looks for the default SQL Server instance on this machine by its display name and
            ' starts it if it is not running. Errors are ignored, for example when the user has no
            ' right to start services.
            Dim services = ServiceController.GetServices(My.Computer.Name)
            Dim q = From R In services
                    Where R.DisplayName = "SQL Server (MSSQLSERVER)"

            If q.Count > 0 Then
                If q.ElementAtOrDefault(0).Status <> ServiceControllerStatus.Running Then
                    q.ElementAtOrDefault(0).Start()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Check_CYVOVOAutomaticUpdate_Service()
        Try
            ' Ends only the first process found with this name.
            Dim process = System.Diagnostics.Process.GetProcesses()
            Dim q = From R In process
                    Where R.ProcessName = "CYVOVOAutomaticUpdate"
            If q.Count > 0 Then
                q.ElementAtOrDefault(0).Kill()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbPeriod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPeriod.SelectedIndexChanged
        Try
            ' Keeps Id_Period in step with the chosen period. Errors during binding are ignored.
            Id_Period = CmbPeriod.SelectedValue
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Decides whether the selected period is closed for changes, using its DB_Info. If
    ''' EndDateAllowAdd decrypts to a date, the period is closed once today is after that date.
    ''' Otherwise the decrypted AllowAdd converted to Boolean is used, so "1" means closed. No row
    ''' or any error leaves the period open.
    ''' </summary>
    Private Sub CheckIfPeriodIsClosed()
        Try
            Dim Cnn As String = "Data Source= " & Trim(TxtAddress.Text) & ";Initial Catalog=Manage_Cyvovo;MultipleActiveResultSets=true;User ID=Z4_User;Password=" & strPassInZ4 & ";Connection Timeout=0"
            Dim descryss As New DESCryptoServiceProvider
            Dim sec1 As New Security
            descryss.IV = sec1.Kiv
            descryss.Key = sec1.Kkey
            Dim ds As New DataTable
            ' The adapter receives a connection string, so it opens and closes its own connection.
            Using dta As New SqlDataAdapter("Select AllowAdd,EndDateAllowAdd  from [" & CmbPeriod.SelectedValue & "].dbo.Db_Info", Cnn)
                dta.Fill(ds)
            End Using
            If ds.Rows.Count = 0 Then
                ClosedPeriod = False
                Exit Sub
            End If
            Dim EndDateAllowAdd As String = ""
            If ds.Rows(0).Item("EndDateAllowAdd") Is DBNull.Value Then
                EndDateAllowAdd = ""
            Else
                EndDateAllowAdd = sec1.StringDecrypt(ds.Rows(0).Item("EndDateAllowAdd"), descryss.CreateDecryptor).ToString()
            End If
            If EndDateAllowAdd <> "" And Len(EndDateAllowAdd) > 1 Then
                ClosedPeriod = If(EndDateAllowAdd >= GetDate(0), False, True)
            Else
                ClosedPeriod = sec1.StringDecrypt(ds.Rows(0).Item("AllowAdd"), descryss.CreateDecryptor)
            End If
        Catch ex As Exception
            ClosedPeriod = False
        End Try
    End Sub
End Class
