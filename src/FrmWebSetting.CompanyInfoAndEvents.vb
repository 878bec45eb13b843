Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Linq.Expressions

Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' پر کردن اطلاعات شرکت از دیتابیس ذخیره شده
    ''' </summary>
    Private Sub GetCompanyInfo()

        ' Reads the first company profile row, plus counts of accounting lists and visitors and
        ' the program start date, and leaves the decoded values in the shared fields.
        Try
            ' The DES provider takes its IV and key from Security. Each encrypted column below is
            ' read as bytes and handed to StringDecrypt together with a fresh decryptor from
            ' CreateDecryptor.
            Dim descryptoservice As New DESCryptoServiceProvider
            Dim security As New Security
            descryptoservice.IV = security.Kiv
            descryptoservice.Key = security.Kkey
            Dim dt As New DataTable
            ' Comparison operators bind left to right, so this reads as (State = Open) = False.
            ' The connection is therefore opened only when it is not already open, and every
            ' connection in this file uses the same pattern.
            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            ' TOP 1 takes only the first profile row, and an empty profile table leaves every
            ' shared field unchanged. List_Accounting is read from another database through its
            ' three-part name; the other tables come from the current database.
            Using cmd As New SqlCommand("select Top 1 CompanyName,Ostan,City,LockNumber,OwnerNamAndFamily,Mobile,Tell,Dairy,Foodstuffs,Cosmetics,Medicine,SpareParts,Washer,Building,Sanitary,HomeAppliances,CountListPeriod," &
                                        "(select count(id) as CountListAccounting  from [Manage_Cyvovo].[dbo].List_Accounting ) as CountListAccounting," &
                                        "(select count(id) from Define_Visitor) As CountVisitor," &
                                        "(select  TOP 1 startdate from settingprogram)as StartDate From Define_ProfileCompany", ConectionBank)
                dt.Load(cmd.ExecuteReader)
            End Using
            ' The connection is closed as soon as the rows are in the DataTable, before any
            ' decryption starts.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If dt.Rows.Count > 0 Then
                ' A NULL column becomes an empty string; otherwise its bytes are decrypted.
                CompanyNam = If(dt.Rows.Item(0)("CompanyName") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("CompanyName"), System.Byte()), descryptoservice.CreateDecryptor))
                Ostan = If(dt.Rows.Item(0)("Ostan") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("Ostan"), System.Byte()), descryptoservice.CreateDecryptor))
                City = If(dt.Rows.Item(0)("City") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("City"), System.Byte()), descryptoservice.CreateDecryptor))
                LockNumber = If(dt.Rows.Item(0)("LockNumber") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("LockNumber"), System.Byte()), descryptoservice.CreateDecryptor))
                OwnerNamAndFamily = If(dt.Rows.Item(0)("OwnerNamAndFamily") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("OwnerNamAndFamily"), System.Byte()), descryptoservice.CreateDecryptor))
                Mobile = If(dt.Rows.Item(0)("Mobile") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("Mobile"), System.Byte()), descryptoservice.CreateDecryptor))
                Tell = If(dt.Rows.Item(0)("Tell") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("Tell"), System.Byte()), descryptoservice.CreateDecryptor))
                CountListPeriod = If(dt.Rows.Item(0)("CountListPeriod") Is DBNull.Value, "", security.StringDecrypt(CType(dt.Rows.Item(0)("CountListPeriod"), System.Byte()), descryptoservice.CreateDecryptor))

                ' Each business-type flag column that decrypts to 1 adds its label followed by a
                ' comma. A NULL or any other value adds nothing.
                Activity = If(dt.Rows.Item(0)("Dairy") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Dairy"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "لبنیاتی,", "")) & If(dt.Rows.Item(0)("Foodstuffs") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Foodstuffs"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "غذایی,", "")) & If(dt.Rows.Item(0)("Cosmetics") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Cosmetics"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "آرایشی,", "")) & If(dt.Rows.Item(0)("Medicine") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Medicine"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "دارویی,", "")) & If(dt.Rows.Item(0)("SpareParts") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("SpareParts"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "لوازم یدکی,", "")) & If(dt.Rows.Item(0)("Washer") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Washer"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "شوینده,", "")) & If(dt.Rows.Item(0)("Building") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Building"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "ساختمان,", "")) & If(dt.Rows.Item(0)("Sanitary") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("Sanitary"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "بهداشتی,", "")) & If(dt.Rows.Item(0)("HomeAppliances") Is DBNull.Value, "", If(security.StringDecrypt(CType(dt.Rows.Item(0)("HomeAppliances"), System.Byte()), descryptoservice.CreateDecryptor) = 1, "لوازم خانگی,", ""))
                ' Drops the trailing comma. Example: two matching flags give "A,B," which becomes
                ' "A,B". When nothing matched, the string stays empty and is left alone.
                If Activity <> "" Then Activity = Activity.Remove(Activity.Length - 1, 1)

                ' Builds the list of enabled modules the same way, but from shared flags already
                ' in memory rather than from this query. Each flag equal to 1, ZOId above 0 or
                ' TTMSState being True adds one label.
                Modules = If(StateGetPayMobile = 1, "دریافت و پرداخت موبایلی,", "") & If(Double_State = 1, "حسابداری مالی,", "") & If(ExpState = 1, "تاریخ انقضاء,", "") & If(PartNumber = 1, "بچ نامبر,", "") & If(ZOId > 0, "سفارشگیری مشتریان,", "") & If(TTMSState, "صورت معاملات فصلی,", "")
                If Modules <> "" Then Modules = Modules.Remove(Modules.Length - 1, 1)

                ' These three values are stored as read and do not go through StringDecrypt.
                CountListAccounting = dt.Rows.Item(0)("CountListAccounting")
                CountVisitor = dt.Rows.Item(0)("CountVisitor")
                StartDate = dt.Rows.Item(0)("StartDate")
            End If

        Catch ex As Exception
            ' On failure the connection is closed, the error is logged and the form is closed.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmWebSetting", "GetCompanyInfo")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns an id for the current company and also stores it in the shared IdCompany. The result
    ''' of GetCyvovoOrderForDb picks the source: either IdCompany from CompanyInfo, or ZoId looked
    ''' up by this database's name.
    ''' </summary>
    Private Function GetCompanyId() As String
        Try
            Dim descryptoservice As New DESCryptoServiceProvider
            Dim security As New Security
            descryptoservice.IV = security.Kiv
            descryptoservice.Key = security.Kkey
            Dim dt As New DataTable

            If Not GetCyvovoOrderForDb() Then
                If ManageCyvovoConectionBank.State = ConnectionState.Open = False Then ManageCyvovoConectionBank.Open()
                Using cmd As New SqlCommand("SELECT TOP 1 IdCompany From CompanyInfo", ManageCyvovoConectionBank)
                    dt.Load(cmd.ExecuteReader)
                End Using
                If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then ManageCyvovoConectionBank.Close()
                If dt.Rows.Count > 0 Then
                    ' A NULL IdCompany gives -1. With no row at all, IdCompany keeps whatever
                    ' value it already had.
                    IdCompany = If(dt.Rows(0)("IdCompany") Is DBNull.Value, -1, security.StringDecrypt(CType(dt.Rows(0)("IdCompany"), System.Byte()), descryptoservice.CreateDecryptor))
                End If
            Else
                If ManageCyvovoConectionBank.State = ConnectionState.Open = False Then ManageCyvovoConectionBank.Open()
                Using cmd As New SqlCommand("SELECT TOP 1 [ZoId] From [CyvovoOrderDbList] Where [DBName] = @DBName", ManageCyvovoConectionBank)
                    ' The lookup key is the trimmed name of the database that ConectionBank points
                    ' at.
                    cmd.Parameters.AddWithValue("@DBName", ConectionBank.Database.Trim)
                    dt.Load(cmd.ExecuteReader)
                End Using
                If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then ManageCyvovoConectionBank.Close()
                If dt.Rows.Count > 0 Then
                    ' A NULL ZoId gives 0, while a database name with no matching row gives "-1".
                    IdCompany = If(dt.Rows(0)("ZoId") Is DBNull.Value, 0, security.StringDecrypt(CType(dt.Rows(0)("ZoId"), System.Byte()), descryptoservice.CreateDecryptor))
                Else
                    IdCompany = "-1"
                End If
            End If
            Return IdCompany
        Catch ex As Exception
            ' Any error closes the connection, logs the error and returns "0".
            If ManageCyvovoConectionBank.State <> ConnectionState.Closed Then ManageCyvovoConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmInfoCompany", "GetCompanyId")
            IdCompany = "0"
            Return IdCompany
        End Try
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub FrmWebSetting_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        getKey(e)
    End Sub
    ''' <summary>
    ''' Shared shortcuts: Escape closes the form, F2 runs the save handler and F7 runs the cancel
    ''' handler, which closes the form. Both handlers receive Nothing for sender and args, so they
    ''' must not rely on them.
    ''' </summary>
    Private Sub getKey(e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            BtnSave_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F7 Then
            btnCancel_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' This and the KeyDown handlers below give each of these controls the same shortcuts through
    ''' getKey.
    ''' </summary>
    Private Sub btnCancel_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles btnCancel.KeyDown
        getKey(e)
    End Sub
    Private Sub btnSave_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyDown
        getKey(e)
    End Sub
    Private Sub txtIP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIP.KeyDown
        getKey(e)
    End Sub
    Private Sub txtPort_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPort.KeyDown
        getKey(e)
    End Sub
    Private Sub txtCompanyName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCompanyName.KeyDown
        getKey(e)
    End Sub
    Private Sub chkMojodyMosbat_KeyDown(sender As Object, e As KeyEventArgs) Handles chkMojodyMosbat.KeyDown
        getKey(e)
    End Sub
    Private Sub chkHaveCost_KeyDown(sender As Object, e As KeyEventArgs) Handles chkHaveCost.KeyDown
        getKey(e)
    End Sub
    Private Sub ChkShowCost_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkShowCost.KeyDown
        getKey(e)
    End Sub
    Private Sub ChkShowMojody_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkShowMojody.KeyDown
        getKey(e)
    End Sub
    ''' <summary>
    ''' Opens the banner editor modally; Using disposes it once it closes, and any error is logged.
    ''' </summary>
    Private Sub BtnBanner_Click(sender As Object, e As EventArgs) Handles BtnBanner.Click
        Try
            Using FrmAppBanner As New FrmAppBanner
                FrmAppBanner.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmInfoCompany", "BtnBanner_Click")
        End Try
    End Sub
    Private Sub ChkBaner1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBaner1.CheckedChanged
        EnableBtnBanner()
    End Sub
    Private Sub ChkBaner2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBaner2.CheckedChanged
        EnableBtnBanner()
    End Sub
    ''' <summary>
    ''' The banner button is enabled while at least one of the two banner boxes is checked.
    ''' </summary>
    Private Sub EnableBtnBanner()
        If ChkBaner1.Checked = False And ChkBaner2.Checked = False Then
            BtnBanner.Enabled = False
        Else
            BtnBanner.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Lets through digits, Backspace and Tab. The checks run in order, and each later check can
    ''' undo an earlier e.Handled, which is how Backspace and Tab pass after failing IsNumber.
    ''' Char.IsNumber also accepts non-Latin decimal digits.
    ''' </summary>
    Private Sub TxtOnlinePay_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOnlinePay.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
        ' اگر کاراکتر ورودی (کاراکتر جدیدی که کاربر می خواهد وارد کند ) "." باشد اجازه ورود میدهیم مگر آنکه در متن جاری چنین چیزی وجود داشته باشد
        If e.KeyChar = "." AndAlso InStr(TxtOnlinePay.Text, ".") = 0 Then
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Same filter as TxtOnlinePay, applied to the hybrid pay box.
    ''' </summary>
    Private Sub TxtHybridPay_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtHybridPay.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
        ' اگر کاراکتر ورودی (کاراکتر جدیدی که کاربر می خواهد وارد کند ) "." باشد اجازه ورود میدهیم مگر آنکه در متن جاری چنین چیزی وجود داشته باشد
        If e.KeyChar = "." AndAlso InStr(TxtHybridPay.Text, ".") = 0 Then
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Whole day counts: digits, Backspace and Tab pass, and a point never does.
    ''' </summary>
    Private Sub TxtLendDay_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtLendDay.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
        ' اگر کاراکتر ورودی (کاراکتر جدیدی که کاربر می خواهد وارد کند ) "." باشد اجازه ورود نمی دهیم
        If e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same whole-number filter, here for the cheque days box TxtDayChk.
    ''' </summary>
    Private Sub TxtGlobal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDayChk.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
        ' اگر کاراکتر ورودی (کاراکتر جدیدی که کاربر می خواهد وارد کند ) "." باشد اجازه ورود نمی دهیم
        If e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Unchecking resets the online pay amount to "0" before disabling it, so a disabled box always
    ''' reads 0.
    ''' </summary>
    Private Sub ChkInternetPay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkInternetPay.CheckedChanged
        If ChkInternetPay.Checked = True Then
            TxtOnlinePay.Enabled = True
        Else
            TxtOnlinePay.Text = "0"
            TxtOnlinePay.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Passes the SMS panel address to the shell, which opens it in the default browser.
    ''' </summary>
    Private Sub BtnSMSPanel_Click(sender As Object, e As EventArgs) Handles BtnSMSPanel.Click
        System.Diagnostics.Process.Start("http://sms.panel.example/")
    End Sub
    ''' <summary>
    ''' Same enable-and-reset rule as ChkInternetPay, applied to the hybrid pay box.
    ''' </summary>
    Private Sub ChkHybrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHybrid.CheckedChanged
        If ChkHybrid.Checked = True Then
            TxtHybridPay.Enabled = True
        Else
            TxtHybridPay.Text = "0"
            TxtHybridPay.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The discount group follows the check box. Checking it while no level is shown selects the
    ''' first level; every other case, unchecking included, clears the level text.
    ''' </summary>
    Private Sub ChDiscountType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDiscountType.CheckedChanged
        GrBoxDiscount.Enabled = ChkDiscountType.Checked
        If ChkDiscountType.Checked = True And CmbDiscountLevel.Text = "" Then
            CmbDiscountLevel.SelectedIndex = 0
        Else
            CmbDiscountLevel.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The lend days box works only while lending is on, and unchecking resets it to "0".
    ''' </summary>
    Private Sub ChkLend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLend.CheckedChanged
        If ChkLend.Checked = True Then
            TxtLendDay.Enabled = True
        Else
            TxtLendDay.Text = "0"
            TxtLendDay.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Reads as Enabled = (Checked = False): the box can be edited only while the check is off, and
    ''' checking it also clears the text.
    ''' </summary>
    Private Sub ChkVahed1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVahed1.CheckedChanged
        TxtVahed1.Enabled = ChkVahed1.Checked = False
        If ChkVahed1.Checked = True Then TxtVahed1.Text = ""
    End Sub
    ''' <summary>
    ''' Same rule, applied to TxtVahed2.
    ''' </summary>
    Private Sub ChkVahed2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVahed2.CheckedChanged
        TxtVahed2.Enabled = ChkVahed2.Checked = False
        If ChkVahed2.Checked = True Then TxtVahed2.Text = ""
    End Sub
    ''' <summary>
    ''' Shows the splash editor modally and disposes it when it closes.
    ''' </summary>
    Private Sub BtnSplash_Click(sender As Object, e As EventArgs) Handles BtnSplash.Click
        Try
            Using FrmSplash As New FrmSplash
                FrmSplash.ShowDialog()
            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The splash button is enabled exactly while the splash is active.
    ''' </summary>
    Private Sub ChkActiveSplash_CheckedChanged(sender As Object, e As EventArgs) Handles ChkActiveSplash.CheckedChanged
        If ChkActiveSplash.Checked = True Then
            BtnSplash.Enabled = True
        Else
            BtnSplash.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Phone number box: only digits, Backspace and Tab get through.
    ''' </summary>
    Private Sub TxtTellWhatsapp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtTellWhatsapp.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub
    Private Sub ChkShowOnlineCount_CheckedChanged(sender As Object, e As EventArgs) Handles ChkShowOnlineCount.CheckedChanged

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub

    ''' <summary>
    ''' Only digits and Backspace get through. TextChanged and Leave below then keep the value
    ''' between 10 and 60.
    ''' </summary>
    Private Sub TxtkalaCountPerPage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtkalaCountPerPage.KeyPress
        If Char.IsNumber(e.KeyChar) = False AndAlso e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Text rejected by PublicFunction.CheckDigit becomes 0 and is selected, so the next keystroke
    ''' replaces it; values over 60 are cut to 60. Setting Text raises this handler again, and the
    ''' new value then passes both checks. Example: typing 75 leaves 60.
    ''' </summary>
    Private Sub TxtkalaCountPerPage_TextChanged(sender As Object, e As EventArgs) Handles TxtkalaCountPerPage.TextChanged
        Try
            If PublicFunction.CheckDigit(TxtkalaCountPerPage.Text) = False Then
                TxtkalaCountPerPage.Text = 0
                TxtkalaCountPerPage.SelectAll()
                Exit Sub
            End If
            If CDbl(TxtkalaCountPerPage.Text) > 60 Then TxtkalaCountPerPage.Text = 60
        Catch ex As Exception
            ' Any conversion failure falls back to 0.
            TxtkalaCountPerPage.Text = 0
        End Try
    End Sub

    Private Sub TxtkalaCountPerPage_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtkalaCountPerPage.KeyDown

    End Sub

    ''' <summary>
    ''' Values under 10 are raised to 10 when the box loses focus. Example: 0 after a rejected
    ''' entry, or 5, becomes 10, so the box always ends between 10 and 60.
    ''' </summary>
    Private Sub TxtkalaCountPerPage_Leave(sender As Object, e As EventArgs) Handles TxtkalaCountPerPage.Leave
        If CDbl(TxtkalaCountPerPage.Text) < 10 Then
            TxtkalaCountPerPage.Text = 10
        End If
    End Sub
    ''' <summary>
    ''' Shows the cost text box and fills in a default when it is empty. Unchecking only hides the
    ''' box and keeps its text.
    ''' </summary>
    Private Sub ChkShowTextCost_CheckedChanged(sender As Object, e As EventArgs) Handles ChkShowTextCost.CheckedChanged
        If ChkShowTextCost.Checked = True Then
            TxtShowTextCost.Visible = True
            If String.IsNullOrEmpty(TxtShowTextCost.Text) Then TxtShowTextCost.Text = "تماس بگیرید"
        Else
            TxtShowTextCost.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same behaviour for the allowed inactive days box, with 90 as the default.
    ''' </summary>
    Private Sub ChkAllowedDeactiveDays_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAllowedDeactiveDays.CheckedChanged
        If ChkAllowedDeactiveDays.Checked = True Then
            TxtAllowedDeactiveDays.Visible = True
            If String.IsNullOrEmpty(TxtAllowedDeactiveDays.Text) Then TxtAllowedDeactiveDays.Text = "90"
        Else
            TxtAllowedDeactiveDays.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only digits and Backspace get through.
    ''' </summary>
    Private Sub TxtAllowedDeactiveDays_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAllowedDeactiveDays.KeyPress
        If (Not Char.IsNumber(e.KeyChar)) And e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Version box: digits, any number of points, Backspace and Tab get through.
    ''' </summary>
    Private Sub TxtForceUpdateVersion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtForceUpdateVersion.KeyPress
        If (Not Char.IsNumber(e.KeyChar)) And e.KeyChar <> "." Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row into the editor fields, and the order matters. Setting CmbRowType
    ''' first rebuilds the CmbContentType items through CmbRowType_SelectedIndexChanged and
    ''' Set_CmbType (when the index changes). Only after that can the content type name be set, and
    ''' then its handler is called directly. The content name is looked up only when the row has a
    ''' content id; otherwise TxtContentName keeps its previous text.
    ''' </summary>
    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged
        If DGV1.CurrentRow IsNot Nothing Then
            CmbRowType.SelectedIndex = DGV1.CurrentRow.Cells("Cln_RowType").Value
            ChkActive.Checked = DGV1.CurrentRow.Cells("Cln_Active").Value

            CmbContentType.Text = GetNameOfContentType(DGV1.CurrentRow.Cells("Cln_ContentType").Value)
            CmbContentType_SelectedIndexChanged(Nothing, Nothing)
            ' A DBNull content id shows as an empty box.
            TxtContentId.Text = If(DGV1.CurrentRow.Cells("Cln_ContentId").Value Is DBNull.Value, "", DGV1.CurrentRow.Cells("Cln_ContentId").Value)
            If TxtContentId.Text <> "" Then
                TxtContentName.Text = GetnameContent(TxtContentId.Text.Trim, DGV1.CurrentRow.Cells("Cln_ContentType").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds a display name for a content id. Type 2 reads a category name from CatalogCategory,
    ''' and type 8 builds a label from DefineAppBanner's BannerType. Any other type returns an empty
    ''' string without touching the database, and errors close the connection and also return an
    ''' empty string.
    ''' </summary>
    Public Function GetnameContent(IdContent As Long, TypeId As Integer)
        Try
            Dim Res As String
            Dim CmdText As String = ""
            If TypeId = 2 Then
                CmdText = "select top 1  Name from CatalogCategory  where id= @IdContent"
            ElseIf TypeId = 8 Then
                ' The label is a fixed prefix, then " _ ", then the BannerType number. Example:
                ' BannerType 3 gives prefix _ 3.
                CmdText = "select top 1 BannerType=N'جایگاه بنر' + ' _ '  + cast(BannerType as nvarchar) from DefineAppBanner where BannerType=@IdContent"
            Else
                Return ""
            End If

            If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
            Using cmd As New SqlCommand(CmdText, ConectionBank)
                cmd.Parameters.AddWithValue("@IdContent", IdContent)
                ' ExecuteScalar returns the first column of the first row.
                Res = cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return Res

        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Row types at indexes 0, 4 and 5 hide the content type and content id fields; every other
    ''' type shows them. The content type list is rebuilt in both cases.
    ''' </summary>
    Private Sub CmbRowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbRowType.SelectedIndexChanged
        If CmbRowType.SelectedIndex = 0 Or CmbRowType.SelectedIndex = 4 Or CmbRowType.SelectedIndex = 5 Then
            LblContentType.Visible = False
            CmbContentType.Visible = False
            LblContentId.Visible = False
            TxtContentName.Visible = False
            TxtContentId.Visible = False
        Else
            CmbContentType.Visible = True
            TxtContentName.Visible = True
            TxtContentId.Visible = True
            LblContentType.Visible = True
            LblContentId.Visible = True
        End If

        Set_CmbType()
    End Sub
    ''' <summary>
    ''' Fills CmbContentType with the content types allowed for the shown row type text and selects
    ''' the first one. A text that matches none of the branches leaves the list empty with nothing
    ''' selected.
    ''' </summary>
    Private Sub Set_CmbType()
        CmbContentType.Items.Clear()
        If CmbRowType.Text = "سرچ باکس" Then
            CmbContentType.Items.Add("خالی")

        ElseIf CmbRowType.Text = "اسلایدر" Then
            CmbContentType.Items.Add("بنر")

        ElseIf CmbRowType.Text = "دسته بندی" Then
            CmbContentType.Items.Add("دسته بندی اصلی")
            CmbContentType.Items.Add("دسته بندی خاص")

        ElseIf CmbRowType.Text = "کاروسل" Then
            CmbContentType.Items.Add("دسته بندی خاص")
            CmbContentType.Items.Add("کالاهای پرفروش")
            CmbContentType.Items.Add("بیشترین تخفیفات")
            CmbContentType.Items.Add("محصولات جدید")
            CmbContentType.Items.Add("کالاهای پیشنهادی")
            CmbContentType.Items.Add("کالاهای مورد علاقه")

        ElseIf CmbRowType.Text = "برند" Then
            CmbContentType.Items.Add("خالی")

        ElseIf CmbRowType.Text = "لوگو" Then
            CmbContentType.Items.Add("خالی")
        End If
        If CmbContentType.Items.Count > 0 Then
            CmbContentType.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Maps a content type name to its id, 0 through 8; GetNameOfContentType is the inverse and is
    ''' applied to Cln_ContentType. Example: the banner name gives 8, the id GetnameContent treats
    ''' as a banner. Unknown names give 0, the same as the empty type.
    ''' </summary>
    Private Function GetIdOfContentType(NameContent As String) As Long
        If NameContent = "خالی" Then Return 0
        If NameContent = "دسته بندی اصلی" Then Return 1
        If NameContent = "دسته بندی خاص" Then Return 2
        If NameContent = "کالاهای پرفروش" Then Return 3
        If NameContent = "بیشترین تخفیفات" Then Return 4
        If NameContent = "محصولات جدید" Then Return 5
        If NameContent = "کالاهای پیشنهادی" Then Return 6
        If NameContent = "کالاهای مورد علاقه" Then Return 7
        If NameContent = "بنر" Then Return 8

        Return 0
    End Function
    ''' <summary>
    ''' Unknown ids show as the empty type, id 0.
    ''' </summary>
    Private Function GetNameOfContentType(IdType As Long) As String
        If IdType = 0 Then Return "خالی"
        If IdType = 1 Then Return "دسته بندی اصلی"
        If IdType = 2 Then Return "دسته بندی خاص"
        If IdType = 3 Then Return "کالاهای پرفروش"
        If IdType = 4 Then Return "بیشترین تخفیفات"
        If IdType = 5 Then Return "محصولات جدید"
        If IdType = 6 Then Return "کالاهای پیشنهادی"
        If IdType = 7 Then Return "کالاهای مورد علاقه"
        If IdType = 8 Then Return "بنر"

        Return "خالی"
    End Function

    Private Sub ChkCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCheck.CheckedChanged
        ' Same rule as ChkLend: the cheque days box works only while cheque payment is allowed.
        If ChkCheck.Checked = True Then
            TxtDayChk.Enabled = True
        Else
            TxtDayChk.Text = "0"
            TxtDayChk.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' SMS number box: only digits, Backspace and Tab get through.
    ''' </summary>
    Private Sub TxtSMSNumber2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSMSNumber2.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        End If
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Any key except Enter opens the bank list with that character as its search text, and the key
    ''' itself is swallowed. After the dialog closes, the shared Tmp_Namkala and IdKala supply the
    ''' chosen name and id; an empty Tmp_Namkala clears both boxes.
    ''' </summary>
    Private Sub TxtBankName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBankName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New bank_List
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtBankName.Focus()
        If Tmp_Namkala <> "" Then
            TxtBankName.Text = Tmp_Namkala
            TxtIdBank.Text = IdKala
        Else
            TxtBankName.Text = ""
            TxtIdBank.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same picker flow, using People_List for the party name and id boxes.
    ''' </summary>
    Private Sub TxtPeopleName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeopleName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New People_List
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtPeopleName.Focus()
        If Tmp_Namkala <> "" Then
            TxtPeopleName.Text = Tmp_Namkala
            TxtIdPeople.Text = IdKala
        Else
            TxtPeopleName.Text = ""
            TxtIdPeople.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same picker flow, using Group_List for the group name and id boxes.
    ''' </summary>
    Private Sub TxtGroupName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtGroupName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New Group_List
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        e.Handled = True
        TxtGroupName.Focus()
        If Tmp_Namkala <> "" Then
            TxtGroupName.Text = Tmp_Namkala
            TxtIdGroup.Text = IdKala
        Else
            TxtGroupName.Text = ""
            TxtIdGroup.Text = ""
        End If
    End Sub
End Class
