''' <summary>
''' A lookup dialog that loads floating-group relation rows for one reference into a grid and
''' narrows them by free text and by first- and second-level group combos. When the user selects a
''' row, it copies that row's group ids and names into shared variables and closes. On load,
''' StateShowTwoGroupFloating decides whether the second-level column and controls show. The grid is
''' then filled, the combos are loaded, and the filter is applied. FillDGV1 must run before filter,
''' because filter sets the RowFilter of the view that FillDGV1 binds. The combo loaders query the
''' database, while filter works only on the in-memory DataView.
''' </summary>
Public Class FrmFloatingCodingList
    ''' <summary>
    ''' View bound to the grid. It is replaced on each FillDGV1 call, and filter writes its
    ''' RowFilter.
    ''' </summary>
    Private dv As New DataView
    Private Ds As New DataSet
    ''' <summary>
    ''' Adapter kept at form level so FillDGV1 can dispose the previous one before creating a new
    ''' one.
    ''' </summary>
    Private Dta As New SqlClient.SqlDataAdapter
    Private Sub FrmFloatingCodingList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If StateShowTwoGroupFloating = True Then
            DGV1.Columns("Cln_NameTwo").Visible = True
            ChkTwo.Visible = True
            CmbTwo.Visible = True
        Else
            DGV1.Columns("Cln_NameTwo").Visible = False
            ChkTwo.Visible = False
            CmbTwo.Visible = False
        End If
        DGV1.Columns("Cln_TafsilName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        FillDGV1()
        GetOneFloating()
        ' Seeds the second-level combo with the groups under the first-level group of the grid's
        ' first row.
        GetTwoFloating(DGV1.Item("Cln_IdOne", 0).Value)
        filter()
    End Sub

    Private Sub FillDGV1()
        Try
            ' Empties the dataset before refilling so repeated loads do not stack duplicate rows.
            Ds.Clear()
            If Dta IsNot Nothing Then
                Dta.Dispose()
            End If
            ' The subqueries look up each row's first- and second-level group names. The IdOne
            ' condition is appended only when TxtIdOne has text, so an empty box lists every group
            ' for the reference.
            Dta = New SqlClient.SqlDataAdapter("select *,NameOne=(select Name from Define_FloatingGroupTafsil where id=d.IdOne ),NameTwo=(select Name from Define_FloatingGroupTwoTafsil where id=d.IdTwo and IdOne=d.IdOne) from(select * from Define_RelationFloatingTafsil) as d  where d.refrence=@Refrence" & If(TxtIdOne.Text = "", "", " and d.idone=@IdOne"), DataSource)
            Dta.SelectCommand.Parameters.AddWithValue("@Refrence", TxtRefrence.Text)
            If TxtIdOne.Text <> "" Then
                ' Added under the same test as the IdOne condition above, so the query text and
                ' its parameters stay matched.
                Dta.SelectCommand.Parameters.AddWithValue("@IdOne", TxtIdOne.Text)
            End If
            ' The table is named Define_People here, and the DefaultView line below must read the
            ' same name.
            Dta.Fill(Ds, "Define_People")
            DGV1.AutoGenerateColumns = False
            '📌📌📌 Create the dataview and set it to the datagridview
            dv = Ds.Tables("Define_People").DefaultView
            DGV1.DataSource = dv
        Catch ex As Exception
            ' Any load error is logged with its stack trace and the dialog closes.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "GetFloatingList", "FrmFloatingCodingList")
            Me.Close()
        End Try
    End Sub
    Private Sub filter()
        Try
            Dim finalstring As String = ""
            If TextSearch.Text <> "" Then
                ' The search text matches anywhere in Refrence or Name. For example, "ab" gives
                ' (Refrence LIKE '%ab%' OR Name LIKE '%ab%').
                finalstring = "(Refrence LIKE '%" & PickerEscape(TextSearch.Text.Trim) & "%' OR Name LIKE '%" & PickerEscape(TextSearch.Text.Trim) & "%')"

            End If
            ' Each active group condition is joined with "and". For example, text "ab" with group
            ' one id 3 gives (...) and IdOne =3.
            If ChkOne.Checked Then
                If CmbOne.Text <> "" Then
                    If finalstring = "" Then
                        finalstring = "IdOne =" & CmbOne.SelectedValue
                    Else
                        finalstring = finalstring & " and IdOne =" & CmbOne.SelectedValue
                    End If
                End If

            End If
            If ChkTwo.Checked Then
                If CmbTwo.Text <> "" Then
                    If finalstring = "" Then
                        finalstring = "IdTwo =" & CmbTwo.SelectedValue
                    Else
                        finalstring = finalstring & " and IdTwo =" & CmbTwo.SelectedValue
                    End If

                End If
            End If
            ' An empty string clears the filter and shows every row. Errors are swallowed, so the
            ' previous filter stays in place.
            dv.RowFilter = finalstring
        Catch ex As Exception

        End Try
    End Sub

    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Swallows every key typed into the grid editor and instead opens Tafsil_List, seeded with
    ''' that character as its search text. The shared temp id and name variables are cleared first.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_dgv.KeyPress

        e.Handled = True
        Dim f As New Tafsil_List
        f.TxtSearch.Text = e.KeyChar
        tempidTafsil = ""
        tempNameTafsil = ""
        tempidMoein = ""
        tempNameMoein = ""
        f.GetAllTafsilWithoutKolCode()
        f.ShowDialog()
        DGV1.Focus()
        DGV1.EndEdit()

    End Sub

    Public Sub GetOneFloating()
        Try
            Dim dt As New DataTable
            Dim Dta As New SqlClient.SqlDataAdapter
            dt.Clear()
            If Dta IsNot Nothing Then
                Dta.Dispose()
            End If
            Dta = New SqlClient.SqlDataAdapter("SELECT ID,Name  FROM Define_FloatingGroupTafsil", DataSource)
            Dta.Fill(dt)
            CmbOne.DataSource = dt
            CmbOne.DisplayMember = "Name"
            CmbOne.ValueMember = "ID"

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmGoalVisitor", "GetVisitorList")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills CmbTwo with the second-level groups under the given first-level id. The id is joined
    ''' into the SQL as a number.
    ''' </summary>
    Public Sub GetTwoFloating(ByVal Idone As Long)
        Try
            Dim dt As New DataTable
            Dim Dta As New SqlClient.SqlDataAdapter
            If Dta IsNot Nothing Then
                Dta.Dispose()
            End If
            Dta = New SqlClient.SqlDataAdapter("SELECT Id,CodeTwo,Name  FROM Define_FloatingGroupTwoTafsil where idone=" & Idone, DataSource)
            Dta.Fill(dt)
            CmbTwo.DataSource = dt
            CmbTwo.DisplayMember = "Name"
            CmbTwo.ValueMember = "ID"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmFloatingGroup", "GetOneFloating")
        End Try
    End Sub


    Private Sub DGV1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        ' Rebinds txt_dgv to the grid's current editor so the WithEvents KeyPress handler follows
        ' each new edit session.
        txt_dgv = DirectCast(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    ''' <summary>
    ''' Unchecking ChkOne also unchecks and disables ChkTwo, so a second-level filter cannot apply
    ''' without a first-level one.
    ''' </summary>
    Private Sub ChkOne_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOne.CheckedChanged
        If ChkOne.Checked = True Then
            ChkTwo.Enabled = True
            CmbOne.Enabled = True
        Else
            ChkTwo.Checked = False
            ChkTwo.Enabled = False
            CmbOne.Enabled = False
            CmbTwo.Enabled = False
        End If
    End Sub

    Private Sub ChkTwo_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTwo.CheckedChanged
        If ChkTwo.Checked = True Then
            CmbTwo.Enabled = True
        Else
            CmbTwo.Enabled = False
        End If
    End Sub

    Private Sub ChkTafsil_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub GetKey(e As KeyEventArgs)
        ' Escape closes the dialog, and Enter acts as the Select button.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            BtnSelect_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click
        ' On an empty grid nothing is copied and the dialog stays open. Otherwise, the current
        ' row's four values are copied to the shared Selected variables before closing.
        If DGV1.Rows.Count > 0 Then
            SelectedIdOneGroupFloating = DGV1.Item("Cln_IdOne", DGV1.CurrentRow.Index).Value
            SelectedIdTwoGroupFloating = DGV1.Item("Cln_IdTwo", DGV1.CurrentRow.Index).Value
            SelectedNameOneGroupFloating = DGV1.Item("Cln_NameOne", DGV1.CurrentRow.Index).Value
            SelectedNameTwoGroupFloating = DGV1.Item("Cln_NameTwo", DGV1.CurrentRow.Index).Value
            Me.Close()

        End If
    End Sub

    Private Sub CmbOne_SelectedValueChanged(sender As Object, e As EventArgs)

        GetTwoFloating(CmbOne.SelectedValue)
        filter()
    End Sub


    Private Sub CmbTwo_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbTwo.SelectedValueChanged
        filter()
    End Sub

    Private Sub TextSearch_TextChanged(sender As Object, e As EventArgs) Handles TextSearch.TextChanged
        filter()
    End Sub

    Private Sub CmbOne_SelectedValueChanged_1(sender As Object, e As EventArgs) Handles CmbOne.SelectedValueChanged
        Try
            GetTwoFloating(CmbOne.SelectedIndex)
            filter()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the second-level list for the chosen group and reapplies the filter. Exceptions are
    ''' ignored here.
    ''' </summary>
    Private Sub CmbOne_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOne.SelectedIndexChanged
        Try
            GetTwoFloating(CmbOne.SelectedValue)
            filter()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
