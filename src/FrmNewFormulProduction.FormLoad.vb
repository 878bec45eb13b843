Imports System.Data.SqlClient
Partial Public Class FrmNewFormulProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Laid out like FrmNewTranslateProduction_Load: a formula number in TxtSanad opens that
    ''' formula; otherwise today's date and the next manual code are suggested.
    ''' </summary>
    Private Sub FrmNewFormulProduction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InComFromKalaselect = 0
        AreKalaDup()
        BarcodeStat = GetSetBarcode()
        If Not String.IsNullOrEmpty(TxtSanad.Text.Trim) Then
            GetInfoSanad(CLng(TxtSanad.Text))
        Else
            TxtKalaDate.ThisText = GetDate(0)
            txtManualCode.Text = getlatestManualCode()
        End If
        FirstLoad = 1
        DGV1.Focus()
    End Sub

End Class
