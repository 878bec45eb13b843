Imports System.Data.SqlClient
''' <summary>
''' Unit cost of goods by the costing method set in SettingProgram.SodType, read from the
''' database's cost functions with the arguments the reports pass them (FrmDarsadSarmaye,
''' FrmSodPart, FrmUpdateFe):
''' 0 weighted average dbo.GetCostCharge(id, co, str, dat1, dat2, discount, charge);
''' 1 FIFO and 3 FIFO with weighted average dbo.GetCostChargefifo2 (FIFO.GetCostChargefifo3 when
''' FiFo3 is set) (id, co, str, dat1, dat2, discount, idfactor, charge, first, idanbar);
''' 2 by batch dbo.GetCostChargeEXP(id, co, str, dat1, dat2, discount, idfactor, batch, charge, idanbar).
''' Str is "KOL" or "JOZ", the unit Co is counted in. Dat1/Dat2 bound the period ("" for none).
''' </summary>
Partial Public Module PublicFunction
    ''' <summary>
    ''' Runs a cost query on ConectionBank, so that a caller's enlisted transaction sees it, and
    ''' leaves the connection as it found it. A missing or NULL result is 0.
    ''' </summary>
    Private Function CostScalar(ByVal Sql As String, ByVal ParamArray NameValues() As Object) As Double
        Dim WasOpen As Boolean = (ConectionBank.State = ConnectionState.Open)
        If Not WasOpen Then ConectionBank.Open()
        Try
            Using cmd As New SqlCommand(Sql, ConectionBank)
                For i As Integer = 0 To NameValues.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(NameValues(i)), If(NameValues(i + 1), DBNull.Value))
                Next
                Dim o As Object = cmd.ExecuteScalar()
                If o Is Nothing OrElse o Is DBNull.Value Then Return 0
                Return CDbl(o)
            End Using
        Finally
            If Not WasOpen AndAlso ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
    End Function

    ''' <summary>The costing method: SettingProgram.SodType, 0 when it is not set.</summary>
    Private Function GetSodType() As Integer
        Dim o As Object = Scalar("SELECT TOP 1 SodType FROM SettingProgram")
        Return If(o Is Nothing OrElse o Is DBNull.Value, 0, CInt(o))
    End Function

    ''' <summary>"True"/"1" and True are 1, anything else 0 (the flags come as text or Boolean).</summary>
    Private Function BitOf(ByVal Value As Object) As Integer
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return 0
        If TypeOf Value Is Boolean Then Return If(CBool(Value), 1, 0)
        Dim s As String = CStr(Value).Trim
        If s.ToUpper = "TRUE" Then Return 1
        Return If(Val(s) <> 0, 1, 0)
    End Function

    Private Function TextOf(ByVal Value As Object) As String
        If Value Is Nothing OrElse Value Is DBNull.Value Then Return ""
        Return CStr(Value)
    End Function

    ''' <summary>The unit cost of Co units (Str) of goods IdKala by the program's costing method.</summary>
    Private Function CostByMethod(ByVal IdKala As Long, ByVal Co As Double, ByVal Str As String, ByVal Dat1 As Object, ByVal Dat2 As Object, ByVal Discount As Object, ByVal Charge As Object, ByVal Batch As Object, ByVal IdFactor As Object, ByVal First As Object, ByVal IdAnbar As Object, ByVal Caller As String) As Double
        Try
            Dim Args() As Object = {"@IdKala", IdKala, "@Co", Co, "@Str", If(Str, ""), "@Dat1", TextOf(Dat1), "@Dat2", TextOf(Dat2),
                                    "@Discount", BitOf(Discount), "@Charge", BitOf(Charge), "@Batch", TextOf(Batch),
                                    "@IdFactor", CLng(Val(TextOf(IdFactor))), "@First", BitOf(First), "@IdAnbar", CLng(Val(TextOf(IdAnbar)))}
            Select Case GetSodType()
                Case 2
                    Return CostScalar("SELECT dbo.GetCostChargeEXP(@IdKala, @Co, @Str, @Dat1, @Dat2, @Discount, @IdFactor, @Batch, @Charge, @IdAnbar)", Args)
                Case 1, 3
                    Return CostScalar("SELECT " & If(FiFo3, "FIFO.GetCostChargefifo3", "dbo.GetCostChargefifo2") & "(@IdKala, @Co, @Str, @Dat1, @Dat2, @Discount, @IdFactor, @Charge, @First, @IdAnbar)", Args)
                Case Else
                    Return CostScalar("SELECT dbo.GetCostCharge(@IdKala, @Co, @Str, @Dat1, @Dat2, @Discount, @Charge)", Args)
            End Select
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", Caller)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Unit cost of goods taken from stock on a date (transfers, production, price lists): Discount
    ''' and Charge say whether purchase discounts and charges count in the cost; IdFactor and First
    ''' are passed to the FIFO and batch methods (0 for goods not yet sold). FSell is kept for the callers.
    ''' </summary>
    Public Function GetCostKalaWithDiscount(ByVal IdKala As Long, ByVal Co As Double, ByVal Str As String, ByVal Dat1 As Object, ByVal Dat2 As Object, ByVal Discount As Object, ByVal Charge As Object, ByVal Batch As Object, ByVal IdFactor As Object, ByVal First As Object, ByVal FSell As Double, Optional ByVal IdAnbar As Object = 0) As Double
        Return CostByMethod(IdKala, Co, Str, Dat1, Dat2, Discount, Charge, Batch, IdFactor, First, IdAnbar, "GetCostKalaWithDiscount")
    End Function

    ''' <summary>Unit cost of goods sold on sale factor IdFactor (the cost of sales and the profit of a sale).</summary>
    Public Function GetCostKalaWithDiscountForSodkala(ByVal IdKala As Long, ByVal Co As Double, ByVal Str As String, ByVal Dat1 As Object, ByVal Dat2 As Object, ByVal Discount As Object, ByVal Charge As Object, ByVal Batch As Object, ByVal IdFactor As Object, ByVal First As Object, ByVal FSell As Double, Optional ByVal IdAnbar As Object = 0) As Double
        Return CostByMethod(IdKala, Co, Str, Dat1, Dat2, Discount, Charge, Batch, IdFactor, First, IdAnbar, "GetCostKalaWithDiscountForSodkala")
    End Function

    ''' <summary>Unit cost of goods written off on damage factor IdFactor.</summary>
    Public Function GetCostKalaDamage(ByVal IdKala As Long, ByVal Co As Double, ByVal Str As String, ByVal Dat1 As Object, ByVal Dat2 As Object, ByVal Discount As Object, ByVal Charge As Object, ByVal Batch As Object, ByVal IdFactor As Object, ByVal First As Object, ByVal FSell As Double, Optional ByVal IdAnbar As Object = 0) As Double
        Return CostByMethod(IdKala, Co, Str, Dat1, Dat2, Discount, Charge, Batch, IdFactor, First, IdAnbar, "GetCostKalaDamage")
    End Function

    ''' <summary>
    ''' Unit cost of goods returned to the seller (purchase return IdFactor): the cost of the
    ''' goods in stock on the return's date. The caller uses the line's own price when this is 0.
    ''' </summary>
    Public Function GetCostBackKala(ByVal IdKala As Long, ByVal Co As Double, ByVal Str As String, ByVal Dat1 As Object, ByVal Dat2 As Object, ByVal Discount As Object, ByVal Charge As Object, ByVal Batch As Object, ByVal IdFactor As Object, ByVal First As Object, ByVal FSell As Double, Optional ByVal IdAnbar As Object = 0) As Double
        Return CostByMethod(IdKala, Co, Str, Dat1, Dat2, Discount, Charge, Batch, 0, First, IdAnbar, "GetCostBackKala")
    End Function

    ''' <summary>
    ''' Unit cost of goods a customer brought back on sale-return IdFactor: the cost they were sold
    ''' at, from the stock card (dbo.GetCardexFe with 'SellBack', as Sp_UpdateFeEffective and
    ''' GetSanadInfo do for KalaFactorBackSell).
    ''' </summary>
    Public Function GetCostKalaWithDiscountForBackSellkala(ByVal IdKala As Long, ByVal Co As Double, ByVal Str As String, ByVal Dat1 As Object, ByVal Dat2 As Object, ByVal Discount As Object, ByVal Charge As Object, ByVal Batch As Object, ByVal IdFactor As Object, ByVal First As Object, ByVal FSell As Double, Optional ByVal IdAnbar As Object = 0) As Double
        Try
            Return CostScalar("SELECT dbo.[GetCardexFe](@IdKala, @Idfactor, @Type, @Str, @Idanbar, 1)",
                              "@IdKala", IdKala, "@Idfactor", CLng(Val(TextOf(IdFactor))), "@Type", "SellBack", "@Str", If(Str, ""), "@Idanbar", CLng(Val(TextOf(IdAnbar))))
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PublicFunction", "GetCostKalaWithDiscountForBackSellkala")
            Return 0
        End Try
    End Function
End Module
