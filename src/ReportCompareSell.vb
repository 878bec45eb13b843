' Sets up the filters for a sales comparison report. Load checks the user's access, fills the
' goods grid (DGV) and the people grid (DGV2) from SQL Server using per-user restriction tables,
' and then sets default combo choices. Picker dialogs (Kala_List, People_List, User_List,
' Visitor_List) are opened modally. Their results are read after ShowDialog returns from shared
' state (Tmp_Namkala, IdKala and the AllSelectKala array). Each reader empties AllSelectKala
' afterwards so the next picker starts with no selection. GetOrderBy turns the CmbOrder index and
' the CmbDecInc direction into an ORDER BY fragment.
Imports System.Data.SqlClient

Partial Public Class ReportCompareSell
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DGV2 and the controls ending in P belong to the people grid. DGV, ChkAll and the columns
    ''' without the suffix belong to the goods grid.
    ''' </summary>
    Friend WithEvents ChkAllp As System.Windows.Forms.CheckBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Cln_NamP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_IdP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_SelectP As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents ChkUser As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdUser As System.Windows.Forms.TextBox
    Friend WithEvents TxtVisitor As System.Windows.Forms.TextBox
    Friend WithEvents ChkVisitor As System.Windows.Forms.CheckBox
    Friend WithEvents TxtIdVisitor As System.Windows.Forms.TextBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTaDate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAzDate As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' FarsiDate1 is the start of the date range and FarsiDate2 is the end. ChkAzDate enables the
    ''' first and ChkTaDate the second, and those two check boxes are enabled only through ChkTime.
    ''' </summary>
    Friend WithEvents FarsiDate1 As FarsiDate.FarsiDate
    Friend WithEvents FarsiDate2 As FarsiDate.FarsiDate
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Cln_Nam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cln_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CmbBackType As System.Windows.Forms.ComboBox
    Friend WithEvents CmbOrder As ComboBox
    Friend WithEvents CmbDecInc As ComboBox

    Private Sub ReportCompareSell_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The result of Get_Access_Form has three meanings here. "-1" skips both checks, an
            ' empty string means no rights are assigned, and a leading "0" means this section is
            ' blocked. A first character that is not numeric makes CDbl throw, which is logged by
            ' the Catch.
            Access_Form = Get_Access_Form("F203")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Return after Close keeps the grid queries and the rest of the setup from
                    ' running on a form that is closing.
                    Close()
                    Return
                End If
                If CDbl(Access_Form.Substring(0, 1)) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Close()
                    Return
                End If
            End If
            ' The date controls start disabled but already hold GetDate(0), so enabling ChkTime
            ' shows the same starting value.
            ChkAzDate.Enabled = False : ChkTaDate.Enabled = False
            FarsiDate1.Enabled = False : FarsiDate2.Enabled = False
            FarsiDate1.ThisText = GetDate(0) : FarsiDate2.ThisText = GetDate(0)
            ' The grids must be filled before ChkAll and ChkAllp are set. Their CheckedChanged
            ' handlers tick the rows that exist at that moment, so with empty grids nothing would
            ' be ticked.
            GetKala()
            GetPeople()
            DGV.Columns("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DGV2.Columns("Cln_NamP").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ChkAll.Checked = True
            ChkAllp.Checked = True
            ' Index 0 is the default for every combo. For CmbDecInc it means ascending order in
            ' GetOrderBy.
            Combo1.SelectedIndex = 0 : Combo2.SelectedIndex = 0 : CmbBackType.SelectedIndex = 0
            CmbOrder.SelectedIndex = 0
            CmbDecInc.SelectedIndex = 0
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "ReportCompareSell_Load")
        End Try
    End Sub

