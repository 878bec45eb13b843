''' <summary>
''' The pickers Anbar_List, Attribute_List, Car_List, City_List, Driver_List, Exit_List, Group_List, GroupAttribute_List,
''' Service_List and Sabad_List: the rows of ListSql in DGV with a Sel column for the ticks. Each picker's designer builds
''' the controls below (BtnNewP only where the list has a definition form) and hands in the columns handed back (IdCol to
''' IdKala, NamCol to Tmp_Namkala), its definition form and the filter expressions the search looks in. ChkAll.Visible, set by the caller before
''' ShowDialog, lets several rows be ticked; they come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands
''' back the current row.
''' </summary>
Public MustInherit Class TableItemList
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNewP As System.Windows.Forms.Button

    ''' <summary>The rows read from the database; its Sel column holds the ticks.</summary>
    Dim Dt As New DataTable
    Dim IdCol, NamCol, NewForm As String
    Dim SearchCols() As String

    Protected Sub New(IdCol As String, NamCol As String, NewForm As String, ParamArray SearchCols() As String)
        Me.IdCol = IdCol
        Me.NamCol = NamCol
        Me.NewForm = NewForm
        Me.SearchCols = SearchCols
    End Sub

    ''' <summary>The list's query, read at each fill, so it may use what the caller set before ShowDialog.</summary>
    Protected MustOverride Function ListSql() As String

    Private Sub TableItemList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        PickerClear(True)
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            PickerFill(Dt, ListSql(), DGV)
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows where one of the search expressions contains the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim Search As String = PickerLike(TxtSearch.Text.Trim, SearchCols)
            If Search <> "" Then Search = "(" & Search & ")"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "SetFilter")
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
            PickerHandBack(Dt, DGV, ChkAll.Visible, IdCol, NamCol)
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "Choose")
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

    Private Sub BtnNewP_Click(sender As Object, e As EventArgs) Handles BtnNewP.Click
        Try
            ' The definition form is found by its name, as the menu opens forms, and the list is read
            ' again afterwards so a new row shows.
            Using F As Form = CType(Reflection.Assembly.GetExecutingAssembly().CreateInstance(GetType(TableItemList).Namespace & "." & NewForm), Form)
                If F IsNot Nothing Then F.ShowDialog()
            End Using
            GetData()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "BtnNewP_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Enter and F2 choose, Escape cancels, F3 (where the list has a new button) adds a row, F5 reads the
    ''' list again; Up and Down move through the grid while the search box has the focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Dim NewRow As Action = If(BtnNewP Is Nothing, Nothing, Sub() If BtnNewP.Enabled Then BtnNewP_Click(Nothing, Nothing))
        If PickerKeys(keyData, DGV, TxtSearch, AddressOf Choose, Sub() BtnExit_Click(Nothing, Nothing), AddressOf GetData, NewRow) Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
