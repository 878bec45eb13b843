' Keys in the warehouse, party and goods boxes open a list dialog, then read the choice back from
' the shared Tmp_Namkala and IdKala values once the dialog closes; an empty Tmp_Namkala means
' nothing was picked. The goods box drives a search over the grid's Cln_Code column, which cycles
' through matching rows using iSearch as its resume point. Activation and row deletion put focus
' or selection back into the grid.
Imports System.Data.SqlClient
Partial Public Class FrmNewAnbarHandling
    Inherits System.Windows.Forms.Form

    Private Sub FrmNewAnbarHandling_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Each time the form becomes active again, for instance after one of these list dialogs,
        ' the grid takes focus.
        DGV.Focus()
    End Sub

    Private Sub DGV_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGV.UserDeletedRow
        Try
            ' As in FrmNewAnbar2AnbarTow: after a deletion, selection moves to the name cell
            ' unless the first column is current.
            If DGV.CurrentCell.ColumnIndex > 0 Then
                DGV("cln_name", DGV.CurrentRow.Index).Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the warehouse list that CellEndEdit sends the user to; Delete clears the choice
    ''' back to id 0, the designer's "no warehouse".
    ''' </summary>
    Private Sub txtAnbar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAnbar.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                txtAnbar.Text = ""
                txtAnbarId.Text = "0"
            ElseIf e.KeyCode = Keys.Enter Then
                Using Frm As New Anbar_List
                    Frm.ShowDialog()
                End Using
                ' Tmp_Namkala and IdKala are read only after the dialog has closed; an empty name
                ' leaves the previous warehouse and id as they were.
                txtAnbar.Focus()
                If Tmp_Namkala <> "" Then
                    txtAnbarId.Text = IdKala
                    txtAnbar.Text = Tmp_Namkala
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtEzafatPeopleName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEzafatPeopleName.KeyPress
        Try
            ' Enter passes through so focus can move on; any other key opens People_List with that
            ' key as its starting search text.
            If e.KeyChar = Chr(13) Then Exit Sub
            Using Select_People As New People_List
                Select_People.TxtSearch.Text = e.KeyChar
                Select_People.ShowDialog()
            End Using
            ' Handled keeps the typed key out of the box, since the picked name replaces its text.
            e.Handled = True
            txtEzafatPeopleName.Focus()
            If Not PublicFunction.Tmp_Namkala = "" Then
                txtEzafatPeopleName.Text = PublicFunction.Tmp_Namkala
                TxtIdPeople.Text = PublicFunction.IdKala
            Else
                txtEzafatPeopleName.Text = ""
                TxtIdPeople.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtKsuratPeopleName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKsuratPeopleName.KeyPress
        Try
            ' Works the same as the surplus party box, but fills TxtIdpeople2 for the shortage.
            If e.KeyChar = Chr(13) Then Exit Sub
            Using Select_People As New People_List
                Select_People.TxtSearch.Text = e.KeyChar
                Select_People.ShowDialog()
            End Using
            e.Handled = True
            TxtKsuratPeopleName.Focus()
            If Not PublicFunction.Tmp_Namkala = "" Then
                TxtKsuratPeopleName.Text = PublicFunction.Tmp_Namkala
                TxtIdpeople2.Text = PublicFunction.IdKala
            Else
                TxtKsuratPeopleName.Text = ""
                TxtIdpeople2.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The goods search box: a key opens the goods list, as FrmPrimaryKala_TTAC's TxtNameKala does.
    ''' </summary>
    Private Sub TxtNamKala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNamKala.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using kala As New Kala_List
            kala.TxtSearch.Text = e.KeyChar
            kala.ShowDialog()
        End Using
        e.Handled = True
        TxtNamKala.Focus()
        If Tmp_Namkala <> "" Then
            TxtNamKala.Text = Tmp_Namkala
            txtIdKala.Text = IdKala
            ' A new goods pick resets iSearch, so the next Enter search starts from the first row.
            iSearch = 0
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the search; Enter selects the next grid row holding the picked goods, starting
    ''' after the last match (iSearch) and wrapping to the top.
    ''' </summary>
    Private Sub TxtNamKala_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNamKala.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                TxtNamKala.Text = ""
                txtIdKala.Text = ""
                iSearch = 0
            ElseIf e.KeyCode = Keys.Enter And txtIdKala.Text <> "" Then
                For n As Integer = 0 To DGV.RowCount - 1
                    ' The index wraps with Mod. With 5 rows and iSearch 3, rows 3, 4, 0, 1 and 2
                    ' are checked in that order. An iSearch equal to RowCount, left by a match in
                    ' the last row, wraps back to 0.
                    Dim i As Integer = (iSearch + n) Mod DGV.RowCount
                    If Convert.ToString(DGV.Item("Cln_Code", i).Value) = txtIdKala.Text Then
                        DGV.CurrentCell = DGV.Item("cln_name", i)
                        ' If no row matches, the loop ends with both the current cell and iSearch
                        ' unchanged.
                        iSearch = i + 1
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