#Region "FUNTION"
    Private Sub GetKala()
        Try
            Dim Dt As New DataTable
            Dim WhereStr As String = ""
            ' If the user has any basket assignments, the goods are limited to those in baskets
            ' linked to the user through Define_UserRSabad. With no assignments, every goods row
            ' is listed.
            If HascountUserRSabad(Id_User) > 0 Then WhereStr = " where Define_Kala.Id in ( select IdKala from DefineSabadKalaR inner join Define_UserRSabad on Define_UserRSabad.IdSabad=DefineSabadKalaR.IdSabad where Define_UserRSabad.IdUser=" & Id_User & ")"

            ' The inner joins need a second-level group that belongs to the item's first-level
            ' group, so goods without a matching pair are left out. Rows are ordered by group
            ' names and then by item name.
            Using ApdKala As New SqlDataAdapter("SELECT Define_Kala.Activ,Define_Kala.Id,Define_Kala.Nam , Define_OneGroup.NamOne +'-'+ Define_TwoGroup.NamTwo As GroupKala FROM Define_Kala INNER JOIN Define_OneGroup ON Define_Kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON Define_Kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne " & WhereStr & "  Order by NamOne ,NamTwo ,Nam", DataSource)
                ApdKala.Fill(Dt)
            End Using
            ' With AutoGenerateColumns off, the grid shows only its predefined columns. Extra
            ' query columns such as Activ and GroupKala stay in the bound table.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "GetKala")
        End Try
    End Sub

    Private Sub GetPeople()
        Try
            Dim Dt As New DataTable
            ' Each of the three flags is 1 when the user has rows in the matching table. An allow
            ' list in Define_UserRP keeps only listed people. Define_UserNotRp removes listed
            ' people, and Define_UserRNotGroupP removes everyone in the listed groups. The
            ' conditions are ANDed. For example, if the allow list has persons 3 and 5, and group
            ' 2 is blocked with person 5 in that group, only person 3 appears.
            Using ApdKala As New SqlDataAdapter("DECLARE @UserRPeople BIT; DECLARE @UserRNotPeople BIT; DECLARE @IdUser INT; DECLARE @UserRNotGroupP BIT; SET @IdUser = " & Id_User & "; SET @UserRPeople = ( SELECT CASE WHEN Count(Id) = 0 THEN 0 ELSE 1 END FROM Define_UserRP WHERE IdUser = @IdUser ) SET @UserRNotPeople = ( SELECT CASE WHEN Count(Id) = 0 THEN 0 ELSE 1 END FROM Define_UserNotRp WHERE IdUser = @IdUser ) SET @UserRNotGroupP = ( SELECT CASE WHEN Count(Id) = 0 THEN 0 ELSE 1 END FROM Define_UserRNotGroupP WHERE IdUser = @IdUser ) SELECT Activ ,Id ,Nam FROM Define_People WHERE ( (@UserRPeople = 0) OR ( @UserRPeople = 1 AND Define_People.ID IN ( SELECT IDP FROM Define_UserRP WHERE IdUser = @IdUser ) ) ) AND ( (@UserRNotPeople = 0) OR ( @UserRNotPeople = 1 AND Define_People.ID NOT IN ( SELECT IDP FROM Define_UserNotRp WHERE IdUser = @IdUser ) ) ) AND ( (@UserRNotGroupP = 0) OR ( @UserRNotGroupP = 1 AND Define_People.ID NOT IN ( SELECT Id FROM Define_People WHERE IdGroup IN ( SELECT IDG FROM Define_UserRNotGroupP WHERE IdUser = @IdUser ) ) ) ) ORDER BY Nam", DataSource)
                ApdKala.Fill(Dt)
            End Using
            DGV2.AutoGenerateColumns = False
            DGV2.DataSource = Dt
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "GetPeople")
        End Try
    End Sub

    ''' <summary>
    ''' Quantity sorts use two keys, the Kol column and then the Joz column. For example, CmbIndex 5
    ''' with CmbDecInc index 1 gives " BackSellKolCount  Desc ,BackSellJozCount  Desc ". An index
    ''' outside 0–11 returns an empty string, so a caller must handle that case.
    ''' </summary>
    Private Function GetOrderBy(CmbIndex As Integer) As String
        Dim StrOrder As String = ""
        Dim StrAsc As String = If(CmbDecInc.SelectedIndex = 0, " Asc ", " Desc ")
        Try
            If CmbIndex = 0 Then StrOrder = " SellKolCount " & StrAsc & ",SellJozCount " & StrAsc
            If CmbIndex = 1 Then StrOrder = " CountFactorSell " & StrAsc
            If CmbIndex = 2 Then StrOrder = " DarsadSell " & StrAsc
            If CmbIndex = 3 Then StrOrder = " DarsadMon " & StrAsc
            If CmbIndex = 4 Then StrOrder = " SellMon " & StrAsc
            If CmbIndex = 5 Then StrOrder = " BackSellKolCount " & StrAsc & ",BackSellJozCount " & StrAsc
            If CmbIndex = 6 Then StrOrder = " CountFactorBackSell " & StrAsc
            If CmbIndex = 7 Then StrOrder = " DarsadBackSell " & StrAsc
            If CmbIndex = 8 Then StrOrder = " BackSellDarsadMon " & StrAsc
            If CmbIndex = 9 Then StrOrder = " BackSellMon " & StrAsc
            If CmbIndex = 10 Then StrOrder = " ResultKol " & StrAsc & ",ResultJoz " & StrAsc
            If CmbIndex = 11 Then StrOrder = " Resultmon " & StrAsc
            Return StrOrder
        Catch ex As Exception
            Return StrOrder
        End Try
    End Function

#End Region

#Region "BTN"
    ''' <summary>
    ''' Opens the single-item goods picker with new-item creation disabled. A non-empty Tmp_Namkala
    ''' means an item was picked, and its id is read from IdKala.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnSearch.Click
        Try
            If DGV.RowCount <= 0 Then Return
            Dim Kala_List As New Kala_List
            Kala_List.BtnNewKala.Enabled = False
            Kala_List.ShowDialog()
            Kala_List.Dispose()
            If Tmp_Namkala <> "" Then
                ' The matching loop runs only when the grid has more than one row. On a match it
                ' selects that row's name cell and leaves the method.
                If DGV.RowCount > 1 Then
                    For i As Integer = 0 To DGV.RowCount - 1
                        If DGV.Item("Cln_Id", i).Value = IdKala Then
                            DGV.Item("Cln_Nam", i).Selected = True : Exit Sub
                        End If
                    Next
                    ' Runs only when no row matched IdKala. It selects and then unselects the
                    ' first name cell.
                    DGV.Item("Cln_Nam", 0).Selected = True : DGV.Item("Cln_Nam", 0).Selected = False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "BtnSearch_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the goods picker in multi-select mode and ticks Cln_Select on every row whose id
    ''' appears in AllSelectKala. Rows already ticked are never unticked, so picks add to the
    ''' current selection.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Using Frm As New Kala_List
                Frm.ChkAll.Visible = True : Frm.DGV.Columns("Cln_select").Visible = True
                Frm.ShowDialog()
                Try
                    If AllSelectKala.Length > 0 Then
                        For i As Integer = 0 To DGV.RowCount - 1
                            For J As Integer = 0 To AllSelectKala.Length - 1
                                If AllSelectKala(J).IdKala = DGV.Item("Cln_Id", i).Value Then DGV.Item("Cln_Select", i).Value = True
                            Next
                        Next
                        ' Emptying the shared array makes the next reader see Length 0 instead of
                        ' this dialog's picks. The inner Catch empties it too, so a failure does
                        ' not leak stale selections.
                        ReDim Preserve AllSelectKala(-1)
                    End If
                    DGV.Focus()
                Catch ex As Exception : ReDim Preserve AllSelectKala(-1) : End Try
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "Button2_Click")
        End Try
    End Sub

    ''' <summary>
    ''' This is the people version of BtnSearch. It reads the same Tmp_Namkala and IdKala state, but
    ''' matches against Cln_IdP in DGV2.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If DGV2.RowCount <= 0 Then Return
            Dim People_List As New People_List
            People_List.Condition2 = "1"
            People_List.ShowDialog()
            People_List.Dispose()
            If Tmp_Namkala <> "" Then
                If DGV2.RowCount > 1 Then
                    For i As Integer = 0 To DGV2.RowCount - 1
                        If DGV2.Item("Cln_IdP", i).Value = IdKala Then
                            DGV2.Item("Cln_NamP", i).Selected = True : Exit Sub
                        End If
                    Next
                    DGV2.Item("Cln_NamP", 0).Selected = True : DGV2.Item("Cln_NamP", 0).Selected = False
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "Button1_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the multi-select people picker and ticks Cln_SelectP. The results come back through the
    ''' same AllSelectKala array used for goods.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Using Frm As New People_List
                Frm.ChkAll.Visible = True : Frm.Condition2 = "1"
                Frm.DGV.Columns("Cln_select").Visible = True
                Frm.ShowDialog()
                Try
                    If AllSelectKala.Length > 0 Then
                        For i As Integer = 0 To DGV2.RowCount - 1
                            For J As Integer = 0 To AllSelectKala.Length - 1
                                If AllSelectKala(J).IdKala = DGV2.Item("Cln_IdP", i).Value Then DGV2.Item("Cln_SelectP", i).Value = True
                            Next
                        Next
                        ReDim Preserve AllSelectKala(-1)
                    End If
                    DGV2.Focus()
                Catch ex As Exception : ReDim Preserve AllSelectKala(-1) : End Try
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ReportCompareSell", "Button3_Click")
        End Try
    End Sub

