' Defines and maintains records of the Define_Sabad table (name, description, creating user)
' through a grid, two text boxes and Add, Edit, Delete, Save and Cancel buttons. GetSabad reloads
' the table into the grid, and selecting a row copies its values into the text boxes and the
' IdSabad/IdU fields. Add or Edit unlocks the inputs and sets editState. Save checks the name,
' then either inserts or updates inside a CommittableTransaction. The F188 access string decides
' which buttons stay usable, and function keys call the same handlers as the buttons.
Imports System.Data.SqlClient
Public Class FrmDefineSabad

    ''' <summary>
    ''' Reused on every reload: GetSabad clears it and loads fresh rows into it instead of creating
    ''' a new table.
    ''' </summary>
    Dim dt As New DataTable
    Dim dta As New SqlClient.SqlDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Default view of dt, bound to DGV2 as its data source.
    ''' </summary>
    Dim dv As New DataView
    ''' <summary>
    ''' Key of the selected or edited row, kept as text and converted when passed as a BigInt
    ''' parameter. An empty value means no row is chosen, which blocks Delete and F5.
    ''' </summary>
    Dim IdSabad As String = ""
    ''' <summary>
    ''' Creating user copied from the selected row. It is cleared on Add and Cancel but never
    ''' written back by EditSabad.
    ''' </summary>
    Dim IdU As String = ""
    ''' <summary>
    ''' True after Edit and False after Add. It decides whether Save updates or inserts, and changes
    ''' how CheckName treats a name that already exists.
    ''' </summary>
    Dim editState As Boolean

    ''' <summary>
    ''' Checks access before loading anything. "-1" skips every check, an empty string closes the
    ''' form, and a first character of "0" closes it as blocked.
    ''' </summary>
    Private Sub FrmDefineSabad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Access_Form = Get_Access_Form("F188")
        If Access_Form <> "-1" Then
            If String.IsNullOrEmpty(Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                If Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' Order matters here: EnableButtons(False) turns on Add/Edit/Delete, and SetButton then
        ' turns off the ones the user may not use. Reversing them would re-enable denied buttons.
        EnableButtons(False)
        GetSabad()
        SetButton()
    End Sub

    ''' <summary>
    ''' Only ever disables buttons, so it must run after EnableButtons. Characters 1, 2 and 3 of the
    ''' access string gate Add, Edit and Delete. For example, "1110" leaves Add and Edit usable and
    ''' disables Delete. Save and Cancel are also disabled when Add or Edit is denied.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F188")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    btnAddS.Enabled = False
                    btnDelS.Enabled = False
                    btnEditS.Enabled = False
                    btnCancelS.Enabled = False
                    btnSaveS.Enabled = False
                Else
                    If Access_Form.Substring(1, 1) = 0 Then
                        btnAddS.Enabled = False
                        btnCancelS.Enabled = False
                        btnSaveS.Enabled = False
                    End If
                    If Access_Form.Substring(2, 1) = 0 Then
                        btnEditS.Enabled = False
                        btnCancelS.Enabled = False
                        btnSaveS.Enabled = False
                    End If
                    If Access_Form.Substring(3, 1) = 0 Then
                        btnDelS.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabad", "SetButton")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads every Define_Sabad row into dt and binds its view to DGV2. On any error it logs the
    ''' failure and closes the form.
    ''' </summary>
    Private Sub GetSabad()
        Try
            Dim t As String = "select IdSabad,SabadName,Description,IdUser from Define_Sabad"

            dt.Clear()
            If dta IsNot Nothing Then
                dta.Dispose()
            End If
            ' The shared connection is opened only if closed and closed again after reading, so
            ' each query leaves it as it found a closed connection.
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using cmd As New SqlCommand(t, ConectionBank)
                cmd.CommandTimeout = 0
                dt.Load(cmd.ExecuteReader)
                Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            ' Rebinding fires DGV2.SelectionChanged, which copies the new current row into the
            ' text boxes and IdSabad.
            dv = dt.DefaultView
            DGV2.DataSource = dv
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Frm_showUserGroup", "GetUserGroup")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Switches between browsing (flag False: Add/Edit/Delete on, inputs and Save/Cancel off) and
    ''' editing (flag True: the reverse). It ignores permissions, so callers follow it with
    ''' SetButton where needed.
    ''' </summary>
    Private Sub EnableButtons(flag As Boolean)

        btnCancelS.Enabled = flag
        btnSaveS.Enabled = flag
        txtNameSabad.Enabled = flag
        txtDesc.Enabled = flag
        btnAddS.Enabled = Not (flag)
        btnEditS.Enabled = Not (flag)
        btnDelS.Enabled = Not (flag)
    End Sub
    ''' <summary>
    ''' Starts a new record: clears the inputs and IDs so Save takes the insert path.
    ''' </summary>
    Private Sub btnAddS_Click(sender As Object, e As EventArgs) Handles btnAddS.Click
        EnableButtons(True)
        editState = False
        txtNameSabad.Text = ""
        txtDesc.Text = ""
        IdSabad = ""
        IdU = ""
        txtNameSabad.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid. Otherwise it reloads the current row into the inputs and
    ''' marks edit mode, so Save updates IdSabad.
    ''' </summary>
    Private Sub btnEditS_Click(sender As Object, e As EventArgs) Handles btnEditS.Click
        If DGV2.RowCount < 1 Then
            Exit Sub
        End If
        getCurrentRowData()
        EnableButtons(True)
        editState = True
        txtNameSabad.Focus()
        txtNameSabad.Select()
    End Sub

    ''' <summary>
    ''' Copies the current grid row's name, description, key and user into the inputs and fields.
    ''' Any exception is swallowed, so fields after the failing cell keep their previous values.
    ''' </summary>
    Private Sub getCurrentRowData()
        Try
            If DGV2.RowCount > 0 Then
                txtNameSabad.Text = DGV2.Item("Cln_NameSabad", DGV2.CurrentRow.Index).Value
                txtDesc.Text = DGV2.Item("Cln_Desc", DGV2.CurrentRow.Index).Value
                IdSabad = DGV2.Item("Cln_Code", DGV2.CurrentRow.Index).Value
                IdU = DGV2.Item("Cln_IdUser", DGV2.CurrentRow.Index).Value
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected record after three gates: a row must be selected, it must not be linked
    ''' in DefineSabadVisitorR, and the user must confirm.
    ''' </summary>
    Private Sub btnDelS_Click(sender As Object, e As EventArgs) Handles btnDelS.Click
        ' The transaction is created before the Try so both Commit and Rollback can reach it.
        Dim conn As New Transactions.CommittableTransaction
        Try
            If DGV2.RowCount < 1 Or IdSabad = "" Then
                MessageBox.Show("موردی برای حذف انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' CheckInRel also returns True when its query fails, so a failed check blocks the
            ' delete.
            If CheckInRel(IdSabad) Then
                MessageBox.Show("این سبد قبلا برای ویزیتور انتخاب شده است و قابل حذف نیست", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show("آیا از حذف مطمئن هستید؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' Enlisting makes the batch below and the commit one unit: either both tables lose the
            ' rows or neither does.
            ConectionBank.EnlistTransaction(conn)

            ' Deletes the DefineSabadKalaR rows first, then the Define_Sabad row, in a single
            ' batch sharing the @IdSabad parameter.
            Using cmd As New SqlCommand("delete from DefineSabadKalaR where IdSabad =@IdSabad" & " ;" & "DELETE FROM Define_Sabad WHERE IdSabad = @IdSabad", ConectionBank)
                cmd.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
                Application.DoEvents()
            End Using

            ' The audit entry is written before Commit, so an exception here reaches the Catch and
            ' rolls back the deletes.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف سبد کالا", "حذف", "حذف سبد کالا :" & txtNameSabad.Text, "")

            conn.Commit()
            conn.Dispose()

            ' Reloads the grid, which may select another row and refill the inputs before they are
            ' cleared below.
            GetSabad()
            txtDesc.Text = ""
            txtNameSabad.Text = ""
        Catch ex As Exception
            conn.Rollback()
            conn.Dispose()
            GetError(ex.Message, "FrmDefineSabad", "btnDelS_Click()")
        End Try
        ' Runs on success, on failure and after rollback, so the shared connection ends up closed
        ' on every path past the early exits.
        If ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Close()
        End If
    End Sub

    ''' <summary>
    ''' Counts the rows in DefineSabadVisitorR with this key. Any count above zero means the record
    ''' is in use.
    ''' </summary>
    Private Function CheckInRel(ByVal id As String) As Boolean

        Try
            Dim rowCount As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If

            Using cmd As New SqlCommand("SELECT COUNT(Id) FROM DefineSabadVisitorR WHERE IdSabad = @IdSabad", ConectionBank)
                cmd.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                cmd.CommandTimeout = 0
                rowCount = cmd.ExecuteScalar
                Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            If rowCount > 0 Then
                Return True
            End If

            Return False

        Catch ex As Exception
            GetError(ex.Message, "FrmDefineSabad", "btnDelS_Click()")
            ' Errors count as "in use" so the caller refuses the delete rather than risking it.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Validates, then dispatches on editState. A blank or whitespace-only name is refused before
    ''' any database call.
    ''' </summary>
    Private Sub btnSaveS_Click(sender As Object, e As EventArgs) Handles btnSaveS.Click
        Try
            If txtNameSabad.Text.Trim = "" Then
                MessageBox.Show("لطفا نامی را برای سبد انتخاب کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' CheckName returns True for a clash and also for a failed query, so either case stops
            ' the save.
            If CheckName() Then
                MessageBox.Show("نام تکراری است . لطفا نام دیگری را انتخاب کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If editState Then
                EditSabad()
            Else
                saveSabad()
            End If

            ' Returns to browse mode and re-applies permissions in the same order as the Load
            ' handler.
            EnableButtons(False)
            SetButton()
            txtNameSabad.Text = ""
            txtDesc.Text = ""
            GetSabad()
            DGV2.Focus()

        Catch ex As Exception
            GetError(ex.Message, "FrmDefineSabad", "btnSaveS_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new record owned by the current user and reads its new key in the same batch.
    ''' </summary>
    Private Sub saveSabad()
        Dim conn As New Transactions.CommittableTransaction
        Try
            Dim ID As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(conn)

            ' "select @@IDENTITY" after the insert makes ExecuteScalar return the new row's key
            ' rather than a row count.
            Using cmd As New SqlCommand("insert into Define_Sabad (SabadName,Description,IdUser) values(@SabadName,@Description,@IdUser);select @@IDENTITY", ConectionBank)
                cmd.Parameters.Add("@SabadName", SqlDbType.NVarChar).Value = txtNameSabad.Text.Trim
                cmd.Parameters.Add("@Description", SqlDbType.NVarChar).Value = txtDesc.Text.Trim
                cmd.Parameters.Add("@IdUser", SqlDbType.NVarChar).Value = Id_User
                cmd.CommandTimeout = 0

                ' The returned numeric key is converted to Long. If the new row's key is 57, the
                ' audit text becomes "... : 57 name".
                ID = cmd.ExecuteScalar
                Application.DoEvents()
            End Using

            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف سبد کالا", "ثبت", "ثبت سبد کالا : " & ID & " " & txtNameSabad.Text, "")

            conn.Commit()
            conn.Dispose()

            ' A key of 0 or below is reported as failure. The transaction has already committed at
            ' this point.
            If ID > 0 Then
            Else
                MessageBox.Show("عملیات نا موفق", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            conn.Rollback()
            conn.Dispose()
            GetError(ex.Message, "FrmDefineSabad", "saveSabad()")
        End Try
        If ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the trimmed name would duplicate another record's name. In add mode any
    ''' match counts. In edit mode a match is allowed only when it is the row being edited.
    ''' </summary>
    Private Function CheckName() As Boolean
        Try
            Dim ID As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If

            Using cmd As New SqlCommand("select COUNT(IdSabad) from Define_Sabad WHERE SabadName=@SabadName", ConectionBank)
                cmd.Parameters.Add("@SabadName", SqlDbType.NVarChar).Value = txtNameSabad.Text.Trim
                cmd.CommandTimeout = 0
                ID = cmd.ExecuteScalar
                Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If

            ' Add mode: one or more rows with this name is enough to reject it.
            If ID > 0 And Not (editState) Then
                Return True
            End If

            ' Edit mode: looks up which row owns the name and compares it with the grid's current
            ' row.
            If ID > 0 And editState Then
                If ConectionBank.State = ConnectionState.Closed Then
                    ConectionBank.Open()
                End If
                Using cmd As New SqlCommand("select top 1 IdSabad from Define_Sabad WHERE SabadName=@SabadName", ConectionBank)
                    cmd.Parameters.Add("@SabadName", SqlDbType.NVarChar).Value = txtNameSabad.Text.Trim
                    cmd.CommandTimeout = 0
                    ID = cmd.ExecuteScalar
                    Application.DoEvents()
                End Using
                If ConectionBank.State = ConnectionState.Open Then
                    ConectionBank.Close()
                End If

                ' Example: editing row 12 without renaming finds 12, which is equal, so it returns
                ' False. Renaming it to a name owned by row 7 finds 7, which is not equal, so it
                ' returns True.
                If ID = DGV2.Item("Cln_Code", DGV2.CurrentRow.Index).Value Then
                    Return False
                Else
                    Return True
                End If

            End If

            Return False

        Catch ex As Exception
            GetError(ex.Message, "FrmDefineSabad", "CheckName()")
            ' Errors count as a duplicate so the save is aborted.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Updates only the name and description of the row keyed by IdSabad. IdUser is left as stored.
    ''' </summary>
    Private Sub EditSabad()
        Dim conn As New Transactions.CommittableTransaction
        Try
            Dim ID As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(conn)

            ' The statement runs through ExecuteScalar. The value it returns is not used
            ' afterwards.
            Using cmd As New SqlCommand("update Define_Sabad set SabadName=@SabadName,Description=@Description where IdSabad=@IdSabad", ConectionBank)
                cmd.Parameters.Add("@SabadName", SqlDbType.NVarChar).Value = txtNameSabad.Text.Trim
                cmd.Parameters.Add("@Description", SqlDbType.NVarChar).Value = txtDesc.Text.Trim
                cmd.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                cmd.CommandTimeout = 0

                ID = cmd.ExecuteScalar
                Application.DoEvents()
            End Using

            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف سبد کالا", "ویرایش", "ویرایش سبد کالا :" & IdSabad & " " & txtNameSabad.Text, "")

            conn.Commit()
            conn.Dispose()

            ' Success is announced only after Commit. A failure rolls back and is logged instead.
            MessageBox.Show("عملیات با موفقیت انجام شد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            conn.Rollback()
            conn.Dispose()
            GetError(ex.Message, "FrmDefineSabad", "saveSabad()")
        End Try
        If ConectionBank.State = ConnectionState.Open Then
            ConectionBank.Close()
        End If
    End Sub

    ''' <summary>
    ''' Drops any unsaved input, returns to browse mode with permissions re-applied, and reloads the
    ''' grid.
    ''' </summary>
    Private Sub btnCancelS_Click(sender As Object, e As EventArgs) Handles btnCancelS.Click
        EnableButtons(False)
        SetButton()
        txtNameSabad.Text = ""
        txtDesc.Text = ""
        IdSabad = ""
        IdU = ""
        btnAddS.Focus()
        GetSabad()
    End Sub

    ''' <summary>
    ''' Enter moves focus from the description to Save, completing the Enter chain started in the
    ''' name box. Other keys go to the shared shortcut handler.
    ''' </summary>
    Private Sub txtDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDesc.KeyDown

        If e.KeyCode = Keys.Return Then
            btnSaveS.Focus()
        End If

        getkey(e)

    End Sub

    ''' <summary>
    ''' Enter moves focus from the name to the description.
    ''' </summary>
    Private Sub txtNameSabad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNameSabad.KeyDown

        If e.KeyCode = Keys.Return Then
            txtDesc.Focus()
        End If

        getkey(e)
    End Sub

    ''' <summary>
    ''' Keeps IdSabad and the inputs in step with the selected row, so Delete works without pressing
    ''' Edit first.
    ''' </summary>
    Private Sub DGV2_SelectionChanged(sender As Object, e As EventArgs) Handles DGV2.SelectionChanged
        getCurrentRowData()
    End Sub

    ''' <summary>
    ''' Shared shortcut map: Esc closes the form and F1 is ignored. F2, F3, F4, F6 and F7 run Add,
    ''' Edit, Delete, Save and Cancel.
    ''' </summary>
    Private Sub getkey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            Exit Sub
        End If
        ' Each shortcut checks its button's Enabled state first, so permissions and the current
        ' mode apply to keys as well. The handlers receive Nothing because they do not read sender
        ' or e.
        If e.KeyCode = Keys.F2 Then
            If btnAddS.Enabled = True Then
                btnAddS_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then
            If btnEditS.Enabled = True Then
                btnEditS_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.F4 Then
            If btnDelS.Enabled = True Then
                btnDelS_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.F6 Then
            If btnSaveS.Enabled = True Then
                btnSaveS_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.F7 Then
            If btnCancelS.Enabled = True Then
                btnCancelS_Click(Nothing, Nothing)
            End If
            Exit Sub
        End If
        ' F5 reloads the grid only when a record key is set.
        If e.KeyCode = Keys.F5 Then
            If IdSabad <> "" Then
                GetSabad()
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The form, the grid and each button forward their keys to getkey so shortcuts work wherever
    ''' focus is.
    ''' </summary>
    Private Sub FrmDefineSabad_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        getkey(e)
    End Sub

    Private Sub DGV2_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.KeyDown
        getkey(e)
    End Sub

    Private Sub btnAddS_KeyDown(sender As Object, e As KeyEventArgs) Handles btnAddS.KeyDown
        getkey(e)
    End Sub

    Private Sub btnCancelS_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCancelS.KeyDown
        getkey(e)
    End Sub

    Private Sub btnDelS_KeyDown(sender As Object, e As KeyEventArgs) Handles btnDelS.KeyDown
        getkey(e)
    End Sub

    Private Sub btnEditS_KeyDown(sender As Object, e As KeyEventArgs) Handles btnEditS.KeyDown
        getkey(e)
    End Sub

    Private Sub btnSaveS_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSaveS.KeyDown
        getkey(e)
    End Sub
End Class
