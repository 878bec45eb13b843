Imports System.Data.SqlClient

''' <summary>
''' Turns an order that came from outside (the web shop, or a visitor's mobile invoice) into an
''' invoice. LState holds the kind code (3 sell, 4 back-sell, 6 damage; CmbFac shows the same
''' three). With StoreFactor the shop order left in ListStoreCustomerArray/ListStoreOrderArray
''' fills the form, with IdMobile the Mobile_ListFactorSell invoice. Saving sets StoreConfitm,
''' and links the mobile invoice to the new one (Confirm = 1, IdSell).
''' </summary>
Public Class Mobile_FrmFactor

    ''' <summary>
    ''' The caller sets this before the form is shown. When it is True, Load fills the form from the
    ''' shop arrays and IdMobile is not read.
    ''' </summary>
    Public StoreFactor As Boolean = False
    ''' <summary>
    ''' This becomes True once a save has produced an invoice number in LEdit, so the caller can
    ''' read it after the form closes.
    ''' </summary>
    Public StoreConfitm As Boolean = False
    ''' <summary>The price basis the rows came with ("S": the shop's sale price).</summary>
    Public Kfe As String = ""
    ''' <summary>
    ''' The Mobile_ListFactorSell invoice to load and later confirm; a value of 0 or less means
    ''' there is none.
    ''' </summary>
    Public IdMobile As Long = 0

    ''' <summary>
    ''' This array is indexed by CmbFac.SelectedIndex, so the combo's items must stay in this order:
    ''' index 0 gives 3, 1 gives 4 and 2 gives 6.
    ''' </summary>
    Private Shared ReadOnly MobileKinds() As Integer = {3, 4, 6}

    Protected Overrides ReadOnly Property Kind() As Integer
        Get
            ' Val makes an empty or non-numeric LState give kind 0.
            Return CInt(Val(LState.Text))
        End Get
    End Property

    Private Sub Mobile_FrmFactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If StoreFactor Then
                If ListStoreCustomerArray.Length > 0 Then
                    TxtIdPeople.Text = CStr(ListStoreCustomerArray(0).Id)
                    TxtPeople.Text = CStr(ListStoreCustomerArray(0).Name)
                    TxtDisc.Text = ListStoreCustomerArray(0).note
                End If
                Dim Discount As Decimal = 0
                For Each O As StoreOrder In ListStoreOrderArray
                    ' A missing DK counts as False. Rows with DK take their quantity from
                    ' JozCount, the others from KolCount.
                    Dim RowDK As Boolean = CBool(If(O.DK Is Nothing OrElse O.DK Is DBNull.Value, False, O.DK))
                    AddRow(O.IdKala, O.NamKala, RowDK, If(RowDK, O.JozCount, O.KolCount), O.price)
                    ' Line discounts are summed into the single invoice discount box, so discounts
                    ' of 2,000 and 3,000 give 5000.
                    Discount += O.Discount
                Next
                TxtDiscount.Text = CStr(Discount)
            ElseIf IdMobile > 0 Then
                LoadMobile()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "Mobile_FrmFactor_Load")
        End Try
    End Sub

    Private Sub LoadMobile()
        Dim Head As New DataTable, Rows As New DataTable
        ' The LEFT JOIN keeps the header when the person is missing, leaving the name empty. The
        ' lines' INNER JOIN drops any line whose kala is no longer in Define_Kala.
        Using Da As New SqlDataAdapter("SELECT L.IdName ,Define_People.Nam ,L.Disc FROM Mobile_ListFactorSell AS L LEFT JOIN Define_People ON Define_People.ID = L.IdName WHERE L.IdFactor = @Id", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@Id", IdMobile)
            Da.Fill(Head)
        End Using
        Using Da As New SqlDataAdapter("SELECT R.IdKala ,Define_Kala.Nam ,Define_Kala.DK ,R.KolCount ,R.JozCount ,R.Fe FROM Mobile_KalaFactorSell AS R INNER JOIN Define_Kala ON Define_Kala.Id = R.IdKala WHERE R.IdFactor = @Id", DataSource)
            Da.SelectCommand.Parameters.AddWithValue("@Id", IdMobile)
            Da.Fill(Rows)
        End Using
        ' Only the first header row fills the customer boxes, and with no header the lines still
        ' load.
        If Head.Rows.Count > 0 Then
            TxtIdPeople.Text = CStr(Head.Rows(0)("IdName"))
            TxtPeople.Text = CStr(If(Head.Rows(0)("Nam") Is DBNull.Value, "", Head.Rows(0)("Nam")))
            TxtDisc.Text = CStr(If(Head.Rows(0)("Disc") Is DBNull.Value, "", Head.Rows(0)("Disc")))
        End If
        For Each R As DataRow In Rows.Rows
            Dim RowDK As Boolean = CBool(If(R("DK") Is DBNull.Value, False, R("DK")))
            AddRow(R("IdKala"), R("Nam"), RowDK, CDbl(If(RowDK, R("JozCount"), R("KolCount"))), CDbl(R("Fe")))
        Next
    End Sub

    Private Sub CmbFac_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFac.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on a user's choice and not when code sets the index, so
        ' LState changes only when the user picks a kind.
        If CmbFac.SelectedIndex >= 0 Then LState.Text = CStr(MobileKinds(CmbFac.SelectedIndex))
    End Sub

    ' Runs after FrmFactor's own Save handler.
    Private Sub BtnSave_Click_Confirm(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        ' A value above 0 in LEdit is taken as the saved invoice's number; without one, neither
        ' the flag nor the mobile link changes.
        If Val(LEdit.Text) <= 0 Then Exit Sub
        StoreConfitm = True
        If IdMobile <= 0 Then Exit Sub
        Try
            ' The connection is closed afterwards, even if it was already open on entry.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("UPDATE Mobile_ListFactorSell SET [Confirm] = 1 ,IdSell = @IdSell WHERE IdFactor = @Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdSell", CLng(LEdit.Text))
                Cmd.Parameters.AddWithValue("@Id", IdMobile)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnSave_Click")
        End Try
    End Sub

End Class
