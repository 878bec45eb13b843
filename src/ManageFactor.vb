Imports System.Data.SqlClient

''' <summary>
''' Lists the invoices of the kind in CmbFac (the FrmFactor kinds). With ChkLimit checked only the
''' invoice whose IdFactor is in TxtIdFac is listed. Callers that open a document from another
''' list set fromConvert, which keeps the kind they chose. A row opens in FrmFactor for editing or
''' in ShowFactor for viewing. The grid columns follow the user's FrmManageFactorSetting choices.
''' A row can also be deleted, and a pre-purchase invoice converted (ManageFactor.ConvertAndDelete.vb).
''' </summary>
Public Class ManageFactor

    ''' <summary>
    ''' Callers set this before ShowDialog. When True, Load disables CmbFac, so the user cannot
    ''' leave the kind the caller chose.
    ''' </summary>
    Public fromConvert As Boolean = False

    ''' <summary>
    ''' Load runs in a fixed order: the access check, a default kind, locking CmbFac, column
    ''' settings, then the first fill. A failed access check closes the form before anything is
    ''' filled.
    ''' </summary>
    Private Sub ManageFactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' F40: ManageFactor, Del, Show, Edit, PrintFac, PrintAnbar, AllPrint, PrintFish, SMS, Convert, PrintList; "-1" is every right.
            Access_Form = Get_Access_Form("F40")
            ' With "-1" this block is skipped, so every button keeps its designer Enabled state.
            ' Otherwise each character position is one right.
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close() : Exit Sub
                ElseIf Access_Form.Substring(0, 1) = "0" Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close() : Exit Sub
                End If
                ' A button is enabled only when the string reaches its position and that character
                ' is "1". For example, "110" enables BtnDelete (position 1), disables
                ' BtnShowFactor (position 2 is "0") and disables BtnEdit, BtnPrint and BtnConvert,
                ' because the string is too short for them.
                BtnShowFactor.Enabled = Access_Form.Length > 2 AndAlso Access_Form.Substring(2, 1) = "1"
                BtnEdit.Enabled = Access_Form.Length > 3 AndAlso Access_Form.Substring(3, 1) = "1"
                BtnPrint.Enabled = Access_Form.Length > 4 AndAlso Access_Form.Substring(4, 1) = "1"
                BtnDelete.Enabled = Access_Form.Length > 1 AndAlso Access_Form.Substring(1, 1) = "1"
                BtnConvert.Enabled = Access_Form.Length > 9 AndAlso Access_Form.Substring(9, 1) = "1"
            End If
            ' Index 3 is used only when nothing is selected yet, so a kind a caller selected
            ' before showing the form is kept.
            If CmbFac.SelectedIndex < 0 Then CmbFac.SelectedIndex = 3
            CmbFac.Enabled = Not fromConvert
            ApplySetting()
            FillDGV()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "ManageFactor_Load")
        End Try
    End Sub

    ''' <summary>The list query of a kind; with Limit only the invoice @IdFactor.</summary>
    Public Shared Function ListQuery(ByVal Kind As Integer, ByVal Limit As Boolean) As String
        ' The filters are built only for the fields the kind defines. A negative Stat or
        ' TypeFactor adds no condition, and with no conditions the query has no WHERE clause.
        Dim T As FrmFactor.FactorTables = FrmFactor.TablesOf(Kind)
        Dim Where As New List(Of String)
        If T.Stat >= 0 Then Where.Add("L.Stat = " & T.Stat)
        If T.TypeFactor >= 0 Then Where.Add("ISNULL(L.TypeFactor, 0) = " & T.TypeFactor)
        If Limit Then Where.Add("L.IdFactor = @IdFactor")
        ' AllMon is the sum of the invoice rows' Mon, adjusted for kinds with money fields. For
        ' example, rows of 100 and 50 with Discount 10, MonDec 5 and MonAdd 20 give 155. Kinds
        ' without people get an empty name.
        Return "SELECT L.IdFactor ,L.D_date ," & If(T.HasPeople, "Define_People.Nam", "N''") & " AS PeopleName ,Define_User.Nam AS UserName" &
            " ,( SELECT ISNULL(SUM(Mon), 0) FROM " & T.Rows & " WHERE IdFactor = L.IdFactor )" &
            If(T.HasMoney, " - ISNULL(L.Discount, 0) - ISNULL(L.MonDec, 0) + ISNULL(L.MonAdd, 0)", "") & " AS AllMon ,L.Disc" &
            " FROM " & T.List & " AS L" & If(T.HasPeople, " LEFT JOIN Define_People ON Define_People.ID = L.IdName", "") &
            " LEFT JOIN Define_User ON Define_User.Id = L.IdUser" &
            If(Where.Count > 0, " WHERE " & String.Join(" AND ", Where), "") & " ORDER BY L.IdFactor DESC"
    End Function

    Private Sub FillDGV()
        Try
            ' In limit mode, an empty, non-numeric or non-positive id returns before the grid is
            ' touched, so the previous list stays on screen.
            If ChkLimit.Checked AndAlso Val(TxtIdFac.Text) <= 0 Then Exit Sub
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(ListQuery(CmbFac.SelectedIndex, ChkLimit.Checked), DataSource)
                ' The parameter is added on every call, although the query uses it only when the
                ' list is limited.
                Da.SelectCommand.Parameters.AddWithValue("@IdFactor", CLng(Val(TxtIdFac.Text)))
                Da.Fill(Dt)
            End Using
            ' Turning off generated columns keeps the grid to its designer columns, so
            ' ApplySetting's column names stay valid.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "GetFactor")
        End Try
    End Sub

    ''' <summary>Shows or hides the grid columns as saved by FrmManageFactorSetting.</summary>
    Private Sub ApplySetting()
        Try
            Dim Dt As New DataTable
            ' The settings are stored per user. Rows whose ObjName is not mapped below are
            ' ignored.
            Using Da As New SqlDataAdapter("SELECT ObjName ,ObjValue FROM ManageFactorSetting WHERE FrmName = N'ManageFactor' AND ObjType = 'DataGridColumn' AND IdUser = @IdUser", DataSource)
                Da.SelectCommand.Parameters.AddWithValue("@IdUser", Id_User)
                Da.Fill(Dt)
            End Using
            For Each R As DataRow In Dt.Rows
                Dim Cln As String = ""
                Select Case CStr(R("ObjName"))
                    Case "CkhDate" : Cln = "Cln_D_date"
                    Case "ChkPeopleName" : Cln = "Cln_PeopleName"
                    Case "ChkIdUser" : Cln = "Cln_UserName"
                    Case "ChkAllmon" : Cln = "Cln_AllMon"
                End Select
                ' CkhDate is matched exactly as stored. ObjValue is converted with CBool, so it
                ' must hold a value CBool accepts.
                If Cln <> "" Then DGV.Columns(Cln).Visible = CBool(R("ObjValue"))
            Next
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "ApplySetting")
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a caller sets ChkLimit before ShowDialog. The Visible test
    ''' skips that fill, and Load fills once instead.
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click, CmbFac.SelectionChangeCommitted, ChkLimit.CheckedChanged
        If Me.Visible Then FillDGV()
    End Sub

    Private Sub TxtIdFac_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtIdFac.KeyDown
        ' Enter always switches to limit mode. If the box was unchecked, CheckedChanged also
        ' fills, so the list can be loaded twice.
        If e.KeyCode = Keys.Enter Then ChkLimit.Checked = True : FillDGV()
    End Sub

    ''' <summary>
    ''' 0 stands for no current row. Every action below checks for 0 before it works on a row.
    ''' </summary>
    Private Function CurrentId() As Long
        If DGV.CurrentRow Is Nothing Then Return 0
        Return CLng(DGV("Cln_IdFactor", DGV.CurrentRow.Index).Value)
    End Function

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnEdit.Click
        Try
            If CurrentId() = 0 Then Exit Sub
            ' The kind index and the id passed in LEdit tell FrmFactor which invoice to edit. The
            ' list is refilled afterwards so edits appear.
            Using F As New FrmFactor
                F.CmbFac.SelectedIndex = CmbFac.SelectedIndex
                F.LEdit.Text = CStr(CurrentId())
                F.ShowDialog()
            End Using
            FillDGV()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "BtnEdit_Click")
        End Try
    End Sub

    Private Sub BtnShowFactor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShowFactor.Click
        Try
            If CurrentId() = 0 Then Exit Sub
            Using F As New ShowFactor
                ' ShowFactor receives the id and the kind index as text.
                F.LFactor.Text = CStr(CurrentId())
                F.LState.Text = CStr(CmbFac.SelectedIndex)
                F.ShowDialog()
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "BtnShowFactor_Click")
        End Try
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Header double-clicks (RowIndex -1) are ignored. Editing is preferred over viewing, and
        ' with both buttons disabled nothing opens.
        If e.RowIndex < 0 Then Exit Sub
        If BtnEdit.Enabled Then
            BtnEdit_Click(Nothing, Nothing)
        ElseIf BtnShowFactor.Enabled Then
            BtnShowFactor_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        Try
            If CurrentId() = 0 Then Exit Sub
            FrmFactor.PrintFactor(CurrentId(), CmbFac.SelectedIndex, "", Me)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "BtnPrint_Click")
        End Try
    End Sub

    Private Sub BtnSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSetting.Click
        Try
            Using F As New FrmManageFactorSetting
                F.ShowDialog()
            End Using
            ' The settings are reapplied however the dialog was closed.
            ApplySetting()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ManageFactor", "BtnSetting_Click")
        End Try
    End Sub

End Class
