' Shows a picker grid of activity subsystems joined to their coding entries and returns the chosen
' row through shared values. Picking a row with Enter or BtnOk writes its MoeinRefrence to IdKala
' and its MoeinName to Tmp_Namkala, then closes the form. Escape and BtnExit reset those values
' instead, and only BtnExit sets SOSExit to 1. GetUser builds the adapter and view once on Load,
' and RefreshBank reruns that same adapter. Every KeyDown handler routes through GetKey, so the
' function keys work whichever control has focus.
Option Strict On
Imports System.ComponentModel
Public Class FrmSubSystemList
    ''' <summary>
    ''' Replaced in GetUser by the table's DefaultView, so the search filter acts on exactly the
    ''' rows bound to DGV.
    ''' </summary>
    Dim dv As DataView = New DataView()
    Dim Ds As DataSet = New DataSet
    ''' <summary>
    ''' Kept after GetUser so RefreshBank can rerun the same query without rebuilding it.
    ''' </summary>
    Dim Dta As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter()
    ''' <summary>
    ''' Appended to the WHERE clause, and rows with a null TypeGetPay are included regardless; with
    ''' Cond = 2, rows whose TypeGetPay is null or 2 are listed. It must be set before Load, because
    ''' the query is built then.
    ''' </summary>
    Public Cond As Integer
    Dim listOfTranslatedControls As Dictionary(Of String, String)
    Private Sub DGV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a fixed caption near the right edge, then a 1-based row number, so row index 0
            ' shows "1".
            e.Graphics.DrawString("ريز", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub GetUser()
        Try
            Ds.Clear()
            If Dta IsNot Nothing Then
                Dta.Dispose()
            End If
            Dim str As String = "SELECT Define_ActivitySubSystem.Id,Name,MoeinRefrence,define_coding.nam as MoeinName FROM Define_ActivitySubSystem inner join define_coding on define_coding.refrence=Define_ActivitySubSystem.MoeinRefrence where TypeGetPay is null OR TypeGetPay=" & Cond
            Dta = New SqlClient.SqlDataAdapter(str, DataSource)
            Dta.Fill(Ds, "Define_User")
            DGV.AutoGenerateColumns = False
            ' Binding to the DefaultView lets a RowFilter change hide rows at once, without
            ' querying again.
            dv = Ds.Tables("Define_User").DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "User_List", "GetUser")
            ' If loading fails, the picker closes instead of showing an empty list.
            Me.Close()
        End Try
    End Sub
    Private Sub RefreshBank()
        Try
            ' The adapter has no key information, so Fill would append rows; clearing first stops
            ' duplicates.
            Ds.Clear()
            Dta.Fill(Ds, "Define_User")
            ' Clearing the text fires TextChanged, which also removes any filter.
            TxtSearch.Text = ""
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "User_List", "RefreshBank")
        End Try
    End Sub
    Private Sub TxtSearch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyDown
        ' The arrow keys wrap: Down on the last row goes to the first, and Up on the first goes to
        ' the last. Handled stops the caret from moving in the text box.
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
                DGV.CurrentCell = DGV(0, DGV.Rows.Count - 1)
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index - 1)
                e.Handled = True
            End If
        End If
        GetKey(e)
    End Sub
    Private Sub TxtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            If String.IsNullOrEmpty(TxtSearch.Text) Then
                dv.RowFilter = ""
            Else
                ' Apostrophes are doubled so the filter expression stays valid; "O'R" becomes Name
                ' Like '%O''R%'. A filter that still fails is cleared in the Catch.
                dv.RowFilter = "Name" & " Like '%" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"
                DGV.Sort(DGV.Columns(0), ListSortDirection.Ascending)
            End If

        Catch ex As Exception
            dv.RowFilter = ""
        End Try

        ' Selects the first row whose first column contains the trimmed text and starts with the
        ' same character; searching "ab" picks "abc" rather than "xab". If no row matches, the
        ' first cell's selection is set and then cleared.
        If DGV.RowCount > 1 And TxtSearch.Text <> "" Then
            Dim Tmp1, Tmp2 As String
            For i As Integer = 0 To DGV.RowCount - 1
                Tmp1 = DGV(0, i).Value.ToString
                Tmp2 = TxtSearch.Text
                If Tmp1.Contains(TxtSearch.Text.Trim) And Tmp1.Chars(0).ToString = Tmp2.Chars(0).ToString Then
                    DGV.CurrentCell = DGV(0, i)
                    Exit Sub
                End If
            Next
            DGV(0, 0).Selected = True
            DGV(0, 0).Selected = False
        End If
    End Sub

    Private Sub FrmSubSystemList_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        TxtSearch.Focus()
        ' Moves the caret to the end, then blanks and restores the text so TextChanged reapplies
        ' the filter and selection when the form regains focus.
        SendKeys.Send("{End}")
        Dim SearchText As String = TxtSearch.Text.Trim
        TxtSearch.Text = ""
        TxtSearch.Text = SearchText
    End Sub

    Private Sub FrmSubSystemList_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmSubSystemList_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Reset here, so only a BtnExit press after loading leaves it at 1.
        SOSExit = 0
        GetUser()
        IdKala = 0
        Tmp_Namkala = ""
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        DGV.Sort(DGV.Columns(0), ListSortDirection.Ascending)
        DGV.Columns("Cln_Nam").AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Dim Mo As String = GetDefault("ALL")
    End Sub
    ''' <summary>
    ''' Escape clears the returned values and closes. Enter picks the current row, but only when
    ''' rows exist. F2 to F4 fire their buttons only when those buttons are enabled, and F5
    ''' requeries.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            IdKala = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
        ElseIf e.KeyCode = Keys.Enter Then
            Try
                If DGV.RowCount > 0 Then
                    ' CLng throws on a non-numeric reference, and the Catch then clears all
                    ' returned values.
                    PublicFunction.IdKala = CLng(DGV("Cln_MoeinRefrence", DGV.CurrentRow.Index).Value.ToString)
                    Tmp_Namkala = DGV("Cln_MoeinName", DGV.CurrentRow.Index).Value.ToString
                    Me.Close()
                End If
            Catch ex As Exception
                IdKala = 0
                Tmp_Namkala = ""
                Tmp_OneGroup = ""
                Tmp_TwoGroup = ""
                Me.Close()
            End Try
        End If
        If e.KeyCode = Keys.F2 Then
            If BtnOk.Enabled Then
                BtnOk_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnNewP.Enabled Then
                BtnNewP_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnExit.Enabled Then
                BtnExit_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub
    Private Sub BtnExit_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnExit.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnOk_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnOk.KeyDown
        GetKey(e)
    End Sub
    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        Try
            If DGV.RowCount > 0 Then
                PublicFunction.IdKala = CLng(DGV("Cln_MoeinRefrence", DGV.CurrentRow.Index).Value.ToString)
                Tmp_Namkala = DGV("Cln_MoeinName", DGV.CurrentRow.Index).Value.ToString

            End If
            ' Closes even with no rows, leaving IdKala at the 0 set during Load.
            Me.Close()
        Catch ex As Exception
            IdKala = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
            ' On failure the shared selection array is also emptied.
            ReDim Preserve PublicFunction.AllSelectKala(-1)
            Me.Close()
        End Try


    End Sub
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        IdKala = 0
        Tmp_Namkala = ""
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        SOSExit = 1
        Me.Close()
    End Sub

    Private Sub BtnNewP_Click(sender As System.Object, e As System.EventArgs) Handles BtnNewP.Click
        Try
            ' Fnew stays True only while the dialog is open, and the list is refilled afterwards
            ' so a newly added entry appears.
            Fnew = True
            Using frm As New FrmMoeinRelSubSystem
                frm.ShowDialog()
            End Using
            Fnew = False
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmSubSystemList", "BtnNewP_Click")
        End Try

    End Sub

    Private Sub BtnNewP_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnNewP.KeyDown
        GetKey(e)
    End Sub
End Class
