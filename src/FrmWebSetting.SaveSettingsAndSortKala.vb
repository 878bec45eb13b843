Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of rows in Define_ProfileCompany (0 when there is no company profile or the query fails).
    ''' </summary>
    Private Function ExistsRowInCompanyProfile() As Integer
        ' Load calls this before and after the company profile dialog. The Using blocks close the
        ' connection even on the early Return, and the shared ConectionBank is not touched.
        Try
            Using Cn As New SqlConnection(DataSource)
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM Define_ProfileCompany", Cn)
                    Cn.Open()
                    ' COUNT(*) always yields one Int32 row, so CInt only unboxes it. An empty
                    ' Define_ProfileCompany gives 0, which makes Load open FrmCompanyProfile.
                    Return CInt(cmd.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            ' A failed query is logged and then reported as 0 rows, so Load treats a database
            ' error like a missing profile and closes the form if it still fails after the dialog.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmWebSetting", "ExistsRowInCompanyProfile")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The product orders offered in the app; the value is Db_info.KalaSort (null reads as 7).
    ''' </summary>
    Private Sub FillComboSortKala()
        ' Id is typed Integer, so ComboSortKala.SelectedValue is a boxed Integer that BtnSave
        ' writes to KalaSort unchanged.
        Try
            Dim dt As New DataTable
            dt.Columns.Add("Id", GetType(Integer))
            dt.Columns.Add("Nam", GetType(String))
            dt.Rows.Add(New Object() {0, "کد کالا"})
            dt.Rows.Add(New Object() {1, "کد دستی"})
            dt.Rows.Add(New Object() {2, "نام کالا"})
            dt.Rows.Add(New Object() {3, "قیمت صعودی"})
            dt.Rows.Add(New Object() {4, "قیمت نزولی"})
            dt.Rows.Add(New Object() {5, "موجودی"})
            dt.Rows.Add(New Object() {6, "پرفروش ترین"})
            dt.Rows.Add(New Object() {7, "جدیدترین"})
            ' ValueMember and DisplayMember are set before DataSource, so the list is bound with
            ' these members from the start.
            ComboSortKala.ValueMember = "Id"
            ComboSortKala.DisplayMember = "Nam"
            ComboSortKala.DataSource = dt
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmWebSetting", "FillComboSortKala")
        End Try
    End Sub

    ''' <summary>
    ''' St True: the home-structure editor is read-only (add, edit, delete and order buttons on);
    ''' False: a row is being added or edited (save and cancel on).
    ''' </summary>
    Private Sub disable(ByVal St As Boolean)
        ' Load ends with disable(True). The editing controls take the opposite of the browsing
        ' buttons, so exactly one of the two groups is usable at a time.
        CmbRowType.Enabled = Not St
        ChkActive.Enabled = Not St
        CmbContentType.Enabled = Not St
        TxtContentName.Enabled = Not St
        BtnSave1.Enabled = Not St
        BtnCancel1.Enabled = Not St
        BtnAdd1.Enabled = St
        btnEdit1.Enabled = St
        BtnDel1.Enabled = St
        BtnUp1.Enabled = St
        BtnDown1.Enabled = St
        Btndefault1.Enabled = St
        ' The grid is locked while a row is being added or edited, so the selected row cannot
        ' change until save or cancel re-enables it.
        DGV1.Enabled = St
    End Sub

    ''' <summary>
    ''' The content id (category or banner place) is asked only for the kinds that have one: 2 special
    ''' category and 8 banner (see GetnameContent).
    ''' </summary>
    Private Sub CmbContentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbContentType.SelectedIndexChanged
        ' ContentType_Selected is kept in the form so that TxtContentName_KeyPress can choose its
        ' lookup query from it later.
        ContentType_Selected = GetIdOfContentType(CmbContentType.Text)
        ' The combo must also be visible. For example, a visible combo with type 3 gives False and
        ' hides the boxes, while type 8 gives True.
        Dim NeedId As Boolean = CmbContentType.Visible And (ContentType_Selected = 2 Or ContentType_Selected = 8)
        LblContentId.Visible = NeedId
        TxtContentName.Visible = NeedId
        TxtContentId.Visible = NeedId
        ' Clearing the boxes keeps an id picked for an earlier type from staying behind once the
        ' boxes are hidden.
        If Not NeedId Then
            TxtContentId.Text = ""
            TxtContentName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the settings GetInfo reads back into Db_info, encrypting the columns GetInfo decrypts.
    ''' ZoId (the company id) and the company name are not edited here.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Each column that GetInfo decrypts goes through Enc here. The remaining columns are
        ' written as plain values.
        Try
            ' The DES key and IV come from Security, so they must match the pair GetInfo uses to
            ' decrypt, or the stored text cannot be read back.
            Dim des As New DESCryptoServiceProvider
            Dim sec As New Security
            des.IV = sec.Kiv
            des.Key = sec.Kkey
            ' Enc turns Nothing into an empty string before encrypting, and it asks for a fresh
            ' encryptor on each call.
            Dim Enc = Function(Value As String) sec.StringEncrypt(If(Value, ""), des.CreateEncryptor())
            ' Num strips thousands separators first. For example, "1,250" becomes 1250, while an
            ' empty box or "abc" becomes 0 instead of failing the save.
            Dim Num = Function(Value As String) As Object
                          If String.IsNullOrEmpty(Value) OrElse Not IsNumeric(Value.Replace(",", "")) Then Return 0
                          Return CDbl(Value.Replace(",", ""))
                      End Function
            ' IdOrNull turns an empty or non-numeric id box into DBNull, so the column is cleared
            ' rather than set to 0. For example, "42" is written as 42 and "" as NULL.
            Dim IdOrNull = Function(Value As String) As Object
                               If String.IsNullOrEmpty(Value) OrElse Not IsNumeric(Value) Then Return DBNull.Value
                               Return CLng(Value)
                           End Function

            ' The shared connection is opened only if it is not already open. Both the success
            ' path and the Catch block close it again.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The UPDATE has no WHERE clause, so every row of Db_info receives these values.
            Using cmd As New SqlCommand("UPDATE Db_info SET ZoIP=@ZoIP,ZoPort=@ZoPort,ZoOnlyMojodyMosbat=@ZoOnlyMojodyMosbat,ZoOnlyHaveCost=@ZoOnlyHaveCost,ZoShowMojody=@ZoShowMojody,ZoShowCost=@ZoShowCost," &
                                        "ForcedUpdate=@ForcedUpdate,NotificationTime=@NotificationTime,Baner1=@Baner1,ZoKalaCluster=@ZoKalaCluster,ProfitMariginKala=@ProfitMariginKala,BestSellKala=@BestSellKala,ProposedKala=@ProposedKala," &
                                        "Baner2=@Baner2,NewKala=@NewKala,PopularKala=@PopularKala,ShowProfit=@ShowProfit,EnableJozSell=@EnableJozSell,MoneyType=@MoneyType,ThemeId=@ThemeId,StOnlinePay=@StOnlinePay,StHybridPay=@StHybridPay," &
                                        "StLendPay=@StLendPay,StCheckPay=@StCheckPay,PercentageOnline=@PercentageOnline,PercentageHybrid=@PercentageHybrid,DayLend=@DayLend,DayCheck=@DayCheck,ZarinPalId=@ZarinPalId,ZoIdBank=@ZoIdBank," &
                                        "ZoIdDistribute=@ZoIdDistribute,AllowEditPoint=@AllowEditPoint,AllowEditInfo=@AllowEditInfo,GuestId=@GuestId,DefaultGroupId=@DefaultGroupId,Rules=@Rules,AutoLogin=@AutoLogin,StCashPay=@StCashPay," &
                                        "StAutoGift=@StAutoGift,StCheckPic=@StCheckPic,SMSUser=@SMSUser,SMSPass=@SMSPass,SMSNumber=@SMSNumber,SMSNumber1=@SMSNumber1,LoginType=@LoginType,Online=@Online,VideoLink=@VideoLink," &
                                        "UpdateLink=@UpdateLink,TelegramLink=@TelegramLink,WebSiteLink=@WebSiteLink,DiscountLevel=@DiscountLevel,InstagramLink=@InstagramLink,KalaSort=@KalaSort,SMSSaveFactor=@SMSSaveFactor," &
                                        "VahedKala1=@VahedKala1,VahedKala2=@VahedKala2,ActiveSplash=@ActiveSplash,tellwhatsapp=@tellwhatsapp,QUICKAddType=@QUICKAddType,DiffJozCount=@DiffJozCount,ShowOnlineCount=@ShowOnlineCount," &
                                        "SupportedLanguages=@SupportedLanguages,ControlCount=@ControlCount,kalaCountPerPage=@kalaCountPerPage,checkCustomerCredit=@checkCustomerCredit,RelationCustomerWithAnbar=@RelationCustomerWithAnbar," &
                                        "SelectGroupInregistration=@SelectGroupInregistration,QuickFactorSubmit=@QuickFactorSubmit,ShowTextCost=@ShowTextCost,AllowedDeactiveDays=@AllowedDeactiveDays,ForceUpdateVersion=@ForceUpdateVersion", ConectionBank)
                ' These four flags are stored as encrypted "1"/"0" text, while the other check
                ' boxes below go in as plain Boolean values.
                cmd.Parameters.AddWithValue("@ZoIP", Enc(txtIP.Text.Trim))
                cmd.Parameters.AddWithValue("@ZoPort", Enc(txtPort.Text.Trim))
                cmd.Parameters.AddWithValue("@ZoOnlyMojodyMosbat", Enc(If(chkMojodyMosbat.Checked, "1", "0")))
                cmd.Parameters.AddWithValue("@ZoOnlyHaveCost", Enc(If(chkHaveCost.Checked, "1", "0")))
                cmd.Parameters.AddWithValue("@ZoShowMojody", Enc(If(ChkShowMojody.Checked, "1", "0")))
                cmd.Parameters.AddWithValue("@ZoShowCost", Enc(If(ChkShowCost.Checked, "1", "0")))
                cmd.Parameters.AddWithValue("@ForcedUpdate", ChkForcedUpdate.Checked)
                cmd.Parameters.AddWithValue("@NotificationTime", TimeValue.Value)
                cmd.Parameters.AddWithValue("@Baner1", ChkBaner1.Checked)
                cmd.Parameters.AddWithValue("@ZoKalaCluster", ChkCluster.Checked)
                cmd.Parameters.AddWithValue("@ProfitMariginKala", ChkProfitMariginKala.Checked)
                cmd.Parameters.AddWithValue("@BestSellKala", ChkBestSellKala.Checked)
                cmd.Parameters.AddWithValue("@ProposedKala", ChkProposedKala.Checked)
                cmd.Parameters.AddWithValue("@Baner2", ChkBaner2.Checked)
                cmd.Parameters.AddWithValue("@NewKala", ChkNewKala.Checked)
                cmd.Parameters.AddWithValue("@PopularKala", ChkPopularKala.Checked)
                cmd.Parameters.AddWithValue("@ShowProfit", ChkShowCustomerCost.Checked)
                cmd.Parameters.AddWithValue("@EnableJozSell", ChkEnableJozSell.Checked)
                ' MoneyType stores the combo's visible text, not an index or an id.
                cmd.Parameters.AddWithValue("@MoneyType", CmbMoneyType.Text)
                ' Num makes an empty theme box store 0.
                cmd.Parameters.AddWithValue("@ThemeId", Num(TxtIdSelectTheme.Text))
                cmd.Parameters.AddWithValue("@StOnlinePay", ChkInternetPay.Checked)
                cmd.Parameters.AddWithValue("@StHybridPay", ChkHybrid.Checked)
                cmd.Parameters.AddWithValue("@StLendPay", ChkLend.Checked)
                cmd.Parameters.AddWithValue("@StCheckPay", ChkCheck.Checked)
                cmd.Parameters.AddWithValue("@PercentageOnline", Num(TxtOnlinePay.Text))
                cmd.Parameters.AddWithValue("@PercentageHybrid", Num(TxtHybridPay.Text))
                cmd.Parameters.AddWithValue("@DayLend", Num(TxtLendDay.Text))
                cmd.Parameters.AddWithValue("@DayCheck", Num(TxtDayChk.Text))
                ' ZarinPalId is stored as typed, without encryption.
                cmd.Parameters.AddWithValue("@ZarinPalId", TxtZarinPalId.Text.Trim)
                cmd.Parameters.AddWithValue("@ZoIdBank", IdOrNull(TxtIdBank.Text.Trim))
                cmd.Parameters.AddWithValue("@ZoIdDistribute", IdOrNull(TxtIdDistribute.Text.Trim))
                cmd.Parameters.AddWithValue("@AllowEditPoint", ChkEditPoint.Checked)
                cmd.Parameters.AddWithValue("@AllowEditInfo", ChkEditInfo.Checked)
                cmd.Parameters.AddWithValue("@GuestId", IdOrNull(TxtIdPeople.Text.Trim))
                cmd.Parameters.AddWithValue("@DefaultGroupId", IdOrNull(TxtIdGroup.Text.Trim))
                cmd.Parameters.AddWithValue("@Rules", TxtRules.Text)
                ' AutoLogin is encrypted as the text "True"/"False", unlike the "1"/"0" flags
                ' above, so the reader must compare against that text.
                cmd.Parameters.AddWithValue("@AutoLogin", Enc(If(ChkAutoLogin.Checked, "True", "False")))
                cmd.Parameters.AddWithValue("@StCashPay", ChkCash.Checked)
                cmd.Parameters.AddWithValue("@StAutoGift", ChkAutoGift.Checked)
                cmd.Parameters.AddWithValue("@StCheckPic", ChkCheckPic.Checked)
                cmd.Parameters.AddWithValue("@SMSUser", Enc(TxtSMSUser.Text.Trim))
                ' The password is not trimmed, so leading or trailing spaces stay part of it.
                cmd.Parameters.AddWithValue("@SMSPass", Enc(TxtSMSPass.Text))
                cmd.Parameters.AddWithValue("@SMSNumber", Enc(TxtSMSNumber1.Text.Trim))
                cmd.Parameters.AddWithValue("@SMSNumber1", Enc(TxtSMSNumber2.Text.Trim))
                ' GetInfo reads "1" as login by user; anything else is login by SMS.
                cmd.Parameters.AddWithValue("@LoginType", Enc(If(RdologinByUser.Checked, "1", "2")))
                cmd.Parameters.AddWithValue("@Online", RdoOnline.Checked)
                cmd.Parameters.AddWithValue("@VideoLink", TxtVideoLink.Text.Trim)
                cmd.Parameters.AddWithValue("@UpdateLink", TxtUpdateLink.Text.Trim)
                cmd.Parameters.AddWithValue("@TelegramLink", TxtTelegramLink.Text.Trim)
                cmd.Parameters.AddWithValue("@WebSiteLink", TxtWebSiteLink.Text.Trim)
                ' The level is the zero-based index of the combo item. For example, the third item
                ' stores 2. When the type is unchecked or nothing is chosen, NULL is stored. CObj
                ' gives both branches the common type Object.
                cmd.Parameters.AddWithValue("@DiscountLevel", If(ChkDiscountType.Checked And CmbDiscountLevel.SelectedIndex >= 0, CObj(CmbDiscountLevel.SelectedIndex), DBNull.Value))
                cmd.Parameters.AddWithValue("@InstagramLink", TxtinsagramLink.Text.Trim)
                ' When nothing is selected, the sort falls back to 7, the last entry
                ' FillComboSortKala adds.
                cmd.Parameters.AddWithValue("@KalaSort", If(ComboSortKala.SelectedValue Is Nothing, CObj(7), ComboSortKala.SelectedValue))
                cmd.Parameters.AddWithValue("@SMSSaveFactor", ChkSMSInSavaFactor.Checked)
                ' A checked ChkVahedN means the unit has no name of its own (GetInfo checks it for an empty name).
                cmd.Parameters.AddWithValue("@VahedKala1", If(ChkVahed1.Checked, "", TxtVahed1.Text.Trim))
                cmd.Parameters.AddWithValue("@VahedKala2", If(ChkVahed2.Checked, "", TxtVahed2.Text.Trim))
                cmd.Parameters.AddWithValue("@ActiveSplash", ChkActiveSplash.Checked)
                cmd.Parameters.AddWithValue("@tellwhatsapp", TxtTellWhatsapp.Text.Trim)
                ' RdoKolBase checked stores 0, and any other choice stores 1.
                cmd.Parameters.AddWithValue("@QUICKAddType", If(RdoKolBase.Checked, 0, 1))
                cmd.Parameters.AddWithValue("@DiffJozCount", ChkShowDiffJozCount.Checked)
                cmd.Parameters.AddWithValue("@ShowOnlineCount", ChkShowOnlineCount.Checked)
                ' The text of the language checker is stored as it is. A Nothing text becomes an
                ' empty string so the parameter is never null.
                cmd.Parameters.AddWithValue("@SupportedLanguages", If(ChkComLanguage.Text, ""))
                cmd.Parameters.AddWithValue("@ControlCount", ChkControlCount.Checked)
                ' Num makes an empty or non-numeric page size store 0.
                cmd.Parameters.AddWithValue("@kalaCountPerPage", Num(TxtkalaCountPerPage.Text))
                cmd.Parameters.AddWithValue("@checkCustomerCredit", ChkcheckCustomerCredit.Checked)
                cmd.Parameters.AddWithValue("@RelationCustomerWithAnbar", ChkRelationCustomerWithAnbar.Checked)
                cmd.Parameters.AddWithValue("@SelectGroupInregistration", ChkSelectGroupInregistration.Checked)
                cmd.Parameters.AddWithValue("@QuickFactorSubmit", ChkQuickFactorSubmit.Checked)
                ' GetInfo takes a null ShowTextCost / AllowedDeactiveDays as "off".
                cmd.Parameters.AddWithValue("@ShowTextCost", If(ChkShowTextCost.Checked, CObj(TxtShowTextCost.Text), DBNull.Value))
                ' No CObj is needed here because Num already returns Object.
                cmd.Parameters.AddWithValue("@AllowedDeactiveDays", If(ChkAllowedDeactiveDays.Checked, Num(TxtAllowedDeactiveDays.Text), DBNull.Value))
                cmd.Parameters.AddWithValue("@ForceUpdateVersion", TxtForceUpdateVersion.Text.Trim)
                ' The whole save is this one statement, so no transaction is needed for the
                ' settings to be written together.
                cmd.ExecuteNonQuery()
            End Using
            ' The connection is closed before the message box, so it is not held open while the
            ' user reads the message.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            MessageBox.Show("تنظیمات با موفقیت ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form closes only after a successful save. On an error it stays open with the
            ' user's entries intact.
            Me.Close()
        Catch ex As Exception
            ' Closing here keeps a failed save from leaving the shared connection open for the
            ' next caller.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmWebSetting", "BtnSave_Click")
        End Try
    End Sub

End Class
