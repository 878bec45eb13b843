Imports System.Data.SqlClient
''' <summary>
''' Adds (EDIT = 0) or edits (EDIT = 1, row Idedit) one commission row of Define_Porsant for FrmDefine_SellPowerCraft:
''' the goods and its rates, which that list shows.
''' </summary>
Public Class AddEdit_SellPowerCraft
    ''' <summary>0 adds a row, 1 edits the row Idedit.</summary>
    Public EDIT As Integer
    Public Idedit As Long

    Private Sub AddEdit_SellPowerCraft_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Defaults of zero serve the add case; on edit the loaded values replace them, and a
            ' NULL column shows as an empty box, which BtnSave_Click then saves as 0.
            TxtRateSmall.Text = "0"
            TxtRateBig.Text = "0"
            TxtRateCons.Text = "0"
            TxtRateLevel_4.Text = "0"
            TxtRateLevel_5.Text = "0"
            TxtRateExtra.Text = "0"
            TxtRate_lineporsant.Text = "0"
            If EDIT = 1 Then
                ' The query is parameterised by Idedit; when no row has that id, the form keeps
                ' its zero defaults and TxtKala.Tag stays Nothing, so saving is refused until
                ' goods are picked.
                Using Da As New SqlDataAdapter("SELECT TOP 1 * FROM Define_Porsant WHERE Id = @Id", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@Id", Idedit)
                    Dim Dt As New DataTable
                    Da.Fill(Dt)
                    If Dt.Rows.Count > 0 Then
                        Dim Rw As DataRow = Dt.Rows(0)
                        ' TxtKala.Tag carries the goods id that BtnSave_Click checks for Nothing
                        ' and writes as @P0; the text box only shows the name.
                        TxtKala.Tag = Rw("IdKala")
                        ' KalaName gives "" for a NULL IdKala, and Convert.ToString also turns a
                        ' missing Define_Kala row into "".
                        TxtKala.Text = KalaName(Rw("IdKala"))
                        TxtRateSmall.Text = If(IsDBNull(Rw("RateSmall")), "", Rw("RateSmall").ToString)
                        TxtRateBig.Text = If(IsDBNull(Rw("RateBig")), "", Rw("RateBig").ToString)
                        TxtRateCons.Text = If(IsDBNull(Rw("RateCons")), "", Rw("RateCons").ToString)
                        TxtRateLevel_4.Text = If(IsDBNull(Rw("RateLevel_4")), "", Rw("RateLevel_4").ToString)
                        TxtRateLevel_5.Text = If(IsDBNull(Rw("RateLevel_5")), "", Rw("RateLevel_5").ToString)
                        TxtRateExtra.Text = If(IsDBNull(Rw("RateExtra")), "", Rw("RateExtra").ToString)
                        TxtRate_lineporsant.Text = If(IsDBNull(Rw("Rate_lineporsant")), "", Rw("Rate_lineporsant").ToString)
                        TxtDesc.Text = If(IsDBNull(Rw("Desc")), "", Rw("Desc").ToString)
                    End If
                End Using
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_SellPowerCraft", "AddEdit_SellPowerCraft_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The bound table must have the columns Nam and Id; setting SelectedIndex to -1 after binding
    ''' leaves the combo with no pick instead of its first row.
    ''' </summary>
    Private Sub FillCombo(Cmb As ComboBox, Sql As String)
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Dt)
        End Using
        Cmb.DisplayMember = "Nam"
        Cmb.ValueMember = "Id"
        Cmb.DataSource = Dt
        Cmb.SelectedIndex = -1
    End Sub

    ''' <summary>Selects the item whose Id equals Value, whatever the numeric type of either.</summary>
    Private Sub SelectValue(Cmb As ComboBox, Value As Object)
        Cmb.SelectedIndex = -1
        If IsDBNull(Value) OrElse Value Is Nothing Then Exit Sub
        For I As Integer = 0 To Cmb.Items.Count - 1
            ' Both sides are compared as text, so an Id of 5 stored as Integer matches a Value of
            ' 5L.
            If CType(Cmb.Items(I), DataRowView)("Id").ToString = Value.ToString Then Cmb.SelectedIndex = I : Exit For
        Next
    End Sub

    Private Function KalaName(Id As Object) As String
        If IsDBNull(Id) Then Return ""
        ' ConectionBank is opened here only when it is not open, and it is left open after the
        ' query.
        If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        Using Cmd As New SqlCommand("SELECT Nam FROM Define_Kala WHERE Id = @Id", ConectionBank)
            Cmd.Parameters.AddWithValue("@Id", Id)
            Return Convert.ToString(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Any key but Enter opens the goods list (Kala_List) seeded with the key; its pick comes back in IdKala
    ''' and Tmp_Namkala, as for every goods lookup.
    ''' </summary>
    Private Sub TxtKala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKala.KeyPress
        ' Enter is let through unhandled; every other key is swallowed, so the box text changes
        ' only through the lookup.
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Try
            Using F As New Kala_List
                F.TxtSearch.Text = e.KeyChar
                F.ShowDialog()
            End Using
            ' An empty Tmp_Namkala means nothing was picked, so the earlier name and Tag stay.
            If Tmp_Namkala <> "" Then
                TxtKala.Text = Tmp_Namkala
                TxtKala.Tag = IdKala
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_SellPowerCraft", "TxtKala_KeyPress")
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' On add, Tag is only set by a pick in TxtKala_KeyPress, so this stops a save with no
            ' goods.
            If TxtKala.Tag Is Nothing Then
                MessageBox.Show("کالا را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtKala.Focus()
                Exit Sub
            End If
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' This keeps one commission row per goods: it counts other rows with the same IdKala
            ' and skips the row being edited.
            Using CmdC As New SqlCommand("SELECT COUNT(Id) FROM Define_Porsant WHERE IdKala = @IdKala AND Id <> @Id", ConectionBank)
                CmdC.Parameters.AddWithValue("@IdKala", TxtKala.Tag)
                ' On add, 0 is the id left out of the count. On edit, the row's own id is left
                ' out, so saving row 57 with its goods unchanged gives a count of 0 and passes.
                CmdC.Parameters.AddWithValue("@Id", If(EDIT = 1, Idedit, 0))
                If CInt(CmdC.ExecuteScalar()) > 0 Then
                    MessageBox.Show("برای این کالا قبلا پورسانت تعریف شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End Using
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("", ConectionBank)
                Cmd.Parameters.AddWithValue("@P0", TxtKala.Tag)
                ' Text that IsNumeric rejects is saved as 0. For example, "" or "abc" give 0, and
                ' "2.5" gives 2.5.
                Cmd.Parameters.AddWithValue("@P1", If(IsNumeric(TxtRateSmall.Text), CDec(TxtRateSmall.Text), 0))
                Cmd.Parameters.AddWithValue("@P2", If(IsNumeric(TxtRateBig.Text), CDec(TxtRateBig.Text), 0))
                Cmd.Parameters.AddWithValue("@P3", If(IsNumeric(TxtRateCons.Text), CDec(TxtRateCons.Text), 0))
                Cmd.Parameters.AddWithValue("@P4", If(IsNumeric(TxtRateLevel_4.Text), CDec(TxtRateLevel_4.Text), 0))
                Cmd.Parameters.AddWithValue("@P5", If(IsNumeric(TxtRateLevel_5.Text), CDec(TxtRateLevel_5.Text), 0))
                Cmd.Parameters.AddWithValue("@P6", If(IsNumeric(TxtRateExtra.Text), CDec(TxtRateExtra.Text), 0))
                Cmd.Parameters.AddWithValue("@P7", If(IsNumeric(TxtRate_lineporsant.Text), CDec(TxtRate_lineporsant.Text), 0))
                Cmd.Parameters.AddWithValue("@P8", TxtDesc.Text.Trim)
                If EDIT = 1 Then
                    ' Each id becomes its own parameter, so none enters the SQL text.
                    Dim Ids() As String = Idedit.ToString.Split(","c)
                    Dim Names As New List(Of String)
                    For I As Integer = 0 To Ids.Length - 1
                        Names.Add("@Id" & I)
                        Cmd.Parameters.AddWithValue("@Id" & I, Ids(I).Trim)
                    Next
                    Cmd.CommandText = "UPDATE Define_Porsant SET [IdKala] = @P0 ,[RateSmall] = @P1 ,[RateBig] = @P2 ,[RateCons] = @P3 ,[RateLevel_4] = @P4 ,[RateLevel_5] = @P5 ,[RateExtra] = @P6 ,[Rate_lineporsant] = @P7 ,[Desc] = @P8 WHERE Id IN (" & String.Join(",", Names) & ")"
                Else
                    Cmd.CommandText = "INSERT INTO Define_Porsant ([IdKala] ,[RateSmall] ,[RateBig] ,[RateCons] ,[RateLevel_4] ,[RateLevel_5] ,[RateExtra] ,[Rate_lineporsant] ,[Desc]) VALUES (@P0 ,@P1 ,@P2 ,@P3 ,@P4 ,@P5 ,@P6 ,@P7 ,@P8)"
                End If
                ' The form closes only after the write succeeds; if the write throws, control goes
                ' to the Catch and the form stays open with its values.
                Cmd.ExecuteNonQuery()
            End Using
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_SellPowerCraft", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub AddEdit_SellPowerCraft_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 saves through the same path as the button; BtnSave_Click reads neither sender nor
            ' e, so passing Nothing is harmless.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
