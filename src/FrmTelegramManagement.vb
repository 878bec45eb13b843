' Lists the users who have Telegram message settings in an upper grid and, as each row is entered,
' loads that user's message rows into a lower grid. Fill_Dgv runs once on load and builds the user
' adapter. RefreshBank reuses that adapter, so Fill_Dgv must run first. Add and edit open
' FrmAdd_EditTelegramManagement; edit hands it data through the shared variables TxtIdOstan,
' Tmp_OneGroup and AllSelectKala. Deletes run inside a committable transaction on the shared
' ConectionBank connection and then reload the grids, and keys from the form and both grids are
' routed through GetKey.
Imports System.Data.SqlClient
Public Class FrmTelegramManagement
    ''' <summary>
    ''' The join keeps only settings rows with Type_User=1, and grouping by IdUser lists each user
    ''' once however many rows they have; max(Nam) only satisfies the GROUP BY, since a user has one
    ''' name.
    ''' </summary>
    Dim ds As New DataSet, str As String = "SELECT TelegramManagement.IdUser ,max(Define_User.Nam) AS Nam FROM Define_User INNER JOIN TelegramManagement ON Define_User.Id = TelegramManagement.IdUser and Type_User=1 GROUP BY IdUser"
    ''' <summary>
    ''' dta is kept as a field so RefreshBank can re-run the same select without rebuilding it.
    ''' </summary>
    Dim dta As New SqlDataAdapter, bs As New BindingSource

    Private Sub FrmTelegramManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Dgv()
        ' Only user 1 sees the owner column; the same Id_User = 1 test grants edit and delete
        ' rights on other users' rows below.
        If Id_User <> 1 Then DGV2.Columns("Cln_UserOwner").Visible = False
        DGV2.Columns("Cln_Section").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub Fill_Dgv()
        Try
            ' The rows are cleared first because Fill adds rows to the existing table, which would
            ' otherwise keep stale rows.
            ds.Clear()
            If dta IsNot Nothing Then dta.Dispose()
            dta = New SqlDataAdapter(str, DataSource)
            dta.Fill(ds, "Define_User")
            ' With generation off, only the designer columns appear, bound through their
            ' DataPropertyName to the query's columns.
            DGV.AutoGenerateColumns = False
            bs.DataSource = ds
            bs.DataMember = "Define_User"
            DGV.DataSource = bs
        Catch ex As Exception
            ' A load failure closes the shared connection if open, reports the error and closes
            ' the form rather than showing a half-filled grid.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "fill_dgv")
            Me.Close()
        End Try
    End Sub

    Dim dsK As New DataSet, strK As String = ""
    Dim dtaK As New SqlDataAdapter
    Dim bsK As New BindingSource

    Private Sub Fill_KDgv(ByVal IdUser As Long)
        Try
            ' The grid is detached before dsK is cleared so it is not bound while its rows are
            ' emptied and refilled.
            DGV2.DataSource = Nothing
            dsK.Clear()
            ' The left join keeps rows with no owner; UserOwner becomes an empty string for them,
            ' while IdUserOwner stays null and is handled when rows are copied for editing.
            strK = "SELECT TelegramManagement.Id ,IdUser ,Section ,Type_Activity ,Text_Message ,ActiveSend, IdUserOwner,isnull(define_user.Nam,'') as UserOwner,SendToUser  FROM TelegramManagement left join define_user on define_user.id=TelegramManagement.IdUserOwner WHERE TelegramManagement.IdUser = @IdUser ORDER BY Section"
            If dtaK IsNot Nothing Then dtaK.Dispose()
            dtaK = New SqlDataAdapter(strK, DataSource)
            ' The user id goes in as a parameter, so the query text never changes between users.
            dtaK.SelectCommand.Parameters.AddWithValue("@IdUser", IdUser)
            dtaK.Fill(dsK, "TelegramManagement")
            DGV2.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "TelegramManagement"
            DGV2.DataSource = bsK
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "fill_Kdgv")
            Me.Close()
        End Try
    End Sub

    Private Sub DGV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            DGV2.DataSource = Nothing
            ' Each row entered in the upper grid reloads the lower grid for that row's Cln_IdUser;
            ' any failure, such as a value that cannot convert to Long, just leaves the lower grid
            ' empty.
            Fill_KDgv(DGV.Item("Cln_IdUser", e.RowIndex).Value)
        Catch ex As Exception
            DGV2.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the user list with the adapter built by Fill_Dgv; the lower grid is emptied here and
    ''' filled again when a user row is entered.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            DGV2.DataSource = Nothing
            ds.Clear()
            dta.Fill(ds, "Define_User")
        Catch ex As Exception
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "RefreshBank")
            Me.Close()
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            Using F = New FrmAdd_EditTelegramManagement
                ' EDIT is 0 here and 1 in the edit handler; that value is how the dialog tells the
                ' two cases apart.
                F.EDIT = 0
                F.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "Btnadd_Click")
            RefreshBank()
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' Editing needs both a selected user and at least one of that user's message rows to copy
        ' into the dialog.
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RefreshBank() : Exit Sub
        End If
        ' Any user other than 1 may edit only the row whose Cln_IdUser equals their own Id_User.
        If Id_User <> 1 And Id_User <> DGV.Item("Cln_IdUser", DGV.CurrentRow.Index).Value Then
            MessageBox.Show("شما فقط قادر به ویرایش کاربری خود هستید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RefreshBank() : Exit Sub
        End If
        Try
            Using F = New FrmAdd_EditTelegramManagement
                F.EDIT = 1
                ' These shared values must be set before ShowDialog, since the dialog reads them
                ' rather than receiving parameters.
                TxtIdOstan = DGV.Item("Cln_IdUser", DGV.CurrentRow.Index).Value
                Tmp_OneGroup = DGV.Item("Cln_Nam", DGV.CurrentRow.Index).Value

                ' Starts from an empty array and grows it by one per lower-grid row, filling the
                ' new last slot; for 3 rows the length goes 0, 1, 2, 3.
                ReDim AllSelectKala(-1)
                For i As Integer = 0 To DGV2.RowCount - 1
                    ReDim Preserve AllSelectKala(AllSelectKala.Length)
                    AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV2.Item("Cln_Section", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV2.Item("cln_Type_Activity", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).Id = DGV2.Item("Cln_Id", i).Value
                    AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV2.Item("Cln_IdUser2", i).Value
                    ' A null owner is passed to the dialog as 0.
                    AllSelectKala(AllSelectKala.Length - 1).IdCodeOne = If(DGV2.Item("Cln_IdUserOwner", i).Value IsNot DBNull.Value, DGV2.Item("Cln_IdUserOwner", i).Value, 0)
                    AllSelectKala(AllSelectKala.Length - 1).Dk = DGV2.Item("Cln_SendToUser", i).Value
                Next
                F.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "Btnedit_Click")
            RefreshBank()
        End Try
    End Sub

    Private Sub BtnDelUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelUser.Click
        Try
            If Not DGV.RowCount > 0 Then MessageBox.Show("کاربری برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : RefreshBank() : Exit Sub
            If Id_User <> 1 And Id_User <> DGV.Item("Cln_IdUser", DGV.CurrentRow.Index).Value Then
                MessageBox.Show("شما فقط قادر به  حذف کاربری  خود هستید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information) : RefreshBank() : Exit Sub
            End If
            ' The user's answer is compared with Yes; any other answer leaves the data untouched.
            Dim dr1 As String = MessageBox.Show("ايا مي خواهيد کاربر جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr1 = MsgBoxResult.Yes Then
                DeleteUser(DGV.Item("Cln_IdUser", DGV.CurrentRow.Index).Value)
                RefreshBank()
            End If
        Catch ex As Exception
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "BtndelUser_Click")
            RefreshBank()
        End Try
    End Sub

    Private Function DeleteUser(ByVal Id As Long) As Boolean
        ' The connection is enlisted in this transaction, so the delete takes effect only on
        ' Commit and is undone by Rollback in the catch.
        Dim tran As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            ' Removes every Type_User=1 row for the user, the same rows the listing query shows,
            ' so the user drops out of the upper grid after the refresh.
            Using Cmd As New SqlCommand("delete  from TelegramManagement  where Type_User=1  and Iduser=@Iduser", ConectionBank)
                Cmd.Parameters.AddWithValue("@Iduser", Id)
                Cmd.ExecuteNonQuery()
            End Using
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' The trace reads the name from the current upper-grid row, which still shows the
            ' deleted user because the caller refreshes only after this returns.
            TraceUser(Id_User, GetDate(0), Now.ToLongTimeString(), "مدریت پیام تلگرام", "حذف کاربر", "کاربر :" & DGV.Item("Cln_Nam", DGV.CurrentRow.Index).Value, "")
            Return True
        Catch ex As Exception
            ' On any failure the transaction is rolled back and False returned; the form stays
            ' open and the list is reloaded.
            tran.Rollback()
            tran.Dispose()
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "DeleteUser")
            RefreshBank()
            Return False
        End Try
    End Function

    Private Sub BtnDelSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSection.Click
        Try
            If Not DGV2.RowCount > 0 Then MessageBox.Show("بخشی (فرم) برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information) : RefreshBank() : Exit Sub
            If Id_User <> 1 And Id_User <> DGV.Item("Cln_IdUser", DGV.CurrentRow.Index).Value Then
                MessageBox.Show("شما فقط قادر به  حذف پیام های مربوط به کاربری  خود هستید", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information) : RefreshBank() : Exit Sub
            End If
            Dim dr1 As String = MessageBox.Show("ايا مي خواهيد پیام جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr1 = MsgBoxResult.Yes Then
                ' The user name and the message text are captured before the delete because
                ' RefreshBank empties the lower grid and they could not be read afterwards.
                Dim kr As String = DGV.Item("Cln_Nam", DGV.CurrentRow.Index).Value
                Dim pr As String = DGV2.Item("Cln_Section", DGV2.CurrentRow.Index).Value & DGV2.Item("cln_Type_Activity", DGV2.CurrentRow.Index).Value
                ' Deletes only the one selected message row, identified by its Id.
                Dim Deleted As Boolean = DeleteSection(DGV2.Item("Cln_Id", DGV2.CurrentRow.Index).Value)
                RefreshBank()
                ' The trace is written only when the delete committed.
                If Deleted Then TraceUser(Id_User, GetDate(0), Now.ToLongTimeString(), "مدریت پیام تلگرام", "حذف بخش (فرم)", "پیام :" & pr & " مربوط به کاربر :" & kr, "")
            End If
        Catch ex As Exception
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "BtnDelSection_Click")
            RefreshBank()
        End Try
    End Sub

    Private Function DeleteSection(ByVal Id As Long) As Boolean
        Dim tran As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Cmd As New SqlCommand("DELETE FROM TelegramManagement WHERE ID=@Id", ConectionBank)
                Cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Cmd.ExecuteNonQuery()
            End Using
            tran.Commit()
            tran.Dispose()
            ' The shared connection is closed after a successful commit so the next operation
            ' reopens it.
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            GetError(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "FrmTelegramManagement", "DeleteSection")
            RefreshBank()
            Return False
        End Try
    End Function

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Esc closes the form, F2 adds, F3 edits, F4 deletes the user, F6 deletes the message row and
    ''' F5 reloads; F1 does nothing. The handlers get Nothing as sender and args because they never
    ''' read them, and a disabled button blocks its key.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close() : Exit Sub
        ElseIf e.KeyCode = Keys.F1 Then
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnAdd.Enabled = True Then BtnAdd_Click(Nothing, Nothing)
            Exit Sub
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnEdit.Enabled = True Then BtnEdit_Click(Nothing, Nothing)
            Exit Sub
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnDelUser.Enabled = True Then BtnDelUser_Click(Nothing, Nothing)
            Exit Sub
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnDelSection.Enabled = True Then BtnDelSection_Click(Nothing, Nothing)
            Exit Sub
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank() : Exit Sub
        End If
    End Sub

    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        ' Draws a fixed label 40 pixels in from the grid's right edge at the top, then each row's
        ' 1-based number at that same horizontal offset; row index 0 is drawn as 1.
        Using b = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            ' Same drawing as the upper grid, using the lower grid's own width, font and header
            ' colour.
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1), DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV2.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmTelegramManagement_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmTelegramManagement_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the shared connection in case a failed operation left it open.
        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
    End Sub
End Class
