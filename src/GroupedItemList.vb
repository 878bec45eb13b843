Imports System.Data.SqlClient
''' <summary>
''' Picker over Define_<Kind> with its main group (Define_One<Kind>), shared by Amval_List, Charge_List,
''' Daramad_List and Sarmayeh_List. The pick comes back in IdKala, Tmp_Namkala and Tmp_OneGroup (the
''' group name), or in AllSelectKala when the caller shows ChkAll and Cln_select.
''' </summary>
Partial Public Class GroupedItemList
    ''' <summary>The table suffix (Amval, Charge, Daramad, Sarmayeh); Define<Kind> is its definition form.</summary>
    Private ReadOnly Kind As String
    Dim Ds As New DataSet
    Dim dv As New DataView
    ''' <summary>The form that opened the list (the active form when it loads).</summary>
    Dim CallerForm As Form

    Protected Sub New(ByVal Kind As String, ByVal NamCaption As String, ByVal ListCaption As String)
        Me.Kind = Kind
        InitializeComponent(NamCaption, ListCaption)
    End Sub

    ''' <summary>
    ''' ChkAll.Visible is the mode switch, set by the caller before ShowDialog: False returns one
    ''' row through the shared IdKala and Tmp_Namkala, True returns the ticked rows in AllSelectKala.
    ''' </summary>
    Private Sub GroupedItemList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CallerForm = Form.ActiveForm
        PickerClear(ChkAll.Visible)
        Tmp_OneGroup = ""
        FillList()
        SetFilter()
        TxtSearch.Focus()
        TxtSearch.SelectionStart = TxtSearch.TextLength
    End Sub

    Private Sub FillList()
        Try
            dv = PickerFillView(Ds, "SELECT Define_" & Kind & ".Id ,Define_" & Kind & ".Nam ,isnull(Define_" & Kind & ".refrence,'') AS refrence ,isnull(Define_One" & Kind & ".NamOne,'') AS NamOne FROM Define_" & Kind & " LEFT JOIN Define_One" & Kind & " ON Define_One" & Kind & ".Id = Define_" & Kind & ".IdOne ORDER BY Define_" & Kind & ".Nam", DGV)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "FillList")
        End Try
    End Sub

    ''' <summary>Shows the rows whose Nam or Id or NamOne or refrence contain the search text.</summary>
    Private Sub SetFilter()
        Try
            dv.RowFilter = PickerLike(TxtSearch.Text, "Convert(Nam, 'System.String')", "Convert(Id, 'System.String')", "Convert(NamOne, 'System.String')", "Convert(refrence, 'System.String')")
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

    Private Sub GroupedItemList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        PickerKeyDown(e, AddressOf PickRow, Sub() BtnExit_Click(Nothing, Nothing), Sub() If BtnNewP.Enabled Then BtnNewP_Click(Nothing, Nothing), AddressOf ReadAgain)
    End Sub

    Private Sub ReadAgain()
        FillList()
        SetFilter()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex >= 0 AndAlso DGV.Columns(e.ColumnIndex).Name <> "Cln_select" Then PickRow()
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
                PickerTickedRows(DGV, "Cln_select", R, AddressOf AddSelected)
            End If
            IdKala = CLng(DGV("Cln_Id", R).Value)
            Tmp_Namkala = DGV("Cln_Nam", R).Value.ToString
            Tmp_OneGroup = DGV("Cln_NamOne", R).Value.ToString
            PickerToFloating(CallerForm)
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "PickRow")
        End Try
    End Sub

    Private Sub AddSelected(I As Integer)
        ReDim Preserve AllSelectKala(AllSelectKala.Length)
        AllSelectKala(AllSelectKala.Length - 1).IdKala = CLng(DGV("Cln_Id", I).Value)
        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value.ToString
        AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV("Cln_NamOne", I).Value.ToString
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        PickerClear(ChkAll.Visible)
        Tmp_OneGroup = ""
        Me.Close()
    End Sub

    ''' <summary>Ticks or unticks the rows the current filter shows.</summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        PickerTickAll(DGV, "Cln_select", ChkAll.Checked)
    End Sub

    ''' <summary>
    ''' Opens Define<Kind> in new mode (Fnew) and reloads the list, so the new row can be picked.
    ''' The form is found by name, since it may be missing from the build.
    ''' </summary>
    Private Sub BtnNewP_Click(sender As Object, e As EventArgs) Handles BtnNewP.Click
        If Not PickerOpenNew("Define" & Kind, Me.Name) Then Exit Sub
        FillList()
        SetFilter()
        TxtSearch.Focus()
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        PickerRowNumber(DGV, e)
    End Sub
End Class
