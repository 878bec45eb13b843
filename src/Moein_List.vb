Imports System.Data.SqlClient
''' <summary>
''' Picker over the ledger (moein) rows of Define_Coding: Idmoein is set and IdTafsil is 0. The pick
''' comes back in temprefrence, tempNameMoein, tempidGroup, tempidkol and tempidMoein.
''' </summary>
Public Class Moein_List
    Dim Ds As New DataSet
    Dim dv As New DataView
    ''' <summary>The form that opened the list (the active form when it loads).</summary>
    Dim CallerForm As Form

    ''' <summary>
    ''' ChkAll.Visible is the mode switch, set by the caller before ShowDialog: False returns one
    ''' row through the shared IdKala and Tmp_Namkala, True returns the ticked rows in AllSelectKala.
    ''' </summary>
    Private Sub Moein_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CallerForm = Form.ActiveForm
        temprefrence = ""
        tempNameMoein = ""
        tempidGroup = ""
        tempidkol = ""
        tempidMoein = ""
        If ChkAll.Visible = True Then ReDim AllSelectKala(-1)
        FillList()
        SetFilter()
        TxtSearch.Focus()
        TxtSearch.SelectionStart = TxtSearch.TextLength
    End Sub

    Private Sub FillList()
        Try
            dv = PickerFillView(Ds, "SELECT refrence ,Nam ,Idgroup ,idKol ,Idmoein FROM Define_Coding WHERE Idmoein <> 0 AND IdTafsil = 0 ORDER BY refrence", DGV)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Moein_List", "FillList")
        End Try
    End Sub

    ''' <summary>Shows the rows whose Nam or refrence contain the search text.</summary>
    Private Sub SetFilter()
        Try
            dv.RowFilter = PickerLike(TxtSearch.Text, "Convert(Nam, 'System.String')", "Convert(refrence, 'System.String')")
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

    Private Sub Moein_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
            temprefrence = DGV("Cln_refrence", R).Value.ToString
            tempNameMoein = DGV("Cln_Nam", R).Value.ToString
            tempidGroup = DGV("Cln_Idgroup", R).Value.ToString
            tempidkol = DGV("Cln_idKol", R).Value.ToString
            tempidMoein = DGV("Cln_Idmoein", R).Value.ToString
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Moein_List", "PickRow")
        End Try
    End Sub

    Private Sub AddSelected(I As Integer)
        ReDim Preserve AllSelectKala(AllSelectKala.Length)
        AllSelectKala(AllSelectKala.Length - 1).IdKala = CLng(DGV("Cln_refrence", I).Value)
        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value.ToString
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        temprefrence = ""
        tempNameMoein = ""
        tempidGroup = ""
        tempidkol = ""
        tempidMoein = ""
        If ChkAll.Visible = True Then ReDim AllSelectKala(-1)
        Me.Close()
    End Sub

    ''' <summary>Ticks or unticks the rows the current filter shows.</summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        PickerTickAll(DGV, "Cln_select", ChkAll.Checked)
    End Sub

    ''' <summary>The new button is disabled in this list; it opens nothing.</summary>
    Private Sub BtnNewP_Click(sender As Object, e As EventArgs) Handles BtnNewP.Click
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        PickerRowNumber(DGV, e)
    End Sub
End Class
