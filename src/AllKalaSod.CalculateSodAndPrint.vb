Imports System.Data.SqlClient

Partial Public Class AllKalaSod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "محاسبه سود": lists the sale lines the filters select, then their cost and profit.
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click
        Try
            Dim Dt As New DataTable
            Using Cn As New SqlConnection(DataSource), Cmd As SqlCommand = SellLinesCommand(), Da As New SqlDataAdapter(Cmd)
                Cmd.Connection = Cn
                Da.Fill(Dt)
            End Using
            CalculateSod(Dt)
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AllKalaSod", "BtnShow_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The goods lines of the sale invoices (ListFactorSell Stat 3, invoice and line Activ 1, as
    ''' the other sale reports read them) that the filters select: the dates when ChkTime is
    ''' ticked, and each box that holds a pick (invoice number, user, city, exit document, goods,
    ''' party, visitor, receiver, batch). Mon is also the line's sale amount (MonSell) for
    ''' SodKala.SodOfLine.
    ''' </summary>
    Private Function SellLinesCommand() As SqlCommand
        Dim Cmd As New SqlCommand
        Dim Where As String = " WHERE ListFactorSell.Activ = 1 AND ListFactorSell.Stat = 3 AND KalaFactorSell.Activ = 1"
        Dim Filter = Sub(Condition As String, Name As String, Value As Object)
                         Where &= " AND " & Condition
                         Cmd.Parameters.AddWithValue(Name, Value)
                     End Sub
        If ChkTime.Checked And ChkAzDate.Checked Then Filter("ListFactorSell.D_date >= @AzDate", "@AzDate", FarsiDate1.ThisText)
        If ChkTime.Checked And ChkTaDate.Checked Then Filter("ListFactorSell.D_date <= @TaDate", "@TaDate", FarsiDate2.ThisText)
        If Val(TxtIdFac.Text) > 0 Then Filter("ListFactorSell.IdFactor = @IdFactor", "@IdFactor", CLng(Val(TxtIdFac.Text)))
        If TxtIdUser.Text <> "" Then Filter("ListFactorSell.IdUser = @IdUser", "@IdUser", CLng(Val(TxtIdUser.Text)))
        If TxtIdCity.Text <> "" Then Filter("Define_People.IdCity = @IdCity", "@IdCity", CLng(Val(TxtIdCity.Text)))
        If Val(TxtExitFactor.Text) > 0 Then Filter("ListFactorSell.IdFactor IN (SELECT IdFactor FROM ListExitFactor WHERE IdList = @IdExit)", "@IdExit", CLng(Val(TxtExitFactor.Text)))
        If TxtIdName.Text <> "" Then Filter("ListFactorSell.IdName = @IdName", "@IdName", CLng(Val(TxtIdName.Text)))
        If TxtIdVisitor.Text <> "" Then Filter("ListFactorSell.IdVisitor = @IdVisitor", "@IdVisitor", CLng(Val(TxtIdVisitor.Text)))
        If TxtIdReciver.Text <> "" Then Filter("ListFactorSell.IdFactor IN (SELECT ListExitFactor.IdFactor FROM ListExitFactor INNER JOIN ExitFactor ON ExitFactor.Id = ListExitFactor.IdList WHERE ExitFactor.IdRecive = @IdReciver)", "@IdReciver", CLng(Val(TxtIdReciver.Text)))
        If TxtIdBatch.Text <> "" Then Filter("KalaFactorSell.Batch = @Batch", "@Batch", TxtIdBatch.Text)
        ' The goods picker leaves its picks as "12,40": one parameter each.
        If TxtIdKala.Text <> "" Then Where &= " AND KalaFactorSell.IdKala IN (" & InParams(Cmd, "@IdKala", TxtIdKala.Text.Split(","c).Select(Function(Id) CLng(Val(Id)))) & ")"
        ' The price SodKala's invoice query gives a line: raw in the batch and expiry modes, else net of
        ' the line discount (a 100 percent line keeps its Fe); the warehouse only with EndFeWithAnbar.
        Dim Count As String = "CASE WHEN Define_Kala.DK = 1 THEN KalaFactorSell.JozCount ELSE KalaFactorSell.KolCount END"
        Dim Fe As String = If(ExpState = 1 Or PartNumber = 1, "KalaFactorSell.Fe",
            "CASE WHEN KalaFactorSell.DarsadDiscount = 100 THEN KalaFactorSell.Fe ELSE ROUND((KalaFactorSell.Fe * " & Count & " - KalaFactorSell.DarsadMon) / CASE WHEN " & Count & " = 0 THEN 1 ELSE " & Count & " END, 2) END")
        Cmd.CommandText = "SELECT ListFactorSell.IdFactor ,ListFactorSell.D_date ,KalaFactorSell.IdKala ,Define_Kala.Nam AS KalaName ,KalaFactorSell.KolCount ,KalaFactorSell.JozCount" &
            " ," & Fe & " AS Fe ,KalaFactorSell.DarsadDiscount ,KalaFactorSell.DarsadMon ,Define_Anbar.Nam AS AnbarName ,KalaFactorSell.Mon ,KalaFactorSell.Mon AS MonSell" &
            If(ExpState = 1 Or PartNumber = 1, " ,KalaFactorSell.Batch", "") & If(ExpState = 1, " ,KalaFactorSell.ShamsiExp ,KalaFactorSell.MiladiExp", "") &
            If(EndFeWithAnbar, " ,KalaFactorSell.IdAnbar", "") & " ,Define_Vahed.Nam AS Vahed FROM ListFactorSell INNER JOIN KalaFactorSell ON ListFactorSell.IdFactor = KalaFactorSell.IdFactor" &
            " INNER JOIN Define_Kala ON KalaFactorSell.IdKala = Define_Kala.Id INNER JOIN Define_Anbar ON KalaFactorSell.IdAnbar = Define_Anbar.ID" &
            " LEFT JOIN Define_Vahed ON Define_Kala.IdVahed = Define_Vahed.Id LEFT JOIN Define_People ON ListFactorSell.IdName = Define_People.ID" &
            Where & " ORDER BY ListFactorSell.D_date ,ListFactorSell.IdFactor ,KalaFactorSell.Id"
        Return Cmd
    End Function

    ''' <summary>
    ''' Gives each sale line of Dt its cost and profit by SodKala's rules (SodKala.SodOfLine, at the
    ''' line's own invoice and date), keeps the lines whose kind is ticked (profit, loss, zero), lists
    ''' them and shows the totals: discounts, cost, profit, sale, and the profit as a percent of the
    ''' sale by the rule of a line's DarsadSodSell.
    ''' </summary>
    Private Sub CalculateSod(ByVal Dt As DataTable)
        Try
            For Each C As String In {"Sodkala", "EndMon", "DarsadSodBuy", "DarsadSodSell"}
                If Not Dt.Columns.Contains(C) Then Dt.Columns.Add(C, GetType(Double))
            Next
            For Each R As DataRow In Dt.Select()
                SodKala.SodOfLine(R, R("D_date"), R("IdFactor"))
                If Not If(R("Sodkala") > 0, ChkSod.Checked, If(R("Sodkala") < 0, ChkZyan.Checked, ChkSefr.Checked)) Then Dt.Rows.Remove(R)
            Next
            DGV1.AutoGenerateColumns = False
            DGV1.DataSource = Dt
            Dim Sum = Function(C As String) As Double
                          Dim O As Object = Dt.Compute("SUM(" & C & ")", "")
                          Return If(O Is DBNull.Value, 0, CDbl(O))
                      End Function
            Dim AllSod As Double = Sum("Sodkala"), AllSell As Double = Sum("MonSell")
            TxtMonFac.Text = Format(Sum("DarsadMon"), "#,##0")
            TxtSumEndMon.Text = Format(Sum("EndMon"), "#,##0")
            TxtAllSod.Text = Format(AllSod, "#,##0")
            Txtallmoney.Text = Format(AllSell, "#,##0")
            TxtAvgSod.Text = If(AllSod = 0, 0, If(AllSell = 0, 100, Math.Round(AllSod * 100 / AllSell, 2)))
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AllKalaSod", "CalculateSod")
        End Try
    End Sub

    ''' <summary>"سود فاکتور": SodKala on the sale invoice whose number is in TxtIdFac.</summary>
    Private Sub Btn_FactorSod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_FactorSod.Click
        If Val(TxtIdFac.Text) <= 0 Then
            MessageBox.Show("شماره فاکتور را وارد کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Using F As New SodKala
            F.LFactor.Text = CStr(CLng(Val(TxtIdFac.Text)))
            F.LState.Text = "3"
            ' The invoice's date, when its lines are listed, bounds its cost as in SodKala.
            Dim Listed() As DataRow = If(TryCast(DGV1.DataSource, DataTable)?.Select("IdFactor = " & F.LFactor.Text), {})
            If Listed.Length > 0 Then F.TxtDate.ThisText = CStr(Listed(0)("D_date"))
            F.ShowDialog()
        End Using
    End Sub

    ''' <summary>"چاپ لیست": the listed lines go to FrmPrint's KALASOD report, with the dates as Str1/State.</summary>
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        Try
            Dim Dt As DataTable = TryCast(DGV1.DataSource, DataTable)
            If Dt Is Nothing Then Exit Sub
            Using frm As New FrmPrint
                frm.DtTraz = Dt.Copy()
                frm.Str1 = If(ChkTime.Checked And ChkAzDate.Checked, FarsiDate1.ThisText, "--")
                frm.State = If(ChkTime.Checked And ChkTaDate.Checked, FarsiDate2.ThisText, "--")
                frm.CHoose = "KALASOD"
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "AllKalaSod", "BtnPrint_Click")
        End Try
    End Sub
End Class
