Imports System.Data.SqlClient
''' <summary>
''' Customers and suppliers (Define_People): name, phones, address, codes, group, region, kind and account code.
''' A new row gets the defaults FrmAlmasSync gives one (no opening balance, state بی حساب, today's date).
''' </summary>
Public Class DefinePeople
    ''' <summary>-1 browsing, 0 a new row is being entered, 1 the row EditId is being edited.</summary>
    Dim State As Integer = -1
    Dim EditId As Long
    Dim Loaded As Boolean

    ''' <summary>
    ''' Opened with Fnew (from a list's new button) the form starts a new row at once and closes after
    ''' saving it. Opened from FrmShowItemWithoutRefrence (IdShowWithoutRefrence or IdTwoShowWithoutRefrence
    ''' set) it starts editing that row, so its account code can be given.
    ''' </summary>
    Public Sub DefinePeople_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Loaded Then Exit Sub
        Loaded = True
        If Not Access_At("F37", 0) Then
            MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        FillCombo(CmbGroup, "SELECT Id ,nam AS Nam FROM Define_Group_P ORDER BY nam")
        FillCombo(CmbOstan, "SELECT Code AS Id ,NamO AS Nam FROM Define_Ostan ORDER BY NamO")
        FillCombo(CmbCity, "SELECT Code AS Id ,NamCI AS Nam FROM Define_City WHERE 1 = 0")
        FillCombo(CmbPart, "SELECT Code AS Id ,NamP AS Nam FROM Define_Part WHERE 1 = 0")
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
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "FillCombo")
        End Try
    End Sub

    Private Sub Fill()
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,Nam ,IdGroup ,Tell1 ,Tell2 ,Fax ,PostalCode ,MelliCode ,EconomicCode ,MCode ,refrence ,IdOstan ,IdCity ,IdPart ,Address ,Buyer ,Seller ,Other ,Activ FROM Define_People ORDER BY Nam", DataSource)
                Da.Fill(Dt)
            End Using
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "Fill")
        End Try
    End Sub

    ''' <summary>Copies the current row of DGV into the boxes.</summary>
    Private Sub ShowRow()
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim Rw As DataRowView = CType(DGV.CurrentRow.DataBoundItem, DataRowView)
        If Rw Is Nothing Then Exit Sub
        TxtNam.Text = If(IsDBNull(Rw("Nam")), "", Rw("Nam").ToString)
        If IsDBNull(Rw("IdGroup")) Then CmbGroup.SelectedIndex = -1 Else CmbGroup.SelectedValue = Rw("IdGroup")
        TxtTell1.Text = If(IsDBNull(Rw("Tell1")), "", Rw("Tell1").ToString)
        TxtTell2.Text = If(IsDBNull(Rw("Tell2")), "", Rw("Tell2").ToString)
        TxtFax.Text = If(IsDBNull(Rw("Fax")), "", Rw("Fax").ToString)
        TxtPostalCode.Text = If(IsDBNull(Rw("PostalCode")), "", Rw("PostalCode").ToString)
        TxtMelliCode.Text = If(IsDBNull(Rw("MelliCode")), "", Rw("MelliCode").ToString)
        TxtEconomicCode.Text = If(IsDBNull(Rw("EconomicCode")), "", Rw("EconomicCode").ToString)
        TxtMCode.Text = If(IsDBNull(Rw("MCode")), "", Rw("MCode").ToString)
        TxtRefrence.Text = If(IsDBNull(Rw("refrence")), "", Rw("refrence").ToString)
        If IsDBNull(Rw("IdOstan")) Then CmbOstan.SelectedIndex = -1 Else CmbOstan.SelectedValue = Rw("IdOstan")
        If IsDBNull(Rw("IdCity")) Then CmbCity.SelectedIndex = -1 Else CmbCity.SelectedValue = Rw("IdCity")
        If IsDBNull(Rw("IdPart")) Then CmbPart.SelectedIndex = -1 Else CmbPart.SelectedValue = Rw("IdPart")
        TxtAddress.Text = If(IsDBNull(Rw("Address")), "", Rw("Address").ToString)
        ChkBuyer.Checked = Not IsDBNull(Rw("Buyer")) AndAlso CBool(Rw("Buyer"))
        ChkSeller.Checked = Not IsDBNull(Rw("Seller")) AndAlso CBool(Rw("Seller"))
        ChkOther.Checked = Not IsDBNull(Rw("Other")) AndAlso CBool(Rw("Other"))
        ChkActiv.Checked = Not IsDBNull(Rw("Activ")) AndAlso CBool(Rw("Activ"))
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        If State = -1 Then ShowRow()
    End Sub

    Private Function Save() As Boolean
        Try
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام طرف حساب را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Return False
            End If
            If CmbGroup.SelectedIndex < 0 Then
                MessageBox.Show("گروه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbGroup.Focus()
                Return False
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand(If(State = 0, "INSERT INTO Define_People (Nam ,IdGroup ,Tell1 ,Tell2 ,Fax ,PostalCode ,MelliCode ,EconomicCode ,MCode ,refrence ,IdOstan ,IdCity ,IdPart ,Address ,Buyer ,Seller ,Other ,Activ ,GValue ,GValueMon ,AllMoney ,State ,Rate ,ChkIdGroup ,D_Dat) VALUES (@Nam ,@IdGroup ,@Tell1 ,@Tell2 ,@Fax ,@PostalCode ,@MelliCode ,@EconomicCode ,@MCode ,@refrence ,@IdOstan ,@IdCity ,@IdPart ,@Address ,@Buyer ,@Seller ,@Other ,@Activ ,0 ,0 ,0 ,N'بی حساب' ,0 ,1 ,@D_Dat)", "UPDATE Define_People SET Nam = @Nam ,IdGroup = @IdGroup ,Tell1 = @Tell1 ,Tell2 = @Tell2 ,Fax = @Fax ,PostalCode = @PostalCode ,MelliCode = @MelliCode ,EconomicCode = @EconomicCode ,MCode = @MCode ,refrence = @refrence ,IdOstan = @IdOstan ,IdCity = @IdCity ,IdPart = @IdPart ,Address = @Address ,Buyer = @Buyer ,Seller = @Seller ,Other = @Other ,Activ = @Activ WHERE Id = @Id"), ConectionBank)
                Cmd.Parameters.AddWithValue("@Nam", TxtNam.Text.Trim)
                Cmd.Parameters.AddWithValue("@IdGroup", If(CmbGroup.SelectedValue Is Nothing, CObj(DBNull.Value), CmbGroup.SelectedValue))
                Cmd.Parameters.AddWithValue("@Tell1", TxtTell1.Text.Trim)
                Cmd.Parameters.AddWithValue("@Tell2", TxtTell2.Text.Trim)
                Cmd.Parameters.AddWithValue("@Fax", TxtFax.Text.Trim)
                Cmd.Parameters.AddWithValue("@PostalCode", TxtPostalCode.Text.Trim)
                Cmd.Parameters.AddWithValue("@MelliCode", TxtMelliCode.Text.Trim)
                Cmd.Parameters.AddWithValue("@EconomicCode", TxtEconomicCode.Text.Trim)
                Cmd.Parameters.AddWithValue("@MCode", TxtMCode.Text.Trim)
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                Cmd.Parameters.AddWithValue("@IdOstan", If(CmbOstan.SelectedValue Is Nothing, CObj(0), CmbOstan.SelectedValue))
                Cmd.Parameters.AddWithValue("@IdCity", If(CmbCity.SelectedValue Is Nothing, CObj(0), CmbCity.SelectedValue))
                Cmd.Parameters.AddWithValue("@IdPart", If(CmbPart.SelectedValue Is Nothing, CObj(0), CmbPart.SelectedValue))
                Cmd.Parameters.AddWithValue("@Address", TxtAddress.Text.Trim)
                Cmd.Parameters.AddWithValue("@Buyer", ChkBuyer.Checked)
                Cmd.Parameters.AddWithValue("@Seller", ChkSeller.Checked)
                Cmd.Parameters.AddWithValue("@Other", ChkOther.Checked)
                Cmd.Parameters.AddWithValue("@Activ", ChkActiv.Checked)
                Cmd.Parameters.AddWithValue("@D_Dat", GetDate(0).ToString)
                Cmd.Parameters.AddWithValue("@Id", EditId)
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "Save")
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
        CmbGroup.Enabled = Flag
        TxtTell1.Enabled = Flag
        TxtTell2.Enabled = Flag
        TxtFax.Enabled = Flag
        TxtPostalCode.Enabled = Flag
        TxtMelliCode.Enabled = Flag
        TxtEconomicCode.Enabled = Flag
        TxtMCode.Enabled = Flag
        TxtRefrence.Enabled = Flag
        CmbOstan.Enabled = Flag
        CmbCity.Enabled = Flag
        CmbPart.Enabled = Flag
        TxtAddress.Enabled = Flag
        ChkBuyer.Enabled = Flag
        ChkSeller.Enabled = Flag
        ChkOther.Enabled = Flag
        ChkActiv.Enabled = Flag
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
        If Not Access_At("F37", 1) Then
            MessageBox.Show("حق دسترسی برای تعریف جدید ندارید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        State = 0
        EditId = 0
        TxtNam.Text = ""
        CmbGroup.SelectedIndex = -1
        TxtTell1.Text = ""
        TxtTell2.Text = ""
        TxtFax.Text = ""
        TxtPostalCode.Text = ""
        TxtMelliCode.Text = ""
        TxtEconomicCode.Text = ""
        TxtMCode.Text = ""
        TxtRefrence.Text = ""
        CmbOstan.SelectedIndex = -1
        CmbCity.SelectedIndex = -1
        CmbPart.SelectedIndex = -1
        TxtAddress.Text = ""
        ChkBuyer.Checked = True
        ChkSeller.Checked = False
        ChkOther.Checked = False
        ChkActiv.Checked = True
        EnableFields(True)
        FocusFirst()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If Not Access_At("F37", 3) Then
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

    Private Sub DefinePeople_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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

    ''' <summary>The cities of the chosen province (Define_City), then its regions (Define_Part), as FrmTransferPath fills them.</summary>
    Private Sub CmbOstan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOstan.SelectedIndexChanged
        FillRegion(CmbCity, "SELECT Code AS Id ,NamCI AS Nam FROM Define_City WHERE IdOstan = @IdOstan ORDER BY NamCI")
    End Sub

    Private Sub CmbCity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCity.SelectedIndexChanged
        FillRegion(CmbPart, "SELECT Code AS Id ,NamP AS Nam FROM Define_Part WHERE IdOstan = @IdOstan AND IdCity = @IdCity ORDER BY NamP")
    End Sub

    Private Sub FillRegion(Cmb As ComboBox, Sql As String)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdOstan", If(CmbOstan.SelectedValue Is Nothing OrElse TypeOf CmbOstan.SelectedValue Is DataRowView, CObj(0), CmbOstan.SelectedValue))
                Da.SelectCommand.Parameters.AddWithValue("@IdCity", If(CmbCity.SelectedValue Is Nothing OrElse TypeOf CmbCity.SelectedValue Is DataRowView, CObj(0), CmbCity.SelectedValue))
                Da.Fill(Dt)
            End Using
            Cmb.DataSource = Dt
            Cmb.SelectedIndex = -1
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "FillRegion")
        End Try
    End Sub
End Class
