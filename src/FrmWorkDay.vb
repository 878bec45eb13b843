''' <summary>
''' Form class whose Load event handler runs no code when the form loads.
''' </summary>
Public Class FrmWorkDay

    Private Sub FrmWorkDay_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
