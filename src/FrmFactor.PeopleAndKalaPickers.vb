''' <summary>
''' The pickers of FrmFactor: the customer from People_List, the items from Kala_List (services
''' from CmbService). Both lists hand their pick back in Tmp_Namkala, IdKala and DK.
''' </summary>
Partial Public Class FrmFactor

    Private Sub TxtPeople_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPeople.KeyPress
        Try
            If e.KeyChar = vbCr Then Exit Sub
            Using F As New People_List
                F.TxtSearch.Text = e.KeyChar
                F.BtnNewP.Enabled = True
                F.ShowDialog()
            End Using
            e.Handled = True
            If Tmp_Namkala <> "" Then
                TxtPeople.Text = Tmp_Namkala
                TxtIdPeople.Text = IdKala
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "TxtPeople_KeyPress")
        End Try
    End Sub

    Private Sub BtnAddKala_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddKala.Click
        Try
            If Kind = 8 Then
                ' Services are picked from CmbService (Define_Service).
                If CmbService.SelectedValue IsNot Nothing Then AddRow(CmbService.SelectedValue, CmbService.Text, False, 1, 0)
                Exit Sub
            End If
            Using F As New Kala_List
                F.BtnNewKala.Enabled = False
                F.ShowDialog()
            End Using
            If Tmp_Namkala <> "" Then AddRow(IdKala, Tmp_Namkala, DK, 1, 0) : PickBatch(DGV.Rows.Count - 1)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnAddKala_Click")
        End Try
    End Sub

End Class
