Imports System.Data.SqlClient
''' <summary>
''' Regions: provinces (Define_Ostan, TabPage2), their cities (Define_City, TabPage3) and the cities' regions
''' (Define_Part, TabPage4), which Define_People.IdOstan, IdCity and IdPart point at by Code.
''' </summary>
Public Class DefineCity
    ''' <summary>-1 browsing, 0 a new row is being entered, 1 the row EditId is being edited.</summary>
    Dim State As Integer = -1
    ''' <summary>
    ''' EditId holds the Code of the row being edited, which every query exposes as Id. It is 0
    ''' while a new row is being entered.
    ''' </summary>
    Dim EditId As Long
    ''' <summary>
    ''' Loaded makes a second Load call do nothing. It also makes TabControl1_SelectedIndexChanged
    ''' ignore events raised before loading is done.
    ''' </summary>
    Dim Loaded As Boolean

    ''' <summary>
    ''' Opened with Fnew (from a list's new button) the form starts a new row at once and closes after
    ''' saving it. Opened from FrmShowItemWithoutRefrence (IdShowWithoutRefrence or IdTwoShowWithoutRefrence
    ''' set) it starts editing that row, so its account code can be given.
    ''' </summary>
    Public Sub DefineCity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Loaded Then Exit Sub
        Loaded = True
        ' Position 0 of form code F3 is the right to open the form. Without it the form closes
        ' before any data is read.
        If Not Access_At("F3", 0) Then
            MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        ' The grids and combos are filled before TabControl1_SelectedIndexChanged runs. EditRow
        ' searches grid rows and the ShowRow routines set combo values, so both must already be
        ' loaded.
        FillOstan()
        FillCombo(CmbOstanCity, "SELECT Code AS Id ,NamO AS Nam FROM Define_Ostan ORDER BY NamO")
        FillCity()
        ' The INNER JOIN offers only cities whose province exists, shown as "province / city" and
        ' sorted the same way.
        FillCombo(CmbCityPart, "SELECT Define_City.Code AS Id ,Define_Ostan.NamO + ' / ' + Define_City.NamCI AS Nam FROM Define_City INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan ORDER BY Define_Ostan.NamO ,Define_City.NamCI")
        FillPart()
        ' Passing Nothing as sender marks this as the call from Load. Only this call may start a
        ' new row when Fnew is set.
        TabControl1_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' TabPage2 holds the main groups and TabPage3 the items. On changing tab the entry stops; a row handed
    ''' in by FrmShowItemWithoutRefrence is opened for editing on its tab: a group by IdShowWithoutRefrence,
    ''' an item by IdShowWithoutRefrence or, when that is 0, IdTwoShowWithoutRefrence.
    ''' </summary>
    Public Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The event can fire while the designer sets up the tab control, before any grid is
        ' filled.
        If Not Loaded Then Exit Sub
        ' Changing tab drops any unsaved entry without asking. The typed text stays in the boxes
        ' until the grid selection changes them.
        State = -1
        EnableFields(False)
        ' Index 0 is the provinces tab. Every other index looks the row up in DGVCity.
        If TabControl1.SelectedIndex = 0 Then
            If IdShowWithoutRefrence <> 0 Then EditRow(DGVOstan, IdShowWithoutRefrence)
        Else
            ' For example, IdShowWithoutRefrence 0 with IdTwoShowWithoutRefrence 7 gives IdItem 7.
            ' If both are 0, no row is opened.
            Dim IdItem As Long = If(IdShowWithoutRefrence <> 0, IdShowWithoutRefrence, IdTwoShowWithoutRefrence)
            If IdItem <> 0 Then EditRow(DGVCity, IdItem)
        End If
        ' A user's tab change passes a real sender, so only the call from Load starts a new row.
        If Fnew And sender Is Nothing Then BtnNew_Click(Nothing, Nothing)
    End Sub

    Private Sub FillCombo(Cmb As ComboBox, Sql As String)
        Try
            Dim Dt As New DataTable
            ' The adapter opens and closes its own connection from DataSource, separately from
            ' ConectionBank.
            Using Da As New SqlDataAdapter(Sql, DataSource)
                Da.Fill(Dt)
            End Using
            ' Display and value members are set before DataSource, so the list binds once with the
            ' right columns. Both combo queries alias their columns as Id and Nam for this.
            Cmb.DisplayMember = "Nam"
            Cmb.ValueMember = "Id"
            Cmb.DataSource = Dt
            ' The combo starts with nothing chosen, which the checks in SaveCity and SavePart
            ' treat as missing input.
            Cmb.SelectedIndex = -1
        Catch ex As Exception
            ' If the query fails, the combo keeps its previous list and the error goes to
            ' GetError.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "FillCombo")
        End Try
    End Sub

    Private Sub FillOstan()
        Try
            Dim Dt As New DataTable
            ' Code is aliased as Id so that EditRow, BtnEdit_Click and the combos read one column
            ' name for all three tables.
            Using Da As New SqlDataAdapter("SELECT Code AS Id ,NamO FROM Define_Ostan ORDER BY NamO", DataSource)
                Da.Fill(Dt)
            End Using
            ' With AutoGenerateColumns off, the grid shows only its designed columns, not every
            ' column of the query.
            DGVOstan.AutoGenerateColumns = False
            DGVOstan.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "FillOstan")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGVOstan into the boxes.</summary>
    Private Sub ShowRowOstan()
        ' An empty grid, or one with no current row, leaves the boxes as they are.
        If DGVOstan.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGVOstan.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        TxtNamO.Text = If(IsDBNull(Rw("NamO")), "", Rw("NamO").ToString)
    End Sub

    Private Sub DGVOstan_SelectionChanged(sender As Object, e As EventArgs) Handles DGVOstan.SelectionChanged
        ' While State is 0 or 1, moving through the grid does not overwrite what is being typed.
        If State = -1 Then ShowRowOstan()
    End Sub

    Private Function SaveOstan() As Boolean
        Try
            If TxtNamO.Text.Trim = "" Then
                MessageBox.Show("نام استان را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNamO.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The INSERT gives no Code value. The UPDATE finds the province by Code = EditId.
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_Ostan (NamO) VALUES (@NamO)", "UPDATE Define_Ostan SET NamO = @NamO WHERE Code = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@NamO", TxtNamO.Text.Trim)
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "SaveOstan")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rows are loaded into a new table each time, replacing the grid's data after every save.
    ''' </summary>
    Private Sub FillCity()
        Try
            Dim Dt As New DataTable
            ' The LEFT JOIN keeps cities whose province is missing. isnull then shows an empty
            ' province name for them instead of dropping the row.
            Using Da As New SqlDataAdapter("SELECT Define_City.Code AS Id ,Define_City.NamCI ,Define_City.IdOstan ,isnull(Define_Ostan.NamO,'') AS NamO FROM Define_City LEFT JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan ORDER BY Define_City.NamCI", DataSource)
                Da.Fill(Dt)
            End Using
            DGVCity.AutoGenerateColumns = False
            DGVCity.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "FillCity")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGVCity into the boxes.</summary>
    Private Sub ShowRowCity()
        If DGVCity.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGVCity.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        TxtNamCI.Text = If(IsDBNull(Rw("NamCI")), "", Rw("NamCI").ToString)
        ' A city with no province clears the combo; otherwise the combo is moved to the province
        ' whose Code matches IdOstan.
        If IsDBNull(Rw("IdOstan")) Then CmbOstanCity.SelectedIndex = -1 Else CmbOstanCity.SelectedValue = Rw("IdOstan")
    End Sub

    Private Sub DGVCity_SelectionChanged(sender As Object, e As EventArgs) Handles DGVCity.SelectionChanged
        If State = -1 Then ShowRowCity()
    End Sub

    Private Function SaveCity() As Boolean
        Try
            If TxtNamCI.Text.Trim = "" Then
                MessageBox.Show("نام شهر را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNamCI.Focus()
                Return False
            End If
            ' A city cannot be saved without a province chosen from the list.
            If CmbOstanCity.SelectedIndex < 0 Then
                MessageBox.Show("استان را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbOstanCity.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_City (NamCI ,IdOstan) VALUES (@NamCI ,@IdOstan)", "UPDATE Define_City SET NamCI = @NamCI ,IdOstan = @IdOstan WHERE Code = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@NamCI", TxtNamCI.Text.Trim)
                ' The SelectedIndex check above makes a Nothing value unlikely. If it happens, it
                ' is sent as NULL.
                Cmd.Parameters.AddWithValue("@IdOstan", If(CmbOstanCity.SelectedValue Is Nothing, CObj(DBNull.Value), CmbOstanCity.SelectedValue))
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "SaveCity")
            Return False
        End Try
    End Function

    Private Sub FillPart()
        Try
            Dim Dt As New DataTable
            ' A region is joined to its city only when both IdCity and IdOstan match. If a city's
            ' province was changed after the region was saved, the row still lists but shows an
            ' empty city name. If either name is NULL, the joined text is NULL and isnull turns it
            ' into ''.
            Using Da As New SqlDataAdapter("SELECT Define_Part.Code AS Id ,Define_Part.NamP ,Define_Part.IdCity ,isnull(Define_Ostan.NamO + ' / ' + Define_City.NamCI,'') AS NamCI FROM Define_Part LEFT JOIN Define_City ON Define_City.Code = Define_Part.IdCity AND Define_City.IdOstan = Define_Part.IdOstan LEFT JOIN Define_Ostan ON Define_Ostan.Code = Define_Part.IdOstan ORDER BY Define_Part.NamP", DataSource)
                Da.Fill(Dt)
            End Using
            DGVPart.AutoGenerateColumns = False
            DGVPart.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "FillPart")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGVPart into the boxes.</summary>
    Private Sub ShowRowPart()
        If DGVPart.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGVPart.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        TxtNamP.Text = If(IsDBNull(Rw("NamP")), "", Rw("NamP").ToString)
        ' A region with no city clears the combo; otherwise the combo selects the city by its
        ' Code.
        If IsDBNull(Rw("IdCity")) Then CmbCityPart.SelectedIndex = -1 Else CmbCityPart.SelectedValue = Rw("IdCity")
    End Sub

    Private Sub DGVPart_SelectionChanged(sender As Object, e As EventArgs) Handles DGVPart.SelectionChanged
        If State = -1 Then ShowRowPart()
    End Sub

    Private Function SavePart() As Boolean
        Try
            If TxtNamP.Text.Trim = "" Then
                MessageBox.Show("نام منطقه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNamP.Focus()
                Return False
            End If
            ' A region needs a city chosen from the list.
            If CmbCityPart.SelectedIndex < 0 Then
                MessageBox.Show("شهر را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbCityPart.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The user never picks the region's province. Both statements copy it from the chosen
            ' city with a subquery, so a region's IdOstan follows its city each time it is saved.
            ' If the city has no row, the subquery gives NULL.
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_Part (NamP ,IdCity ,IdOstan) VALUES (@NamP ,@IdCity ,(SELECT TOP 1 IdOstan FROM Define_City WHERE Code = @IdCity))", "UPDATE Define_Part SET NamP = @NamP ,IdCity = @IdCity ,IdOstan = (SELECT TOP 1 IdOstan FROM Define_City WHERE Code = @IdCity) WHERE Code = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@NamP", TxtNamP.Text.Trim)
                ' @IdCity appears in both the SET list and the subquery, so one parameter feeds
                ' both.
                Cmd.Parameters.AddWithValue("@IdCity", If(CmbCityPart.SelectedValue Is Nothing, CObj(DBNull.Value), CmbCityPart.SelectedValue))
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineCity", "SavePart")
            Return False
        End Try
    End Function

    ''' <summary>Selects the row Id of Grid and starts editing it.</summary>
    Private Sub EditRow(Grid As DataGridView, Id As Long)
        For I As Integer = 0 To Grid.RowCount - 1
            ' The Id column name is built from the grid name. "DGVOstan" loses its first three
            ' letters and reads "Cln_IdOstan", while a grid named exactly "DGV" reads "Cln_Id".
            ' The search stops at the first matching row; if no row matches, nothing happens.
            If CLng(Grid("Cln_Id" & If(Grid.Name = "DGV", "", Grid.Name.Substring(3)), I).Value) = Id Then
                ' The current cell must be a visible one, because a hidden cell cannot be made
                ' current. The first visible cell of the found row is used.
                Grid.CurrentCell = Grid.Rows(I).Cells.Cast(Of DataGridViewCell).First(Function(C) C.Visible)
                ' Editing goes through BtnEdit_Click, so the edit permission for the current tab
                ' is still checked.
                BtnEdit_Click(Nothing, Nothing)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub EnableFields(Flag As Boolean)
        ' Input boxes are enabled only on their own tab. The grids are disabled during entry, so
        ' the selected row cannot change under an edit.
        TxtNamO.Enabled = Flag And TabControl1.SelectedTab Is TabPage2
        DGVOstan.Enabled = Not Flag
        TxtNamCI.Enabled = Flag And TabControl1.SelectedTab Is TabPage3
        CmbOstanCity.Enabled = Flag And TabControl1.SelectedTab Is TabPage3
        DGVCity.Enabled = Not Flag
        TxtNamP.Enabled = Flag And TabControl1.SelectedTab Is TabPage4
        CmbCityPart.Enabled = Flag And TabControl1.SelectedTab Is TabPage4
        DGVPart.Enabled = Not Flag
        ' The tab control stays enabled during entry. Leaving the tab resets State through
        ' TabControl1_SelectedIndexChanged.
        TabControl1.Enabled = True
        BtnNew.Enabled = Not Flag
        BtnEdit.Enabled = Not Flag
        BtnSave.Enabled = Flag
        BtnCancel.Enabled = Flag
    End Sub

    ''' <summary>
    ''' The user's access string for a form code (Get_Access_Form): "-1" allows all, otherwise the character
    ''' at Pos is 1 when allowed (0 open, 1 add, 2 delete, 3 edit).
    ''' </summary>
    Private Function Access_At(Code As String, Pos As Integer) As Boolean
        ' The result is also kept in Access_Form. For example, "1101" allows position 3, refuses
        ' position 2, and refuses any position past the end of the string.
        Access_Form = Get_Access_Form(Code)
        If Access_Form = "-1" Then Return True
        Return Access_Form IsNot Nothing AndAlso Access_Form.Length > Pos AndAlso Access_Form.Substring(Pos, 1) = "1"
    End Function

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        ' The add right is position 1 of F4 for provinces, F5 for cities, and F6 for any other
        ' tab.
        If Not Access_At(If(TabControl1.SelectedIndex = 0, "F4", If(TabControl1.SelectedIndex = 1, "F5", "F6")), 1) Then
            MessageBox.Show("حق دسترسی برای تعریف جدید ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' State is set to 0 before the boxes are cleared, so a selection change cannot copy a grid
        ' row back into them.
        State = 0
        ' EditId is reset to 0 because the INSERT ignores it, and a stale Id must not survive into
        ' a later update.
        EditId = 0
        If TabControl1.SelectedIndex = 0 Then
            TxtNamO.Text = ""
        End If
        If TabControl1.SelectedIndex = 1 Then
            TxtNamCI.Text = ""
            CmbOstanCity.SelectedIndex = -1
        End If
        If TabControl1.SelectedIndex = 2 Then
            TxtNamP.Text = ""
            CmbCityPart.SelectedIndex = -1
        End If
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' The edit right is position 3 of the same per-tab form code.
        If Not Access_At(If(TabControl1.SelectedIndex = 0, "F4", If(TabControl1.SelectedIndex = 1, "F5", "F6")), 3) Then
            MessageBox.Show("حق دسترسی برای ویرایش ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Grid As DataGridView = If(TabControl1.SelectedIndex = 0, DGVOstan, If(TabControl1.SelectedIndex = 1, DGVCity, DGVPart))
        If Grid.CurrentRow Is Nothing Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The boxes are refreshed from the current row, because selection changes were skipped if
        ' State was not -1 when they happened.
        If TabControl1.SelectedIndex = 0 Then ShowRowOstan()
        If TabControl1.SelectedIndex = 1 Then ShowRowCity()
        If TabControl1.SelectedIndex = 2 Then ShowRowPart()
        ' The Code to update is read from the bound row's Id column, not from a grid cell.
        EditId = CLng(CType(Grid.CurrentRow.DataBoundItem, DataRowView)("Id"))
        State = 1
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub FocusFirst()
        If TabControl1.SelectedIndex = 0 Then TxtNamO.Focus()
        If TabControl1.SelectedIndex = 1 Then TxtNamCI.Focus()
        If TabControl1.SelectedIndex = 2 Then TxtNamP.Focus()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' With nothing being entered, Save does nothing.
        If State = -1 Then Exit Sub
        Dim Done As Boolean
        If TabControl1.SelectedIndex = 0 Then
            Done = SaveOstan()
            ' The grid is reloaded only after a successful save, so it reflects the row just
            ' written.
            If Done Then FillOstan()
        End If
        If TabControl1.SelectedIndex = 1 Then
            Done = SaveCity()
            If Done Then FillCity()
        End If
        If TabControl1.SelectedIndex = 2 Then
            Done = SavePart()
            If Done Then FillPart()
        End If
        ' On a failed check or error, the form stays in entry mode with the typed values kept for
        ' correction.
        If Not Done Then Exit Sub
        State = -1
        EnableFields(False)
        ' A form opened from a list's new button closes after its first successful save.
        If Fnew Then Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' State is reset before the ShowRow calls so that later selection changes are shown again.
        State = -1
        EnableFields(False)
        ' All three tabs are refreshed from their grids' current rows, which discards any typed
        ' text on whichever tab was in use.
        ShowRowOstan()
        ShowRowCity()
        ShowRowPart()
    End Sub

    Private Sub DefineCity_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape first cancels an entry in progress. Only when nothing is being entered does
            ' it close the form.
            If State <> -1 Then BtnCancel_Click(Nothing, Nothing) Else Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            ' Each shortcut acts only when its button is enabled, so the keys follow the same
            ' State rules as the buttons.
            If BtnNew.Enabled Then BtnNew_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdit.Enabled Then BtnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            If BtnSave.Enabled Then BtnSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>Provinces and cities added on one tab are offered at once in the lists of the next.</summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        ' Refilling a combo resets it to no selection, so this is skipped while a row is being
        ' entered.
        If State <> -1 Then Exit Sub
        ' Reloading on each visit to the cities tab makes provinces added on the first tab
        ' available here.
        If e.TabPage Is TabPage3 Then FillCombo(CmbOstanCity, "SELECT Code AS Id ,NamO AS Nam FROM Define_Ostan ORDER BY NamO")
        ' This uses the same INNER JOIN as in Load, so only cities with an existing province are
        ' offered for a region.
        If e.TabPage Is TabPage4 Then FillCombo(CmbCityPart, "SELECT Define_City.Code AS Id ,Define_Ostan.NamO + ' / ' + Define_City.NamCI AS Nam FROM Define_City INNER JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan ORDER BY Define_Ostan.NamO ,Define_City.NamCI")
    End Sub
End Class
