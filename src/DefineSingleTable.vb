Imports System.Data.SqlClient
''' <summary>
''' The forms DefineBank, DefineBox, DefineService and DefinePeople: one table shown in DGV with its New/Edit/Save/Cancel
''' handling. Each form's designer builds the controls below and hands in its access code, its query and its name for
''' GetError; the form itself shows, clears, enables and saves its own fields.
''' </summary>
Public MustInherit Class DefineSingleTable
    Inherits System.Windows.Forms.Form

    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    ''' <summary>-1 browsing, 0 a new row is being entered, 1 the row EditId is being edited.</summary>
    Protected State As Integer = -1
    Protected EditId As Long
    Dim Loaded As Boolean
    Dim AccessCode, FillSql, FormName As String

    Protected Sub New(AccessCode As String, FillSql As String, FormName As String)
        Me.AccessCode = AccessCode
        Me.FillSql = FillSql
        Me.FormName = FormName
    End Sub

    ''' <summary>The form's own fields: filled from a row of DGV, cleared for a new row, enabled for entry, focused first; Save writes them.</summary>
    Protected MustOverride Sub ShowFields(Rw As DataRowView)
    Protected MustOverride Sub ClearFields()
    Protected MustOverride Sub EnableOwnFields(Flag As Boolean)
    Protected MustOverride Sub FocusFirst()
    Protected MustOverride Function Save() As Boolean

    ''' <summary>The form's own lists, filled on load before DGV.</summary>
    Protected Overridable Sub FillCombos()
    End Sub

    ''' <summary>
    ''' Opened with Fnew (from a list's new button) the form starts a new row at once and closes after
    ''' saving it. Opened from FrmShowItemWithoutRefrence (IdShowWithoutRefrence or IdTwoShowWithoutRefrence
    ''' set) it starts editing that row, so its account code can be given.
    ''' </summary>
    Public Sub DefineSingleTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Loaded Then Exit Sub
        Loaded = True
        If Not Access_At(AccessCode, 0) Then
            MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        FillCombos()
        Fill()
        EnableFields(False)
        If Fnew Then
            BtnNew_Click(Nothing, Nothing)
        ElseIf IdShowWithoutRefrence <> 0 Then
            EditRow(DGV, IdShowWithoutRefrence)
        End If
    End Sub

    Protected Sub FillCombo(Cmb As ComboBox, Sql As String)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                Da.Fill(Dt)
            End Using
            Cmb.DisplayMember = "Nam"
            Cmb.ValueMember = "Id"
            Cmb.DataSource = Dt
            Cmb.SelectedIndex = -1
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, FormName, "FillCombo")
        End Try
    End Sub

    Private Sub Fill()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(FillSql, DataSource)
                Da.Fill(Dt)
            End Using
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, FormName, "Fill")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGV into the boxes.</summary>
    Private Sub ShowRow()
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGV.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        ShowFields(Rw)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If State = -1 Then ShowRow()
    End Sub

    ''' <summary>Selects the row Id of Grid and starts editing it.</summary>
    Private Sub EditRow(Grid As DataGridView, Id As Long)
        For I As Integer = 0 To Grid.RowCount - 1
            If CLng(Grid("Cln_Id" & If(Grid.Name = "DGV", "", Grid.Name.Substring(3)), I).Value) = Id Then
                Grid.CurrentCell = Grid.Rows(I).Cells.Cast(Of DataGridViewCell).First(Function(C) C.Visible)
                BtnEdit_Click(Nothing, Nothing)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub EnableFields(Flag As Boolean)
        EnableOwnFields(Flag)
        DGV.Enabled = Not Flag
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
        Access_Form = Get_Access_Form(Code)
        If Access_Form = "-1" Then Return True
        Return Access_Form IsNot Nothing AndAlso Access_Form.Length > Pos AndAlso Access_Form.Substring(Pos, 1) = "1"
    End Function

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        If Not Access_At(AccessCode, 1) Then
            MessageBox.Show("حق دسترسی برای تعریف جدید ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        State = 0
        EditId = 0
        ClearFields()
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If Not Access_At(AccessCode, 3) Then
            MessageBox.Show("حق دسترسی برای ویرایش ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Grid As DataGridView = DGV
        If Grid.CurrentRow Is Nothing Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ShowRow()
        EditId = CLng(CType(Grid.CurrentRow.DataBoundItem, DataRowView)("Id"))
        State = 1
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If State = -1 Then Exit Sub
        Dim Done As Boolean
        Done = Save()
        If Done Then Fill()
        If Not Done Then Exit Sub
        State = -1
        EnableFields(False)
        If Fnew Then Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        State = -1
        EnableFields(False)
        ShowRow()
    End Sub

    Private Sub DefineSingleTable_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If State <> -1 Then BtnCancel_Click(Nothing, Nothing) Else Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnNew.Enabled Then BtnNew_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdit.Enabled Then BtnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            If BtnSave.Enabled Then BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
