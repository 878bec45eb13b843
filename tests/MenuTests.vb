' The main menu: FrmMain's entries open their forms through Frm_MainTabs.ShowFormByName, which
' opens a form by its class name, or an invoice form on the kind its suffix names.
Public Class MenuTests
    Private Shared Function Entry(ByVal M As CYVOVO.FrmMain, ByVal Name As String) As ToolStripMenuItem
        Return M.MenuEntries().Single(Function(I) I.Name = Name)
    End Function

    <Fact>
    Public Sub MenuEntries_OpenTheirFormsByName()
        Dim Kinds As New List(Of String)
        CYVOVO.STParallelForm = False
        Using M As New CYVOVO.FrmMain
            Dim Seen = Modal.Run(Sub() Entry(M, "FrmAddVisitCycle").PerformClick())
            Assert.Equal({"FrmAddVisitCycle:" & New CYVOVO.FrmAddVisitCycle().Text}, Seen)
            Seen = Modal.Run(Sub() Entry(M, "FrmFactor_4").PerformClick(),
                Sub(W)
                    If TypeOf W Is CYVOVO.FrmFactor Then Kinds.Add(CType(W, CYVOVO.FrmFactor).CmbFac.Text & "|" & W.Text & "|" & CType(W, CYVOVO.FrmFactor).LEdit.Text)
                End Sub)
            Assert.Equal({"برگشت از فروش|فاکتور برگشت از فروش|0"}, Kinds)
        End Using
        Using T As New CYVOVO.Frm_MainTabs
            Assert.ThrowsAny(Of Exception)(Sub() T.ShowFormByName("NoSuchForm"))
        End Using
    End Sub
End Class
