Imports System.Data.SqlClient

''' <summary>
''' Picker of user groups (Define_UserGroup). The picked group goes back in Tmp_Namkala (name) and
''' IdKala (UserGroupId); an empty Tmp_Namkala means nothing was picked.
''' </summary>
Public Class Frm_showUserGroup
    ''' <summary>
    ''' Loaded once in Load; searching filters its DefaultView rather than querying again.
    ''' </summary>
    Dim Dt As New DataTable

    Private Sub Frm_showUserGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Both outputs are cleared on open, so closing the window without a pick leaves
            ' Tmp_Namkala empty.
            Tmp_Namkala = ""
            IdKala = 0
            ' Only the designer's columns are shown; BtnSelect_Click reads them by the names
            ' Cln_Name and Cln_Id.
            DGV.AutoGenerateColumns = False
            Using Da As New SqlDataAdapter("SELECT UserGroupId ,GroupName FROM Define_UserGroup ORDER BY UserGroupId", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_showUserGroup", "GetUserGroup")
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Quotes are doubled, and [, % and * are wrapped in brackets so they match literally in
        ' LIKE; for example "50%" becomes GroupName Like '%50[%]%'.
        Dt.DefaultView.RowFilter = If(TxtSearch.Text.Trim = "", "", "GroupName Like '%" & TxtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'")
    End Sub

    Private Sub TxtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSearch.KeyDown
        If e.KeyCode = Keys.Down Then DGV.Focus()
        If e.KeyCode = Keys.Enter Then BtnSelect_Click(Nothing, Nothing)
    End Sub

    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        ' With no current row, such as after a filter that matches nothing, nothing is picked and
        ' the window stays open.
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Tmp_Namkala = CStr(DGV.CurrentRow.Cells("Cln_Name").Value)
        IdKala = CLng(DGV.CurrentRow.Cells("Cln_Id").Value)
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Row index -1 is the header row, so a double-click there is ignored.
        If e.RowIndex >= 0 Then BtnSelect_Click(Nothing, Nothing)
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        ' Enter picks the current row and Escape cancels, through the same handlers as the
        ' buttons.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            BtnSelect_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            BtnCancel_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Cancel clears both outputs the same way Load does, so the caller sees an empty name.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Tmp_Namkala = ""
        IdKala = 0
        Me.Close()
    End Sub
End Class
