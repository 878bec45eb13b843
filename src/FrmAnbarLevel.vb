' Maintains a tree of warehouse levels stored in WH_AnbarLevels and shows it both as a TreeView
' and as an indented grid. GetCategory loads every row into Dt, then walks it depth-first from the
' Parent = 0 roots, adding one tree node and one grid row per level, and fills Dt1 with the same
' indented names for the parent combo. Selecting a tree node moves the grid's current row, and
' DGV_SelectionChanged copies that row into the edit fields. New and Edit switch the form into
' editing mode through DisableObj. Save validates the input, inserts or updates inside a
' CommittableTransaction, and then rebuilds everything. Every database helper opens and closes the
' shared ConectionBank itself, and the same form doubles as a picker through state_select.
Imports System.Data.SqlClient

Public Class FrmAnbarLevel

    ''' <summary>
    ''' Holds every WH_AnbarLevels row from the last GetCategory; tree building and child lookups
    ''' query it with LINQ instead of the database.
    ''' </summary>
    Dim Dt As New DataTable()
    ''' <summary>
    ''' Backs CmbTwoAnbar: row Id 0 comes first as the "none" choice, then one row per level with
    ''' the same indented label as the grid, in grid order.
    ''' </summary>
    Dim Dt1 As New DataTable()
    Dim dt_OneAnbar As New DataTable
    Dim Node As New TreeNode
    Dim ImageList As New ImageList
    Dim img As Image
    Dim Index As Integer = 0
    ''' <summary>
    ''' False after BtnNew and True after BtnEdite; BtnSave uses it to choose insert or update and
    ''' to run the parent checks only for an update.
    ''' </summary>
    Dim Edit As Boolean = False
    ''' <summary>
    ''' Set by the caller before showing the form: Load opens this level for editing when Edit1 is
    ''' True, otherwise it starts a new level with this id as its parent.
    ''' </summary>
    Public IdCategory As Long = 0
    Public Edit1 As Boolean = False
    Private listOfTranslatedControls As Dictionary(Of String, String)
    ''' <summary>
    ''' True only when the form is closed through BtnSelect while the grid has at least one row.
    ''' </summary>
    Public state_select As Boolean = False

    ''' <summary>
    ''' Shared key handler for every input control: Esc closes, F1 opens help, F5 reloads, and each
    ''' function key calls its button handler only when that button is enabled, so shortcuts obey
    ''' both permissions and editing mode.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath + "\Help.chm", HelpNavigator.Topic, "Anabr.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnNew.Enabled Then
                BtnNew_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdite.Enabled Then
                BtnEdite_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnDelete.Enabled Then
                BtnDelete_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnSave.Enabled Then
                BtnSave_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            If BtnCancel.Enabled Then
                BtnCancel_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F5 Then

            GetCategory()
        End If
    End Sub
    Private Sub FrmAnbarLevel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' "-1" skips all checks; an empty string means no rights are assigned and closes the form;
        ' a first character of 0 blocks the form. The text-to-number comparison relies on VB
        ' implicit conversion.
        Access_Form = Get_Access_Form("F317")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' Order matters: the seed step must run before the first load, and CmbOneAnbar needs its
        ' data source before GetCategory fires selection events that set its value. SetButton runs
        ' last so permissions apply to the final button state.
        Initialization_anbarLevel()
        SetCmbOneAnbar()
        GetCategory()
        SetButton()
        If IdCategory > 0 Then
            If Edit1 = True Then
                ' SearchTheTreeView selects the node; AfterSelect then syncs the grid row and the
                ' fields before editing starts.
                TV.SelectedNode = SearchTheTreeView(IdCategory)
                If BtnEdite.Enabled Then BtnEdite_Click(Nothing, Nothing)
            ElseIf BtnNew.Enabled Then
                BtnNew_Click(Nothing, Nothing)
                ' BtnNew has already disabled itself, so setting the parent here lets
                ' CmbTwoAnbar_SelectedIndexChanged lock CmbOneAnbar to the parent's warehouse.
                CmbTwoAnbar.SelectedValue = IdCategory
                TxtName.Focus()
            End If

        Else
            TV.ExpandAll()
            If TV.Nodes.Count > 0 Then
                TV.SelectedNode = TV.Nodes(0)
                ' Each tree node has a matching grid row, so row 0 exists whenever the tree has a
                ' node.
                DGV.Rows(0).Cells("ClnName").Selected = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Only ever disables buttons. DisableObj enables them first and then calls this, so permission
    ''' limits are laid over the mode. Characters 1, 2 and 3 gate New, Edit and Delete; for example
    ''' "1101" leaves New and Delete enabled and disables Edit.
    ''' </summary>
    Private Sub SetButton()
        Try
            Dim str As String
            Access_Form = Get_Access_Form("F317")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    BtnNew.Enabled = False
                    BtnEdite.Enabled = False
                    BtnDelete.Enabled = False
                    Exit Sub
                Else
                    If Access_Form.Substring(0, 1) = 0 Then
                        BtnNew.Enabled = False
                        BtnEdite.Enabled = False
                        BtnDelete.Enabled = False
                        Exit Sub
                    End If
                End If
                str = Access_Form.Substring(1, 1)
                If str = 0 Then
                    BtnNew.Enabled = False
                End If

                str = Access_Form.Substring(2, 1)
                If str = 0 Then
                    BtnEdite.Enabled = False
                End If
                str = Access_Form.Substring(3, 1)
                If str = 0 Then
                    BtnDelete.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Any exception here, such as an access string shorter than four characters, is logged
            ' and closes the form.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Fills CmbOneAnbar with active rows from Define_Anbar; its value is the id stored as IdAnbar
    ''' on each level.
    ''' </summary>
    Private Sub SetCmbOneAnbar()
        Try
            dt_OneAnbar.Clear()
            Dim Str As String = "SELECT ID,nam FROM Define_Anbar WHERE SetDeActiv = 'False'"
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Cmd As New SqlCommand(Str, ConectionBank)
                dt_OneAnbar.Load(Cmd.ExecuteReader())

                CmbOneAnbar.ValueMember = "Id"
                CmbOneAnbar.DisplayMember = "nam"
                CmbOneAnbar.DataSource = dt_OneAnbar
            End Using

            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.ToString, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
    ''' <summary>
    ''' True gives browse mode (list, tree and action buttons usable); False gives editing mode
    ''' (only the detail box plus Save and Cancel).
    ''' </summary>
    Private Sub DisableObj(ByVal v As Boolean)
        BtnNew.Enabled = v
        BtnEdite.Enabled = v
        BtnDelete.Enabled = v
        GrBoxDgv.Enabled = v
        GrBoxTrv.Enabled = v
        BtnSave.Enabled = Not v
        BtnCancel.Enabled = Not v
        GrBoxShow.Enabled = Not v
        SetButton()
    End Sub

    ''' <summary>
    ''' Re-reading the current grid row discards whatever was typed in the fields.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        DisableObj(True)
        DGV_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' CmbTwoAnbar is left as it is, so the new level defaults to the parent of the row that was
    ''' selected, making it a sibling of that row.
    ''' </summary>
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        DisableObj(False)
        TxtId.Text = ""
        TxtName.Text = ""
        TxtManualCode.Text = ""
        txtBarcode.Text = ""
        Edit = False
        TxtName.Focus()
    End Sub

    Private Sub BtnEdite_Click(sender As Object, e As EventArgs) Handles BtnEdite.Click
        ' An empty name means no row is loaded, so there is nothing to edit.
        If TxtName.Text = "" Then
            MessageBox.Show("مقداری برای ویرایش وجود ندارد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        Else
            DisableObj(False)
            Edit = True
        End If
    End Sub

    ''' <summary>
    ''' Deletion is refused while Define_UserRLevelAnbar still refers to the level; otherwise Delate
    ''' moves the children up and removes the row.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Try
            If TxtName.Text = "" Then
                MessageBox.Show("ردیفی برای حذف وجود ندارد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            If MessageBox.Show("برای حذف انبار مورد نظر مطمئن هستید؟", "کابر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False) = Windows.Forms.DialogResult.Yes Then
                Dim nm As Long = Hascount_UserRLevelAnbar(CLng(TxtId.Text.Trim))
                If nm > 0 Then
                    MessageBox.Show("برای این انبار رابطه کاربر و سطوح انبار تعریف شده است و امکان حذف آن نیست", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
                If Delate(CLng(TxtId.Text.Trim)) Then
                    GetCategory()
                End If

                ' After the last row is deleted, the empty-selection branch clears the fields.
                If DGV.Rows.Count = 0 Then
                    DGV_SelectionChanged(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub
    ''' <summary>
    ''' Counts user-to-level links for a level. On any error it returns 0, the same result as having
    ''' no links.
    ''' </summary>
    Public Function Hascount_UserRLevelAnbar(ByVal IdLevelAnbar As Long) As Long
        Try
            Dim count As Long = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("select Count(Id) from  Define_UserRLevelAnbar  where IdLevelAnbar=@IdLevelAnbar", ConectionBank)
                cmd.Parameters.Add("@IdLevelAnbar", SqlDbType.BigInt).Value = IdLevelAnbar
                count = cmd.ExecuteScalar
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return count
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return 0
        End Try
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If TxtName.Text = "" Then
                MessageBox.Show("نام انبار مورد نظر را وار د کنید", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TxtName.Focus()
                Exit Sub
            End If
            If CmbOneAnbar.Text = "" Then
                MessageBox.Show("نام انبار والد  نباید خالی باشد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                CmbOneAnbar.Focus()
                Exit Sub
            End If
            If CmbTwoAnbar.Text = "" Then
                MessageBox.Show("نام انبار سیستمی  نباید خالی باشد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                CmbTwoAnbar.Focus()
                Exit Sub
            End If
            If Edit = True Then
                ' A level cannot be its own parent.
                If CInt(CmbTwoAnbar.SelectedValue) = TxtId.Text Then
                    MessageBox.Show("یک سطح انبار نمی تواند والد خود باشد لطفا آن را اصلاح کنید", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
                ' CheckCountChild returns more than 0 when the chosen parent lies inside this
                ' level's own subtree, which would create a cycle.
                Dim Res = CheckCountChild(CInt(TxtId.Text.Trim), CmbTwoAnbar.SelectedValue)
                If Res > 0 Then
                    MessageBox.Show("یک سطح انبار  نمیتواند زیر مجموعه سطوح بعد خود باشد", "کابر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
            End If

            ' GetLevel gives the parent's level plus one, or -1 when the parent is not in the
            ' grid; in that case Save and Update return False and nothing is saved.
            If Edit = False Then
                If SaveCategory(TxtName.Text.Trim(), CmbTwoAnbar.SelectedValue, TxtManualCode.Text, Nothing, GetLevel(CmbTwoAnbar.SelectedValue)) = False Then Exit Sub
            Else
                ' The grid's current row id matches TxtId, because DGV_SelectionChanged filled
                ' TxtId from that row.
                If UpdateCategory(DGV.CurrentRow.Cells("ClnId").Value, TxtName.Text.Trim(), CmbTwoAnbar.SelectedValue, TxtManualCode.Text, Nothing, GetLevel(CmbTwoAnbar.SelectedValue)) = False Then Exit Sub
            End If
            DisableObj(True)
            GetCategory()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Function CheckCountChild(ByVal Id As Integer, ByVal Parent As Integer) As Integer

        Try
            Dim Check As Integer = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim str As String = "DECLARE @TblChildId TABLE (Id BIGINT); WITH Tree AS ( SELECT Id ,Parent ,[Name] " &
            "FROM WH_AnbarLevels WHERE Id = @Id UNION ALL SELECT pt.Id ,pt.Parent ,pt.[Name] FROM WH_AnbarLevels AS pt JOIN Tree AS ct ON " &
            "ct.Id = pt.Parent ) INSERT INTO @TblChildId SELECT Id FROM Tree SELECT Count(Id) AS CountChild FROM WH_AnbarLevels WHERE id = @Parent AND id IN ( SELECT Id FROM @TblChildId )"
            Using cmd As New SqlCommand(str, ConectionBank)
                cmd.Parameters.Add("@Id", SqlDbType.BigInt).Value = Id
                cmd.Parameters.Add("@Parent", SqlDbType.BigInt).Value = Parent
                Check = cmd.ExecuteScalar
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return Check
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Return 1
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Copies the current grid row into the edit fields, or clears them when there is no current
    ''' row.
    ''' </summary>
    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        Try
            If DGV.CurrentRow IsNot Nothing Then
                TxtId.Text = DGV.CurrentRow.Cells("ClnId").Value
                ' The grid name carries one three-character " — " prefix per level, so 3 × level
                ' characters are removed; at level 2, " —  — Shelf" loses 6 characters and leaves
                ' "Shelf".
                TxtName.Text = DGV.CurrentRow.Cells("ClnName").Value.ToString.Remove(0, 3 * DGV.CurrentRow.Cells("ClnLevel").Value)
                TxtManualCode.Text = DGV.CurrentRow.Cells("ClnManualCode").Value
                ' Setting the parent raises CmbTwoAnbar_SelectedIndexChanged, which only acts
                ' while BtnNew is disabled; the row's own IdAnbar is then applied.
                CmbTwoAnbar.SelectedValue = DGV.CurrentRow.Cells("ClnParent").Value
                CmbOneAnbar.SelectedValue = DGV.CurrentRow.Cells("ClnIdAnbar").Value
            Else
                TxtId.Text = ""
                TxtName.Text = ""
                TxtManualCode.Text = ""
                CmbTwoAnbar.SelectedIndex = -1
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using RowBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the 1-based row number 40 pixels in from the grid's right edge.
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, RowBrush, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Tag holds the level id. SearchTheRow falls back to row 0 when there is no match, and any
    ''' error, such as an empty grid, is swallowed.
    ''' </summary>
    Private Sub TVWPCategory_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TV.AfterSelect
        Try
            e.Node.SelectedImageIndex = e.Node.ImageIndex

            DGV.CurrentCell = DGV.Rows(SearchTheRow(TV.SelectedNode.Tag)).Cells(0)
            DGV_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds a root node at level 0 and its grid row, then recurses into its children. The row is
    ''' added before the children, so the grid lists levels in the same pre-order as the tree.
    ''' </summary>
    Private Sub InsertParen(ByVal Id As String, ByVal Name As String,
                           ByVal ManualCode As String, ByVal IdAnbar As Integer, ByVal ImageBytes() As Byte)
        Try
            Node = New TreeNode(Name)

            Node.Tag = Id

            Node.ImageIndex = 0
            Node.SelectedImageIndex = 0

            TV.Nodes.Add(Node)

            AddRowToDGV(Id, Name, ManualCode, 0, 0, IdAnbar, Nothing)

            InsertCategory(Id, Name, ManualCode, 0, Node, IdAnbar, Nothing)
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Depth-first build: for each child id of Id, the matching Dt row becomes a node under
    ''' parentNode plus a grid row at that node's depth, then its own children are added. The
    ''' parentNode parameter carries the parent across the loop because each recursive call
    ''' overwrites the shared Node field.
    ''' </summary>
    Private Sub InsertCategory(ByVal Id As String, ByVal Name As String,
                               ByVal ManualCode As String,
                               ByVal Parent As String,
                               ByVal parentNode As TreeNode, ByVal IdAnbar As Integer, ByVal ImageBytes() As Byte)
        Try

            For Each ItemRow As String In GetWPCategoryItemCount(Id)
                Dim _Ii = ItemRow
                For Each row In (From R In Dt Where R("Id") = _Ii)


                    Node = New TreeNode(row("Name"))

                    Node.ImageIndex = 0
                    Node.SelectedImageIndex = 0
                    Node.Tag = row("Id")
                    parentNode.Nodes.Add(Node)

                    ' Node.Level is the depth in the TreeView, 0 for roots, and becomes the grid's
                    ' level column.
                    AddRowToDGV(row("Id"), row("Name"), row("ManualCode"), row("Parent"), Node.Level, row("IdAnbar"), Nothing)

                    InsertCategory(row("id"), row("name"), row("ManualCode"), row("parent"), Node, row("IdAnbar"), Nothing)
                Next
            Next
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ids of the direct children of Parent in Dt order, which is the ManualId order
    ''' from GetCategory; the list is empty when there are none or on error.
    ''' </summary>
    Private Function GetWPCategoryItemCount(ByVal Parent As String) As List(Of String)
        Dim List As New List(Of String)
        Try
            For Each row In (From R In Dt Where R("Parent") = Parent)
                List.Add(row("Id"))
            Next
            Return List
        Catch ex As Exception
            Return List
        End Try
    End Function

    Dim StrLevel As String = ""
    ''' <summary>
    ''' Builds the indent from one three-space block per level and turns each block into " — ";
    ''' level 2 gives " —  — ". The grid values are positional and follow the grid's column order.
    ''' </summary>
    Private Sub AddRowToDGV(ByVal Id As String, ByVal Name As String,
                            ByVal ManualCode As String, ByVal Parent As String,
                            ByVal level As Integer, ByVal IdAnbar As Integer, ByVal ImageBytes() As Byte)
        Try
            StrLevel = ""

            For i = 0 To level - 1
                StrLevel += "   "
            Next

            DGV.Rows.Add(StrLevel.Replace("   ", " — ") + Name, ManualCode, Id, Parent, level, If(ImageBytes Is Nothing, Nothing, img), IdAnbar)
            ' Dt1 gets the same indented label, so the parent combo shows the same hierarchy as
            ' the grid.
            Dt1.Rows.Add(Id, StrLevel.Replace("   ", " — ") + Name)
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the image into a Bitmap and saves it in the source's RawFormat to a byte array. It
    ''' returns Nothing on failure and always disposes the Bitmap.
    ''' </summary>
    Private Function ImageToByte(ByVal SourceImage As Image) As Byte()
        Dim Bm As New Bitmap(SourceImage)

        Try
            Using M As New System.IO.MemoryStream
                Bm.Save(M, SourceImage.RawFormat)
                Return M.ToArray
            End Using
        Catch
            Return Nothing
        Finally
            Bm.Dispose()
        End Try
    End Function

    Dim NodesThatMatch As New List(Of TreeNode)
    ''' <summary>
    ''' Clears the match list, collapses the tree, and compares every node's Tag with the id in
    ''' pre-order, selecting each match. The first match found is returned, or Nothing when there is
    ''' none.
    ''' </summary>
    Private Function SearchTheTreeView(ByVal TextToFind As String) As TreeNode
        Try
            NodesThatMatch.Clear()
            TV.CollapseAll()

            For Each _Node As TreeNode In TV.Nodes
                _Node.BackColor = Nothing
                ' Exit For stops only the root loop, so after a match inside a subtree the walk
                ' goes on through the remaining roots.
                If (_Node.Tag = TextToFind) Then
                    TV.SelectedNode = _Node
                    NodesThatMatch.Add(_Node)
                    Exit For
                End If

                RecursiveSearch(_Node, TextToFind)
            Next

            If NodesThatMatch.Count > 0 Then
                Return NodesThatMatch(0)
            Else
                Return Nothing
            End If
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same comparison for the descendants of one node; Exit For leaves only the current level.
    ''' </summary>
    Private Sub RecursiveSearch(ByVal ParentTreeNode As TreeNode, ByVal TextToFind As String)
        For Each _Node As TreeNode In ParentTreeNode.Nodes
            _Node.BackColor = Nothing
            If (_Node.Tag = TextToFind) Then
                TV.SelectedNode = _Node
                NodesThatMatch.Add(_Node)
                Exit For
            End If
            RecursiveSearch(_Node, TextToFind)
        Next
    End Sub

    ''' <summary>
    ''' Linear search for the grid row whose id equals the text; it returns 0 when nothing matches.
    ''' </summary>
    Private Function SearchTheRow(ByVal TextToFind As String) As Integer
        For Each _Row As DataGridViewRow In DGV.Rows
            If _Row.Cells("ClnId").Value = TextToFind Then
                Return _Row.Index
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Id 0 is the "none" parent, giving a root at level 0; otherwise the parent's grid level plus
    ''' one, so a child of a level-1 row is level 2.
    ''' </summary>
    Private Function GetLevel(ByVal Id As Long) As Integer
        Try
            If Id = 0 Then Return 0

            For Each _Row As DataGridViewRow In DGV.Rows
                If CLng(_Row.Cells("ClnId").Value) = Id Then
                    Return CInt(_Row.Cells("ClnLevel").Value) + 1
                End If
            Next

            Return -1
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, "BtnSave.GetLevel")
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds all views from the database: it clears the tables, grid, tree and images, reloads
    ''' Dt, and rebuilds the tree, grid and Dt1 from the roots down.
    ''' </summary>
    Private Sub GetCategory()
        Try
            TV.BeginUpdate()


            If Dt IsNot Nothing Then Dt.Dispose()
            If Dt1 IsNot Nothing Then Dt1.Dispose()

            ' Reset also drops Dt's columns, so the Load below defines a fresh schema from the
            ' query.
            Dt.Reset()

            Dt.Clear()
            Dt1.Clear()

            DGV.Rows.Clear()

            TV.Nodes.Clear()

            ImageList.Images.Clear()

            Index = 0

            ' Dt1 keeps its columns between reloads, so they are added only when missing.
            If Not Dt1.Columns.Contains("Id") Then Dt1.Columns.Add("Id")
            If Not Dt1.Columns.Contains("Name") Then Dt1.Columns.Add("Name")

            Dt1.Rows.Add(0, "هیچکدام")
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Rows with a numeric ManualId sort by its numeric value; in SQL Server ascending
            ' order the others get NULL keys and come first, in no set order among themselves.
            Using Cmd As New SqlCommand("SELECT [Id] ,[Name] ,[Parent] ,isnull([ManualId], '') AS [ManualCode],IdAnbar ,[Image]=NULL FROM [WH_AnbarLevels] ORDER BY CASE WHEN ISNUMERIC([ManualId]) = 1 THEN [ManualId] + 0 END ", ConectionBank)
                Dt.Load(Cmd.ExecuteReader)
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()

            ' Rows with Parent = 0 are the roots; every other row is reached only through its
            ' parent's recursion.
            For Each Row In (From R In Dt Where R("Parent") = 0)
                InsertParen(Row("Id"), Row("Name"), Row("ManualCode"), Row("IdAnbar"), Nothing)
            Next

            ImageList.Images.Clear()
            ' The single image sits at index 0, which every node uses.
            ImageList.Images.Add(My.Resources.AddImgCatalog)
            ImageList.ImageSize = New Size(45, 45)

            TV.ImageList = ImageList

            CmbTwoAnbar.DisplayMember = "Name"
            CmbTwoAnbar.ValueMember = "Id"
            ' Binding comes last, so the combo shows the fully rebuilt list.
            CmbTwoAnbar.DataSource = Dt1
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Finally
            TV.EndUpdate()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many WH_AnbarLevels rows have this Id, and 1 on error.
    ''' </summary>
    Private Function CheckCountKala(ByVal Id As Integer) As Long
        Try
            Dim Check As Long = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlClient.SqlCommand("Select count(Id) As Id From [WH_AnbarLevels] Where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Check = Cmd.ExecuteScalar
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return Check
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Return 1
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' When WH_AnbarLevels is empty, seeds one root level (Parent 0, level 0) per active
    ''' Define_Anbar row with IdAnbar set to its id. Errors are swallowed.
    ''' </summary>
    Private Sub Initialization_anbarLevel()
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("IF Not EXISTS(SELECT * from WH_AnbarLevels) " &
 " begin insert into WH_AnbarLevels (manualid,name,Parent,level,Barcode,IdAnbar) " &
 " (select ManualId=N'',Define_Anbar.nam,Parent=0,level=0,Barcode=N'',Define_Anbar.id from Define_Anbar  where SetDeActiv=0) end;", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Both statements run in one CommittableTransaction and roll back together on error.
    ''' </summary>
    Private Function Delate(ByVal Id As Integer) As Boolean
        Dim CommandTransaction As New System.Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommandTransaction)

            ' Children are moved to the deleted row's own parent before the delete, so for 1→2→3
            ' deleting 2 makes 3 a child of 1.
            Using Cmd1 As New SqlClient.SqlCommand("Update [WH_AnbarLevels] Set Parent=(Select Parent From WH_AnbarLevels Where Id=@Id) Where Parent=@Id", ConectionBank)
                Cmd1.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd1.ExecuteNonQuery()
            End Using

            Using Cmd As New SqlClient.SqlCommand("Delete From [WH_AnbarLevels] Where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.ExecuteNonQuery()
            End Using

            CommandTransaction.Commit()
            CommandTransaction.Dispose()

            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            CommandTransaction.Rollback()
            CommandTransaction.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Return False
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns True when a level with this exact name exists, and also on any error.
    ''' </summary>
    Private Function ChekeDuplicate(ByVal Name As String) As Boolean
        Try
            Dim count As Integer = 0

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()

            Using Cmd As New SqlClient.SqlCommand("Select Count(Id) As Id From [WH_AnbarLevels] Where Name=@Name", ConectionBank)
                Cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                count = Cmd.ExecuteScalar
            End Using

            If count = 0 Then Return False

            Return True
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Return True
        Finally
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>
    ''' Rejects a Level of -1 from GetLevel before touching the database. Barcode and IdAnbar come
    ''' from the controls, not from the parameters.
    ''' </summary>
    Private Function UpdateCategory(ByVal Id As Integer, ByVal Name As String,
                                    ByVal parent As Integer, ByVal ManualCode As String,
                                    ByVal Picture As Image, ByVal Level As Integer) As Boolean

        If Level = -1 Then Return False

        Dim CommandTransaction As New System.Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommandTransaction)

            Using Cmd As New SqlClient.SqlCommand("Update [WH_AnbarLevels] Set [Name]=@Name,[parent]=@parent,ManualId=@ManualId,[Level]=@Level,Barcode=@Barcode,IdAnbar=@IdAnbar Where Id=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                Cmd.Parameters.AddWithValue("@Barcode", SqlDbType.NVarChar).Value = txtBarcode.Text
                Cmd.Parameters.AddWithValue("@parent", SqlDbType.BigInt).Value = parent
                Cmd.Parameters.AddWithValue("@ManualId", SqlDbType.BigInt).Value = ManualCode
                Cmd.Parameters.AddWithValue("@Level", SqlDbType.Int).Value = Level
                Cmd.Parameters.AddWithValue("@IdAnbar", SqlDbType.BigInt).Value = CmbOneAnbar.SelectedValue
                Cmd.ExecuteNonQuery()
            End Using
            ' Copies the new warehouse to the direct children only; deeper descendants keep their
            ' IdAnbar.
            Using cmd1 As New SqlClient.SqlCommand("Update [WH_AnbarLevels] Set IdAnbar=@IdAnbar Where Parent=@Id", ConectionBank)
                cmd1.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd1.Parameters.AddWithValue("@IdAnbar", SqlDbType.BigInt).Value = CmbOneAnbar.SelectedValue
                cmd1.ExecuteNonQuery()
            End Using
            CommandTransaction.Commit()
            CommandTransaction.Dispose()

            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            CommandTransaction.Rollback()
            CommandTransaction.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Return False
        End Try
    End Function

    Private Function SaveCategory(ByVal Name As String, ByVal parent As Integer,
                                  ByVal ManualCode As String,
                                  ByVal Picture As Image, ByVal Level As Integer) As Boolean

        If Level = -1 Then Return False

        Dim CommandTransaction As New System.Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(CommandTransaction)

            Dim ReturnValue As Long = 0

            Using Cmd As New SqlClient.SqlCommand("INSERT INTO [WH_AnbarLevels] ([Name],[parent],[ManualId],[Level],Barcode,IdAnbar) VALUES (@Name,@parent,@ManualId,@Level,@Barcode,@IdAnbar);SELECT @@IDENTITY", ConectionBank)
                Cmd.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = Name
                Cmd.Parameters.AddWithValue("@Barcode", SqlDbType.NVarChar).Value = txtBarcode.Text
                Cmd.Parameters.AddWithValue("@parent", SqlDbType.BigInt).Value = parent
                Cmd.Parameters.AddWithValue("@ManualId", SqlDbType.NVarChar).Value = ManualCode
                Cmd.Parameters.AddWithValue("@Level", SqlDbType.Int).Value = Level
                Cmd.Parameters.AddWithValue("@IdAnbar", SqlDbType.BigInt).Value = CmbOneAnbar.SelectedValue
                ReturnValue = Cmd.ExecuteScalar()
            End Using

            CommandTransaction.Commit()
            CommandTransaction.Dispose()

            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            CommandTransaction.Rollback()
            CommandTransaction.Dispose()
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs whenever BtnNew is disabled, which covers editing mode and the case where SetButton
    ''' withheld New. Index 0 is the "none" row, so any higher index is a real parent whose
    ''' warehouse is forced and locked; choosing none lets the user pick a warehouse.
    ''' </summary>
    Private Sub CmbTwoAnbar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTwoAnbar.SelectedIndexChanged
        Try
            If BtnNew.Enabled = False Then
                If CmbTwoAnbar.SelectedIndex > 0 Then

                    CmbOneAnbar.SelectedValue = getOneIdAnbar(CmbTwoAnbar.SelectedValue)
                    CmbOneAnbar.Enabled = False
                Else
                    CmbOneAnbar.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the level's IdAnbar. A NULL value becomes 0, a missing row gives Nothing and so 0 as
    ''' an Integer, and an error also gives 0.
    ''' </summary>
    Private Function getOneIdAnbar(selectedValue As Integer) As Integer
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim obj As Object
            Using cmd As New SqlClient.SqlCommand("select IdAnbar from WH_AnbarLevels where Id=@Id", ConectionBank)
                cmd.Parameters.Add("@Id", SqlDbType.BigInt).Value = selectedValue
                obj = cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If obj Is DBNull.Value Then
                obj = 0
            End If
            Return obj
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Enter moves focus through the form in order: name, manual code, barcode, parent, warehouse,
    ''' Save. GetKey still handles the shortcuts.
    ''' </summary>
    Private Sub TxtName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtManualCode.Focus()
        End If
        GetKey(e)
    End Sub
    Private Sub TxtManualCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtManualCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBarcode.Focus()
        End If
        GetKey(e)
    End Sub
    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbTwoAnbar.Focus()
        End If
        GetKey(e)
    End Sub
    Private Sub TV_KeyDown(sender As Object, e As KeyEventArgs) Handles TV.KeyDown
        GetKey(e)
    End Sub
    Private Sub CmbTwoAnbar_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbTwoAnbar.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbOneAnbar.Focus()
        End If
        GetKey(e)
    End Sub
    Private Sub CmbOneAnbar_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbOneAnbar.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnSave.Focus()
        End If
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Closing here leaves state_select False, so a caller using the form as a picker sees no
    ''' choice.
    ''' </summary>
    Private Sub Btncancel2_Click(sender As Object, e As EventArgs) Handles Btncancel2.Click
        state_select = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' With rows present, state_select becomes True and the caller can read the current selection;
    ''' with none it closes with False.
    ''' </summary>
    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show("ردیفی برای انتخاب وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                state_select = False
                Me.Close()
                Exit Sub
            End If
            state_select = True
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmSalaryManagement", "BtnSelect_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the tree or the grid selects the row only when the form is shown as a picker
    ''' with BtnSelect visible.
    ''' </summary>
    Private Sub TV_DoubleClick(sender As Object, e As EventArgs) Handles TV.DoubleClick
        If BtnSelect.Visible Then BtnSelect_Click(Nothing, Nothing)

    End Sub
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If BtnSelect.Visible Then BtnSelect_Click(Nothing, Nothing)
    End Sub
End Class
