Imports System.Data.SqlClient
''' <summary>
''' History of one goods item (سابقه کالا): every invoice line of the kind chosen in CmbFac for the item
''' whose id the caller puts in Lidkala, with the customer, date, counts and price.
''' </summary>
Public Class FileAllCustomer
    Dim Ds As New DataSet
    Dim dv As New DataView

    ''' <summary>
    ''' LState is a mark the caller sets (6 from FrmNewTranslateProduction); Lidkala holds the goods id and
    ''' CmbFac the invoice kind, both set before ShowDialog.
    ''' </summary>
    Private Sub FileAllCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If CmbFac.SelectedIndex < 0 Then CmbFac.SelectedIndex = 0
        FillList()
    End Sub

    Private Sub FillList()
        Try
            If Not IsNumeric(Lidkala.Text) Then Exit Sub
            ' The invoice kinds of CmbFac, in its item order: sale, buy, sale return, buy return.
            Dim Tables() As String = {"FactorSell", "FactorBuy", "FactorBackSell", "FactorBackBuy"}
            Dim T As String = Tables(Math.Max(CmbFac.SelectedIndex, 0))
            Ds.Clear()
            Using Da As New SqlDataAdapter("SELECT L.IdFactor ,L.D_date ,isnull(P.Nam,'') AS Nam ,K.KolCount ,K.JozCount ,K.Fe ,K.Mon FROM Kala" & T & " K INNER JOIN List" & T & " L ON L.IdFactor = K.IdFactor LEFT JOIN Define_People P ON P.ID = L.IdName WHERE K.IdKala = @IdKala AND L.Activ = 1 ORDER BY L.D_date DESC ,L.IdFactor DESC", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdKala", CLng(Lidkala.Text))
                Da.Fill(Ds, "List")
            End Using
            DGV.AutoGenerateColumns = False
            dv = Ds.Tables("List").DefaultView
            DGV.DataSource = dv
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FileAllCustomer", "FillList")
        End Try
    End Sub

    Private Sub SetFilter()
        Try
            dv.RowFilter = PickerLike(TxtSearch.Text, "Nam", "Convert(IdFactor, 'System.String')")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbFac_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFac.SelectedIndexChanged
        If Me.Visible Then FillList()
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        SetFilter()
    End Sub

    Private Sub FileAllCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
