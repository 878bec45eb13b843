' Shows a fixed, in-memory list of document-type names in a grid so the user can search it, tick
' one or more entries and hand them back to the calling form. RefreshBank builds the table and
' binds the grid through a DataView. The search box narrows that view with a RowFilter and keeps a
' current row, while the form and its controls send their keys to GetKey for shortcuts. Callers
' set IncomFromListMerge, IncomFromTransFerToTax and optionally listIdType before showing the
' form, and read listIdType and listNamType after it closes. The Activated handler uses the
' incoming listIdType to re-tick earlier picks, and BtnOk_Click replaces both lists with the
' result.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class FrmTypeSanad_List
    ''' <summary>
    ''' View over dt1 that the grid is bound to; the search handler sets its RowFilter, so the
    ''' grid's rows are only those passing the current filter.
    ''' </summary>
    Dim dv As New DataView
    Dim dt1 As New DataTable
    Dim DsG As New DataSet
    Dim DtaG As New SqlDataAdapter
    Dim strTypeSanad As String
    ''' <summary>
    ''' Ids and names of chosen types, kept in the same order; read on activation to pre-tick
    ''' matching rows, then rebuilt by BtnOk_Click as the form's result.
    ''' </summary>
    Public listIdType As New List(Of String)
    Public listNamType As New List(Of String)
    ''' <summary>
    ''' When "1", RefreshBank inserts the check and an accounting-document row after the
    ''' account-correction row, and leaves the check row off the end of the list.
    ''' </summary>
    Public IncomFromListMerge As String = ""
    ''' <summary>
    ''' When "1", RefreshBank adds an accounting-document row after the account-correction row,
    ''' ahead of the trailing entries.
    ''' </summary>
    Public IncomFromTransFerToTax As String
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Paints a fixed header caption and a 1-based number next to each row, 40 pixels in from the
    ''' grid's right edge; the number is the display position, so it changes when filtering or
    ''' sorting reorders rows.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Rebuilds the list from scratch; the new table drops every tick, so F5 also clears the
    ''' selection.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            DsG.Clear()
            If DtaG IsNot Nothing Then DtaG.Dispose()
            dt1 = New DataTable

            dt1.Columns.Add("nam", Type.GetType("System.String"))
            dt1.Columns.Add("Id", Type.GetType("System.String"))


            ' Auto-increment turns Id into a running number starting at 0 in insertion order, so
            ' the first row gets 0 and the ninth gets 8.
            dt1.Columns(1).AutoIncrement = True
            Dim row As DataRow = dt1.NewRow
            row("nam") = "خرید"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "برگشت از خرید"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "خرید امانی"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "فروش"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "برگشت از فروش"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "فروش امانی"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "ضایعات"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "پیش فاکتور فروش"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "خدمات"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "هزینه فاکتور خرید"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "سایر هزینه ها"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "دریافت از طرف حساب"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "پرداخت به طرف حساب"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "سرمایه"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "اموال"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "درآمد"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "صندوق به صندوق"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "بانک به بانک"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "صندوق به بانک"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "بانک به صندوق"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "اضافات صندوق"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "کسورات صندوق"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "اضافات بانک"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "کسورات بانک"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "طرف حساب به طرف حساب"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            ' This row is only prepared here. Each optional block below adds the pending row and
            ' leaves its own last row pending, and the unconditional Add after the blocks flushes
            ' whatever is still pending.
            row("nam") = "اصلاحیه طرف حساب"

            ' With only this flag set, the order becomes correction, check, accounting document,
            ' then the purchase pre-invoice and the remaining entries.
            If IncomFromListMerge = "1" Then

                dt1.Rows.Add(row)

                row = dt1.NewRow
                row("nam") = "چک"
                dt1.Rows.Add(row)


                row = dt1.NewRow
                row("nam") = "سند حسابداری"

            End If

            If IncomFromTransFerToTax = "1" Then

                dt1.Rows.Add(row)

                row = dt1.NewRow
                row("nam") = "سند حسابداری"

            End If

            dt1.Rows.Add(row)

            row = dt1.NewRow
            row("nam") = "پیش فاکتور خرید"
            dt1.Rows.Add(row)

            row = dt1.NewRow
            row("nam") = "پیش فاکتور برگشت از فروش"
            dt1.Rows.Add(row)

            row = dt1.NewRow
            row("nam") = "رسید تامین کالا"
            dt1.Rows.Add(row)
            row = dt1.NewRow
            row("nam") = "خروجی فاکتور"
            dt1.Rows.Add(row)
            ' The check entry goes at the end only when the merge block did not already insert it,
            ' so it appears once in either mode.
            If (IncomFromListMerge <> "1" Or IncomFromListMerge = "") Then
                row = dt1.NewRow
                row("nam") = "چک"
                dt1.Rows.Add(row)
            End If


            dv = dt1.DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            ' Any failure while building is logged with its stack trace, and the form closes
            ' instead of showing a partial list.
            PublicFunction.GetError(ex.Message & vbNewLine & Vbcrlf & ex.StackTrace, "FrmTypeSanad_List", "RefreshBank" & "()")
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' Up and Down move the grid's current row while focus stays in the search box, wrapping from
    ''' last to first and back; Handled keeps the text caret from moving as well.
    ''' </summary>
    Private Sub TxtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSearch.KeyDown
        If e.KeyCode = Keys.Down And DGV.RowCount > 0 Then
            If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                DGV.CurrentCell = DGV(0, 0)
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index + 1)
                e.Handled = True
            End If
        End If

        If e.KeyCode = Keys.Up And DGV.RowCount > 0 Then
            If DGV.CurrentRow.Index = 0 Then
                DGV.CurrentCell = DGV(0, DGV.Rows.Count - 1) 'Move cursor to last row.
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index - 1) 'Move cursor to previous row.
                e.Handled = True
            End If
        End If

        ' Space is kept out of GetKey here so it can be typed into a search term instead of
        ' toggling the current row's tick.
        If e.KeyCode <> Keys.Space Then GetKey(e)
    End Sub


    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try

            If String.IsNullOrEmpty(Trim(TxtSearch.Text)) Then
                dv.RowFilter = ""
            Else
                If RdoAval.Checked Then

                    ' RdoAval matches names that start with the text and RdoAll names that contain
                    ' it; single quotes are doubled because the text sits inside a RowFilter
                    ' string literal.
                    dv.RowFilter = "nam Like " & "'" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"
                ElseIf RdoAll.Checked Then
                    dv.RowFilter = "nam Like " & "'%" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"
                End If
                DGV.Sort(DGV.Columns(1), ComponentModel.ListSortDirection.Ascending)
            End If
            ' After filtering, moves to the first row whose second column contains the trimmed
            ' text and starts with the same character as the raw text. For example, a typed prefix
            ' lands on the row that begins with it rather than on one that only contains it.
            If DGV.RowCount > 1 And TxtSearch.Text <> "" Then

                Dim res As String
                Dim str As String
                For i As Integer = 0 To DGV.RowCount - 1

                    res = DGV(1, i).Value.ToString
                    str = TxtSearch.Text
                    If res.Contains(TxtSearch.Text.Trim) And res(0).ToString = str(0).ToString Then
                        DGV.CurrentCell = DGV(0, i)
                        Exit Sub
                    End If

                Next
            End If

        Catch ex As Exception
            ' A filter expression the DataView cannot parse throws, and the list then falls back
            ' to showing every row.
            dv.RowFilter = ""
        End Try
    End Sub
    Private Sub FrmTypeSanad_List_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TxtSearch.Focus()
        SendKeys.Send("{End}")
        Dim Str As String = TxtSearch.Text.Trim
        ' Clearing and restoring the text fires TextChanged again, which re-applies the filter and
        ' the current-row choice to the grid being shown.
        TxtSearch.Text = ""
        TxtSearch.Text = Str
        TxtSearch.Select(TxtSearch.Text.Length + 1, 0)
        ' Re-ticks each row whose id appears in listIdType, comparing the cell value with the
        ' strings held by that list.
        For i As Integer = 0 To DGV.RowCount - 1

            If listIdType.Count > 0 Then
                If listIdType.Contains(DGV.Item("Cln_IdP", i).Value) Then DGV.Item("Cln_Select", i).Value = True
            End If


        Next
    End Sub

    Private Sub FrmTypeSanad_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    Private Sub FrmTypeSanad_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshBank()
        DGV.Columns("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DGV.Sort(DGV.Columns(2), ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Shared shortcut handler. The Escape/F1/Enter/Space chain and the F2/F5 chain are separate If
    ''' blocks, so one key can trigger at most one action from each.
    ''' </summary>
    Private Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            ' Escape empties AllSelectKala to a zero-length array before closing.
            ReDim Preserve AllSelectKala(-1)
            Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", Windows.Forms.HelpNavigator.Topic, "Emkanat.htm")
        ElseIf e.KeyCode = Keys.Enter Then
            Try

                BtnOk_Click(Nothing, Nothing)
                Close()

            Catch ex As Exception
                Close()
            End Try
        ElseIf e.KeyCode = Keys.Space Then
            ' Space flips the tick on the current row and then moves focus to the grid.
            DGV("Cln_Select", DGV.CurrentRow.Index).Value = Not DGV("Cln_Select", DGV.CurrentRow.Index).Value
            DGV.Focus()
        End If
        If e.KeyCode = Keys.F2 Then
            If BtnOk.Enabled Then
                BtnOk_Click(Nothing, Nothing)
            End If

        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()

        End If
    End Sub
    Private Sub BtnOk_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnOk.KeyDown
        GetKey(e)
    End Sub
    Private Sub RdoAll_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAll.KeyDown
        GetKey(e)
    End Sub
    Private Sub RdoAval_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAval.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Only rows passing the current filter are scanned, so ticked rows hidden by the search are
    ''' not returned.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            If DGV.RowCount > 0 Then

                listIdType = New List(Of String)
                listNamType = New List(Of String)
                For i As Integer = 0 To DGV.RowCount - 1

                    If DGV.Item("Cln_Select", i).Value = True Then
                        listIdType.Add(DGV.Item("Cln_IdP", i).Value)
                        listNamType.Add(DGV.Item("Cln_Nam", i).Value)
                    End If

                Next

                ' With nothing ticked, the current row alone becomes the result, so Enter on a
                ' highlighted row picks that row.
                If listIdType.Count < 1 Then
                    listIdType.Add(DGV.Item("Cln_IdP", DGV.CurrentRow.Index).Value)
                    listNamType.Add(DGV.Item("Cln_Nam", DGV.CurrentRow.Index).Value)
                End If

                Close()
            End If


            Close()
        Catch ex As Exception
            Close()

        End Try
    End Sub
    Private Sub RdoAval_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAval.CheckedChanged
        TxtSearch.Focus()
    End Sub

    Private Sub RdoAll_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAll.CheckedChanged
        TxtSearch.Focus()
    End Sub

    Private Sub ChkAll_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkAll.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Ticks or unticks only the rows the current filter shows.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked Then
            For i As Integer = 0 To DGV.RowCount - 1
                DGV.Item("Cln_Select", i).Value = True
            Next
        ElseIf Not ChkAll.Checked Then
            For i As Integer = 0 To DGV.RowCount - 1
                DGV.Item("Cln_Select", i).Value = False
            Next
        End If
    End Sub

    Private Sub ChBoxAllFactor_CheckedChanged(sender As Object, e As EventArgs) Handles ChBoxAllFactor.CheckedChanged

        For i As Integer = 0 To DGV.RowCount - 1

            ' Rows with an id below 9, the first nine entries in build order, follow this
            ' checkbox; all other rows keep their tick.
            If DGV.Item("Cln_IdP", i).Value < 9 Then
                DGV.Item("Cln_Select", i).Value = ChBoxAllFactor.Checked
            End If

        Next
    End Sub

End Class
