''' <summary>
''' Shows one saved invoice without editing it: LFactor holds its IdFactor and LState its kind
''' (the CmbFac index of FrmFactor, e.g. 8 for a service invoice). Only printing stays open.
''' </summary>
Public Class ShowFactor

    Private Sub ShowFactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CmbFac.SelectedIndex = CInt(Val(LState.Text))
            CmbFac.Enabled = False
            LoadFactor(CLng(Val(LFactor.Text)))
            Me.Text = "مشاهده فاکتور " & KindNames(CmbFac.SelectedIndex) & " شماره " & LFactor.Text
            PnlHead.Enabled = False
            DGV.ReadOnly = True
            For Each C As Control In PnlFoot.Controls
                If TypeOf C Is TextBox Then CType(C, TextBox).ReadOnly = True
                If TypeOf C Is Button AndAlso C IsNot BtnPrint Then C.Visible = False
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "ShowFactor_Load")
        End Try
    End Sub

End Class
