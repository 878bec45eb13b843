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
    ' The lock screen: every lock from the menu asks for the password, even after an earlier lock
    ' was opened with it (the right password sets LockStateTruePass, as FrmUserAccount's OK does).
    <Fact>
    Public Sub Lock_AsksForThePasswordEveryTime()
        Dim Closed As New List(Of Boolean)
        Using M As New CYVOVO.FrmMain
            For Each RightPassword In {True, False}
                Dim Asked As New List(Of String)
                Dim Answer As Action(Of Form) = Sub(W) If RightPassword Then CYVOVO.LockStateTruePass = 1
                Modal.Run(Sub() Entry(M, "FrmLock").PerformClick(),
                    Sub(W)
                        If TypeOf W IsNot CYVOVO.FrmLock Then Exit Sub
                        Asked.AddRange(Modal.Run(Sub() Modal.Invoke(W, "FrmLock_KeyDown", W, New KeyEventArgs(Keys.A)), Answer))
                        Closed.Add(Not W.Visible)
                    End Sub)
                Assert.Equal({"FrmUserAccount"}, Asked.Select(Function(S) S.Split(":"c)(0)))
            Next
        End Using
        Assert.Equal({True, False}, Closed)
    End Sub

    ' "تنظیمات سفارشگیر ورژن 4": the helper it writes out (empty here) fails to start, and the
    ' dispatcher says so in its error box instead of doing nothing.
    <Fact>
    Public Sub WebSettingHelperThatFailsToStartIsReported()
        Dim Seen = OperationTests.OpenFromMenu(Of Form)("FrmWebSetting_4", Sub(F)
                                                                            End Sub, "admin")
        Assert.Equal({"FormRequiresAnInputParameter"},
                     Modal.ErrorMethods(Seen))
    End Sub
End Class
