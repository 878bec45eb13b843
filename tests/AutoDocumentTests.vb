' The automatic document preview (FrmSelectMoeinForAutoDocument), opened as FrmConvertSanad's
' "preview" opens it: with the ticked row's kind and id, after the kind's GetSanadInfo routine.
Public Class AutoDocumentTests
    ' A capital payment (13) whose voucher fails to load (no server here) says so in the preview's
    ' error box.
    <Fact>
    Public Sub Preview_FailedVoucherIsReported()
        Dim Shown As New List(Of String)
        OperationTests.OpenFromMenu(Of CYVOVO.FrmConvertSanad)("FrmConvertSanad",
            Sub(F)
                Dim T As New DataTable
                T.Columns.Add("AutoId") : T.Columns.Add("IdTypeSanad") : T.Columns.Add("TypeSanad") : T.Columns.Add("IdSanad")
                T.Rows.Add(1, 13, "سرمایه", DBNull.Value)
                F.DGV.DataSource = T
                F.ChkAllSanad.Checked = True
                Shown = Modal.Run(Sub() F.btnPreview.PerformClick())
            End Sub)
        Assert.Equal({"getSarmayeh", "Sarmayeh"}, Modal.ErrorMethods(Shown))
    End Sub
End Class
