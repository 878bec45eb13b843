' A Windows form for creating, renaming and deleting user groups and choosing which permission ids
' each group holds, stored in Define_UserGroup and UserGroupPermissionR through the shared
' connection ConectionBank. The working state lives in form fields: id_group (the group being
' worked on, 0 when none), listPermissionId, id_group_list with selectedGroupType (filled by the
' three manager check boxes), and saveMode. New or Update sets saveMode and unlocks the name box,
' the group picker and permission dialog fill the fields, and Save hands saveMode to
' saveOperation, which writes the group row and then rewrites its permission rows.
Imports System.Data.SqlClient
Public Class Frm_DefineUserGroup
    Dim listPermissionId As New List(Of String) 'لیست شناسه های حق دسترسی های انتخاب شده وارد شده
    Dim id_group As Long = 0 'شناسه گروه
    Dim id_group_list As New List(Of String) 'لیست شناسه های گروهی که انتخاب شده
    ''' <summary>
    ''' 0 means no pending save, 1 means insert a new group (set by btnNew), 2 means update a picked
    ''' group (set by btnUpdate); saveOperation treats any value other than 1 as an update.
    ''' </summary>
    Dim saveMode As Integer = 0
    ''' <summary>
    ''' Written to ParentId on save; starts at 1 and is replaced by the first entry of id_group_list
    ''' whenever a manager check box is ticked, but unticking never resets it.
    ''' </summary>
    Dim selectedGroupType As Int64 = 1
    ''' <summary>
    ''' Shows the group picker and reads its choice from the shared Tmp_Namkala and IdKala values;
    ''' an empty Tmp_Namkala means nothing was picked and the form is left unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select_group.Click
        Try
            Using frm As New Frm_showUserGroup
                frm.ShowDialog()
                Dim dt As New DataTable
                dt.Clear()
                If Tmp_Namkala <> "" Then
                    ' Save becomes available only after New or Update has set saveMode, so picking
                    ' a group while idle just loads it for viewing or deletion.
                    If saveMode <> 0 Then
                        btnSave.Enabled = True
                    End If
                    ' Cleared first so the selection holds only the picked group's rows; when
                    ' IdKala is 0 the name is shown but the list stays empty.
                    listPermissionId.Clear()
                    txtGroupName.Text = Tmp_Namkala
                    id_group = IdKala
                    If id_group <> 0 Then
                        ' The condition parses as (State = Open) = False, so the connection is
                        ' opened only when it is not already open.
                        If ConectionBank.State = ConnectionState.Open = False Then ConectionBank.Open()
                        Using cm As New SqlCommand("SELECT PermissionId FROM  UserGroupPermissionR where UserGroupId=" & id_group.ToString, ConectionBank)
                            dt.Load(cm.ExecuteReader)
                        End Using
                        If ConectionBank.State = ConnectionState.Closed = False Then ConectionBank.Close()
                        For Each drw As DataRow In dt.Rows
                            listPermissionId.Add(drw("PermissionId").ToString)
                        Next
                    End If
                End If
            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineUserGroup", "btn_select_group_Click")
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim dlgRes = MessageBox.Show("با بستن فرم موافقید؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlgRes = Windows.Forms.DialogResult.Yes Then Me.Close()
    End Sub

    Private Sub BtnSelectPermission_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectPermission.Click
        Try
            Using frm As New Frm_PermissionList
                frm.id_group = id_group
                frm.id_group_list = id_group_list
                frm.listPermissionId = listPermissionId
                frm.ShowDialog()
                listPermissionId = frm.listPermissionId
                ' The permission dialog's list replaces ours; btnNew is disabled only in new or
                ' update mode, so Save unlocks only there and only with at least one permission.
                If listPermissionId.Count <> 0 And btnNew.Enabled = False Then
                    btnSave.Enabled = True
                End If

            End Using
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineUserGroup", "BtnSelectPermission")
        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try

            ' Unchecking fires the CheckedChanged handlers, which remove those groups'
            ' permissions; the lists are then cleared anyway.
            ChBoxAccountingManager.Checked = False
            ChboxAnbarManager.Checked = False
            ChBoxSalesManager.Checked = False
            txtGroupName.Text = ""
            id_group = 0
            id_group_list.Clear()
            saveMode = 1
            listPermissionId.Clear()
            txtGroupName.Enabled = True
            txtGroupName.Focus()
            btnUpdate.Enabled = False
            btnDelete.Enabled = False
            btnSave.Enabled = False
            btnNew.Enabled = False
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Frm_DefineUserGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnSave.Enabled = False
        ' GroupBox2 is enabled here only when Id_User is 1.
        If Id_User = 1 Then
            GroupBox2.Enabled = True
        End If
        txtGroupName.Focus()
    End Sub

    ''' <summary>
    ''' Requires a non-empty name and at least one permission, then runs saveOperation with the
    ''' current mode; on success the form returns to idle with saveMode 0, New/Update/Delete enabled
    ''' and the name box locked.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtGroupName.Text = "" Then
            MessageBox.Show("نام گروه مشخص نیست", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            If listPermissionId.Count < 1 Then
                MessageBox.Show("حق دسترسی مشخص نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim ac = saveOperation(saveMode)
            If ac = True Then
                txtGroupName.Text = ""
                id_group = 0
                id_group_list.Clear()
                listPermissionId.Clear()
                btnNew.Enabled = True
                btnUpdate.Enabled = True
                btnDelete.Enabled = True
                btnSave.Enabled = False
                txtGroupName.Enabled = False
                ChBoxAccountingManager.Checked = False
                ChboxAnbarManager.Checked = False
                ChBoxSalesManager.Checked = False
                saveMode = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enters update mode with an empty form; the group to change must then be picked with
    ''' btn_select_group, which sets id_group, loads its permissions and enables Save.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        btnNew.Enabled = False
        btnUpdate.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = False
        listPermissionId.Clear()
        txtGroupName.Text = ""
        txtGroupName.Enabled = True
        txtGroupName.Focus()
        id_group = 0
        id_group_list.Clear()
        saveMode = 2
    End Sub

    ''' <summary>
    ''' Runs two batches on ConectionBank, first the group row and then its permission rows; returns
    ''' True only after both run, otherwise shows a message or logs the error, closes the connection
    ''' and returns False.
    ''' </summary>
    Private Function saveOperation(ByVal saveMode As Integer) As Boolean
        Try
            Dim id As Int64 = 0
            Dim cmd_text = ""
            ' The insert runs only if no group has this name; when it is skipped SCOPE_IDENTITY
            ' yields NULL, which becomes an empty string, so id stays 0 and the duplicate-name
            ' message is shown.
            If saveMode = 1 Then
                cmd_text = "if not exists(select Define_UserGroup.GroupName from Define_UserGroup where GroupName=@GroupName) insert into Define_UserGroup(GroupName , CreatorId ,ParentId ) values" & _
           "(@GroupName," & Id_User.ToString & "," & selectedGroupType.ToString & ");" & _
           "SELECT SCOPE_IDENTITY()"
            Else
                ' @@ROWCOUNT reports rows changed; if id_group matches no row or the row has
                ' CreatorId 0 it returns 0 and the edit-failure branch runs.
                cmd_text = "update Define_UserGroup set GroupName=@GroupName,ParentId =" & selectedGroupType.ToString & " where UserGroupId=" & id_group.ToString & " and CreatorId <> 0;" & _
                           "select @@ROWCOUNT"

            End If
            If ConectionBank.State = ConnectionState.Open = False Then
                ConectionBank.Open()
            End If
            Using com As New SqlCommand(cmd_text, ConectionBank)
                com.Parameters.AddWithValue("@GroupName", txtGroupName.Text)
                Dim result = com.ExecuteScalar.ToString
                ' An empty result gives 0; otherwise the scalar text is parsed as a Long, e.g.
                ' "15" gives 15.
                id = If(result.Equals("") Or result.Length < 1 Or String.IsNullOrEmpty(result), 0, Long.Parse(result))
            End Using
            If saveMode = 1 Then
                If id > 0 Then

                    ' Builds one multi-row insert, e.g. new id 15 with permissions 3 and 7 gives
                    ' "values(15,3),(15,7),"; btnSave guarantees at least one tuple.
                    cmd_text = "insert into UserGroupPermissionR (UserGroupId,PermissionId ) values"
                    For Each item In listPermissionId
                        cmd_text &= "(" & id.ToString & "," & item & "),"
                    Next
                Else
                    MessageBox.Show("اسم تکراری است. اسم دیگری را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If ConectionBank.State = ConnectionState.Closed = False Then
                        ConectionBank.Close()
                    End If
                    Return False
                End If
            Else
                If id > 0 Then
                    ' Deletes every existing permission row of id_group and reinserts the current
                    ' list in the same batch; the tuples use id_group, not the row count held in
                    ' id.
                    cmd_text = "delete from UserGroupPermissionR where UserGroupPermissionR.UserGroupId=" & id_group.ToString & " insert into UserGroupPermissionR (UserGroupId,PermissionId ) values"
                    For Each item In listPermissionId
                        cmd_text &= "(" & id_group.ToString & "," & item & "),"
                    Next
                Else
                    MessageBox.Show("ویرایش با مشکل مواجه شد", "اخطار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If ConectionBank.State = ConnectionState.Closed = False Then
                        ConectionBank.Close()
                    End If

                    Return False
                End If
            End If
            ' Substring drops the trailing comma left by the tuple loop.
            Using com2 As New SqlCommand(cmd_text.Substring(0, cmd_text.Length - 1), ConectionBank)
                com2.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
            MessageBox.Show("ثبت موفقیت آمیز بود", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Closed = False Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineUserGroup", "saveOperation")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Needs a picked group and a confirmation, deletes the group row and then its permission rows
    ''' in one batch, and clears the selection while leaving button states and saveMode unchanged.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If txtGroupName.Text = "" Or id_group = 0 Then
                MessageBox.Show("لطفا گروه را انتخاب نمایید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim dlgres = MessageBox.Show("با حذف مورد موافقید؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If dlgres = Windows.Forms.DialogResult.Yes Then
                If ConectionBank.State = ConnectionState.Open = False Then
                    ConectionBank.Open()
                End If
                Using com As New SqlCommand("delete from Define_UserGroup where UserGroupId = " & id_group.ToString & "; delete from UserGroupPermissionR where UserGroupPermissionR.UserGroupId=" & id_group.ToString, ConectionBank)
                    com.ExecuteNonQuery()
                End Using
                If ConectionBank.State = ConnectionState.Closed = False Then
                    ConectionBank.Close()
                End If

                MessageBox.Show("حذف موفقیت آمیز بود", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtGroupName.Text = ""
                id_group = 0
                id_group_list.Clear()
                listPermissionId.Clear()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_DefineUserGroup", "btnDelete_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Ticking adds this group's id and its permissions, and Distinct removes duplicates; unticking
    ''' removes every permission this group holds, including ones also granted by another ticked box
    ''' or chosen in the permission dialog.
    ''' </summary>
    Private Sub ChBoxSalesManager_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBoxSalesManager.CheckedChanged
        If ChBoxSalesManager.Checked = True Then
            id_group_list.Add(select_Group_ID_by_Group_Name("مدیر فروش").ToString)
            listPermissionId.AddRange(select_Permissiones_ID_by_Group_Name("مدیر فروش"))
            listPermissionId = listPermissionId.Distinct().ToList
            ' The first id in the list wins, e.g. ticking sales then accounting gives
            ' id_group_list = [salesId, accId] and selectedGroupType = salesId.
            selectedGroupType = CLng(id_group_list(0))
        Else
            ' The lookup runs once when the delegate is built, and that returned list's Contains
            ' is the predicate for RemoveAll.
            listPermissionId.RemoveAll(AddressOf select_Permissiones_ID_by_Group_Name("مدیر فروش").Contains)
            id_group_list.Remove(select_Group_ID_by_Group_Name("مدیر فروش").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same add/remove pattern as the sales box, using the group name in its own lookups.
    ''' </summary>
    Private Sub ChBoxAccountingManager_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBoxAccountingManager.CheckedChanged
        If ChBoxAccountingManager.Checked = True Then
            id_group_list.Add(select_Group_ID_by_Group_Name("مدیر حسابداری").ToString)
            listPermissionId.AddRange(select_Permissiones_ID_by_Group_Name("مدیر حسابداری"))
            listPermissionId = listPermissionId.Distinct().ToList
            selectedGroupType = CLng(id_group_list(0))
        Else
            listPermissionId.RemoveAll(AddressOf select_Permissiones_ID_by_Group_Name("مدیر حسابداری").Contains)
            id_group_list.Remove(select_Group_ID_by_Group_Name("مدیر حسابداری").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same add/remove pattern, looking groups up by the name passed in its calls rather than by
    ''' the check box name.
    ''' </summary>
    Private Sub ChboxAnbarManager_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChboxAnbarManager.CheckedChanged
        If ChboxAnbarManager.Checked = True Then
            id_group_list.Add(select_Group_ID_by_Group_Name("مدیر IT").ToString)
            listPermissionId.AddRange(select_Permissiones_ID_by_Group_Name("مدیر IT"))
            listPermissionId = listPermissionId.Distinct().ToList
            selectedGroupType = CLng(id_group_list(0))
        Else
            listPermissionId.RemoveAll(AddressOf select_Permissiones_ID_by_Group_Name("مدیر IT").Contains)
            id_group_list.Remove(select_Group_ID_by_Group_Name("مدیر IT").ToString)
        End If
    End Sub
End Class
