' Form whose load handler and tab-item click handler both have empty bodies.
Imports DevComponents.DotNetBar
Public Class FrmDashBoard

    Private Sub FrmDashBoard_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MetroTabItem1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
