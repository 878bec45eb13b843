Imports System.Data.SqlClient
''' <summary>
''' Cash boxes (Define_Box): name and account code; a new box starts with no money and today's date.
''' </summary>
Public Class DefineBox
    ''' <summary>-1 browsing, 0 a new row is being entered, 1 the row EditId is being edited.</summary>
    Dim State As Integer = -1
    Dim EditId As Long
    Dim Loaded As Boolean

    ''' <summary>
    ''' Opened with Fnew (from a list's new button) the form starts a new row at once and closes after
    ''' saving it. Opened from FrmShowItemWithoutRefrence (IdShowWithoutRefrence or IdTwoShowWithoutRefrence
    ''' set) it starts editing that row, so its account code can be given.
    ''' </summary>
    Public Sub DefineBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Loaded Then Exit Sub
        Loaded = True
        If Not Access_At("F36", 0) Then
            MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        Fill()
        EnableFields(False)
        If Fnew Then
            BtnNew_Click(Nothing, Nothing)
        ElseIf IdShowWithoutRefrence <> 0 Then
            EditRow(DGV, IdShowWithoutRefrence)
        End If
    End Sub

    Private Sub FillCombo(Cmb As ComboBox, Sql As String)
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
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineBox", "FillCombo")
        End Try
    End Sub

    Private Sub Fill()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,nam ,refrence FROM Define_Box ORDER BY nam", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineBox", "Fill")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGV into the boxes.</summary>
    Private Sub ShowRow()
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGV.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        TxtNam.Text = If(IsDBNull(Rw("nam")), "", Rw("nam").ToString)
        TxtRefrence.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If State = -1 Then ShowRow()
    End Sub

    Private Function Save() As Boolean
        Try
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام صندوق را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_Box (nam ,refrence ,AllMoney ,D_Date) VALUES (@nam ,@refrence ,0 ,@D_Date)", "UPDATE Define_Box SET nam = @nam ,refrence = @refrence WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@nam", TxtNam.Text.Trim)
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                Cmd.Parameters.AddWithValue("@D_Date", GetDate(0).ToString)
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineBox", "Save")
            Return False
        End Try
    End Function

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
        TxtNam.Enabled = Flag
        TxtRefrence.Enabled = Flag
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
        If Not Access_At("F36", 1) Then
            MessageBox.Show("حق دسترسی برای تعریف جدید ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        State = 0
        EditId = 0
        TxtNam.Text = ""
        TxtRefrence.Text = ""
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If Not Access_At("F36", 3) Then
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

    Private Sub FocusFirst()
        TxtNam.Focus()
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

    Private Sub DefineBox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
