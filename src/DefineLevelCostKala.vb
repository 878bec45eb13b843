''' <summary>
''' Shows the levels from Define_CostLevel that have at least one Define_KalaCostLevel row in the
''' upper grid DGV, and the selected level's active Define_Kala rows with their CostKala in DGV2.
''' Load checks the F331 access string, fills DGV and sets which buttons are enabled; each later
''' selection change refills DGV2 through Fill_KDgv, which is held back by FirstLoad until the first
''' bind is done. Add, edit, delete and import either open a dialog or run SQL on the shared
''' ConectionBank, then clear DtKala and the shared DtKalaMojody and DtKala2 tables and reload
''' through RefreshBank. Export runs one of four queries, chosen by CmbExcelSelect, and writes the
''' result through Excel interop.
''' </summary>
Public Class DefineLevelCostKala

    ''' <summary>
    ''' DtKala is the one table DGV2 stays bound to; Fill_KDgv clears and refills it for each level,
    ''' so the binding never has to be replaced.
    ''' </summary>
    Dim DtKala As New DataTable
    ''' <summary>
    ''' Starts True so that SelectionChanged events raised while DGV is first bound run no queries;
    ''' Fill_Dgv sets it False before it calls the handler itself.
    ''' </summary>
    Dim FirstLoad As Boolean = True
    ''' <summary>
    ''' Index of the DGV row that was current before the edit dialog opened, used afterwards to
    ''' restore the selection.
    ''' </summary>
    Dim ROW As Integer

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Reads Cln_IdLevel from the current row; if the value won't convert to Long or the query
    ''' fails, the Catch leaves DGV2 empty. Fill_Dgv also calls this directly, passing Nothing for
    ''' both arguments.
    ''' </summary>
    Private Sub DGV_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.SelectionChanged
        Try
            If DGV.CurrentRow IsNot Nothing Then
                If FirstLoad = False Then
                    Fill_KDgv(CType(DGV.CurrentRow.Cells("Cln_IdLevel").Value, Long))
                End If
            End If
        Catch ex As Exception
            DtKala.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' On every row paint this draws the header text at a fixed point 40 pixels in from the grid's
    ''' right edge, with the 1-based row number beside the row, so row index 0 shows 1.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, brushRowPostPaint, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    ''' <summary>
    ''' The subquery keeps only levels referenced by Define_KalaCostLevel, so a level drops out of
    ''' DGV once its last item row is deleted, even though its Define_CostLevel row remains.
    ''' </summary>
    Private Sub Fill_Dgv()
        Dim dtb As New DataTable
        Try
            Using da As New SqlClient.SqlDataAdapter("SELECT ID IdLevel ,[Name] namLevel FROM Define_CostLevel where Id in (select IdLevel from Define_KalaCostLevel group by IdLevel) ORDER BY Define_CostLevel.[Name]", DataSource)
                da.Fill(dtb)
            End Using
            ' With AutoGenerateColumns off, only the grid's predefined columns are shown, and they
            ' must match the aliases IdLevel and namLevel.
            DGV.AutoGenerateColumns = False
            DGV.DataSource = dtb
            ' FirstLoad has to be cleared before the direct call below, or the handler would skip
            ' loading DGV2 for the row that is current after binding.
            FirstLoad = False
            DGV_SelectionChanged(Nothing, Nothing)
        Catch ex As Exception
            ' A failure while loading the levels is reported and the whole form closes.
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "Fill_Dgv")
            Me.Close()
        Finally
            dtb.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' IdLevel is a Long joined straight into the SQL text, so only digits reach the query. Only
    ''' rows whose Define_Kala.Activ is 0 are listed, ordered by Nam, and ex_date comes back under
    ''' the alias ManualCode.
    ''' </summary>
    Private Sub Fill_KDgv(ByVal IdLevel As Long)
        Try
            ' Clearing first means a query that fails leaves DGV2 empty instead of still showing
            ' the previous level's rows.
            DtKala.Clear()
            Dim Da As New SqlClient.SqlDataAdapter("SELECT Define_KalaCostLevel.Id ,Define_KalaCostLevel.IdKala ,Define_KalaCostLevel.IdLevel ,Define_KalaCostLevel.CostKala ,Define_Kala.Nam ,Define_Kala.ex_date AS ManualCode FROM Define_KalaCostLevel INNER JOIN Define_Kala ON Define_KalaCostLevel.IdKala = Define_Kala.Id WHERE Define_Kala.Activ = 0 AND Define_KalaCostLevel.IdLevel = " & IdLevel & " ORDER BY Nam ", DataSource)
            Da.Fill(DtKala)
            DGV2.AutoGenerateColumns = False
            DGV2.DataSource = DtKala
            Da.Dispose()
        Catch ex As Exception
            DtKala.Clear()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "Fill_KDgv")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the shared connection if any method on this form left it open.
    ''' </summary>
    Private Sub DefineLevelCostKala_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
    End Sub
    Private Sub DefineLevelCostKala_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' The form stays hidden while access is checked. An access string of "-1" skips every check;
    ''' an empty string shows a message and closes the form. Otherwise each of the first three
    ''' characters must be a nonzero digit: with "1101" the third character is 0, so access is
    ''' refused. A string shorter than three characters throws on Substring, and the Catch only
    ''' reports it.
    ''' </summary>
    Private Sub DefineLevelCostKala_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Hide()
            Access_Form = Get_Access_Form("F331")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    MessageBox.Show("حق دسترسی برای شما تعیین نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.Close()
                    Exit Sub
                End If
                If CDbl(Access_Form.Substring(0, 1)) = 0 Or CDbl(Access_Form.Substring(1, 1)) = 0 Or CDbl(Access_Form.Substring(2, 1)) = 0 Then
                    MessageBox.Show("حق دسترسی به این بخش برای شما مسدود شده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' The order matters here: the grid is filled before SetButton runs, and SetButton can
            ' only disable buttons, so the holding and derived-button rules further down build on
            ' its result.
            Me.Show()
            Fill_Dgv()
            DGV.Columns("Cln_Level").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            SetButton()
            FirstLoad = False
            ' The Excel buttons and the selector are enabled only when ImportExcelCostkala is
            ' True; otherwise they keep their designer state.
            If ImportExcelCostkala = True Then
                BtnImportExcel.Enabled = True
                BtnExportExcel.Enabled = True
                CmbExcelSelect.Enabled = True

            End If
            ' Selects the first export option, so BtnExportExcel always finds a matching branch
            ' for the selector's text.
            CmbExcelSelect.Text = CmbExcelSelect.Items(0)
            ' A holding branch that is not the center under centralized holding gets a read-only
            ' screen. Btn_Advanced_Search stays enabled.
            If HoldingState = True And HoldingIsCentralized = True And HoldingIsCenter = False Then
                cmdadd.Enabled = False
                cmdedit.Enabled = False
                cmddel.Enabled = False
                BtnDelKala.Enabled = False
                BtnEditCost.Enabled = False
                BtnImportExcel.Enabled = False
            End If
            ' Each of these two buttons copies its enabled state from a button already limited by
            ' access, the financial period and holding mode, so it carries the same limits.
            BtnDelKalaAll.Enabled = BtnDelKala.Enabled
            btnImportCityCostKala.Enabled = cmdadd.Enabled
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "DefineLevelCostKala_Load")
        End Try
    End Sub
    ''' <summary>
    ''' Each character of Access_Form is a digit flag. If index 2 is 0, all five editing buttons are
    ''' disabled; otherwise indexes 3 to 7 control add, edit, level delete, item delete and cost
    ''' edit one by one. With "11111011", index 5 is 0, so only cmddel is disabled.
    ''' </summary>
    Private Sub SetButton()
        Try
            Access_Form = Get_Access_Form("F331")
            If Access_Form <> "-1" Then
                If String.IsNullOrEmpty(Access_Form) Then
                    cmdadd.Enabled = False
                    cmdedit.Enabled = False
                    cmddel.Enabled = False
                    BtnDelKala.Enabled = False
                    BtnEditCost.Enabled = False
                Else
                    If CDbl(Access_Form.Substring(2, 1)) = 0 Then
                        cmdadd.Enabled = False
                        cmdedit.Enabled = False
                        cmddel.Enabled = False
                        BtnDelKala.Enabled = False
                        BtnEditCost.Enabled = False
                    Else
                        If CDbl(Access_Form.Substring(3, 1)) = 0 Then cmdadd.Enabled = False
                        If CDbl(Access_Form.Substring(4, 1)) = 0 Then cmdedit.Enabled = False
                        If CDbl(Access_Form.Substring(5, 1)) = 0 Then cmddel.Enabled = False
                        If CDbl(Access_Form.Substring(6, 1)) = 0 Then BtnDelKala.Enabled = False
                        If CDbl(Access_Form.Substring(7, 1)) = 0 Then BtnEditCost.Enabled = False
                    End If
                End If
            End If
            ' AllowEdit below zero closes the form. A value of 1 disables the same five buttons,
            ' and any other value leaves the access result as it is.
            If AllowEdit < 0 Then
                MessageBox.Show("وضعیت دوره مالی نا مشخص است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
            ElseIf AllowEdit = 1 Then
                'enable false
                cmdadd.Enabled = False
                cmdedit.Enabled = False
                cmddel.Enabled = False
                BtnDelKala.Enabled = False
                BtnEditCost.Enabled = False
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "SetButton")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fill_Dgv already reports its own errors and closes the form on failure, so this Catch only
    ''' covers what escapes it.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Fill_Dgv()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "RefreshBank")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog opens with EDIT = 0. However it closes, the item table and the two shared tables
    ''' are cleared and the levels are read again.
    ''' </summary>
    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        Try
            Using Frm As New AddEdit_LevelCostKala
                Frm.EDIT = 0
                Frm.ShowDialog()
            End Using
            DtKala.Clear()
            DtKalaMojody.Clear()
            DtKala2.Clear()
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "cmdadd_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Both grids must have rows. The level id is passed to the dialog through Frm.LId and the
    ''' shared TxtIdCity, and the level name through Tmp_TwoGroup, before ShowDialog runs.
    ''' </summary>
    Private Sub cmdedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdedit.Click
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            RefreshBank()
        Else
            ROW = DGV.CurrentRow.Index()
            Try
                Using Frm As New AddEdit_LevelCostKala
                    Frm.ChkAddNew.Visible = True
                    Frm.ChkAddNew.Checked = True
                    Frm.EDIT = 1
                    Frm.LId.Text = CStr(DGV.Item("Cln_IdLevel", DGV.CurrentRow.Index).Value)
                    TxtIdCity = CType(DGV.Item("Cln_IdLevel", DGV.CurrentRow.Index).Value, Long)
                    Tmp_TwoGroup = CType(DGV.Item("Cln_Level", DGV.CurrentRow.Index).Value, String)
                    Frm.ShowDialog()
                End Using
                DtKala.Clear()
                DtKalaMojody.Clear()
                DtKala2.Clear()
                RefreshBank()
                ' Restores the previous row only if it still exists; for example, ROW = 4 with
                ' three rows after the refresh keeps the grid's default selection.
                If ROW <= DGV.RowCount - 1 Then DGV.CurrentCell = DGV.Item("Cln_Level", ROW)
            Catch ex As Exception
                GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "cmdedit_Click")
            End Try
        End If
    End Sub
    Private Sub cmddel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddel.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show("سطری برای حذف وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
            ' The DialogResult is stored as text ("6" for Yes) and compared to DialogResult.Yes
            ' through VB's implicit conversion.
            Dim RES As String = CStr(MessageBox.Show("ايا مي خواهيد سطح قیمت جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If RES = DialogResult.Yes Then
                ' DeleteLevel removes only this level's Define_KalaCostLevel rows. The Fill_Dgv
                ' filter then hides the level, even though its Define_CostLevel row still exists.
                If DeleteLevel(CType(DGV.Item("Cln_IdLevel", DGV.CurrentRow.Index).Value, Long)) = True Then
                    DtKala.Clear()
                    DtKalaMojody.Clear()
                    DtKala2.Clear()
                    RefreshBank()
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "cmddel_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared connection only when it is Closed, and closes it on both success and
    ''' failure. The trace text reads Cln_Level from DGV's current row, so this must run before any
    ''' refresh moves the current row.
    ''' </summary>
    Private Function DeleteLevel(ByVal Id As Long) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd = New SqlClient.SqlCommand("DELETE FROM Define_KalaCostLevel WHERE IDLevel=@Id", ConectionBank)
                ' AddWithValue first stores the enum as the value; assigning .Value replaces it
                ' with Id, and the parameter type is then inferred from the Long.
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "رابطه کالا و سطوح قیمت", "حذف سطوح قیمت", "حذف سطوح قیمت :" & DGV.Item("Cln_Level", DGV.CurrentRow.Index).Value, "")
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "DeleteLevel")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes a single Define_KalaCostLevel row by its own Id. It writes no trace;
    ''' BtnDelKala_Click writes one when this returns True.
    ''' </summary>
    Private Function DeleteKala(ByVal Id As Long) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using cmd = New SqlClient.SqlCommand("DELETE FROM Define_KalaCostLevel WHERE ID=@Id", ConectionBank)
                cmd.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                cmd.ExecuteNonQuery()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "DeleteKala")
            Return False
        End Try
    End Function

    Private Sub DGV2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        GetKey(e)
    End Sub
    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using brushRowPostPaint As New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, brushRowPostPaint, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV2.DefaultCellStyle.Font, brushRowPostPaint, e.RowBounds.Location.X + DGV2.Size.Width - 40, CType(e.RowBounds.Location.Y, System.Single))
        End Using
    End Sub
    ''' <summary>
    ''' The item name and level name are read before the delete, because RefreshBank rebinds both
    ''' grids and their current rows change afterwards.
    ''' </summary>
    Private Sub BtnDelKala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelKala.Click
        Try
            If DGV2.RowCount <= 0 Then
                MessageBox.Show("کالایی برای حذف وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
            Dim RES As String = CStr(MessageBox.Show("ايا مي خواهيد کالای جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If RES = DialogResult.Yes Then
                Dim NamKala As String = DGV2.Item("Cln_Namkala", DGV2.CurrentRow.Index).Value
                Dim NamSotoh As String = DGV.Item("Cln_Level", DGV.CurrentRow.Index).Value
                If DeleteKala(CType(DGV2.Item("Cln_Id", DGV2.CurrentRow.Index).Value, Long)) = True Then
                    DtKala.Clear()
                    DtKalaMojody.Clear()
                    DtKala2.Clear()
                    RefreshBank()
                    ' The trace is written only when DeleteKala returned True.
                    TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "رابطه کالا و سطوح قیمت", "حذف قیمت", "حذف قیمت کالای :" & NamKala & " در سطح :" & NamSotoh, "")
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "BtnDelKala_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Every KeyDown handler on this form uses this one key map. F2, F3, F4, F6 and F7 call a click
    ''' handler only while its button is enabled, so shortcuts follow the same access rules as the
    ''' buttons; F5 always refreshes, and F1 opens a topic in Help.chm in the startup folder.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Kalaoghimat.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If cmdadd.Enabled = True Then cmdadd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If cmdedit.Enabled = True Then cmdedit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If cmddel.Enabled = True Then cmddel_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnDelKala.Enabled = True Then BtnDelKala_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F7 Then
            If BtnEditCost.Enabled = True Then BtnEditCost_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub
    Private Sub BtnDelKala_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnDelKala.KeyDown
        GetKey(e)
    End Sub
    Private Sub cmdadd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdadd.KeyDown
        GetKey(e)
    End Sub
    Private Sub cmddel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmddel.KeyDown
        GetKey(e)
    End Sub
    Private Sub cmdedit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdedit.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnEditCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditCost.Click
        Try
            Using Frm As New FrmEditLevelCost
                Frm.ShowDialog()
            End Using
            Fill_Dgv()
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "BtnEditCost_Click")
        End Try
    End Sub
    Private Sub BtnEditCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnEditCost.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Builds a comma list of the Cln_Idkala values of ticked rows, each passed through CLng, then
    ''' drops the leading comma: ticking ids 12 and 40 gives ",12,40" and then "12,40". Nothing
    ''' ticked shows a message and stops.
    ''' </summary>
    Private Sub BtnDelKalaAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelKalaAll.Click
        Try
            Dim idKalaDeleted As String = ""
            For Each row As DataGridViewRow In DGV2.Rows
                If CBool(row.Cells("Cln_Selection").Value) Then
                    idKalaDeleted &= "," & CLng(row.Cells("Cln_Idkala").Value)
                End If
            Next
            If Not idKalaDeleted = "" Then
                idKalaDeleted = idKalaDeleted.Remove(0, 1)
            Else
                MessageBox.Show("کالایی جهت حذف انتخاب نشده است", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If MessageBox.Show("قیمت کالاهای انتخابی در تمام سطح های حاوی این رابطه حذف خواهد شد, برای ادامه مطمئن هستید؟", "کاربر گرامی", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                Return
            End If
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' The delete matches on IdKala with no level filter, so the ticked items lose their
            ' prices in every level, as the confirmation text warns.
            Using cmd = New SqlClient.SqlCommand("Delete Define_KalaCostLevel where Idkala in (" & idKalaDeleted & ")", ConectionBank)
                cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            ' The trace entry does not list which ids were deleted.
            TraceUser(Id_User, GetDate(0), Date.Now.ToLongTimeString, "رابطه کالا و سطوح قیمت", "حذف قیمت", "حذف قیمت کالاهای :تمامی سطح های حاوی رابطه با کالاهای انتخابی  :", "")
            DtKala.Clear()
            DtKalaMojody.Clear()
            DtKala2.Clear()
            RefreshBank()
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "BtnDelKalaAll_Click")
        End Try
    End Sub
    ''' <summary>
    ''' After the search dialog closes, every DGV2 row whose Cln_Idkala equals an IdKala in the
    ''' shared AllSelectKala is ticked and selected, comparing each row against each entry.
    ''' AllSelectKala is then emptied either way, so the next search starts from nothing.
    ''' </summary>
    Private Sub Btn_Advanced_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Advanced_Search.Click
        Using Frm As New Kala_Anbar_List_M
            Frm.ChkAll.Visible = True
            Frm.DGV.Columns("Cln_Select").Visible = True
            Frm.TxtStateShowKala.Text = 0
            Frm.ShowDialog()
        End Using
        If AllSelectKala.Length > 0 Then
            For i As Integer = 0 To DGV2.RowCount - 1
                For J As Integer = 0 To AllSelectKala.Length - 1
                    If AllSelectKala(J).IdKala = DGV2.Item("Cln_Idkala", i).Value Then
                        DGV2.Item("Cln_Selection", i).Value = True
                        DGV2.Rows(i).Selected = True
                    End If
                Next
            Next
            Array.Resize(AllSelectKala, 0)
        End If
        Array.Resize(AllSelectKala, 0)
    End Sub
    ''' <summary>
    ''' Both grids must have rows before any export runs, even for the two options whose queries use
    ''' neither grid.
    ''' </summary>
    Private Sub BtnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportExcel.Click
        If DGV.RowCount <= 0 Then
            MessageBox.Show("سطوحی برای خروجی اکسل وجود ندارد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        If DGV2.RowCount <= 0 Then
            MessageBox.Show("کالایی برای خروجی اکسل وجود ندارد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Try
            Dim Str_Sel As String = ""
            Dim Sel_Kala As Long = 0
            ' When no rows or all rows are ticked, no Id filter is added. With three rows and ids
            ' 5 and 9 ticked, Sel_Kala is 2, the trailing comma is removed and the filter becomes
            ' " AND Define_Kala.Id in (5,9)".
            Str_Sel = " AND Define_Kala.Id in ("
            For i As Integer = 0 To DGV2.RowCount - 1
                If DGV2.Item("Cln_Selection", i).Value = True Then
                    Str_Sel &= CLng(DGV2.Item("Cln_Idkala", i).Value) & ","
                    Sel_Kala += 1
                End If
            Next
            If Sel_Kala = DGV2.RowCount Or Sel_Kala = 0 Then
                Str_Sel = ""
            Else
                Str_Sel = Str_Sel.Substring(0, Str_Sel.Length - 1)
                Str_Sel &= ")"
            End If
            ' Disables the form and shows the progress bar; each return path below, and the Catch,
            ' passes True again.
            DisableOREnable_BTN(False)
            ProgBar.Value = 0
            Dim Dt As New DataTable
            Dt.Clear()
            Dim da As New SqlClient.SqlDataAdapter
            ' The first two options read Cln_IdCity from DGV's current row to match
            ' Define_CostKala.IdCity and apply the tick filter. The purchase-price column takes fe
            ' from the KalaFactorBuy row of the ListFactorBuy with the latest D_date where Activ =
            ' 1 and Stat = 0, and is 0 when there is none.
            If CmbExcelSelect.Text = CmbExcelSelect.Items(0) Then
                da = New SqlClient.SqlDataAdapter("SELECT define_kala.Id AS N'کد کالا' ,define_kala.Ex_Date AS N'کد دستی' ,Define_OneGroup.NamOne as N'گروه اصلی' ,Define_TwoGroup.NamTwo as N'گروه فرعی' ,define_kala.Nam AS N'نام کالا' ,isnull(( SELECT fe FROM kalafactorbuy WHERE id IN ( SELECT TOP 1 ID FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor AND ListFactorBuy.Activ = 1 AND Stat = 0 AND KalaFactorBuy.IdKala = Define_CostKala.IdKala ORDER BY ListFactorBuy.D_date DESC ) ), 0) as N'قیمت خرید' ,Define_CostKala.CostSmalKala AS N'قیمت خرده' ,Define_CostKala.CostBigKala AS N'قیمت عمده' ,Define_CostKala.EndCost AS N'قیمت مصرف کننده' ,Define_CostKala.CostLevel_4 AS N'قیمت سطح 4' ,Define_CostKala.CostLevel_5 AS N'قیمت سطح 5' ,Define_CostKala.CostDesc AS N'توضیحات' ,Define_City.Code AS N'کد شهرستان' ,Define_City.NamCI AS N'شهرستان' FROM Define_CostKala INNER JOIN define_kala ON define_kala.id = Define_CostKala.IdKala INNER JOIN Define_OneGroup ON define_kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON define_kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne INNER JOIN Define_City ON Define_City.Code = Define_CostKala.IdCity where Define_Kala.Activ=0 and  IdCity=" & CType(DGV.Item("Cln_IdCity", DGV.CurrentRow.Index).Value, Long) & Str_Sel & " ORDER BY NamOne,NamTwo,Nam", DataSource)
            ElseIf CmbExcelSelect.Text = CmbExcelSelect.Items(1) Then
                ' The second option can limit the output to rows with a non-null, non-empty
                ' Ex_Date, and sorts by Ex_Date; it returns ten columns instead of fourteen.
                Dim txt As String = CStr(MessageBox.Show("ايا می خواهید فقط از کالا های دارای کد دستی خروجی گرفته شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
                da = New SqlClient.SqlDataAdapter("SELECT define_kala.Id AS N'کد کالا' ,define_kala.Nam AS N'نام کالا' ,cast(define_kala.Ex_Date as nvarchar) AS N'کد دستی' ,Define_CostKala.CostSmalKala AS N'قیمت خرده' ,Define_CostKala.CostBigKala AS N'قیمت عمده' ,Define_CostKala.EndCost AS N'قیمت مصرف کننده' ,Define_CostKala.CostLevel_4 AS N'قیمت سطح 4' ,Define_CostKala.CostLevel_5 AS N'قیمت سطح 5' ,Define_City.Code AS N'کد شهرستان',isnull(define_kala.DescribKala,'') As 'توضیحات کالا' FROM Define_CostKala INNER JOIN define_kala ON define_kala.id = Define_CostKala.IdKala INNER JOIN Define_City ON Define_City.Code = Define_CostKala.IdCity WHERE Define_Kala.Activ=0  and IdCity=" & CType(DGV.Item("Cln_IdCity", DGV.CurrentRow.Index).Value, Long) & Str_Sel & If(txt = DialogResult.Yes, " and Ex_Date is not null and Ex_Date<>N''", "") & "  ORDER BY  Ex_Date  ", DataSource)
            ElseIf CmbExcelSelect.Text = CmbExcelSelect.Items(2) Then
                ' The third option lists active rows that have no Define_CostKala row at all, with
                ' zero prices and empty city fields. The fourth lists every active row the same
                ' way; neither uses the tick filter.
                da = New SqlClient.SqlDataAdapter("SELECT define_kala.Id AS N'کد کالا' ,define_kala.Ex_Date AS N'کد دستی' ,Define_OneGroup.NamOne AS N'گروه اصلی' ,Define_TwoGroup.NamTwo AS N'گروه فرعی' ,define_kala.Nam AS N'نام کالا' ,isnull(( SELECT fe FROM kalafactorbuy WHERE id IN ( SELECT TOP 1 ID FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor AND ListFactorBuy.Activ = 1 AND Stat = 0 AND KalaFactorBuy.IdKala = define_kala.Id ORDER BY ListFactorBuy.D_date DESC ) ), 0) AS N'قیمت خرید' ,0 AS N'قیمت خرده' ,0 AS N'قیمت عمده' ,0 AS N'قیمت مصرف کننده' ,0 AS N'قیمت سطح 4' ,0 AS N'قیمت سطح 5' ,N'' AS N'توضیحات' ,0 AS N'کد شهرستان' ,N'' AS N'شهرستان' FROM define_kala INNER JOIN Define_OneGroup ON define_kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON define_kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne WHERE Define_Kala.Activ = 0 and define_kala.Id not in (select distinct Idkala from Define_CostKala) ORDER BY NamOne ,NamTwo ,Nam", DataSource)
            ElseIf CmbExcelSelect.Text = CmbExcelSelect.Items(3) Then
                da = New SqlClient.SqlDataAdapter("SELECT define_kala.Id AS N'کد کالا' ,define_kala.Ex_Date AS N'کد دستی' ,Define_OneGroup.NamOne AS N'گروه اصلی' ,Define_TwoGroup.NamTwo AS N'گروه فرعی' ,define_kala.Nam AS N'نام کالا' ,isnull(( SELECT fe FROM kalafactorbuy WHERE id IN ( SELECT TOP 1 ID FROM ListFactorBuy INNER JOIN KalaFactorBuy ON ListFactorBuy.IdFactor = KalaFactorBuy.IdFactor AND ListFactorBuy.Activ = 1 AND Stat = 0 AND KalaFactorBuy.IdKala = define_kala.Id ORDER BY ListFactorBuy.D_date DESC ) ), 0) AS N'قیمت خرید' ,0 AS N'قیمت خرده' ,0 AS N'قیمت عمده' ,0 AS N'قیمت مصرف کننده' ,0 AS N'قیمت سطح 4' ,0 AS N'قیمت سطح 5' ,N'' AS N'توضیحات' ,0 AS N'کد شهرستان' ,N'' AS N'شهرستان' FROM define_kala INNER JOIN Define_OneGroup ON define_kala.IdCodeOne = Define_OneGroup.Id INNER JOIN Define_TwoGroup ON define_kala.IdCodeTwo = Define_TwoGroup.Id AND Define_OneGroup.Id = Define_TwoGroup.IdOne WHERE Define_Kala.Activ = 0 ORDER BY NamOne ,NamTwo ,Nam", DataSource)
            End If
            da.Fill(Dt)
            If Dt.Rows.Count = 0 Then
                MessageBox.Show("اطلاعاتی برای درج در فایل اکسل وجود ندارد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                DisableOREnable_BTN(True)
                Return
            End If
            ' The progress maximum equals the row count, and ExportDTToExcelTow adds one step per
            ' written row.
            ProgBar.Maximum = Dt.Rows.Count
            ExportDTToExcelTow(Dt)
            If Dt IsNot Nothing Then Dt.Dispose()
            DisableOREnable_BTN(True)
            ' Unticking ChkAll fires its CheckedChanged handler, which clears every Cln_Selection
            ' tick in DGV2.
            ChkAll.Checked = False
        Catch ex As Exception
            DisableOREnable_BTN(True)
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "BtnExportExcel_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Passing False disables the five editing buttons and the whole form, hides the extra buttons
    ''' and shows the progress bar; True reverses all of this. Any error is swallowed.
    ''' </summary>
    Private Sub DisableOREnable_BTN(ByVal flag As Boolean)
        Try
            cmdadd.Enabled = flag
            cmddel.Enabled = flag
            cmdedit.Enabled = flag
            BtnDelKala.Enabled = flag
            BtnEditCost.Enabled = flag
            BtnDelKalaAll.Visible = flag
            Btn_Advanced_Search.Visible = flag
            BtnImportExcel.Visible = flag
            ProgBar.Visible = Not flag
            Me.Enabled = flag
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the thread culture to en-US for the interop calls, and it stays set after this returns.
    ''' A cancelled or empty file name re-enables the form and stops. Otherwise it adds a sheet
    ''' after the last one, writes column captions in row 1 with the style MyStyle, writes the data
    ''' from row 2, removes the default sheet, saves, and quits Excel.
    ''' </summary>
    Sub ExportDTToExcelTow(ByVal Dt1 As DataTable)
        Dim oXL As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Try
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim oMissing As Object
            Dim LastCellRow As Integer
            Dim LastCellLetter As String
            Dim LastCellLetters As New List(Of Char)
            Dim LastCellNumbers As New List(Of Char)
            oMissing = System.Reflection.Missing.Value
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            If SaveFileD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                ProgBar.Visible = False
                DisableOREnable_BTN(True)
                Return
            End If
            If SaveFileD.FileName = "" Then
                ProgBar.Visible = False
                DisableOREnable_BTN(True)
                Me.Enabled = True
                Return
            End If
            oXL = New Microsoft.Office.Interop.Excel.Application
            oWB = oXL.Workbooks.Add(oMissing)
            oSheet = oWB.Sheets.Add(After:=oWB.Sheets(oWB.Sheets.Count))
            ' A workbook style named MyStyle is created here and applied to each header cell by
            ' name below.
            Dim styThankYou As Microsoft.Office.Interop.Excel.Style = oSheet.Application.ActiveWorkbook.Styles.Add("MyStyle")
            styThankYou.Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            styThankYou.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromArgb(155, 194, 230))
            styThankYou.Font.Bold = True
            styThankYou.Font.Size = 12
            oSheet.Name = "کالا و سطوح قیمت"
            For i As Integer = 0 To Dt1.Columns.Count - 1
                oSheet.Cells(1, i + 1) = Dt1.Columns(i).Caption
                oSheet.Cells(1, i + 1).Style = "MyStyle"
                LastCellRow = i
            Next
            LastCellLetter = oSheet.Cells(LastCellRow).Address(False, False)
            ' Split the numeric and letter parts of the last cell address.
            For Each c As Char In LastCellLetter
                If Char.IsNumber(c) Then
                    LastCellNumbers.Add(c)
                ElseIf Char.IsLetter(c) Then
                    LastCellLetters.Add(c)
                End If
                Application.DoEvents()
            Next
            ' Creating strings out of those char lists, to run it through more parts of excel
            LastCellLetter = ""
            ' Assigning values
            For Each c As Char In LastCellLetters
                LastCellLetter &= Convert.ToString(c)
            Next
            Dim lastCell As String = oSheet.Cells(LastCellRow, 1).Address(False, False)
            Dim CntRow As Integer = 0
            Dim ss As Integer = 0
            ' ss moves in step with dtrow and indexes the same row. CntRow + 1 places the first
            ' data row in Excel row 2, with DataTable column j - 1 going to Excel column j.
            For Each dtrow As DataRow In Dt1.Rows
                CntRow += 1
                For j As Integer = 1 To Dt1.Columns.Count
                    oSheet.Cells(CntRow + 1, j) = Dt1.Rows(ss)(j - 1)
                Next
                ss += 1
                ProgBar.Value += 1
            Next
            ' AutoFits columns A to N, the fourteen columns of the widest query.
            oSheet.Range("A1" & ":" & "N1").EntireColumn.AutoFit()
            ' Deleting "Sheet1" leaves only the sheet added above, which depends on the new
            ' workbook's default sheet having that name.
            oWB.Sheets("Sheet1").Delete()
            oSheet.SaveAs(SaveFileD.FileName)
            oWB.Close()
            oXL.Quit()
            releaseObject(oXL)
            releaseObject(oWB)
            releaseObject(oSheet)
            ' Opens the saved file only if a file exists at the chosen name with ".xlsx" appended.
            Dim FullPath As String = SaveFileD.FileName.ToString & ".xlsx"
            If System.IO.File.Exists(FullPath) Then
                System.Diagnostics.Process.Start(FullPath)
            End If
            DisableOREnable_BTN(True)
        Catch ex As Exception
            ' Cleanup is best effort: failures while closing the workbook or quitting Excel are
            ' swallowed so that the form is still re-enabled and the original error is reported.
            Try
                If oWB IsNot Nothing Then oWB.Close(False)
                If oXL IsNot Nothing Then oXL.Quit()
            Catch
            End Try
            If oXL IsNot Nothing Then releaseObject(oXL)
            DisableOREnable_BTN(True)
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, "DefineLevelCostKala", "ExportDTToExcelTow")
        End Try
    End Sub
    ''' <summary>
    ''' Releases the COM object. GC.Collect runs in Finally on every call, even when the release
    ''' fails.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the import dialog and then reloads the levels; any error here is silently ignored.
    ''' </summary>
    Private Sub ImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImportExcel.Click
        Try
            Using Frm As New FrmImportCostKala()
                Frm.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets every DGV2 row's Cln_Selection to match ChkAll, so a change to the box overrides any
    ''' ticks made one by one.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked = True Then
            For i As Integer = 0 To DGV2.RowCount - 1
                DGV2.Item("Cln_Selection", i).Value = True
            Next
        Else
            If ChkAll.Checked = False Then
                For i As Integer = 0 To DGV2.RowCount - 1
                    DGV2.Item("Cln_Selection", i).Value = False
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the confirmation, the city dialog opens without multi-select. Afterwards the code
    ''' continues only if the shared Tmp_Namkala is not empty, and it passes the shared IdKala as
    ''' the city id.
    ''' </summary>
    Private Sub btnImportCityCostKala_Click(sender As Object, e As EventArgs) Handles btnImportCityCostKala.Click
        Try
            Dim ress = MessageBox.Show("آیا می خواهید که قیمت های موجود در کالا و قیمت در شهرستان به این بخش اضافه شود؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ress = DialogResult.Yes Then
                MessageBox.Show("شهرستان مود نظر خود را انتخاب نمایید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Using Frm As New City_List
                    Frm.ChkAll.Visible = False
                    Frm.DGV.Columns("Cln_Select").Visible = False
                    Frm.ShowDialog()
                End Using
                If Tmp_Namkala.Length > 0 Then
                    If ImportCityCostToLevelCost(IdKala) Then
                        MessageBox.Show("عملیات با موفقیت انجام شد", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        RefreshBank()
                    End If
                End If
            End If
        Catch ex As Exception
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Runs as one batch with five blocks, one for each Define_CostKala price column (CostSmalKala,
    ''' CostBigKala, EndCost, CostLevel_4, CostLevel_5). A block runs only if the city has a
    ''' positive value in its column and no Define_CostLevel row with that block's fixed name exists
    ''' yet.
    ''' </summary>
    Public Function ImportCityCostToLevelCost(ByVal idCity As Long) As Boolean
        Try
            If Not ConectionBank.State = ConnectionState.Open Then ConectionBank.Open()
            ' Each block that runs inserts a level, takes its id from @@IDENTITY, and copies the
            ' positive prices with the date formatted in the fa-IR culture. It then assigns the
            ' new level to Define_Group_P rows where IdLevel is null and KindCost is the block's
            ' number, 0 to 4. Running it again for a level name that now exists skips that block.
            Using cmd = New SqlClient.SqlCommand("DECLARE @Idlevel BIGINT ,@namSmalCost NVARCHAR(50) = N'خرده' ,@namBigCost NVARCHAR(50) = N'عمده' ,@namEndCost NVARCHAR(50) = N'مصرف کننده' ,@namLevel4 NVARCHAR(50) = N'سطح 4' ,@namLevel5 NVARCHAR(50) = N'سطح 5' ,@Desc NVARCHAR(50) = N'تعبیه شده از کالا و قیمت در شهرستان' IF EXISTS ( SELECT 1 FROM Define_CostKala WHERE IdCity = @IdCity AND CostSmalKala > 0 AND ( SELECT count(*) FROM Define_CostLevel cl WHERE cl.Name = @namSmalCost ) = 0 ) BEGIN INSERT INTO Define_CostLevel ( [Name] ,[Description] ) VALUES ( @namSmalCost ,@Desc ); SET @Idlevel = ( SELECT @@IDENTITY ) INSERT INTO Define_KalaCostLevel ( IdKala ,IdLevel ,CostKala ,PriceUpdateDate ) SELECT IdKala ,@Idlevel ,CostSmalKala ,format(getdate(), 'yyyy/MM/dd', 'fa-IR') FROM Define_CostKala WHERE IdCity = @IdCity AND CostSmalKala > 0 ;update Define_Group_P set IdLevel = @Idlevel where IdLevel is null and KindCost = 0 END IF EXISTS ( SELECT 1 FROM Define_CostKala WHERE IdCity = @IdCity AND CostBigKala > 0 AND ( SELECT count(*) FROM Define_CostLevel cl WHERE cl.Name = @namBigCost ) = 0 ) BEGIN INSERT INTO Define_CostLevel ( [Name] ,[Description] ) VALUES ( @namBigCost ,@Desc ); SET @Idlevel = ( SELECT @@IDENTITY ) INSERT INTO Define_KalaCostLevel ( IdKala ,IdLevel ,CostKala ,PriceUpdateDate ) SELECT IdKala ,@Idlevel ,CostBigKala ,format(getdate(), 'yyyy/MM/dd', 'fa-IR') FROM Define_CostKala WHERE IdCity = @IdCity AND CostBigKala > 0 ;update Define_Group_P set IdLevel = @Idlevel where IdLevel is null and KindCost = 1 END IF EXISTS ( SELECT 1 FROM Define_CostKala WHERE IdCity = @IdCity AND EndCost > 0 AND ( SELECT count(*) FROM Define_CostLevel cl WHERE cl.Name = @namEndCost ) = 0 ) BEGIN INSERT INTO Define_CostLevel ( [Name] ,[Description] ) VALUES ( @namEndCost ,@Desc ); SET @Idlevel = ( SELECT @@IDENTITY ) INSERT INTO Define_KalaCostLevel ( IdKala ,IdLevel ,CostKala ,PriceUpdateDate ) SELECT IdKala ,@Idlevel ,EndCost ,format(getdate(), 'yyyy/MM/dd', 'fa-IR') FROM Define_CostKala WHERE IdCity = @IdCity AND EndCost > 0 ;update Define_Group_P set IdLevel = @Idlevel where IdLevel is null and KindCost = 2 END IF EXISTS ( SELECT 1 FROM Define_CostKala WHERE IdCity = @IdCity AND CostLevel_4 > 0 AND ( SELECT count(*) FROM Define_CostLevel cl WHERE cl.Name = @namLevel4 ) = 0 ) BEGIN INSERT INTO Define_CostLevel ( [Name] ,[Description] ) VALUES ( @namLevel4 ,@Desc ); SET @Idlevel = ( SELECT @@IDENTITY ) INSERT INTO Define_KalaCostLevel ( IdKala ,IdLevel ,CostKala ,PriceUpdateDate ) SELECT IdKala ,@Idlevel ,CostLevel_4 ,format(getdate(), 'yyyy/MM/dd', 'fa-IR') FROM Define_CostKala WHERE IdCity = @IdCity AND CostLevel_4 > 0 ;update Define_Group_P set IdLevel = @Idlevel where IdLevel is null and KindCost = 3 END IF EXISTS ( SELECT 1 FROM Define_CostKala WHERE IdCity = @IdCity AND CostLevel_5 > 0 AND ( SELECT count(*) FROM Define_CostLevel cl WHERE cl.Name = @namLevel5 ) = 0 ) BEGIN INSERT INTO Define_CostLevel ( [Name] ,[Description] ) VALUES ( @namLevel5 ,@Desc ); SET @Idlevel = ( SELECT @@IDENTITY ) INSERT INTO Define_KalaCostLevel ( IdKala ,IdLevel ,CostKala ,PriceUpdateDate ) SELECT IdKala ,@Idlevel ,CostLevel_5 ,format(getdate(), 'yyyy/MM/dd', 'fa-IR') FROM Define_CostKala WHERE IdCity = @IdCity AND CostLevel_5 > 0 ;update Define_Group_P set IdLevel = @Idlevel where IdLevel is null and KindCost = 4 END ", ConectionBank)
                cmd.Parameters.Add("@IdCity", SqlDbType.BigInt).Value = idCity
                ' A CommandTimeout of 0 lets the batch run without a time limit, however many rows
                ' the city has.
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            If Not ConectionBank.State = ConnectionState.Closed Then ConectionBank.Close()
            GetError(ex.Message & vbNewLine & vbNewLine & ex.StackTrace, Me.Name, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Return False
        End Try
    End Function

End Class
