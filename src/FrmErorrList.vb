''' <summary>
''' Read-only list of the rows a caller could not process (or did process), with a heading text in
''' TxtFrom. The caller fills DGV.DataSource with a table of Idkala, Type and Desc and sets the
''' headers; Cln_Type stays hidden unless the caller shows it.
''' </summary>
Public Class FrmErorrList

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmErorrList_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmErorrList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
    End Sub
End Class
