Imports System.Data.SqlClient

Partial Public Class FrmWebSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The distributor box opens Reciver_List instead of taking typed text, and its result is read
    ''' from the shared Tmp_Namkala and IdKala once the dialog has closed.
    ''' </summary>
    Private Sub TxtDistributeName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDistributeName.KeyPress
        ' Enter is let through without opening the list, so pressing it never starts a search.
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Using frm As New Reciver_List
            ' The key that was typed becomes the first text of the list's search box.
            frm.TxtSearch.Text = e.KeyChar
            frm.ShowDialog()
        End Using
        ' Marking the key as handled stops the character from landing in the box, so the box holds
        ' only the picked name or nothing.
        e.Handled = True
        TxtDistributeName.Focus()
        ' An empty Tmp_Namkala counts as no choice and clears both the name and its id, so the two
        ' boxes never disagree.
        If Tmp_Namkala <> "" Then
            TxtDistributeName.Text = Tmp_Namkala
            TxtIdDistribute.Text = IdKala
        Else
            TxtDistributeName.Text = ""
            TxtIdDistribute.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This runs when the language drop-down closes.
    ''' </summary>
    Private Sub ChkComLanguage_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComLanguage.DropDownHide
        Try
            ' Setting TopMost to True and then False brings FrmMain to the front without leaving
            ' it topmost. The empty Catch ignores the error raised when no open form has that
            ' name.
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The app colours GetInfo names for ThemeId 1 to 7; the chosen one goes to TxtIdSelectTheme, which BtnSave stores.
    ''' </summary>
    Private Sub BtnThemeName_Click(sender As Object, e As EventArgs) Handles BtnThemeName.Click
        ' The order of these names must match the ThemeId mapping in GetInfo, because each name's
        ' position plus one becomes its id.
        Dim Names() As String = {"تم قرمز", "تم آبی", "تم بنفش", "تم طلایی", "تم سبز", "تم خاکستری", "تم سرمه ای"}
        Dim Mnu As New ContextMenuStrip
        Mnu.RightToLeft = RightToLeft.Yes
        For i As Integer = 0 To Names.Length - 1
            ' Both values are declared inside the loop, so each menu item's handler keeps its own
            ' copy. For example, the third item stores 3, not the last loop value.
            Dim IdTheme As Integer = i + 1
            Dim NamTheme As String = Names(i)
            Mnu.Items.Add(NamTheme, Nothing, Sub()
                                                 TxtIdSelectTheme.Text = IdTheme
                                                 BtnThemeName.Text = NamTheme
                                             End Sub)
        Next
        ' The menu opens at the button's lower-left corner, just under the button.
        Mnu.Show(BtnThemeName, New Point(0, BtnThemeName.Height))
    End Sub

