' Lets only a user whose name is ADMIN, in any letter case, edit permissions. The form shows them
' as a tree, ticks the ones already granted, and on save sends the ImageKeys of the ticked nodes
' to the update call. Two flags coordinate the check events. checkParent stops AfterCheck from
' cascading to children while the code ticks nodes itself. goCheckChild is set by BeforeCheck and
' used by the NodeMouseClick that follows, so a click that changed a checkbox also updates the
' ancestors.
Imports System.Security.Cryptography
Public Class Frm_User_Access3_New
    Dim checkParent As Boolean = False
    Dim goCheckChild As Boolean = False
    Dim listPermissionId As New List(Of String)

    Private Sub User_Access3_New_Load(sender As Object, e As EventArgs) Handles Me.Load
        If UCase(NamUser) <> "ADMIN" Then
            MessageBox.Show("دسترسی برای کاربر غیر Admin امکان پذیر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        GetAccess()
    End Sub
    Private Sub GetAccess()
        Try
            Dim des As New DESCryptoServiceProvider
            Dim Sec As New Security
            des.IV = Sec.Kiv
            des.Key = Sec.Kkey
            ' The form is disabled while the tree is rebuilt and is enabled again after the Catch,
            ' even when loading fails.
            Me.Enabled = False
            TV.Nodes.Clear()
            Dim nodes() As TreeNode
            Dim dt_Access As New DataTable
            Dim dt_AccessChecked As New DataTable
            dt_Access.Clear()
            dt_AccessChecked.Clear()

            dt_Access = Select_Module.Get_All_Permission_UserAccess3
            dt_AccessChecked = Select_Module.Get_All_Checked_Permission_UserAccess3

            ' Each node is keyed by objectName and stores PermissionId as its ImageKey, which is
            ' what getCheckedNodes later reads back. A row is nested under the node whose key
            ' equals its FrmName, so that node must already have been added by an earlier row.
            For Each ro As DataRow In dt_Access.Rows
                Try
                    ' Rows whose Parent_Id is exactly two characters long become root nodes.
                    If ro("Parent_Id").Length = 2 Then
                        TV.Nodes.Add(ro("objectName").ToString, ro("Caption").ToString, ro("PermissionId").ToString)
                    Else
                        nodes = TV.Nodes.Find(ro("FrmName").ToString, True)
                        ' Find returns an empty array rather than Nothing when no key matches, so
                        ' First throws and the inner Catch skips that row.
                        If nodes IsNot Nothing Then
                            nodes.First.Nodes.Add(ro("objectName").ToString, ro("Caption").ToString, ro("PermissionId").ToString)
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next

            ' The flag stops AfterCheck from ticking children, so exactly the stored permissions
            ' are restored.
            checkParent = True
            For Each row As DataRow In dt_AccessChecked.Rows
                Try
                    nodes = TV.Nodes.Find(row("objectName").ToString, True)
                    If nodes IsNot Nothing Then
                        nodes.First.Checked = True
                    End If
                Catch ex As Exception
                End Try
            Next
            checkParent = False
            ' Every programmatic tick above fired BeforeCheck, which set this flag, so it is
            ' cleared before the user's first click.
            goCheckChild = False

            ' This needs at least two root nodes. With fewer, the exception is logged and the tree
            ' stays as built.
            ' Loading the ticks fired AfterCheck, which enabled save, so it is turned off again
            ' until the user makes a change.
            btn_save.Enabled = False
            TV.Nodes(0).Expand()
            TV.Nodes(1).Expand()
        Catch ex As Exception
            GetError(ex.ToString, "Frm_PermissionList", "GetAccess")
        End Try
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets every root and all its descendants to the given state.
    ''' </summary>
    Private Sub checkAll(ByVal check As Boolean)
        Try
            For Each parentNode As TreeNode In TV.Nodes
                parentNode.Checked = check
                checkAllChildren(parentNode, check)
            Next
        Catch ex As Exception
            GetError(ex.ToString, "User_Access3_New", "checkAll")
        End Try
    End Sub
    ''' <summary>
    ''' Walks up from the node and gives each ancestor the same state. Callers set checkParent
    ''' first, so these changes do not cascade into siblings.
    ''' </summary>
    Private Sub checkAllParent(ByVal ChaildNode As TreeNode, ByVal check As Boolean)
        Dim ParentNode As TreeNode = ChaildNode.Parent
        If ParentNode IsNot Nothing Then
            ParentNode.Checked = check
            checkAllParent(ParentNode, check)
        End If
    End Sub
    Private Sub checkAllChildren(ByVal parentNode As TreeNode, ByVal check As Boolean)
        For Each childNode As TreeNode In parentNode.Nodes
            childNode.Checked = check
            checkAllChildren(childNode, check)
        Next childNode
    End Sub
    ''' <summary>
    ''' Collects ids in pre-order and only descends through checked nodes. For example, if root A is
    ''' checked with children B checked and C unchecked, the list is A's id then B's id. A checked
    ''' node under an unchecked parent is never collected.
    ''' </summary>
    Private Sub getCheckedNodes()
        Try
            listPermissionId.Clear()
            For Each parentNode As TreeNode In TV.Nodes
                If parentNode.Checked Then
                    listPermissionId.Add(parentNode.ImageKey)
                    GetAllChildren(parentNode)
                End If
            Next

        Catch ex As Exception
            GetError(ex.ToString, "Frm_PermissionList", "getCheckedNodes")
        End Try
    End Sub
    Private Sub GetAllChildren(ByVal parentNode As TreeNode)
        For Each childNode As TreeNode In parentNode.Nodes
            If childNode.Checked Then
                listPermissionId.Add(childNode.ImageKey)
                GetAllChildren(childNode)
            End If
        Next
    End Sub
    Private Sub TV_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterCheck
        ' Each child set here fires AfterCheck again, so the cascade repeats at each level. Any
        ' check change, including a programmatic one, enables save.
        If Not checkParent Then
            'Check / Uncheck all child nodes
            checkAllChildren(e.Node, e.Node.Checked)
        End If
        btn_save.Enabled = True
    End Sub
    Private Sub TV_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TV.NodeMouseClick
        ' The flag is true only if a check change happened since the last click, so plain
        ' selection clicks do nothing.
        If goCheckChild Then
            TV_MouseClick_KeyUp(e.Node)
        End If
        goCheckChild = False
    End Sub
    Private Sub TV_MouseClick_KeyUp(ByVal node As TreeNode)
        Try
            ' An unchecked parent takes the node's state, which pulls the whole ancestor chain
            ' along. For a root node Parent is Nothing, so this throws and only the Catch runs;
            ' the root's children were already cascaded by AfterCheck.
            If Not node.Parent.Checked Then
                checkParent = True
                checkAllParent(node, node.Checked)
            End If

            checkAllChildren(node, node.Checked)
            checkParent = False
            goCheckChild = False
        Catch ex As Exception
            goCheckChild = False
        End Try
    End Sub
    Private Sub TV_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TV.KeyUp
        ' Key value 32 is the space bar, which toggles the selected node's checkbox, so keyboard
        ' toggles get the same ancestor handling as clicks.
        If e.KeyValue = 32 AndAlso TV.SelectedNode IsNot Nothing AndAlso TV.SelectedNode.IsSelected Then
            TV_MouseClick_KeyUp(TV.SelectedNode)
        End If
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click

        getCheckedNodes()

        ' Only checked nodes reached through checked ancestors are sent.
        Dim res As Long = Update_Module.update_Permission_UserAccess3(listPermissionId)

        Me.Close()
    End Sub

    Private Sub GetKey(e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then 'Help
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Level.htm")
        ElseIf e.KeyCode = Keys.F2 Then
        ElseIf e.KeyCode = Keys.F3 Then
        ElseIf e.KeyCode = Keys.F4 Then
        ElseIf e.KeyCode = Keys.F5 Then
            GetAccess()
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 saves only after a change has enabled the button; F5 reloads the tree from the
            ' database.
            If btn_save.Enabled Then
                btn_save_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub TV_BeforeCheck(sender As Object, e As TreeViewCancelEventArgs) Handles TV.BeforeCheck
        ' Fires before every check change, including ones made in code.
        goCheckChild = True
    End Sub
End Class
