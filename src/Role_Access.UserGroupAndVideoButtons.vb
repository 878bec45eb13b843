' Handlers that open the user and user-group dialog modally and open a settings help video page in
' the default browser.
Partial Public Class Role_Access
    Inherits System.Windows.Forms.Form

    Private Sub BtnAccessDouble_Click(sender As Object, e As EventArgs) Handles BtnAccessDouble.Click
        Try
            ' Using disposes the dialog after ShowDialog returns, because modal forms are not
            ' disposed automatically when closed.
            Using Form As New Frm_UserAndUserGroup
                Form.ShowDialog()
            End Using
        Catch ex As Exception
            ' GetError receives the message, stack trace, form name and handler name.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Role_Access", "BtnAccessDouble_Click")

        End Try
    End Sub

    Private Sub TSBtnVideo_Click(sender As Object, e As EventArgs) Handles TSBtnVideo.Click
        System.Diagnostics.Process.Start("http://www.vendor-site.example/user-and-access-settings/")
    End Sub
End Class
