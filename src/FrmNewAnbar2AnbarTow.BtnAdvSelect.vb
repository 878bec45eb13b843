Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "انتخاب پیشرفته": the ticked stock rows of the source warehouse (PickAnbarStock, as
    ''' FrmNewAnbarHandling picks them) become transfer rows, each filled as a single pick from the
    ''' stock list fills its row (txt_dgv_KeyPress).
    ''' </summary>
    Private Sub BtnAdvSelect_Click(sender As Object, e As EventArgs) Handles BtnAdvSelect.Click
        Try
            If cmbFromAnbar.SelectedValue Is Nothing Then
                MessageBox.Show("لطفا انبار مورد نظر را انتخاب کنید ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                cmbFromAnbar.Focus()
                Exit Sub
            End If
            For Each k As KalaSelect In PickAnbarStock(CLng(cmbFromAnbar.SelectedValue))
                Dim i As Integer = DGV1.Rows.Add()
                DGV1("cln_name", i).Value = k.Namekala
                DGV1("cln_count", i).Value = k.KolCount
                DGV1("Cln_Disc", i).Value = ""
                DGV1("cln_b", i).Value = 0
                DGV1("cln_type", i).Value = k.OneGroup + " - " + k.TwoGroup
                DGV1("Cln_Code", i).Value = k.IdKala
                DGV1("Cln_DK", i).Value = k.Dk
                DGV1("Cln_KOL", i).Value = k.DK_KOL
                DGV1("Cln_JOZ", i).Value = k.DK_JOZ
                DGV1("Cln_Vahed", i).Value = k.Vahed
                DGV1("Cln_Fe", i).Value = 0
                DGV1("Cln_FeOLD", i).Value = 0
                DGV1("Cln_AllJoz", i).Value = k.JozCount
                DGV1("Cln_Mon", i).Value = 0
            Next
            DGV1.Focus()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmNewAnbar2AnbarTow", "BtnAdvSelect_Click")
        End Try
    End Sub
End Class
