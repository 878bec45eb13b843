''' <summary>
''' Form class whose Load and GroupBox6 Enter handlers are wired up but run no code.
''' </summary>
Public Class FrmInfoFrmNewSodKhales

    Private Sub FrmInfoFrmNewSodKhales_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GroupBox6_Enter(sender As Object, e As EventArgs) Handles GroupBox6.Enter

    End Sub
End Class
