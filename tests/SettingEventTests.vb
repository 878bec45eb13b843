' Handlers joined for FrmWebSetting's home-structure content box, FrmDiscountSabad's count-unit
' boxes and FrmFloatingCoding's centre list, one test per form.
Public Class SettingEventTests
    ' FrmWebSetting: a key in the content box opens nothing for a content type without contents
    ' and is not typed in; Enter is left alone; a content chosen from the offered list fills the
    ' content id and name.
    <Fact>
    Public Sub WebSetting_ContentBoxPicksIdAndName()
        Using F As New CYVOVO.FrmWebSetting
            Field(F, "ContentType_Selected").SetValue(F, 0L)
            Dim Key As New KeyPressEventArgs("a"c), Enter As New KeyPressEventArgs(ChrW(Keys.Enter))
            Assert.Empty(Modal.Run(Sub() Modal.Invoke(F, "TxtContentName_KeyPress", F.TxtContentName, Key)))
            Modal.Invoke(F, "TxtContentName_KeyPress", F.TxtContentName, Enter)
            Assert.Equal({True, False}, {Key.Handled, Enter.Handled})
            Dim T As New DataTable
            T.Columns.Add("Id", GetType(Long)) : T.Columns.Add("Name")
            T.Rows.Add(4, "لبنیات") : T.Rows.Add(9, "نوشیدنی")
            Using Mnu As ContextMenuStrip = Modal.Invoke(F, "ContentMenu", T)
                Assert.Equal({"لبنیات", "نوشیدنی"}, Mnu.Items.Cast(Of ToolStripItem).Select(Function(I) I.Text))
                Mnu.Items(1).PerformClick()
            End Using
            Assert.Equal({"9", "نوشیدنی"}, {F.TxtContentId.Text, F.TxtContentName.Text})
        End Using
    End Sub

    ' FrmDiscountSabad: a row counts in whole or in partial units, never both; partial units only
    ' for an item that has them.
    <Fact>
    Public Sub DiscountSabad_CountUnitBoxesExcludeEachOther()
        Using F As New CYVOVO.FrmDiscountSabad
            F.DGV.AllowUserToAddRows = False
            F.DGV.Rows.Add(2)
            F.DGV("Cln_Dk", 0).Value = True
            F.DGV("Cln_Dk", 1).Value = False
            Dim Units = Function(R As Integer) {CBool(F.DGV("Cln_KolCount", R).Value), CBool(F.DGV("Cln_JozCount", R).Value)}
            Modal.Invoke(F, "DGV_CellContentClick", F.DGV, New DataGridViewCellEventArgs(F.DGV.Columns("Cln_JozCount").Index, 0))
            Assert.Equal({False, True}, Units(0))
            Modal.Invoke(F, "DGV_CellContentClick", F.DGV, New DataGridViewCellEventArgs(F.DGV.Columns("Cln_KolCount").Index, 0))
            Assert.Equal({True, False}, Units(0))
            Modal.Invoke(F, "DGV_CellContentClick", F.DGV, New DataGridViewCellEventArgs(F.DGV.Columns("Cln_JozCount").Index, 1))
            Assert.Equal({True, False}, Units(1))
        End Using
    End Sub

    ' FrmFloatingCoding: ticking centres shows only the moeins related to them; untick them all
    ' and the relation list is whole again.
    <Fact>
    Public Sub FloatingCoding_TickedCentresFilterRelations()
        Using F As New CYVOVO.FrmFloatingCoding
            Dim G As New DataTable
            G.Columns.Add("Code", GetType(Integer)) : G.Columns.Add("Name")
            G.Rows.Add(1, "مرکز یک") : G.Rows.Add(2, "مرکز دو") : G.Rows.Add(3, "مرکز سه")
            F.ChkComGroup.DropDownDataSource = G.DefaultView
            Dim T As New DataTable
            T.Columns.Add("CenterCode", GetType(Integer)) : T.Columns.Add("CenterName")
            T.Columns.Add("RelatedMoeinRefrence") : T.Columns.Add("RelatedMoeinName")
            T.Rows.Add(1, "مرکز یک", "101", "الف") : T.Rows.Add(2, "مرکز دو", "102", "ب") : T.Rows.Add(3, "مرکز سه", "103", "ج")
            F.DGVDetailRelation.DataSource = T
            F.ChkComGroup.Text = "1,3"
            Assert.Equal({"101", "103"}, T.DefaultView.Cast(Of DataRowView).Select(Function(R) CStr(R("RelatedMoeinRefrence"))))
            F.ChkComGroup.Text = ""
            Assert.Equal(3, T.DefaultView.Count)
        End Using
    End Sub
End Class
