' Lists attribute and value pairs from the database in a grid, narrows them as the user types, and
' on selection fills AllSelectKala with "attribute - value" names and value ids before closing the
' form. Dt is the state shared by every handler: loading fills it, the search box filters its
' DefaultView, and the selection reads the grid bound to it. Enter in the grid selects, and the
' arrow keys in the search box move focus to the grid.
Imports System.Data.SqlClient


Public Class FrmStoreAttributeList
    ''' <summary>
    ''' Filled once on load and bound to DGV1, so filtering its DefaultView changes the visible rows
    ''' without querying again.
    ''' </summary>
    Dim Dt As New DataTable
    Private Sub FrmStoreAttributeList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetAttribute()
    End Sub
    Private Sub GetAttribute()
        Try
            ' Only attributes with Show = 1 are listed, and only where neither the attribute nor
            ' the value is marked deleted (a null DeleteStat counts as 0). Ordering by attribute
            ' Id, then value Id, keeps each attribute's values together.
            Dim da As New SqlDataAdapter("SELECT StoreDefineAttribute.[Name] AS AttributeName ,StoreDefineAttributev.[Name] AS ValueName ,StoreDefineAttributev.Id AS ValueId FROM StoreDefineAttribute INNER JOIN StoreDefineAttributev ON StoreDefineAttribute.Id = StoreDefineAttributev.IdAttribute WHERE Show = 1 And isnull(StoreDefineAttribute.DeleteStat,0)= 0 And isnull(StoreDefineAttributeV.DeleteStat,0)= 0 ORDER BY StoreDefineAttribute.Id ,StoreDefineAttributev.Id", DataSource)
            da.Fill(Dt)
            DGV1.DataSource = Dt
            da.Dispose()
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreAttributeList", "GetAttribute")
        End Try
    End Sub
    Private Sub TxtVriableName_TextChanged(sender As Object, e As EventArgs) Handles TxtVriableName.TextChanged
        Try

            ' Whitespace-only input clears the filter, so every row shows again.
            If String.IsNullOrEmpty(TxtVriableName.Text.Trim) Then
                Dt.DefaultView.RowFilter = ""
            Else
                ' Quotes are doubled so the RowFilter literal stays valid: O'Neil becomes O''Neil.
                ' Wildcards and opening brackets are bracketed so they match as plain characters.
                Dim SearchText As String = PickerEscape(TxtVriableName.Text)
                ' A row stays if either column contains the text anywhere; typing "red" keeps a
                ' row whose value name is "Dark red".
                Dt.DefaultView.RowFilter = "AttributeName Like '%" & SearchText & "%' or ValueName Like '%" & SearchText & "%'"
            End If

        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreAttributeList", "TxtVriableName_TextChanged")
        End Try
    End Sub
    Private Sub BtnSelect_Click(sender As Object, e As EventArgs) Handles BtnSelect.Click

        Try
            If DGV1.RowCount = 0 Then Exit Sub
            ' The array is emptied first so earlier picks don't carry over, then it grows by one
            ' for each ticked row.
            Array.Resize(AllSelectKala, 0)
            For Each R As DataGridViewRow In DGV1.Rows
                ' A checkbox cell whose Value is Nothing counts as unticked.
                If ((If((R.Cells("ClnSelect").Value) Is Nothing, False, CBool(R.Cells("ClnSelect").Value)))) = True Then
                    Array.Resize(AllSelectKala, AllSelectKala.Length + 1)
                    AllSelectKala(AllSelectKala.Length - 1).Namekala = R.Cells("ClnAttributeName").Value & " - " & R.Cells("ClnValueName").Value
                    AllSelectKala(AllSelectKala.Length - 1).Id = CLng(R.Cells("ClnValueId").Value)
                End If
            Next
            ' With no boxes ticked, the highlighted row alone is returned, so pressing Enter on a
            ' row still yields one item.
            If AllSelectKala.Count = 0 And DGV1.CurrentRow IsNot Nothing Then
                Array.Resize(AllSelectKala, AllSelectKala.Length + 1)
                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV1.CurrentRow.Cells("ClnAttributeName").Value & " - " & DGV1.CurrentRow.Cells("ClnValueName").Value
                AllSelectKala(AllSelectKala.Length - 1).Id = CLng(DGV1.CurrentRow.Cells("ClnValueId").Value)
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message + vbNewLine + vbNewLine + ex.StackTrace, "FrmStoreAttributeList", "BtnSelect_Click")
        End Try
    End Sub


    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6)
            ' Numbers start at 1 (RowIndex 0 shows 1) and are drawn 40 pixels from the grid's
            ' right edge, next to the header label.
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' Marking the key handled stops the grid's default Enter behaviour (moving to the next
            ' row) before the selection runs.
            If e.KeyCode = Keys.Enter Then e.Handled = True : BtnSelect_Click(Nothing, Nothing)
        Catch

        End Try
    End Sub
    Private Sub TxtVriableName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVriableName.KeyDown
        Try
            ' Key values 38 and 40 are the Up and Down arrows, letting the user leave the search
            ' box and move through rows by keyboard.
            If e.KeyValue = 38 Or e.KeyValue = 40 Then DGV1.Focus()
        Catch

        End Try
    End Sub
End Class
