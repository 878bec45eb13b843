Imports System.Data.SqlClient
Imports System.Transactions

Partial Public Class FrmFloatingCoding
    Inherits System.Windows.Forms.Form

#Region "مراکز شناور"
    ''' <summary>
    ''' Entering new mode sets edt to 0, which BtnSave_Click reads to choose the INSERT and to treat
    ''' any matching code in the grid as a duplicate.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        edt = 0
        TxtCode.Clear()
        TxtName.Clear()
        DisableOne(True)
        BtnSave.Enabled = True
        TxtCode.Focus()
    End Sub

    ''' <summary>
    ''' Sets edit mode (edt = 1) for the current group row. BtnSave_Click then uses StrIdGroup both
    ''' as the Id of the UPDATE and to skip the edited row's own code in the duplicate check, so
    ''' StrIdGroup must hold that row's Id before Save runs.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        edt = 1
        getInfoGroup(DGV.CurrentRow.Index)
        DisableOne(True)
        BtnSave.Enabled = True
        ' Focus goes to the name box, since the code is usually kept when editing.
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' Code and name are required and the code must be a number not used by another group.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' IsNumeric accepts any text VB can convert to a number. So "12a" is refused, but a value
        ' such as "1.5" passes this check.
        If TxtCode.Text.Trim = "" Or Not IsNumeric(TxtCode.Text.Trim) Then
            MessageBox.Show("کد مرکز شناور را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtCode.Focus()
            Exit Sub
        End If
        If TxtName.Text.Trim = "" Then
            MessageBox.Show("نام مرکز شناور را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtName.Focus()
            Exit Sub
        End If
        ' The duplicate check compares text against the rows loaded in DGV only, so "012" and "12"
        ' count as different codes. Example: while editing the group with Id 7 and code 12, that
        ' same row is skipped because its Id equals StrIdGroup. Another row with code 12 and Id 9
        ' makes the save fail.
        For i As Integer = 0 To DGV.RowCount - 1
            ' Because And does not short-circuit, the Id cell is read for every row, even when the
            ' codes differ.
            If DGV.Item("Cln_Code1", i).Value.ToString = TxtCode.Text.Trim And (edt = 0 OrElse DGV.Item("Cln_Id1", i).Value.ToString <> StrIdGroup) Then
                MessageBox.Show("این کد قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtCode.Focus()
                Exit Sub
            End If
        Next
        Try
            ' The shared connection is opened only if it is closed, and it is closed again on both
            ' the success and the failure path.
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            Using Cmd As New SqlCommand(If(edt = 0, "INSERT INTO Define_FloatingGroupName(Code,Name,[Length]) VALUES(@Code,@Name,@Length)", "UPDATE Define_FloatingGroupName SET Code=@Code,Name=@Name,[Length]=@Length WHERE Id=@Id"), PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@Code", TxtCode.Text.Trim)
                Cmd.Parameters.AddWithValue("@Name", TxtName.Text.Trim)
                ' The spinner value is stored as the group's Length, which BtnSaveManual_Click
                ' later uses as the digit width of the first serial in this group.
                Cmd.Parameters.AddWithValue("@Length", CInt(TimeValue.Value))
                ' Only the UPDATE has an @Id parameter, so this is added only in edit mode.
                If edt <> 0 Then Cmd.Parameters.AddWithValue("@Id", StrIdGroup)
                Cmd.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            ' On failure the error is logged and the method returns early, so the entry panel
            ' stays enabled for another try.
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "BtnSave_Click")
            Exit Sub
        End Try
        ' The panel is locked and the groups reloaded only after a successful write.
        DisableOne(False)
        BtnSave.Enabled = False
        GetGroup()
        FillAllDGVInThisForm(DGV)
    End Sub

    ''' <summary>
    ''' A group that still has floating accounts is not deleted.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        If MessageBox.Show("آيا براي حذف مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            ' Accounts point at a group by its Code, not its Id, so the count uses the code cell
            ' of the current row.
            Using Cmd As New SqlCommand("SELECT COUNT(*) FROM Define_FloatingCoding WHERE FloatGroupCode=@Code", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@Code", DGV.Item("Cln_Code1", DGV.CurrentRow.Index).Value)
                If CLng(Cmd.ExecuteScalar) > 0 Then
                    ' The connection is closed here because Exit Sub skips the close that follows
                    ' the delete.
                    PublicFunction.ConectionBank.Close()
                    MessageBox.Show("برای این مرکز شناور تفصیل تعریف شده است و قابل حذف نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End Using
            ' The check and the delete run as separate commands with no transaction around them.
            Using Cmd As New SqlCommand("DELETE FROM Define_FloatingGroupName WHERE Id=@Id", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", DGV.Item("Cln_Id1", DGV.CurrentRow.Index).Value)
                Cmd.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "BtnDelete_Click")
            Exit Sub
        End Try
        GetGroup()
        FillAllDGVInThisForm(DGV)
    End Sub
#End Region

#Region "معین و مراکز شناور"
    Private Sub BtnSelectedNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectedNew.Click
        StrRefrenceMoein = ""
        StrNameMoein = ""
        TxtMoeinName.Clear()
        TxtMoeinRefrence.Clear()
        ChkComGroup.Text = ""
        DisableSelectedFloating(True)
        BtnSelectedSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Edits every relation of the current row's moein: its centers are checked in ChkComGroup.
    ''' </summary>
    Private Sub BtnSelectedEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectedEdit.Click
        If DGVDetailRelation.CurrentRow Is Nothing Then Exit Sub
        StrRefrenceMoein = DGVDetailRelation.Item("Cln_RefMoein", DGVDetailRelation.CurrentRow.Index).Value.ToString
        StrNameMoein = DGVDetailRelation.Item("Cln_MoeinName", DGVDetailRelation.CurrentRow.Index).Value.ToString
        TxtMoeinRefrence.Text = StrRefrenceMoein
        TxtMoeinName.Text = StrNameMoein
        Dim Centers As String = ""
        ' DataTable.Select searches the whole table and ignores the DefaultView RowFilter, so
        ' every center of this moein is collected, not just the center shown. Example: if moein
        ' 1101 is linked to centers 3 and 5, Centers becomes "3,5". Single quotes are doubled to
        ' keep the filter expression valid.
        For Each R As DataRow In CType(DGVDetailRelation.DataSource, DataTable).Select("RelatedMoeinRefrence='" & StrRefrenceMoein.Replace("'", "''") & "'")
            Centers &= IIf(Centers = "", "", ",") & R("CenterCode").ToString
        Next
        ChkComGroup.Text = Centers
        DisableSelectedFloating(True)
        BtnSelectedSave.Enabled = True
    End Sub

    Private Sub BtnSelectedSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectedSave.Click
        If TxtMoeinRefrence.Text.Trim = "" Then
            MessageBox.Show("معین مرتبط را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtMoeinName.Focus()
            Exit Sub
        End If
        If ChkComGroup.CheckedValues Is Nothing OrElse ChkComGroup.CheckedValues.Length = 0 Then
            MessageBox.Show("مرکز شناور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ChkComGroup.Focus()
            Exit Sub
        End If
        ' The delete and all of the inserts share one transaction, so a failure partway through
        ' restores the earlier links.
        Dim trx As New CommittableTransaction()
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            PublicFunction.ConectionBank.EnlistTransaction(trx)
            ' Rows of both the old and the new moein are removed. The checked centers then become
            ' the complete set for that moein. Example: editing 1101 to 1102 with centers 3 and 5
            ' checked deletes every link of both moeins and inserts (3,1102) and (5,1102).
            Using Cmd As New SqlCommand("DELETE FROM Define_FloatingMoeinRelation WHERE RelatedMoeinRefrence=@Old OR RelatedMoeinRefrence=@Ref", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@Old", StrRefrenceMoein)
                Cmd.Parameters.AddWithValue("@Ref", TxtMoeinRefrence.Text.Trim)
                Cmd.ExecuteNonQuery()
            End Using
            For Each Code As Object In ChkComGroup.CheckedValues
                Using Cmd As New SqlCommand("INSERT INTO Define_FloatingMoeinRelation(CenterCode,RelatedMoeinRefrence,RelatedMoeinName) VALUES(@CenterCode,@Ref,@Name)", PublicFunction.ConectionBank)
                    Cmd.Parameters.AddWithValue("@CenterCode", Code)
                    Cmd.Parameters.AddWithValue("@Ref", TxtMoeinRefrence.Text.Trim)
                    Cmd.Parameters.AddWithValue("@Name", TxtMoeinName.Text.Trim)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            trx.Commit()
            trx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            ' Rollback undoes both the delete and any inserts already run.
            trx.Rollback()
            trx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "BtnSelectedSave_Click")
            Exit Sub
        End Try
        DisableSelectedFloating(False)
        BtnSelectedSave.Enabled = False
        FillAllDGVInThisForm(DGVDetailRelation)
    End Sub

    Private Sub BtnSelectedDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectedDel.Click
        If DGVDetailRelation.CurrentRow Is Nothing Then Exit Sub
        If MessageBox.Show("آيا براي حذف مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            ' Unlike the save, this removes only the single center and moein pair of the current
            ' row.
            Using Cmd As New SqlCommand("DELETE FROM Define_FloatingMoeinRelation WHERE CenterCode=@CenterCode AND RelatedMoeinRefrence=@Ref", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@CenterCode", DGVDetailRelation.Item("Cln_CenterCode", DGVDetailRelation.CurrentRow.Index).Value)
                Cmd.Parameters.AddWithValue("@Ref", DGVDetailRelation.Item("Cln_RefMoein", DGVDetailRelation.CurrentRow.Index).Value)
                Cmd.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "BtnSelectedDel_Click")
            Exit Sub
        End Try
        FillAllDGVInThisForm(DGVDetailRelation)
    End Sub

    ''' <summary>
    ''' DGVDetailRelation shows only the relations of the center selected in DGVRelation.
    ''' </summary>
    Private Sub FilterDetailRelation(ByVal RowIndex As Integer)
        Try
            ' A negative index, or a grid not yet bound to a DataTable, leaves the filter as it
            ' is. Or evaluates both sides, and the TypeOf test is harmless when the index is
            ' negative.
            If RowIndex < 0 Or Not TypeOf DGVDetailRelation.DataSource Is DataTable Then Exit Sub
            CType(DGVDetailRelation.DataSource, DataTable).DefaultView.RowFilter = "CenterCode='" & DGVRelation.Item("Cln_CenterCode", RowIndex).Value.ToString.Replace("'", "''") & "'"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' RowEnter passes the index of the row being entered through the event arguments.
    ''' </summary>
    Private Sub DGVRelation_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVRelation.RowEnter
        FilterDetailRelation(e.RowIndex)
    End Sub

    ''' <summary>
    ''' SelectionChanged filters again from CurrentRow, which covers selection changes that do not
    ''' raise RowEnter for the new row.
    ''' </summary>
    Private Sub DGVRelation_SelectionChanged(sender As Object, e As EventArgs) Handles DGVRelation.SelectionChanged
        If DGVRelation.CurrentRow IsNot Nothing Then FilterDetailRelation(DGVRelation.CurrentRow.Index)
    End Sub

    Private Sub DGVDetailRelation_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGVDetailRelation.RowEnter
        Try
            ' While a relation is being edited (save enabled), moving between rows does not
            ' overwrite the moein the user picked.
            If BtnSelectedSave.Enabled Then Exit Sub
            TxtMoeinRefrence.Text = DGVDetailRelation.Item("Cln_RefMoein", e.RowIndex).Value.ToString
            TxtMoeinName.Text = DGVDetailRelation.Item("Cln_MoeinName", e.RowIndex).Value.ToString
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "تفصیل"
    ''' <summary>
    ''' New gets the next code of the group the same way SaveAuto does; an edit that changes the
    ''' group moves the account, which is refused once a document uses its code.
    ''' </summary>
    Private Sub BtnSaveManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveManual.Click
        If TxtTafsil.Text.Trim = "" Then
            MessageBox.Show("نام تفصیل را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtTafsil.Focus()
            Exit Sub
        End If
        If CmbGroup.SelectedValue Is Nothing Then
            MessageBox.Show("مرکز شناور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbGroup.Focus()
            Exit Sub
        End If
        ' SameGroup is true only in edit mode when the group is unchanged, compared as strings.
        ' Example: an account in group 12 saved with 12 still selected is only renamed. Choosing
        ' 15 instead moves it.
        Dim SameGroup As Boolean = StManual = 1 AndAlso CStr(CmbGroup.SelectedValue) = CStr(ManualGroupCode)
        If StManual = 1 And Not SameGroup Then
            ' Moving an account replaces its code, so this is refused when a document already uses
            ' the code it had before editing.
            If PublicFunction.CheckUsedThisFloatingCoding(TafsilCodeBeforeEdit) <> 0 Then
                MessageBox.Show("این کد حساب در اسناد استفاده شده است و مرکز شناور آن قابل تغییر نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ' The transaction keeps the delete of the old row and the insert of the new one together.
        Dim trx As New CommittableTransaction()
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            PublicFunction.ConectionBank.EnlistTransaction(trx)
            If SameGroup Then
                Using Cmd As New SqlCommand("Update  Define_FloatingCoding set TafsilName=@TafsilName where id=@Id", PublicFunction.ConectionBank)
                    Cmd.Parameters.AddWithValue("@TafsilName", TxtTafsil.Text.Trim)
                    Cmd.Parameters.AddWithValue("@Id", IdForEdit)
                    Cmd.ExecuteNonQuery()
                End Using
            Else
                If StManual = 1 Then
                    ' A move deletes the old row and inserts a new row, so the account gets a new
                    ' Id and a new code in the target group.
                    Using Cmd As New SqlCommand("Delete  Define_FloatingCoding  where id=@Id", PublicFunction.ConectionBank)
                        Cmd.Parameters.AddWithValue("@Id", IdForEdit)
                        Cmd.ExecuteNonQuery()
                    End Using
                End If
                ' When the group has no accounts yet, FloatingCoding is the group code, then
                ' zeros, then 1, so that the serial has Length digits. TafsilCode is the same
                ' padded serial without the group code. Otherwise both become the group's largest
                ' FloatingCoding plus one. Example: group 12 with Length 4 first gets
                ' FloatingCoding 120001 and TafsilCode "0001". The next account gets 120002 for
                ' both.
                Dim str As String = "INSERT INTO Define_FloatingCoding(TafsilName ,FloatingCoding ,FloatGroupCode ,AutoId ,StAuto ,TafsilCode) VALUES(@TafsilName ," & _
                    "(select (case when (select count(id) from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode)=0 then  " & _
                    " (select cast(@FloatGroupCode as nvarchar(max))+Replicate('0',(select [length] from Define_FloatingGroupName where Code=@FloatGroupCode )-Len(Cast(isnull(max(FloatingCoding)+1,1) as Varchar))) + Cast(isnull(max(FloatingCoding)+1,1) as Varchar) from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode) else " & _
                    "( select max(FloatingCoding)+1 from Define_FloatingCoding where FloatGroupCode=@FloatGroupCode) end)) ,@FloatGroupCode ,@AutoId ,@StAuto ,( SELECT ( CASE WHEN ( SELECT count(id) FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) = 0 THEN ( SELECT Replicate('0', ( SELECT [length] FROM Define_FloatingGroupName WHERE Code = @FloatGroupCode ) - Len(Cast(isnull(max(FloatingCoding) + 1, 1) AS VARCHAR))) + Cast(isnull(max(FloatingCoding) + 1, 1) AS VARCHAR) FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) ELSE cast(( SELECT max(FloatingCoding) + 1 FROM Define_FloatingCoding WHERE FloatGroupCode = @FloatGroupCode ) as nvarchar(max)) END ) ))"
                Using Cmd As New SqlCommand(str, PublicFunction.ConectionBank)
                    Cmd.Parameters.AddWithValue("@TafsilName", TxtTafsil.Text.Trim)
                    Cmd.Parameters.AddWithValue("@FloatGroupCode", CmbGroup.SelectedValue)
                    ' An edited account keeps its link to an automatic definition; a new one has none.
                    Cmd.Parameters.AddWithValue("@AutoId", If(StManual = 1 AndAlso autoId <> 0, CObj(AutoIdInfo), DBNull.Value))
                    ' StAuto is kept with AutoId because FillDGVAutoAndFloating matches on both,
                    ' so a moved account stays off its list of records that have no code.
                    Cmd.Parameters.AddWithValue("@StAuto", If(StManual = 1 AndAlso autoId <> 0, CObj(StAutoInfo), DBNull.Value))
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            trx.Commit()
            trx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            trx.Rollback()
            trx.Dispose()
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "BtnSaveManual_Click")
            Exit Sub
        End Try
        ' Both grids are refreshed, since a saved account may disappear from the list of records
        ' without a code.
        DisableManual(False)
        BtnSaveManual.Enabled = False
        FillDGVTafsil()
        FillDGVAutoAndFloating()
    End Sub

    ''' <summary>
    ''' An account whose code a document uses is not deleted.
    ''' </summary>
    Private Sub BtnDeleteManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteManual.Click
        If DGVTafsil.CurrentRow Is Nothing Then Exit Sub
        ' The Id is captured before the usage check and the confirmation, so the row deleted is
        ' the one that was current when the button was pressed.
        IdForDelete = DGVTafsil.Item("Cln_Id", DGVTafsil.CurrentRow.Index).Value
        ' The check runs before the confirmation, so a used code is refused without asking.
        If PublicFunction.CheckUsedThisFloatingCoding(CLng(DGVTafsil.Item("Cln_ManualCodeTafsil", DGVTafsil.CurrentRow.Index).Value)) <> 0 Then
            MessageBox.Show("این کد حساب در اسناد استفاده شده است و قابل حذف نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("آيا براي حذف مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            Using Cmd As New SqlCommand("Delete  Define_FloatingCoding  where id=@Id", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", IdForDelete)
                Cmd.ExecuteNonQuery()
            End Using
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
        Catch ex As Exception
            If PublicFunction.ConectionBank.State <> ConnectionState.Closed Then PublicFunction.ConectionBank.Close()
            GetError(ex.Message + vbCrLf + vbCrLf + ex.StackTrace, "FrmFloatingCoding", "BtnDeleteManual_Click")
            Exit Sub
        End Try
        FillDGVTafsil()
        FillDGVAutoAndFloating()
    End Sub

    ''' <summary>
    ''' Enter filters the accounts by name, as the list forms filter dv1's rows.
    ''' </summary>
    Private Sub TxtTafsilSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtTafsilSearch.KeyPress
        ' Only Enter applies the filter. Marking it handled keeps the key from reaching the text
        ' box.
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
        e.Handled = True
        Try
            ' Empty text clears the filter. Otherwise the name must contain the text, with single
            ' quotes doubled. A filter expression that cannot be parsed is ignored, and the
            ' previous filter stays.
            dv1.RowFilter = IIf(TxtTafsilSearch.Text.Trim = "", "", "TafsilName Like '%" & TxtTafsilSearch.Text.Trim.Replace("'", "''") & "%'")
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Reloads the grids of the tab shown, since another tab may have changed the groups.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Only tabs 2, 3 and 4 reload. Selecting any other tab refreshes nothing.
        If TabControl1.SelectedTab Is TabPage2 Then
            FillDGVAutoAndFloating()
        ElseIf TabControl1.SelectedTab Is TabPage3 Then
            FillAllDGVInThisForm(DGVDetailRelation)
        ElseIf TabControl1.SelectedTab Is TabPage4 Then
            FillDGVTafsil()
        End If
    End Sub
End Class
