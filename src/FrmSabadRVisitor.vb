' Maintains the links between visitors and goods baskets stored in DefineSabadVisitorR, limited by
' per-form access flags and the financial period's edit state. The upper grid DGV1 lists each
' linked visitor once. Selecting a visitor loads its baskets into DGV, and selecting a basket row
' copies its names and ids into the text boxes and the IdSabad, IdU and IdV fields. Add and Edit
' switch the form into entry mode, typing in the name boxes opens lookup dialogs, and Save checks
' for duplicate links before inserting or updating one row per chosen basket. Each write opens the
' shared connection, enlists it in its own CommittableTransaction, logs through TraceUser and
' closes the connection again.
Imports System.Data.SqlClient
Imports System.Transactions
Public Class FrmSabadRVisitor
    ''' <summary>
    ''' Holds the basket id of the selected row. After a multi-select in add mode it holds a
    ''' comma-joined list such as "12,15", whose order matches the names in txtSabadName.
    ''' </summary>
    Dim IdSabad As String = ""
    ''' <summary>
    ''' Creator user id of the selected row; an edit writes it back unchanged rather than the
    ''' current user's id.
    ''' </summary>
    Dim IdU As String = ""
    ''' <summary>
    ''' Visitor id used by the duplicate check, inserts, updates and the basket lookup filter; it is
    ''' set from the selected row or from the visitor lookup.
    ''' </summary>
    Dim IdV As String = ""
    ''' <summary>
    ''' False for a new link and True after Edit. It decides between insert and update on Save,
    ''' between single and multi-select in the basket lookup, and how CheckInRel treats an existing
    ''' match.
    ''' </summary>
    Dim EditState As Boolean
    Private Sub FrmSabadRVisitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' "-1" from Get_Access_Form grants everything; otherwise the string is read as
        ' per-character flags, and a "0" in the first character blocks the whole form.
        PublicFunction.Access_Form = PublicFunction.Get_Access_Form("F243")
        If PublicFunction.Access_Form = "-1" Then

            'ok
        Else
            If String.IsNullOrEmpty(PublicFunction.Access_Form) Then
                MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Close does not leave this handler, so Exit Sub follows it.
                Me.Close()
                Exit Sub
            Else
                If PublicFunction.Access_Form.Substring(0, 1) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' Browse mode is set first so that SetButton, which only ever disables, can then remove
        ' the buttons the user's flags forbid; reversing the two calls would re-enable them.
        EnableButtons(False)
        Getvisitor()
        SetButton()
        ' A negative AllowEdit closes the form, 1 disables GroupBox9 but leaves the lists
        ' readable, and any other value leaves the form fully usable.
        If PublicFunction.AllowEdit < 0 Then
            MessageBox.Show("وضعیت دوره مالی نا مشخص است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        ElseIf PublicFunction.AllowEdit = 1 Then
            GroupBox9.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Positions 1, 2 and 3 of the access string gate add, edit and delete. Save and Cancel are
    ''' disabled with either add or edit, since both modes use them, and an empty string disables
    ''' every action button.
    ''' </summary>
    Private Sub SetButton()
        Try
            PublicFunction.Access_Form = PublicFunction.Get_Access_Form("F243")
            If PublicFunction.Access_Form = "-1" Then

                'ok
            Else
                If String.IsNullOrEmpty(PublicFunction.Access_Form) Then
                    BtnAddVS.Enabled = False
                    BtnEditVS.Enabled = False
                    BtnDelSabad.Enabled = False
                    BtnDelVisitor.Enabled = False
                    BtnSaveVS.Enabled = False
                    BtnCancelVS.Enabled = False
                Else
                    If PublicFunction.Access_Form.Substring(1, 1) = 0 Then
                        BtnAddVS.Enabled = False
                        BtnSaveVS.Enabled = False
                        BtnCancelVS.Enabled = False
                    End If
                    If PublicFunction.Access_Form.Substring(2, 1) = 0 Then
                        BtnEditVS.Enabled = False
                        BtnSaveVS.Enabled = False
                        BtnCancelVS.Enabled = False
                    End If
                    If PublicFunction.Access_Form.Substring(3, 1) = 0 Then
                        BtnDelSabad.Enabled = False
                        BtnDelVisitor.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmVisitorRBox", "SetButton")
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Shortcut keys mirror the buttons and fire only when the button is enabled, so access flags
    ''' and the current mode apply to keys too: F2 add, F3 edit, F4 delete visitor, F6 delete basket
    ''' link, F7 save, F8 cancel, F5 reload, Escape close; F1 does nothing.
    ''' </summary>
    Private Sub getkey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then
            If BtnAddVS.Enabled = True Then
                btnAddVS_Click(Nothing, Nothing) : Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If BtnEditVS.Enabled = True Then
                btnEditVS_Click(Nothing, Nothing) : Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            If BtnDelVisitor.Enabled = True Then
                BtnDelVisitor_Click(Nothing, Nothing) : Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F6 Then
            If BtnDelSabad.Enabled = True Then
                BtnDelSabad_Click(Nothing, Nothing) : Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F7 Then
            If BtnSaveVS.Enabled = True Then
                btnSaveVS_Click(Nothing, Nothing) : Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F8 Then
            If BtnCancelVS.Enabled = True Then
                btnCancelVS_Click(Nothing, Nothing) : Exit Sub
            End If
        End If
        ' F5 reloads only while IdSabad is set, that is after a basket row has been selected or
        ' picked.
        If e.KeyCode = Keys.F5 Then
            If IdSabad <> "" Then
                Getvisitor()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills DGV1 with one row per visitor that has at least one basket link, grouped on IdVisitor,
    ''' with the name pulled from Define_Visitor.
    ''' </summary>
    Private Sub Getvisitor()
        Try

            Dim t As New DataTable
            Dim Dt As New SqlDataAdapter
            t.Clear() : Dt.Dispose()
            Dim Cond As String = ""
            ' When the user has entries in Define_UserRVisitor, the list is narrowed to those
            ' visitors and the label is shown; the @IdUser parameter is added either way.
            If PublicFunction.HascountUserRVisitor(PublicFunction.Id_User) > 0 Then
                Cond = " where Idvisitor in ( select IdVisitor from Define_UserRVisitor where Define_UserRVisitor.iduser=@IdUser)"
            Else
                Cond = ""
            End If
            If Cond <> "" Then
                Me.LblUserRVisitor.Visible = True
            End If
            ' The shared connection is opened only if it is closed and is closed again after
            ' loading, the same pattern every query in this form follows.
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            Using cmd As New SqlCommand("SELECT IdVisitor ,NameVisitor = ( SELECT Nam FROM Define_Visitor WHERE Id = IdVisitor ) FROM DefineSabadVisitorR " & Cond & " group by IdVisitor ", PublicFunction.ConectionBank)
                cmd.Parameters.AddWithValue("@IdUser", PublicFunction.Id_User)
                cmd.CommandTimeout = 0
                t.Load(cmd.ExecuteReader)
                Application.DoEvents()
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            DGV1.DataSource = t.DefaultView
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRVisitor", "GetSabad")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads every link row for one visitor into DGV, with visitor and basket names resolved by
    ''' subqueries; the Id column later identifies the row for edit and delete.
    ''' </summary>
    Private Sub GetSabad(ByVal IdVisitor As Integer)
        Try

            Dim t As New DataTable
            Dim Dt As New SqlDataAdapter
            t.Clear() : Dt.Dispose()

            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            Using cmd As New SqlCommand("SELECT Id,IdSabad,IdVisitor,Description,IdUser,NameVisitor = ( SELECT Nam FROM Define_Visitor WHERE Id = IdVisitor ), NameSabad= (select SabadName from Define_Sabad where Define_Sabad.IdSabad=DefineSabadVisitorR.IdSabad)  from DefineSabadVisitorR where IdVisitor=" & IdVisitor, PublicFunction.ConectionBank)
                cmd.CommandTimeout = 0
                t.Load(cmd.ExecuteReader)
                Application.DoEvents()
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            ' With AutoGenerateColumns off, only the designer columns bound by name (Cln_Id,
            ' Cln_IdSabad and so on) show the data.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = t.DefaultView
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRVisitor", "GetSabad")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' True puts the form in entry mode, with inputs, Save and Cancel on and Add, Edit and both
    ''' deletes off; False restores browse mode.
    ''' </summary>
    Private Sub EnableButtons(ByVal flag As Boolean)
        BtnCancelVS.Enabled = flag
        BtnSaveVS.Enabled = flag
        txtSabadName.Enabled = flag
        txtDesc.Enabled = flag
        TxtVisitorName.Enabled = flag
        '================================
        BtnAddVS.Enabled = Not (flag)
        BtnEditVS.Enabled = Not (flag)
        BtnDelSabad.Enabled = Not (flag)
        BtnDelVisitor.Enabled = Not (flag)
    End Sub

    ''' <summary>
    ''' Clears the inputs and the id fields so that Save inserts a fresh link and the basket lookup
    ''' allows multi-select.
    ''' </summary>
    Private Sub btnAddVS_Click(sender As Object, e As EventArgs) Handles BtnAddVS.Click
        EnableButtons(True)
        EditState = False
        txtSabadName.Text = ""
        TxtVisitorName.Text = ""
        txtDesc.Text = ""
        IdSabad = ""
        IdU = ""
        IdV = ""
        TxtVisitorName.Focus()
    End Sub

    Private Sub btnEditVS_Click(sender As Object, e As EventArgs) Handles BtnEditVS.Click

        ' Needs a basket row; the row's values are reloaded so the edit starts from the grid
        ' rather than from leftover text.
        If DGV.RowCount < 1 Then Exit Sub
        getCurrentRowData()
        EnableButtons(True)
        EditState = True
        TxtVisitorName.Focus()
        TxtVisitorName.Select()
    End Sub
    ''' <summary>
    ''' Copies the current basket row into the text boxes and the id fields. It runs on every
    ''' selection change in DGV, so moving the selection replaces whatever was typed, and a failure
    ''' leaves the fields as they were.
    ''' </summary>
    Private Sub getCurrentRowData()
        Try
            If DGV.RowCount > 0 Then
                txtSabadName.Text = DGV("Cln_NameSabad", DGV.CurrentRow.Index).Value
                TxtVisitorName.Text = DGV("Cln_NameVisitor", DGV.CurrentRow.Index).Value
                ' A null Description is read as empty text.
                txtDesc.Text = Convert.ToString(DGV("Cln_Desc", DGV.CurrentRow.Index).Value)
                IdSabad = DGV("Cln_IdSabad", DGV.CurrentRow.Index).Value
                IdU = DGV("Cln_IdUser", DGV.CurrentRow.Index).Value
                IdV = DGV("Cln_IdVisitor", DGV.CurrentRow.Index).Value
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes the single link row under the cursor in DGV, found by its Id, after a confirmation.
    ''' </summary>
    Private Sub BtnDelSabad_Click(sender As Object, e As EventArgs) Handles BtnDelSabad.Click
        Dim TR1 As New CommittableTransaction
        Try
            ' IdSabad and IdV are filled by selecting a row, so a cleared form after Add, Cancel
            ' or a previous delete is refused here.
            If DGV.RowCount < 1 Or IdSabad = "" Or IdV = "" Then
                MessageBox.Show("موردی برای حذف انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim x As DialogResult = MessageBox.Show("آیا برای حذف سبد مطمئن هستید؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If x = Windows.Forms.DialogResult.No Then Exit Sub
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            PublicFunction.ConectionBank.EnlistTransaction(TR1)
            Using cmd As New SqlCommand("delete from [DefineSabadVisitorR] where Id=@Id", PublicFunction.ConectionBank)
                ' The Id is read from the current grid row, which stays in step with IdSabad and
                ' IdV because selection changes reload both.
                cmd.Parameters.AddWithValue("@Id", DGV("Cln_Id", DGV.CurrentRow.Index).Value)
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
                Application.DoEvents()
            End Using
            ' TraceUser runs before Commit, so an exception in logging sends control to the Catch
            ' and rolls the delete back.
            PublicFunction.TraceUser(PublicFunction.Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف رابطه ویزیتور و سبد", "حذف", "حذف رابطه ویزیتور و سبد کالا : ویزیتور " & IdV & " و سبد " & txtSabadName.Text)
            TR1.Commit()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()

            ' Reloading the visitor list drops a visitor whose last link was just removed.
            Getvisitor()
            txtDesc.Text = ""
            txtSabadName.Text = ""
            TxtVisitorName.Text = ""
        Catch ex As Exception
            TR1.Rollback()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "btnDelVS_Click()")
        Finally
            TR1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Tells whether saving basket IdSabad for visitor IdV would duplicate a link. In add mode any
    ''' existing row counts. In edit mode, suppose row Id 40 is being edited to basket 12 for
    ''' visitor 7: if the first matching row is Id 40 it is the same row and the result is False,
    ''' while a match with Id 41 returns True and blocks the save.
    ''' </summary>
    Private Function CheckInRel(ByVal IdSabad As String) As Boolean
        Try

            Dim x As Long = 0
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            Using cmdst As New SqlCommand("SELECT COUNT(Id) FROM DefineSabadVisitorR WHERE IdSabad = @IdSabad and IdVisitor=@IdVisitor", PublicFunction.ConectionBank)
                cmdst.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                cmdst.Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                cmdst.CommandTimeout = 0
                x = cmdst.ExecuteScalar()
                Application.DoEvents()
            End Using
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            ' In add mode, one or more matches means a duplicate.
            If x > 0 And EditState = False Then Return True
            If x > 0 And EditState = True Then
                If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
                Using cmdst As New SqlCommand("SELECT top 1 Id FROM DefineSabadVisitorR WHERE IdSabad = @IdSabad and IdVisitor=@IdVisitor", PublicFunction.ConectionBank)
                    cmdst.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                    cmdst.Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                    cmdst.CommandTimeout = 0
                    x = cmdst.ExecuteScalar()
                    Application.DoEvents()
                End Using
                If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
                If x = DGV("Cln_Id", DGV.CurrentRow.Index).Value Then
                    Return False
                Else
                    Return True
                End If
            End If
            ' No match allows the save. An exception also returns False after it is reported, so
            ' the save then goes ahead.
            Return False
        Catch ex As Exception
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "CheckInRel")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Save splits IdSabad and the basket text on commas and pairs them by position: ids "12,15"
    ''' with text "A,B" check and write basket 12 as A and basket 15 as B. The pairing holds only
    ''' while no basket name itself contains a comma.
    ''' </summary>
    Private Sub btnSaveVS_Click(sender As Object, e As EventArgs) Handles BtnSaveVS.Click
        Try
            If txtSabadName.Text.Trim = "" Or TxtVisitorName.Text.Trim = "" Then
                MessageBox.Show("لطفا موارد ستاره دار را وارد کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim arr_Idsabad As String() = IdSabad.Split(",")
            Dim arr_name As String() = txtSabadName.Text.Split(",")
            ' Every basket is checked before anything is written, so one duplicate stops the whole
            ' batch with nothing saved.
            For i As Integer = 0 To arr_Idsabad.Count - 1
                If CheckInRel(arr_Idsabad(i)) = True Then
                    MessageBox.Show("سبد " & arr_name(i) & " قبلا برای ویزیتور انتخاب شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next

            ' Each basket is written in its own transaction, and a failure is reported by name
            ' while the loop carries on, so a batch can end partly saved.
            If EditState = True Then
                For k As Integer = 0 To arr_Idsabad.Count - 1
                    If EditSabad(arr_Idsabad(k)) = False Then : MessageBox.Show("عملیات در حین ویرایش ارتباط ویزیتور با مشکل " & arr_name(k) & " مواجه شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information) : End If
                Next
            Else
                For k As Integer = 0 To arr_Idsabad.Count - 1
                    If saveSabad(arr_Idsabad(k)) = False Then : MessageBox.Show("عملیات در حین ثبت ارتباط ویزیتور با سبد " & arr_name(k) & " با مشکل مواجه شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information) : End If
                Next

            End If


            ' The form returns to browse mode even when some rows failed, and the visitor list is
            ' reloaded to show any newly linked visitor.
            EnableButtons(False)

            txtSabadName.Text = ""
            TxtVisitorName.Text = ""
            txtDesc.Text = ""
            Getvisitor()
            DGV.Focus()
        Catch ex As Exception
            GetError(ex.Message, "FrmSabadRVisitor", "btnSaveVS_Click")
        End Try
    End Sub
    Private Function saveSabad(ByVal IdSabad As Integer) As Boolean
        Dim tr1 As New CommittableTransaction
        Try
            Dim x As Long = 0
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            PublicFunction.ConectionBank.EnlistTransaction(tr1)
            Using cmdsavesabad As New SqlCommand("INSERT INTO [dbo].[DefineSabadVisitorR] ([IdSabad],[IdVisitor],[Description],[IdUser]) VALUES (@IdSabad,@IdVisitor, @Description,@IdUser);select @@IDENTITY", PublicFunction.ConectionBank)
                With cmdsavesabad
                    .Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                    .Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                    .Parameters.Add("@Description", SqlDbType.NVarChar).Value = txtDesc.Text.Trim
                    .Parameters.Add("@IdUser", SqlDbType.BigInt).Value = PublicFunction.Id_User
                    .CommandTimeout = 0
                    x = .ExecuteScalar
                    Application.DoEvents()
                End With
            End Using
            ' Logging runs before Commit, so a logging failure rolls back the insert and returns
            ' False.
            PublicFunction.TraceUser(PublicFunction.Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف رابطه ویزیتور و سبد", "ثبت", "ثبت رابطه ویزیتور و سبد کالا : ویزیتور " & IdV & " و سبد " & IdSabad & " " & txtSabadName.Text)

            tr1.Commit() : tr1.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            If x > 0 Then Return True
            Return False
        Catch ex As Exception
            tr1.Rollback() : tr1.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "saveSabad")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Updates the link row selected in DGV, found by its Id, with the chosen basket, visitor and
    ''' description. IdU keeps the user recorded on the row rather than the editor.
    ''' </summary>
    Private Function EditSabad(ByVal IdSabad As Integer) As Boolean
        Dim tr1 As New CommittableTransaction
        Try
            Dim x As Long = 0
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            PublicFunction.ConectionBank.EnlistTransaction(tr1)

            Using cmdsavesabad As New SqlCommand("UPDATE [dbo].[DefineSabadVisitorR] SET [IdSabad]=@IdSabad, [IdVisitor]=@IdVisitor, [Description]=@Description, [IdUser]=@IdUser WHERE Id=@Id", PublicFunction.ConectionBank)
                With cmdsavesabad
                    .Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                    .Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                    .Parameters.Add("@Description", SqlDbType.NVarChar).Value = txtDesc.Text.Trim
                    .Parameters.Add("@IdUser", SqlDbType.BigInt).Value = IdU
                    .Parameters.Add("@Id", SqlDbType.BigInt).Value = DGV("Cln_Id", DGV.CurrentRow.Index).Value
                    .CommandTimeout = 0
                    x = .ExecuteScalar
                    Application.DoEvents()
                End With
            End Using
            PublicFunction.TraceUser(PublicFunction.Id_User, GetDate(0), Date.Now.ToLongTimeString, "تعریف سبد کالا", "ویرایش", "ویرایش سبد کالا :" & IdSabad & " " & txtSabadName.Text)

            tr1.Commit() : tr1.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            ' Success is reported whenever no exception occurs, whether or not a row matched the
            ' Id.
            Return True
        Catch ex As Exception
            tr1.Rollback() : tr1.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "EditSabad")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Leaves entry mode and clears the inputs and id fields, so F5 and the basket delete stay
    ''' inactive until a row is selected again.
    ''' </summary>
    Private Sub btnCancelVS_Click(sender As Object, e As EventArgs) Handles BtnCancelVS.Click
        EnableButtons(False)
        txtSabadName.Text = ""
        TxtVisitorName.Text = ""
        txtDesc.Text = ""
        IdSabad = ""
        IdU = ""
        IdV = ""
        BtnAddVS.Focus()
        Getvisitor()
    End Sub

    ''' <summary>
    ''' Enter moves focus from visitor to basket to description to Save, and every key also passes
    ''' through getkey for the shortcuts.
    ''' </summary>
    Private Sub txtDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnSaveVS.Focus()
        End If
        getkey(e)
    End Sub


    Private Sub txtSabadName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSabadName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDesc.Focus()
        End If
        getkey(e)
    End Sub

    ''' <summary>
    ''' Typing a character opens the basket lookup seeded with the current text plus that character;
    ''' Enter, Backspace and Escape are not handled here.
    ''' </summary>
    Private Sub txtSabadName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSabadName.KeyPress
        Try
            If e.KeyChar = Chr(13) Or e.KeyChar = Chr(8) Or e.KeyChar = Chr(27) Then
                Exit Sub
            End If
            Using frm = New Sabad_List
                ' Once a visitor name is present, the lookup excludes baskets already linked to
                ' visitor IdV.
                If String.IsNullOrEmpty(TxtVisitorName.Text.Trim) = False Then
                    frm.Condition = " and IdSabad not in (select IdSabad from DefineSabadVisitorR   where IdVisitor=" & CLng(IdV) & ")"
                End If
                ' Add mode shows the select column and ChkAll so several baskets can be picked at
                ' once; edit mode allows one, since an update changes a single row.
                If EditState = False Then
                    frm.ChkAll.Visible = True : frm.DGV.Columns("Cln_Select").Visible = True
                Else
                    frm.ChkAll.Visible = False : frm.DGV.Columns("Cln_Select").Visible = False
                End If
                frm.TxtSearch.Text = If(txtSabadName.Text = "", e.KeyChar, txtSabadName.Text & e.KeyChar)
                frm.ShowDialog()
                ' Handled stops the typed character from being inserted, because the box is
                ' rewritten from the lookup result below.
                e.Handled = True
                ' Clearing first means that if nothing is picked, both the text and IdSabad stay
                ' empty.
                txtSabadName.Text = "" : IdSabad = ""
                If EditState = False Then
                    ' Each selected item is appended with a leading comma, and the first comma is
                    ' then removed: items (A, 12) and (B, 15) give ",A,B" and ",12,15", then "A,B"
                    ' and "12,15".
                    For Each item In AllSelectKala
                        txtSabadName.Text &= "," & item.Namekala
                        IdSabad &= "," & item.IdKala
                    Next
                    If String.IsNullOrEmpty(txtSabadName.Text) = False Then
                        txtSabadName.Text = txtSabadName.Text.Remove(0, 1) : IdSabad = IdSabad.Remove(0, 1)
                        ' A start position past the end places the caret after the last character.
                        txtSabadName.Select(txtSabadName.Text.Length + 1, 0)
                    End If
                Else
                    ' In edit mode a single pick is read from Tmp_Namkala and IdKala, and only
                    ' when the name is not empty.
                    If Tmp_Namkala <> "" Then txtSabadName.Text = Tmp_Namkala : IdSabad = IdKala : txtSabadName.Select(txtSabadName.Text.Length + 1, 0)
                End If
            End Using
        Catch ex As Exception
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "txtSabadName_KeyPress")
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same lookup pattern for visitors, with AppVisitor passed to the dialog. IdV is
    ''' taken from PublicFunction.IdKala only when Tmp_Namkala is not empty after the dialog closes;
    ''' otherwise the text and IdV keep their values.
    ''' </summary>
    Private Sub TxtVisitorName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitorName.KeyPress
        Try
            If e.KeyChar = Chr(13) Or e.KeyChar = Chr(8) Or e.KeyChar = Chr(27) Then
                Exit Sub
            End If
            Using frm = New Visitor_List
                frm.AppVisitor = "Or (activ=1 and DefaultVisitor is not null)"
                frm.TxtSearch.Text = If(TxtVisitorName.Text = "", e.KeyChar, TxtVisitorName.Text & e.KeyChar)
                frm.ShowDialog()
                e.Handled = True
                If Tmp_Namkala <> "" Then TxtVisitorName.Text = Tmp_Namkala : IdV = PublicFunction.IdKala : TxtVisitorName.Select(TxtVisitorName.Text.Length + 1, 0)
            End Using
        Catch ex As Exception
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "TxtVisitorName_KeyPress")
        End Try
    End Sub
    Private Sub TxtVisitorName_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVisitorName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSabadName.Focus()
        End If
        getkey(e)
    End Sub

    Private Sub DGV_SelectionChanged(sender As Object, e As EventArgs) Handles DGV.SelectionChanged
        getCurrentRowData()
    End Sub

    Private Sub FrmSabadRVisitor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        getkey(e)
    End Sub

    Private Sub BtnAddVS_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnAddVS.KeyDown
        getkey(e)

    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        getkey(e)
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every basket link of the visitor selected in DGV1, then reloads
    ''' the list, which drops that visitor.
    ''' </summary>
    Private Sub BtnDelVisitor_Click(sender As Object, e As EventArgs) Handles BtnDelVisitor.Click
        Try
            If DGV1.RowCount <= 0 Then
                MessageBox.Show("ویزیتوری برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim r As String = CInt(MessageBox.Show("ايا مي خواهيد ویزیتوری جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If r = vbYes Then
                DeleteVisitor(DGV1("Cln_IdVisitor1", DGV1.CurrentRow.Index).Value)
                Getvisitor()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmSabadRVisitor", "BtnDelVisitor_Click")
            Getvisitor()
        End Try
    End Sub
    ''' <summary>
    ''' Removes all DefineSabadVisitorR rows with the given visitor id in one transaction. The
    ''' visitor name for the log entry is read from the current DGV1 row, so that row must still be
    ''' selected when this runs.
    ''' </summary>
    Private Function DeleteVisitor(IdVisitor As Long) As Boolean
        Dim tr1 As New CommittableTransaction
        Try

            Dim samet As String = DGV1("Cln_NamVisitor1", DGV1.CurrentRow.Index).Value
            If PublicFunction.ConectionBank.State = ConnectionState.Closed Then PublicFunction.ConectionBank.Open()
            PublicFunction.ConectionBank.EnlistTransaction(tr1)
            Using Cmd As New SqlCommand("DELETE FROM DefineSabadVisitorR WHERE IdVisitor=@IdVisitor", PublicFunction.ConectionBank)
                Cmd.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = IdVisitor
                Cmd.ExecuteNonQuery()
            End Using
            tr1.Commit() : tr1.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            ' Logging follows the commit, so the deletion is already stored when the log entry is
            ' written.
            PublicFunction.TraceUser(PublicFunction.Id_User, GetDate(0), Date.Now.ToLongTimeString, "رابطه ویزیتور و سبد", "حذف ویزیتور", "ویزیتور :" & DGV1("Cln_NamVisitor1", DGV1.CurrentRow.Index).Value)
            Return True
        Catch ex As Exception
            tr1.Rollback() : tr1.Dispose()
            If PublicFunction.ConectionBank.State = ConnectionState.Open Then PublicFunction.ConectionBank.Close()
            PublicFunction.GetError(ex.Message, "FrmSabadRVisitor", "DeleteVisitor")
            Getvisitor()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Draws a caption at y 6 and each row's one-based number 40 pixels in from the grid's right
    ''' edge.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Applies the same numbering to the visitor grid.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV1.DefaultCellStyle.Font, b, DGV1.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV1.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub
    Private Sub DGV1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.RowEnter
    End Sub


    ''' <summary>
    ''' Each new visitor selection empties DGV and reloads its baskets; if the current row's id
    ''' cannot be read, DGV stays empty.
    ''' </summary>
    Private Sub DGV1_SelectionChanged(sender As Object, e As EventArgs) Handles DGV1.SelectionChanged
        Try
            If DGV1.RowCount > 0 Then
                DGV.DataSource = Nothing
                GetSabad(CLng(DGV1.CurrentRow.Cells("Cln_IdVisitor1").Value))
            End If
        Catch ex As Exception
            DGV.DataSource = Nothing
        End Try
    End Sub

End Class
