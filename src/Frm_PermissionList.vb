Imports System.Data.SqlClient

''' <summary>
''' Tree of the permissions of this accounting (tbl_Define_Permission in Manage_Cyvovo; a row hangs
''' under the row whose ObjectName equals its FrmName, and a two-character Parent_Id is a root).
''' The caller passes the group's chosen permission ids in listPermissionId; confirming replaces it
''' with the ids of the checked nodes, cancelling leaves it as it was.
''' </summary>
Public Class Frm_PermissionList
    Public id_group As Long = 0
    Public id_group_list As New List(Of String)
    Public listPermissionId As New List(Of String)
    Dim checkParent As Boolean = False

    Private Sub Frm_PermissionList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Enabled = False
            TV.Nodes.Clear()
            Dim Dt As New DataTable
            ' The names are stored as CAST(... AS VARBINARY(MAX)) of varchar and nvarchar text.
            Using Da As New SqlDataAdapter("SELECT PermissionId ,FrmName=CAST(FrmName AS VARCHAR(MAX)) ,ObjectName=CAST(ObjectName AS VARCHAR(MAX)) ,Caption=CAST(Caption AS NVARCHAR(MAX)) ,Parent_Id FROM tbl_Define_Permission WHERE accountingId=@accountingId ORDER BY Parent_Id", ManageCyvovoConectionBank)
                Da.SelectCommand.Parameters.AddWithValue("@accountingId", Id_Account)
                Da.Fill(Dt)
            End Using
            ' With no list yet, the permissions of the group and of the chosen preset groups are shown.
            If listPermissionId.Count = 0 AndAlso (id_group <> 0 Or id_group_list.Count > 0) Then
                Dim Groups As New List(Of String)(id_group_list)
                If id_group <> 0 Then Groups.Add(id_group.ToString)
                Dim DtChecked As New DataTable
                Using Da As New SqlDataAdapter("SELECT DISTINCT PermissionId FROM UserGroupPermissionR WHERE UserGroupId IN (SELECT CAST(value AS BIGINT) FROM dbo.SplitStringList(@Groups, ','))", ConectionBank)
                    Da.SelectCommand.Parameters.AddWithValue("@Groups", String.Join(",", Groups))
                    Da.Fill(DtChecked)
                End Using
                listPermissionId = (From r As DataRow In DtChecked.Rows Select CStr(r("PermissionId"))).ToList
            End If
            checkParent = True
            For Each ro As DataRow In Dt.Rows
                Dim Node As New TreeNode(ro("Caption").ToString) With {.Name = ro("ObjectName").ToString, .Tag = ro("PermissionId").ToString}
                Node.Checked = listPermissionId.Contains(ro("PermissionId").ToString)
                Dim Parents() As TreeNode = TV.Nodes.Find(ro("FrmName").ToString, True)
                If ro("Parent_Id").ToString.Length = 2 OrElse Parents.Length = 0 Then
                    TV.Nodes.Add(Node)
                Else
                    Parents(0).Nodes.Add(Node)
                End If
            Next
            checkParent = False
            If TV.Nodes.Count > 0 Then TV.Nodes(0).Expand()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_PermissionList", "GetAccess")
        End Try
        Me.Enabled = True
    End Sub

    Private Sub CheckChildren(Node As TreeNode, Check As Boolean)
        For Each Child As TreeNode In Node.Nodes
            Child.Checked = Check
            CheckChildren(Child, Check)
        Next
    End Sub

    ''' <summary>
    ''' Checking a node checks its children and its parents; unchecking unchecks its children.
    ''' </summary>
    Private Sub TV_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TV.AfterCheck
        If checkParent Then Exit Sub
        checkParent = True
        CheckChildren(e.Node, e.Node.Checked)
        If e.Node.Checked Then
            Dim P As TreeNode = e.Node.Parent
            While P IsNot Nothing
                P.Checked = True
                P = P.Parent
            End While
        End If
        checkParent = False
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        checkParent = True
        For Each Node As TreeNode In TV.Nodes
            Node.Checked = ChkAll.Checked
            CheckChildren(Node, ChkAll.Checked)
        Next
        checkParent = False
    End Sub

    Private Sub GetCheckedNodes(Nodes As TreeNodeCollection, List As List(Of String))
        For Each Node As TreeNode In Nodes
            If Node.Checked Then List.Add(CStr(Node.Tag))
            GetCheckedNodes(Node.Nodes, List)
        Next
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            Dim List As New List(Of String)
            GetCheckedNodes(TV.Nodes, List)
            listPermissionId = List
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_PermissionList", "getCheckedNodes")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
