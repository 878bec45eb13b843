''' <summary>
''' Lists people attributes with their values in a grid bound to a DataView over one DataSet table,
''' and returns the chosen rows through variables held outside the form. In single mode (ChkAll
''' hidden) the results go to IdKala, Tmp_Namkala, Idanbar, Tmp_OneGroup and CurSanad. In multi mode
''' (ChkAll visible) they go to the AllSelectKala array. GetAttribute runs the query and binds the
''' grid, RefreshBank refills the same table with the stored adapter, and setfilter narrows the view
''' by search text, by the attributes of chosen groups (strAttribute) and by chosen attributes
''' (strAttributeTwo). Keys from the form and several controls go to GetKey, which either returns
''' the selection or clears the outputs, then closes the form.
''' </summary>
Public Class AttributePeople_list
    ''' <summary>
    ''' View over the Define_AttributePeople table; setfilter changes only its RowFilter, never the
    ''' table.
    ''' </summary>
    Dim dv As New DataView
    Dim Ds As New DataSet
    ''' <summary>
    ''' Kept after GetAttribute so RefreshBank can rerun the same query, including the ChkActive
    ''' condition in force when it was built.
    ''' </summary>
    Dim Dta As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Comma list of attribute ids linked to the groups chosen in TxtGroup, as returned by
    ''' RelationIdAttribute; an empty value means no group condition.
    ''' </summary>
    Dim strAttribute As String = ""
    ''' <summary>
    ''' Comma list of attribute ids picked in TxtNamA; setfilter applies it whenever TxtNamA has
    ''' text.
    ''' </summary>
    Dim strAttributeTwo As String = ""


    ''' <summary>
    ''' Binds the grid first, then clears the single-mode outputs so that closing without a choice
    ''' leaves no earlier values behind.
    ''' </summary>
    Private Sub AttributePeople_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetAttribute()
        IdKala = 0
        Tmp_Namkala = ""
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""

        ' ReDim to -1 gives an empty array of Length 0, which is the "nothing chosen" state the
        ' pickers below test.
        If ChkAll.Visible = True Then ReDim AllSelectKala(-1)
        DGV.Sort(DGV.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        DGV.Columns("Cln_NamA").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Dim sea As String = TxtSearch.Text
        ' The default picks the search mode: "0" selects RdoAval (match at the start of a name),
        ' "1" selects RdoAll (match anywhere), as the Like patterns in setfilter show. Any other
        ' value leaves the radios as designed, and an exception falls back to RdoAval.
        Dim defaultSearch As String = GetDefault("ALL")
        Try
            Select Case defaultSearch
                Case "0"
                    RdoAval.Checked = True
                Case "1"
                    RdoAll.Checked = True
            End Select
            TxtSearch.Text = sea

            ' Sends an End key press to the focused control to place the caret after any preset
            ' search text.
            System.Windows.Forms.SendKeys.Send("{END}")
        Catch ex As Exception
            RdoAval.Checked = True
        End Try

    End Sub

    ''' <summary>
    ''' Draws a fixed label near the grid's right edge and each row's one-based number at the same
    ''' offset shifted by the row's left edge, in the grid font and row-header colour. For row index
    ''' 4 the number drawn is 5.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Loads the table from the database and binds the grid to its default view. On any failure it
    ''' reports the error and closes the form, so RefreshBank is never reached without an adapter.
    ''' </summary>
    Private Sub GetAttribute()

        Dim sqlCmd As String
        Try
            ' Clearing first stops rows of an earlier load from being added again, because Fill
            ' appends to the existing table.
            Ds.Clear()
            If Dta Is Nothing = False Then Dta.Dispose()
            ' The left join keeps attributes that have no values as one row with IdV 0 and NamV
            ' ''. When ChkActive is unchecked, only active attributes whose Date1..Date2 range
            ' covers GetDate(0) are listed. Sel is the tick column Cln_Select binds, so a tick stays in
            ' the table while a search hides its row.
            sqlCmd = "select Define_AttributePeople.Id as IdA,isnull(Define_AttributeValuePeople.id,0) AS IdV,Define_AttributePeople.NamA ,isnull(Define_AttributeValuePeople.NamV,'') as NamV ,isnull(Manualcode,0) as Manualcode,cast(0 as bit) as Sel  from  Define_AttributePeople left join  Define_AttributeValuePeople on Define_AttributePeople.id=Define_AttributeValuePeople.IdAttribute " & If(ChkActive.Checked = True, "", " where Define_AttributePeople.active=1 and (Date1 is null or Date1<=N'" & GetDate(0) & "') AND (Date2 is null or Date2>= N'" & GetDate(0) & "')")

            Dta = New SqlClient.SqlDataAdapter(sqlCmd, PublicFunction.DataSource)
            Dta.Fill(Ds, "Define_AttributePeople")
            ' The grid columns are designed ahead and bound by name; without this, binding would
            ' add a column for each query field.
            DGV.AutoGenerateColumns = False
            dv = Ds.Tables("Define_AttributePeople").DefaultView
            DGV.DataSource = dv

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AttributePeople_list", "GetAttribute")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the last query from GetAttribute into the same table and empties the search box. When
    ''' the box had text, clearing it raises TextChanged, which runs setfilter again.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Ds.Clear()
            Dta.Fill(Ds, "Define_AttributePeople")
            TxtSearch.Text = ""
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AttributePeople_list", "RefreshBank")
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down move the grid's current cell while focus stays in the search box, wrapping from
    ''' the last row to the first and back. Handled stops the text box from also acting on the
    ''' arrow. With 3 rows and row 2 current, Down selects row 0. Every key then goes on to GetKey.
    ''' </summary>
    Private Sub TxtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSearch.KeyDown
        If e.KeyCode = Keys.Down And DGV.RowCount > 0 Then
            If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                DGV.CurrentCell = DGV(0, 0)
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index + 1)
                e.Handled = True
            End If
        End If
        If e.KeyCode = Keys.Up And DGV.RowCount > 0 Then
            If DGV.CurrentRow.Index = 0 Then
                DGV.CurrentCell = DGV(0, DGV.Rows.Count - 1)
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index - 1)
                e.Handled = True
            End If
        End If


        GetKey(e)
    End Sub

    ''' <summary>
    ''' In single mode Escape clears the outputs and Return copies the current row's attribute id
    ''' and name and value id and name. In multi mode Escape empties AllSelectKala and Return ticks
    ''' the current row and collects the ticked rows. F1 does nothing in either mode, and F2 to F5
    ''' act afterwards whatever the mode.
    ''' </summary>
    Private Sub GetKey(e As KeyEventArgs)
        If ChkAll.Visible = False Then
            If e.KeyCode = Keys.Escape Then
                IdKala = 0
                Idanbar = 0
                Tmp_Namkala = ""
                Tmp_OneGroup = ""
                Tmp_TwoGroup = ""
                Me.Close()
            ElseIf e.KeyCode = Keys.F1 Then
            ElseIf e.KeyCode = Keys.Return Then
                Try
                    If DGV.RowCount > 0 Then
                        ' Cln_IdV holds 0 and Cln_NamV holds an empty name when the attribute has
                        ' no value row, because of the isnull calls in the query.
                        IdKala = DGV("Cln_IdA", DGV.CurrentRow.Index).Value.ToString
                        Tmp_Namkala = DGV("Cln_NamA", DGV.CurrentRow.Index).Value.ToString
                        Idanbar = DGV("Cln_IdV", DGV.CurrentRow.Index).Value.ToString
                        Tmp_OneGroup = DGV("Cln_NamV", DGV.CurrentRow.Index).Value.ToString
                        Me.Close()
                    End If
                Catch ex As Exception
                    ' A failure while reading the row resets all outputs, so they are not left
                    ' partly set.
                    IdKala = 0
                    Idanbar = 0
                    Tmp_Namkala = ""
                    Tmp_OneGroup = ""
                    Tmp_TwoGroup = ""
                    Me.Close()
                End Try
            End If
        ElseIf ChkAll.Visible = True Then
            If e.KeyCode = Keys.Escape Then
                ReDim AllSelectKala(-1)
                Me.Close()
            ElseIf e.KeyCode = Keys.F1 Then
            ElseIf e.KeyCode = Keys.Return Then
                Try
                    ' The current row is ticked first, so Return always includes it along with any
                    ' rows ticked before.
                    DGV("Cln_Select", DGV.CurrentRow.Index).Value = True
                    If DGV.RowCount > 0 Then
                        ReDim AllSelectKala(-1)
                        ' Only rows now in the grid are read, so ticked rows hidden by the filter
                        ' are left out. Each ticked row grows the array by one: ReDim Preserve to
                        ' the old Length adds a slot whose index is Length - 1.
                        For i As Integer = 0 To DGV.RowCount - 1
                            If DGV("Cln_Select", i).Value = True Then
                                ReDim Preserve AllSelectKala(AllSelectKala.Length)
                                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_NamA", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdA", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV("Cln_NamV", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).IdAnbar = DGV("Cln_IdV", i).Value
                            End If
                        Next
                        ' When nothing is ticked, the current row alone is returned.
                        If AllSelectKala.Length = 0 Then
                            ReDim Preserve AllSelectKala(AllSelectKala.Length)
                            AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_NamA", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdA", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV("Cln_NamV", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdAnbar = DGV("Cln_IdV", DGV.CurrentRow.Index).Value
                        End If
                    End If
                    Me.Close()
                Catch ex As Exception
                    ReDim AllSelectKala(-1)
                    Me.Close()
                End Try
            End If
        End If
        ' Function keys act only through buttons that are enabled, except F5, which always
        ' refreshes.
        If e.KeyCode = Keys.F2 Then
            If BtnOk.Enabled Then BtnOk_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnNewA.Enabled = True Then BtnNewA_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnExit.Enabled Then BtnExit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub

    ''' <summary>
    ''' Unlike Return in GetKey, OK also returns Cln_Manualcode, as CurSanad in single mode and as
    ''' IdCodeOne for each entry in multi mode. It does not tick the current row first; the current
    ''' row is used only when no row is ticked.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            If ChkAll.Visible = False Then
                If DGV.RowCount > 0 Then
                    IdKala = DGV("Cln_IdA", DGV.CurrentRow.Index).Value.ToString
                    Tmp_Namkala = DGV("Cln_NamA", DGV.CurrentRow.Index).Value.ToString
                    Idanbar = DGV("Cln_IdV", DGV.CurrentRow.Index).Value.ToString
                    Tmp_OneGroup = DGV("Cln_NamV", DGV.CurrentRow.Index).Value.ToString
                    CurSanad = DGV("Cln_Manualcode", DGV.CurrentRow.Index).Value.ToString
                End If
            ElseIf ChkAll.Visible = True Then
                If DGV.RowCount > 0 Then
                    ReDim AllSelectKala(-1)
                    For i As Integer = 0 To DGV.RowCount - 1
                        If DGV("Cln_Select", i).Value = True Then
                            ReDim Preserve AllSelectKala(AllSelectKala.Length)
                            AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_NamA", i).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdA", i).Value
                            AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV("Cln_NamV", i).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdAnbar = DGV("Cln_IdV", i).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdCodeOne = DGV("Cln_Manualcode", i).Value
                        End If
                    Next
                    If AllSelectKala.Length = 0 Then
                        ReDim Preserve AllSelectKala(AllSelectKala.Length)
                        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_NamA", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdA", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV("Cln_NamV", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).IdAnbar = DGV("Cln_IdV", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).IdCodeOne = DGV("Cln_Manualcode", DGV.CurrentRow.Index).Value
                    End If
                    Me.Close()
                End If
            End If
            Me.Close()
        Catch ex As Exception
            ' On any failure both kinds of output are reset before closing.
            IdKala = 0
            Idanbar = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            ReDim AllSelectKala(-1)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the attribute editor modally, then reloads the list so attributes added there appear.
    ''' </summary>
    Private Sub BtnNewA_Click(sender As Object, e As EventArgs) Handles BtnNewA.Click
        Try
            Using Frm = New FrmAttributePeople
                Frm.ShowDialog()
            End Using

            Fnew = False
            RefreshBank()

        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AttributePeople_list", "BtnNewA_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Closing through Exit returns no selection: single mode clears the ids and names, and multi
    ''' mode empties the array.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        If ChkAll.Visible = False Then
            IdKala = 0
            Idanbar = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
        ElseIf ChkAll.Visible = True Then
            ReDim AllSelectKala(-1)
        End If
        Me.Close()
    End Sub

    Private Sub AttributePeople_list_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        GetKey(e)
    End Sub

    ''' <summary>
    ''' Each time the form becomes active, focus returns to the search box. When the box has text,
    ''' emptying and refilling it with its trimmed text raises TextChanged, so the filter and the
    ''' current-row search run again.
    ''' </summary>
    Private Sub AttributePeople_list_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TxtSearch.Focus()
        System.Windows.Forms.SendKeys.Send("{End}")
        Dim xx As String = TxtSearch.Text.Trim()
        TxtSearch.Text = ""
        TxtSearch.Text = xx
    End Sub

    Private Sub BtnOk_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnOk.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnNewA_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnNewA.KeyDown
        GetKey(e)
    End Sub

    Private Sub RdoAll_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAll.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnExit_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnExit.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Ticks or unticks every row now in the grid; rows hidden by the filter keep their state,
    ''' since only visible rows are visited.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked = True Then
            For i As Integer = 0 To DGV.RowCount - 1
                DGV("Cln_Select", i).Value = True
            Next
        ElseIf ChkAll.Checked = False Then
            For i As Integer = 0 To DGV.RowCount - 1
                DGV("Cln_Select", i).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Typing in the group box opens the group picker in multi-select mode, with the typed
    ''' character as its first search text. After the picker closes, its result is read from
    ''' AllSelectKala first, then from Tmp_Namkala and IdKala; when neither holds a choice, the box
    ''' and ids are emptied. The ids are then turned into attribute ids and the filter is rebuilt.
    ''' </summary>
    Private Sub TxtGroup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtGroup.KeyPress
        Try

            ' Return is left to TxtGroup_KeyDown, which moves focus to TxtNamA.
            If e.KeyChar = ChrW(Keys.Return) Then Exit Sub
            Dim strValue As String = ""
            Using Frm = New GroupAttribute_List
                Frm.ChkAll.Visible = True
                Frm.DGV.Columns("cln_select").Visible = True
                Frm.TxtSearch.Text = e.KeyChar
                Frm.BtnNewP.Enabled = False
                Frm.ShowDialog()
                ' Handled keeps the typed character out of TxtGroup, so the box shows only the
                ' chosen names.
                e.Handled = True
                TxtGroup.Focus()
                If AllSelectKala.Length > 0 Then
                    TxtGroup.Text = ""
                    strValue = ""
                    ' Each name and id gets a leading comma, and the first comma is cut off
                    ' afterwards. For groups A (id 3) and B (id 7), the box shows A,B and strValue
                    ' is 3,7.
                    For i As Integer = 0 To AllSelectKala.Length - 1
                        TxtGroup.Text &= "," & AllSelectKala(i).Namekala
                        strValue &= "," & AllSelectKala(i).IdKala
                    Next
                    TxtGroup.Text = TxtGroup.Text.Substring(1)
                    strValue = strValue.Substring(1)
                ElseIf Tmp_Namkala <> "" Then
                    TxtGroup.Text = Tmp_Namkala
                    strValue = IdKala
                Else
                    TxtGroup.Text = ""
                    strValue = ""
                End If
            End Using

            ' The group ids become the ids of their attributes; with no groups chosen, the group
            ' condition is dropped.
            If strValue <> "" Then
                strAttribute = RelationIdAttribute(strValue)
            Else
                strAttribute = ""
            End If
            setfilter()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the attribute ids linked to the given comma list of group ids as one comma-joined
    ''' string. FOR XML PATH('') concatenates the ',id' pieces and STUFF removes the leading comma,
    ''' so groups 3,7 linked to attributes 10, 11 and 12 give 10,11,12. Any error returns an empty
    ''' string, which setfilter treats as no group condition.
    ''' </summary>
    Private Function RelationIdAttribute(str As String) As String
        Try
            Dim strResult As String = ""
            ' The connection is opened only when needed and is closed again on both the success
            ' and the error path.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT STUFF(( SELECT ',' + cast(Relation_Attribute_Group.IdAttribute as nvarchar(max)) FROM Define_Group_Attribute INNER JOIN Relation_Attribute_Group ON Relation_Attribute_Group.IdGroup = Define_Group_Attribute.Id WHERE Relation_Attribute_Group.IdGroup in ( " & str & " ) FOR XML PATH('') ), 1, 1, '')", ConectionBank)
                strResult = cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return strResult
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return ""
        End Try
    End Function

    Private Sub TxtGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtGroup.KeyDown
        ' Return moves on to the attribute box, in the same order as the pickers are meant to be
        ' used.
        If e.KeyCode = Keys.Return Then
            TxtNamA.Focus()
        End If
        ' Delete clears the box and the group ids, so no group condition remains.
        If e.KeyCode = Keys.Delete Then
            TxtGroup.Text = ""
            strAttribute = ""
            setfilter()
        End If
    End Sub

    ''' <summary>
    ''' Builds the view's RowFilter from up to three parts joined with and: the search text on NamA
    ''' or NamV, IdA in strAttribute, and IdA in strAttributeTwo. With no search text, IdA&gt;0
    ''' leads the and terms so that the string stays valid.
    ''' </summary>
    Private Sub setfilter()
        Try
            Dim Condition_Group As String = ""
            ' The group condition needs both text in the box and a non-empty id list, so clearing
            ' the box drops it even while ids remain.
            If Not (String.IsNullOrEmpty(TxtGroup.Text.Trim) Or Trim(TxtGroup.Text) = "") And strAttribute <> "" Then
                Condition_Group = " and IdA in (" & strAttribute & ") "
            Else
                Condition_Group = ""
            End If
            Dim Condition_namK As String = ""
            If Not (String.IsNullOrEmpty(TxtNamA.Text.Trim) Or Trim(TxtNamA.Text) = "") Then
                Condition_namK = " and IdA in (" & (strAttributeTwo) & ") "
            Else
                Condition_namK = ""
            End If
            If String.IsNullOrEmpty(TxtSearch.Text) Then
                dv.RowFilter = "IdA>0 " & Condition_Group & Condition_namK
                DGV.Sort(DGV.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            Else
                ' Quotes are doubled for the RowFilter syntax. For example, ab'c becomes 'ab''c%'.
                ' Wildcards and opening brackets are bracketed so they match as plain characters.
                Dim searchText As String = PickerEscape(TxtSearch.Text.Trim)

                ' RdoAval matches names that start with the text, and RdoAll matches names that
                ' contain it. With the text ab in the first mode, NamA Like 'ab%' matches abc but
                ' not cab.
                If RdoAval.Checked = True Then
                    dv.RowFilter = "(NamA Like '" & searchText & "%' OR NamV Like '" & searchText & "%')" & Condition_Group & Condition_namK

                ElseIf RdoAll.Checked = True Then
                    dv.RowFilter = "(NamA Like '%" & searchText & "%' OR " & " NamV like '%" & searchText & "%')" & Condition_Group & Condition_namK


                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AttributePeople_list", "Setfilter")
        End Try
    End Sub

    ''' <summary>
    ''' Return moves to the search box. Delete empties the attribute box, which drops the attribute
    ''' condition even though strAttributeTwo keeps its ids.
    ''' </summary>
    Private Sub TxtNamA_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNamA.KeyDown
        If e.KeyCode = Keys.Return Then
            TxtSearch.Focus()

        End If
        If e.KeyCode = Keys.Delete Then
            TxtNamA.Text = ""
            setfilter()
        End If
    End Sub

    ''' <summary>
    ''' Opens the attribute picker the same way as the group picker. When groups are chosen, it
    ''' passes a where clause so the picker lists only those groups' attributes. The picked names go
    ''' to the box and the ids to strAttributeTwo, using the same comma join.
    ''' </summary>
    Private Sub TxtNamA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNamA.KeyPress
        Try

            If e.KeyChar = ChrW(Keys.Return) Then Exit Sub
            Using Frm = New Attribute_List
                Frm.ChkAll.Visible = True
                Frm.DGV.Columns("cln_select").Visible = True
                Frm.TxtSearch.Text = e.KeyChar
                Frm.BtnNewP.Enabled = False
                If strAttribute <> "" Then Frm.Condition = "where Id in (" & strAttribute & ") "
                Frm.ShowDialog()
                e.Handled = True
                TxtNamA.Focus()
                If AllSelectKala.Length > 0 Then
                    TxtNamA.Text = ""
                    strAttributeTwo = ""
                    For i As Integer = 0 To AllSelectKala.Length - 1
                        TxtNamA.Text &= "," & AllSelectKala(i).Namekala
                        strAttributeTwo &= "," & AllSelectKala(i).IdKala
                    Next
                    TxtNamA.Text = TxtNamA.Text.Substring(1)
                    strAttributeTwo = strAttributeTwo.Substring(1)
                ElseIf Tmp_Namkala <> "" Then
                    TxtNamA.Text = Tmp_Namkala
                    strAttributeTwo = IdKala
                Else
                    TxtNamA.Text = ""
                    strAttributeTwo = ""
                End If
            End Using


            setfilter()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The active and date condition is part of the SQL, not the view filter, so toggling ChkActive
    ''' reruns the query.
    ''' </summary>
    Private Sub ChkActive_CheckedChanged(sender As Object, e As EventArgs) Handles ChkActive.CheckedChanged
        GetAttribute()
    End Sub

    ''' <summary>
    ''' After filtering, moves the current cell to the first row whose first-column text contains
    ''' the trimmed search text and starts with the same character as the search text. With the
    ''' search ab, a row abx is chosen over xab. The jump runs only when more than one row remains,
    ''' and when no row matches, the first cell is selected and then deselected.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Call setfilter()
        If ((DGV.RowCount > 1) And (TxtSearch.Text) <> "") Then
            Dim ts As String
            Dim sts As String
            For i As Integer = 0 To DGV.RowCount - 1
                ts = DGV(0, i).Value.ToString
                sts = (TxtSearch.Text)
                If (ts.Contains(TxtSearch.Text.Trim)) And (ts.Chars(0).ToString = sts.Chars(0).ToString) Then
                    Me.DGV.CurrentCell = Me.DGV(0, i)
                    Exit Sub
                End If
            Next
            Me.DGV(0, 0).Selected = True
            Me.DGV(0, 0).Selected = False
        End If
    End Sub
End Class
