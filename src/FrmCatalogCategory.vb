' Manages a tree of catalog categories stored in the CatalogCategory table, where each row's
' Parent column points at another row's Id and 0 marks a root. GetCategory reloads every row into
' Dt. It then walks the rows depth first from the roots through InsertParen and InsertCategory,
' filling the tree view, the grid and the parent combo box in the same order. Grid rows carry each
' node's Id, Parent and Level, and the editing fields, GetLevel and the tree-to-grid sync all read
' from those rows. New, Edit, Delete and Save write to the database through the shared
' PublicFunction.ConectionBank connection and then call GetCategory again to rebuild the view.
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports System.Transactions
Imports System.Linq

Public Class FrmCatalogCategory

    ''' <summary>
    ''' Every category row from the last load, with columns Id, Name, Parent, Image and ManualCode;
    ''' the tree building, the parent lookups and the cycle check all read it.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Data source of the parent combo box: a root entry with Id 0, then one row per category with
    ''' the same indented name the grid shows.
    ''' </summary>
    Dim Dt1 As New DataTable
    Dim Node As New TreeNode
    ''' <summary>
    ''' Holds one picture per tree node, added in the same order as the nodes, so Index always
    ''' equals the slot of the next picture.
    ''' </summary>
    Dim ImageList As New ImageList
    Dim img As Image
    ''' <summary>
    ''' The next free ImageList slot; GetCategory resets it to 0 together with
    ''' ImageList.Images.Clear, which keeps node ImageIndex values in step with their pictures.
    ''' </summary>
    Dim Index As Integer = 0
    ''' <summary>
    ''' Chooses between insert and update in BtnSave_Click; BtnNew_Click sets it to False and
    ''' BtnEdite_Click sets it to True.
    ''' </summary>
    Dim Edit As Boolean = False
    ''' <summary>
    ''' Indentation prefix of three spaces per tree level, rebuilt for each grid row.
    ''' </summary>
    Dim StrLevel As String = ""
    ''' <summary>
    ''' Nodes whose Tag equals the searched Id, collected by SearchTheTreeView and RecursiveSearch.
    ''' </summary>
    Dim NodesThatMatch As New List(Of TreeNode)


    Private Sub FrmCatalogCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetCategory()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole view from the database, so every earlier ImageList index, grid row and
    ''' combo entry is discarded first.
    ''' </summary>
    Private Sub GetCategory()
        Try
            Dt.Clear()
            Dt1.Clear()
            DGV.Rows.Clear()
            TV.Nodes.Clear()
            ImageList.Images.Clear()
            Index = 0
            ' Dt1 keeps its columns across reloads, so they are only added on the first call.
            If Not Dt1.Columns.Contains("Id") Then Dt1.Columns.Add("Id")
            If Not Dt1.Columns.Contains("Name") Then Dt1.Columns.Add("Name")
            ' Id 0 is the value stored as Parent for a root, so picking this entry saves a
            ' top-level category.
            Dt1.Rows.Add(0, "هیچکدام")
            ' The shared connection is opened only if needed and closed right after the read, so
            ' the rest of the build works from Dt alone.
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Using cmd As New SqlCommand("Select [Id],[Name],[Parent],[Image],isnull([ManualCode],'') As [ManualCode] From [CatalogCategory]", PublicFunction.ConectionBank)
                Dt.Load(cmd.ExecuteReader())
            End Using

            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            ' Only roots start here; InsertCategory adds each root's descendants directly under
            ' it, so the grid lists every child right after its parent.
            Dim _Row = From R As DataRow In Dt Where R("Parent") = 0
            For Each R As DataRow In _Row
                InsertParen(CStr(R("Id")), CStr(R("Name")), CStr(R("ManualCode")), If(R("Image") Is DBNull.Value, Nothing, DirectCast(R("Image"), Byte())))
            Next
            ' The image size and the combo binding are set after the tree is filled, so the combo
            ' sees the complete Dt1.
            ImageList.ImageSize = New Size(60, 60)
            TV.ImageList = ImageList
            CbCategory.DisplayMember = "Name"
            CbCategory.ValueMember = "Id"
            CbCategory.DataSource = Dt1
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "GetCategory")
        Finally
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one root node and its grid row, then recurses into its children; a root without a
    ''' stored picture gets the default catalog picture so its image slot still matches Index.
    ''' </summary>
    Private Sub InsertParen(ByVal Id As String, ByVal Name As String, ByVal ManualCode As String, ByVal ImageData As Byte())
        Try
            Node = New TreeNode(Name)
            Node.Tag = Id
            If ImageData IsNot Nothing Then
                Using mstream As New System.IO.MemoryStream(ImageData)
                    img = Image.FromStream(mstream)
                    ImageList.Images.Add(img)
                End Using
            Else
                ImageList.Images.Add(My.Resources.AddImgCatalog)
            End If
            ' The node takes the slot just filled, and Index moves on for the next node.
            Node.ImageIndex = Index
            Index += 1
            TV.Nodes.Add(Node)
            ' Roots always go into the grid with Parent 0 and Level 0.
            AddRowToDGV(Id, Name, ManualCode, 0, 0, ImageData)
            InsertCategory(Id, Name, ManualCode, 0, Node, ImageData)
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "InsertParen")
        End Try
    End Sub

    ''' <summary>
    ''' Adds every direct child of Id under parentNode, giving each child a picture slot and a grid
    ''' row, then recurses into that child; nodes are therefore listed parent first, depth first.
    ''' </summary>
    Private Sub InsertCategory(ByVal Id As String, ByVal Name As String, ByVal ManualCode As String, ByVal Parent As String, ByVal parentNode As TreeNode, ByVal ImageData As Byte())
        Try
            ' Child Ids come from Dt, so the recursion never touches the database.
            For Each s As String In GetWPCategoryItemCount(Id)
                Dim _Row1 = From R As DataRow In Dt Where R("Id") = s
                For Each R As DataRow In _Row1
                    Node = New TreeNode(CStr(R("Name")))
                    If R("Image") IsNot DBNull.Value Then
                        ImageData = DirectCast(R("Image"), Byte())
                        Using mstream As New System.IO.MemoryStream(ImageData)
                            img = Image.FromStream(mstream)
                            ImageList.Images.Add(img)
                        End Using
                    Else
                        ImageList.Images.Add(My.Resources.AddImgCatalog)
                    End If
                    Node.ImageIndex = Index
                    Index += 1
                    Node.Tag = R("Id")
                    parentNode.Nodes.Add(Node)
                    ' Node.Level is read after the node is attached, so a child of a root gets
                    ' level 1, its child level 2, and so on.
                    AddRowToDGV(R("Id"), R("Name"), R("ManualCode"), R("Parent"), Node.Level, If(R("Image") Is DBNull.Value, Nothing, DirectCast(R("Image"), Byte())))
                    InsertCategory(CStr(R("id")), CStr(R("name")), CStr(R("ManualCode")), R("parent"), Node, If(R("Image") Is DBNull.Value, Nothing, DirectCast(R("Image"), Byte())))
                Next
            Next
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "InsertCategory")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Ids of rows in Dt whose Parent equals the given Id, in table order; on an error
    ''' it returns whatever was collected so far, possibly an empty list.
    ''' </summary>
    Private Function GetWPCategoryItemCount(ByVal Parent As String) As List(Of String)
        Dim Categories As New List(Of String)
        Try
            Dim _Row = From R As DataRow In Dt Where R("Parent") = Parent
            For Each R As DataRow In _Row
                Categories.Add(R("Id"))
            Next
            Return Categories
        Catch ex As Exception
            Return Categories
        End Try
    End Function

    ''' <summary>
    ''' Adds one grid row and one combo row for a category; the name is prefixed with level × three
    ''' characters, which DGV_SelectionChanged relies on when it strips the prefix again.
    ''' </summary>
    Private Sub AddRowToDGV(ByVal Id As String, ByVal Name As String, ByVal ManualCode As String, ByVal Parent As String, ByVal level As Integer, ByVal ImageData As Byte())
        Try
            StrLevel = ""
            ' Example: level 2 gives six spaces, which the Replace below turns into " —  — ",
            ' still six characters long.
            For I As Integer = 0 To level - 1
                StrLevel &= "   "
            Next
            If ImageData IsNot Nothing Then
                ' The stream stays open because the image reads from it while it is in use.
                Dim mstream As New System.IO.MemoryStream(ImageData)
                img = Image.FromStream(mstream)
            End If
            ' The grid's image cell gets the decoded picture only when bytes were passed, so a
            ' category without a picture leaves the cell empty and the picture box shows nothing.
            DGV.Rows.Add(StrLevel.Replace("   ", " — ") & Name, ManualCode, Id, Parent, level, If(ImageData Is Nothing, Nothing, img))
            ' The combo shows the same indented text, so the hierarchy is visible when choosing a
            ' parent.
            Dt1.Rows.Add(Id, StrLevel.Replace("   ", " — ") & Name)
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "AddRowToDGV")
        End Try
    End Sub

    ''' <summary>
    ''' Counts the product links in CatalogKalaCategoryR that point at the category; a category may
    ''' only be deleted when this returns 0.
    ''' </summary>
    Private Function CheckCountKala(ByVal Id As Integer) As Long
        Try
            Dim Count As Long = 0
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            Using cmd As New SqlCommand("Select count(Id) As Id From CatalogKalaCategoryR Where IdCategory=@IdCategory", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@IdCategory", SqlDbType.BigInt).Value = Id
                Count = cmd.ExecuteScalar
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Return Count
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "CheckCountKala")
            ' Returning 1 on any error makes BtnDelete_Click refuse the delete rather than go
            ' ahead.
            Return 1
        Finally
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes a category and moves its direct children up to its own parent, both inside one
    ''' transaction so either both changes apply or neither does.
    ''' </summary>
    Private Function Delate(ByVal Id As Integer) As Boolean
        Dim Tx As New CommittableTransaction()
        Try
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' Enlisting the connection binds the two commands below to Tx, so Commit or Rollback
            ' covers both.
            PublicFunction.ConectionBank.EnlistTransaction(Tx)
            ' Runs before the delete because it reads the deleted row's Parent. Example: deleting
            ' 5 whose Parent is 2 turns each row with Parent 5 into Parent 2.
            Using cmd As New SqlCommand("Update [CatalogCategory] Set Parent=(Select Parent From CatalogCategory Where Id=@Id) Where Parent=@Id", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("Delete From [CatalogCategory] Where Id=@Id", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.ExecuteNonQuery()
            End Using
            Tx.Commit()
            Tx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Return True
        Catch ex As Exception
            Tx.Rollback()
            Tx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "Delate")
            Return False
        Finally
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reports whether any category already has exactly this name; an error counts as a duplicate.
    ''' </summary>
    Private Function ChekeDuplicate(ByVal Name As String) As Boolean
        Try
            Dim Count As Integer = 0
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            Using cmd As New SqlCommand("Select Count(Id) As Id From [CatalogCategory] Where Name=@Name", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                Count = cmd.ExecuteScalar
            End Using
            If Count = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "ChekeDuplicate")
            Return True
        Finally
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts a category and returns its new Id, or 0 when nothing was saved; BtnSave_Click treats
    ''' 0 as failure and keeps the form in edit mode.
    ''' </summary>
    Private Function SaveCategory(ByVal Name As String, ByVal parent As Integer, ByVal ManualCode As String, ByVal Pic As Image, ByVal Level As Integer) As Long
        Try
            ' Level -1 comes from GetLevel when the chosen parent was not found in the grid, so
            ' the insert is skipped.
            If Level = -1 Then Return 0
            Dim Id As Long = 0
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            ' The Image column and parameter are added only when a picture was chosen; SELECT
            ' @@IDENTITY returns the Id generated by the insert.
            Using cmd As New SqlCommand("INSERT INTO [CatalogCategory] ([Name],[parent],[ManualCode],[Level],[InsertStat]" & If(Pic Is Nothing, "", ",[Image]") & ") VALUES (@Name,@parent,@ManualCode,@Level,@InsertStat" & If(Pic Is Nothing, "", ",@Image") & ");SELECT @@IDENTITY", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                cmd.Parameters.AddWithValue("@parent", SqlDbType.BigInt).Value = parent
                cmd.Parameters.AddWithValue("@ManualCode", SqlDbType.NVarChar).Value = ManualCode
                cmd.Parameters.AddWithValue("@Level", SqlDbType.Int).Value = Level
                cmd.Parameters.AddWithValue("@InsertStat", SqlDbType.Bit).Value = 1
                If Not Pic Is Nothing Then
                    cmd.Parameters.AddWithValue("@Image", SqlDbType.Image).Value = ImageToByte(Pic)
                End If
                Id = cmd.ExecuteScalar
            End Using
            Return Id
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "SaveCategory")
            Return 0
        Finally
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Updates a category's name, parent, code and level, and its picture only when one is given;
    ''' returns False on a bad level or an error.
    ''' </summary>
    Private Function UpdateCategory(ByVal Id As Integer, ByVal Name As String, ByVal parent As Integer, ByVal ManualCode As String, ByVal Pic As Image, ByVal Level As Integer) As Boolean
        Try
            If Level = -1 Then Return False
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            ' Without a picture, the Image column is left out of the SET list, so the stored
            ' picture is kept.
            Using cmd As New SqlCommand("Update [CatalogCategory] Set [Name]=@Name,[parent]=@parent,[ManualCode]=@ManualCode,[Level]=@Level,[UpdateStat]=@UpdateStat " & If(Pic Is Nothing, "", ",[image]=@image") & " Where Id=@Id", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                cmd.Parameters.AddWithValue("@parent", SqlDbType.BigInt).Value = parent
                cmd.Parameters.AddWithValue("@ManualCode", SqlDbType.BigInt).Value = ManualCode
                cmd.Parameters.AddWithValue("@Level", SqlDbType.Int).Value = Level
                cmd.Parameters.AddWithValue("@UpdateStat", SqlDbType.Bit).Value = 1
                If Not Pic Is Nothing Then
                    cmd.Parameters.AddWithValue("@Image", SqlDbType.Image).Value = ImageToByte(Pic)
                End If
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "UpdateCategory")
            Return False
        Finally
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the picture's bytes, saved in the format it was read in, or Nothing if saving fails;
    ''' the temporary Bitmap copy is always disposed.
    ''' </summary>
    Private Function ImageToByte(ByVal Pic As Image) As Byte()
        Dim BMP As New Bitmap(Pic)
        Try
            Using ms As New MemoryStream()
                BMP.Save(ms, Pic.RawFormat)
                Return ms.ToArray
            End Using
        Catch
            Return Nothing
        Finally
            BMP.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Finds the node whose Tag equals the given Id, selects it and returns it, or returns Nothing
    ''' when there is no match or an error occurs.
    ''' </summary>
    Private Function SearchTheTreeView(ByVal TextToFind As String) As TreeNode
        Try
            NodesThatMatch.Clear()
            TV.CollapseAll()
            For Each Node As System.Windows.Forms.TreeNode In TV.Nodes
                ' A default Color resets any highlight left on the visited nodes.
                Node.BackColor = New System.Drawing.Color()
                If Node.Tag = TextToFind Then
                    TV.SelectedNode = Node
                    NodesThatMatch.Add(Node)
                    Exit For
                Else
                    Call RecursiveSearch(Node, TextToFind)
                End If
            Next
            ' Exit For only leaves the current level, so later branches can still add matches; the
            ' first node found is returned, while TV.SelectedNode ends on the last one.
            Return If(NodesThatMatch.Count > 0, NodesThatMatch.Item(0), Nothing)
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same test as SearchTheTreeView, applied to every node below treeNode, depth first.
    ''' </summary>
    Private Sub RecursiveSearch(ByVal treeNode As TreeNode, ByVal TextToFind As String)
        For Each Node As System.Windows.Forms.TreeNode In treeNode.Nodes
            Node.BackColor = New System.Drawing.Color()
            If Node.Tag = TextToFind Then
                TV.SelectedNode = Node
                NodesThatMatch.Add(Node)
                Exit For
            Else
                Call RecursiveSearch(Node, TextToFind)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the grid index of the row with this Id, or 0, the first row, when no row matches.
    ''' </summary>
    Private Function SearchTheRow(ByVal TextToFind As String) As Integer
        For Each R As DataGridViewRow In DGV.Rows
            If R.Cells("ClnId").Value = TextToFind Then Return R.Index
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Leaves edit mode without saving and reloads the fields from the current grid row, discarding
    ''' any typed values.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        BtnNew.Enabled = True : BtnEdite.Enabled = True : BtnDelete.Enabled = True : GrBoxDgv.Enabled = True : GrBoxTrv.Enabled = True
        BtnSave.Enabled = False : BtnCancel.Enabled = False : GrBoxShow.Enabled = False
        DGV_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Clears the fields and locks the grid and tree, so the selection cannot change while a new
    ''' category is entered.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BtnNew.Enabled = False : BtnEdite.Enabled = False : BtnDelete.Enabled = False : GrBoxDgv.Enabled = False : GrBoxTrv.Enabled = False : GrBoxShow.Enabled = True
        BtnSave.Enabled = True : BtnCancel.Enabled = True
        TxtName.Text = ""
        TxtManualCode.Text = ""
        PCImage.Image = Nothing
        BtnSelectPic.Text = "انتخاب"
        Edit = False
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' A non-empty TxtName is the signal that a grid row is loaded; the grid is then locked, so
    ''' DGV.CurrentRow stays the category being edited until Save or Cancel.
    ''' </summary>
    Private Sub BtnEdite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdite.Click
        If TxtName.Text = "" Then
            MessageBox.Show("دسته بندی برای ویرایش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            Exit Sub
        End If
        BtnNew.Enabled = False : BtnEdite.Enabled = False : BtnDelete.Enabled = False : GrBoxDgv.Enabled = False : GrBoxTrv.Enabled = False
        BtnSave.Enabled = True : BtnCancel.Enabled = True : GrBoxShow.Enabled = True
        Edit = True
    End Sub

    ''' <summary>
    ''' Deletion needs a loaded row, a confirmation and no linked products; the view is rebuilt only
    ''' when Delate succeeds.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If TxtName.Text = "" Then
            MessageBox.Show("دسته بندی برای حذف انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
            Exit Sub
        End If
        If MessageBox.Show("آیا برای حذف دسته بندی انتخابی مطمئن هستید؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False) = Windows.Forms.DialogResult.Yes Then
            If CheckCountKala(DGV.CurrentRow.Cells("ClnId").Value) = 0 Then
                If Delate(DGV.CurrentRow.Cells("ClnId").Value) Then GetCategory()
                ' With no rows left, SelectionChanged may not fire, so the fields are cleared
                ' explicitly.
                If DGV.Rows.Count = 0 Then
                    DGV_SelectionChanged(Nothing, Nothing)
                End If
            Else
                MessageBox.Show("در این دسته بندی کالا تعریف شده است و قابل حذف نیست", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the name and, when editing, the chosen parent, then inserts or updates; the
    ''' buttons are restored and the view reloaded only after a successful write.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If TxtName.Text = "" Then
                MessageBox.Show("نام دسته بندی را وارد کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            If Edit Then
                ' Rejects a parent that is the edited category or lies below it. Example: editing
                ' 5 with chosen parent 9, where 9 → 7 → 5, reaches 5 and is refused.
                If IsSelfOrDescendant(Dt, CLng(CbCategory.SelectedValue), CLng(DGV.CurrentRow.Cells("ClnId").Value)) Then
                    MessageBox.Show("دسته بندی مادر نمی تواند با خود دسته بندی ویرایشی همسان باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If
            If Not Edit Then
                ' The level stored is the parent's grid level + 1, or 0 for the root entry.
                If SaveCategory(TxtName.Text.Trim, CbCategory.SelectedValue, TxtManualCode.Text, PCImage.Image, GetLevel(CbCategory.SelectedValue)) = 0 Then Exit Sub
            Else
                If Not UpdateCategory(DGV.CurrentRow.Cells("ClnId").Value, TxtName.Text.Trim, CbCategory.SelectedValue, TxtManualCode.Text, PCImage.Image, GetLevel(CbCategory.SelectedValue)) Then Exit Sub
            End If
            BtnNew.Enabled = True : BtnEdite.Enabled = True : BtnDelete.Enabled = True : GrBoxDgv.Enabled = True : GrBoxTrv.Enabled = True
            BtnSave.Enabled = False : BtnCancel.Enabled = False : GrBoxShow.Enabled = False
            GetCategory()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "BtnSave.Click")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the editing fields; buttons call it with Nothing arguments
    ''' to refresh the fields.
    ''' </summary>
    Private Sub DGV_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        Try
            If DGV.CurrentRow IsNot Nothing Then
                ' Removes the 3 × level prefix added by AddRowToDGV. Example: " —  — Tools" at
                ' level 2 loses six characters and becomes "Tools".
                TxtName.Text = DGV.CurrentRow.Cells("ClnName").Value.ToString.Remove(0, 3 * DGV.CurrentRow.Cells("ClnLevel").Value)
                TxtManualCode.Text = DGV.CurrentRow.Cells("ClnManualCode").Value
                CbCategory.SelectedValue = DGV.CurrentRow.Cells("ClnParent").Value
                If DGV.CurrentRow.Cells("ClnImage").Value IsNot Nothing Then
                    PCImage.Image = DirectCast(DGV.CurrentRow.Cells("ClnImage").Value, Image)
                    PCImage.SizeMode = PictureBoxSizeMode.StretchImage
                    BtnSelectPic.Text = "ویرایش"
                Else
                    PCImage.Image = Nothing
                    BtnSelectPic.Text = "انتخاب"
                End If
            Else
                TxtName.Text = ""
                TxtManualCode.Text = ""
                ' With no row, the parent combo falls back to the root entry with Id 0.
                CbCategory.SelectedValue = 0
                PCImage.Image = Nothing
                BtnSelectPic.Text = "انتخاب"
            End If


        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "DGV_SelectionChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Loads a picked image file of at most about 400 KB into the picture box; a cancelled dialog
    ''' leaves the picture unchanged.
    ''' </summary>
    Private Sub BtnSelectPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectPic.Click
        Try
            Dim OldImage As Image = PCImage.Image
            Dim opf As New OpenFileDialog()
            opf.Filter = "Image Files (*.jpg;*.png)|*.gif;*.jpg;*.png;*.jpeg"
            opf.ShowDialog()
            If opf.FileName = "" Then Exit Sub
            ' The size is rounded to whole KB before the test. Example: 400.4 KB rounds to 400 and
            ' is accepted, while 400.6 KB rounds to 401 and is refused.
            If Math.Round(My.Computer.FileSystem.GetFileInfo(opf.FileName).Length / 1024, 0) > 400 Then
                MessageBox.Show("حجم عکس بیش از اندازه مجاز است , حجم عکس انتخابی باید کمتر از 400 کیلوبایت باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                opf.Dispose() : Exit Sub
            End If
            PCImage.Image = Nothing
            ' Read into memory so the picked file is not kept locked while the image is in use.
            img = Image.FromStream(New MemoryStream(File.ReadAllBytes(opf.FileName)))
            PCImage.Image = img
            ' Pictures shown from the grid still belong to it; only a replaced picked file is released.
            If OldImage IsNot Nothing AndAlso Not DGV.Rows.Cast(Of DataGridViewRow)().Any(Function(R) R.Cells("ClnImage").Value Is OldImage) Then OldImage.Dispose()
            PCImage.SizeMode = PictureBoxSizeMode.StretchImage
            opf.Dispose()
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "BtnSelectPic_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Draws a heading text near the top right and a 1-based row number at the right edge of each
    ''' row.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b1 As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("ردیف", DGV.DefaultCellStyle.Font, b1, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b1, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Keeps the selected node's picture the same as its normal one, then moves the grid to the
    ''' matching row and refreshes the fields; errors are ignored.
    ''' </summary>
    Private Sub TVWPCategory_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TV.AfterSelect
        Try
            e.Node.SelectedImageIndex = e.Node.ImageIndex
            ' The node's Tag holds the category Id, and SearchTheRow falls back to row 0 when the
            ' Id is not found.
            DGV.CurrentCell = DGV.Rows(SearchTheRow(TV.SelectedNode.Tag)).Cells(0)
            DGV_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the level a child of the given parent would get: 0 for the root entry, the parent's
    ''' grid level + 1 when found, otherwise -1.
    ''' </summary>
    Private Function GetLevel(ByVal Id As Long) As Integer
        Try
            If Id = 0 Then Return 0
            For Each R As DataGridViewRow In DGV.Rows
                If CLng(R.Cells("ClnId").Value) = Id Then
                    ' Example: a parent shown at level 1 gives a new child level 2.
                    Return CInt(R.Cells("ClnLevel").Value) + 1
                End If
            Next
            Return -1
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogCategory", "BtnSave.GetLevel")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' True when Id is AncestorId or lies below it, found by following Parent values in Dt up to
    ''' a root.
    ''' </summary>
    Friend Shared Function IsSelfOrDescendant(ByVal Dt As DataTable, ByVal Id As Long, ByVal AncestorId As Long) As Boolean
        ' The walk ends at a root (Id 0) or at an Id missing from Dt. Example: with Parent links 9
        ' → 7 → 0 and AncestorId 5, the walk visits 9 and 7, reaches 0 and returns False.
        Do While Id <> 0
            If Id = AncestorId Then Return True
            Dim Row As DataRow = (From R As DataRow In Dt Where CLng(R("Id")) = Id).FirstOrDefault()
            If Row Is Nothing Then Return False
            Id = CLng(Row("Parent"))
        Loop
        Return False
    End Function

End Class
