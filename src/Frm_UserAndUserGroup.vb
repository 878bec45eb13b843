Imports System.Data.SqlClient

''' <summary>
''' Links users to user groups (UserAndUserGroupR). Picking a user ticks the groups it belongs to;
''' saving replaces that user's links with the ticked groups.
''' </summary>
Public Class Frm_UserAndUserGroup
    ''' <summary>
    ''' Held as a field because it is the grid's data source; the rows whose Cln_Id and Cln_Select
    ''' cells are read on save come from it.
    ''' </summary>
    Dim DtGroup As New DataTable

    Private Sub Frm_UserAndUserGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DtUser As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,Nam FROM Define_User ORDER BY Id", DataSource)
                Da.Fill(DtUser)
            End Using
            Using Da As New SqlDataAdapter("SELECT UserGroupId ,GroupName FROM Define_UserGroup ORDER BY UserGroupId", DataSource)
                Da.Fill(DtGroup)
            End Using
            ' With generated columns off, the grid keeps only its designer columns, which the code
            ' reads as Cln_Id and Cln_Select.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = DtGroup
            ' DisplayMember and ValueMember are set before DataSource, so when binding selects the
            ' first user, SelectedValue is already its Id and its groups get ticked.
            LstUser.DisplayMember = "Nam"
            LstUser.ValueMember = "Id"
            LstUser.DataSource = DtUser
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "Frm_UserAndUserGroup_Load")
        End Try
    End Sub

    Private Sub LstUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstUser.SelectedIndexChanged
        Try
            ' Skips the moments during binding when there is no selection or SelectedValue is
            ' still the whole row rather than an Id.
            If LstUser.SelectedValue Is Nothing OrElse TypeOf LstUser.SelectedValue Is DataRowView Then Exit Sub
            Dim DtR As New DataTable
            Using Da As New SqlDataAdapter("SELECT UserGroupId FROM UserAndUserGroupR WHERE UserId=@UserId", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@UserId", CLng(LstUser.SelectedValue))
                Da.Fill(DtR)
            End Using
            Dim Groups = (From r As DataRow In DtR.Rows Select CLng(r("UserGroupId"))).ToList
            For Each R As DataGridViewRow In DGV.Rows
                ' Every row is set, true or false, so ticks from the previously picked user do not
                ' carry over; for a user in groups 2 and 5, only those two rows end up ticked.
                R.Cells("Cln_Select").Value = Groups.Contains(CLng(R.Cells("Cln_Id").Value))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "LstUser_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If LstUser.SelectedValue Is Nothing Then
                MessageBox.Show("کاربر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' EndEdit commits a check box still being edited, so its tick is counted.
            DGV.EndEdit()
            Dim UserId As Long = CLng(LstUser.SelectedValue)
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                ' The user's links are replaced wholesale: all are deleted, then one row is
                ' inserted per ticked group, so saving with nothing ticked leaves the user in no
                ' group.
                Using Cmd As New SqlCommand("DELETE FROM UserAndUserGroupR WHERE UserId=@UserId", ConectionBank, Tr)
                    Cmd.Parameters.AddWithValue("@UserId", UserId)
                    Cmd.ExecuteNonQuery()
                End Using
                For Each R As DataGridViewRow In DGV.Rows
                    ' An untouched check box cell holds Nothing, which counts as not ticked.
                    If CBool(If(R.Cells("Cln_Select").Value, False)) Then
                        Using Cmd As New SqlCommand("INSERT INTO UserAndUserGroupR (UserId,UserGroupId,CreatorId) VALUES (@UserId,@UserGroupId,@CreatorId)", ConectionBank, Tr)
                            Cmd.Parameters.AddWithValue("@UserId", UserId)
                            Cmd.Parameters.AddWithValue("@UserGroupId", CLng(R.Cells("Cln_Id").Value))
                            Cmd.Parameters.AddWithValue("@CreatorId", Id_User)
                            Cmd.ExecuteNonQuery()
                        End Using
                    End If
                Next
                ' If any command throws, the transaction is disposed without a commit and rolled
                ' back, so the user's old links stay.
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "ارتباط کاربر و گروه کاربری", "ثبت", "کاربر: " & LstUser.Text, "")
            MessageBox.Show("ثبت موفقیت آمیز بود", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