#Region "Home structure"
    Private Sub BtnAdd1_Click(sender As Object, e As EventArgs) Handles BtnAdd1.Click
        ' False makes BtnSave1 insert a new row instead of updating the selected one.
        Structure_Edit = False
        disable(False)
        ' The row type is stored as this list index, and index 0 is the default for a new row.
        CmbRowType.SelectedIndex = 0
        ChkActive.Checked = True
        ' With the content cleared, saving fails its IsNumeric check while TxtContentId is
        ' visible, until a content is chosen.
        TxtContentId.Text = ""
        TxtContentName.Text = ""
        CmbRowType.Focus()
    End Sub

    Private Sub btnEdit1_Click(sender As Object, e As EventArgs) Handles btnEdit1.Click
        If DGV1.CurrentRow Is Nothing Then
            MessageBox.Show("ردیفی برای ویرایش انتخاب نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' True makes BtnSave1 update the row whose Cln_Id is current in DGV1.
        Structure_Edit = True
        disable(False)
        CmbRowType.Focus()
    End Sub

    Private Sub BtnCancel1_Click(sender As Object, e As EventArgs) Handles BtnCancel1.Click
        disable(True)
        ' DGV1_SelectionChanged is called with Nothing for both arguments, so it must not use its
        ' sender or event args.
        DGV1_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adds a row at the end of the home structure, or changes the selected one (Structure_Edit).
    ''' </summary>
    Private Sub BtnSave1_Click(sender As Object, e As EventArgs) Handles BtnSave1.Click
        ' A SelectedIndex of -1 means that no row type has been chosen.
        If CmbRowType.SelectedIndex < 0 Then
            MessageBox.Show("نوع ردیف انتخاب نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CmbRowType.Focus()
            Exit Sub
        End If
        ' A content id is needed only when its box is visible. A hidden box saves NULL, as the
        ' @ContentId parameter shows.
        If TxtContentId.Visible AndAlso Not IsNumeric(TxtContentId.Text.Trim) Then
            MessageBox.Show("محتوای ردیف انتخاب نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtContentName.Focus()
            Exit Sub
        End If
        If Structure_Edit And DGV1.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim Id As Long = 0
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' A new row goes last. If the largest OrderIndex is 4 it gets 5, and in an empty table
            ' ISNULL gives 0, so it gets 1. SELECT @@IDENTITY returns the new Id.
            Dim CmdText As String = "INSERT INTO tbl_homeStructure (RowType,ContentType,ContentId,Active,OrderIndex) VALUES (@RowType,@ContentType,@ContentId,@Active,(SELECT ISNULL(MAX(OrderIndex),0)+1 FROM tbl_homeStructure));SELECT @@IDENTITY"
            If Structure_Edit Then
                Id = DGV1.CurrentRow.Cells("Cln_Id").Value
                ' An update leaves OrderIndex as it is. SELECT @Id makes ExecuteScalar return the
                ' same Id on both paths.
                CmdText = "UPDATE tbl_homeStructure SET RowType=@RowType,ContentType=@ContentType,ContentId=@ContentId,Active=@Active WHERE Id=@Id;SELECT @Id"
            End If
            Using cmd As New SqlCommand(CmdText, ConectionBank)
                cmd.Parameters.AddWithValue("@RowType", CmbRowType.SelectedIndex)
                cmd.Parameters.AddWithValue("@ContentType", ContentType_Selected)
                ' CObj gives both branches the type Object, so either a Long or DBNull can be
                ' passed.
                cmd.Parameters.AddWithValue("@ContentId", If(TxtContentId.Visible, CObj(CLng(TxtContentId.Text.Trim)), DBNull.Value))
                cmd.Parameters.AddWithValue("@Active", ChkActive.Checked)
                ' @Id is added on both paths, but only the UPDATE text uses it.
                cmd.Parameters.AddWithValue("@Id", Id)
                Id = cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            disable(True)
            GethomeStructure()
            ' The grid is reloaded first, so the saved row can be found and selected again by its
            ' Id.
            SelectStructureRow(Id)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "BtnSave1_Click")
        End Try
    End Sub

    Private Sub BtnDel1_Click(sender As Object, e As EventArgs) Handles BtnDel1.Click
        If DGV1.CurrentRow Is Nothing Then
            MessageBox.Show("ردیفی برای حذف انتخاب نشده است", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("برای حذف ردیف انتخابی مطمئن هستید ؟", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using cmd As New SqlCommand("DELETE FROM tbl_homeStructure WHERE Id=@Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", DGV1.CurrentRow.Cells("Cln_Id").Value)
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            ' Other rows keep their OrderIndex, so a gap can stay until a move renumbers every
            ' row.
            GethomeStructure()
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "BtnDel1_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the selected row with the one above (Stp -1) or below (Stp 1) and numbers OrderIndex
    ''' 1, 2, ... in the grid's order.
    ''' </summary>
    Private Sub MoveStructure(ByVal Stp As Integer)
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = DGV1.CurrentRow.Index
        Dim j As Integer = i + Stp
        ' The move is ignored at either end. For example, on the first row a step of -1 gives j =
        ' -1.
        If j < 0 Or j > DGV1.Rows.Count - 1 Then Exit Sub
        Try
            ' The grid's current row order, with one pair swapped, becomes the stored order.
            Dim Ids As New List(Of Long)
            For Each R As DataGridViewRow In DGV1.Rows
                Ids.Add(R.Cells("Cln_Id").Value)
            Next
            ' For Ids [10,20,30] with i=1 and Stp=-1, the list becomes [20,10,30] and OrderIndex
            ' 1, 2, 3 is written to ids 20, 10, 30. Id holds 10, the moved row.
            Dim Id As Long = Ids(i)
            Ids(i) = Ids(j)
            Ids(j) = Id
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' Each row is updated by its own command. If one fails part way, the rows before it
            ' stay renumbered, and the Catch reloads the grid so it shows what is stored.
            For k As Integer = 0 To Ids.Count - 1
                Using cmd As New SqlCommand("UPDATE tbl_homeStructure SET OrderIndex=@OrderIndex WHERE Id=@Id", ConectionBank)
                    cmd.Parameters.AddWithValue("@OrderIndex", k + 1)
                    cmd.Parameters.AddWithValue("@Id", Ids(k))
                    cmd.ExecuteNonQuery()
                End Using
            Next
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GethomeStructure()
            SelectStructureRow(Id)
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmWebSetting", "MoveStructure")
            GethomeStructure()
        End Try
    End Sub
    Private Sub BtnUp1_Click(sender As Object, e As EventArgs) Handles BtnUp1.Click
        MoveStructure(-1)
    End Sub
    Private Sub BtnDown1_Click(sender As Object, e As EventArgs) Handles BtnDown1.Click
        MoveStructure(1)
    End Sub

    ''' <summary>
    ''' The first row whose Cln_Id equals Id becomes current. If no row matches, the selection is
    ''' left unchanged.
    ''' </summary>
    Private Sub SelectStructureRow(ByVal Id As Long)
        For Each R As DataGridViewRow In DGV1.Rows
            If R.Cells("Cln_Id").Value = Id Then
                DGV1.CurrentCell = R.Cells("Cln_NameStructure")
                Exit For
            End If
        Next
    End Sub
#End Region

End Class
