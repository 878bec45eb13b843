' Handlers the events helper joined to their controls: select-all boxes and the goods box keys.
Public Class EventTests
    ' FrmPrimaryKala_TTAC: ChkAll ticks and clears every row (the grid has no new-row line);
    ' Delete in the goods box clears the name and id; Enter does not open the goods picker.
    <Fact>
    Public Sub PrimaryKalaTTAC_SelectAllAndGoodsBoxKeys()
        Using F As New CYVOVO.FrmPrimaryKala_TTAC
            F.DGV.Rows.Add(3)
            F.ChkAll.Checked = True
            Assert.Equal({True, True, True}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CBool(R.Cells("Cln_Select").Value)))
            F.ChkAll.Checked = False
            Assert.Equal({False, False, False}, F.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(R) CBool(R.Cells("Cln_Select").Value)))
            F.TxtNameKala.Text = "چای" : F.TxtIdKala.Text = "12"
            Dim Enter As New KeyPressEventArgs(ChrW(Keys.Enter))
            Assert.Empty(Modal.Run(Sub() Modal.Invoke(F, "TxtNameKala_KeyPress", F.TxtNameKala, Enter)))
            Assert.False(Enter.Handled)
            Modal.Invoke(F, "TxtNameKala_KeyDown", F.TxtNameKala, New KeyEventArgs(Keys.Delete))
            Assert.Equal({"", ""}, {F.TxtNameKala.Text, F.TxtIdKala.Text})
        End Using
    End Sub

    ' FrmTransferSanadToTaxPeriod: CheckBox1 ticks every current-period document, leaving out only
    ' the grid's new-row line.
    <Fact>
    Public Sub TransferSanadToTaxPeriod_CheckBox1_TicksEveryCurrentDocument()
        Using F As New CYVOVO.FrmTransferSanadToTaxPeriod
            F.DGVCurrent.Rows.Add(2)
            F.CheckBox1.Checked = Not F.CheckBox1.Checked
            F.CheckBox1.Checked = True
            Assert.Equal({"True", "True", "-"}, F.DGVCurrent.Rows.Cast(Of DataGridViewRow).Select(Function(R) If(CStr(R.Cells("Cln_SelectCurrent").Value), "-")))
        End Using
    End Sub
End Class
