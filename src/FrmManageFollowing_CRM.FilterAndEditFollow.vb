Partial Public Class FrmManageFollowing_CRM

    ''' <summary>
    ''' Filters one tab: the follow-up list by the chosen customer, its activity list by the chosen
    ''' state, contact method and priority. Only the limits whose check box is ticked count.
    ''' </summary>
    Private Sub FilterFollow(ByVal DvMain As DataView, ByVal DvDetail As DataView, ByVal ChkP As CheckBox, ByVal TxtId As TextBox, ByVal ChkS As CheckBox, ByVal CmbS As ComboBox, ByVal ChkT As CheckBox, ByVal CmbT As ComboBox, ByVal ChkO As CheckBox, ByVal CmbO As ComboBox)
        Try
            ' The customer limit applies to the follow-up list. An unticked box or a non-numeric
            ' id clears it. For example, id text "12" with the box ticked gives "IdPeople=12",
            ' while "12a" gives an empty filter that shows every row.
            DvMain.RowFilter = If(ChkP.Checked AndAlso IsNumeric(TxtId.Text), "IdPeople=" & CLng(TxtId.Text), "")
            ' Each ticked limit with a numeric selected value adds one clause. The clauses are
            ' joined with " and ", so state 3 and priority 2 give "IdStateFollow=3 and
            ' IdOlaviat=2". With no clauses the filter is empty and all activities show.
            Dim Flt As New List(Of String)
            If ChkS.Checked AndAlso IsNumeric(CmbS.SelectedValue) Then Flt.Add("IdStateFollow=" & CLng(CmbS.SelectedValue))
            If ChkT.Checked AndAlso IsNumeric(CmbT.SelectedValue) Then Flt.Add("IdTypeFollow=" & CLng(CmbT.SelectedValue))
            If ChkO.Checked AndAlso IsNumeric(CmbO.SelectedValue) Then Flt.Add("IdOlaviat=" & CLng(CmbO.SelectedValue))
            DvDetail.RowFilter = String.Join(" and ", Flt)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each tab passes its own two views and controls in FilterFollow's order: customer box and id,
    ''' state, contact method, priority. Swapping a combo here would filter the wrong column.
    ''' </summary>
    Private Sub FilterNext()
        FilterFollow(GetDVNext, GetDVNextDetail, ChkPeople, TxtIdpeople3, ChkBoxvaziatPeygiri, ComboBox3, ChkBoxNahvepeygiri, ComboBox1, ChkOlaviat, ComboBox2)
    End Sub
    Private Sub FilterPre()
        FilterFollow(GetDVpre, GetDVpreDetail, ChkBoxpeople1, TxtIdpeople1, ChkBoxVaziatPeygiri1, ComboBox7, ChkBoxNahvePeygiri1, ComboBox8, ChkBoxOlaviat1, ComboBox9)
    End Sub
    Private Sub FilterToday()
        FilterFollow(GetDVToday, GetDVTodayDetail, ChkBoxPeople2, TxtIdpeople2, ChkBoxVaziatPeygiri2, ComboBox4, ChkBoxNahvePeygiri2, ComboBox5, ChkBoxOlaviat2, ComboBox6)
    End Sub

    ''' <summary>
    ''' A change in any of a tab's three combos rebuilds both of that tab's filters, because
    ''' FilterFollow always sets both RowFilter values from the current state of every control.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged
        FilterNext()
    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox9.SelectedIndexChanged
        FilterPre()
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged
        FilterToday()
    End Sub

    ''' <summary>
    ''' As in FrmNewPeygiri.TxtNam_KeyPress: a key opens People_List with it as the search text;
    ''' the chosen customer's name and id fill the box and its hidden id box.
    ''' </summary>
    Private Sub GetPeople(ByVal TxtNam As TextBox, ByVal TxtId As TextBox, ByVal e As KeyPressEventArgs)
        ' Enter (character 13) returns at once, so it neither opens the list nor changes the
        ' boxes.
        If e.KeyChar = Chr(13) Then
            Exit Sub
        End If
        Dim frm As New People_List
        ' The pressed key becomes the first character of the list's search text.
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        frm.Dispose()
        ' Marking the key handled keeps it out of the name box, so the box is only ever filled
        ' from the dialog's result.
        e.Handled = True
        TxtNam.Focus()
        ' Tmp_Namkala and IdKala are read after the dialog closes. An empty name clears both
        ' boxes, and the next filter then drops the customer limit because an empty id is not
        ' numeric.
        If Tmp_Namkala <> "" Then
            TxtNam.Text = Tmp_Namkala
            TxtId.Text = IdKala
        Else
            TxtNam.Text = ""
            TxtId.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The filter runs right after the lookup so a newly chosen id applies at once. It also runs on
    ''' Enter, where the boxes are unchanged.
    ''' </summary>
    Private Sub TxtPeopleNam_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeopleNam.KeyPress
        GetPeople(TxtPeopleNam, TxtIdpeople3, e)
        FilterNext()
    End Sub
    Private Sub TxtPeople1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeople1.KeyPress
        GetPeople(TxtPeople1, TxtIdpeople1, e)
        FilterPre()
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        GetPeople(TextBox1, TxtIdpeople2, e)
        FilterToday()
    End Sub

    ''' <summary>
    ''' Reads all three lists again after a follow-up is added, changed or deleted.
    ''' </summary>
    Private Sub RefreshFollow()
        Try
            ' All three loads come before the filters, so each tab's current limits are applied
            ' again once the loads are done.
            Load_Data_Pre()
            Load_Data_Today()
            Load_Data_Next()
            FilterPre()
            FilterToday()
            FilterNext()
        Catch ex As Exception
            ' The message, stack trace, form name and method name go to GetError together.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "RefreshFollow")
        End Try
    End Sub

    ''' <summary>
    ''' New follow-up: FrmNewPeygiri in its new state (0).
    ''' </summary>
    Private Sub Btn_NewFollow_Click(sender As Object, e As EventArgs) Handles Btn_NewFollow.Click, Button4.Click, Button2.Click
        ' Btn_NewFollow, Button4 and Button2 all open the same new form. The lists are refreshed
        ' after the dialog closes, whether or not anything was saved.
        Try
            Using frm As New FrmNewPeygiri
                frm.TxtStateNewOrAddOrEdit.Text = 0
                frm.ShowDialog()
            End Using
            RefreshFollow()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "Btn_NewFollow_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Edit follow-up: the activity selected in the tab's activity grid opens in FrmNewPeygiri in
    ''' its edit state (1), which reads it by both ids.
    ''' </summary>
    Private Sub EditFollow(ByVal Dgv As DataGridView)
        Try
            If Dgv.CurrentRow Is Nothing Then
                MessageBox.Show("پیگیری مورد نظر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The grid's bound item is read as a DataRowView. IdFirstFollw links the activity to
            ' its first follow-up, and id names the activity itself.
            Dim Row As DataRowView = Dgv.CurrentRow.DataBoundItem
            Dim IdFirstFollw As Long = Row("IdFirstFollw")
            Using frm As New FrmNewPeygiri
                frm.TxtStateNewOrAddOrEdit.Text = 1
                frm.TxtIdFirstFollow.Text = IdFirstFollw
                frm.TxtIdFollowing.Text = Row("id")
                frm.ShowDialog()
            End Using
            ' After the refresh, only the detail list of the tab whose grid was used is reloaded
            ' for the same first follow-up. The grid is found by comparing references: 4 is
            ' earlier, 5 is today, 6 is next.
            RefreshFollow()
            If Dgv Is DataGridView4 Then Load_Data_PreDetail(IdFirstFollw)
            If Dgv Is DataGridView5 Then Load_Data_TodayDetail(IdFirstFollw)
            If Dgv Is DataGridView6 Then Load_Data_NextDetail(IdFirstFollw)
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "EditFollow")
        End Try
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        EditFollow(DataGridView6)
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        EditFollow(DataGridView4)
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        EditFollow(DataGridView5)
    End Sub
    ''' <summary>
    ''' Any of the three activity grids edits the double-clicked row, with sender being that grid. A
    ''' header row has RowIndex -1 and is skipped.
    ''' </summary>
    Private Sub DataGridView4_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick, DataGridView5.CellDoubleClick, DataGridView6.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        EditFollow(sender)
    End Sub

    ''' <summary>
    ''' Delete follow-up: removes the activity selected in the tab's activity grid.
    ''' </summary>
    Private Sub DeleteFollow(ByVal Dgv As DataGridView)
        Try
            If Dgv.CurrentRow Is Nothing Then
                MessageBox.Show("پیگیری مورد نظر را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Answering No returns before the database is touched.
            If MessageBox.Show("آیا برای حذف پیگیری مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Dim Row As DataRowView = Dgv.CurrentRow.DataBoundItem
            Dim IdFirstFollw As Long = Row("IdFirstFollw")
            ' The shared connection is opened only when not already open. It is closed after the
            ' command and again in the Catch, so a failed delete also ends with it closed.
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Both ids must match, so the command removes only rows with that activity id under
            ' that first follow-up. The values are passed as parameters rather than joined into
            ' the SQL text.
            Using cmd As New SqlClient.SqlCommand("delete from FollowingActivity_Crm where id=@Id and IdFirstFollw=@IdFirstFollw", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", Row("id"))
                cmd.Parameters.AddWithValue("@IdFirstFollw", IdFirstFollw)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            RefreshFollow()
            If Dgv Is DataGridView4 Then Load_Data_PreDetail(IdFirstFollw)
            If Dgv Is DataGridView5 Then Load_Data_TodayDetail(IdFirstFollw)
            If Dgv Is DataGridView6 Then Load_Data_NextDetail(IdFirstFollw)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, "DeleteFollow")
        End Try
    End Sub
    ''' <summary>
    ''' Button1, Button8 and Button3 delete from the next, earlier and today grids, matching the
    ''' grids that Button7, Button5 and Button6 edit.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DeleteFollow(DataGridView6)
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DeleteFollow(DataGridView4)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DeleteFollow(DataGridView5)
    End Sub

End Class
