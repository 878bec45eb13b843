Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Transactions

Partial Public Class Role_Access
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The role of the selected node: its top-level ancestor, whose Name is the role Id.
    ''' </summary>
    Private Function SelectedRole() As TreeNode
        ' Walks up from the selected node to its top-level ancestor, so a child permission node
        ' resolves to the role it sits under; with nothing selected the caller gets Nothing.
        Dim Node As TreeNode = TV.SelectedNode
        If Node Is Nothing Then Return Nothing
        While Node.Parent IsNot Nothing
            Node = Node.Parent
        End While
        Return Node
    End Function

    ''' <summary>
    ''' Gives every role that has no permission row one, so it shows in the tree to be ticked.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            ' The shared connection is opened only if not already open, and it is closed on both
            ' the success and the error path.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' NOT IN picks only roles that lack a row, so repeated clicks add no duplicates; only
            ' Id is inserted, so the flag columns take their column defaults.
            Using cmd As New SqlCommand("INSERT INTO Define_RolePermission(Id) SELECT Id FROM Define_Role WHERE Id NOT IN (SELECT Id FROM Define_RolePermission)", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Role_Access", "BtnOk_Click")
            ' On failure the tree is not reloaded by GetAccess.
            Exit Sub
        End Try
        GetAccess()
    End Sub

    ''' <summary>
    ''' Deletes the selected role's permission row after the user confirms, then calls GetAccess.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Role As TreeNode = SelectedRole()
        If Role Is Nothing Then
            MessageBox.Show("نقش را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Answering No leaves the row untouched.
        If MessageBox.Show("آيا براي حذف دسترسی " & Role.Text & " مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("DELETE FROM Define_RolePermission WHERE Id=@Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", Role.Name)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Role_Access", "Button1_Click")
            Exit Sub
        End Try
        GetAccess()
    End Sub

    ''' <summary>
    ''' Rebuilds the access rows of the selected role's users from its saved permissions
    ''' (Upsert_UserAccess, mode U).
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Role As TreeNode = SelectedRole()
        If Role Is Nothing Then
            MessageBox.Show("نقش را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Button3.Enabled Then
            MessageBox.Show("ابتدا تغییرات را ذخیره کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim Users As New DataTable
            ' Users belong to the role whose Id is the role node's Name.
            Using cmd As New SqlCommand("SELECT Id FROM Define_User WHERE RoleID=@RoleID", ConectionBank)
                cmd.Parameters.AddWithValue("@RoleID", Role.Name)
                ' The ids are loaded into a table before the loop, so the reader is closed before
                ' the stored procedure runs on the same connection.
                Users.Load(cmd.ExecuteReader)
            End Using
            For Each R As DataRow In Users.Rows
                ' Each user gets a separate call outside any transaction, so an error midway
                ' leaves earlier users already rebuilt.
                Using cmd As New SqlCommand("Upsert_UserAccess", ConectionBank)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@Mode", "U")
                    cmd.Parameters.AddWithValue("@UserID", R("Id"))
                    cmd.ExecuteNonQuery()
                End Using
            Next
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            MessageBox.Show("دسترسی کاربران " & Role.Text & " تغییر کرد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Role_Access", "Button2_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Writes every role's flags back to Define_RolePermission: for each code of TreeLayout the
    ''' string GetString builds, encrypted as Get_Access_Form reads it. A code whose string is ""
    ''' (a node missing or its guard failing) keeps its stored value.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' All role updates run in one transaction, so a failure on any role leaves every row as it
        ' was.
        Dim trx As New CommittableTransaction()
        Try
            ' The provider uses Security's Kiv and Kkey, the same pair Select_Module uses when it
            ' decrypts.
            Dim des As New DESCryptoServiceProvider
            Dim sec As New Security
            des.IV = sec.Kiv
            des.Key = sec.Kkey
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Enlisting ties every command on this connection to trx until Commit or Rollback.
            ConectionBank.EnlistTransaction(trx)
            ' Each top-level node is one role, and its index i is what GetString reads the flags
            ' by.
            For i As Integer = 0 To TV.Nodes.Count - 1
                Using cmd As New SqlCommand("", ConectionBank)
                    Dim SetList As String = ""
                    For Each Item As String In TreeLayout
                        ' The code is the text before the first ":", without trailing "?"; for
                        ' example, "Sales?:x" gives "Sales".
                        Dim F As String = Item.Substring(0, Item.IndexOf(":")).TrimEnd("?"c)
                        ' When two layout items give the same code, only the first one is written.
                        If cmd.Parameters.Contains("@" & F) Then Continue For
                        Dim Flags As String = GetString(F, i)
                        If Flags = "" Then Continue For
                        ' For the codes A then B, this builds "[A]=@A,[B]=@B".
                        SetList &= IIf(SetList = "", "", ",") & "[" & F & "]=@" & F
                        cmd.Parameters.Add("@" & F, SqlDbType.VarBinary).Value = sec.StringEncrypt(Flags, des.CreateEncryptor)
                    Next
                    ' A role with no code to write sends no UPDATE.
                    If SetList = "" Then Continue For
                    cmd.CommandText = "UPDATE Define_RolePermission SET " & SetList & " WHERE Id=@Id"
                    cmd.Parameters.AddWithValue("@Id", TV.Nodes(i).Name)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            trx.Commit()
            trx.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Button2 refuses to run while Button3 is enabled, so disabling it here after the
            ' commit allows the user rebuild.
            Button3.Enabled = False
        Catch ex As Exception
            ' Rolling back undoes the updates of the roles already written.
            trx.Rollback()
            trx.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Role_Access", "Button3_Click")
        End Try
    End Sub

    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TV.AfterSelect
        ' Keeps the full path of the last selected node in the form's path field.
        path = e.Node.FullPath
    End Sub
End Class
