' Loads one settings row from the Db_info table into this form's controls, and turns a hex color
' string into a Color. GetInfo opens the shared connection ConectionBank, reads the row into a
' DataTable and closes the connection before touching any control. It then decrypts the byte-array
' columns with one DES provider keyed from Security. Every value is copied into the check boxes,
' text boxes, radio buttons and combo boxes, with a default for NULL or empty values. Failures go
' to GetError. ConvertToRbg stands alone and shares no state with GetInfo.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports System.Net.Sockets
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports Ionic.Zip
Imports Bytescout.BarCode
Imports System.ServiceProcess

Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every setting control from the first Db_info row. Some controls are set from earlier
    ''' ones, so lblId must come before lblIdCompany and ChkActiveSplash before BtnSplash. The IP
    ''' fallback runs last. Any exception in the outer body ends the load at that point, and the
    ''' controls after it keep their previous contents.
    ''' </summary>
    Private Sub GetInfo()
        Try
            ' Closing first and then opening means the query always runs on a freshly opened
            ' connection, whatever state an earlier caller left it in.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim Dt = New DataTable
            Using cmd = New SqlCommand("SELECT ZoId,ZoIP,ZoPort,iSnull((SELECT TOP 1 CompanyName FROM Define_Company WHERE IdUser=@IdUser),'') as CompanyName,ZoOnlyMojodyMosbat,ZoOnlyHaveCost,ZoShowMojody,ZoShowCost,ForcedUpdate,NotificationTime," & " Baner1,ZoKalaCluster,ProfitMariginKala,BestSellKala,ProposedKala,Baner2,NewKala,PopularKala,ShowProfit,EnableJozSell,isnull(MoneyType,'') As MoneyType,Isnull(ThemeId,0) As ThemeId,StOnlinePay,StHybridPay,StLendPay,StCheckPay," & "PercentageOnline,PercentageHybrid,DayLend,DayCheck,ZarinPalId,ZoIdBank,ZoIdDistribute,BankName=(select n_bank from Define_Bank where id=ZoIdBank),DistributeName=(select Nam from Define_reciver where id=ZoIdDistribute),AllowEditPoint,AllowEditInfo,GuestId,Isnull((select nam from define_people where id=GuestId),''),DefaultGroupId,Isnull((SELECT  nam FROM Define_Group_P where id=DefaultGroupId),''),Rules,AutoLogin,StCashPay,isnull(StAutoGift,0) As StAutoGift,isnull(StCheckPic,0) As StCheckPic,SMSUser,SMSPass,SMSNumber,SMSNumber1,LoginType,Online,VideoLink,UpdateLink,TelegramLink,WebSiteLink,DiscountLevel,InstagramLink,isnull(KalaSort,7) As KalaSort,isnull(SMSSaveFactor,0) As SMSSaveFactor,isnull(VahedKala1,'') As VahedKala1,Isnull(VahedKala2,'') As VahedKala2,ActiveSplash,tellwhatsapp,isnull(QUICKAddType,0) As QUICKAddType,DiffJozCount,ShowOnlineCount,SupportedLanguages,isnull(ControlCount,0) As ControlCount,kalaCountPerPage,checkCustomerCredit,RelationCustomerWithAnbar,SelectGroupInregistration,QuickFactorSubmit,ShowTextCost,AllowedDeactiveDays,ForceUpdateVersion,ZoColor FROM Db_info", ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", Id_User)
                ' A CommandTimeout of 0 lets the command wait with no time limit.
                cmd.CommandTimeout = 0
                ' Only Rows(0) is used. If Db_info is empty, Rows(0) throws and control goes to
                ' the outer Catch before any control is filled.
                Dt.Load(cmd.ExecuteReader)
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()

            ' One provider serves every encrypted column. Each StringDecrypt call below gets its
            ' own decryptor from CreateDecryptor, built from the Kiv and Kkey of this Security
            ' instance.
            Dim tripleDESCryptoServiceProvider = New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim sec = New Security()
            tripleDESCryptoServiceProvider.IV = sec.Kiv
            tripleDESCryptoServiceProvider.Key = sec.Kkey

            Me.txtCompanyName.Text = Dt.Rows(0)(3)
            Str_CompanyNam = txtCompanyName.Text
            If Not Dt.Rows(0)(1) Is DBNull.Value Then txtIP.Text = sec.StringDecrypt(DirectCast(Dt.Rows(0)(1), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())
            If Not Dt.Rows(0)(2) Is DBNull.Value Then txtPort.Text = sec.StringDecrypt(DirectCast(Dt.Rows(0)(2), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())
            ' The decrypted id is shown as is, and empty decrypted text becomes "0". For example,
            ' decrypted "15" gives "15" and "" gives "0". The same bytes are decrypted up to three
            ' times here.
            If Not Dt.Rows(0)(0) Is DBNull.Value Then lblId.Text = If(sec.StringDecrypt(DirectCast(Dt.Rows(0)(0), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()) IsNot DBNull.Value, If(String.IsNullOrEmpty(sec.StringDecrypt(DirectCast(Dt.Rows(0)(0), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), "0", sec.StringDecrypt(DirectCast(Dt.Rows(0)(0), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), "0")
            ' For flags 4 to 7, empty decrypted text means unchecked. Otherwise CBool converts the
            ' text, so "True" or a nonzero number such as "1" checks the box, and "False" or "0"
            ' clears it.
            If Not Dt.Rows(0)(4) Is DBNull.Value Then chkMojodyMosbat.Checked = CBool(If(sec.StringDecrypt(DirectCast(Dt.Rows(0)(4), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()) IsNot DBNull.Value, If(String.IsNullOrEmpty(sec.StringDecrypt(DirectCast(Dt.Rows(0)(4), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False, sec.StringDecrypt(DirectCast(Dt.Rows(0)(4), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False))
            If Not Dt.Rows(0)(5) Is DBNull.Value Then chkHaveCost.Checked = CBool(If(sec.StringDecrypt(DirectCast(Dt.Rows(0)(5), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()) IsNot DBNull.Value, If(String.IsNullOrEmpty(sec.StringDecrypt(DirectCast(Dt.Rows(0)(5), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False, sec.StringDecrypt(DirectCast(Dt.Rows(0)(5), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False))
            If Not Dt.Rows(0)(6) Is DBNull.Value Then ChkShowMojody.Checked = CBool(If(sec.StringDecrypt(DirectCast(Dt.Rows(0)(6), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()) IsNot DBNull.Value, If(String.IsNullOrEmpty(sec.StringDecrypt(DirectCast(Dt.Rows(0)(6), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False, sec.StringDecrypt(DirectCast(Dt.Rows(0)(6), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False))
            If Not Dt.Rows(0)(7) Is DBNull.Value Then ChkShowCost.Checked = CBool(If(sec.StringDecrypt(DirectCast(Dt.Rows(0)(7), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()) IsNot DBNull.Value, If(String.IsNullOrEmpty(sec.StringDecrypt(DirectCast(Dt.Rows(0)(7), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False, sec.StringDecrypt(DirectCast(Dt.Rows(0)(7), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())), False))
            ' ForcedUpdate and NotificationTime are not encrypted and are converted straight from
            ' the column value.
            If Not Dt.Rows(0)(8) Is DBNull.Value Then ChkForcedUpdate.Checked = CBool(If(String.IsNullOrEmpty(Dt.Rows(0)(8)), False, Dt.Rows(0)(8)))
            ' Empty text becomes False, and CDec(False) gives 0. A value such as 30 is passed
            ' through as 30.
            If Not Dt.Rows(0)(9) Is DBNull.Value Then TimeValue.Value = CDec(If(String.IsNullOrEmpty(Dt.Rows(0)(9)), False, Dt.Rows(0)(9)))

            ' ControlCount is wrapped in ISNULL in the query and always has a value.
            ' kalaCountPerPage is not, so a NULL there throws and the outer Catch ends the load.
            ChkControlCount.Checked = Dt.Rows(0)("ControlCount")
            TxtkalaCountPerPage.Text = Dt.Rows(0)("kalaCountPerPage")
            lblIdCompany.Text = lblId.Text
            ' Columns 10 to 19 are flags: empty text gives False, and any other value is converted
            ' to Boolean as the property is assigned.
            ChkBaner1.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(10)), False, Dt.Rows(0)(10))
            ChkCluster.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(11)), False, Dt.Rows(0)(11))
            ChkProfitMariginKala.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(12)), False, Dt.Rows(0)(12))
            ChkBestSellKala.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(13)), False, Dt.Rows(0)(13))
            ChkProposedKala.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(14)), False, Dt.Rows(0)(14))
            ChkBaner2.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(15)), False, Dt.Rows(0)(15))
            ChkNewKala.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(16)), False, Dt.Rows(0)(16))
            ChkPopularKala.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(17)), False, Dt.Rows(0)(17))
            ChkShowCustomerCost.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(18)), False, Dt.Rows(0)(18))
            ChkEnableJozSell.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(19)), False, Dt.Rows(0)(19))
            ' MoneyType comes back as '' for NULL, which selects the fixed default currency label.
            CmbMoneyType.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(20)), "ریال", Dt.Rows(0)(20))
            TxtIdSelectTheme.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(21)), 0, Dt.Rows(0)(21))

            ' Ids 1 to 7 each get a fixed caption. Id 0, or any other id, leaves BtnThemeName's
            ' caption as it was.
            If TxtIdSelectTheme.Text = 1 Then
                BtnThemeName.Text = "تم قرمز"
            ElseIf TxtIdSelectTheme.Text = 2 Then
                BtnThemeName.Text = "تم آبی"
            ElseIf TxtIdSelectTheme.Text = 3 Then
                BtnThemeName.Text = "تم بنفش"
            ElseIf TxtIdSelectTheme.Text = 4 Then
                BtnThemeName.Text = "تم طلایی"
            ElseIf TxtIdSelectTheme.Text = 5 Then
                BtnThemeName.Text = "تم سبز"
            ElseIf TxtIdSelectTheme.Text = 6 Then
                BtnThemeName.Text = "تم خاکستری"
            ElseIf TxtIdSelectTheme.Text = 7 Then
                BtnThemeName.Text = "تم سرمه ای"
            End If

            ChkInternetPay.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(22)), False, Dt.Rows(0)(22))
            ChkHybrid.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(23)), False, Dt.Rows(0)(23))
            ChkLend.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(24)), False, Dt.Rows(0)(24))
            ChkCheck.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(25)), False, Dt.Rows(0)(25))

            ' Empty percentage, day and ZarinPal values show as 0. The bank, distributor, guest
            ' and group ids and names below show as empty text instead.
            TxtOnlinePay.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(26)), 0, Dt.Rows(0)(26))
            TxtHybridPay.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(27)), 0, Dt.Rows(0)(27))
            TxtLendDay.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(28)), 0, Dt.Rows(0)(28))
            TxtDayChk.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(29)), 0, Dt.Rows(0)(29))
            TxtZarinPalId.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(30)), 0, Dt.Rows(0)(30))
            TxtIdBank.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(31)), "", Dt.Rows(0)(31))
            TxtIdDistribute.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(32)), "", Dt.Rows(0)(32))
            TxtBankName.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(33)), "", Dt.Rows(0)(33))
            TxtDistributeName.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(34)), "", Dt.Rows(0)(34))
            ' The edit permissions use 0 for empty, which converts to unchecked.
            ChkEditPoint.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(35)), 0, Dt.Rows(0)(35))
            ChkEditInfo.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)(36)), 0, Dt.Rows(0)(36))
            TxtIdPeople.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(37)), "", Dt.Rows(0)(37))
            TxtPeopleName.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(38)), "", Dt.Rows(0)(38))
            TxtIdGroup.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(39)), "", Dt.Rows(0)(39))
            TxtGroupName.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(40)), "", Dt.Rows(0)(40))

            TxtRules.Text = If(String.IsNullOrEmpty(Dt.Rows(0)(41)), "", Dt.Rows(0)(41))
            ' AutoLogin is encrypted. NULL means unchecked, and otherwise the decrypted text is
            ' converted to Boolean as it is assigned.
            ChkAutoLogin.Checked = If(Dt.Rows(0)("AutoLogin") Is DBNull.Value, False, sec.StringDecrypt(DirectCast(Dt.Rows(0)("AutoLogin"), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()))
            ChkCash.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)("StCashPay")), 0, Dt.Rows(0)("StCashPay"))

            ' StAutoGift and StCheckPic are wrapped in ISNULL in the query, so they never arrive
            ' as NULL.
            ChkAutoGift.Checked = Dt.Rows(0)("StAutoGift")
            ChkCheckPic.Checked = Dt.Rows(0)("StCheckPic")

            ' These SMS columns are decrypted like the IP. Note the offset: SMSNumber fills
            ' TxtSMSNumber1 and SMSNumber1 fills TxtSMSNumber2.
            If Not Dt.Rows(0)("SMSUser") Is DBNull.Value Then TxtSMSUser.Text = sec.StringDecrypt(DirectCast(Dt.Rows(0)("SMSUser"), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())
            If Not Dt.Rows(0)("SMSPass") Is DBNull.Value Then TxtSMSPass.Text = sec.StringDecrypt(DirectCast(Dt.Rows(0)("SMSPass"), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())
            If Not Dt.Rows(0)("SMSNumber") Is DBNull.Value Then TxtSMSNumber1.Text = sec.StringDecrypt(DirectCast(Dt.Rows(0)("SMSNumber"), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())
            If Not Dt.Rows(0)("SMSNumber1") Is DBNull.Value Then TxtSMSNumber2.Text = sec.StringDecrypt(DirectCast(Dt.Rows(0)("SMSNumber1"), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor())
            If Not Dt.Rows(0)("LoginType") Is DBNull.Value Then
                ' Decrypted "1" selects login by user, and any other text selects login by SMS. A
                ' NULL column falls through to the Else branch, which picks login by user.
                RdologinByUser.Checked = sec.StringDecrypt(DirectCast(Dt.Rows(0)("LoginType"), Byte()), tripleDESCryptoServiceProvider.CreateDecryptor()) = "1"
                RdoLoginBySMS.Checked = Not RdologinByUser.Checked
            Else
                RdologinByUser.Checked = True
            End If
            If Not Dt.Rows(0)("Online") Is DBNull.Value Then
                ' A NULL Online column falls through to the Else branch, which selects offline.
                RdoOnline.Checked = Dt.Rows(0)("Online")
                RdoOfline.Checked = Not RdoOnline.Checked
            Else
                RdoOfline.Checked = True
            End If
            ' Each link is copied only when not NULL. A NULL leaves the text box holding whatever
            ' it showed before this call.
            If Not Dt.Rows(0)("VideoLink") Is DBNull.Value Then _
                TxtVideoLink.Text = CStr(Dt.Rows(0)("VideoLink"))
            If Not Dt.Rows(0)("UpdateLink") Is DBNull.Value Then _
                TxtUpdateLink.Text = CStr(Dt.Rows(0)("UpdateLink"))
            If Not Dt.Rows(0)("TelegramLink") Is DBNull.Value Then _
                TxtTelegramLink.Text = CStr(Dt.Rows(0)("TelegramLink"))
            If Not Dt.Rows(0)("WebSiteLink") Is DBNull.Value Then _
                TxtWebSiteLink.Text = CStr(Dt.Rows(0)("WebSiteLink"))
            If Not Dt.Rows(0)("InstagramLink") Is DBNull.Value Then _
                TxtinsagramLink.Text = CStr(Dt.Rows(0)("InstagramLink"))
            ' A stored level ticks ChkDiscountType and is used directly as a list index, so level
            ' 2 selects the third item. NULL unticks the box and leaves the combo selection
            ' unchanged.
            If Not Dt.Rows(0)("DiscountLevel") Is DBNull.Value Then
                ChkDiscountType.Checked = True
                CmbDiscountLevel.SelectedIndex = Dt.Rows(0)("DiscountLevel")
            Else
                ChkDiscountType.Checked = False
            End If
            ' KalaSort defaults to 7 in the query when NULL, so some value is always assigned to
            ' SelectedValue.
            ComboSortKala.SelectedValue = Dt.Rows(0)("KalaSort")
            ChkSMSInSavaFactor.Checked = Dt.Rows(0)("SMSSaveFactor")
            TxtVahed1.Text = Dt.Rows(0)("VahedKala1")
            TxtVahed2.Text = Dt.Rows(0)("VahedKala2")
            ChkActiveSplash.Checked = If(String.IsNullOrEmpty(Dt.Rows(0)("ActiveSplash")), False, Dt.Rows(0)("ActiveSplash"))
            ' 0 selects RdoKolBase and any other value selects RdoJozBase. The query turns NULL
            ' into 0.
            If Dt.Rows(0)("QUICKAddType") = 0 Then
                RdoKolBase.Checked = True
            Else
                RdoJozBase.Checked = True
            End If

            ' DiffJozCount, ShowOnlineCount and the four flags at 155–158 have no ISNULL. A NULL
            ' in any of them throws into the outer Catch.
            ChkShowDiffJozCount.Checked = Dt.Rows(0)("DiffJozCount")
            ChkShowOnlineCount.Checked = Dt.Rows(0)("ShowOnlineCount")
            If Not Dt.Rows(0)("tellwhatsapp") Is DBNull.Value Then _
                TxtTellWhatsapp.Text = CStr(Dt.Rows(0)("tellwhatsapp"))

            If Not Dt.Rows(0)("SupportedLanguages") Is DBNull.Value Then _
                ChkComLanguage.Text = CStr(Dt.Rows(0)("SupportedLanguages"))

            ChkcheckCustomerCredit.Checked = Dt.Rows(0)("checkCustomerCredit")
            ChkRelationCustomerWithAnbar.Checked = Dt.Rows(0)("RelationCustomerWithAnbar")
            ChkSelectGroupInregistration.Checked = Dt.Rows(0)("SelectGroupInregistration")
            ChkQuickFactorSubmit.Checked = Dt.Rows(0)("QuickFactorSubmit")

            ' VahedKala1 and VahedKala2 come back as '' for NULL, so a missing unit leaves its
            ' text box empty and ticks its matching check box.
            If String.IsNullOrEmpty(TxtVahed1.Text) Then
                ChkVahed1.Checked = True
            Else
                ChkVahed1.Checked = False
            End If

            If String.IsNullOrEmpty(TxtVahed2.Text) Then
                ChkVahed2.Checked = True
            Else
                ChkVahed2.Checked = False
            End If
            ' A stored ShowTextCost ticks the box and shows its text box with the value. NULL
            ' unticks the box and hides the text box.
            If Not Dt.Rows(0)("ShowTextCost") Is DBNull.Value Then
                ChkShowTextCost.Checked = True
                TxtShowTextCost.Visible = True
                TxtShowTextCost.Text = Dt.Rows(0)("ShowTextCost")
            Else
                ChkShowTextCost.Checked = False
                TxtShowTextCost.Visible = False
            End If
            ' Same pattern for AllowedDeactiveDays: a stored value ticks the box and shows the
            ' text box, and NULL unticks and hides it.
            If Not Dt.Rows(0)("AllowedDeactiveDays") Is DBNull.Value Then
                ChkAllowedDeactiveDays.Checked = True
                TxtAllowedDeactiveDays.Visible = True
                TxtAllowedDeactiveDays.Text = Dt.Rows(0)("AllowedDeactiveDays")
            Else
                ChkAllowedDeactiveDays.Checked = False
                TxtAllowedDeactiveDays.Visible = False
            End If
            If Not Dt.Rows(0)("ForceUpdateVersion") Is DBNull.Value Then _
                TxtForceUpdateVersion.Text = CStr(Dt.Rows(0)("ForceUpdateVersion"))

            If ChkActiveSplash.Checked = True Then BtnSplash.Enabled = True Else BtnSplash.Enabled = False
            ' This inner Try keeps a failed IP lookup from undoing the fields already loaded. If
            ' GetMyIP throws, the error is shown and the other fields keep their loaded values.
            Try
                ' The lookup runs only when ZoIP was NULL or decrypted to empty text. A stored IP
                ' is never replaced.
                If txtIP.Text = "" Then
                    txtIP.Text = GetMyIP().ToString
                End If
            Catch ex As Exception
                GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "GetInfo")
            End Try
        Catch ex As Exception
            ' The error is shown here. Controls filled before the failure keep their new
            ' values.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' The module and method names are passed so the error report shows where the load
            ' failed.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "GetInfo")
        End Try
    End Sub

    ''' <summary>
    ''' Reads three two-digit hex pairs, ignoring any "#". The pairs go in order to the red, green
    ''' and blue arguments of the three-argument Color.FromArgb, which sets alpha to 255. For
    ''' example, "#FF8000" gives FF → 255, 80 → 128 and 00 → 0, so red is 255, green 128 and blue 0.
    ''' Characters after the sixth are ignored.
    ''' </summary>
    Public Function ConvertToRbg(ByVal HexColor As String) As System.Drawing.Color
        HexColor = Replace(HexColor, "#", "")
        ' A missing pair gives Val("&H"), which is 0. So a short string like "FF" gives red 255,
        ' green 0 and blue 0. The Val result is stored as text and converted back to a number when
        ' passed to FromArgb.
        Dim A As String = Val("&H" & Mid(HexColor, 1, 2))
        Dim R As String = Val("&H" & Mid(HexColor, 3, 2))
        Dim G As String = Val("&H" & Mid(HexColor, 5, 2))
        Return Color.FromArgb(A, R, G)
    End Function

End Class