#End Region

#Region "CHK SELECT"
    ''' <summary>
    ''' Copies the check state to every row, overwriting any ticks set one by one or by the picker
    ''' buttons.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAll.CheckedChanged
        For i As Integer = 0 To DGV.RowCount - 1
            DGV.Item("Cln_Select", i).Value = ChkAll.Checked
        Next
    End Sub
    Private Sub ChkAllp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAllp.CheckedChanged
        For i As Integer = 0 To DGV2.RowCount - 1
            DGV2.Item("Cln_SelectP", i).Value = ChkAllp.Checked
        Next
    End Sub

#End Region
#Region "CHK Date"
    ''' <summary>
    ''' Checking ChkTime enables and checks both date bounds. This fires their handlers, which reset
    ''' the dates and move focus, so focus ends on FarsiDate2. Unchecking reverses this, and both
    ''' branches reset the dates to GetDate(0).
    ''' </summary>
    Private Sub ChkTime_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Checked Then
            ChkAzDate.Enabled = True : ChkTaDate.Enabled = True
            FarsiDate1.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = True
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = True : ChkTaDate.Checked = True
        Else
            ChkAzDate.Enabled = False : ChkTaDate.Enabled = False
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
            ChkAzDate.Checked = False : ChkTaDate.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each toggle resets the start date to GetDate(0). A value typed earlier does not survive
    ''' turning the bound off and on again.
    ''' </summary>
    Private Sub ChkAzDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAzDate.CheckedChanged
        If ChkAzDate.Checked Then
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate1.Enabled = True : FarsiDate1.Focus()
        Else
            FarsiDate1.Enabled = False
            FarsiDate1.ThisText = GetDate(0)
        End If
    End Sub

    Private Sub ChkTaDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkTaDate.CheckedChanged
        If ChkTaDate.Checked Then
            FarsiDate2.ThisText = GetDate(0)
            FarsiDate2.Enabled = True : FarsiDate2.Focus()
        Else
            FarsiDate2.Enabled = False
            FarsiDate2.ThisText = GetDate(0)
        End If
    End Sub
