Imports System.Data.SqlClient

''' <summary>
''' Picks an exit document (ExitFactor): IdKala gets its number, and Tmp_Namkala the same number as text.
''' ChkAll.Visible, set by the caller before ShowDialog, lets several rows be ticked in Cln_Select; they
''' come back in AllSelectKala. Otherwise Enter, F2 or a double-click hands back the current row.
''' </summary>
Public Class Exit_List
    ''' <summary>The rows read from the database; its Sel column holds the ticks of Cln_Select.</summary>
    Dim Dt As New DataTable

    Private Sub Exit_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' What the caller reads after the dialog closes starts empty, so closing without a choice
        ' reads as nothing picked.
        IdKala = 0
        Tmp_Namkala = ""
        ReDim AllSelectKala(-1)
        GetData()
        TxtSearch.Select(TxtSearch.TextLength, 0)
    End Sub

    Private Sub GetData()
        Try
            Dt = New DataTable
            Using Da As New SqlDataAdapter("SELECT ExitFactor.Id, ExitFactor.D_date, isnull(Define_Reciver.Nam, '') AS Reciver, isnull(Define_Driver.Nam, '') AS Driver, isnull(ExitFactor.Disc, '') AS Disc FROM ExitFactor LEFT JOIN Define_Reciver ON Define_Reciver.Id = ExitFactor.IdRecive LEFT JOIN Define_Driver ON Define_Driver.Id = ExitFactor.IdDriver ORDER BY ExitFactor.Id DESC", DataSource)
                Da.Fill(Dt)
            End Using
            Dt.Columns.Add("Sel", GetType(Boolean))
            For Each R As DataRow In Dt.Rows : R("Sel") = False : Next
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt.DefaultView
            SetFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Exit_List", "GetData")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the rows whose number, date, receiver or driver contain the search text.
    ''' </summary>
    Private Sub SetFilter()
        Try
            ' Quotes are doubled and the LIKE wildcards bracketed, so the text is matched as typed.
            Dim S As String = TxtSearch.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            Dim Search As String = ""
            If S <> "" Then Search = "(Convert(Id, 'System.String') LIKE '%" & S & "%' OR D_date LIKE '%" & S & "%' OR Reciver LIKE '%" & S & "%' OR Driver LIKE '%" & S & "%')"
            Dt.DefaultView.RowFilter = Search
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Exit_List", "SetFilter")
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
                Dim Rows() As DataRow = Dt.Select("Sel = True")
                If Rows.Length = 0 Then Rows = New DataRow() {CType(DGV.CurrentRow.DataBoundItem, DataRowView).Row}
                ReDim AllSelectKala(Rows.Length - 1)
                For i As Integer = 0 To Rows.Length - 1
                    Dim D As DataRow = Rows(i)
                    With AllSelectKala(i)
                        .IdKala = D("Id")
                        .Namekala = D("Id").ToString
                    End With
                Next
            Else
                Dim D As DataRow = CType(DGV.CurrentRow.DataBoundItem, DataRowView).Row
                IdKala = D("Id")
                Tmp_Namkala = D("Id").ToString
            End If
            Me.Close()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Exit_List", "Choose")
        End Try
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Choose()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        IdKala = 0
        Tmp_Namkala = ""
        ReDim AllSelectKala(-1)
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not TypeOf DGV.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Choose()
    End Sub

    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        ' Ticks or clears every row the search shows.
        For Each V As DataRowView In Dt.DefaultView
            V("Sel") = ChkAll.Checked
        Next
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
