' Edits a "variable product": a name with short and long descriptions, a list of Kala items in
' DGV1, and the attribute values of each item in DGV2. Attribute rows for every item live in the
' single table DtAttribute, and DGV2 shows it through a row filter on the current DGV1 item, so
' changing the DGV1 selection changes what DGV2 shows. Set IdVariable above zero before the form
' loads to edit an existing record, or leave it at zero to create one. BtnSave runs a duplicate
' check, then Save or Edit; both write through one CommittableTransaction enlisted on
' ConectionBank. Return_Products builds the StoreDefineProduct rows from price and stock queries,
' and GetCategory builds the indented category list handed to the item picker.
Imports System.Data.SqlClient

Public Class FrmStoreAddVariable

    ''' <summary>
    ''' One row per pair of item and attribute value, with Name, ValueId and IdKala all held as
    ''' strings. DGV2 is bound to it, so its DefaultView filter decides what DGV2 shows. GetProduct
    ''' swaps in a new table instance, which is why DGV2 is rebound there.
    ''' </summary>
    Dim DtAttribute As New DataTable
    ''' <summary>
    ''' Zero means a new variable product. A positive value makes Load fill the form from the
    ''' database, makes BtnSave call Edit instead of Save, and is passed to CheckDuplicateKala so
    ''' the record's own items are not reported as taken.
    ''' </summary>
    Public IdVariable As Long = 0
    ''' <summary>
    ''' Holds the DataRows chosen for removal, so they can be removed after the For Each over
    ''' DtAttribute.Rows ends; removing rows during that loop would throw because the collection
    ''' changed.
    ''' </summary>
    Dim _Rows As New List(Of Object)
    Dim StrMessage As String = ""

    ''' <summary>
    ''' The columns must exist before DtAttribute is bound, so that DGV2 gets its Name, ValueId and
    ''' IdKala bindings. Existing data is loaded only when IdVariable is positive.
    ''' </summary>
    Private Sub FrmStoreAddVariable_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try

            Create_DtAttribute()
            DGV2.DataSource = DtAttribute

            If IdVariable > 0 Then
                GetProduct(IdVariable)
            End If

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "FrmStoreAddVariable_Load")
        End Try

    End Sub

    Private Sub FrmStoreAddVariable_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        Try

            ' Puts the caret on the first item's name cell so the user can press a key at once to
            ' open the item picker. Any failure here, such as a missing row or column, is ignored
            ' so that showing the form is never interrupted.
            DGV1.Focus()
            DGV1.Rows(0).Cells("ClnNameKala").Selected = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Create_DtAttribute()

        ' Checking for the Name column stops a second call from adding the three columns again,
        ' which would throw on the repeated names. The columns are strings so that they compare
        ' with the string ids the grid and the NVARCHAR casts in the queries produce.
        If DtAttribute.Columns.Contains("Name") = False Then
            DtAttribute.Columns.Add("Name", GetType(String))
            DtAttribute.Columns.Add("ValueId", GetType(String))
            DtAttribute.Columns.Add("IdKala", GetType(String))
        End If

    End Sub

    ''' <summary>
    ''' Any key press on DGV1 opens the Kala_List picker. On a row with no item, the picker's select
    ''' column and ChkAll are made visible and every picked item is appended as a new row. On a row
    ''' that already has an item, the single pick overwrites that row. The form is disabled while
    ''' this runs and is enabled again on both the normal path and the error path.
    ''' </summary>
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress

        Try

            If DGV1.CurrentRow Is Nothing Then
                Exit Sub
            End If

            Enabled = False

            ' Empty cells are normalized to "", because String.IsNullOrEmpty below would fail to
            ' convert DBNull to String, and Nothing and DBNull must both read as "no item yet".
            If DGV1.CurrentRow.Cells("ClnIdKala").Value Is Nothing Then
                DGV1.CurrentRow.Cells("ClnIdKala").Value = ""
            End If

            If DGV1.CurrentRow.Cells("ClnIdKala").Value Is DBNull.Value Then
                DGV1.CurrentRow.Cells("ClnIdKala").Value = ""
            End If

            Using Frm As New Kala_List
                ' GetCategory rebuilds DtCatalogCategory1 on every open, so the picker always
                ' receives a fresh indented category list through DtCategory.
                GetCategory()
                Frm.DtCategory = DtCatalogCategory1
                If String.IsNullOrEmpty(DGV1.CurrentRow.Cells("ClnIdKala").Value) Then
                    Frm.DGV.Columns("Cln_select").Visible = True
                    Frm.ChkAll.Visible = True
                End If
                ' The shared selection state is cleared before the dialog opens, so a choice left
                ' from an earlier pick is not reused. After the dialog closes, a non-empty
                ' AllSelectKala or a non-zero IdKala is the only sign that something was chosen.
                Array.Resize(AllSelectKala, 0)
                IdKala = 0
                Frm.ShowDialog()
            End Using

            ' Marks the key as handled so the character is not also typed into the cell.
            e.Handled = True

            If AllSelectKala.Count > 0 Or IdKala <> 0 Then
                If String.IsNullOrEmpty(DGV1.CurrentRow.Cells("ClnIdKala").Value) Then
                    ' With AllowUserToAddRows off, Rows.Add appends after the real rows and
                    ' Rows.Count - 1 is the row just added. With it on, that index would be the
                    ' new-row placeholder.
                    DGV1.AllowUserToAddRows = False
                    For Each _Item In AllSelectKala
                        ' When the name box is blank, the variable name defaults to the first
                        ' picked item's name. After that the box is no longer blank, so later
                        ' items do not change it.
                        If String.IsNullOrEmpty(TxtVriableName.Text.Trim) Then
                            TxtVriableName.Text = _Item.Namekala
                        End If
                        DGV1.Rows.Add()
                        DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnNameKala").Value = _Item.Namekala
                        DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnIdKala").Value = _Item.IdKala
                    Next
                    DGV1.AllowUserToAddRows = True
                    Try
                        ' Once the placeholder row is back, the last real row is RowCount - 2. For
                        ' example, three picked items give RowCount 4 and select row 2. The Try
                        ' ignores the case where no row exists at that index.
                        DGV1.Rows(DGV1.RowCount - 2).Cells(0).Selected = True
                    Catch
                    End Try
                Else
                    ' Single-pick branch: the picked name and id come from the shared Tmp_Namkala
                    ' and IdKala values and replace the current row's cells.
                    If String.IsNullOrEmpty(TxtVriableName.Text.Trim) Then
                        TxtVriableName.Text = Tmp_Namkala
                    End If
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells("ClnNameKala").Value = Tmp_Namkala
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells("ClnIdKala").Value = IdKala
                    Try
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(0).Selected = True
                    Catch
                    End Try
                End If
                ' Called directly with Nothing arguments, which works because that handler reads
                ' neither. It reapplies DGV2's filter for the row that is now current.
                Call DGV1_SelectionChanged(Nothing, Nothing)
            End If
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "DGV1_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Loads an existing variable product. The first query returns one row per undeleted item, with
    ''' the header fields repeated on each row, so the header is read from row zero. When the
    ''' variable has no undeleted items, Rows(0) throws and the catch reports the error. The second
    ''' query loads every attribute row of the variable's items into DtAttribute.
    ''' </summary>
    Private Sub GetProduct(Id As Long)
        Try

            Dim DtProduct As New DataTable
            ' Casting Define_Kala.Id to NVARCHAR makes IdKala a string, matching the string
            ' columns that the filters and comparisons elsewhere in the form rely on.
            Using daProduct As New SqlDataAdapter("SELECT Cast(Define_Kala.Id AS NVARCHAR) AS IdKala ,Define_Kala.nam AS NameKala ,VariableName = StoreDefineVariableProduct.[Name],isnull(StoreDefineVariableProduct.ShortDescription,'') As ShortDescription,isnull(StoreDefineVariableProduct.[Description],'') As [Description] FROM StoreDefineVariableProduct INNER JOIN StoreDefineProduct ON StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id INNER JOIN Define_Kala ON Define_Kala.Id = StoreDefineProduct.IdKala WHERE isnull(StoreDefineProduct.DeleteStat,0) = 0 And  StoreDefineVariableProduct.Id =" & Id, ConectionBank)
                daProduct.Fill(DtProduct)
            End Using
            TxtVriableName.Text = DtProduct.Rows(0).Item("VariableName")
            TxtShortDesc.Text = DtProduct.Rows(0).Item("ShortDescription")
            TxtLongDesc.Text = DtProduct.Rows(0).Item("Description")
            ' AllowUserToAddRows is switched off during the adds so that Rows.Count - 1 indexes
            ' the added row, as in DGV1_KeyPress.
            DGV1.AllowUserToAddRows = False
            For Each Row As DataRow In DtProduct.Rows
                DGV1.Rows.Add()
                DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnNameKala").Value = Row.Item("NameKala")
                DGV1.Rows(DGV1.Rows.Count - 1).Cells("ClnIdKala").Value = Row.Item("IdKala")
            Next
            DGV1.AllowUserToAddRows = True

            Dim DtAttributeVP As New DataTable
            ' Each Name is the attribute name and the value name joined by " - ", for example
            ' "Color - Red". ValueId and IdKala are cast to NVARCHAR so the loaded table has the
            ' same string columns as the one built by Create_DtAttribute.
            Using DaAttributeVP As New SqlDataAdapter("Select [Name]= StoreDefineAttribute.[Name] + ' - '  + StoreDefineAttributeV.[Name] ,Cast(StoreDefineAttributeV.Id As Nvarchar) As ValueId ,Cast(StoreDefineProduct.IdKala As Nvarchar) As IdKala From  StoreDefineProduct inner Join StoreProductAttribute On StoreProductAttribute.IdKala=StoreDefineProduct.IdKala inner join StoreDefineAttributev On StoreDefineAttributev.Id=StoreProductAttribute.IdAttributeV inner join StoreDefineAttribute On StoreDefineAttribute.Id=StoreDefineAttributev.IdAttribute Where StoreDefineProduct.IdVariable=" & Id, ConectionBank)
                DaAttributeVP.Fill(DtAttributeVP)
            End Using

            ' The loaded table replaces the one built at Load. DGV2 must be rebound, because its
            ' binding still points at the old table's view.
            DtAttribute = DtAttributeVP
            DGV2.DataSource = DtAttribute
            ' Selecting the first item and calling the selection handler applies the filter, so
            ' DGV2 opens showing that item's attributes.
            DGV1.Rows(0).Cells(0).Selected = True
            Call DGV1_SelectionChanged(Nothing, Nothing)

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "GetProduct")
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmStoreAttributeList for the current DGV1 item. On an empty DGV2 row, every picked
    ''' value is added for that item. On a filled row, ClnSelect is hidden and the first pick
    ''' replaces the row's name and value. An item must be chosen in DGV1 first; otherwise a message
    ''' is shown and focus moves back to DGV1.
    ''' </summary>
    Private Sub DGV2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV2.KeyPress
        Try
            If DGV2.CurrentRow Is Nothing Then
                Exit Sub
            End If

            ' Normalized to "" for the same reason as in DGV1_KeyPress: the String.IsNullOrEmpty
            ' checks below must not receive DBNull.
            If DGV2.CurrentRow.Cells("ClnValueId").Value Is Nothing Then
                DGV2.CurrentRow.Cells("ClnValueId").Value = ""
            End If

            If DGV2.CurrentRow.Cells("ClnValueId").Value Is DBNull.Value Then
                DGV2.CurrentRow.Cells("ClnValueId").Value = ""
            End If


            If DGV1.CurrentRow Is Nothing Then
                MessageBox.Show("ابتدا کالای مورد نظر را جهت افزودن ویژگی انتخاب کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DGV1.Focus()
                DGV1.Rows(DGV1.RowCount - 1).Cells(1).Selected = True
                Exit Sub
            End If

            If String.IsNullOrEmpty(DGV1.CurrentRow.Cells("ClnIdKala").Value) Then
                MessageBox.Show("ابتدا کالای مورد نظر را جهت افزودن ویژگی انتخاب کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DGV1.Focus()
                DGV1.Rows(DGV1.RowCount - 1).Cells(1).Selected = True
                Exit Sub
            End If

            Enabled = False

            Using frm As New FrmStoreAttributeList
                ' AllSelectKala is shared with the item picker. It is cleared here, and after the
                ' dialog closes each entry supplies Namekala as the display text and Id as the
                ' attribute value id.
                Array.Resize(AllSelectKala, 0)
                If String.IsNullOrEmpty(DGV2.CurrentRow.Cells("ClnValueId").Value) = False Then
                    frm.DGV1.Columns("ClnSelect").Visible = False
                End If
                frm.ShowDialog()
            End Using

            If AllSelectKala.Count > 0 Then
                If String.IsNullOrEmpty(DGV2.CurrentRow.Cells("ClnValueId").Value) Then
                    For Each _Item In AllSelectKala
                        ' Each new row carries the current item's IdKala, so the filter shows it
                        ' under that item and Save and Edit find it with their IdKala filters.
                        DtAttribute.Rows.Add(_Item.Namekala, _Item.Id, DGV1.CurrentRow.Cells("ClnIdKala").Value)
                    Next
                Else
                    ' Binding DGV2 to the table binds it through DefaultView, so the grid's row
                    ' index is also the index into the filtered view, and the edit lands on the
                    ' data row under the caret.
                    DtAttribute.DefaultView.Item(DGV2.CurrentRow.Index)("Name") = AllSelectKala(0).Namekala
                    DtAttribute.DefaultView.Item(DGV2.CurrentRow.Index)("ValueId") = AllSelectKala(0).Id
                End If
                ' Reapplies the filter so the added rows, which have a non-empty Name, appear in
                ' DGV2 straight away.
                Call DGV1_SelectionChanged(Nothing, Nothing)

                Try

                    ' Removes a blank row left above the placeholder. For example, rows [A, B,
                    ' blank, new] give Count 4, rows 3 and 2 both have no name, and row 2 is
                    ' removed. With two or fewer rows nothing is checked.
                    If DGV2.Rows.Count > 2 Then
                        If (DGV2.Rows(DGV2.Rows.Count - 1).Cells("ClnName").Value Is DBNull.Value Or DGV2.Rows(DGV2.Rows.Count - 1).Cells("ClnName").Value Is Nothing) And (DGV2.Rows(DGV2.Rows.Count - 2).Cells("ClnName").Value Is DBNull.Value Or DGV2.Rows(DGV2.Rows.Count - 2).Cells("ClnName").Value Is Nothing) Then
                            DGV2.Rows.Remove(DGV2.Rows(DGV2.Rows.Count - 2))
                        End If
                    End If

                    DGV2.Focus()
                    ' Selects the placeholder row so the next key press adds more values instead
                    ' of replacing one.
                    DGV2.Rows(DGV2.RowCount - 1).Cells(0).Selected = True

                Catch
                End Try
            End If
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "DGV2_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Keeps DGV2 in step with DGV1. When the current row has no item, the filter keeps only rows
    ''' whose IdKala is 0, which in practice leaves DGV2 empty. With item 12 the filter reads
    ''' "IdKala=12 And Name &lt;&gt; ''", so rows whose name was cleared by the delete menu stay
    ''' hidden.
    ''' </summary>
    Private Sub DGV1_SelectionChanged(sender As Object, e As System.EventArgs) Handles DGV1.SelectionChanged
        Try
            If DGV1.CurrentRow Is Nothing Then
                DtAttribute.DefaultView.RowFilter = "IdKala=0"
            Else
                If DGV1.CurrentRow.Cells("ClnIdKala").Value IsNot Nothing Then
                    If Not (DGV1.CurrentRow.Cells("ClnIdKala").Value Is DBNull.Value) Then
                        If String.IsNullOrEmpty(DGV1.CurrentRow.Cells("ClnIdKala").Value) Then
                            DtAttribute.DefaultView.RowFilter = "IdKala=0"
                        Else
                            DtAttribute.DefaultView.RowFilter = "IdKala=" & DGV1.CurrentRow.Cells("ClnIdKala").Value & " And Name <> '' "
                        End If
                    Else
                        DtAttribute.DefaultView.RowFilter = "IdKala=0"
                    End If
                Else
                    DtAttribute.DefaultView.RowFilter = "IdKala=0"
                End If
            End If
            ' Refresh and EndEdit make the grid redraw with the new filter and commit any open
            ' cell edit.
            DGV2.Refresh()
            DGV2.EndEdit()
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "DGV1_SelectionChanged")
        End Try
    End Sub

    Private Sub DGV1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV1.MouseClick
        Try
            ' The menu acts on DGV1's current row; the click location is used only to place the
            ' menu.
            If DGV1.CurrentRow IsNot Nothing Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    CreateList(e.Location, "DGV1", DGV1.CurrentRow.Index)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "DGV1_MouseClick")
        End Try
    End Sub

    Private Sub DGV2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV2.MouseClick
        Try
            ' As with DGV1, the delete acts on the current row and the location only places the
            ' menu.
            If DGV2.CurrentRow IsNot Nothing Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    CreateList(e.Location, "DGV2", DGV2.CurrentRow.Index)
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "DGV2_MouseClick")
        End Try
    End Sub

    ''' <summary>
    ''' The menu is rebuilt on each right-click with a single item. Its Tag, 1 for DGV1 or 2 for
    ''' DGV2, tells ContextMenuStripRightClick_ItemClicked which grid to act on, and the menu opens
    ''' at the click point relative to that grid.
    ''' </summary>
    Private Sub CreateList(ByVal e As System.Drawing.Point, ByVal ObjectTpe As String, ByVal CurrentRowIndex As Integer)
        Try
            ContextMenuStripRightClick.Font = Font
            ContextMenuStripRightClick.Items.Clear()
            If ObjectTpe = "DGV1" Then
                ContextMenuStripRightClick.Items.Add("حذف")
                ContextMenuStripRightClick.Items.Item(0).Tag = 1
                ContextMenuStripRightClick.Show(DGV1, e)
            ElseIf ObjectTpe = "DGV2" Then
                ContextMenuStripRightClick.Items.Add("حذف")
                ContextMenuStripRightClick.Items.Item(0).Tag = 2
                ContextMenuStripRightClick.Show(DGV2, e)
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "CreateList")
        End Try
    End Sub

    Private Sub ContextMenuStripRightClick_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripRightClick.ItemClicked
        Try
            ' Tag 1 removes the current item together with every DtAttribute row that has its
            ' IdKala. Tag 2 removes only the current attribute row.
            If e.ClickedItem.Tag Is Nothing = False Then
                _Rows.Clear()
                ' Tag is an Object holding an Integer, so it is compared with 1 and 2 through late
                ' binding.
                If e.ClickedItem.Tag = 1 Then
                    For Each _DR As DataRow In DtAttribute.Rows
                        If _DR.Item("IdKala") IsNot DBNull.Value Then
                            If _DR.Item("IdKala") = DGV1.CurrentRow.Cells("ClnIdKala").Value Then
                                _Rows.Add(_DR)
                            End If
                        End If
                    Next
                    ' When the grid has a single row, that row is the uncommitted placeholder,
                    ' which cannot be removed, so its cells are cleared instead.
                    If DGV1.RowCount = 1 Then
                        DGV1.CurrentRow.Cells("ClnIdKala").Value = ""
                        DGV1.CurrentRow.Cells("ClnNameKala").Value = ""
                    Else
                        DGV1.Rows.Remove(DGV1.CurrentRow)
                    End If
                    For Each _Obj In _Rows
                        DtAttribute.Rows.Remove(_Obj)
                    Next
                    ' AcceptChanges commits the removals, so DtAttribute keeps no pending row
                    ' state for Save or Edit to read.
                    DtAttribute.AcceptChanges()
                ElseIf e.ClickedItem.Tag = 2 Then
                    If DGV2.RowCount = 1 Then
                        DGV2.CurrentRow.Cells("ClnName").Value = ""
                        DGV2.CurrentRow.Cells("ClnValueId").Value = ""
                        DGV2.CurrentRow.Cells("ClnIdKala2").Value = ""
                    Else
                        ' Removing a bound grid row deletes the matching DataRow. The
                        ' AcceptChanges below then drops it from DtAttribute.Rows, so later loops
                        ' that read row items do not meet a deleted row.
                        DGV2.Rows.Remove(DGV2.CurrentRow)
                    End If
                    DtAttribute.AcceptChanges()
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "ContextMenuStripRightClick_ItemClicked")
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Try
            Enabled = False
            Dim StrIdKala As String = ""
            ' Both loops stop at Rows.Count - 2, which skips the placeholder row at the end. For
            ' ids 5, 7, 5, the pair i_2 = 0 and i3 = 2 matches, the user is told that row 1
            ' repeats in row 3, and the save stops with the form enabled again.
            For i_2 As Integer = 0 To DGV1.Rows.Count - 2
                For i3 As Integer = 0 To DGV1.Rows.Count - 2
                    If i3 <> i_2 Then
                        If DGV1.Rows.Item(i_2).Cells("ClnIdKala").Value.ToString = DGV1.Rows.Item(i3).Cells("ClnIdKala").Value.ToString Then
                            MessageBox.Show("کالای ردیف " & i_2 + 1 & " در ردیف " & i3 + 1 & " تکرار شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DGV1.Rows(i3).Cells("ClnNameKala").Selected = True
                            Enabled = True
                            Exit Sub
                        End If
                    End If
                Next
                ' Builds a list with a leading comma, such as ",5,7". Remove(0, 1) turns it into
                ' "5,7" for the SQL IN list.
                StrIdKala &= "," & DGV1.Rows(i_2).Cells("ClnIdKala").Value.ToString
            Next
            If StrIdKala <> "" Then
                ' Rejects items that are already linked to a different variable product before
                ' anything is written.
                If CheckDuplicateKala(StrIdKala.Remove(0, 1), IdVariable) = False Then
                    Enabled = True
                    Exit Sub
                End If
            End If
            ' The form closes only when Save or Edit returns True. On failure it stays open and
            ' enabled, so the user can correct the input and try again.
            If IdVariable = 0 Then
                If Save() Then
                    Me.Close()
                End If
            Else
                If Edit(IdVariable) Then
                    Me.Close()
                End If
            End If
            Enabled = True
        Catch ex As Exception
            Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "BtnSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when none of the listed items appears in StoreDefineProduct. When editing, rows
    ''' of the record itself are excluded. For example, "5,7" with IdVariable 3 queries "in (5,7)
    ''' And IdVariable &lt;&gt; 3". Otherwise one message is shown per item found and False is
    ''' returned, and an exception also returns False. It runs on the DataSource connection rather
    ''' than ConectionBank.
    ''' </summary>
    Private Function CheckDuplicateKala(ByVal StrIdKala As String, ByVal IdVariable As Long)
        Try
            Dim DtKala As New DataTable

            Using DaKala As New SqlDataAdapter("Select [Name]=Define_Kala.Nam ,[IdKala]= Define_Kala.id From StoreDefineProduct inner join Define_Kala On Define_Kala.Id = StoreDefineProduct.IdKala Where StoreDefineProduct.IdKala in (" & StrIdKala & ")" & If(IdVariable = 0, "", " And IdVariable <> " & IdVariable), DataSource)
                DaKala.Fill(DtKala)
            End Using

            If DtKala.Rows.Count = 0 Then
                Return True
            End If

            For Each _Dr As DataRow In DtKala.Rows
                MessageBox.Show(".کالای فوق قبلا به فروشگاه اضافه شده است" & vbCrLf & _Dr.Item("Name").ToString, "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Next

            Return False

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "CheckDuplicateKala")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes a new variable product inside one transaction: the header row, one
    ''' StoreProductAttribute row per attribute, then bulk-copied StoreDefineProduct rows and the
    ''' duplicate cleanup. Every failure path rolls back, disposes the transaction, closes the
    ''' connection and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim Tx As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ' A connection can enlist only while it is open, which is why the Open check comes
            ' first. Every command below then runs on this enlisted connection.
            ConectionBank.EnlistTransaction(Tx)

            Dim IdVariableProduct As Long = 0
            Dim StrIdKalaInsertedStoreDefineProduct As String = ""
            ' The trailing Select @@Identity runs in the same batch, so ExecuteScalar returns the
            ' Id just inserted. That Id becomes the IdVariable of the product rows.
            Using com As New SqlCommand("Insert into StoreDefineVariableProduct ([Name],[UpdateStat],[ShortDescription],[Description]) Values (@Name,@UpdateStat,@ShortDescription,@Description) Select @@Identity", ConectionBank)
                ' The SqlDbType passed to AddWithValue is only an initial value. The .Value
                ' assignment replaces it, and the parameter type follows the assigned value.
                com.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = TxtVriableName.Text
                com.Parameters.AddWithValue("@ShortDescription", SqlDbType.NVarChar).Value = TxtShortDesc.Text
                com.Parameters.AddWithValue("@Description", SqlDbType.NVarChar).Value = TxtLongDesc.Text
                com.Parameters.AddWithValue("@UpdateStat", SqlDbType.Bit).Value = 0
                IdVariableProduct = CType(com.ExecuteScalar, Long)
            End Using

            ' One command is reused for every insert. Parameters.Clear after each execution stops
            ' the next AddWithValue from adding the same names twice.
            Using com As New SqlCommand("INSERT INTO [StoreProductAttribute] ([IdKala],[IdAttributeV]) VALUES (@IdKala,@IdAttributeV)", ConectionBank)
                For Each Row As DataGridViewRow In DGV1.Rows
                    If Row.Cells("ClnIdKala").Value IsNot Nothing Then
                        If Not String.IsNullOrEmpty(Row.Cells("ClnIdKala").Value.ToString.Trim) Then
                            ' This filter also drives DGV2's view, so after the loop DGV2 shows
                            ' the last item's rows until the selection changes.
                            DtAttribute.DefaultView.RowFilter = "IdKala = " & Row.Cells("ClnIdKala").Value
                            For Each _Row As DataRowView In DtAttribute.DefaultView
                                com.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = Row.Cells("ClnIdKala").Value
                                com.Parameters.AddWithValue("@IdAttributeV", SqlDbType.BigInt).Value = _Row.Item("ValueId")
                                com.ExecuteNonQuery()
                                com.Parameters.Clear()
                                ' The id is appended once per attribute row, not once per item.
                                ' Item 12 with two values and item 15 with one give ",12,12,15",
                                ' and an item with no attributes is left out entirely.
                                StrIdKalaInsertedStoreDefineProduct &= "," & Row.Cells("ClnIdKala").Value
                            Next
                        End If
                    End If
                Next
            End Using

            ' When no item has any attribute, nothing is kept: the header insert is rolled back
            ' and Save returns False, so the form stays open.
            If StrIdKalaInsertedStoreDefineProduct = "" Then
                Tx.Rollback()
                Tx.Dispose()
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
                Return False
            End If

            ' Return_Products builds one row per listed id, repeats included. It returns Nothing
            ' when pricing, stock or the table schema cannot be read, and the whole save is then
            ' rolled back.
            Dim DtProduct = Return_Products(IdVariableProduct, StrIdKalaInsertedStoreDefineProduct.Remove(0, 1))
            If DtProduct Is Nothing Then
                Tx.Rollback()
                Tx.Dispose()
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
                Return False
            End If

            ' No column mappings are added, so columns map by position. This works because the
            ' source table is cloned from StoreDefineProduct's own schema. The copy runs on the
            ' enlisted connection.
            Using Bulk As New SqlBulkCopy(ConectionBank)
                Bulk.DestinationTableName = "StoreDefineProduct"
                Bulk.BatchSize = 10000
                Bulk.WriteToServer(DtProduct)
                ' Keeps only the lowest Id for each IdKala among the undeleted rows of the whole
                ' StoreDefineProduct table; soft-deleted rows are left alone, so a removed item can
                ' be added again. This clears the repeated rows Return_Products builds when an id
                ' is listed more than once. For example, item 12 written as Id 40 and 41 leaves only 40.
                Using cmdDelete As New SqlCommand("DELETE FROM StoreDefineProduct WHERE id IN ( SELECT Id FROM ( SELECT * FROM ( SELECT Count(Id) AS CountId ,Min(Id) AS MinId ,Idkala FROM StoreDefineProduct WHERE DeleteStat = 0 GROUP BY Idkala ) AS AllData WHERE AllData.CountId > 1 ) AS AllData2 INNER JOIN StoreDefineProduct ON StoreDefineProduct.Idkala = AllData2.Idkala AND StoreDefineProduct.DeleteStat = 0 AND id NOT IN (AllData2.MinId))", ConectionBank)
                    cmdDelete.ExecuteNonQuery()
                End Using
            End Using

            ' Commits all the steps together. Only after that is the form allowed to close.
            Tx.Commit()
            Tx.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return True

        Catch ex As Exception
            Tx.Rollback()
            Tx.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "Save")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates an existing variable product by comparing the stored attribute links with
    ''' DtAttribute. Items stored but no longer present in DtAttribute go into StrIdKalaRemove;
    ''' items in DtAttribute with no stored links go into StrIdKalaInsert. Both checks use
    ''' DtAttribute rows, not DGV1 rows, so an item in DGV1 with no attributes counts as absent. All
    ''' attribute links are then rewritten from the grid, and only the new items get fresh product
    ''' rows.
    ''' </summary>
    Private Function Edit(ByVal Id As Long) As Boolean
        Dim Tx As New Transactions.CommittableTransaction
        Try
            ' Drops rows deleted through DGV2 from DtAttribute.Rows, so the loop below can read
            ' every row's items.
            DtAttribute.AcceptChanges()
            Dim StrIdKalaRemove As String = ""
            Dim StrIdKalaInsert As String = ""
            Dim DtProductAttribute As New DataTable
            ' Returns one row per stored attribute link, so an item with three values appears
            ' three times and may be added to StrIdKalaRemove three times; the SQL IN list accepts
            ' the repeats.
            Using DaProductAttribute As New SqlDataAdapter("Select StoreProductAttribute.Id,StoreDefineProduct.IdKala,StoreProductAttribute.IdAttributeV As ValueId FROM StoreDefineVariableProduct INNER JOIN StoreDefineProduct ON StoreDefineProduct.IdVariable = StoreDefineVariableProduct.Id INNER JOIN StoreProductAttribute ON StoreProductAttribute.IdKala = StoreDefineProduct.IdKala INNER JOIN StoreDefineAttributev ON StoreDefineAttributev.Id = StoreProductAttribute.IdAttributeV INNER JOIN StoreDefineAttribute ON StoreDefineAttribute.Id = StoreDefineAttributev.IdAttribute WHERE StoreDefineVariableProduct.Id =" & Id, ConectionBank)
                DaProductAttribute.Fill(DtProductAttribute)
            End Using

            For Each _Row As DataRow In DtProductAttribute.Rows
                ' For example, stored item 12 with no rows left in DtAttribute gives a view Count
                ' of 0, and ",12" is appended for soft deletion.
                DtAttribute.DefaultView.RowFilter = "IdKala=" & _Row.Item("IdKala")
                If DtAttribute.DefaultView.Count = 0 Then
                    StrIdKalaRemove &= "," & _Row.Item("IdKala")
                End If
            Next

            For Each _Row As DataRow In DtAttribute.Rows
                If _Row.Item("IdKala") IsNot DBNull.Value Then
                    If _Row.Item("IdKala") IsNot Nothing Then
                        If Not String.IsNullOrEmpty(_Row.Item("IdKala").ToString.Trim) Then
                            ' The reverse check: an IdKala in DtAttribute that has no stored
                            ' links, such as 20, is appended once for each of its attribute rows.
                            DtProductAttribute.DefaultView.RowFilter = "IdKala=" & _Row.Item("IdKala")
                            If DtProductAttribute.DefaultView.Count = 0 Then
                                StrIdKalaInsert &= "," & _Row.Item("Idkala")
                            End If
                        End If
                    End If
                End If
            Next

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(Tx)
            ' UpdateStat is computed in SQL: 1 when the row already has an IdWp, otherwise 0.
            Using Com As New SqlCommand("Update StoreDefineVariableProduct Set Name=@Name,UpdateStat=Case When IdWp is null Then 0 Else 1 End,ShortDescription=@ShortDescription,Description=@Description Where Id=@Id", ConectionBank)
                Com.Parameters.AddWithValue("@Name", SqlDbType.NVarChar).Value = TxtVriableName.Text
                Com.Parameters.AddWithValue("@ShortDescription", SqlDbType.NVarChar).Value = TxtShortDesc.Text
                Com.Parameters.AddWithValue("@Description", SqlDbType.NVarChar).Value = TxtLongDesc.Text
                Com.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Com.ExecuteNonQuery()
            End Using

            ' Clears every attribute link of the variable's items, so that the insert loop below,
            ' driven by the grid, becomes the complete new set.
            Using com As New SqlCommand("Delete From StoreProductAttribute Where IdKala in (Select Idkala From StoreDefineProduct Where IdVariable = " & Id & ")", ConectionBank)
                com.ExecuteNonQuery()
            End Using

            If StrIdKalaRemove <> "" Then
                ' Soft-deletes the removed items by setting DeleteStat to 1. This update is
                ' limited by IdKala only.
                Using com As New SqlCommand("Update StoreDefineProduct Set DeleteStat=1 Where Idkala in (" & StrIdKalaRemove.Remove(0, 1) & ")", ConectionBank)
                    com.ExecuteNonQuery()
                End Using
                ' Then hard-deletes soft-deleted rows anywhere in the table that have no IdWp and
                ' no StoreProductUnit row; the other soft-deleted rows remain.
                Using com As New SqlCommand("Delete StoreDefineProduct Where Idwp is null And DeleteStat=1 And Idkala Not in (Select Idkala From StoreProductUnit)", ConectionBank)
                    com.ExecuteNonQuery()
                End Using
            End If

            ' Same reinsertion as in Save, except that no id list is collected, because product
            ' rows are added only for StrIdKalaInsert.
            Using com As New SqlCommand("INSERT INTO [StoreProductAttribute] ([IdKala],[IdAttributeV]) VALUES (@IdKala,@IdAttributeV)", ConectionBank)
                For Each Row As DataGridViewRow In DGV1.Rows
                    If Row.Cells("ClnIdKala").Value IsNot Nothing Then
                        If Not String.IsNullOrEmpty(Row.Cells("ClnIdKala").Value.ToString.Trim) Then
                            DtAttribute.DefaultView.RowFilter = "IdKala = " & Row.Cells("ClnIdKala").Value
                            For Each _Row As DataRowView In DtAttribute.DefaultView
                                com.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = Row.Cells("ClnIdKala").Value
                                com.Parameters.AddWithValue("@IdAttributeV", SqlDbType.BigInt).Value = _Row.Item("ValueId")
                                com.ExecuteNonQuery()
                                com.Parameters.Clear()
                            Next
                        End If
                    End If
                Next
            End Using

            ' Only new items get product rows, so existing rows keep their stored price and count.
            If StrIdKalaInsert <> "" Then
                Dim DtProduct = Return_Products(Id, StrIdKalaInsert.Remove(0, 1))
                If DtProduct Is Nothing Then
                    Tx.Rollback()
                    Tx.Dispose()
                    If ConectionBank.State <> ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                    Return False
                End If

                Using Bulk As New SqlBulkCopy(ConectionBank)
                    Bulk.DestinationTableName = "StoreDefineProduct"
                    Bulk.BatchSize = 10000
                    Bulk.WriteToServer(DtProduct)
                    ' Same cleanup as in Save. It is needed here too, because StrIdKalaInsert
                    ' lists an item once per attribute row and so produces repeated product rows.
                    Using cmdDelete As New SqlCommand("DELETE FROM StoreDefineProduct WHERE id IN ( SELECT Id FROM ( SELECT * FROM ( SELECT Count(Id) AS CountId ,Min(Id) AS MinId ,Idkala FROM StoreDefineProduct WHERE DeleteStat = 0 GROUP BY Idkala ) AS AllData WHERE AllData.CountId > 1 ) AS AllData2 INNER JOIN StoreDefineProduct ON StoreDefineProduct.Idkala = AllData2.Idkala AND StoreDefineProduct.DeleteStat = 0 AND id NOT IN (AllData2.MinId))", ConectionBank)
                        cmdDelete.ExecuteNonQuery()
                    End Using
                End Using
            End If

            ' Removes the header only when no StoreDefineProduct row refers to it and it has no
            ' IdWp, for example after every item has been removed.
            Using Com As New SqlCommand("Delete StoreDefineVariableProduct Where Id = " & Id & " And Idwp is null And Id Not in (Select IdVariable From StoreDefineProduct Where IdVariable is not null)", ConectionBank)
                Com.ExecuteNonQuery()
            End Using
            Tx.Commit()
            Tx.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            Return True
        Catch ex As Exception
            Tx.Rollback()
            Tx.Dispose()
            If ConectionBank.State <> ConnectionState.Closed Then
                ConectionBank.Close()
            End If
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "Edit")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds StoreDefineProduct rows in memory, one for each id in the comma list, repeats
    ''' included. Prices come from GetPriceProduct and are set to zero when an item has no price
    ''' row; the stock count comes from GetCountProduct. Returns Nothing on any failure, including
    ''' when Creat_Table_Product returns Nothing and Clone throws.
    ''' </summary>
    Private Function Return_Products(ByVal IdVariable As Long, ByVal StrIdKala As String)
        Try
            Dim DvPrice = GetPriceProduct(StrIdKala)
            If DvPrice Is Nothing Then
                Return Nothing
            End If
            Dim DvCount = GetCountProduct(StrIdKala)
            If DvCount Is Nothing Then
                Return Nothing
            End If
            Dim Dt_res = Creat_Table_Product.Clone
            Dim Dr As DataRow = Dt_res.NewRow
            For Each _Item As String In StrIdKala.Split(",")
                Dr = Dt_res.NewRow
                Dr.Item("Id") = 1
                Dr.Item("IdVariable") = IdVariable
                Dr.Item("IdKala") = _Item.Trim
                Dr.Item("IdWp") = DBNull.Value

                ' The filter picks the price row for this id, such as "IdKala=12", and only the
                ' first match is used.
                DvPrice.RowFilter = "IdKala=" & _Item.Trim
                If DvPrice.Count > 0 Then
                    Dr.Item("Price") = DvPrice.Item(0).Item("price")
                    Dr.Item("SpecialPrice") = DvPrice.Item(0).Item("SpecialPrice")
                    Dr.Item("Level1") = DvPrice.Item(0).Item("CostSmalKala")
                    Dr.Item("Level2") = DvPrice.Item(0).Item("CostBigKala")
                    Dr.Item("Level3") = DvPrice.Item(0).Item("EndCost")
                    Dr.Item("Level4") = DvPrice.Item(0).Item("CostLevel_4")
                    Dr.Item("Level5") = DvPrice.Item(0).Item("CostLevel_5")
                Else
                    Dr.Item("Price") = 0
                    Dr.Item("SpecialPrice") = 0
                    Dr.Item("Level1") = 0
                    Dr.Item("Level2") = 0
                    Dr.Item("Level3") = 0
                    Dr.Item("Level4") = 0
                    Dr.Item("Level5") = 0
                End If

                DvCount.RowFilter = "IdKala=" & _Item.Trim
                ' Takes the first count row for the item. When the item has none, the index
                ' throws, the catch returns Nothing, and the caller rolls back.
                Dr.Item("Count") = DvCount.Item(0).Item("Count")
                Dr.Item("Stockstat") = 1
                Dr.Item("PublishStat") = 1
                Dr.Item("UpdateStat") = True
                Dr.Item("DeleteStat") = False
                ' Both timestamps use local time from the client machine.
                Dr.Item("InsertTime") = DateTime.Now
                Dr.Item("UpdateTime") = DateTime.Now
                Dr.Item("Description") = ""
                Dt_res.Rows.Add(Dr)
            Next
            DvPrice.Dispose()
            DvCount.Dispose()
            Return Dt_res
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "Return_Products")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Price and SpecialPrice each pick a cost column according to StoreSetting's PriceLevel and
    ''' SpecialPriceLevel: 0 gives 0, 1 gives CostSmalKala, 2 gives CostBigKala, 3 gives EndCost,
    ''' and 4 or 5 give CostLevel_4 or CostLevel_5. Other levels give NULL. For example, PriceLevel
    ''' 2 sets price to CostBigKala. Only rows for the first StoreSetting CityPriceId are read.
    ''' Because StoreSetting is also cross-joined, each settings row repeats every item row, and
    ''' Return_Products reads the first.
    ''' </summary>
    Private Function GetPriceProduct(ByVal StrIdKala As String) As DataView
        Try
            Dim Dp_Dt As New DataTable
            Dim Da As New SqlDataAdapter("Select Define_CostKala.Idkala ,price=Case When PriceLevel = 0 Then 0 When PriceLevel = 1 Then CostSmalKala When PriceLevel = 2 Then CostBigKala When PriceLevel = 3 Then EndCost When PriceLevel = 4 Then isnull(CostLevel_4,0) When PriceLevel = 5 Then isnull(CostLevel_5,0) End ,SpecialPrice=Case When SpecialPriceLevel = 0 Then 0 When SpecialPriceLevel = 1 Then CostSmalKala When SpecialPriceLevel = 2 Then CostBigKala When SpecialPriceLevel = 3 Then EndCost When SpecialPriceLevel = 4 Then isnull(CostLevel_4,0) When SpecialPriceLevel = 5 Then isnull(CostLevel_5,0) End,CostSmalKala=isnull(Define_CostKala.CostSmalKala,0),CostBigKala=isnull(Define_CostKala.CostBigKala,0),EndCost=isnull(Define_CostKala.EndCost,0),CostLevel_4=isnull(Define_CostKala.CostLevel_4,0),CostLevel_5=isnull(Define_CostKala.CostLevel_5,0) From Define_CostKala,StoreSetting Where Define_CostKala.IdCity in (Select Top 1 CityPriceId  From StoreSetting) And Define_CostKala.IdKala in (" & StrIdKala & ")", DataSource)
            Da.Fill(Dp_Dt)
            Da.Dispose()
            Return Dp_Dt.DefaultView
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "GetPriceProduct")
            Return Nothing
        End Try
    End Function

    Private Function GetCountProduct(ByVal StrIdKala As String) As DataView
        Try

            ' An empty warehouse list stops the count, so Return_Products returns Nothing and the
            ' save is rolled back.
            Dim StrIdAnbar = GetIdAnbar()

            If StrIdAnbar = "" Then
                Return Nothing
            End If

            Dim Dt As New DataTable
            ' For each item and each warehouse in the list, KolCount and JozCount are net sums
            ' rounded to two places. Define_PrimaryKala counts are added. Tranlate_Anbar
            ' quantities are subtracted at IdOneAnbar and added at IdTwoAnbar. KalaFactorBuy (Stat
            ' 0) and KalaFactorBackSell are added. KalaFactorSell (Stat 3), KalaFactorBackBuy and
            ' KalaFactorDamage are subtracted. Per item, KolCount is summed when DK is 0 and
            ' JozCount otherwise, then rounded to a whole number: warehouse values 10 and 3.5 give
            ' 14.
            Using Da As New SqlDataAdapter("Select AllAnbar.Id AS IdKala ,[Count]=isnull(ROUND(Sum(Case When DK = 0 Then KolCount Else JozCount End),0),0) FROM ( SELECT AllKalaAnbar.* ,( SELECT ROUND(ISNULL(SUM(AllKolCount.KolCount), 0), 2) FROM ( SELECT ISNULL(SUM(Count_Kol), 0) AS KolCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol * (- 1)), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Kol), 0) AS KolCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.KolCount), 0) AS KolCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.KolCount), 0) AS KolCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.KolCount) * (- 1), 0) AS KolCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllKolCount ) KolCount ,( SELECT ROUND(ISNULL(SUM(AllJozCount.JozCount), 0), 2) FROM ( SELECT ISNULL(SUM(Count_joz), 0) AS JozCount FROM Define_PrimaryKala WHERE IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz * (- 1)), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdOneAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(Tranlate_Anbar.Joz), 0) AS JozCount FROM Tranlate_Anbar WHERE IdKala = AllKalaAnbar.ID AND IdTwoAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBuy.JozCount), 0) AS JozCount FROM KalaFactorBuy INNER JOIN ListFactorBuy ON KalaFactorBuy.IdFactor = ListFactorBuy.IdFactor WHERE ( KalaFactorBuy.Activ = 1 AND ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackSell.JozCount), 0) AS JozCount FROM KalaFactorBackSell INNER JOIN ListFactorBackSell ON KalaFactorBackSell.IdFactor = ListFactorBackSell.IdFactor WHERE ( KalaFactorBackSell.Activ = 1 AND ListFactorBackSell.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorSell.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorSell INNER JOIN ListFactorSell ON KalaFactorSell.IdFactor = ListFactorSell.IdFactor WHERE ( KalaFactorSell.Activ = 1 AND ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorBackBuy.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorBackBuy INNER JOIN listFactorBackBuy ON KalaFactorBackBuy.IdFactor = ListFactorBackBuy.IdFactor WHERE ( KalaFactorBackBuy.Activ = 1 AND listFactorBackBuy.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar UNION ALL SELECT ISNULL(SUM(KalaFactorDamage.JozCount) * (- 1), 0) AS JozCount FROM KalaFactorDamage INNER JOIN listFactorDamage ON KalaFactorDamage.IdFactor = ListFactorDamage.IdFactor WHERE ( KalaFactorDamage.Activ = 1 AND ListFactorDamage.Activ = 1 ) AND IdKala = AllKalaAnbar.ID AND IdAnbar = AllKalaAnbar.IDAnbar ) AS AllJozCount ) JozCount FROM ( SELECT AllKala.* ,Define_Anbar.nam AS NamAnbar ,Define_Anbar.ID AS Idanbar FROM ( SELECT Define_Kala.Id,Define_Kala.DK FROM Define_Kala WHERE Define_Kala.Id IN (" & StrIdKala & ") ) AS AllKala ,Define_Anbar WHERE Define_Anbar.ID IN (" & StrIdAnbar & ")) AS AllKalaAnbar ) AS AllAnbar GROUP BY Id ORDER BY Id", DataSource)
                Da.Fill(Dt)
            End Using
            Return Dt.DefaultView

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "GetCountProduct")
            Return Nothing
        End Try
    End Function

    Private Function GetIdAnbar() As String
        Try
            Dim StrIdAnbar As String = ""

            Dim DtStoreSetting As New DataTable
            ' Reads WarehouseId from the first StoreSetting row, with NULL turned into ''. The
            ' result is put straight into an IN list, so it is expected to be a comma-separated
            ' list of ids.
            Dim DaStoreSetting As New SqlDataAdapter("Select TOP 1 WarehouseId=isnull(WarehouseId,'') FROM StoreSetting", DataSource)
            DaStoreSetting.Fill(DtStoreSetting)

            StrIdAnbar = DtStoreSetting.Rows(0).Item(0)

            DaStoreSetting.Dispose()
            DtStoreSetting.Dispose()

            Return StrIdAnbar

        Catch ex As Exception
            ' Any failure, including a StoreSetting table with no rows, returns "", which
            ' GetCountProduct treats as having no warehouse.
            Return ""
        End Try
    End Function

    Private Function Creat_Table_Product() As DataTable
        Try
            Dim Dp_Dt As New DataTable
            ' Top 0 returns no rows but keeps the full column set in table order. That gives
            ' Return_Products a schema whose column positions match the bulk-copy target.
            Dim Da As New SqlDataAdapter("Select Top 0 * From StoreDefineProduct", DataSource)
            Da.Fill(Dp_Dt)
            Da.Dispose()
            Return Dp_Dt
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "Creat_Table_Product")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' DtCatalogCategory holds the raw Id, Name and Parent rows. DtCatalogCategory1 is the flat
    ''' list with indented names that goes to the item picker. TV receives the same hierarchy as
    ''' tree nodes.
    ''' </summary>
    Dim DtCatalogCategory As New DataTable()
    Dim DtCatalogCategory1 As New DataTable()
    Dim TV As New TreeView
    ''' <summary>
    ''' Reloads the categories each time the picker opens and walks them depth-first from the rows
    ''' whose Parent is 0. Every category row is added to DtCatalogCategory1 right after its parent,
    ''' so the flat list reads as an outline.
    ''' </summary>
    Private Sub GetCategory()
        Try
            DtCatalogCategory.Clear()
            DtCatalogCategory1.Clear()

            If Not DtCatalogCategory1.Columns.Contains("Id") Then
                DtCatalogCategory1.Columns.Add("Id")
            End If

            If Not DtCatalogCategory1.Columns.Contains("Name") Then
                DtCatalogCategory1.Columns.Add("Name")
            End If

            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If

            ' Rows are ordered by ManualCode as a number. Non-numeric codes give NULL, and SQL
            ' Server sorts NULLs first in ascending order. This order is also the order in which
            ' children are visited.
            Using Com As New SqlCommand("Select [Id],[Name],[Parent] From [CatalogCategory] order by case when ISNUMERIC([ManualCode])=1 Then [ManualCode] + 0  End ", ConectionBank)
                DtCatalogCategory.Load(Com.ExecuteReader)
            End Using

            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            Dim ParentFANode As Object
            ' The query result is held in an Object, so the For Each below enumerates it through
            ' late binding.
            ParentFANode = From R As DataRow In DtCatalogCategory Where R("Parent") = 0

            For Each _Item As DataRow In ParentFANode
                InsertParen(_Item.Item("Id"), _Item.Item("Name"))
            Next
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "GetCategory")
        Finally
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
        End Try
    End Sub

    Dim StrLevel As String = ""
    Dim _level As Integer = 0

    ''' <summary>
    ''' Node is overwritten on every insert. The recursion passes the parent node as a parameter, so
    ''' this field only ever holds the most recently created node.
    ''' </summary>
    Dim Node As New TreeNode()
    ''' <summary>
    ''' Adds a root category as a top-level tree node and as a row at level 0, then builds its
    ''' subtree.
    ''' </summary>
    Private Sub InsertParen(ByVal Id As String, ByVal Name As String)
        Try
            Node = New TreeNode(Name)
            'اضافه کردن ايتم انتخابی به عنوان نود والد
            Node.Tag = Id
            'اضافه کردن نود والد به نمایشگر درختی
            TV.Nodes.Add(Node)
            AddRowToDGV(Id, Name, 0, 0)
            'ارسال مقدار انتخابی برای ايجاد زير مجموعه های آن
            InsertCategory(Id, Name, 0, Node)
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "InsertParen")
        End Try
    End Sub

    ''' <summary>
    ''' Each level adds three spaces, and each group of three spaces becomes " — ". Level 2 gives
    ''' six spaces and then " —  — Name", while level 0 leaves the name unchanged.
    ''' </summary>
    Private Sub AddRowToDGV(ByVal Id As String, ByVal Name As String, ByVal Parent As String, ByVal level As Integer)
        Try
            StrLevel = ""
            For i As Integer = 0 To level - 1
                StrLevel &= "   "
            Next

            DtCatalogCategory1.Rows.Add(Id, StrLevel.Replace("   ", " — ") & Name)

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "AddRowToDGV")
        End Try
    End Sub

    ''' <summary>
    ''' Recursive depth-first walk. For each child id of the given category, the child's row is
    ''' found, a node is added under parentNode, a list row is added at the node's tree depth, and
    ''' the walk continues below it. Parent links are expected to form a tree; a cycle would keep
    ''' the recursion going.
    ''' </summary>
    Private Sub InsertCategory(ByVal Id As String, ByVal Name As String, ByVal Parent As String, ByVal parentNode As TreeNode)
        Try

            For Each _Item As String In GetWPCategoryItemCount(Id)
                Dim ParentFANode = From R As DataRow In DtCatalogCategory Where R("Id") = _Item

                For Each _FaItm As DataRow In ParentFANode

                    Node = New TreeNode(_FaItm("Name"))
                    Node.Tag = _FaItm("Id")
                    'ايجاد فرزند برای نود والد
                    parentNode.Nodes.Add(Node)
                    ' Node.Level counts depth from the tree root, so a direct child of a root is
                    ' at level 1 and gets one " — " prefix.
                    AddRowToDGV(_FaItm("Id"), _FaItm("Name"), _FaItm("Parent"), Node.Level)
                    'ارسال غنصر ايجاد شده برای ايجاد زيرمجموعه های آن
                    InsertCategory(_FaItm("id"), _FaItm("name"), _FaItm("parent"), Node)
                Next
            Next
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "InsertCategory")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Ids of the rows whose Parent equals the given value, in DtCatalogCategory order.
    ''' An empty list means a leaf, which ends the recursion in InsertCategory, and an error also
    ''' returns whatever was collected so far.
    ''' </summary>
    Private Function GetWPCategoryItemCount(ByVal Parent As String) As List(Of String)
        Dim StrParent As New List(Of String)
        Try
            Dim ParentFANode = From R As DataRow In DtCatalogCategory Where R("Parent") = Parent
            For Each _Item As DataRow In ParentFANode
                StrParent.Add(_Item.Item("Id"))
            Next
            Return StrParent
        Catch
            Return StrParent
        End Try
    End Function


    ''' <summary>
    ''' Draws a caption near the top and the one-based row number for each painted row, at a fixed
    ''' 40 pixels in from the grid's right edge.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6.0F)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Same row numbering as DGV1, drawn for DGV2.
    ''' </summary>
    Private Sub DGV2_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6.0F)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub BtnAddVariableMulti_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddVariableMulti.Click
        Try
            ' Close is called on this form before the multi-product form opens. That form is shown
            ' modally and disposed by the Using block when it closes.
            Using Frm As New FrmStoreAddVariableMulti
                Me.Close()
                Frm.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmStoreAddVariable", "BtnAddVariableMulti_Click")
        End Try
    End Sub

    Private Sub TxtVriableName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtVriableName.KeyDown
        ' Enter moves the focus from the name to the short description, and the next handler moves
        ' it from there to the long description.
        If e.KeyCode = Keys.Enter Then
            TxtShortDesc.Focus()
        End If
    End Sub

    Private Sub TxtShortDesc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtShortDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtLongDesc.Focus()
        End If
    End Sub

End Class
