' This form assigns salary parameters to a person. The user picks a job group and a person, the
' group's salary parameters load into a grid with amounts and selection flags, and the chosen rows
' are written back through a stored procedure. Picking a group runs GetParameter, which fills Ds
' through Dta and binds DGV to dv; the search box filters dv, and Enter, F2 or BtnOk gather the
' choice before PersonnelRGroupActivityWithDataBase saves it in one transaction and closes the
' form. ChkAll.Visible switches between single-row mode (IdKala, Tmp_Namkala, DefaultMon) and
' multi-row mode (AllSelectKala). TxtPrRGrTypeInsert picks the query shape and the statement type:
' 0 for insert, anything else for update.
Imports System.Data.SqlClient
Public Class PersonnelRGroup
    ''' <summary>
    ''' Dta is kept after GetParameter so RefreshBank (F5) can re-run the same query into Ds; dv is
    ''' the view the grid is bound to and the one the search box filters.
    ''' </summary>
    Dim dv As New DataView, Ds As New DataSet, Dta As New SqlDataAdapter
    ''' <summary>
    ''' Amount sent with a single-row save; it comes from the current row's Cln_DefaultMon cell.
    ''' </summary>
    Dim DefaultMon As Decimal = 0
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Draws a column caption and a 1-based row number near the grid's right edge on every row
    ''' repaint, then highlights rows flagged as selected.
    ''' </summary>
    Private Sub DGV_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            ' RowIndex is zero-based, so the first row shows 1 and the tenth row shows 10.
            e.Graphics.DrawString(e.RowIndex + 1, DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using
        ' A Cln_Selected value of 1 marks a row the query reported as already linked; its three
        ' visible cells are painted light blue.
        If DGV("Cln_Selected", e.RowIndex).Value = 1 Then
            DGV.Rows(e.RowIndex).Cells("Cln_Nam").Style.BackColor = Color.LightSkyBlue
            DGV.Rows(e.RowIndex).Cells("Cln_DefaultMon").Style.BackColor = Color.LightSkyBlue
            DGV.Rows(e.RowIndex).Cells("Cln_Select").Style.BackColor = Color.LightSkyBlue
        End If
    End Sub
    ''' <summary>
    ''' Builds the parameter list for one group and rebinds the grid. Both query shapes return the
    ''' same five columns, so the grid's columns fit either mode.
    ''' </summary>
    Private Sub GetParameter(SelectedGroupId As Int64)
        Try
            Ds.Clear()
            ' The previous adapter is disposed before a new one replaces it, so only one adapter
            ' is alive at a time.
            If Not Dta Is Nothing Then Dta.Dispose()
            Dim stQ As String = ""
            ' Insert mode: the join keeps only this group's rows, so every row gets Selected 1 and
            ' DefaultMon sums the group's amounts per parameter. For example, parameter 3 listed
            ' twice for the group with 100 and 50 shows 150.
            If TxtPrRGrTypeInsert.Text = 0 Then
                stQ = "Declare @SelectedGroupId as bigint Set @SelectedGroupId=" & SelectedGroupId & " Select SalaryParameter.ParameterId,SalaryParameter.ParameterName,sum(cast((case when GroupId=@SelectedGroupId then DefaultMon else 0 end ) as float)) as DefaultMon,max((case when GroupId=@SelectedGroupId then 1 else 0 end)) as Selected,max((case when GroupId=@SelectedGroupId then 1 else 0 end)) as Selected1  from SalaryGroupRParameter inner JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryGroupRParameter.ParameterId and GroupId = @SelectedGroupId group by SalaryParameter.ParameterId ,SalaryParameter.ParameterName"

            Else
                ' Update mode is two queries joined by UNION ALL. The first returns every
                ' parameter of the group with the person's ExclusiveMoney, or 0 and Selected 0
                ' when the person has no row for it. The second adds parameters the person holds
                ' that are not in this group but appear in SalaryGroupRParameter under another
                ' group. For example, if the group has parameters 1 and 2 and the person holds 2
                ' at 500 and 9 at 300, the rows are 1→0/0, 2→500/1 and 9→300/1.
                stQ = "Declare @SelectedGroupId as bigint ;DECLARE @SelectedPersonnelId AS BIGINT;Set @SelectedGroupId=" & SelectedGroupId & "; SET @SelectedPersonnelId = @PersonnelIdValue SELECT SalaryParameter.ParameterId " + _
                ",SalaryParameter.ParameterName " + _
                ",max(cast(( CASE WHEN DefineSalaryPersonnel.PersonnelId = @SelectedPersonnelId " + _
                "THEN ExclusiveMoney " + _
                "ELSE 0 " + _
                "END ) AS FLOAT)) AS DefaultMon " + _
                ",max(( CASE WHEN DefineSalaryPersonnel.PersonnelId = @SelectedPersonnelId THEN 1 ELSE 0 END )) AS Selected " + _
                ",max(( CASE WHEN DefineSalaryPersonnel.PersonnelId = @SelectedPersonnelId THEN 1 ELSE 0 END )) AS Selected1 " + _
                "FROM SalaryGroupRParameter inner JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryGroupRParameter.ParameterId and SalaryGroupRParameter.GroupId = @SelectedGroupId " + _
                "LEFT JOIN DefineSalaryPersonnel ON DefineSalaryPersonnel.ParameterId = SalaryGroupRParameter.ParameterId " + _
                "GROUP BY SalaryParameter.ParameterId " + _
                ",SalaryParameter.ParameterName" + _
                " union all " + _
                "SELECT SalaryParameter.ParameterId " + _
                ",SalaryParameter.ParameterName" + _
                " ,max(cast(( CASE WHEN DefineSalaryPersonnel.PersonnelId = @SelectedPersonnelId" + _
                " THEN ExclusiveMoney" + _
                " ELSE 0" + _
                " END ) AS FLOAT)) AS DefaultMon" + _
                " ,max(( CASE WHEN DefineSalaryPersonnel.PersonnelId = @SelectedPersonnelId THEN 1 ELSE 0 END )) AS Selected" + _
                " ,max(( CASE WHEN DefineSalaryPersonnel.PersonnelId = @SelectedPersonnelId THEN 1 ELSE 0 END )) AS Selected1" + _
                " FROM SalaryGroupRParameter" + _
                " LEFT JOIN SalaryParameter ON SalaryParameter.ParameterId = SalaryGroupRParameter.ParameterId" + _
                " LEFT JOIN DefineSalaryPersonnel ON DefineSalaryPersonnel.ParameterId = SalaryGroupRParameter.ParameterId" + _
                " WHERE  DefineSalaryPersonnel.PersonnelId=@SelectedPersonnelId AND  SalaryParameter.ParameterId " + _
                " NOT IN (	SELECT ParameterId" + _
                " FROM SalaryGroupRParameter " + _
                " WHERE GroupId=@SelectedGroupId" + _
                ")" + _
                " GROUP BY SalaryParameter.ParameterId" + _
                " ,SalaryParameter.ParameterName"
            End If
            Dta = New SqlDataAdapter(stQ, DataSource)
            ' Added in both modes, but only the update-mode text reads @PersonnelIdValue.
            Dta.SelectCommand.Parameters.AddWithValue("@PersonnelIdValue", TxtPersonelId.Text)
            Dta.Fill(Ds, "ParameterRGroup_List")
            ' With auto-generation off, only the columns defined on the grid are shown.
            DGV.AutoGenerateColumns = False
            dv = Ds.Tables("ParameterRGroup_List").DefaultView
            DGV.DataSource = dv
        Catch ex As Exception
            ' A load failure is reported and the form closes, because there is nothing to choose
            ' from.
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ParameterRGroup_List", "GetUser")
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the adapter built by the last GetParameter call. Clearing TxtSearch fires
    ''' TextChanged, which drops the row filter.
    ''' </summary>
    Private Sub RefreshBank()
        Try
            Ds.Clear()
            Dta.Fill(Ds, "ParameterRGroup_List")
            TxtSearch.Text = ""
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ParameterRGroup_List", "RefreshBank")
        End Try
    End Sub
    ''' <summary>
    ''' Up and Down keep focus in the search box while moving the grid's current row, with
    ''' wraparound: Down on the last row goes to row 0 and Up on row 0 goes to the last row. The
    ''' remaining keys then go to GetKey.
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
        GetKey(e)
    End Sub
    ''' <summary>
    ''' RdoAval filters by prefix and RdoAll by substring. Quotes are doubled for the DataView
    ''' expression, so typing ab gives ParameterName Like 'ab%'. If neither button is checked, the
    ''' filter is left as it was.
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
                DGV.Sort(DGV.Columns.Item(0), System.ComponentModel.ListSortDirection.Ascending)
            End If
        Catch ex As Exception
            ' An expression the DataView rejects falls back to showing all rows.
            dv.RowFilter = ""
        End Try
        ' After filtering, the current cell moves to the first row whose first-column text
        ' contains the search text and starts with the same character. A search for Ba stops at
        ' Base pay but not at Tax Ba. A single-row result skips this loop.
        If DGV.RowCount > 1 And TxtSearch.Text <> "" Then
            For i As Integer = 0 To DGV.RowCount - 1
                Dim A As String = DGV(0, i).Value.ToString
                Dim str As String = TxtSearch.Text
                If A.Contains(TxtSearch.Text.Trim) And A(0).ToString = str(0).ToString Then
                    DGV.CurrentCell = DGV(0, i)
                    Exit Sub
                End If
            Next
            ' When no row matches, the first cell is selected and then deselected.
            DGV(0, 0).Selected = True
            DGV(0, 0).Selected = False
        End If

    End Sub

    ''' <summary>
    ''' Each time the form is activated, focus returns to the search box with the caret at the end.
    ''' Blanking and restoring the text fires TextChanged again, so the filter and row positioning
    ''' are re-applied.
    ''' </summary>
    Private Sub PersonnelRGroup_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TxtSearch.Focus()
        SendKeys.Send("{End}")
        Dim TextSearch As String = TxtSearch.Text.Trim
        TxtSearch.Text = ""
        TxtSearch.Text = TextSearch
    End Sub

    Private Sub PersonnelRGroup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' The shared result variables are reset so a pick left over from an earlier dialog is not read
    ''' as this form's answer. In multi-row mode the selection array is emptied too.
    ''' </summary>
    Private Sub PersonnelRGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IdKala = 0
        Tmp_Namkala = ""
        Tmp_OneGroup = ""
        Tmp_TwoGroup = ""
        If ChkAll.Visible = True Then
            ReDim AllSelectKala(-1)
        End If
        DGV.Sort(DGV.Columns.Item(0), System.ComponentModel.ListSortDirection.Ascending)
        DGV.Columns.Item("Cln_Nam").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Dim Tmp_kl As String = TxtSearch.Text
        ' A stored default of 0 means prefix search and 1 means substring search; any other value
        ' keeps the buttons as they are, and an exception falls back to prefix search.
        Dim DefaultTp As String = GetDefault("ALL")
        Try
            Select Case DefaultTp
                Case "0"
                    RdoAval.Checked = True
                Case "1"
                    RdoAll.Checked = True
            End Select
            TxtSearch.Text = Tmp_kl
            SendKeys.Send("{END}")
        Catch ex As Exception
            RdoAval.Checked = True
        End Try
        ' In update mode the grid loads at once for the group already in TxtIdGroup, which the
        ' caller must have set. In insert mode the grid stays empty until a group is picked.
        If TxtPrRGrTypeInsert.Text = 1 Then
            GetParameter(TxtIdGroup.Text)
        End If
    End Sub
    ''' <summary>
    ''' Key dispatcher shared by every control's KeyDown. In single-row mode, Escape clears the
    ''' results and closes, and Enter only stores the current row's id, name and amount before
    ''' closing, without saving. In multi-row mode, Enter collects the rows and saves them. F2, F4
    ''' and F5 work in both modes.
    ''' </summary>
    Private Sub GetKey(e As KeyEventArgs)
        If ChkAll.Visible = False Then
            If e.KeyCode = Keys.Escape Then
                IdKala = 0
                Tmp_Namkala = ""
                Tmp_OneGroup = ""
                Tmp_TwoGroup = ""
                Close()
            ElseIf e.KeyCode = Keys.F1 Then
                Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
            ElseIf e.KeyCode = Keys.Enter Then
                Try
                    If DGV.RowCount > 0 Then
                        IdKala = CType(DGV("Cln_IdP", DGV.CurrentRow.Index).Value.ToString, Int64)
                        Tmp_Namkala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value.ToString
                        DefaultMon = DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value
                        Close()
                    End If
                Catch ex As Exception
                    IdKala = 0
                    Tmp_Namkala = ""
                    Tmp_OneGroup = ""
                    Tmp_TwoGroup = ""
                    Close()
                End Try
            End If
        ElseIf ChkAll.Visible = True Then
            If e.KeyCode = Keys.Escape Then
                ReDim AllSelectKala(-1)
                Close()
            ElseIf e.KeyCode = Keys.F1 Then
                Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "Emkanat.htm")
            ElseIf e.KeyCode = Keys.Enter Then
                Try
                    ' The current row is ticked first, and the filter is cleared so rows hidden by
                    ' the search are also collected.
                    DGV("Cln_Select", DGV.CurrentRow.Index).Value = True
                    dv.RowFilter = ""
                    If DGV.RowCount > 0 Then
                        ReDim AllSelectKala(-1)
                        For i As Integer = 0 To DGV.RowCount - 1
                            ' A select cell may hold Boolean True or the integer 1 from the
                            ' query's Selected column, so both values count.
                            If DGV("Cln_Select", i).Value = True Or DGV("Cln_Select", i).Value = 1 Then
                                ' The array grows by one element per ticked row; ReDim to -1 is
                                ' the empty starting state.
                                ReDim Preserve AllSelectKala(AllSelectKala.Length)
                                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).KolCount = DGV("Cln_DefaultMon", i).Value
                            End If
                        Next
                        ' If nothing was collected, the current row alone is saved.
                        If AllSelectKala.Length = 0 Then
                            ReDim Preserve AllSelectKala(AllSelectKala.Length)
                            AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", DGV.CurrentRow.Index).Value
                            AllSelectKala(AllSelectKala.Length - 1).KolCount = DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value
                        End If
                        ' The statement type is wrapped in SQL quotes because it is spliced into
                        ' the command text as a literal.
                        PersonnelRGroupActivityWithDataBase(IIf(TxtPrRGrTypeInsert.Text = 0, "'Insert'", "'Update'"), True)
                    Else
                        Close()
                    End If
                Catch ex As Exception
                    ReDim AllSelectKala(-1)
                    Close()
                End Try
            End If
        End If
        ' F2 and F4 act only while their buttons are enabled, so a disabled button cannot be
        ' triggered from the keyboard.
        If e.KeyCode = Keys.F2 Then
            If BtnOk.Enabled = True Then
                BtnOk_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If BtnExit.Enabled = True Then
                BtnExit_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshBank()
        End If
    End Sub

    Private Sub BtnExit_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnExit.KeyDown
        GetKey(e)
    End Sub

    Private Sub BtnOk_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnOk.KeyDown
        GetKey(e)
    End Sub

    Private Sub RdoAll_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAll.KeyDown
        GetKey(e)
    End Sub
    Private Sub RdoAval_KeyDown(sender As Object, e As KeyEventArgs) Handles RdoAval.KeyDown
        GetKey(e)
    End Sub

    Private Sub SaveEdit()
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            ' Saving requires a chosen group, and TxtIdGroup holds 0 when none is picked. The
            ' filter is cleared next so that hidden rows take part.
            If TxtIdGroup.Text = 0 Then
                MessageBox.Show("گروه شغلی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            dv.RowFilter = ""
            If ChkAll.Visible = False Then
                If DGV.RowCount > 0 Then
                    IdKala = CType(DGV("Cln_IdP", DGV.CurrentRow.Index).Value.ToString, Int64)
                    Tmp_Namkala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value.ToString
                    ' A null amount is stored as 0 so CDec never sees DBNull.
                    DefaultMon = If(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value Is DBNull.Value, CDec(0), CDec(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value))
                    PersonnelRGroupActivityWithDataBase(IIf(TxtPrRGrTypeInsert.Text = 0, "'Insert'", "'Update'"), False)
                End If
            ElseIf ChkAll.Visible = True Then
                If DGV.RowCount > 0 Then
                    ReDim AllSelectKala(-1)
                    For i As Integer = 0 To DGV.RowCount - 1
                        ' Rows whose select cell was never set hold DBNull and are skipped before
                        ' the True or 1 test.
                        If Not DGV("Cln_Select", i).Value Is DBNull.Value Then
                            If DGV("Cln_Select", i).Value = True Or DGV("Cln_Select", i).Value = 1 Then
                                ReDim Preserve AllSelectKala(AllSelectKala.Length)
                                AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", i).Value
                                AllSelectKala(AllSelectKala.Length - 1).KolCount = If(DGV("Cln_DefaultMon", i).Value Is DBNull.Value, CDec(0), CDec(DGV("Cln_DefaultMon", i).Value))
                            End If
                        End If
                    Next
                    If AllSelectKala.Length = 0 Then
                        ReDim Preserve AllSelectKala(AllSelectKala.Length)
                        AllSelectKala(AllSelectKala.Length - 1).Namekala = DGV("Cln_Nam", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).IdKala = DGV("Cln_IdP", DGV.CurrentRow.Index).Value
                        AllSelectKala(AllSelectKala.Length - 1).KolCount = If(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value Is DBNull.Value, CDec(0), CDec(DGV("Cln_DefaultMon", DGV.CurrentRow.Index).Value))
                    End If
                    ' Unlike Enter in GetKey, this path does not tick the current row first, so
                    ' the current row is saved only when nothing else is ticked.
                    PersonnelRGroupActivityWithDataBase(IIf(TxtPrRGrTypeInsert.Text = 0, "'Insert'", "'Update'"), True)
                End If
            End If
        Catch ex As Exception
            ' Any failure silently clears the single-row results, and the form stays open.
            IdKala = 0
            Tmp_Namkala = ""
            Tmp_OneGroup = ""
            Tmp_TwoGroup = ""
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the results of the active mode, so the caller reads nothing as chosen, then
    ''' closes.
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
        Close()
    End Sub

    ''' <summary>
    ''' Switching search mode only moves focus back to the search box; the filter is re-applied on
    ''' the next text change.
    ''' </summary>
    Private Sub RdoAval_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAval.CheckedChanged
        TxtSearch.Focus()
    End Sub

    Private Sub RdoAll_CheckedChanged(sender As Object, e As EventArgs) Handles RdoAll.CheckedChanged
        TxtSearch.Focus()
    End Sub
    Private Sub ChkAll_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkAll.KeyDown
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Fnew is true only while DefineUser is open; the list is then reloaded through the last
    ''' adapter.
    ''' </summary>
    Private Sub BtnNewP_Click(sender As Object, e As EventArgs)
        Try
            Fnew = True
            Using Ge As New DefineUser
                Ge.ShowDialog()
            End Using
            Fnew = False
            RefreshBank()
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "User_List", "BtnNewP_Click")
        End Try
    End Sub

    Private Sub BtnNewP_KeyDown(sender As Object, e As KeyEventArgs)
        GetKey(e)
    End Sub

    ''' <summary>
    ''' Ticks or unticks the select cell of every row the grid currently shows, so rows hidden by
    ''' the search filter keep their state.
    ''' </summary>
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked = True Then
            For i As Integer = 0 To DGV.RowCount - 1
                DGV("Cln_Select", i).Value = True
            Next
        ElseIf ChkAll.Checked = False Then
            For i As Integer = 0 To DGV.RowCount - 1
                DGV("Cln_Select", i).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Any key except Enter opens the group list seeded with the typed character. That dialog
    ''' reports its pick through the shared Tmp_Namkala and IdKala variables, which are read after
    ''' it closes. Marking the key handled keeps the character out of TxtGroup, and a successful
    ''' pick reloads the grid for that group.
    ''' </summary>
    Private Sub TxtGroup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtGroup.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Dim F As New occupationalgroup_list
        F.TxtSearch.Text = e.KeyChar
        F.ShowDialog()
        F.Dispose()
        e.Handled = True
        TxtGroup.Focus()
        If Tmp_Namkala <> "" Then
            TxtGroup.Text = Tmp_Namkala
            TxtIdGroup.Text = IdKala
            GetParameter(IdKala)
        Else
            ' No pick resets the group id to 0, which BtnOk_Click treats as no group chosen.
            TxtGroup.Text = ""
            TxtIdGroup.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Writes the chosen parameters inside one CommittableTransaction on ConectionBank. Multi-row
    ''' mode first deletes all of the person's DefineSalaryPersonnel rows and then calls the
    ''' procedure once per AllSelectKala entry. Single-row mode makes one call with IdKala and
    ''' DefaultMon. On success it commits, closes the connection and the form; on failure it rolls
    ''' back, including the delete, and leaves the form open.
    ''' </summary>
    Private Sub PersonnelRGroupActivityWithDataBase(StateMentType As String, MultyInsertSelect As Boolean)
        Dim MainTransaction As New Transactions.CommittableTransaction()
        Try
            Dim stQ As String = ""
            ' The connection must be open before it can enlist, and every command that follows
            ' runs inside MainTransaction.
            If ConectionBank.State <> ConnectionState.Open Then
                ConectionBank.Open()
            End If
            ConectionBank.EnlistTransaction(MainTransaction)
            If MultyInsertSelect = True Then
                Using Cmd As New SqlClient.SqlCommand("Delete DefineSalaryPersonnel where PersonnelId=@PersonnelIdValue", ConectionBank)
                    Cmd.Parameters.AddWithValue("@PersonnelIdValue", TxtPersonelId.Text)
                    ' A timeout of 0 lets the command wait without limit.
                    Cmd.CommandTimeout = 0
                    Cmd.ExecuteNonQuery()
                End Using
                For i As Integer = 0 To AllSelectKala.Length - 1 Step 1
                    ' @Id and @GroupId both take the group id. The amount is declared as
                    ' Decimal(38, 17), and the quoted statement type becomes @StatementType.
                    stQ = " Declare @Id BIGINT = @IdValue, 
                                         @PersonnelId    bigint=@PersonnelIdValue,
                            @GroupId BIGINT = @GroupIdValue, 
                            @ParameterId BIGINT = @ParameterIdValue, 
                            @ExclusiveMoney Decimal(38, 17) = @ExclusiveMoneyValue, 
                            @StatementType NVARCHAR(20) =" & StateMentType & "
                    Exec [dbo].[DefineSalaryPersonnelInsertUpdateDelete] @Id,@PersonnelId , @GroupId, @ParameterId,@ExclusiveMoney, @StatementType"
                    Using Cmd As New SqlClient.SqlCommand(stQ, ConectionBank)
                        Cmd.Parameters.AddWithValue("@IdValue", TxtIdGroup.Text)
                        Cmd.Parameters.AddWithValue("@PersonnelIdValue", TxtIdPeople.Text)
                        Cmd.Parameters.AddWithValue("@GroupIdValue", TxtIdGroup.Text)
                        Cmd.Parameters.AddWithValue("@ParameterIdValue", AllSelectKala(i).IdKala)
                        Cmd.Parameters.AddWithValue("@ExclusiveMoneyValue", AllSelectKala(i).KolCount)
                        Cmd.CommandTimeout = 0
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
            Else
                stQ = "Declare @Id BIGINT = @IdValue, 
                                    @PersonnelId    bigint=@PersonnelIdValue,
                            @GroupId BIGINT = @GroupIdValue, 
                            @ParameterId BIGINT = @ParameterIdValue, 
                                @ExclusiveMoney Decimal(38, 17) = @ExclusiveMoneyValue, 
                            @StatementType NVARCHAR(20) =" & StateMentType & "
                    Exec [dbo].[DefineSalaryPersonnelInsertUpdateDelete] @Id,@PersonnelId , @GroupId, @ParameterId,@ExclusiveMoney, @StatementType"
                Using Cmd As New SqlClient.SqlCommand(stQ, ConectionBank)
                    Cmd.Parameters.AddWithValue("@IdValue", TxtIdGroup.Text)
                    Cmd.Parameters.AddWithValue("@PersonnelIdValue", TxtIdPeople.Text)
                    Cmd.Parameters.AddWithValue("@GroupIdValue", TxtIdGroup.Text)
                    Cmd.Parameters.AddWithValue("@ParameterIdValue", IdKala)
                    Cmd.Parameters.AddWithValue("@ExclusiveMoneyValue", DefaultMon)
                    Cmd.CommandTimeout = 0
                    Cmd.ExecuteNonQuery()
                End Using
            End If
            MainTransaction.Commit()
            MainTransaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            Me.Close()
        Catch ex As Exception
            ' Rolling back undoes the delete too, so a failed save leaves the person's earlier
            ' rows in place.
            MainTransaction.Rollback()
            MainTransaction.Dispose()
            If ConectionBank.State = ConnectionState.Open Then
                ConectionBank.Close()
            End If
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "ParameterRGroup_List", "ParameterRGroupActivityWithDataBase")
        End Try
    End Sub
    ''' <summary>
    ''' Holds the grid's text editor so its TextChanged can format amounts. The object created here
    ''' is replaced when DGV_EditingControlShowing assigns the real editor.
    ''' </summary>
    Friend WithEvents txt_dgv As DataGridViewTextBoxEditingControl = New DataGridViewTextBoxEditingControl()
    ''' <summary>
    ''' Only edits in the amount column are handled. Text that fails the digit check becomes 0, and
    ''' so does a negative value. Text longer than three characters has its commas removed and is
    ''' regrouped with thousands separators while the caret goes to the end, so 12345 becomes
    ''' 12,345. Shorter text is normalized through CDbl.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(sender As Object, e As EventArgs) Handles txt_dgv.TextChanged
        If DGV.CurrentCell.ColumnIndex = DGV.Columns("Cln_DefaultMon").Index Then
            If CheckDigitWithOutpoint(txt_dgv.Text) = False Then
                txt_dgv.Text = 0
            End If
            If CDbl(txt_dgv.Text) < 0 Then
                txt_dgv.Text = 0
            End If
            If txt_dgv.Text.Length > 3 Then
                Dim res As String = ""
                SendKeys.Send("{end}")
                res = Format(txt_dgv.Text.Replace(",", ""), "")
                txt_dgv.Text = Format(Val(res), "###,###,###")
            Else
                txt_dgv.Text = CDbl(txt_dgv.Text)
            End If
        End If
    End Sub

    Private Sub DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the people list seeded with the typed key. The extra condition lists only people with
    ''' no DefineSalaryPersonnel rows, and the list's new-person button is enabled. The pick comes
    ''' back through the shared IdKala and Tmp_Namkala, and the grid is not reloaded.
    ''' </summary>
    Private Sub TxtPeopleRG_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPeopleRG.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        Dim F As New People_List
        F.TxtSearch.Text = e.KeyChar
        F.SalaryPersonnel_Conditon = " AND Define_People.Id not in (select distinct PersonnelId  from DefineSalaryPersonnel) "
        F.BtnNewP.Enabled = True
        F.ShowDialog()
        F.Dispose()
        e.Handled = True
        TxtPeopleRG.Focus()
        If Tmp_Namkala <> "" Then
            TxtPeopleRG.Text = Tmp_Namkala
            TxtIdPeople.Text = IdKala
        Else
            TxtPeopleRG.Text = ""
            TxtIdPeople.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Runs each time a cell editor appears. Assigning the WithEvents field moves the TextChanged
    ''' handler onto the editor now in use.
    ''' </summary>
    Private Sub DGV_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) _
      Handles DGV.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
End Class
