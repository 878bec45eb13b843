' Closes the form in response to a click on its cancel button.
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
