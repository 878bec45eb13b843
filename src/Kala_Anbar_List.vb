Imports System.Data.SqlClient

''' <summary>
''' Picks a goods item (active Define_Kala rows) with its prices, in the user's warehouse (SettingProgram.IdAnbar,
''' else the first one; SelectAnbarId when set). IdKala, Tmp_Namkala, Manualid, the group names, DK, DK_KOL,
''' DK_JOZ, TmpVahed, Idanbar and namAnbar get the chosen row. Prices are those of the city of tempidPeople, if any.
''' ChkAll.Visible, set by the caller before ShowDialog, lets several rows be ticked in Cln_Select; they
''' come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands back the current row.
''' </summary>
Public Class Kala_Anbar_List
    ''' <summary>The column the list is sorted by, from the saved SortList setting; empty keeps the query order.</summary>
    Dim SortColumn As String = ""
    ''' <summary>The rows read from the database; its Sel column holds the ticks of Cln_Select.</summary>
    Dim Dt As New DataTable

    Private Sub Kala_Anbar_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        PickerClear(True)
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        Manualid = ""
        TmpVahed = ""
        Idanbar = 0
        namAnbar = ""
        ApplySetting()
        ' As the setting forms do: no purchase price when it is not to be shown, and fewer prices in the light version.
        If DoNotShowFeBuy Then DGV.Columns("Cln_LatestBuyFe").Visible = False
        If Ver5Light_State = 1 Then
            DGV.Columns("Cln_BigCost").Visible = False
            DGV.Columns("Cln_EndCost").Visible = False
        End If
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            Using Da As New SqlDataAdapter("DECLARE @IdAnbar BIGINT = CASE WHEN @SelectAnbar <> 0 THEN @SelectAnbar ELSE isnull((SELECT TOP 1 IdAnbar FROM SettingProgram WHERE IdUser = @IdUser), (SELECT TOP 1 Id FROM Define_Anbar)) END; DECLARE @IdCity BIGINT = isnull((SELECT TOP 1 IdCity FROM Define_People WHERE ID = @IdPeople), 0); SELECT Define_Kala.Id, isnull(Define_Kala.Ex_Date, '') AS IdManual, Define_Kala.Nam, Define_Kala.IdCodeOne, Define_Kala.IdCodeTwo, Define_OneGroup.NamOne, Define_TwoGroup.NamTwo, isnull(Define_Kala.DK, 0) AS DK, isnull(Define_Kala.DK_KOL, 0) AS DK_KOL, isnull(Define_Kala.DK_JOZ, 0) AS DK_JOZ, isnull(Define_Vahed.Nam, '') AS Vahed, Define_Kala.Cashing, @IdAnbar AS IdAnbar, isnull((SELECT TOP 1 Nam FROM Define_Anbar WHERE ID = @IdAnbar), '') AS NamAnbar, isnull((SELECT TOP 1 BarCode FROM Define_MultyBarcod WHERE Define_MultyBarcod.idkala = Define_Kala.Id), '') AS Barcode, isnull(Cost.CostSmalKala, 0) AS SmallCost, isnull(Cost.CostBigKala, 0) AS BigCost, isnull(Cost.EndCost, 0) AS EndCost, isnull((SELECT TOP 1 KalaFactorBuy.Fe FROM KalaFactorBuy INNER JOIN ListFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor WHERE ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 AND KalaFactorBuy.IdKala = Define_Kala.Id ORDER BY ListFactorBuy.D_date DESC), 0) AS LatestBuyFe, isnull(Define_Kala.DescribKala, '') AS DescribKala FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne LEFT JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed OUTER APPLY (SELECT TOP 1 CostSmalKala, CostBigKala, EndCost FROM Define_CostKala WHERE Define_CostKala.IdKala = Define_Kala.Id AND (@IdCity = 0 OR Define_CostKala.IdCity = @IdCity) ORDER BY Define_CostKala.IdCity) AS Cost WHERE Define_Kala.Activ = 0 ORDER BY NamOne, NamTwo, Nam", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@SelectAnbar", SelectAnbarId)
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.SelectCommand.Parameters.AddWithValue("@IdPeople", tempidPeople)
                Da.Fill(Dt)
            End Using
            Dt.Columns.Add("Sel", GetType(Boolean))
            For Each R As DataRow In Dt.Rows : R("Sel") = False : Next
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt.DefaultView
            If SortColumn <> "" Then Dt.DefaultView.Sort = SortColumn
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List", "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose name, codes, barcode or groups contain the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim Search As String = PickerLike(TxtSearch.Text.Trim, "Nam", "IdManual", "Convert(Id, 'System.String')", "Barcode", "NamOne", "NamTwo")
            If Search <> "" Then Search = "(" & Search & ")"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List", "SetFilter")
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
                        .IdAnbar = D("IdAnbar")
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
                Idanbar = D("IdAnbar")
                namAnbar = D("NamAnbar").ToString
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List", "Choose")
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
        Idanbar = 0
        namAnbar = ""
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
    ''' Shows the grid columns as the user saved them in FrmKalaAnbarListSetting (table KalaListSetting, FrmName
    ''' 'Kala_Anbar_List'). A column with no saved row keeps its designer state, which is that form's default.
    ''' </summary>
    Private Sub ApplySetting()
        Try
            Creat_Table_KalaListSetting()
            Dim DtSetting As New DataTable
            Using Da As New SqlDataAdapter("SELECT ObjType, ObjName, ObjValue FROM KalaListSetting WHERE FrmName = @FrmName AND IdUser = @IdUser", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@FrmName", "Kala_Anbar_List")
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(DtSetting)
            End Using
            For Each R As DataRow In DtSetting.Rows
                ' The sort row holds the index of the setting form's CmbSort item.
                If R("ObjType").ToString = "SortList" Then
                    Dim SortBy() As String = {"Id", "IdManual", "Nam", "NamOne", "NamTwo", "NamAnbar"}
                    Dim i As Integer = CInt(Val(R("ObjValue").ToString))
                    If i >= 0 And i < SortBy.Length Then SortColumn = SortBy(i)
                    Continue For
                End If
                Dim Cln As String = ""
                Select Case R("ObjName").ToString
                    Case "CkhNam" : Cln = "Cln_Nam"
                    Case "ChkBarcode" : Cln = "Cln_Barcode"
                    Case "ChkIdKala" : Cln = "Cln_Id"
                    Case "ChkDkJoz" : Cln = "Cln_DkJoz"
                    Case "ChkBigCost" : Cln = "Cln_BigCost"
                    Case "ChkSmallCost" : Cln = "Cln_SmallCost"
                    Case "ChkOneGroup" : Cln = "Cln_OneGroup"
                    Case "ChkTwoGroup" : Cln = "Cln_TwoGroup"
                    Case "ChkEndCost" : Cln = "Cln_EndCost"
                    Case "ChkLatestBuyFe" : Cln = "Cln_LatestBuyFe"
                    Case "ChkCashing" : Cln = "Cln_Cashing"
                    Case "ChkDescribKala" : Cln = "Cln_DescribKala"
                    Case "ChkExDate" : Cln = "Cln_IdManual"
                    Case "ChkNamAnbar" : Cln = "Cln_NamAnbar"
                End Select
                If Cln <> "" Then DGV.Columns(Cln).Visible = CBool(R("ObjValue"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List", "ApplySetting")
        End Try
    End Sub

    Private Sub BtnSetting_Click(sender As Object, e As EventArgs) Handles BtnSetting.Click
        Using F As New FrmKalaAnbarListSetting
            F.ShowDialog()
        End Using
        ApplySetting()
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
