Imports System.Data.SqlClient

''' <summary>
''' Ticks goods for the catalog; their ids come back in IdKala. HasCategory lists only the goods that have a
''' catalog category (CatalogKalaCategoryR); RdoCategory narrows the list to one category chosen in CmbCategory.
''' ChkAll.Visible, set by the caller before ShowDialog, lets several rows be ticked in Cln_Select; they
''' come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands back the current row.
''' </summary>
Public Class FrmCatalogListKala
    ''' <summary>The ids of the goods ticked, filled when the form is confirmed.</summary>
    Public IdKala As New List(Of Long)
    ''' <summary>Set before ShowDialog: only goods that have a catalog category.</summary>
    Public HasCategory As Boolean = False
    ''' <summary>Comma-joined ids of the goods in the category chosen in CmbCategory; empty means all.</summary>
    Dim CategoryKala As String = ""
    ''' <summary>The rows read from the database; its Sel column holds the ticks of Cln_Select.</summary>
    Dim Dt As New DataTable

    Private Sub FrmCatalogListKala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        IdKala.Clear()
        ReDim AllSelectKala(-1)
        ChkAll.Visible = True
        DGV.Columns("Cln_Select").Visible = True
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            PickerFill(Dt, "SELECT Define_Kala.Id, isnull(Define_Kala.Ex_Date, '') AS IdManual, Define_Kala.Nam, Define_OneGroup.NamOne + '-' + Define_TwoGroup.NamTwo AS GroupKala FROM Define_Kala" & " INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne" & " WHERE Define_Kala.Activ = 0" & If(HasCategory, " AND Define_Kala.Id IN (SELECT IdKala FROM CatalogKalaCategoryR)", "") & " ORDER BY NamOne, NamTwo, Nam", DGV)
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogListKala", "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose name, codes or group contain the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim Search As String = PickerLike(TxtSearch.Text.Trim, "Nam", "IdManual", "Convert(Id, 'System.String')", "GroupKala")
            If Search <> "" Then Search = "(" & Search & ")"
            If CategoryKala <> "" Then Search = If(Search = "", "", Search & " AND ") & "Id IN (" & CategoryKala & ")"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogListKala", "SetFilter")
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
                        IdKala.Add(CLng(D("Id")))
                    End With
                Next
            Else
                Dim D As DataRow = CType(DGV.CurrentRow.DataBoundItem, DataRowView).Row
                IdKala.Add(CLng(D("Id")))
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogListKala", "Choose")
        End Try
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Choose()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        IdKala.Clear()
        ReDim AllSelectKala(-1)
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not TypeOf DGV.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Choose()
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        ' Ticks or clears every row the search shows.
        PickerTickAll(Dt.DefaultView, ChkAll.Checked)
    End Sub

    Private Sub RdoCategory_CheckedChanged(sender As Object, e As EventArgs) Handles RdoCategory.CheckedChanged
        Try
            CmbCategory.Enabled = RdoCategory.Checked
            CategoryKala = ""
            If RdoCategory.Checked And CmbCategory.DataSource Is Nothing Then
                Dim DtC As New DataTable
                Using Da As New SqlDataAdapter("SELECT Id, Name FROM CatalogCategory ORDER BY Name", DataSource)
                    Da.Fill(DtC)
                End Using
                CmbCategory.DisplayMember = "Name"
                CmbCategory.ValueMember = "Id"
                CmbCategory.DataSource = DtC
            End If
            If RdoCategory.Checked Then CmbCategory_SelectionChangeCommitted(Nothing, Nothing) Else SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogListKala", "RdoCategory_CheckedChanged")
        End Try
    End Sub

    Private Sub CmbCategory_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCategory.SelectionChangeCommitted
        Try
            ' A category with no goods matches nothing (id 0).
            CategoryKala = "0"
            If CmbCategory.SelectedValue IsNot Nothing Then
                Dim DtK As New DataTable
                Using Da As New SqlDataAdapter("SELECT DISTINCT IdKala FROM CatalogKalaCategoryR WHERE IdCategory = @IdCategory", DataSource)
                    Da.SelectCommand.Parameters.AddWithValue("@IdCategory", CLng(Val(CmbCategory.SelectedValue.ToString)))
                    Da.Fill(DtK)
                End Using
                For Each R As DataRow In DtK.Rows
                    CategoryKala &= "," & R("IdKala").ToString
                Next
            End If
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmCatalogListKala", "CmbCategory_SelectionChangeCommitted")
        End Try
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
