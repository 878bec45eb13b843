''' <summary>
''' Dialog that stores the user's choice in state_convert for the caller to read after it closes: 0
''' on cancel, 1 for OK with RdoKharid checked, and 2 otherwise. Checking either radio button writes
''' a matching caption into TxtDisc.
''' </summary>
Public Class ConvertStatePreFactorBuy

    Public state_convert As Integer = 0
    Private Sub Btncancel_Click(sender As Object, e As EventArgs) Handles Btncancel.Click
        state_convert = 0
        TxtDisc.Text = ""

        Close()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        If RdoKharid.Checked = True Then
            state_convert = 1
        Else
            ' Reached whenever RdoKharid is unchecked, even if RdoResidTamin is unchecked too.
            state_convert = 2

        End If

        Close()
    End Sub

    Private Sub RdoKharid_CheckedChanged(sender As Object, e As EventArgs) Handles RdoKharid.CheckedChanged
        If RdoKharid.Checked = True Then
            TxtDisc.Text = "تبدیل به فاکتور خرید"

        End If
    End Sub

    Private Sub RdoResidTamin_CheckedChanged(sender As Object, e As EventArgs) Handles RdoResidTamin.CheckedChanged
        If RdoResidTamin.Checked = True Then
            TxtDisc.Text = "تبدیل به رسید تامین "

        End If
    End Sub

    Private Sub ConvertStatePreFactorBuy_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
