Imports System.Data.SqlClient

''' <summary>
''' Picks a goods item (Define_Kala, active ones): IdKala, Tmp_Namkala, Manualid, Tmp_OneGroup, Tmp_TwoGroup,
''' IdcodeOne_Kala, Idcodetwo_Kala, DK, DK_KOL, DK_JOZ and TmpVahed get the chosen row.
''' strone and strtwo limit the list to a main and a sub group by name; JustStoreProduct to the goods of the
''' web shop (StoreDefineProduct); DtCategory (Id, Name) offers the catalog categories in CmbCategory.
''' ChkAll.Visible, set by the caller before ShowDialog, lets several rows be ticked in Cln_Select; they
''' come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands back the current row.
''' </summary>
Public Class Kala_List
    ''' <summary>Main and sub group names the list is limited to; empty means all.</summary>
    Public strone As String = ""
    Public strtwo As String = ""
    ''' <summary>Lists only the goods of the web shop.</summary>
    Public JustStoreProduct As Boolean = False
    ''' <summary>Catalog categories (Id, Name) to filter by; Nothing or empty hides CmbCategory.</summary>
    Public DtCategory As DataTable
    ''' <summary>The rows read from the database; its Sel column holds the ticks of Cln_Select.</summary>
    Dim Dt As New DataTable

    Private Sub Kala_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        PickerClear(True)
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        Manualid = ""
        TmpVahed = ""
        ApplySetting()
        ' Category 0 stands for all goods.
        If DtCategory IsNot Nothing AndAlso DtCategory.Rows.Count > 0 Then
            Dim DtC As DataTable = DtCategory.Copy
            Dim R0 As DataRow = DtC.NewRow
            R0("Id") = 0 : R0("Name") = "همه دسته ها"
            DtC.Rows.InsertAt(R0, 0)
            CmbCategory.DisplayMember = "Name"
            CmbCategory.ValueMember = "Id"
            CmbCategory.DataSource = DtC
            CmbCategory.Visible = True
        End If
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            PickerFill(Dt, "SELECT Define_Kala.Id, isnull(Define_Kala.Ex_Date, '') AS IdManual, Define_Kala.Nam, Define_Kala.IdCodeOne, Define_Kala.IdCodeTwo, Define_OneGroup.NamOne, Define_TwoGroup.NamTwo, isnull(Define_Kala.DK, 0) AS DK, isnull(Define_Kala.DK_KOL, 0) AS DK_KOL, isnull(Define_Kala.DK_JOZ, 0) AS DK_JOZ, isnull(Define_Vahed.Nam, '') AS Vahed, Define_Kala.Cashing FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne LEFT JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed WHERE Define_Kala.Activ = 0" & If(JustStoreProduct, " AND Define_Kala.Id IN (SELECT IdKala FROM StoreDefineProduct)", "") & " ORDER BY NamOne, NamTwo, Nam", DGV)
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_List", "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose name, codes or groups contain the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim Search As String = PickerLike(TxtSearch.Text.Trim, "Nam", "IdManual", "Convert(Id, 'System.String')", "NamOne", "NamTwo")
            If Search <> "" Then Search = "(" & Search & ")"
            If strone <> "" Then Search = If(Search = "", "", Search & " AND ") & "NamOne = '" & strone.Replace("'", "''") & "'"
            If strtwo <> "" Then Search = If(Search = "", "", Search & " AND ") & "NamTwo = '" & strtwo.Replace("'", "''") & "'"
            If CategoryKala <> "" Then Search = If(Search = "", "", Search & " AND ") & "Id IN (" & CategoryKala & ")"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_List", "SetFilter")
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
            If ChkAll.Visible Then
                Dim Rows() As DataRow = PickerChosen(Dt, DGV)
                ReDim AllSelectKala(Rows.Length - 1)
                For i As Integer = 0 To Rows.Length - 1
                    Dim D As DataRow = Rows(i)
                    With AllSelectKala(i)
                        .IdKala = D("Id")
                        .Namekala = D("Nam").ToString
                        .IdCodeOne = D("IdCodeOne")
                        .OneGroup = D("NamOne").ToString
                        .TwoGroup = D("NamTwo").ToString
                        .Vahed = D("Vahed").ToString
                        .Dk = D("DK")
                        .DK_KOL = D("DK_KOL")
                        .DK_JOZ = D("DK_JOZ")
                    End With
                Next
            Else
                Dim D As DataRow = CType(DGV.CurrentRow.DataBoundItem, DataRowView).Row
                IdKala = D("Id")
                Tmp_Namkala = D("Nam").ToString
                Manualid = D("IdManual").ToString
                Tmp_OneGroup = D("NamOne").ToString
                Tmp_TwoGroup = D("NamTwo").ToString
                IdcodeOne_Kala = D("IdCodeOne").ToString
                Idcodetwo_Kala = D("IdCodeTwo").ToString
                DK = D("DK")
                DK_KOL = D("DK_KOL")
                DK_JOZ = D("DK_JOZ")
                TmpVahed = D("Vahed").ToString
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_List", "Choose")
        End Try
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Choose()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        PickerClear(True)
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        Manualid = ""
        TmpVahed = ""
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not TypeOf DGV.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Choose()
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        ' Ticks or clears every row the search shows.
        PickerTickAll(Dt.DefaultView, ChkAll.Checked)
    End Sub

    Private Sub BtnNewKala_Click(sender As Object, e As EventArgs) Handles BtnNewKala.Click
        Try
            ' The definition form is found by its name, as the menu opens forms, and the list is read
            ' again afterwards so a new row shows.
            Using F As Form = CType(Reflection.Assembly.GetExecutingAssembly().CreateInstance(GetType(Kala_List).Namespace & ".DefineKala"), Form)
                If F IsNot Nothing Then F.ShowDialog()
            End Using
            GetData()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_List", "BtnNewKala_Click")
        End Try
    End Sub

    ''' <summary>Comma-joined ids of the goods in the category chosen in CmbCategory; empty means all.</summary>
    Dim CategoryKala As String = ""

    Private Sub CmbCategory_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCategory.SelectionChangeCommitted
        Try
            CategoryKala = ""
            If Val(CmbCategory.SelectedValue.ToString) <> 0 Then
                Dim DtK As New DataTable
                Using Da As New SqlDataAdapter("SELECT DISTINCT IdKala FROM CatalogKalaCategoryR WHERE IdCategory = @IdCategory", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@IdCategory", CLng(Val(CmbCategory.SelectedValue.ToString)))
                    Da.Fill(DtK)
                End Using
                ' A category with no goods matches nothing (id 0).
                CategoryKala = "0"
                For Each R As DataRow In DtK.Rows
                    CategoryKala &= "," & R("IdKala").ToString
                Next
            End If
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_List", "CmbCategory_SelectionChangeCommitted")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the grid columns as the user saved them in FrmKalaListSetting (table KalaListSetting, FrmName
    ''' 'Kala_List'). A column with no saved row keeps its designer state, which is that form's default.
    ''' </summary>
    Private Sub ApplySetting()
        Try
            Creat_Table_KalaListSetting()
            Dim DtSetting As New DataTable
            Using Da As New SqlDataAdapter("SELECT ObjType, ObjName, ObjValue FROM KalaListSetting WHERE FrmName = @FrmName AND IdUser = @IdUser", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@FrmName", "Kala_List")
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(DtSetting)
            End Using
            For Each R As DataRow In DtSetting.Rows
                Dim Cln As String = ""
                Select Case R("ObjName").ToString
                    Case "CkhNam" : Cln = "Cln_Nam"
                    Case "ChkIdKala" : Cln = "Cln_Id"
                    Case "ChkIdManual" : Cln = "Cln_IdManual"
                    Case "ChkOneGroup" : Cln = "Cln_OneGroup"
                    Case "ChkTwoGroup" : Cln = "Cln_TwoGroup"
                    Case "ChkCashing" : Cln = "Cln_Cashing"
                End Select
                If Cln <> "" Then DGV.Columns(Cln).Visible = CBool(R("ObjValue"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_List", "ApplySetting")
        End Try
    End Sub

    Private Sub BtnSetting_Click(sender As Object, e As EventArgs) Handles BtnSetting.Click
        Using F As New FrmKalaListSetting
            F.ShowDialog()
        End Using
        ApplySetting()
    End Sub

    ''' <summary>
    ''' Enter and F2 choose, Escape cancels, F5 reads the list again; Up and Down move through the grid
    ''' while the search box has the focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Enter, Keys.F2
                Choose()
                Return True
            Case Keys.Escape
                BtnExit_Click(Nothing, Nothing)
                Return True
            Case Keys.F3
                If BtnNewKala.Enabled Then BtnNewKala_Click(Nothing, Nothing)
                Return True
            Case Keys.F5
                GetData()
                Return True
            Case Keys.Up, Keys.Down
                If TxtSearch.Focused AndAlso DGV.RowCount > 0 Then
                    Dim i As Integer = If(DGV.CurrentRow Is Nothing, 0, DGV.CurrentRow.Index + If(keyData = Keys.Down, 1, -1))
                    If i >= 0 AndAlso i < DGV.RowCount Then
                        For Each C As DataGridViewColumn In DGV.Columns
                            If C.Visible Then
                                DGV.CurrentCell = DGV(C.Index, i)
                                Exit For
                            End If
                        Next
                    End If
                    Return True
                End If
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
