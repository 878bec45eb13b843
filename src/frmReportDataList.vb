' Lists stored custom report records in a grid and lets the user add, edit, remove and preview
' them. The grid's selection handler copies the selected row into the edit controls and
' _currentSelectedID. The button handlers switch _listActivity between view, add, edit and remove
' modes, and EnableModifieing decides which controls can be used. Save and remove call
' CustomReportData's shared methods, reload _list through RefreshData, and then re-run the
' selection handler so the controls match the grid again. Group ids picked in the check combo are
' kept as one comma-joined string in StrGroup.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmReportDataList

    Private _list As New List(Of CustomReportData)
    ''' <summary>
    ''' Rows are copied into the controls only while this is ViewList, so a grid selection change
    ''' during add or edit does not overwrite what the user is typing.
    ''' </summary>
    Private _listActivity As ListActivity = ListActivity.ViewList
    ''' <summary>
    ''' Zero means no report is selected; remove and edit refuse to run on zero, and view fails its
    ''' lookup.
    ''' </summary>
    Private _currentSelectedID As Int32 = 0
    ''' <summary>
    ''' Comma-joined group ids, either built from the check combo or loaded from the selected row;
    ''' empty means no group is chosen.
    ''' </summary>
    Dim StrGroup As String = ""

    Private Sub frmReportDataList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '---------- Get Define Group In CheckCombobox
        Get_DefineGroup()
        Try
            RefreshData()
            ' ValueMember and DisplayMember are set before DataSource, so SelectedValue holds the
            ' ReportType text that btnSave later parses into the enum.
            cbxReportType.ValueMember = "ReportType"
            cbxReportType.DisplayMember = "ReportName"
            cbxReportType.DataSource = CustomReportTypeList.List
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' UCase makes the name check case-insensitive, so "admin" also shows the all-users
        ' checkbox, as does user id 1.
        If UCase(PublicFunction.NamUser) = "ADMIN" Or Id_User = 1 Then ChkForAllUser.Visible = True
    End Sub

    Private Sub Get_DefineGroup()
        Try
            Dim dtfol As New DataTable
            Dim dafol As New SqlDataAdapter
            dafol.Dispose()
            ' Loads Id and Nam of every group row into the check combo's drop-down.
            dafol = New SqlDataAdapter("SELECT Id,Nam FROM Define_Group_P", DataSource)
            dafol.Fill(dtfol)
            ChkComGroup.DropDownDataSource = dtfol
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "FrmDaftarKol", "Get_Ostan")
            Me.Close()
        End Try

    End Sub

    Private Sub RefreshData()
        ' _list is also the list that remove, edit and view search by ID, so it must stay in step
        ' with the grid.
        _list = CustomReportData.LoadReportDataList()
        DGV.DataSource = _list
    End Sub

    Private Sub btnBrows_Click(sender As System.Object, e As System.EventArgs) Handles btnBrows.Click

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then txtFilePath.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Try
            _listActivity = ListActivity.AddItem
            EnableModifieing(True)
            ClearScreen()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnRemove_Click(sender As System.Object, e As System.EventArgs) Handles btnRemove.Click
        Try

            If _currentSelectedID = 0 Then
                MessageBox.Show("گزارشی انتخاب نشده است", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            _listActivity = ListActivity.RemoveItem
            If MessageBox.Show("آیا برای حذف مطمئن هستید؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' The stored temporary file is deleted before the record itself; First throws if
                ' the ID is not in _list, and the Catch below reports that.
                CustomReportData.DeleteTemproryFile(_list.Where(Function(num) num.ID = _currentSelectedID).Select(Function(num) num).First)
                CustomReportData.Remove(_currentSelectedID)
                ClearScreen()
                RefreshData()
            End If
            ' The handler is called directly with Nothing arguments so the controls reload from
            ' whatever row the grid now selects.
            _listActivity = ListActivity.ViewList
            DataGridView1_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Try
            If _currentSelectedID = 0 Then
                MessageBox.Show("گزارشی انتخاب نشده است", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            _listActivity = ListActivity.EditItem
            EnableModifieing(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            ' The shared flag is set from the checkbox here and reset to False after the Try,
            ' whether the save succeeds or fails.
            saveReportForAllUser = ChkForAllUser.Checked
            ' The report type at index 3 is the only one saved without a group, and any other
            ' index needs a group; this matches how cbxReportType_SelectedIndexChanged disables
            ' the group combo.
            If StrGroup = "" And cbxReportType.SelectedIndex <> 3 Then
                MessageBox.Show("گروه ویژه مورد نظر گزارش را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim GroupToSave As String = If(cbxReportType.SelectedIndex = 3, "", StrGroup)
            Dim reportType As CustomReportType = DirectCast([Enum].Parse(GetType(CustomReportType), CStr(cbxReportType.SelectedValue)), CustomReportType)
            Dim reportBuffer As Byte() = Nothing
            ' The file is read before the mode is checked, so a bad path fails here in both add
            ' and edit.
            If txtFilePath.Text <> "" Then
                reportBuffer = System.IO.File.ReadAllBytes(txtFilePath.Text)
            End If
            Select Case _listActivity
                Case ListActivity.AddItem
                    If txtFilePath.Text = "" Then
                        MessageBox.Show("مسیر فایل گزارش را مشخص کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    Call CustomReportData.Add(reportType, chxIsDefault.Checked, txtDesc.Text, reportBuffer, GroupToSave)
                Case ListActivity.EditItem
                    ' An empty path in edit mode keeps the stored report file and updates only its
                    ' fields; a new path first deletes the old temporary file and then stores the
                    ' new bytes.
                    If txtFilePath.Text = "" Then
                        CustomReportData.Edit(_currentSelectedID, reportType, chxIsDefault.Checked, txtDesc.Text, GroupToSave)
                    Else
                        CustomReportData.DeleteTemproryFile(_list.Where(Function(num) num.ID = _currentSelectedID).Select(Function(num) num).First)
                        CustomReportData.Edit(_currentSelectedID, reportType, chxIsDefault.Checked, reportBuffer, txtDesc.Text, GroupToSave)
                    End If

            End Select
            ' ClearScreen resets _currentSelectedID to 0, and the selection call that follows sets
            ' it again from the grid row.
            RefreshData()
            EnableModifieing(False)
            ClearScreen()
            _listActivity = ListActivity.ViewList
            DataGridView1_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        saveReportForAllUser = False
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            EnableModifieing(False)
            ClearScreen()
            _listActivity = ListActivity.ViewList
            DataGridView1_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True enters editing: the input group and Save/Cancel are enabled, while the grid group and
    ''' Add/Edit/Remove/View are disabled; False reverses this.
    ''' </summary>
    Private Sub EnableModifieing(ByVal flag As Boolean)
        GroupBox1.Enabled = flag
        GroupBox2.Enabled = Not flag
        btnAdd.Enabled = Not flag
        btnEdit.Enabled = Not flag
        btnRemove.Enabled = Not flag
        btnSave.Enabled = flag
        ChkForAllUser.Enabled = flag
        btnCancel.Enabled = flag
        btnView.Enabled = Not flag
    End Sub

    Private Sub ClearScreen()

        _currentSelectedID = 0
        txtFilePath.Text = ""
        ' Setting index 0 raises the report type's SelectedIndexChanged event, which re-enables
        ' the group combo; StrGroup and the combo's text are left as they were.
        cbxReportType.SelectedIndex = 0
        chxIsDefault.Checked = False
        txtDesc.Text = ""
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DGV.SelectionChanged

        ' Only a single selected row updates the controls; with several rows selected nothing
        ' changes, and with none the ID is cleared.
        If DGV.SelectedRows.Count = 1 Then
            If _listActivity = ListActivity.ViewList Then
                _currentSelectedID = Convert.ToInt32(DGV.SelectedRows(0).Cells("ID").Value)
                txtFilePath.Text = ""
                cbxReportType.SelectedValue = DGV.SelectedRows(0).Cells("ReportType").Value.ToString
                chxIsDefault.Checked = Convert.ToBoolean(DGV.SelectedRows(0).Cells("IsDefault").Value)
                txtDesc.Text = DGV.SelectedRows(0).Cells("Desc").Value.ToString
                txtDesc.Text = DGV.SelectedRows(0).Cells("Desc").Value.ToString
                ' GroupId holds the stored comma-joined ids, and SetComGroup turns them into the
                ' group names shown in the combo.
                StrGroup = DGV.SelectedRows(0).Cells("GroupId").Value.ToString
                SetComGroup(DGV.SelectedRows(0).Cells("GroupId").Value.ToString)
            End If
        ElseIf DGV.SelectedRows.Count = 0 Then
            _currentSelectedID = 0
        End If
    End Sub

    Private Sub btnView_Click(sender As System.Object, e As System.EventArgs) Handles btnView.Click
        Try
            ' With an ID of 0 or one that is no longer in the list, First throws and the message
            ' box shows the error.
            Dim item As CustomReportData = _list.Where(Function(num) num.ID = _currentSelectedID).Select(Function(num) num).First
            ' Runs on the item before its FileName is loaded into the report document.
            CustomReportData.MakeSafeFileName(item)
            Dim rep As New ReportDocument
            rep.Load(item.FileName)
            Dim printForm As New FrmPrint
            printForm.CHoose = ""
            printForm.CRV.ReportSource = rep
            printForm.Pic1.Visible = False
            printForm.ShowDialog(Me)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ChkComGroup_CheckedValuesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkComGroup.CheckedValuesChanged
        ' StrGroup is rebuilt from scratch each time; an empty combo text exits here, which also
        ' keeps Mid below from getting a length of -1.
        StrGroup = ""
        If ChkComGroup.TextLength = 0 Then Exit Sub

        If ChkComGroup.TextLength = 0 Then Exit Sub
        For i = 0 To ChkComGroup.CheckedValues.Count - 1
            ' Each value is put in front with a trailing comma, so checking 2 then 5 gives "2,"
            ' and then "5,2,", and the final Mid trims this to "5,2", in reverse order.
            StrGroup = ChkComGroup.CheckedValues(i).ToString & "," & StrGroup
        Next
        StrGroup = Mid(StrGroup, 1, Len(StrGroup) - 1)
    End Sub
    Private Sub SetComGroup(ByVal StrGroupId As String)
        Try
            ' An empty or missing id string just clears the combo text without querying.
            If StrGroupId = "" Or StrGroupId Is Nothing Then
                ChkComGroup.Text = ""
            Else
                ' The shared connection is closed if open and then reopened, so the query always
                ' starts on a freshly opened connection.
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                Dim DtGroupName As New DataTable
                DtGroupName.Clear()
                ' Each id becomes a numbered parameter, so "3, 7" gives "@g0,@g1" with the trimmed
                ' values "3" and "7"; the ids never go into the SQL text itself.
                Dim groupIds As String() = StrGroupId.Split(","c)
                Dim idParams As New List(Of String)
                For idx = 0 To groupIds.Length - 1
                    idParams.Add("@g" & idx)
                Next
                Dim inList As String = String.Join(",", idParams)
                ' For each matching id, FOR XML PATH joins the names of all matching groups with "
                ' , ", and STUFF removes the first character. Names A and B give ", A , B".
                ' DISTINCT then collapses the identical rows, and ISNULL turns a null into an
                ' empty string.
                Using CmdGroupName As New SqlCommand("select distinct m=isnull(( SELECT STUFF(( SELECT ' , ' + nam FROM Define_Group_P a where id in (" & inList & ") FOR XML PATH('') ), 1, 1, '') Members FROM Define_Group_P b where id=AllKalaAnbar2.id GROUP BY b.id ), '') from (select id from Define_Group_P where id in (" & inList & ")) as AllKalaAnbar2", ConectionBank)
                    For idx = 0 To groupIds.Length - 1
                        CmdGroupName.Parameters.AddWithValue("@g" & idx, groupIds(idx).Trim())
                    Next
                    ' A timeout of 0 lets the command wait without limit.
                    CmdGroupName.CommandTimeout = 0
                    DtGroupName.Load(CmdGroupName.ExecuteReader())
                End Using
                If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                ' If no ids matched, Rows(0) throws and the Catch shows the message.
                ChkComGroup.Text = CStr(DtGroupName.Rows(0).Item(0))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' Row numbers are drawn near the grid's right edge; from 1000 rows on they move 15 pixels
        ' further left to leave room for wider numbers. The header label is redrawn at y 6 on
        ' every row paint.
        If DGV.RowCount < 1000 Then
            Using brush As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brush, DGV.Size.Width - 40, 6)

                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
            End Using
        Else
            Using brush As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
                e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brush, DGV.Size.Width - 40, 6)

                e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + DGV.Size.Width - 55, e.RowBounds.Location.Y)
            End Using
        End If

    End Sub

    Private Sub cbxReportType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbxReportType.SelectedIndexChanged
        ' Index 3 is the group-less report type, so the group combo is disabled for it, matching
        ' the save rule.
        If cbxReportType.SelectedIndex = 3 Then

            ChkComGroup.Enabled = False
        Else
            ChkComGroup.Enabled = True
        End If
    End Sub
End Class
