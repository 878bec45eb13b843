' Routes key presses from the form, the grid and the input controls into GetKey, reloads the grid
' through FillDgv, and lets the user void the selected document. Voiding writes Confirm=2 for the
' current row's Cln_Id through ConectionBank, records the change with TraceUser, then reloads the
' grid. On exit, the ids of rows whose Cln_Confirm is "1" are added to CNamKala before the form
' closes.
Partial Public Class FrmGetPayMobile
    Inherits System.Windows.Forms.Form

    Private Sub BtnAutoSave_Click(sender As Object, e As EventArgs) Handles BtnAutoSave.Click
        ' Auto-save runs only when the grid has rows, but FillDgv reloads the grid in both cases.
        If DGV.RowCount > 0 Then
            AutoSaveGetPayMobile()
        End If
        FillDgv()
    End Sub
    ''' <summary>
    ''' The form and each of these controls forward KeyDown to GetKey, so shortcuts work whichever
    ''' of them has focus.
    ''' </summary>
    Private Sub FrmGetPayMobile_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    Private Sub TxtSum_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSum.KeyDown
        GetKey(e)
    End Sub
    Private Sub TxtHavale_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtHavale.KeyDown
        GetKey(e)
    End Sub
    Private Sub CmbSanad_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbSanad.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillDgv()
    End Sub
    Private Sub BtnExiteSanad_Click(sender As Object, e As EventArgs) Handles BtnExiteSanad.Click
        ' Only rows whose Cln_Confirm equals "1" add their Cln_Id to CNamKala; other rows are
        ' skipped.
        For Each RowDgvGet As DataGridViewRow In DGV.Rows
            If RowDgvGet.Cells("Cln_Confirm").Value = "1" Then
                CNamKala.Add(CStr(RowDgvGet.Cells("Cln_Id").Value))
            End If
        Next
        Close()
    End Sub
    Private Sub DGV_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            ' The DBNull check comes before the -1 comparison; any exception is swallowed, leaving
            ' the button caption unchanged.
            If Not DGV.Item("Cln_Kindsanad", e.RowIndex).Value Is DBNull.Value Then
                BtnCancel.Text = "رد"
                If DGV.Item("Cln_Kindsanad", e.RowIndex).Value = -1 Then
                    BtnCancel.Text = "درجریان"
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnHide_Click(sender As Object, e As EventArgs) Handles BtnHide.Click
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            ' A value of "1" blocks voiding with a message; only "-1" or "0" go on to the Yes/No
            ' prompt, and any other value does nothing.
            If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "1" Then
                MessageBox.Show("این سند قبلا تایید شده است و امکان ابطال آن وجود ندارد ", "کاربر گرامی", (MessageBoxButtons.OK), (MessageBoxIcon.Information))
            Else
                If DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "-1" Or DGV.Item("Cln_Kindsanad", DGV.CurrentRow.Index).Value = "0" Then
                    If MessageBox.Show("برای ابطال (حذف) سند جاری مطمئن هستید ؟" & vbNewLine & "در صورت تایید، سند انتخابی در لیست نمایش داده نمی شود", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The connection is opened only if it is not already open; the Catch block
                        ' also closes it, so a failed update does not leave it open.
                        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                        Using Cmd As New SqlClient.SqlCommand("update Mobile_Get_Pay_Sanad set Confirm=2 where id=@Id", ConectionBank)
                            Cmd.Parameters.AddWithValue("@Id", DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value)
                            Call Cmd.ExecuteNonQuery()
                        End Using
                        If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                        ' The change is logged only after the update succeeds, and FillDgv then
                        ' reloads the grid.
                        TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "دریافت از طرف حساب موبایل", "تغییر وضعیت", "تغییر وضعیت سند " & DGV.Item("Cln_Id", DGV.CurrentRow.Index).Value & " به ابطال", "")
                        FillDgv()
                    End If
                End If

            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmGetPayMobile", "BtnHide_Click")
        End Try
    End Sub
End Class
