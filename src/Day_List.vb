' A week-day picker form: it loads the WeekDay table into grid DGV4 and writes the chosen days (Id
' and name pairs) into the WeekDaySelect array, which lives outside this class, before closing.
' Every key handler sends keys to GetKey, which acts as the single dispatcher. Enter, F2 and the
' OK button all build the selection from the checked rows. If no row is checked, the current row
' is used instead. Escape, and any error while building the selection, leave WeekDaySelect empty.
Imports System.Data.SqlClient
Public Class Day_List
    Private dv As New DataView
    Private Ds As New DataSet
    Private Dta As New SqlClient.SqlDataAdapter
    Dim ds_O As New DataSet()
    Dim str_O As String = "select * From Define_Ostan"
    Dim dta_O As New SqlClient.SqlDataAdapter(str_O, DataSource)
    Dim bs_O As New BindingSource
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Draws a fixed caption 40 pixels in from the grid's right edge, then a 1-based row number at
    ''' the same horizontal offset within each row. For example, RowIndex 2 draws "3".
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
        Using b As New SolidBrush(DGV4.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV4.DefaultCellStyle.Font, b, DGV4.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV4.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV4.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub TxtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Day_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Reads the WeekDay table into the DataSet table named "Define_Kala" and binds the grid to
    ''' that table's DefaultView. Because AutoGenerateColumns is False, only columns already defined
    ''' on DGV4 are shown. It ends by setting Enabled to True.
    ''' </summary>
    Private Sub RefreshBank()
        Dim str_ As String = ""
        str_ = "select * from WeekDay"
        Dta = New SqlClient.SqlDataAdapter(str_, DataSource)
        Dta.Fill(Ds, "Define_Kala")
        DGV4.AutoGenerateColumns = False
        dv = Ds.Tables("Define_Kala").DefaultView
        DGV4.DataSource = dv
        Enabled = True
    End Sub
    Private Sub Day_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshBank()
        DGV4.Select()
    End Sub
    ''' <summary>
    ''' Key dispatcher used by the form, the buttons, ChkAll and the grid. Only Escape, Return and
    ''' F2 do anything; F1, F3, F4, F5 and F6 fall through with no effect.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            ' Escape empties the result before closing, so the result holds no days.
            System.Array.Resize(WeekDaySelect, 0)
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
        ElseIf e.KeyCode = Keys.Return Then
            Try
                If DGV4.RowCount > 0 Then
                    System.Array.Resize(WeekDaySelect, 0)
                    ' Collects the checked rows in grid order, growing the array by one slot per
                    ' hit. For example, if rows 0 and 3 are checked, the array ends with length 2:
                    ' row 0 first, then row 3.
                    For radif As Integer = 0 To DGV4.RowCount - 1
                        If DGV4("Cln_Select", radif).Value = True Then
                            System.Array.Resize(WeekDaySelect, WeekDaySelect.Length + 1)
                            WeekDaySelect(WeekDaySelect.Length - 1).Id = DGV4("Cln_id", radif).Value.ToString
                            WeekDaySelect(WeekDaySelect.Length - 1).name = DGV4("Cln_NameD", radif).Value.ToString
                        End If
                    Next
                    ' When nothing is checked, the row under the cursor becomes the single result.
                    ' If CurrentRow is Nothing, the access throws, and the Catch below clears the
                    ' array.
                    If WeekDaySelect.Length = 0 Then
                        System.Array.Resize(WeekDaySelect, WeekDaySelect.Length + 1)
                        WeekDaySelect(WeekDaySelect.Length - 1).Id = DGV4("Cln_id", DGV4.CurrentRow.Index).Value.ToString
                        WeekDaySelect(WeekDaySelect.Length - 1).name = DGV4("Cln_NameD", DGV4.CurrentRow.Index).Value.ToString
                    End If
                    Me.Close()
                End If
                Me.Close()
            Catch ex As Exception
                ' Any exception, such as a null cell, discards any partial selection, so the array
                ' is empty rather than half-built.
                System.Array.Resize(WeekDaySelect, 0)
                Me.Close()
            End Try
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 reuses the OK button's logic, but only while that button is enabled.
            If BtnOk.Enabled = True Then
                BtnOk_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
        ElseIf e.KeyCode = Keys.F4 Then
        ElseIf e.KeyCode = Keys.F6 Then
        ElseIf e.KeyCode = Keys.F5 Then
        End If
    End Sub
    Private Sub BtnExit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnExit.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnOk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnOk.KeyDown
        GetKey(e)
    End Sub
    Private Sub RdoAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        GetKey(e)
    End Sub
    Private Sub RdoAval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Same selection logic as the Return branch of GetKey, so changes to one should be mirrored in
    ''' the other. With zero grid rows, WeekDaySelect is left as it was and the form just closes.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Try
            If DGV4.RowCount > 0 Then
                System.Array.Resize(WeekDaySelect, 0)
                For radif As Integer = 0 To DGV4.RowCount - 1
                    If DGV4("Cln_Select", radif).Value = True Then
                        System.Array.Resize(WeekDaySelect, WeekDaySelect.Length + 1)
                        WeekDaySelect(WeekDaySelect.Length - 1).Id = DGV4("Cln_id", radif).Value.ToString
                        WeekDaySelect(WeekDaySelect.Length - 1).name = DGV4("Cln_NameD", radif).Value.ToString
                    End If
                Next
                If WeekDaySelect.Length = 0 Then
                    System.Array.Resize(WeekDaySelect, WeekDaySelect.Length + 1)
                    WeekDaySelect(WeekDaySelect.Length - 1).Id = DGV4("Cln_id", DGV4.CurrentRow.Index).Value.ToString
                    WeekDaySelect(WeekDaySelect.Length - 1).name = DGV4("Cln_NameD", DGV4.CurrentRow.Index).Value.ToString
                End If
                Me.Close()
            End If
            Me.Close()
        Catch ex As Exception
            System.Array.Resize(WeekDaySelect, 0)
            Me.Close()
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' The array is emptied only while ChkAll is visible. Otherwise the form closes with
        ' WeekDaySelect unchanged.
        If ChkAll.Visible = False Then
        ElseIf ChkAll.Visible = True Then
            System.Array.Resize(WeekDaySelect, 0)
        End If
        Me.Close()
    End Sub
    Private Sub ChkAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkAll.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnNewP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Return is marked handled and turned into a Tab. GetKey still receives the same KeyEventArgs
    ''' with KeyCode Return, so pressing Enter in the grid also commits the selection and closes the
    ''' form.
    ''' </summary>
    Private Sub DGV4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV4.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
                e.Handled = True
                SendKeys.Send("{Tab}")
            Case Keys.Delete
        End Select
        GetKey(e)
    End Sub
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        ' Copies the check-all state onto every row's Cln_Select cell, so a later OK returns
        ' either all rows or, when unchecked, just the current row.
        For radif_ As Integer = 0 To DGV4.RowCount - 1
            DGV4("Cln_Select", radif_).Value = ChkAll.Checked
        Next
    End Sub
    Private Sub Day_List_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub
End Class
