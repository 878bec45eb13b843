' Maintains a tree of store categories kept in the StoreDefineCategory table, and shows it both as
' an indented grid (DGV) and as a tree (TV). The user can add, edit and delete entries.
' GetCategory rebuilds everything: it reads all non-deleted rows into Dt. InsertParen and
' InsertCategory then walk the Parent links depth-first, adding each category to the tree, to the
' grid through AddRowToDGV, and to Dt1, which lists the parents the user can pick. Each write
' (SaveCategory, UpdateCategory, Delate and the two import buttons) opens the shared ConectionBank
' and closes it afterwards, and each successful save, delete or import ends with a full
' GetCategory reload. The Edit and EditImage flags are shared by the buttons, so an edit runs in
' the order New or Edit, then Save or Cancel.
Imports System.Data.SqlClient
Imports System.Transactions
Imports System.IO
Public Class FrmStoreCategory
    ''' <summary>
    ''' Every non-deleted category row from the last load; the tree walk, the parent-loop check on
    ''' save and the restore of the stored name all read it.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Data source of the parent combo box: a first row with Id 0, then every category in tree
    ''' order with its name indented by spaces.
    ''' </summary>
    Dim Dt1 As New DataTable
    ''' <summary>
    ''' Most recently built tree node, shared by InsertParen and InsertCategory; each assigns a
    ''' fresh node before using it.
    ''' </summary>
    Dim Node As New TreeNode
    ''' <summary>
    ''' True after BtnEdite and False after BtnNew; BtnSave uses it to choose between UPDATE and
    ''' INSERT.
    ''' </summary>
    Dim Edit As Boolean = False
    ''' <summary>
    ''' Set only when a picture is picked after BtnEdite; UpdateCategory turns it into the
    ''' ImageUpdate flag.
    ''' </summary>
    Dim EditImage As Boolean = False

    ''' <summary>
    ''' Holds one image per tree node, added in the same order the nodes are created, so a node's
    ''' ImageIndex is its position here.
    ''' </summary>
    Dim ImageList As New ImageList
    Dim img As Image
    ''' <summary>
    ''' Next free slot in ImageList; it must go back to 0 whenever the list is cleared, or node
    ''' indices would point past the images.
    ''' </summary>
    Dim Index As Integer = 0

    ''' <summary>
    ''' Indentation prefix of three spaces per tree level, rebuilt for every grid row.
    ''' </summary>
    Dim StrLevel As String = ""
    ''' <summary>
    ''' Nodes whose Tag equals the searched id; cleared at the start of every search.
    ''' </summary>
    Dim NodesThatMatch As New List(Of TreeNode)


    ''' <summary>
    ''' If the table has no categories, the two import buttons appear so the list can be seeded from
    ''' the other category tables.
    ''' </summary>
    Private Sub FrmStoreCategory_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GetCategory()
        If DGV.RowCount = 0 Then
            BtnGetCategory1.Visible = True
            BtnGetCategory2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Can run any number of times: every collection it fills is cleared first, so a reload after a
    ''' save or delete leaves no duplicate nodes, rows or images.
    ''' </summary>
    Private Sub GetCategory()
        Try
            Dt.Clear()
            Dt1.Clear()
            DGV.Rows.Clear()
            TV.Nodes.Clear()
            ImageList.Images.Clear()
            ' ImageList was just emptied, so numbering restarts at 0 to keep each node's index in
            ' step with the images added below.
            Index = 0

            ' Columns are created on the first call only; later calls reuse them, because Clear
            ' removes rows but keeps columns.
            If Not Dt1.Columns.Contains("Id") Then Dt1.Columns.Add("Id")
            If Not Dt1.Columns.Contains("name") Then Dt1.Columns.Add("name")
            ' The Id 0 row stands for "no parent", matching Parent = 0 of top-level categories; as
            ' the first row it is what BtnNew selects with SelectedIndex 0.
            Dt1.Rows.Add(0, "هیچکدام")

            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()

            ' Isnull turns missing text and numbers into '' and 0 so the String and Integer
            ' parameters below never receive DBNull; Image stays nullable and is checked per row.
            Using Cmd As New SqlCommand("Select Id,[Name],Slug,Isnull(ImageUrl,'') As ImageUrl,Isnull([Count],0) As [Count],Parent,[Image],Isnull([Description],'') As [Description],Isnull(IdWp,0) As IdWp From StoreDefineCategory Where DeleteStat = 0", ConectionBank)
                Dt.Load(Cmd.ExecuteReader())
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' Only rows with Parent = 0 start the walk, so a row whose parent id is not in Dt is
            ' never reached and shows in neither the tree nor the grid.
            For Each R As DataRow In From R1 As DataRow In Dt Where R1("Parent") = 0
                InsertParen(R("Id"), R("Name"), R("Slug"), R("Count"), If(R("Image") Is DBNull.Value, Nothing, R("Image")), R("ImageUrl"), R("Description"), R("IdWp"))
            Next

            ' Tree pictures are drawn at 60 by 60 pixels.
            ImageList.ImageSize = New System.Drawing.Size(60, 60)
            TV.ImageList = ImageList

            CbCategory.DisplayMember = "Name"
            CbCategory.ValueMember = "Id"
            ' The data source is bound last, after Dt1 holds every category, so the combo lists
            ' them all.
            CbCategory.DataSource = Dt1

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "GetCategory")
        Finally
            ' Closes the connection even when loading failed part way.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one root: a tree node carrying its Id in Tag (what SearchTheTreeView compares), an
    ''' image slot at the current Index, and a level 0 grid row. It then hands the node to
    ''' InsertCategory to add all descendants beneath it.
    ''' </summary>
    Private Sub InsertParen(Id As String, Name As String, Url As String, Count As String, image As Byte(), ImageUrl As String, Desc As String, IdWp As Integer)
        Try
            ' Only the shown text changes; Dt keeps the stored name "Uncategorized", which BtnSave
            ' relies on to write it back.
            Node = New TreeNode(If(Name = "Uncategorized", "دسته بندی نشده", Name))
            Node.Tag = Id

            If image IsNot Nothing Then
                Using ms As New MemoryStream(image)
                    img = System.Drawing.Image.FromStream(ms)
                    ImageList.Images.Add(img)
                End Using
            Else
                ' A category without a picture still takes a slot, filled with the placeholder
                ' resource, so every node's ImageIndex stays aligned with the images added.
                ImageList.Images.Add(My.Resources.AddImgCatalog)
            End If

            Node.ImageIndex = Index
            Index += 1

            TV.Nodes.Add(Node)
            ' The grid row is added before the children, so rows come out in depth-first order:
            ' roots A and B with C under A give A, " — C", B.
            AddRowToDGV(Id, Name, Url, 0, Count, ImageUrl, 0, image, Desc, IdWp)
            InsertCategory(Id, Name, Url, 0, Node, image, Desc, IdWp)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "InsertParen")
        End Try
    End Sub
    ''' <summary>
    ''' Adds every direct child of Id under parentNode, each followed at once by its own subtree
    ''' through recursion, so recursion depth equals tree depth. A loop in the Parent values would
    ''' recurse without end, which is why BtnSave refuses a parent that is the category itself or
    ''' one of its descendants.
    ''' </summary>
    Private Sub InsertCategory(Id As String, Name As String, Url As String, Parent As String, parentNode As TreeNode, image As Byte(), Desc As String, IdWp As Integer)
        Try
            For Each id1 As String In GetWPCategoryItemCount(Id)
                ' Matches the child by Id, so normally a single row.
                For Each R As DataRow In From R1 As DataRow In Dt Where R1("Id") = id1
                    Node = New TreeNode(R("Name"))
                    If R("Image") IsNot DBNull.Value Then
                        image = R("Image")
                        Using ms As New MemoryStream(image)
                            img = System.Drawing.Image.FromStream(ms)
                            ImageList.Images.Add(img)
                        End Using
                    Else
                        ImageList.Images.Add(My.Resources.AddImgCatalog)
                    End If

                    Node.ImageIndex = Index
                    Index += 1
                    Node.Tag = R("Id")
                    parentNode.Nodes.Add(Node)
                    ' Node.Level is counted from the roots (0), so a child of a root gets level 1
                    ' and one dash prefix in the grid.
                    AddRowToDGV(R("Id"), R("Name"), R("Slug"), R("Parent"), R("Count"), R("ImageUrl"), Node.Level, If(R("Image") Is DBNull.Value, Nothing, R("Image")), R("Description"), R("IdWp"))
                    InsertCategory(R("id"), R("name"), R("slug"), R("parent"), Node, If(R("Image") Is DBNull.Value, Nothing, R("Image")), R("Description"), R("IdWp"))
                Next
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "InsertCategory")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Ids of the rows whose Parent equals the given id, in Dt order. The list is empty
    ''' when there are none or on error, and an empty list is what stops InsertCategory's recursion.
    ''' </summary>
    Private Function GetWPCategoryItemCount(Parent As String) As List(Of String)
        Dim Lst As New List(Of String)
        Try
            For Each R As DataRow In From R1 As DataRow In Dt Where R1("Parent") = Parent
                Lst.Add(R("Id"))
            Next
            Return Lst
        Catch ex As Exception
            Return Lst
        End Try
    End Function

    ''' <summary>
    ''' Adds one grid row and its matching Dt1 row. At level 2, StrLevel is six spaces, so the grid
    ''' shows " —  — Name" while the combo shows six spaces then Name.
    ''' </summary>
    Private Sub AddRowToDGV(Id As String, Name As String, Url As String, Parent As String, Count As String, ImageUrl As String, level As Integer, image As Byte(), Desc As String, IdWp As Integer)
        Try
            StrLevel = ""
            ' For level 0 the loop runs no times and the name has no prefix.
            For L As Integer = 0 To level - 1
                StrLevel &= "   "
            Next
            If image IsNot Nothing Then
                ' The stream stays open because the image reads from it while it is in use.
                Dim ms As New MemoryStream(image)
                img = System.Drawing.Image.FromStream(ms)
            End If

            Name = If(Name = "Uncategorized", "دسته بندی نشده", Name)
            ' Values are placed by position, so they must follow the grid's column order. Other
            ' handlers read them back by name: ClnName, ClnParent, ClnId, ClnLevel, ClnImage,
            ' ClnDesc, ClnIdWp.
            DGV.Rows.Add(StrLevel.Replace("   ", " — ") & Name, Url, Count, Parent, Id, ImageUrl, level, If(image Is Nothing, Nothing, img), Desc, IdWp)
            ' The combo keeps the plain-space indentation, not the dashes shown in the grid.
            Dt1.Rows.Add(Id, StrLevel & Name)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "AddRowToDGV")
        End Try
    End Sub
    Private Function SaveCategory(Name As String, Desc As String, parent As Integer, image As Image) As Long
        Try
            Dim Id As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' The column list and the value list grow under the same condition, so their counts
            ' always match; with no picture, the Image column is left out.
            Using Cmd As New SqlCommand("INSERT INTO [StoreDefineCategory] ([name],[slug],[description],[display],[parent],[UpdateStat],[DeleteStat]" & If(image Is Nothing, "", ",[Image]") & ") VALUES (@name,@slug,@description,@display,@parent,@UpdateStat,@DeleteStat" & If(image Is Nothing, "", ",@Image") & ");SELECT @@IDENTITY", ConectionBank)
                Cmd.Parameters.AddWithValue("@name", SqlDbType.NVarChar).Value = Name
                Cmd.Parameters.AddWithValue("@slug", SqlDbType.NVarChar).Value = Name
                Cmd.Parameters.AddWithValue("@description", SqlDbType.NVarChar).Value = Desc
                Cmd.Parameters.AddWithValue("@display", SqlDbType.NVarChar).Value = ""
                Cmd.Parameters.AddWithValue("@parent", SqlDbType.BigInt).Value = parent
                Cmd.Parameters.AddWithValue("@UpdateStat", SqlDbType.Bit).Value = 0
                Cmd.Parameters.AddWithValue("@DeleteStat", SqlDbType.Bit).Value = 0
                If image IsNot Nothing Then
                    ' ImageToByte saves the picture in the format it was loaded from.
                    Cmd.Parameters.AddWithValue("@Image", SqlDbType.Image).Value = ImageToByte(image)
                End If
                Id = Cmd.ExecuteScalar
            End Using
            Return Id
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "SaveCategory")
            Return 0
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function
    ''' <summary>
    ''' Rewrites name, description and parent of one row. UpdateStat becomes 1 only for a row with a
    ''' nonzero IdWp (IdWp 0 gives 0, IdWp 57 gives 1). ImageUpdate becomes 1 only when a picture is
    ''' present and was picked during this edit. With no picture, the stored Image is left as it is.
    ''' </summary>
    Private Function UpdateCategory(Id As Integer, IdWp As Integer, Name As String, Desc As String, parent As Integer, image As Image) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Cmd As New SqlCommand("Update [StoreDefineCategory] Set [name]=@name,[description]=@description,[display]=@display,[parent]=@parent,[UpdateStat]=@UpdateStat,ImageUpdate=@ImageUpdate " & If(image Is Nothing, "", ",[Image]=@image") & " Where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.Parameters.AddWithValue("@name", SqlDbType.NVarChar).Value = Name
                Cmd.Parameters.AddWithValue("@description", SqlDbType.NVarChar).Value = Desc
                Cmd.Parameters.AddWithValue("@display", SqlDbType.NVarChar).Value = ""
                Cmd.Parameters.AddWithValue("@parent", SqlDbType.BigInt).Value = parent
                Cmd.Parameters.AddWithValue("@UpdateStat", SqlDbType.Bit).Value = If(IdWp = 0, 0, 1)
                ' And evaluates both Boolean sides; here the result is the same as AndAlso.
                Cmd.Parameters.AddWithValue("@ImageUpdate", SqlDbType.Bit).Value = If(image IsNot Nothing And EditImage = True, 1, 0)
                If image IsNot Nothing Then
                    Cmd.Parameters.AddWithValue("@Image", SqlDbType.Image).Value = ImageToByte(image)
                End If
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "UpdateCategory")
            Return False
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts rows with exactly this name that are not soft-deleted. On error it returns True, so
    ''' BtnSave treats the name as taken and does not insert.
    ''' </summary>
    Private Function ChekeDuplicate(Name As String) As Boolean
        Try
            Dim Count As Integer = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ' The Count column is aliased as Id; ExecuteScalar reads only that single value.
            Using Cmd As New SqlCommand("Select Count(Id) As Id From [StoreDefineCategory] Where Name=@Name And DeleteStat <> 1", ConectionBank)
                Cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                Count = Cmd.ExecuteScalar
            End Using
            If Count = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "ChekeDuplicate")
            Return True
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes one category inside a single transaction. Its children move up to its own parent
    ''' (and ParentWp), and product links pointing at it are set to 0. Then the row is soft-deleted
    ''' (DeleteStat = 1) when it has a WP id, or removed otherwise. For example, with A &gt; B &gt;
    ''' C, deleting B makes C a child of A.
    ''' </summary>
    Private Function Delate(Id As Integer, IdWp As Integer) As Boolean
        Dim Ct As New CommittableTransaction()
        Try
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' After the connection is enlisted in Ct, the commands below commit or roll back
            ' together.
            ConectionBank.EnlistTransaction(CType(Ct, Transaction))
            'Hazfe Shakhe haye zir hazf shode:
            Using Cmd As New SqlCommand("Update [StoreDefineCategory] Set Parent=(Select Parent From StoreDefineCategory Where Id=@Id),ParentWp=(Select ParentWp From StoreDefineCategory Where Id=@Id) Where Parent=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.ExecuteNonQuery()
            End Using
            'Hazfe Product haye zir hazf shode
            Using Cmd As New SqlCommand("Update [StoreProductCategoryR] Set Parent=@Parent Where Parent=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.Parameters.AddWithValue("@Parent", SqlDbType.BigInt).Value = 0
                Cmd.ExecuteNonQuery()
            End Using
            ' Rows with an IdWp are only flagged, so GetCategory stops showing them while the row
            ' remains in the table.
            If IdWp > 0 Then
                Using Cmd As New SqlCommand("Update [StoreDefineCategory] Set [DeleteStat]=@DeleteStat Where Id=@Id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@DeleteStat", SqlDbType.Bit).Value = 1
                    Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                    Cmd.ExecuteNonQuery()
                End Using
            Else
                Using Cmd As New SqlCommand("Delete From [StoreDefineCategory] Where Id=@Id", ConectionBank)
                    Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            ' Commit comes before closing the connection, so all three changes are applied
            ' together.
            Ct.Commit()
            Ct.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rollback also undoes the reparenting of children and products done before the
            ' failure.
            Ct.Rollback()
            Ct.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "Delate")
            Return False
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Copies the picture into a new Bitmap and saves it in the original image's RawFormat,
    ''' returning the bytes or Nothing if saving fails. The Bitmap is disposed in Finally on both
    ''' paths.
    ''' </summary>
    Private Function ImageToByte(Img As Image) As Byte()
        Dim Bmap As New Bitmap(Img)
        Try
            Using MS As New IO.MemoryStream
                Bmap.Save(MS, Img.RawFormat)
                Return MS.ToArray
            End Using
        Catch ex As Exception
            Return Nothing
        Finally
            Bmap.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True disables this form and shows the loading form; False re-enables it and closes the
    ''' loading form. Close before Show means a single loading window is open at a time, and
    ''' DoEvents lets it paint before the caller's blocking work starts.
    ''' </summary>
    Private Sub LoadingTime(Stat As Boolean)
        If Stat = True Then
            Me.Enabled = False
            FrmStoreLoading.Close()
            FrmStoreLoading.Show()
            FrmStoreLoading.PicBLoading.BackColor = Color.White
            Application.DoEvents()
        Else
            Me.Enabled = True
            FrmStoreLoading.Close()
        End If
    End Sub
    ''' <summary>
    ''' Copies the node's own picture into SelectedImageIndex, so a selected node shows its own
    ''' picture, not the tree's default selected image.
    ''' </summary>
    Private Sub TVWPCategory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Try
            e.Node.SelectedImageIndex = e.Node.ImageIndex
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Loads a picture chosen by the user into PCImage and marks it as newly picked; cancelling the
    ''' dialog leaves FileName empty and keeps the previous picture.
    ''' </summary>
    Private Sub BtnSelectPic_Click(sender As Object, e As EventArgs) Handles BtnSelectPic.Click
        Try
            Dim CurrentImage As Image = PCImage.Image
            Dim FileDialog As New OpenFileDialog()
            FileDialog.Filter = "Image Files (*.jpg;*.png)|*.gif;*.jpg;*.png;*.jpeg"
            FileDialog.ShowDialog()
            If FileDialog.FileName = "" Then Exit Sub
            PCImage.Image = Nothing
            ' Read into memory so the picked file is not kept locked while the image is in use.
            img = Image.FromStream(New MemoryStream(File.ReadAllBytes(FileDialog.FileName)))
            PCImage.Image = img
            ' Pictures shown from the grid still belong to it; only a replaced picked file is released.
            If CurrentImage IsNot Nothing AndAlso Not DGV.Rows.Cast(Of DataGridViewRow)().Any(Function(R) R.Cells("ClnImage").Value Is CurrentImage) Then CurrentImage.Dispose()
            PCImage.SizeMode = PictureBoxSizeMode.StretchImage
            ' Tells UpdateCategory that this picture is new, so ImageUpdate is written as 1.
            EditImage = True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "BtnSelectPic_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Finds the node whose Tag equals the given id and selects it, after collapsing the tree so
    ''' that only the path to the match stays expanded. Each visited node's BackColor is reset along
    ''' the way. Returns the first match, or Nothing.
    ''' </summary>
    Private Function SearchTheTreeView(ByVal TextToFind As String) As TreeNode
        NodesThatMatch.Clear()
        TV.CollapseAll()
        For Each TN As TreeNode In TV.Nodes
            TN.BackColor = Nothing
            ' Tag holds the category id as an Object, compared here to the id text.
            If TN.Tag = TextToFind Then
                TV.SelectedNode = TN
                NodesThatMatch.Add(TN)
                Exit For
            End If
            RecursiveSearch(TN, TextToFind)
        Next
        If NodesThatMatch.Count > 0 Then Return NodesThatMatch(0)
        Return Nothing
    End Function
    ''' <summary>
    ''' Depth-first search below one node. After a match, the rest of that node's children are
    ''' skipped, but the callers keep walking their own remaining siblings.
    ''' </summary>
    Private Sub RecursiveSearch(ByVal treeNode As TreeNode, ByVal TextToFind As String)
        For Each TN As TreeNode In treeNode.Nodes
            TN.BackColor = Nothing
            If TN.Tag = TextToFind Then
                TV.SelectedNode = TN
                NodesThatMatch.Add(TN)
                Exit For
            End If
            RecursiveSearch(TN, TextToFind)
        Next
    End Sub
    ''' <summary>
    ''' Fills the edit panel from the current grid row and selects the matching tree node. With no
    ''' current row (also reached directly from BtnDelete once the grid is empty), it clears the
    ''' panel and sets the parent to 0, the "no parent" row.
    ''' </summary>
    Private Sub DGV_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        Try
            If DGV.CurrentRow IsNot Nothing Then
                ' Strips the level prefix: each level adds the three characters " — ", so at level
                ' 2 the first 6 characters are removed, leaving the bare name.
                TxtName.Text = DGV.CurrentRow.Cells("ClnName").Value.ToString.Remove(0, 3 * DGV.CurrentRow.Cells("ClnLevel").Value)
                TxtDesc.Text = DGV.CurrentRow.Cells("ClnDesc").Value
                ' ClnParent holds a Dt1 Id; a root's Parent of 0 selects the first row.
                CbCategory.SelectedValue = DGV.CurrentRow.Cells("ClnParent").Value
                If DGV.CurrentRow.Cells("ClnImage").Value IsNot Nothing Then
                    ' The picture box shares the grid cell's Image object, which is why
                    ' BtnSelectPic checks the grid before disposing a replaced picture.
                    PCImage.Image = DGV.CurrentRow.Cells("ClnImage").Value
                    PCImage.SizeMode = PictureBoxSizeMode.StretchImage
                    BtnSelectPic.Text = "ویرایش"
                Else
                    PCImage.Image = Nothing
                    BtnSelectPic.Text = "انتخاب"
                End If
                TV.SelectedNode = SearchTheTreeView(DGV.CurrentRow.Cells("ClnId").Value)
            Else
                TxtName.Text = ""
                TxtDesc.Text = ""
                CbCategory.SelectedValue = 0
                PCImage.Image = Nothing
                BtnSelectPic.Text = "انتخاب"
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "DGV_SelectionChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the empty edit panel for a new category and locks the grid and tree until Save or
    ''' Cancel.
    ''' </summary>
    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click
        BtnNew.Enabled = False
        BtnEdite.Enabled = False
        BtnDelete.Enabled = False
        GrBoxDgv.Enabled = False
        GrBoxTrv.Enabled = False
        GrBoxShow.Enabled = True
        BtnSave.Enabled = True
        BtnCancel.Enabled = True

        TxtName.Text = ""
        TxtDesc.Text = ""
        CbCategory.SelectedIndex = 0
        PCImage.Image = Nothing
        BtnSelectPic.Text = "انتخاب"
        Edit = False
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' An empty TxtName means no row is selected; otherwise the panel keeps the values shown by the
    ''' selection. EditImage is reset so an untouched picture is not flagged as updated.
    ''' </summary>
    Private Sub BtnEdite_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdite.Click
        If TxtName.Text = "" Then
            MessageBox.Show("دسته بندی برای ویرایش انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
            Exit Sub
        End If
        BtnNew.Enabled = False
        BtnEdite.Enabled = False
        BtnDelete.Enabled = False
        GrBoxDgv.Enabled = False
        GrBoxTrv.Enabled = False
        BtnSave.Enabled = True
        BtnCancel.Enabled = True
        GrBoxShow.Enabled = True
        Edit = True
        EditImage = False
    End Sub

    ''' <summary>
    ''' Checks the entry in order: a non-empty name; for edits, the parent choice; for new entries,
    ''' a duplicate name. It then writes, returns the buttons to browsing state and reloads
    ''' everything.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If TxtName.Text = "" Then
                MessageBox.Show("نام دسته بندی را وارد کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                Exit Sub
            End If
            If Edit = True Then
                ' A category cannot become its own parent or the child of its own descendant.
                If FrmCatalogCategory.IsSelfOrDescendant(Dt, CLng(CbCategory.SelectedValue), CLng(DGV.CurrentRow.Cells("ClnId").Value)) Then
                    MessageBox.Show("دسته بندی مادر نمی تواند با خود دسته بندی ویرایشی همسان باشد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                    Exit Sub
                End If
            End If

            If Not Edit Then
                If ChekeDuplicate(TxtName.Text.Trim) = True Then
                    MessageBox.Show("نام دسته بندی تکراری است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                    Exit Sub
                End If
                ' PCImage.Image may be Nothing, in which case the row is inserted without a
                ' picture.
                SaveCategory(TxtName.Text.Trim, TxtDesc.Text.Trim, CInt(CbCategory.SelectedValue), PCImage.Image)
            Else
                ' "Uncategorized" is translated for display only, so its real name is saved back.
                Dim EditName As String = TxtName.Text.Trim
                ' The name is restored only when the stored name of this Id is "Uncategorized", so
                ' a category really named the shown text is saved unchanged.
                If EditName = "دسته بندی نشده" AndAlso (From R1 As DataRow In Dt Where R1("Id").ToString = DGV.CurrentRow.Cells("ClnId").Value.ToString AndAlso R1("Name").ToString = "Uncategorized").Any Then EditName = "Uncategorized"
                ' ClnIdWp comes from Isnull(IdWp,0), so it is 0 for categories that have no WP id.
                UpdateCategory(CInt(DGV.CurrentRow.Cells("ClnId").Value), CInt(DGV.CurrentRow.Cells("ClnIdWp").Value), EditName, TxtDesc.Text.Trim, CInt(CbCategory.SelectedValue), PCImage.Image)
            End If
            BtnNew.Enabled = True
            BtnEdite.Enabled = True
            BtnDelete.Enabled = True
            GrBoxDgv.Enabled = True
            GrBoxTrv.Enabled = True
            BtnSave.Enabled = False
            BtnCancel.Enabled = False
            GrBoxShow.Enabled = False
            EditImage = False
            GetCategory()

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button, and reloads only when Delate reports
    ''' success.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        If TxtName.Text = "" Then
            MessageBox.Show("دسته بندی برای حذف انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
            Exit Sub
        End If
        If MessageBox.Show("آیا برای حذف دسته بندی انتخابی مطمئن هستید؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' A DBNull IdWp is passed as 0, which makes Delate remove the row instead of flagging it.
        If Delate(CInt(DGV.CurrentRow.Cells("ClnId").Value), CInt(If(DGV.CurrentRow.Cells("ClnIdWp").Value Is DBNull.Value, 0, DGV.CurrentRow.Cells("ClnIdWp").Value))) = True Then GetCategory()
        ' Called directly so the panel is cleared once the last category is gone.
        If DGV.Rows.Count = 0 Then DGV_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns to browsing state without reloading; the panel keeps its text until the next
    ''' selection. The import handlers reuse it after seeding.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        BtnNew.Enabled = True
        BtnEdite.Enabled = True
        BtnDelete.Enabled = True
        GrBoxDgv.Enabled = True
        GrBoxTrv.Enabled = True
        BtnSave.Enabled = False
        BtnCancel.Enabled = False
        GrBoxShow.Enabled = False
        EditImage = False
    End Sub

    ''' <summary>
    ''' Draws a header label and a 1-based row number 40 pixels from the grid's right edge; the
    ''' label is redrawn at a fixed y of 6 on every row paint.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("ردیف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Imports a two-level tree. Each tblOneCategory row is saved as a root, and its tblTwoCategory
    ''' rows are saved as children under the id SaveCategory returned. Pictures there are Base64
    ''' text. If a root insert fails, newCatId is 0 and its children are inserted as roots.
    ''' </summary>
    Private Sub BtnGetCategory1_Click(sender As Object, e As EventArgs) Handles BtnGetCategory1.Click
        Try
            Dim dtOneCategory As New DataTable
            Dim dtTwoCategory As New DataTable

            Dim sdaOneCategory As New SqlClient.SqlDataAdapter("select Id,Name,[Image] from tblOneCategory order by id", ConectionBank)
            ' Fill opens and closes a closed connection itself, so no explicit Open is needed
            ' here.
            sdaOneCategory.Fill(dtOneCategory)
            Dim dr1 As DataRow
            Dim newCatId As Long = 0
            Dim sdaTwoCategory As SqlClient.SqlDataAdapter

            For Each dr1 In dtOneCategory.Rows
                newCatId = SaveCategory(dr1("Name").ToString, "", 0, StringToImage(dr1("Image").ToString))
                ' Clear drops the previous parent's rows but keeps the columns, so each Fill
                ' starts from an empty table.
                dtTwoCategory.Clear()
                sdaTwoCategory = New SqlClient.SqlDataAdapter("select [Name],[Image] from tblTwoCategory Where IdOneCategory=@IdOneCategory", ConectionBank)
                sdaTwoCategory.SelectCommand.Parameters.AddWithValue("@IdOneCategory", dr1("Id"))
                sdaTwoCategory.Fill(dtTwoCategory)
                Dim dr2 As DataRow
                For Each dr2 In dtTwoCategory.Rows
                    SaveCategory(dr2("Name").ToString, "", newCatId, StringToImage(dr2("Image").ToString))
                Next
            Next

            ' The import buttons are hidden only if the import actually produced rows.
            GetCategory()
            If DGV.RowCount > 0 Then
                BtnGetCategory1.Visible = False
                BtnGetCategory2.Visible = False
                BtnCancel_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "BtnGetCategory1_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Copies every CatalogCategory row with its original Id and Parent, keeping parent links
    ''' valid. IDENTITY_INSERT is switched on and off inside the same batch. Slug is set to the
    ''' name, IdWp to null and InsertTime to now.
    ''' </summary>
    Private Sub BtnGetCategory2_Click(sender As Object, e As EventArgs) Handles BtnGetCategory2.Click
        Try
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            Using Cmd As New SqlClient.SqlCommand("Set Identity_insert [StoreDefineCategory] ON; INSERT INTO [dbo].[StoreDefineCategory] ([Id] ,[IdWp] ,[Name] ,[Slug] ,[ImageUrl] ,[Description] ,[Count] ,[Display] ,[Parent] ,[Image] ,[UpdateStat] ,[InsertTime] ,[UpdateTime] ,[ImageId] ,[ParentWp] ,[ImageUpdate] ,[DeleteStat]) Select [Id] ,null ,[Name] ,[Name] ,null ,'' ,null ,'' ,[Parent] ,[Image] ,0 ,GETDATE() ,null ,null ,null ,null ,0 From CatalogCategory Set Identity_insert [StoreDefineCategory] Off;", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            GetCategory()
            If DGV.RowCount > 0 Then
                BtnGetCategory1.Visible = False
                BtnGetCategory2.Visible = False
                BtnCancel_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreCategory", "BtnGetCategory2_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing for an empty string; otherwise decodes the Base64 text into an image. Text
    ''' that is not valid Base64 throws, and the exception ends the caller's import loop in its
    ''' handler.
    ''' </summary>
    Private Function StringToImage(ByVal base64string As String) As Image
        If base64string = "" Then
            Return Nothing
        End If

        ' A space is not a Base64 character; turning spaces back into '+' makes such text
        ' decodable.
        Dim str1str As String = base64string.Replace(" ", "+")
        Dim Binart() As Byte = Convert.FromBase64String(str1str)
        ' The stream stays open because the image reads from it while it is in use.
        Dim MemeSt As New MemoryStream(Binart)
        Return Image.FromStream(MemeSt)
    End Function
End Class
