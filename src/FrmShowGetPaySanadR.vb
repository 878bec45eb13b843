' Shows the payment documents recorded against one sell invoice, whose id is read from
' TxtIdFactor, in a grid. It then totals their discount and cash and works out the discount as a
' percentage of the invoice's net amount. On load GetSanad fills the grid first, then calculate
' reads it. BtnOk copies the percentage into DarsadGetpay for the caller, and Escape on the form
' or grid closes it.
Imports System.Data.SqlClient

Public Class FrmShowGetPaySanadR

    ''' <summary>
    ''' Reset to zero on load and set only by BtnOk, so closing any other way leaves it at zero.
    ''' </summary>
    Public DarsadGetpay As Double

#Region "Events"
    Private Sub FrmShowGetPaySanadR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DarsadGetpay = 0
        GetSanad()
        calculate()
    End Sub
#End Region

#Region "Functions"
    Private Sub GetSanad()
        Try
            ' Close does not leave this method, so return right after it.
            If String.IsNullOrEmpty(TxtIdFactor.Text) Then Me.Close() : Return
            Dim dt As New DataTable
            If PublicFunction.ConectionBank.State <> ConnectionState.Open Then PublicFunction.ConectionBank.Open()
            ' For each document, Discount and Cash come from Get_Pay_Sanad when FactorId is set,
            ' otherwise from PayLimitFrosh's Discount and pay. mon is the invoice's net amount,
            ' the sum of mon minus DarsadMon over its items. DarsadDisc is the discount as a
            ' percentage of mon, e.g. 50 on 1000 gives 5.
            Using cmg As New SqlCommand("SELECT IdSanad ,FactorId ,Idfactor ,IdPeople ,D_date ,Nam ,Discount=case when FactorId is null then Discount2 else Discount1 end ,Cash=case when FactorId is null then Pay else Cash end ,DarsadDisc=case when FactorId is null then round(((Discount2) / ((mon))) * 100, 2) else round(((Discount1) / ((mon))) * 100, 2) end ,mon FROM ( SELECT Get_Pay_Sanad.Id AS IdSanad ,Get_Pay_Sanad.FactorId ,PayLimitFrosh.IdFactor ,Get_Pay_Sanad.Idname AS IdPeople ,Get_Pay_Sanad.D_date ,Define_People.Nam ,cast(Get_Pay_Sanad.Discount AS FLOAT) AS Discount1 ,cast(Get_Pay_Sanad.Cash AS FLOAT) AS Cash ,cast(PayLimitFrosh.pay AS FLOAT) AS Pay ,cast(PayLimitFrosh.Discount AS FLOAT) AS Discount2 ,mon=(select sum(mon-DarsadMon) as monKhales from ( select ListFactorSell.IdFactor ,mon ,isnull(DarsadMon,0) DarsadMon from KalaFactorSell inner join ListFactorSell on ListFactorSell.IdFactor=KalaFactorSell.idfactor where ListFactorSell.IdFactor=PayLimitFrosh.IdFactor) as p) FROM  PayLimitFrosh INNER JOIN Get_Pay_Sanad on  PayLimitFrosh.IdSanad=Get_Pay_Sanad.Id INNER JOIN Define_People ON Define_People.id = Get_Pay_Sanad.Idname WHERE PayLimitFrosh.IdFactor = " & CLng(Me.TxtIdFactor.Text) & " ) AS d ORDER BY D_date DESC", PublicFunction.ConectionBank)
                dt.Load(cmg.ExecuteReader)
            End Using
            ' The connection is shared through PublicFunction, so it is closed again once the rows
            ' are loaded.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            Me.DGV.AutoGenerateColumns = False
            Me.DGV.DataSource = dt
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmShowGetPaySanadR", NameOf(GetSanad))
            Me.Close()
        End Try
    End Sub
    Private Sub calculate()
        Dim allDis = 0.0
        Dim allcash = 0.0
        Dim allmon = 0.0
        Dim cnt = 0.0
        ' Every row belongs to the same invoice and carries the same mon, so averaging mon over
        ' the rows recovers that single net amount while discount and cash are summed.
        For i As Integer = 0 To DGV.RowCount - 1
            allDis += CDbl(DGV.Item("Cln_Discount", i).Value)
            allcash += CDbl(DGV.Item("Cln_Cash", i).Value)
            allmon += CDbl(DGV.Item("Cln_mon", i).Value)
            cnt += 1
        Next
        allmon = allmon / cnt
        ' With discounts 30 and 20 and mon 1000, the percentage is 50 / 1000 * 100 = 5.
        TxtAllDiscount.Text = IIf(allDis = 0, 0, FormatNumber(allDis, 0))
        TxtAllCash.Text = IIf(allcash = 0, 0, FormatNumber(allcash, 0))
        TxtDiscountDarsad.Text = IIf(allDis = 0, 0, Math.Round((allDis / allmon) * 100, 2))
    End Sub
    Private Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
#End Region

#Region "Events"
    Private Sub FrmShowGetPaySanadR_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the header label at a fixed spot and each row's 1-based number 40 pixels left
            ' of the grid's right edge.
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The percentage text is a plain rounded number rather than FormatNumber output, so CDbl
        ' parses it directly.
        DarsadGetpay = CDbl(TxtDiscountDarsad.Text)
        Me.Close()
    End Sub
#End Region
End Class
