' Shows the active catalog categories as a checkable tree and saves the checked category IDs into
' dbo.StoreCategoryR. LoadCategories fills CategoryTable first, AddChildCategories builds the tree
' recursively from it, and the saved IDs are then applied as checks. Checking rules are enforced
' together: a child can be checked only under a checked parent, a check or uncheck cascades to all
' descendants, and the select-all box follows the tree. The UpdatingChecks flag is shared state
' that mutes the check handlers while code, rather than the user, changes check marks.
Imports System.Data.SqlClient

Public Class FrmStoreCategoryR
    ''' <summary>
    ''' Holds every active category row, with columns Id, Name and ParentID; AddChildCategories
    ''' queries it, so it must be filled before the tree is built.
    ''' </summary>
    Dim CategoryTable As DataTable
    ''' <summary>
    ''' Set while check marks are changed in code so BeforeCheck, AfterCheck and
    ''' ChkSelectAll_CheckedChanged return at once instead of re-entering or blocking the change.
    ''' </summary>
    Dim UpdatingChecks As Boolean = False

    Private Sub FrmStoreCategoryR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TvCategory.CheckBoxes = True
        Me.TvCategory.FullRowSelect = True
        Me.TvCategory.HideSelection = False
        Me.TvCategory.ShowLines = True
        Me.TvCategory.ShowRootLines = True
        Me.TvCategory.ShowPlusMinus = True

        Me.ChkSelectAll.Checked = False

        LoadCategories()

        If Me.TvCategory.Nodes.Count > 0 Then
            Me.TvCategory.TopNode = Me.TvCategory.Nodes(0)
            Me.TvCategory.SelectedNode = Me.TvCategory.Nodes(0)
            Me.TvCategory.Nodes(0).EnsureVisible()
            Me.TvCategory.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the set of previously saved category IDs, an empty set when none are stored, or
    ''' Nothing when the read fails.
    ''' </summary>
    Private Function LoadSavedCategories() As HashSet(Of Integer)
        Try
            Dim SelectedIDs As New HashSet(Of Integer)

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Using Command As New SqlCommand("SELECT IdCategory FROM dbo.StoreCategoryR", ConectionBank)
                Using Reader As SqlDataReader = Command.ExecuteReader()
                    While Reader.Read()
                        SelectedIDs.Add(Convert.ToInt32(Reader("IdCategory")))
                    End While
                End Using
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            Return SelectedIDs

        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategoryR", "LoadSavedCategories")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Walks the whole tree depth-first, checking each node whose Tag ID is in the set and clearing
    ''' every other node.
    ''' </summary>
    Private Sub ApplySavedChecks(ByVal Nodes As TreeNodeCollection, ByVal SelectedIDs As HashSet(Of Integer))
        For Each Node As TreeNode In Nodes
            Dim CategoryID As Integer = Convert.ToInt32(Node.Tag)
            Node.Checked = SelectedIDs.Contains(CategoryID)
            ApplySavedChecks(Node.Nodes, SelectedIDs)
        Next
    End Sub

    ''' <summary>
    ''' Runs while UpdatingChecks is set, so the parent-first rule in BeforeCheck does not block
    ''' restoring saved checks.
    ''' </summary>
    Private Sub LoadCategories()
        CategoryTable = New DataTable()
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Using Command As New SqlCommand("  SELECT Id, Name, Parent AS ParentID FROM CatalogCategory WHERE ActiveCategory = 1 ORDER BY Name", ConectionBank)
                Using Adapter As New SqlDataAdapter(Command)
                    Adapter.Fill(CategoryTable)
                End Using
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            Dim SavedIDs As HashSet(Of Integer) = LoadSavedCategories()
            If SavedIDs Is Nothing Then
                ' A failed read has already been reported; the tree is still built, with nothing checked.
                SavedIDs = New HashSet(Of Integer)
            ElseIf SavedIDs.Count = 0 Then
                For Each DR As DataRow In CategoryTable.Rows
                    SavedIDs.Add(Convert.ToInt32(DR("Id")))
                Next
            End If

            TvCategory.BeginUpdate()
            UpdatingChecks = True

            Try
                TvCategory.Nodes.Clear()

                ' Only rows with ParentID 0 become roots; each root then pulls its descendants
                ' from CategoryTable. A row whose parent is not among the active rows never
                ' appears in the tree.
                For Each DR As DataRow In CategoryTable.Rows
                    Dim ParentID As Integer
                    Dim IsTopLevel As Boolean = False

                    ParentID = Convert.ToInt32(DR("ParentID"))

                    If ParentID = 0 Then
                        IsTopLevel = True
                    End If

                    If IsTopLevel Then
                        Dim Node As New TreeNode(DR("Name").ToString())
                        Node.Tag = Convert.ToInt32(DR("Id"))

                        TvCategory.Nodes.Add(Node)
                        AddChildCategories(Node)
                    End If
                Next

                ApplySavedChecks(TvCategory.Nodes, SavedIDs)
                TvCategory.ExpandAll()
                ' The box is cleared for an empty tree, because AreAllChecked would return True
                ' for an empty collection.
                Me.ChkSelectAll.Checked = (Me.TvCategory.Nodes.Count > 0 AndAlso AreAllChecked(Me.TvCategory.Nodes))

            Finally
                UpdatingChecks = False
                TvCategory.EndUpdate()
            End Try


        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            UpdatingChecks = False
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategoryR", "LoadCategories")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the children of ParentNode, sorted by name, and recurses into each one. For a node
    ''' tagged 5, Select("ParentID = 5") returns its direct children, and each of those is then
    ''' expanded in turn.
    ''' </summary>
    Private Sub AddChildCategories(ByVal ParentNode As TreeNode)
        Dim ParentID As Integer = Convert.ToInt32(ParentNode.Tag)

        Dim ChildRows() As DataRow = CategoryTable.Select("ParentID = " & ParentID, "Name ASC")

        For Each DR As DataRow In ChildRows
            Dim ChildNode As New TreeNode(DR("Name").ToString())
            ChildNode.Tag = Convert.ToInt32(DR("Id"))

            ParentNode.Nodes.Add(ChildNode)
            AddChildCategories(ChildNode)
        Next
    End Sub

    ''' <summary>
    ''' Blocks only a move from unchecked to checked, and only when the node's parent is unchecked;
    ''' unchecking is always allowed and top-level nodes are never blocked.
    ''' </summary>
    Private Sub TvCategory_BeforeCheck(sender As Object, e As TreeViewCancelEventArgs) Handles TvCategory.BeforeCheck
        If UpdatingChecks Then Return

        If Not e.Node.Checked Then
            If e.Node.Parent IsNot Nothing Then
                If Not e.Node.Parent.Checked Then
                    e.Cancel = True
                    MessageBox.Show("ابتدا باید دسته بندی والد را انتخاب کنید",
                                    "انتخاب دسته بندی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The flag covers both steps. It stops the cascaded child changes from re-entering this
    ''' handler, and it stops the select-all update from triggering SetAllChecked on the whole tree.
    ''' </summary>
    Private Sub TvCategory_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TvCategory.AfterCheck
        If UpdatingChecks Then Return

        Try
            UpdatingChecks = True

            SetChildrenChecked(e.Node, e.Node.Checked)
            UpdateSelectAllStatus()

        Finally
            UpdatingChecks = False
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking a child does not touch its parent, so a checked parent can still have unchecked
    ''' children.
    ''' </summary>
    Private Sub SetChildrenChecked(ByVal ParentNode As TreeNode, ByVal Checked As Boolean)
        For Each ChildNode As TreeNode In ParentNode.Nodes
            ChildNode.Checked = Checked
            SetChildrenChecked(ChildNode, Checked)
        Next
    End Sub

    Private Sub ChkSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSelectAll.CheckedChanged
        If UpdatingChecks Then Return

        Try
            UpdatingChecks = True
            SetAllChecked(TvCategory.Nodes, ChkSelectAll.Checked)

        Finally
            UpdatingChecks = False
        End Try
    End Sub

    ''' <summary>
    ''' Applies one state to every node at every depth. The select-all handler calls it with
    ''' UpdatingChecks set.
    ''' </summary>
    Private Sub SetAllChecked(ByVal Nodes As TreeNodeCollection, ByVal Checked As Boolean)
        For Each Node As TreeNode In Nodes
            Node.Checked = Checked
            SetAllChecked(Node.Nodes, Checked)
        Next
    End Sub

    Private Sub UpdateSelectAllStatus()
        Dim AllChecked As Boolean = False
        If TvCategory.Nodes.Count > 0 Then
            AllChecked = AreAllChecked(TvCategory.Nodes)
        End If
        ChkSelectAll.Checked = AllChecked
    End Sub

    ''' <summary>
    ''' Short-circuits on the first unchecked node found depth-first, and returns True for an empty
    ''' collection.
    ''' </summary>
    Private Function AreAllChecked(ByVal Nodes As TreeNodeCollection) As Boolean
        For Each Node As TreeNode In Nodes
            If Not Node.Checked Then Return False
            If Not AreAllChecked(Node.Nodes) Then Return False
        Next
        Return True
    End Function

    Private Function GetSelectedCategories() As List(Of Integer)
        Dim SelectedIDs As New List(Of Integer)
        GetCheckedNodes(TvCategory.Nodes, SelectedIDs)
        Return SelectedIDs
    End Function

    ''' <summary>
    ''' Collects checked IDs in depth-first order, parents before their children, at any depth,
    ''' including a checked child under an unchecked parent.
    ''' </summary>
    Private Sub GetCheckedNodes(ByVal Nodes As TreeNodeCollection, ByVal Result As List(Of Integer))
        For Each Node As TreeNode In Nodes
            If Node.Checked Then
                Result.Add(Convert.ToInt32(Node.Tag))
            End If
            GetCheckedNodes(Node.Nodes, Result)
        Next
    End Sub

    ''' <summary>
    ''' Fails when any checked node sits under an unchecked parent. For a tree 1 &gt; 2 with only 2
    ''' checked, the call for node 1's children gets ParentChecked False, so the result is False.
    ''' </summary>
    Private Function ValidateSelection(ByVal Nodes As TreeNodeCollection, ByVal ParentChecked As Boolean) As Boolean
        For Each Node As TreeNode In Nodes
            If Node.Checked AndAlso Not ParentChecked Then
                Return False
            End If

            If Not ValidateSelection(Node.Nodes, Node.Checked) Then
                Return False
            End If
        Next
        Return True
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' The top-level call passes True, so root nodes may be checked or unchecked freely.
            If Not ValidateSelection(TvCategory.Nodes, True) Then
                MessageBox.Show("ساختار انتخاب دسته بندی ها معتبر نیست", "کاربر گرامی",
                               MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim SelectedIDs As List(Of Integer) = GetSelectedCategories()

            ' This guard means SaveIdS always receives at least one ID, which keeps its IN list
            ' from being empty.
            If SelectedIDs.Count = 0 Then
                MessageBox.Show("حداقل یک دسته بندی را انتخاب کنید", "کاربر گرامی",
                               MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            SelectedIDs = SelectedIDs.Distinct().ToList()

            If SaveIdS(SelectedIDs) Then
                Me.Close()
            End If

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategoryR", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole saved selection inside one transaction. It deletes all rows, inserts each
    ''' selected ID, then clears IdCategory in StoreCategorySync for those IDs. A failure at any
    ''' step rolls back all three steps.
    ''' </summary>
    Private Function SaveIdS(ByVal SelectedIDs As List(Of Integer)) As Boolean
        Dim Transaction As SqlTransaction = Nothing
        Try
            If Not ValidateSelection(TvCategory.Nodes, True) Then
                MessageBox.Show("ساختار انتخاب دسته بندی ها معتبر نیست", "کاربر گرامی",
                               MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            Dim UniqueCheck As New HashSet(Of Integer)(SelectedIDs)
            SelectedIDs = UniqueCheck.ToList()

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Transaction = ConectionBank.BeginTransaction()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Using ComDelete As New SqlCommand("DELETE FROM dbo.StoreCategoryR", ConectionBank, Transaction)
                ComDelete.ExecuteNonQuery()
            End Using

            Using ComInsert As New SqlCommand("INSERT INTO dbo.StoreCategoryR (IdCategory) VALUES (@IdCategory)", ConectionBank, Transaction)
                ' One command is reused for every insert, and only the parameter value changes
                ' between runs.
                ComInsert.Parameters.Add("@IdCategory", SqlDbType.Int)

                For Each IdBuy In SelectedIDs
                    ComInsert.Parameters("@IdCategory").Value = IdBuy
                    ComInsert.ExecuteNonQuery()
                Next
            End Using
            Using cmd As New SqlCommand("UPDATE StoreCategorySync SET IdCategory = NULL WHERE IdCategory IN (" & String.Join(",", SelectedIDs) & ")", ConectionBank, Transaction)
                cmd.ExecuteNonQuery()
            End Using
            Transaction.Commit()
            Transaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Clearing the reference keeps the Finally block from disposing the committed
            ' transaction a second time.
            Transaction = Nothing

            Return True

        Catch ex As Exception
            If Transaction IsNot Nothing Then
                Try
                    ' Rollback errors are swallowed so that the original exception is the one
                    ' reported through GetError.
                    Transaction.Rollback()
                Catch
                End Try
                Transaction.Dispose()
                Transaction = Nothing
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            End If

            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategoryR", "SaveIdS")
            Return False
        Finally
            ' On the success path and the error path the transaction is already Nothing here, so
            ' this mainly closes the connection.
            If Transaction IsNot Nothing Then Transaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

End Class
