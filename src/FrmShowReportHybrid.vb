''' <summary>
''' Shows two caller-filled tables, binding one to a sell grid and one to a back-sell grid on load
''' and disposing both on close. Each grid paints a 1-based row number and a header label measured
''' from its right edge.
''' </summary>
Public Class FrmShowReportHybrid
    ''' <summary>
    ''' Fill this before showing the form, since the Load handler binds whatever table the field
    ''' holds at that moment.
    ''' </summary>
    Public Dtsell As New DataTable
    Public DtBacksell As New DataTable

    Private Sub FrmShowReportHybrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DGVSell.DataSource = Dtsell
            DGVBackSell.DataSource = DtBacksell
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmShowReportHybrid", "FrmShowReportHybrid_Load")
        End Try

    End Sub

    Private Sub FrmShowReportHybrid_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dtsell.Dispose()
            DtBacksell.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVSell_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGVSell.RowPostPaint
        Using brush = New SolidBrush(DGVSell.RowHeadersDefaultCellStyle.ForeColor)

            ' Redrawn on every row paint at a fixed point 6 pixels down and 40 pixels left of the
            ' grid's right edge.
            e.Graphics.DrawString("رديف", DGVSell.DefaultCellStyle.Font, brush, DGVSell.Size.Width - 40, 6)

            ' RowIndex is zero-based, so the first row shows 1.
            e.Graphics.DrawString(e.RowIndex + 1, DGVSell.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + DGVSell.Size.Width - 40, e.RowBounds.Location.Y)

        End Using

    End Sub

    Private Sub DGVBackSell_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGVBackSell.RowPostPaint
        Using brush = New SolidBrush(DGVBackSell.RowHeadersDefaultCellStyle.ForeColor)

            e.Graphics.DrawString("رديف", DGVBackSell.DefaultCellStyle.Font, brush, DGVBackSell.Size.Width - 40, 6)

            ' Same numbering as the sell grid, for example row index 4 is drawn as 5.
            e.Graphics.DrawString(e.RowIndex + 1, DGVBackSell.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + DGVBackSell.Size.Width - 40, e.RowBounds.Location.Y)

        End Using
    End Sub


End Class
