''' <summary>
''' On load, processes pending window messages, then brings the form to the front.
''' </summary>
Public Class FrmStoreLoading

    Private Sub FrmStoreLoading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Application.DoEvents()
        Me.BringToFront()
    End Sub
End Class
