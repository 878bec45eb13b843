' Lets the user attach a list of Kala rows, with Kol and Joz quantities, to one Sabad for one or
' more customer groups, and writes them to SabadRowRAward and ListSabadRowRAward. Load sets up the
' grid columns from the global PartNumber and ExpState modes. In edit mode it also fills the
' controls and rows from the public fields and AllSelectKala. Typing in the grid or the Sabad box
' opens a picker dialog whose result is read back from shared module values, and
' txt_dgv_TextChanged keeps the paired quantity columns in step. BtnSave_Click validates the rows
' and the group choice, then calls Save for a new record or Edit for an existing IdLink, each
' inside one transaction.
Imports System.Data.SqlClient
Public Class FrmAddEditSabadRowRAward
    ''' <summary>
    ''' Chooses between the two save paths. False makes BtnSave_Click call Save. True makes Load
    ''' prefill and lock the Sabad and group controls, and makes saving call Edit with IdLink.
    ''' </summary>
    Public EditStat As Boolean = False
    ''' <summary>
    ''' Public fields the caller sets before the form is shown; Load copies IdSabad, SabadName and
    ''' GroupName into the controls only when EditStat is True.
    ''' </summary>
    Public IdSabad As Long = 0
    Public IdGroup As Long = 0
    ''' <summary>
    ''' Id of the SabadRowRAward row being edited; BtnSave_Click passes it to Edit, which updates
    ''' that row and replaces its ListSabadRowRAward rows.
    ''' </summary>
    Public IdLink As Long = 0
    Public SabadName As String = ""
    Public GroupName As String = ""
    Public Exdate As String = ""
    Dim strgroup As String = ""
    ''' <summary>
    ''' Ids of the checked customer groups as strings, rebuilt by ChkComGroup_CheckedValuesChanged.
    ''' Nothing means no group, which BtnSave_Click rejects, and Save writes one SabadRowRAward row
    ''' per entry.
    ''' </summary>
    Dim strArr As String()
    ''' <summary>
    ''' Loop variable for the group ids in Save.
    ''' </summary>
    Dim str As String = ""
    ''' <summary>
    ''' Edit-mode inputs: Activ and ActivDate go to ChkActive and ChkTime, and Date1 and Date2 fill
    ''' the date pickers only when ActivDate is True.
    ''' </summary>
    Public ActivDate As Boolean = False
    Public Activ As Boolean = False
    Public Date1 As String = ""
    Public Date2 As String = ""
#Region "Form_Event"

    Private Sub FrmAddEditSabadRowRAward_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChkComGroup.Enabled = True
        ' PartNumber = 1 shows only the batch column, while ExpState = 1 shows both the Shamsi
        ' expiry and batch columns. The same two globals later decide which extra columns Save and
        ' Edit write, so the grid and the SQL stay in step.
        If PartNumber = 1 Then
            DGV.Columns("Cln_Batch").Visible = True
            DGV.Columns("Cln_Batch").HeaderText = StrLabelBatchNam
        ElseIf ExpState = 1 Then
            DGV.Columns("Cln_ShamsiExp").Visible = True
            DGV.Columns("Cln_Batch").Visible = True
            DGV.Columns("Cln_Batch").HeaderText = StrLabelBatchNam
        End If
        ' Fills the group drop-down; if the query fails, GetGroup closes the form.
        GetGroup()
        If EditStat Then
            TxtSabad.Text = SabadName
            TxtIdSabad.Text = IdSabad
            ChkComGroup.Text = GroupName

            ' In edit mode the Sabad and group cannot change, because Edit only updates the flags,
            ' dates and item list of the existing IdLink row.
            TxtSabad.Enabled = False
            ChkComGroup.Enabled = False
            ChkActive.Checked = Activ
            ' Setting ChkTime raises ChkTime_CheckedChanged_1 when the state changes, and that
            ' handler puts GetDate(0) in both pickers. The stored dates are assigned after it so
            ' they are not overwritten.
            ChkTime.Checked = ActivDate
            If ActivDate = True Then
                FarsiDate1.ThisText = Date1
                FarsiDate2.ThisText = Date2
            End If

            ' Called directly because no user change has raised the event, so strArr is built from
            ' the combo's current checked values; BtnSave_Click refuses to save while strArr is
            ' Nothing.
            ChkComGroup_CheckedValuesChanged(Nothing, Nothing)
            If AllSelectKala.Length > 0 Then
                DGV.Rows.Clear()
                ' With the new-row placeholder switched off, each Rows.Add appends at the end, so
                ' RowCount - 1 indexes the row just added. It is switched back on after the loop
                ' so the user can add rows again.
                DGV.AllowUserToAddRows = False
                For i As Integer = 0 To AllSelectKala.Length - 1
                    DGV.Rows.Add()
                    ' str1 of each AllSelectKala entry fills Cln_Row, the value BtnSave_Click
                    ' checks for non-zero and for duplicates.
                    DGV("Cln_Row", DGV.RowCount - 1).Value = AllSelectKala(i).str1
                    DGV("Cln_Namkala", DGV.RowCount - 1).Value = AllSelectKala(i).Namekala
                    DGV("Cln_Batch", DGV.RowCount - 1).Value = AllSelectKala(i).Batch
                    DGV("Cln_ShamsiExp", DGV.RowCount - 1).Value = AllSelectKala(i).ShamsiExp
                    DGV("Cln_MiladiExp", DGV.RowCount - 1).Value = AllSelectKala(i).MiladiExp
                    DGV("Cln_DKol", DGV.RowCount - 1).Value = AllSelectKala(i).DK_KOL
                    DGV("Cln_DJoz", DGV.RowCount - 1).Value = AllSelectKala(i).DK_JOZ
                    DGV("Cln_Dk", DGV.RowCount - 1).Value = AllSelectKala(i).Dk
                    DGV("Cln_Kol", DGV.RowCount - 1).Value = AllSelectKala(i).Darsad1
                    DGV("Cln_JOZ", DGV.RowCount - 1).Value = AllSelectKala(i).Darsad2
                    DGV("Cln_IdKala", DGV.RowCount - 1).Value = AllSelectKala(i).IdKala

                Next
                DGV.AllowUserToAddRows = True
            End If
        End If

        ' The Kala name column takes whatever width the other columns leave.
        DGV.Columns("Cln_Namkala").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub
    ''' <summary>
    ''' Enter only moves focus to the group box; TxtKala_KeyPress ignores Enter, so no picker opens
    ''' for it.
    ''' </summary>
    Private Sub TxtSabad_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSabad.KeyDown
        If e.KeyCode = Keys.Enter Then
            ChkComGroup.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads nam and Id from Define_Group_P into a DataTable bound as the group drop-down source.
    ''' Any failure is logged through GetError and closes the form.
    ''' </summary>
    Private Sub GetGroup()
        Try

            Dim TBL As New DataTable
            Dim SDA As New SqlDataAdapter("SELECT nam, Id FROM Define_Group_P", DataSource)
            SDA.Fill(TBL)
            ChkComGroup.DropDownDataSource = TBL
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "People_List", "GetGroup")
            Me.Close()
        End Try
    End Sub

