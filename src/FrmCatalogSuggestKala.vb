' Shows the category links marked as suggested in a grid, with each link's item id, item name and
' category name. The user can add items picked in a list dialog, clear one row's suggestion, or
' find an item's row. After each successful update, GetSuggestKala reloads the whole grid.
' SaveSuggest and DeleteSuggest close and then reopen the shared ConectionBank before their update
' and close it afterwards, so they do not depend on the state it was left in.
Imports System.Data.SqlClient

Public Class FrmCatalogSuggestKala

    ''' <summary>
    ''' Holds the de-duplicated item ids read back from the picker in BtnAddKala_Click; each dialog
    ''' replaces it.
    ''' </summary>
    Private IdKalaDistinct As List(Of Long)

    Private Sub FrmCatalogSuggestKala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetSuggestKala()

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "FrmCatalogSuggestKala_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Joins the links to the items, keeping rows with Suggested=1. CategoryName comes from a
    ''' subquery taking the top matching CatalogCategory row. Rebinding DGV to a new table replaces
    ''' every row. If the load fails, the form closes.
    ''' </summary>
    Private Sub GetSuggestKala()
        Try
            Dim Dt As New DataTable
            Dim Da As New SqlDataAdapter("Select Define_Kala.Id As IdKala, Define_Kala.Nam As NameKala ,CategoryName=(Select Top 1 [Name] From CatalogCategory where id=CatalogKalaCategoryR.IdCategory),CatalogKalaCategoryR.Id From CatalogKalaCategoryR,Define_Kala where CatalogKalaCategoryR.Idkala=Define_Kala.Id And CatalogKalaCategoryR.Suggested=1", DataSource)
            Da.Fill(Dt)
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "GetSuggestKala")
            Me.Close()
        End Try
    End Sub

    Private Sub BtnAddKala_Click(sender As Object, e As EventArgs) Handles BtnAddKala.Click
        Try

            Using Frm As New FrmCatalogListKala
                ' The picker's list is emptied before it is shown, so only ids chosen in this
                ' session are read back.
                Frm.IdKala.Clear()
                Frm.HasCategory = True
                Frm.RdoCategory.Enabled = False
                Frm.ShowDialog()
                ' The ids are read after ShowDialog returns and before the Using block ends.
                ' Distinct drops repeated picks, so 5,7,5 becomes 5,7.
                IdKalaDistinct = Frm.IdKala.Distinct().ToList()
                Frm.Dispose()
            End Using

            ' An empty pick returns early, which also keeps SaveSuggest from calling Remove on an
            ' empty string.
            If (IdKalaDistinct.Count = 0) Then Return
            ' The form stays disabled during the save and is re-enabled on both the normal path
            ' and the error path.
            Me.Enabled = False

            If SaveSuggest(IdKalaDistinct) Then
                GetSuggestKala()
            End If

            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "BtnAddKala_Click")
        End Try

    End Sub

    Private Function SaveSuggest(IdKala As List(Of Long)) As Boolean
        Try

            Dim Id As String = ""

            For Each item In IdKala
                ' Ids 5 and 7 build ",5,7"; Remove(0,1) below strips the leading comma to give
                ' "5,7" for the IN list.
                Id &= "," & item
            Next
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Every link row of each item is updated, so an item that sits in several categories
            ' becomes suggested in all of them.
            Using Cmd As New SqlClient.SqlCommand("Update CatalogKalaCategoryR Set Suggested = 1 Where Idkala in (" & Id.Remove(0, 1) & ")", ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Returning False on failure makes the caller skip the grid reload.
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "SaveSuggest")
            Return False
        End Try
    End Function

    Private Sub BtnDelKala_Click(sender As Object, e As EventArgs) Handles BtnDelKala.Click
        Try
            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("کالایی برای حذف از لیست انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If (MessageBox.Show("برای حذف کالای انتخابی از لیست مطمئن هستید ؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes) Then
                ' The link Id from ClnId is passed, not the item id, so only that one category
                ' link is cleared.
                If DeleteSuggest(DGV.CurrentRow.Cells("ClnId").Value) Then
                    GetSuggestKala()
                End If
            End If

        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "BtnDelKala_Click")
        End Try
    End Sub

    Private Function DeleteSuggest(Id As Long) As Boolean
        Try

            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Setting the flag to 0 keeps the link row in the table; it only leaves the grid's
            ' query.
            Using Cmd As New SqlClient.SqlCommand("Update CatalogKalaCategoryR Set Suggested = 0 Where Id =" & Id, ConectionBank)
                Cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "DeleteSuggest")
            Return False
        End Try
    End Function

    Private Sub BtnSerch_Click(sender As Object, e As EventArgs) Handles BtnSerch.Click
        Try
            If (DGV.RowCount = 0) Then
                Return
            End If

            ' IdKala is reset to 0 before the dialog, and after it closes a zero value is treated
            ' as no selection.
            IdKala = 0
            Using Frm As New Kala_List
                Frm.ShowDialog()
                Frm.Dispose()
            End Using
            'جستجوی کالا در دیتا گرید ویو پیشنهادها
            If (IdKala <> 0) Then
                ' Only the first row whose item matches gets its name cell selected, and the
                ' search then stops. If no row matches, a message is shown instead.
                For Each Row As DataGridViewRow In DGV.Rows
                    If (Row.Cells("ClnIdKala").Value = IdKala) Then
                        Row.Cells("ClnNameKala").Selected = True
                        Return
                    End If
                Next
                MessageBox.Show("کالای انتخابی در لیست قرار ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmCatalogSuggestKala", "BtnSerch_Click")
        End Try
    End Sub

    Private Sub Dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the 1-based row number (RowIndex 0 shows 1) at the row's left X plus the grid
            ' width minus 40 pixels.
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, (e.RowBounds.Location.X + DGV.Size.Width - 40), e.RowBounds.Location.Y)
        End Using
    End Sub
End Class
