' Closes the form when its cancel button is clicked.
Partial Public Class FrmNewTranslateProduction
    Inherits System.Windows.Forms.Form

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

End Class
