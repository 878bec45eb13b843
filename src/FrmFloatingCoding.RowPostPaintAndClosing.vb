' Handles row entry, form closing, row painting and a dropdown close for this form's grids and
' controls. Entering a DGVTafsil row passes its index to getInfoManual. Closing the form writes 1
' to a shared value on PublicFunction. Four RowPostPaint handlers each draw a fixed caption and a
' one-based row number near the right edge of their grid. The number moves further left once the
' grid reaches 1000 rows.
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing

Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RowEnter passes the index of the row being entered, so getInfoManual loads that row before
    ''' it becomes the current row.
    ''' </summary>
    Private Sub DGVTafsil_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVTafsil.RowEnter
        Try
            ' Any exception from loading a data row's information is reported to the user, and the
            ' row is still entered. The blank new row holds no values yet, so its error is not shown.
            getInfoManual(e.RowIndex)
        Catch ex As Exception
            If e.RowIndex <> DGVTafsil.NewRowIndex Then MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmFloatingCoding_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The value is set on every FormClosing, whatever e.CloseReason is, so any code reading it
        ' cannot tell a user close from any other kind.
        PublicFunction.FloatValueToExitConversanad = 1
    End Sub


    Private Sub TxtNameSection_TextChanged(sender As Object, e As EventArgs) Handles TxtNameSection.TextChanged


    End Sub

    Private Sub DGVTafsil_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVTafsil.RowPostPaint

        ' The threshold widens the number's left offset for four-digit numbers. With 999 rows the
        ' largest label is 999 and uses offset 50; with 1000 rows the label 1000 appears and every
        ' number shifts to offset 65.
        If DGVTafsil.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(DGVTafsil.RowHeadersDefaultCellStyle.ForeColor)
                ' The caption sits at a fixed y of 6, not at the row's position, so every row
                ' paint redraws it at the same spot near the top of the grid.
                e.Graphics.DrawString("رديف", DGVTafsil.DefaultCellStyle.Font, b, DGVTafsil.Size.Width - 45, 6)
                ' x is the row's left edge plus the grid width minus 50; for a 600-pixel grid with
                ' RowBounds.X of 0, the number starts at x 550. The Integer is converted to text
                ' implicitly, and y follows the row's top.
                e.Graphics.DrawString(e.RowIndex + 1, DGVTafsil.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGVTafsil.Size.Width - 50, e.RowBounds.Location.Y)

            End Using

        Else
            Using b As SolidBrush = New SolidBrush(DGVTafsil.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVTafsil.DefaultCellStyle.Font, b, DGVTafsil.Size.Width - 45, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVTafsil.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGVTafsil.Size.Width - 65, e.RowBounds.Location.Y)

            End Using

        End If

    End Sub

    Private Sub DGVAutoAndFloating_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVAutoAndFloating.RowPostPaint

        ' Same scheme as DGVTafsil but with a caption offset of 35 and number offsets of 40 and
        ' 55.
        If DGVAutoAndFloating.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(DGVAutoAndFloating.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVAutoAndFloating.DefaultCellStyle.Font, b, DGVAutoAndFloating.Size.Width - 35, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVAutoAndFloating.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGVAutoAndFloating.Size.Width - 40, e.RowBounds.Location.Y)

            End Using

        Else
            Using b As SolidBrush = New SolidBrush(DGVAutoAndFloating.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVAutoAndFloating.DefaultCellStyle.Font, b, DGVAutoAndFloating.Size.Width - 35, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVAutoAndFloating.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGVAutoAndFloating.Size.Width - 55, e.RowBounds.Location.Y)

            End Using
        End If
    End Sub

    Private Sub DGVDetailRelation_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVDetailRelation.RowPostPaint

        ' Uses the same offsets as DGVAutoAndFloating: caption at 35, and numbers at 40 below 1000
        ' rows or 55 from 1000 rows on.
        If DGVDetailRelation.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(DGVDetailRelation.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVDetailRelation.DefaultCellStyle.Font, b, DGVDetailRelation.Size.Width - 35, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVDetailRelation.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGVDetailRelation.Size.Width - 40, e.RowBounds.Location.Y)

            End Using

        Else
            Using b As SolidBrush = New SolidBrush(DGVDetailRelation.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGVDetailRelation.DefaultCellStyle.Font, b, DGVDetailRelation.Size.Width - 35, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGVDetailRelation.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGVDetailRelation.Size.Width - 55, e.RowBounds.Location.Y)

            End Using

        End If

    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint

        ' Uses the same 35, 40 and 55 offsets; keep all four handlers aligned if the font size
        ' changes.
        If DGV.RowCount < 1000 Then
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 35, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)

            End Using

        Else
            Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 35, 6)
                e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)

            End Using

        End If

    End Sub

    Private Sub ChkComGroup_DropDownHide(sender As Object, e As ComboDropDownHideEventArgs) Handles ChkComGroup.DropDownHide
        Try
            ' Turning TopMost on and then off raises the main form above other windows without
            ' leaving it pinned there. If no form named FrmMain is open, OpenForms returns
            ' Nothing, and the resulting exception is caught and ignored.
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception
            Return
        End Try
    End Sub

End Class
