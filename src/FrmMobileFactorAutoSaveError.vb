' A form that lists rows in a grid, paints a row number beside each row, and exports the grid to a
' text file. Save asks for a path, makes sure the file exists, and lets exportDataGridView rewrite
' it; on success the file is passed to Process.Start, otherwise an error box is shown.
Imports System.IO

Public Class FrmMobileFactorAutoSaveError
    Private Sub FrmMobileFactorAutoSaveError_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub DGVBackBuy_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using br = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)

            ' The header label is drawn at a fixed spot near the grid's right edge on every row
            ' paint.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, br, DGV.Size.Width - 40, 5)
            ' The shown number is RowIndex + 1, so the first row reads 1.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, br, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)

        End Using
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Using SFD As New SaveFileDialog

        SFD.Title = "تعیین مسیر ذخیره سازی فایل"

        SFD.ShowDialog()

        ' An empty FileName means no path was picked, so nothing is written.
        If Not SFD.FileName = "" Then
            ' ".txt" is appended unless the chosen name already ends with it.
            Dim url = If(SFD.FileName.EndsWith(".txt", StringComparison.OrdinalIgnoreCase), SFD.FileName, SFD.FileName + ".txt")
            ' Append mode creates a missing file without truncating an existing one.
            Dim st = New StreamWriter(url, True)
            st.Close()
            If (exportDataGridView(url, DGV)) Then
                If File.Exists(url) Then
                    Process.Start(url)
                End If
            Else
                MessageBox.Show("بروز خطا در حین ذخیره فایل", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Writes each cell on its own line, with a dash line after each row. An empty cell is written
    ''' as a blank line. Any exception returns False.
    ''' </summary>
    Private Function exportDataGridView(ByVal filePath As String, ByVal DGV As DataGridView) As Boolean
        Try
            Using writer As New StreamWriter(filePath)

                For Each r As DataGridViewRow In DGV.Rows
                    For Each cell As DataGridViewCell In r.Cells
                        ' Column index 3 is left out of the export.
                        If (cell.ColumnIndex <> 3) Then
                            writer.WriteLine(Convert.ToString(cell.Value))
                        End If
                    Next
                    writer.WriteLine("-----------------------------")
                Next

            End Using
            Return True
        Catch
        End Try
        ' This is reached only when an exception skipped the earlier Return True.
        Return False
    End Function
End Class
