' Handlers the salary helper joined to FrmDefineSalaryParameter's controls.
Public Class SalaryEventTests
    ' FrmDefineSalaryParameter: the charge/income, additions/deductions, insurance, tax and formula
    ' box works only for a main parameter; a kind other than "عمومی" (advance, tax, loan) is a
    ' deduction, and choosing additions sets the kind back to "عمومی".
    <Fact>
    Public Sub DefineSalaryParameter_MainParameterBoxAndDeductionKinds()
        Using F As New CYVOVO.FrmDefineSalaryParameter
            F.ChkMainParametr.Checked = True
            Assert.True(F.GroupBox3.Enabled)
            F.ChkMainParametr.Checked = False
            Assert.False(F.GroupBox3.Enabled)
            F.CmbType.SelectedIndex = 2
            Assert.Equal({True, "درآمد"}, {CObj(F.RdBtnKosorat.Checked), F.LblSubSystem.Text})
            F.RdBtnEzafat.Checked = True
            Assert.Equal({0, 0}, {F.CmbType.SelectedIndex, If(F.RdBtnKosorat.Checked, 1, 0)})
        End Using
    End Sub
End Class
