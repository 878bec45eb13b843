' Shows an order's line items in a grid and marks each item whose SKU prefix is found among the
' Ids of the Define_Kala table. On load, the Id list is read into DtKala first, and then the grid
' is filled, with a lookup flag set for each row. The grid's totals are then summed into a text
' box. Row painting draws row numbers and colors each SKU cell by that flag.
Imports System.Data.SqlClient
Imports CYVOVO.BOL.StoreObjectProperties

Public Class FrmStoreShowOrder

    Public Order As IEnumerable(Of OrderLineItemsProperties)
    Dim DtKala As New DataTable
    ''' <summary>
    ''' When True, price and total are shown multiplied by 10, so a price of 1500 displays as 15000.
    ''' </summary>
    Public PriceUnit As Boolean = False

#Region "Event"
    Private Sub FrmStoreShowOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must run before SetDataGrid, since the per-row lookup filters DtKala. An empty table
        ' gives every row flag 0.
        GetDefineIdKala()
        SetDataGrid()
    End Sub

#End Region

#Region "Method"

    Private Sub SetDataGrid()
        Try
            For Each item In Order
                If item.sku Is Nothing Then item.sku = ""
                ' The SKU is cut at its first "/", so "123/A" shows as "123". The last column
                ' holds the lookup flag, 1 or 0.
                DGV.Rows.Add(item.id, If(item.sku.Contains("/"), item.sku.Remove(item.sku.IndexOf("/")), item.sku), item.name, item.quantity, CDbl(item.price) * If(PriceUnit = True, 10, 1), CDbl(item.total) * If(PriceUnit = True, 10, 1), GetKalaLordabex(item.sku))
            Next

            GetSumOrderMon()

        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreShowOrder", "SetDataGrid")
        End Try
    End Sub

    Private Sub GetSumOrderMon()
        Dim Sum As Decimal = 0
        For Each row As DataGridViewRow In Me.DGV.Rows
            Sum += CDec(row.Cells("ClnSum").Value)
        Next
        ' With this pattern, a zero sum displays as an empty string.
        Me.TxtMonOrder.Text = Format(Sum, "###,###")
    End Sub

    Private Function GetKalaLordabex(ByVal Sku As String) As Integer
        Try
            If Sku = "" Then Return 0
            If Sku.Contains("/") Then Sku = Sku.Remove(Sku.IndexOf("/"))
            ' Builds a filter such as "Id=123". A SKU the filter cannot parse throws, and the
            ' Catch returns 0.
            DtKala.DefaultView.RowFilter = "Id=" & Sku
            If DtKala.DefaultView.Count > 0 Then
                Return 1
            Else
                Return 0
            End If

        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub GetDefineIdKala()
        Try
            DtKala.Clear()
            Using Da As New SqlDataAdapter("Select Id From Define_Kala", PublicFunction.DataSource)
                Da.Fill(DtKala)
            End Using
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmStoreShowOrder", "GetDefineIdKala")
        End Try
    End Sub

    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        'SET ROW NO
        Using BRUSH As New SolidBrush(Me.DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("ردیف", Me.DGV.DefaultCellStyle.Font, BRUSH, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), Me.DGV.DefaultCellStyle.Font, BRUSH, (e.RowBounds.Location.X + DGV.Size.Width - 40), (e.RowBounds.Location.Y + 0))
        End Using

        'SET SYSTEM CODE BACKGROUND
        If DGV.Rows(e.RowIndex).Cells("ClnSyncStat").Value = 1 Then
            ' A flag of 1 (found) gives green, and anything else gives gray.
            DGV.Rows(e.RowIndex).Cells("ClnSku").Style.BackColor = Color.LightGreen
        Else
            DGV.Rows(e.RowIndex).Cells("ClnSku").Style.BackColor = Color.Gray
        End If

    End Sub
#End Region

End Class
