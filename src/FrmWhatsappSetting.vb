' Edits per-user WhatsApp sending settings held in the SettingProgram row for the current user:
' Load checks the form's access string, then GetInfo reads the row into checkboxes and text boxes,
' and Button1 writes them back with an UPDATE. The exit_OK flag is shared by every change handler
' and by FormClosing, so closing with unsaved edits asks for confirmation. save_Allowed, set only
' during Load, keeps change handlers from enabling Button1 when the rights forbid saving.
' ConectionBank is opened just for each query and closed again afterwards, on the error path too.
Imports System.Data.SqlClient
Public Class FrmWhatsappSetting
    Dim dt As New DataTable
    Dim dv As DataView

    ''' <summary>
    ''' True means the form may close without asking; change handlers clear it and a successful save
    ''' or load sets it again.
    ''' </summary>
    Dim exit_OK As Boolean = True

    ''' <summary>
    ''' False when the user's rights do not allow saving, so edits never re-enable the save button.
    ''' </summary>
    Dim save_Allowed As Boolean = True

    Private Sub FrmWhatsappSetting_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub


    Private Sub FrmWhatsappSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The access string is read one character per right: position 0 and 1 gate opening the
            ' form, 2 gates saving and 3 gates the delete button; "-1" skips every check.
            Access_Form = Get_Access_Form("F153")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) = True Then
                    MessageBox.Show("برای شما دسترسی به این فرم تعیین نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                Else
                    ' The one-character substring is compared with the number 0, so "0" at either
                    ' position closes the form before any data is read.
                    If Access_Form.Substring(0, 1) = 0 Or Access_Form.Substring(1, 1) = 0 Then
                        MessageBox.Show("دسترسی به این بخش برای شما مسدود شده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    Else

                        ' A string shorter than three characters makes Substring throw, and the
                        ' catch then treats saving as denied rather than allowed.
                        Try
                            If Access_Form.Substring(2, 1) = 0 Then Me.Button1.Enabled = False : save_Allowed = False
                        Catch ex As Exception
                            Me.Button1.Enabled = False
                            save_Allowed = False
                        End Try

                        Try
                            If Access_Form.Substring(3, 1) = 0 Then Me.BtnDell.Enabled = False
                        Catch ex As Exception
                            Me.BtnDell.Enabled = False
                        End Try

                        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, Me.Text, "داخيل بوون", "", "")
                    End If
                End If
            Else
                TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, Me.Text, "داخيل بوون", "", "")
            End If

            GetInfo()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
        ' GetInfo assigns the controls, which fires their changed handlers and clears exit_OK;
        ' resetting it here keeps the freshly loaded values from counting as unsaved edits.
        exit_OK = True
    End Sub

    Private Sub GetInfo()
        Try


            Dim _dt As New DataTable

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("select SendCompanyNameToWhatsapp,SendPeopleNameToWhatsapp,SendDescToWhatsapp,WhatsappDelay,UsingUltraMsg,UltraMsgToken,UltraMsgInstanceID from SettingProgram where IdUser = @IdUser", ConectionBank)
                cmd.Parameters.Add("@IdUser", SqlDbType.BigInt).Value = Id_User
                _dt.Load(cmd.ExecuteReader())
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' With no row for the user the controls keep their designer values; null columns fall
            ' back per field, e.g. a null WhatsappDelay shows "20000" and a null company-name flag
            ' shows checked.
            If _dt.Rows.Count > 0 Then
                ChkSendCompanyName.Checked = If(_dt.Rows(0)("SendCompanyNameToWhatsapp") Is DBNull.Value, True, CType(_dt.Rows(0)("SendCompanyNameToWhatsapp"), Boolean))
                ChkSendPeopleName.Checked = If(_dt.Rows(0)("SendPeopleNameToWhatsapp") Is DBNull.Value, False, CType(_dt.Rows(0)("SendPeopleNameToWhatsapp"), Boolean))
                txtDesc.Text = If(_dt.Rows(0)("SendDescToWhatsapp") Is DBNull.Value, "", _dt.Rows(0)("SendDescToWhatsapp"))
                txtDelay.Text = If(_dt.Rows(0)("WhatsappDelay") Is DBNull.Value, "20000", _dt.Rows(0)("WhatsappDelay"))
                ChkUseUltraMsg.Checked = If(_dt.Rows(0)("UsingUltraMsg") Is DBNull.Value, False, CType(_dt.Rows(0)("UsingUltraMsg"), Boolean))
                txtToken.Text = If(_dt.Rows(0)("UltraMsgToken") Is DBNull.Value, "", _dt.Rows(0)("UltraMsgToken"))
                txtInstanceId.Text = If(_dt.Rows(0)("UltraMsgInstanceID") Is DBNull.Value, "", _dt.Rows(0)("UltraMsgInstanceID"))

            End If

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            ' exit_OK is set first so this Close does not raise the unsaved-changes prompt after a
            ' failed load.
            exit_OK = True
            Me.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Answering No leaves the form open with its edits and exit_OK untouched.
            If MessageBox.Show(lblmsgAskToSave.Text, "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("UPDATE SettingProgram SET SendCompanyNameToWhatsapp=@SendCompanyNameToWhatsapp,SendPeopleNameToWhatsapp=@SendPeopleNameToWhatsapp,SendDescToWhatsapp=@SendDescToWhatsapp,WhatsappDelay=@WhatsappDelay,UsingUltraMsg=@UsingUltraMsg,UltraMsgToken=@UltraMsgToken,UltraMsgInstanceID=@UltraMsgInstanceID where IdUser = @IdUser", ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", SqlDbType.BigInt).Value = Id_User
                cmd.Parameters.AddWithValue("@SendCompanyNameToWhatsapp", SqlDbType.Bit).Value = ChkSendCompanyName.Checked
                cmd.Parameters.AddWithValue("@SendPeopleNameToWhatsapp", SqlDbType.Bit).Value = ChkSendPeopleName.Checked
                cmd.Parameters.AddWithValue("@SendDescToWhatsapp", SqlDbType.NVarChar).Value = txtDesc.Text
                cmd.Parameters.AddWithValue("@WhatsappDelay", SqlDbType.NVarChar).Value = txtDelay.Text
                cmd.Parameters.AddWithValue("@UsingUltraMsg", SqlDbType.Bit).Value = ChkUseUltraMsg.Checked
                cmd.Parameters.AddWithValue("@UltraMsgToken", SqlDbType.NVarChar).Value = txtToken.Text
                cmd.Parameters.AddWithValue("@UltraMsgInstanceID", SqlDbType.Bit).Value = txtInstanceId.Text
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Set before Close so FormClosing sees the data as saved and closes without asking.
            exit_OK = True
            Me.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            ' exit_OK is not reset here, so after a failed save with pending edits FormClosing
            ' still asks before closing.
            Me.Close()
        End Try
    End Sub

    Private Sub GetKey(e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            ' F1 opens a topic in Help.chm beside the executable, F2 runs the save only while
            ' Button1 is enabled and visible, Escape closes through FormClosing.
            Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "MsgCenter.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If Button1.Enabled = True And Button1.Visible = True Then Button1_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub BtnDell_Click(sender As Object, e As EventArgs) Handles BtnDell.Click
        Try

            ' Closing still passes through FormClosing, so unsaved edits trigger the confirmation
            ' prompt.
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWhatsappSetting", "BtnDell_Click")
            Me.Close()
        End Try
    End Sub

    Private Sub ChkSendCompanyName_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSendCompanyName.CheckedChanged
        ' Every edit marks the form dirty, but Button1 is re-enabled only if Load found saving
        ' permitted.
        If save_Allowed Then Button1.Enabled = True
        exit_OK = False
    End Sub

    Private Sub ChkSendPeopleName_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSendPeopleName.CheckedChanged
        If save_Allowed Then Button1.Enabled = True
        exit_OK = False
    End Sub

    Private Sub txtDesc_TextChanged(sender As Object, e As EventArgs) Handles txtDesc.TextChanged
        If save_Allowed Then Button1.Enabled = True
        exit_OK = False
    End Sub

    Private Sub txtDelay_TextChanged(sender As Object, e As EventArgs) Handles txtDelay.TextChanged
        If save_Allowed Then Button1.Enabled = True
        ' When the check fails the text is replaced with 20000; that assignment fires this handler
        ' again with the new value.
        If CheckDigitWithOutpoint(txtDelay.Text) = False Then
            txtDelay.Text = 20000
        End If
        exit_OK = False
    End Sub

    Private Sub ChkUseUltraMsg_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUseUltraMsg.CheckedChanged
        If save_Allowed Then Button1.Enabled = True
        txtToken.Enabled = ChkUseUltraMsg.Checked
        txtInstanceId.Enabled = ChkUseUltraMsg.Checked
        ' With the instance ID blank, any toggle of the checkbox, on or off, opens the UltraMsg
        ' sign-up page in the default browser; a failure to start the browser is ignored.
        If txtInstanceId.Text.Trim.Length <= 0 Then
            Try
                System.Diagnostics.Process.Start("https://user.ultramsg.com/signup.php?lang=en")
            Catch ex As Exception

            End Try

        End If
        exit_OK = False
    End Sub

    Private Sub txtDesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDesc.KeyPress
        ' Marking the key handled stops *, ?, the Arabic question mark, the apostrophe and | from
        ' reaching the description text.
        If e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "؟" Or e.KeyChar = "'" Or e.KeyChar = "|" Then e.Handled = True
    End Sub

    Private Sub txtDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDesc.KeyDown
        ' Enter moves focus to the next field, description then delay then Button1, and the key
        ' still goes to GetKey for F1, F2 or Escape.
        If e.KeyCode = Keys.Enter Then
            txtDelay.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub txtDelay_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDelay.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
        GetKey(e)
    End Sub

    Private Sub FrmWhatsappSetting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If exit_OK = True Then
            Return
        End If
        ' Only reached with exit_OK False; answering No cancels the close and keeps the edits on
        ' screen.
        If MessageBox.Show("شما تغییرات ذخیره نشده دارید" & vbCrLf & "آیا مایل به خروج بدون ذخیره تغییرات هستید؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtInstanceId_TextChanged(sender As Object, e As EventArgs) Handles txtInstanceId.TextChanged
        ' Token and instance ID edits mark the form dirty without enabling Button1, unlike the
        ' other fields.
        exit_OK = False
    End Sub

    Private Sub txtToken_TextChanged(sender As Object, e As EventArgs) Handles txtToken.TextChanged
        exit_OK = False
    End Sub
End Class
