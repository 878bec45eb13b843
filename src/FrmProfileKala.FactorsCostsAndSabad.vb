Imports System.Data.SqlClient

Partial Public Class FrmProfileKala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The invoice kind chosen in CmbFac as the suffix of its tables (ListFactor... / KalaFactor...), kept in LState.
    ''' </summary>
    Private Function GetStateFactor(ByVal NameFactor As String) As String
        ' The combo caption is matched exactly against the five Persian kind names, and each one
        ' maps to the table suffix that FileAllCustomer_GetFactor pastes after KalaFactor and
        ' ListFactor. Any other caption, including an empty selection, gives an empty suffix, and
        ' an empty LState makes that method stop before it builds any query.
        Select Case NameFactor
            Case "خرید" : Return "Buy"
            Case "برگشت از خرید" : Return "BackBuy"
            Case "فروش" : Return "Sell"
            Case "برگشت از فروش" : Return "BackSell"
            Case "خدمات" : Return "Service"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' The last TxtCount invoices of the kind in LState that hold the product, newest first, in DGV2;
    ''' Tallmonw shows their average price after discount.
    ''' </summary>
    Private Sub FileAllCustomer_GetFactor()
        Try
            ' The three boxes are joined with Or, so all three are tested, and any empty one
            ' leaves DGV2 and Tallmonw as they were. Text in TxtCount or Lidkala that is not a
            ' number reaches CLng below, throws there, and ends in the Catch.
            If Lidkala.Text = "" Or LState.Text = "" Or TxtCount.Text = "" Then Exit Sub
            Dim Kind As String = LState.Text
            ' Only final invoices count: purchases with Stat 0 and sales with Stat 3, as in GetCountKala.
            Dim Where As String = ""
            If Kind = "Buy" Then Where = " AND L.Stat = 0"
            If Kind = "Sell" Then Where = " AND L.Stat = 3"
            ' Service rows hold the product in IdService and get a part count of the constant 0,
            ' so their Qty always falls back to KolCount. Their lines are also not filtered on
            ' K.Activ.
            Dim KalaField As String = If(Kind = "Service", "K.IdService", "K.IdKala")
            Dim JozField As String = If(Kind = "Service", "0", "K.JozCount")
            ' Qty is the part count when it is positive and the whole count otherwise. EndFe is
            ' the net amount divided by Qty and rounded to a whole number, and NULLIF makes a zero
            ' Qty give NULL instead of a divide error. Example: Mon 1000, DarsadMon 100, JozCount
            ' 0 and KolCount 4 give Qty 4, NetMon 900 and EndFe 225.
            Dim Sql As String = "SELECT TOP (@Count) L.D_date AS d_date ,Define_People.Nam ,L.IdFactor AS idfactor ,K.KolCount ," & JozField & " AS JozCount ,K.Fe ,K.DarsadMon ,K.DarsadDiscount AS darsaddiscount" &
                " ,EndFe = ROUND((K.Mon - ISNULL(K.DarsadMon, 0)) / NULLIF(CASE WHEN " & JozField & " > 0 THEN " & JozField & " ELSE K.KolCount END, 0), 0)" &
                " ,Qty = CASE WHEN " & JozField & " > 0 THEN " & JozField & " ELSE K.KolCount END ,NetMon = K.Mon - ISNULL(K.DarsadMon, 0)" &
                " FROM KalaFactor" & Kind & " AS K INNER JOIN ListFactor" & Kind & " AS L ON K.IdFactor = L.IdFactor LEFT JOIN Define_People ON Define_People.ID = L.IdName" &
                " WHERE " & If(Kind = "Service", "", "K.Activ = 1 AND ") & "L.Activ = 1 AND " & KalaField & " = @IdKala" & Where & " ORDER BY L.D_date DESC ,L.IdFactor DESC"
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Sql, DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@Count", CLng(TxtCount.Text))
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", CLng(Lidkala.Text))
                Da.Fill(Dt)
            End Using
            DGV2.AutoGenerateColumns = False
            DGV2.DataSource = Dt
            ' The label shows a quantity-weighted average, total net amount over total quantity,
            ' not the mean of the EndFe column. Example: Qty 2 with NetMon 200 and Qty 3 with
            ' NetMon 450 give 650 / 5 = 130. NULL cells are skipped, and when either sum is not
            ' positive the label shows 0.
            Dim SumQty As Double = 0
            Dim SumMon As Double = 0
            For Each Row As DataRow In Dt.Rows
                If Row("Qty") IsNot DBNull.Value Then SumQty += CDbl(Row("Qty"))
                If Row("NetMon") IsNot DBNull.Value Then SumMon += CDbl(Row("NetMon"))
            Next
            Tallmonw.Text = If(SumQty > 0 And SumMon > 0, Format(SumMon / SumQty, "###,###"), "0")
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmProfileKala", "FileAllCustomer_GetFactor")
        End Try
    End Sub

    ''' <summary>
    ''' The product's prices per province and city (Define_CostKala) in DGV.
    ''' </summary>
    Private Sub GetKalaCostRelation()
        Try
            If Lidkala.Text = "" Then Exit Sub
            Dim Dt As New DataTable
            ' The INNER JOIN drops prices whose IdCity matches no city code. The LEFT JOIN keeps
            ' cities that have no province; these show an empty NamO and, because SQL Server sorts
            ' NULL first, come at the top.
            Using Da As New SqlDataAdapter("SELECT Define_Ostan.NamO ,Define_City.NamCi ,Define_CostKala.CostSmalKala ,Define_CostKala.CostBigKala ,Define_CostKala.EndCost ,Define_CostKala.CostLevel_4 ,Define_CostKala.CostLevel_5 FROM Define_CostKala INNER JOIN Define_City ON Define_City.Code = Define_CostKala.IdCity LEFT JOIN Define_Ostan ON Define_Ostan.Code = Define_City.IdOstan WHERE Define_CostKala.IdKala = @IdKala ORDER BY Define_Ostan.NamO ,Define_City.NamCi", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", CLng(Lidkala.Text))
                Da.Fill(Dt)
            End Using
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmProfileKala", "GetKalaCostRelation")
        End Try
    End Sub

    ''' <summary>
    ''' The names of the baskets (Define_Sabad) the product belongs to, in TxtSabadName.
    ''' </summary>
    Private Sub GetKalaSabad(ByVal IdKala As Int64)
        Try
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter("SELECT Define_Sabad.SabadName FROM DefineSabadKalaR INNER JOIN Define_Sabad ON Define_Sabad.IdSabad = DefineSabadKalaR.IdSabad WHERE DefineSabadKalaR.IdKala = @IdKala ORDER BY Define_Sabad.SabadName", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", IdKala)
                Da.Fill(Dt)
            End Using
            ' The names are joined with a comma separator. A product that is in no basket empties
            ' the box, and the box's old text is replaced in either case.
            TxtSabadName.Text = String.Join(" ، ", (From Row As DataRow In Dt.Rows Select CStr(Row("SabadName"))).ToArray)
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmProfileKala", "GetKalaSabad")
        End Try
    End Sub

End Class
