Imports System.Data.SqlClient
''' <summary>
''' Fills the account combos from Define_Coding: a group row has idKol 0, a kol row Idmoein 0 and a
''' moein row IdTafsil 0. Each combo shows Nam and its SelectedValue is the level's code.
''' </summary>
Partial Public Module PublicFunction
    Private Sub FillCodingCombo(ByVal Cmb As ComboBox, ByVal Sql As String, ByVal ParamArray NameValues() As Object)
        Try
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(Sql, DataSource)
                For i As Integer = 0 To NameValues.Length - 2 Step 2
                    da.SelectCommand.Parameters.AddWithValue(CStr(NameValues(i)), If(NameValues(i + 1), DBNull.Value))
                Next
                da.Fill(dt)
            End Using
            Cmb.DataSource = dt
            Cmb.DisplayMember = "Nam"
            Cmb.ValueMember = "Id"
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "FillCodingCombo")
        End Try
    End Sub

    Private Function CodeOf(ByVal Cmb As ComboBox) As Object
        If Cmb Is Nothing OrElse Not IsNumeric(Cmb.SelectedValue) Then Return Nothing
        Return Cmb.SelectedValue
    End Function

    ''' <summary>The account groups.</summary>
    Public Sub Get_Group_s(ByVal CmbGroup As ComboBox)
        FillCodingCombo(CmbGroup, "SELECT Idgroup AS Id ,Nam FROM Define_Coding WHERE idKol = 0 ORDER BY Idgroup")
    End Sub

    ''' <summary>The kol accounts of the group chosen in CmbGroup.</summary>
    Public Sub Get_Kol_s(ByVal CmbKol As ComboBox, ByVal CmbGroup As ComboBox)
        FillCodingCombo(CmbKol, "SELECT idKol AS Id ,Nam FROM Define_Coding WHERE Idgroup = @Idgroup AND idKol <> 0 AND Idmoein = 0 ORDER BY idKol", "@Idgroup", CodeOf(CmbGroup))
    End Sub

    ''' <summary>The moein accounts of the kol chosen in CmbKol.</summary>
    Public Sub Get_moein_s(ByVal CmbMoein As ComboBox, ByVal CmbKol As ComboBox, ByVal CmbGroup As ComboBox)
        FillCodingCombo(CmbMoein, "SELECT Idmoein AS Id ,Nam FROM Define_Coding WHERE Idgroup = @Idgroup AND idKol = @idKol AND Idmoein <> 0 AND IdTafsil = 0 ORDER BY Idmoein",
                        "@Idgroup", CodeOf(CmbGroup), "@idKol", CodeOf(CmbKol))
    End Sub

    ''' <summary>The tafsil accounts of the moein chosen in CmbMoein.</summary>
    Public Sub Get_Tafsil_s(ByVal CmbTafsil As ComboBox, ByVal CmbMoein As ComboBox, ByVal CmbKol As ComboBox, ByVal CmbGroup As ComboBox)
        FillCodingCombo(CmbTafsil, "SELECT IdTafsil AS Id ,Nam FROM Define_Coding WHERE Idgroup = @Idgroup AND idKol = @idKol AND Idmoein = @Idmoein AND IdTafsil <> 0 ORDER BY IdTafsil",
                        "@Idgroup", CodeOf(CmbGroup), "@idKol", CodeOf(CmbKol), "@Idmoein", CodeOf(CmbMoein))
    End Sub

    ''' <summary>
    ''' Checks the radio button of the costing method set in SettingProgram.SodType: 0 weighted
    ''' average, 1 FIFO, 2 by batch/expiry (GetCostChargeExp), 3 FIFO with weighted average.
    ''' </summary>
    Public Sub Get_SodType(ByVal RdoMozon As RadioButton, ByVal RdoFifo As RadioButton, ByVal RdoVizheh As RadioButton, ByVal RdoFifoWMA As RadioButton)
        Try
            Dim o As Object = Scalar("SELECT TOP 1 SodType FROM SettingProgram")
            Dim t As Integer = If(o Is Nothing OrElse o Is DBNull.Value, 0, CInt(o))
            Select Case t
                Case 1 : RdoFifo.Checked = True
                Case 2 : RdoVizheh.Checked = True
                Case 3 : RdoFifoWMA.Checked = True
                Case Else : RdoMozon.Checked = True
            End Select
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "Get_SodType")
        End Try
    End Sub
End Module
