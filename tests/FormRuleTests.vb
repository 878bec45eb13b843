' Rules of the forms whose layouts were rebuilt: the code's rules must find the controls, columns
' and choices the new layouts give them.
Public Class FormRuleTests
    ' ReportCompareSell: grouping by customer or visitor (Combo1 > 3) allows only "no price"
    ' (Combo2 index 3) and drops the per-row sum; ChkAll ticks every goods row; the rounding
    ' digits stay between 0 and 5.
    <Fact>
    Public Sub ReportCompareSell_ChoicesTicksAndRoundingFollowTheRules()
        Using F As New CYVOVO.ReportCompareSell
            F.DGV.Rows.Add("قند", 1, False)
            F.DGV.Rows.Add("چای", 2, False)
            F.ChkAll.Checked = Not F.ChkAll.Checked
            F.ChkAll.Checked = True
            Assert.All(F.DGV.Rows.Cast(Of DataGridViewRow), Sub(R) Assert.Equal(True, R.Cells("Cln_Select").Value))
            F.Combo1.SelectedIndex = 0 : F.Combo2.SelectedIndex = 0
            F.ChkShowSumFeInRow.Checked = True
            F.Combo1.SelectedIndex = 4
            Assert.Equal({"بدون مبلغ", "False", "False"}, {F.Combo2.Text, F.Combo2.Enabled.ToString, F.ChkShowSumFeInRow.Checked.ToString})
            F.Combo1.SelectedIndex = 1
            Assert.True(F.Combo2.Enabled)
            Dim Seen = Modal.Run(
                Sub()
                    F.TxtRoundNumber.Text = ""
                    Modal.Invoke(F, "PicBPlusOne_Click", F.PicBPlusOne, EventArgs.Empty)
                    Assert.Equal("1", F.TxtRoundNumber.Text)
                    F.TxtRoundNumber.Text = "5"
                    Modal.Invoke(F, "PicBPlusOne_Click", F.PicBPlusOne, EventArgs.Empty)
                    Assert.Equal("5", F.TxtRoundNumber.Text)
                    Modal.Invoke(F, "PicBMinusOne_Click", F.PicBMinusOne, EventArgs.Empty)
                    Assert.Equal("4", F.TxtRoundNumber.Text)
                    F.TxtRoundNumber.Text = "0"
                    Modal.Invoke(F, "PicBMinusOne_Click", F.PicBMinusOne, EventArgs.Empty)
                    Assert.Equal("0", F.TxtRoundNumber.Text)
                End Sub)
            Assert.Empty(Seen)
        End Using
    End Sub

    ' ParameterRGroup_List, a new group's parameters (FrmDefineSalaryParameter's new button): the
    ' list query gives the amount and tick columns the grid binds, so what a search hides stays
    ' ticked for the save, which replaces all of the group's links.
    <Fact>
    Public Sub ParameterRGroupList_NewGroupListKeepsTicksInTheView()
        Using P As New CYVOVO.ParameterRGroup_List
            Dim Bound = {P.Cln_DefaultMon.DataPropertyName, P.Cln_Select.DataPropertyName}
            P.TxtPrRGrTypeInsert.Text = "0"
            Modal.Run(Sub() Modal.Invoke(P, "GetParameter"))
            Dim Sql As String = CType(Modal.Field(P, "Dta").GetValue(P), SqlClient.SqlDataAdapter).SelectCommand.CommandText
            Assert.All(Bound, Sub(C) Assert.Contains(" as " & C, Sql))
        End Using
    End Sub

    ' PathVGroupP: a function key pressed on the delete button runs its action once (F5 reloads
    ' once, so the failed reload is reported once).
    <Fact>
    Public Sub PathVGroupP_KeyOnDeleteButtonRunsOnce()
        Using F As New CYVOVO.PathVGroupP
            Dim Seen = Modal.Run(Sub() Modal.Invoke(F.BtnDelete, "OnKeyDown", New KeyEventArgs(Keys.F5)))
            Assert.Equal({"RefreshBank()"}, Modal.ErrorMethods(Seen))
        End Using
    End Sub

    ' RelationVisitorFrosh_Two: F8 in the special-group grid before any F7 copy pastes nothing and
    ' leaves the grid's new row on.
    <Fact>
    Public Sub RelationVisitorFroshTwo_F8BeforeAnyCopy()
        Dim State As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.RelationVisitorFrosh_Two)("RelationVisitorFrosh_Two",
            Sub(F)
                F.DGV1.Rows.Add() : F.DGV1("cln_name", 0).Value = "لبنیات"
                F.DGV2.Focus()
                Try
                    Modal.Invoke(F, "GetKey", New KeyEventArgs(Keys.F8))
                    State = String.Join("|", F.DGV2.Focused, F.DGV2.RowCount, F.DGV2.AllowUserToAddRows)
                Catch ex As Exception
                    State = If(ex.InnerException, ex).Message
                End Try
            End Sub)
        Assert.Equal("True|1|True", State)
    End Sub

    ' RelationVisitorFrosh_Two: F7 in the special-group grid copies the current subgroup's groups
    ' and not the grid's empty new row, so F8 on another subgroup pastes those groups alone.
    <Fact>
    Public Sub RelationVisitorFroshTwo_F7CopiesOnlyTheGroups()
        Dim Rows As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.RelationVisitorFrosh_Two)("RelationVisitorFrosh_Two",
            Sub(F)
                F.DGV1.Rows.Add() : F.DGV1("cln_name", 0).Value = "لبنیات"
                F.DGV1.Rows.Add() : F.DGV1("cln_name", 1).Value = "نوشیدنی"
                F.DGV2.Rows.Add() : F.DGV2("Cln_Group", 0).Value = "عمده" : F.DGV2("Cln_IdGroup", 0).Value = 3 : F.DGV2("Cln_Row", 0).Value = 0
                Try
                    F.DGV1.CurrentCell = F.DGV1("cln_name", 0)
                    F.DGV2.CurrentCell = F.DGV2("Cln_Group", 0)
                    F.DGV2.Focus()
                    Modal.Invoke(F, "GetKey", New KeyEventArgs(Keys.F7))
                    F.DGV1.CurrentCell = F.DGV1("cln_name", 1)
                    F.DGV2.Focus()
                    Modal.Invoke(F, "GetKey", New KeyEventArgs(Keys.F8))
                    Rows = String.Join("|", F.DGV2.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Cln_Group").Value & ":" & R.Cells("Cln_Row").Value))
                Catch ex As Exception
                    Rows = If(ex.InnerException, ex).Message
                End Try
            End Sub)
        Assert.Equal("عمده:0|عمده:1|:", Rows)
    End Sub

    ' RelationVisitorFrosh_Two: a stored relation copied (F9) below the subgroups already in the
    ' grid links its special groups to its own copied subgroups.
    <Fact>
    Public Sub RelationVisitorFroshTwo_CopiedRelationLinksItsOwnSubgroups()
        Dim Rows As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.RelationVisitorFrosh_Two)("RelationVisitorFrosh_Two",
            Sub(F)
                F.DGV1.Rows.Add() : F.DGV1("cln_name", 0).Value = "لبنیات"
                Modal.Run(Sub() Modal.Invoke(F, "BtnSelect_Click", F.BtnSelect, EventArgs.Empty),
                    Sub(W)
                        CYVOVO.ListKala = {New CYVOVO.VisitKala With {.NamKala = "نوشیدنی", .Mon = "0", .Hajm = "5"}}
                        CYVOVO.ListDarsad = {New CYVOVO.VisitDarsad With {.Group = "عمده", .IdGroup = 3, .row = 0}}
                    End Sub)
                Rows = String.Join("|", F.DGV2.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) R.Cells("Cln_Group").Value & ":" & F.DGV1("cln_name", R.Cells("Cln_Row").Value).Value))
            End Sub)
        Assert.Equal("عمده:نوشیدنی", Rows)
    End Sub
End Class
