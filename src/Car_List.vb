Imports System.Data.SqlClient

''' <summary>
''' Picks a vehicle (Define_Car): IdKala gets its id and Tmp_Namkala its name.
''' ChkAll.Visible, set by the caller before ShowDialog, lets several rows be ticked in Cln_Select; they
''' come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands back the current row.
''' </summary>
Public Class Car_List
    ''' <summary>The rows read from the database; its Sel column holds the ticks of Cln_Select.</summary>
    Dim Dt As New DataTable

    Private Sub Car_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        PickerClear(True)
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            PickerFill(Dt, "SELECT Id, Nam, isnull(Plak, '') AS Plak FROM Define_Car ORDER BY Id", DGV)
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Car_List", "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose name, plate or code contain the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim Search As String = PickerLike(TxtSearch.Text.Trim, "Nam", "Plak", "Convert(Id, 'System.String')")
            If Search <> "" Then Search = "(" & Search & ")"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Car_List", "SetFilter")
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Hands the choice back and closes. With no row ticked in multi-pick mode the current row is taken.
    ''' </summary>
    Private Sub Choose()
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            DGV.EndEdit()
            PickerHandBack(Dt, DGV, ChkAll.Visible, "Id", "Nam")
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Car_List", "Choose")
        End Try
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Choose()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        PickerClear(True)
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not TypeOf DGV.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Choose()
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        ' Ticks or clears every row the search shows.
        PickerTickAll(Dt.DefaultView, ChkAll.Checked)
    End Sub

    ''' <summary>
    ''' Enter and F2 choose, Escape cancels, F5 reads the list again; Up and Down move through the grid
    ''' while the search box has the focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If PickerKeys(keyData, DGV, TxtSearch, AddressOf Choose, Sub() BtnExit_Click(Nothing, Nothing), AddressOf GetData) Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
