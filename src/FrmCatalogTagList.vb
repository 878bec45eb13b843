' Loads every catalog tag into a table with an extra SelectStat column, shows it in the grid, and
' lets the user filter tags by name and tick them. Grid checkbox edits are written back into the
' table's default view, so ticks survive later filtering. On confirm, the Ids of the ticked tags
' are collected into the public IdTag list and the form closes. BtnClose closes the form without
' touching IdTag.
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmCatalogTagList
    Dim DtTag As New DataTable
    ''' <summary>
    ''' Filled only by BtnAllKala_Click. The caller reads it after the form closes.
    ''' </summary>
    Public IdTag As New List(Of Long)
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmCatalogTagList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetDefineTag()
    End Sub
    Private Sub GetDefineTag()
        Try
            ' Clearing the rows before Fill keeps rows from being duplicated if this runs again.
            DtTag.Clear()
            ' SelectStat=0 gives every row an unticked selection value that exists only in memory.
            ' The grid's ClnSel column edits it.
            Dim Da As New SqlDataAdapter("Select Id,TagName,SelectStat=0 From DefineCatalogTag", ConectionBank)
            Da.Fill(DtTag)
            DGV.DataSource = DtTag.DefaultView
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogTagList", "GetDefineTag")
        End Try

    End Sub

    Private Sub BtnAllKala_Click(sender As Object, e As EventArgs) Handles BtnAllKala.Click
        Try
            ' The filter is removed first so the loop sees every row, including tags that were
            ' ticked and then hidden by a search.
            DtTag.DefaultView.RowFilter = ""
            IdTag.Clear()
            For Each Row As DataRowView In DtTag.DefaultView
                If CBool(Row("SelectStat")) = True Then
                    IdTag.Add(CLng(Row("Id")))
                End If
            Next
            ' With nothing ticked, the form shows a notice and stays open, and IdTag is left
            ' empty.
            If IdTag.Count = 0 Then
                MessageBox.Show(".برچسبی انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogTagList", "BtnAllKala_Click")
        End Try
    End Sub
    Private Sub TxtName_TextChanged(sender As Object, e As EventArgs) Handles TxtSerch.TextChanged
        Try
            If Not String.IsNullOrEmpty(TxtSerch.Text.Trim) Then
                ' The trimmed text is passed through PickerEscape and placed inside the LIKE
                ' pattern. For example, "abc" gives TagName like '%abc%'.
                DtTag.DefaultView.RowFilter = "TagName like '%" & PickerEscape(TxtSerch.Text.Trim) & "%'"
            Else
                DtTag.DefaultView.RowFilter = ""
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogTagList", "TxtName_TextChanged")
        End Try
    End Sub
    Private Sub DGV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        Try
            If DGV.Rows.Count > 0 Then
                If e.ColumnIndex = DGV.Columns("ClnSel").Index Then
                    ' The grid is bound to DefaultView, so e.RowIndex addresses the same row in
                    ' the current filtered view.
                    DtTag.DefaultView(e.RowIndex).Item("SelectStat") = DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogTagList", "DGV_CellValueChanged")
        End Try
    End Sub


    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws the 1-based row number 40 pixels in from the grid's right edge. For example,
            ' the first row shows "1".
            e.Graphics.DrawString(CStr(e.RowIndex + 1),
                                  DGV.DefaultCellStyle.Font, b,
                                  e.RowBounds.Location.X + DGV.Size.Width - 40,
                                  e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub FrmCatalogTagList_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TxtSerch.Focus()
    End Sub
End Class
