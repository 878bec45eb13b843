Imports System.Data.SqlClient
Imports System.Transactions
Partial Public Class FrmDefineSalaryParameter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The charge or income box, the additions/deductions choice, the insurance and tax boxes and
    ''' the formula all sit in GroupBox3 and only count for a main parameter (BtnSave and
    ''' ParameterActivityWithDataBase read them only when ChkMainParametr is ticked), so the box
    ''' follows the tick.
    ''' </summary>
    Private Sub ChkMainParametr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMainParametr.CheckedChanged
        GroupBox3.Enabled = ChkMainParametr.Checked
    End Sub

    ''' <summary>
    ''' Advance, tax and loan (every kind after "عمومی") are deductions, as the default parameters
    ''' store them; the reverse of RdBtnEzafat_CheckedChanged, which sets the kind back to the first
    ''' item when additions are chosen.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        If CmbType.SelectedIndex > 0 Then
            RdBtnKosorat.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The first click opens the order column (Priority, "ترتیب نمایش") of the list for typing; the
    ''' second writes each row's order back to SalaryParameter and reloads the list in that order.
    ''' </summary>
    Private Sub BtnPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPriority.Click
        If DGVParameter.ReadOnly = True Then
            DGVParameter.ReadOnly = False
            For Each Column As DataGridViewColumn In DGVParameter.Columns
                Column.ReadOnly = Column IsNot Cln_Priority
            Next
            BtnPriority.Text = "ذخیره ترتیب"
            Exit Sub
        End If

        DGVParameter.EndEdit()
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            For Each Row As DataGridViewRow In DGVParameter.Rows
                Using Cmd As New SqlCommand("UPDATE SalaryParameter SET Priority = @Priority WHERE ParameterId = @ParameterId", ConectionBank)
                    Cmd.Parameters.AddWithValue("@Priority", CLng(Val(Row.Cells("Cln_Priority").Value & "")))
                    Cmd.Parameters.AddWithValue("@ParameterId", CLng(Row.Cells("Cln_Id").Value))
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSalaryParameter", "BtnPriority_Click")
        End Try
        DGVParameter.ReadOnly = True
        BtnPriority.Text = "تغییر ترتیب"
        ParameterActivityWithDataBase("'Select'")
    End Sub

    ''' <summary>
    ''' Same as BtnInsertDefault_Click for the occupational groups tab: Load shows the button only
    ''' while DefineOccupationalGroup is empty.
    ''' </summary>
    Private Sub BtnInsertDefaultgroup_Click(sender As Object, e As EventArgs) Handles BtnInsertDefaultgroup.Click
        If Insert_DefaultGroup_Salary() Then
            MessageBox.Show("مقادیر پیش فرض با موفقیت درج شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            OccupationalGroupActivityWithDataBase("'Select'")
            BtnInsertDefaultgroup.Visible = False
            BtnInsertDefaultgroup.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same as BtnInsertDefault_Click for the group and salary title tab: Load shows the button
    ''' only while SalaryGroupRParameter is empty.
    ''' </summary>
    Private Sub BtnInsertDefaultRelation_Click(sender As Object, e As EventArgs) Handles BtnInsertDefaultRelation.Click
        If Insert_DefaultRelation_Salary() Then
            MessageBox.Show("مقادیر پیش فرض با موفقیت درج شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ParameterRGActWithDB("'Select'")
            BtnInsertDefaultRelation.Visible = False
            BtnInsertDefaultRelation.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Puts one general occupational group ("عمومی", the name of CmbType's first kind) into an
    ''' empty DefineOccupationalGroup.
    ''' </summary>
    Private Function Insert_DefaultGroup_Salary() As Boolean
        Return InsertDefaults("IF NOT EXISTS ( SELECT Id FROM DefineOccupationalGroup ) INSERT INTO DefineOccupationalGroup (GroupName) VALUES (N'عمومی')", "Insert_DefaultGroup_Salary")
    End Function

    ''' <summary>
    ''' Links every salary title to every occupational group with a default amount of 0, when
    ''' SalaryGroupRParameter is empty; the amounts are then set through "ویرایش" on that tab.
    ''' </summary>
    Private Function Insert_DefaultRelation_Salary() As Boolean
        Return InsertDefaults("IF NOT EXISTS ( SELECT Id FROM SalaryGroupRParameter ) INSERT INTO SalaryGroupRParameter (GroupId ,ParameterId ,DefaultMon) " &
                              "SELECT DefineOccupationalGroup.Id ,SalaryParameter.ParameterId ,0 FROM DefineOccupationalGroup CROSS JOIN SalaryParameter", "Insert_DefaultRelation_Salary")
    End Function

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
