Imports System.Data.SqlClient
''' <summary>
''' Customers and suppliers (Define_People): name, phones, address, codes, group, region, kind and account code.
''' A new row gets the defaults FrmAlmasSync gives one (no opening balance, state بی حساب, today's date).
''' </summary>
Public Class DefinePeople
    Inherits DefineSingleTable

    ''' <summary>
    ''' The SELECT loads only the columns ShowFields reads plus Id, so the balance, state and date
    ''' columns that the INSERT fills with fixed values are never shown or edited here.
    ''' </summary>
    Public Sub New()
        MyBase.New("F37", "SELECT Id ,Nam ,IdGroup ,Tell1 ,Tell2 ,Fax ,PostalCode ,MelliCode ,EconomicCode ,MCode ,refrence ,IdOstan ,IdCity ,IdPart ,Address ,Buyer ,Seller ,Other ,Activ FROM Define_People ORDER BY Nam", "DefinePeople")
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The base calls this on load, before the grid is filled. The group and province lists get all
    ''' their rows. The city and region queries use WHERE 1 = 0, so those lists start with the
    ''' Id/Nam columns but no rows, and they fill only when a province or city is chosen.
    ''' </summary>
    Protected Overrides Sub FillCombos()
        FillCombo(CmbGroup, "SELECT Id ,nam AS Nam FROM Define_Group_P ORDER BY nam")
        FillCombo(CmbOstan, "SELECT Code AS Id ,NamO AS Nam FROM Define_Ostan ORDER BY NamO")
        FillCombo(CmbCity, "SELECT Code AS Id ,NamCI AS Nam FROM Define_City WHERE 1 = 0")
        FillCombo(CmbPart, "SELECT Code AS Id ,NamP AS Nam FROM Define_Part WHERE 1 = 0")
    End Sub

    ''' <summary>
    ''' Province, city and region are set in that order because each choice refills the next list
    ''' through its SelectedIndexChanged handler and clears that list's selection, so setting the
    ''' city before the province would be undone. A DBNull id clears a list, and a DBNull flag reads
    ''' as unchecked.
    ''' </summary>
    Protected Overrides Sub ShowFields(Rw As DataRowView)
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

    ''' <summary>
    ''' Returning False keeps the form in entry mode, while True lets the base reload the grid and
    ''' go back to browsing. State 0 runs the INSERT, and any other state runs the UPDATE of row
    ''' EditId.
    ''' </summary>
    Protected Overrides Function Save() As Boolean
        Try
            If TxtNam.Text.Trim = "" Then
                MessageBox.Show("نام طرف حساب را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtNam.Focus()
                Return False
            End If
            ' A group is required here, but the province, city and region lists may be left
            ' unchosen.
            If CmbGroup.SelectedIndex < 0 Then
                MessageBox.Show("گروه را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CmbGroup.Focus()
                Return False
            End If
            ' The shared connection is opened only if needed and is left open after the command.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Both statements share one parameter list: only the UPDATE reads @Id and only the
            ' INSERT reads @D_Dat. The UPDATE never touches GValue, GValueMon, AllMoney, State,
            ' Rate, ChkIdGroup or D_Dat, so editing keeps the balance and state the row already
            ' has.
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
                ' A blank account code is stored as NULL, while the other blank text boxes are
                ' stored as empty strings.
                Cmd.Parameters.AddWithValue("@refrence", If(TxtRefrence.Text.Trim = "", CObj(DBNull.Value), TxtRefrence.Text.Trim))
                ' An unchosen province, city or region is stored as 0, not NULL.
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
            ' The error goes to GetError and False is returned, so the form stays in entry mode
            ' for another try.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "Save")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prepares the boxes for a new row: every text box and list is emptied, and a new party starts
    ''' checked as an active buyer, unchecked as seller and other.
    ''' </summary>
    Protected Overrides Sub ClearFields()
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
    End Sub

    ''' <summary>
    ''' The base calls this with True while a row is entered or edited and with False while
    ''' browsing, and it enables the grid and the New/Edit buttons the other way round.
    ''' </summary>
    Protected Overrides Sub EnableOwnFields(Flag As Boolean)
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
    End Sub

    Protected Overrides Sub FocusFirst()
        TxtNam.Focus()
    End Sub

    ''' <summary>The cities of the chosen province (Define_City), then its regions (Define_Part), as FrmTransferPath fills them.</summary>
    Private Sub CmbOstan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOstan.SelectedIndexChanged
        ' Choosing a province rebuilds the city list. Binding that list then fires CmbCity's own
        ' handler, which rebuilds the region list for no chosen city.
        FillRegion(CmbCity, "SELECT Code AS Id ,NamCI AS Nam FROM Define_City WHERE IdOstan = @IdOstan ORDER BY NamCI")
    End Sub

    ''' <summary>
    ''' The region query filters on both the province and the city id.
    ''' </summary>
    Private Sub CmbCity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCity.SelectedIndexChanged
        FillRegion(CmbPart, "SELECT Code AS Id ,NamP AS Nam FROM Define_Part WHERE IdOstan = @IdOstan AND IdCity = @IdCity ORDER BY NamP")
    End Sub

    ''' <summary>
    ''' Reads Sql with the current province and city ids as parameters, and each query uses only the
    ''' ones it names. The columns are aliased Id and Nam so that the DisplayMember and ValueMember
    ''' set by FillCombo still apply to the new table.
    ''' </summary>
    Private Sub FillRegion(Cmb As ComboBox, Sql As String)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                ' A SelectedValue that is Nothing, or a whole DataRowView (a list bound before its
                ' ValueMember is set), is sent as 0 instead.
                Da.SelectCommand.Parameters.AddWithValue("@IdOstan", If(CmbOstan.SelectedValue Is Nothing OrElse TypeOf CmbOstan.SelectedValue Is DataRowView, CObj(0), CmbOstan.SelectedValue))
                Da.SelectCommand.Parameters.AddWithValue("@IdCity", If(CmbCity.SelectedValue Is Nothing OrElse TypeOf CmbCity.SelectedValue Is DataRowView, CObj(0), CmbCity.SelectedValue))
                Da.Fill(Dt)
            End Using
            Cmb.DataSource = Dt
            ' No entry is left selected, so the user must pick one; for the city list this also
            ' refills the regions again.
            Cmb.SelectedIndex = -1
        Catch ex As Exception
            ' On a failed read the list keeps its previous rows.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefinePeople", "FillRegion")
        End Try
    End Sub
End Class
