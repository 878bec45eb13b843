Imports System.Data.SqlClient
''' <summary>
''' Picker over Define_People. The pick comes back in IdKala, Tmp_Namkala (and TmpTell1, TmpTell2,
''' TmpAddress), or in AllSelectKala when the caller shows ChkAll and Cln_select.
''' </summary>
Public Class People_List
    Dim Ds As New DataSet
    Dim dv As New DataView
    ''' <summary>The form that opened the list (the active form when it loads).</summary>
    Dim CallerForm As Form
    ''' <summary>"1" lists inactive people too (Activ = 0); anything else lists only active ones.</summary>
    Public Condition2 As String = ""
    ''' <summary>Group name (Define_Group_P.nam) the list is limited to; empty for all groups.</summary>
    Public GroupName As String = ""
    ''' <summary>Province, city and region names (Define_Ostan, Define_City, Define_Part) the list is limited to; empty for all.</summary>
    Public OstanName As String = ""
    Public CityName As String = ""
    Public PartName As String = ""
    ''' <summary>A condition fragment the caller appends as it is (it starts with AND).</summary>
    Public SalaryPersonnel_Conditon As String = ""

    ''' <summary>
    ''' ChkAll.Visible is the mode switch, set by the caller before ShowDialog: False returns one
    ''' row through the shared IdKala and Tmp_Namkala, True returns the ticked rows in AllSelectKala.
    ''' </summary>
    Private Sub People_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CallerForm = Form.ActiveForm
        PickerClear(ChkAll.Visible)
        TmpTell1 = ""
        TmpTell2 = ""
        TmpAddress = ""
        FillList()
        SetFilter()
        TxtSearch.Focus()
        TxtSearch.SelectionStart = TxtSearch.TextLength
    End Sub

    Private Sub FillList()
        Try
            Ds.Clear()
            Dim Sql As String = "SELECT Define_People.Id ,Define_People.Nam ,isnull(Define_People.refrence,'') AS refrence ,isnull(Define_People.Tell1,'') AS Tell1 ,isnull(Define_People.Tell2,'') AS Tell2 ,isnull(Define_People.Address,'') AS Address ,isnull(Define_Group_P.nam,'') AS GroupName " &
                "FROM Define_People LEFT JOIN Define_Group_P ON Define_Group_P.Id = Define_People.IdGroup " &
                "LEFT JOIN Define_Ostan ON Define_Ostan.Code = Define_People.IdOstan " &
                "LEFT JOIN Define_City ON Define_City.Code = Define_People.IdCity AND Define_City.IdOstan = Define_People.IdOstan " &
                "LEFT JOIN Define_Part ON Define_Part.Code = Define_People.IdPart AND Define_Part.IdOstan = Define_People.IdOstan AND Define_Part.IdCity = Define_People.IdCity WHERE 1 = 1"
            If Condition2 <> "1" Then Sql &= " AND Define_People.Activ = 1"
            If GroupName <> "" Then Sql &= " AND Define_Group_P.nam = @GroupName"
            If OstanName <> "" Then Sql &= " AND Define_Ostan.NamO = @OstanName"
            If CityName <> "" Then Sql &= " AND Define_City.NamCI = @CityName"
            If PartName <> "" Then Sql &= " AND Define_Part.NamP = @PartName"
            Sql &= SalaryPersonnel_Conditon & " ORDER BY Define_People.Nam"
            Using Da As New SqlDataAdapter(Sql, DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@GroupName", GroupName)
                Da.SelectCommand.Parameters.AddWithValue("@OstanName", OstanName)
                Da.SelectCommand.Parameters.AddWithValue("@CityName", CityName)
                Da.SelectCommand.Parameters.AddWithValue("@PartName", PartName)
                Da.Fill(Ds, "List")
            End Using
            ' Only the designer columns appear, bound through their DataPropertyName.
            DGV.AutoGenerateColumns = False
            dv = Ds.Tables("List").DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "People_List", "FillList")
        End Try
    End Sub

    ''' <summary>Shows the rows whose Nam or Id or refrence or Tell1 or Tell2 contain the search text.</summary>
    Private Sub SetFilter()
        Try
            dv.RowFilter = PickerLike(TxtSearch.Text, "Convert(Nam, 'System.String')", "Convert(Id, 'System.String')", "Convert(refrence, 'System.String')", "Convert(Tell1, 'System.String')", "Convert(Tell2, 'System.String')")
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

    Private Sub People_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
            TmpTell1 = DGV("Cln_Tell1", R).Value.ToString
            TmpTell2 = DGV("Cln_Tell2", R).Value.ToString
            TmpAddress = DGV("Cln_Address", R).Value.ToString
            PickerToFloating(CallerForm)
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "People_List", "PickRow")
        End Try
    End Sub

    Private Sub AddSelected(I As Integer)
        ReDim Preserve AllSelectKala(AllSelectKala.Length)
        AllSelectKala(AllSelectKala.Length - 1).IdKala = CLng(DGV("Cln_Id", I).Value)
        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value.ToString
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        PickerClear(ChkAll.Visible)
        TmpTell1 = ""
        TmpTell2 = ""
        TmpAddress = ""
        Me.Close()
    End Sub

    ''' <summary>Ticks or unticks the rows the current filter shows.</summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        PickerTickAll(DGV, "Cln_select", ChkAll.Checked)
    End Sub

    ''' <summary>
    ''' Opens DefinePeople in new mode (Fnew) and reloads the list, so the new row can be picked.
    ''' The form is found by name, since it may be missing from the build.
    ''' </summary>
    Private Sub BtnNewP_Click(sender As Object, e As EventArgs) Handles BtnNewP.Click
        If Not PickerOpenNew("DefinePeople", "People_List") Then Exit Sub
        FillList()
        SetFilter()
        TxtSearch.Focus()
    End Sub

    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        PickerRowNumber(DGV, e)
    End Sub
End Class
