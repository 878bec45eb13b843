Imports System.Data.SqlClient

''' <summary>
''' Changes the goods prices of one price level (Define_KalaCostLevel.CostKala) at once, optionally
''' only for one main goods group: up or down by a percent or by an amount, rounded to the chosen
''' unit. DefineLevelCostKala reloads its levels afterwards.
''' </summary>
Public Class FrmEditLevelCost

    ''' <summary>
    ''' Fills the level and group pickers from the database and picks the first rounding unit, so
    ''' that each input BtnSave reads has a value before the first save.
    ''' </summary>
    Private Sub FrmEditLevelCost_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DtLevel As New DataTable
            Using Da As New SqlDataAdapter("SELECT Id ,[Name] FROM Define_CostLevel ORDER BY [Name]", DataSource)
                Da.Fill(DtLevel)
            End Using
            CmbLevel.DisplayMember = "Name"
            CmbLevel.ValueMember = "Id"
            CmbLevel.DataSource = DtLevel
            Dim DtGroup As New DataTable
            ' Both sides of the UNION ALL cast Id to BIGINT so the column types agree. The leading
            ' row has Id 0, which the save query reads as "no group filter", and
            ' CLng(CmbGroup.SelectedValue) then yields 0 for it.
            Using Da As New SqlDataAdapter("SELECT Id=CAST(0 AS BIGINT) ,NamOne=N'همه گروه ها' UNION ALL SELECT CAST(Id AS BIGINT) ,NamOne FROM Define_OneGroup", DataSource)
                Da.Fill(DtGroup)
            End Using
            CmbGroup.DisplayMember = "NamOne"
            CmbGroup.ValueMember = "Id"
            CmbGroup.DataSource = DtGroup
            ' BtnSave reads CmbRound.Text through CDec, so its items must be numbers; a unit of 0
            ' turns rounding off in CalcNewCost.
            CmbRound.SelectedIndex = 0
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "FrmEditLevelCost_Load")
        End Try
    End Sub

    ''' <summary>
    ''' The new price: the old one raised or lowered by Value percent or by Value, then rounded to the
    ''' nearest multiple of RoundTo (halves away from zero), and never below zero. For example 12,340
    ''' up 10 percent rounded to 100 gives 13,600.
    ''' </summary>
    Public Shared Function CalcNewCost(ByVal Cost As Decimal, ByVal Value As Decimal, ByVal IsPercent As Boolean, ByVal Increase As Boolean, ByVal RoundTo As Decimal) As Decimal
        ' Value is a percent of Cost or a plain amount. For example, an amount decrease of 500
        ' from 300 gives -200, and the Math.Max below turns that into 0.
        Dim Change As Decimal = If(IsPercent, Cost * Value / 100D, Value)
        Dim NewCost As Decimal = If(Increase, Cost + Change, Cost - Change)
        ' Divides by the unit, rounds to a whole number and multiplies back. For example, 13,550
        ' to 100 gives 135.5, which rounds to 136 and so to 13,600; a RoundTo of zero or less
        ' leaves the price unrounded.
        If RoundTo > 0 Then NewCost = Math.Round(NewCost / RoundTo, MidpointRounding.AwayFromZero) * RoundTo
        Return Math.Max(NewCost, 0D)
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If CmbLevel.SelectedValue Is Nothing Then
            MessageBox.Show("سطح قیمت را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The change must be numeric and above zero. A percent decrease may not exceed 100, since
        ' more than that would take every price past zero.
        If Not IsNumeric(TxtValue.Text) OrElse CDec(TxtValue.Text) <= 0 OrElse (RdoPercent.Checked And RdoDecrease.Checked And CDec(TxtValue.Text) > 100) Then
            MessageBox.Show("مقدار تغییر معتبر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtValue.Focus()
            Exit Sub
        End If
        If MessageBox.Show("قیمت کالاهای سطح " & CmbLevel.Text & " تغییر کند؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            Dim Dt As New DataTable
            ' Reads only the chosen level's prices. The join to Define_Kala allows filtering on
            ' the item's main group (IdCodeOne), and @IdGroup = 0 drops that filter. A missing
            ' price is read as 0, so an amount increase sets it to the amount.
            Using Da As New SqlDataAdapter("SELECT Define_KalaCostLevel.Id ,CostKala=ISNULL(Define_KalaCostLevel.CostKala,0) FROM Define_KalaCostLevel INNER JOIN Define_Kala ON Define_Kala.Id=Define_KalaCostLevel.IdKala WHERE Define_KalaCostLevel.IdLevel=@IdLevel AND (@IdGroup=0 OR Define_Kala.IdCodeOne=@IdGroup)", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdLevel", CLng(CmbLevel.SelectedValue))
                Da.SelectCommand.Parameters.AddWithValue("@IdGroup", CLng(CmbGroup.SelectedValue))
                Da.Fill(Dt)
            End Using
            ' All updates run in one transaction on ConectionBank. If anything throws before
            ' Commit, disposing the uncommitted transaction rolls it back, so either all prices of
            ' the level change or none do.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Tr As SqlTransaction = ConectionBank.BeginTransaction
                For Each R As DataRow In Dt.Rows
                    Using Cmd As New SqlCommand("UPDATE Define_KalaCostLevel SET CostKala=@CostKala ,PriceUpdateDate=@PriceUpdateDate WHERE Id=@Id", ConectionBank, Tr)
                        ' Each row's new price is worked out from its own old price with the same
                        ' form settings. PriceUpdateDate gets today's GetDate(0) on every changed
                        ' row.
                        Cmd.Parameters.AddWithValue("@CostKala", CalcNewCost(CDec(R("CostKala")), CDec(TxtValue.Text), RdoPercent.Checked, RdoIncrease.Checked, CDec(CmbRound.Text)))
                        Cmd.Parameters.AddWithValue("@PriceUpdateDate", GetDate(0))
                        Cmd.Parameters.AddWithValue("@Id", R("Id"))
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
                Tr.Commit()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تغییر قیمت سطوح", "ویرایش", CmbLevel.Text & " " & If(RdoIncrease.Checked, "افزایش ", "کاهش ") & TxtValue.Text & If(RdoPercent.Checked, " درصد", " ریال"), "")
            ' The count shown is the number of rows the select returned, which is the number of
            ' rows updated.
            MessageBox.Show("قیمت " & Dt.Rows.Count & " کالا تغییر کرد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            ' Closes the shared connection so the next user of ConectionBank opens it again.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
