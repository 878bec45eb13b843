' Handlers joined to the store forms' events that had none (FrmNewAnbarHandling,
' FrmNewAnbarToAnbarShow), one test per form, and FrmDarsadCostKala's save check.
Public Class AnbarEventTests
    ' FrmNewAnbarHandling: the shortage's party box works only while "record as a sale" is ticked;
    ' stock rows picked in the advanced list become count rows whose stock is the system count,
    ' split into whole units and parts for goods of two units (30 parts of 12 are 2 and 6).
    <Fact>
    Public Sub NewAnbarHandling_SaleTickEnablesPartyAndPickedStockIsSystemCount()
        Using F As New CYVOVO.FrmNewAnbarHandling
            Assert.False(F.TxtKsuratPeopleName.Enabled)
            F.ChkFactorSell.Checked = True
            Assert.True(F.TxtKsuratPeopleName.Enabled)
            F.ChkFactorSell.Checked = False
            Assert.False(F.TxtKsuratPeopleName.Enabled)

            Dim Box As New CYVOVO.PublicFunction.KalaSelect With {.IdKala = 7, .Namekala = "چای", .OneGroup = "غذایی", .TwoGroup = "نوشیدنی", .Vahed = "جعبه",
                                                                  .Dk = True, .DK_KOL = 1, .DK_JOZ = 12, .KolCount = 2.5, .JozCount = 30, .Batch = "B1"}
            Dim Bag As New CYVOVO.PublicFunction.KalaSelect With {.IdKala = 9, .Namekala = "برنج", .Dk = False, .KolCount = 5, .Batch = ""}
            Modal.Invoke(F, "AddStockRows", New Object() {New CYVOVO.PublicFunction.KalaSelect() {Box, Bag}})
            Assert.Equal(3, F.DGV.RowCount)
            Dim Row = Function(i As Integer) String.Join("|", {"cln_type", "cln_name", "Cln_Code", "cln_count", "cln_b", "Cln_Batch"}.Select(Function(c) Convert.ToString(F.DGV.Item(c, i).Value)))
            Assert.Equal("غذایی-نوشیدنی|چای|7|2|6|B1", Row(0))
            Assert.Equal("-|برنج|9|5|0|", Row(1))
        End Using
    End Sub

    ' FrmDarsadCostKala: saving with a row whose goods name is unset (DBNull, as in a row the user
    ' adds to the bound grid) warns about that row.
    <Fact>
    Public Sub DarsadCostKala_SaveWarnsOfARowWithoutName()
        Using F As New CYVOVO.FrmDarsadCostKala
            F.DGV.Rows.Add(2)
            F.DGV("Cln_Name", 0).Value = DBNull.Value
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F, "BtnSave_Click", F.BtnSave, EventArgs.Empty))
            Assert.StartsWith("MessageBoxForm:هشدار: وضعيت سطر شماره{ 1 }", Seen.Single())
        End Using
    End Sub

    ' FrmNewAnbarToAnbarShow: leaving a row selects its name cell.
    <Fact>
    Public Sub NewAnbarToAnbarShow_RowLeaveSelectsNameCell()
        Using F As New CYVOVO.FrmNewAnbarToAnbarShow
            F.DGV1.Rows.Add(2)
            F.DGV1.CurrentCell = F.DGV1("cln_count", 0)
            Modal.Invoke(F, "DGV1_RowLeave", F.DGV1, New DataGridViewCellEventArgs(F.DGV1.Columns("cln_count").Index, 0))
            Assert.True(F.DGV1("cln_name", 0).Selected)
        End Using
    End Sub
End Class
