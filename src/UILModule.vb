Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D

''' <summary>
''' Groups a form-related procedure callable anywhere without creating an instance.
''' </summary>
Module UILModule
    Public Sub ShowLabelOfForm(Frm As Form)

    End Sub

End Module
