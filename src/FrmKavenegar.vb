Imports System.Data.SqlClient
Imports System.Security.Cryptography
Public Class FrmKavenegar
    ''' <summary>
    ''' Row key of the saved settings for this panel; 0 means none was loaded, so BtnSave_Click
    ''' inserts a new row instead of updating one.
    ''' </summary>
    Dim Id As Int64 = 0
    ''' <summary>
    ''' سطوح دسترسی کاربران در این قسمت چک می شود 
    ''' دقت کنید که هر کاربر دارای سطح دسترسی مختص به خود است
    ''' </summary>
    Private Sub FrmKavenegar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A result of "-1" skips both checks below, so the form opens without any restriction.
        Access_Form = Get_Access_Form("F294")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
                Exit Sub
            End If
            ' Only the first character counts: a value starting with "0" blocks the form, while
            ' one starting with "1" lets it through.
            If Access_Form.Substring(0, 1) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
                Exit Sub
            End If
        End If
        ' Any exception from building the API object or from GetSetting shows the
        ' prerequisite-files message and closes the form.
        Try
            Dim kv As New Kavenegar.KavenegarApi("123")
            GetSetting(SMSPanelType.Kavenegar)
        Catch ex As Exception
            MessageBox.Show("فایل های پیش نیاز نمایش این فرم در مسیر نصب برنامه وجود ندارد با کلیک بر روی گزینه [Help] بعد از دانلود, فایل فشرده را در مسیر نصب برنامه اکسترکت کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, "http://downloads.example/prerequisites.rar", "دانلود")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from the first stored row of the given panel type; if there is none, the
    ''' controls keep their defaults and Id stays 0.
    ''' </summary>
    Private Sub GetSetting(ByVal SMSPanel As SMSPanelType)
        Try
            Dim DT As New DataTable
            Dim DA As New SqlDataAdapter("Select [Id],[Password],[Number1],[Active] From [DefineSMSPanel] Where [PanelType]=@PanelType", DataSource)
            DA.SelectCommand.Parameters.AddWithValue("@PanelType", CInt(SMSPanel))
            DA.Fill(DT)
            If DT.Rows.Count > 0 Then
                ' The same Security key and IV are used in InsertData and UpdateData, so values
                ' written there can be decrypted here.
                Dim DES As New DESCryptoServiceProvider
                Dim S As New Security
                DES.IV = S.Kiv
                DES.Key = S.Kkey
                ' Recording the row Id here is what makes a later save update this row rather than
                ' insert a second one.
                Id = CType(DT.Rows(0)("Id"), Int64)
                ' The Password column holds the key that the user types into TxtKey.
                TxtKey.Text = S.StringDecrypt(CType(DT.Rows(0)("Password"), Byte()), DES.CreateDecryptor).ToString
                TxtSMSNumber.Text = S.StringDecrypt(CType(DT.Rows(0)("Number1"), Byte()), DES.CreateDecryptor).ToString
                ChkActive.Checked = CType(DT.Rows(0)("Active"), Boolean)
            End If
            DT.Dispose()
            DA.Dispose()
        Catch ex As Exception
            ' Errors are passed to GetError with the form and method names, and the form stays
            ' open with whatever was filled so far.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKavenegar", "GetSetting")
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        ' Only the key is required; an empty SMS number is still encrypted and saved.
        If String.IsNullOrEmpty(TxtKey.Text.Trim) Then
            MessageBox.Show("شناسه ارتباطی وارد نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            TxtKey.Focus()
            Exit Sub
        End If
        If Id = 0 Then
            ' On failure the form stays open so the user can retry; on success the active panel is
            ' reloaded before closing.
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
    End Sub

    ''' <summary>
    ''' Writes a new row tagged with the Kavenegar panel type, encrypting the key and number, on the
    ''' shared ConectionBank connection.
    ''' </summary>
    Private Function InsertData() As Boolean
        Try
            Dim DES As New DESCryptoServiceProvider
            Dim S As New Security
            DES.IV = S.Kiv
            DES.Key = S.Kkey
            ' The connection is opened only if needed, and it is closed again on both the success
            ' and the failure path.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Comm As New SqlCommand("Insert into DefineSMSPanel (PanelType,Password,Number1,Active) values (@PanelType,@Password,@Number1,@Active)", ConectionBank)
                Comm.Parameters.AddWithValue("@PanelType", SqlDbType.Int).Value = CInt(SMSPanelType.Kavenegar)
                Comm.Parameters.AddWithValue("@Password", SqlDbType.VarBinary).Value = S.StringEncrypt(TxtKey.Text, DES.CreateEncryptor)
                Comm.Parameters.AddWithValue("@Number1", SqlDbType.VarBinary).Value = S.StringEncrypt(TxtSMSNumber.Text, DES.CreateEncryptor)
                Comm.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChkActive.Checked()
                Comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKavenegar", "InsertData")
            ' False tells BtnSave_Click to keep the form open.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the key, number and active flag of the row found by Id; PanelType is left as it
    ''' was.
    ''' </summary>
    Private Function UpdateData() As Boolean
        Try
            Dim DES As New DESCryptoServiceProvider
            Dim S As New Security
            DES.IV = S.Kiv
            DES.Key = S.Kkey
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Comm As New SqlCommand("update DefineSMSPanel set Password=@Password,Number1=@Number1,Active=@Active Where Id=@Id", ConectionBank)
                Comm.Parameters.AddWithValue("@Id", SqlDbType.VarBinary).Value = Id
                Comm.Parameters.AddWithValue("@Password", SqlDbType.VarBinary).Value = S.StringEncrypt(TxtKey.Text, DES.CreateEncryptor)
                Comm.Parameters.AddWithValue("@Number1", SqlDbType.VarBinary).Value = S.StringEncrypt(TxtSMSNumber.Text, DES.CreateEncryptor)
                Comm.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChkActive.Checked()
                Comm.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmKavenegar", "UpdateData")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the panel's login page with the system's default handler for web addresses.
    ''' </summary>
    Private Sub BtnSMSPanel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSMSPanel.Click
        System.Diagnostics.Process.Start("https://console.kavenegar.com/membership/login")
    End Sub
End Class
