' Manages the item grid of a transfer form between two warehouses, along with the text box used to
' edit its cells. Row painting draws row numbers and shades locked cells. Key handlers on the
' editing box either open an item-picker dialog for the name column or filter what can be typed in
' the numeric columns. The picker's choice comes back through PublicFunction fields, which are
' read after ShowDialog returns. The form fields BarcodeStat, KalDup, Barcode and
' InComFromKalaselect steer which branch runs.
Imports System.Data.SqlClient

Partial Public Class FrmNewAnbar2AnbarTow
    Inherits System.Windows.Forms.Form

	Private Sub DGV1_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowLeave

		Try
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Draws a fixed caption near the top right and the 1-based row number at each row's right
	''' edge, 40 pixels inside the grid width, so row index 0 shows "1".
	''' </summary>
	Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
		Using sb As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
			e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, sb, DGV1.Size.Width - 40, 5)
			e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV1.DefaultCellStyle.Font, sb, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
		End Using

		' The gray cln_b cell marks the same rule the KeyPress handler enforces: cln_b accepts no
		' typing while Cln_DK is False.
		If DGV1.Item("Cln_DK", e.RowIndex).Value = False Then
			DGV1.Rows(e.RowIndex).Cells("cln_b").Style.BackColor = Color.Gainsboro
		Else
			DGV1.Rows(e.RowIndex).Cells("cln_b").Style.BackColor = Nothing
		End If
		' Cln_Mon is only ever shaded here, never reset, while the flag is set.
		If PublicFunction.ShowFeInTranslateAnbar Then
			DGV1.Rows(e.RowIndex).Cells("Cln_Mon").Style.BackColor = Color.Gainsboro
		End If

	End Sub

	Private Sub DGV1_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGV1.UserDeletedRow
		Try
			' After a user deletion, focus moves back to the name cell of the new current row; any
			' exception, such as having no current cell, is swallowed.
			If DGV1.CurrentCell.ColumnIndex > 0 Then
				DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown
		Try

			' Delete and Enter are consumed before the blank-name check runs.
			If e.KeyCode = Keys.Delete Then
				e.Handled = True
				Exit Sub
			End If
			If e.KeyCode = Keys.Enter Then
				e.Handled = True
				Exit Sub
			End If

			' A row without an item name gets every keystroke swallowed and its item cells
			' blanked, so quantity or unit can't be entered for an empty row; Cln_Fe and Cln_Mon
			' are left untouched.
			If Trim(DGV1("cln_name", DGV1.CurrentRow.Index).Value) = "" Then
				e.Handled = True
				DGV1("cln_name", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_ManualCode", DGV1.CurrentRow.Index).Value = ""
				DGV1("cln_count", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
				DGV1("cln_b", DGV1.CurrentRow.Index).Value = ""
				DGV1("cln_type", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False
				DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = ""
				DGV1("Cln_Vahed", DGV1.CurrentRow.Index).Value = ""
			End If

		Catch ex As Exception

		End Try
	End Sub


	Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress

		' The picker opens in the name column when barcode mode is off, or on a space in any mode;
		' the typed character seeds the picker's search box.
		If (DGV1.CurrentCell.ColumnIndex = DGV1.Columns.Item("cln_name").Index And BarcodeStat = False) Or (DGV1.CurrentCell.ColumnIndex = DGV1.Columns.Item("cln_name").Index And e.KeyChar = " ") Then
			FirstLoad = 0
			e.Handled = True
			Using Kala_Anbar_List_M As New Kala_Anbar_List_M
				' The source warehouse is handed to the picker through SelectAnbarId, which is
				' reset to 0 right after the dialog closes.
				PublicFunction.SelectAnbarId = CLng(cmbFromAnbar.SelectedValue)
				Kala_Anbar_List_M.TxtStateShowKala.Text = 0
				Kala_Anbar_List_M.TxtSearch.Text = e.KeyChar
				Kala_Anbar_List_M.ShowDialog()
			End Using
			e.Handled = True
			PublicFunction.SelectAnbarId = 0
			Barcode = False
			' An empty Tmp_Namkala means nothing was chosen, so the else branch just reselects the
			' name cell.
			If PublicFunction.Tmp_Namkala <> "" Then
				Dim Kod_Kala_From_DGV As Long = 0

				' With KalDup on, picking an item already in the grid adds to that row instead.
				' The count grows by DK_KOL, Cln_AllJoz by DK_JOZ (each 1 when not positive), and
				' Cln_Mon becomes Cln_AllJoz times Cln_Fe rounded to 0 decimals. For example, a
				' count of "2/5" with DK_KOL 3 becomes "5/5", since "/" serves as the displayed
				' decimal point.
				If KalDup = True Then
					Dim i As Integer = 0
					For Each Dr As DataGridViewRow In DGV1.Rows
						' A DBNull or blank Cln_Code counts as 0 for the match.
						Kod_Kala_From_DGV = IIf(DGV1.Rows(i).Cells("Cln_Code").Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(i).Cells("Cln_Code").Value), 0, DGV1.Rows(i).Cells("Cln_Code").Value)
						If Kod_Kala_From_DGV = PublicFunction.IdKala Then
							DGV1("cln_count", i).Value = (CDbl(DGV1("cln_count", i).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_KOL <= 0, 1, PublicFunction.DK_KOL)).ToString.Replace(".", "/")
							DGV1("Cln_AllJoz", i).Value = (CDbl(DGV1("Cln_AllJoz", i).Value.ToString.Replace("/", ".")) + If(PublicFunction.DK_JOZ <= 0, 1, PublicFunction.DK_JOZ)).ToString.Replace(".", "/")
							DGV1("Cln_Mon", i).Value = FormatNumber((If(DGV1("Cln_AllJoz", i).Value.ToString.Replace("/", ".") = "", 1, CDbl(DGV1("Cln_AllJoz", i).Value.ToString.Replace("/", "."))) * CDbl(DGV1("Cln_Fe", i).Value)), 0)

							DGV1.AllowUserToAddRows = True
							DGV1("cln_name", DGV1.RowCount - 1).Selected = True
							Exit Sub
						End If
						i = i + 1
					Next
				End If

				' A new item fills the current row from the picker values, with price, old price,
				' amount and cln_b starting at 0.
				DGV1("cln_name", DGV1.CurrentRow.Index).Value = PublicFunction.Tmp_Namkala
				DGV1("Cln_ManualCode", DGV1.CurrentRow.Index).Value = PublicFunction.Manualid
				DGV1("cln_count", DGV1.CurrentRow.Index).Value = PublicFunction.KolCount
				DGV1("Cln_Disc", DGV1.CurrentRow.Index).Value = ""
				DGV1("cln_b", DGV1.CurrentRow.Index).Value = 0
				DGV1("cln_type", DGV1.CurrentRow.Index).Value = PublicFunction.Tmp_OneGroup + " - " + PublicFunction.Tmp_TwoGroup
				DGV1("Cln_Code", DGV1.CurrentRow.Index).Value = PublicFunction.IdKala
				DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = PublicFunction.DK
				DGV1("Cln_KOL", DGV1.CurrentRow.Index).Value = PublicFunction.DK_KOL
				DGV1("Cln_JOZ", DGV1.CurrentRow.Index).Value = PublicFunction.DK_JOZ
				DGV1("Cln_Vahed", DGV1.CurrentRow.Index).Value = PublicFunction.TmpVahed
				DGV1("Cln_Fe", DGV1.CurrentRow.Index).Value = 0
				DGV1("Cln_FeOLD", DGV1.CurrentRow.Index).Value = 0
				DGV1("Cln_AllJoz", DGV1.CurrentRow.Index).Value = PublicFunction.JozCount
				DGV1("Cln_Mon", DGV1.CurrentRow.Index).Value = 0
				DGV1.EndEdit()
				' On the first row, the source warehouse combo is set to the warehouse returned by
				' the picker.
				If DGV1.CurrentRow.Index = 0 Then
					cmbFromAnbar.SelectedValue = PublicFunction.Idanbar
				End If
				Try
					DGV1("cln_name", DGV1.CurrentRow.Index).Selected = False
				Catch ex As Exception

				End Try
				' This flag is set to 1 after a picker fill and back to 0 by each numeric-column
				' branch below.
				InComFromKalaselect = 1
			Else
				DGV1.Focus()
				Try
					DGV1("Cln_Vahed", DGV1.CurrentRow.Index).Selected = True
					DGV1("cln_name", DGV1.CurrentRow.Index).Selected = True
				Catch ex As Exception

				End Try

			End If
		Else
			Barcode = True
			If DGV1.CurrentCell.ColumnIndex = DGV1.Columns.Item("cln_b").Index Then
				InComFromKalaselect = 0
				' cln_b takes only digits, backspace and tab, and only when the row has a name and
				' Cln_DK is True. A first "." is turned into "/"; a second stays swallowed by the
				' IsNumber check, so "1.5" types as "1/5".
				If DGV1("cln_name", DGV1.CurrentRow.Index).Value = "" Or DGV1("Cln_DK", DGV1.CurrentRow.Index).Value = False Then
					e.Handled = True
					Exit Sub
				Else

					If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
					If e.KeyChar = vbBack Then e.Handled = False
					If e.KeyChar = vbTab Then e.Handled = False
					If e.KeyChar = "." Then
						If InStr(txt_dgv.Text, "/") = 0 Then
							e.Handled = False
							e.KeyChar = "/"
						End If
					End If
				End If
			End If

			' cln_count follows the same filtering as cln_b but needs only a non-empty name.
			If DGV1.CurrentCell.ColumnIndex = DGV1.Columns.Item("cln_count").Index Then
				InComFromKalaselect = 0
				If DGV1("cln_name", DGV1.CurrentRow.Index).Value = "" Then
					e.Handled = True
					Exit Sub
				Else

					If Char.IsNumber(e.KeyChar) = False Then e.Handled = True
					If e.KeyChar = vbBack Then e.Handled = False
					If e.KeyChar = vbTab Then e.Handled = False
					If e.KeyChar = "." Then
						If InStr(txt_dgv.Text, "/") = 0 Then
							e.Handled = False
							e.KeyChar = "/"
						End If
					End If
				End If
			End If
			' Cln_Fe blocks all input on a nameless row and otherwise applies no character filter.
			If (DGV1.CurrentCell.ColumnIndex = DGV1.Columns.Item("Cln_Fe").Index) Then
				InComFromKalaselect = 0
				If (DGV1("cln_name", DGV1.CurrentRow.Index).Value = "") Then
					e.Handled = True
					Exit Sub
				Else

				End If
			Else

			End If
		End If

	End Sub

End Class
