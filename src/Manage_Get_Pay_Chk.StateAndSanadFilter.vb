Partial Class Manage_Get_Pay_Chk

    ''' <summary>
    ''' True while the list shows only the cheque whose number (Chk_Get_Pay.Id) is in TxtSanad, as
    ''' FrmShowTodayChk opens it for a double-clicked cheque. Rdo0..Rdo4 (Current_State 0..4) choose
    ''' the cheques otherwise; picking one of them ends the single-cheque view.
    ''' </summary>
    Public ShowSpecialSanad As Boolean = False

    Private Sub RdoState_CheckedChanged(sender As Object, e As EventArgs) Handles Rdo0.CheckedChanged, Rdo1.CheckedChanged, Rdo2.CheckedChanged, Rdo3.CheckedChanged, Rdo4.CheckedChanged
        If Not CType(sender, RadioButton).Checked OrElse Not Me.Visible Then Exit Sub
        RdoSanad.Checked = False
        FillDgv()
    End Sub

    Private Sub RdoSanad_CheckedChanged(sender As Object, e As EventArgs) Handles RdoSanad.CheckedChanged
        ShowSpecialSanad = RdoSanad.Checked
        If RdoSanad.Checked AndAlso Me.Visible Then FillDgv()
    End Sub

    ''' <summary>Enter in the number box shows that one cheque.</summary>
    Private Sub TxtSanad_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSanad.KeyDown
        If e.KeyCode <> Keys.Enter OrElse Val(TxtSanad.Text) <= 0 Then Exit Sub
        If RdoSanad.Checked Then FillDgv() Else RdoSanad.Checked = True
    End Sub

End Class
