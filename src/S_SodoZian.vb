' Builds a profit-and-loss summary for one item over an optional date range. The date check boxes
' decide which bounds are used, and BtnShow runs five scalar SQL functions on the shared
' connection with the same item id and bounds. Each result goes into its own text box. TxtC is
' then derived from three of those results, and only after that are the numbers regrouped with
' thousands separators.
Imports System.Data.SqlClient

Public Class S_SodoZian

    ''' <summary>
    ''' Turning the master box on resets both dates to GetDate(0) and checks both bound boxes, which
    ''' also runs their own handlers. Turning it off unchecks both, so neither date reaches the
    ''' query.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked = True Then
            FarsiDate1.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Enabled = True
            ChkAzDate.Checked = True
            ChkTaDate.Enabled = True
            ChkTaDate.Checked = True
            FarsiDate1.Focus()
        Else
            FarsiDate1.Enabled = False
            FarsiDate2.Enabled = False
            ChkAzDate.Enabled = False
            ChkAzDate.Checked = False
            ChkTaDate.Enabled = False
            ChkTaDate.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Re-checking a bound always resets its date to GetDate(0), so a date picked earlier is lost.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked = True Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate1.Enabled = True
            FarsiDate1.Focus()
        Else
            ' A disabled date box still holds a date, but that date is not sent to the query.
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
        End If
    End Sub
    Private Sub ChkTaDate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked = True Then
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.Focus()
        Else
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
        End If
    End Sub

    ''' <summary>
    ''' A parameter collection belongs to one command, so this runs once per command and gives all
    ''' five functions the same three values.
    ''' </summary>
    Private Sub AddSodoZianParameters(ByVal CommandBank As SqlCommand)
        CommandBank.Parameters.AddWithValue("@IdKala", TxtIdkala.Text)
        ' An unchecked bound, or a null ThisText, is sent as an empty string, not DBNull. For
        ' example, with only ChkAzDate checked, @AzDate holds the from date and @TaDate is "".
        CommandBank.Parameters.AddWithValue("@AzDate", If(ChkAzDate.Checked, If(FarsiDate1.ThisText, ""), ""))
        CommandBank.Parameters.AddWithValue("@TaDate", If(ChkTaDate.Checked, If(FarsiDate2.ThisText, ""), ""))
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' The connection is shared and opened only when needed; it is left open afterwards.
        If ConectionBank.State <> ConnectionState.Open Then
            ConectionBank.Open()
        End If
        ' ISNULL turns a NULL function result into 0, so the CDbl calls below always get a number.
        Using CommandBank As SqlCommand = New SqlCommand("SELECT ISNULL([dbo].[EndCostSellKalaFifo] ( @IdKala ,@AzDate ,@TaDate),0) ", ConectionBank)
            AddSodoZianParameters(CommandBank)
            TxtEndCostSellKala.Text = CommandBank.ExecuteScalar()
        End Using
        Using CommandBank As SqlCommand = New SqlCommand("SELECT ISNULL([dbo].[KalaCostForSell] ( @IdKala ,@AzDate ,@TaDate),0) ", ConectionBank)
            AddSodoZianParameters(CommandBank)
            TxtKalaCostForSell.Text = CommandBank.ExecuteScalar()
        End Using
        Using CommandBank As SqlCommand = New SqlCommand("SELECT ISNULL([dbo].[NetSales] ( @IdKala ,@AzDate ,@TaDate),0) ", ConectionBank)
            AddSodoZianParameters(CommandBank)
            TxtNetSales.Text = CommandBank.ExecuteScalar()
        End Using
        Using CommandBank As SqlCommand = New SqlCommand("SELECT ISNULL([dbo].[Netbuy] ( @IdKala ,@AzDate ,@TaDate),0) ", ConectionBank)
            AddSodoZianParameters(CommandBank)
            TxtNetBuy.Text = CommandBank.ExecuteScalar()
        End Using
        Using CommandBank As SqlCommand = New SqlCommand("SELECT ISNULL([dbo].[NetPrimary] ( @IdKala ,@AzDate ,@TaDate),0) ", ConectionBank)
            AddSodoZianParameters(CommandBank)
            TxtNetPrimary.Text = CommandBank.ExecuteScalar()
        End Using

        ' TxtC is ending cost plus net sales minus cost for sale, for example 500 + 2000 - 1200 =
        ' 1300. It must run before the formatting below, while the boxes still hold the raw query
        ' results.
        TxtC.Text = CDbl(TxtEndCostSellKala.Text) + CDbl(TxtNetSales.Text) - CDbl(TxtKalaCostForSell.Text)

        ' Only texts longer than three characters are regrouped. Commas are stripped, Val parses
        ' the number, and the pattern groups it with no decimals: "1234567" becomes "1,234,567"
        ' and "1234.6" becomes "1,235".
        If TxtNetSales.Text.Length > 3 Then
            Dim F3 As String = Format(TxtNetSales.Text.Replace(",", ""), "")
            TxtNetSales.Text = Format(Val(F3), "###,###,###")
        End If
        If TxtEndCostSellKala.Text.Length > 3 Then
            Dim F311 As String = Format(TxtEndCostSellKala.Text.Replace(",", ""), "")
            TxtEndCostSellKala.Text = Format(Val(F311), "###,###,###")
        End If
        If TxtKalaCostForSell.Text.Length > 3 Then
            Dim F33 As String = Format(TxtKalaCostForSell.Text.Replace(",", ""), "")
            TxtKalaCostForSell.Text = Format(Val(F33), "###,###,###")
        End If
        If TxtC.Text.Length > 3 Then
            Dim F331 As String = Format(TxtC.Text.Replace(",", ""), "")
            TxtC.Text = Format(Val(F331), "###,###,###")
        End If

        If TxtNetBuy.Text.Length > 3 Then
            Dim F332 As String = Format(TxtNetBuy.Text.Replace(",", ""), "")
            TxtNetBuy.Text = Format(Val(F332), "###,###,###")
        End If
        If TxtNetPrimary.Text.Length > 3 Then
            Dim F333 As String = Format(TxtNetPrimary.Text.Replace(",", ""), "")
            TxtNetPrimary.Text = Format(Val(F333), "###,###,###")
        End If

    End Sub

    Private Sub TxtIdkala_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtIdkala.KeyPress

    End Sub

    Private Sub S_SodoZian_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
