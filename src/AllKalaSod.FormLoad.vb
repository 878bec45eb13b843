' Runs when the form loads: it checks the user's access code, closes the form if access is missing
' or blocked, then shows or hides grid columns from global settings and presets the date and time
' filters to GetDate(0).
Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class AllKalaSod
    Inherits System.Windows.Forms.Form

    Private Sub AllKalaSod_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F312")
        ' A code of "-1" skips both checks below.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) = True Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Close does not end this handler, so Exit Sub skips the setup below.
                Me.Close()
                Exit Sub
            ElseIf CType(Access_Form.Substring(0, 1), Double) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If
        ' With PartNumber 0, batch and expiry are hidden; with 1, only the expiry columns are
        ' hidden.
        If ExpState = 0 And PartNumber = 0 Then
            DGV1.Columns("cln_batch").Visible = False
            DGV1.Columns("cln_ShamsiExp").Visible = False
            DGV1.Columns("cln_MiladiExp").Visible = False
            TxtBatch.Visible = False
        ElseIf ExpState = 0 And PartNumber = 1 Then
            DGV1.Columns("cln_ShamsiExp").Visible = False
            DGV1.Columns("cln_MiladiExp").Visible = False
        End If
        If EndFeWithAnbar Then DGV1.Columns("Cln_Anbar").Visible = True Else Me.DGV1.Columns("Cln_Anbar").Visible = False

        Me.ChkTime.Checked = True
        Me.ChkAzDate.Checked = True
        Me.ChkTaDate.Checked = True
        Me.FarsiDate1.ThisText = GetDate(0)
        Me.FarsiDate2.ThisText = GetDate(0)
        ' Reached only after the access checks pass and the filters are set.
        Me.DataLoad = True
    End Sub
End Class
