' Handles the export button by checking that at least one of the buy or sell options is ticked and
' that its grids hold rows, then calls insertToTTMSDataBase with the result of Validation. On
' success it moves the temporary database built beside the executable to a folder the user picks.
' The three export buttons stay disabled while this runs.
Option Explicit On
Imports System.IO
Imports System.Data.OleDb

Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        If ChkBuy.Checked = False And ChkSel.Checked = False Then
            MessageBox.Show("هیچ یک از حالت های خرید و فروش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If ChkBuy.Checked = True Then
            ' For each ticked option, both the main grid and the returns grid must be empty before
            ' the method stops.
            If DGVBuy.RowCount = 0 And DGVBackBuy.RowCount = 0 Then
                MessageBox.Show("هیچ فاکتوری در وضعیت های خرید و برگشت از خرید جهت درج در فایل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        If ChkSel.Checked = True Then
            If DGVSel.RowCount = 0 And DGVBackSel.RowCount = 0 Then
                MessageBox.Show("هیچ فاکتوری در وضعیت های فروش و برگشت از فروش جهت درج در فایل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        ' These buttons are re-enabled at the end of the method whether or not the export
        ' succeeded.
        Me.BtnExport.Enabled = False
        Me.BtnExcelExport.Enabled = False
        Me.BtnExcelExportKala.Enabled = False

        If insertToTTMSDataBase(Validation()) = True Then
            Using sfd As New SaveFileDialog
                sfd.Title = "مسیر ذخیره سازی فایل"
                If sfd.ShowDialog() = DialogResult.OK AndAlso sfd.FileName <> "" Then
                    ' Only the chosen folder is used, because the file name is fixed, and an
                    ' existing file with that name is overwritten.
                    My.Computer.FileSystem.MoveFile(Application.StartupPath & "/TTMS_Temp.mdb", Path.GetDirectoryName(sfd.FileName) & "/TTMS_96_New.mdb", True)
                    MessageBox.Show("اطلاعات با موفقیت در فایل ذخیره شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf File.Exists(Application.StartupPath & "/TTMS_Temp.mdb") Then
                    ' When the dialog is cancelled, the temporary file is removed so it does not
                    ' remain beside the executable.
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "/TTMS_Temp.mdb")
                End If
            End Using
        End If

        Me.BtnExport.Enabled = True
        Me.BtnExcelExport.Enabled = True
        Me.BtnExcelExportKala.Enabled = True
    End Sub
End Class
