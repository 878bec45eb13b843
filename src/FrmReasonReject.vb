''' <summary>
''' Asks why a mobile receipt is rejected. The text is left in StrMobileGetPayReasonReject, which
''' FrmGetPayMobile writes to Mobile_Get_Pay_Sanad.RejectReason; cancelling leaves it empty.
''' </summary>
Public Class FrmReasonReject

    Private Sub FrmReasonReject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StrMobileGetPayReasonReject = ""
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        StrMobileGetPayReasonReject = TxtReason.Text.Trim
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        StrMobileGetPayReasonReject = ""
        Me.Close()
    End Sub
End Class
