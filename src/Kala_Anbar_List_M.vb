Imports System.Data.SqlClient

''' <summary>
''' Picks a goods item with its stock in a warehouse (SelectAnbarId when set, else every warehouse), per batch and
''' expiry date when those are kept (ExpState, PartNumber). The stock is summed from opening stock, transfers,
''' purchases, sales, their returns and damage. TxtStateShowKala "0" lists every stock row; any other value
''' only the rows with stock. IdKala, Tmp_Namkala, Manualid, the group names, DK, DK_KOL, DK_JOZ, TmpVahed,
''' Idanbar, namAnbar, KolCount, JozCount, BatchNumber, TmpShamsiEXP and TmpMiladiEXP get the chosen row.
''' ChkAll.Visible, set by the caller before ShowDialog, lets several rows be ticked in Cln_Select; they
''' come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands back the current row.
''' </summary>
Public Class Kala_Anbar_List_M
    ''' <summary>The column the list is sorted by, from the saved SortList setting; empty keeps the query order.</summary>
    Dim SortColumn As String = ""
    ''' <summary>The rows read from the database; its Sel column holds the ticks of Cln_Select.</summary>
    Dim Dt As New DataTable

    Private Sub Kala_Anbar_List_M_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        PickerClear(True)
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        Manualid = ""
        TmpVahed = ""
        Idanbar = 0
        namAnbar = ""
        KolCount = 0
        JozCount = 0
        BatchNumber = ""
        TmpShamsiEXP = ""
        TmpMiladiEXP = ""
        ApplySetting()
        ' As the setting forms do: no purchase price when it is not to be shown, and fewer prices in the light version.
        If DoNotShowFeBuy Then DGV.Columns("Cln_LatestBuyFe").Visible = False
        If Ver5Light_State = 1 Then
            DGV.Columns("Cln_BigCost").Visible = False
            DGV.Columns("Cln_EndCost").Visible = False
        End If
        ' Batch and expiry columns only where they are kept.
        If ExpState <> 1 Then DGV.Columns("Cln_Batch").Visible = False
        If ExpState <> 1 And PartNumber <> 1 Then
            DGV.Columns("Cln_ShamsiExp").Visible = False
            DGV.Columns("Cln_MiladiExp").Visible = False
        End If
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            Using Da As New SqlDataAdapter(StockSql(), DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdAnbar", SelectAnbarId)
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
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List_M", "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose name, codes, barcode, groups or batch contain the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim Search As String = PickerLike(TxtSearch.Text.Trim, "Nam", "IdManual", "Convert(Id, 'System.String')", "Barcode", "NamOne", "NamTwo", "Batch")
            If Search <> "" Then Search = "(" & Search & ")"
            If TxtStateShowKala.Text <> "0" Then Search = If(Search = "", "", Search & " AND ") & "Qty > 0"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List_M", "SetFilter")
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
                        .KolCount = D("KolCount")
                        .JozCount = D("JozCount")
                        .Batch = D("Batch").ToString
                        .ShamsiExp = D("ShamsiExp").ToString
                        .MiladiExp = D("MiladiExp").ToString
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
                KolCount = D("KolCount")
                JozCount = D("JozCount")
                BatchNumber = D("Batch").ToString
                TmpShamsiEXP = D("ShamsiExp").ToString
                TmpMiladiEXP = D("MiladiExp").ToString
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List_M", "Choose")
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
        KolCount = 0
        JozCount = 0
        BatchNumber = ""
        TmpShamsiEXP = ""
        TmpMiladiEXP = ""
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
    ''' The stock query. Batch and expiry dates come from the documents only when they are kept; otherwise they
    ''' are empty and the stock is one row per goods item and warehouse.
    ''' </summary>
    Private Function StockSql() As String
        Dim ExpColsP As String = ", '', '', ''"
        Dim ExpColsT As String = ExpColsP
        Dim ExpColsB As String = ExpColsP
        If ExpState = 1 Then
            ExpColsP = ", isnull(P.Batch, ''), isnull(P.ShamsiExp, ''), isnull(P.MiladiExp, '')"
            ExpColsT = ", isnull(T.Batch, ''), isnull(T.ShamsiExp, ''), isnull(T.MiladiExp, '')"
            ExpColsB = ", isnull(B.Batch, ''), isnull(B.ShamsiExp, ''), isnull(B.MiladiExp, '')"
        ElseIf PartNumber = 1 Then
            ExpColsP = ", '', isnull(P.ShamsiExp, ''), isnull(P.MiladiExp, '')"
            ExpColsT = ", '', isnull(T.ShamsiExp, ''), isnull(T.MiladiExp, '')"
            ExpColsB = ", '', isnull(B.ShamsiExp, ''), isnull(B.MiladiExp, '')"
        End If
        Return "DECLARE @IdCity BIGINT = isnull((SELECT TOP 1 IdCity FROM Define_People WHERE ID = @IdPeople), 0); WITH Moves (IdKala, IdAnbar, Batch, ShamsiExp, MiladiExp, Qty) AS (SELECT P.IdKala, P.IdAnbar" & ExpColsP & ", Qty = CASE WHEN K.DK = 1 THEN P.Count_Joz ELSE P.Count_Kol END FROM Define_PrimaryKala P JOIN Define_Kala K ON K.Id = P.IdKala UNION ALL SELECT T.IdKala, T.IdOneAnbar" & ExpColsT & ", - (CASE WHEN K.DK = 1 THEN T.Joz ELSE T.Kol END) FROM Tranlate_Anbar T JOIN Define_Kala K ON K.Id = T.IdKala UNION ALL SELECT T.IdKala, T.IdTwoAnbar" & ExpColsT & ", CASE WHEN K.DK = 1 THEN T.Joz ELSE T.Kol END FROM Tranlate_Anbar T JOIN Define_Kala K ON K.Id = T.IdKala UNION ALL SELECT B.IdKala, B.IdAnbar" & ExpColsB & ", (CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END) FROM KalaFactorBuy B JOIN ListFactorBuy L ON L.IdFactor = B.IdFactor JOIN Define_Kala K ON K.Id = B.IdKala WHERE B.Activ = 1 AND L.Activ = 1 AND L.Stat = 0 UNION ALL SELECT B.IdKala, B.IdAnbar" & ExpColsB & ", (CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END) FROM KalaFactorBackSell B JOIN ListFactorBackSell L ON L.IdFactor = B.IdFactor JOIN Define_Kala K ON K.Id = B.IdKala WHERE B.Activ = 1 AND L.Activ = 1 UNION ALL SELECT B.IdKala, B.IdAnbar" & ExpColsB & ", - (CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END) FROM KalaFactorSell B JOIN ListFactorSell L ON L.IdFactor = B.IdFactor JOIN Define_Kala K ON K.Id = B.IdKala WHERE B.Activ = 1 AND L.Activ = 1 AND L.Stat = 3 UNION ALL SELECT B.IdKala, B.IdAnbar" & ExpColsB & ", - (CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END) FROM KalaFactorBackBuy B JOIN ListFactorBackBuy L ON L.IdFactor = B.IdFactor JOIN Define_Kala K ON K.Id = B.IdKala WHERE B.Activ = 1 AND L.Activ = 1 UNION ALL SELECT B.IdKala, B.IdAnbar" & ExpColsB & ", - (CASE WHEN K.DK = 1 THEN B.JozCount ELSE B.KolCount END) FROM KalaFactorDamage B JOIN ListFactorDamage L ON L.IdFactor = B.IdFactor JOIN Define_Kala K ON K.Id = B.IdKala WHERE B.Activ = 1 AND L.Activ = 1), " &
            "Stock AS (SELECT IdKala, IdAnbar, Batch, ShamsiExp, MiladiExp, Qty = round(SUM(Qty), 3) FROM Moves WHERE @IdAnbar = 0 OR IdAnbar = @IdAnbar GROUP BY IdKala, IdAnbar, Batch, ShamsiExp, MiladiExp) " &
            "SELECT Define_Kala.Id, isnull(Define_Kala.Ex_Date, '') AS IdManual, Define_Kala.Nam, Define_Kala.IdCodeOne, Define_Kala.IdCodeTwo, Define_OneGroup.NamOne, Define_TwoGroup.NamTwo, isnull(Define_Kala.DK, 0) AS DK, isnull(Define_Kala.DK_KOL, 0) AS DK_KOL, isnull(Define_Kala.DK_JOZ, 0) AS DK_JOZ, isnull(Define_Vahed.Nam, '') AS Vahed, Define_Kala.Cashing, Stock.IdAnbar, isnull(Define_Anbar.Nam, '') AS NamAnbar, Stock.Batch, Stock.ShamsiExp, Stock.MiladiExp, Stock.Qty" &
            ", KolCount = CASE WHEN Define_Kala.DK = 1 THEN isnull(round(Stock.Qty / NULLIF(Define_Kala.DK_JOZ, 0), 3), 0) ELSE Stock.Qty END, JozCount = CASE WHEN Define_Kala.DK = 1 THEN Stock.Qty ELSE 0 END" &
            ", isnull((SELECT TOP 1 BarCode FROM Define_MultyBarcod WHERE Define_MultyBarcod.idkala = Define_Kala.Id), '') AS Barcode, isnull(Cost.CostSmalKala, 0) AS SmallCost, isnull(Cost.CostBigKala, 0) AS BigCost, isnull(Cost.EndCost, 0) AS EndCost, isnull((SELECT TOP 1 KalaFactorBuy.Fe FROM KalaFactorBuy INNER JOIN ListFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor WHERE ListFactorBuy.Activ = 1 AND ListFactorBuy.Stat = 0 AND KalaFactorBuy.IdKala = Define_Kala.Id ORDER BY ListFactorBuy.D_date DESC), 0) AS LatestBuyFe, isnull(Define_Kala.DescribKala, '') AS DescribKala" &
            " FROM Stock INNER JOIN Define_Kala ON Define_Kala.Id = Stock.IdKala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id" &
            " INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne" &
            " LEFT JOIN Define_Vahed ON Define_Vahed.Id = Define_Kala.IdVahed LEFT JOIN Define_Anbar ON Define_Anbar.ID = Stock.IdAnbar" &
            " OUTER APPLY (SELECT TOP 1 CostSmalKala, CostBigKala, EndCost FROM Define_CostKala WHERE Define_CostKala.IdKala = Define_Kala.Id AND (@IdCity = 0 OR Define_CostKala.IdCity = @IdCity) ORDER BY Define_CostKala.IdCity) AS Cost WHERE Define_Kala.Activ = 0 ORDER BY NamOne, NamTwo, Nam, Stock.IdAnbar, Stock.MiladiExp"
    End Function

    ''' <summary>
    ''' Shows the grid columns as the user saved them in FrmKalaAnbarListMSetting (table KalaListSetting, FrmName
    ''' 'Kala_Anbar_List_M'). A column with no saved row keeps its designer state, which is that form's default.
    ''' </summary>
    Private Sub ApplySetting()
        Try
            Creat_Table_KalaListSetting()
            Dim DtSetting As New DataTable
            Using Da As New SqlDataAdapter("SELECT ObjType, ObjName, ObjValue FROM KalaListSetting WHERE FrmName = @FrmName AND IdUser = @IdUser", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@FrmName", "Kala_Anbar_List_M")
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(DtSetting)
            End Using
            For Each R As DataRow In DtSetting.Rows
                ' The sort row holds the index of the setting form's CmbSort item.
                If R("ObjType").ToString = "SortList" Then
                    Dim SortBy() As String = {"Id", "IdManual", "Nam", "NamOne", "NamTwo", "NamAnbar", "KolCount", "JozCount"}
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
                    Case "ChkIdManual" : Cln = "Cln_IdManual"
                    Case "ChkAnbarNam" : Cln = "Cln_NamAnbar"
                    Case "ChkKolCount" : Cln = "Cln_KolCount"
                    Case "ChkJozCount" : Cln = "Cln_JozCount"
                    Case "Chkbatch" : Cln = "Cln_Batch"
                    Case "ChkMiladiEXP" : Cln = "Cln_MiladiExp"
                    Case "ChkShamsiExp" : Cln = "Cln_ShamsiExp"
                End Select
                If Cln <> "" Then DGV.Columns(Cln).Visible = CBool(R("ObjValue"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Kala_Anbar_List_M", "ApplySetting")
        End Try
    End Sub

    Private Sub BtnSetting_Click(sender As Object, e As EventArgs) Handles BtnSetting.Click
        Using F As New FrmKalaAnbarListMSetting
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
