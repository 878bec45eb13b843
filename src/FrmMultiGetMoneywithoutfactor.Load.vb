' Prepares the multi-payment form when it opens: it locks the bank and box fields, clears two
' shared PublicFunction values, pins three grid columns, and sets today's date. When LEdit holds
' "1", it loads an existing record through GetInfo.
Partial Public Class FrmMultiGetMoneywithoutfactor
    Inherits System.Windows.Forms.Form

    Public WithEvents TxtListIdGetMoney As System.Windows.Forms.TextBox

    Private Sub FrmMultiGetMoneywithoutfactor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        TxtBank.Enabled = False
        TxtBox.Enabled = False

        PublicFunction.TempReturnChkDesc = ""

        LOk.Text = "0"

        ' Freezing these three columns keeps them on screen while the other grid columns scroll
        ' horizontally.
        Me.DGV.Columns("Cln_PeopleName").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        Me.DGV.Columns("Cln_PeopleName").Frozen = True

        Me.DGV.Columns("Cln_Moein").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        Me.DGV.Columns("Cln_Moein").Frozen = True

        Me.DGV.Columns("Cln_MandehKol").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
        Me.DGV.Columns("Cln_MandehKol").Frozen = True

        PublicFunction.show_taraf_hesab_in_daryaft_pardakht = ""

        FarsiDate1.ThisText = PublicFunction.GetDate(0)
        If (LEdit.Text = "1") Then

            ' The warning label is shown only when Double_State is 1, before GetInfo fills the
            ' form.
            If PublicFunction.Double_State = 1 Then
                LblMessageEditAccountingsanad.Visible = True
            End If


            GetInfo()

        End If


    End Sub
End Class
