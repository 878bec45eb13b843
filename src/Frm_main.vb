''' <summary>
''' The new-design main window (SettingProgram.NewDesign), opened by LoginForm.
''' </summary>
Public Class Frm_main

    Public Sub MenuButton_Click(sender As Object, e As EventArgs)
    End Sub
End Class
