Imports System.Windows.Forms

''' <summary>
''' Renewal-code entry (LoginForm Ctrl+T, EnterValue = "TRIAL"). It only stores the code the user types
''' in My.Settings("Trial") in the form LoginForm writes it ("code@AccountingID"); LoginForm's own
''' GetDBTrial/GetTrial then decode and check it.
''' </summary>
Public Class Dialog1
    Public EnterValue As String = ""

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            If String.IsNullOrEmpty(TxtCode.Text.Trim) Then
                MessageBox.Show("کد تمدید را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtCode.Focus()
                Exit Sub
            End If
            If EnterValue = "TRIAL" Then
                My.Settings.Item("Trial") = TxtCode.Text.Trim & "@" & AccountingID
                My.Settings.Save()
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message, Me.Name, "OK_Button_Click")
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.Enter Then OK_Button_Click(Nothing, Nothing)
    End Sub
End Class
