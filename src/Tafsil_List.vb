Imports System.Data.SqlClient
''' <summary>
''' Picker over the detail (tafsil) rows of Define_Coding, whatever their ledger. The pick comes back in
''' tempidTafsil (the account code), tempNameTafsil, tempidMoein and tempNameMoein; opened from
''' FrmFloatingCodingList it also fills the code and name cells of that list's current row.
''' </summary>
Public Class Tafsil_List
    Dim Ds As New DataSet
    Dim dv As New DataView
    ''' <summary>The form that opened the list (the active form when it loads).</summary>
    Dim CallerForm As Form

    ''' <summary>
    ''' ChkAll.Visible is the mode switch, set by the caller before ShowDialog: False returns one
    ''' row through the shared IdKala and Tmp_Namkala, True returns the ticked rows in AllSelectKala.
    ''' </summary>
    Private Sub Tafsil_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CallerForm = Form.ActiveForm
        tempidTafsil = ""
        tempNameTafsil = ""
        tempidMoein = ""
        tempNameMoein = ""
        If ChkAll.Visible = True Then ReDim AllSelectKala(-1)
        FillList()
        SetFilter()
        TxtSearch.Focus()
        TxtSearch.SelectionStart = TxtSearch.TextLength
    End Sub

    Private Sub FillList()
        Try
            dv = PickerFillView(Ds, "SELECT c.refrence ,c.Nam ,c.Idmoein ,isnull((SELECT TOP 1 m.Nam FROM Define_Coding m WHERE m.Idgroup = c.Idgroup AND m.idKol = c.idKol AND m.Idmoein = c.Idmoein AND m.IdTafsil = 0),'') AS MoeinName FROM Define_Coding c WHERE c.IdTafsil <> 0 ORDER BY c.refrence", DGV)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Tafsil_List", "FillList")
        End Try
    End Sub

    ''' <summary>Shows the rows whose Nam or refrence or MoeinName contain the search text.</summary>
    Private Sub SetFilter()
        Try
            dv.RowFilter = PickerLike(TxtSearch.Text, "Convert(Nam, 'System.String')", "Convert(refrence, 'System.String')", "Convert(MoeinName, 'System.String')")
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

    Private Sub Tafsil_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
            tempidTafsil = DGV("Cln_refrence", R).Value.ToString
            tempNameTafsil = DGV("Cln_Nam", R).Value.ToString
            tempidMoein = DGV("Cln_Idmoein", R).Value.ToString
            tempNameMoein = DGV("Cln_MoeinName", R).Value.ToString
            If CallerForm IsNot Nothing AndAlso CallerForm.Name = "FrmFloatingCodingList" Then
                Dim G = CallerForm.Controls.Find("DGV1", True)
                If G.Length > 0 AndAlso CType(G(0), DataGridView).CurrentRow IsNot Nothing Then
                    Dim Row As DataGridViewRow = CType(G(0), DataGridView).CurrentRow
                    Row.Cells("Cln_TafsilCode").Value = tempidTafsil
                    Row.Cells("Cln_TafsilName").Value = tempNameTafsil
                End If
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Tafsil_List", "PickRow")
        End Try
    End Sub

    Private Sub AddSelected(I As Integer)
        ReDim Preserve AllSelectKala(AllSelectKala.Length)
        AllSelectKala(AllSelectKala.Length - 1).IdKala = CLng(DGV("Cln_refrence", I).Value)
        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value.ToString
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        tempidTafsil = ""
        tempNameTafsil = ""
        tempidMoein = ""
        tempNameMoein = ""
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

    ''' <summary>Loads every detail row, whatever its ledger code (the only listing this picker has).</summary>
    Public Sub GetAllTafsilWithoutKolCode()
        FillList()
    End Sub
End Class
