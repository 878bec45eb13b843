''' <summary>
''' The one-table pickers Box_List, bank_List, Reciver_List, User_List, Visitor_List and occupationalgroup_list. Each
''' picker's designer builds the controls below and hands in its tick column, its definition form (opened by the new
''' button; "" when it has none), whether a pick also fills FrmFloatingCoding, the columns the search looks in, and its
''' query. The pick comes back in IdKala and Tmp_Namkala, or in AllSelectKala when the caller shows ChkAll and the tick
''' column.
''' </summary>
Public MustInherit Class ItemList
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnNewP As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button

    Dim Ds As New DataSet
    Dim dv As New DataView
    ''' <summary>The form that opened the list (the active form when it loads).</summary>
    Dim CallerForm As Form
    Dim TickCol, NewForm As String
    Dim ToFloating As Boolean
    Dim SearchCols() As String

    Protected Sub New(TickCol As String, NewForm As String, ToFloating As Boolean, ParamArray SearchCols() As String)
        Me.TickCol = TickCol
        Me.NewForm = NewForm
        Me.ToFloating = ToFloating
        Me.SearchCols = SearchCols.Select(Function(C) "Convert(" & C & ", 'System.String')").ToArray()
    End Sub

    ''' <summary>The list's query, read at each fill, so it may use what the caller set before ShowDialog.</summary>
    Protected MustOverride Function ListSql() As String

    ''' <summary>
    ''' ChkAll.Visible is the mode switch, set by the caller before ShowDialog: False returns one
    ''' row through the shared IdKala and Tmp_Namkala, True returns the ticked rows in AllSelectKala.
    ''' </summary>
    Private Sub ItemList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CallerForm = Form.ActiveForm
        PickerClear(ChkAll.Visible)
        FillList()
        SetFilter()
        TxtSearch.Focus()
        TxtSearch.SelectionStart = TxtSearch.TextLength
    End Sub

    Private Sub FillList()
        Try
            dv = PickerFillView(Ds, ListSql(), DGV)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FillList")
        End Try
    End Sub

    ''' <summary>Shows the rows where one of the search columns contains the search text.</summary>
    Private Sub SetFilter()
        Try
            dv.RowFilter = PickerLike(TxtSearch.Text, SearchCols)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        SetFilter()
    End Sub

    Private Sub TxtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSearch.KeyDown
        ' Up and Down move the current row while the focus stays in the search box.
        PickerArrowKeys(DGV, e, "Cln_Nam")
    End Sub

    Private Sub ItemList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        PickerKeyDown(e, AddressOf PickRow, Sub() BtnExit_Click(Nothing, Nothing), Sub() If BtnNewP.Enabled Then BtnNewP_Click(Nothing, Nothing), AddressOf ReadAgain)
    End Sub

    Private Sub ReadAgain()
        FillList()
        SetFilter()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex >= 0 AndAlso DGV.Columns(e.ColumnIndex).Name <> TickCol Then PickRow()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        PickRow()
    End Sub

    ''' <summary>
    ''' One row: the current row goes to the shared values. Several rows (ChkAll shown): the ticked
    ''' rows go to AllSelectKala, or the current row alone when none is ticked.
    ''' </summary>
    Private Sub PickRow()
        Try
            If DGV.CurrentRow Is Nothing Then Exit Sub
            DGV.EndEdit()
            Dim R As Integer = DGV.CurrentRow.Index
            If ChkAll.Visible = True Then
                PickerTickedRows(DGV, TickCol, R, AddressOf AddSelected)
            End If
            IdKala = CLng(DGV("Cln_Id", R).Value)
            Tmp_Namkala = DGV("Cln_Nam", R).Value.ToString
            If ToFloating Then PickerToFloating(CallerForm)
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "PickRow")
        End Try
    End Sub

    Private Sub AddSelected(I As Integer)
        ReDim Preserve AllSelectKala(AllSelectKala.Length)
        AllSelectKala(AllSelectKala.Length - 1).IdKala = CLng(DGV("Cln_Id", I).Value)
        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value.ToString
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        PickerClear(ChkAll.Visible)
        Me.Close()
    End Sub

    ''' <summary>Ticks or unticks the rows the current filter shows.</summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        PickerTickAll(DGV, TickCol, ChkAll.Checked)
    End Sub

    ''' <summary>
    ''' Opens the definition form in new mode (Fnew) and reloads the list, so the new row can be picked.
    ''' The form is found by name, since it may be missing from the build. A list without one (its new
    ''' button is disabled) opens nothing.
    ''' </summary>
    Private Sub BtnNewP_Click(sender As Object, e As EventArgs) Handles BtnNewP.Click
        If NewForm = "" OrElse Not PickerOpenNew(NewForm, Me.Name) Then Exit Sub
        FillList()
        SetFilter()
        TxtSearch.Focus()
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        PickerRowNumber(DGV, e)
    End Sub
End Class
