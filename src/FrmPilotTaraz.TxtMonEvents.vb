' Both amount text boxes on the form accept only digit, backspace and tab keys, and their text is
' rewritten with thousands separators whenever it changes. The check box enables or disables the
' second box and resets it to zero. Pressing Enter in the first box moves focus to the second.
' Each reformat writes back to Text, which raises TextChanged again, so each pass must settle on
' text that formats to itself.
Partial Public Class FrmPilotTaraz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches reset the box to "0". When checked, the zero is selected so the first typed
    ''' digit replaces it.
    ''' </summary>
    Private Sub ChkTaMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTaMon.CheckedChanged
        If ChkTaMon.Checked = True Then
            TxtMon2.Text = "0"
            TxtMon2.Enabled = True
            TxtMon2.Focus()
            TxtMon2.SelectAll()
        Else
            TxtMon2.Text = "0"
            TxtMon2.Enabled = False
        End If

    End Sub

#Region "txtmon1"

    Private Sub TxtMon1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMon1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtMon2.Focus()
        End If
    End Sub

    Private Sub TxtMon1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMon1.KeyPress
        ' Non-digit keys are swallowed first, then backspace and tab are let back through.
        If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtMon1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMon1.TextChanged
        Try
            ' Commas are stripped before CheckDigit sees the text. If it rejects the text, the box
            ' falls back to a selected "0".
            If CheckDigit(Format(TxtMon1.Text.Replace(",", ""), "")) = False Then
                TxtMon1.Text = "0"
                TxtMon1.SelectAll()
                Exit Sub
            End If
            ' The length includes commas. For example, typing "1234" gives Val 1234, which is
            ' shown as "1,234". SendKeys then queues End so the caret lands after the rewritten
            ' text.
            If TxtMon1.Text.Length > 3 Then
                SendKeys.Send("{end}")
                Dim jj As String = Format(TxtMon1.Text.Replace(",", ""), "")
                TxtMon1.Text = Format(Val(jj), "###,###,###")
            Else
                ' Multiplying by 1 drops leading zeros, so "012" becomes "12". Empty text fails
                ' the conversion, and the empty Catch leaves it as is.
                TxtMon1.Text = TxtMon1.Text * 1
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "txtmon2"

    Private Sub TxtMon2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMon2.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
        If e.KeyChar = vbBack Then
            e.Handled = False
        End If
        If e.KeyChar = vbTab Then
            e.Handled = False
        End If
    End Sub

    Private Sub TxtMon2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMon2.TextChanged
        Try
            ' Same validation and formatting as TxtMon1.
            If CheckDigit(Format(TxtMon2.Text.Replace(",", ""), "")) = False Then
                TxtMon2.Text = "0"
                TxtMon2.SelectAll()
                Exit Sub
            End If
            If TxtMon2.Text.Length > 3 Then
                SendKeys.Send("{end}")
                Dim jj As String = Format(TxtMon2.Text.Replace(",", ""), "")
                TxtMon2.Text = Format(Val(jj), "###,###,###")
            Else
                TxtMon2.Text = TxtMon2.Text * 1
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
