''' <summary>
''' Lets the user pick a counterparty and open a details form for it. On load, the form checks
''' access rights and may close itself. Typing in the name box opens a people list, whose selection
''' fills the name and id boxes. Enter or the show button then passes the trimmed id to FrmValue,
''' but only when both boxes are filled.
''' </summary>
Public Class FrmCustomerFinancialStatus
    Private Sub FrmCustomerFinancialStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F268")
        ' A result of "-1" skips both checks and leaves the form open; an empty result or a
        ' leading "0" closes it.
        If Not Access_Form = "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub Txtname_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtname.KeyPress
        Try
            ' Enter is ignored here so that Txtname_KeyDown can run the show action instead.
            If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
            Dim F As New People_List
            ' The typed character seeds the search box, so the list opens already filtered by it.
            F.TxtSearch.Text = e.KeyChar
            F.BtnNewP.Enabled = True
            F.Condition2 = "1"
            F.ShowDialog()
            F.Dispose()
            e.Handled = True
            Txtname.Focus()
            ' The selection comes back through the shared Tmp_Namkala and IdKala values once the
            ' dialog closes; an empty name clears both boxes.
            If Not Tmp_Namkala = "" Then
                Txtname.Text = Tmp_Namkala
                TxtIdname.Text = IdKala
            Else
                Txtname.Text = ""
                TxtIdname.Text = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "frmkalaComment", "Txtname_KeyPress")
        End Try
    End Sub

    Private Sub Txtname_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtname.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnShow_Click(Nothing, Nothing)
        End If
        ' Delete clears the name and id together, so the two boxes stay in step.
        If e.KeyCode = Keys.Delete Then
            Txtname.Text = ""
            TxtIdname.Text = ""
        End If
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        If String.IsNullOrEmpty(Txtname.Text.Trim) Or String.IsNullOrEmpty(TxtIdname.Text.Trim) Then
            MessageBox.Show("طرف حساب را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Txtname.Focus()
            Exit Sub
        End If

        ' Only an id greater than zero opens FrmValue.
        If TxtIdname.Text > 0 Then


            Using Fnew As New FrmValue
                Fnew.LCode.Text = TxtIdname.Text.Trim
                Fnew.ShowDialog()
            End Using
        End If
    End Sub
End Class
