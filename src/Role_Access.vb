' Shows role permissions as a checkable tree, open only to a user named ADMIN in any letter case.
' On load, any other user gets a warning and the form closes before any query runs. Otherwise
' GetAccess reads each role's permission row joined to its role name, closes the shared connection
' and passes each row to CreateTree. The save button is off after every load, and AfterCheck turns
' it on when the user ticks a node.
Partial Public Class Role_Access
    Dim path As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Role_Access_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub Role_Access_Load(sender As Object, e As EventArgs) Handles Me.Load
        If UCase(NamUser) <> "ADMIN" Then
            MessageBox.Show("حق دسترسی به این بخش را دارد Admin فقط کاربر", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            ' Without this exit, GetAccess would still run on a form that is closing.
            Exit Sub
        End If
        GetAccess()
    End Sub

    Private Sub GetAccess()
        Try
            ' Both the success path and the Catch turn the form back on, so a failed load cannot
            ' leave it locked.
            Me.Enabled = False
            TV.Nodes.Clear()
            Dim dt As New DataTable
            dt.Clear()
            If ConectionBank.State = ConnectionState.Open Then
            Else
                ConectionBank.Open()
            End If
            Using cmd As New SqlClient.SqlCommand("SELECT  Define_Role.Name Nam,Define_RolePermission.*  FROM  Define_RolePermission INNER JOIN Define_Role ON Define_Role.Id =Define_RolePermission.Id ORDER By Define_RolePermission.Id", ConectionBank)
                dt.Load(cmd.ExecuteReader)
            End Using
            ' State 0 is ConnectionState.Closed, so Close is called only on a connection that is
            ' not already closed.
            If ConectionBank.State = 0 Then
            Else
                ConectionBank.Close()
            End If
            For i As Integer = 0 To dt.Rows.Count - 1
                CreateTree(dt.Rows(i))
            Next
            Button3.Enabled = False
            Me.Enabled = True

        Catch ex As Exception
            If ConectionBank.State = 0 Then
            Else
                ConectionBank.Close()
            End If
            Button3.Enabled = False
            Me.Enabled = True
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Role_Access", "GetAccess")
        End Try
    End Sub

    ''' <summary>
    ''' GetAccess leaves the save button off because the tree then matches the database. Ticks
    ''' set while the tree is built arrive with TreeViewAction.Unknown, so only the user's own
    ''' changes switch it on.
    ''' </summary>
    Private Sub TV_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TV.AfterCheck
        If e.Action <> TreeViewAction.Unknown Then Button3.Enabled = True
    End Sub

End Class
