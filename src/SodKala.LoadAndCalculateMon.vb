Partial Public Class SodKala
    Inherits Form

    ''' <summary>
    ''' Shows the invoice its opener put in LFactor (its number) and LState (its kind, as
    ''' ShowKalafactor reads it); opened without them the grid stays empty.
    ''' </summary>
    Private Sub SodKala_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If LFactor.Text <> "" And LState.Text <> "" Then ShowKalafactor()
    End Sub

    ''' <summary>
    ''' Adds up the factor's sale amount, cost and profit over the rows ShowKalafactor filled and
    ''' shows them in the caption of the goods box.
    ''' </summary>
    Private Sub CalculateMon()
        Try
            Dim SumSell As Double = 0
            Dim SumCost As Double = 0
            Dim SumSod As Double = 0
            Dim dt As DataTable = TryCast(DGV1.DataSource, DataTable)
            If dt IsNot Nothing Then
                For Each r As DataRow In dt.Rows
                    If dt.Columns.Contains("MonSell") AndAlso r("MonSell") IsNot DBNull.Value Then SumSell += CDbl(r("MonSell"))
                    If r("EndMon") IsNot DBNull.Value Then SumCost += CDbl(r("EndMon"))
                    If r("Sodkala") IsNot DBNull.Value Then SumSod += CDbl(r("Sodkala"))
                Next
            End If
            GroupBox1.Text = "کالاهای فاکتور" & "   جمع فروش: " & Format(SumSell, "#,##0") & "   جمع بهای تمام شده: " & Format(SumCost, "#,##0") & "   جمع سود: " & Format(SumSod, "#,##0")
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "SodKala", "CalculateMon")
        End Try
    End Sub
End Class
