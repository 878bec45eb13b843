Partial Public Class FrmNewSanadTawlid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new production document is dated today. The batch and expiry columns show as
    ''' balancProductionAnbar saves them (as FrmNewAnbarToAnbarShow shows them): batch and both
    ''' expiry dates with ExpState 1, batch alone with PartNumber 1, none otherwise. The form's code
    ''' has no routine that reads a saved document back (LEdit "1", LIdFac), so none is called.
    ''' </summary>
    Private Sub FrmNewSanadTawlid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If LEdit.Text <> "1" Then TxtDate.ThisText = GetDate(0)
        DGV1.Columns("Cln_Batch").Visible = (ExpState = 1 And PartNumber = 0) Or (ExpState = 0 And PartNumber = 1)
        DGV1.Columns("Cln_ShamsiExp").Visible = ExpState = 1 And PartNumber = 0
        DGV1.Columns("Cln_MiladiExp").Visible = ExpState = 1 And PartNumber = 0
    End Sub

End Class
