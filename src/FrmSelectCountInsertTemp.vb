''' <summary>
''' Lets the user choose Excel or CSV output. Excel enables the template list and the checkbox; CSV
''' disables the list and forces the checkbox on and locked. Saving only closes the form.
''' </summary>
Public Class FrmSelectCountInsertTemp

    Private Sub FrmSelectCountInsertTemp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Preselects the third entry, so the list needs at least three items.
        CmbSelectTemp.SelectedIndex = 2
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Me.Close()
    End Sub

    Private Sub RdoExcel_CheckedChanged(sender As Object, e As EventArgs) Handles RdoExcel.CheckedChanged
        If RdoExcel.Checked Then
            CmbSelectTemp.Enabled = True
            ChkDelTaxGovStuff.Enabled = True
        Else
            CmbSelectTemp.Enabled = False

        End If
    End Sub

    Private Sub RdoCSV_CheckedChanged(sender As Object, e As EventArgs) Handles RdoCSV.CheckedChanged
        If RdoCSV.Checked Then
            CmbSelectTemp.Enabled = False
            ' Switching back to Excel re-enables the checkbox but leaves it checked.
            ChkDelTaxGovStuff.Checked = True
            ChkDelTaxGovStuff.Enabled = False
        Else
            CmbSelectTemp.Enabled = True
        End If
    End Sub
End Class
