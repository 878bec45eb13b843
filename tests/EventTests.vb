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

    ' FrmNewAnbarHandling's goods search box shows a grey placeholder while empty and clears it
    ' on entry; Kardex_Kala_Exp's time limit: a ticked "from" bound starts at today, and turning
    ' the limit off unticks both bounds and empties both dates.
    <Fact>
    Public Sub SearchPlaceholderAndKardexTimeLimit()
        Using F As New CYVOVO.FrmNewAnbarHandling
            F.TxtNamKala.Text = ""
            Modal.Invoke(F, "TxtNamKala_Leave", F.TxtNamKala, EventArgs.Empty)
            Assert.Equal({"جستجوی کالا", Color.Gray.Name}, {F.TxtNamKala.Text, F.TxtNamKala.ForeColor.Name})
            Modal.Invoke(F, "TxtNamKala_Enter", F.TxtNamKala, EventArgs.Empty)
            Assert.Equal({"", Color.Black.Name}, {F.TxtNamKala.Text, F.TxtNamKala.ForeColor.Name})
        End Using
        Using K As New CYVOVO.Kardex_Kala_Exp
            K.ChkTime.Checked = Not K.ChkTime.Checked
            K.ChkTime.Checked = True
            K.ChkAzDate.Checked = True
            Assert.Equal(CYVOVO.GetDate(0), K.FarsiDate1.ThisText)
            K.ChkTaDate.Checked = True
            K.ChkTime.Checked = False
            Assert.Equal({"False", "False", "", ""}, {K.ChkAzDate.Checked.ToString, K.ChkTaDate.Checked.ToString, K.FarsiDate1.ThisText, K.FarsiDate2.ThisText})
        End Using
    End Sub
End Class
