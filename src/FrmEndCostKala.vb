Imports System.Data.SqlClient

''' <summary>
''' The cost lots (FIFO) behind the quantity of one goods item, as the caller put it in
''' FifoCostKalaArray(0) (item, quantity co in unit str "JOZ" or "KOL", date, document and type),
''' read from dbo.GetCostChargeFIFOTable as FrmProfileKala does, with the average cost of that
''' quantity: the lots are used up from the first row on.
''' </summary>
Public Class FrmEndCostKala

    Private Sub FrmEndCostKala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If FifoCostKalaArray.Length = 0 Then Exit Sub
            Dim F As FifoCostKala = FifoCostKalaArray(0)
            LCount.Text = F.co.ToString
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT NameKala=(SELECT Nam FROM Define_Kala WHERE Id=@IdKala) " &
                                           "SELECT NAM = CASE WHEN idpeople = 0 THEN N'موجودي اول دوره' ELSE ( SELECT nam FROM Define_People WHERE id = idpeople ) END ,d_date ,idfactor ,JozCount ,KolCount " &
                                           ",( (Mon - DarsadMon) / nullif(CASE WHEN @Str = N'JOZ' THEN JozCount ELSE KolCount END,0) ) AS EndCost ,T " &
                                           "FROM [dbo].[GetCostChargeFIFOTable] ( @IdKala ,@Co ,@Str ,@Dat ,'' ,1 ,@IdFactor ,1 ,@Type ,@FSell ,0) AS EndList WHERE T<>1 ORDER BY T DESC", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", F.idkala)
                Da.SelectCommand.Parameters.AddWithValue("@Co", F.co)
                Da.SelectCommand.Parameters.AddWithValue("@Str", If(F.str, "KOL"))
                Da.SelectCommand.Parameters.AddWithValue("@Dat", If(F.dat, GetDate(0)))
                Da.SelectCommand.Parameters.AddWithValue("@IdFactor", F.IdFactor)
                Da.SelectCommand.Parameters.AddWithValue("@Type", F.type)
                Da.SelectCommand.Parameters.AddWithValue("@FSell", F.FSELL)
                Dim Ds As New DataSet
                Da.Fill(Ds)
                If Ds.Tables(0).Rows.Count > 0 AndAlso Ds.Tables(0).Rows(0)("NameKala") IsNot DBNull.Value Then LNameKala.Text = CStr(Ds.Tables(0).Rows(0)("NameKala"))
                Dt = Ds.Tables(1)
            End Using
            DGV3.AutoGenerateColumns = False
            DGV3.DataSource = Dt
            Dim Lots As New List(Of KeyValuePair(Of Double, Double))
            For Each R As DataRow In Dt.Rows
                Dim Count As Double = If(F.str = "JOZ", Val(R("JozCount").ToString), Val(R("KolCount").ToString))
                Lots.Add(New KeyValuePair(Of Double, Double)(Count, Val(R("EndCost").ToString)))
            Next
            Tallmonw.Text = Format(AverageCost(Lots, F.co), "###,##0.##")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmEndCostKala", "FrmEndCostKala_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Spreads Quantity over the lots (count, cost) in their order: each lot gives the smaller of
    ''' what is left and its own count. Returns the total cost divided by the quantity used, or 0.
    ''' For example 5 over lots of 3 at 100 and 4 at 120 gives (300 + 240) / 5 = 108.
    ''' </summary>
    Public Shared Function AverageCost(ByVal Lots As IEnumerable(Of KeyValuePair(Of Double, Double)), ByVal Quantity As Double) As Double
        Dim Left As Double = Quantity, Total As Double = 0, Used As Double = 0
        For Each Lot In Lots
            If Left <= 0 Then Exit For
            If Lot.Key <= 0 Then Continue For
            Dim Take As Double = Math.Min(Left, Lot.Key)
            Total += Take * Lot.Value
            Used += Take
            Left -= Take
        Next
        Return If(Used > 0, Total / Used, 0)
    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmEndCostKala_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmEndCostKala_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.KeyPreview = True
    End Sub
End Class