#End Region
#Region "DataGridView_Event"

    ''' <summary>
    ''' After the column at index 0 is edited to a value, focus moves by simulated keys: three
    ''' Shift+Tab steps on any row but the last, and one Tab on the last. After the column at index
    ''' 5, focus moves one Shift+Tab. Exceptions from these checks are ignored.
    ''' </summary>
    Private Sub DGV_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        Try
            If e.ColumnIndex = 0 Then
                If (DGV(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value) Or DGV(e.ColumnIndex, e.RowIndex).Value <> "" Then

                    If Not e.RowIndex = DGV.RowCount - 1 Then
                        For i As Integer = 1 To 3
                            SendKeys.Send("+{TAB}")
                        Next
                    Else
                        SendKeys.Send("{TAB}")
                    End If
                End If
            ElseIf e.ColumnIndex = 5 Then
                If (DGV(e.ColumnIndex, e.RowIndex).Value IsNot DBNull.Value) Or DGV(e.ColumnIndex, e.RowIndex).Value <> "" Then
                    SendKeys.Send("+{TAB}")
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the grid's current text editor in txt_dgv, so its KeyDown, KeyPress and TextChanged
    ''' handlers here apply to whichever cell is being edited.
    ''' </summary>
    Private Sub DGV_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV.EditingControlShowing
        txt_dgv = CType(e.Control, DataGridViewTextBoxEditingControl)
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter is turned into Tab so it moves to the next cell instead of the next row.
                e.Handled = True
                SendKeys.Send("{Tab}")
            Case Keys.Delete
                e.Handled = True
                ' The trailing new row cannot be removed, so its cells are blanked instead; any
                ' other current row is deleted outright.
                If Not DGV.CurrentRow.Index = DGV.RowCount - 1 Then
                    DGV.Rows.RemoveAt(DGV.CurrentRow.Index)
                Else
                    DGV("Cln_Row", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_IdKala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the caption string near the right edge at a fixed y of 6, and the 1-based row number
    ''' at the same x offset inside each row's bounds. For the third row, e.RowIndex 2 is drawn as
    ''' "3".
    ''' </summary>
    Private Sub DGV_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGV.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DGV.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString("رديف", DGV.DefaultCellStyle.Font, b, DGV.Size.Width - 40, 6)
            e.Graphics.DrawString(CStr(e.RowIndex + 1), DGV.DefaultCellStyle.Font, b, e.RowBounds.Location.X + DGV.Size.Width - 40, e.RowBounds.Location.Y)
        End Using

    End Sub
    ''' <summary>
    ''' While the column at index 5 or 6 is edited on a row with no Kala name, the key is swallowed
    ''' and the row's pick-related cells are cleared, so quantities cannot be typed before a Kala is
    ''' chosen. Trim of an empty cell gives "", so both empty and Nothing names count.
    ''' </summary>
    Private Sub txt_dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_dgv.KeyDown
        Try
            If DGV.CurrentCell.ColumnIndex = 5 Or DGV.CurrentCell.ColumnIndex = 6 Then
                If Trim(DGV("Cln_Namkala", DGV.CurrentRow.Index).Value) = "" Then
                    e.Handled = True
                    DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Row", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_IdKala", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_Dk", DGV.CurrentRow.Index).Value = False
                    DGV("Cln_Kol", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = ""
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' In the column at index 1 the typed character is never entered. It becomes the starting
    ''' search text of a picker dialog, and the result is read from shared values after the dialog
    ''' closes.
    ''' </summary>
    Private Sub txt_dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_dgv.KeyPress
        If DGV.CurrentCell.ColumnIndex = 1 Then
            e.Handled = True
            ' Kala_Anbar_List_M is used when batch or expiry tracking is on, since those modes
            ' also read BatchNumber and the expiry values afterwards; otherwise Kala_List is used.
            If (ExpState = 1 Or PartNumber = 1) = True Then
                Dim FE As New Kala_Anbar_List_M
                FE.TxtSearch.Text = e.KeyChar
                FE.TxtStateShowKala.Text = 0
                FE.ShowDialog()
            Else
                Dim FE As New Kala_List
                FE.TxtSearch.Text = e.KeyChar
                FE.ShowDialog()
            End If
            DGV.Focus()
            ' An empty Tmp_Namkala after the dialog is taken as no choice: the row is left
            ' unchanged and the selection moves to Cln_Row.
            If Tmp_Namkala <> "" Then
                DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = Tmp_Namkala
                ' DK decides in txt_dgv_TextChanged whether the second quantity is derived, and
                ' DK_KOL and DK_JOZ become the Cln_Kol and Cln_JOZ ratio used there.
                DGV("Cln_IdKala", DGV.CurrentRow.Index).Value = IdKala
                DGV("Cln_Dk", DGV.CurrentRow.Index).Value = DK
                DGV("Cln_Kol", DGV.CurrentRow.Index).Value = DK_KOL
                DGV("Cln_JOZ", DGV.CurrentRow.Index).Value = DK_JOZ
                ' An empty Cln_Row gets 0 so the cell holds a number, but BtnSave_Click still
                ' rejects 0, so the user must enter a real value.
                If DGV("Cln_Row", DGV.CurrentRow.Index).Value Is Nothing Or CStr(DGV("Cln_Row", DGV.CurrentRow.Index).Value) = "" Then
                    DGV("Cln_Row", DGV.CurrentRow.Index).Value = 0
                End If
                DGV("Cln_Row", DGV.CurrentRow.Index).Selected = True
                '----------------------------------------------------------11/1/2011
                If ExpState = 1 Then
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = BatchNumber
                    DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = TmpShamsiEXP
                    DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = TmpMiladiEXP
                ElseIf PartNumber = 1 Then
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = BatchNumber
                ElseIf PartNumber = 0 And ExpState = 0 Then
                    DGV("Cln_Batch", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_ShamsiExp", DGV.CurrentRow.Index).Value = ""
                    DGV("Cln_MiladiExp", DGV.CurrentRow.Index).Value = ""
                End If
            Else
                DGV("Cln_Namkala", DGV.CurrentRow.Index).Selected = False
                DGV("Cln_Row", DGV.CurrentRow.Index).Selected = True
            End If

        ElseIf DGV.CurrentCell.ColumnIndex = 5 Or DGV.CurrentCell.ColumnIndex = 6 Then
            If Trim(DGV("Cln_Namkala", DGV.CurrentRow.Index).Value) = "" Then
                e.Handled = True
            Else
                If Char.IsNumber(e.KeyChar) = False Then
                    e.Handled = True
                End If
                If e.KeyChar = ChrW(Keys.Back) Then
                    e.Handled = False
                End If
                If e.KeyChar = ChrW(Keys.Tab) Then
                    e.Handled = False
                End If
            End If
        End If

    End Sub

#End Region
#Region "Sabad_event"
    ''' <summary>
    ''' Handles TxtSabad. Any key other than Enter opens Sabad_List with the character as search
    ''' text, and the chosen name and id come back through Tmp_Namkala and IdKala.
    ''' </summary>
    Private Sub TxtKala_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSabad.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
        Using FK As New Sabad_List
            FK.TxtSearch.Text = e.KeyChar
            FK.ShowDialog()
        End Using
        ' Handled stops the typed character from reaching the box, so its text is set only from
        ' the picker.
        e.Handled = True
        TxtSabad.Focus()
        If Tmp_Namkala <> "" Then
            ' Switching to a different Sabad while the grid holds rows asks for confirmation;
            ' RowCount above 1 means more than the new-row placeholder. No keeps the current
            ' Sabad, and Yes clears the grid before the new one is shown.
            If CStr(IdKala) <> TxtIdSabad.Text And DGV.RowCount > 1 Then
                If MessageBox.Show("در صورت تغییر سبد تخفیفات انتخاب شده پاک خواهد شد آیا برای ادامه کار مطمئن هستید؟", "سئوال", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    DGV.Rows.Clear()
                End If
            End If
            TxtSabad.Text = Tmp_Namkala
            TxtIdSabad.Text = IdKala
        End If
    End Sub
    Private Sub FrmAddEditSabadRowRAward_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Puts the cursor in the Sabad box whenever the form is activated with no Sabad chosen
        ' yet.
        If TxtSabad.Text = "" Then TxtSabad.Focus()
    End Sub
    Private Sub FrmAddEditSabadRowRAward_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        GetKey(e)
    End Sub
    ''' <summary>
    ''' Maps keyboard shortcuts to the form's actions. F2 and F3 call the button handlers only while
    ''' those buttons are enabled, so the shortcuts follow the same state as the mouse.
    ''' </summary>
    Private Sub GetKey(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "KalaVaJayeze.htm")
        ElseIf e.KeyCode = Keys.F2 Then
            If BtnSave.Enabled = True Then
                Call BtnSave_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If BtnCancel.Enabled = True Then
                Call BtnCancel_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts occurrences of ch by scanning value once; for "12,7,3" and ',' it returns 2.
    ''' </summary>
    Public Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer
        Dim cnt As Integer = 0
        For Each c As Char In value
            If c = ch Then cnt += 1
        Next
        Return cnt
    End Function
    ''' <summary>
    ''' Builds strArr from the checked group values. Each value is put in front with a trailing
    ''' comma, so checking A, B and C gives "C,B,A,". Mid drops the final comma and Split gives C,
    ''' B, A, in reverse order of CheckedValues. Empty combo text sets strArr to Nothing. If the
    ''' text is not empty but nothing is checked, Mid gets a length of -1 and throws; that is caught
    ''' and strArr keeps its earlier value.
    ''' </summary>
    Private Sub ChkComGroup_CheckedValuesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkComGroup.CheckedValuesChanged
        Try
            If ChkComGroup.TextLength = 0 Then
                strArr = Nothing
            Else
                strgroup = ""
                For i As Integer = 0 To ChkComGroup.CheckedValues.Count - 1
                    strgroup = ChkComGroup.CheckedValues(i).ToString & "," & strgroup
                Next
                strgroup = Mid(strgroup, 1, Len(strgroup) - 1)
                strArr = strgroup.Split(",")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Cleans the edited text and derives the paired quantity on each keystroke. Invalid or
    ''' negative text is replaced by 0. Assigning the text raises this handler again, and the second
    ''' pass sees "0" and leaves it. Any exception, such as CDbl on empty text, is ignored.
    ''' </summary>
    Private Sub txt_dgv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_dgv.TextChanged
        Try
            If DGV.CurrentCell.ColumnIndex = 5 Or DGV.CurrentCell.ColumnIndex = 6 Then
                ' A row without a Kala name cannot hold a quantity, so the editor is emptied.
                If DGV("Cln_Namkala", DGV.CurrentRow.Index).Value Is DBNull.Value Then
                    txt_dgv.Clear()
                    Exit Sub
                ElseIf DGV("Cln_Namkala", DGV.CurrentRow.Index).Value = "" Then
                    txt_dgv.Clear()
                    Exit Sub
                End If
            End If
            ' The column at index 0 is checked with CheckDigitWithOutpoint, while the quantity
            ' columns use CheckDigit.
            If DGV.CurrentCell.ColumnIndex = 0 Then
                If CheckDigitWithOutpoint(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                End If
            End If
            If DGV.CurrentCell.ColumnIndex = 5 Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                End If
            ElseIf DGV.CurrentCell.ColumnIndex = 6 Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                End If
                If CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                End If
            End If

            ' The column at index 5 drives Cln_DJoz. With Dk off, it is 0. With Dk on, it is the
            ' typed value divided by Cln_Kol and multiplied by Cln_JOZ: Cln_Kol 1, Cln_JOZ 12 and
            ' typed 3 give 36, and Cln_Kol 3, Cln_JOZ 2 and typed 7 give 4.666..., shown as
            ' "4/67".
            If DGV.CurrentCell.ColumnIndex = 5 Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = 0
                End If
                If CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = 0
                End If
                If Not CBool(DGV("Cln_Dk", DGV.CurrentRow.Index).Value) Then
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = 0
                Else
                    ' Format with "###.##" keeps at most two decimals and prints no digits for 0,
                    ' and each '.' then becomes '/'. Save turns '/' back into '.' before writing.
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = Format(CDbl(txt_dgv.Text) / CDbl(DGV("Cln_Kol", DGV.CurrentRow.Index).Value) * CDbl(DGV("Cln_JOZ", DGV.CurrentRow.Index).Value), "###.##").Replace(".", "/")
                End If
                ' Catches the empty string Format returns for a zero result.
                If DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = "" Then
                    DGV("Cln_DJoz", DGV.CurrentRow.Index).Value = 0
                End If
            ElseIf DGV.CurrentCell.ColumnIndex = 6 Then
                If CheckDigit(txt_dgv.Text) = False Then
                    txt_dgv.Text = 0
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = 0
                End If
                If CDbl(txt_dgv.Text) < 0.0 Then
                    txt_dgv.Text = 0
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = 0
                End If
                If Not CBool(DGV("Cln_Dk", DGV.CurrentRow.Index).Value) Then
                    txt_dgv.Text = 0
                Else
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = Format(CDbl(txt_dgv.Text) / CDbl(DGV("Cln_JOZ", DGV.CurrentRow.Index).Value) * CDbl(DGV("Cln_Kol", DGV.CurrentRow.Index).Value), "###.##").Replace(".", "/")
                End If
                If DGV("Cln_DKol", DGV.CurrentRow.Index).Value = "" Then
                    DGV("Cln_DKol", DGV.CurrentRow.Index).Value = 0
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message and stops. A Sabad must be
    ''' chosen, the trailing new row must have no Kala name, and at least one real row must exist.
    ''' Each real row needs a non-zero Cln_Row, a name, a non-zero Cln_DKol and, when Dk is set, a
    ''' non-zero Cln_DJoz.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try

            If String.IsNullOrEmpty(TxtSabad.Text.Trim) Or String.IsNullOrEmpty(TxtIdSabad.Text) Then
                MessageBox.Show("هیچ سبدی انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TxtSabad.Focus()
                Exit Sub
            End If
            ' The last row is the new-row placeholder; a Kala picked into it must be finished as a
            ' real row or cleared before saving.
            If DGV("Cln_Namkala", DGV.RowCount - 1).Value <> "" Then
                MessageBox.Show(" وضعيت سطر شماره{ " & DGV.RowCount & " }  مشخص نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If DGV.RowCount <= 1 Then
                MessageBox.Show("هیچ جایزه ای انتخاب نشده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The loop stops at RowCount - 2 so the placeholder row is not validated.
            For i As Integer = 0 To DGV.RowCount - 2
                If CStr(DGV("Cln_Row", i).Value) = "" Then
                    MessageBox.Show(" به ازای سطر فاکتور سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If CDbl(DGV("Cln_Row", i).Value) = 0 Then
                    MessageBox.Show(" به ازای سطر فاکتور شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If DGV("Cln_Namkala", i).Value = "" Then
                    MessageBox.Show(" وضعيت سطر شماره{ " & i + 1 & " }  معلوم نيست يا به آن مقدار بدهيد يا آن را پاك كنيد ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If CStr(DGV("Cln_DKol", i).Value) = "" Then
                    MessageBox.Show(" جایزه کل سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If CDbl(DGV("Cln_DKol", i).Value) = 0 Then
                    MessageBox.Show(" جایزه کل سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Cln_DJoz is required only when Dk is set, matching txt_dgv_TextChanged, which
                ' keeps it at 0 when Dk is off.
                If CBool(DGV("Cln_Dk", i).Value) = True Then
                    If CStr(DGV("Cln_DJoz", i).Value) = "" Then
                        MessageBox.Show(" جایزه جزء سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    If CDbl(DGV("Cln_DJoz", i).Value) = 0 Then
                        MessageBox.Show(" جایزه جزء سطر شماره{ " & i + 1 & " }  نا معتبر است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
            Next
            '------------------------------------------06/12/1390---------------------------------------------
            For i As Integer = 0 To (DGV.RowCount - 1) - 1
                ' Counts, for row i, the rows with the same Cln_Row and Cln_IdKala. Row i matches
                ' itself, so a count above 1 is a duplicate. If rows 1 and 3 both hold Cln_Row 5
                ' for the same Kala id, the count for row 1 reaches 2 at row 3 and a message names
                ' row 1.
                Dim Ctr As Integer = 0
                For j As Integer = 0 To (DGV.RowCount - 1) - 1
                    If DGV("Cln_Row", i).Value = DGV("Cln_Row", j).Value And _
                       DGV("Cln_IdKala", i).Value = DGV("Cln_IdKala", j).Value Then
                        Ctr += 1
                    End If
                    If Ctr > 1 Then
                        MessageBox.Show("جایزه سطر شماره  {" & i + 1 & "} تكراري است لطفا ان را اصلاح نماييد", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Next
            Next
            '----------------------------------------------------------------------------------------------------
            If strArr Is Nothing Then
                MessageBox.Show(" گروه مشتری انتخاب نشده است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Both Nothing and an empty array mean no customer group is chosen.
            If strArr.Count <= 0 Then
                MessageBox.Show(" گروه مشتری انتخاب نشده است ", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The form is disabled while the database work runs. On success it closes; otherwise
            ' it is enabled again here or in the error path of Save or Edit.
            Me.Enabled = False
            If Not EditStat Then
                If Save() = True Then
                    Me.Close()
                End If
            Else
                ' Edit works on IdLink and does not read strArr, so groups are not rewritten in
                ' edit mode; Load has already locked the group control.
                If Edit(IdLink) = True Then
                    Me.Close()
                End If
            End If

            Me.Enabled = True
        Catch ex As Exception
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRowRAward", "BtnSave_Click")
            Me.Enabled = True
        End Try
    End Sub

#Region "Sub_Function"

    ''' <summary>
    ''' First refuses to save if any checked group already has a SabadRowRAward row for this Sabad,
    ''' using AreYouAddSabad before the transaction starts. Then, in one transaction, it inserts one
    ''' header row per group and, under each header's new id, one ListSabadRowRAward row per filled
    ''' grid row; two groups and three rows give two headers and six detail rows.
    ''' </summary>
    Private Function Save() As Boolean
        Dim i As Integer
        For i = 0 To strArr.Length - 1
            If AreYouAddSabad(CLng(TxtIdSabad.Text), CLng(strArr(i))) = True Then
                MessageBox.Show("جوایز مربوط به سبد مورد نظر قبلا ثبت شده است", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        Next

        ' S1 and S2 add optional column and parameter names to the detail INSERT. The parameter
        ' loop below uses the same ExpState and PartNumber branches, so each listed name gets a
        ' value; with ExpState = 1 the column list ends in Joz,Batch,ShamsiExp,MiladiExp.
        Dim S1 As String = "", S2 As String = ""
        If ExpState = 1 Then
            S1 = ",Batch,ShamsiExp,MiladiExp"
            S2 = ",@Batch,@ShamsiExp,@MiladiExp"
        ElseIf PartNumber = 1 Then
            S1 = ",Batch"
            S2 = ",@Batch"
        ElseIf PartNumber = 0 And ExpState = 0 Then
            S1 = ""
            S2 = ""
        End If
        '------------------------------------
        Dim IdLink As Long = 0
        ' A System.Transactions transaction that the shared connection is enlisted in, so every
        ' command on ConectionBank below commits or rolls back together.
        Dim TRAN As New Transactions.CommittableTransaction
        Try
            ' The connection is opened here because AreYouAddSabad closes it after each check.
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TRAN)



            For Each str In strArr
                '----------------------
                Using Cmd As New SqlCommand("INSERT INTO  SabadRowRAward (IdSabad,IdGroup,Active,ActiveDate,Date1,Date2) VALUES(@IdSabad,@IdGroup,@Active,@ActiveDate,@Date1,@Date2) SELECT @@IDENTITY", ConectionBank)
                    ' AddWithValue receives the SqlDbType as a first value that the .Value
                    ' assignment then replaces, so each parameter's type follows the value
                    ' actually assigned.
                    Cmd.Parameters.AddWithValue("@IdSabad", SqlDbType.BigInt).Value = CLng(TxtIdSabad.Text)
                    Cmd.Parameters.AddWithValue("@IdGroup", SqlDbType.BigInt).Value = CLng(str)
                    Cmd.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChkActive.Checked
                    Cmd.Parameters.AddWithValue("@ActiveDate", SqlDbType.Bit).Value = ChkTime.Checked

                    ' Dates are stored only when ChkTime is set; otherwise both columns get NULL.
                    Cmd.Parameters.AddWithValue("@Date1", SqlDbType.NVarChar).Value = If(ChkTime.Checked = False, CObj(DBNull.Value), FarsiDate1.ThisText)
                    Cmd.Parameters.AddWithValue("@Date2", SqlDbType.NVarChar).Value = If(ChkTime.Checked = False, CObj(DBNull.Value), FarsiDate2.ThisText)

                    ' The INSERT is followed by SELECT @@IDENTITY, whose result ExecuteScalar
                    ' returns as the new header id used for this group's detail rows.
                    IdLink = CLng(Cmd.ExecuteScalar)
                    Cmd.Parameters.Clear()
                End Using
                '----------------------
                Using Cmd As New SqlCommand("INSERT INTO  ListSabadRowRAward (IdLink,RowsCount,Idkala,Kol,Joz" & S1 & ") VALUES(@IdLink,@RowsCount,@Idkala,@Kol,@Joz" & S2 & ")", ConectionBank)
                    ' Rows with no Kala id are skipped, which covers the trailing new row and any
                    ' row whose cells were blanked.
                    For Each row As DataGridViewRow In DGV.Rows
                        If row.Cells("Cln_IdKala").Value IsNot Nothing And Not String.IsNullOrEmpty(CStr(row.Cells("Cln_IdKala").Value)) Then
                            '------------------------------------------------
                            Cmd.Parameters.AddWithValue("@IdLink", SqlDbType.BigInt).Value = IdLink
                            Cmd.Parameters.AddWithValue("@RowsCount", SqlDbType.Int).Value = row.Cells("Cln_Row").Value
                            Cmd.Parameters.AddWithValue("@Idkala", SqlDbType.BigInt).Value = row.Cells("Cln_IdKala").Value
                            ' Quantities were stored with '/' as the decimal mark by
                            ' txt_dgv_TextChanged, so "4/67" is sent as "4.67".
                            Cmd.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = row.Cells("Cln_DKol").Value.ToString().Replace("/", ".")
                            Cmd.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = row.Cells("Cln_DJoz").Value.ToString().Replace("/", ".")
                            If ExpState = 1 Then
                                Cmd.Parameters.AddWithValue("@Batch", SqlDbType.NVarChar).Value = row.Cells("Cln_Batch").Value
                                Cmd.Parameters.AddWithValue("@ShamsiExp", SqlDbType.NVarChar).Value = row.Cells("Cln_ShamsiExp").Value
                                Cmd.Parameters.AddWithValue("@MiladiExp", SqlDbType.NVarChar).Value = row.Cells("Cln_MiladiExp").Value
                            ElseIf PartNumber = 1 Then
                                Cmd.Parameters.AddWithValue("@Batch", SqlDbType.NVarChar).Value = row.Cells("Cln_Batch").Value
                            End If
                            '------------------------------------------------
                            Cmd.ExecuteNonQuery()
                            ' One command serves all rows, so its parameters are cleared after
                            ' each row; adding "@IdLink" again to a non-empty collection would
                            ' give two parameters with the same name.
                            Cmd.Parameters.Clear()
                        End If
                    Next
                End Using
            Next
            '-----------------------------------
            TRAN.Commit()
            TRAN.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            ' Rolling back removes every header and detail row written in this call, so no group
            ' is left half saved; the error is then logged and False returned.
            TRAN.Rollback()
            TRAN.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRowRAward", "Save")
            Me.Enabled = True
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Rewrites an existing record in one transaction. It updates the header's Active, ActiveDate
    ''' and dates by Id, deletes its ListSabadRowRAward rows and inserts the current grid rows
    ''' again, so the grid replaces the stored list rather than merging with it. The header's Sabad
    ''' and group stay as stored.
    ''' </summary>
    Private Function Edit(ByVal Id As Long) As Boolean
        Dim S1 As String = "", S2 As String = ""
        If ExpState = 1 Then
            S1 = ",Batch,ShamsiExp,MiladiExp"
            S2 = ",@Batch,@ShamsiExp,@MiladiExp"
        ElseIf PartNumber = 1 Then
            S1 = ",Batch"
            S2 = ",@Batch"
        ElseIf PartNumber = 0 And ExpState = 0 Then
            S1 = ""
            S2 = ""
        End If
        '------------------------------------
        Dim TRAN As New Transactions.CommittableTransaction
        Try
            If ConectionBank.State = ConnectionState.Closed Then ConectionBank.Open()
            ConectionBank.EnlistTransaction(TRAN)
            '---------------------------------
            Using CmdUp As New SqlCommand("Update SabadRowRAward Set Active=@Active,ActiveDate=@ActiveDate,Date1=@Date1,Date2=@Date2 From SabadRowRAward Where Id=@Id", ConectionBank)
                CmdUp.Parameters.AddWithValue("@Id", SqlDbType.BigInt).Value = Id
                CmdUp.Parameters.AddWithValue("@Active", SqlDbType.Bit).Value = ChkActive.Checked
                CmdUp.Parameters.AddWithValue("@ActiveDate", SqlDbType.Bit).Value = ChkTime.Checked

                CmdUp.Parameters.AddWithValue("@Date1", SqlDbType.NVarChar).Value = If(ChkTime.Checked = False, CObj(DBNull.Value), FarsiDate1.ThisText)
                CmdUp.Parameters.AddWithValue("@Date2", SqlDbType.NVarChar).Value = If(ChkTime.Checked = False, CObj(DBNull.Value), FarsiDate2.ThisText)
                CmdUp.ExecuteNonQuery()
                CmdUp.Parameters.Clear()
            End Using
            '---------------------------------
            Using CmdDel As New SqlCommand("Delete From ListSabadRowRAward Where IdLink=@IdLink", ConectionBank)
                ' Deleting before inserting makes rows removed from the grid disappear from the
                ' stored list. Both steps share the transaction, so a failed insert also restores
                ' the old rows.
                CmdDel.Parameters.AddWithValue("@IdLink", Id)
                CmdDel.ExecuteNonQuery()
                CmdDel.Parameters.Clear()
            End Using
            '---------------------------------
            Using Cmd As New SqlCommand("INSERT INTO  ListSabadRowRAward (IdLink,RowsCount,Idkala,Kol,Joz" & S1 & ") VALUES(@IdLink,@RowsCount,@Idkala,@Kol,@Joz" & S2 & ")", ConectionBank)
                For Each row As DataGridViewRow In DGV.Rows
                    If row.Cells("Cln_IdKala").Value IsNot Nothing And Not String.IsNullOrEmpty(CStr(row.Cells("Cln_IdKala").Value)) Then
                        '------------------------------------------------
                        Cmd.Parameters.AddWithValue("@IdLink", SqlDbType.BigInt).Value = Id
                        Cmd.Parameters.AddWithValue("@RowsCount", SqlDbType.Int).Value = row.Cells("Cln_Row").Value
                        Cmd.Parameters.AddWithValue("@Idkala", SqlDbType.BigInt).Value = row.Cells("Cln_IdKala").Value
                        Cmd.Parameters.AddWithValue("@Kol", SqlDbType.Float).Value = row.Cells("Cln_DKol").Value.ToString().Replace("/", ".")
                        Cmd.Parameters.AddWithValue("@Joz", SqlDbType.Float).Value = row.Cells("Cln_DJoz").Value.ToString().Replace("/", ".")
                        If ExpState = 1 Then
                            Cmd.Parameters.AddWithValue("@Batch", SqlDbType.NVarChar).Value = row.Cells("Cln_Batch").Value
                            Cmd.Parameters.AddWithValue("@ShamsiExp", SqlDbType.NVarChar).Value = row.Cells("Cln_ShamsiExp").Value
                            Cmd.Parameters.AddWithValue("@MiladiExp", SqlDbType.NVarChar).Value = row.Cells("Cln_MiladiExp").Value
                        ElseIf PartNumber = 1 Then
                            Cmd.Parameters.AddWithValue("@Batch", SqlDbType.NVarChar).Value = row.Cells("Cln_Batch").Value
                        End If
                        '------------------------------------------------
                        Cmd.ExecuteNonQuery()
                        Cmd.Parameters.Clear()
                    End If
                Next
            End Using
            '-----------------------------------
            TRAN.Commit()
            TRAN.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            Return True
        Catch ex As Exception
            TRAN.Rollback()
            TRAN.Dispose()
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRowRAward", "Save")
            Me.Enabled = True
            Return False

        End Try
    End Function
    Private Function AreYouAddSabad(ByVal IdKala As Long, ByVal IdGroup As Long) As Boolean
        Try
            If ConectionBank.State <> ConnectionState.Open Then ConectionBank.Open()
            Using Cmd As New SqlCommand("SELECT COUNT(IdSabad) FROM SabadRowRAward WHERE IdSabad=@IdSabad and IdGroup=@IdGroup", ConectionBank)
                Cmd.Parameters.AddWithValue("@IdSabad", IdKala)
                Cmd.Parameters.AddWithValue("@IdGroup", IdGroup)
                If Cmd.ExecuteScalar > 0 Then
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Return True
                Else
                    If ConectionBank.State <> ConnectionState.Closed Then ConectionBank.Close()
                    Return False
                End If
            End Using
        Catch ex As Exception
            If ConectionBank.State = ConnectionState.Open Then ConectionBank.Close()
            GetError(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "FrmAddEditSabadRowRAward", "AreYouAddSabad")
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Turning the time limit on enables the date group and starts both dates at GetDate(0).
    ''' Turning it off clears them, and Save and Edit then write NULL for both dates.
    ''' </summary>
    Private Sub ChkTime_CheckedChanged_1(sender As Object, e As EventArgs) Handles ChkTime.CheckedChanged
        If ChkTime.Checked = True Then
            GrBTime.Enabled = True
            FarsiDate1.ThisText = GetDate(0)
            FarsiDate2.ThisText = GetDate(0)
        Else
            GrBTime.Enabled = False
            FarsiDate1.ResetText()
            FarsiDate2.ResetText()
        End If
    End Sub

    ''' <summary>
    ''' Setting TopMost on FrmMain and clearing it at once raises that window in the z-order without
    ''' leaving it always on top. Errors, such as no open form by that name, are ignored.
    ''' </summary>
    Private Sub ChkComGroup_DropDownHide(sender As Object, e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles ChkComGroup.DropDownHide
        Try
            Application.OpenForms("FrmMain").TopMost = True
            Application.OpenForms("FrmMain").TopMost = False
        Catch ex As Exception

        End Try
    End Sub
End Class
