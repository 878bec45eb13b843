''' <summary>
''' Lets the user fill a grid of item and value rows by picking from dialogs instead of typing. A
''' key press in the item-name cell rebuilds an indented category list from the CatalogCategory
''' table and hands it to Kala_List; a key press in the value-name cell opens FrmStoreAttributeList.
''' After each dialog closes, the picks are read from the shared AllSelectKala, IdKala and
''' Tmp_Namkala and written into the grid. The category list is built depth-first: GetCategory finds
''' the roots, and InsertParen and InsertCategory recurse through children found by
''' GetWPCategoryItemCount, adding one row per category through AddRowToDGV.
''' </summary>
Public Class FrmStoreAddVariableMulti
    ''' <summary>
    ''' Reassigned in DGV_EditingControlShowing each time a cell starts editing, so KeyPress events
    ''' come from the grid's current text editor.
    ''' </summary>
    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Raw Id, Name and Parent rows from the query, searched for roots and children while the list
    ''' is built.
    ''' </summary>
    Dim DtCatalogCategory As New DataTable
    ''' <summary>
    ''' Flattened Id and Name list in tree order, with depth shown as dash prefixes; given to
    ''' Kala_List as its categories.
    ''' </summary>
    Dim DtCatalogCategory1 As New DataTable
    ''' <summary>
    ''' Holds the category tree only so that each node's Level gives its depth for indentation.
    ''' </summary>
    Dim TV As New TreeView
    Dim StrLevel As String = ""
    Dim _level As Integer = 0
    Dim Node As TreeNode = New TreeNode
    '############################################################
    Private Sub FrmStoreAddVariableMulti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    '############################################################
    Private Sub txt_dgv_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            If DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnNameKala").Index Then
                Using F As New Kala_List
                    GetCategory()
                    F.DtCategory = DtCatalogCategory1
                    ' An empty item id marks a new row, so the dialog shows its selection column
                    ' and select-all box for picking several items at once.
                    If String.IsNullOrEmpty(DGV.CurrentRow.Cells("ClnIdKala").Value) Then
                        F.DGV.Columns("Cln_select").Visible = True
                        F.ChkAll.Visible = True
                    End If

                    ' After the dialog closes, its result is read from these shared values, so
                    ' they are reset first; otherwise a cancelled dialog would reuse an earlier
                    ' pick.
                    ReDim AllSelectKala(-1)
                    IdKala = 0
                    F.ShowDialog()
                End Using

                ' Stops the typed key from reaching the cell, so the cell text changes only
                ' through the pick.
                e.Handled = True
                If AllSelectKala.Count > 0 Or IdKala <> 0 Then
                    If String.IsNullOrEmpty(DGV.CurrentRow.Cells("ClnIdKala").Value) Then
                        ' With the placeholder row off, Rows.Count - 1 is the row just added: with
                        ' 2 rows, Add makes 3 and index 2 is the new one.
                        DGV.AllowUserToAddRows = False
                        For Each R In AllSelectKala
                            DGV.Rows.Add()
                            DGV.Rows(DGV.Rows.Count - 1).Cells("ClnNameKala").Value = R.Namekala
                            DGV.Rows(DGV.Rows.Count - 1).Cells("ClnIdKala").Value = R.IdKala
                        Next
                        DGV.AllowUserToAddRows = True

                        Try
                            ' With the placeholder back, RowCount - 2 is the last added row; the
                            ' empty Catch ignores a missing row.
                            DGV.Rows(DGV.RowCount - 2).Cells(0).Selected = True
                        Catch : End Try
                    Else

                        ' An existing row takes a single pick, which replaces its name and id.
                        DGV.Rows(DGV.CurrentRow.Index).Cells("ClnNameKala").Value = Tmp_Namkala
                        DGV.Rows(DGV.CurrentRow.Index).Cells("ClnIdKala").Value = IdKala

                        Try
                            DGV.Rows(DGV.CurrentRow.Index).Cells(0).Selected = True
                        Catch : End Try
                    End If

                End If
            ElseIf DGV.CurrentCell.ColumnIndex = DGV.Columns("ClnNameValue").Index Then
                Using F As New FrmStoreAttributeList
                    ' With its selection column hidden, the dialog returns one value; only the
                    ' first entry is used.
                    F.DGV1.Columns("ClnSelect").Visible = False
                    ReDim AllSelectKala(-1)
                    F.ShowDialog()
                End Using
                e.Handled = True

                If AllSelectKala.Count > 0 Then
                    DGV.CurrentRow.Cells("ClnNameValue").Value = AllSelectKala(0).Namekala
                    DGV.CurrentRow.Cells("ClnIdValue").Value = AllSelectKala(0).Id
                End If
                DGV.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub
    '###############################################
    Private Sub GetCategory()
        Try
            ' Only rows are cleared, and the columns are added once, so this can run before every
            ' dialog.
            DtCatalogCategory.Clear()
            DtCatalogCategory1.Clear()
            If Not DtCatalogCategory1.Columns.Contains("Id") Then DtCatalogCategory1.Columns.Add("Id")
            If Not DtCatalogCategory1.Columns.Contains("Name") Then DtCatalogCategory1.Columns.Add("Name")
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()

            ' Categories with a numeric ManualCode are sorted by that number; for any other code
            ' the CASE gives NULL, so those rows sort together.
            Using Cmd As New SqlClient.SqlCommand("Select [Id],[Name],[Parent] From [CatalogCategory] order by case when ISNUMERIC([ManualCode])=1 Then [ManualCode] + 0  End ", ConectionBank)
                DtCatalogCategory.Load(Cmd.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' Rows with Parent 0 are roots; each one starts a depth-first walk.
            Dim Rows = From R In DtCatalogCategory Where R("Parent") = 0
            For Each R In Rows
                InsertParen(R("Id"), R("Name"))
            Next
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreAddVariable", "GetCategory")
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Sub
    '###############################################
    Private Sub InsertParen(ByVal Id As String, ByVal Name As String)
        Try
            Node = New TreeNode(Name)
            Node.Tag = Id
            TV.Nodes.Add(Node)
            AddRowToDGV(Id, Name, 0, 0)
            InsertCategory(Id, Name, 0, Node)
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreAddVariable", "InsertParen")
        End Try
    End Sub
    '###############################################
    Private Sub AddRowToDGV(ByVal Id As String, ByVal Name As String, ByVal Parent As String, ByVal level As Integer)
        Try
            StrLevel = ""
            ' Three spaces per level, each shown as " — ": level 2 gives " —  — " before the name,
            ' and level 0 gives none.
            For i = 0 To level - 1
                StrLevel &= "   "
            Next
            DtCatalogCategory1.Rows.Add(Id, StrLevel.Replace("   ", " — ") & Name)
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreAddVariable", "AddRowToDGV")
        End Try
    End Sub
    '###############################################
    Private Sub InsertCategory(ByVal Id As String, ByVal Name As String, ByVal Parent As String, parentNode As TreeNode)
        Try
            ' Each child row is added right after its parent and before its siblings' subtrees, so
            ' the flat list follows tree order.
            For Each StrParent As String In GetWPCategoryItemCount(Id)
                Dim Rows = From R In DtCatalogCategory Where R("Id") = StrParent
                For Each R In Rows
                    Node = New TreeNode(R("Name"))
                    Node.Tag = R("Id")
                    parentNode.Nodes.Add(Node)

                    ' Node.Level counts depth from the roots: a child of a root is level 1.
                    AddRowToDGV(R("Id"), R("Name"), R("Parent"), Node.Level)
                    InsertCategory(R("id"), R("name"), R("parent"), Node)
                Next
            Next
        Catch ex As Exception
            Call GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmStoreAddVariable", "InsertCategory")
        End Try
    End Sub
    '###############################################
    Private Function GetWPCategoryItemCount(ByVal Parent As String) As List(Of String)
        Dim ListParent As New List(Of String)
        Try
            ' Collects the ids of all rows whose Parent matches; an empty list ends the recursion.
            For Each ListChildris In (From R In DtCatalogCategory Where R("Parent") = Parent)
                ListParent.Add(ListChildris("Id"))
            Next
            Return ListParent
        Catch ex As Exception
            Return ListParent
        End Try
    End Function
    '###############################################
    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using B As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' RowPostPaint runs for each row, so this fixed label is redrawn at the same point, 40
            ' pixels in from the grid's right edge.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, B, DGV.Size.Width - 40, 6)
            ' Draws the 1-based row number (index 0 shows 1) at the same horizontal offset, on
            ' that row's line.
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, B, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
End Class
