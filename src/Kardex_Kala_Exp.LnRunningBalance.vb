Partial Public Class Kardex_Kala_Exp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the running balance of the stock card. The query returns, per batch (and expiry, column Shamsi, when
    ''' ExpState is 1), its detail rows (idd 0) in date order followed by its subtotal row (idd 1),
    ''' whose KolMandeh and JozMandeh are already the batch's totals. Each detail row gets the
    ''' balance after it: the previous row's plus its input less its output. The counts are
    ''' rounded as the subtotals are (2 places for the KOL counts, 3 for the balances).
    ''' </summary>
    Private Sub Ln(ByVal dt As DataTable)
        Dim Kol As Double = 0
        Dim Joz As Double = 0
        Dim Key As String = Nothing
        For Each r As DataRow In dt.Rows
            Dim RowKey As String = CStr(If(r("Batch") Is DBNull.Value, "", r("Batch")))
            If PublicFunction.ExpState = 1 AndAlso dt.Columns.Contains("Shamsi") Then RowKey &= "|" & CStr(If(r("Shamsi") Is DBNull.Value, "", r("Shamsi")))
            If CInt(r("idd")) = 1 Then
                ' The subtotal closes its batch; the next detail row starts a new balance.
                Key = Nothing
                Continue For
            End If
            If Key Is Nothing OrElse Key <> RowKey Then
                Key = RowKey
                Kol = 0
                Joz = 0
            End If
            For Each c As String In {"inkol", "outkol"}
                r(c) = Math.Round(If(r(c) Is DBNull.Value, 0, CDbl(r(c))), 2)
            Next
            For Each c As String In {"injoz", "outjoz"}
                If r(c) Is DBNull.Value Then r(c) = 0
            Next
            If r("DarsadMon") Is DBNull.Value Then r("DarsadMon") = 0
            Kol = Math.Round(Kol + CDbl(r("inkol")) - CDbl(r("outkol")), 3)
            Joz = Math.Round(Joz + CDbl(r("injoz")) - CDbl(r("outjoz")), 3)
            r("KolMandeh") = Kol
            r("JozMandeh") = Joz
        Next
    End Sub
End Class
