' A lookup dialog that loads type 1 descriptions from Define_Description into a grid, filters them
' as the user types, and passes the chosen text back through the shared PublicFunction.Descrition.
' Typing clears fromGrid, and clicking or moving through the focused grid sets it, so selecting
' returns either the typed text or the grid's current row. The form, search box, grid and button
' all route their keys through GetKey.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class FrmDescription
    Dim dv As New DataView
    Dim DsG As New DataSet
    Dim DtaG As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Tells btnSelect_Click whether to return the grid's current row instead of the typed search
    ''' text.
    ''' </summary>
    Dim fromGrid As Boolean
#Region "Form Event"
    Private Sub FrmDescription_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset so a value from an earlier use is not handed back if the dialog closes without a
        ' selection.
        PublicFunction.Descrition = ""
        RefreshBank()
    End Sub
#End Region

#Region "Procedures"
    Private Sub GetKey(e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' If selecting throws, for example when the grid has no current row, the dialog still
            ' closes.
            Try
                btnSelect_Click(Nothing, Nothing)
                Me.Close()
            Catch ex As Exception
                Me.Close()
            End Try
        End If
        If e.KeyCode = Keys.F2 Then
            If btnSelect.Enabled = True Then
                btnSelect_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub
    Private Sub RefreshBank()
        Try
            ' The adapter appends rows, so the data set is cleared first; otherwise F5 would
            ' duplicate every row.
            DsG.Clear()
            If DtaG IsNot Nothing Then DtaG.Dispose()
            DtaG = New SqlClient.SqlDataAdapter("select [Desc] " & _
                                         "from Define_Description " _
                                              & "where [type]=1", PublicFunction.DataSource)

            DtaG.Fill(DsG, "Define_Description")
            dv = DsG.Tables(0).DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            PublicFunction.GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmTypeSanad_List", "RefreshBank()")
            Me.Close()
        End Try
    End Sub
#End Region

#Region "Control Events"
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        PublicFunction.Descrition = txtSearch.Text
        If fromGrid = True Then
            ' If the user types "pay" and then clicks a row reading "Payment fee", the row's text
            ' replaces "pay".
            PublicFunction.Descrition = CStr(DGV("Cln_Desc", DGV.CurrentRow.Index).Value)
        End If
        Me.Close()
    End Sub
#End Region

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            fromGrid = False
            If String.IsNullOrEmpty(Trim(txtSearch.Text)) Then
                dv.RowFilter = ""
            Else
                ' Single quotes are doubled so input like O'Neil stays inside the filter literal.
                ' A filter that still fails is caught and cleared below.
                dv.RowFilter = "Desc Like '%" & txtSearch.Text.Trim.Replace("'", "''") & "%'"
                DGV.Sort(DGV.Columns(0), ListSortDirection.Ascending)
            End If
        Catch ex As Exception
            dv.RowFilter = ""
        End Try
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Down Then
            DGV.Focus()
            e.Handled = True
        End If
        GetKey(e)
    End Sub

    Private Sub FrmDescription_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    Private Sub btnSelect_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSelect.KeyDown
        GetKey(e)
    End Sub
    Private Sub FrmDescription_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        txtSearch.Focus()
        System.Windows.Forms.SendKeys.Send("{End}")
        Dim k As String = txtSearch.Text.Trim
        ' Clearing and reassigning the text raises TextChanged again, so the filter is reapplied
        ' to the text kept from the last use.
        txtSearch.Text = ""
        txtSearch.Text = k
        txtSearch.Select(txtSearch.Text.Length + 1, 0)
    End Sub

    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        fromGrid = True
    End Sub

    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        fromGrid = True
    End Sub

    Private Sub DGV_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.RowEnter
        ' RowEnter also fires when binding or filtering moves the current row. The focus check
        ' counts only moves the user makes in the grid.
        If DGV.ContainsFocus Then fromGrid = True
    End Sub

End Class
