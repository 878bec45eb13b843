' Edits one visitor's relation in three grids and saves it to SQL Server through the shared
' ConectionBank. DGV1 holds item groups with two target values. DGV2 holds Frosh and Darsad rows,
' each linked to a DGV1 row by that row's index in Cln_Row. DGV3 holds Darsad rows that belong to
' the visitor as a whole. When EDIT is nonzero, Load fills all three grids from ListKala_G,
' ListDarsad_G and ListOrderDarsad_G; picker dialogs return their choice through shared values
' read right after ShowDialog. BtnSave validates every grid and then SaveList or EditList writes
' everything inside one transaction.
Imports System.Data.SqlClient

''' <summary>
''' Each grid keeps its new row at the bottom, so loops run to RowCount - 2 to skip it. Code that
''' appends rows first turns AllowUserToAddRows off, so RowCount - 1 is the row just added, and
''' turns it back on afterwards.
''' </summary>
Public Class RelationVisitorFrosh_Two
    ''' <summary>
    ''' Cln_HightMon value that F7 copies from the current DGV1 row and F8 writes back. F8 does
    ''' nothing in DGV1 while this value or HighKala is still empty.
    ''' </summary>
    Dim HighMon As String = ""
    ''' <summary>
    ''' Cln_HightKala value that F7 copies together with HighMon.
    ''' </summary>
    Dim HighKala As String = ""
    ''' <summary>
    ''' Zero opens the form for a new relation. Any other value is the visitor id whose stored rows
    ''' Load reads, that AreYouEdit leaves out of its duplicate check, and whose rows EditList
    ''' deletes and rewrites. BtnSave compares it with Nothing, which for a Long is zero.
    ''' </summary>
    Public EDIT As Long
    ''' <summary>
    ''' Clipboard for F7/F8: the DGV2 rows copied from one DGV1 row. It is empty until the first
    ''' F7, which rebuilds it from zero length, and F8 appends every entry to the current DGV1 row.
    ''' </summary>
    Public AllGroup() As ListGroup = {}
    ''' <summary>
    ''' One copied DGV2 row: Group from Cln_Group, IdGroup from Cln_IdGroup, Frosh from Cln_Ta and
    ''' Darsad from Cln_Darsad. Cln_Row is not kept, because F8 links the copies to whichever DGV1
    ''' row is current when it is pressed.
    ''' </summary>
    Structure ListGroup
        Dim Group As String
        Dim IdGroup As Long
        Dim Frosh As String
        Dim Darsad As String
    End Structure
    ''' <summary>
    ''' Editing controls of DGV1, DGV2 and DGV3. Each EditingControlShowing handler replaces its
    ''' field with the editor that has just opened, so the WithEvents KeyDown, KeyPress and
    ''' TextChanged handlers below act on the cell being edited.
    ''' </summary>
    Friend WithEvents txt_dgv As DataGridViewTextBoxEditingControl = New DataGridViewTextBoxEditingControl
    Friend WithEvents txt_dgv2 As DataGridViewTextBoxEditingControl = New DataGridViewTextBoxEditingControl
    Friend WithEvents txt_dgv3 As DataGridViewTextBoxEditingControl = New DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Delete is swallowed, so the visitor text can only change through the Visitor_List dialog.
    ''' Enter moves on to DGV1.
    ''' </summary>
    Private Sub TxtVisitor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtVisitor.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.Enter Then
            Me.DGV1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Any key except Enter opens Visitor_List with that key as its starting search text, and
    ''' Handled keeps the key out of this box. After the dialog, the shared Tmp_Namkala and IdKala
    ''' fill the name and id boxes. An empty Tmp_Namkala clears both boxes, so BtnSave's check on
    ''' either one catches a cancelled pick.
    ''' </summary>
    Private Sub TxtVisitor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtVisitor.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            Exit Sub
        End If
        Dim WorkForm As New Visitor_List
        WorkForm.TxtSearch.Text = e.KeyChar
        WorkForm.BtnNewP.Enabled = True
        WorkForm.ShowDialog()
        e.Handled = True
        Me.TxtVisitor.Focus()
        If Tmp_Namkala <> "" Then
            Me.TxtVisitor.Text = Tmp_Namkala
            Me.TxtIdVisitor.Text = IdKala
        Else
            Me.TxtVisitor.Text = ""
            Me.TxtIdVisitor.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Sets focus each time the form is activated: the visitor box for a new relation, DGV1 when
    ''' editing.
    ''' </summary>
    Private Sub RelationVisitorFrosh_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If EDIT = 0 Then
            Me.TxtVisitor.Focus()
        Else
            Me.DGV1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After column 2 of DGV1 is edited, SendKeys moves the caret: two Shift+Tabs back on a stored
    ''' row, or one Tab on the new bottom row. Errors are swallowed by the empty Catch, leaving the
    ''' caret where it is.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        Try
            If e.ColumnIndex = 2 Then
                If Not Me.DGV1.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or Me.DGV1.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                    If Not e.RowIndex = Me.DGV1.RowCount - 1 Then
                        For t As Integer = 1 To 2
                            SendKeys.Send("+{TAB}")
                        Next
                    Else
                        SendKeys.Send("{TAB}")
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGV1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab. Delete on a stored row removes the DGV2 rows linked to it,
    ''' renumbers the remaining links and then removes the row. On the new row, Delete only blanks
    ''' the cells and drops any links that point at its index.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    SendKeys.Send("{Tab}")
                Case Keys.Delete
                    e.Handled = True
                    If DGV1.CurrentRow.Index <> Me.DGV1.RowCount - 1 Then
                        ' Walks backwards so that RemoveAt does not shift rows that are not yet
                        ' visited. RowCount - 2 skips DGV2's new row.
                        For t As Integer = DGV2.RowCount - 2 To 0 Step -1
                            If Me.DGV2.Item("Cln_Row", t).Value = Me.DGV1.CurrentRow.Index Then
                                Me.DGV2.Rows.RemoveAt(t)
                            End If
                        Next
                        ' Closes the gap left by the removed row. Example: links 0, 1, 1, 2 with
                        ' row 1 deleted. The two rows linked to 1 are already gone, leaving 0, 2,
                        ' and this loop turns the 2 into 1 so it still points at the row that
                        ' moves up.
                        For t As Integer = 0 To DGV2.RowCount - 2
                            If Me.DGV2.Item("Cln_Row", t).Value > Me.DGV1.CurrentRow.Index Then
                                Me.DGV2.Item("Cln_Row", t).Value = CLng(Me.DGV2.Item("Cln_Row", t).Value) - 1
                            End If
                        Next
                        ' Removed last, because both loops above read CurrentRow.Index, which must
                        ' still be the index of the row being deleted.
                        Me.DGV1.Rows.RemoveAt(Me.DGV1.CurrentRow.Index)
                    Else
                        ' The new row has nothing stored to remove, so only its cells are blanked
                        ' and links to its index are dropped.
                        Me.DGV1.Item("cln_type", Me.DGV1.CurrentRow.Index).Value = ""
                        Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = ""
                        Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Value = ""
                        Me.DGV1.Item("Cln_HightKala", Me.DGV1.CurrentRow.Index).Value = ""
                        Me.DGV1.Item("Cln_Code", Me.DGV1.CurrentRow.Index).Value = ""
                        For t As Integer = DGV2.RowCount - 2 To 0 Step -1
                            If Me.DGV2.Item("Cln_Row", t).Value = Me.DGV1.CurrentRow.Index Then
                                Me.DGV2.Rows.RemoveAt(t)
                            End If
                        Next
                        For t As Integer = 0 To DGV2.RowCount - 2
                            If Me.DGV2.Item("Cln_Row", t).Value > Me.DGV1.CurrentRow.Index Then
                                Me.DGV2.Item("Cln_Row", t).Value = CLng(Me.DGV2.Item("Cln_Row", t).Value) - 1
                            End If
                        Next
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows only the DGV2 rows whose Cln_Row equals the DGV1 row just entered, so DGV2 lists the
    ''' links of one DGV1 row at a time. DGV2's new row is outside the loop and stays visible.
    ''' </summary>
    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        For t As Integer = 0 To DGV2.RowCount - 2
            If Me.DGV2.Item("Cln_Row", t).Value <> e.RowIndex Then
                DGV2.Rows(t).Visible = False
            Else
                DGV2.Rows(t).Visible = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' When the caret leaves a row from any column past the first, selects the cln_name cell of the
    ''' current row.
    ''' </summary>
    Private Sub DGV1_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowLeave
        If Me.DGV1.CurrentCell.ColumnIndex > 0 Then
            Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Paints a fixed label near the top and each row's number, both 40 pixels in from the grid's
    ''' right edge. The number is the index plus one, so row index 0 is drawn as 1.
    ''' </summary>
    Private Sub DGV1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using RowBrush As New SolidBrush(Me.DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(("رديف"), Me.DGV1.DefaultCellStyle.Font, RowBrush, (Me.DGV1.Size.Width - 40), 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, Me.DGV1.DefaultCellStyle.Font, RowBrush, (e.RowBounds.Location.X + DGV1.Size.Width - 40), e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Every form-level shortcut is handled in GetKey.
    ''' </summary>
    Private Sub RelationVisitorFrosh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Sets the fill columns. When editing, Load then reads three result sets in order: the
    ''' visitor's ListKala_G rows into DGV1, each of those rows' ListDarsad_G rows into DGV2, and
    ''' the visitor's ListOrderDarsad_G rows into DGV3. DGV2 has to be filled after DGV1, because
    ''' its query uses the Cln_Id read into DGV1 and links each row by that DGV1 row's index. Any
    ''' exception is reported through GetError and closes the form.
    ''' </summary>
    Private Sub RelationVisitorFrosh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DGV1.Columns("cln_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DGV2.Columns("Cln_Group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DGV3.Columns("Cln_Group2").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        If EDIT <> 0 Then
            Try
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                Dim scmRetrieve As SqlDataReader = Nothing
                ' REPLACE turns the stored decimal point of Kala into the slash that the grid
                ' editors use, which matches the '.' to '/' key mapping in the KeyPress handlers.
                Using scm As New SqlCommand("SELECT REPLACE(Listkala_G.Kala,'.','/') As Kala ,Idkala,Listkala_G.Id, Listkala_G.Mon, Define_OneGroup.NamOne AS GroupKala ,Define_TwoGroup.NamTwo As Nam FROM Listkala_G  INNER JOIN Define_TwoGroup ON Listkala_G.Idkala  = Define_TwoGroup.Id INNER JOIN Define_OneGroup ON Define_TwoGroup .IdOne = Define_OneGroup.Id WHERE IdLinkVisitor =@IdLinkVisitor", ConectionBank)
                    scm.Parameters.AddWithValue("@IdLinkVisitor", EDIT)
                    scmRetrieve = scm.ExecuteReader()
                End Using
                ' A visitor with no ListKala_G rows has nothing to edit, so the form closes.
                If scmRetrieve.HasRows Then
                    Me.DGV1.AllowUserToAddRows = False
                    Do While scmRetrieve.Read()
                        DGV1.Rows.Add()
                        Me.DGV1.Item("cln_type", Me.DGV1.RowCount - 1).Value = scmRetrieve.Item("GroupKala")
                        Me.DGV1.Item("cln_name", Me.DGV1.RowCount - 1).Value = scmRetrieve.Item("Nam")
                        ' Format with ###,### prints nothing for zero, so zero is written as a
                        ' plain 0 instead. Example: 1234567 is shown as 1,234,567.
                        DGV1.Item("Cln_HightMon", Me.DGV1.RowCount - 1).Value = IIf(scmRetrieve.Item("Mon") > 0, Format(scmRetrieve.Item("Mon"), "###,###"), 0)
                        DGV1.Item("Cln_HightKala", Me.DGV1.RowCount - 1).Value = scmRetrieve.Item("Kala")
                        DGV1.Item("Cln_Code", Me.DGV1.RowCount - 1).Value = scmRetrieve.Item("Idkala")
                        ' Cln_Id keeps the ListKala_G row id. Load uses it below to fetch that
                        ' row's ListDarsad_G rows.
                        DGV1.Item("Cln_Id", Me.DGV1.RowCount - 1).Value = scmRetrieve.Item("Id")
                    Loop
                    Me.DGV1.AllowUserToAddRows = True
                    If ConectionBank.State <> ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                Else
                    If ConectionBank.State <> ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                    Me.Close()
                End If
                ' One DataTable is cleared and refilled for each DGV1 row.
                Dim dt As New DataTable
                Me.DGV2.AllowUserToAddRows = False
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                ' RowCount - 2 stops before the new row, which was switched back on above.
                For ThisRow As Integer = 0 To Me.DGV1.RowCount - 2
                    dt.Clear()
                    Using scm As New SqlCommand("SELECT REPLACE(ListDarsad_G.Frosh,'.','/') As Frosh, REPLACE(ListDarsad_G.Darsad,'.','/') AS Darsad, Define_Group_P.nam,ListDarsad_G.IdGroup ,CashState FROM ListDarsad_G INNER JOIN Define_Group_P ON ListDarsad_G.IdGroup = Define_Group_P.Id WHERE IdlinkKala =@IdlinkKala", ConectionBank)
                        scm.Parameters.AddWithValue("@IdlinkKala", Me.DGV1.Item("Cln_Id", ThisRow).Value)
                        dt.Load(scm.ExecuteReader())
                    End Using
                    For thisRow2 As Integer = 0 To dt.Rows.Count - 1
                        DGV2.Rows.Add()
                        DGV2.Item("Cln_Ta", DGV2.RowCount - 1).Value = dt.Rows(thisRow2).Item("Frosh")
                        DGV2.Item("Cln_Darsad", DGV2.RowCount - 1).Value = dt.Rows(thisRow2).Item("Darsad")
                        DGV2.Item("Cln_Group", DGV2.RowCount - 1).Value = dt.Rows(thisRow2).Item("nam")
                        DGV2.Item("Cln_IdGroup", DGV2.RowCount - 1).Value = dt.Rows(thisRow2).Item("IdGroup")
                        ' Links the row to its DGV1 row by index. Example: the ListDarsad_G rows
                        ' of the third DGV1 row get Cln_Row 2, and DGV1_RowEnter shows them when
                        ' that row is entered.
                        DGV2.Item("Cln_Row", DGV2.RowCount - 1).Value = ThisRow
                        ' One check box holds CashState for the whole form, so after the loops it
                        ' shows the value of the last row read.
                        ChkCashState.Checked = CBool(dt.Rows(thisRow2).Item("CashState"))
                    Next
                Next
                DGV2.AllowUserToAddRows = True
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
                If ConectionBank.State <> ConnectionState.Open Then
                    ConectionBank.Open()
                End If
                scmRetrieve = Nothing
                ' ListOrderDarsad_G rows belong to the visitor rather than to a DGV1 row, so DGV3
                ' has no link column.
                Using scm As New SqlCommand("SELECT  REPLACE(ListOrderDarsad_G.Darsad,'.','/') As Darsad, Define_Group_P.nam,IdGroup ,CashState FROM ListOrderDarsad_G INNER JOIN Define_Group_P ON ListOrderDarsad_G.IdGroup = Define_Group_P.Id WHERE IdLinkVisitor =@IdLinkVisitor", ConectionBank)
                    scm.Parameters.AddWithValue("@IdLinkVisitor", EDIT)
                    scmRetrieve = scm.ExecuteReader()
                End Using
                If scmRetrieve.HasRows Then
                    Me.DGV3.AllowUserToAddRows = False
                    Do While scmRetrieve.Read()
                        DGV3.Rows.Add()
                        DGV3.Item("Cln_Darsad2", Me.DGV3.RowCount - 1).Value = scmRetrieve.Item("Darsad")
                        DGV3.Item("Cln_Group2", Me.DGV3.RowCount - 1).Value = scmRetrieve.Item("nam")
                        DGV3.Item("Cln_IdGroup2", Me.DGV3.RowCount - 1).Value = scmRetrieve.Item("IdGroup")
                        ChkCashState.Checked = CBool(scmRetrieve.Item("CashState"))
                    Loop
                    Me.DGV3.AllowUserToAddRows = True
                    If ConectionBank.State <> ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                Else
                    If ConectionBank.State <> ConnectionState.Closed Then
                        ConectionBank.Close()
                    End If
                End If

                Me.DGV1.Item("cln_name", 0).Selected = True
                Me.DGV1.Focus()
            Catch ex As Exception
                If ConectionBank.State <> ConnectionState.Closed Then
                    ConectionBank.Close()
                End If
                GetError((ex.Message) & vbNewLine & vbNewLine & (ex.StackTrace), "RelationVisitorFrosh_Two", "RelationVisitorFrosh_Load")
                Me.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Delete in column 1 is blocked. Any other key on a row whose cln_name is blank clears that
    ''' row's cells. It also removes the DGV2 rows linked to the row and renumbers later links, as
    ''' DGV1_KeyDown does, but keeps the DGV1 row itself.
    ''' </summary>
    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If Me.DGV1.CurrentCell.ColumnIndex = 1 Then
                    e.Handled = True
                    Exit Sub
                End If
            End If
            If Trim(Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value) = "" Then
                e.Handled = True
                For t As Integer = Me.DGV2.RowCount - 2 To 0 Step -1
                    If Me.DGV2.Item("Cln_Row", t).Value = Me.DGV1.CurrentRow.Index Then
                        Me.DGV2.Rows.RemoveAt(t)
                    End If
                Next
                For t As Integer = 0 To Me.DGV2.RowCount - 2
                    If Me.DGV2.Item("Cln_Row", t).Value > Me.DGV1.CurrentRow.Index Then
                        Me.DGV2.Item("Cln_Row", t).Value = CLng(Me.DGV2.Item("Cln_Row", t).Value) - 1
                    End If
                Next
                Me.DGV1.Item("cln_type", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("Cln_HightKala", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("Cln_Code", Me.DGV1.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Column 1 is filled only through GroupTwo_List, which starts with the typed key as its search
    ''' text. A pick sets cln_type, cln_name and Cln_Code from the shared Tmp_OneGroup, Tmp_TwoGroup
    ''' and IdKala, resets both target cells to 0, and moves the selection to Cln_HightMon. Columns
    ''' 2 and 3 reject every key until the row has a name.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
        Try
            If Me.DGV1.CurrentCell.ColumnIndex = 1 Then
                Dim WorkForm As New GroupTwo_List()
                WorkForm.TxtSearch.Text = e.KeyChar
                WorkForm.ShowDialog()
                Me.DGV1.Focus()
                If Tmp_Namkala <> "" Then
                    Me.DGV1.Item("cln_type", Me.DGV1.CurrentRow.Index).Value = Tmp_OneGroup
                    Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = Tmp_TwoGroup
                    Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Value = 0
                    Me.DGV1.Item("Cln_HightKala", Me.DGV1.CurrentRow.Index).Value = 0
                    Me.DGV1.Item("Cln_Code", Me.DGV1.CurrentRow.Index).Value = IdKala
                    Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Selected = False
                    Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Selected = True
                Else
                    Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Selected = False
                    Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Selected = True
                End If
                Exit Sub
            End If
            If Me.DGV1.CurrentCell.ColumnIndex = 2 Then
                If Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
                ' Handled is first set for any non-digit and then cleared again for Backspace and
                ' Tab. The order matters: the later tests override the first one.
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
            End If
            If Me.DGV1.CurrentCell.ColumnIndex = 3 Then
                If Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                ' A typed '.' is entered as '/', and only while the text has no '/' yet, so at
                ' most one separator can be typed. Example: '12', then '.', then '5' gives '12/5';
                ' a second '.' stays rejected by the non-digit test.
                If e.KeyChar = "." Then
                    If InStr(txt_dgv.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every change in the DGV1 editor. A null or blank cln_name empties the editor, so
    ''' targets cannot be typed on an unnamed row. Column 2 is kept as a grouped whole number, and
    ''' column 3 as a non-negative number that CheckDigit accepts.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dgv.TextChanged
        Try
            If Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value Is DBNull.Value Then
                txt_dgv.Clear()
                Exit Sub
            End If
            If Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = "" Then
                txt_dgv.Clear()
                Exit Sub
            End If

            If Me.DGV1.CurrentCell.ColumnIndex = 2 Then
                ' Text that CheckDigitWithOutpoint rejects, or that is negative, is reset to 0
                ' before any further parsing.
                If CheckDigitWithOutpoint(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then
                    txt_dgv.Text = 0
                End If
                ' Example: typing 12345 gives '12345'; commas are stripped and Format makes it
                ' '12,345'. SendKeys End keeps the caret after the last digit as the text grows.
                ' The length test counts commas already inserted.
                If txt_dgv.Text.Length > 3 Then
                    Dim GG As String = ""
                    SendKeys.Send("{end}")
                    GG = Format(txt_dgv.Text.Replace(",", ""))
                    txt_dgv.Text = Format(Val(GG), "###,###,###")
                Else
                    ' Up to three characters, CDbl drops leading zeros, so '007' becomes '7'.
                    txt_dgv.Text = CDbl(txt_dgv.Text)
                End If
            ElseIf Me.DGV1.CurrentCell.ColumnIndex = 3 Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0 Then
                    txt_dgv.Text = 0
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties DGV1. With stored rows present, removes them from the last up; with only the new
    ''' row, blanks its cells.
    ''' </summary>
    Private Sub EmptyGridKala()
        Try
            If Me.DGV1.RowCount > 1 Then
                Me.DGV1.Item("cln_name", 0).Selected = True
                For t As Integer = Me.DGV1.RowCount - 2 To 0 Step -1
                    Me.DGV1.Rows.RemoveAt(t)
                Next
            Else
                Me.DGV1.Item("cln_type", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("Cln_HightKala", Me.DGV1.CurrentRow.Index).Value = ""
                Me.DGV1.Item("Cln_Code", Me.DGV1.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same for DGV2. Removing every stored row also removes every link, so no renumbering is
    ''' needed.
    ''' </summary>
    Private Sub EmptyGridKala2()
        Try
            If Me.DGV2.RowCount > 1 Then
                Me.DGV2.Item("Cln_Group", 0).Selected = True
                For t As Integer = Me.DGV2.RowCount - 2 To 0 Step -1
                    Me.DGV2.Rows.RemoveAt(t)
                Next
            Else
                Me.DGV2.Item("Cln_Ta", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_Darsad", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_IdGroup", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_Row", Me.DGV2.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same for DGV3, which has no links.
    ''' </summary>
    Private Sub EmptyGridKala3()
        Try
            If Me.DGV3.RowCount > 1 Then
                Me.DGV3.Item("Cln_Group2", 0).Selected = True
                For t As Integer = Me.DGV3.RowCount - 2 To 0 Step -1
                    Me.DGV3.Rows.RemoveAt(t)
                Next
            Else
                Me.DGV3.Item("Cln_Darsad2", Me.DGV3.CurrentRow.Index).Value = ""
                Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value = ""
                Me.DGV3.Item("Cln_IdGroup2", Me.DGV3.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Form shortcuts: F1 help, F2 save, F3 cancel, F4 both clear actions, F6 multi-pick, F7 copy,
    ''' F8 paste, F9 load a stored relation, Escape close. Buttons are invoked only while they are
    ''' enabled.
    ''' </summary>
    Private Sub GetKey(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath + "\Help.chm", HelpNavigator.Topic, "ByFariKala.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If Me.BtnSave.Enabled = True Then
                Me.BtnSave_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then
                Me.BtnCancel_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If Me.BtnDel.Enabled = True Then
                Me.BtnDel_Click(Nothing, Nothing)
            End If
            ' F4 runs both clear actions in turn, each with its own confirmation: first DGV1 and
            ' DGV2, then DGV3.
            If Me.Button1.Enabled = True Then
                Me.Button1_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            If Me.BtnAdvance.Enabled = True Then
                Me.BtnAdvance_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            ' In DGV1, F7 keeps the current row's two target values in HighMon and HighKala, but
            ' only if the row has a name.
            If Me.DGV1.RowCount > 1 And DGV1.Focused Then
                If Trim(Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value) <> "" Then
                    HighMon = Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Value
                    HighKala = Me.DGV1.Item("Cln_HightKala", Me.DGV1.CurrentRow.Index).Value
                End If
            End If
            ' F7 on DGV2 copies the visible rows that name a group, which are the ones linked to the
            ' current DGV1 row, and not the empty new row. ReDim to -1 leaves a zero-length array.
            If DGV2.RowCount > 1 And DGV2.Focused = True Then
                ReDim Preserve AllGroup(-1)
                For t As Integer = 0 To DGV2.RowCount - 1
                    ' The loop includes the new row, but its blank group keeps it out, as does the
                    ' hidden state of rows linked to other DGV1 rows.
                    If Trim(Me.DGV2.Item("Cln_Group", t).Value) <> "" And DGV2.Rows(t).Visible = True Then
                        ' Grows the array by one before each copy. Example: three visible named
                        ' rows leave AllGroup with length 3, indexes 0 to 2.
                        ReDim Preserve AllGroup(AllGroup.Length)
                        AllGroup(AllGroup.Length - 1).Group = Me.DGV2.Item("Cln_Group", t).Value
                        AllGroup(AllGroup.Length - 1).IdGroup = Me.DGV2.Item("Cln_IdGroup", t).Value
                        AllGroup(AllGroup.Length - 1).Frosh = Me.DGV2.Item("Cln_Ta", t).Value
                        AllGroup(AllGroup.Length - 1).Darsad = Me.DGV2.Item("Cln_Darsad", t).Value
                    End If
                Next
            End If
        ElseIf e.KeyCode = Keys.F8 Then
            ' F8 in DGV1 writes HighMon and HighKala into the current named row. When the bottom
            ' row has a name, Cln_HightMon is also selected and HighMon is typed into it with
            ' SendKeys.
            If HighMon <> "" And HighKala <> "" And DGV1.Focused Then
                If Trim(Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value) <> "" Then
                    DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Value = HighMon
                    DGV1.Item("Cln_HightKala", Me.DGV1.CurrentRow.Index).Value = HighKala
                    If Me.DGV1.Item("cln_name", DGV1.RowCount - 1).Value <> "" Then
                        Me.DGV1.Item("Cln_HightMon", Me.DGV1.CurrentRow.Index).Selected = True
                        SendKeys.Send(HighMon)
                    End If
                End If
            End If
            ' F8 in DGV2 appends every AllGroup entry as a new DGV2 row linked to the current DGV1
            ' row, which must have a name. An empty AllGroup adds nothing.
            If DGV2.Focused And Trim(Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value) <> "" Then
                DGV2.AllowUserToAddRows = False
                For t As Integer = 0 To AllGroup.Length - 1
                    DGV2.Rows.Add()
                    DGV2.Item("Cln_Group", Me.DGV2.RowCount - 1).Value = AllGroup(t).Group
                    DGV2.Item("Cln_IdGroup", Me.DGV2.RowCount - 1).Value = AllGroup(t).IdGroup
                    DGV2.Item("Cln_Ta", Me.DGV2.RowCount - 1).Value = AllGroup(t).Frosh
                    DGV2.Item("Cln_Darsad", Me.DGV2.RowCount - 1).Value = AllGroup(t).Darsad
                    DGV2.Item("Cln_Row", Me.DGV2.RowCount - 1).Value = DGV1.CurrentRow.Index
                Next
                DGV2.AllowUserToAddRows = True
            End If
        ElseIf e.KeyCode = Keys.F9 Then
            If Me.BtnSelect.Enabled = True Then
                Me.BtnSelect_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' After a Yes, empties DGV1 and DGV2 together, so no DGV2 link is left pointing at a removed
    ''' DGV1 row. DGV3 is cleared separately by Button1.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MessageBox.Show("آيا براي حذف همه گروه کالاهای موجود مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        EmptyGridKala()
        EmptyGridKala2()
    End Sub
    ''' <summary>
    ''' Opens GroupTwo_List in its multi-select mode, with ChkAll and Cln_Select shown. The chosen
    ''' entries arrive in the shared AllSelectKala, and each becomes a new DGV1 row with both
    ''' targets at 0. On an exception, all DGV1 rows are cleared and the array is reset.
    ''' </summary>
    Private Sub BtnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvance.Click
        Using FrmGroupTwo As New GroupTwo_List
            FrmGroupTwo.ChkAll.Visible = True
            FrmGroupTwo.DGV.Columns("Cln_Select").Visible = True
            FrmGroupTwo.ShowDialog()
            Try
                If AllSelectKala.Length > 0 Then
                    Me.DGV1.AllowUserToAddRows = False
                    For t As Integer = 0 To AllSelectKala.Length - 1
                        Me.DGV1.Rows.Add()
                        Me.DGV1.Item("cln_type", Me.DGV1.RowCount - 1).Value = AllSelectKala(t).OneGroup
                        Me.DGV1.Item("Cln_Code", Me.DGV1.RowCount - 1).Value = AllSelectKala(t).IdKala
                        Me.DGV1.Item("cln_name", Me.DGV1.RowCount - 1).Value = AllSelectKala(t).TwoGroup
                        DGV1.Item("Cln_HightMon", Me.DGV1.RowCount - 1).Value = 0
                        DGV1.Item("Cln_HightKala", Me.DGV1.RowCount - 1).Value = 0
                    Next
                    Me.DGV1.AllowUserToAddRows = True
                    ' ReDim Preserve to -1 leaves a zero-length array, which the Length > 0 test
                    ' above reads as no selection the next time.
                    ReDim Preserve AllSelectKala(-1)
                End If
                DGV1.Focus()
            Catch ex As Exception
                Me.DGV1.Rows.Clear()
                Me.DGV1.AllowUserToAddRows = True
                ReDim Preserve AllSelectKala(-1)
            End Try

        End Using
    End Sub
 
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validates in a fixed order and stops at the first failure, showing a warning and selecting
    ''' the offending cell. It checks for a chosen visitor, at least one DGV1 and one DGV2 row, a
    ''' link for every DGV1 row, empty new rows, and complete, non-duplicate rows in each grid. The
    ''' form is then disabled while the add or edit path checks the visitor and writes; success
    ''' closes the form.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try

            If String.IsNullOrEmpty(Me.TxtIdVisitor.Text) = True Or String.IsNullOrEmpty(Me.TxtVisitor.Text) = True Then
                MessageBox.Show("ویزیتور را انتخاب کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.TxtVisitor.Focus()
                Exit Sub
            End If

            ' RowCount includes the new row, so a count of 1 means no stored row.
            If Me.DGV1.RowCount <= 1 Then
                MessageBox.Show("هیچ گروه کالایی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.DGV1.Focus()
                Exit Sub
            End If
            If Me.DGV2.RowCount <= 1 Then
                MessageBox.Show("هیچ درصدی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.DGV2.Focus()
                Exit Sub
            End If
            ' Counts, for each DGV1 row, the DGV2 rows linked to it; a DGV1 row with none stops
            ' the save. RowDarsad is reset after each row.
            Dim RowDarsad As Integer = 0
            For t As Integer = 0 To Me.DGV1.RowCount - 2
                For t2 As Integer = 0 To DGV2.RowCount - 2
                    If Me.DGV2.Item("Cln_Row", t2).Value = t Then
                        RowDarsad += 1
                    End If
                Next
                If RowDarsad <= 0 Then
                    MessageBox.Show(" درصد در ردیف شماره {" & t + 1 & "} را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.DGV1.Item("cln_name", t).Selected = True
                    Me.DGV1.Focus()
                    Exit Sub
                End If
                RowDarsad = 0
            Next
            'Start Check Null
            If Me.DGV1.Item("cln_name", Me.DGV1.RowCount - 1).Value <> "" Then
                MessageBox.Show("وضعیت گروه کالا در ردیف شماره {" & Me.DGV1.RowCount & "}نا مشخص است یا به ان مقدار دهید یا آن را پاک کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.DGV1.Item("cln_name", Me.DGV1.RowCount - 1).Selected = True
                Me.DGV1.Focus()
                Exit Sub
            End If
            ' Same test for DGV2. The message gives the linked DGV1 row's 1-based number, read
            ' from Cln_Row.
            If Me.DGV2.Item("Cln_Group", Me.DGV2.RowCount - 1).Value <> "" Then
                MessageBox.Show("وضعیت درصد در ردیف شماره {" & Me.DGV2.Item("Cln_Row", Me.DGV2.RowCount - 1).Value + 1 & "}" & "نا مشخص است یا به ان مقدار دهید یا آن را پاک کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.DGV2.Item("Cln_Group", Me.DGV2.RowCount - 1).Selected = True
                Me.DGV2.Focus()
                Exit Sub
            End If
            ' Same test for DGV3.
            If Me.DGV3.Item("Cln_Group2", Me.DGV3.RowCount - 1).Value <> "" Then
                MessageBox.Show("وضعیت درصد سایر کالاها در ردیف شماره {" & Me.DGV3.RowCount & "}نا مشخص است یا به ان مقدار دهید یا آن را پاک کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.DGV3.Item("Cln_Group2", Me.DGV3.RowCount - 1).Selected = True
                Me.DGV3.Focus()
                Exit Sub
            End If
            'EndCheck Null
            'Start Check Error
            For t As Integer = 0 To Me.DGV1.RowCount - 2
                If String.IsNullOrEmpty(Me.DGV1.Item("cln_name", t).Value) = True Or String.IsNullOrEmpty(Me.DGV1.Item("Cln_Code", t).Value) = True Then
                    MessageBox.Show("نام گروه کالا در ردیف شماره {" & t + 1 & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.DGV1.Focus()
                    Me.DGV1.Item("cln_name", t).Selected = True
                    Exit Sub
                End If
                ' A row needs at least one target, so both Cln_HightMon and Cln_HightKala at 0
                ' fails. Slashes in Cln_HightKala are turned back into points for CDbl. Example: 0
                ' and '2/5' pass, while 0 and 0 do not.
                If CDbl(Me.DGV1.Item("Cln_HightMon", t).Value) = 0 And CDbl(Me.DGV1.Item("Cln_HightKala", t).Value.ToString.Replace("/", ".")) = 0 Then
                    MessageBox.Show("  فروش هدف مبلغ یا فروش هدف حجمی در ردیف شماره {" & t + 1 & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.DGV1.Focus()
                    Me.DGV1.Item("Cln_HightMon", t).Selected = True
                    Exit Sub
                End If

                ' Counts the rows with the same Cln_Code, the row itself included, so a count
                ' above 1 means a duplicate. Example: codes 5, 7, 5 give a count of 2 for row 0,
                ' and the save stops there.
                Dim CntKala As Long = 0
                For t2 As Integer = 0 To DGV1.RowCount - 2
                    If Me.DGV1.Item("Cln_Code", t).Value = Me.DGV1.Item("Cln_Code", t2).Value Then
                        CntKala += 1
                    End If
                Next
                If CntKala > 1 Then
                    MessageBox.Show("گروه کالای سطر شماره" & t + 1 & " تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
            Next
            For i As Integer = 0 To Me.DGV2.RowCount - 2
                If String.IsNullOrEmpty(Me.DGV2.Item("Cln_Group", i).Value) = True Or String.IsNullOrEmpty(Me.DGV2.Item("Cln_IdGroup", i).Value) = True Then
                    MessageBox.Show("نام گروه ویژه در ردیف شماره {" & Me.DGV2.Item("Cln_Row", i).Value + 1 & "}" & "  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.DGV1.Item("cln_name", Me.DGV2.Item("Cln_Row", i).Value).Selected = True
                    Me.DGV2.Focus()
                    Exit Sub
                End If
                ' A DGV2 row duplicates another only when Cln_Ta, Cln_IdGroup and Cln_Row all
                ' match. One group may therefore appear with different Cln_Ta values under one
                ' DGV1 row, or with the same values under different DGV1 rows.
                Dim Cntc As Long = 0
                For t As Integer = 0 To Me.DGV2.RowCount - 2
                    If Me.DGV2.Item("Cln_Ta", i).Value = Me.DGV2.Item("Cln_Ta", t).Value And Me.DGV2.Item("Cln_IdGroup", i).Value = Me.DGV2.Item("Cln_IdGroup", t).Value And Me.DGV2.Item("Cln_Row", i).Value = Me.DGV2.Item("Cln_Row", t).Value Then
                        Cntc += 1
                    End If
                Next
                If Cntc > 1 Then
                    MessageBox.Show("درصد فروش سطر شماره" & Me.DGV2.Item("Cln_Row", i).Value + 1 & " تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.DGV1.Item("cln_name", Me.DGV2.Item("Cln_Row", i).Value).Selected = True
                    Me.DGV2.Focus()
                    Exit Sub
                End If
            Next
            For t As Integer = 0 To Me.DGV3.RowCount - 2
                If String.IsNullOrEmpty(Me.DGV3.Item("Cln_Group2", t).Value) = True Or String.IsNullOrEmpty(Me.DGV3.Item("Cln_IdGroup2", t).Value) = True Then
                    MessageBox.Show("نام گروه ویژه در بخش سایر کالاها در ردیف شماره {" & t + 1 & "}  را وارد کنید", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.DGV3.Focus()
                    Me.DGV3.Item("Cln_Group2", t).Selected = True
                    Exit Sub
                End If
                ' In DGV3, the group id alone must be unique.
                Dim Cntc As Long = 0
                For t2 As Integer = 0 To Me.DGV3.RowCount - 2
                    If Me.DGV3.Item("Cln_IdGroup2", t).Value = Me.DGV3.Item("Cln_IdGroup2", t2).Value Then
                        Cntc += 1
                    End If
                Next
                If Cntc > 1 Then
                    MessageBox.Show("درصد فروش در بخش سایر کالاها در سطر شماره" & t + 1 & " تکراری است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
            Next
            ' End Check Error
            Me.Enabled = False
            ' An EDIT of zero takes the add path.
            If EDIT = Nothing Then
                ' AreYouAdd fails when the visitor already has a ListVisitor_G row. On failure,
                ' the form is re-enabled so the user can change the visitor.
                If AreYouAdd(TxtIdVisitor.Text) = False Then
                    MessageBox.Show("رابطه برای ویزیتور مورد نظر قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.Enabled = True
                    Exit Sub
                End If
                If SaveList() = True Then
                    Me.Close()
                End If
            Else
                ' AreYouEdit leaves out the row being edited, so saving with the same visitor
                ' passes.
                If AreYouEdit(TxtIdVisitor.Text, EDIT) = False Then
                    MessageBox.Show("رابطه برای ویزیتور مورد نظر قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Me.Enabled = True
                    Exit Sub
                End If
                If EditList() = True Then
                    Me.Close()
                End If
            End If
            ' Reached when the write returned False; the form is enabled again after the error
            ' report.
            Me.Enabled = True
        Catch ex As Exception
            GetError((ex.Message) & vbNewLine & vbNewLine & (ex.StackTrace), "RelationVisitorFrosh_Two", "BtnSave_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Counts ListVisitor_G rows for the visitor and returns True only for a count of zero. The
    ''' connection is opened if closed and closed again on each path. Errors are reported and return
    ''' False.
    ''' </summary>
    Private Function AreYouAdd(ByVal Idvisitior As Long) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using SqlAreYouAdd As New SqlCommand("SELECT  COUNT(IdVisitor) FROM ListVisitor_G WHERE IdVisitor =@IdVisitor", ConectionBank)
                SqlAreYouAdd.Parameters.AddWithValue("@IdVisitor", Idvisitior)
                If SqlAreYouAdd.ExecuteScalar <= 0 Then
                    If ConectionBank.State = ConnectionState.Open Then
                        ConectionBank.Close()
                    End If
                    Return True
                Else
                    If ConectionBank.State = ConnectionState.Open Then
                        ConectionBank.Close()
                    End If
                    Return False
                End If
            End Using
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError((ex.Message) & vbNewLine & vbNewLine & (ex.StackTrace), "RelationVisitorFrosh_Two", "AreYouAdd")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same count, but leaving out the row whose IdVisitor is OldId. Example: keeping visitor 10 as
    ''' 10 counts nothing and passes; changing 10 to 12 fails if 12 already has a row.
    ''' </summary>
    Private Function AreYouEdit(ByVal NewId As Long, ByVal OldId As Long) As Boolean
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            Using SqlAreYouAdd As New SqlCommand("SELECT  COUNT(IdVisitor) FROM ListVisitor_G WHERE IdVisitor =@NewId AND IdVisitor <> @OldId", ConectionBank)
                SqlAreYouAdd.Parameters.AddWithValue("@NewId", NewId)
                SqlAreYouAdd.Parameters.AddWithValue("@OldId", OldId)
                If SqlAreYouAdd.ExecuteScalar <= 0 Then
                    If ConectionBank.State = ConnectionState.Open Then
                        ConectionBank.Close()
                    End If
                    Return True
                Else
                    If ConectionBank.State = ConnectionState.Open Then
                        ConectionBank.Close()
                    End If
                    Return False
                End If
            End Using
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError((ex.Message) & vbNewLine & vbNewLine & (ex.StackTrace), "RelationVisitorFrosh_Two", "AreYouEdit")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes a new relation inside one CommittableTransaction enlisted on ConectionBank. It
    ''' inserts the ListVisitor_G row, then for each DGV1 row a ListKala_G row followed by its
    ''' linked ListDarsad_G rows, then the ListOrderDarsad_G rows. Any exception rolls all of it
    ''' back, reports through GetError and returns False; TraceUser logs only after Commit.
    ''' </summary>
    Private Function SaveList() As Boolean
        Dim tx As New Transactions.CommittableTransaction
        Dim Intid As Long = 0
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ' Commands run on this connection after enlisting take part in tx, so nothing is kept
            ' unless Commit is reached.
            ConectionBank.EnlistTransaction(tx)

            Using SqlAddVisitor As New SqlCommand("INSERT INTO ListVisitor_G(IdVisitor) VALUES(@IdVisitor)", ConectionBank)
                SqlAddVisitor.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = CLng(Me.TxtIdVisitor.Text)
                SqlAddVisitor.ExecuteNonQuery()
            End Using
            ' Select @@IDENTITY in the same batch returns the id of the ListKala_G row just
            ' inserted, which becomes IdLinkKala of that row's ListDarsad_G rows.
            Using SqlAddKala As New SqlCommand("INSERT INTO ListKala_G(IdKala,Mon,Kala,IdLinkVisitor) VALUES(@IdKala,@Mon,@Kala,@IdLinkVisitor);Select @@IDENTITY", ConectionBank)
                For Thisrow As Integer = 0 To Me.DGV1.RowCount - 2
                    SqlAddKala.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = CDbl(Me.DGV1.Item("Cln_Code", Thisrow).Value)
                    SqlAddKala.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(Me.DGV1.Item("Cln_HightMon", Thisrow).Value)
                    SqlAddKala.Parameters.AddWithValue("@Kala", SqlDbType.Float).Value = CDbl(Me.DGV1.Item("Cln_HightKala", Thisrow).Value)
                    SqlAddKala.Parameters.AddWithValue("@IdLinkVisitor", SqlDbType.BigInt).Value = CLng(Me.TxtIdVisitor.Text)
                    Intid = CLng(SqlAddKala.ExecuteScalar())
                    ' Clear is needed because AddWithValue would add the same parameter names
                    ' again on the next row.
                    SqlAddKala.Parameters.Clear()
                    Using sqlAddPorsant As New SqlCommand("INSERT INTO ListDarsad_G(Frosh,Darsad,IdLinkKala,IdGroup,CashState) VALUES(@Frosh,@Darsad,@IdLinkKala,@IdGroup,@CashState)", ConectionBank)
                        For Threadv2 As Integer = 0 To DGV2.RowCount - 2
                            ' Writes only the DGV2 rows linked to this DGV1 row by Cln_Row under
                            ' its id, including rows that DGV1_RowEnter has hidden.
                            If Me.DGV2.Item("Cln_Row", Threadv2).Value = Thisrow Then
                                sqlAddPorsant.Parameters.AddWithValue("@Frosh", SqlDbType.BigInt).Value = CDbl(DGV2.Item("Cln_Ta", Threadv2).Value)
                                sqlAddPorsant.Parameters.AddWithValue("@Darsad", SqlDbType.Float).Value = CDbl(DGV2.Item("Cln_Darsad", Threadv2).Value)
                                sqlAddPorsant.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = CLng(DGV2.Item("Cln_IdGroup", Threadv2).Value)
                                sqlAddPorsant.Parameters.AddWithValue("@IdLinkKala", SqlDbType.BigInt).Value = Intid
                                ' CashState comes from the single check box, so each row written
                                ' gets the same value.
                                sqlAddPorsant.Parameters.AddWithValue("@CashState", SqlDbType.Bit).Value = Me.ChkCashState.Checked
                                sqlAddPorsant.ExecuteNonQuery()
                                sqlAddPorsant.Parameters.Clear()
                            End If
                        Next
                    End Using
                Next
            End Using
            Using SqlAddOrderDarsad As New SqlCommand("INSERT INTO ListOrderDarsad_G(IdGroup,Darsad,IdLinkVisitor,CashState) VALUES(@IdGroup,@Darsad,@IdLinkVisitor,@CashState)", ConectionBank)
                ' DGV3 rows are written once per visitor, after all DGV1 rows.
                For Threadv2 As Integer = 0 To DGV3.RowCount - 2
                    SqlAddOrderDarsad.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = CLng(DGV3.Item("Cln_IdGroup2", Threadv2).Value)
                    SqlAddOrderDarsad.Parameters.AddWithValue("@Darsad", SqlDbType.Float).Value = CDbl(DGV3.Item("Cln_Darsad2", Threadv2).Value)
                    SqlAddOrderDarsad.Parameters.AddWithValue("@IdLinkVisitor", SqlDbType.BigInt).Value = CLng(Me.TxtIdVisitor.Text)
                    SqlAddOrderDarsad.Parameters.AddWithValue("@CashState", SqlDbType.Bit).Value = Me.ChkCashState.Checked
                    SqlAddOrderDarsad.ExecuteNonQuery()
                    SqlAddOrderDarsad.Parameters.Clear()
                Next
            End Using

            tx.Commit()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString(), "رابطه ویزیتور و فروش هدف-گروه فرعی", "جدید", ("تعیین فروش هدف ویزیتور :" & Me.TxtVisitor.Text), "")
            Return True
        Catch ex As Exception
            tx.Rollback()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError((ex.Message) & vbNewLine & vbNewLine & (ex.StackTrace), "RelationVisitorFrosh_Two", "SaveList")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Replaces a stored relation in one transaction. It deletes the ListKala_G and
    ''' ListOrderDarsad_G rows of the visitor in EDIT, moves that visitor's ListVisitor_G row to the
    ''' id now in TxtIdVisitor, and then inserts the grid rows as SaveList does. A rollback on any
    ''' exception leaves the stored rows as they were.
    ''' </summary>
    Private Function EditList() As Boolean
        Dim tx As New Transactions.CommittableTransaction
        Dim Intid As Long = 0
        Try
            If ConectionBank.State = ConnectionState.Closed Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(tx)
            ' Deleting and reinserting avoids matching grid rows to stored ones. The new
            ' ListKala_G ids come from the inserts below.
            Using SqlDelete As New SqlCommand("DELETE FROM ListKala_G WHERE IdLinkVisitor=@IdVisitor;DELETE FROM  ListOrderDarsad_G WHERE IdLinkVisitor=@IdVisitor", ConectionBank)
                SqlDelete.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = CLng(EDIT)
                SqlDelete.ExecuteNonQuery()
            End Using
            Using SqlUpdate As New SqlCommand("Update ListVisitor_G SET IdVisitor=@IdVisit WHERE IdVisitor=@IdVisitor", ConectionBank)
                SqlUpdate.Parameters.AddWithValue("@IdVisit", SqlDbType.BigInt).Value = CLng(Me.TxtIdVisitor.Text)
                SqlUpdate.Parameters.AddWithValue("@IdVisitor", SqlDbType.BigInt).Value = CLng(EDIT)
                SqlUpdate.ExecuteNonQuery()
            End Using
            ' Same insert sequence as SaveList, with rows linked to the updated visitor id.
            Using SqlAddKala As New SqlCommand("INSERT INTO ListKala_G(IdKala,Mon,Kala,IdLinkVisitor) VALUES(@IdKala,@Mon,@Kala,@IdLinkVisitor);Select @@IDENTITY", ConectionBank)
                For Thisrow As Integer = 0 To Me.DGV1.RowCount - 2
                    SqlAddKala.Parameters.AddWithValue("@IdKala", SqlDbType.BigInt).Value = CDbl(Me.DGV1.Item("Cln_Code", Thisrow).Value)
                    SqlAddKala.Parameters.AddWithValue("@Mon", SqlDbType.BigInt).Value = CDbl(Me.DGV1.Item("Cln_HightMon", Thisrow).Value)
                    SqlAddKala.Parameters.AddWithValue("@Kala", SqlDbType.Float).Value = CDbl(Me.DGV1.Item("Cln_HightKala", Thisrow).Value)
                    SqlAddKala.Parameters.AddWithValue("@IdLinkVisitor", SqlDbType.BigInt).Value = CLng(Me.TxtIdVisitor.Text)
                    Intid = CLng(SqlAddKala.ExecuteScalar())
                    SqlAddKala.Parameters.Clear()
                    Using sqlAddPorsant As New SqlCommand("INSERT INTO ListDarsad_G(Frosh,Darsad,IdLinkKala,IdGroup,CashState) VALUES(@Frosh,@Darsad,@IdLinkKala,@IdGroup,@CashState)", ConectionBank)
                        For Threadv2 As Integer = 0 To DGV2.RowCount - 2
                            If Me.DGV2.Item("Cln_Row", Threadv2).Value = Thisrow Then
                                sqlAddPorsant.Parameters.AddWithValue("@Frosh", SqlDbType.BigInt).Value = CDbl(DGV2.Item("Cln_Ta", Threadv2).Value)
                                sqlAddPorsant.Parameters.AddWithValue("@Darsad", SqlDbType.Float).Value = CDbl(DGV2.Item("Cln_Darsad", Threadv2).Value)
                                sqlAddPorsant.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = CLng(DGV2.Item("Cln_IdGroup", Threadv2).Value)
                                sqlAddPorsant.Parameters.AddWithValue("@IdLinkKala", SqlDbType.BigInt).Value = Intid
                                sqlAddPorsant.Parameters.AddWithValue("@CashState", SqlDbType.Bit).Value = Me.ChkCashState.Checked
                                sqlAddPorsant.ExecuteNonQuery()
                                sqlAddPorsant.Parameters.Clear()
                            End If
                        Next
                    End Using
                Next
            End Using
            Using SqlAddOrderDarsad As New SqlCommand("INSERT INTO ListOrderDarsad_G(IdGroup,Darsad,IdLinkVisitor,CashState) VALUES(@IdGroup,@Darsad,@IdLinkVisitor,@CashState)", ConectionBank)
                For Threadv2 As Integer = 0 To DGV3.RowCount - 2
                    SqlAddOrderDarsad.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = CLng(DGV3.Item("Cln_IdGroup2", Threadv2).Value)
                    SqlAddOrderDarsad.Parameters.AddWithValue("@Darsad", SqlDbType.Float).Value = CDbl(DGV3.Item("Cln_Darsad2", Threadv2).Value)
                    SqlAddOrderDarsad.Parameters.AddWithValue("@IdLinkVisitor", SqlDbType.BigInt).Value = CLng(Me.TxtIdVisitor.Text)
                    SqlAddOrderDarsad.Parameters.AddWithValue("@CashState", SqlDbType.Bit).Value = Me.ChkCashState.Checked
                    SqlAddOrderDarsad.ExecuteNonQuery()
                    SqlAddOrderDarsad.Parameters.Clear()
                Next
            End Using
            tx.Commit()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            ' The log text names both visitors when Tmp_String1 differs from the current visitor
            ' name.
            TraceUser(Id_User, GetDate(0), DateTime.Now.ToLongTimeString(), " رابطه ویزیتور و فروش هدف-گروه فرعی", "ویرایش", If(Tmp_String1 = TxtVisitor.Text, "ویرایش فروش هدف ویزیتور :" & TxtVisitor.Text, "ویرایش فروش هدف ویزیتور :" & Tmp_String1 & " به  " & TxtVisitor.Text), "")
            Return True
        Catch ex As Exception
            tx.Rollback()
            tx.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError((ex.Message) & vbNewLine & vbNewLine & (ex.StackTrace), "RelationVisitorFrosh_Two", "EditList")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every edit of a DGV2 row stamps it with the current DGV1 row index; this is how a row typed
    ''' into DGV2 gets linked. After column 1, SendKeys moves the caret back with Shift+Tab on a
    ''' stored row, or forward with Tab on the new row.
    ''' </summary>
    Private Sub DGV2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellEndEdit
        Try
            Me.DGV2.Item("Cln_Row", e.RowIndex).Value = Me.DGV1.CurrentRow.Index
            If e.ColumnIndex = 1 Then
                If Not Me.DGV2.Item(e.ColumnIndex, e.RowIndex).Value Is DBNull.Value Or Me.DGV2.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                    If Not e.RowIndex = Me.DGV2.RowCount - 1 Then
                        SendKeys.Send("+{TAB}")
                    Else
                        SendKeys.Send("{TAB}")
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGV2_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV2.EditingControlShowing
        txt_dgv2 = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
    ''' <summary>
    ''' Delete in column 0 is blocked. A key on a row with a blank group, or while the current DGV1
    ''' row has no name, blanks all of the DGV2 row's cells, Cln_Row included.
    ''' </summary>
    Private Sub txt_dgv2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv2.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If Me.DGV2.CurrentCell.ColumnIndex = 0 Then
                    e.Handled = True
                    Exit Sub
                End If
            End If
            If Trim(Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value) = "" Or Trim(Me.DGV1.Item("cln_name", Me.DGV1.CurrentRow.Index).Value) = "" Then
                e.Handled = True
                Me.DGV2.Item("Cln_Ta", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_Darsad", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_IdGroup", Me.DGV2.CurrentRow.Index).Value = ""
                Me.DGV2.Item("Cln_Row", Me.DGV2.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Column 0 opens Group_List in multi-select mode, starting with the typed key as its search
    ''' text. Each returned AllSelectKala entry becomes a new DGV2 row with Cln_Ta and Cln_Darsad at
    ''' 0, and the array is then reset to zero length. Columns 1 and 2 accept digits, Backspace, Tab
    ''' and one '.' entered as '/', and only once the row has a group.
    ''' </summary>
    Private Sub txt_dgv2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv2.KeyPress
        Try
            If Me.DGV2.CurrentCell.ColumnIndex = 0 Then
                Using frm As New Group_List()
                    frm.TxtSearch.Text = e.KeyChar
                    frm.ChkAll.Visible = True
                    frm.DGV.Columns("Cln_Select").Visible = True
                    frm.ShowDialog()
                End Using
                Me.DGV2.Focus()
                ' Nothing is tested first, because calling Count on Nothing would throw.
                If AllSelectKala Is Nothing Then
                    Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Selected = False
                    Me.DGV2.Item("Cln_Ta", Me.DGV2.CurrentRow.Index).Selected = True
                Else
                    If AllSelectKala.Count = 0 Then
                        Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Selected = False
                        Me.DGV2.Item("Cln_Ta", Me.DGV2.CurrentRow.Index).Selected = True
                    Else
                        Me.DGV2.AllowUserToAddRows = False
                        For t As Integer = 0 To AllSelectKala.Length - 1
                            Me.DGV2.Rows.Add()
                            Me.DGV2.Item("Cln_Group", Me.DGV2.RowCount - 1).Value = AllSelectKala(t).Namekala
                            Me.DGV2.Item("Cln_IdGroup", Me.DGV2.RowCount - 1).Value = AllSelectKala(t).IdKala
                            Me.DGV2.Item("Cln_Ta", Me.DGV2.RowCount - 1).Value = 0
                            Me.DGV2.Item("Cln_Darsad", Me.DGV2.RowCount - 1).Value = 0
                            Me.DGV2.Item("Cln_Group", Me.DGV2.RowCount - 1).Selected = False
                            Me.DGV2.Item("Cln_Ta", Me.DGV2.RowCount - 1).Selected = True
                        Next
                        Me.DGV2.AllowUserToAddRows = True
                        ReDim Preserve AllSelectKala(-1)
                    End If
                End If
            End If
            If Me.DGV2.CurrentCell.ColumnIndex = 1 Or Me.DGV2.CurrentCell.ColumnIndex = 2 Then
                If Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                If e.KeyChar = "." Then
                    If InStr(txt_dgv2.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter becomes Tab. Delete removes a stored DGV2 row or blanks the new one. No renumbering is
    ''' needed, because nothing refers to DGV2 row indexes.
    ''' </summary>
    Private Sub DGV2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    SendKeys.Send("{Tab}")
                Case Keys.Delete
                    e.Handled = True
                    If Not Me.DGV2.CurrentRow.Index = Me.DGV2.RowCount - 1 Then
                        Me.DGV2.Rows.RemoveAt(Me.DGV2.CurrentRow.Index)
                    Else
                        Me.DGV2.Item("Cln_Ta", Me.DGV2.CurrentRow.Index).Value = ""
                        Me.DGV2.Item("Cln_Darsad", Me.DGV2.CurrentRow.Index).Value = ""
                        Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value = ""
                        Me.DGV2.Item("Cln_IdGroup", Me.DGV2.CurrentRow.Index).Value = ""
                        Me.DGV2.Item("Cln_Row", Me.DGV2.CurrentRow.Index).Value = ""
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Like DGV1_RowLeave: moves the selection to the row's Cln_Group cell when the caret leaves
    ''' from a later column.
    ''' </summary>
    Private Sub DGV2_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.RowLeave
        If Me.DGV2.CurrentCell.ColumnIndex > 0 Then
            Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Same numbering as DGV1_RowPostPaint, drawn on DGV2.
    ''' </summary>
    Private Sub DGV2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV2.RowPostPaint
        Using RowBrush As New SolidBrush(Me.DGV2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(("رديف"), Me.DGV2.DefaultCellStyle.Font, RowBrush, (Me.DGV2.Size.Width - 40), 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, Me.DGV2.DefaultCellStyle.Font, RowBrush, (e.RowBounds.Location.X + DGV2.Size.Width - 40), e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Empties the editor while the row has no group. Otherwise, text that CheckDigit rejects, or a
    ''' negative number, becomes 0.
    ''' </summary>
    Private Sub txt_dgv2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dgv2.TextChanged
        Try
            If Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value Is DBNull.Value Then
                txt_dgv2.Clear()
                Exit Sub
            End If
            If Me.DGV2.Item("Cln_Group", Me.DGV2.CurrentRow.Index).Value = "" Then
                txt_dgv2.Clear()
                Exit Sub
            End If

            If CheckDigit(txt_dgv2.Text) = False Then
                txt_dgv2.Text = 0
            End If
            If CDbl(txt_dgv2.Text) < 0 Then
                txt_dgv2.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies a stored relation chosen in ListRelationVisit_Two, which returns it in the shared
    ''' ListKala, ListDarsad and ListODarsad. The rows are appended and each array is then reset to
    ''' zero length. DGV2 links are each entry's row value moved past the DGV1 rows already there.
    ''' </summary>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        Using WorkForm As New ListRelationVisit_Two
            WorkForm.ShowDialog()
            'Start Add Kala
            Me.DGV1.AllowUserToAddRows = False
            ' Read after the new row is switched off, so FirstRow is the count of stored rows and
            ' the index of the first appended row. Example: with 3 rows present, an entry whose
            ' row is 0 links to DGV1 row 3.
            Dim FirstRow As Integer = Me.DGV1.RowCount
            For t As Integer = 0 To ListKala.Length - 1
                Me.DGV1.Rows.Add()
                Me.DGV1.Item("cln_type", Me.DGV1.RowCount - 1).Value = ListKala(t).GroupKala
                Me.DGV1.Item("Cln_Code", Me.DGV1.RowCount - 1).Value = ListKala(t).Idkala
                Me.DGV1.Item("cln_name", Me.DGV1.RowCount - 1).Value = ListKala(t).NamKala
                Me.DGV1.Item("Cln_HightMon", Me.DGV1.RowCount - 1).Value = IIf(ListKala(t).Mon > 0, Format(CDbl(ListKala(t).Mon), "###,###"), 0)
                Me.DGV1.Item("Cln_HightKala", Me.DGV1.RowCount - 1).Value = ListKala(t).Hajm
            Next
            ReDim Preserve ListKala(-1)
            Me.DGV1.AllowUserToAddRows = True
            'Start Add Darsad
            Me.DGV2.AllowUserToAddRows = False
            For t As Integer = 0 To ListDarsad.Length - 1
                Me.DGV2.Rows.Add()
                Me.DGV2.Item("Cln_Ta", Me.DGV2.RowCount - 1).Value = ListDarsad(t).Frosh
                Me.DGV2.Item("Cln_Darsad", Me.DGV2.RowCount - 1).Value = ListDarsad(t).Darsad
                Me.DGV2.Item("Cln_Group", Me.DGV2.RowCount - 1).Value = ListDarsad(t).Group
                Me.DGV2.Item("Cln_IdGroup", Me.DGV2.RowCount - 1).Value = ListDarsad(t).IdGroup
                Me.DGV2.Item("Cln_Row", Me.DGV2.RowCount - 1).Value = ListDarsad(t).row + FirstRow
            Next
            ReDim Preserve ListDarsad(-1)
            Me.DGV2.AllowUserToAddRows = True
            'Start Add ListOrderDarsad
            Me.DGV3.AllowUserToAddRows = False
            ' DGV3 entries are appended as they are, with no link to shift.
            For t As Integer = 0 To ListODarsad.Length - 1
                Me.DGV3.Rows.Add()
                Me.DGV3.Item("Cln_Darsad2", Me.DGV3.RowCount - 1).Value = ListODarsad(t).Darsad
                Me.DGV3.Item("Cln_Group2", Me.DGV3.RowCount - 1).Value = ListODarsad(t).Group
                Me.DGV3.Item("Cln_IdGroup2", Me.DGV3.RowCount - 1).Value = ListODarsad(t).IdGroup
            Next
            ReDim Preserve ListODarsad(-1)
            Me.DGV3.AllowUserToAddRows = True
            Me.DGV1.Item("cln_name", 0).Selected = True
            Me.DGV1.Focus()
        End Using
    End Sub
    Private Sub DGV3_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV3.EditingControlShowing
        txt_dgv3 = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
    ''' <summary>
    ''' Enter becomes Tab. Delete removes a stored DGV3 row or blanks the new one.
    ''' </summary>
    Private Sub DGV3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV3.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    SendKeys.Send("{Tab}")
                Case Keys.Delete
                    e.Handled = True
                    If Not Me.DGV3.CurrentRow.Index = Me.DGV3.RowCount - 1 Then
                        Me.DGV3.Rows.RemoveAt(Me.DGV3.CurrentRow.Index)
                    Else
                        Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value = ""
                        Me.DGV3.Item("Cln_IdGroup2", Me.DGV3.CurrentRow.Index).Value = ""
                        Me.DGV3.Item("Cln_Darsad2", Me.DGV3.CurrentRow.Index).Value = ""
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves the selection to the row's Cln_Group2 cell when the caret leaves from a later column.
    ''' </summary>
    Private Sub DGV3_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV3.RowLeave
        If Me.DGV3.CurrentCell.ColumnIndex > 0 Then
            Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Same numbering as DGV1_RowPostPaint, drawn on DGV3.
    ''' </summary>
    Private Sub DGV3_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV3.RowPostPaint
        Using RowBrush As New SolidBrush(Me.DGV3.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(("رديف"), Me.DGV3.DefaultCellStyle.Font, RowBrush, (Me.DGV3.Size.Width - 40), 6)
            e.Graphics.DrawString((e.RowIndex + 1).ToString, Me.DGV3.DefaultCellStyle.Font, RowBrush, (e.RowBounds.Location.X + DGV3.Size.Width - 40), e.RowBounds.Location.Y)
        End Using
    End Sub
    ''' <summary>
    ''' Delete in column 0 is blocked. A key on a row with a blank group clears the row's three
    ''' cells.
    ''' </summary>
    Private Sub txt_dgv3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv3.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If Me.DGV3.CurrentCell.ColumnIndex = 0 Then
                    e.Handled = True
                    Exit Sub
                End If
            End If
            If Trim(Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value) = "" Then
                e.Handled = True
                Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value = ""
                Me.DGV3.Item("Cln_Darsad2", Me.DGV3.CurrentRow.Index).Value = ""
                Me.DGV3.Item("Cln_IdGroup2", Me.DGV3.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Column 0 picks one group through Group_List in single-select mode. The pick fills the row
    ''' from the shared Tmp_Namkala and IdKala, sets Cln_Darsad2 to 0 and moves the selection there.
    ''' Column 1 accepts digits, Backspace, Tab and one '.' entered as '/', and only once a group is
    ''' set.
    ''' </summary>
    Private Sub txt_dgv3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv3.KeyPress
        Try
            If Me.DGV3.CurrentCell.ColumnIndex = 0 Then
                Dim WorkForm As New Group_List()
                WorkForm.TxtSearch.Text = e.KeyChar
                WorkForm.ShowDialog()
                Me.DGV3.Focus()
                If Tmp_Namkala <> "" Then
                    Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value = Tmp_Namkala
                    Me.DGV3.Item("Cln_IdGroup2", Me.DGV3.CurrentRow.Index).Value = IdKala
                    Me.DGV3.Item("Cln_Darsad2", Me.DGV3.CurrentRow.Index).Value = 0
                    Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Selected = False
                    Me.DGV3.Item("Cln_Darsad2", Me.DGV3.CurrentRow.Index).Selected = True
                Else
                    Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Selected = False
                    Me.DGV3.Item("Cln_Darsad2", Me.DGV3.CurrentRow.Index).Selected = True
                End If
            End If
            If Me.DGV3.CurrentCell.ColumnIndex = 1 Then
                If Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value = "" Then
                    e.Handled = True
                    Exit Sub
                End If
                If Not Char.IsNumber(e.KeyChar) Then
                    e.Handled = True
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = Chr(Keys.Tab) Then
                    e.Handled = False
                End If
                If e.KeyChar = "." Then
                    If InStr(txt_dgv3.Text, "/") = 0 Then
                        e.Handled = False
                        e.KeyChar = "/"
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Empties the editor while the row has no group. Otherwise, text that CheckDigit rejects, or a
    ''' negative number, becomes 0.
    ''' </summary>
    Private Sub txt_dgv3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dgv3.TextChanged
        Try
            If Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value Is DBNull.Value Then
                txt_dgv3.Clear()
                Exit Sub
            End If
            If Me.DGV3.Item("Cln_Group2", Me.DGV3.CurrentRow.Index).Value = "" Then
                txt_dgv3.Clear()
                Exit Sub
            End If
            If CheckDigit(txt_dgv3.Text) = False Then
                txt_dgv3.Text = 0
            End If
            If CDbl(txt_dgv3.Text) < 0 Then
                txt_dgv3.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' After a Yes, removes all DGV3 rows and leaves DGV1 and DGV2 untouched.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MessageBox.Show("آيا براي حذف همه درصدهای موجود مطمئن هستيد؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        EmptyGridKala3()
    End Sub

    ''' <summary>
    ''' Gives DGV2 focus on any click, so GetKey's DGV2.Focused test for F7 and F8 passes after a
    ''' click in the grid.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        Me.DGV2.Focus()
    End Sub

    ''' <summary>
    ''' Gives DGV3 focus on a click in any of its cells, as DGV2 does.
    ''' </summary>
    Private Sub DGV3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV3.CellClick
        Me.DGV3.Focus()
    End Sub

    ''' <summary>
    ''' Switches the Cln_Darsad and Cln_Darsad2 headers between two labels with the box's state. The
    ''' same state is saved as CashState on every ListDarsad_G and ListOrderDarsad_G row.
    ''' </summary>
    Private Sub ChkCashState_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCashState.CheckedChanged
        If Me.ChkCashState.Checked = True Then
            Me.DGV2.Columns("Cln_Darsad").HeaderText = "پورسانت (مبلغ)"
            Me.DGV3.Columns("Cln_Darsad2").HeaderText = "پورسانت (مبلغ)"
        Else
            Me.DGV2.Columns("Cln_Darsad").HeaderText = "پورسانت (درصد)"
            Me.DGV3.Columns("Cln_Darsad2").HeaderText = "پورسانت (درصد)"
        End If

    End Sub
End Class
