''' <summary>
''' F4 in the document description opens the standard descriptions (FrmDescription, Define_Description
''' of type 1); the picked or typed text replaces the description. Esc there leaves it as it was.
''' </summary>
Partial Public Class Frm_add_sanad
    Private Sub TxtSanadDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSanadDesc.KeyDown
        If e.KeyCode <> Keys.F4 Then Exit Sub
        Using Frm As New FrmDescription
            Frm.ShowDialog()
        End Using
        If PublicFunction.Descrition <> "" Then TxtSanadDesc.Text = PublicFunction.Descrition
        TxtSanadDesc.Focus()
    End Sub
End Class
