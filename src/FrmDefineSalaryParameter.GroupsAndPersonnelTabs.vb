' Handles the occupational-group tab, the group-to-parameter tab and the personnel-to-group tab of
' the salary parameter form, plus per-tab access checks and loading of default salary data. Loader
' methods clear a shared table, fill it from a reader on the shared ConectionBank connection, bind
' its DefaultView to a grid, and then load the detail grid for the first row. RowEnter handlers
' copy the selected row into form-level fields and text boxes, which the edit buttons hand to
' modal dialogs before reloading the grids. Deletes follow one order: confirm with the user, check
' for dependent rows, delete inside a CommittableTransaction, then reload. Lookup text boxes open
' picker dialogs and read the chosen name and id from Tmp_Namkala and IdKala after the dialog
' closes.
Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form

    Friend WithEvents DGVGroup As System.Windows.Forms.DataGridView
    Friend WithEvents TxtGroup As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdGroup As System.Windows.Forms.TextBox
    Friend WithEvents DGVGroupRP As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents DGVPersonnelList As System.Windows.Forms.DataGridView
    Friend WithEvents TxtGroupRP As System.Windows.Forms.TextBox
    Friend WithEvents TxtPeopleRG As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPeople As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdGroupRP As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Chooses the save mode for BtnSaveGroup_Click: 0 sends "'Insert'" and any other value sends
    ''' "'Update'".
    ''' </summary>
    Dim GroupTypeInsert As Integer
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub ParameterRGActWithDB(ByVal StateMentType As String)
        Try
            ' Returns one row per group that has at least one linked parameter. Both inner joins
            ' drop links whose group or parameter row no longer exists, so a group linked to three
            ' parameters appears once.
            Dim StrSql = "Select groupid,GroupName  from SalaryGroupRParameter
                                      Inner Join DefineOccupationalGroup on DefineOccupationalGroup.Id=SalaryGroupRParameter.groupid
                                      Inner Join SalaryParameter  on SalaryParameter.ParameterId =SalaryGroupRParameter.parameterid
                                      Group by groupid,GroupName "
            ' Clearing first keeps each reload from adding rows on top of the previous load.
            dsGroupR.Clear()
            ' The connection is shared by the form, so it is opened only when needed and closed
            ' again once the reader has been consumed.
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using CmdRelatedParameterDeduction As New SqlCommand(StrSql, ConectionBank)
                ' A timeout of 0 lets the query run with no time limit.
                CmdRelatedParameterDeduction.CommandTimeout = 0
                dsGroupR.Load(CmdRelatedParameterDeduction.ExecuteReader())
                Application.DoEvents()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            DGVGroupRP.AutoGenerateColumns = False
            dvgroupR = dsGroupR.DefaultView
            DGVGroupRP.DataSource = dvgroupR
            If DGVGroupRP.Rows.Count > 0 Then
                ' Fills the detail grid for the first group so it matches the grid's initial
                ' selection.
                ParameterrelatedToGroup(CType(DGVGroupRP("Cln_RGId", 0).Value, Int64))
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "ParameterRGActWithDB")
        End Try
    End Sub
    Private Sub BtnTransfer_Click(sender As Object, e As EventArgs) Handles BtnTransfer.Click
    End Sub

    Private Sub BtnSaveGroup_Click(sender As Object, e As EventArgs) Handles BtnSaveGroup.Click
        ' The mode string includes its single quotes, the same form as the "'Select'" and
        ' "'Delete'" calls. After saving, the list is reloaded and the group buttons return to
        ' their idle state.
        OccupationalGroupActivityWithDataBase(CStr(IIf(GroupTypeInsert = 0, "'Insert'", "'Update'")))
        OccupationalGroupActivityWithDataBase("'Select'")
        GroupActivityBtn(False)
    End Sub

    Private Sub BtnNewGroup_Click(sender As Object, e As EventArgs) Handles BtnNewGroup.Click
        ' New mode. The id box is set to "0" so the save step has no existing group id to carry
        ' over.
        GroupTypeInsert = 0
        GroupActivityBtn(True)
        TxtGroup.Text = ""
        TxtIdGroup.Text = "0"
    End Sub

    Private Sub BtnEditGroup_Click(sender As Object, e As EventArgs) Handles BtnEditGroup.Click
        ' Edit mode keeps the id and name that DGVGroup_RowEnter already placed in the text boxes.
        GroupTypeInsert = 1
        GroupActivityBtn(True)
    End Sub

    Private Sub BtnDeleteGroup_Click(sender As Object, e As EventArgs) Handles BtnDeleteGroup.Click
        Dim Ans As String
        ' With no rows, CurrentRow would be Nothing and the cell read below would fail, so the
        ' handler stops here.
        If DGVGroup.RowCount < 1 Then
            MessageBox.Show("ردیفی حقوقی برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Ans = MessageBox.Show("ايا مي خواهيد ردیف جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Ans = vbYes Then
            ' The delete runs only when CheckRelationInDeleteRow returns True for this group id.
            ' The reload after the If runs whether or not anything was deleted.
            If CheckRelationInDeleteRow("DefineOccupationalGroup", DGVGroup("Cln_GroupId", DGVGroup.CurrentRow.Index).Value) = True Then
                OccupationalGroupActivityWithDataBase("'Delete'")
            End If
        End If
        OccupationalGroupActivityWithDataBase("'Select'")
        GroupActivityBtn(False)
    End Sub

    Private Sub BtnCancelGroup_Click(sender As Object, e As EventArgs) Handles BtnCancelGroup.Click
        GroupActivityBtn(False)
    End Sub

    Private Sub DGVGroup_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGroup.RowEnter
        Try
            If DGVGroup.Rows.Count > 0 Then
                ' Keeps the edit text boxes and CurrentIdGroup in step with the selected row. Any
                ' exception raised while reading the cells is caught and discarded.
                TxtIdGroup.Text = DGVGroup("Cln_GroupId", e.RowIndex).Value
                CurrentIdGroup = DGVGroup("Cln_GroupId", e.RowIndex).Value
                TxtGroup.Text = DGVGroup("Cln_GroupName", e.RowIndex).Value
            Else
                TxtIdGroup.Text = CStr(0)
                CurrentIdGroup = 0
                TxtGroup.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnNewGroupRParameter_Click(sender As Object, e As EventArgs) Handles BtnNewGroupRParameter.Click
        Try
            ' Fnew is set before each dialog opens, in the same way as the other New/Edit buttons
            ' in this file.
            Fnew = True
            Dim Frm = New ParameterRGroup_List
            ' "0" opens the dialog in new-relation mode. The grid is reloaded only after the modal
            ' dialog closes.
            Frm.TxtPrRGrTypeInsert.Text = CStr(0)
            Frm.ShowDialog()
            ParameterRGActWithDB("'Select'")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "BtnNewGroupRParameter_Click")
        End Try
    End Sub

    Private Sub BtnEditGroupRParameter_Click(sender As Object, e As EventArgs) Handles BtnEditGroupRParameter.Click
        Try
            Fnew = True
            Dim Frm = New ParameterRGroup_List
            ' Edit mode ("1") passes the group chosen in DGVGroupRP_RowEnter and disables its text
            ' box, so only that group's parameters can be changed.
            Frm.TxtGroup.Enabled = False
            Frm.TxtPrRGrTypeInsert.Text = CStr(1)
            Frm.TxtIdGroup.Text = CStr(GrpIdInRelation)
            Frm.TxtGroup.Text = GrpNameInRelation
            Frm.ShowDialog()
            ParameterRGActWithDB("'Select'")
            ' The personnel grid is also reloaded because its query joins to the group table as
            ' well.
            PersonnelRGActWithDB("'Select'")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "BtnNewGroupRParameter_Click")
        End Try
    End Sub

    Private Sub DGVGroupRParametr_RowEnter(sender As Object, e As DataGridViewCellEventArgs)


    End Sub

    Private Sub DGVGroupRP_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGroupRP.RowEnter

        If DGVGroupRP.Rows.Count > 0 Then
            ' Stores the selected group for BtnEditGroupRParameter_Click and loads its parameters
            ' into the detail grid.
            GrpIdInRelation = DGVGroupRP("Cln_RGId", e.RowIndex).Value
            GrpNameInRelation = DGVGroupRP("Cln_RGName", e.RowIndex).Value
            ParameterrelatedToGroup(DGVGroupRP("Cln_RGId", e.RowIndex).Value)
        End If
    End Sub

    Private Sub TxtGroupRP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtGroupRP.KeyPress
        ' Enter is let through. Any other key opens the group picker with that character as the
        ' starting search text. For example, typing "m" opens the list already searching for "m".
        If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
        Dim Frm = New occupationalgroup_list
        Frm.TxtSearch.Text = e.KeyChar
        Frm.ShowDialog()
        Frm.Dispose()
        ' Marking the key as handled keeps the typed character out of the text box; the box is
        ' filled only from the picker's result.
        e.Handled = True
        TxtGroupRP.Focus()
        ' A non-empty Tmp_Namkala means a row was picked, and IdKala holds its id. Otherwise the
        ' name and id are reset to empty and 0.
        If Not Tmp_Namkala = "" Then
            TxtGroupRP.Text = Tmp_Namkala
            TxtIdGroupRP.Text = IdKala
        Else
            TxtGroupRP.Text = ""
            TxtIdGroupRP.Text = CStr(0)
        End If
    End Sub

    Private Sub TxtPeopleRG_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeopleRG.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
        Dim Frm = New People_List
        Frm.TxtSearch.Text = e.KeyChar
        ' Works the same way as the group lookup above, with the person picker's new-person button
        ' enabled.
        Frm.BtnNewP.Enabled = True
        Frm.ShowDialog()
        Frm.Dispose()
        e.Handled = True
        TxtPeopleRG.Focus()
        If Not Tmp_Namkala = "" Then
            TxtPeopleRG.Text = Tmp_Namkala
            TxtIdPeople.Text = IdKala
        Else
            TxtPeopleRG.Text = ""
            TxtIdPeople.Text = "0"
        End If
    End Sub

    Private Sub TxtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSearch.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
        Dim Frm = New People_List
        Frm.TxtSearch.Text = e.KeyChar
        ' The condition fragment starts with AND and limits the picker to people who already have
        ' rows in DefineSalaryPersonnel. This search box therefore finds only people who are
        ' assigned.
        Frm.SalaryPersonnel_Conditon = " AND Define_People.Id  in (select distinct PersonnelId  from DefineSalaryPersonnel) "
        Frm.BtnNewP.Enabled = True
        Frm.ShowDialog()
        Frm.Dispose()
        e.Handled = True
        TxtSearch.Focus()
        If Not Tmp_Namkala = "" Then
            TxtSearch.Text = Tmp_Namkala
            TxtIdSearch.Text = IdKala
        Else
            TxtSearch.Text = ""
            TxtIdSearch.Text = "0"
        End If
    End Sub

    Private Sub BtnDeleteGRP_Click(sender As Object, e As EventArgs) Handles BtnDeleteGRP.Click
        Dim Ans As String

        ' An empty grid has no CurrentRow, so the handler stops before reading the selected person
        ' id.
        If DGVPersonnelList.RowCount < 1 Then
            MessageBox.Show("ردیفی برای  حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Ans = MessageBox.Show("ايا مي خواهيد ردیف جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Ans = vbYes Then
            ' The person is deleted only when no active SalaryItem rows exist for them. The delete
            ' removes every DefineSalaryPersonnel row for that person, across all groups and
            ' parameters.
            If CheckRelationPersonnel(DGVPersonnelList("Cln_PersonnelId", DGVPersonnelList.CurrentRow.Index).Value) = True Then
                DeleteDefineSalaryPersonnel(DGVPersonnelList("Cln_PersonnelId", DGVPersonnelList.CurrentRow.Index).Value)
            End If
        End If
        PersonnelRGActWithDB("'Select'")
    End Sub

    Private Function DeleteDefineSalaryPersonnel(ByVal Idp As Int64) As Boolean
        ' The transaction is created before the Try so that the Catch can roll it back.
        Dim ScopeAccountingDelete As CommittableTransaction = New CommittableTransaction()
        Try

            ' EnlistTransaction needs an open connection, so the connection is opened before
            ' enlisting.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(ScopeAccountingDelete)
            Using CmdScopeAccDel As New SqlClient.SqlCommand("delete from DefineSalaryPersonnel where PersonnelId=" & Idp, ConectionBank)
                CmdScopeAccDel.ExecuteNonQuery()
            End Using
            ' Commit comes before the connection is closed. On any failure the Catch rolls back,
            ' closes the connection and returns False.
            ScopeAccountingDelete.Commit()
            ScopeAccountingDelete.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ScopeAccountingDelete.Rollback()
            ScopeAccountingDelete.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "DeleteDefineSalaryPersonnel")
            Return False
        End Try
    End Function

    Private Function CheckRelationPersonnel(ByVal Idp As Int64) As Boolean

        Try
            Dim ds = New DataSet
            Dim da = New SqlDataAdapter
            ' Uses its own adapter on DataSource rather than ConectionBank, and Fill opens and
            ' closes that connection itself.
            Dim strSelect As String = "select * from SalaryItem  where ActiveItem=1 and IdPersonnel=" & Idp
            ds.Clear()
            If da IsNot Nothing Then da.Dispose()
            da = New SqlDataAdapter(strSelect, DataSource)
            da.Fill(ds, "SalaryItem")
            ' Any active salary item for the person shows a message and returns False. An error
            ' also returns False, so a failed check blocks the delete.
            If ds.Tables("SalaryItem").Rows.Count > 0 Then
                MessageBox.Show("به دلیل ثبت حقوق و دستمزد برای این پرسنل ، امکان حذف وجود ندارد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "CheckRelationPersonnel")
            Return False
        End Try
    End Function

    Private Sub BtnNewGRP_Click(sender As Object, e As EventArgs) Handles BtnNewGRP.Click
        Try
            Fnew = True
            Dim Frm = New PersonnelRGroup
            ' "0" opens the personnel-group dialog in new mode. The personnel grid is reloaded
            ' after it closes.
            Frm.TxtPrRGrTypeInsert.Text = CStr(0)
            Frm.ShowDialog()
            PersonnelRGActWithDB("'Select'")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "BtnNewGRP_Click")
        End Try
    End Sub

    Private Sub BtnEditGRP_Click(sender As Object, e As EventArgs) Handles BtnEditGRP.Click
        Try
            Fnew = True
            Dim Frm = New PersonnelRGroup
            ' The values come from the fields set in DGVPersonnelList_RowEnter. The person box is
            ' disabled in edit mode ("1"), so only the group can change.
            Frm.TxtPeopleRG.Text = PersonelName
            Frm.TxtIdPeople.Text = CStr(PersonelId)
            Frm.TxtPersonelId.Text = CStr(PersonelId)
            Frm.TxtGroup.Text = GroupPersonelName
            Frm.TxtIdGroup.Text = CStr(GroupPersonelId)
            Frm.TxtPrRGrTypeInsert.Text = CStr(1)
            Frm.TxtPeopleRG.Enabled = False
            Frm.ShowDialog()
            PersonnelRGActWithDB("'Select'")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "BtnNewGRP_Click")
        End Try
    End Sub
    Private Sub PersonnelRGActWithDB(ByVal StateMentType As String)
        Try

            ' Returns one row per person. When a person has rows in several groups, each MAX is
            ' taken separately: rows in groups 2 and 7 show GroupId 7, and GroupName is the
            ' largest name among those groups.
            Dim StrSql = vbCrLf & "Select PersonnelId,Define_People.Nam as PersonnelName,max(GroupId) as GroupId,max(DefineOccupationalGroup.GroupName) as GroupName from DefineSalaryPersonnel
