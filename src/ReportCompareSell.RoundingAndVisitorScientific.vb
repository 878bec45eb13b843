' Handles option controls for a sales comparison report. Both grids get a row-number header
' painted in their rows, and two combo boxes are linked so that a high choice in the first fixes
' the second, which in turn hides a sum checkbox. A rounding-digit box is kept between 0 and 5 by
' plus and minus picture buttons. Visitors are picked through a Visitor_List dialog, and the
' shared AllSelectKala array is read after it closes, then emptied.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class ReportCompareSell
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkShowSumFeInRow As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRoundNumber As System.Windows.Forms.TextBox
    Friend WithEvents TxtVisitor_Scientific As System.Windows.Forms.TextBox
    Friend WithEvents ChkVisitor_Scientific As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdVisitor_Scientific As System.Windows.Forms.TextBox

    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint

        'ردیف

        Using airPen As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)

            ' The header text is drawn at a fixed point 40 pixels in from the grid's right edge,
            ' at Y 6, and is drawn again on every row paint.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, airPen, DGV.Size.Width - 40, 6)

            ' RowIndex is zero-based, so adding 1 makes the first row show 1.
            e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, airPen, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)

        End Using
    End Sub

    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint

        'ردیف

        Using airPen As New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)

            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, airPen, DGV2.Size.Width - 40, 6)

            e.Graphics.DrawString(e.RowIndex + 1, DGV2.DefaultCellStyle.Font, airPen, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)

        End Using
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
        ' Indexes above 3 lock Combo2 at index 3. Setting it raises Combo2_SelectedIndexChanged,
        ' which hides the sum checkbox.
        If Combo1.SelectedIndex > 3 Then

            Combo2.SelectedIndex = 3
            Combo2.Enabled = False

        Else

            Combo2.Enabled = True

        End If
    End Sub

    Private Sub Combo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo2.SelectedIndexChanged
        If Combo2.SelectedIndex = 3 Then
            ' The checkbox is unchecked before it is hidden, so the option cannot stay on while
            ' the user cannot see it.
            ChkShowSumFeInRow.Checked = False
            ChkShowSumFeInRow.Visible = False
        Else
            ChkShowSumFeInRow.Visible = True
        End If
    End Sub

    Private Sub TxtRoundNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRoundNumber.KeyPress
        ' Only digit characters and Backspace reach the box, which keeps the conversions in the
        ' plus and minus handlers from failing on typed letters.
        If Char.IsNumber(e.KeyChar) = False AndAlso e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True

        End If
    End Sub

    Private Sub PicBPlusOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBPlusOne.Click
        Try
            ' Empty text counts as 0, so CDbl below does not fail on an empty string.
            If String.IsNullOrEmpty(TxtRoundNumber.Text.Trim) Then
                TxtRoundNumber.Text = 0
            End If
            ' The upper bound is 5. For example, 4 becomes 5, and after that further clicks leave
            ' it at 5.
            If CDbl(TxtRoundNumber.Text) >= 5 Then
                Exit Sub
            Else
                TxtRoundNumber.Text = CInt(TxtRoundNumber.Text) + 1
            End If
        Catch ex As Exception
            ' Failures go to GetError with the message, the stack trace, the form name and the
            ' handler name.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "ReportCompareSell", "PicBPlusOne_Click")
        End Try
    End Sub

    Private Sub PicBMinusOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBMinusOne.Click
        Try

            If String.IsNullOrEmpty(TxtRoundNumber.Text.Trim) Then
                TxtRoundNumber.Text = 0
            End If

            ' The lower bound is 0, so clicking at 0 leaves the value unchanged.
            If CDbl(TxtRoundNumber.Text) = 0 Then
                Exit Sub
            Else
                TxtRoundNumber.Text = CInt(TxtRoundNumber.Text) - 1
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "ReportCompareSell", "PicBMinusOne_Click")
        End Try
    End Sub

    Private Sub ChkVisitor_Scientific_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVisitor_Scientific.CheckedChanged
        ' Both boxes are cleared in either branch, so toggling always discards an earlier
        ' selection. The name box is editable only while the option is checked.
        If ChkVisitor_Scientific.Checked = True Then
            TxtVisitor_Scientific.Enabled = True
            TxtVisitor_Scientific.Focus()
            TxtVisitor_Scientific.Text = ""
            TxtIdVisitor_Scientific.Text = ""
        Else
            TxtVisitor_Scientific.Enabled = False
            TxtVisitor_Scientific.Text = ""
            TxtIdVisitor_Scientific.Text = ""
        End If

    End Sub

    Private Sub TxtVisitor_Scientific_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtVisitor_Scientific.KeyDown
        ' Enter moves focus to print. The KeyPress handler also returns early on Enter, so the
        ' dialog does not open.
        If e.KeyCode = Keys.Enter Then
            BtnPrint.Focus()
        End If
    End Sub

    Private Sub TxtVisitor_Scientific_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtVisitor_Scientific.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Exit Sub
        End If

        ' Any other key opens the picker with that key as the first search text, limited by the
        ' condition string, with multi-select shown.
        Dim frm As New Visitor_List
        frm.ChkAll.Visible = True
        frm.DGV.Columns("Cln_select").Visible = True
        frm.Conditions_Scientificvisitor = " and Scientific_visitor=1"
        frm.TxtSearch.Text = e.KeyChar
        frm.BtnNewP.Enabled = True
        frm.ShowDialog()
        frm.Dispose()
        ' Marking the key handled keeps the typed character out of the name box.
        e.Handled = True

        TxtVisitor_Scientific.Focus()

        Try

            If AllSelectKala.Length > 0 Then
                ' A comma is added when ids are already present, so new picks are appended. For
                ' example, "7" plus picks 3 and 9 becomes "7,3,9," and the trim below makes it
                ' "7,3,9".
                If TxtIdVisitor_Scientific.Text.Length > 0 Then TxtIdVisitor_Scientific.Text &= ","
                For i = 0 To AllSelectKala.Length - 1
                    TxtVisitor_Scientific.Text &= AllSelectKala(i).Namekala & " , "
                    TxtIdVisitor_Scientific.Text &= AllSelectKala(i).IdKala & ","
                Next
                TxtIdVisitor_Scientific.Text = TxtIdVisitor_Scientific.Text.Substring(0, TxtIdVisitor_Scientific.Text.Length - 1)
                ' Emptying the array stops a later keypress from appending the same selection
                ' again.
                ReDim Preserve AllSelectKala(-1)
            End If

            DGV2.Focus()

        Catch ex As Exception
            ' The array is also emptied on any failure, so stale picks are never carried over.
            ReDim Preserve AllSelectKala(-1)
        End Try
    End Sub
End Class
