Imports System.Data.SqlClient
''' <summary>
''' The forms DefineAmval, DefineCharge, DefineDaramad and DefineSarmayeh: main groups (Define_One<Kind>, TabPage2)
''' and items (Define_<Kind>, TabPage3), each with its account code. The shared designer builds the controls; each form
''' hands in its Kind, access codes and captions. FrmShowItemWithoutRefrence opens it on one tab to give a row its code.
''' </summary>
Public Class DefineGroupedItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The groups page (TabPage2) uses TxtNamOne, TxtRefrenceOne and DGVOne, and the items page
    ''' (TabPage3) uses TxtNam, CmbOne, TxtRefrence and DGV. EnableFields unlocks the boxes of only
    ''' the tab that is shown.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TxtNamOne As System.Windows.Forms.TextBox
    Friend WithEvents TxtRefrenceOne As System.Windows.Forms.TextBox
    Friend WithEvents DGVOne As System.Windows.Forms.DataGridView
    Friend WithEvents TxtNam As System.Windows.Forms.TextBox
    Friend WithEvents CmbOne As System.Windows.Forms.ComboBox
    Friend WithEvents TxtRefrence As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    ''' <summary>Kind names the tables Define_One<Kind> and Define_<Kind>; OpenCode, OneCode and ItemCode are the access codes of the form, its groups and its items.</summary>
    Dim Kind, OpenCode, OneCode, ItemCode As String

    ''' <summary>ItemCaption names the items (their tab and name column), FormCaption the form.</summary>
    Protected Sub New(Kind As String, OpenCode As String, OneCode As String, ItemCode As String, ItemCaption As String, FormCaption As String)
        Me.Kind = Kind
        Me.OpenCode = OpenCode
        Me.OneCode = OneCode
        Me.ItemCode = ItemCode
        InitializeComponent(ItemCaption, FormCaption)
    End Sub

    ''' <summary>-1 browsing, 0 a new row is being entered, 1 the row EditId is being edited.</summary>
    Dim State As Integer = -1
    ''' <summary>
    ''' Id of the row that SaveOne or Save updates while State is 1. BtnNew_Click sets it to 0 for a
    ''' new row.
    ''' </summary>
    Dim EditId As Long
    ''' <summary>
    ''' Stays False until the first Load, so TabControl1_SelectedIndexChanged ignores any tab change
    ''' raised while the controls are still being built.
    ''' </summary>
    Dim Loaded As Boolean

    ''' <summary>
    ''' Opened with Fnew (from a list's new button) the form starts a new row at once and closes after
    ''' saving it. Opened from FrmShowItemWithoutRefrence (IdShowWithoutRefrence or IdTwoShowWithoutRefrence
    ''' set) it starts editing that row, so its account code can be given.
    ''' </summary>
    Public Sub Factory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loaded is set before the access check and the fills, so the body runs at most once per
        ' instance.
        If Loaded Then Exit Sub
        Loaded = True
        ' Position 0 of the form's access string is the right to open it. Without it the form
        ' closes before any table is read.
        If Not Access_At(OpenCode, 0) Then
            MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        ' CmbOne is filled before Fill, because binding DGV raises DGV_SelectionChanged and
        ' ShowRow then sets CmbOne.SelectedValue from the first item's IdOne. That needs the group
        ' list to be there already.
        FillOne()
        FillCombo(CmbOne, "SELECT Id ,NamOne AS Nam FROM Define_One" & Kind & " ORDER BY NamOne")
        Fill()
        ' Called with a Nothing sender so that the check on the last line of the handler knows
        ' this is the load-time call. Only then does a form opened with Fnew start a new row.
        TabControl1_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' TabPage2 holds the main groups and TabPage3 the items. On changing tab the entry stops; a row handed
    ''' in by FrmShowItemWithoutRefrence is opened for editing on its tab: a group by IdShowWithoutRefrence,
    ''' an item by IdShowWithoutRefrence or, when that is 0, IdTwoShowWithoutRefrence.
    ''' </summary>
    Public Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If Not Loaded Then Exit Sub
        ' Changing tab ends any entry in progress without saving it, because the boxes of the
        ' other tab are not the ones being entered.
        State = -1
        EnableFields(False)
        If TabControl1.SelectedIndex = 0 Then
            If IdShowWithoutRefrence <> 0 Then EditRow(DGVOne, IdShowWithoutRefrence)
        Else
            Dim IdItem As Long = If(IdShowWithoutRefrence <> 0, IdShowWithoutRefrence, IdTwoShowWithoutRefrence)
            If IdItem <> 0 Then EditRow(DGV, IdItem)
        End If
        ' A user's tab click passes a real sender, so the automatic new row happens only once,
        ' from Factory_Load.
        If Fnew And sender Is Nothing Then BtnNew_Click(Nothing, Nothing)
    End Sub

    Private Sub FillCombo(Cmb As ComboBox, Sql As String)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                Da.Fill(Dt)
            End Using
            ' DisplayMember and ValueMember are set before DataSource, so the list binds to the
            ' Nam and Id columns straight away.
            Cmb.DisplayMember = "Nam"
            Cmb.ValueMember = "Id"
            Cmb.DataSource = Dt
            ' No group is preselected. Save therefore refuses an item until a group is chosen, and
            ' TabPage3_Enter relies on this when it refills the list.
            Cmb.SelectedIndex = -1
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Define" & Kind, "FillCombo")
        End Try
    End Sub

    Private Sub FillOne()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,NamOne ,refrence FROM Define_One" & Kind & " ORDER BY NamOne", DataSource)
                Da.Fill(Dt)
            End Using
            ' Only the columns built in the designer are shown, so the Id column stays available
            ' to EditRow without extra columns being generated.
            DGVOne.AutoGenerateColumns = False
            DGVOne.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Define" & Kind, "FillOne")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGVOne into the boxes.</summary>
    Private Sub ShowRowOne()
        If DGVOne.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGVOne.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        ' A NULL name or code is shown as an empty box rather than the text of DBNull.
        TxtNamOne.Text = If(IsDBNull(Rw("NamOne")), "", Rw("NamOne").ToString)
        TxtRefrenceOne.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
    End Sub

    Private Sub DGVOne_SelectionChanged(sender As Object, e As EventArgs) Handles DGVOne.SelectionChanged
        ' Only while browsing. While State is 0 or 1 the typed values are kept, even when the
        ' refill in BtnSave_Click raises this event before State returns to -1.
        If State = -1 Then ShowRowOne()
    End Sub

    Private Function SaveOne() As Boolean
        Try
            If TxtNamOne.Text.Trim = "" Then
                MessageBox.Show("نام گروه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNamOne.Focus()
                Return False
            End If
            ' The shared connection ConectionBank is opened on demand and left open for later
            ' saves.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' State 0 inserts a new group; any other state updates the group whose Id is EditId.
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_One" & Kind & " (NamOne ,refrence) VALUES (@NamOne ,@refrence)", "UPDATE Define_One" & Kind & " SET NamOne = @NamOne ,refrence = @refrence WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@NamOne", TxtNamOne.Text.Trim)
                ' An empty account code is stored as NULL, not as an empty string.
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrenceOne.Text.Trim = "", CObj(DBNull.Value), TxtRefrenceOne.Text.Trim))
                ' Added for both statements; the INSERT text simply does not refer to @Id.
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            ' The error is reported under the form name, for example "DefineDaramad". Returning
            ' False makes BtnSave_Click keep the entry open.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Define" & Kind, "SaveOne")
            Return False
        End Try
    End Function

    Private Sub Fill()
        Try
            Dim Dt As New DataTable
            ' Each item carries IdOne, the Id of its main group in Define_One<Kind>.
            Using Da As New SqlDataAdapter("SELECT Id ,Nam ,IdOne ,refrence FROM Define_" & Kind & " ORDER BY Nam", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Define" & Kind, "Fill")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGV into the boxes.</summary>
    Private Sub ShowRow()
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGV.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        TxtNam.Text = If(IsDBNull(Rw("Nam")), "", Rw("Nam").ToString)
        ' A NULL group clears the combo selection; otherwise the combo selects the group whose Id
        ' equals IdOne.
        If IsDBNull(Rw("IdOne")) Then CmbOne.SelectedIndex = -1 Else CmbOne.SelectedValue = Rw("IdOne")
        TxtRefrence.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If State = -1 Then ShowRow()
    End Sub

    Private Function Save() As Boolean
        Try
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Return False
            End If
            ' An item must belong to a main group, so a row without one is never written by this
            ' form.
            If CmbOne.SelectedIndex < 0 Then
                MessageBox.Show("گروه اصلی را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbOne.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' D_Date is written only on INSERT; an UPDATE leaves the stored date unchanged.
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_" & Kind & " (Nam ,IdOne ,refrence ,D_Date) VALUES (@Nam ,@IdOne ,@refrence ,@D_Date)", "UPDATE Define_" & Kind & " SET Nam = @Nam ,IdOne = @IdOne ,refrence = @refrence WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@Nam", TxtNam.Text.Trim)
                ' After the check above SelectedValue holds the chosen group's Id; Nothing would
                ' still be written as NULL.
                Cmd.Parameters.AddWithValue("@IdOne", If(CmbOne.SelectedValue Is Nothing, CObj(DBNull.Value), CmbOne.SelectedValue))
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                Cmd.Parameters.AddWithValue("@D_Date", GetDate(0).ToString)
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Define" & Kind, "Save")
            Return False
        End Try
    End Function

    ''' <summary>Selects the row Id of Grid and starts editing it.</summary>
    Private Sub EditRow(Grid As DataGridView, Id As Long)
        For I As Integer = 0 To Grid.RowCount - 1
            ' The Id column name is built from the grid name. DGV gives "Cln_Id", and DGVOne gives
            ' "Cln_Id" plus Substring(3) of "DGVOne", which is "Cln_IdOne".
            If CLng(Grid("Cln_Id" & If(Grid.Name = "DGV", "", Grid.Name.Substring(3)), I).Value) = Id Then
                ' CurrentCell must be a visible cell, because a hidden one cannot become current.
                ' The first visible cell of the found row is used, which also makes it CurrentRow
                ' for BtnEdit_Click.
                Grid.CurrentCell = Grid.Rows(I).Cells.Cast(Of DataGridViewCell).First(Function(C) C.Visible)
                ' The edit goes through the button handler, so the edit-access check and the
                ' message on refusal still apply. If no row has this Id, nothing happens.
                BtnEdit_Click(Nothing, Nothing)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub EnableFields(Flag As Boolean)
        TxtNamOne.Enabled = Flag And TabControl1.SelectedTab Is TabPage2
        TxtRefrenceOne.Enabled = Flag And TabControl1.SelectedTab Is TabPage2
        ' The grids are locked during entry so the current row, and with it EditId, cannot change
        ' under the boxes.
        DGVOne.Enabled = Not Flag
        TxtNam.Enabled = Flag And TabControl1.SelectedTab Is TabPage3
        CmbOne.Enabled = Flag And TabControl1.SelectedTab Is TabPage3
        TxtRefrence.Enabled = Flag And TabControl1.SelectedTab Is TabPage3
        DGV.Enabled = Not Flag
        ' The tab control stays usable during entry. Switching tab runs
        ' TabControl1_SelectedIndexChanged, which drops the entry.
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
        ' The result is also left in Access_Form. For example, "1101" allows open (position 0),
        ' add (1) and edit (3), but not delete (2). A string shorter than Pos + 1 denies.
        Access_Form = Get_Access_Form(Code)
        If Access_Form = "-1" Then Return True
        Return Access_Form IsNot Nothing AndAlso Access_Form.Length > Pos AndAlso Access_Form.Substring(Pos, 1) = "1"
    End Function

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        ' The groups tab checks the group access code and the items tab the item code, each at
        ' position 1 (add).
        If Not Access_At(If(TabControl1.SelectedIndex = 0, OneCode, ItemCode), 1) Then
            MessageBox.Show("حق دسترسی برای تعریف جدید ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        State = 0
        EditId = 0
        If TabControl1.SelectedIndex = 0 Then
            TxtNamOne.Text = ""
            TxtRefrenceOne.Text = ""
        End If
        If TabControl1.SelectedIndex = 1 Then
            TxtNam.Text = ""
            CmbOne.SelectedIndex = -1
            TxtRefrence.Text = ""
        End If
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If Not Access_At(If(TabControl1.SelectedIndex = 0, OneCode, ItemCode), 3) Then
            MessageBox.Show("حق دسترسی برای ویرایش ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Grid As DataGridView = If(TabControl1.SelectedIndex = 0, DGVOne, DGV)
        If Grid.CurrentRow Is Nothing Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The boxes are reloaded from the current row, so editing starts from the stored values
        ' even after a cancelled new row.
        If TabControl1.SelectedIndex = 0 Then ShowRowOne()
        If TabControl1.SelectedIndex = 1 Then ShowRow()
        ' The Id is read from the bound row rather than from a grid cell, so it does not depend on
        ' which columns are visible.
        EditId = CLng(CType(Grid.CurrentRow.DataBoundItem, DataRowView)("Id"))
        State = 1
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub FocusFirst()
        If TabControl1.SelectedIndex = 0 Then TxtNamOne.Focus()
        If TabControl1.SelectedIndex = 1 Then TxtNam.Focus()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Guards the F5 key path and any call made while no entry is open.
        If State = -1 Then Exit Sub
        Dim Done As Boolean
        If TabControl1.SelectedIndex = 0 Then
            Done = SaveOne()
            ' The grid is refilled only after a successful write. On failure the typed values stay
            ' in the boxes for another try.
            If Done Then FillOne()
        End If
        If TabControl1.SelectedIndex = 1 Then
            Done = Save()
            If Done Then Fill()
        End If
        If Not Done Then Exit Sub
        State = -1
        EnableFields(False)
        ' When opened with Fnew the form exists only to add one row, so it closes after the first
        ' successful save.
        If Fnew Then Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        State = -1
        EnableFields(False)
        ' Both tabs' boxes go back to their grids' current rows, which undoes typing on either
        ' page.
        ShowRowOne()
        ShowRow()
    End Sub

    Private Sub DefineGroupedItems_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape first ends an entry and only closes the form when nothing is being entered.
            If State <> -1 Then BtnCancel_Click(Nothing, Nothing) Else Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            ' The keys follow the buttons' Enabled state, so F2 and F3 do nothing during entry and
            ' F5 does nothing while browsing.
            If BtnNew.Enabled Then BtnNew_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdit.Enabled Then BtnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            If BtnSave.Enabled Then BtnSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>A group added on TabPage2 is offered at once in the group list of TabPage3.</summary>
    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter
        ' Only while browsing, because the refill clears the combo selection and would lose a
        ' group already chosen for an item being entered.
        If State = -1 Then FillCombo(CmbOne, "SELECT Id ,NamOne AS Nam FROM Define_One" & Kind & " ORDER BY NamOne")
    End Sub
End Class