inner join DefineOccupationalGroup on DefineOccupationalGroup.Id=DefineSalaryPersonnel.GroupId 
inner join Define_People  on Define_People.Id=DefineSalaryPersonnel.PersonnelId  
group by PersonnelId,Define_People.Nam "
            ' Cleared before loading so a reload replaces the rows instead of adding to them.
            dsPersonnelList.Clear()
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using CmdPersonnelRG As New SqlCommand(StrSql, ConectionBank)
                CmdPersonnelRG.CommandTimeout = 0
                dsPersonnelList.Load(CmdPersonnelRG.ExecuteReader())
                Application.DoEvents()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            DGVPersonnelList.AutoGenerateColumns = False
            dvPersonnelList = dsPersonnelList.DefaultView
            DGVPersonnelList.DataSource = dvPersonnelList
            If DGVPersonnelList.Rows.Count > 0 Then
                ' Loads the first person's parameter rows so the detail grid matches the initial
                ' selection.
                ParameterRelatedToPersonnel(CType(DGVPersonnelList("Cln_PersonnelId", 0).Value, Int64))
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "PersonnelRGActWithDB")
        End Try
    End Sub

    Private Sub ParameterRelatedToPersonnel(ByVal RPersonnelId As Int64)
        Try
            ' The inner join keeps only rows whose parameter exists. The left join keeps a
            ' person's parameter row even when the group has no matching SalaryGroupRParameter
            ' pair, and that table's columns are then null.
            Dim strSql = "Select PersonnelId As PID,DefineSalaryPersonnel.GroupId,DefineSalaryPersonnel.ParameterId,SalaryParameter.ParameterName,DefaultMon  ,ExclusiveMoney,SalaryParameter.MainParametr,SalaryParameter.SubSystemType  from DefineSalaryPersonnel
                                      Inner join SalaryParameter on SalaryParameter.ParameterId=DefineSalaryPersonnel.ParameterId 
                                      Left join SalaryGroupRParameter on SalaryGroupRParameter.GroupId=DefineSalaryPersonnel.GroupId  and SalaryGroupRParameter.ParameterId=DefineSalaryPersonnel.ParameterId 
                                      Where PersonnelId=" & RPersonnelId
            dsPersonnelItem.Clear()
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            Using CmdPersonnelItem As New SqlClient.SqlCommand(strSql, ConectionBank)
                CmdPersonnelItem.CommandTimeout = 0
                dsPersonnelItem.Load(CmdPersonnelItem.ExecuteReader())
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            DGVPersonnelItem.AutoGenerateColumns = False
            dvPersonnelItem = dsPersonnelItem.DefaultView
            DGVPersonnelItem.DataSource = dvPersonnelItem
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "ParameterRelatedToPersonnel")
        End Try
    End Sub
    ''' <summary>
    ''' Stores the selected person and their group for BtnEditGRP_Click, mirrors them into the
    ''' lookup text boxes, and loads that person's parameter rows.
    ''' </summary>
    Private Sub DGVPersonnelList_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVPersonnelList.RowEnter
        If DGVPersonnelList.Rows.Count > 0 Then
            PersonelId = DGVPersonnelList("Cln_PersonnelId", e.RowIndex).Value
            PersonelName = DGVPersonnelList("Cln_PersonnelName", e.RowIndex).Value
            TxtIdPeople.Text = CStr(PersonelId)
            TxtPeopleRG.Text = PersonelName
            GroupPersonelId = DGVPersonnelList("Cln_GroupIdPersonnel", e.RowIndex).Value
            GroupPersonelName = DGVPersonnelList("Cln_GroupNamePersonnel", e.RowIndex).Value
            TxtIdGroupRP.Text = CStr(GroupPersonelId)
            TxtGroupRP.Text = GroupPersonelName
            ParameterRelatedToPersonnel(DGVPersonnelList("Cln_PersonnelId", e.RowIndex).Value)
        End If
    End Sub

    Private Sub BtnDeleteGroupRParameter_Click(sender As Object, e As EventArgs) Handles BtnDeleteGroupRParameter.Click
        Dim Ans As String

        ' An empty grid has no current group id to read, so the handler stops here.
        If DGVGroupRP.RowCount < 1 Then
            MessageBox.Show("ردیفی برای  حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Ans = MessageBox.Show("ايا مي خواهيد ردیف جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Ans = vbYes Then
            ' The delete runs only when no DefineSalaryPersonnel row uses the group. It then
            ' removes every parameter link of that group.
            If CheckRelationInDelete(DGVGroupRP("Cln_RGId", DGVGroupRP.CurrentRow.Index).Value) = True Then
                DeleteSalaryGroupRParameter(DGVGroupRP("Cln_RGId", DGVGroupRP.CurrentRow.Index).Value)
            End If
        End If
        ParameterRGActWithDB("'Select'")
    End Sub

    Private Function DeleteSalaryGroupRParameter(ByVal IdG As Int64) As Boolean
        ' Follows the same transaction steps as DeleteDefineSalaryPersonnel: open, enlist, delete,
        ' commit, close. Any exception leads to rollback and a False result.
        Dim ScopeAccountingDelete As CommittableTransaction = New CommittableTransaction()
        Try

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(ScopeAccountingDelete)
            Using CmdScopeAccDel As New SqlClient.SqlCommand("delete from SalaryGroupRParameter where GroupId=" & IdG, ConectionBank)
                CmdScopeAccDel.ExecuteNonQuery()
            End Using
            ScopeAccountingDelete.Commit()
            ScopeAccountingDelete.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ScopeAccountingDelete.Rollback()
            ScopeAccountingDelete.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "DeleteSalaryGroupRParameter")
            Return False
        End Try
    End Function

    Private Function CheckRelationInDelete(ByVal GroupRP As Int64) As Boolean

        Try
            Dim ds = New DataSet
            Dim da = New SqlDataAdapter
            ' Any personnel row that references the group counts as a dependency.
            Dim strSelect As String = "select * from  DefineSalaryPersonnel where GroupId=" & GroupRP
            ds.Clear()
            If da IsNot Nothing Then da.Dispose()
            da = New SqlDataAdapter(strSelect, DataSource)
            da.Fill(ds, "DefineSalaryPersonnel")
            ' Dependent rows, or an exception, make the check return False, which stops
            ' BtnDeleteGroupRParameter_Click from deleting.
            If ds.Tables("DefineSalaryPersonnel").Rows.Count > 0 Then
                MessageBox.Show("به دلیل ایجاد رابطه گروه شغلی و پرسنل ، امکان حذف وجود ندارد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "CheckRelationInDelete")
            Return False
        End Try
    End Function

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Each of the first four tabs is checked against its own access code.
        If TabControl1.SelectedIndex = 0 Then
            Access_Form = Get_Access_Form("F278")
        ElseIf TabControl1.SelectedIndex = 1 Then
            Access_Form = Get_Access_Form("F279")
        ElseIf TabControl1.SelectedIndex = 2 Then
            Access_Form = Get_Access_Form("F280")
        ElseIf TabControl1.SelectedIndex = 3 Then
            Access_Form = Get_Access_Form("F281")
        End If
        ' A result of "-1" skips the check. An empty result, or one whose first character is 0,
        ' shows a message and switches back to the last allowed tab.
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) = True Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Setting SelectedIndex here raises this handler again for the earlier tab. The
                ' last line then records the tab that is actually shown.
                TabControl1.SelectedIndex = SalarySelectedTab
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TabControl1.SelectedIndex = SalarySelectedTab
                End If

            End If
        End If

        ' Stores the tab now shown, so the next blocked change knows where to return.
        SalarySelectedTab = TabControl1.SelectedIndex
    End Sub

    Private Sub BtnInsertDefault_Click(sender As Object, e As EventArgs) Handles BtnInsertDefault.Click
        ' When the insert succeeds, the message is shown, the parameter list is reloaded, and the
        ' button is hidden and disabled so it cannot be run again while the form stays open.
        If Insert_DefaultDataToTables_Salary() Then
            MessageBox.Show("مقادیر پیش فرض با موفقیت درج شد ، لطفا ارتباط بین عناوین حقوقی و هزینه_درآمد را مشخص کنید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ParameterActivityWithDataBase("'Select'")
            BtnInsertDefault.Visible = False
            BtnInsertDefault.Enabled = False
        End If
    End Sub
End Class