#End Region

#Region "USER"
    ''' <summary>
    ''' Both branches clear the name and id boxes. Enabling starts with an empty pick, and disabling
    ''' removes any user filter.
    ''' </summary>
    Private Sub ChkUser_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkUser.CheckedChanged
        If ChkUser.Checked Then
            TxtUser.Enabled = True : TxtUser.Focus()
            TxtIdUser.Text = "" : TxtUser.Text = ""
        Else
            TxtUser.Enabled = False
            TxtUser.Text = "" : TxtIdUser.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Enter is handled here by moving focus to BtnPrint. KeyPress returns early for Enter so it
    ''' does not also open the picker.
    ''' </summary>
    Private Sub TxtUser_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtUser.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnPrint.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Any other key opens User_List with that character as the initial search text. e.Handled
    ''' keeps the character out of TxtUser. The boxes are cleared before the results are read, so a
    ''' pick that returns nothing leaves them empty.
    ''' </summary>
    Private Sub TxtUser_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUser.KeyPress
        If e.KeyChar = Chr(13) Then Return
        Dim User_List As New User_List
        User_List.ChkAll.Visible = True : User_List.DGV.Columns("Cln_select").Visible = True
        User_List.TxtSearch.Text = e.KeyChar : User_List.BtnNewP.Enabled = True
        User_List.ShowDialog()
        User_List.Dispose()
        e.Handled = True : TxtUser.Focus() : TxtUser.Text = "" : TxtIdUser.Text = ""
        Try
            If AllSelectKala.Length > 0 Then
                For i As Integer = 0 To AllSelectKala.Length - 1
                    ' Names are joined with " , " and keep the trailing separator. Ids are joined
                    ' with ",".
                    TxtUser.Text = TxtUser.Text & AllSelectKala(i).Namekala & " , "
                    TxtIdUser.Text = TxtIdUser.Text & AllSelectKala(i).IdKala & ","
                Next
                ' Drops the trailing comma from the id list, so ids 4 and 9 become "4,9,", which
                ' is trimmed to "4,9". This runs only when at least one item was picked, so Length
                ' - 1 is never negative.
                TxtIdUser.Text = TxtIdUser.Text.Substring(0, TxtIdUser.Text.Length - 1)
                ReDim Preserve AllSelectKala(-1)
            End If
            DGV2.Focus()
        Catch ex As Exception : ReDim Preserve AllSelectKala(-1) : End Try
    End Sub
#End Region
#Region "Visitor"
    Private Sub ChkVisitor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVisitor.CheckedChanged
        If ChkVisitor.Checked Then
            TxtVisitor.Enabled = True : TxtVisitor.Focus()
            TxtVisitor.Text = "" : TxtIdVisitor.Text = ""
        Else
            TxtVisitor.Enabled = False
            TxtVisitor.Text = "" : TxtIdVisitor.Text = ""
        End If
    End Sub
    Private Sub TxtVisitor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVisitor.KeyDown
        If e.KeyCode = Keys.Enter Then BtnPrint.Focus()
    End Sub

    ''' <summary>
    ''' Works like TxtUser_KeyPress but uses Visitor_List. It writes names to TxtVisitor and the
    ''' comma-joined ids to TxtIdVisitor, then empties the shared array.
    ''' </summary>
    Private Sub TxtVisitor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitor.KeyPress
        If e.KeyChar = Chr(13) Then Return
        Dim Visitor_List As New Visitor_List
        Visitor_List.ChkAll.Visible = True : Visitor_List.DGV.Columns("Cln_select").Visible = True
        Visitor_List.TxtSearch.Text = e.KeyChar : Visitor_List.BtnNewP.Enabled = True
        Visitor_List.ShowDialog()
        Visitor_List.Dispose()
        e.Handled = True : TxtVisitor.Focus() : TxtVisitor.Text = "" : TxtIdVisitor.Text = ""
        Try
            If AllSelectKala.Length > 0 Then
                For i As Integer = 0 To AllSelectKala.Length - 1
                    TxtVisitor.Text = TxtVisitor.Text & AllSelectKala(i).Namekala & " , "
                    TxtIdVisitor.Text = TxtIdVisitor.Text & AllSelectKala(i).IdKala & ","
                Next
                ' Trims the trailing comma from the visitor id list, the same way as for users.
                TxtIdVisitor.Text = TxtIdVisitor.Text.Substring(0, TxtIdVisitor.Text.Length - 1)
                ReDim Preserve AllSelectKala(-1)
            End If
            DGV2.Focus()
        Catch ex As Exception : ReDim Preserve AllSelectKala(-1) : End Try
    End Sub

#End Region

End Class
