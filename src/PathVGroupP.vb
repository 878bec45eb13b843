' Lists rows of tbl_PathVGroupP with the names of their visitor, group, Ostan, city and part, and
' lets the user narrow, add, edit and delete them. Load checks the F215 access string and sets
' button states. It then fills the month list and the visitor and group dropdowns, and RefreshBank
' loads every row into the shared DataView Dv that the grid shows. Each filter control updates a
' comma-separated id list or the date bounds and then calls setFilter, which rebuilds Dv.RowFilter
' in memory without going back to the database. The Ostan, city and part filters form a chain:
' each level's dropdown is loaded from the ids chosen at the level above, and turning a level off
' turns off those below it.
Imports System.Data.SqlClient

Public Class PathVGroupP
    Public EDIT As Long, IdRow As Long
    ''' <summary>
    ''' ds_O holds the visitor list that ChkVisitor_CheckedChanged reads by position, column 0 as id
    ''' and column 1 as name. dta_O is reused as the adapter for the visitor, Ostan, city and part
    ''' lookups.
    ''' </summary>
    Dim TmpArray() As PublicFunction.path = Nothing, ds_O As New DataSet, dta_O As New SqlDataAdapter


    ''' <summary>
    ''' Puts focus on the month list each time the form becomes active.
    ''' </summary>
    Private Sub PathVGroupP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        CmbMonth.Focus()
    End Sub

    Private Sub PathVGroupP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' An access string of "-1" skips every check. An empty string, or a first character of "0",
    ''' shows a warning and closes the form before anything is loaded. Otherwise loading runs in
    ''' order, ending with RefreshBank, whose setFilter call makes the first grid show only the
    ''' current month.
    ''' </summary>
    Private Sub PathVGroupP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Access_Form = Get_Access_Form("F215")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            ElseIf Access_Form.Substring(0, 1) = 0 Then
                MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
        End If
        SetButton()
        Fill_CmbMonth(CmbMonth)
        ' The second "/" part of GetDate(0) is the month, so month "05" gives index 4 and the list
        ' opens on the current month.
        CmbMonth.SelectedIndex = GetDate(0).Split("/")(1) - 1
        Fill_Visitor()
        GetGroup()
        RefreshBank()
    End Sub

    ''' <summary>
    ''' Characters 1, 2 and 3 of the access string gate New, Edit and Delete, and a "0" disables
    ''' that button. GetKey checks Enabled, so the F2 to F4 shortcuts follow the same rights. A
    ''' string shorter than four characters raises in Substring, and the catch logs the error and
    ''' closes the form.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F215")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    btnNew.Enabled = False
                    BtnDelete.Enabled = False
                    BtnEdit.Enabled = False
                End If
                If Access_Form.Substring(1, 1) = 0 Then btnNew.Enabled = False
                If Access_Form.Substring(2, 1) = 0 Then BtnEdit.Enabled = False
                If Access_Form.Substring(3, 1) = 0 Then BtnDelete.Enabled = False
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "DefineUserNotRP", "SetButton")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The inner joins keep only rows whose visitor, group, Ostan, city and part all exist. The
    ''' city must also carry the row's Ostan, and the part must carry both, so a row with a
    ''' mismatched pair is not listed.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Dim Ds As New DataSet, Dta As New SqlDataAdapter
            Dim Sql As String = "select Define_Part.NamP as NamePart,tbl_PathVGroupP.Id,tbl_PathVGroupP.D_Date,tbl_PathVGroupP.IdVisitor," + _
"tbl_PathVGroupP.IdGroup,tbl_PathVGroupP.IdOstan,tbl_PathVGroupP.IdCity,tbl_PathVGroupP.IdPart, Define_Group_P.nam as NameGroup,Define_Visitor.Nam as NameVisitor,Define_Ostan.NamO as NameOstan," + _
"Define_City.NamCI as NameCity from tbl_PathVGroupP inner join Define_Visitor on Define_Visitor.Id=tbl_PathVGroupP.IdVisitor " + _
"inner join Define_Group_P on Define_Group_P.Id= tbl_PathVGroupP.IdGroup inner join Define_Ostan on Define_Ostan.Code = tbl_PathVGroupP.IdOstan " + _
"inner join Define_City on Define_City.Code = tbl_PathVGroupP.IdCity and Define_Ostan.Code = Define_City.IdOstan inner join Define_Part on Define_Part.Code = tbl_PathVGroupP.IdPart " + _
"and Define_Ostan.Code = Define_Part.IdOstan and Define_City.Code = Define_Part.IdCity "
            Ds.Clear()
            If Not Dta Is Nothing Then Dta.Dispose()
            Dta = New SqlDataAdapter(Sql, DataSource)
            Dta.Fill(Ds, "tbl")
            ' Dv is replaced by the new table's DefaultView, which drops any earlier filter;
            ' setFilter right after reapplies the current choices.
            Dv = Ds.Tables(0).DefaultView
            DGV.DataSource = Dv
            setFilter()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PathVGroupP", "RefreshBank()")
        End Try

    End Sub
    ''' <summary>
    ''' Builds a RowFilter expression from the date choice and each enabled id list and applies it
    ''' to Dv. Any error is swallowed, leaving the previous filter in place.
    ''' </summary>
    Private Sub setFilter()
        Try

            Dim str As String = ""

            ' With ChkDate on, the two date controls give an inclusive range. Otherwise the
            ' selected month of the current year is used, from its first day up to, but not
            ' including, the first day of the next month.
            If ChkDate.Checked Then
                str = "D_Date >='" & FarsiDate1.ThisText & "' and D_Date<='" & FarsiDate2.ThisText & "'"
            Else
                Dim DateFN() As String = GetDate(0).Split("/")
                ' The month is SelectedIndex + 1, zero-padded to two digits. With Y the year part
                ' of GetDate(0), index 2 gives Y/03/01 to Y/04/01 and index 8 gives Y/09/01 to
                ' Y/10/01. Index 11, the last, rolls over to (Y+1)/01/01, because DateFN(0) + 1
                ' converts the year text to a number before adding.
                str = "D_Date >='" & DateFN(0) + "/" & If(CmbMonth.SelectedIndex + 1 < 10, "0" & CmbMonth.SelectedIndex + 1, CmbMonth.SelectedIndex + 1) & "/01' and D_Date<'" & If(CmbMonth.SelectedIndex > 10, DateFN(0) + 1, DateFN(0)) & "/" & If(CmbMonth.SelectedIndex + 2 < 10, "0" & CmbMonth.SelectedIndex + 2, If(CmbMonth.SelectedIndex > 10, "01", CmbMonth.SelectedIndex + 2)) & "/01'"

            End If


            ' Each dimension is added only when its checkbox is on and its list is non-empty, and
            ' the parts are joined with "and". The list goes straight into an in (...) clause, so
            ' it must be ids separated by commas: "7,3" gives "IdVisitor in (7,3)".
            If ChkVisitor.Checked And strVisitor.Length > 0 Then str += (If(str <> "", " and ", "")) & "IdVisitor in (" & strVisitor & ")"
            If ChkGroup.Checked And strgroup.Length > 0 Then str += (If(str <> "", " and ", "")) & "IdGroup in (" & strgroup & ")"
            If chkOstan.Checked And strOstan.Length > 0 Then str += (If(str <> "", " and ", "")) & "IdOstan in (" & strOstan & ")"
            If chkCity.Checked And strCity.Length > 0 Then str += (If(str <> "", " and ", "")) & "IdCity in (" & strCity & ")"
            If chkPart.Checked And strPart.Length > 0 Then str += (If(str <> "", " and ", "")) & "IdPart in (" & strPart & ")"

            Dv.RowFilter = str

        Catch ex As Exception

        End Try
    End Sub

#Region "Key Event"

    ''' <summary>
    ''' Keeps a reference to the grid's active editing control, so the WithEvents handlers on
    ''' txt_dgv receive its key events.
    ''' </summary>
    Private Sub DGV_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) _
    Handles DGV.EditingControlShowing
        txt_dgv = e.Control
    End Sub

    ''' <summary>
    ''' Enter is marked handled and sent on as Tab, so it moves across cells. Every key, Enter
    ''' included, then goes to GetKey for the form shortcuts.
    ''' </summary>
    Private Sub DGV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                SendKeys.Send("{Tab}")
        End Select
        GetKey(e)
    End Sub

    ''' <summary>
    ''' For each row, paints a fixed heading near the top and the 1-based row number at the row's
    ''' top edge. Both sit 38 pixels in from the grid's right edge.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 38, 5)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 38, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Delete is swallowed inside a cell editor.
    ''' </summary>
    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
    End Sub

#End Region

    ''' <summary>
    ''' Rows ticked in Cln_Select are collected by their Cln_Code into a comma list and deleted
    ''' after one confirmation. With none ticked, only the current row is deleted; if there is no
    ''' current row, the exception is caught silently. The grid is reloaded after either path.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            Dim str As String = ""
            For i As Integer = 0 To DGV.RowCount - 1
                If DGV("Cln_Select", i).Value = True Then
                    str &= (DGV("Cln_Code", i).Value & ",")
                End If
            Next
            If str.Length > 0 Then
                str = str.Substring(0, str.Length - 1)
                If MessageBox.Show("آيا از حذف  مسیرهای انتخاب شده مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
                DeleteInfo(str)
            Else
                If MessageBox.Show("آيا از حذف  مسیر انتخاب شده مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
                DeleteInfo(DGV("Cln_Code", DGV.CurrentRow.Index).Value)
            End If
            RefreshBank()
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub DeleteInfo(ByVal strId As String)
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using CMD As New SqlClient.SqlCommand("", ConectionBank)
                Dim Ids() As String = strId.Split(","c)
                Dim IdParams As New List(Of String)
                For I As Integer = 0 To Ids.Length - 1
                    IdParams.Add("@Id" & I)
                    CMD.Parameters.AddWithValue("@Id" & I, Ids(I).Trim())
                Next
                CMD.CommandText = "delete from tbl_PathVGroupP where id in(" & String.Join(",", IdParams) & ")"
                CMD.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
        Catch ex As Exception
            GetError(ex.Message, "PathVGroupP", "DeleteInfo()")
        End Try
    End Sub

    ''' <summary>
    ''' Shortcut map used by the form and most of its controls. Escape closes, F1 opens a help
    ''' topic, and F5 reloads from the database. F2, F3 and F4 act as New, Edit and Delete only
    ''' while those buttons are enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "UseroAnbar.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If btnNew.Enabled = True Then btnNew_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdit.Enabled = True Then BtnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnDelete.Enabled = True Then BtnDel_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub

    Private Sub BtnDelete_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnDelete.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnDel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        GetKey(e)
    End Sub

    Private Sub BtnNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnNew.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Lists only visitors with Activ=0. The previous adapter is disposed and ds_O is cleared
    ''' before refilling, so repeated calls replace the rows rather than add to them.
    ''' </summary>
    Private Sub Fill_Visitor()
        Try
            ds_O.Clear()
            If Not dta_O Is Nothing Then dta_O.Dispose()
            dta_O = New SqlDataAdapter("select Id,Nam From Define_Visitor where Activ=0", DataSource)
            dta_O.Fill(ds_O, "Define_Visitor")
            ChkCmbVisitor.DropDownDataSource = ds_O.Tables("Define_Visitor")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PathVGroupP", "Fill_Visitor()")
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Comma-separated id lists, one per filter dimension. The CheckedValuesChanged handlers write
    ''' them and setFilter reads them; an empty list means that dimension is not filtered.
    ''' </summary>
    Dim strgroup As String = "", strVisitor As String = "", strOstan As String = "", strCity As String = "", strPart As String = ""
    ''' <summary>
    ''' Turning the visitor filter on reloads the list and preselects its first row, so the filter
    ''' starts with that one visitor. Turning it off clears the dropdown, and because strVisitor was
    ''' reset, the dimension drops out of the filter.
    ''' </summary>
    Private Sub ChkVisitor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVisitor.CheckedChanged
        Try
            strVisitor = ""
            ChkCmbVisitor.Enabled = ChkVisitor.Checked
            If ChkVisitor.Checked Then
                Fill_Visitor()
                ChkCmbVisitor.Enabled = True
                ChkCmbVisitor.Focus()
                If ds_O.Tables(0).Rows.Count > 0 Then
                    ChkCmbVisitor.Text = ds_O.Tables(0).Rows(0)(1)
                    strVisitor = ds_O.Tables(0).Rows(0)(0)
                End If
            Else
                ChkCmbVisitor.UncheckAll()
                ChkCmbVisitor.Enabled = False
            End If
            setFilter()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds strVisitor by putting each checked value in front, so ticking 3 then 7 gives
    ''' "7,3,", which is trimmed to "7,3". An empty text box exits and leaves the list untouched.
    ''' With no checked values the Mid length is -1, which raises; the empty catch then leaves
    ''' strVisitor empty and skips setFilter.
    ''' </summary>
    Private Sub ChkCmbVisitor_CheckedValuesChanged(sender As System.Object, e As System.EventArgs) Handles ChkCmbVisitor.CheckedValuesChanged
        Try
            If ChkCmbVisitor.TextLength = 0 Then Exit Sub
            strVisitor = ""
            For I As Integer = 0 To ChkCmbVisitor.CheckedValues.Count - 1
                strVisitor = ChkCmbVisitor.CheckedValues(I).ToString & "," & strVisitor
            Next
            strVisitor = Mid(strVisitor, 1, Len(strVisitor) - 1)
            setFilter()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Follows the same flow as the visitor filter, using DsG from GetGroup. The first group is
    ''' preselected when the table has rows.
    ''' </summary>
    Private Sub ChkGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGroup.CheckedChanged
        Try
            strgroup = ""
            ChkComGroup.Enabled = ChkGroup.Checked
            If ChkGroup.Checked Then
                GetGroup()
                ChkComGroup.Enabled = True
                ChkComGroup.Focus()
                If DsG.Tables(0).Rows.Count > 0 Then
                    ChkComGroup.Text = DsG.Tables(0).Rows(0)(1)
                    strgroup = DsG.Tables(0).Rows(0)(0)
                End If
            Else
                ChkComGroup.UncheckAll()
                ChkComGroup.Enabled = False
            End If
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds strgroup the same way ChkCmbVisitor_CheckedValuesChanged builds strVisitor.
    ''' </summary>
    Private Sub ChkComGroup_CheckedValuesChanged(sender As System.Object, e As System.EventArgs) Handles ChkComGroup.CheckedValuesChanged
        Try
            If ChkComGroup.TextLength = 0 Then Exit Sub
            strgroup = ""
            For I As Integer = 0 To ChkComGroup.CheckedValues.Count - 1
                strgroup = ChkComGroup.CheckedValues(I).ToString & "," & strgroup
            Next
            strgroup = Mid(strgroup, 1, Len(strgroup) - 1)
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' ChkGroup_CheckedChanged reads DsG by position. Dv is the grid's view: RefreshBank replaces
    ''' it and setFilter filters it.
    ''' </summary>
    Dim DsG As New DataSet, Dv As New DataView, DtaG As New SqlDataAdapter
    ''' <summary>
    ''' Declared WithEvents and reassigned in DGV_EditingControlShowing, so its KeyDown and KeyPress
    ''' handlers follow whichever editor is active.
    ''' </summary>
    Friend WithEvents txt_dgv As New System.Windows.Forms.DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Clears and reloads the group rows on each call and binds them to the group dropdown. A load
    ''' failure logs the error and closes the form.
    ''' </summary>
    Private Sub GetGroup()
        Try
            DsG.Clear()
            If Not DtaG Is Nothing Then DtaG.Dispose()
            ' Column order matters: ChkGroup_CheckedChanged reads column 0 as the id and column 1
            ' as the name, as for the visitors.
            DtaG = New SqlDataAdapter("SELECT Id, nam FROM Define_Group_P", DataSource)
            DtaG.Fill(DsG, "Define_Group_P")
            ChkComGroup.DropDownDataSource = DsG.Tables("Define_Group_P")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PathVGroupP", "GetGroup()")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The dialog is modal, so RefreshBank runs only after it closes and shows any row added there.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Using FRM As New AddEdit_PathVGroupP
            FRM.ShowDialog()
            RefreshBank()
        End Using
    End Sub

    ''' <summary>
    ''' Editing needs at least one ticked row. The Cln_Code values go to the dialog as a comma list
    ''' in strId, with EDIT set to 1. Afterwards the grid reloads and the select-all box is cleared.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim str As String = ""
            For i As Integer = 0 To DGV.RowCount - 1
                If DGV("Cln_Select", i).Value = True Then
                    str &= (DGV("Cln_Code", i).Value & ",")
                End If
            Next
            If str.Length > 0 Then str = str.Substring(0, str.Length - 1) Else _
                MessageBox.Show("لطفا موارد مورد نظر را جهت ویرایش انتخاب نمایید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub

            Using FRM As New AddEdit_PathVGroupP
                FRM.EDIT = 1
                FRM.strId = str
                FRM.ShowDialog()
                RefreshBank()
                ChkSelectAll.Checked = False
            End Using
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' While the date range is on, choosing a month writes that month's bounds into the two date
    ''' controls. The padding and year rollover match setFilter, and the filter is reapplied in
    ''' either case.
    ''' </summary>
    Private Sub CmbMonth_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMonth.SelectedValueChanged
        Try
            If ChkDate.Checked = True And CmbMonth.SelectedIndex <> -1 Then
                Dim DateFN() As String = GetDate(0).Split("/")
                FarsiDate1.ThisText = DateFN(0) + _
                                     "/" & _
                                     If(CmbMonth.SelectedIndex + 1 < 10, "0" & CmbMonth.SelectedIndex + 1, CmbMonth.SelectedIndex + 1) & _
                                     "/" + "01"
                FarsiDate2.ThisText = If(CmbMonth.SelectedIndex > 10, DateFN(0) + 1, DateFN(0)) & "/" & If(CmbMonth.SelectedIndex + 2 < 10, "0" & CmbMonth.SelectedIndex + 2, If(CmbMonth.SelectedIndex > 10, "01", CmbMonth.SelectedIndex + 2)) & "/" + "01"

            End If
            setFilter()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Seeds the date controls the same way as a month change. GroupBox3 is enabled only while the
    ''' range is on, and the filter is reapplied so switching between month and range takes effect
    ''' at once.
    ''' </summary>
    Private Sub ChkDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        Try
            If ChkDate.Checked = True And CmbMonth.SelectedIndex <> -1 Then
                Dim DateFN() As String = GetDate(0).Split("/")
                FarsiDate1.ThisText = DateFN(0) + "/" & _
                                      If(CmbMonth.SelectedIndex + 1 < 10, "0" & CmbMonth.SelectedIndex + 1, CmbMonth.SelectedIndex + 1) & _
                                      "/" + "01"
                FarsiDate2.ThisText = If(CmbMonth.SelectedIndex > 10, DateFN(0) + 1, DateFN(0)) & "/" & If(CmbMonth.SelectedIndex + 2 < 10, "0" & CmbMonth.SelectedIndex + 2, If(CmbMonth.SelectedIndex > 10, "01", CmbMonth.SelectedIndex + 2)) & _
                    "/" + "01"
            End If
            GroupBox3.Enabled = ChkDate.Checked
            setFilter()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each edit of either date control reapplies the filter at once.
    ''' </summary>
    Private Sub FarsiDate2_TextChanging(ByVal sender As Object, ByVal e As String) Handles FarsiDate2.TextChanging
        setFilter()
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)
        setFilter()
    End Sub

    Private Sub FarsiDate1_TextChanging(ByVal sender As Object, ByVal e As String) Handles FarsiDate1.TextChanging
        setFilter()
    End Sub
    ''' <summary>
    ''' Renames Code and NamO to Id and Nam, so the dropdown gets the same column shape as the
    ''' visitor and group lists.
    ''' </summary>
    Private Sub Fill_Ostan()
        Try
            Dim DS As New DataSet
            dta_O = New SqlDataAdapter("select Code as Id,NamO as Nam From Define_Ostan", DataSource)
            dta_O.Fill(DS, "Define_Ostan")
            ChkCmbOstan.DropDownDataSource = DS.Tables("Define_Ostan")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PathVGroupP", "Fill_Ostan()")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Turning Ostan on loads the list and enables the city checkbox but preselects nothing, so
    ''' strOstan stays empty until the user ticks values. Turning it off also unchecks and disables
    ''' the city checkbox, whose own handler then clears the part level.
    ''' </summary>
    Private Sub ChkOstan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOstan.CheckedChanged
        Try
            strOstan = ""
            ChkCmbOstan.Enabled = chkOstan.Checked
            If chkOstan.Checked Then
                Fill_Ostan()
                ChkCmbOstan.Enabled = True
                chkCity.Enabled = True
                ChkCmbOstan.Focus()
            Else
                ChkCmbOstan.UncheckAll()
                ChkCmbOstan.Enabled = False
                chkCity.Checked = False : chkCity.Enabled = False
            End If
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds strOstan the same way as the other lists. The city dropdown is not reloaded here; it
    ''' keeps the Ostan ids that were chosen when the city checkbox was turned on.
    ''' </summary>
    Private Sub ChkCmbOstan_CheckedValuesChanged(sender As System.Object, e As System.EventArgs) Handles ChkCmbOstan.CheckedValuesChanged
        Try
            If ChkCmbOstan.TextLength = 0 Then Exit Sub
            strOstan = ""
            For I As Integer = 0 To ChkCmbOstan.CheckedValues.Count - 1
                strOstan = ChkCmbOstan.CheckedValues(I).ToString & "," & strOstan
            Next
            strOstan = Mid(strOstan, 1, Len(strOstan) - 1)
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Fill_City()
        Try
            Dim DS As New DataSet
            Dim OstanIds() As String = strOstan.Split(","c)
            Dim OstanParams As New List(Of String)
            dta_O = New SqlDataAdapter("", DataSource)
            For I As Integer = 0 To OstanIds.Length - 1
                OstanParams.Add("@Ostan" & I)
                dta_O.SelectCommand.Parameters.AddWithValue("@Ostan" & I, OstanIds(I))
            Next
            dta_O.SelectCommand.CommandText = "select Code as Id,NamCi as Nam From Define_City where  Define_City.IdOstan in(" & String.Join(",", OstanParams) & ")"
            dta_O.Fill(DS, "Define_City")
            ChkCmbCity.DropDownDataSource = DS.Tables("Define_City")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PathVGroupP", "Fill_City()")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Needs at least one chosen Ostan; otherwise it warns and unchecks itself, which re-enters
    ''' this handler through the unchecked branch. Turning it off also unchecks and disables the
    ''' part checkbox.
    ''' </summary>
    Private Sub ChkCity_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCity.CheckedChanged
        Try
            strCity = ""
            ChkCmbCity.Enabled = chkCity.Checked
            If chkCity.Checked And strOstan.Length < 1 Then
                MessageBox.Show("لطفا استان مورد نظر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                chkCity.Checked = False : Exit Sub
            End If
            If chkCity.Checked Then
                Fill_City()
                ChkCmbCity.Enabled = True
                chkPart.Enabled = True
                ChkCmbCity.Focus()
            Else
                ChkCmbCity.UncheckAll()
                ChkCmbCity.Enabled = False
                chkPart.Checked = False : chkPart.Enabled = False
            End If
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds strCity the same way as the other lists.
    ''' </summary>
    Private Sub ChkCmbCity_CheckedValuesChanged(sender As System.Object, e As System.EventArgs) Handles ChkCmbCity.CheckedValuesChanged
        Try
            If ChkCmbCity.TextLength = 0 Then Exit Sub
            strCity = ""
            For I As Integer = 0 To ChkCmbCity.CheckedValues.Count - 1
                strCity = ChkCmbCity.CheckedValues(I).ToString & "," & strCity
            Next
            strCity = Mid(strCity, 1, Len(strCity) - 1)
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Fill_Part()
        Try
            Dim DS As New DataSet
            Dim OstanIds() As String = strOstan.Split(","c)
            Dim CityIds() As String = strCity.Split(","c)
            Dim OstanParams As New List(Of String), CityParams As New List(Of String)
            dta_O = New SqlDataAdapter("", DataSource)
            For I As Integer = 0 To OstanIds.Length - 1
                OstanParams.Add("@Ostan" & I)
                dta_O.SelectCommand.Parameters.AddWithValue("@Ostan" & I, OstanIds(I))
            Next
            For I As Integer = 0 To CityIds.Length - 1
                CityParams.Add("@City" & I)
                dta_O.SelectCommand.Parameters.AddWithValue("@City" & I, CityIds(I))
            Next
            dta_O.SelectCommand.CommandText = "select Code as Id,NamP as Nam From Define_Part where  Define_Part.IdOstan in(" & String.Join(",", OstanParams) & ") and Define_Part.IdCity in(" & String.Join(",", CityParams) & ")"
            dta_O.Fill(DS, "Define_Part")
            ChkCmbPart.DropDownDataSource = DS.Tables("Define_Part")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "PathVGroupP", "Fill_Part()")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Loading the part list needs at least one chosen city; without one, the handler warns and
    ''' returns before loading.
    ''' </summary>
    Private Sub ChkPart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPart.CheckedChanged
        Try
            strPart = ""
            ChkCmbPart.Enabled = chkPart.Checked
            If chkPart.Checked And strCity.Length < 1 Then
                MessageBox.Show("لطفا شهرستان مورد نظر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                chkCity.Checked = False : Exit Sub
            End If
            If chkPart.Checked And strCity.Length > 0 Then
                Fill_Part()
                ChkCmbPart.Enabled = True
                ChkCmbPart.Focus()
            Else
                ChkCmbPart.UncheckAll()
                ChkCmbPart.Enabled = False
            End If
            setFilter()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds strPart the same way as the other lists.
    ''' </summary>
    Private Sub ChkCmbPart_CheckedValuesChanged(sender As System.Object, e As System.EventArgs) Handles ChkCmbPart.CheckedValuesChanged
        Try
            If ChkCmbPart.TextLength = 0 Then Exit Sub
            strPart = ""
            For I As Integer = 0 To ChkCmbPart.CheckedValues.Count - 1
                strPart = ChkCmbPart.CheckedValues(I).ToString & "," & strPart
            Next
            strPart = Mid(strPart, 1, Len(strPart) - 1)
            setFilter()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This and the KeyDown handlers below all pass keys to GetKey, so the shortcuts work whichever
    ''' control has focus.
    ''' </summary>
    Private Sub ChkDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkDate.KeyDown
        GetKey(e)
    End Sub

    Private Sub FarsiDate1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate1.KeyDown
        GetKey(e)
    End Sub

    Private Sub FarsiDate2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FarsiDate2.KeyDown
        GetKey(e)
    End Sub

    Private Sub ChkCmbOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkCmbOstan.KeyDown
        GetKey(e)
    End Sub


    Private Sub ChkCmbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkCmbCity.KeyDown
        GetKey(e)
    End Sub


    Private Sub ChkCmbPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkCmbPart.KeyDown
        GetKey(e)
    End Sub


    Private Sub chkPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPart.KeyDown
        GetKey(e)
    End Sub

    Private Sub chkCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkCity.KeyDown
        GetKey(e)
    End Sub


    Private Sub chkOstan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkOstan.KeyDown
        GetKey(e)
    End Sub
 

    Private Sub ChkVisitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkVisitor.KeyDown
        GetKey(e)
    End Sub

    Private Sub ChkGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkGroup.KeyDown
        GetKey(e)
    End Sub

    Private Sub CmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbMonth.KeyDown
        GetKey(e)
    End Sub

    Private Sub ChkCmbVisitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkCmbVisitor.KeyDown
        GetKey(e)
    End Sub


    Private Sub ChkComGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkComGroup.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Sets TopMost on and straight back off on the open form named FrmMain. If no such form is
    ''' open, the resulting error is caught and ignored. The city and part dropdowns below do the
    ''' same.
    ''' </summary>
    Private Sub ChkCmbOstan_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkCmbOstan.DropDownHide
        Try
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets every row's Cln_Select to match the box; these ticks decide which rows Edit and Delete
    ''' use.
    ''' </summary>
    Private Sub ChkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.CheckedChanged
        For i As Integer = 0 To DGV.RowCount - 1
            DGV("Cln_Select", i).Value = ChkSelectAll.Checked
        Next
    End Sub

    Private Sub ChkCmbCity_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkCmbCity.DropDownHide
        Try
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChkCmbPart_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkCmbPart.DropDownHide
        Try
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub
End Class
