Imports System.Data.SqlClient

''' <summary>
''' What the picker lists (the *_List forms) do alike: the search filter, the keys, the tick column and
''' the hand-back through IdKala, Tmp_Namkala and AllSelectKala. Each list passes its grid, search box
''' and rows, and the names that differ.
''' </summary>
Module PickerList
    ''' <summary>Empties what the caller reads after the dialog closes, AllSelectKala too when Multi.</summary>
    Sub PickerClear(Multi As Boolean)
        IdKala = 0
        Tmp_Namkala = ""
        If Multi Then ReDim AllSelectKala(-1)
    End Sub

    ''' <summary>
    ''' The RowFilter that keeps the rows where one of Cols contains Text, matched as typed (quotes doubled,
    ''' LIKE wildcards bracketed); "" when Text is empty.
    ''' </summary>
    Function PickerLike(Text As String, ParamArray Cols() As String) As String
        Dim S As String = PickerEscape(Text)
        If S = "" Then Return ""
        Return String.Join(" OR ", Cols.Select(Function(C) C & " LIKE '%" & S & "%'"))
    End Function

    ''' <summary>Text made ready to go between the quotes of a RowFilter LIKE: quotes doubled, [ * and % bracketed.</summary>
    Function PickerEscape(Text As String) As String
        Return Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
    End Function

    ''' <summary>Up and Down in the search box move the current row round the grid, onto the column Col.</summary>
    Sub PickerArrowKeys(DGV As DataGridView, e As KeyEventArgs, Col As String)
        If DGV.RowCount > 0 AndAlso (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            Dim I As Integer = If(DGV.CurrentRow Is Nothing, 0, DGV.CurrentRow.Index)
            I = If(e.KeyCode = Keys.Down, (I + 1) Mod DGV.RowCount, (I - 1 + DGV.RowCount) Mod DGV.RowCount)
            DGV.CurrentCell = DGV(Col, I)
            e.Handled = True
        End If
    End Sub

    ''' <summary>AllSelectKala gets, through Add, the rows ticked in the tick column Col, or row R when none is.</summary>
    Sub PickerTickedRows(DGV As DataGridView, Col As String, R As Integer, Add As Action(Of Integer))
        ReDim AllSelectKala(-1)
        For I As Integer = 0 To DGV.RowCount - 1
            If PickerTicked(DGV, Col, I) Then Add(I)
        Next
        If AllSelectKala.Length = 0 Then Add(R)
    End Sub

    ''' <summary>Enter and F2 pick, Escape cancels, F3 adds a row, F5 reads the list again.</summary>
    Sub PickerKeyDown(e As KeyEventArgs, Pick As Action, Cancel As Action, NewRow As Action, Reload As Action)
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Pick()
        ElseIf e.KeyCode = Keys.Escape Then
            Cancel()
        ElseIf e.KeyCode = Keys.F2 Then
            Pick()
        ElseIf e.KeyCode = Keys.F3 Then
            NewRow()
        ElseIf e.KeyCode = Keys.F5 Then
            Reload()
        End If
    End Sub

    ''' <summary>Whether row I is ticked in the tick column Col.</summary>
    Function PickerTicked(DGV As DataGridView, Col As String, I As Integer) As Boolean
        Return DGV(Col, I).Value IsNot Nothing AndAlso DGV(Col, I).Value IsNot DBNull.Value AndAlso CBool(DGV(Col, I).Value)
    End Function

    ''' <summary>Ticks or unticks the rows the grid shows in the tick column Col.</summary>
    Sub PickerTickAll(DGV As DataGridView, Col As String, Checked As Boolean)
        For I As Integer = 0 To DGV.RowCount - 1
            DGV(Col, I).Value = Checked
        Next
    End Sub

    ''' <summary>Writes the row number at the row's right end.</summary>
    Sub PickerRowNumber(DGV As DataGridView, e As DataGridViewRowPostPaintEventArgs)
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Width - 40, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the definition form TypeName in new mode (Fnew); False when it is missing from the build.
    ''' The form is found by name, since it may be missing from the build.
    ''' </summary>
    Function PickerOpenNew(TypeName As String, ListName As String) As Boolean
        Try
            Dim T As Type = GetType(PickerList).Assembly.GetType("CYVOVO." & TypeName)
            If T Is Nothing Then Return False
            Fnew = True
            Using F As Form = CType(Activator.CreateInstance(T), Form)
                F.ShowDialog()
            End Using
            Fnew = False
            Return True
        Catch ex As Exception
            Fnew = False
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, ListName, "BtnNewP_Click")
            Return False
        End Try
    End Function

    ''' <summary>Opened from FrmFloatingCoding, the pick fills its section boxes, which its filter reads.</summary>
    Sub PickerToFloating(CallerForm As Form)
        If CallerForm IsNot Nothing AndAlso CallerForm.Name = "FrmFloatingCoding" Then
            Dim TxtId = CallerForm.Controls.Find("TxtIdSection", True)
            Dim TxtName = CallerForm.Controls.Find("TxtNameSection", True)
            If TxtId.Length > 0 Then TxtId(0).Text = IdKala.ToString
            If TxtName.Length > 0 Then TxtName(0).Text = Tmp_Namkala
        End If
    End Sub

    ''' <summary>Reads Sql into Ds's table List and shows it in DGV, through the designer columns only; returns its view.</summary>
    Function PickerFillView(Ds As DataSet, Sql As String, DGV As DataGridView) As DataView
        Ds.Clear()
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Ds, "List")
        End Using
        DGV.AutoGenerateColumns = False
        Dim dv As DataView = Ds.Tables("List").DefaultView
        DGV.DataSource = dv
        Return dv
    End Function

    ''' <summary>Reads Sql into Dt, adds the unticked Sel column behind the tick column and shows Dt in DGV.</summary>
    Sub PickerFill(Dt As DataTable, Sql As String, DGV As DataGridView)
        Using Da As New SqlDataAdapter(Sql, DataSource)
            Da.Fill(Dt)
        End Using
        Dt.Columns.Add("Sel", GetType(Boolean))
        For Each R As DataRow In Dt.Rows : R("Sel") = False : Next
        DGV.AutoGenerateColumns = False
        DGV.DataSource = Dt.DefaultView
    End Sub

    ''' <summary>Ticks or clears every row the search shows.</summary>
    Sub PickerTickAll(Dv As DataView, Checked As Boolean)
        For Each V As DataRowView In Dv
            V("Sel") = Checked
        Next
    End Sub

    ''' <summary>
    ''' A caller's side: shows the picker List searching for the key typed, and disposes it; True when
    ''' a row was picked (IdKala and Tmp_Namkala hold it). The search box is found by its name, as the
    ''' lists declare it Friend, which late binding cannot reach.
    ''' </summary>
    Function PickerShow(List As Form, Key As Char) As Boolean
        Using List
            List.Controls.Find("TxtSearch", True)(0).Text = Key
            List.ShowDialog()
        End Using
        Return Tmp_Namkala <> ""
    End Function

    ''' <summary>The rows ticked in Sel, or the current row when none is.</summary>
    Function PickerChosen(Dt As DataTable, DGV As DataGridView) As DataRow()
        Dim Rows() As DataRow = Dt.Select("Sel = True")
        If Rows.Length = 0 Then Rows = New DataRow() {CType(DGV.CurrentRow.DataBoundItem, DataRowView).Row}
        Return Rows
    End Function

    ''' <summary>
    ''' Multi-pick: the rows ticked in Sel (or the current row when none is) go to AllSelectKala; otherwise
    ''' the current row goes to IdKala and Tmp_Namkala. IdCol and NameCol name the columns handed back.
    ''' </summary>
    Sub PickerHandBack(Dt As DataTable, DGV As DataGridView, Multi As Boolean, IdCol As String, NameCol As String)
        If Multi Then
            Dim Rows() As DataRow = PickerChosen(Dt, DGV)
            ReDim AllSelectKala(Rows.Length - 1)
            For i As Integer = 0 To Rows.Length - 1
                Dim D As DataRow = Rows(i)
                With AllSelectKala(i)
                    .IdKala = D(IdCol)
                    .Namekala = D(NameCol).ToString
                End With
            Next
        Else
            Dim D As DataRow = CType(DGV.CurrentRow.DataBoundItem, DataRowView).Row
            IdKala = D(IdCol)
            Tmp_Namkala = D(NameCol).ToString
        End If
    End Sub

    ''' <summary>
    ''' Enter and F2 choose, Escape cancels, F3 adds a row (when NewRow is given), F5 reads the list again;
    ''' Up and Down move through the grid while the search box has the focus. True when the key is used.
    ''' </summary>
    Function PickerKeys(keyData As Keys, DGV As DataGridView, TxtSearch As Control, Choose As Action, Cancel As Action, Reload As Action, Optional NewRow As Action = Nothing) As Boolean
        Select Case keyData
            Case Keys.Enter, Keys.F2
                Choose()
                Return True
            Case Keys.Escape
                Cancel()
                Return True
            Case Keys.F3
                If NewRow Is Nothing Then Return False
                NewRow()
                Return True
            Case Keys.F5
                Reload()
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
        Return False
    End Function
End Module
