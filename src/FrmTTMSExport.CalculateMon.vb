Partial Public Class FrmTTMSExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals the amount, discount and added-value columns of the grid on the current tab (buy,
    ''' return-buy, sell, return-sell) into TxtMonFac, TxtDiscountC and TxtMonAddedValue. An empty
    ''' cell counts as 0; totals longer than 3 characters get thousands separators.
    ''' </summary>
    Private Sub CalculateMon()
        Try
            Dim Grid As DataGridView = DGVBuy
            Dim S As String = "_B"
            If TabTTMS.SelectedIndex = 1 Then
                Grid = DGVBackBuy : S = "_BB"
            ElseIf TabTTMS.SelectedIndex = 2 Then
                Grid = DGVSel : S = "_S"
            ElseIf TabTTMS.SelectedIndex = 3 Then
                Grid = DGVBackSel : S = "_BS"
            End If
            Dim SumMon As Double = 0
            Dim SumDiscount As Double = 0
            Dim SumAddedValue As Double = 0
            For i As Integer = 0 To Grid.RowCount - 1
                SumMon += Val(Convert.ToString(Grid("ClnAmount" & S, i).Value))
                SumDiscount += Val(Convert.ToString(Grid("ClnDiscount" & S, i).Value))
                ' The added-value column of the buy grid is named ClnMonAddedValue_b.
                SumAddedValue += Val(Convert.ToString(Grid(If(S = "_B", "ClnMonAddedValue_b", "ClnMonAddedValue" & S), i).Value))
            Next
            TxtMonFac.Text = If(SumMon.ToString.Length > 3, Format(SumMon, "###,###,###"), SumMon.ToString)
            TxtDiscountC.Text = If(SumDiscount.ToString.Length > 3, Format(SumDiscount, "###,###,###"), SumDiscount.ToString)
            TxtMonAddedValue.Text = If(SumAddedValue.ToString.Length > 3, Format(SumAddedValue, "###,###,###"), SumAddedValue.ToString)
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTTMSExport", "CalculateMon")
        End Try
    End Sub

End Class
