Imports System.Data.SqlClient
''' <summary>
''' The prices of one goods item in one city (Define_CostKala), for FrmStoreProducts (F6): retail, wholesale,
''' consumer, levels 4 and 5 and a note. The caller puts the city id in LId, its province and city names in
''' Tmp_OneGroup and Tmp_TwoGroup and the goods id in StrIdkala. The row is updated, or added when ChkAddNew
''' is ticked and the item has no price in that city, as FrmImportCostKala writes it.
''' </summary>
Public Class AddEdit_CostKala
    ''' <summary>1 when an existing price is edited (the only use); the row is found by goods and city either way.</summary>
    Public EDIT As Integer
    ''' <summary>The goods id.</summary>
    Public StrIdkala As String = ""

    ''' <summary>
    ''' Loads the goods name from Define_Kala and each price through a separate subquery on the row
    ''' for the goods and city. When the item has no price in that city, the subqueries return null,
    ''' so the boxes show "0" and an empty note. When the goods id matches no row, the boxes keep
    ''' their designer values.
    ''' </summary>
    Private Sub AddEdit_CostKala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TxtKala.ReadOnly = True
            TxtCity.ReadOnly = True
            TxtCity.Text = Tmp_OneGroup & " / " & Tmp_TwoGroup
            Using Da As New SqlDataAdapter("SELECT Nam ,(SELECT TOP 1 CostSmalKala FROM Define_CostKala WHERE IdKala = @IdKala AND IdCity = @IdCity) AS CostSmalKala ,(SELECT TOP 1 CostBigKala FROM Define_CostKala WHERE IdKala = @IdKala AND IdCity = @IdCity) AS CostBigKala ,(SELECT TOP 1 EndCost FROM Define_CostKala WHERE IdKala = @IdKala AND IdCity = @IdCity) AS EndCost ,(SELECT TOP 1 CostLevel_4 FROM Define_CostKala WHERE IdKala = @IdKala AND IdCity = @IdCity) AS CostLevel_4 ,(SELECT TOP 1 CostLevel_5 FROM Define_CostKala WHERE IdKala = @IdKala AND IdCity = @IdCity) AS CostLevel_5 ,(SELECT TOP 1 CostDesc FROM Define_CostKala WHERE IdKala = @IdKala AND IdCity = @IdCity) AS CostDesc FROM Define_Kala WHERE Id = @IdKala", DataSource)
                ' Val turns the id text into a number, and an empty id gives 0.
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", Val(StrIdkala))
                Da.SelectCommand.Parameters.AddWithValue("@IdCity", Val(LId.Text))
                Dim Dt As New DataTable
                Da.Fill(Dt)
                If Dt.Rows.Count > 0 Then
                    Dim Rw As DataRow = Dt.Rows(0)
                    TxtKala.Text = Rw("Nam").ToString
                    TxtCostSmalKala.Text = If(IsDBNull(Rw("CostSmalKala")), "0", Rw("CostSmalKala").ToString)
                    TxtCostBigKala.Text = If(IsDBNull(Rw("CostBigKala")), "0", Rw("CostBigKala").ToString)
                    TxtEndCost.Text = If(IsDBNull(Rw("EndCost")), "0", Rw("EndCost").ToString)
                    TxtCostLevel_4.Text = If(IsDBNull(Rw("CostLevel_4")), "0", Rw("CostLevel_4").ToString)
                    TxtCostLevel_5.Text = If(IsDBNull(Rw("CostLevel_5")), "0", Rw("CostLevel_5").ToString)
                    TxtCostDesc.Text = If(IsDBNull(Rw("CostDesc")), "", Rw("CostDesc").ToString)
                End If
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_CostKala", "AddEdit_CostKala_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Trims the text and strips thousands commas before parsing. "1,250,000" gives 1250000, while
    ''' empty or unparsable text gives 0, so a bad box saves 0 rather than failing.
    ''' </summary>
    Private Function Num(Box As TextBox) As Decimal
        Dim D As Decimal
        If Decimal.TryParse(Box.Text.Trim.Replace(",", ""), D) Then Return D
        Return 0
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' One batch updates the row for the goods and city if it exists. Otherwise it inserts
            ' a row only when @AddNew is 1. If neither happens, nothing is written and the form
            ' still closes.
            Using Cmd As New SqlCommand("IF EXISTS (SELECT 1 FROM Define_CostKala WHERE IdKala=@IdKala AND IdCity=@IdCity) " &
                                        "UPDATE Define_CostKala SET CostSmalKala=@CostSmalKala,CostBigKala=@CostBigKala,EndCost=@EndCost,CostLevel_4=@CostLevel_4,CostLevel_5=@CostLevel_5,CostDesc=@CostDesc,PriceUpdateDate=@PriceUpdateDate WHERE IdKala=@IdKala AND IdCity=@IdCity " &
                                        "ELSE IF @AddNew = 1 INSERT INTO Define_CostKala (IdKala,IdCity,CostSmalKala,CostBigKala,EndCost,CostLevel_4,CostLevel_5,CostDesc,PriceUpdateDate) VALUES (@IdKala,@IdCity,@CostSmalKala,@CostBigKala,@EndCost,@CostLevel_4,@CostLevel_5,@CostDesc,@PriceUpdateDate)", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdKala", Val(StrIdkala))
                Cmd.Parameters.AddWithValue("@IdCity", Val(LId.Text))
                Cmd.Parameters.AddWithValue("@CostSmalKala", Num(TxtCostSmalKala))
                Cmd.Parameters.AddWithValue("@CostBigKala", Num(TxtCostBigKala))
                Cmd.Parameters.AddWithValue("@EndCost", Num(TxtEndCost))
                Cmd.Parameters.AddWithValue("@CostLevel_4", Num(TxtCostLevel_4))
                Cmd.Parameters.AddWithValue("@CostLevel_5", Num(TxtCostLevel_5))
                Cmd.Parameters.AddWithValue("@CostDesc", TxtCostDesc.Text.Trim)
                ' The update date is written on both the update and the insert.
                Cmd.Parameters.AddWithValue("@PriceUpdateDate", GetDate(0))
                ' A hidden ChkAddNew counts as unticked even if its Checked is true, so only a
                ' caller that shows the box can allow inserts.
                Cmd.Parameters.AddWithValue("@AddNew", ChkAddNew.Visible And ChkAddNew.Checked)
                Cmd.ExecuteNonQuery()
            End Using
            ' The form closes only after the command succeeds. On an error it stays open with the
            ' entered values.
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "AddEdit_CostKala", "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub AddEdit_CostKala_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 runs the same save as the button, with the same checks.
            BtnSave_Click(Nothing, Nothing)
        End If
    End Sub
End Class
