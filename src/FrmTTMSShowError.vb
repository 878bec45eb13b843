' Lists error rows in a grid and lets the user either continue or close, recording the choice in
' StatContinue. Rows whose ClnNeed cell equals 1 get a red ClnError cell when painted, and after
' data binding they disable the Continue button. Saving writes the grid's rows to a text file
' through exportDataGridView, then opens that file.
Imports System.IO

Public Class FrmTTMSShowError
    ''' <summary>
    ''' Becomes True only through the Continue button and False through the Close button; both set
    ''' it before closing the form.
    ''' </summary>
    Public StatContinue As Boolean = False

    Private Sub FrmTTMSShowError_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DGVBackBuy_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 5)
            ' Row numbers are one-based, so RowIndex 0 is drawn as 1, placed 40 pixels in from the
            ' grid's right edge.
            e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        ' This runs on every repaint of the row, so the red highlight follows the ClnNeed value
        ' each time the row is drawn.
        If DGV.Rows(e.RowIndex).Cells("ClnNeed").Value = 1 Then
            DGV.Rows(e.RowIndex).Cells("ClnError").Style.BackColor = Color.Red
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        StatContinue = False
        Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Using bm As New SaveFileDialog

        bm.Title = "تعیین مسیر ذخیره سازی فایل"

        bm.ShowDialog()

        Dim subPath As [String] = bm.FileName
        If subPath = "" Then Return
        ' For example, "report" becomes "report.txt", while "Report.TXT" is left unchanged.
        If Not subPath.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) Then subPath = subPath + ".txt"
        ' Opening in append mode creates the file if it is absent; exportDataGridView then reopens
        ' it without append and overwrites it.
        Dim s As IO.StreamWriter = New IO.StreamWriter(subPath, True)

        s.Close()
        If Me.exportDataGridView(subPath, DGV) Then
            If File.Exists(subPath) Then
                System.Diagnostics.Process.Start(subPath)
            End If
        Else
            MessageBox.Show("بروز خطا در حین ذخیره فایل", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        End Using
    End Sub

    Private Function exportDataGridView(ByVal filePath As String, ByVal DGV As DataGridView) As Boolean
        Try
            Using writer As System.IO.StreamWriter = New System.IO.StreamWriter(filePath)
                For Each row As DataGridViewRow In DGV.Rows
                    For Each cell As DataGridViewCell In row.Cells
                        ' Column index 3 is skipped; each other cell goes on its own line, and a
                        ' dashed line closes each row.
                        If cell.ColumnIndex <> 3 Then
                            ' A cell holding Nothing is written as a blank line.
                            writer.WriteLine(Convert.ToString(cell.Value))
                        End If
                    Next
                    writer.WriteLine("-----------------------------")
                Next
            End Using
            Return True
        Catch ex As System.Exception
            ' Any exception gives False, which the save handler reports in a message box.
            Return False
        End Try
    End Function

    Private Sub DGV_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles DGV.DataBindingComplete
        For Each Row As DataGridViewRow In DGV.Rows
            ' The first row that needs attention disables Continue, and Return ends the scan.
            If Row.Cells("ClnNeed").Value = 1 Then
                BtnContinue.Enabled = False
                Return
            End If
        Next
    End Sub

    Private Sub BtnContinue_Click(sender As Object, e As EventArgs) Handles BtnContinue.Click
        StatContinue = True
        Close()
    End Sub
End Class
