' The automatic document preview (FrmSelectMoeinForAutoDocument), opened as FrmConvertSanad's
' "preview" opens it: with the ticked row's kind and id, after the kind's GetSanadInfo routine.
Public Class AutoDocumentTests
    ' A capital payment (13) whose voucher fails to load (no server here) says so in the preview's
    ' error box; an income receipt (15) joins Define_Coding in each branch that reads its name.
    <Fact>
    Public Sub Preview_FailedVoucherIsReported()
        Dim Shown As New List(Of String), Daramad As String = ""
        OperationTests.OpenFromMenu(Of CYVOVO.FrmConvertSanad)("FrmConvertSanad",
            Sub(F)
                Dim T As New DataTable
                T.Columns.Add("AutoId") : T.Columns.Add("IdTypeSanad") : T.Columns.Add("TypeSanad") : T.Columns.Add("IdSanad")
                T.Rows.Add(1, 13, "سرمایه", DBNull.Value) : T.Rows.Add(2, 15, "درآمد", DBNull.Value)
                F.DGV.DataSource = T
                F.ChkAllSanad.Checked = True
                Shown = Modal.Run(Sub() F.btnPreview.PerformClick(),
                    Sub(W)
                        If TypeOf W Is CYVOVO.FrmSelectMoeinForAutoDocument AndAlso CType(W, CYVOVO.FrmSelectMoeinForAutoDocument).StateSanad = 15 Then Daramad = Modal.Field(W, "strQuery").GetValue(W)
                    End Sub)
            End Sub)
        Assert.Equal({"getSarmayeh", "Sarmayeh", "getDaramad"}, Modal.ErrorMethods(Shown))
        Assert.Equal(3, Daramad.Split({" UNION ALL "}, StringSplitOptions.None).Count(Function(P) P.Contains("SELECT Define_Coding.Nam ") AndAlso P.Contains(" INNER JOIN Define_Coding ON ")))
    End Sub
End Class
