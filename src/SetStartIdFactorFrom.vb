' Lets the user choose the number the next sell, back-sell, buy and back-buy invoice will start
' from, by reseeding the identity of four SQL Server tables. On load every box holds 1, and key
' filters keep typing to digits, backspace and tab. On save, valid normalizes and lowers each
' value by one. BtnSave_Click then reads the database name out of the shared ConectionBank
' connection string and runs one batch of reseeds. The form closes whether the save worked or
' failed.
Imports System.Data.SqlClient
Public Class SetStartIdFactorFrom

    ''' <summary>
    ''' Marks every key that is not a digit as handled, so it never reaches the box, then lets
    ''' backspace and tab through again. The other three boxes use the same filter. Char.IsNumber
    ''' also accepts digits of other scripts, which valid converts later.
    ''' </summary>
    Private Sub TxtSell_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSell.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False

    End Sub

    Private Sub TxtBuy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBuy.TextChanged

    End Sub

    Private Sub TxtBuy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBuy.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False
    End Sub

    Private Sub TxtBackSell_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBackSell.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False
    End Sub

    Private Sub TxtBackBuy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBackBuy.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = vbBack Then e.Handled = False
        If e.KeyChar = vbTab Then e.Handled = False
    End Sub

    ''' <summary>
    ''' Called from Load, so an untouched box is saved as a reseed of 0 once valid lowers it.
    ''' </summary>
    Private Sub PrimaryValue()
        TxtSell.Text = "1"
        TxtBackSell.Text = "1"
        TxtBuy.Text = "1"
        TxtBackBuy.Text = "1"
    End Sub
    Private Sub valid()
        ' Digits typed on a Persian layout pass the key filter; they are turned into Latin digits.
        For Each Txt As TextBox In {TxtSell, TxtBackSell, TxtBuy, TxtBackBuy}
            Txt.Text = FormSetstartId.ToAsciiDigits(Txt.Text)
        Next
        ' An empty box is treated as 1 before the subtraction below.
        If TxtSell.Text = "" Then TxtSell.Text = "1"
        If TxtBackSell.Text = "" Then TxtBackSell.Text = "1"
        If TxtBuy.Text = "" Then TxtBuy.Text = "1"
        If TxtBackBuy.Text = "" Then TxtBackBuy.Text = "1"

        ' Each value of 1 or more is lowered by one, so "1" is saved as 0 and "5" as 4. A field
        ' left empty gets here as 1 and is saved as 0 too.
        If CDbl(TxtSell.Text) >= 1 Then
            TxtSell.Text = CDbl(TxtSell.Text) - 1
        End If

        If CDbl(TxtBackSell.Text) >= 1 Then
            TxtBackSell.Text = CDbl(TxtBackSell.Text) - 1
        End If

        If CDbl(TxtBuy.Text) >= 1 Then
            TxtBuy.Text = CDbl(TxtBuy.Text) - 1
        End If

        If CDbl(TxtBackBuy.Text) >= 1 Then
            TxtBackBuy.Text = CDbl(TxtBackBuy.Text) - 1
        End If

    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            valid()
            Dim Selectdatabasname As String = ""

            ' Takes the second semicolon-separated segment and drops its first 16 characters, so a
            ' segment like "Initial Catalog=Shop" yields "Shop". This depends on the database name
            ' being the second entry of the connection string.
            Dim Source As String = ConectionBank.ConnectionString.ToString
            Dim ConnectionStrings() As String = Source.Split(";")
            Selectdatabasname = ConnectionStrings(1)
            Selectdatabasname = Selectdatabasname.Substring(16)
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Sets DB_Info.StateReseed to 1 in the same batch as the four reseeds. Each parameter
            ' is the value already lowered by valid. On a table that holds or held rows, SQL
            ' Server gives the next row the reseed value plus one, so typing 5 makes the next
            ' invoice 5.
            Using CmdDeleteDetailFactor As New SqlCommand("update DB_Info set StateReseed=1;DBCC CHECKIDENT('[" & Selectdatabasname & "].[dbo].[ListFactorSell]', RESEED,@Sell );DBCC CHECKIDENT('[" & Selectdatabasname & "].[dbo].[ListFactorBackSell]', RESEED,@BackSell );DBCC CHECKIDENT('[" & Selectdatabasname & "].[dbo].[ListFactorBuy]', RESEED,@Buy );DBCC CHECKIDENT('[" & Selectdatabasname & "].[dbo].[ListFactorBackBuy]', RESEED,@BackBuy )", ConectionBank)
                CmdDeleteDetailFactor.Parameters.AddWithValue("@Sell", CDec(TxtSell.Text))
                CmdDeleteDetailFactor.Parameters.AddWithValue("@BackSell", CDec(TxtBackSell.Text))
                CmdDeleteDetailFactor.Parameters.AddWithValue("@Buy", CDec(TxtBuy.Text))
                CmdDeleteDetailFactor.Parameters.AddWithValue("@BackBuy", CDec(TxtBackBuy.Text))
                CmdDeleteDetailFactor.ExecuteNonQuery()
                CmdDeleteDetailFactor.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            ' GetError receives the message, stack trace, form name and method name. The
            ' connection is then closed, and the form still closes below.
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmSetStartIdFactorFrom", "BtnSave_Click")
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        End Try
        Me.Close()
    End Sub

    Private Sub FrmSetStartIdFactorFrom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrimaryValue()
    End Sub
End Class
