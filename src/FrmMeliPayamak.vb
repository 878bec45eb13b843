Imports System.Data.SqlClient

''' <summary>
''' Loads, edits and saves the Melipayamak SMS panel settings stored in the DefineSMSPanel table. On
''' load the form checks the user's access and calls Create_Table_DefineSMSPanel, then GetSetting
''' fills the text boxes from the first row for this panel type and records its key in Id. On save,
''' BtnSave_Click validates the required fields and calls InsertData when Id is still 0, or
''' UpdateData otherwise. Credentials and numbers are DES-encrypted with the Security class's Kiv
''' and Kkey in both directions, while AddressSite and Active are stored as plain values.
''' </summary>
Public Class FrmMeliPayamak
    ''' <summary>
    ''' Key of the loaded DefineSMSPanel row. It stays 0 when GetSetting finds no row, which makes a
    ''' save insert rather than update.
    ''' </summary>
    Dim Id As Long = 0
    Private Sub FrmMeliPayamak_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A result of "-1" skips every access check. An empty result closes the form. Otherwise
        ' the first two characters are flags, and a "0" in either one closes the form.
        Access_Form = Get_Access_Form("F293")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                ' Each one-character substring is compared with the number 0 through VB's implicit
                ' conversion, so "0" matches and "1" does not.
                If Access_Form.Substring(0, 1) = 0 Or Access_Form.Substring(1, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' This runs before GetSetting so the SELECT has a table to read.
        Create_Table_DefineSMSPanel()
        Try
            ' GetSetting catches its own errors, so this Catch is reached only when constructing
            ' Webservice.Send throws. The form then shows the prerequisites message and closes.
            Dim S As New Webservice.Send
            GetSetting(SMSPanelType.Melipayamak)
        Catch ex As Exception
            MessageBox.Show("فایل های پیش نیاز نمایش این فرم در مسیر نصب برنامه وجود ندارد با کلیک بر روی گزینه [Help] بعد از دانلود, فایل فشرده را در مسیر نصب برنامه اکسترکت کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, "http://vendor.example/prerequisites.rar", "دانلود")
            Me.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Opens the panel's website in the default handler through the shell.
    ''' </summary>
    Private Sub BtnSMSPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSMSPanel.Click
        System.Diagnostics.Process.Start("http://sms.vendor.example/")
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try

            ' Only user name, password and SMS number are required, and they are checked in that
            ' order. The first empty field gets focus. The check trims the text, but the untrimmed
            ' text is what gets saved.
            If String.IsNullOrEmpty(TxtSMSUser.Text.Trim) Then
                MessageBox.Show("نام کاربری وارد نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtSMSUser.Focus()
                Exit Sub
            End If
            If String.IsNullOrEmpty(TxtSMSPass.Text.Trim) Then
                MessageBox.Show("کلمه عبور وارد نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtSMSPass.Focus()
                Exit Sub
            End If
            If String.IsNullOrEmpty(TxtSMSNumber.Text.Trim) Then
                MessageBox.Show("شماره پیامکی وارد نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtSMSNumber.Focus()
                Exit Sub
            End If

            ' Id decides between insert and update. After a successful write the active panel is
            ' refreshed through GetActiveSMSPanel and the form closes. On failure the form stays
            ' open, because the write function has already reported the error.
            If Id = 0 Then
                If InsertData() = True Then
                    GetActiveSMSPanel()
                    Me.Close()
                End If
            Else
                If UpdateData() = True Then
                    GetActiveSMSPanel()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMeliPayamak", "BtnSave_Click")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Panel type is concatenated into the query as its numeric enum value. Only the first returned
    ''' row is used, even when several rows match.
    ''' </summary>
    Private Sub GetSetting(ByVal SMSPanel As SMSPanelType)
        Try
            Dim Dt As New DataTable
            Dim Da As New SqlDataAdapter("Select [Id],[UserName],[Password],[Number2],[SMSNumberLogin],[SMSNumberFactor],[Active],[AddressSite] From [DefineSMSPanel] Where [PanelType]=" & SMSPanel, DataSource)
            Da.Fill(Dt)
            If Dt.Rows.Count > 0 Then
                ' The same Kiv and Kkey are used here as in InsertData and UpdateData. Values
                ' written by those functions therefore decrypt back to the original text.
                Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
                Dim securityhamrah As New Security
                DES.IV = securityhamrah.Kiv
                DES.Key = securityhamrah.Kkey
                Id = CLng(Dt.Rows(0)("Id"))
                ' A DBNull column becomes an empty text box instead of being passed to
                ' StringDecrypt. Each field gets a fresh decryptor from the same key and IV.
                TxtSMSUser.Text = If(Dt.Rows(0)("UserName") Is DBNull.Value, "", securityhamrah.StringDecrypt(Dt.Rows(0)("UserName"), DES.CreateDecryptor).ToString)
                TxtSMSPass.Text = If(Dt.Rows(0)("Password") Is DBNull.Value, "", securityhamrah.StringDecrypt(Dt.Rows(0)("Password"), DES.CreateDecryptor).ToString)
                TxtSMSNumber.Text = If(Dt.Rows(0)("Number2") Is DBNull.Value, "", securityhamrah.StringDecrypt(Dt.Rows(0)("Number2"), DES.CreateDecryptor).ToString)
                TxtSMSNumberLogin.Text = If(Dt.Rows(0)("SMSNumberLogin") Is DBNull.Value, "", securityhamrah.StringDecrypt(Dt.Rows(0)("SMSNumberLogin"), DES.CreateDecryptor).ToString)
                TxtSMSNumberFactor.Text = If(Dt.Rows(0)("SMSNumberFactor") Is DBNull.Value, "", securityhamrah.StringDecrypt(Dt.Rows(0)("SMSNumberFactor"), DES.CreateDecryptor).ToString)
                ' AddressSite is stored unencrypted, so it is read directly.
                TxtAddressSite.Text = If(Dt.Rows(0)("AddressSite") Is DBNull.Value, "", Dt.Rows(0)("AddressSite"))
                ' CBool runs with no DBNull check, so a null Active raises an exception. The Catch
                ' below reports it through GetError, leaving the fields that were already filled
                ' in place.
                ChkActive.Checked = CBool(Dt.Rows(0)("Active"))
            End If
            Dt.Dispose()
            Da.Dispose()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMeliPayamak", "GetSetting")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every column of the row identified by Id. Returns True on success. On any exception
    ''' it closes the connection, logs the error through GetError and returns False.
    ''' </summary>
    Private Function UpdateData() As Boolean
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim securityhamrah As New Security
            DES.IV = securityhamrah.Kiv
            DES.Key = securityhamrah.Kkey
            ' ConectionBank is a shared connection. It is opened only if needed, but it is always
            ' closed afterwards, even when it was open before this call.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using CmdUpdate As New SqlClient.SqlCommand("update DefineSMSPanel set UserName=@UserName,Password=@Password,Number2=@Number2,SMSNumberLogin=@SMSNumberLogin,SMSNumberFactor=@SMSNumberFactor,Active=@Active ,AddressSite=@AddressSite Where Id=@Id", ConectionBank)
                CmdUpdate.Parameters.AddWithValue("@Id", SqlDbType.VarBinary).Value = Id
                ' Each text box value is encrypted with a new encryptor from the same key and IV,
                ' matching the decryption in GetSetting.
                CmdUpdate.Parameters.AddWithValue("@UserName", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSUser.Text, DES.CreateEncryptor)
                CmdUpdate.Parameters.AddWithValue("@Password", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSPass.Text, DES.CreateEncryptor)
                CmdUpdate.Parameters.AddWithValue("@Number2", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSNumber.Text, DES.CreateEncryptor)
                CmdUpdate.Parameters.AddWithValue("@SMSNumberLogin", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSNumberLogin.Text, DES.CreateEncryptor)
                CmdUpdate.Parameters.AddWithValue("@SMSNumberFactor", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSNumberFactor.Text, DES.CreateEncryptor)
                CmdUpdate.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChkActive.Checked
                CmdUpdate.Parameters.AddWithValue("@AddressSite", SqlDbType.NVarChar).Value = TxtAddressSite.Text
                CmdUpdate.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' The connection is closed here too, so a failed command does not leave the shared
            ' connection open for other callers.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMeliPayamak", "UpdateData")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds a new row for the Melipayamak panel type, with the same field encryption and return
    ''' contract as UpdateData. Id is not refreshed afterwards, because the form closes once the
    ''' insert succeeds.
    ''' </summary>
    Private Function InsertData() As Boolean
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim securityhamrah As New Security
            DES.IV = securityhamrah.Kiv
            DES.Key = securityhamrah.Kkey
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using CmdInsert As New SqlClient.SqlCommand("Insert into DefineSMSPanel (PanelType,UserName,Password,Number2,SMSNumberLogin,SMSNumberFactor,Active,AddressSite) values (@PanelType,@UserName,@Password,@Number2,@SMSNumberLogin,@SMSNumberFactor,@Active,@AddressSite)", ConectionBank)
                ' PanelType is set only on insert. It is the value GetSetting filters on, so a
                ' later load finds this row.
                CmdInsert.Parameters.AddWithValue("@PanelType", SqlDbType.Int).Value = CInt(SMSPanelType.Melipayamak)
                CmdInsert.Parameters.AddWithValue("@UserName", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSUser.Text, DES.CreateEncryptor)
                CmdInsert.Parameters.AddWithValue("@Password", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSPass.Text, DES.CreateEncryptor)
                CmdInsert.Parameters.AddWithValue("@Number2", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSNumber.Text, DES.CreateEncryptor)
                CmdInsert.Parameters.AddWithValue("@SMSNumberLogin", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSNumberLogin.Text, DES.CreateEncryptor)
                CmdInsert.Parameters.AddWithValue("@SMSNumberFactor", SqlDbType.VarBinary).Value = securityhamrah.StringEncrypt(TxtSMSNumberFactor.Text, DES.CreateEncryptor)
                CmdInsert.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChkActive.Checked
                CmdInsert.Parameters.AddWithValue("@AddressSite", SqlDbType.NVarChar).Value = TxtAddressSite.Text
                CmdInsert.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmMeliPayamak", "InsertData")
            Return False
        End Try
    End Function
End Class
