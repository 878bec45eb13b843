' Maintains two sets of links: IdSabad-to-city rows in Define_SabadRCity on the first tab, and
' visitor-to-IdSabad rows in Define_VisitorRSabadCity on the second. On the first tab, DGV lists
' one row per IdSabad. Entering a row loads its cities into DGV2. Add and edit go through
' FrmAdd_EditSabadRCity, and the selection is passed to it in shared globals. On the second tab,
' DGV3 lists visitors and DGV4 shows the selected visitor's links; EditState, IdV and IdSabad
' carry the pending add or edit from the picker dialogs to the save handler. Every write runs in a
' CommittableTransaction enlisted on the shared ConectionBank, which each step opens on demand and
' closes afterwards.
Imports System.Data.SqlClient
Imports System.Transactions

Public Class FrmDefineSabadRCity
    ''' <summary>
    ''' Master-list state for DGV. str groups the join by IdSabad, and MAX picks a single SabadName
    ''' per group, so each IdSabad appears once however many cities it has. dta is kept so
    ''' RefreshBank can rerun the same query.
    ''' </summary>
    Dim ds As New DataSet
    Dim str As String = "SELECT Define_SabadRCity.IdSabad ,max(Define_Sabad.SabadName) AS SabadName FROM Define_Sabad INNER JOIN Define_SabadRCity ON Define_Sabad.IdSabad = Define_SabadRCity.IdSabad GROUP BY Define_SabadRCity.IdSabad"
    Dim dta As New SqlClient.SqlDataAdapter
    Dim bs As New BindingSource

    ''' <summary>
    ''' Detail state for DGV2. strK and dtaK are rebuilt by Fill_KDgv for every IdSabad entered in
    ''' DGV, while dsK and bsK are reused.
    ''' </summary>
    Dim dsK As New DataSet
    Dim strK As String = ""
    Dim dtaK As New SqlClient.SqlDataAdapter
    Dim bsK As New BindingSource
    Dim StrSabad As String = ""
    ''' <summary>
    ''' The grids are filled first. EnableButtons(False) then leaves the second tab in browse mode,
    ''' with the grids usable and the entry boxes locked.
    ''' </summary>
    Private Sub FrmDefineSabadRCity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Dgv()
        Fill_DGV3()
        EnableButtons(False)
        DGV2.Columns("Cln_City").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

#Region "Tab Page 1"

    ''' <summary>
    ''' Lists each visitor that has at least one link, through GROUP BY IdVisitor, and looks up the
    ''' name with a correlated subquery. When HascountUserRVisitor returns more than zero for the
    ''' current user, only visitors tied to that user in Define_UserRVisitor are listed. Any failure
    ''' is logged and closes the form.
    ''' </summary>
    Private Sub Fill_DGV3()
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            dt.Clear()
            If da IsNot Nothing Then da.Dispose()
            Dim condition As String = ""
            If HascountUserRVisitor(Id_User) > 0 Then
                condition = " where Idvisitor in ( select IdVisitor from Define_UserRVisitor where Define_UserRVisitor.iduser=" & Id_User & ")"

            End If
            ' The shared connection is opened only if it is closed and is closed again after the
            ' read, so the next step that uses it starts from a closed state.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Command As New SqlCommand("SELECT IdVisitor ,NameVisitor = ( SELECT Nam FROM Define_Visitor WHERE Id = IdVisitor ) FROM Define_VisitorRSabadCity " & condition & " group by IdVisitor ", ConectionBank)
                ' A CommandTimeout of 0 makes ADO.NET wait indefinitely instead of giving up after
                ' the default 30 seconds.
                Command.CommandTimeout = 0
                dt.Load(Command.ExecuteReader)
                Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Binding the DefaultView replaces the whole grid, so the SelectionChanged handler of
            ' DGV3 reloads DGV4 for whichever row becomes current.
            DGV3.DataSource = dt.DefaultView
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "Fill_DGV3")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' DGV4 is cleared before the reload, so it stays empty if the load fails. The id goes through
    ''' CLng and then into an Integer parameter. A null CurrentRow or an id outside the Integer
    ''' range throws, is caught here, and leaves DGV4 empty.
    ''' </summary>
    Private Sub DGV3_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV3.SelectionChanged
        Try
            If DGV3.RowCount > 0 Then
                DGV4.DataSource = Nothing
                GetlistSabad(CLng(DGV3.CurrentRow.Cells("Cln_IdVisitor3").Value))
            End If
        Catch ex As Exception
            DGV4.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads every link row of one visitor. IdlinkSabad is aliased as IdSabad, and both names come
    ''' from subqueries. With AutoGenerateColumns off, only the designer columns (Cln_Id4,
    ''' Cln_IdSabad4, Cln_IdVisitor, Cln_NameSabad, Cln_NameVisitor) show data.
    ''' </summary>
    Private Sub GetlistSabad(ByVal IdVisitor As Integer)
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            dt.Clear()
            If da IsNot Nothing Then da.Dispose()
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Command As New SqlCommand("SELECT Id ,IdlinkSabad as IdSabad ,IdVisitor ,NameVisitor = ( SELECT Nam FROM Define_Visitor WHERE Id = IdVisitor ) ,NameSabad = ( SELECT SabadName FROM Define_Sabad WHERE Define_Sabad.IdSabad = Define_VisitorRSabadCity.IdlinkSabad ) FROM Define_VisitorRSabadCity WHERE IdVisitor =" & IdVisitor, ConectionBank)
                Command.CommandTimeout = 0
                dt.Load(Command.ExecuteReader)
                Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            DGV4.AutoGenerateColumns = False
            DGV4.DataSource = dt.DefaultView

        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "GetlistSabad")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds dta from str and DataSource each time and fills the Define_SabadRCity table of ds.
    ''' The adapter opens and closes its own connection for Fill. bs stays the binding layer, so
    ''' RefreshBank can later refill ds without rebinding DGV.
    ''' </summary>
    Private Sub Fill_Dgv()
        Try
            ds.Clear()
            If dta IsNot Nothing Then
                dta.Dispose()
            End If
            dta = New SqlDataAdapter(str, DataSource)
            dta.Fill(ds, "Define_SabadRCity")
            DGV.AutoGenerateColumns = False
            bs.DataSource = ds
            bs.DataMember = "Define_SabadRCity"
            DGV.DataSource = bs
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "fill_dgv")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' True switches to entry mode: the text boxes and Save/Cancel are enabled, and DGV3, DGV4 and
    ''' the add/edit/delete buttons are disabled. False reverses this. Locking DGV4 during entry
    ''' keeps its current row fixed, and EditSabad and CheckInRel depend on that row.
    ''' </summary>
    Private Sub EnableButtons(ByVal flag As Boolean)
        TxtVisitorName.Enabled = flag
        txtSabadName.Enabled = flag
        DGV3.Enabled = Not flag
        DGV4.Enabled = Not flag
        BtnCancelVS.Enabled = flag
        BtnSaveVS.Enabled = flag
        TxtVisitorName.Enabled = flag
        BtnAddVS.Enabled = Not flag
        BtnEditVS.Enabled = Not flag
        BtndelSabad2.Enabled = Not flag
        BtnDelVisitor.Enabled = Not flag
    End Sub

    ''' <summary>
    ''' Loads the cities of one IdSabad, with the Define_Ostan name, sorted by NamO and then NamCI.
    ''' Because of the inner joins, a link whose city or Ostan has no matching row does not appear.
    ''' Cln_Id carries the link row id used by DeleteCity.
    ''' </summary>
    Private Sub Fill_KDgv(ByVal IdSabad As Long)
        Try
            DGV2.DataSource = Nothing
            dsK.Clear()
            strK = "SELECT Define_SabadRCity.Id ,Define_City.NamCI ,Define_Ostan.NamO ,Define_SabadRCity.IdSabad ,Define_SabadRCity.Idcity " _
                & "FROM Define_City " _
                & "INNER JOIN Define_Ostan ON Define_Ostan.code = Define_City.IdOstan " _
                & "INNER JOIN Define_SabadRCity ON Define_City.code = Define_SabadRCity.IdCity " _
                & "WHERE IdSabad = " & IdSabad _
                & " ORDER BY NamO ,NamCI"
            ' The previous adapter is disposed before a new one is built for the new query text,
            ' since the IdSabad is part of the SQL string.
            If dtaK IsNot Nothing Then dtaK.Dispose()
            dtaK = New SqlDataAdapter(strK, DataSource)
            dtaK.Fill(dsK, "Define_SabadRCity")
            DGV2.AutoGenerateColumns = False
            bsK.DataSource = dsK
            bsK.DataMember = "Define_SabadRCity"
            DGV2.DataSource = bsK
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "fill_Kdgv")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the dta query saved by Fill_Dgv, so Fill_Dgv must have run first. The initial adapter
    ''' has no select command. DGV2 is cleared here and filled again only when DGV_RowEnter fires
    ''' for a row.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            DGV2.DataSource = Nothing
            ds.Clear()
            dta.Fill(ds, "Define_SabadRCity")
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "RefreshBank")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' EDIT = 0 tells the dialog to add. The list is refreshed whether the dialog saved or was
    ''' cancelled, and also after an error.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            Using FrmAdd_EditSabadRCity = New FrmAdd_EditSabadRCity
                FrmAdd_EditSabadRCity.EDIT = 0
                FrmAdd_EditSabadRCity.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "Btnadd_Click")
            RefreshBank()
        End Try
    End Sub

    ''' <summary>
    ''' Both grids must have rows, because the edit dialog receives the selected IdSabad and all of
    ''' its cities. These go through shared globals: TxtIdOstan, Tmp_OneGroup and AllSelectKala.
    ''' </summary>
    Private Sub Btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnedit.Click
        If DGV.RowCount <= 0 Or DGV2.RowCount <= 0 Then
            MessageBox.Show("سطری برای ویرایش وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            RefreshBank()
            Exit Sub
        End If
        Try
            Using FrmAdd_EditSabadRCity = New FrmAdd_EditSabadRCity
                FrmAdd_EditSabadRCity.EDIT = 1
                TxtIdOstan = DGV.Item("Cln_IdSabad", DGV.CurrentRow.Index).Value
                Tmp_OneGroup = DGV.Item("Cln_SabadName", DGV.CurrentRow.Index).Value
                ' ReDim with an upper bound of -1 leaves AllSelectKala as an empty array. Each
                ' loop pass grows it by one and fills the new last slot. For example, with 3
                ' cities the length goes 1, 2, 3, and slot K holds DGV2 row K.
                ReDim Preserve AllSelectKala(-1)
                For K As Integer = 0 To DGV2.RowCount - 1
                    ReDim Preserve AllSelectKala(AllSelectKala.Length)
                    ' Field mapping per city: Namekala is the city name, Id is the
                    ' Define_SabadRCity row id, IdKala is the city code and OneGroup is the Ostan
                    ' name.
                    AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV2.Item("Cln_City", K).Value
                    AllSelectKala(AllSelectKala.Length - 1).Id = DGV2.Item("Cln_Id", K).Value
                    AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV2.Item("Cln_Idcity", K).Value
                    AllSelectKala(AllSelectKala.Length - 1).OneGroup = DGV2.Item("Cln_Ostan", K).Value
                Next
                FrmAdd_EditSabadRCity.ShowDialog()
            End Using
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "Btnedit_Click")
            RefreshBank()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the selected city link, by its row id. Both names are read before RefreshBank
    ''' clears DGV2. The trace entry is written only when DeleteCity reports success.
    ''' </summary>
    Private Sub BtnDelCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelCity.Click
        Try
            If DGV2.RowCount <= 0 Then
                MessageBox.Show("شهرستانی برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                RefreshBank()
                Exit Sub
            End If
            Dim dialogresult As String = MessageBox.Show("ايا مي خواهيد شهرستان جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialogresult = Windows.Forms.DialogResult.Yes Then
                Dim NameSabad As String = DGV.Item("Cln_SabadName", DGV.CurrentRow.Index).Value
                Dim NameCity As String = DGV2.Item("Cln_City", DGV2.CurrentRow.Index).Value
                Dim Deleted As Boolean = DeleteCity(DGV2.Item("Cln_Id", DGV2.CurrentRow.Index).Value)
                RefreshBank()
                If Deleted Then TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "رابطه سبد و شهرستان ممنوعه", "حذف شهرستان", "شهرستان :" & NameCity & " مربوط به سبد :" & NameSabad, "")
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "BtnDelKala_Click")
            RefreshBank()
        End Try
    End Sub

    ''' <summary>
    ''' The DELETE runs inside a CommittableTransaction enlisted on the shared connection. The
    ''' transaction is committed before the connection is closed. On any failure it rolls back,
    ''' logs, refreshes and returns False instead of throwing.
    ''' </summary>
    Private Function DeleteCity(ByVal Id As Long) As Boolean
        Dim tran As CommittableTransaction = New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Command As New SqlCommand("DELETE FROM Define_SabadRCity WHERE ID=@Id", ConectionBank)
                ' The second argument to AddWithValue only becomes the initial value and is
                ' overwritten at once, so the parameter ends up holding Id.
                Command.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                Command.ExecuteNonQuery()
            End Using
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "DeleteCity")
            RefreshBank()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes every city link of the selected IdSabad. DeleteSabad writes the trace entry itself,
    ''' so no trace is written here.
    ''' </summary>
    Private Sub BtndelSabad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtndelSabad.Click
        Try
            If DGV.RowCount <= 0 Then
                MessageBox.Show("سبدی برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                RefreshBank()
                Exit Sub
            End If
            Dim dialogresult As String = MessageBox.Show("ايا مي خواهيد سبد جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialogresult = Windows.Forms.DialogResult.Yes Then
                DeleteSabad(DGV.Item("Cln_IdSabad", DGV.CurrentRow.Index).Value)
                RefreshBank()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "BtndelSabad_Click")
            RefreshBank()
        End Try
    End Sub

    ''' <summary>
    ''' IdSabad is a Long, so only a number is put into the SQL text. The trace reads the sabad name
    ''' from DGV's current row before the caller's RefreshBank runs, so it still names the deleted
    ''' group.
    ''' </summary>
    Private Function DeleteSabad(ByVal IdSabad As Long) As Boolean
        Dim tran As CommittableTransaction = New CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Command As New SqlCommand("delete  from Define_SabadRCity  where IdSabad=" & IdSabad, ConectionBank)
                Command.ExecuteNonQuery()
            End Using
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "رابطه سبد و شهرستان ممنوعه", "حذف سبد", "سبد :" & DGV.Item("Cln_SabadName", DGV.CurrentRow.Index).Value, "")
            Return True
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "DeleteSabad")
            RefreshBank()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Draws a header label at a fixed y of 6 and a 1-based row number 40 pixels from the right
    ''' edge of the grid. For example, row index 0 shows "1" at the top of its own row bounds. DGV2,
    ''' DGV3 and DGV4 repeat the same drawing.
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, _
                                  6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV.DefaultCellStyle.Font, b, _
    e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV2.DefaultCellStyle.Font, b, DGV2.Size.Width - 40, 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV2.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Uses e.RowIndex instead of CurrentRow, because CurrentRow has not yet moved to the new row
    ''' when RowEnter fires. If the load fails, DGV2 is left empty.
    ''' </summary>
    Private Sub DGV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.RowEnter
        Try
            DGV2.DataSource = Nothing
            Fill_KDgv(DGV.Item("Cln_IdSabad", e.RowIndex).Value)
        Catch ex As Exception
            DGV2.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shared shortcut map. Escape closes the form, F2 adds, F3 edits, F4 deletes the sabad group,
    ''' F6 deletes a city and F5 refreshes. F1 does nothing. Each button shortcut first checks that
    ''' the button is enabled. The handlers are called with Nothing arguments because they do not
    ''' read them.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnAdd.Enabled Then BtnAdd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            If Btnedit.Enabled Then Btnedit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            If BtndelSabad.Enabled Then BtndelSabad_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If BtnDelCity.Enabled Then BtnDelCity_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub

    ''' <summary>
    ''' The grids, the form and the entry text boxes all route to GetKey, so the shortcuts work
    ''' wherever focus is.
    ''' </summary>
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    Private Sub FrmDefineSabadRCity_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub

    Private Sub DGV2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Closing the form closes the shared connection if a step left it open.
    ''' </summary>
    Private Sub FrmDefineSabadRCity_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
    End Sub


#End Region

#Region "Tab Page 2"
    ''' <summary>
    ''' EditState is False when adding and True when editing. IdSabad is one id or a comma-separated
    ''' list of ids, kept in step with txtSabadName. IdV is the chosen visitor id.
    ''' </summary>
    Dim EditState As Boolean
    Dim IdSabad As String = ""
    Dim IdU As String = ""
    Dim IdV As String = ""
    ''' <summary>
    ''' Starts an add with every pending value cleared, so nothing from an earlier selection carries
    ''' into the new link.
    ''' </summary>
    Private Sub BtnAddVS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddVS.Click
        EnableButtons(True)
        EditState = False
        TxtVisitorName.Text = ""
        txtSabadName.Text = ""
        IdSabad = ""
        IdU = ""
        IdV = ""
        TxtVisitorName.Focus()
    End Sub
    ''' <summary>
    ''' Does nothing unless DGV3 has rows. The current DGV4 row is copied into the fields, so
    ''' IdSabad holds a single id during an edit.
    ''' </summary>
    Private Sub BtnEditVS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditVS.Click
        If DGV3.RowCount < 1 Then Exit Sub
        getCurrentRowData()
        EnableButtons(True)
        EditState = True
        TxtVisitorName.Focus()
        TxtVisitorName.Select()
    End Sub

    ''' <summary>
    ''' Copies the names and ids of DGV4's current row into the entry fields. This also runs on
    ''' every DGV4 selection change, so in browse mode IdSabad and IdV follow the selected link, and
    ''' BtndelSabad2 depends on that. Errors, such as having no current row, leave the previous
    ''' values.
    ''' </summary>
    Private Sub getCurrentRowData()
        Try
            If DGV4.RowCount > 0 Then
                txtSabadName.Text = DGV4.Item("Cln_NameSabad", DGV4.CurrentRow.Index).Value
                TxtVisitorName.Text = DGV4.Item("Cln_NameVisitor", DGV4.CurrentRow.Index).Value
                IdSabad = DGV4.Item("Cln_IdSabad4", DGV4.CurrentRow.Index).Value
                IdV = DGV4.Item("Cln_IdVisitor", DGV4.CurrentRow.Index).Value
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGV4_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV4.SelectionChanged
        getCurrentRowData()
    End Sub

    ''' <summary>
    ''' Needs a selected DGV4 row with IdSabad and IdV filled in. It deletes that row by Cln_Id4,
    ''' and the trace entry is written before the commit. Afterwards it reloads DGV3, which in turn
    ''' reloads DGV4 through the selection change.
    ''' </summary>
    Private Sub BtndelSabad2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtndelSabad2.Click
        Dim tran As CommittableTransaction = New CommittableTransaction
        Try
            If DGV4.RowCount < 1 Or IdSabad = "" Or IdV = "" Then
                MessageBox.Show("موردی برای حذف انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("آیا برای حذف سبد مطمئن هستید؟", "پرسش", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Command As New SqlCommand("delete from Define_VisitorRSabadCity where Id=@Id", ConectionBank)
                Command.Parameters.Add("@Id", SqlDbType.BigInt).Value = DGV4.Item("Cln_Id4", DGV4.CurrentRow.Index).Value
                Command.CommandTimeout = 0
                Command.ExecuteNonQuery()
                Application.DoEvents()
            End Using
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "تعریف رابطه ویزیتور و سبد ممنوعه", "حذف", "حذف رابطه ویزیتور و سبد ممنوعه : ویزیتور " & IdV & " و سبد " & txtSabadName.Text, "")
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Fill_DGV3()
            txtSabadName.Text = ""
            TxtVisitorName.Text = ""
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message, "FrmDefineSabadRCity", "BtndelSabad2_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Leaves entry mode, discards the pending ids and reloads the visitor list. The DGV3 selection
    ''' change then reloads DGV4.
    ''' </summary>
    Private Sub btnCancelVS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelVS.Click
        EnableButtons(False)
        txtSabadName.Text = ""
        TxtVisitorName.Text = ""
        IdSabad = ""
        IdU = ""
        IdV = ""
        BtnAddVS.Focus()
        Fill_DGV3()
    End Sub

    ''' <summary>
    ''' Removes all links of the selected visitor at once. The list is reloaded afterwards, whether
    ''' or not DeleteVisitor succeeded.
    ''' </summary>
    Private Sub BtnDelVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelVisitor.Click
        Try
            If DGV3.RowCount <= 0 Then
                MessageBox.Show("ویزیتوری برای حذف وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            Dim dialogresult As String = MessageBox.Show("ايا مي خواهيد ویزیتوری جاري حذف شود؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialogresult = Windows.Forms.DialogResult.Yes Then
                DeleteVisitor(DGV3.Item("Cln_IdVisitor3", DGV3.CurrentRow.Index).Value)
                Fill_DGV3()
            End If
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmDefineSabadRCity", "BtnDelVisitor_Click")
            Fill_DGV3()
        End Try
    End Sub

    ''' <summary>
    ''' The trace after the commit reads the name from DGV3's current row, which is still the
    ''' deleted visitor because the caller reloads DGV3 only after this returns.
    ''' </summary>
    Private Function DeleteVisitor(ByVal IdVisitor As Long) As Boolean
        Dim tran As CommittableTransaction = New CommittableTransaction
        Try
            Dim NameVisitor As String = DGV3.Item("Cln_NamVisitor1", DGV3.CurrentRow.Index).Value
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Command As New SqlCommand("DELETE FROM Define_VisitorRSabadCity WHERE IdVisitor=@IdVisitor", ConectionBank)
                Command.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = IdVisitor
                Command.ExecuteNonQuery()
            End Using
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "رابطه ویزیتور و سبد ممنوعه", "حذف ویزیتور", "ویزیتور :" & DGV3.Item("Cln_NamVisitor1", DGV3.CurrentRow.Index).Value, "")
            Return True
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            GetError(ex.Message, "FrmDefineSabadRCity", "DeleteVisitor")
            Fill_DGV3()
            Return False
        End Try
    End Function

    Private Sub DGV3_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV3.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV3.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV3.DefaultCellStyle.Font, b, DGV3.Size.Width - 40, _
                                  6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV3.DefaultCellStyle.Font, b, _
    e.RowBounds.Location.X + DGV3.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    Private Sub DGV4_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV4.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV4.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV4.DefaultCellStyle.Font, b, DGV4.Size.Width - 40, _
                                  6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, DGV4.DefaultCellStyle.Font, b, _
    e.RowBounds.Location.X + DGV4.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
    End Sub

    ''' <summary>
    ''' Returns True when saving IdSabad for visitor IdV would duplicate a link. In add mode any
    ''' existing pair is a conflict. In edit mode a match is allowed only if its Id is the row being
    ''' edited. For example, editing row 17 without changing the pair gives a count of 1, the TOP 1
    ''' query returns 17 and the result is False. On any error it logs and returns False.
    ''' </summary>
    Private Function CheckInRel(ByVal IdSabad As String) As Boolean
        Try
            Dim CountRec As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            Using Command As New SqlCommand("SELECT COUNT(Id) FROM Define_VisitorRSabadCity WHERE IdlinkSabad = @IdSabad and IdVisitor=@IdVisitor", ConectionBank)
                ' The string ids are converted when the command runs. A value that is not a
                ' number, such as an empty IdV, throws there and ends in the catch.
                Command.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                Command.Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                Command.CommandTimeout = 0
                CountRec = Command.ExecuteScalar
                Application.DoEvents()
            End Using
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If CountRec > 0 And Not EditState Then
                Return True
            ElseIf CountRec > 0 And EditState Then
                If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
                Using Command As New SqlCommand("SELECT top 1 Id FROM Define_VisitorRSabadCity WHERE IdlinkSabad = @IdSabad and IdVisitor=@IdVisitor", ConectionBank)
                    Command.Parameters.Add("@IdSabad", SqlDbType.BigInt).Value = IdSabad
                    Command.Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                    Command.CommandTimeout = 0
                    CountRec = Command.ExecuteScalar
                    Application.DoEvents()
                End Using
                If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
                ' CountRec now holds the matching row's Id, not a count, and is compared with the
                ' id of DGV4's current row.
                If CountRec = DGV4.Item("Cln_Id4", DGV4.CurrentRow.Index).Value Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            GetError(ex.Message, "FrmDefineSabadRCity", "CheckInRel")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Both boxes must contain text. IdSabad and txtSabadName are split on commas in parallel, so
    ''' index i pairs an id with its name. For example, "4,9" with "A,B" checks 4 (A) and then 9
    ''' (B). The first conflict stops everything before any write. Otherwise each id is saved
    ''' separately, and one failure is reported while the loop goes on.
    ''' </summary>
    Private Sub btnSaveVS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveVS.Click
        Try
            If txtSabadName.Text.Trim = "" Or TxtVisitorName.Text.Trim = "" Then
                MessageBox.Show("لطفا ویزیتور یا سبد مورد نظر  را انتخاب کنید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim IdSabads() As String = IdSabad.Split(",")
            Dim NameSabad() As String = txtSabadName.Text.Split(",")
            For i As Integer = 0 To IdSabads.Count - 1
                If CheckInRel(IdSabads(i)) Then
                    MessageBox.Show("سبد " & NameSabad(i) & " قبلا برای ویزیتور انتخاب شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
            If EditState Then
                For i As Integer = 0 To IdSabads.Count - 1
                    If Not EditSabad(IdSabads(i)) Then MessageBox.Show("عملیات در حین ویرایش ارتباط ویزیتور با مشکل " & NameSabad(i) & " مواجه شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Next
            Else
                For i As Integer = 0 To IdSabads.Count - 1
                    If Not saveSabad(IdSabads(i)) Then MessageBox.Show("عملیات در حین ثبت ارتباط ویزیتور با سبد " & NameSabad(i) & " با مشکل مواجه شد", "کاربر گرامی", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Next
            End If
            ' The form returns to browse mode and reloads whatever was saved.
            EnableButtons(False)
            txtSabadName.Text = ""
            TxtVisitorName.Text = ""
            Fill_DGV3()
            DGV.Focus()
        Catch ex As Exception
            GetError(ex.Message, "FrmDefineSabadRCity", "btnSaveVS_Click")
        End Try
    End Sub

    Private Function saveSabad(ByVal IdSabad As Integer) As Boolean
        Dim tran As CommittableTransaction = New CommittableTransaction
        Try
            Dim IdSave As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Command As New SqlCommand("INSERT INTO Define_VisitorRSabadCity ([IdVisitor],[IdlinkSabad]) VALUES (@IdVisitor,@IdlinkSabad);select @@IDENTITY", ConectionBank)
                Command.Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                Command.Parameters.Add("@IdlinkSabad", SqlDbType.BigInt).Value = IdSabad
                Command.CommandTimeout = 0
                IdSave = Command.ExecuteScalar
                Application.DoEvents()
            End Using
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "تعریف رابطه ویزیتور و سبد ممنوعه", "ثبت", "ثبت رابطه ویزیتور و سبد ممنوعه : ویزیتور " & IdV & " و سبد " & IdSabad & " " & txtSabadName.Text, "")
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            If IdSave > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message, "FrmDefineSabadRCity", "saveSabad")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites both columns of the row currently selected in DGV4, which stays fixed because
    ''' EnableButtons disabled the grid. An UPDATE returns no scalar, so success means only that no
    ''' exception occurred before the commit.
    ''' </summary>
    Private Function EditSabad(ByVal IdSabad As Integer) As Boolean
        Dim tran As CommittableTransaction = New CommittableTransaction
        Try
            Dim IdSave As Long = 0
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(tran)
            Using Command As New SqlCommand("UPDATE Define_VisitorRSabadCity SET IdlinkSabad=@IdlinkSabad, IdVisitor=@IdVisitor WHERE Id=@Id", ConectionBank)
                Command.Parameters.Add("@IdlinkSabad", SqlDbType.BigInt).Value = IdSabad
                Command.Parameters.Add("@IdVisitor", SqlDbType.BigInt).Value = IdV
                Command.Parameters.Add("@Id", SqlDbType.BigInt).Value = DGV4.Item("Cln_Id4", DGV4.CurrentRow.Index).Value
                Command.CommandTimeout = 0
                IdSave = Command.ExecuteScalar
                Application.DoEvents()
            End Using
            TraceUser(Id_User, PublicFunction.GetDate(0), Date.Now.ToLongTimeString, "ویزیتورو سبد ممنوعه", "ویرایش", "ویرایش سبد کالا ممنوعه :" & IdSabad & " " & txtSabadName.Text, "")
            tran.Commit()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            tran.Rollback()
            tran.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message, "FrmDefineSabadRCity", "EditSabad")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Enter moves focus on to Save. GetKey still runs, so Escape and the function keys work from
    ''' this box too.
    ''' </summary>
    Private Sub txtSabadName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSabadName.KeyDown
        If e.KeyCode = Keys.Enter Then
            BtnSaveVS.Focus()
        End If
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Any typed character except Enter, Backspace or Escape opens the Sabad_List picker, with its
    ''' search seeded by the current text plus that character. When a visitor name is present, the
    ''' picker is limited to IdSabad values found in Define_SabadRCity. Multi-select is shown only
    ''' when adding.
    ''' </summary>
    Private Sub txtSabadName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSabadName.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Escape) Then
                Exit Sub
            End If
            Using Sabad_List = New Sabad_List
                If Not String.IsNullOrEmpty(TxtVisitorName.Text.Trim) Then Sabad_List.Condition = " and IdSabad in (select IdSabad from Define_SabadRCity)"
                If Not EditState Then
                    Sabad_List.ChkAll.Visible = True
                    Sabad_List.DGV.Columns("Cln_Select").Visible = True
                Else
                    Sabad_List.ChkAll.Visible = False
                    Sabad_List.DGV.Columns("Cln_Select").Visible = False
                End If

                Sabad_List.TxtSearch.Text = If(txtSabadName.Text = "", e.KeyChar, txtSabadName.Text & e.KeyChar)
                Sabad_List.ShowDialog()
                ' Handled = True keeps the typed character out of the box, whose text then comes
                ' only from the picker's result.
                e.Handled = True
                ' The box and IdSabad are cleared before the result is read. If nothing is chosen,
                ' both stay empty, and the save handler then refuses to save.
                txtSabadName.Text = ""
                IdSabad = ""
                If Not EditState Then
                    For Each item In AllSelectKala
                        ' Builds comma lists with a leading comma and strips it afterwards. For
                        ' example, items A (4) and B (9) give ",A,B" and ",4,9", then "A,B" and
                        ' "4,9".
                        txtSabadName.Text += "," & item.Namekala
                        IdSabad += "," & item.IdKala
                    Next
                    If Not String.IsNullOrEmpty(txtSabadName.Text) Then
                        txtSabadName.Text = txtSabadName.Text.Remove(0, 1)
                        IdSabad = IdSabad.Remove(0, 1)
                        txtSabadName.Select(txtSabadName.Text.Length + 1, 0)
                    End If
                Else
                    ' In edit mode the picker returns a single choice through Tmp_Namkala and
                    ' IdKala. An empty Tmp_Namkala means nothing was chosen.
                    If Tmp_Namkala <> "" Then
                        txtSabadName.Text = Tmp_Namkala
                        IdSabad = IdKala
                        txtSabadName.Select(txtSabadName.Text.Length + 1, 0)
                    End If
                End If
            End Using

        Catch ex As Exception
            GetError(ex.Message, "FrmDefineSabadRCity", "txtSabadName_KeyPress")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Same picker pattern for the visitor. AppVisitor passes an extra condition fragment to
    ''' Visitor_List. Unlike the sabad box, the text and IdV keep their earlier values when nothing
    ''' is chosen.
    ''' </summary>
    Private Sub TxtVisitorName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtVisitorName.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Escape) Then
                Exit Sub
            End If
            Using Visitor_List = New Visitor_List
                Visitor_List.AppVisitor = " Or (activ=1 and DefaultVisitor is not null)"
                Visitor_List.TxtSearch.Text = If(TxtVisitorName.Text = "", e.KeyChar, TxtVisitorName.Text & e.KeyChar)
                Visitor_List.ShowDialog()
                e.Handled = True
                If Tmp_Namkala <> "" Then
                    TxtVisitorName.Text = Tmp_Namkala
                    IdV = IdKala
                    TxtVisitorName.Select(TxtVisitorName.Text.Length + 1, 0)
                End If
            End Using
        Catch ex As Exception
            GetError(ex.Message, "FrmSabadRVisitor", "TxtVisitorName_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus from the visitor box to the sabad box, so the keyboard path runs visitor,
    ''' then sabad, then Save.
    ''' </summary>
    Private Sub TxtVisitorName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtVisitorName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSabadName.Focus()
        End If
        GetKey(e)
    End Sub


End Class
