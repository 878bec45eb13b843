' Lists the salary parameters from SalaryParameter for one job group, lets the user filter them by
' name, tick items and type default amounts, and writes the group's links to
' SalaryGroupRParameter. GetParameter fills Ds through Dta, and the grid binds to the DataView dv;
' TxtSearch narrows dv.RowFilter, and RefreshBank re-runs the same adapter. Most controls send
' their keys to GetKey, which, like BtnOk_Click, works in one of two modes set by whether ChkAll
' is visible. With ChkAll hidden it uses the shared single-pick values IdKala, Tmp_Namkala and
' DefaultMon; with ChkAll shown it fills AllSelectKala from the ticked rows.
' ParameterRGroupActivityWithDataBase then saves inside one CommittableTransaction, may copy the
' picks to the group's staff through Insert_NewParametr_For_Personnel, and closes the form.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Data.Odbc
Imports System.Transactions
Imports System.Data
Public Class ParameterRGroup_List
    ''' <summary>
    ''' Replaced in GetParameter by the loaded table's DefaultView, so every RowFilter set here acts
    ''' on exactly the rows the grid shows.
    ''' </summary>
    Dim dv As DataView = New DataView
    Dim Ds As New DataSet
    Dim Dta As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Amount of the current row in single-pick mode, read by GetKey or BtnOk_Click and passed to
    ''' the save and to the staff copy.
    ''' </summary>
    Dim DefaultMon As Decimal = 0
    ''' <summary>
    ''' Reassigned in DGV_EditingControlShowing, so txt_dgv_TextChanged follows whichever text
    ''' editor the grid opened last.
    ''' </summary>
    Friend WithEvents txt_dgv As New DataGridViewTextBoxEditingControl

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        Call GetKey(e)
    End Sub
    ''' <summary>
    ''' Draws a header label and a 1-based row number 40 pixels in from the grid's right edge; row
    ''' index 0 is shown as 1.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        ' Cln_Selected holds the link state loaded from the database, so the blue highlight marks
        ' rows already linked to the group even after the user unticks Cln_Select.
        If DGV("Cln_Selected", e.RowIndex).Value = 1 Then
            DGV.Rows(e.RowIndex).Cells("Cln_Nam").Style.BackColor = Color.LightSkyBlue
            DGV.Rows(e.RowIndex).Cells("Cln_DefaultMon").Style.BackColor = Color.LightSkyBlue
            DGV.Rows(e.RowIndex).Cells("Cln_Select").Style.BackColor = Color.LightSkyBlue
        End If

    End Sub
    Private Sub GetParameter()
        Try
            ' The table is emptied before the fill so a reload replaces the rows rather than
            ' appending to them, and the old adapter is released before a new one is built.
            Ds.Clear()
            If Dta IsNot Nothing Then
                Dta.Dispose()
            End If
            Dim query As String = ""
            ' A "0" in this hidden box means a plain list of items and saves with 'Insert'; any
            ' other value joins the group's current links and saves with 'Update'. Both give the
            ' amount and tick columns the grid binds, so an amount or tick stays in the view while
            ' a search hides its row.
            If Me.TxtPrRGrTypeInsert.Text = 0 Then
                query = "Select ParameterId,ParameterName,cast(0 as float) as DefaultMon,0 as Selected1 from SalaryParameter "

            Else
                ' The right join keeps every parameter, and grouping folds the rows from different
                ' groups into one. The sum takes the amount only from this group's row and the max
                ' gives 1 if any row belongs to it. Example: parameter 5 linked to group 2 with
                ' 100 and to group 7 with 40 gives, for group 2, DefaultMon 100 and Selected 1;
                ' for group 9 it gives 0 and 0.
                query = "select SalaryParameter.ParameterId,SalaryParameter.ParameterName," &
                    "sum(cast((case when GroupId=@GroupId then DefaultMon else 0 end ) as float)) as DefaultMon," &
                    "max((case when GroupId=@GroupId then 1 else 0 end)) as Selected," &
                    "max((case when GroupId=@GroupId then 1 else 0 end)) as Selected1 " &
                    " from SalaryGroupRParameter Right join SalaryParameter on SalaryParameter.ParameterId=SalaryGroupRParameter.ParameterId" &
                    " group by SalaryParameter.ParameterId ,SalaryParameter.ParameterName"

            End If
            Dta = New SqlClient.SqlDataAdapter(query, DataSource)
            ' The group id goes in as the box's text; the plain-list query has no @GroupId and
            ' does not use it.
            Dta.SelectCommand.Parameters.AddWithValue("@GroupId", Me.TxtIdGroup.Text)
            Dta.Fill(Ds, "ParameterRGroup_List")
            ' With generation off, only the designer's columns appear, bound to the query's
            ' columns.
            DGV.AutoGenerateColumns = False
            dv = Ds.Tables("ParameterRGroup_List").DefaultView
            DGV.DataSource = dv

        Catch ex As Exception
            ' With nothing loaded, the form reports the error and closes.
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ParameterRGroup_List", "GetUser")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refills the same table from Dta, so dv stays bound to the grid; any ticks or amounts not yet
    ''' saved are replaced by the database values. Clearing the search box raises TextChanged, which
    ''' removes the filter.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Ds.Clear()
            Dta.Fill(Ds, "ParameterRGroup_List")
            TxtSearch.Text = ""
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
    ''' <summary>
    ''' Up and Down in the search box move the grid's current row and wrap: Down on the last row
    ''' goes to the first, and Up on the first goes to the last. Handled stops the caret from
    ''' moving, and the other keys still reach GetKey.
    ''' </summary>
    Private Sub TxtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSearch.KeyDown
        If e.KeyCode = Keys.Down And DGV.RowCount > 0 Then
            If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                DGV.CurrentCell = DGV(0, 0)
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index + 1)
                e.Handled = True
            End If
        End If
        If e.KeyCode = Keys.Up And DGV.RowCount > 0 Then
            If DGV.CurrentRow.Index = 0 Then
                DGV.CurrentCell = DGV(0, DGV.Rows.Count - 1)
                e.Handled = True
            Else
                DGV.CurrentCell = DGV(0, DGV.CurrentRow.Index - 1)
                e.Handled = True
            End If
        End If
        Call GetKey(e)
    End Sub
    ''' <summary>
    ''' RdoAval gives a starts-with match and RdoAll a contains match; for the text ab the filters
    ''' are ParameterName Like 'ab%' and Like '%ab%'. Quotes are doubled to keep the text inside the
    ''' filter literal, and if the filter expression is rejected, all rows are shown.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Try
            If String.IsNullOrEmpty(TxtSearch.Text) Then
                dv.RowFilter = ""
            Else
                If RdoAval.Checked Then
                    dv.RowFilter = "ParameterName Like '" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"
                ElseIf RdoAll.Checked Then
                    dv.RowFilter = "ParameterName Like '%" & TxtSearch.Text.Trim.Replace("'", "''") & "%'"
                End If
                DGV.Sort(DGV.Columns(0), ListSortDirection.Ascending)
            End If
        Catch ex As Exception
            dv.RowFilter = ""
        End Try
        ' Moves the current cell to the first row whose first-column text contains the trimmed
        ' search and starts with the same first character as the typed text. If no row matches,
        ' selecting and then deselecting the first cell leaves no highlighted cell. With a single
        ' row this block is skipped.
        If DGV.RowCount > 1 And TxtSearch.Text <> "" Then
            Dim TargetText As String
            Dim SourceText As String
            For i As Integer = 0 To DGV.RowCount - 1 Step 1
                TargetText = DGV(0, i).Value.ToString
                SourceText = TxtSearch.Text
                If TargetText.Contains(TxtSearch.Text.Trim) And TargetText.Chars(0).ToString = SourceText.Chars(0).ToString Then
                    DGV.CurrentCell = DGV(0, i)
                    Exit Sub
                End If
            Next
            DGV(0, 0).Selected = True
            DGV(0, 0).Selected = False
        End If
    End Sub
    ''' <summary>
    ''' Each time the form is activated, the caret goes to the end of the search box. Emptying the
    ''' box and then setting it back raises TextChanged twice, which first clears the filter and
    ''' then applies it again with the trimmed text.
    ''' </summary>
    Private Sub ParameterRGroup_List_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TxtSearch.Focus()
        SendKeys.Send("{End}")
        Dim value = TxtSearch.Text.Trim
        TxtSearch.Text = ""
        TxtSearch.Text = value
    End Sub
    Private Sub ParameterRGroup_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call GetKey(e)
    End Sub
    ''' <summary>
    ''' Loads the grid and clears the shared single-pick values. In multi mode it also empties
    ''' AllSelectKala, so a caller does not read a previous selection.
    ''' </summary>
    Private Sub ParameterRGroup_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call GetParameter()
        IdKala = 0
        Tmp_Namkala = ""
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        If ChkAll.Visible = True Then
            ReDim AllSelectKala(-1)
        End If
        DGV.Sort(DGV.Columns(0), ListSortDirection.Ascending)
        DGV.Columns("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Dim Search As String = TxtSearch.Text
        ' A stored default of 0 selects starts-with search and 1 selects contains search; any
        ' other value leaves the radio buttons as they are, and an exception falls back to
        ' starts-with.
        Dim AllChecked As String = GetDefault("ALL")
        Try
            Select Case AllChecked
                Case "0" : RdoAval.Checked = True
                Case "1" : RdoAll.Checked = True
            End Select
            TxtSearch.Text = Search
            SendKeys.Send("{END}")
        Catch ex As Exception
            RdoAval.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' Key handler shared by the grid, the search box, the form, the buttons, the radio buttons and
    ''' ChkAll. In both modes Esc cancels and F1 opens help. Enter depends on the mode: with ChkAll
    ''' hidden it hands back the current row, and with ChkAll shown it saves the ticked rows. F2, F4
    ''' and F5 work the same in both modes.
    ''' </summary>
    Private Sub GetKey(e As KeyEventArgs)
        If ChkAll.Visible = False Then
            If e.KeyCode = Keys.Escape Then
                IdKala = 0
                Tmp_Namkala = ""
                Tmp_OneGroup = ""
                Tmp_TwoGroup = ""
                Me.Close()
            ElseIf e.KeyCode = Keys.F1 Then
                System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
            ElseIf e.KeyCode = Keys.Enter Then
                Try
                    If DGV.RowCount > 0 Then
                        ' In single mode Enter only sets the shared values and closes the form;
                        ' the database save runs from BtnOk_Click.
                        IdKala = DGV("Cln_IdP", DGV.CurrentRow.Index).Value.ToString
                        Tmp_Namkala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value.ToString
                        ' A DBNull amount fails this conversion, and the catch then clears the
                        ' shared values and closes the form.
                        DefaultMon = DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value
                        Me.Close()
                    End If
                Catch ex As Exception
                    IdKala = 0
                    Tmp_Namkala = ""
                    Tmp_OneGroup = ""
                    Tmp_TwoGroup = ""
                    Me.Close()
                End Try
            End If
        ElseIf ChkAll.Visible = True Then
            If e.KeyCode = Keys.Escape Then
                ReDim AllSelectKala(-1)
                Me.Close()
            ElseIf e.KeyCode = Keys.F1 Then
                System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
            ElseIf e.KeyCode = Keys.Enter Then
                Try
                    ' Ticks the current row first, so pressing Enter on an unticked row still
                    ' includes it.
                    DGV("Cln_Select", DGV.CurrentRow.Index).Value = True
                    ' Clears the filter before collecting, so ticked rows hidden by the current
                    ' search are counted too.
                    dv.RowFilter = ""
                    If DGV.RowCount > 0 Then
                        ReDim AllSelectKala(-1)
                        For I As Integer = 0 To DGV.RowCount - 1 Step 1
                            ' A tick cell holds True after a click or ChkAll, or 1 from the bound
                            ' integer column.
                            If DGV("Cln_Select", I).Value = True Or DGV("Cln_Select", I).Value = 1 Then
                                ' Grows the array by one for each ticked row: a length of 2
                                ' becomes 3, and the new last slot is filled.
                                ReDim Preserve AllSelectKala(AllSelectKala.Length)
                                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value
                                AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", I).Value
                                AllSelectKala(AllSelectKala.Length - 1).KolCount = CDec(DGV("Cln_DefaultMon", I).Value)
                            End If
                        Next
                        ' Fallback when nothing is ticked: only the current row is saved.
                        If AllSelectKala.Length = 0 Then
                            ReDim Preserve AllSelectKala(AllSelectKala.Length)
                            AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).KolCount = CDec(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value)
                        End If
                        ' A 0 in the mode box sends 'Insert' and any other value sends 'Update'.
                        ' The quotes are there because the word is placed into the SQL text as a
                        ' string literal. True selects the multi-item save path.
                        Call ParameterRGroupActivityWithDataBase(IIf(TxtPrRGrTypeInsert.Text = 0, "'Insert'", "'Update'"), True)
                    Else
                        Me.Close()
                    End If
                Catch ex As Exception
                    ReDim AllSelectKala(-1)
                    Me.Close()
                End Try
            End If
        End If
        ' F2 runs OK only while its button is enabled, F4 runs Exit likewise, and F5 reloads from
        ' the database.
        If e.KeyCode = Keys.F2 Then
            If BtnOk.Enabled = True Then
                Call BtnOk_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnExit.Enabled Then
                Call BtnExit_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            Call RefreshBank()
        End If
    End Sub
    Private Sub BtnExit_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnExit.KeyDown
        Call GetKey(e)
    End Sub
    Private Sub BtnOk_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnOk.KeyDown
        Call GetKey(e)
    End Sub
    Private Sub RdoAll_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAll.KeyDown
        Call GetKey(e)
    End Sub
    Private Sub RdoAval_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAval.KeyDown
        Call GetKey(e)
    End Sub
    Private Sub SaveEdit()
        Try
            Exit Sub
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A save needs a chosen group: an id of 0 shows a warning and stops. The filter is cleared
    ''' first, so the collection and the current row come from the full list. On an exception the
    ''' shared single-pick values are reset and the form stays open.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            If TxtIdGroup.Text = 0 Then
                MessageBox.Show("گروه شغلی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            dv.RowFilter = ""
            If ChkAll.Visible = False Then
                If DGV.RowCount > 0 Then
                    IdKala = DGV("Cln_IdP", DGV.CurrentRow.Index).Value.ToString
                    Tmp_Namkala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value.ToString
                    ' An empty amount is saved as 0.
                    DefaultMon = If(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value)
                    Call ParameterRGroupActivityWithDataBase(IIf(TxtPrRGrTypeInsert.Text = 0, "'Insert'", "'Update'"), False)
                End If
            ElseIf ChkAll.Visible = True Then
                ' Same collection as Enter in GetKey, except that the current row is not ticked
                ' automatically and DBNull tick cells are skipped.
                If DGV.RowCount > 0 Then
                    ReDim AllSelectKala(-1)
                    For I As Integer = 0 To DGV.RowCount - 1 Step 1
                        ' DBNull is tested first because comparing it with True would throw.
                        If DGV("Cln_Select", I).Value IsNot DBNull.Value Then
                            If DGV("Cln_Select", I).Value = True Or DGV("Cln_Select", I).Value = 1 Then
                                ReDim Preserve AllSelectKala(AllSelectKala.Length)
                                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", I).Value
                                AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", I).Value
                                AllSelectKala(AllSelectKala.Length - 1).KolCount = If(DGV("Cln_DefaultMon", I).Value Is DBNull.Value, 0, DGV("Cln_DefaultMon", I).Value)
                            End If
                        End If
                    Next
                    If AllSelectKala.Length = 0 Then
                        ReDim Preserve AllSelectKala(AllSelectKala.Length)
                        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).KolCount = If(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value Is DBNull.Value, 0, DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value)
                    End If
                    Call ParameterRGroupActivityWithDataBase(IIf(TxtPrRGrTypeInsert.Text = 0, "'Insert'", "'Update'"), True)
                End If
            End If
        Catch ex As Exception
            IdKala = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
        End Try
    End Sub
    ''' <summary>
    ''' Cancels by clearing whatever result the caller would read, meaning the single-pick values or
    ''' the AllSelectKala list, and then closes.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        If ChkAll.Visible = False Then
            IdKala = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
        ElseIf ChkAll.Visible = True Then
            ReDim AllSelectKala(-1)
        End If
        Me.Close()
    End Sub
    Private Sub RdoAval_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAval.CheckedChanged
        TxtSearch.Focus()
    End Sub
    Private Sub RdoAll_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAll.CheckedChanged
        TxtSearch.Focus()
    End Sub
    Private Sub ChkAll_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkAll.KeyDown
        Call GetKey(e)
    End Sub
    ''' <summary>
    ''' Opens the DefineUser dialog with Fnew set to True, resets Fnew afterwards, and reloads the
    ''' list.
    ''' </summary>
    Private Sub BtnNewP_Click(sender As Object, e As EventArgs)
        Try
            Fnew = True
            Using ob As New DefineUser
                ob.ShowDialog()
            End Using
            Fnew = False
            Call RefreshBank()
        Catch ex As Exception
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "User_List", System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
    Private Sub BtnNewP_KeyDown(sender As Object, e As KeyEventArgs)
        Call GetKey(e)
    End Sub
    ''' <summary>
    ''' Changes only rows that pass the current filter, since RowCount counts the rows in the view.
    ''' Each change raises DGV_CellValueChanged, so with the group fixed, unticking can put back
    ''' ticks on items that staff use.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked = True Then
            For I As Integer = 0 To DGV.RowCount - 1 Step 1
                DGV("Cln_Select", I).Value = True
            Next
        ElseIf ChkAll.Checked = False Then
            For I As Integer = 0 To DGV.RowCount - 1 Step 1
                DGV("Cln_Select", I).Value = False
            Next
        End If
    End Sub
    ''' <summary>
    ''' Any key other than Enter opens the group picker, seeded with the typed character. The
    ''' picker's result comes back through the shared Tmp_Namkala and IdKala. An empty name sets the
    ''' id to 0, which BtnOk_Click then refuses.
    ''' </summary>
    Private Sub TxtGroup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtGroup.KeyPress
        If e.KeyChar = Chr(13) Then Exit Sub
        Dim frm As CYVOVO.occupationalgroup_list = New CYVOVO.occupationalgroup_list
        frm.condition_State = True
        frm.TxtSearch.Text = e.KeyChar
        frm.ShowDialog()
        e.Handled = True
        TxtGroup.Focus()
        If Tmp_Namkala <> "" Then
            TxtGroup.Text = Tmp_Namkala
            TxtIdGroup.Text = IdKala
        Else
            TxtGroup.Text = ""
            TxtIdGroup.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' All commands run in one CommittableTransaction, so if any of them fails, all are rolled back
    ''' together. The multi path deletes every link of the group and then calls the procedure for
    ''' each pick, which leaves the group's links equal to the picks. The single path makes one call
    ''' with no delete. On success the form closes; on failure it reports the error and stays open.
    ''' </summary>
    Private Sub ParameterRGroupActivityWithDataBase(StateMentType As String, MultyInsertSelect As Boolean)
        Dim scope As New CommittableTransaction
        Try
            Dim Query As String = ""
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            ' The connection is opened before it is enlisted in the transaction.
            ConectionBank.EnlistTransaction(scope)
            If MultyInsertSelect Then
                Using Cmd As New SqlClient.SqlCommand("Delete SalaryGroupRParameter where GroupId=@GroupIdValue", ConectionBank)
                    Cmd.Parameters.AddWithValue("@GroupIdValue", TxtIdGroup.Text)
                    Cmd.CommandTimeout = 0
                    Cmd.ExecuteNonQuery()
                End Using
                For I As Integer = 0 To AllSelectKala.Length - 1
                    ' @Id and @GroupId both take the group id, and the statement type is placed in
                    ' the text as the quoted word chosen by the caller.
                    Query = " Declare @Id BIGINT = @GroupIdValue, 
                            @GroupId BIGINT = @GroupIdValue, 
                            @ParameterId BIGINT = @ParameterIdValue, 
                            @DefaultMon Decimal(38, 17) = @DefaultMonValue, 
                            @StatementType NVARCHAR(20) =" & StateMentType & "
                    Exec [dbo].[SalaryGroupRParameterInsertUpdateDelete] @Id, @GroupId, @ParameterId,@DefaultMon, @StatementType"
                    Using Cmd As New SqlClient.SqlCommand(Query, ConectionBank)
                        Cmd.Parameters.AddWithValue("@GroupIdValue", TxtIdGroup.Text)
                        Cmd.Parameters.AddWithValue("@ParameterIdValue", AllSelectKala(I).IdKala)
                        Cmd.Parameters.AddWithValue("@DefaultMonValue", AllSelectKala(I).KolCount)
                        Cmd.CommandTimeout = 0
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
            Else
                Query = "Declare @Id BIGINT = @GroupIdValue, 
                            @GroupId BIGINT = @GroupIdValue, 
                            @ParameterId BIGINT = @ParameterIdValue, 
                                @DefaultMon Decimal(38, 17) = @DefaultMonValue, 
                            @StatementType NVARCHAR(20) =" & StateMentType & "
                    Exec [dbo].[SalaryGroupRParameterInsertUpdateDelete] @Id, @GroupId, @ParameterId,@DefaultMon, @StatementType"
                Using Cmd As New SqlClient.SqlCommand(Query, ConectionBank)
                    Cmd.Parameters.AddWithValue("@GroupIdValue", TxtIdGroup.Text)
                    Cmd.Parameters.AddWithValue("@ParameterIdValue", IdKala)
                    Cmd.Parameters.AddWithValue("@DefaultMonValue", DefaultMon)
                    Cmd.CommandTimeout = 0
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            ' The commit comes before the connection is closed; after that, the group's links
            ' stand even if the staff copy below fails.
            scope.Commit()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            ' Staff are updated only when the group box is locked and the mode box holds 1. The
            ' copy runs in its own transaction.
            If TxtGroup.Enabled = False And TxtPrRGrTypeInsert.Text = 1 Then
                Call Insert_NewParametr_For_Personnel()
            End If
            Me.Close()
        Catch ex As Exception
            scope.Rollback()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' For each staff member already in the group, adds every item in AllSelectKala (in a single
    ''' pick, with ChkAll hidden, the one item IdKala) with its default amount as ExclusiveMoney,
    ''' unless that member already has the item; existing rows keep their amount. Example: 3 staff
    ''' and 4 items give 12 checks and at most 12 inserts.
    ''' Returns False after GetError on failure.
    ''' </summary>
    Private Function Insert_NewParametr_For_Personnel() As Boolean
        Dim scope As New CommittableTransaction
        Try
            Dim Dt As DataTable = New DataTable
            Dim tbx As DataTable = New DataTable
            Dt.Clear() : tbx.Clear()
            ' Returns each staff member of this group once; since the rows are filtered by
            ' GroupId, the max is always that same group id.
            Using DtaD As New SqlDataAdapter("select PersonnelId,max(GroupId) as GroupId from DefineSalaryPersonnel" &
                    " where GroupId=@GroupId group by PersonnelId", DataSource)
                DtaD.SelectCommand.Parameters.AddWithValue("@GroupId", TxtIdGroup.Text)
                DtaD.SelectCommand.CommandTimeout = 0
                DtaD.Fill(Dt)
            End Using
            ' With no staff, no command runs, and the empty transaction is committed, which
            ' returns True.
            If Dt.Rows.Count > 0 Then
                If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
                ConectionBank.EnlistTransaction(scope)
                Dim Picks As KalaSelect() = If(ChkAll.Visible, AllSelectKala, {New KalaSelect With {.IdKala = IdKala, .KolCount = DefaultMon}})
                For I As Integer = 0 To Dt.DefaultView.Count - 1
                    For W As Integer = 0 To Picks.Length - 1
                        ' The count check before the insert means that running the save again adds
                        ' only the missing staff/item pairs.
                        Using Cmd As New SqlClient.SqlCommand("IF ( SELECT count(Id) FROM DefineSalaryPersonnel WHERE PersonnelId = " &
                                                              Dt.DefaultView(I)("PersonnelId") & " and GroupId=" & Dt.DefaultView(I)("GroupId") &
                                                              " and ParameterId=" & Picks(W).IdKala & " ) =0 " &
                                                             "BEGIN  INSERT INTO DefineSalaryPersonnel" &
                                                             " (PersonnelId,GroupId,ParameterId,ExclusiveMoney) values  (@PersonnelId,@GroupId,@ParameterId,@ExclusiveMoney) END", ConectionBank)
                            Cmd.Parameters.AddWithValue("@PersonnelId", SqlDbType.BigInt).Value = Dt.DefaultView(I)("PersonnelId")
                            Cmd.Parameters.AddWithValue("@GroupId", SqlDbType.BigInt).Value = Dt.DefaultView(I)("GroupId")
                            Cmd.Parameters.AddWithValue("@ParameterId", SqlDbType.BigInt).Value = Picks(W).IdKala
                            Cmd.Parameters.AddWithValue("@ExclusiveMoney", SqlDbType.BigInt).Value = Picks(W).KolCount
                            Cmd.ExecuteNonQuery()
                            Cmd.Parameters.Clear()
                        End Using
                    Next
                Next
            End If
            scope.Commit()
            scope.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            scope.Rollback()
            scope.Dispose()
            Call GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, Me.Name, System.Reflection.MethodBase.GetCurrentMethod().Name)
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Acts only on the amount column. Text that CheckDigitWithOutpoint rejects becomes 0, and so
    ''' does a value of zero or below. Text longer than 3 characters is reformatted with thousands
    ''' separators, so 1234 becomes 1,234 with the caret sent to the end; shorter text is passed
    ''' through CDbl, so 05 becomes 5. Each assignment raises this event again.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_dgv.TextChanged
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DefaultMon").Index Then
            If CheckDigitWithOutpoint(txt_dgv.Text) = False Then
                txt_dgv.Text = 0
            End If
            If txt_dgv.Text <= 0 Then
                txt_dgv.Text = 0
            End If
            If txt_dgv.Text.Length > 3 Then
                Dim Str As String = ""
                SendKeys.Send("{end}")
                Str = Format(txt_dgv.Text.Replace(",", ""))
                txt_dgv.Text = Format(Val(Str), "###,###,###")
            Else
                txt_dgv.Text = CDbl(txt_dgv.Text)
            End If

        End If
    End Sub

    Private Sub DGV_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellContentClick
    End Sub
    ''' <summary>
    ''' Storing the editor in the WithEvents field moves the TextChanged handler to the editor the
    ''' grid opened now.
    ''' </summary>
    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    ''' <summary>
    ''' When the group is fixed, unticking an item that staff of this group already use is reverted
    ''' with a message. The changed row is checked; its unticked cell holds 0, as the bound Selected1
    ''' is an integer, or DBNull.
    ''' </summary>
    Private Sub DGV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        Try
            If Not TxtGroup.Enabled Then
                If DGV.Columns("Cln_Select") IsNot Nothing AndAlso e.ColumnIndex = DGV.Columns("Cln_Select").Index Then
                    If DGV("Cln_Select", e.RowIndex).Value Is DBNull.Value OrElse DGV("Cln_Select", e.RowIndex).Value = 0 Then
                        ' Asks the database whether any staff row of this group uses the item.
                        If Chek_ExistenceParametr_In_DefineSalaryPersonnel(DGV("Cln_IdP", e.RowIndex).Value) Then
                            MessageBox.Show("به دلیل استفاده از پارامتر حقوقی مورد نظر برای پرسنل، امکان حذف  وجود ندارد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Setting True raises this event again, but the new value is no longer
                            ' 0 or DBNull, so the check does not repeat.
                            DGV("Cln_Select", e.RowIndex).Value = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    
    ''' <summary>
    ''' Counts the DefineSalaryPersonnel rows for this group and parameter and returns True when the
    ''' count is above 0. The connection is closed on both paths, and an error returns False, which
    ''' lets the untick stand.
    ''' </summary>
    Private Function Chek_ExistenceParametr_In_DefineSalaryPersonnel(ParameterId As Int64) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Dim qty As Int64
            Using Cmd As New SqlClient.SqlCommand("select count(*) " &
                                                 " from DefineSalaryPersonnel " &
                                                  " where GroupId=@GroupId" &
                                                   " and ParameterId=" & ParameterId, ConectionBank)
                Cmd.Parameters.AddWithValue("@GroupId", TxtIdGroup.Text)
                qty = Cmd.ExecuteScalar
            End Using
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            If qty > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
            Return False
        End Try
    End Function
End Class
